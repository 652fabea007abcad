' A dialog that lets the user choose which diagrams and which Excel sheets a report import
' targets, and whether shapes are deleted before importing. On load it localizes captions, fills
' the diagram grid from the diagram-list recordset converted to a DataTable (pre-checking the
' active diagram), and fills the sheet grid with every sheet checked. On OK it asks clsFormControl
' whether each grid has a checked item, then writes the chosen diagram IDs, sheet names and flags
' into FLX_Parameter, and finally triggers the Cancel button's click.
Imports IGrafx3

Public Class frmImportReport
    Inherits cmpFormBase
    Sub New()
        InitializeComponent()
    End Sub

    Private Sub frmImportReport_Load(sender As Object, e As EventArgs) Handles Me.Load
        init()
        setListDataDiagram()
        setListDataExcelSheet()
    End Sub


    ''' <summary>
    ''' If validation fails, nothing is written to ReportInfo and the Cancel click is not triggered.
    ''' </summary>
    Private Sub cmdOk_Click(sender As Object, e As EventArgs) Handles cmdOk.Click
        If checkInput() Then
            setReportInfo()
            ' The Cancel click runs only after the selection and IsExecute are stored, so its
            ' handler sees the final values.
            cmdCancel.PerformClick()
        End If
    End Sub

    Private Sub cmdAllSelect_Click(sender As Object, e As EventArgs) Handles cmdAllSelect.Click
        ' Sets the check cell of every diagram row; the sheet grid has no such buttons.
        clsList.batchCheckDataGridView(dgvDiagram, dgvcDiagramCheck.Index, True)
    End Sub

    Private Sub cmdAllDeSelect_Click(sender As Object, e As EventArgs) Handles cmdAllDeSelect.Click
        clsList.batchCheckDataGridView(dgvDiagram, dgvcDiagramCheck.Index, False)
    End Sub

    Private Sub init()
        Dim wLocalize As Object = FLX_Parameter.Localize()
        Me.lblTargetDiagram.Text = wLocalize.getValue("1050")
        Me.dgvcDiagramID.HeaderText = wLocalize.getValue("1001")
        Me.dgvcDiagramTypeName.HeaderText = wLocalize.getValue("1010")
        Me.dgvcDiagramName.HeaderText = wLocalize.getValue("1011")
        Me.lblTargetSheet.Text = wLocalize.getValue("1024")
        Me.dgvcExcelSheetName.HeaderText = wLocalize.getValue("1017")
        Me.chkDeleteShpaePreImport.Text = wLocalize.getValue("1055")
        Me.cmdAllSelect.Text = wLocalize.getValue("1112")
        Me.cmdAllDeSelect.Text = wLocalize.getValue("1113")
        Me.cmdOk.Text = wLocalize.getValue("1100")
        Me.cmdCancel.Text = wLocalize.getValue("1101")
        wLocalize = Nothing

        ' The checkbox starts from the value already held in ReportInfo, so an earlier choice
        ' carries over.
        Me.chkDeleteShpaePreImport.Checked = FLX_Parameter.ReportInfo.DeleteShapePreImport

    End Sub
    Private Sub setListDataDiagram()

        Dim wCurrentDiagram As IGrafx3.Diagram = mdlCtrliGrafx.IGrafxApp.ActiveDiagram

        ' The converted table's columns are bound by the names "0", "2" and "3" below; column "0"
        ' is also what setReportInfo collects as the diagram ID.
        Dim dt As DataTable = clsDataTable2ADORecordset.reverse(FLX_Parameter.getDiagramListRec())
        Dim bs As New BindingSource

        ' cmdChk列用のデータテーブル列を追加
        dt.Columns.Add("CHECK", Type.GetType("System.Boolean"))
        ' cmdChk列のデータを初期化
        For Each dr As DataRow In dt.Rows
            ' Every row starts False so that the Boolean test on CHECK in setReportInfo never
            ' meets an empty value.
            dr("CHECK") = False
        Next
        Me.dgvcDiagramCheck.DataPropertyName = "CHECK"
        Me.dgvcDiagramID.DataPropertyName = "0"
        Me.dgvcDiagramTypeName.DataPropertyName = "2"
        Me.dgvcDiagramName.DataPropertyName = "3"

        With Me.dgvDiagram
            .ReadOnly = False
            For Each column As DataGridViewColumn In .Columns
                ' Only the check column stays editable; all other columns become read-only.
                column.ReadOnly = column.Name <> Me.dgvcDiagramCheck.Name
            Next
        End With

        bs.DataSource = dt
        Me.dgvDiagram.DataSource = bs

        ' Compares each row's diagram with the active diagram by reference and checks only the
        ' first match; with no match, nothing is preselected.
        For Each wItem As DataGridViewRow In dgvDiagram.Rows
            If clsList.DiagramList.getDiagramFromList(dgvDiagram, wItem.Index) Is wCurrentDiagram Then
                wItem.Cells(Me.dgvcDiagramCheck.Index).Value = True
                Exit For
            End If
        Next

    End Sub

    Private Sub setListDataExcelSheet()

        Dim wSheets As Object = FLX_Parameter.getExcelSheetsImport()

        Dim dt As DataTable = New DataTable
        Dim bs As BindingSource = New BindingSource
        Dim dr As DataRow

        dt.Columns.Add("Check", GetType(Boolean))
        dt.Columns.Add("SheetName", GetType(String))

        Me.dgvcExcelSheetCheck.DataPropertyName = "Check"
        Me.dgvcExcelSheetName.DataPropertyName = "SheetName"

        With Me.dgvExcelSheet
            .ReadOnly = False
            For Each column As DataGridViewColumn In .Columns
                column.ReadOnly = column.Name <> Me.dgvcExcelSheetCheck.Name
            Next
        End With

        ' Each sheet object becomes one row named by its ToString and starts checked, so all
        ' sheets are imported unless unchecked.
        For Each wSheet As Object In wSheets
            dr = dt.NewRow
            dr("SheetName") = wSheet.ToString()
            dr("Check") = True
            dt.Rows.Add(dr)
        Next

        bs.DataSource = dt
        Me.dgvExcelSheet.DataSource = bs

    End Sub


    ''' <summary>
    ''' Diagrams are tested before sheets, and the first grid without a checked item stops
    ''' validation.
    ''' </summary>
    Private Function checkInput() As Boolean

        Dim wFormControl As clsFormControl = New clsFormControl(Me)

        If Not wFormControl.isCheckedDataGridViewItem(Me.dgvDiagram, Me.dgvcDiagramCheck.Index) Then
            Return False
        End If

        If Not wFormControl.isCheckedDataGridViewItem(Me.dgvExcelSheet, Me.dgvcExcelSheetCheck.Index) Then
            Return False
        End If

        Return True

    End Function


    Private Sub setReportInfo()

        Dim wReportInfo As Object = FLX_Parameter.ReportInfo

        Dim idArray As ArrayList = New ArrayList()
        ' Reads the DataTable back through the BindingSource set in setListDataDiagram, so it
        ' depends on that binding staying in place.
        Dim table As DataTable = TryCast(TryCast(Me.dgvDiagram.DataSource, BindingSource).DataSource, DataTable)
        For Each row As DataRow In table.Rows
            If row.Item("CHECK") Then
                idArray.Add(row("0"))
            End If
        Next

        ' For example, if rows with IDs 5 and 9 are checked, {5, 9} is stored in grid order under
        ' TargetDiagramIDs.
        FLX_Parameter.setReportParameterArray2Collection("TargetDiagramIDs", idArray.ToArray())

        Dim wSheetNames As ArrayList = New ArrayList()
        Dim tableSheet As DataTable = TryCast(TryCast(Me.dgvExcelSheet.DataSource, BindingSource).DataSource, DataTable)
        For Each rowSheet As DataRow In tableSheet.Rows
            If rowSheet.Item("Check") Then
                wSheetNames.Add(rowSheet("SheetName"))
            End If
        Next

        FLX_Parameter.setReportParameterArray2Collection("TargetSheetNames", wSheetNames.ToArray())

        wReportInfo.DeleteShapePreImport = Me.chkDeleteShpaePreImport.Checked
        ' IsExecute is set only on this confirmed path.
        wReportInfo.IsExecute = True
        wReportInfo = Nothing

    End Sub

End Class
