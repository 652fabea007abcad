<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmShapeLinkDetail
    Inherits BrideNo.cmpFormBase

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
        Me.cmdNext = New System.Windows.Forms.Button()
        Me.cmdPrev = New System.Windows.Forms.Button()
        Me.txtLinkInfo = New System.Windows.Forms.TextBox()
        Me.lblLinkInfo = New System.Windows.Forms.Label()
        Me.txtLinkTo = New System.Windows.Forms.TextBox()
        Me.lblLinkTo = New System.Windows.Forms.Label()
        Me.cmdFileDialog = New System.Windows.Forms.Button()
        Me.cmdCancel = New BrideNo.cmpButtonCancel()
        Me.cmdOk = New System.Windows.Forms.Button()
        Me.SuspendLayout()
        '
        'cmdNext
        '
        Me.cmdNext.Location = New System.Drawing.Point(102, 109)
        Me.cmdNext.Name = "cmdNext"
        Me.cmdNext.Size = New System.Drawing.Size(84, 29)
        Me.cmdNext.TabIndex = 6
        Me.cmdNext.Text = "cmdNext"
        Me.cmdNext.UseVisualStyleBackColor = True
        '
        'cmdPrev
        '
        Me.cmdPrev.Location = New System.Drawing.Point(12, 109)
        Me.cmdPrev.Name = "cmdPrev"
        Me.cmdPrev.Size = New System.Drawing.Size(84, 29)
        Me.cmdPrev.TabIndex = 5
        Me.cmdPrev.Text = "cmdPrev"
        Me.cmdPrev.UseVisualStyleBackColor = True
        '
        'txtLinkInfo
        '
        Me.txtLinkInfo.Location = New System.Drawing.Point(141, 30)
        Me.txtLinkInfo.Name = "txtLinkInfo"
        Me.txtLinkInfo.Size = New System.Drawing.Size(409, 19)
        Me.txtLinkInfo.TabIndex = 1
        '
        'lblLinkInfo
        '
        Me.lblLinkInfo.AutoSize = True
        Me.lblLinkInfo.Location = New System.Drawing.Point(10, 33)
        Me.lblLinkInfo.Name = "lblLinkInfo"
        Me.lblLinkInfo.Size = New System.Drawing.Size(45, 12)
        Me.lblLinkInfo.TabIndex = 0
        Me.lblLinkInfo.Text = "LinkInfo"
        '
        'txtLinkTo
        '
        Me.txtLinkTo.Location = New System.Drawing.Point(141, 60)
        Me.txtLinkTo.Name = "txtLinkTo"
        Me.txtLinkTo.Size = New System.Drawing.Size(320, 19)
        Me.txtLinkTo.TabIndex = 3
        '
        'lblLinkTo
        '
        Me.lblLinkTo.AutoSize = True
        Me.lblLinkTo.Location = New System.Drawing.Point(10, 63)
        Me.lblLinkTo.Name = "lblLinkTo"
        Me.lblLinkTo.Size = New System.Drawing.Size(39, 12)
        Me.lblLinkTo.TabIndex = 2
        Me.lblLinkTo.Text = "LinkTo"
        '
        'cmdFileDialog
        '
        Me.cmdFileDialog.Location = New System.Drawing.Point(466, 55)
        Me.cmdFileDialog.Name = "cmdFileDialog"
        Me.cmdFileDialog.Size = New System.Drawing.Size(84, 29)
        Me.cmdFileDialog.TabIndex = 4
        Me.cmdFileDialog.Text = "FileDialog"
        Me.cmdFileDialog.UseVisualStyleBackColor = True
        '
        'cmdCancel
        '
        Me.cmdCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.cmdCancel.Location = New System.Drawing.Point(474, 109)
        Me.cmdCancel.Name = "cmdCancel"
        Me.cmdCancel.Size = New System.Drawing.Size(76, 29)
        Me.cmdCancel.TabIndex = 8
        Me.cmdCancel.Text = "Cancel"
        Me.cmdCancel.UseVisualStyleBackColor = True
        '
        'cmdOk
        '
        Me.cmdOk.Location = New System.Drawing.Point(384, 109)
        Me.cmdOk.Name = "cmdOk"
        Me.cmdOk.Size = New System.Drawing.Size(84, 29)
        Me.cmdOk.TabIndex = 7
        Me.cmdOk.Text = "cmdOK"
        Me.cmdOk.UseVisualStyleBackColor = True
        '
        'frmShapeLinkDetail
        '
        Me.AcceptButton = Me.cmdOk
        Me.AutoScaleDimensions = New System.Drawing.SizeF(96.0!, 96.0!)
        Me.CancelButton = Me.cmdCancel
        Me.ClientSize = New System.Drawing.Size(562, 147)
        Me.Controls.Add(Me.cmdOk)
        Me.Controls.Add(Me.cmdFileDialog)
        Me.Controls.Add(Me.txtLinkTo)
        Me.Controls.Add(Me.lblLinkTo)
        Me.Controls.Add(Me.txtLinkInfo)
        Me.Controls.Add(Me.lblLinkInfo)
        Me.Controls.Add(Me.cmdNext)
        Me.Controls.Add(Me.cmdPrev)
        Me.Controls.Add(Me.cmdCancel)
        Me.Name = "frmShapeLinkDetail"
        Me.Text = "%PRODUCT_NAME% - 外部リンク情報"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents cmdNext As Button
    Friend WithEvents cmdPrev As Button
    Friend WithEvents txtLinkInfo As TextBox
    Friend WithEvents lblLinkInfo As Label
    Friend WithEvents txtLinkTo As TextBox
    Friend WithEvents lblLinkTo As Label
    Friend WithEvents cmdFileDialog As Button
    Friend WithEvents cmdCancel As cmpButtonCancel
    Friend WithEvents cmdOk As Button
End Class
