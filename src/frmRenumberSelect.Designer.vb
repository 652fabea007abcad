<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmRenumberSelect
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
        Me.txtStartNo = New System.Windows.Forms.TextBox()
        Me.lblStartNo = New System.Windows.Forms.Label()
        Me.txtStep = New System.Windows.Forms.TextBox()
        Me.lblStep = New System.Windows.Forms.Label()
        Me.grpDirection = New System.Windows.Forms.GroupBox()
        Me.optVertical = New System.Windows.Forms.RadioButton()
        Me.optHorizon = New System.Windows.Forms.RadioButton()
        Me.grpEscapeError = New System.Windows.Forms.GroupBox()
        Me.chkEscapeError = New System.Windows.Forms.CheckBox()
        Me.cmdCancel = New cmpButtonCancel()
        Me.cmdOk = New System.Windows.Forms.Button()
        Me.grpDirection.SuspendLayout()
        Me.grpEscapeError.SuspendLayout()
        Me.SuspendLayout()
        '
        'txtStartNo
        '
        Me.txtStartNo.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.txtStartNo.Location = New System.Drawing.Point(85, 24)
        Me.txtStartNo.MaxLength = 30
        Me.txtStartNo.Name = "txtStartNo"
        Me.txtStartNo.Size = New System.Drawing.Size(80, 19)
        Me.txtStartNo.TabIndex = 1
        Me.txtStartNo.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'lblStartNo
        '
        Me.lblStartNo.AutoSize = True
        Me.lblStartNo.Location = New System.Drawing.Point(9, 27)
        Me.lblStartNo.Name = "lblStartNo"
        Me.lblStartNo.Size = New System.Drawing.Size(44, 12)
        Me.lblStartNo.TabIndex = 0
        Me.lblStartNo.Text = "StartNo"
        '
        'txtStep
        '
        Me.txtStep.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.txtStep.Location = New System.Drawing.Point(270, 24)
        Me.txtStep.MaxLength = 30
        Me.txtStep.Name = "txtStep"
        Me.txtStep.Size = New System.Drawing.Size(80, 19)
        Me.txtStep.TabIndex = 3
        Me.txtStep.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'lblStep
        '
        Me.lblStep.AutoSize = True
        Me.lblStep.Location = New System.Drawing.Point(194, 27)
        Me.lblStep.Name = "lblStep"
        Me.lblStep.Size = New System.Drawing.Size(28, 12)
        Me.lblStep.TabIndex = 2
        Me.lblStep.Text = "Step"
        '
        'grpDirection
        '
        Me.grpDirection.Controls.Add(Me.optVertical)
        Me.grpDirection.Controls.Add(Me.optHorizon)
        Me.grpDirection.Location = New System.Drawing.Point(12, 66)
        Me.grpDirection.Name = "grpDirection"
        Me.grpDirection.Size = New System.Drawing.Size(338, 73)
        Me.grpDirection.TabIndex = 4
        Me.grpDirection.TabStop = False
        Me.grpDirection.Text = "Direction"
        '
        'optVertical
        '
        Me.optVertical.AutoSize = True
        Me.optVertical.Location = New System.Drawing.Point(129, 33)
        Me.optVertical.Name = "optVertical"
        Me.optVertical.Size = New System.Drawing.Size(63, 16)
        Me.optVertical.TabIndex = 1
        Me.optVertical.TabStop = True
        Me.optVertical.Text = "Vertical"
        Me.optVertical.UseVisualStyleBackColor = True
        '
        'optHorizon
        '
        Me.optHorizon.AutoSize = True
        Me.optHorizon.Location = New System.Drawing.Point(20, 33)
        Me.optHorizon.Name = "optHorizon"
        Me.optHorizon.Size = New System.Drawing.Size(61, 16)
        Me.optHorizon.TabIndex = 0
        Me.optHorizon.TabStop = True
        Me.optHorizon.Text = "Horizon"
        Me.optHorizon.UseVisualStyleBackColor = True
        '
        'grpEscapeError
        '
        Me.grpEscapeError.Controls.Add(Me.chkEscapeError)
        Me.grpEscapeError.Location = New System.Drawing.Point(12, 145)
        Me.grpEscapeError.Name = "grpEscapeError"
        Me.grpEscapeError.Size = New System.Drawing.Size(338, 46)
        Me.grpEscapeError.TabIndex = 5
        Me.grpEscapeError.TabStop = False
        Me.grpEscapeError.Text = "EscapeError"
        '
        'chkEscapeError
        '
        Me.chkEscapeError.AutoSize = True
        Me.chkEscapeError.Location = New System.Drawing.Point(20, 18)
        Me.chkEscapeError.Name = "chkEscapeError"
        Me.chkEscapeError.Size = New System.Drawing.Size(86, 16)
        Me.chkEscapeError.TabIndex = 0
        Me.chkEscapeError.Text = "EscapeError"
        Me.chkEscapeError.UseVisualStyleBackColor = True
        '
        'cmdCancel
        '
        Me.cmdCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.cmdCancel.Location = New System.Drawing.Point(266, 203)
        Me.cmdCancel.Name = "cmdCancel"
        Me.cmdCancel.Size = New System.Drawing.Size(84, 29)
        Me.cmdCancel.TabIndex = 7
        Me.cmdCancel.Text = "Cancel"
        Me.cmdCancel.UseVisualStyleBackColor = True
        '
        'cmdOk
        '
        Me.cmdOk.Location = New System.Drawing.Point(176, 203)
        Me.cmdOk.Name = "cmdOk"
        Me.cmdOk.Size = New System.Drawing.Size(84, 29)
        Me.cmdOk.TabIndex = 6
        Me.cmdOk.Text = "cmdOK"
        Me.cmdOk.UseVisualStyleBackColor = True
        '
        'frmRenumberSelect
        '
        Me.AcceptButton = Me.cmdOk
        Me.AutoScaleDimensions = New System.Drawing.SizeF(96.0!, 96.0!)
        Me.CancelButton = Me.cmdCancel
        Me.ClientSize = New System.Drawing.Size(363, 241)
        Me.Controls.Add(Me.cmdCancel)
        Me.Controls.Add(Me.cmdOk)
        Me.Controls.Add(Me.grpEscapeError)
        Me.Controls.Add(Me.grpDirection)
        Me.Controls.Add(Me.txtStep)
        Me.Controls.Add(Me.lblStep)
        Me.Controls.Add(Me.txtStartNo)
        Me.Controls.Add(Me.lblStartNo)
        Me.Name = "frmRenumberSelect"
        Me.Text = "%PRODUCT_NAME% - リナンバリング (選択)"
        Me.grpDirection.ResumeLayout(False)
        Me.grpDirection.PerformLayout()
        Me.grpEscapeError.ResumeLayout(False)
        Me.grpEscapeError.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents txtStartNo As System.Windows.Forms.TextBox
    Friend WithEvents lblStartNo As System.Windows.Forms.Label
    Friend WithEvents txtStep As System.Windows.Forms.TextBox
    Friend WithEvents lblStep As System.Windows.Forms.Label
    Friend WithEvents grpDirection As System.Windows.Forms.GroupBox
    Friend WithEvents optVertical As System.Windows.Forms.RadioButton
    Friend WithEvents optHorizon As System.Windows.Forms.RadioButton
    Friend WithEvents grpEscapeError As System.Windows.Forms.GroupBox
    Friend WithEvents chkEscapeError As System.Windows.Forms.CheckBox
    Friend WithEvents cmdCancel As cmpButtonCancel
    Friend WithEvents cmdOk As System.Windows.Forms.Button
End Class
