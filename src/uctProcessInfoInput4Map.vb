''' <summary>
''' Shows a shape's process information entries in a grid, one row per entry with an ID and a name,
''' and edits them through two text boxes. init builds a DataTable by flattening each entry's child
''' items into suffixed columns and binds it through a BindingSource. adjustListData then picks a
''' level, filters the grid to that level and below, and selects the first row at that level.
''' Selecting a row loads the text boxes while SkipTextChangeFlag is set, and later text changes are
''' written back into the selected rows. All data comes from the hosting form's FLX_Parameter.
''' </summary>
Public Class uctProcessInfoInput4Map
#Region "プロパティ"
    ''' <summary>
    ''' Cast of the hosting form, or Nothing when the control sits on any other form or on none.
    ''' Assigning this property has no effect.
    ''' </summary>
    Private Property ParentInputForm As frmBaseShapeItemIO
        Get
            Return TryCast(Me.ParentForm, frmBaseShapeItemIO)
        End Get
        Set(value As frmBaseShapeItemIO)
        End Set
    End Property

    '----------------------------------------------------------------------
    ''' <summary>
    ''' コントロールのテキスト変更によるデータグリッドのデータ更新を
    ''' スキップするかどうか
    ''' </summary>
    '----------------------------------------------------------------------
    Private Property SkipTextChangeFlag As Boolean = False

#End Region

    ''' <summary>
    ''' Call after ddlProcessLevel is bound to a BindingSource and while the control is on its
    ''' frmBaseShapeItemIO form. The table is loaded through the parent form, and adjustListData
    ''' sets a filter on the drop-down's BindingSource.
    ''' </summary>
    Public Sub init()
        ''処理情報のデータセット
        Dim dtProcessInfo As DataTable = getProcessInfoDataTable()
        Dim bs As New BindingSource
        bs.DataSource = dtProcessInfo
        ' The grid gets a BindingSource, not the table itself. adjustListData and
        ' getDefaultProcessLevel read it back from dgvProcessInfo.DataSource to filter rows and to
        ' reach the table.
        dgvProcessInfo.DataSource = bs
        ''列のソートを無効に設定
        clsFormControl.setDataGridViewSortMode(dgvProcessInfo, DataGridViewColumnSortMode.NotSortable)

        ''処理情報のレベル順序付け
        adjustListData(True)
    End Sub

    ''' <summary>
    ''' Widens each entry row with its child items. Every child column is copied into a parent
    ''' column named after the column plus the child's Type, so an entry with both an ID child and a
    ''' name child gets separate Length, Attribute and CustomDataName columns for each. The two
    ''' CustomDataValue columns hold what the grid shows.
    ''' </summary>
    Private Function getProcessInfoDataTable() As DataTable
        Dim dtProcessInfo As DataTable
        Dim strColName As String
        dtProcessInfo = clsDataTable2ADORecordset.reverse(Me.ParentInputForm.FLX_Parameter.getProcessInfoItems())
        ''ID、名称項目を拡張
        dtProcessInfo.Columns.Add("CustomDataValue" & clsTableItem.ItemType.TYPE_PROCESS_INFO_ID,
                                   Type.GetType("System.String"))
        ' Both display columns exist before any child is copied. The copy loop therefore reuses
        ' them instead of creating them with the child column's type.
        dtProcessInfo.Columns.Add("CustomDataValue" & clsTableItem.ItemType.TYPE_PROCESS_INFO_NAME,
                                   Type.GetType("System.String"))
        ''ID、名称項目をデータグリッドの列に設定します
        dgvcProcessItemIDLst.DataPropertyName = "CustomDataValue" & clsTableItem.ItemType.TYPE_PROCESS_INFO_ID
        dgvcProcessItemNameLst.DataPropertyName = "CustomDataValue" & clsTableItem.ItemType.TYPE_PROCESS_INFO_NAME

        Call clsList.ProcessInfo.initSpecialColumn(dtProcessInfo)

        ''ID、名称項目を格納します
        For Each drProcessInfo As DataRow In dtProcessInfo.Rows
            ' Children are fetched per entry by the entry's ShapeId and Id.
            Dim dtProcessInfoItem As DataTable = clsDataTable2ADORecordset.reverse(Me.ParentInputForm.FLX_Parameter.getItemsByParentId(
                                                                                                                drProcessInfo.Item("ShapeId"),
                                                                                                             drProcessInfo.Item("Id")))
            For Each drProcessInfoItem As DataRow In dtProcessInfoItem.Rows
                For Each dcProcessInfoItem As DataColumn In dtProcessInfoItem.Columns
                    ' The Type suffix keeps ID and name children apart; for example, Length of the
                    ' ID child and Length of the name child land in different columns. A column is
                    ' created the first time any entry needs it, and entries without a child of
                    ' that type hold DBNull there.
                    strColName = dcProcessInfoItem.ColumnName & drProcessInfoItem.Item("Type")
                    If dtProcessInfo.Columns.Contains(strColName) = False Then
                        dtProcessInfo.Columns.Add(strColName, dcProcessInfoItem.DataType)
                    End If
                    drProcessInfo.Item(strColName) = drProcessInfoItem.Item(dcProcessInfoItem)
                Next
                ' This runs after the column copy, so each display column ends with the value
                ' inheritHighShapeValue returns for the child's CustomDataName. That value
                ' replaces anything the copy wrote under the same column name.
                Select Case drProcessInfoItem.Item("Type")
                    Case clsTableItem.ItemType.TYPE_PROCESS_INFO_ID
                        drProcessInfo.Item(dgvcProcessItemIDLst.DataPropertyName) = Me.ParentInputForm.FLX_Parameter.inheritHighShapeValue(
                                                                                                                    drProcessInfoItem.Item("CustomDataName"))
                    Case clsTableItem.ItemType.TYPE_PROCESS_INFO_NAME
                        drProcessInfo.Item(dgvcProcessItemNameLst.DataPropertyName) = Me.ParentInputForm.FLX_Parameter.inheritHighShapeValue(
                                                                                                                    drProcessInfoItem.Item("CustomDataName"))
                End Select

            Next
        Next

        Return dtProcessInfo
    End Function

    ''' <summary>処理情報入力コントロールをアクティブにする </summary>
    ''' <param name="p_objCell">選択されているセル</param>
    Private Sub activeProcessInfoInputItem(ByVal p_objCell As DataGridViewCell)

        ' Header cells have RowIndex -1, and an empty grid has no current cell. The class column has
        ' no editor, so only the ID and name columns move focus.
        If p_objCell IsNot Nothing AndAlso p_objCell.RowIndex >= 0 Then
            Select Case p_objCell.ColumnIndex
                Case dgvcProcessItemIDLst.Index
                    Me.ParentInputForm.ActiveControl = Me.txtProcessItemID
                Case dgvcProcessItemNameLst.Index
                    Me.ParentInputForm.ActiveControl = Me.txtProcessItemName
            End Select
        End If
    End Sub

    ''' <summary>
    ''' KeyData includes modifier keys, so only a plain F2 matches; Shift+F2 or Ctrl+F2 do nothing
    ''' here.
    ''' </summary>
    Private Sub dgvProcessInfo_KeyDown(sender As Object, e As KeyEventArgs) Handles dgvProcessInfo.KeyDown
        If e.KeyData = Keys.F2 Then
            activeProcessInfoInputItem(dgvProcessInfo.CurrentCell)
        End If
    End Sub

    Private Sub dgvProcessInfo_CellDoubleClick(sender As Object, e As DataGridViewCellEventArgs) Handles dgvProcessInfo.CellDoubleClick
        ' Uses the grid's current cell rather than the row and column in e, so the same column
        ' rules as for F2 apply.
        activeProcessInfoInputItem(dgvProcessInfo.CurrentCell)
    End Sub

    ''' <summary> データグリッドの行選択時に処理情報入力コントロールを更新する </summary>
    Private Sub dgvProcessInfo_RowEnter(sender As Object, e As DataGridViewCellEventArgs) Handles dgvProcessInfo.RowEnter
        If e.RowIndex >= 0 Then

            ''テキスト変更による、データグリッドの値更新をスキップ
            Me.SkipTextChangeFlag = True
            ' DataBoundItem is the DataRowView supplied by the BindingSource. Its Row, resolved by
            ' late binding, is the underlying table row.
            Dim drProcessInfo As DataRow = dgvProcessInfo.Rows(e.RowIndex).DataBoundItem.Row
            ' A row is editable only when the parameter is not locked and the row's Id equals the
            ' Id of the item selected in ddlProcessLevel; all other rows get locked text boxes.
            ' With no drop-down selection, only the parameter lock counts.
            Dim blIsLocked As Boolean = Me.ParentInputForm.FLX_Parameter.getIsLocked()
            If blIsLocked = False Then
                Dim dvLevelItem As DataRowView = TryCast(ddlProcessLevel.SelectedItem, DataRowView)
                If Not dvLevelItem Is Nothing Then
                    blIsLocked = (drProcessInfo.Item("Id").ToString <> dvLevelItem.Item("Id").ToString)
                End If
            End If

            Dim strColNameID As String = dgvcProcessItemIDLst.DataPropertyName
            Dim strColNameName As String = dgvcProcessItemNameLst.DataPropertyName
            ' These assignments raise TextChanged. The flag set above keeps them from writing the
            ' loaded values back into the row. A row without a child of a type holds DBNull there.
            txtProcessItemID.Text = drProcessInfo.Item(strColNameID).ToString
            txtProcessItemName.Text = drProcessInfo.Item(strColNameName).ToString
            ' Settings are applied only when the entry has an ID child with a CustomDataName.
            ' MaxLength, the input attribute with the lock state, and the IME mode then come from
            ' that child's Length, Attribute and InputCondition columns.
            If drProcessInfo.Table.Columns.Contains("CustomDataName" & clsTableItem.ItemType.TYPE_PROCESS_INFO_ID) AndAlso Not IsDBNull(drProcessInfo.Item("CustomDataName" & clsTableItem.ItemType.TYPE_PROCESS_INFO_ID)) Then
                txtProcessItemID.Text = drProcessInfo.Item(strColNameID)
                txtProcessItemID.MaxLength = drProcessInfo.Item("Length" & clsTableItem.ItemType.TYPE_PROCESS_INFO_ID)
                clsFormControl.setControlAttribute(txtProcessItemID,
                                                   drProcessInfo.Item("Attribute" & clsTableItem.ItemType.TYPE_PROCESS_INFO_ID),
                                                   blIsLocked, False)
                clsFormControl.setIMEModeFromCheckType(txtProcessItemID,
                                                       drProcessInfo.Item("InputCondition" & clsTableItem.ItemType.TYPE_PROCESS_INFO_ID))
            End If
            ' Same steps for the name text box, using the name child's columns.
            If drProcessInfo.Table.Columns.Contains("CustomDataName" & clsTableItem.ItemType.TYPE_PROCESS_INFO_NAME) AndAlso Not IsDBNull(drProcessInfo.Item("CustomDataName" & clsTableItem.ItemType.TYPE_PROCESS_INFO_NAME)) Then
                txtProcessItemName.Text = drProcessInfo.Item(strColNameName)
                txtProcessItemName.MaxLength = drProcessInfo.Item("Length" & clsTableItem.ItemType.TYPE_PROCESS_INFO_NAME)
                clsFormControl.setControlAttribute(txtProcessItemName,
                                                   drProcessInfo.Item("Attribute" & clsTableItem.ItemType.TYPE_PROCESS_INFO_NAME),
                                                   blIsLocked, False)
                clsFormControl.setIMEModeFromCheckType(txtProcessItemName,
                                                       drProcessInfo.Item("InputCondition" & clsTableItem.ItemType.TYPE_PROCESS_INFO_NAME))
            End If
            ''テキスト変更によるデータグリッドの更新を有効にする
            Me.SkipTextChangeFlag = False
        End If
    End Sub

    ''' <summary>処理情報のID値をデータグリッドに設定する </summary>
    Private Sub txtProcessItemID_TextChanged(sender As Object, e As EventArgs) Handles txtProcessItemID.TextChanged
        ' Outside a RowEnter load, each change is copied into the ID display column of every
        ' selected row. With several rows selected, they all receive the same text.
        If Me.SkipTextChangeFlag = False Then
            For Each dgvRow As DataGridViewRow In dgvProcessInfo.SelectedRows
                dgvRow.DataBoundItem.Row(dgvcProcessItemIDLst.DataPropertyName) = txtProcessItemID.Text
            Next
        End If
    End Sub

    ''' <summary>処理情報の名称をデータグリッドに設定する </summary>
    Private Sub txtProcessItemName_TextChanged(sender As Object, e As EventArgs) Handles txtProcessItemName.TextChanged
        ' Same as for the ID box, writing into the name display column.
        If Me.SkipTextChangeFlag = False Then
            For Each dgvRow As DataGridViewRow In dgvProcessInfo.SelectedRows
                dgvRow.DataBoundItem.Row(dgvcProcessItemNameLst.DataPropertyName) = txtProcessItemName.Text
            Next
        End If
    End Sub

    ''' <summary>処理情報の設定レベル順に処理情報入力一覧を再表示する </summary>
    Private Sub ddlProcessLevel_SelectedValueChanged(sender As Object, e As EventArgs) Handles ddlProcessLevel.SelectedValueChanged
        ' Called with p_blInit False, so the level shown in the drop-down is used as is and the
        ' drop-down's filter stays unchanged.
        Call adjustListData()
    End Sub

    ''' <summary>
    ''' 処理情報の設定レベルにより、処理情報の順序付け、無効化を行う
    ''' </summary>
    ''' <param name="p_blInit">初期表示かどうか</param>
    Private Sub adjustListData(Optional ByVal p_blInit As Boolean = False)
        ' Example: with a default level of 2 and entries at levels 1, 2 and 3, the drop-down keeps
        ' levels 2 and up. RegistFlag becomes False, True, False, the grid shows the level 1 and
        ' level 2 rows, and the level 2 row becomes current.
        Dim intSelectedLevel As Integer = 0
        Dim bsLevel As BindingSource = TryCast(ddlProcessLevel.DataSource, BindingSource)
        Dim bsProcessInfo As BindingSource = TryCast(dgvProcessInfo.DataSource, BindingSource)

        ' SelectedValue is converted to Integer by late binding. On the first call it is replaced
        ' by the computed default. Setting SelectedValue there can raise SelectedValueChanged,
        ' which runs this method again without p_blInit; this call then repeats the flag and
        ' filter steps with the same level.
        intSelectedLevel = ddlProcessLevel.SelectedValue
        ''初期表示の場合
        If p_blInit = True Then
            ''設定されているレベル値から、初期表示する処理情報レベルを取得
            intSelectedLevel = getDefaultProcessLevel()
            ''選択されているレベル以下の値をフィルタ
            bsLevel.Filter = "ItemLevel>=" & intSelectedLevel
            ''デフォルトのレベルを選択
            ddlProcessLevel.SelectedValue = intSelectedLevel
        End If

        ''選択されているレベルから、データグリッドの入力可否を設定
        If bsProcessInfo IsNot Nothing Then
            Dim dtProcessInfo As DataTable = TryCast(bsProcessInfo.DataSource, DataTable)
            If dtProcessInfo IsNot Nothing Then
                ''データ登録対象かどうか(レベルが現在選択されているレベルに一致しているもの)
                For Each drProcessInfo As DataRow In dtProcessInfo.Rows
                    ' Integer.Equals(Object) is True only for a boxed Integer with the same value,
                    ' so ItemLevel must hold Integer values for any row to be flagged. Every row
                    ' is flagged, including rows the filter is about to hide.
                    drProcessInfo.Item("RegistFlag") = intSelectedLevel.Equals(drProcessInfo.Item("ItemLevel"))
                Next
            End If
        End If
        If bsProcessInfo IsNot Nothing Then
            ''選択されているレベル以下をフィルタ
            bsProcessInfo.Filter = "ItemLevel<=" & intSelectedLevel
            ''現在選択されている処理情報レベルを先頭に選択する
            For Each dgvRow As DataGridViewRow In dgvProcessInfo.Rows
                ' Rows are scanned in grid order, so the first visible row at the selected level
                ' wins. Setting CurrentCell raises RowEnter when the row changes, which loads that
                ' row into the text boxes. The scroll setting puts the row at the top of the
                ' visible area.
                If intSelectedLevel.Equals(dgvRow.DataBoundItem.Row("ItemLevel")) Then
                    dgvRow.Selected = True
                    dgvProcessInfo.CurrentCell = dgvProcessInfo.Item(dgvcProcessItemIDLst.Index, dgvRow.Index)
                    dgvProcessInfo.FirstDisplayedScrollingRowIndex = dgvRow.Index
                    Exit For
                End If
            Next
        End If

    End Sub

    ''' <summary>処理情報のレベル値を取得する </summary>
    ''' <returns>設定された最大レベル値</returns>
    Private Function getDefaultProcessLevel() As Integer
        ' Walks the entries from last to first and stops at the first one with data. An entry with
        ' its own ID or name CustomData gives its own level. An entry that only inherits a value
        ' gives its level plus one, unless it is the last entry. Entries with neither are skipped,
        ' and the result stays 0 when nothing matches or the last entry only inherits. Example:
        ' for levels 1, 2 and 3, where level 3 is empty and level 2 only inherits, the result is
        ' 3.
        Dim intUseMaxProcessLevel As Integer = 0
        Dim strIDCustomDataName As String
        Dim strNameCustomDataName As String
        Dim bsProcessInfo As BindingSource = TryCast(dgvProcessInfo.DataSource, BindingSource)
        If bsProcessInfo IsNot Nothing Then
            Dim dtProcessInfo As DataTable = TryCast(bsProcessInfo.DataSource, DataTable)
            If dtProcessInfo IsNot Nothing Then

                ''後ろから「値が設定されているレベル」を取得
                For intIdx As Integer = dtProcessInfo.Rows.Count - 1 To 0 Step -1
                    ' Reads the unfiltered table, so hidden rows count too. Both CustomDataName
                    ' columns must exist, meaning some entry has a child of each type, because
                    ' DataRow.Item throws for an unknown column name. ToString turns DBNull into
                    ' an empty string.
                    strIDCustomDataName = dtProcessInfo.Rows(intIdx).Item("CustomDataName" & clsTableItem.ItemType.TYPE_PROCESS_INFO_ID).ToString
                    strNameCustomDataName = dtProcessInfo.Rows(intIdx).Item("CustomDataName" & clsTableItem.ItemType.TYPE_PROCESS_INFO_NAME).ToString
                    ''名称IDまたは名称が設定されているかどうか
                    If Me.ParentInputForm.FLX_Parameter.isEmptyCustomData(strIDCustomDataName) = False OrElse
                        Me.ParentInputForm.FLX_Parameter.isEmptyCustomData(strNameCustomDataName) = False Then
                        intUseMaxProcessLevel = dtProcessInfo.Rows(intIdx).Item("ItemLevel")
                        Exit For
                    End If
                    ''親から継承されているかどうか
                    If String.IsNullOrEmpty(Me.ParentInputForm.FLX_Parameter.inheritHighShapeValue(strIDCustomDataName).ToString) AndAlso
                        String.IsNullOrEmpty(Me.ParentInputForm.FLX_Parameter.inheritHighShapeValue(strNameCustomDataName).ToString) Then
                        Continue For
                    End If
                    ''最下位？
                    If intIdx < dtProcessInfo.Rows.Count - 1 Then
                        ' The entry only inherits, so the default becomes the level after it; the
                        ' ItemLevel value is added to 1 through late binding.
                        intUseMaxProcessLevel = dtProcessInfo.Rows(intIdx).Item("ItemLevel") + 1
                    End If
                    Exit For
                Next
            End If
        End If
        Return intUseMaxProcessLevel
    End Function

End Class
