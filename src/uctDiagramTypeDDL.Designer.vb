<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class uctDiagramTypeDDL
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
        Me.ddlDiagramType = New System.Windows.Forms.ComboBox()
        Me.lblDiagramType = New System.Windows.Forms.Label()
        Me.SuspendLayout()
        '
        'ddlDiagramType
        '
        Me.ddlDiagramType.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ddlDiagramType.FormattingEnabled = True
        Me.ddlDiagramType.Location = New System.Drawing.Point(81, 7)
        Me.ddlDiagramType.Name = "ddlDiagramType"
        Me.ddlDiagramType.Size = New System.Drawing.Size(337, 20)
        Me.ddlDiagramType.TabIndex = 14
        '
        'lblDiagramType
        '
        Me.lblDiagramType.AutoSize = True
        Me.lblDiagramType.Location = New System.Drawing.Point(3, 10)
        Me.lblDiagramType.Name = "lblDiagramType"
        Me.lblDiagramType.Size = New System.Drawing.Size(72, 12)
        Me.lblDiagramType.TabIndex = 13
        Me.lblDiagramType.Text = "DiagramType"
        '
        'uctDiagramTypeDDL
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Inherit
        Me.Controls.Add(Me.ddlDiagramType)
        Me.Controls.Add(Me.lblDiagramType)
        Me.Name = "uctDiagramTypeDDL"
        Me.Size = New System.Drawing.Size(423, 31)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents ddlDiagramType As System.Windows.Forms.ComboBox
    Friend WithEvents lblDiagramType As System.Windows.Forms.Label
End Class
