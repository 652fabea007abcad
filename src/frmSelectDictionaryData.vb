''' <summary>
''' Shows every dictionary entry as one grid row and lets the user pick one, leaving its
''' DictionaryId in selectDicitonaryId. On load, grid columns are built from the dictionary item
''' definitions, rows are pivoted from all dictionary data records, and a group drop-down is filled
''' from the distinct bp_DictionaryGroupID values of the bound table. The drop-down narrows the rows
''' through the grid's BindingSource filter. OK or a double-click on a cell stores the selected
''' row's id and then raises the cancel button's click.
''' </summary>
Public Class frmSelectDictionaryData
    ''' <summary>
    ''' Written only by setSelectDictionaryID, and only when a row is selected.
    ''' </summary>
    Public Property selectDicitonaryId As String

    Public Sub New()
        ' この呼び出しは、Windows フォーム デザイナーで必要です。
        InitializeComponent()
    End Sub
    Private Sub frmSelectDictionaryData_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        init()
    End Sub
    Private Sub cmdOk_Click(sender As Object, e As EventArgs) Handles cmdOk.Click
        setSelectDictionaryID()
    End Sub
    Private Sub dgvDictionaryData_CellDoubleClick(sender As Object, e As DataGridViewCellEventArgs) Handles dgvDictionaryData.CellDoubleClick
        setSelectDictionaryID()
    End Sub
    Private Sub init()
        'ボタン
        cmdOk.Text = FLX_Parameter.Localize.getValue("1100")
        cmdCancel.Text = FLX_Parameter.Localize.getValue("1101")
        ' This must run before setDictionaryGroupidDDL, which casts the grid's DataSource to the
        ' BindingSource assigned here.
        setDictionaryDataList()
        setDictionaryGroupidDDL()
    End Sub

    Private Sub setDictionaryDataList()
        Dim dtDictionaryItemData As New DataTable
        Dim dtItemRec As DataTable
        Dim dtDictionaryData As DataTable

        With dgvDictionaryData
            ' Clearing the binding and the columns first keeps a repeated call from adding
            ' duplicate columns.
            .DataSource = Nothing
            .Columns.Clear()
            dtItemRec = (clsDataTable2ADORecordset.reverse(FLX_Parameter.getAllItems)) '表示項目を取得する
            dtDictionaryData = (clsDataTable2ADORecordset.reverse(FLX_Parameter.getDictionaryItemRec))
            '表示列からアイテム属性を持つ列を除く
            Call clsFormControl.removeItemByItemAttribute(dtDictionaryData, dtItemRec)
            '辞書データListを作成
            ' DictionaryId has no grid column of its own. It stays in the table so
            ' setSelectDictionaryID can read it from the selected row. getDictionaryDataTable
            ' writes it even when every item is left out.
            dtDictionaryItemData.Columns.Add("DictionaryId", GetType(Integer))

            ' Each item row adds matching columns to both the table and the grid, so the column
            ' names double as DataPropertyName bindings.
            For Each drItemRec As DataRow In dtDictionaryData.Rows
                addColumn2DataTableAndGridView(dtDictionaryItemData, drItemRec)
            Next


            ' The rows are filled only after every column exists, because values are written by
            ' column name.
            dtDictionaryItemData = getDictionaryDataTable(dtDictionaryItemData)
            .DataSource = clsFormControl.DataSource.getBindingSource(dtDictionaryItemData)

            .AutoResizeColumns(DataGridViewAutoSizeColumnsMode.DisplayedCells)
            .AutoResizeRows(DataGridViewAutoSizeRowsMode.DisplayedCells)
        End With
    End Sub

    ''' <summary>
    ''' A decision-tree item gets two columns: a visible one, named by
    ''' getDecTreeResultCoustomDataName, for the answer text, and a hidden one for the raw value.
    ''' Both grid columns carry the item row in Tag so setDictioranyDataDispValue can recognise
    ''' them.
    ''' </summary>
    Private Overloads Sub addColumn2DataTableAndGridView(p_dtDictionaryData As DataTable, p_drItem As DataRow)
        Dim iCol As Integer
        Dim bVisible As Boolean = True
        Dim strCoustomDataName As String
        With dgvDictionaryData
            If p_drItem.Item("Type").ToString = clsTableItem.ItemType.TYPE_EXT_DECISION_TREE Then
                strCoustomDataName = FLX_Parameter.getDecTreeResultCoustomDataName(p_drItem.Item("CustomDataName").ToString)
                p_dtDictionaryData.Columns.Add(strCoustomDataName, GetType(String))
                iCol = .Columns.Add(strCoustomDataName, p_drItem.Item("DispName").ToString)
                .Columns(iCol).DataPropertyName = strCoustomDataName
                .Columns(iCol).Visible = True
                .Columns(iCol).Tag = p_drItem
                bVisible = False
            End If
            p_dtDictionaryData.Columns.Add(p_drItem.Item("CustomDataName").ToString, GetType(String))
            iCol = .Columns.Add(p_drItem.Item("CustomDataName").ToString, p_drItem.Item("DispName").ToString)
            .Columns(iCol).DataPropertyName = p_drItem.Item("CustomDataName").ToString
            .Columns(iCol).Visible = bVisible
            .Columns(iCol).Tag = p_drItem
            ' The group column is moved to the first display position; setDictionaryGroupidDDL
            ' also reads its header text by this name.
            If .Columns(iCol).Name = "bp_DictionaryGroupID" Then
                .Columns(iCol).DisplayIndex = 0
            End If
        End With
    End Sub
    ''' <summary>
    ''' Source records come one per id and item. A new row starts whenever DictionaryId differs from
    ''' the previous record's, so the records must arrive grouped by id. For example, ids 1,1,2,1
    ''' produce three rows, with id 1 split across two of them.
    ''' </summary>
    Private Overloads Function getDictionaryDataTable(p_dtDictionaryData As DataTable) As DataTable
        Dim dtDictionaryData As DataTable
        Dim strDictionaryId As String = ""
        Dim drNewDicData As DataRow = Nothing
        dtDictionaryData = (clsDataTable2ADORecordset.reverse(FLX_Parameter.getAllDictionaryDataRec))

        For Each drDictionaryData As DataRow In dtDictionaryData.Rows
            ' strDictionaryId starts as "", so the first record opens the first row; later records
            ' with the same id fill that row.
            If Not strDictionaryId = drDictionaryData.Item("DictionaryId").ToString Then
                drNewDicData = p_dtDictionaryData.NewRow
                p_dtDictionaryData.Rows.Add(drNewDicData)
                drNewDicData.Item("DictionaryId") = drDictionaryData.Item("DictionaryId").ToString
            End If
            ' Records for items that were left out of the columns are skipped.
            If p_dtDictionaryData.Columns.Contains(drDictionaryData.Item("CustomDataName").ToString) Then
                Call setDictioranyDataDispValue(drNewDicData, drDictionaryData)
            End If
            strDictionaryId = drDictionaryData.Item("DictionaryId").ToString
        Next
        Return p_dtDictionaryData
    End Function
    ''' <summary>
    ''' The raw value always goes to the column named by CustomDataName. For a decision-tree column,
    ''' the answer text from getQuestionAnswer also goes to its display column.
    ''' </summary>
    Private Sub setDictioranyDataDispValue(p_drNewDicDataRow As DataRow, p_drDicItemData As DataRow)
        Dim strCoustomDataName As String = p_drDicItemData.Item("CustomDataName").ToString
        Dim strValue As String = p_drDicItemData.Item("Value").ToString
        Dim dgvCol As DataGridViewColumn
        If dgvDictionaryData.Columns.Contains(strCoustomDataName) Then
            dgvCol = dgvDictionaryData.Columns(strCoustomDataName)
            ' The Tag set in addColumn2DataTableAndGridView is what marks the item as a decision
            ' tree here.
            If dgvCol.Tag IsNot Nothing Then
                Dim drColTag As DataRow
                drColTag = TryCast(dgvCol.Tag, DataRow)
                If drColTag IsNot Nothing AndAlso (drColTag.Item("Type").ToString = clsTableItem.ItemType.TYPE_EXT_DECISION_TREE) Then
                    '表示用の決定木名と、回答を取得
                    Dim strCoustomDataNameDisp As String = FLX_Parameter.getDecTreeResultCoustomDataName(strCoustomDataName)
                    Dim strValueDisp As String = FLX_Parameter.getQuestionAnswer(drColTag.Item("Id"), strValue)
                    '表示用の行に値を設定
                    p_drNewDicDataRow.Item(strCoustomDataNameDisp) = strValueDisp
                End If
            End If
        End If
        '本来の値を設定
        p_drNewDicDataRow.Item(strCoustomDataName) = strValue
    End Sub
    Private Sub setSelectDictionaryID()
        Dim drSelectDicRow As DataRow
        drSelectDicRow = dgvDictionaryData.getFirstSelectedRowsDataRow
        ' With nothing selected, the id stays unchanged and no click is raised.
        If drSelectDicRow IsNot Nothing Then
            selectDicitonaryId = drSelectDicRow.Item("DictionaryId").ToString
            cmdCancel.PerformClick()
        End If
    End Sub
    Private Sub setDictionaryGroupidDDL()
        Dim dtTmp As DataTable
        Dim dvGroup As DataView
        ' This is the DataTable built by getDictionaryDataTable, behind the BindingSource.
        dtTmp = (CType(dgvDictionaryData.DataSource, BindingSource).DataSource)
        dvGroup = New DataView(dtTmp)
        uctDictionaryGroupID.ddlValue.Items.Clear()
        uctDictionaryGroupID.lblName.Text = dgvDictionaryData.Columns("bp_DictionaryGroupID").HeaderText
        uctDictionaryGroupID.ddlValue.Items.Add("(全て)")
        uctDictionaryGroupID.ddlValue.Items.Add("(空白)")
        dvGroup.Sort = "bp_DictionaryGroupID"
        ' ToTable with distinct set to True keeps one row per group value, in the sort order set
        ' just before.
        dtTmp = dvGroup.ToTable(True, "bp_DictionaryGroupID")


        For Each dr As DataRow In dtTmp.Rows
            ' Empty and null groups are not listed, because "(空白)" selects them.
            If Not dr.Item(0).ToString = "" Then
                uctDictionaryGroupID.ddlValue.Items.Add(dr.Item(0).ToString)
            End If
        Next

        uctDictionaryGroupID.ddlValue.SelectedItem = "(全て)"
    End Sub
    ''' <summary>
    ''' The selection becomes a BindingSource filter expression. "(全て)" gives an empty filter, which
    ''' shows all rows, and "(空白)" matches null or ''. Any other value is an equality test with each
    ''' quote doubled, so a'b becomes 'a''b'.
    ''' </summary>
    Private Sub uctDictionaryGroupID_DDL_SelectedValueChanged(sender As Object, e As EventArgs) Handles uctDictionaryGroupID.DDL_SelectedValueChanged
        Dim filterStr As String
        Dim bs As BindingSource = CType(dgvDictionaryData.DataSource, BindingSource)
        filterStr = uctDictionaryGroupID.ddlValue.SelectedItem
        If filterStr = "(全て)" Then
            filterStr = ""
        ElseIf filterStr = "(空白)" Then
            ' filterStr is reset to "" so the expression below compares against an empty string.
            filterStr = ""
            filterStr = "bp_DictionaryGroupID IS NULL OR bp_DictionaryGroupID =" & "'" & filterStr & "'"
        Else
            filterStr = "bp_DictionaryGroupID ='" & Replace(filterStr, "'", "''") & "'"
        End If
        bs.Filter = filterStr

    End Sub
End Class
