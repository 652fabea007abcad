''' <summary>
''' Lists process-info records in a grid and lets the user edit two custom data values per record
''' through two text boxes. init builds a table from the parent form's parameter object, spreading
''' each record's child items into type-suffixed columns, then binds it through a BindingSource.
''' Entering a row loads that row's values, and each item's length, attribute and input mode, into
''' the text boxes, with SkipTextChangeFlag raised so the TextChanged handlers stay idle. Later
''' typing writes the text into every selected row. F2 or a double-click on a value column moves
''' focus to the matching text box.
''' </summary>
Public Class uctProcessInfoInput


    Public Sub init()

        Dim objDT As DataTable = getProcessInfoDataTable()
        Dim objBS As New BindingSource
        objBS.DataSource = objDT
        dgvProcessInfo.DataSource = objBS
        clsFormControl.setDataGridViewSortMode(dgvProcessInfo, DataGridViewColumnSortMode.NotSortable)

    End Sub
    Private Function getProcessInfoDataTable() As DataTable

        ' The records table must have ShapeId and Id columns, because the loop below uses them to
        ' fetch each record's child items.
        Dim objDT As DataTable = clsDataTable2ADORecordset.reverse(ParentInputForm.FLX_Parameter.getProcessInfoItems())
        Dim objItemDT As DataTable
        Dim strColumnName As String
        ' Both value columns are added before the loop, so they exist even when no record has a
        ' child of that type. The grid columns are bound to them by name.
        objDT.Columns.Add("CustomDataValue" & clsTableItem.ItemType.TYPE_PROCESS_INFO_ID, Type.GetType("System.String"))
        objDT.Columns.Add("CustomDataValue" & clsTableItem.ItemType.TYPE_PROCESS_INFO_NAME, Type.GetType("System.String"))
        dgvcProcessItemIDLst.DataPropertyName = "CustomDataValue" & clsTableItem.ItemType.TYPE_PROCESS_INFO_ID
        dgvcProcessItemNameLst.DataPropertyName = "CustomDataValue" & clsTableItem.ItemType.TYPE_PROCESS_INFO_NAME

        For Each objDR As DataRow In objDT.Rows
            objItemDT = clsDataTable2ADORecordset.reverse(ParentInputForm.FLX_Parameter.getItemsByParentId(objDR("ShapeId"), objDR("Id")))
            For Each objItemDR As DataRow In objItemDT.Rows
                For Each objDC As DataColumn In objItemDT.Columns
                    ' Each child column is copied into the record row under its own name plus the
                    ' child's Type, e.g. "Length" & TYPE_PROCESS_INFO_ID. A column is created with
                    ' the child's data type the first time it is seen. Earlier records keep DBNull
                    ' there, and a later child of the same Type overwrites an earlier one.
                    strColumnName = objDC.ColumnName & objItemDR("Type")
                    If objDT.Columns.Contains(strColumnName) = False Then
                        objDT.Columns.Add(strColumnName, objDC.DataType)
                    End If
                    objDR(strColumnName) = objItemDR(objDC)
                Next
                ' Only these two Types get a display value, looked up by the child's
                ' CustomDataName. Children of other Types are copied but not shown.
                Select Case objItemDR("Type")
                    Case clsTableItem.ItemType.TYPE_PROCESS_INFO_ID
                        objDR(dgvcProcessItemIDLst.DataPropertyName) = ParentInputForm.FLX_Parameter.getCustomDataValue(objItemDR("CustomDataName"))
                    Case clsTableItem.ItemType.TYPE_PROCESS_INFO_NAME
                        objDR(dgvcProcessItemNameLst.DataPropertyName) = ParentInputForm.FLX_Parameter.getCustomDataValue(objItemDR("CustomDataName"))
                End Select
            Next
        Next
        Return objDT
    End Function

    Private Sub dgvProcessInfo_KeyDown(sender As Object, e As KeyEventArgs) Handles dgvProcessInfo.KeyDown

        ' KeyData includes modifiers, so Shift+F2 or Ctrl+F2 does not match.
        If e.KeyData = Keys.F2 Then
            '[F2]キーが押された時
            activeProcessInfoInputItem(dgvProcessInfo.CurrentCell)
        End If

    End Sub
    Private Sub dgvProcessInfo_CellDoubleClick(sender As Object, e As DataGridViewCellEventArgs) Handles dgvProcessInfo.CellDoubleClick

        'ダブルクリックされた時
        activeProcessInfoInputItem(dgvProcessInfo.CurrentCell)

    End Sub
    ''' <summary>
    ''' Cells in any other column leave focus where it is.
    ''' </summary>
    Private Sub activeProcessInfoInputItem(p_objCell As DataGridViewCell)

        ' An empty grid has no current cell.
        If p_objCell IsNot Nothing AndAlso p_objCell.RowIndex >= 0 Then
            Select Case p_objCell.ColumnIndex
                Case dgvcProcessItemIDLst.Index
                    ParentInputForm.ActiveControl = txtProcessItemID
                Case dgvcProcessItemNameLst.Index
                    ParentInputForm.ActiveControl = txtProcessItemName
            End Select
        End If
    End Sub

    Private Sub dgvProcessInfo_RowEnter(sender As Object, e As DataGridViewCellEventArgs) Handles dgvProcessInfo.RowEnter

        If e.RowIndex >= 0 Then

            ' Without the flag, assigning Text below would fire TextChanged and write these values
            ' into whatever rows are selected at that moment.
            SkipTextChangeFlag = True

            ' The grid is bound to a BindingSource over a DataTable, so DataBoundItem is a
            ' DataRowView. Row is resolved late-bound.
            Dim objDR As DataRow = dgvProcessInfo.Rows(e.RowIndex).DataBoundItem.Row

            ' A row without a child of a type holds DBNull there, which shows as an empty box.
            txtProcessItemID.Text = objDR(dgvcProcessItemIDLst.DataPropertyName).ToString
            txtProcessItemName.Text = objDR(dgvcProcessItemNameLst.DataPropertyName).ToString

            ' Length, lock and input mode are set only when this row has a child of this type, so
            ' otherwise the text box keeps its previous settings.
            If (objDR.Table.Columns.Contains("CustomDataName" & clsTableItem.ItemType.TYPE_PROCESS_INFO_ID) = True) AndAlso Not IsDBNull(objDR("CustomDataName" & clsTableItem.ItemType.TYPE_PROCESS_INFO_ID)) Then
                txtProcessItemID.Text = objDR(dgvcProcessItemIDLst.DataPropertyName)
                ' Length, Attribute and InputCondition are read from the columns copied from this
                ' row's child item of that type.
                txtProcessItemID.MaxLength = objDR("Length" & clsTableItem.ItemType.TYPE_PROCESS_INFO_ID)
                ' The lock state is read from the parameter object each time a row is entered.
                clsFormControl.setControlAttribute(txtProcessItemID, objDR("Attribute" & clsTableItem.ItemType.TYPE_PROCESS_INFO_ID), ParentInputForm.FLX_Parameter.getIsLocked(), False)
                clsFormControl.setIMEModeFromCheckType(txtProcessItemID, objDR("InputCondition" & clsTableItem.ItemType.TYPE_PROCESS_INFO_ID))
            End If
            If (objDR.Table.Columns.Contains("CustomDataName" & clsTableItem.ItemType.TYPE_PROCESS_INFO_NAME) = True) AndAlso Not IsDBNull(objDR("CustomDataName" & clsTableItem.ItemType.TYPE_PROCESS_INFO_NAME)) Then
                txtProcessItemName.Text = objDR(dgvcProcessItemNameLst.DataPropertyName)
                txtProcessItemName.MaxLength = objDR("Length" & clsTableItem.ItemType.TYPE_PROCESS_INFO_NAME)
                clsFormControl.setControlAttribute(txtProcessItemName, objDR("Attribute" & clsTableItem.ItemType.TYPE_PROCESS_INFO_NAME), ParentInputForm.FLX_Parameter.getIsLocked(), False)
                clsFormControl.setIMEModeFromCheckType(txtProcessItemName, objDR("InputCondition" & clsTableItem.ItemType.TYPE_PROCESS_INFO_NAME))
            End If

            SkipTextChangeFlag = False

        End If

    End Sub

    Private _SkipTextChangeFlag As Boolean = False
    ''' <summary>
    ''' When True, both TextChanged handlers return without writing to the grid. It is set only
    ''' while RowEnter loads a row.
    ''' </summary>
    Private Property SkipTextChangeFlag As Boolean
        Get
            Return _SkipTextChangeFlag
        End Get
        Set(value As Boolean)
            _SkipTextChangeFlag = value
        End Set
    End Property

    Private Sub txtProcessItemID_TextChanged(sender As Object, e As EventArgs) Handles txtProcessItemID.TextChanged
        If SkipTextChangeFlag = False Then
            ' An edit applies to all selected rows, so one keystroke can change several records at
            ' once. The grid then shows the new value through the binding.
            For Each objDRV As DataGridViewRow In dgvProcessInfo.SelectedRows
                objDRV.DataBoundItem.Row(dgvcProcessItemIDLst.DataPropertyName) = txtProcessItemID.Text
            Next
        End If
    End Sub

    Private Sub txtProcessItemName_TextChanged(sender As Object, e As EventArgs) Handles txtProcessItemName.TextChanged
        If SkipTextChangeFlag = False Then
            For Each objDRV As DataGridViewRow In dgvProcessInfo.SelectedRows
                objDRV.DataBoundItem.Row(dgvcProcessItemNameLst.DataPropertyName) = txtProcessItemName.Text
            Next
        End If
    End Sub

    Private Property ParentInputForm As frmBaseShapeItemIO
        Get
            ' TryCast yields Nothing when the control is not hosted on a frmBaseShapeItemIO, and
            ' every member access through this property would then throw.
            Return TryCast(Me.ParentForm, frmBaseShapeItemIO)
        End Get
        Set(value As frmBaseShapeItemIO)

        End Set
    End Property

End Class
