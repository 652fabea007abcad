Public Class frmVersionInfo
    Inherits cmpFormBase

    Private Sub frmVersionInfo_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        init()
    End Sub
    Private Sub cmdCustImport_Click(sender As Object, e As EventArgs) Handles cmdCustImport.Click
        ' Using disposes the dialog once ShowDialog returns.
        Using f As New frmCustImport
            ' Hands over FLX_Parameter before ShowDialog, so the dialog has it when it loads.
            f.FLX_Parameter = FLX_Parameter
            f.ShowDialog()
        End Using
    End Sub
    Private Sub init()
        '2項目目　「Edition」は、項目ごと消す。（V6ベストプラクティスとは直接関係なし、装飾的な要素と判断するため）
        lblEdition.Visible = False
        ddlEdition.Visible = False

        lblSolutionBuild.Text = FLX_Parameter.Localize.getValue("1020")
        lblProgramBuild.Text = FLX_Parameter.Localize.getValue("1021")

        ' Joins three version parts with underscores, so parts 6, 2 and 1 give 6_2_1.
        lblSolutionVersion.Text = FLX_Parameter.InstallVersion & "_" & FLX_Parameter.DetailVersionNo & "_" & FLX_Parameter.iGrafxVerificationVersion
        lblSolutionDetail.Text = FLX_Parameter.Localize.getValue4("1020")

        lblProgramVersion.Text = FLX_Parameter.Localize.getValue2("1021") & " " & FLX_Parameter.VersionNo
        lblProgramDetail.Text = FLX_Parameter.BuildNo

        lblEdition.Text = FLX_Parameter.Localize.getValue("1021")

        lblCopyRight.Text = FLX_Parameter.Localize.getValue("1022")

        lblCopyright2.Text = FLX_Parameter.Localize.getValue("1023")

        cmdCustImport.Text = FLX_Parameter.Localize.getValue("1104")

        cmdCancel.Text = FLX_Parameter.Localize.getValue("1111")
    End Sub

End Class
