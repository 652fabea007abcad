<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class uctDiagramDDL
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
        Me.ddlDiagram = New System.Windows.Forms.ComboBox()
        Me.lblDiagram = New System.Windows.Forms.Label()
        Me.SuspendLayout()
        '
        'ddlDiagram
        '
        Me.ddlDiagram.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ddlDiagram.FormattingEnabled = True
        Me.ddlDiagram.Location = New System.Drawing.Point(80, 10)
        Me.ddlDiagram.Name = "ddlDiagram"
        Me.ddlDiagram.Size = New System.Drawing.Size(337, 20)
        Me.ddlDiagram.TabIndex = 18
        '
        'lblDiagram
        '
        Me.lblDiagram.AutoSize = True
        Me.lblDiagram.Location = New System.Drawing.Point(2, 13)
        Me.lblDiagram.Name = "lblDiagram"
        Me.lblDiagram.Size = New System.Drawing.Size(47, 12)
        Me.lblDiagram.TabIndex = 17
        Me.lblDiagram.Text = "Diagram"
        '
        'uctDiagramDDL
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Inherit
        Me.Controls.Add(Me.ddlDiagram)
        Me.Controls.Add(Me.lblDiagram)
        Me.Name = "uctDiagramDDL"
        Me.Size = New System.Drawing.Size(442, 39)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents ddlDiagram As ComboBox
    Friend WithEvents lblDiagram As Label
End Class
