''' <summary>
''' Shows shapes in a grid: rows come from FLX_Parameter.getShapeListRec, are converted into a
''' DataTable and bound through a BindingSource, and are then narrowed by a filter built from the
''' diagram and shape dropdown selections. Load initialises the dropdowns while skipChangeEvent is
''' set, so their selection events are ignored. A dropdown change reloads the list and refilters it,
''' then sets skipReQueryList so that later changes only refilter until the query button reloads.
''' The detail button and a double-click open the input form and then press the query button, so the
''' grid is reloaded.
''' </summary>
Public Class frmShapeList
    Inherits cmpFormBase

    ' 選択変更イベントのスキップフラグ
    Private Property skipChangeEvent As Boolean

    ''' <summary>
    ''' While True, setShapeList returns without reloading. Only cmdQuery_Click clears it after
    ''' construction.
    ''' </summary>
    Private Property skipReQueryList As Boolean

    Public Sub New()
        MyBase.new()
        '新規ダイアログ用のコンポーネントの初期化を行います。
        InitializeComponent()

        skipChangeEvent = False
        skipReQueryList = False
    End Sub

    Private Sub frmShapeList_Load(sender As Object, e As EventArgs) Handles Me.Load
        ' Any selection events raised while the dropdowns are initialised are ignored and trigger
        ' no query.
        skipChangeEvent = True

        Me.uctItemAndItemListDDL.init()

        Me.uctShapeDDL.init()
        Me.uctShapeDDL.refreshList(True)
        Me.uctDiagramDDL.init(True)

        Me.init()

        skipChangeEvent = False

        ' The flag is cleared first, so if this call raises a diagram selection change, it is
        ' handled and fills the grid.
        Me.uctDiagramDDL.selectTargetDigaramRow(Nothing)
    End Sub

    ' 詳細ボタン押下処理
    Private Sub cmdDetail_Click(sender As Object, e As EventArgs) Handles cmdDetail.Click
        Call Me.showInputForm()

        ' Runs cmdQuery_Click, which clears skipReQueryList and reloads with the current attribute
        ' condition.
        cmdQuery.PerformClick()
    End Sub

    Private Sub dgvShapeList_RowEnter(sender As Object, e As DataGridViewCellEventArgs) Handles dgvShapeList.RowEnter

        ' アクティブ図形の設定
        FLX_Parameter.setFocusiGrafxObject(clsList.getShapeFromList(dgvShapeList, -1))

    End Sub

    Private Sub dgvShapeList_CellDoubleClick(sender As Object, e As DataGridViewCellEventArgs) Handles dgvShapeList.CellDoubleClick

        ' A click on the column header gives RowIndex -1 and is ignored.
        If e.RowIndex >= 0 Then

            Call Me.showInputForm()

            cmdQuery.PerformClick()
        End If

    End Sub

    ' ダイアグラムが選択された場合のイベントハンドラー
    Private Sub uctDiagramDDL_Diagram_SelectedValueChanged(sender As Object, e As EventArgs) Handles uctDiagramDDL.Diagram_SelectedValueChanged

        If Not skipChangeEvent Then

            ' No item name or value is passed, so any load made here has no attribute condition.
            ' It does nothing if skipReQueryList is already set.
            Call Me.setShapeList()

            ' フィルター再設定
            Call Me.setShapeListFilter()

            ' 再照会スキップ
            skipReQueryList = True

        End If
    End Sub

    ' 図形コードの変更イベントハンドラー
    Private Sub uctShapeDDL_Shape_SelectedValueChanged(sender As Object, e As EventArgs) Handles uctShapeDDL.Shape_SelectedValueChanged

        If Not skipChangeEvent Then

            ' 検索条件（属性）の画面状態を制御する
            Me.uctItemAndItemListDDL.TargetShapeRecord = TryCast(Me.uctShapeDDL.ddlShape.SelectedItem, DataRowView)
            ' 検索条件（属性）の値を設定する
            Me.uctItemAndItemListDDL.refreshList(True)


            ' TargetShapeRecord above is Nothing when the selected item is not a DataRowView.
            Call Me.setShapeList()

            ' フィルター再設定
            Call Me.setShapeListFilter()

            ' 再照会スキップ
            skipReQueryList = True

        End If

    End Sub

    ' 図形一覧照会ボタンク押下処理
    Private Sub cmdQuery_Click(sender As Object, e As EventArgs) Handles cmdQuery.Click

        Dim strItemName As String = ""
        Dim strItemValue As String = Me.uctItemAndItemListDDL.ddlItemList.Text
        Dim selectedItemDataRowView As DataRowView = TryCast(Me.uctItemAndItemListDDL.ddlItem.SelectedItem, DataRowView)

        '再照会スキップを解除
        skipReQueryList = False

        ' アイテム名の設定
        If selectedItemDataRowView IsNot Nothing Then
            strItemName = selectedItemDataRowView.Item("CustomDataName")
        End If

        ' skipReQueryList was cleared just before this call. Otherwise setShapeList would exit
        ' without reloading.
        Call Me.setShapeList(strItemName, strItemValue)

        Call Me.setShapeListFilter()

    End Sub
    ' 詳細フォーム表示処理
    Public Overrides Sub showInputForm(Optional p_objCurrentForm As frmBaseShapeItemIO = Nothing, Optional p_intOffset As Integer = 0)
        clsList.showDialogInputForm(clsList.getTargetInputForm(Me, Me.dgvShapeList, p_objCurrentForm, p_intOffset), p_objCurrentForm)

    End Sub

    ' 一行目のチェック
    Public Overrides Function isSelectFirstRow() As Object
        ' GetFirstRow returns -1 when no row is selected, which makes this False.
        Return (Me.dgvShapeList.Rows.GetFirstRow(DataGridViewElementStates.Selected) = 0)
    End Function
    ' 最後の行のチェック
    Public Overrides Function isSelectLastRow() As Object

        ' When nothing is selected and no row is visible, both sides are -1 and the result is
        ' True.
        Return (Me.dgvShapeList.Rows.GetFirstRow(DataGridViewElementStates.Selected) = Me.dgvShapeList.Rows.GetLastRow(DataGridViewElementStates.Visible))
    End Function


    ' 初期化処理
    Private Sub init()

        ' These names must match the column names of the loaded table, or the columns stay empty.
        dgvcShapeListDiagramID.DataPropertyName = "DIAGRAM_ID"
        dgvcShapeListShapeNo.DataPropertyName = "SHAPENUMBER"
        dgvcShapeListShapeTypeName.DataPropertyName = "SHAPETYPE_NAME"
        dgvcShapeListShapeInfo.DataPropertyName = "SHAPEDETAIL"

        ' Captions come from localisation keys, so they follow the current language.
        fraQueryCondition.Text = FLX_Parameter.Localize.getValue("1059")

        dgvcShapeListDiagramID.HeaderText = FLX_Parameter.Localize.getValue("1001")
        dgvcShapeListShapeNo.HeaderText = FLX_Parameter.Localize.getValue("1045")
        dgvcShapeListShapeTypeName.HeaderText = FLX_Parameter.Localize.getValue("1043")
        dgvcShapeListShapeInfo.HeaderText = FLX_Parameter.Localize.getValue("1042")
        cmdQuery.Text = FLX_Parameter.Localize.getValue("1109")
        cmdDetail.Text = FLX_Parameter.Localize.getValue("1102")
        cmdCancel.Text = FLX_Parameter.Localize.getValue("1111")
    End Sub

    ' 図形一覧設定
    Private Sub setShapeList(Optional ByVal p_strItemName As String = "",
        Optional ByVal p_strItemValue As String = "")

        Dim l_datatable As DataTable
        Dim l_bindingSource As BindingSource

        ' 再照会スキップの場合は処理を行わない
        If Me.skipReQueryList Then
            ' The previous data source and its filter stay in place.
            Exit Sub
        End If

        ' 図形ListTableで表示処理設定をする
        l_datatable = clsDataTable2ADORecordset.reverse(FLX_Parameter.getShapeListRec(p_strItemName, p_strItemValue))

        ' データバインドソース設定
        l_bindingSource = New BindingSource()
        ' A new BindingSource is built on every load, so the earlier filter is lost. That is why
        ' each caller runs setShapeListFilter afterwards.
        l_bindingSource.DataSource = l_datatable

        ' データソース設定
        dgvShapeList.DataSource = l_bindingSource

    End Sub


    ' フィルター設定
    Private Sub setShapeListFilter()

        Dim l_bindingSource As BindingSource

        l_bindingSource = TryCast(dgvShapeList.DataSource, BindingSource)
        Dim l_strFilter As String
        ' This always-true base lets each condition be appended with AND. For example, diagram
        ' columns "4"=2 and "5"=3 and shape Id 10 give " 1 = 1  AND DOCUMENT_INDEX=2 AND
        ' DIAGRAM_INDEX=3 AND SHAPE_ID=10".
        l_strFilter = " 1 = 1 "

        If l_bindingSource IsNot Nothing Then
            ' ダイアグラムに選択されたものが例外ではなければフィルター設定する
            Dim l_rowSelectedDiegram As DataRowView
            l_rowSelectedDiegram = TryCast(Me.uctDiagramDDL.ddlDiagram.SelectedItem,
            DataRowView)
            ' A row whose column "3" matches the localised text for key 2005 adds no diagram
            ' condition.
            If l_rowSelectedDiegram IsNot Nothing AndAlso l_rowSelectedDiegram.Item("3") <> FLX_Parameter.Localize.getValue("2005") Then
                l_strFilter += " AND DOCUMENT_INDEX=" & l_rowSelectedDiegram.Item("4") & " AND " &
                "DIAGRAM_INDEX" & "=" & l_rowSelectedDiegram.Item("5")
            End If


            ' 図形コードに選択されたものが例外ではなければフィルター設定する
            Dim l_rowSelectedShape As DataRowView
            l_rowSelectedShape = TryCast(Me.uctShapeDDL.ddlShape.SelectedItem, DataRowView)
            ' The same rule applies to the shape dropdown, compared by ListDispName.
            If l_rowSelectedShape IsNot Nothing AndAlso l_rowSelectedShape.Item("ListDispName") <> FLX_Parameter.Localize.getValue("2005") Then
                l_strFilter += " AND SHAPE_ID=" & l_rowSelectedShape.Item("Id")
            End If


            ' When the grid has no BindingSource yet, no filter is set.
            l_bindingSource.Filter = l_strFilter

        End If

    End Sub

End Class
