<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmInputPatternName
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
        Me.txtPatternName = New System.Windows.Forms.TextBox()
        Me.lblPatternName = New System.Windows.Forms.Label()
        Me.cmdCancel = New BrideNo.cmpButtonCancel()
        Me.cmdOk = New System.Windows.Forms.Button()
        Me.lblPatternColor = New System.Windows.Forms.Label()
        Me.picPatternColor = New System.Windows.Forms.PictureBox()
        CType(Me.picPatternColor, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'txtPatternName
        '
        Me.txtPatternName.ImeMode = System.Windows.Forms.ImeMode.[On]
        Me.txtPatternName.Location = New System.Drawing.Point(119, 54)
        Me.txtPatternName.MaxLength = 30
        Me.txtPatternName.Name = "txtPatternName"
        Me.txtPatternName.Size = New System.Drawing.Size(290, 19)
        Me.txtPatternName.TabIndex = 2
        '
        'lblPatternName
        '
        Me.lblPatternName.AutoSize = True
        Me.lblPatternName.Location = New System.Drawing.Point(15, 57)
        Me.lblPatternName.Name = "lblPatternName"
        Me.lblPatternName.Size = New System.Drawing.Size(83, 12)
        Me.lblPatternName.TabIndex = 1
        Me.lblPatternName.Text = "lblPatternName"
        '
        'cmdCancel
        '
        Me.cmdCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.cmdCancel.Location = New System.Drawing.Point(325, 89)
        Me.cmdCancel.Name = "cmdCancel"
        Me.cmdCancel.Size = New System.Drawing.Size(84, 29)
        Me.cmdCancel.TabIndex = 4
        Me.cmdCancel.Text = "Cancel"
        Me.cmdCancel.UseVisualStyleBackColor = True
        '
        'cmdOk
        '
        Me.cmdOk.Location = New System.Drawing.Point(235, 89)
        Me.cmdOk.Name = "cmdOk"
        Me.cmdOk.Size = New System.Drawing.Size(84, 29)
        Me.cmdOk.TabIndex = 3
        Me.cmdOk.Text = "cmdOK"
        Me.cmdOk.UseVisualStyleBackColor = True
        '
        'lblPatternColor
        '
        Me.lblPatternColor.AutoSize = True
        Me.lblPatternColor.Location = New System.Drawing.Point(15, 21)
        Me.lblPatternColor.Name = "lblPatternColor"
        Me.lblPatternColor.Size = New System.Drawing.Size(81, 12)
        Me.lblPatternColor.TabIndex = 0
        Me.lblPatternColor.Text = "lblPatternColor"
        '
        'picPatternColor
        '
        Me.picPatternColor.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.picPatternColor.Location = New System.Drawing.Point(119, 18)
        Me.picPatternColor.Name = "picPatternColor"
        Me.picPatternColor.Size = New System.Drawing.Size(88, 19)
        Me.picPatternColor.TabIndex = 5
        Me.picPatternColor.TabStop = False
        '
        'frmInputPatternName
        '
        Me.AcceptButton = Me.cmdOk
        Me.AutoScaleDimensions = New System.Drawing.SizeF(96.0!, 96.0!)
        Me.CancelButton = Me.cmdCancel
        Me.ClientSize = New System.Drawing.Size(437, 131)
        Me.Controls.Add(Me.picPatternColor)
        Me.Controls.Add(Me.lblPatternColor)
        Me.Controls.Add(Me.cmdCancel)
        Me.Controls.Add(Me.cmdOk)
        Me.Controls.Add(Me.txtPatternName)
        Me.Controls.Add(Me.lblPatternName)
        Me.Name = "frmInputPatternName"
        Me.Text = "%PRODUCT_NAME% - パターン入力"
        CType(Me.picPatternColor, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents txtPatternName As TextBox
    Friend WithEvents lblPatternName As Label
    Friend WithEvents cmdCancel As cmpButtonCancel
    Friend WithEvents cmdOk As Button
    Friend WithEvents lblPatternColor As Label
    Friend WithEvents picPatternColor As PictureBox
End Class
