''' <summary>
''' Hides its label, button and text box on the first init call; a later init(True) also hides the
''' whole control if all three are still hidden.
''' </summary>
Public Class uctDictionaryItem

    Public Sub init(Optional p_blAfterSetDefine As Boolean = False)
        If p_blAfterSetDefine = False Then
            Me.lblDicItem.Visible = False
            Me.cmdDicItem.Visible = False
            Me.txtDicItem.Visible = False
        Else
            ' The whole control is hidden only when every child is hidden.
            If Me.lblDicItem.Visible = False AndAlso
                Me.cmdDicItem.Visible = False AndAlso
                Me.txtDicItem.Visible = False Then
                Me.Visible = False
            End If
        End If
    End Sub

    Private Sub cmdDicItem_VisibleChanged(sender As Object, e As EventArgs) Handles cmdDicItem.VisibleChanged

    End Sub

    Private Sub uctDictionaryItem_VisibleChanged(sender As Object, e As EventArgs) Handles MyBase.VisibleChanged

    End Sub
End Class
