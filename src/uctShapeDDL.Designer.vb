<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class uctShapeDDL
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
        Me.ddlShape = New System.Windows.Forms.ComboBox()
        Me.lblShape = New System.Windows.Forms.Label()
        Me.SuspendLayout()
        '
        'ddlShape
        '
        Me.ddlShape.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ddlShape.FormattingEnabled = True
        Me.ddlShape.Location = New System.Drawing.Point(81, 7)
        Me.ddlShape.Name = "ddlShape"
        Me.ddlShape.Size = New System.Drawing.Size(337, 20)
        Me.ddlShape.TabIndex = 16
        '
        'lblShape
        '
        Me.lblShape.AutoSize = True
        Me.lblShape.Location = New System.Drawing.Point(3, 10)
        Me.lblShape.Name = "lblShape"
        Me.lblShape.Size = New System.Drawing.Size(36, 12)
        Me.lblShape.TabIndex = 15
        Me.lblShape.Text = "Shape"
        '
        'uctShapeDDL
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Inherit
        Me.Controls.Add(Me.ddlShape)
        Me.Controls.Add(Me.lblShape)
        Me.Name = "uctShapeDDL"
        Me.Size = New System.Drawing.Size(426, 35)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents ddlShape As ComboBox
    Friend WithEvents lblShape As Label
End Class
