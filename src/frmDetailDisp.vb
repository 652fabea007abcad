''' <summary>
''' Shows a grid of shapes where the user ticks which ones to detail and sets a start and final
''' number for each. Load calls init, which binds a table built from the shape list, prefills each
''' row's numbers from the min/max dictionary, then overrides them with earlier saved selections
''' from custom data. Editing a number cell re-pads it. OK validates and saves through
''' clsFormControl, refreshes the detail string and closes only when saving succeeds.
''' </summary>
Public Class frmDetailDisp

    Private Sub frmDetailDisp_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Call init()
    End Sub
    Private Sub cmdOk_Click(sender As Object, e As EventArgs) Handles cmdOk.Click
        If saveInputData() Then
            FLX_Parameter.setDetailDispString()
            Me.Close()
        End If
    End Sub
    Private Sub init()
        Dim objForm As New clsFormControl(Me)
        Call objForm.setFormData()

        With Me.dgvDetailDisp
            .ImeMode = ImeMode.Disable
            .ReadOnly = FLX_Parameter.getIsLocked
            ' When unlocked, every column is editable except the shape-name column.
            If Not .ReadOnly Then
                For Each r As DataGridViewColumn In .Columns
                    r.ReadOnly = (r.Name = Me.dgvcShapeNameLst.Name)
                Next
            End If
            Me.dgvcChecked.DataPropertyName = "CHECKED"
            Me.dgvcShapeNameLst.DataPropertyName = "SHAPENAME"
            Me.dgvcStartNoLst.DataPropertyName = "STARTNO"
            Me.dgvcFinalNoLst.DataPropertyName = "FINALNO"
            ' Both number columns limit typed input to the character length of system value "0001"
            ' as text.
            Me.dgvcStartNoLst.MaxInputLength = FLX_Parameter.System().GetValue("0001").ToString.Length
            Me.dgvcFinalNoLst.MaxInputLength = FLX_Parameter.System().GetValue("0001").ToString.Length
        End With
        Dim dt As DataTable = clsList.DetailDisp.getDataTableFromShapeInfo(clsDataTable2ADORecordset.reverse(FLX_Parameter.getShapes4List))
        ' The three saved lists are parallel: position i in each belongs to the same shape, so the
        ' start and final numbers are read at the matched ID's index.
        Dim sCheckedShapeIds() As String = Split(FLX_Parameter.getCustomDataValue("bp_DetailShapeID"), FLX_Parameter.F_DELIM_STRINGS)
        Dim sCheckedStartNos() As String = Split(FLX_Parameter.getCustomDataValue("bp_DetailStartNo"), FLX_Parameter.F_DELIM_STRINGS)
        Dim sCheckedFinalNos() As String = Split(FLX_Parameter.getCustomDataValue("bp_DetailFinalNo"), FLX_Parameter.F_DELIM_STRINGS)

        Dim sMinKey As String
        Dim sMaxKey As String
        Dim dicShapeNoMinMax = FLX_Parameter.getDicShapeNoMinMax
        For Each r As DataRow In dt.Rows
            sMinKey = "MIN" & r.Item("SHAPEID")
            sMaxKey = "MAX" & r.Item("SHAPEID")
            ' Keys are the prefix plus the shape ID, so shape 12 looks up "MIN12" and "MAX12". A
            ' missing key leaves the row's own value.
            If dicShapeNoMinMax.Exists(sMinKey) Then
                r("STARTNO") = FLX_Parameter.getZeroPaddingShapeNo(dicShapeNoMinMax(sMinKey).ToString, r("SHAPEID").ToString)
            End If
            If dicShapeNoMinMax.Exists(sMaxKey) Then
                r("FINALNO") = FLX_Parameter.getZeroPaddingShapeNo(dicShapeNoMinMax(sMaxKey).ToString, r("SHAPEID").ToString)
            End If
            ' Saved selections run after the min/max prefill and so take precedence. Only the
            ' first matching ID is used.
            For i As Integer = 0 To sCheckedShapeIds.Length - 1
                If sCheckedShapeIds(i).Equals(r("SHAPEID").ToString) Then
                    r("CHECKED") = True
                    r("STARTNO") = FLX_Parameter.getZeroPaddingShapeNo(sCheckedStartNos(i), sCheckedShapeIds(i))
                    r("FINALNO") = FLX_Parameter.getZeroPaddingShapeNo(sCheckedFinalNos(i), sCheckedShapeIds(i))
                    Exit For
                End If
            Next
        Next

        Me.dgvDetailDisp.DataSource = clsFormControl.DataSource.getBindingSource(dt)
    End Sub

    Private Function saveInputData() As Boolean
        ' A locked form skips validation and saving but still returns True, so OK closes it.
        If FLX_Parameter.getIsLocked = True Then
            Return True
        Else
            Dim objForm As New clsFormControl(Me)
            Dim sMsg As String = objForm.checkItemData(True)
            ' An empty message means validation passed.
            If sMsg = "" Then
            Else
                Return False
            End If
            Call objForm.saveFormData2CustomData()
        End If
        Return True
    End Function

    Private Sub dgvDetailDisp_CellValueChanged(sender As Object, e As DataGridViewCellEventArgs) Handles dgvDetailDisp.CellValueChanged
        ' Negative indexes come from header cells, which have no bound row.
        If e.ColumnIndex < 0 Then Exit Sub
        If e.RowIndex < 0 Then Exit Sub
        Dim dgv As cmpDataGridView4List = CType(sender, cmpDataGridView4List)
        Dim colName As String = dgv.Columns(e.ColumnIndex).Name
        Dim dr As DataRow
        Dim strPaddedNo As String
        If colName = Me.dgvcStartNoLst.Name OrElse colName = Me.dgvcFinalNoLst.Name Then
            dr = (CType(dgv.Rows(e.RowIndex).DataBoundItem, DataRowView)).Row
            strPaddedNo = FLX_Parameter.getZeroPaddingShapeNo(dgv.CurrentCell.Value.ToString, dr.Item("SHAPEID").ToString)
            ' The value is reassigned only when padding changed it. The CellValueChanged raised by
            ' that write then finds nothing to change, which stops the repeat.
            If dgv.CurrentCell.Value.ToString <> strPaddedNo Then dgv.CurrentCell.Value = strPaddedNo
        End If
    End Sub

End Class
