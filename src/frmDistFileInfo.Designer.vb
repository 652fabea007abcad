Imports System.Windows.Forms

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmDistFileInfo
    Inherits cmpFormBase

    'フォームがコンポーネントの一覧をクリーンアップするために dispose をオーバーライドします。
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Windows フォーム デザイナーで必要です。
    Private components As System.ComponentModel.IContainer

    'メモ: 以下のプロシージャは Windows フォーム デザイナーで必要です。
    'Windows フォーム デザイナーを使用して変更できます。  
    'コード エディターを使って変更しないでください。
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.lblMessage = New System.Windows.Forms.Label()
        Me.lblWarning = New System.Windows.Forms.Label()
        Me.lblMessage2 = New System.Windows.Forms.Label()
        Me.lblSrcFile = New System.Windows.Forms.Label()
        Me.txtSrcFile = New System.Windows.Forms.TextBox()
        Me.fraNewData = New System.Windows.Forms.GroupBox()
        Me.txtComment = New System.Windows.Forms.TextBox()
        Me.lblComment = New System.Windows.Forms.Label()
        Me.txtFileMaker = New System.Windows.Forms.TextBox()
        Me.lblFileMaker = New System.Windows.Forms.Label()
        Me.txtMakeDate = New System.Windows.Forms.TextBox()
        Me.lblMakeDate = New System.Windows.Forms.Label()
        Me.cmdCancel = New BrideNo.cmpButtonCancel()
        Me.cmdExecuteImport = New System.Windows.Forms.Button()
        Me.fraNewData.SuspendLayout()
        Me.SuspendLayout()
        '
        'lblMessage
        '
        Me.lblMessage.Location = New System.Drawing.Point(27, 21)
        Me.lblMessage.Name = "lblMessage"
        Me.lblMessage.Size = New System.Drawing.Size(416, 43)
        Me.lblMessage.TabIndex = 0
        Me.lblMessage.Text = "lblMessage"
        '
        'lblWarning
        '
        Me.lblWarning.ForeColor = System.Drawing.Color.Red
        Me.lblWarning.Location = New System.Drawing.Point(27, 64)
        Me.lblWarning.Name = "lblWarning"
        Me.lblWarning.Size = New System.Drawing.Size(416, 19)
        Me.lblWarning.TabIndex = 1
        Me.lblWarning.Text = "lblWarning"
        Me.lblWarning.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblMessage2
        '
        Me.lblMessage2.Location = New System.Drawing.Point(27, 83)
        Me.lblMessage2.Name = "lblMessage2"
        Me.lblMessage2.Size = New System.Drawing.Size(416, 48)
        Me.lblMessage2.TabIndex = 2
        Me.lblMessage2.Text = "lblMessage2"
        '
        'lblSrcFile
        '
        Me.lblSrcFile.Location = New System.Drawing.Point(27, 143)
        Me.lblSrcFile.Name = "lblSrcFile"
        Me.lblSrcFile.Size = New System.Drawing.Size(416, 16)
        Me.lblSrcFile.TabIndex = 3
        Me.lblSrcFile.Text = "lblSrcFile"
        '
        'txtSrcFile
        '
        Me.txtSrcFile.Location = New System.Drawing.Point(29, 162)
        Me.txtSrcFile.Name = "txtSrcFile"
        Me.txtSrcFile.ReadOnly = True
        Me.txtSrcFile.Size = New System.Drawing.Size(414, 19)
        Me.txtSrcFile.TabIndex = 4
        '
        'fraNewData
        '
        Me.fraNewData.Controls.Add(Me.txtComment)
        Me.fraNewData.Controls.Add(Me.lblComment)
        Me.fraNewData.Controls.Add(Me.txtFileMaker)
        Me.fraNewData.Controls.Add(Me.lblFileMaker)
        Me.fraNewData.Controls.Add(Me.txtMakeDate)
        Me.fraNewData.Controls.Add(Me.lblMakeDate)
        Me.fraNewData.Location = New System.Drawing.Point(29, 200)
        Me.fraNewData.Name = "fraNewData"
        Me.fraNewData.Size = New System.Drawing.Size(414, 141)
        Me.fraNewData.TabIndex = 5
        Me.fraNewData.TabStop = False
        Me.fraNewData.Text = "fraNewData"
        '
        'txtComment
        '
        Me.txtComment.Location = New System.Drawing.Point(122, 69)
        Me.txtComment.Multiline = True
        Me.txtComment.Name = "txtComment"
        Me.txtComment.ReadOnly = True
        Me.txtComment.Size = New System.Drawing.Size(283, 60)
        Me.txtComment.TabIndex = 5
        '
        'lblComment
        '
        Me.lblComment.Location = New System.Drawing.Point(10, 72)
        Me.lblComment.Name = "lblComment"
        Me.lblComment.Size = New System.Drawing.Size(106, 30)
        Me.lblComment.TabIndex = 4
        Me.lblComment.Text = "lblComment"
        '
        'txtFileMaker
        '
        Me.txtFileMaker.Location = New System.Drawing.Point(122, 44)
        Me.txtFileMaker.Name = "txtFileMaker"
        Me.txtFileMaker.ReadOnly = True
        Me.txtFileMaker.Size = New System.Drawing.Size(283, 19)
        Me.txtFileMaker.TabIndex = 3
        '
        'lblFileMaker
        '
        Me.lblFileMaker.Location = New System.Drawing.Point(10, 44)
        Me.lblFileMaker.Name = "lblFileMaker"
        Me.lblFileMaker.Size = New System.Drawing.Size(106, 19)
        Me.lblFileMaker.TabIndex = 2
        Me.lblFileMaker.Text = "lblFileMaker"
        Me.lblFileMaker.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txtMakeDate
        '
        Me.txtMakeDate.Location = New System.Drawing.Point(122, 19)
        Me.txtMakeDate.Name = "txtMakeDate"
        Me.txtMakeDate.ReadOnly = True
        Me.txtMakeDate.Size = New System.Drawing.Size(283, 19)
        Me.txtMakeDate.TabIndex = 1
        '
        'lblMakeDate
        '
        Me.lblMakeDate.Location = New System.Drawing.Point(10, 19)
        Me.lblMakeDate.Name = "lblMakeDate"
        Me.lblMakeDate.Size = New System.Drawing.Size(106, 19)
        Me.lblMakeDate.TabIndex = 0
        Me.lblMakeDate.Text = "lblMakeDate"
        Me.lblMakeDate.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'cmdCancel
        '
        Me.cmdCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.cmdCancel.Location = New System.Drawing.Point(360, 347)
        Me.cmdCancel.Name = "cmdCancel"
        Me.cmdCancel.Size = New System.Drawing.Size(84, 29)
        Me.cmdCancel.TabIndex = 7
        Me.cmdCancel.Text = "Cancel"
        Me.cmdCancel.UseVisualStyleBackColor = True
        '
        'cmdExecuteImport
        '
        Me.cmdExecuteImport.Location = New System.Drawing.Point(262, 347)
        Me.cmdExecuteImport.Name = "cmdExecuteImport"
        Me.cmdExecuteImport.Size = New System.Drawing.Size(84, 29)
        Me.cmdExecuteImport.TabIndex = 6
        Me.cmdExecuteImport.Text = "cmdExecuteImport"
        Me.cmdExecuteImport.UseVisualStyleBackColor = True
        '
        'frmDistFileInfo
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(96.0!, 96.0!)
        Me.CancelButton = Me.cmdCancel
        Me.ClientSize = New System.Drawing.Size(464, 388)
        Me.Controls.Add(Me.cmdCancel)
        Me.Controls.Add(Me.cmdExecuteImport)
        Me.Controls.Add(Me.fraNewData)
        Me.Controls.Add(Me.txtSrcFile)
        Me.Controls.Add(Me.lblSrcFile)
        Me.Controls.Add(Me.lblMessage2)
        Me.Controls.Add(Me.lblWarning)
        Me.Controls.Add(Me.lblMessage)
        Me.Name = "frmDistFileInfo"
        Me.Text = "%PRODUCT_NAME% ‐ 取込ファイル情報"
        Me.fraNewData.ResumeLayout(False)
        Me.fraNewData.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents lblMessage As Label
    Friend WithEvents lblWarning As Label
    Friend WithEvents lblMessage2 As Label
    Friend WithEvents lblSrcFile As Label
    Friend WithEvents txtSrcFile As TextBox
    Friend WithEvents fraNewData As GroupBox
    Friend WithEvents txtComment As TextBox
    Friend WithEvents lblComment As Label
    Friend WithEvents txtFileMaker As TextBox
    Friend WithEvents lblFileMaker As Label
    Friend WithEvents txtMakeDate As TextBox
    Friend WithEvents lblMakeDate As Label
    Friend WithEvents cmdCancel As cmpButtonCancel
    Friend WithEvents cmdExecuteImport As Button
End Class
