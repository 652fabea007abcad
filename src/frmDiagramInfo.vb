' A dialog for editing a diagram's information. On load, init records the current diagram ID as
' the previous ID and selects the first diagram type if none is selected. Each type selection
' writes that type into the shared parameter environment and rebuilds the numbering grid from the
' shape list. OK proceeds only when checkDuplicateDiagramID returns True for the trimmed ID. In
' the BPR project, OK also moves risk diagram references from the previous ID to the new one when
' the ID changed.
Imports System.Windows.Forms

Public Class frmDiagramInfo
    Inherits frmBaseShapeItemIO

    Sub New()

        ' この呼び出しはデザイナーで必要です。
        InitializeComponent()

    End Sub

    Private Sub frmDiagramInfo_Load(sender As Object, e As EventArgs) Handles Me.Load
        init()
        ActiveControl = txtDiagramID
    End Sub

    Private Sub uctDiagramTypeDDL_DiagramType_SelectedValueChanged(sender As Object, e As EventArgs) Handles uctDiagramTypeDDL.DiagramType_SelectedValueChanged
        With uctDiagramTypeDDL.ddlDiagramType
            ' Or evaluates both sides, so the handler returns whenever nothing is selected or the
            ' list is empty.
            If .SelectedIndex < 0 Or .Items.Count = 0 Then Return
            FLX_Parameter.Enviroment.DiagramType = .SelectedValue
            FLX_Parameter.Enviroment = FLX_Parameter.Enviroment ' ●●● 重要！機能実行中変化する環境設定を共通パラメータに反映させる
            Dim bs As New BindingSource
            '番号設定下グリッド
            Dim dt As DataTable = clsDataTable2ADORecordset.reverse(FLX_Parameter.getShapes4List) '持ち出し時は一番上のレコードが末にあるため、ひっくり返す
            dt.Columns.Add("CustomDataName")
            dt.Columns.Add("CustomDataValue")
            dt.Columns.Add("CustomDataValueDisp")

            For Each dr As DataRow In dt.Rows
                ' Each row gets a key built from its Id, e.g. Id 5 gives "bp_StartNumber5", and
                ' the zero-padded start number for that Id; CustomDataValueDisp stays empty.
                dr.Item("CustomDataName") = "bp_StartNumber" & dr.Item("Id")
                dr.Item("CustomDataValue") = FLX_Parameter.getZeroPaddingShapeNo(FLX_Parameter.getDiagramSettingStartNo(dr.Item("Id")), dr.Item("Id"))
            Next
            bs.DataSource = dt
            dgvNumSet.DataSource = bs
        End With
    End Sub

    Public Overrides Sub cmdOk_Click(sender As Object, e As EventArgs)
        If checkInput() Then
            MyBase.cmdOk_Click(sender, e)
            If mdlCtrliGrafx.FLX_PROJECT_NAME = FLX_PROJECT_NAME_BPR Then
                ' This compares the untrimmed text with the ID captured in init, while checkInput
                ' validated the trimmed text.
                If txtDiagramID.Text <> txtPrevDiagramID.Text Then FLX_Parameter.changeTargetRiskDiagramID(txtPrevDiagramID.Text, txtDiagramID.Text)
            End If
        End If
    End Sub

    Public Sub init()
        MyBase.init()
        uctProcessInfo.init()
        ' Capturing the loaded ID here lets cmdOk_Click detect a rename later.
        txtPrevDiagramID.Text = txtDiagramID.Text
        If uctDiagramTypeDDL.ddlDiagramType.SelectedIndex = -1 AndAlso uctDiagramTypeDDL.ddlDiagramType.Items.Count > 0 Then uctDiagramTypeDDL.ddlDiagramType.SelectedIndex = 0
    End Sub

    Private Function checkInput() As Boolean
        If FLX_Parameter.checkDuplicateDiagramID(txtDiagramID.Text.Trim) = False Then
            Return False
        Else
            Return True
        End If
    End Function
End Class
