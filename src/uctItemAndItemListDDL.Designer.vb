<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class uctItemAndItemListDDL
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
        Me.ddlItem = New System.Windows.Forms.ComboBox()
        Me.lblItem = New System.Windows.Forms.Label()
        Me.ddlItemList = New System.Windows.Forms.ComboBox()
        Me.lblItemList = New System.Windows.Forms.Label()
        Me.SuspendLayout()
        '
        'ddlItem
        '
        Me.ddlItem.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ddlItem.FormattingEnabled = True
        Me.ddlItem.Location = New System.Drawing.Point(81, 3)
        Me.ddlItem.Name = "ddlItem"
        Me.ddlItem.Size = New System.Drawing.Size(169, 20)
        Me.ddlItem.TabIndex = 18
        '
        'lblItem
        '
        Me.lblItem.AutoSize = True
        Me.lblItem.Location = New System.Drawing.Point(3, 6)
        Me.lblItem.Name = "lblItem"
        Me.lblItem.Size = New System.Drawing.Size(27, 12)
        Me.lblItem.TabIndex = 17
        Me.lblItem.Text = "Item"
        '
        'ddlItemList
        '
        Me.ddlItemList.FormattingEnabled = True
        Me.ddlItemList.Location = New System.Drawing.Point(345, 3)
        Me.ddlItemList.Name = "ddlItemList"
        Me.ddlItemList.Size = New System.Drawing.Size(169, 20)
        Me.ddlItemList.TabIndex = 20
        '
        'lblItemList
        '
        Me.lblItemList.AutoSize = True
        Me.lblItemList.Location = New System.Drawing.Point(267, 6)
        Me.lblItemList.Name = "lblItemList"
        Me.lblItemList.Size = New System.Drawing.Size(46, 12)
        Me.lblItemList.TabIndex = 19
        Me.lblItemList.Text = "ItemList"
        '
        'uctItemAndItemListDDL
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Inherit
        Me.Controls.Add(Me.ddlItemList)
        Me.Controls.Add(Me.lblItemList)
        Me.Controls.Add(Me.ddlItem)
        Me.Controls.Add(Me.lblItem)
        Me.Name = "uctItemAndItemListDDL"
        Me.Size = New System.Drawing.Size(526, 27)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents ddlItem As ComboBox
    Friend WithEvents lblItem As Label
    Friend WithEvents ddlItemList As ComboBox
    Friend WithEvents lblItemList As Label
End Class
