''' <summary>
''' Shows the external links of shapes in a grid and lets the user run a link or open its detail
''' form. Loading sets up the shape and diagram drop-down controls, then init maps the grid columns,
''' binds all link records through setLinkList and applies localized captions. A change in either
''' drop-down goes through setShapeLinkListFilter, which rebuilds one filter on the BindingSource
''' that setLinkList installed. The public isSelectFirstRow, isSelectLastRow and getTargetLink read
''' or move the grid selection and resolve the link of the selected row.
''' </summary>
Public Class frmShapeLinkList
    Inherits cmpFormBase

    Private Sub frmShapeLinkList_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.uctShapeDDL.init()

        Me.uctShapeDDL.refreshList(True)

        '図面情報データグリット表示
        Me.uctDiagramDDL.init(True)

        ' フォームに入力情報を設定
        init()

        '選択されている行がある場合、該当する文書ボックスを選択する
        Me.uctDiagramDDL.selectTargetDigaramRow(Nothing)
    End Sub

    'Execute link
    Private Sub cmdExecLink_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdExecLink.Click

        Dim row As Integer
        ' Acts only when a detail row is selected. The shape is fetched with -1, meaning the
        ' current row, while the link index comes from the row's bound DataRowView.
        If clsFormControl.isSelectDetailRow(Me.dgvShapeLinkList, row) Then
            Dim r As DataRowView = TryCast(Me.dgvShapeLinkList.Rows(row).DataBoundItem, DataRowView)
            Dim obj As Object = clsList.getShapeFromList(Me.dgvShapeLinkList, -1)
            Me.FLX_Parameter.execLink(obj, r("LINK_INDEX"))
        End If
    End Sub

    '外部リンク詳細情報を編集する
    Private Sub cmdDetail_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdDetail.Click
        '選択中のレコードステータスチェック
        Dim row As Integer
        If clsFormControl.isSelectDetailRow(Me.dgvShapeLinkList, row) Then
            Dim frmSL As New frmShapeLinkDetail
            frmSL.FLX_Parameter = Me.FLX_Parameter
            frmSL.ParentListForm = Me

            '自身のフォームを隠してshapeLinkDetailを表示
            Me.Hide()
            ' ShowDialog blocks until the detail form closes. A form shown modally is not disposed
            ' on close, so Dispose is called explicitly before this form is shown again.
            frmSL.ShowDialog()
            frmSL.Dispose()
            MyBase.Show()
        End If
    End Sub

    Private Sub dgvShapeLinkList_RowEnter(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dgvShapeLinkList.RowEnter
        ' This runs on every row change, so moving the selection also moves the focus in the
        ' diagram. The entered row is not yet the current one, so its index is passed.
        FLX_Parameter.setFocusiGrafxObject(clsList.getShapeFromList(Me.dgvShapeLinkList, e.RowIndex))
    End Sub

    Private Sub dgvShapeLinkList_CellDoubleClick(ByVal sender As Object, ByVal e As DataGridViewCellEventArgs) Handles dgvShapeLinkList.CellDoubleClick
        ' RowIndex is -1 for the header row, so double-clicking a header does nothing.
        ' PerformClick reuses the execute handler, including its selection check.
        If e.RowIndex >= 0 Then
            Me.cmdExecLink.PerformClick()
        End If
    End Sub

    Private Sub uctDiagramDDL_Diagram_SelectedValueChanged(sender As Object, e As EventArgs) Handles uctDiagramDDL.Diagram_SelectedValueChanged
        ' Both drop-downs rebuild the whole filter from both selections, so changing one keeps the
        ' other's condition.
        setShapeLinkListFilter()
    End Sub

    Private Sub uctShapeDDL_Shape_SelectedValueChanged(sender As Object, e As EventArgs) Handles uctShapeDDL.Shape_SelectedValueChanged
        setShapeLinkListFilter()
    End Sub

    Private Sub init()

        ' Columns are mapped to table fields before setLinkList binds the data.
        dgvcLinkDiagramID.DataPropertyName = "DIAGRAM_ID"
        dgvcLinkShapeName.DataPropertyName = "SHAPETYPE_NAME"
        dgvcLinkShapeNo.DataPropertyName = "SHAPENUMBER"
        dgvcLinkTarget.DataPropertyName = "LINK_INFO"

        'load data set
        setLinkList()

        dgvcLinkDiagramID.HeaderText = FLX_Parameter.Localize.getValue("1001")
        dgvcLinkShapeName.HeaderText = FLX_Parameter.Localize.getValue("1043")
        dgvcLinkShapeNo.HeaderText = FLX_Parameter.Localize.getValue("1045")
        dgvcLinkTarget.HeaderText = FLX_Parameter.Localize.getValue("1053")
        cmdExecLink.Text = FLX_Parameter.Localize.getValue("1115")
        cmdDetail.Text = FLX_Parameter.Localize.getValue("1102")
        cmdCancel.Text = FLX_Parameter.Localize.getValue("1111")
    End Sub

    Private Sub setLinkList()
        '外部リンク情報を全件取得
        Dim dt As DataTable = clsDataTable2ADORecordset.reverse(Me.FLX_Parameter.getShapeLinkListRec)

        ' DataGrid bind 設定（基本は全面表示）
        Dim bs As New BindingSource
        ' The BindingSource lets a Filter be applied later without rebinding.
        ' setShapeLinkListFilter reads it back from DataSource.
        bs.DataSource = dt
        Me.dgvShapeLinkList.DataSource = bs
    End Sub

    Private Sub setShapeLinkListFilter()
        Dim bsShapeLinkList As BindingSource = TryCast(Me.dgvShapeLinkList.DataSource, BindingSource)
        ' The always-true start lets each condition be appended with AND. With no condition added,
        ' every row is shown.
        Dim strFilter As String = " 1 = 1 "
        '先ず　Digram　フィルター条件作成
        If Not bsShapeLinkList Is Nothing Then
            Dim drvSelectedDiagram As DataRowView = TryCast(Me.uctDiagramDDL.ddlDiagram.SelectedItem, DataRowView)
            If Not drvSelectedDiagram Is Nothing Then
                'フィルター条件作成
                If drvSelectedDiagram("3") <> FLX_Parameter.Localize.getValue("2005") Then
                    ' For example, a diagram row with "4"=2 and "5"=3 gives " 1 = 1  AND
                    ' DOCUMENT_INDEX=2 AND DIAGRAM_INDEX=3". The entry whose "3" equals the
                    ' localized "2005" text adds no diagram condition.
                    strFilter += " AND DOCUMENT_INDEX=" & drvSelectedDiagram("4") & " AND " & "DIAGRAM_INDEX" & "=" & drvSelectedDiagram("5")
                End If
            End If
            ''次　Shape　フィルター条件作成
            Dim drvSelectedShape As DataRowView = TryCast(Me.uctShapeDDL.ddlShape.SelectedItem, DataRowView)
            If Not drvSelectedShape Is Nothing Then
                'フィルター条件作成
                If drvSelectedShape("ListDispName") <> FLX_Parameter.Localize.getValue("2005") Then
                    ' For example, a shape with Id 7 appends " AND SHAPE_ID=7". The "2005" entry
                    ' again adds nothing.
                    strFilter += " AND SHAPE_ID=" & drvSelectedShape("Id")
                End If
            End If
            ' If a drop-down changes before setLinkList has bound the grid, the TryCast gives
            ' Nothing and no filter is set.
            bsShapeLinkList.Filter = strFilter
        End If
    End Sub

    Public Shadows Function isSelectFirstRow()
        ' GetFirstRow returns -1 when no row is selected, so this is False then.
        Return dgvShapeLinkList.Rows.GetFirstRow(DataGridViewElementStates.Selected) = 0
    End Function

    Public Shadows Function isSelectLastRow()
        ' When nothing is selected and no row is visible, both sides are -1 and this returns True.
        Return dgvShapeLinkList.Rows.GetFirstRow(DataGridViewElementStates.Selected) = dgvShapeLinkList.Rows.GetLastRow(DataGridViewElementStates.Visible)
    End Function

    ''' <summary>
    ''' The default Nothing is 0 for an Integer, so an offset of 0 leaves the current cell
    ''' unchanged. An offset of 1 moves to the row after the first selected row, and -1 moves to the
    ''' row before it, which also raises RowEnter and refocuses the diagram.
    ''' </summary>
    Public Function getTargetLink(Optional ByVal p_intOffset As Integer = Nothing)
        Dim curObj As Object = Nothing

        ' 現在編集元として使われているオブジェクト（選択されていて当然）
        If (p_intOffset <> Nothing) Then
            dgvShapeLinkList.CurrentCell = dgvShapeLinkList.Rows(dgvShapeLinkList.Rows.GetFirstRow(DataGridViewElementStates.Selected) + p_intOffset).Cells(0)
        End If

        Dim obj As Object = clsList.getShapeFromList(Me.dgvShapeLinkList, -1)
        '選択中のオブジェクトが、編集元として使われてるオブジェクト
        If obj IsNot Nothing Then
            Dim row As Integer = Me.dgvShapeLinkList.Rows.GetFirstRow(DataGridViewElementStates.Selected)
            Dim selectedRowView As DataRowView = TryCast(Me.dgvShapeLinkList.Rows(row).DataBoundItem, DataRowView)
            If selectedRowView IsNot Nothing Then
                ' Returns Nothing unless both a shape and a bound row were found.
                curObj = Me.FLX_Parameter.getLink(obj, selectedRowView("LINK_INDEX"))
            End If
        End If
        Return curObj
    End Function

End Class
