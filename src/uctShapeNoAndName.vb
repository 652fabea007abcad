''' <summary>
''' User control for a shape's number and name. init reads the first shape-info row to set the
''' prefix label and to zero-pad the number through the parent form's parameter object. It then
''' focuses the number box and shows the dictionary button only when both dictionary boxes are
''' visible. Choosing a dictionary entry sets DictionaryID, re-runs init on the parent form and on
''' the named sibling controls, then clears DictionaryID. Leaving the number box pads the number
''' again.
''' </summary>
Public Class uctShapeNoAndName

    ''' <summary>
    ''' Returns Nothing when the hosting form is not a frmBaseShapeItemIO, and the setter ignores
    ''' its value.
    ''' </summary>
    Private Property ParentInputForm() As frmBaseShapeItemIO
        Get
            Return TryCast(Me.ParentForm, frmBaseShapeItemIO)
        End Get
        Set(ByVal value As frmBaseShapeItemIO)

        End Set
    End Property

    Public Sub init()
        If Not ParentInputForm Is Nothing Then
            ' Only the first row is used, and with no rows the prefix and number stay unchanged.
            Dim dt As DataTable = clsDataTable2ADORecordset.reverse(ParentInputForm.FLX_Parameter.ShapeInfo.getShapeInfo)
            If dt.Rows.Count > 0 Then
                Me.lblPrefix.Text = dt.Rows(0).Item("Prefix")
                Dim strShapeTypeID As String = dt.Rows(0).Item("Id")
                Me.txtShapeNumber.Text = ParentInputForm.FLX_Parameter.getZeroPaddingShapeNo(Me.txtShapeNumber.Text, strShapeTypeID)
            End If

            ParentInputForm.ActiveControl = Me.txtShapeNumber
            If Me.txtDictionaryNo.Visible And Me.txtDictionaryGroupID.Visible Then
                Me.cmdExcelDic.Visible = True
            Else
                Me.cmdExcelDic.Visible = False
            End If
        End If
    End Sub

    Private Sub cmdExcelDic_Click(sender As Object, e As EventArgs) Handles cmdExcelDic.Click
        Using frm As New frmSelectDictionaryData
            frm.FLX_Parameter = ParentInputForm.FLX_Parameter
            frm.ShowDialog(ParentInputForm)
            If Not String.IsNullOrEmpty(frm.selectDicitonaryId) Then
                ' DictionaryID is set by late-bound name so that the re-initialisation below sees
                ' the chosen entry, and it is reset to an empty string afterwards.
                CallByName(ParentInputForm.FLX_Parameter, "DictionaryID", vbLet, frm.selectDicitonaryId)
                ParentInputForm.init()
                ' Controls are matched by Name and init is called late-bound, so only top-level
                ' controls with exactly these names are refreshed, this control included.
                For Each ctrl As Object In Me.ParentForm.Controls
                    Dim ctlName As Object = ctrl.name
                    If ctlName = "uctShapeAssociate" OrElse ctlName = "uctShapeNoAndName" OrElse ctlName = "uctShapeContentInput" Then
                        ctrl.init()
                    End If
                Next
                CallByName(ParentInputForm.FLX_Parameter, "DictionaryID", vbLet, "")
            End If
        End Using

    End Sub

    Private Sub txtShapeNumber_Leave(sender As Object, e As EventArgs) Handles txtShapeNumber.Leave
        ' Applies the same padding as init whenever focus leaves the box, so a typed number is
        ' padded for the current shape type.
        Dim dt As DataTable = clsDataTable2ADORecordset.reverse(ParentInputForm.FLX_Parameter.ShapeInfo.getShapeInfo)
        If dt.Rows.Count > 0 Then
            Dim strShapeTypeID As String = dt.Rows(0).Item("Id")
            Me.txtShapeNumber.Text = ParentInputForm.FLX_Parameter.getZeroPaddingShapeNo(Me.txtShapeNumber.Text, strShapeTypeID)
        End If
    End Sub

End Class
