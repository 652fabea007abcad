''' <summary>
''' Button that, when clicked or when forceClick is called, closes the form it sits on.
''' </summary>
Public Class cmpButtonCancel
    Inherits Button

#Region "プロパティ"
#End Region

#Region "イベントハンドラ"
    Private Sub cmpButtonCancel_Click(sender As Object, e As EventArgs) Handles Me.Click
        ' FindForm is Nothing when the button is not on a form; the click then does nothing.
        If Me.FindForm IsNot Nothing Then
            Me.FindForm.Close()
        End If
    End Sub
#End Region

#Region "メソッド"
    Public Sub forceClick()
        Me.OnClick(New EventArgs())
    End Sub
#End Region

End Class
