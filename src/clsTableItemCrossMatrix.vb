''' <summary>
''' Gives the ItemCrossMatrix table name and, in a nested class, the names of its columns. These are
''' the shape, the item, the X and Y axis items, the values for each axis and a value column.
''' </summary>
Public Class clsTableItemCrossMatrix

    ''' <summary>
    ''' Has no As clause, so its type is taken from the string literal.
    ''' </summary>
    Public Const TABLENAME = "ItemCrossMatrix" '項目マスタテーブル名
    ''' <summary>
    ''' テーブルカラム定義クラス(ItemCrossMatrix)
    ''' </summary>
    Public Class Column
        ' シェイプID
        Public Const ShapeId As String = "ShapeId"
        ' アイテムID
        Public Const ItemId As String = "ItemId"
        ' X軸アイテムID
        Public Const X_ItemId As String = "X_ItemId"
        ' Y軸アイテムID
        Public Const Y_ItemId As String = "Y_ItemId"
        ' 縦軸値
        Public Const X_Value As String = "X_Value"
        ' 横軸値
        Public Const Y_Value As String = "Y_Value"
        ' 値
        Public Const Value As String = "Value"


    End Class
End Class
