' Lists diagrams in a grid and opens a detail input form for the chosen one. On load, the grid's
' headers are localized and its rows are bound to the diagram list records, with the active
' diagram's row selected. Entering a row makes that diagram the focus object. The Detail button or
' a double-click on a row opens the matching input form, then reloads the list so it reflects any
' edits.
Imports System.Windows.Forms

Public Class frmDiagramList
    Public Sub New()
        InitializeComponent()
    End Sub

    Private Sub frmDiagramList_Load(sender As Object, e As EventArgs) Handles Me.Load
        Call init()
        Call refreshList()
    End Sub
    Private Sub frmDiagramList_Shown(sender As Object, e As EventArgs) Handles Me.Shown
        ' Leaves the grid with no current cell once the form is visible.
        dgvDiagramList.CurrentCell = Nothing
    End Sub


    Private Sub cmdDetail_Click(sender As Object, e As EventArgs) Handles cmdDetail.Click
        Call showInputForm()
    End Sub

    Private Sub dgvDiagramList_RowEnter(sender As Object, e As DataGridViewCellEventArgs) Handles dgvDiagramList.RowEnter
        ' Passes -1 in place of a row index, as getTargetInputForm does, rather than e.RowIndex.
        FLX_Parameter.setFocusiGrafxObject(clsList.DiagramList.getDiagramFromList(dgvDiagramList, -1))
    End Sub
    Private Sub dgvDiagramList_CellDoubleClick(sender As Object, e As DataGridViewCellEventArgs) Handles dgvDiagramList.CellDoubleClick
        ' A header double-click gives RowIndex -1 and opens nothing.
        If e.RowIndex >= 0 Then
            Call showInputForm()
        End If
    End Sub

    Private Sub init()
        Me.dgvcDiagramListID.HeaderText = FLX_Parameter.Localize.getValue("1001")
        Me.dgvcDiagramListTypeName.HeaderText = FLX_Parameter.Localize.getValue("1010")
        Me.dgvcDiagramListName.HeaderText = FLX_Parameter.Localize.getValue("1011")


        Me.cmdDetail.Text = FLX_Parameter.Localize.getValue("1102")
        Me.cmdCancel.Text = FLX_Parameter.Localize.getValue("1111")
        ' Binds the columns to the DataTable columns named "0", "2" and "3", so column "1" is not
        ' shown.
        Me.dgvcDiagramListID.DataPropertyName = "0"
        Me.dgvcDiagramListTypeName.DataPropertyName = "2"
        Me.dgvcDiagramListName.DataPropertyName = "3"
    End Sub

    Private Sub refreshList()
        Dim objCurrentDiagram As IGrafx3.Diagram = mdlCtrliGrafx.IGrafxApp.ActiveDiagram
        Dim dtDiagramList As DataTable = clsDataTable2ADORecordset.reverse(FLX_Parameter.getDiagramListRec())
        Dim bs As New BindingSource
        bs.DataSource = dtDiagramList
        dgvDiagramList.DataSource = bs

        ' Compares by reference with the active diagram and selects only the first match; if none
        ' matches, no row is selected.
        For Each row As DataGridViewRow In dgvDiagramList.Rows
            If clsList.DiagramList.getDiagramFromList(dgvDiagramList, row.Index) Is objCurrentDiagram Then
                row.Selected = True
                Exit For
            End If
        Next

    End Sub

    Private Shadows Sub showInputForm(Optional p_objCurrentForm As frmBaseShapeItemIO = Nothing, Optional p_intOffset As Integer = 0)


        Call clsList.showDialogInputForm(getTargetInputForm(p_objCurrentForm, p_intOffset), p_objCurrentForm)

        Call refreshList()

    End Sub

    Private Function getTargetInputForm(Optional p_objCurrentForm As frmBaseShapeItemIO = Nothing, Optional p_intOffset As Integer = 0) As frmBaseShapeItemIO
        Dim frmTargetForm As frmBaseShapeItemIO = Nothing

        ' Moves the selection relative to the first selected row. For example, offset 1 with row 3
        ' selected selects row 4; with nothing selected, GetFirstRow gives -1, so row 0 is
        ' selected.
        If p_intOffset <> 0 Then
            dgvDiagramList.Rows(dgvDiagramList.Rows.GetFirstRow(DataGridViewElementStates.Selected) + p_intOffset).Selected = True
        End If


        Dim intShapeID As Integer
        Dim objTargetDiagram As Object

        objTargetDiagram = clsList.DiagramList.getDiagramFromList(dgvDiagramList, -1)

        If objTargetDiagram IsNot Nothing Then
            ' Sets the TargetIgrafxObj property through late binding, so the getTargetShape calls
            ' below read from this diagram.
            CallByName(FLX_Parameter, "TargetIgrafxObj", vbLet, objTargetDiagram)

            If p_objCurrentForm IsNot Nothing AndAlso intShapeID = FLX_Parameter.getTargetShapeID Then
                frmTargetForm = p_objCurrentForm
            End If
            If frmTargetForm Is Nothing Then
                ' Falls back to a new form chosen by the target's shape type; the result can still
                ' be Nothing.
                frmTargetForm = clsFormControl.getInputFormByShapeType(FLX_Parameter.getTargetShapeType)
            End If

            If frmTargetForm IsNot Nothing Then
                frmTargetForm.FLX_Parameter = FLX_Parameter
                frmTargetForm.ParentBaseForm = Nothing
            End If
        End If
        Return frmTargetForm
    End Function
End Class
