''' <summary>
''' CheckedListBox that toggles on a single click, with helpers to set every item's check state and
''' to test that nothing is checked.
''' </summary>
Public Class cmpCheckedListBox
    Inherits CheckedListBox

#Region "プロパティ"
#End Region

#Region "コンストラクタ"
    Public Sub New()
        MyBase.New
        Me.CheckOnClick = True
    End Sub
#End Region

#Region "イベントハンドラ"
#End Region

#Region "外部メソッド"
    Public Sub checkAll(Optional p_blChecked As Boolean = True)
        For i As Integer = 0 To Me.Items.Count - 1
            SetItemChecked(i, p_blChecked)
        Next
    End Sub

    Public Function isAllNotChecked() As Boolean
        Return (Me.CheckedItems.Count = 0)
    End Function
#End Region

End Class
