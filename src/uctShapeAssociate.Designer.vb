<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class uctShapeAssociate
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
        Me.grpShapeAssociate = New System.Windows.Forms.GroupBox()
        Me.txtDepartment = New System.Windows.Forms.TextBox()
        Me.lblDepartment = New System.Windows.Forms.Label()
        Me.txtHighShape = New System.Windows.Forms.TextBox()
        Me.lblHighShape = New System.Windows.Forms.Label()
        Me.grpShapeAssociate.SuspendLayout()
        Me.SuspendLayout()
        '
        'grpShapeAssociate
        '
        Me.grpShapeAssociate.Controls.Add(Me.txtDepartment)
        Me.grpShapeAssociate.Controls.Add(Me.lblDepartment)
        Me.grpShapeAssociate.Controls.Add(Me.txtHighShape)
        Me.grpShapeAssociate.Controls.Add(Me.lblHighShape)
        Me.grpShapeAssociate.Location = New System.Drawing.Point(3, 3)
        Me.grpShapeAssociate.Name = "grpShapeAssociate"
        Me.grpShapeAssociate.Size = New System.Drawing.Size(717, 49)
        Me.grpShapeAssociate.TabIndex = 0
        Me.grpShapeAssociate.TabStop = False
        '
        'txtDepartment
        '
        Me.txtDepartment.Location = New System.Drawing.Point(441, 18)
        Me.txtDepartment.Name = "txtDepartment"
        Me.txtDepartment.Size = New System.Drawing.Size(257, 19)
        Me.txtDepartment.TabIndex = 3
        '
        'lblDepartment
        '
        Me.lblDepartment.AutoSize = True
        Me.lblDepartment.Location = New System.Drawing.Point(363, 21)
        Me.lblDepartment.Name = "lblDepartment"
        Me.lblDepartment.Size = New System.Drawing.Size(64, 12)
        Me.lblDepartment.TabIndex = 2
        Me.lblDepartment.Text = "Department"
        '
        'txtHighShape
        '
        Me.txtHighShape.Location = New System.Drawing.Point(82, 18)
        Me.txtHighShape.Name = "txtHighShape"
        Me.txtHighShape.Size = New System.Drawing.Size(257, 19)
        Me.txtHighShape.TabIndex = 1
        '
        'lblHighShape
        '
        Me.lblHighShape.AutoSize = True
        Me.lblHighShape.Location = New System.Drawing.Point(4, 21)
        Me.lblHighShape.Name = "lblHighShape"
        Me.lblHighShape.Size = New System.Drawing.Size(59, 12)
        Me.lblHighShape.TabIndex = 0
        Me.lblHighShape.Text = "HighShape"
        '
        'uctShapeAssociate
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Inherit
        Me.Controls.Add(Me.grpShapeAssociate)
        Me.Name = "uctShapeAssociate"
        Me.Size = New System.Drawing.Size(727, 57)
        Me.grpShapeAssociate.ResumeLayout(False)
        Me.grpShapeAssociate.PerformLayout()
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents grpShapeAssociate As GroupBox
    Friend WithEvents txtDepartment As TextBox
    Friend WithEvents lblDepartment As Label
    Friend WithEvents txtHighShape As TextBox
    Friend WithEvents lblHighShape As Label
End Class
