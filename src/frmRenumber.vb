' Shows a grid of shapes with an editable, zero-padded start number, and renumbers the ticked ones
' when OK is pressed. Load calls init, which builds the grid's table through setReNumberList,
' localizes the labels and sets which columns are read-only. When OK is pressed, checkInput
' validates the ticked rows and execRenumber applies them. Both of those methods read the same
' DataTable back through the grid's BindingSource.
Option Explicit On

Public Class frmRenumber

    ''' <summary>
    ''' Load event of form
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    Private Sub frmRenumber_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Call init()
    End Sub
    ''' <summary>
    ''' Click event of OK button
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    Private Sub cmdOk_Click(sender As Object, e As EventArgs) Handles cmdOk.Click
        'Check input
        ' On failure the dialog stays open and nothing is renumbered or stored.
        If Not checkInput() Then
            Exit Sub
        End If

        'do renumber
        Call execRenumber()

        'close dialog
        Call Me.cmdCancel.PerformClick()
    End Sub

    ''' <summary>
    ''' CellValueChanged event of DataGridView
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    Private Sub dgvRenumberShape_CellValueChanged(sender As Object,
                                                  e As DataGridViewCellEventArgs) _
                                                  Handles dgvRenumberShape.CellValueChanged
        ' Header cells report a negative row or column index, so they are ignored here.
        If (e.ColumnIndex >= 0) AndAlso (e.RowIndex >= 0) Then
            Dim dgv As cmpDataGridView4List = DirectCast(sender, cmpDataGridView4List)
            If dgv.Columns(e.ColumnIndex).Name = Me.dgvcRenumberListStartNo.Name Then
                Dim dr As DataRow = DirectCast(dgv.Rows(e.RowIndex).DataBoundItem, DataRowView).Row
                ' Padding depends on the row's Id as well as on the typed text, so the bound
                ' DataRow is fetched to supply that Id.
                Dim sConvertedNo As String = FLX_Parameter.getZeroPaddingShapeNo(dgv.CurrentCell.Value.ToString, dr("Id").ToString)
                ' Assigning the cell raises CellValueChanged again, so the value is written only
                ' when it differs from the padded form.
                If Not dgv.CurrentCell.Value.ToString = sConvertedNo Then
                    dgv.CurrentCell.Value = sConvertedNo
                End If
            End If
        End If
    End Sub

    ''' <summary>
    ''' Initialize
    ''' </summary>
    Private Sub init()
        With Me.dgvRenumberShape
            'Set read only
            .ImeMode = ImeMode.Disable
            ' When the grid is locked the whole grid is read-only. Otherwise every column except
            ' the shape-name column stays editable.
            .ReadOnly = FLX_Parameter.getIsLocked
            If Not .ReadOnly Then
                For Each dgvColumn As DataGridViewColumn In .Columns
                    dgvColumn.ReadOnly = (dgvColumn.Name = Me.dgvcRenumberListShapeName.Name)
                Next
            End If
        End With

        'Set recommended max input length for dgv
        Me.dgvcRenumberListStartNo.MaxInputLength =
            FLX_Parameter.System.GetValue("0001").ToString.Length

        'Set data property names of DataGridColumns
        Me.dgvcRenumberListCheck.DataPropertyName = "RenumberCheck"
        Me.dgvcRenumberListShapeName.DataPropertyName = "ListDispName"
        Me.dgvcRenumberListStartNo.DataPropertyName = "RenumberStartNo"

        'set renumber list
        Call setReNumberList()

        Me.lblMessage.Text = FLX_Parameter.Localize.getValue("1062")
        Me.dgvcRenumberListCheck.HeaderText = ""
        Me.dgvcRenumberListShapeName.HeaderText = FLX_Parameter.Localize.getValue("1002")
        Me.dgvcRenumberListStartNo.HeaderText = FLX_Parameter.Localize.getValue("1004")
        Me.chkRenumShapeNo.Text = FLX_Parameter.Localize.getValue("1006")
        Me.cmdOk.Text = FLX_Parameter.Localize.getValue("1100")
        Me.cmdCancel.Text = FLX_Parameter.Localize.getValue("1101")
    End Sub

    ''' <summary>
    ''' ReNumber List生成
    ''' </summary>
    Private Sub setReNumberList()
        ' Two unbound columns are added to the shape table: an unticked check box and the row's
        ' current start number, padded in the same way as values typed into the grid.
        Dim dtRenumberShapeTable As DataTable = clsDataTable2ADORecordset.reverse(FLX_Parameter.getShapes4frmRenumber)
        dtRenumberShapeTable.Columns.Add("RenumberCheck", Type.GetType("System.Boolean"))
        dtRenumberShapeTable.Columns.Add("RenumberStartNo", Type.GetType("System.String"))
        For Each dr As DataRow In dtRenumberShapeTable.Rows
            dr("RenumberCheck") = False
            dr("RenumberStartNo") = FLX_Parameter.getZeroPaddingShapeNo(FLX_Parameter.getDiagramSettingStartNo(dr.Item("Id")), dr.Item("Id"))
        Next

        ' Wrapping the table in a BindingSource is required, because checkInput and execRenumber
        ' unwrap exactly this chain to reach the DataTable.
        Dim tmpBindingSource = New BindingSource()
        tmpBindingSource.DataSource = dtRenumberShapeTable
        Me.dgvRenumberShape.DataSource = tmpBindingSource
    End Sub

    ''' <summary>
    ''' Check input
    ''' </summary>
    ''' <returns></returns>
    Private Function checkInput() As Boolean
        ' Only ticked rows are checked. A non-empty string from checkShapeNumber counts as a
        ' rejection, so an empty grid or one with nothing ticked passes.
        checkInput = True
        Dim dt As DataTable =
            TryCast(TryCast(Me.dgvRenumberShape.DataSource, BindingSource).DataSource, DataTable)
        For Each dr As DataRow In dt.Rows
            If CBool(dr("RenumberCheck")) Then
                If Not FLX_Parameter.checkShapeNumber(dr("RenumberStartNo").ToString.Trim()) = "" Then
                    checkInput = False
                    Exit Function
                End If
            End If

        Next
    End Function

    ''' <summary>
    ''' execute
    ''' </summary>
    Private Sub execRenumber()
        ' The optional renumbering behind the check box runs before any start numbers are applied.
        If Me.chkRenumShapeNo.Checked Then
            FLX_Parameter.renumberiGrafxShapeNumber()
        End If

        ' Ticked rows are split by shape type into two Id-to-start-number dictionaries. The
        ' dictionary's Add raises an error if the same Id is added twice.
        Dim dicActivityShapeData As Object = CreateObject("Scripting.Dictionary")
        Dim dicIncidentShapeData As Object = CreateObject("Scripting.Dictionary")
        Dim dt As DataTable =
            TryCast(TryCast(Me.dgvRenumberShape.DataSource, BindingSource).DataSource, DataTable)
        For Each dr As DataRow In dt.Rows
            If CBool(dr("RenumberCheck")) Then
                Select Case dr("ShapeTypeId")
                    Case clsTableShape.ShapeType.TYPE_ACTIVITY, clsTableShape.ShapeType.TYPE_ACTIVITYMAP
                        dicActivityShapeData.Add(dr("Id").ToString, dr("RenumberStartNo").ToString)
                    Case clsTableShape.ShapeType.TYPE_INCIDENT_ACCIDENT,
                         clsTableShape.ShapeType.TYPE_INCIDENT_CONTROL,
                         clsTableShape.ShapeType.TYPE_INCIDENT_KPI,
                         clsTableShape.ShapeType.TYPE_INCIDENT_RISK,
                         clsTableShape.ShapeType.TYPE_INCIDENT_STRATEGY
                        dicIncidentShapeData.Add(dr("Id").ToString, dr("RenumberStartNo").ToString)
                End Select

                ' This runs for every ticked row, including rows whose type matches neither case
                ' above. Such rows keep their stored start number but are not renumbered.
                FLX_Parameter.setCustomDataValue("bp_StartNumber" & dr("Id"), dr("RenumberStartNo"))
            End If
        Next

        'renumber operate
        FLX_Parameter.renumberShapeNumber(dicActivityShapeData)
        ' Activity shapes are renumbered before incident shapes. Both calls are made even when a
        ' dictionary is empty.
        FLX_Parameter.renumberShapeNumber(dicIncidentShapeData)

    End Sub
End Class
