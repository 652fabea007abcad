' Collects the options for a report run: diagram type, the diagrams to include, an Excel template
' and its sheets, an optional pattern, an optional shape and item condition, and the output path.
' It then writes them into FLX_Parameter.ReportInfo and the report parameter collections, and
' saves the form choices through clsRegistry. Changing the diagram type refills the diagram grid
' and the Excel file list. Changing the Excel file refills the pattern and sheet lists, sets the
' condition frame and rebuilds the output path. OK runs checkInput, then setReportInfo, then
' closes the form. Every change handler exits while skipChangeEvent is True, so lists can be
' filled without reacting to their own changes.
Imports System.IO
Public Class frmOutputReport
    ''' <summary>スキップチェンジイベントプロパティ</summary>
    Private Property skipChangeEvent As Boolean

    ''' <summary>
    ''' コンストラクタ
    ''' </summary>
    Public Sub New()
        ' この呼び出しは、Windows フォーム デザイナに必要です。
        InitializeComponent()

        ' InitializeComponent() 呼び出しの後で初期化を追加します。
    End Sub

    ''' <summary>
    ''' 初期処理
    ''' </summary>
    ''' <param name="sender">Object</param>
    ''' <param name="e">EventArgs</param>
    Private Sub frmOutputReport_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ' Raised so that selection changes fired while the user controls fill their lists are
        ' ignored by the handlers below.
        skipChangeEvent = True

        Me.uctDiagramTypeDDL.init()
        Me.uctPatternDDL.init()
        Me.uctShapeDDL.init()
        Me.uctItemAndItemListDDL.init()

        ' Cleared before init so that the selections init makes reach the handlers normally.
        skipChangeEvent = False
        init()
    End Sub

    ''' <summary>
    ''' ダイアグラムタイプリストの変更イベント
    ''' </summary>
    ''' <param name="sender">Object</param>
    ''' <param name="e">EventArgs</param>
    Private Sub uctDiagramTypeDDL_DiagramType_SelectedValueChanged(sender As Object, e As EventArgs) Handles uctDiagramTypeDDL.DiagramType_SelectedValueChanged
        ' Returns early while Load is still filling controls.
        If skipChangeEvent Then
            Exit Sub
        End If

        setListDataDiagram()
        setListDataExcelBook()
    End Sub

    ''' <summary>
    ''' シェイプの変更イベント
    ''' </summary>
    ''' <param name="sender">Object</param>
    ''' <param name="e">EventArgs</param>
    Private Sub uctShapeDDL_Shape_SelectedValueChanged(sender As Object, e As EventArgs) Handles uctShapeDDL.Shape_SelectedValueChanged
        If skipChangeEvent Then
            Exit Sub
        End If
        ' TryCast gives Nothing when the selected item is not a DataRowView, for example with no
        ' selection, and the item list is then refreshed without a shape row.
        Me.uctItemAndItemListDDL.TargetShapeRecord = TryCast(Me.uctShapeDDL.ddlShape.SelectedItem, DataRowView)
        Me.uctItemAndItemListDDL.refreshList(False)
    End Sub

    ''' <summary>
    ''' ファイルの変更イベント
    ''' </summary>
    ''' <param name="sender">Object</param>
    ''' <param name="e">EventArgs</param>
    Private Sub ddlExcelFile_SelectedValueChanged(sender As Object, e As EventArgs) Handles ddlExcelFile.SelectedValueChanged
        If skipChangeEvent Then
            Exit Sub
        End If

        ' OK stays disabled while the dependent lists and the path are rebuilt, and is enabled
        ' again at the end.
        cmdOk.Enabled = False

        ' The pattern list is built before setOutputFilePath, because that method reads the
        ' pattern's SelectedIndex and Text.
        setListDataPattern()

        setListDataExcelSheet()

        '条件の有効・無効
        setQueryCondition()

        '出力Pathを作る
        setOutputFilePath()
        cmdOk.Enabled = True
    End Sub

#Region "出力Pathセレクト"
    ''' <summary>
    ''' 出力Pathセレクトボタンイベント
    ''' </summary>
    ''' <param name="sender">Object</param>
    ''' <param name="e">EventArgs</param>
    Private Sub cmdSelectPath_Click(sender As Object, e As EventArgs) Handles cmdSelectPath.Click
        ' An empty or null result leaves the current path unchanged.
        Dim outputFilePath As String = clsFormControl.showSaveFileDialog(FLX_Parameter.Localize.getValue("3007"), Me.txtOutputPath.Text, FLX_Parameter.Localize.getValue("3002"))
        If String.IsNullOrEmpty(outputFilePath) Then
            Exit Sub
        End If
        Me.txtOutputPath.Text = outputFilePath
    End Sub
#End Region

#Region "ボタン"
    ''' <summary>
    ''' Ok ボタン
    ''' </summary>
    ''' <param name="sender">Object</param>
    ''' <param name="e">EventArgs</param>
    Private Sub cmdOk_Click(sender As Object, e As EventArgs) Handles cmdOk.Click
        ' setReportInfo runs only after every check passes, and checkInput may first rewrite
        ' txtOutputPath.
        If checkInput() Then
            setReportInfo()
            ' The form is closed through the Cancel button's handler. A completed run is marked by
            ' the IsExecute value that setReportInfo sets, not by this click.
            Me.cmdCancel.PerformClick()
        End If
    End Sub

    ''' <summary>
    ''' 全選択ボタン
    ''' </summary>
    ''' <param name="sender">Object</param>
    ''' <param name="e">EventArgs</param>
    Private Sub cmdAllSelect_Click(sender As Object, e As EventArgs) Handles cmdAllSelect.Click
        ' Sets the check column of every grid row. cmdAllDeSelect below clears it the same way.
        Call clsList.batchCheckDataGridView(Me.dgvDiagram, Me.dgvcDiagramCheck.Index, True)
    End Sub

    ''' <summary>
    ''' 全解除ボタン
    ''' </summary>
    ''' <param name="sender">Object</param>
    ''' <param name="e">EventArgs</param>
    Private Sub cmdAllDeSelect_Click(sender As Object, e As EventArgs) Handles cmdAllDeSelect.Click
        Call clsList.batchCheckDataGridView(Me.dgvDiagram, Me.dgvcDiagramCheck.Index, False)
    End Sub
#End Region

    ''' <summary>
    ''' 初期設定
    ''' </summary>
    Private Sub init()
        '言語設定
        With FLX_Parameter.Localize
            Me.dgvcDiagramID.HeaderText = .getValue("1001")
            Me.dgvcDiagramName.HeaderText = .getValue("1011")
            Me.cmdAllSelect.Text = .getValue("1112")
            Me.cmdAllDeSelect.Text = .getValue("1113")
            Me.fraFormat.Text = .getValue("1015")
            Me.lblExcelFile.Text = .getValue("1016")
            Me.dgvcExcelSheetName.HeaderText = .getValue("1017")
            Me.fraCondition.Text = .getValue("1012")
            Me.fraOutput.Text = .getValue("1018")
            Me.optNoAutoOutput.Text = .getValue("1019")
            Me.cmdSelectPath.Text = .getValue("1103")
            Me.cmdOk.Text = .getValue("1100")
            Me.cmdCancel.Text = .getValue("1101")
        End With

        ' Clearing the selection first means the following row selection is a change from nothing.
        Me.uctDiagramTypeDDL.ddlDiagramType.SelectedIndex = -1

        If Me.uctDiagramTypeDDL.ddlDiagramType.Items.Count > 0 Then
            ' Only called when the list has items. Nothing is passed as the target row.
            Me.uctDiagramTypeDDL.selectTargetDigaramTypeRow(Nothing)
        End If

        ' Stored as the strings "True"/"False" and converted to Boolean on assignment. Without a
        ' stored value, the path option is off and optNoAutoOutput is on.
        Me.optSelectPath.Checked = clsRegistry.getValue(Me.Name, Me.optSelectPath.Name, "False")
        Me.optNoAutoOutput.Checked = clsRegistry.getValue(Me.Name, Me.optNoAutoOutput.Name, "True")
    End Sub

#Region "setListData"
    ''' <summary>
    ''' ダイアグラムリストの値を設定する
    ''' </summary>
    Private Sub setListDataDiagram()
        ' With no diagram type selected, the grid keeps its previous content.
        If Me.uctDiagramTypeDDL.ddlDiagramType.SelectedIndex < 0 Then
            Exit Sub
        End If

        'アクティブなダイアグラムを取得する
        Dim activeDiagram As IGrafx3.Diagram = IGrafxApp.ActiveDiagram

        'ダイアグラムタイプリストの選択値を取得する
        Dim strSelectedValue As String = Me.uctDiagramTypeDDL.ddlDiagramType.SelectedValue

        'ダイアグラムリストの値を取得する
        Dim dtDiagramList As DataTable = clsDataTable2ADORecordset.reverse(FLX_Parameter.getDiagramListRec(strSelectedValue))

        ' Columns "0" (ID) and "3" (name) are columns of the converted recordset. The ID column is
        ' read back as _dr("0") in setOutputFilePath and setReportInfo.
        Dim bsDiagramList As New BindingSource()
        'チェック項目を追加する
        dtDiagramList.Columns.Add("CHECK", Type.GetType("System.Boolean"))
        'ダイアグラムリストにチェックデータを設定する
        For Each dr As DataRow In dtDiagramList.Rows
            ' The new column starts as DBNull in every row. Setting False is needed because later
            ' CBool(_dr("CHECK")) calls would throw InvalidCastException on DBNull.
            dr("CHECK") = False
        Next

        With Me.dgvcDiagramCheck
            .DataPropertyName = "CHECK"
        End With
        With Me.dgvcDiagramID
            .DataPropertyName = "0"
        End With
        With Me.dgvcDiagramName
            .DataPropertyName = "3"
        End With
        'DataSourceの設定
        With Me.dgvDiagram
            .ReadOnly = False
            For Each col As DataGridViewColumn In .Columns
                ' Every column except the check column is read-only, so the user can only tick
                ' rows.
                col.ReadOnly = (col.Name <> Me.dgvcDiagramCheck.Name)
            Next
        End With

        bsDiagramList.DataSource = dtDiagramList

        ' The grid must be bound before the loop below, which walks its rows to find the active
        ' diagram.
        Me.dgvDiagram.DataSource = bsDiagramList

        'アクティブなダイアグラムを選択する。
        Dim isCheckActiveDiagram As Boolean = False
        For Each row As DataGridViewRow In Me.dgvDiagram.Rows
            ' Is compares object references, so only the very diagram object that is active
            ' matches. Exit For means at most one row is checked here.
            If clsList.DiagramList.getDiagramFromList(Me.dgvDiagram, row.Index) Is activeDiagram Then
                row.Cells(Me.dgvcDiagramCheck.Index).Value = True
                isCheckActiveDiagram = True
                Exit For
            End If
        Next

        'アクティブなダイアグラムが見つからなかったら、最初の行をチェックする。
        If (Not isCheckActiveDiagram) AndAlso Me.dgvDiagram.Rows.Count > 0 Then
            ' Fallback when the active diagram is not in this type's list: the first row is
            ' checked. An empty grid leaves nothing checked, and checkInput later rejects that.
            Me.dgvDiagram.Rows(0).Cells(Me.dgvcDiagramCheck.Index).Value = True
        End If
    End Sub

    ''' <summary>
    ''' EXCELファイル名リストの値を設定する
    ''' </summary>
    Private Sub setListDataExcelBook()
        If Me.uctDiagramTypeDDL.ddlDiagramType.SelectedIndex < 0 Then
            Exit Sub
        End If
        Dim dtExcelFiles As DataTable = clsDataTable2ADORecordset.reverse(FLX_Parameter.getExcelFiles(Me.uctDiagramTypeDDL.ddlDiagramType.SelectedValue.ToString))
        Dim bsExcelFiles As New BindingSource()
        ' DisplayMember "Name" makes ddlExcelFile.Text the file name. Sheet lookup, the output
        ' path, the extension check and the pattern lock all read that text.
        Me.ddlExcelFile.DisplayMember = "Name"
        bsExcelFiles.DataSource = dtExcelFiles
        Me.ddlExcelFile.DataSource = bsExcelFiles
    End Sub

    ''' <summary>
    ''' EXCELシートリストの値を設定する
    ''' </summary>
    Private Sub setListDataExcelSheet()
        If ddlExcelFile.SelectedIndex < 0 Then
            Exit Sub
        End If

        'シート情報取得
        Dim tmpExcelPath As String = ddlExcelFile.Text
        ' The sheet list comes from the file named in the combo box text, not from the bound row.
        Dim SheetNameList = FLX_Parameter.getExcelSheets(tmpExcelPath)

        Dim dt As New DataTable
        ' A new table is built on each call, so the previous file's sheets are fully replaced.
        dt.Columns.Add("Check", GetType(Boolean))
        dt.Columns.Add("SheetName", GetType(String))

        Dim bs As New BindingSource()
        Dim dr As DataRow

        'DataSourceの設定
        With Me.dgvcExcelSheetCheck
            .DataPropertyName = "Check"
        End With
        With Me.dgvcExcelSheetName
            .DataPropertyName = "SheetName"
        End With

        'チェック項目以外を編集不可にする
        With Me.dgvExcelSheet
            .ReadOnly = False
            For Each col As DataGridViewColumn In .Columns
                ' As in the diagram grid, only the check column stays editable.
                col.ReadOnly = (col.Name <> Me.dgvcExcelSheetCheck.Name)
            Next
        End With

        For Each SheetName In SheetNameList
            dr = dt.NewRow
            dr("SheetName") = SheetName.ToString
            ' Every sheet starts checked, so checkInput passes the sheet check unless the user
            ' clears them all.
            dr("Check") = True
            dt.Rows.Add(dr)
        Next
        bs.DataSource = dt
        Me.dgvExcelSheet.DataSource = bs
    End Sub

    ''' <summary>
    ''' パターンリストの値を設定する
    ''' </summary>
    Private Sub setListDataPattern()
        '空のパターン名リストを用意
        Dim patternNameList As Hashtable = New Hashtable

        'プロパティリストを取得する
        Dim propertyList As IGrafx.PropertyList

        ' Both tables are keyed by the diagram's bp_DiagramID value. Those values must differ
        ' between rows, since Hashtable.Add throws ArgumentException on a repeated key.
        Dim patternOrderList As Hashtable = New Hashtable
        Dim orderPropertyList As IGrafx.PropertyList
        '編集可能フラグをリセットする。
        Dim isEnalbeList As Boolean = True
        ' Every row is visited, not only the checked ones, so the pattern list covers all diagrams
        ' of the type.
        For Each row As DataGridViewRow In Me.dgvDiagram.Rows
            Dim diagram As IGrafx3.Diagram = clsList.DiagramList.getDiagramFromList(Me.dgvDiagram, row.Index)

            ' Rows whose diagram object cannot be resolved add nothing to either table.
            If diagram Is Nothing Then
                Continue For
            End If

            'プロパティリストを取得する
            propertyList = FLX_Parameter.getPropListPatternNames(diagram)
            ' A diagram without a pattern-name property list adds no patterns.
            If Not propertyList Is Nothing Then
                'パターン名リストにプロパティリストの値を追加する
                patternNameList.Add(FLX_Parameter.getTargetCustomDataValue(diagram, "bp_DiagramID"), propertyList)
            End If

            orderPropertyList = FLX_Parameter.getPropListPatternDisplayOrders(diagram)
            If Not orderPropertyList Is Nothing Then
                patternOrderList.Add(FLX_Parameter.getTargetCustomDataValue(diagram, "bp_DiagramID"), orderPropertyList)
            End If
        Next

        ' The display and value members are set before setListData binds the list. setReportInfo
        ' reads "PatternName" and "PatternID" from the selected row.
        Me.uctPatternDDL.ddlPattern.DisplayMember = "PatternName"
        Me.uctPatternDDL.ddlPattern.ValueMember = "PatternID"

        'パターンリストの値を持つコンボボックスのみ生成
        Call clsList.PatternNameList.setListData(Me.uctPatternDDL.ddlPattern, patternNameList, patternOrderList, FLX_Parameter.Localize.getValue("2005"), Nothing)
        ' Index 0 is the first entry. setOutputFilePath treats index 0 as no pattern, because it
        ' requires SelectedIndex > 0.
        Me.uctPatternDDL.ddlPattern.SelectedIndex = 0

        ' When the selected Excel file's name equals the configured PATTERNREPORTNAME setting, the
        ' pattern list is locked.
        If Me.ddlExcelFile.Text = FLX_Parameter.VariousSettingReport.getValue("PATTERNREPORTNAME") Then
            isEnalbeList = False
        End If
        Call clsFormControl.setControlLocked(Me.uctPatternDDL.ddlPattern, (Not isEnalbeList), False)
    End Sub
#End Region

    ''' <summary>
    ''' 条件を設定する
    ''' </summary>
    Private Sub setQueryCondition()
        Dim isConditionEnable As Boolean = False
        Dim drvSelectedFiles As DataRowView = TryCast(Me.ddlExcelFile.SelectedItem, DataRowView)
        If Not drvSelectedFiles Is Nothing Then
            ' Condition input is enabled only when the selected file row has ConditionFlag equal
            ' to FLAG_ON. With no selected row it stays disabled.
            If drvSelectedFiles("ConditionFlag") = mdlConstant.F_DB_COLUMN_FLAG.FLAG_ON Then
                isConditionEnable = True
            End If
        End If

        If isConditionEnable Then
            ' The shape list is refreshed only when the condition is enabled.
            Me.uctShapeDDL.refreshList(False)
        End If

        ' setReportInfo reads the shape and item condition only while the shape list is enabled.
        Call clsFormControl.setControlLocked(Me.fraCondition, (Not isConditionEnable), True)
    End Sub

    ''' <summary>
    ''' 出力するファイルパスを設定する
    ''' </summary>
    Public Sub setOutputFilePath()
        Dim outputExcelFilePath As String = ddlExcelFile.Text
        ' The extension saved by the last setReportInfo is reused, or "xlsx" if none was saved.
        Dim outputExtension As String = clsRegistry.getValue(Me.Name, txtOutputPath.Name & "_Extension", "xlsx")
        Dim targetDiagramId As String = ""
        Dim targetPatternName As String = ""
        ' A pattern name becomes part of the file name only for entries after index 0.
        If uctPatternDDL.ddlPattern.SelectedIndex > 0 Then
            targetPatternName = uctPatternDDL.ddlPattern.Text
        Else
            targetPatternName = ""
        End If

        ' Requires setListDataDiagram to have bound the grid to a BindingSource over a DataTable.
        ' Only the first checked row's ID is used, and with none checked the ID stays "".
        Dim dt As DataTable = TryCast(TryCast(dgvDiagram.DataSource, BindingSource).DataSource, DataTable)
        For Each _dr As DataRow In dt.Rows
            If CBool(_dr("CHECK")) Then
                targetDiagramId = _dr("0")
                Exit For
            End If
        Next

        Dim lastPath As String
        ' The folder of the path already shown is kept. Only when the box is blank does the folder
        ' saved in the registry apply. For example, "D:\rep\old.xlsx" keeps "D:\rep".
        If txtOutputPath.Text.Trim() <> "" Then
            lastPath = Path.GetDirectoryName(txtOutputPath.Text)
        Else
            lastPath = clsRegistry.getValue(Me.Name, txtOutputPath.Name & "_Path", "")
        End If

        Dim fileName As String = FLX_Parameter.getOutPutReportPath(outputExcelFilePath, outputExtension, targetDiagramId, targetPatternName)
        ' The file name built by FLX_Parameter is joined to that folder. With an empty folder,
        ' Path.Combine returns the file name alone.
        txtOutputPath.Text = Path.Combine(lastPath, fileName)
    End Sub

    ''' <summary>
    ''' OK ボタンを押された場合、入力した内容をチェックする
    ''' </summary>
    Private Function checkInput() As Boolean
        ' The checks run in order (diagram type, a checked diagram, an Excel file, a checked
        ' sheet) and stop at the first failure.
        Dim frmControl As clsFormControl = New clsFormControl(Me)

        Dim newFileName As String = ""

        If Not frmControl.isSelectDDLItem(Me.uctDiagramTypeDDL.ddlDiagramType) Then
            Return False
        End If
        If Not frmControl.isCheckedDataGridViewItem(Me.dgvDiagram, Me.dgvcDiagramCheck.Index) Then
            Return False
        End If
        If Not frmControl.isSelectDDLItem(Me.ddlExcelFile) Then
            Return False
        End If
        If Not frmControl.isCheckedDataGridViewItem(Me.dgvExcelSheet, Me.dgvcExcelSheetCheck.Index) Then
            Return False
        End If

        'アウト・プットチェック
        '出力ファイルパスチェック
        If Me.optSelectPath.Checked Then

            ' The output extension is forced to the template's extension. For example, "out.xls"
            ' with template ".xlsx" becomes "out.xlsx".
            Me.txtOutputPath.Text = replaceExtension(Me.txtOutputPath.Text, IO.Path.GetExtension(ddlExcelFile.Text))

            ' An empty result means the path was rejected. Any other result, possibly adjusted,
            ' replaces the text box value.
            newFileName = FLX_Parameter.checkOutputReportPath(Me.txtOutputPath.Text)
            If newFileName = "" Then
                Return False
            End If
            txtOutputPath.Text = newFileName
        End If

        Return True
    End Function

    ''' <summary>
    ''' 入力情報を設定する
    ''' </summary>
    Private Sub setReportInfo()
        ' Typed as Object, so the property assignments below are resolved late, at run time.
        Dim reportInfo As Object = FLX_Parameter.ReportInfo

        '帳票タイプ
        Dim drvDiagramType As DataRowView = TryCast(Me.uctDiagramTypeDDL.ddlDiagramType.SelectedItem, DataRowView)
        reportInfo.DiagramType = drvDiagramType("Id")

        '対象ダイアグラム
        Dim targetDiagramIds As New ArrayList
        Dim PatternData As DataRowView = TryCast(Me.uctPatternDDL.ddlPattern.SelectedItem, DataRowView)
        Dim patternObjectIds As New ArrayList
        Dim targetDiagram As IGrafx3.Diagram = Nothing
        Dim dtDiagram As DataTable = TryCast(TryCast(dgvDiagram.DataSource, BindingSource).DataSource, DataTable)
        ' All checked diagram IDs are collected in grid order and stored as "TargetDiagramIDs".
        For Each _dr As DataRow In dtDiagram.Rows
            '取得したデータにチェックが入っていたらtargetDiagramIdsへ入れていく
            If CBool(_dr("CHECK")) Then
                targetDiagramIds.Add(_dr("0"))
            End If
        Next
        FLX_Parameter.setReportParameterArray2Collection("TargetDiagramIDs", targetDiagramIds.ToArray)

        'パターンレポートの実行
        If (Not PatternData Is Nothing) AndAlso (PatternData("PatternID") <> FLX_Parameter.Localize.getValue("2005")) Then
            ' Pattern processing runs only when a pattern row is selected and its PatternID
            ' differs from the localized value that setListDataPattern passed to setListData.
            reportInfo.PatternName = PatternData("PatternName")

            ' For each checked ID, the grid row with the same displayed ID supplies the diagram
            ' object.
            For Each diagramId As String In targetDiagramIds
                'patternObjectIdsクリア 
                patternObjectIds.Clear()
                For Each row As DataGridViewRow In Me.dgvDiagram.Rows
                    If row.Cells(dgvcDiagramID.Index).Value.ToString() = diagramId Then
                        '行位置（ダイアグラムリストテーブル）
                        targetDiagram = clsList.DiagramList.getDiagramFromList(dgvDiagram, row.Index)
                        Exit For
                    End If
                Next
                'ダイアグラムオブジェクト取得できなかった時、次のdiagramIDへ抜ける
                If targetDiagram Is Nothing Then
                    Continue For
                End If


                Dim patternDataPropName As String = ""
                Dim patternPropList As IGrafx.PropertyList = Nothing
                Dim propListPatternNames As IGrafx.PropertyList = FLX_Parameter.getPropListPatternNames(targetDiagram)
                ' PropertyList items are indexed from 1. A diagram without the list has no patterns.
                For i = 1 To If(propListPatternNames Is Nothing, 0, propListPatternNames.Count)
                    ' The pattern is matched by name. The PATTERNDATA property name is then
                    ' derived from the matching item's Name.
                    If propListPatternNames.Item(i).Value = PatternData("PatternName") Then
                        '対象のシェープテーブル取得
                        Dim dtPatternShapes As DataTable = clsDataTable2ADORecordset.reverse(FLX_Parameter.getShapeListRec4PatternLine(targetDiagram))
                        '対象のプロパティ(PATTERNDATA1M~)が与えられた引数のPatternにあるか探す
                        patternDataPropName = FLX_Parameter.getPatternDataPropName(propListPatternNames.Item(i).Name) 'PATTERNDATA1S
                        '対象のシェープID取得
                        patternPropList = FLX_Parameter.getPropList(patternDataPropName, targetDiagram) '100041

                        ' Each property value is a diagram object ID. It is kept only if the shape
                        ' table has a row with that DIAGRAMOBJECT_ID whose SHAPENUMBER differs
                        ' from the localized value. The ID goes into the filter unquoted, so it is
                        ' compared as a number.
                        For m = 1 To patternPropList.Count
                            Dim diagramObjectId As String
                            diagramObjectId = patternPropList.Item(m).Value.ToString

                            If dtPatternShapes.Select(String.Format("[{0}] = {1} AND [{2}] <> '{3}'", _
                                               "DIAGRAMOBJECT_ID", _
                                               diagramObjectId, _
                            "SHAPENUMBER", FLX_Parameter.Localize.getValue("HCP1106"))).Length > 0 Then
                                patternObjectIds.Add(diagramObjectId)
                            End If
                        Next
                        ' Only the first pattern item with a matching name is used.
                        Exit For
                    End If
                Next
                ' Called once for each diagram whose object was found. The array is empty when
                ' nothing matched.
                FLX_Parameter.setReportParameterArray2Collection("PatternDiagramObjectIDs", patternObjectIds.ToArray)
                'Excelシート名IDリスト作成
                FLX_Parameter.setReportParameterPatternDictionary("PatternDiagramIDs", diagramId)
            Next
        End If
        '条件
        If Me.uctShapeDDL.ddlShape.Enabled Then
            Dim drvShape As DataRowView = TryCast(Me.uctShapeDDL.ddlShape.SelectedItem, DataRowView)
            Dim drvItem As DataRowView = TryCast(Me.uctItemAndItemListDDL.ddlItem.SelectedItem, DataRowView)
            If Not Me.uctShapeDDL.ddlShape.SelectedItem Is Nothing Then
                reportInfo.ConditionShape = drvShape("Id")
            End If
            If Not Me.uctItemAndItemListDDL.ddlItem.SelectedItem Is Nothing Then
                reportInfo.ConditionItem = drvItem("CustomDataName")
            End If
            ' ConditionValue is empty when no item is set. IIf evaluates both branches, so
            ' ddlItemList.Text is read either way.
            reportInfo.ConditionValue = IIf(reportInfo.ConditionItem = "", "", Me.uctItemAndItemListDDL.ddlItemList.Text)
        End If

        '出力
        Dim drvExcelFile As DataRowView = TryCast(Me.ddlExcelFile.SelectedItem, DataRowView)
        ' An explicit output file name is passed only when the select-path option is on. Otherwise
        ' it is empty.
        reportInfo.OutputFileName = IIf((Me.optSelectPath.Checked), (Me.txtOutputPath.Text), "")
        reportInfo.ReportFileName = drvExcelFile("Name")


        'タグリストテーブル
        Dim targetSheetNames As New ArrayList
        ' Relies on setListDataExcelSheet having bound this grid. Checked sheet names are gathered
        ' in row order.
        Dim dtExcelSheet As DataTable = TryCast(TryCast(dgvExcelSheet.DataSource, BindingSource).DataSource, DataTable)
        For Each _dr As DataRow In dtExcelSheet.Rows
            If CBool(_dr("Check")) Then
                targetSheetNames.Add(_dr("SheetName"))
            End If
        Next
        FLX_Parameter.setReportParameterArray2Collection("TargetSheetNames", targetSheetNames.ToArray)
        ' These three flags come straight from the selected Excel file row.
        reportInfo.HierarchyFlag = CBool(drvExcelFile("HierarchyFlag"))
        reportInfo.DeleteShapePreImport = CBool(drvExcelFile("DeleteShapeAllFlag"))
        reportInfo.TargetRiskNotUpdate = CBool(drvExcelFile("TargetRiskNotUpdateFlag"))

        Dim initCreateFlag As Boolean
        ' The setting must parse as a Boolean, for example "True" or "false". A missing or
        ' unparsable value gives False.
        If Boolean.TryParse(FLX_Parameter.VariousSettingReport.getValue("0001"), initCreateFlag) Then
            reportInfo.OutputNotExistHazard = initCreateFlag
        Else
            reportInfo.OutputNotExistHazard = False
        End If
        ' Set after every other field has been filled.
        reportInfo.IsExecute = True
        reportInfo = Nothing

        ' These values are read back by init the next time the form opens.
        Call clsRegistry.setValue(Me.Name, Me.optSelectPath.Name, Me.optSelectPath.Checked.ToString)
        Call clsRegistry.setValue(Me.Name, Me.optNoAutoOutput.Name, Me.optNoAutoOutput.Checked.ToString)

        Call clsRegistry.setValue(Me.Name, Me.txtOutputPath.Name & "_Path", System.IO.Path.GetDirectoryName(Me.txtOutputPath.Text))
        ' The folder and extension are saved even when the path option is off. The extension is
        ' saved without its dot, for example ".xlsx" becomes "xlsx", matching the default read in
        ' setOutputFilePath.
        Call clsRegistry.setValue(Me.Name, Me.txtOutputPath.Name & "_Extension", Replace(System.IO.Path.GetExtension(Me.txtOutputPath.Text), ".", ""))
    End Sub

    ''' <summary>
    ''' A new pattern changes the pattern part of the generated output file name.
    ''' </summary>
    Private Sub uctPatternDDL_Pattern_SelectedValueChanged(sender As Object, e As EventArgs) Handles uctPatternDDL.Pattern_SelectedValueChanged
        If skipChangeEvent Then
            Exit Sub
        End If
        '出力するファイルパスを設定する
        setOutputFilePath()
    End Sub


    ''' <summary>
    ''' 拡張子差し替え
    ''' </summary>
    ''' <param name="p_strPath"></param>
    ''' <param name="p_strTemplateExt"></param>
    ''' <returns></returns>
    Private Function replaceExtension(ByVal p_strPath As String, ByVal p_strTemplateExt As String) As String
        ' Any exception, such as one from invalid path characters, is swallowed and the path is
        ' returned unchanged.
        Try
            ' The comparison ignores case, so ".XLSX" against ".xlsx" leaves the path as it is.
            If System.IO.Path.GetExtension(p_strPath).ToUpper <> p_strTemplateExt.ToUpper Then
                p_strPath = System.IO.Path.Combine(System.IO.Path.GetDirectoryName(p_strPath), System.IO.Path.GetFileNameWithoutExtension(p_strPath)) & p_strTemplateExt
            End If
        Catch ex As Exception

        End Try

        ' Returns the input unchanged when the extensions already match or when the rebuild
        ' failed.
        Return p_strPath
    End Function
End Class
