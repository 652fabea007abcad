' Re-raises the inner drop-down's selection change as DDL_SelectedValueChanged, with this control
' as sender.
Imports System.Windows.Forms

Public Class uctItemLabelAndDDL
    Public Event DDL_SelectedValueChanged As EventHandler

    Private Sub ddlValue_SelectedValueChanged(sender As Object, e As EventArgs) Handles ddlValue.SelectedValueChanged
        RaiseEvent DDL_SelectedValueChanged(Me, EventArgs.Empty)
    End Sub
End Class
