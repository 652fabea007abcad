''' <summary>
''' Column names of the item list table: item keys, row id, value and display order.
''' </summary>
Public Class clsTableItemList
    Public Class Column
        Public Const ShapeId As String = "ShapeId"
        Public Const ItemId As String = "ItemId"
        Public Const ID As String = "Id"
        Public Const Value As String = "Value"
        Public Const DispOrder As String = "DispOrder"
    End Class
End Class
