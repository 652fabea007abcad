''' <summary>
''' Hosts an editor for extended items: a classification grid, an item grid filtered to the chosen
''' classification, and one editor control per item type, all bound to DataTables that init loads
''' through the parent form's FLX_Parameter. Choosing a classification filters and colours the
''' items, and choosing an item shows its editor and loads its value while SkipTextChangeFlag is
''' set, so the loading is not written back. Edits go into CustomDataValue and CustomDataValueDisp
''' of every selected row, and some edits then recompute auto-compute formulas and cross-matrix
''' lookups. init must run first, because it binds the grids, sets the existence flags and fills
''' CrossMatrixDataTableMap, which the recalculation code reads.
''' </summary>
Public Class uctExtendItemInput

    ''' <summary>
    ''' Resolves to Nothing when the hosting form is not a frmBaseShapeItemIO. Every use
    ''' dereferences it without a check, so the control is expected to sit on that form type.
    ''' </summary>
    Private Property ParentInputForm() As frmBaseShapeItemIO
        Get
            Return TryCast(Me.ParentForm, frmBaseShapeItemIO)
        End Get
        Set(value As frmBaseShapeItemIO)

        End Set
    End Property
    ''' <summary>
    ''' Set while code is filling the editors so that their TextChanged and ItemCheck handlers do
    ''' not copy the loaded value back into the selected rows.
    ''' </summary>
    Private Property SkipTextChangeFlag() As Boolean = False
    ''' <summary>
    ''' Set once in init, and lets the auto-compute recalculation skip the table scan when no item
    ''' of that type exists.
    ''' </summary>
    Private Property ExistsAutoCalcItem() As Boolean = False
    Private Property ExistsCrossMatrixItem() As Boolean = False
    ''' <summary>
    ''' Maps a cross-matrix item's Id, as a string, to its cross-matrix record table.
    ''' resetAllCrossMatrixItem fills it, and the lookup methods read it later. The key is the Id
    ''' alone, without the ShapeId.
    ''' </summary>
    Private Property CrossMatrixDataTableMap() As Hashtable = New Hashtable

    ''' <summary>
    ''' Negative row indexes, such as header events, are ignored.
    ''' </summary>
    Private Sub dgvClassification_RowEnter(sender As Object, e As DataGridViewCellEventArgs) Handles dgvClassification.RowEnter
        If (e.RowIndex >= 0) Then
            SkipTextChangeFlag = True
            Dim drItem As DataRow = CType(dgvClassification.Rows(e.RowIndex).DataBoundItem.Row, DataRow)
            ' 区分名を設定する
            txtExtClassificationName.Text = CType(drItem("DispName"), String)
            ' dgvItemの表示対象を選択行の区分に設定する
            Dim bs = TryCast(dgvItem.DataSource, BindingSource)
            If (Not bs Is Nothing) Then
                ' Builds the same parent-match expression that filterExtClassificationList uses:
                ' the items shown are those whose ParentItemShapeId and ParentItemId equal the
                ' ShapeId and Id of the chosen classification.
                Dim exp = "ParentItemShapeId=" & drItem("ShapeId") & " AND " & "ParentItemId" & "=" & drItem("Id")
                ' When the current filter already equals the new expression, it is cleared before
                ' being set again, so the assignment below never repeats the existing value.
                If Not bs.Filter Is Nothing AndAlso bs.Filter.ToString = exp Then
                    bs.Filter = Nothing
                End If
                bs.Filter = exp
            End If

            ' The styling runs after the filter is applied, so it covers the rows the grid holds
            ' for the selected classification. Required items get a red name, and
            ' Display-attribute rows get a grey background.
            For Each row As DataGridViewRow In dgvItem.Rows
                If clsFormControl.isIncludeInputType(row.DataBoundItem.Row("InputCondition"), CStr(clsTableItem.InputType.TYPE_NECESSARY)) Then
                    ' 入力必須の場合、文字色を赤に設定。
                    row.Cells(dgvcExtItemName.Name).Style.ForeColor = Color.Red
                End If
                If row.DataBoundItem.Row("Attribute") = "Display" Then
                    row.DefaultCellStyle.BackColor = Color.LightGray
                End If
            Next
            SkipTextChangeFlag = False
        End If
    End Sub

    ''' <summary>
    ''' F2 and a double-click on a cell both move the focus to the editor of that row, through
    ''' activeInputExtItem.
    ''' </summary>
    Private Sub dgvItem_KeyDown(sender As Object, e As KeyEventArgs) Handles dgvItem.KeyDown
        If (e.KeyData = Keys.F2) AndAlso dgvItem.CurrentCell IsNot Nothing Then
            ' キーがF2
            activeInputExtItem(dgvItem.CurrentCell.RowIndex)
        End If
    End Sub

    Private Sub dgvItem_CellDoubleClick(sender As Object, e As DataGridViewCellEventArgs) Handles dgvItem.CellDoubleClick
        activeInputExtItem(e.RowIndex)
    End Sub

    Private Sub dgvItem_RowEnter(sender As Object, e As DataGridViewCellEventArgs) Handles dgvItem.RowEnter
        If (e.RowIndex >= 0) Then
            ' Stays set until the end of the method, so that text, MaxLength and check-state
            ' assignments below do not fire writes into the row.
            SkipTextChangeFlag = True
            ' ロック可否取得
            Dim isLocked As Boolean = ParentInputForm.FLX_Parameter.getIsLocked()
            ' 選択行に応じた入力コントロールを設定
            Dim ctrlExtItemInput As Control = Nothing
            Dim drRowItem As DataRow = CType(dgvItem.Rows(e.RowIndex).DataBoundItem.Row, DataRow)
            ' Layout is suspended on the parent form while the editor is swapped, and resumed once
            ' only one editor is left visible.
            ParentInputForm.SuspendLayout()
            '           項目名、最大長の設定
            txtExtItemName.Text = CStr(drRowItem.Item("DispName"))
            txtExtItemMaxLength.Text = CStr(drRowItem.Item("Length"))
            '           項目値の設定
            Select Case drRowItem.Item("Type")
                Case clsTableItem.ItemType.TYPE_EXT_CHECK, clsTableItem.ItemType.TYPE_EXT_RADIO
                    ' Check and radio items share the list logic. Both editors are used as
                    ' CheckedListBox, and the list is bound to the item's option rows with the
                    ' Value column displayed.
                    If drRowItem.Item("Type") = clsTableItem.ItemType.TYPE_EXT_CHECK Then
                        ctrlExtItemInput = ClstItemList
                    Else
                        ctrlExtItemInput = RlstItemList
                    End If
                    Dim lstExtItem As CheckedListBox = TryCast(ctrlExtItemInput, CheckedListBox)
                    lstExtItem.DataSource = clsDataTable2ADORecordset.reverse(ParentInputForm.FLX_Parameter.getItemListByID(drRowItem.Item("ShapeId"), drRowItem.Item("Id")))
                    lstExtItem.DisplayMember = "Value"
                    ' Runs after the DataSource is set, because it matches the stored delimited
                    ' values against the newly bound items.
                    setCustomDataValue2CheckedListBox(lstExtItem, CStr(drRowItem.Item("CustomDataValue")))
                    clsFormControl.setControlAttribute(lstExtItem, drRowItem.Item("Attribute"), isLocked, False)
                Case clsTableItem.ItemType.TYPE_EXT_SINGLE_TEXT, clsTableItem.ItemType.TYPE_EXT_MULTI_TEXT
                    If drRowItem.Item("Type") = clsTableItem.ItemType.TYPE_EXT_SINGLE_TEXT Then
                        ctrlExtItemInput = txtExtItemSingle
                    Else
                        ctrlExtItemInput = txtExtItemMulti
                    End If
                    TryCast(ctrlExtItemInput, TextBox).Text = CStr(drRowItem.Item("CustomDataValue"))
                    TryCast(ctrlExtItemInput, TextBox).MaxLength = CInt(drRowItem.Item("Length"))
                    clsFormControl.setControlAttribute(TryCast(ctrlExtItemInput, TextBox), drRowItem.Item("Attribute"), isLocked, False)
                    clsFormControl.setIMEModeFromCheckType(TryCast(ctrlExtItemInput, TextBox), drRowItem.Item("InputCondition"))
                Case clsTableItem.ItemType.TYPE_EXT_DECISION_TREE
                    ctrlExtItemInput = panDecisionTree
                    ' The panel is passed True for both trailing arguments whatever the lock state
                    ' is, while the two decision buttons follow isLocked.
                    clsFormControl.setControlAttribute(TryCast(ctrlExtItemInput, Panel), drRowItem.Item("Attribute"), True, True)

                    clsFormControl.setControlLocked(cmdInputDecision, isLocked, False)         ' 回答入力ボタンのロック設定
                    clsFormControl.setControlLocked(cmdInitDecision, isLocked, False)
                    setDecisionControls(drRowItem)
                ' Auto-compute and cross-matrix results are shown in the single-line box, passed
                ' True for the lock argument instead of isLocked, because their values come from
                ' recalculation and not from typing.
                Case clsTableItem.ItemType.TYPE_EXT_AUTO_COMPUTE, clsTableItem.ItemType.TYPE_EXT_CROSSMATRIX
                    ctrlExtItemInput = txtExtItemSingle
                    TryCast(ctrlExtItemInput, TextBox).Text = CStr(drRowItem.Item("CustomDataValue"))
                    clsFormControl.setControlAttribute(TryCast(ctrlExtItemInput, TextBox), drRowItem.Item("Attribute"), True, False)
            End Select
            ' 選択されたコントロール以外は非表示にする
            '           ExtItemの入力制御切り替え
            If Not ctrlExtItemInput Is Nothing Then
                ' Only the chosen editor inside grpExtItemInputControl stays visible, and all of
                ' its siblings are hidden.
                For Each itemInputCtrl As Control In grpExtItemInputControl.Controls
                    If itemInputCtrl Is ctrlExtItemInput Then
                        ctrlExtItemInput.Visible = True
                    Else
                        itemInputCtrl.Visible = False
                    End If
                Next
                ' 複数行入力欄拡張ボタンの表示切り替え
                cmdExtendExtMulti.Visible = txtExtItemMulti.Visible
            End If

            ParentInputForm.ResumeLayout()

            SkipTextChangeFlag = False
        End If
    End Sub

    ''' <summary>
    ''' Writes the joined check state into every selected row. No recalculation follows a check-list
    ''' change here.
    ''' </summary>
    Private Sub ClstItemList_ItemCheck(ByVal sender As Object, ByVal e As System.Windows.Forms.ItemCheckEventArgs) Handles ClstItemList.ItemCheck
        If (Not SkipTextChangeFlag) Then
            For Each row As DataGridViewRow In dgvItem.SelectedRows()
                ' The event fires before the checked state changes, so
                ' getInputValueFromCheckedListBox takes the pending NewValue from e for the
                ' clicked index.
                row.DataBoundItem.Row("CustomDataValue") = getInputValueFromCheckedListBox(ClstItemList, e)
                row.DataBoundItem.Row("CustomDataValueDisp") = row.DataBoundItem.Row("CustomDataValue")
            Next
        End If
    End Sub

    ''' <summary>
    ''' Radio changes can feed both auto-compute formulas and cross-matrix axes, so both are
    ''' recomputed for each changed row.
    ''' </summary>
    Private Sub RlstItemList_ItemCheck(sender As Object, e As ItemCheckEventArgs) Handles RlstItemList.ItemCheck
        If (Not SkipTextChangeFlag) Then
            For Each row As DataGridViewRow In dgvItem.SelectedRows()
                row.DataBoundItem.Row("CustomDataValue") = getInputValueFromCheckedListBox(RlstItemList, e)
                row.DataBoundItem.Row("CustomDataValueDisp") = row.DataBoundItem.Row("CustomDataValue")
                resetExtendAutoCalculateValue(row)
                resetExtendCrossMatrixValue(row)
            Next
        End If
    End Sub

    Private Sub txtExtItemMulti_TextChanged(sender As Object, e As EventArgs) Handles txtExtItemMulti.TextChanged
        If (Not SkipTextChangeFlag) Then
            For Each row As DataGridViewRow In dgvItem.SelectedRows()
                row.DataBoundItem.Row("CustomDataValue") = txtExtItemMulti.Text
                row.DataBoundItem.Row("CustomDataValueDisp") = txtExtItemMulti.Text
            Next
        End If
    End Sub

    ''' <summary>
    ''' Single-line edits recompute the auto-compute formulas that reference the edited item.
    ''' Cross-matrix values are not recomputed here.
    ''' </summary>
    Private Sub txtExtItemSingle_TextChanged(sender As Object, e As EventArgs) Handles txtExtItemSingle.TextChanged
        If (Not SkipTextChangeFlag) Then
            For Each row As DataGridViewRow In dgvItem.SelectedRows()
                row.DataBoundItem.Row("CustomDataValue") = txtExtItemSingle.Text
                row.DataBoundItem.Row("CustomDataValueDisp") = txtExtItemSingle.Text
                resetExtendAutoCalculateValue(row)
            Next
        End If
    End Sub

    Private Sub cmdInputDecision_Click(sender As Object, e As EventArgs) Handles cmdInputDecision.Click
        ' Only the first selected row is used, and nothing happens when no row is selected.
        Dim seListRowIdx As Integer = dgvItem.Rows.GetFirstRow(DataGridViewElementStates.Selected)
        If (seListRowIdx >= 0) Then
            ' 選択された拡項目情報を取得
            Dim drItem As DataRow = CType(dgvItem.Rows(seListRowIdx).DataBoundItem.Row, DataRow)
            Using dlgDecition As New frmInputDecisionRoute()
                dlgDecition.FLX_Parameter = ParentInputForm.FLX_Parameter
                dlgDecition.TargetItem = drItem
                dlgDecition.ShowDialog()
                '           回答保存時に決定木回答格納領域、決定木を再設定
                setDecisionControls(drItem)
            End Using
        End If
    End Sub

    Private Sub cmdExtendExtMulti_Click(sender As Object, e As EventArgs) Handles cmdExtendExtMulti.Click
        Using dlgExtendTextBox As New frmExtendTextBox()
            ' When the host is not a cmpFormBase, the dialog is disposed without being shown.
            Dim parentFrm = TryCast(Me.ParentForm, cmpFormBase)
            If Not parentFrm Is Nothing Then
                dlgExtendTextBox.FLX_Parameter = parentFrm.FLX_Parameter
                dlgExtendTextBox.ParentTextBox = txtExtItemMulti
                dlgExtendTextBox.ShowDialog()
            End If
        End Using
    End Sub
    Private Sub cmdInitDecision_Click(sender As Object, e As EventArgs) Handles cmdInitDecision.Click
        Dim seListRowIdx As Integer = dgvItem.Rows.GetFirstRow(DataGridViewElementStates.Selected)
        If (seListRowIdx >= 0) Then
            ' 選択された拡項目情報を取得
            Dim drItem As DataRow = CType(dgvItem.Rows(seListRowIdx).DataBoundItem.Row, DataRow)
            ' Clears both the stored answer and its display text, then redraws the decision
            ' controls from the cleared row.
            drItem("CustomDataValue") = ""
            drItem("CustomDataValueDisp") = ""
            setDecisionControls(drItem)
        End If

    End Sub

    ''' <summary>
    ''' Loads all data, removes tabs that have nothing to show, binds both grids, computes the
    ''' derived values and sets the localized captions. It must be called before the user can
    ''' interact with the control.
    ''' </summary>
    Public Sub init(ByVal p_objTabControl As TabControl)
        Dim dtAllItems As DataTable = clsDataTable2ADORecordset.reverse(ParentInputForm.FLX_Parameter.getAllItems())

        ' 拡項目攻略に有りうる区分入れ物を取得
        Dim dtClassification As DataTable = clsDataTable2ADORecordset.reverse(ParentInputForm.FLX_Parameter.getExtendClassificationItems())
        ' 拡区分に存在する項目属性(Boundary/Horizon/vertical)は処理から外す
        clsFormControl.removeItemByItemAttribute(dtClassification, dtAllItems)
        ' 拡項目情報を取得
        Dim dtExtItem As DataTable = clsDataTable2ADORecordset.reverse(ParentInputForm.FLX_Parameter.getExtendItems())
        ' 拡項目に存在する項目属性(Boundary/Horizon/vertical)は処理から外す
        clsFormControl.removeItemByItemAttribute(dtExtItem, dtAllItems)

        ' These two columns are added only to this in-memory table and carry the current value and
        ' its display text. The editors and the recalculation read and write them.
        dtExtItem.Columns.Add("CustomDataValue")
        dtExtItem.Columns.Add("CustomDataValueDisp")
        For Each drItem As DataRow In dtExtItem.Rows
            drItem("CustomDataValue") = clsFormControl.getValueFromCustomDataOrDictionary(ParentInputForm, drItem("CustomDataName"), "", "Me")
            ' Decision-tree items keep the raw stored value but take a separate display text from
            ' the tree result. Other items use the same value for both columns.
            If drItem("Type") = clsTableItem.ItemType.TYPE_EXT_DECISION_TREE Then
                drItem("CustomDataValueDisp") = clsFormControl.getDecTreeResultValueFromCustomDataOrDictionary(ParentInputForm, drItem, "Me")
            Else
                drItem("CustomDataValueDisp") = clsFormControl.getValueFromCustomDataOrDictionary(ParentInputForm, drItem("CustomDataName"), "", "Me")
            End If
        Next
        ' タブページ名をチェックし拡項目に属性を持つタブを処理する。
        For i = p_objTabControl.TabPages.Count - 1 To 0 Step -1
            Dim pg As TabPage = p_objTabControl.TabPages(i)
            ' Only pages whose Name starts with pagExtItem are considered. All of them are removed
            ' when there are no extended items, and one with a DataRow Tag is removed when no
            ' classification has that row as its parent.
            If Strings.Left(pg.Name, Len("pagExtItem")) = "pagExtItem" Then
                '           属性がない場合、項目に関連付いていない場合タブを削除する。
                If dtExtItem.Rows.Count = 0 Then
                    p_objTabControl.TabPages.RemoveAt(i)
                Else
                    ' ShapeIdを持つDataRowオブジェクトであることをチェック
                    Dim targetItem As DataRow = TryCast(pg.Tag, DataRow)
                    If (Not targetItem Is Nothing) Then
                        If (dtClassification.Select("ParentItemShapeId=" & targetItem.Item("ShapeId") & " AND " & "ParentItemId" & "=" & targetItem.Item("Id")).Length = 0) Then
                            p_objTabControl.TabPages.RemoveAt(i)
                        End If
                    End If
                End If
            End If
        Next

        ' With no extended items, the grids stay unbound and the captions stay as designed.
        If (dtExtItem.Rows.Count <> 0) Then
            ' The flags must be set before the recalculation calls below, because both of them
            ' return early on False.
            ExistsAutoCalcItem = isExistsAutoCalcItem(dtExtItem)
            ExistsCrossMatrixItem = isExistsCrossMatrixItem(dtExtItem)

            ' 拡項目一覧に値を設定
            dgvItem.DataSource = clsFormControl.DataSource.getBindingSource(dtExtItem)
            ' 自動計算である場合、計算結果を値部分に設定する
            recalcAllAutoComputeItem(dtExtItem)
            ' Also fills CrossMatrixDataTableMap, which later radio changes need in order to
            ' recompute cross-matrix values.
            resetAllCrossMatrixItem(dtExtItem)
            ' 区分一覧の値を設定

            dgvClassification.DataSource = clsFormControl.DataSource.getBindingSource(dtClassification)
            dgvcDecisionRowNo.DataPropertyName() = "QuestionOrderNo"
            dgvcDecisionContent.DataPropertyName() = "Content"
            dgvcDecisionAnswer.DataPropertyName() = "Answer"
            ' 多言語対応
            lblExtClassificationNameLst.Text = ParentInputForm.FLX_Parameter.Localize.getValue("1074")
            lblExtItemNameLst.Text = ParentInputForm.FLX_Parameter.Localize.getValue("1075")
            lblExtItemValueLst.Text = ParentInputForm.FLX_Parameter.Localize.getValue("1076")
            lblExtItemMaxLength.Text = ParentInputForm.FLX_Parameter.Localize.getValue("1051")   '1051:最大長
            dvgcExtClassificationName.HeaderText = lblExtClassificationNameLst.Text
            dgvcExtItemName.HeaderText = lblExtItemNameLst.Text
            dgvcExtItemValue.HeaderText = lblExtItemValueLst.Text
            grpExtItemInputControl.Text = lblExtItemValueLst.Text

            ' 一覧の並び替え無効設定
            clsFormControl.setDataGridViewSortMode(dgvClassification, DataGridViewColumnSortMode.NotSortable)
            clsFormControl.setDataGridViewSortMode(dgvItem, DataGridViewColumnSortMode.NotSortable)

            lblExtItemMaxLength.Text = ParentInputForm.FLX_Parameter.Localize.getValue("1051")   '1051:最大長
            dgvcDecisionRowNo.HeaderText = ParentInputForm.FLX_Parameter.Localize.getValue("1063") '1063:質問順番号
            dgvcDecisionContent.HeaderText = ParentInputForm.FLX_Parameter.Localize.getValue("1064") '1064:質問
            dgvcDecisionAnswer.HeaderText = ParentInputForm.FLX_Parameter.Localize.getValue("1065")  '1065:回答
            lblDTResult.Text = ParentInputForm.FLX_Parameter.Localize.getValue("1066")              '1066:分類結果
            cmdInputDecision.Text = ParentInputForm.FLX_Parameter.Localize.getValue("1119")         '1119:回答入力
            cmdExtendExtMulti.Text = ParentInputForm.FLX_Parameter.Localize.getValue("1122")        '1122:拡張
            cmdInitDecision.Text = ParentInputForm.FLX_Parameter.Localize.getValue("HCP1103")        'HCP1103:初期化
        End If

    End Sub

    ''' <summary>
    ''' Lets the host restrict the classification list to the children of a given parent item, with
    ''' the same ShapeId and Id match as the item filter.
    ''' </summary>
    Public Sub filterExtClassificationList(ByVal p_drItem As DataRow)
        Dim bsClassification = TryCast(dgvClassification.DataSource, BindingSource)
        If Not bsClassification Is Nothing Then
            bsClassification.Filter = "ParentItemShapeId=" & p_drItem("ShapeId") & " AND " & "ParentItemId" & "=" & p_drItem("Id")
        End If
    End Sub

    ''' <summary>
    ''' Only check, radio, single-text and multi-text items take focus. Other types, and editors
    ''' that are hidden or disabled, leave the focus where it is.
    ''' </summary>
    Private Sub activeInputExtItem(ByVal p_intRowIndex As Integer)
        If (p_intRowIndex >= 0) Then
            Dim drRowItem As DataRow = CType(dgvItem.Rows(p_intRowIndex).DataBoundItem.Row, DataRow)
            Dim ctrlExtItemInput As Control = Nothing
            Select Case drRowItem.Item("Type")
                Case clsTableItem.ItemType.TYPE_EXT_CHECK
                    ctrlExtItemInput = ClstItemList
                Case clsTableItem.ItemType.TYPE_EXT_RADIO
                    ctrlExtItemInput = RlstItemList
                Case clsTableItem.ItemType.TYPE_EXT_SINGLE_TEXT
                    ctrlExtItemInput = txtExtItemSingle
                Case clsTableItem.ItemType.TYPE_EXT_MULTI_TEXT
                    ctrlExtItemInput = txtExtItemMulti
            End Select
            If Not ctrlExtItemInput Is Nothing Then
                If ctrlExtItemInput.Visible And ctrlExtItemInput.Enabled Then
                    ParentInputForm.ActiveControl = ctrlExtItemInput
                End If
            End If
        End If


    End Sub

    ''' <summary>
    ''' Joins the Value of every checked item in list order with F_DELIM_STRINGS. For example, with
    ''' A already checked and C being checked now, the result is A, the delimiter, then C.
    ''' </summary>
    Private Function getInputValueFromCheckedListBox(ByVal p_objCheckedListBox As CheckedListBox, ByVal p_objItemCheck As ItemCheckEventArgs) As String
        Dim strValues As String = ""
        For idx = 0 To p_objCheckedListBox.Items.Count - 1 Step 1
            ' ItemCheck is raised before the box updates its own state, so the index being toggled
            ' uses NewValue and every other index uses its current state.
            If IIf(idx = p_objItemCheck.Index, p_objItemCheck.NewValue, p_objCheckedListBox.GetItemCheckState(idx)) = CheckState.Checked Then
                If strValues <> "" Then
                    strValues = strValues & ParentInputForm.FLX_Parameter.F_DELIM_STRINGS
                End If
                strValues = strValues & TryCast(p_objCheckedListBox.Items(idx), DataRowView)("Value")
            End If
        Next
        Return strValues
    End Function

    ''' <summary>
    ''' Every item is unchecked first, then checked if its Value equals any piece of the split
    ''' string. An item ends up checked at most once, even when a value repeats.
    ''' </summary>
    Private Sub setCustomDataValue2CheckedListBox(ByVal p_objCheckedListBox As CheckedListBox, ByVal p_strValue As String)
        Dim values() As String = Split(p_strValue, ParentInputForm.FLX_Parameter.F_DELIM_STRINGS)

        For idx = 0 To p_objCheckedListBox.Items.Count - 1 Step 1
            ' SetItemChecked raises ItemCheck. The caller in dgvItem_RowEnter has
            ' SkipTextChangeFlag set, so this does not write back into the row.
            p_objCheckedListBox.SetItemChecked(idx, False)
            For Each value As String In values
                If TryCast(p_objCheckedListBox.Items(idx), DataRowView)("Value") = value Then
                    p_objCheckedListBox.SetItemChecked(idx, True)
                    Exit For
                End If
            Next
        Next
    End Sub

    Private Sub setDecisionControls(p_drItem As DataRow)
        ' 決定木結果を表示するTextBox
        txtDTResult.Text = CType(p_drItem("CustomDataValueDisp"), String)
        ' The route records are looked up by the item's Id together with its stored answer value,
        ' and the stored value is also passed to the list helper along with the two settings under
        ' key 0002.
        Dim dtDTAnswer As DataTable = clsDataTable2ADORecordset.reverse(ParentInputForm.FLX_Parameter.getDecTreeRouteRec(p_drItem("Id"), p_drItem("CustomDataValue")))
        clsList.DecisionTreeAnswerList.setListData(dgvDecisionAnswer, dtDTAnswer, CType(p_drItem("CustomDataValue"), String), ParentInputForm.FLX_Parameter.VariousSettingReport.getValue("0002"), ParentInputForm.FLX_Parameter.VariousSettingReport.getValue2("0002"))
    End Sub

    ' 拡項目自動計算項目存在チェック
    Private Function isExistsAutoCalcItem(p_dtExtItem As DataTable) As Boolean
        Dim result As Boolean
        If p_dtExtItem.Select("Type" + "=" + CStr(clsTableItem.ItemType.TYPE_EXT_AUTO_COMPUTE)).Length > 0 Then
            result = True
        Else
            result = False
        End If
        Return result
    End Function

    ' 拡項目自動計算の再計算
    Private Sub recalcAllAutoComputeItem(p_dtExtItem As DataTable)
        ' Unlike the incremental version, every auto-compute row is evaluated, whatever items its
        ' formula references.
        If ExistsAutoCalcItem = True Then
            Dim strFormat As String
            Dim strResult As String
            For Each row As DataGridViewRow In dgvItem.Rows()
                If row.DataBoundItem.Row("Type") = clsTableItem.ItemType.TYPE_EXT_AUTO_COMPUTE Then
                    strFormat = row.DataBoundItem.Row("Format").ToString
                    ' [項目名]の部分を、参照項目に設定された値を転記してCAL関数を作成する。
                    strFormat = cnvAutoComputeFormulaFromDataTable(strFormat, p_dtExtItem)
                    ' 自動計算結果（実行結果）
                    strFormat = ParentInputForm.FLX_Parameter.cnvAutoComputeFormula(strFormat)
                    strResult = clsCustomData.getAutoComputeResult(strFormat)
                    row.DataBoundItem.Row("CustomDataValue") = strResult
                    row.DataBoundItem.Row("CustomDataValueDisp") = strResult
                End If
            Next
        End If
    End Sub

    ' 拡項目クロスマトリックス項目存在チェック
    Private Function isExistsCrossMatrixItem(p_dtExtItem As DataTable) As Boolean
        Dim result As Boolean
        If p_dtExtItem.Select("Type" + "=" + CStr(clsTableItem.ItemType.TYPE_EXT_CROSSMATRIX)).Length > 0 Then
            result = True
        Else
            result = False
        End If
        Return result
    End Function

    ' 拡項目クロスマトリックスのCalculation設定
    Private Sub resetAllCrossMatrixItem(p_dtExtItem As DataTable)
        If (ExistsCrossMatrixItem) Then
            ' Reads the table behind the item grid to compute the results, while p_dtExtItem is
            ' used only to check that both axis items exist.
            Dim dtExtItem = TryCast(TryCast(dgvItem.DataSource, BindingSource).DataSource, DataTable)
            For Each row As DataGridViewRow In dgvItem.Rows
                If row.DataBoundItem.Row("Type") = clsTableItem.ItemType.TYPE_EXT_CROSSMATRIX Then
                    ' The record table is cached even when it is empty, and
                    ' getCrossMatrixValueByInput reads row 0 of it. The Rows.Count check below is
                    ' what keeps that call away from an empty table here.
                    Dim dtCrossMatrixRec = clsDataTable2ADORecordset.reverse(ParentInputForm.FLX_Parameter.getCrossMatrixRec(row.DataBoundItem.Row("ShapeId").ToString(), row.DataBoundItem.Row("Id").ToString()))
                    CrossMatrixDataTableMap(row.DataBoundItem.Row("Id").ToString()) = dtCrossMatrixRec
                    If (dtCrossMatrixRec.Rows.Count > 0) Then
                        ' The ShapeId and axis item ids come from the first record only. The value
                        ' is computed only when both axis items are among the extended items.
                        Dim drXItems() As DataRow = p_dtExtItem.Select("ShapeId=" & dtCrossMatrixRec.Rows(0).Item("ShapeId") & " AND " & "Id" & "=" & dtCrossMatrixRec.Rows(0).Item("X_ItemId"))
                        Dim drYItems() As DataRow = p_dtExtItem.Select("ShapeId=" & dtCrossMatrixRec.Rows(0).Item("ShapeId") & " AND " & "Id" & "=" & dtCrossMatrixRec.Rows(0).Item("Y_ItemId"))
                        If (drXItems.Length > 0 AndAlso drYItems.Length > 0) Then
                            Dim strResult = getCrossMatrixValueByInput(CType(row.DataBoundItem.Row, DataRow), dtExtItem)
                            row.DataBoundItem.Row("CustomDataValue") = strResult
                            row.DataBoundItem.Row("CustomDataValueDisp") = strResult
                        End If
                    End If
                End If
            Next
        End If
    End Sub

    ''' <summary>
    ''' Recomputes only the auto-compute items whose formula contains the changed item's name in
    ''' brackets. For example, a formula [A]+[B] is recomputed when A or B changes, and not when C
    ''' changes.
    ''' </summary>
    Private Sub resetExtendAutoCalculateValue(ByVal p_dgrChangeValueRow As DataGridViewRow)
        If ExistsAutoCalcItem = True Then
            Dim strFormat As String
            Dim strResult As String
            ' Works on the DataTable behind the grid, so it covers rows hidden by the current
            ' filter as well.
            Dim dtExtItem As DataTable = TryCast(TryCast(dgvItem.DataSource, BindingSource).DataSource, DataTable)
            For Each row As DataRow In dtExtItem.Rows
                If row("Type") = clsTableItem.ItemType.TYPE_EXT_AUTO_COMPUTE Then
                    strFormat = row("Format").ToString
                    ' 計算式の中に、入力された項目が存在する場合だけ計算する
                    If InStr(strFormat, "[" + p_dgrChangeValueRow.DataBoundItem.Row("CustomDataName").ToString + "]") > 0 Then
                        ' [項目名]の部分を、参照項目に設定された値を転記してCAL関数を作成する。
                        strFormat = cnvAutoComputeFormulaFromDataTable(strFormat, dtExtItem)
                        ' 自動計算結果（実行結果）
                        strFormat = ParentInputForm.FLX_Parameter.cnvAutoComputeFormula(strFormat)
                        strResult = clsCustomData.getAutoComputeResult(strFormat)
                        row("CustomDataValue") = strResult
                        row("CustomDataValueDisp") = strResult
                    End If
                End If
            Next
        End If
    End Sub

    ' 拡項目クロスマトリックスの再計算
    Private Sub resetExtendCrossMatrixValue(ByVal p_dgrChangeValueRow As DataGridViewRow)
        Dim strResult As String
        Dim drChangeItem As DataRow
        Dim dtCrossMatrixRec As DataTable
        Dim dtExtItem As DataTable = TryCast(TryCast(dgvItem.DataSource, BindingSource).DataSource, DataTable)
        ' Nothing happens without cross-matrix items. An item missing from CrossMatrixDataTableMap
        ' is skipped.
        If ExistsCrossMatrixItem Then
            For Each row As DataRow In dtExtItem.Rows
                If row("Type") = clsTableItem.ItemType.TYPE_EXT_CROSSMATRIX Then
                    dtCrossMatrixRec = TryCast(CrossMatrixDataTableMap(row("Id").ToString()), DataTable)
                    If Not dtCrossMatrixRec Is Nothing Then
                        drChangeItem = CType(p_dgrChangeValueRow.DataBoundItem.Row, DataRow)
                        ' 入力された項目がX軸またはY軸の場合だけ再計算する
                        If dtCrossMatrixRec.Select("X_ItemId = " + drChangeItem("Id").ToString() + " Or Y_ItemId = " + drChangeItem("Id").ToString()).Length > 0 Then
                            strResult = getCrossMatrixValueByInput(row, dtExtItem)
                            row("CustomDataValue") = strResult
                            row("CustomDataValueDisp") = strResult
                        End If
                    End If
                End If
            Next
        End If
    End Sub

    ' 自動計算項目の計算式IDを同じシートに属する項目の現在値と入れ替えたものを返す。
    Private Function cnvAutoComputeFormulaFromDataTable(ByVal p_strFormat As String, p_dtExtItem As DataTable) As String
        Dim result As String
        Dim intStart As Integer
        Dim intEnd As Integer
        Dim strItem As String
        Dim dictTarget As New Hashtable

        ' 計算式に存在する項目IDをHashTableに設定する
        result = p_strFormat
        ' Scans the formula for each [name] pair in turn. With [A]+[B]*2, A=3 and B=4, the loop
        ' finds [A] at 1 to 3 and [B] at 5 to 7, then finds no further bracket and stops, and the
        ' result is 3+4*2.
        intStart = 1
        Do
            intStart = InStr(intStart, p_strFormat, "[")
            intEnd = InStr((intStart + 1), p_strFormat, "]")
            ' エラーデータ対応 For 問題ID22
            ' 開始/終了が0または開始が終了より後方にある場合は処理を終了する
            If (intStart = 0 Or intEnd = 0 Or intStart >= intEnd) Then
                Exit Do
            End If
            strItem = Mid(p_strFormat, intStart, intEnd - intStart + 1)
            ' The bracket characters are removed from the token before it is matched against
            ' CustomDataName. A name with no matching row adds nothing, so its bracketed token
            ' stays in the result.
            Dim TargetItems() As DataRow = p_dtExtItem.Select("CustomDataName" + "='" + Replace(Replace(strItem, "[", ""), "]", "") + "'")
            For Each drItem As DataRow In TargetItems
                ' The first matching row wins, and later duplicates of the same token are ignored.
                If dictTarget.ContainsKey(strItem) = False Then
                    Dim strValue As String = drItem("CustomDataValue")
                    dictTarget.Add(strItem, strValue)
                End If
            Next
            intStart = intEnd + 1
        Loop While intStart < Len(p_strFormat)

        ' データテーブルに存在する項目IDを現在値で置換する
        For Each strItemId As String In dictTarget.Keys
            ' Replace substitutes every occurrence of the token, so a name used twice in the
            ' formula gets the same value both times.
            result = Replace(result, strItemId, CType(dictTarget.Item(strItemId), String))
        Next

        Return result
    End Function

    ''' <summary>
    ''' The first cross-matrix record supplies the shape and the X and Y item ids. The result is
    ''' the Value of the record whose X_Value and Y_Value exactly equal the current values of those
    ''' items, or an empty string if no record matches. Callers must make sure the record table has
    ''' at least one row.
    ''' </summary>
    Private Function getCrossMatrixValueByInput(ByVal p_drCrossMatirxItem As DataRow, ByVal p_dtExtItem As DataTable) As String
        Dim strResult = ""
        ' Returns an empty string when the item's Id has no cached record table, or when either
        ' axis item is not found.
        Dim dtCrossMatrixRec = TryCast(CrossMatrixDataTableMap.Item(p_drCrossMatirxItem("Id").ToString()), DataTable)
        If Not dtCrossMatrixRec Is Nothing Then
            Dim drXItems() As DataRow = p_dtExtItem.Select("ShapeId=" & dtCrossMatrixRec.Rows(0).Item("ShapeId") & " AND " & "Id" & "=" & dtCrossMatrixRec.Rows(0).Item("X_ItemId"))
            Dim drYItems() As DataRow = p_dtExtItem.Select("ShapeId=" & dtCrossMatrixRec.Rows(0).Item("ShapeId") & " AND " & "Id" & "=" & dtCrossMatrixRec.Rows(0).Item("Y_ItemId"))
            If (drXItems.Length > 0 AndAlso drYItems.Length > 0) Then
                ' The current axis values are escaped before going inside the quoted filter
                ' literals, so quote characters in user input do not break the Select expression.
                Dim drCrossMatrixRec() As DataRow = dtCrossMatrixRec.Select("X_ItemId = " + drXItems(0)("Id").ToString() +
                                                                                       " And Y_ItemId = " + drYItems(0)("Id").ToString() +
                                                                                       " And X_Value = '" + clsDataTable2ADORecordset.Util.escape(drXItems(0)("CustomDataValue").ToString()) +
                                                                                       "' And Y_Value = '" + clsDataTable2ADORecordset.Util.escape(drYItems(0)("CustomDataValue").ToString()) + "'")
                If (drCrossMatrixRec.Length > 0) Then
                    strResult = drCrossMatrixRec(0).Item("Value").ToString()
                End If
            End If
        End If

        Return strResult
    End Function

End Class
