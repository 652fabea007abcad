<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class uctShapeContentInput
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
        Me.lblContent = New System.Windows.Forms.Label()
        Me.txtContent = New BrideNo.cmpTextBoxMultiLine()
        Me.cmdExtendContent = New System.Windows.Forms.Button()
        Me.ddlShapeType = New System.Windows.Forms.ComboBox()
        Me.ddlClassification = New System.Windows.Forms.ComboBox()
        Me.SuspendLayout()
        '
        'lblContent
        '
        Me.lblContent.AutoSize = True
        Me.lblContent.Location = New System.Drawing.Point(3, 5)
        Me.lblContent.Name = "lblContent"
        Me.lblContent.Size = New System.Drawing.Size(57, 12)
        Me.lblContent.TabIndex = 0
        Me.lblContent.Text = "lblContent"
        '
        'txtContent
        '
        Me.txtContent.Location = New System.Drawing.Point(5, 39)
        Me.txtContent.Multiline = True
        Me.txtContent.Name = "txtContent"
        Me.txtContent.Size = New System.Drawing.Size(688, 69)
        Me.txtContent.TabIndex = 3
        '
        'cmdExtendContent
        '
        Me.cmdExtendContent.Location = New System.Drawing.Point(699, 39)
        Me.cmdExtendContent.Name = "cmdExtendContent"
        Me.cmdExtendContent.Size = New System.Drawing.Size(66, 21)
        Me.cmdExtendContent.TabIndex = 4
        Me.cmdExtendContent.Text = "ExtendContent"
        Me.cmdExtendContent.UseVisualStyleBackColor = True
        '
        'ddlShapeType
        '
        Me.ddlShapeType.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ddlShapeType.FormattingEnabled = True
        Me.ddlShapeType.Location = New System.Drawing.Point(5, 18)
        Me.ddlShapeType.Name = "ddlShapeType"
        Me.ddlShapeType.Size = New System.Drawing.Size(385, 20)
        Me.ddlShapeType.TabIndex = 1
        '
        'ddlClassification
        '
        Me.ddlClassification.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ddlClassification.FormattingEnabled = True
        Me.ddlClassification.Location = New System.Drawing.Point(396, 18)
        Me.ddlClassification.Name = "ddlClassification"
        Me.ddlClassification.Size = New System.Drawing.Size(297, 20)
        Me.ddlClassification.TabIndex = 2
        Me.ddlClassification.Visible = False
        '
        'uctShapeContentInput
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Inherit
        Me.Controls.Add(Me.ddlClassification)
        Me.Controls.Add(Me.ddlShapeType)
        Me.Controls.Add(Me.cmdExtendContent)
        Me.Controls.Add(Me.txtContent)
        Me.Controls.Add(Me.lblContent)
        Me.Name = "uctShapeContentInput"
        Me.Size = New System.Drawing.Size(770, 115)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents lblContent As Label
    Friend WithEvents cmdExtendContent As Button
    Friend WithEvents txtContent As cmpTextBoxMultiLine
    Friend WithEvents ddlShapeType As ComboBox
    Friend WithEvents ddlClassification As ComboBox
End Class
