<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class uctTextOrComboBox
    Inherits System.Windows.Forms.UserControl

    'UserControl はコンポーネント一覧をクリーンアップするために dispose をオーバーライドします。
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Windows フォーム デザイナーで必要です。
    Private components As System.ComponentModel.IContainer

    'メモ: 以下のプロシージャは Windows フォーム デザイナーで必要です。
    'Windows フォーム デザイナーを使用して変更できます。  
    'コード エディターを使って変更しないでください。
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.ddlTextOrCombo = New System.Windows.Forms.ComboBox()
        Me.lblTextOrCombo = New System.Windows.Forms.Label()
        Me.txtTextOrCombo = New System.Windows.Forms.TextBox()
        Me.SuspendLayout()
        '
        'ddlTextOrCombo
        '
        Me.ddlTextOrCombo.FormattingEnabled = True
        Me.ddlTextOrCombo.Location = New System.Drawing.Point(134, 3)
        Me.ddlTextOrCombo.Name = "ddlTextOrCombo"
        Me.ddlTextOrCombo.Size = New System.Drawing.Size(230, 20)
        Me.ddlTextOrCombo.TabIndex = 12
        '
        'lblTextOrCombo
        '
        Me.lblTextOrCombo.AutoSize = True
        Me.lblTextOrCombo.Location = New System.Drawing.Point(2, 6)
        Me.lblTextOrCombo.Name = "lblTextOrCombo"
        Me.lblTextOrCombo.Size = New System.Drawing.Size(95, 12)
        Me.lblTextOrCombo.TabIndex = 11
        Me.lblTextOrCombo.Text = "TextOrComboBox"
        '
        'txtTextOrCombo
        '
        Me.txtTextOrCombo.Location = New System.Drawing.Point(134, 3)
        Me.txtTextOrCombo.Name = "txtTextOrCombo"
        Me.txtTextOrCombo.Size = New System.Drawing.Size(230, 19)
        Me.txtTextOrCombo.TabIndex = 13
        '
        'uctTextOrComboBox
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.Controls.Add(Me.txtTextOrCombo)
        Me.Controls.Add(Me.ddlTextOrCombo)
        Me.Controls.Add(Me.lblTextOrCombo)
        Me.Name = "uctTextOrComboBox"
        Me.Size = New System.Drawing.Size(371, 26)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents ddlTextOrCombo As ComboBox
    Friend WithEvents lblTextOrCombo As Label
    Friend WithEvents txtTextOrCombo As TextBox
End Class
