<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class uctPatternDDL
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
        Me.ddlPattern = New System.Windows.Forms.ComboBox()
        Me.lblPattern = New System.Windows.Forms.Label()
        Me.SuspendLayout()
        '
        'ddlPattern
        '
        Me.ddlPattern.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ddlPattern.FormattingEnabled = True
        Me.ddlPattern.Location = New System.Drawing.Point(86, 7)
        Me.ddlPattern.Name = "ddlPattern"
        Me.ddlPattern.Size = New System.Drawing.Size(337, 20)
        Me.ddlPattern.TabIndex = 1
        '
        'lblPattern
        '
        Me.lblPattern.AutoSize = True
        Me.lblPattern.Location = New System.Drawing.Point(8, 10)
        Me.lblPattern.Name = "lblPattern"
        Me.lblPattern.Size = New System.Drawing.Size(42, 12)
        Me.lblPattern.TabIndex = 0
        Me.lblPattern.Text = "Pattern"
        '
        'uctPatternDDL
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Inherit
        Me.Controls.Add(Me.ddlPattern)
        Me.Controls.Add(Me.lblPattern)
        Me.Name = "uctPatternDDL"
        Me.Size = New System.Drawing.Size(426, 34)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents ddlPattern As ComboBox
    Friend WithEvents lblPattern As Label
End Class
