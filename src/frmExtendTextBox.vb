''' <summary>
''' Offers a larger editor for the text of ParentTextBox and writes the edited text back on OK. Load
''' copies the parent's IME mode, length limit, text, colour and read-only state, so ParentTextBox
''' must be set before the form loads.
''' </summary>
Public Class frmExtendTextBox : Inherits BrideNo.cmpFormBase

    ''' <summary>転送元コントロール（TextBox)</summary>
    Public Property ParentTextBox As TextBox

    ''' <summary>
    ''' ロード時処理
    ''' </summary>
    Private Sub frmExtendTextBox_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        init()

    End Sub

    Private Sub cmdOk_Click(ByVal sender As Object, ByVal e As EventArgs) Handles cmdOk.Click
        'コントロールへの転送を行う
        ParentTextBox.Text = txtExtendText.Text
        ' For a form shown modally, setting DialogResult closes it and reports OK to the caller.
        Me.DialogResult = DialogResult.OK
    End Sub

    ''' <summary>
    ''' 初期化処理
    ''' </summary>
    Private Sub init()
        txtExtendText.ImeMode = ParentTextBox.ImeMode
        txtExtendText.MaxLength = ParentTextBox.MaxLength
        txtExtendText.Text = ParentTextBox.Text
        txtExtendText.BackColor = ParentTextBox.BackColor
        txtExtendText.ReadOnly = ParentTextBox.ReadOnly
        txtExtendText.SelectionStart = 0

        'ボタンの設定
        'メッセージ「確認」
        cmdOk.Text = FLX_Parameter.Localize.getValue("1100")
        'メッセージ「取消」
        cmdCancel.Text = FLX_Parameter.Localize.getValue("1101")
    End Sub

End Class
