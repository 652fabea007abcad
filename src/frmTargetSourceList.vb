''' <summary>
''' Shows a grid of target/source shape records so the user can move to each shape or open its input
''' form. Load runs init, which binds the grid through setShapeList and localises the buttons.
''' Entering a row hands the shape from the list to setFocusiGrafxObject. A double-click on a data
''' row or the Detail button opens the input form through showInputForm. isSelectFirstRow and
''' isSelectLastRow report where the selection sits within the grid.
''' </summary>
Public Class frmTargetSourceList

    Public Sub New()

        ' この呼び出しは、Windows フォーム デザイナで必要です。
        InitializeComponent()

        ' InitializeComponent() 呼び出しの後で初期化を追加します。

    End Sub

    Private Sub frmTargetSourceList_Load(sender As Object, e As EventArgs) Handles MyBase.Load

        init()

    End Sub

    Private Sub dgvTargetSourceList_RowEnter(sender As Object, e As DataGridViewCellEventArgs) Handles dgvTargetSourceList.RowEnter

        FLX_Parameter.setFocusiGrafxObject(clsList.getShapeFromList(dgvTargetSourceList, -1))

    End Sub

    Private Sub dgvTargetSourceList_CellDoubleClick(sender As Object, e As DataGridViewCellEventArgs) Handles dgvTargetSourceList.CellDoubleClick

        ' RowIndex is -1 for the column header, so double-clicks on the header are ignored.
        If e.RowIndex >= 0 Then

            Call showInputForm(Nothing, 0)

        End If

    End Sub

    Private Sub cmdDetail_Click(sender As Object, e As EventArgs) Handles cmdDetail.Click

        showInputForm(Nothing, 0)

    End Sub

#Region " Method "

    '*************************************************************************** 
    ' Name       : init
    ' Function   : initialize some control.
    ' Parameter  : 
    ' Return     : 
    ' Method     : Private
    ' Comment    : 
    '*************************************************************************** 
    Private Sub init()

        Me.setShapeList()

        cmdDetail.Text = FLX_Parameter.Localize.getValue("1102")
        cmdCancel.Text = FLX_Parameter.Localize.getValue("1111")

    End Sub

    Private Sub setShapeList()

        Dim adoDt As DataTable = clsDataTable2ADORecordset.reverse(FLX_Parameter.getTargetSourceShapeListRec)
        ' DataPropertyName binds these columns to the DataTable columns named "3" and "4", so the
        ' reversed table must contain columns with those names.
        dgvcDiagramInfo.DataPropertyName = "3"
        dgvcSourceShapeInfo.DataPropertyName = "4"

        dgvTargetSourceList.DataSource = clsFormControl.DataSource.getBindingSource(adoDt)

        dgvcDiagramInfo.HeaderText = FLX_Parameter.Localize.getValue("1048")
        dgvcSourceShapeInfo.HeaderText = FLX_Parameter.Localize.getValue("1049")

    End Sub

    '*************************************************************************** 
    ' Name       : showInputForm
    ' Function   : 
    ' Parameter  : 
    ' Return     : 
    ' Method     : Public
    ' Comment    : 
    '*************************************************************************** 
    Public Overrides Sub showInputForm(Optional ByVal p_objCurrentForm As frmBaseShapeItemIO = Nothing, Optional ByVal p_intOffset As Integer = 0)

        ' Both callers in this form pass the defaults. As a result, getTargetInputForm works from
        ' the grid with no current form and a zero offset.
        Call clsList.showDialogInputForm(clsList.getTargetInputForm(Me, dgvTargetSourceList, p_objCurrentForm, p_intOffset), p_objCurrentForm)

    End Sub

    Public Overrides Function isSelectFirstRow() As Object
        ' GetFirstRow returns the index of the first selected row, and the comparison's Boolean is
        ' returned boxed as Object.
        Return dgvTargetSourceList.Rows.GetFirstRow(DataGridViewElementStates.Selected) = 0
    End Function

    Public Overrides Function isSelectLastRow() As Object
        ' With five visible rows and row 4 selected, the first selected row (4) equals the last
        ' visible row (4), so the result is True.
        Return dgvTargetSourceList.Rows.GetFirstRow(DataGridViewElementStates.Selected) = dgvTargetSourceList.Rows.GetLastRow(DataGridViewElementStates.Visible)
    End Function

#End Region

End Class
