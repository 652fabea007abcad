<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class uctItemLabelAndDDL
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
        Me.lblName = New System.Windows.Forms.Label()
        Me.ddlValue = New System.Windows.Forms.ComboBox()
        Me.SuspendLayout()
        '
        'lblName
        '
        Me.lblName.AutoSize = True
        Me.lblName.Location = New System.Drawing.Point(5, 14)
        Me.lblName.Margin = New System.Windows.Forms.Padding(5, 0, 5, 0)
        Me.lblName.Name = "lblName"
        Me.lblName.Size = New System.Drawing.Size(51, 18)
        Me.lblName.TabIndex = 0
        Me.lblName.Text = "Name"
        '
        'ddlValue
        '
        Me.ddlValue.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ddlValue.FormattingEnabled = True
        Me.ddlValue.Location = New System.Drawing.Point(135, 9)
        Me.ddlValue.Margin = New System.Windows.Forms.Padding(5, 4, 5, 4)
        Me.ddlValue.Name = "ddlValue"
        Me.ddlValue.Size = New System.Drawing.Size(331, 26)
        Me.ddlValue.TabIndex = 1
        '
        'uctItemLabelAndDDL
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(10.0!, 18.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.Controls.Add(Me.ddlValue)
        Me.Controls.Add(Me.lblName)
        Me.Margin = New System.Windows.Forms.Padding(5, 4, 5, 4)
        Me.Name = "uctItemLabelAndDDL"
        Me.Size = New System.Drawing.Size(470, 45)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents lblName As Label
    Friend WithEvents ddlValue As ComboBox
End Class
