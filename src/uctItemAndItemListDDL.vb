' A user control with two linked combo boxes, one for Items and one for ItemLists, filled from the
' shape row in TargetShapeRecord. refreshList queries items through the parent form's
' FLX_Parameter and binds them to ddlItem. Changing the ddlItem selection triggers a handler that
' queries the item list values for the chosen item and binds them to ddlItemList. Both the queries
' and the localized labels go through ParentBaseForm, so the control must sit on a cmpFormBase
' form. TargetShapeRecord must be set before refreshList is called.
Imports System.Windows.Forms

Public Class uctItemAndItemListDDL
    ''' <summary>
    ''' Item & ItemList 用 フォームベースオブジェクト
    ''' </summary>
    ''' <returns></returns>
    Private Property ParentBaseForm() As cmpFormBase
        Get
            ' Gives Nothing when the hosting form is not a cmpFormBase, and init, refreshList and
            ' the selection handler then fail on the first FLX_Parameter access.
            Return TryCast(ParentForm, cmpFormBase)
        End Get
        Set
        End Set
    End Property

    Private _TargetShapeRecord As DataRowView
    ''' <summary>
    ''' Shape row that refreshList reads ListDispName, DiagramTypeId, ShapeTypeId and Name from;
    ''' while it is Nothing, refreshList only clears the Item combo.
    ''' </summary>
    Public Property TargetShapeRecord() As DataRowView
        Get
            Return _TargetShapeRecord
        End Get
        Set
            _TargetShapeRecord = Value
        End Set
    End Property

    ''' <summary>
    ''' ラベル初期化
    ''' </summary>
    ''' <remarks></remarks>
    Public Sub init()
        ' Label captions come from localization keys 1013 and 1014, so init needs the control
        ' already on its parent form.
        Me.lblItem.Text = ParentBaseForm.FLX_Parameter.Localize.getValue("1013")       'Item
        Me.lblItemList.Text = ParentBaseForm.FLX_Parameter.Localize.getValue("1014")   'ItemList
    End Sub

    ''' <summary>
    ''' Item Listのリスト再描画
    ''' </summary>
    ''' <param name="p_blAddAll"></param>
    ''' <remarks></remarks>
    Public Sub refreshList(Optional p_blAddAll As Boolean = True)
        '--------------------------------------
        ' Item コンボボックス作成
        '--------------------------------------
        Me.ddlItem.DataSource = Nothing
        Dim strDiagramTypeID As String
        Dim strShapeTypeID As String     '図形タイプID
        Dim strShapeName As String       '図形名
        Dim strListDispName As String
        Dim strAllName As String
        If Me.TargetShapeRecord IsNot Nothing Then
            strListDispName = TargetShapeRecord("ListDispName").ToString()
            strDiagramTypeID = TargetShapeRecord("DiagramTypeId").ToString()
            strShapeTypeID = TargetShapeRecord("ShapeTypeId").ToString()
            strShapeName = TargetShapeRecord("Name").ToString
            ' The localized text for key 2005 serves both as the value that suppresses loading and
            ' as the caption of the optional extra first row.
            strAllName = ParentBaseForm.FLX_Parameter.Localize.getValue("2005") '<%ALL%>
            ' When the shape's ListDispName equals that text, no query runs and ddlItem is left
            ' with no data source.
            If strListDispName <> strAllName Then
                '<%ALL%>以外の場合のみ作成

                Dim tblTargetItem As New DataTable()
                ' The query is chosen by the type of the host form. On any other form
                ' tblTargetItem keeps zero columns, so the Columns.Count check below skips
                ' binding.
                If TypeOf ParentBaseForm Is frmShapeList Then
                    tblTargetItem = clsDataTable2ADORecordset.reverse(ParentBaseForm.FLX_Parameter.getQueryItemRec(strDiagramTypeID, strShapeTypeID, strShapeName))
                ElseIf TypeOf ParentBaseForm Is frmOutputReport Then
                    tblTargetItem = clsDataTable2ADORecordset.reverse(ParentBaseForm.FLX_Parameter.getOutputConditionItemsRec(strDiagramTypeID, strShapeTypeID, strShapeName))
                End If

                '--------------------------------------------------------------
                ' カスタムデータ名称が設定されている場合はそちらの名称を表示する
                '--------------------------------------------------------------
                If tblTargetItem.Columns.Count > 0 Then
                    For Each tblRow As DataRow In tblTargetItem.Rows
                        '決定木処理
                        If tblRow("Type") = clsTableItem.ItemType.TYPE_EXT_DECISION_TREE Then
                            tblRow("CustomDataName") = ParentBaseForm.FLX_Parameter.getDecTreeResultCoustomDataName(tblRow("CustomDataName"))
                        End If
                    Next
                    ' The extra row is inserted at index 0 with three name columns set to the key
                    ' 2005 text and Id left unset. The SelectedValueChanged handler recognises
                    ' this row by its DispName and loads no ItemList values for it.
                    If p_blAddAll Then
                        Dim tblItemNewRow As DataRow = tblTargetItem.NewRow()
                        tblItemNewRow("DispName") = strAllName
                        tblItemNewRow("FormalDispName") = strAllName
                        tblItemNewRow("CustomDataName") = strAllName
                        tblTargetItem.Rows.InsertAt(tblItemNewRow, 0)
                    End If
                    ' The combo is bound through a BindingSource, so the row's DispName is shown
                    ' and its Id becomes SelectedValue.
                    Dim bsTargetItemCol As New BindingSource
                    With Me.ddlItem
                        .DisplayMember = "DispName"
                        .ValueMember = "Id"
                        bsTargetItemCol.DataSource = tblTargetItem
                        .DataSource = bsTargetItemCol
                    End With
                End If
            End If
        End If
        ' Clears any selection left by binding, so nothing is chosen after a refresh. When this
        ' changes the index, the handler below runs, finds no selected row and leaves ddlItemList
        ' unbound.
        Me.ddlItem.SelectedIndex = -1
    End Sub

    ''' <summary>
    ''' Item選択 リスト項目を再設定
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub ddlItem_SelectedValueChanged(sender As Object, e As EventArgs) Handles ddlItem.SelectedValueChanged
        ' BeginUpdate and EndUpdate bracket the whole rebuild to suppress repainting until the
        ' list and its style are final.
        Me.ddlItemList.BeginUpdate()
        '--------------------------------------
        ' ItemList コンボボックス作成
        '--------------------------------------
        Me.ddlItemList.DataSource = Nothing
        ' DropDown style lets the user type a free value. It is reset on every selection so that
        ' typing is allowed unless a value list is found below.
        Me.ddlItemList.DropDownStyle = ComboBoxStyle.DropDown
        Dim selectedItemInfo As DataRowView = TryCast(ddlItem.SelectedItem, DataRowView)
        If selectedItemInfo IsNot Nothing Then
            Dim strItemName As String = selectedItemInfo("DispName").ToString()
            Dim strShapeTypeID As String = selectedItemInfo("ShapeId").ToString()
            Dim dtItemList As DataTable
            Dim strItemID As String = selectedItemInfo("Id").ToString()
            ' The extra row at index 0 added by refreshList is skipped by DispName, so its missing
            ' Id never reaches getItemListByID.
            If strItemName <> ParentBaseForm.FLX_Parameter.Localize.getValue("2005") Then                   '<%ALL%>の場合はエリア内データをチェックしない
                dtItemList = clsDataTable2ADORecordset.reverse(ParentBaseForm.FLX_Parameter.getItemListByID(strShapeTypeID, strItemID))

                If dtItemList.Rows.Count > 0 Then
                    ' With at least one value row the style switches to DropDownList, limiting
                    ' input to the listed values; Value is both shown and returned.
                    Me.ddlItemList.DropDownStyle = ComboBoxStyle.DropDownList
                    Dim bsItemList As New BindingSource
                    With Me.ddlItemList
                        .DisplayMember = "Value"
                        .ValueMember = "Value"
                        bsItemList.DataSource = dtItemList
                        .DataSource = bsItemList
                    End With
                End If
                ' The IME mode follows the item's InputCondition column whether or not any list
                ' values were found.
                clsFormControl.setIMEModeFromCheckType(Me.ddlItemList, CStr(selectedItemInfo("InputCondition")))
            End If
        End If
        ' Starts with no value chosen, even after binding.
        Me.ddlItemList.SelectedIndex = -1
        Me.ddlItemList.EndUpdate()
    End Sub

End Class
