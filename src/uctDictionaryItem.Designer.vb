<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class uctDictionaryItem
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
        Me.txtDicItem = New BrideNo.cmpTextBoxMultiLine()
        Me.lblDicItem = New System.Windows.Forms.Label()
        Me.cmdDicItem = New System.Windows.Forms.Button()
        Me.SuspendLayout()
        '
        'txtDicItem
        '
        Me.txtDicItem.Location = New System.Drawing.Point(3, 34)
        Me.txtDicItem.Multiline = True
        Me.txtDicItem.Name = "txtDicItem"
        Me.txtDicItem.Size = New System.Drawing.Size(216, 170)
        Me.txtDicItem.TabIndex = 0
        '
        'lblDicItem
        '
        Me.lblDicItem.AutoSize = True
        Me.lblDicItem.Location = New System.Drawing.Point(3, 10)
        Me.lblDicItem.Name = "lblDicItem"
        Me.lblDicItem.Size = New System.Drawing.Size(44, 12)
        Me.lblDicItem.TabIndex = 1
        Me.lblDicItem.Text = "DicItem"
        '
        'cmdDicItem
        '
        Me.cmdDicItem.Location = New System.Drawing.Point(144, 5)
        Me.cmdDicItem.Name = "cmdDicItem"
        Me.cmdDicItem.Size = New System.Drawing.Size(75, 23)
        Me.cmdDicItem.TabIndex = 2
        Me.cmdDicItem.Text = "DicItem"
        Me.cmdDicItem.UseVisualStyleBackColor = True
        '
        'uctDictionaryItem
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.Controls.Add(Me.cmdDicItem)
        Me.Controls.Add(Me.lblDicItem)
        Me.Controls.Add(Me.txtDicItem)
        Me.Name = "uctDictionaryItem"
        Me.Size = New System.Drawing.Size(222, 207)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents txtDicItem As cmpTextBoxMultiLine
    Friend WithEvents lblDicItem As System.Windows.Forms.Label
    Friend WithEvents cmdDicItem As System.Windows.Forms.Button
End Class
