Public Class cmpTextBoxMultiLine
    Inherits TextBox


    ''' <summary>
    ''' AcceptsReturn lets Return insert a line break instead of triggering the form's accept
    ''' button.
    ''' </summary>
    Public Sub New()

        Me.Multiline = True
        Me.AcceptsReturn = True

    End Sub
    ''' <summary>
    ''' automatic ctrl A-> select All Text use in Sub New or Directly 
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub cmpTextBoxMultiLine_KeyDown(sender As Object, e As KeyEventArgs) Handles Me.KeyDown

        ' Ctrl+A selects all text. SuppressKeyPress stops the key from being processed further.
        If e.KeyCode = Keys.A And e.[Control] Then
            Me.SelectAll()
            e.SuppressKeyPress = True
        End If

    End Sub

End Class
