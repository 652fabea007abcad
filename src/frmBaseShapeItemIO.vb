''' <summary>
''' Edits one diagram object's input items across a set of tab pages, and writes them back to custom
''' data only after a check passes. init builds the tabs and fills the optional pages (target risks,
''' numbering, attached incidents). It then reselects tabs so that one shared extension-item overlay
''' is shown or hidden to match the current page. OK, Next and Prev each go through saveInputData;
''' Next and Prev then ask ParentBaseForm to open a neighbouring row's form, so a failed check keeps
''' the user here. On the risk page, the grid of chosen risks and the diagram and risk dropdowns
''' update each other, and two skip flags keep their change handlers from re-entering one another.
''' While the document is locked, saving is skipped and counts as success.
''' </summary>
Public Class frmBaseShapeItemIO
    Inherits cmpFormBase
    ''' <summary>
    ''' When Nothing, init hides Prev and Next. Otherwise it opens the neighbouring row's form and
    ''' says whether the selection is at the first or last row.
    ''' </summary>
    Public Property ParentBaseForm As cmpFormBase
    ''' <summary>
    ''' Taken from FLX_Parameter on load. It is written back to FLX_Parameter after child dialogs
    ''' close, so this form's object is the target again whatever the dialog left there.
    ''' </summary>
    Public Property TargetIgrafxObj As Object

    Public Sub New()

        ' この呼び出しは、Windows フォーム デザイナで必要です。
        InitializeComponent()

        ' InitializeComponent() 呼び出しの後で初期化を追加します。

    End Sub
    Private Sub frmBaseShapeItemIO_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        If Not Me.DesignMode Then
            Me.TargetIgrafxObj = FLX_Parameter.TargetIgrafxObj
        End If
    End Sub
    ''' <summary>
    ''' Pages whose name starts with "pagExtItem" share the one uctExtendItem overlay, and each
    ''' page's Tag row picks the classifications it lists. Any other page brings the tab control
    ''' forward and hides the overlay. The index check skips the event raised when init resets the
    ''' selection to -1, where SelectedTab is Nothing.
    ''' </summary>
    Private Sub tabItem_Selected(ByVal sender As Object, ByVal e As System.Windows.Forms.TabControlEventArgs) Handles tabItem.Selected
        If Me.tabItem.SelectedIndex >= 0 Then
            ' Prefix test: for example, "pagExtItem3" matches and "pagNumber" does not.
            If Strings.Left(Me.tabItem.SelectedTab.Name, Len("pagExtItem")) = "pagExtItem" Then
                Me.uctExtendItem.BringToFront()
                Me.uctExtendItem.Visible = True
                Me.uctExtendItem.filterExtClassificationList(TryCast(Me.tabItem.SelectedTab.Tag, DataRow))
            Else
                Me.tabItem.BringToFront()
                Me.uctExtendItem.Visible = False
            End If
        End If
    End Sub

    ''' <summary>
    ''' The form closes only when saveInputData returns True, meaning the check passed or the
    ''' document is locked.
    ''' </summary>
    Public Overridable Sub cmdOk_Click(sender As Object, e As EventArgs) Handles cmdOk.Click
        If Me.saveInputData Then
            Me.Close()
        End If
    End Sub
    Private Sub cmdNext_Click(sender As Object, e As EventArgs) Handles cmdNext.Click
        If saveInputData() Then
            ' Offset 1 opens the next row's form and -1 the previous one, relative to this form.
            Me.ParentBaseForm.showInputForm(Me, 1)
        End If
    End Sub
    Private Sub cmdPrev_Click(sender As Object, e As EventArgs) Handles cmdPrev.Click
        If saveInputData() Then
            Me.ParentBaseForm.showInputForm(Me, -1)
        End If
    End Sub

    Private Sub dgvAttachList_RowEnter(ByVal sender As Object, ByVal e As DataGridViewCellEventArgs) Handles dgvAttachList.RowEnter
        FLX_Parameter.setFocusiGrafxObject(clsList.getShapeFromList(dgvAttachList, -1))
    End Sub

    ''' <summary>
    ''' A double-click and the Detail button both go to the same routine, which opens nothing when
    ''' no row is selected.
    ''' </summary>
    Private Sub dgvAttachList_CellDoubleClick(sender As Object, e As DataGridViewCellEventArgs) Handles dgvAttachList.CellDoubleClick
        Me.showSelectRowInputForm()
    End Sub

    Private Sub cmdDetail_Click(sender As Object, e As EventArgs) Handles cmdDetail.Click
        Me.showSelectRowInputForm()
    End Sub

    ''' <summary>
    ''' Each button sits on the same TabPage as its text box, found by name. For example,
    ''' "cmdExtendMultiText11" maps to "txtMultiText11". If the button's parent is not a TabPage, no
    ''' dialog opens.
    ''' </summary>
    Private Sub cmdExtend_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdExtendMultiText11.Click, cmdExtendMultiText12.Click, cmdExtendMultiText13.Click, cmdExtendMultiText21.Click, cmdExtendMultiText22.Click, cmdExtendMultiText23.Click, cmdExtendMultiText24.Click
        Using frmET As New frmExtendTextBox
            Dim pag As TabPage = TryCast(sender.parent, TabPage)
            If pag IsNot Nothing Then
                frmET.FLX_Parameter = Me.FLX_Parameter
                frmET.ParentTextBox = CType(pag.Controls(pag.Controls.IndexOfKey("txt" & sender.Name.ToString.Replace("cmdExtend", ""))), TextBox)
                frmET.ShowDialog()
            End If
        End Using
    End Sub

    ''' <summary>
    ''' Rebuilds the tabs and data for the current object. On repeat calls with a parent form, it
    ''' puts back the tab and extension grid cells that were selected before.
    ''' </summary>
    Public Sub init()
        Dim clsFC As clsFormControl = New clsFormControl(Me)
        ' The tab index and grid rows are captured before the rebuild resets them, and only
        ' restored at the end when ParentBaseForm is set.
        Dim selectedIndex As Integer = Me.tabItem.SelectedIndex
        Dim itemI As Integer = -1
        Dim classI As Integer = -1
        If Me.uctExtendItem.dgvClassification.CurrentCell IsNot Nothing Then
            classI = Me.uctExtendItem.dgvClassification.CurrentCell.RowIndex
        End If
        If Me.uctExtendItem.dgvItem.CurrentCell IsNot Nothing Then
            itemI = Me.uctExtendItem.dgvItem.CurrentCell.RowIndex
        End If

        ' The number column accepts as many characters as the text of system value "0001" has. For
        ' example, a 4-character value allows 4-digit entries.
        Me.dgvcNumSetNumerLst.MaxInputLength = FLX_Parameter.System.GetValue("0001").ToString.Length

        ' Order matters: the tabs are built first, then the act-property page is hidden, then the
        ' data is loaded, and only then is the overlay bound to the finished tab control.
        clsFC.initInputItemTab(Me.tabItem)
        Me.initTabPageActProperty(False)
        clsFC.setFormData()
        Me.uctExtendItem.init(Me.tabItem)

        If FLX_Parameter.getIsLocked Then
        End If

        If tabItem.TabPages.ContainsKey(Me.pagTargetRisk.Name) Then
            clsFormControl.setDataGridViewSortMode(Me.dgvRiskList, DataGridViewColumnSortMode.NotSortable)
            Me.dgvRiskList.ReadOnly = True
            Me.dgvcDiagramIDLst.DataPropertyName = "DIAGRAM_ID"
            Me.dgvcRiskNoLst.DataPropertyName = "RISKNO"
            Me.dgvcRiskDetailLst.DataPropertyName = "RISK_INFO"
            ' The flag stays set while binding, so any SelectionChanged raised by binding or
            ' ClearSelection does not push an empty row into the dropdowns before initRiskCombo
            ' has filled them.
            Me.SkipTRListSelectionChangeFlag = True
            Me.dgvRiskList.DataSource = clsFormControl.DataSource.getBindingSource(Me.getTargetRiskData)
            Me.dgvRiskList.ClearSelection()
            Me.SkipTRListSelectionChangeFlag = False
            initRiskCombo()
            Me.uctTargetDiagramDDL.init(False)
            ' With no risk row selected, the diagram dropdown starts on the active diagram's ID.
            If Me.dgvRiskList.getFirstSelectedRowsDataRow Is Nothing Then
                clsFormControl.selectComboBoxItem(Me.uctTargetDiagramDDL.ddlDiagram, FLX_Parameter.getTargetCustomDataValue(mdlCtrliGrafx.IGrafxApp.ActiveDiagram, "bp_DiagramID"))
            End If
        End If

        If tabItem.TabPages.ContainsKey(Me.pagNumber.Name) Then
            With Me.dgvNumSet
                .ImeMode = Windows.Forms.ImeMode.Disable
                'Entry Mode
                .ReadOnly = FLX_Parameter.getIsLocked
                If .ReadOnly = False Then
                    For Each c As DataGridViewColumn In .Columns
                        c.ReadOnly = Not c.Name = Me.dgvcNumSetNumerLst.Name
                    Next
                End If
            End With
            With FLX_Parameter
                Me.grpDocumentInfo.Text = .Localize.getValue("1071")
                Me.lblProductVersion.Text = .Localize.getValue("1072")
                Me.lblDistFileInfo.Text = .Localize.getValue("1073")
                Me.txtProductVersion.Text = CStr(.getDocumentSaveInfo(.F_PROP_ITEM_DETAIL_VERSION_NO))
                Me.txtDistFileInfo.Text = CStr(.getDocumentSaveInfo(.F_PROP_ITEM_DIST_CREATEDATE))
            End With
            ' Removing and re-adding the page moves it to the end of the tab order. The
            ' attached-incident page below does the same and so ends up last.
            Me.tabItem.TabPages.Remove(Me.pagNumber)
            Me.tabItem.TabPages.Add(Me.pagNumber)
        End If


        If tabItem.TabPages.ContainsKey(Me.pagAttachIncident.Name) Then
            Me.dgvcAttachShapeNo.DataPropertyName = "SHAPENUMBER"
            Me.dgvcAttachShapeName.DataPropertyName = "SHAPETYPE_NAME"
            Me.dgvcAttachShapeDetail.DataPropertyName = "SHAPEDETAIL"
            ' The column bindings must be set before clsList fills the grid.
            clsList.AttachIncidentList.setList(Me, Me.dgvAttachList)
            Me.tabItem.TabPages.Remove(Me.pagAttachIncident)
            Me.tabItem.TabPages.Add(Me.pagAttachIncident)
            Me.dgvcAttachShapeNo.HeaderText = FLX_Parameter.Localize.getValue("1045")
            Me.dgvcAttachShapeName.HeaderText = FLX_Parameter.Localize.getValue("1043")
            Me.dgvcAttachShapeDetail.HeaderText = FLX_Parameter.Localize.getValue("1042")
            Me.cmdDetail.Text = FLX_Parameter.Localize.getValue("1102")
        End If

        ' Resetting to -1 makes the move to index 0 raise Selected, so tabItem_Selected sets the
        ' overlay's visibility. Every page is hidden first: setFormData made the item pages
        ' visible, and Mono's TabControl hides only the page it leaves.
        Me.tabItem.SelectedIndex = -1
        If Me.tabItem.TabCount > 0 Then
            For Each t As TabPage In Me.tabItem.TabPages
                t.BackColor = Me.BackColor
                t.Hide()
            Next
            Me.tabItem.SelectedIndex = 0
        End If
        If Me.ParentBaseForm Is Nothing Then
            Me.cmdPrev.Visible = False
            Me.cmdNext.Visible = False
        Else
            ' Navigating between rows keeps the user on the same tab and, for extension pages, on
            ' the same classification and item rows.
            Me.tabItem.SelectedIndex = selectedIndex
            If Strings.Left(Me.tabItem.SelectedTab.Name, Len("pagExtItem")) = "pagExtItem" Then
                If classI >= 0 Then
                    Me.uctExtendItem.dgvClassification.CurrentCell = Me.uctExtendItem.dgvClassification.Item(0, classI)
                End If
                If itemI >= 0 Then
                    Me.uctExtendItem.dgvItem.CurrentCell = Me.uctExtendItem.dgvItem.Item(0, itemI)
                End If
            End If
            ' The parent's selection position decides whether Prev and Next are enabled.
            Me.cmdPrev.Enabled = Not Me.ParentBaseForm.isSelectFirstRow()
            Me.cmdNext.Enabled = Not Me.ParentBaseForm.isSelectLastRow()

        End If

    End Sub
    ''' <summary>
    ''' Delegates to clsList, which picks a target form from dgvAttachList, the current form and the
    ''' offset, then shows it as a dialog.
    ''' </summary>
    Public Overrides Sub showInputForm(Optional ByVal p_objCurrentForm As frmBaseShapeItemIO = Nothing,
                                       Optional p_intOffset As Integer = 0)
        clsList.showDialogInputForm(clsList.getTargetInputForm(Me, Me.dgvAttachList, p_objCurrentForm, p_intOffset), p_objCurrentForm)
    End Sub
    ''' <summary>
    ''' GetFirstRow returns -1 when nothing is selected, so no selection gives False.
    ''' </summary>
    Public Overrides Function isSelectFirstRow() As Object
        Return Me.dgvAttachList.Rows.GetFirstRow(DataGridViewElementStates.Selected) = 0
    End Function
    ''' <summary>
    ''' For example, with visible rows 0 to 4 and row 4 selected, this gives True. An empty grid
    ''' compares -1 with -1 and also gives True.
    ''' </summary>
    Public Overrides Function isSelectLastRow() As Object
        Return Me.dgvAttachList.Rows.GetFirstRow(DataGridViewElementStates.Selected) = Me.dgvAttachList.Rows.GetLastRow(DataGridViewElementStates.Visible)
    End Function

    ''' <summary>
    ''' An empty string from checkItemData means no errors, so the data is saved and True returned.
    ''' Any message text leaves the data unsaved and returns False.
    ''' </summary>
    Private Function saveInputData() As Boolean
        If FLX_Parameter.getIsLocked = True Then
            Return True
        End If
        Dim clsFC As clsFormControl = New clsFormControl(Me)
        If clsFC.checkItemData(True) = "" Then
            clsFC.saveFormData2CustomData()
            Return True
        Else
            Return False
        End If
    End Function
    Private Sub showSelectRowInputForm()
        If Me.dgvAttachList.getFirstSelectedRowsDataRow IsNot Nothing Then
            Me.showInputForm(Nothing, 0)
            ' Late-bound property set that restores FLX_Parameter's target to this form's object
            ' after the child form closes.
            CallByName(FLX_Parameter, "TargetIgrafxObj", CallType.Let, Me.TargetIgrafxObj)

        End If
    End Sub
    ''' <summary>
    ''' Hides every control on the act-property page and captions the four dictionary buttons from
    ''' localize key 1123. Nothing happens if the page is not among the tabs.
    ''' </summary>
    Private Sub initTabPageActProperty(Optional ByVal p_blAfterSetDefine As Boolean = False)
        If Me.tabItem.TabPages.Contains(Me.pagActProperty) Then
            For Each ctrl As Control In Me.pagActProperty.Controls
                ctrl.Visible = False
            Next
            Me.cmdDicItem1.Text = FLX_Parameter.Localize.getValue("1123")
            Me.cmdDicItem2.Text = FLX_Parameter.Localize.getValue("1123")
            Me.cmdDicItem3.Text = FLX_Parameter.Localize.getValue("1123")
            Me.cmdDicItem4.Text = FLX_Parameter.Localize.getValue("1123")
        End If
    End Sub
    Private Sub cmdDicItem_Click(ByVal sender As Object, ByVal e As EventArgs) Handles cmdDicItem1.Click, cmdDicItem2.Click, cmdDicItem3.Click, cmdDicItem4.Click
        Using frmASD As New frmSelectItemListData
            frmASD.FLX_Parameter = Me.FLX_Parameter
            ' Maps the button to its text box by name: for example, "cmdDicItem2" maps to
            ' "txtDicItem2" on pagActProperty.
            frmASD.ParentTextBox = CType(Me.pagActProperty.Controls(Me.pagActProperty.Controls.IndexOfKey("txt" & sender.Name.ToString.Replace("cmd", ""))), TextBox)
            frmASD.isChildItem = True
            frmASD.ShowDialog()

        End Using
    End Sub
    ''' <summary>
    ''' Set while a grid selection is being pushed into the dropdowns, so their change handlers
    ''' neither refilter nor write back mid-update.
    ''' </summary>
    Private Property SkipTargetRiskDDLChangeFlag As Boolean = False
    ''' <summary>
    ''' Set only while init binds the risk grid.
    ''' </summary>
    Private Property SkipTRListSelectionChangeFlag As Boolean = False

    ''' <summary>
    ''' Grid selection drives the dropdowns. changeSelectRowDgvRiskList itself refilters and copies
    ''' back once at the end, so the dropdown handlers are blocked meanwhile.
    ''' </summary>
    Private Sub dgvRiskList_SelectionChanged(sender As Object, e As EventArgs) Handles dgvRiskList.SelectionChanged
        If Not SkipTRListSelectionChangeFlag Then
            Me.SkipTargetRiskDDLChangeFlag = True
            Me.changeSelectRowDgvRiskList()
            Me.SkipTargetRiskDDLChangeFlag = False
        End If
    End Sub

    ''' <summary>
    ''' A diagram change only refilters the risk list; it does not change the grid row.
    ''' </summary>
    Private Sub uctTargetDiagramDDL_Diagram_SelectedValueChanged(sender As Object, e As EventArgs) Handles uctTargetDiagramDDL.Diagram_SelectedValueChanged
        If Not Me.SkipTargetRiskDDLChangeFlag Then
            Me.refineTargetRiskDDL()
        End If
    End Sub

    ''' <summary>
    ''' A risk change writes the chosen risk into the selected grid row.
    ''' </summary>
    Private Sub ddlTargetRisk_SelectedValueChanged(sender As Object, e As EventArgs) Handles ddlTargetRisk.SelectedValueChanged
        If Not Me.SkipTargetRiskDDLChangeFlag Then
            Me.changeSelectDdlTargetRisk()
        End If
    End Sub

    ''' <summary>
    ''' The limit is system value "0007". For example, with a limit of 3 and 3 rows, message 0014 is
    ''' shown with "3" and no row is added.
    ''' </summary>
    Private Sub cmdAddRisk_Click(sender As Object, e As EventArgs) Handles cmdAddRisk.Click
        Dim dt As DataTable = clsFormControl.DataSource.getDataTableFromDataSource(Me.dgvRiskList)
        Dim maxCount As Integer = CInt(FLX_Parameter.System.GetValue("0007"))
        If dt.Rows.Count >= maxCount Then
            FLX_Parameter.Message.dspMessage("0014", {maxCount.ToString})
            Exit Sub
        End If
        dt.Rows.Add(dt.NewRow)
        With Me.dgvRiskList
            .CurrentCell = .Item(0, .Rows.Count - 1)
            .Rows(.Rows.Count - 1).Selected = True
        End With

        ' The new blank row is selected, then the row-to-dropdown pass refilters, and the
        ' dropdown-to-row pass copies the risk the dropdown shows into the blank row.
        Me.changeSelectRowDgvRiskList()
        Me.changeSelectDdlTargetRisk()
    End Sub

    ''' <summary>
    ''' Removes the selected risk row. If it was the last row, the new last row is selected: for
    ''' example, deleting index 2 of 3 rows selects index 1. The dropdowns are then refreshed.
    ''' </summary>
    Private Sub cmdDelRisk_Click(sender As Object, e As EventArgs) Handles cmdDelRisk.Click
        Dim idx As Integer = Me.dgvRiskList.Rows.GetFirstRow(DataGridViewElementStates.Selected)
        Dim dt As DataTable = clsFormControl.DataSource.getDataTableFromDataSource(Me.dgvRiskList)
        Dim dr As DataRow = Me.dgvRiskList.getFirstSelectedRowsDataRow
        If idx >= 0 Then
            If dr IsNot Nothing Then
                dt.Rows.Remove(dr)
            End If

            With Me.dgvRiskList
                If idx > Me.dgvRiskList.Rows.Count - 1 AndAlso Me.dgvRiskList.Rows.Count > 0 Then
                    .CurrentCell = .Item(0, .Rows.Count - 1)
                    .Rows(.Rows.Count - 1).Selected = True
                End If
            End With
            Me.changeSelectRowDgvRiskList()
        End If
    End Sub
    ''' <summary>
    ''' Reads indexed pairs of diagram ID and object ID custom data, starting at 0, and stops at the
    ''' first index where either name is empty. For example, entries 0, 1 and 3 load only 0 and 1.
    ''' </summary>
    Public Function getTargetRiskData() As DataTable
        Dim i As Integer = 0
        Dim retDR As DataRow
        Dim retDT As DataTable = clsList.TargetRisk.getDataTable
        Dim diagID As String
        Dim objID As String
        Dim obj As Object
        With FLX_Parameter
            While True
                If .isEmptyCustomData(clsCustomData.getTargetRiskDiagramIDCustomDataName(CStr(i))) = True OrElse .isEmptyCustomData(clsCustomData.getTargetRiskObjectIDCustomDataName(CStr(i))) = True Then
                    Exit While
                Else
                    diagID = CStr(.getCustomDataValue(clsCustomData.getTargetRiskDiagramIDCustomDataName(CStr(i))))
                    objID = CStr(.getCustomDataValue(clsCustomData.getTargetRiskObjectIDCustomDataName(CStr(i))))
                    obj = .getPCDiagramObjectFromID(diagID, objID)
                    retDR = retDT.NewRow
                    If obj IsNot Nothing Then
                        retDR("DIAGRAM_ID") = diagID
                        retDR("RISKOBJECTID") = objID
                        retDR("RISKNO") = .getTargetCustomDataValue(obj, "bp_DisplayNumber")
                        retDR("RISK_INFO") = .getRiskInfo(obj)
                        retDR("RISK_DETAIL") = .getAttachActivityInfo(obj)

                    Else
                        retDR("DIAGRAM_ID") = diagID
                        retDR("RISKOBJECTID") = objID
                        retDR("RISKNO") = .Localize.getValue("2006")
                        retDR("RISK_INFO") = .Localize.getValue("2007")
                        retDR("RISK_DETAIL") = ""
                    End If
                    retDT.Rows.Add(retDR)
                End If
                i += 1
            End While
        End With
        Return retDT
    End Function
    ''' <summary>
    ''' Fills the risk dropdown from every diagram of every open document that passes
    ''' isBPMPlusDocument. Each object whose ObjectName matches a Name row in the risk shape info
    ''' adds one entry per matching row.
    ''' </summary>
    Private Sub initRiskCombo()
        Dim retDT As DataTable = clsList.Risk.getDataTable

        Dim retDR As DataRow
        Dim bs As BindingSource
        Dim noStr As String
        Dim risInfoDT As DataTable = clsDataTable2ADORecordset.reverse(FLX_Parameter.getRiskShapeInfo)
        For Each d As IGrafx3.Document In mdlCtrliGrafx.IGrafxApp.Documents
            For Each dia As IGrafx3.Diagram In d.Diagrams
                If FLX_Parameter.isBPMPlusDocument(dia) Then
                    For Each diaObj As IGrafx.DiagramObject In dia.DiagramObjects
                        For Each dr As DataRow In risInfoDT.Rows
                            If CStr(dr("Name")) = diaObj.ObjectName Then
                                retDR = retDT.NewRow
                                retDR("RISK_DIAGRAM_ID") = FLX_Parameter.getTargetCustomDataValue(diaObj.Diagram, "bp_DiagramID")
                                retDR("RISK_NO") = FLX_Parameter.getTargetCustomDataValue(diaObj, "bp_DisplayNumber")
                                retDR("RISK_OBJECTID") = diaObj.ID.ToString
                                retDR("RISK_DETAIL") = FLX_Parameter.getAttachActivityInfo(diaObj)
                                retDR("RISK_INFO") = FLX_Parameter.getRiskInfo(diaObj)
                                ' The display text is the number and the risk info separated by a
                                ' tab.
                                retDR("RISK_DISP") = retDR("RISK_NO") & vbTab & retDR("RISK_INFO")
                                noStr = CStr(FLX_Parameter.getTargetCustomDataValue(diaObj, "bp_ShapeNumber"))
                                ' Only the first character is tested. Numbers starting with a
                                ' digit sort by their leading digits, so "12" sorts after "9" and
                                ' "1a" sorts as 1. All other numbers sort as 0, ahead of them.
                                If Char.IsNumber(CChar(noStr)) Then
                                    retDR("RISK_NO_SORT") = CInt(New String(noStr.TakeWhile(AddressOf Char.IsNumber).ToArray()))
                                Else
                                    retDR("RISK_NO_SORT") = 0
                                End If

                                retDT.Rows.Add(retDR)
                            End If
                        Next
                    Next
                End If
            Next
        Next

        bs = clsFormControl.DataSource.getBindingSource(retDT)
        ' Sorted by diagram ID and then by the numeric key. The value member is the object ID,
        ' which refineTargetRiskDDL filters on and changeSelectRowDgvRiskList matches against.
        bs.Sort = "RISK_DIAGRAM_ID,RISK_NO_SORT"
        Me.ddlTargetRisk.DataSource = bs
        Me.ddlTargetRisk.DisplayMember = "RISK_DISP"
        Me.ddlTargetRisk.ValueMember = "RISK_OBJECTID"

    End Sub

    ''' <summary>
    ''' Limits the risk dropdown to the selected diagram and hides risks already used by other grid
    ''' rows on that diagram. The current row's own risk stays selectable.
    ''' </summary>
    Private Sub refineTargetRiskDDL()

        If Me.ddlTargetRisk.DataSource IsNot Nothing Then
            Dim filterStr As String = "(1=1)"
            Dim noAllowDT As DataTable = clsFormControl.DataSource.getDataTableFromDataSource(Me.dgvRiskList)
            Dim currSelectDR As DataRow = Me.dgvRiskList.getFirstSelectedRowsDataRow
            Dim diaID As String = ""
            If Me.uctTargetDiagramDDL.ddlDiagram.SelectedItem IsNot Nothing Then
                ' Column "0" of the diagram dropdown's row holds the diagram ID that is compared
                ' with DIAGRAM_ID.
                diaID = TryCast(Me.uctTargetDiagramDDL.ddlDiagram.SelectedItem, DataRowView).Row.Item("0").ToString
            End If

            ' Quotes are doubled for the filter expression. For example, diagram D1 with another
            ' row on object 5 gives "(1=1) And ( RISK_DIAGRAM_ID = 'D1' )  And ( RISK_OBJECTID <>
            ' '5' )". With no diagram selected, only rows whose diagram ID is the empty string
            ' match.
            filterStr = filterStr & " And ( RISK_DIAGRAM_ID = '" & diaID.Replace("'", "''") & "' )"
            For Each noAllowDR As DataRow In noAllowDT.Rows

                If diaID.Equals(noAllowDR("DIAGRAM_ID").ToString) AndAlso noAllowDR IsNot currSelectDR Then
                    filterStr = filterStr & "  And ( RISK_OBJECTID <> '" & noAllowDR("RISKOBJECTID").ToString.Replace("'", "''") & "' )"
                End If
            Next
            TryCast(Me.ddlTargetRisk.DataSource, BindingSource).Filter = filterStr
        End If

    End Sub
    ''' <summary>
    ''' The detail box is cleared and disabled first, so with no risk chosen it stays empty. A
    ''' chosen risk fills the box and overwrites all five fields of the selected grid row; the box
    ''' stays disabled.
    ''' </summary>
    Private Sub changeSelectDdlTargetRisk()
        Dim dr As DataRow = Me.dgvRiskList.getFirstSelectedRowsDataRow
        Dim selDr As DataRowView = TryCast(Me.ddlTargetRisk.SelectedItem, DataRowView)
        Me.txtRiskDetail.Text = ""
        Me.txtRiskDetail.Enabled = False
        If selDr IsNot Nothing Then
            Me.txtRiskDetail.Text = selDr.Row("RISK_DETAIL").ToString
            If dr IsNot Nothing Then
                dr("DIAGRAM_ID") = selDr.Row("RISK_DIAGRAM_ID").ToString
                dr("RISKOBJECTID") = selDr.Row("RISK_OBJECTID").ToString
                dr("RISKNO") = selDr.Row("RISK_NO").ToString
                dr("RISK_DETAIL") = selDr.Row("RISK_DETAIL").ToString
                dr("RISK_INFO") = selDr.Row("RISK_INFO").ToString
            End If
        End If
    End Sub

    ''' <summary>
    ''' Selects the diagram and then the risk whose IDs match the row, refiltering in between so the
    ''' risk is in the list. If several items match, the last one wins. A blank row matches nothing,
    ''' so the dropdowns keep their current choice, which is then copied into the row.
    ''' </summary>
    Private Sub changeSelectRowDgvRiskList()
        Dim rdr As DataRow = Me.dgvRiskList.getFirstSelectedRowsDataRow

        If rdr IsNot Nothing Then
            Dim diaID As String = rdr("DIAGRAM_ID").ToString
            Dim riskID As String = rdr("RISKOBJECTID").ToString
            For i As Integer = 0 To Me.uctTargetDiagramDDL.ddlDiagram.Items.Count - 1
                If diaID.Equals(TryCast(Me.uctTargetDiagramDDL.ddlDiagram.Items.Item(i), DataRowView).Row.Item("0").ToString) Then
                    Me.uctTargetDiagramDDL.ddlDiagram.SelectedIndex = i
                End If
            Next
            Me.refineTargetRiskDDL()
            For i As Integer = 0 To Me.ddlTargetRisk.Items.Count - 1
                If riskID.Equals(TryCast(Me.ddlTargetRisk.Items.Item(i), DataRowView).Row.Item("RISK_OBJECTID").ToString) Then
                    Me.ddlTargetRisk.SelectedIndex = i
                End If
            Next
            Me.changeSelectDdlTargetRisk()
        End If
    End Sub
    Private Sub cmdControlList_Click(sender As Object, e As EventArgs) Handles cmdControlList.Click
        Using frmTSL As New frmTargetSourceList
            frmTSL.FLX_Parameter = Me.FLX_Parameter
            frmTSL.ShowDialog()
            ' Restores FLX_Parameter's target to this form's object once the dialog closes.
            CallByName(FLX_Parameter, "TargetIgrafxObj", CallType.Let, Me.TargetIgrafxObj)
        End Using
    End Sub
    ''' <summary>
    ''' Riskの脅威の入力。必要だけど、何もしない！！
    ''' </summary>
    ''' <param name="sender">イベント発生元</param>
    ''' <param name="e">イベントデータ</param>
    Private Sub ddlTargetRisk_SelectedIndexChanged(sender As Object, e As EventArgs) Handles ddlTargetRisk.SelectedIndexChanged

    End Sub


    ''' <summary>
    ''' Zero-pads number entries using the row's Id. The value is written back only when it differs,
    ''' so the CellValueChanged raised by that write finds the value unchanged and stops there.
    ''' </summary>
    Private Sub dgvNumSet_CellValueChanged(sender As Object, e As DataGridViewCellEventArgs) Handles dgvNumSet.CellValueChanged
        If e.ColumnIndex >= 0 AndAlso e.RowIndex >= 0 Then
            Dim dgv As cmpDataGridView4List = CType(sender, cmpDataGridView4List)
            If dgv.Columns(e.ColumnIndex).Name = Me.dgvcNumSetNumerLst.Name Then
                Dim dr As DataRow = CType(dgv.Rows(e.RowIndex).DataBoundItem, DataRowView).Row
                Dim zeroPaddingNo As String = FLX_Parameter.getZeroPaddingShapeNo(dgv.CurrentCell.Value.ToString, dr("Id").ToString)
                If Not dgv.CurrentCell.Value.ToString.Equals(zeroPaddingNo) Then
                    dgv.CurrentCell.Value = zeroPaddingNo
                End If
            End If
        End If
    End Sub
End Class
