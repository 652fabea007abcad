''' <summary>
''' Shows a selectable list of item values for the record held in a parent text box's Tag and
''' appends the chosen values to that text box. ParentTextBox must be set before the form loads,
''' because loading calls init, which fills the grid from that Tag and sets localized captions. The
''' Query button narrows the bound list, and OK appends the selected values and then triggers the
''' Cancel button's click.
''' </summary>
Public Class frmSelectItemListData
    inherits cmpFormBase
    Public Property ParentTextBox As TextBox
    Public Property isChildItem As Boolean = False
    Private Sub frmSelectItemListData_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        init()
    End Sub
    Private Sub cmdOk_Click(sender As Object, e As EventArgs) Handles cmdOk.Click

        Dim strSelectedValues As String = ""
        For Each row In Me.dgvItemList.getAllSelectedRowsDataRow
            ' Each value gets its own CR LF, so picking "A" and "B" adds "A", a line break, "B"
            ' and a line break after the box's existing text rather than replacing it.
            strSelectedValues &= row("Value").ToString & vbCrLf
        Next

        Me.ParentTextBox.Text &= strSelectedValues
        cmdCancel.PerformClick()
    End Sub

    Private Sub cmdQuery_Click(sender As Object, e As EventArgs) Handles cmdQuery.Click
        Dim bs As BindingSource = TryCast(Me.dgvItemList.DataSource, BindingSource)
        If bs IsNot Nothing Then
            ' The search text is converted to full-width characters before the Like match, so
            ' typing half-width text still matches the wide form.
            bs.Filter = "Value Like '%" & StrConv(Me.txtCondition.Text, VbStrConv.Wide) & "%'"
        End If
    End Sub

    Sub init()
        Me.dgvItemList.MultiSelect = True
        setDgvItemList()
        '20150904 多言語日本語化対応１(Start)
        Me.lblCondition.Text = FLX_Parameter.Localize.getValue("1046") '検索条件
        Me.dgvcItemContent.HeaderText = FLX_Parameter.Localize.getValue("1047")  '項目内容   
        Me.cmdQuery.Text = FLX_Parameter.Localize.getValue("1109")   '検索
        Me.cmdOk.Text = FLX_Parameter.Localize.getValue("1100") 'OK
        Me.cmdCancel.Text = FLX_Parameter.Localize.getValue("1101") 'キャンセル
        '20150904 多言語日本語化対応１(End)
    End Sub

    Private Sub setDgvItemList()
        ' Without a DataRow in the Tag, the grid stays unbound and Query has no BindingSource to
        ' filter.
        Dim row As DataRow = TryCast(Me.ParentTextBox.Tag, DataRow)
        If row Is Nothing Then
            Exit Sub
        End If
        Dim iShapeID As String = row("ShapeId").ToString
        Dim RecID As String = row("Id").ToString
        If Me.isChildItem Then
            Dim dt As DataTable = clsDataTable2ADORecordset.reverse(FLX_Parameter.getItemsByParentId(iShapeID, RecID))
            ' With no child rows, the parent's own ids are kept.
            If dt.Rows.Count > 0 Then
                iShapeID = dt.Rows(0).Item("ShapeId").ToString
                RecID = dt.Rows(0).Item("Id").ToString
            End If
        End If
        '↓↓【障害#585】↓↓
        Dim rsItemList As Object = FLX_Parameter.getItemListByID(iShapeID, RecID)
        '↑↑【障害#585】↑↑
        If rsItemList IsNot Nothing Then
            dgvItemList.DataSource = clsFormControl.DataSource.getBindingSource(clsDataTable2ADORecordset.reverse(rsItemList))
        End If
    End Sub

End Class
