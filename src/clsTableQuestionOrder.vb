''' <summary>
''' Holds constants for the QuestionOrder table. These are the first order number and its separator,
''' the column names in a nested class, and the two answer codes in Answer, all as strings.
''' </summary>
Public Class clsTableQuestionOrder

    ''' <summary>
    ''' The starting order number and its separator are both held as text, not numbers.
    ''' </summary>
    Public Const F_ORDER_NO_START As String = "1"
    Public Const F_ORDER_NO_DELIMITER As String = "-"

    ''' <summary>
    ''' テーブルカラム定義クラス(QuestionOrder)
    ''' </summary>
    ''' <remarks></remarks>
    Public Class Column

        ' シェイプID
        Public Const ShapeId As String = "ShapeId"
        ' 大項目アイテムID
        Public Const ItemID As String = "ItemID"
        ' 項目アイテムID
        Public Const QuestionID As String = "QuestionID"
        ' 質問内容
        Public Const QuestionContent As String = "Content"
        ' FORMAT順
        Public Const QuestionOrderID As String = "QuestionOrderID"
        ' YES時次IDリスト
        Public Const YesValue As String = "YesValue"
        ' NO時次IDリスト
        Public Const NoValue As String = "NoValue"
        ' 回答
        Public Const Answer As String = "Answer"
        ' 追加START3.19 20170626
        Public Const QuestionOrderNo As String = "QuestionOrderNo"
        ' 追加END3.19 20170626
    End Class

    ' 追加START3.22 20170713
    ''' <summary>
    ''' 質問書入力
    ''' </summary>
    ''' <remarks></remarks>
    Public Class Answer
        '   入力しない
        Public Const YES As String = "1"
        '   入力する
        Public Const NO As String = "2"
    End Class
    ' 追加END3.22 20170713
End Class
