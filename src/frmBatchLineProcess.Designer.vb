<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmBatchLineProcess
	Inherits cmpFormBase

	'フォームがコンポーネントの一覧をクリーンアップするために dispose をオーバーライドします。
	<System.Diagnostics.DebuggerNonUserCode()> _
	Protected Overrides Sub Dispose(ByVal disposing As Boolean)
		If disposing AndAlso components IsNot Nothing Then
			components.Dispose()
		End If
		MyBase.Dispose(disposing)
	End Sub

	'Windows フォーム デザイナで必要です。
	Private components As System.ComponentModel.IContainer

	'メモ: 以下のプロシージャは Windows フォーム デザイナで必要です。
	'Windows フォーム デザイナを使用して変更できます。  
	'コード エディタを使って変更しないでください。
	<System.Diagnostics.DebuggerStepThrough()> _
	Private Sub InitializeComponent()
        Me.uctPatternDDL = New BrideNo.uctPatternDDL()
        Me.cmdCancel = New BrideNo.cmpButtonCancel()
        Me.cmdOk = New System.Windows.Forms.Button()
        Me.SuspendLayout()
        '
        'uctPatternDDL
        '
        Me.uctPatternDDL.Location = New System.Drawing.Point(12, 12)
        Me.uctPatternDDL.Name = "uctPatternDDL"
        Me.uctPatternDDL.Size = New System.Drawing.Size(426, 34)
        Me.uctPatternDDL.TabIndex = 0
        '
        'cmdCancel
        '
        Me.cmdCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.cmdCancel.Location = New System.Drawing.Point(352, 52)
        Me.cmdCancel.Name = "cmdCancel"
        Me.cmdCancel.Size = New System.Drawing.Size(84, 29)
        Me.cmdCancel.TabIndex = 5
        Me.cmdCancel.Text = "Cancel"
        Me.cmdCancel.UseVisualStyleBackColor = True
        '
        'cmdOk
        '
        Me.cmdOk.Location = New System.Drawing.Point(262, 52)
        Me.cmdOk.Name = "cmdOk"
        Me.cmdOk.Size = New System.Drawing.Size(84, 29)
        Me.cmdOk.TabIndex = 4
        Me.cmdOk.Text = "cmdOK"
        Me.cmdOk.UseVisualStyleBackColor = True
        '
        'frmBatchLineProcess
        '
        Me.AcceptButton = Me.cmdOk
        Me.AutoScaleDimensions = New System.Drawing.SizeF(96.0!, 96.0!)
        Me.CancelButton = Me.cmdCancel
        Me.ClientSize = New System.Drawing.Size(459, 89)
        Me.Controls.Add(Me.cmdCancel)
        Me.Controls.Add(Me.cmdOk)
        Me.Controls.Add(Me.uctPatternDDL)
        Me.Name = "frmBatchLineProcess"
        Me.Text = "%PRODUCT_NAME% - パターン選択"
        Me.ResumeLayout(False)

    End Sub

	Friend WithEvents uctPatternDDL As uctPatternDDL
	Friend WithEvents cmdCancel As cmpButtonCancel
	Friend WithEvents cmdOk As Button
End Class
