''' <summary>
''' Fills the text boxes in grpShapeAssociate from the host form's FLX_Parameter and locks them, but
''' init does nothing unless the control sits on a frmBaseShapeItemIO. Names match without regard to
''' case: txtActivity gets the custom value bp_ShapeName for AttachTo, txtDepartment gets the
''' CanonicalName of AttachTo on a frmIncidentInfo and of Me elsewhere, and txtHighShape gets the
''' HighClassName of Me. Every text box in the group is locked, even one with another name.
''' </summary>
Public Class uctShapeAssociate
    Private Property ParentInputForm As frmBaseShapeItemIO
        Get
            Return TryCast(Me.ParentForm, frmBaseShapeItemIO)
        End Get
        Set(ByVal value As frmBaseShapeItemIO)

        End Set
    End Property
    Public Sub init()
        If (Me.ParentInputForm IsNot Nothing) Then
            Dim lc_Target As String = ""

            For Each ctl As Control In Me.grpShapeAssociate.Controls
                If TypeOf ctl Is TextBox Then
                    Dim ctlTextBox As TextBox = TryCast(ctl, TextBox)
                    Select Case LCase(ctl.Name)
                        Case LCase("txtActivity")
                            ctlTextBox.Text = ParentInputForm.FLX_Parameter.getCustomDataValue("bp_ShapeName", "AttachTo")
                        Case LCase("txtDepartment")
                            lc_Target = IIf(TypeOf (Me.ParentInputForm) Is frmIncidentInfo, "AttachTo", "Me")
                            ctlTextBox.Text = ParentInputForm.FLX_Parameter.getDiagramObjectName("CanonicalName", "", lc_Target)
                        Case LCase("txtHighShape")
                            ctlTextBox.Text = ParentInputForm.FLX_Parameter.getDiagramObjectName("HighClassName", "", "Me")
                    End Select
                    clsFormControl.setControlLocked(ctlTextBox, True, False)
                End If
            Next
        End If
    End Sub
End Class
