' Confirmation dialog for a customer import that shows the parent form's source file path and
' localized labels; confirming sets the parent's execute flag before closing through the cancel
' button, so the parent must be assigned before the form loads.
Imports System.Windows.Forms

Public Class frmDistFileInfo
    ''' <summary>
    ''' Null here makes both init and the execute click throw.
    ''' </summary>
    Public ParentCustImport As frmCustImport

    Private Sub frmDistFileInfo_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Call init()
    End Sub

    Private Sub cmdExecuteImport_Click(sender As Object, e As EventArgs) Handles cmdExecuteImport.Click
        ParentCustImport.isExceute = True
        cmdCancel.PerformClick() '処理実行でキャンセルボタンをクリックする。処理済みのため
    End Sub
    Private Sub init()

        ' The path is copied once at load time, so later edits on the parent are not reflected.
        txtSrcFile.Text = ParentCustImport.txtSrcFile.Text

        ' Each caption is looked up by a numeric text key.
        With FLX_Parameter.Localize
            lblMessage.Text = .getValue("1032")
            lblWarning.Text = .getValue("1033")
            lblMessage2.Text = .getValue("1034")

            lblMakeDate.Text = .getValue("1028")
            lblFileMaker.Text = .getValue("1029")
            lblComment.Text = .getValue("1030")

            lblSrcFile.Text = .getValue("1035")
            fraNewData.Text = .getValue("1036")

            cmdExecuteImport.Text = .getValue("1106")
            cmdCancel.Text = .getValue("1101")
        End With


    End Sub
End Class
