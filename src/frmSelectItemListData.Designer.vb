<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmSelectItemListData
    Inherits cmpFormBase

    'Form は Dispose をオーバーライドしてコンポーネントの一覧をクリーンアップします。
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Windows フォーム デザイナーで必要です。
    Private components As System.ComponentModel.IContainer

    'メモ: 以下のプロシージャは Windows フォーム デザイナーで必要です。
    'Windows フォーム デザイナーを使用して変更できます。  
    'コード エディターを使って変更しないでください。
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim DataGridViewCellStyle11 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle12 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Me.lblCondition = New System.Windows.Forms.Label()
        Me.dgvItemList = New cmpDataGridView4List()
        Me.dgvcItemContent = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.cmdCancel = New cmpButtonCancel()
        Me.cmdOk = New System.Windows.Forms.Button()
        Me.txtCondition = New System.Windows.Forms.TextBox()
        Me.cmdQuery = New System.Windows.Forms.Button()
        CType(Me.dgvItemList, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'lblCondition
        '
        Me.lblCondition.AutoSize = True
        Me.lblCondition.Location = New System.Drawing.Point(12, 18)
        Me.lblCondition.Name = "lblCondition"
        Me.lblCondition.Size = New System.Drawing.Size(65, 12)
        Me.lblCondition.TabIndex = 0
        Me.lblCondition.Text = "lblCondition"
        '
        'dgvItemList
        '
        Me.dgvItemList.AllowUserToAddRows = False
        Me.dgvItemList.AllowUserToDeleteRows = False
        Me.dgvItemList.AllowUserToResizeRows = False
        Me.dgvItemList.ColDataAlign = Nothing
        Me.dgvItemList.ColDataRowHeaderToolHeader = Nothing
        Me.dgvItemList.ColDataType = Nothing
        Me.dgvItemList.ColHeader = Nothing
        Me.dgvItemList.ColLength = Nothing
        Me.dgvItemList.ColMaxlength = Nothing
        Me.dgvItemList.ColName = Nothing
        Me.dgvItemList.ColReadOnly = Nothing
        DataGridViewCellStyle11.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle11.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle11.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        DataGridViewCellStyle11.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle11.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle11.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle11.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.dgvItemList.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle11
        Me.dgvItemList.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dgvItemList.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.dgvcItemContent})
        Me.dgvItemList.ColVisible = Nothing
        DataGridViewCellStyle12.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle12.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle12.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        DataGridViewCellStyle12.ForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle12.SelectionBackColor = System.Drawing.Color.FromArgb(CType(CType(184, Byte), Integer), CType(CType(204, Byte), Integer), CType(CType(228, Byte), Integer))
        DataGridViewCellStyle12.SelectionForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle12.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.dgvItemList.DefaultCellStyle = DataGridViewCellStyle12
        Me.dgvItemList.dsBindingSource = Nothing
        Me.dgvItemList.dtTable = Nothing
        Me.dgvItemList.Location = New System.Drawing.Point(13, 47)
        Me.dgvItemList.MultiSelect = False
        Me.dgvItemList.Name = "dgvItemList"
        Me.dgvItemList.ReadOnly = True
        Me.dgvItemList.RowHeadersVisible = False
        Me.dgvItemList.RowTemplate.Height = 21
        Me.dgvItemList.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.dgvItemList.Size = New System.Drawing.Size(445, 214)
        Me.dgvItemList.StandardTab = True
        Me.dgvItemList.TabIndex = 3
        '
        'dgvcItemContent
        '
        Me.dgvcItemContent.DataPropertyName = "Value"
        Me.dgvcItemContent.HeaderText = "dgvcItemContent"
        Me.dgvcItemContent.Name = "dgvcItemContent"
        Me.dgvcItemContent.ReadOnly = True
        Me.dgvcItemContent.Width = 440
        '
        'cmdCancel
        '
        Me.cmdCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.cmdCancel.Location = New System.Drawing.Point(375, 267)
        Me.cmdCancel.Name = "cmdCancel"
        Me.cmdCancel.Size = New System.Drawing.Size(84, 29)
        Me.cmdCancel.TabIndex = 5
        Me.cmdCancel.Text = "Cancel"
        Me.cmdCancel.UseVisualStyleBackColor = True
        '
        'cmdOk
        '
        Me.cmdOk.Location = New System.Drawing.Point(277, 267)
        Me.cmdOk.Name = "cmdOk"
        Me.cmdOk.Size = New System.Drawing.Size(84, 29)
        Me.cmdOk.TabIndex = 4
        Me.cmdOk.Text = "cmdOK"
        Me.cmdOk.UseVisualStyleBackColor = True
        '
        'txtCondition
        '
        Me.txtCondition.Location = New System.Drawing.Point(98, 15)
        Me.txtCondition.Name = "txtCondition"
        Me.txtCondition.Size = New System.Drawing.Size(263, 19)
        Me.txtCondition.TabIndex = 1
        '
        'cmdQuery
        '
        Me.cmdQuery.Location = New System.Drawing.Point(374, 10)
        Me.cmdQuery.Name = "cmdQuery"
        Me.cmdQuery.Size = New System.Drawing.Size(84, 29)
        Me.cmdQuery.TabIndex = 2
        Me.cmdQuery.Text = "cmdQuery"
        Me.cmdQuery.UseVisualStyleBackColor = True
        '
        'frmSelectItemListData
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(96.0!, 96.0!)
        Me.CancelButton = Me.cmdCancel
        Me.ClientSize = New System.Drawing.Size(471, 301)
        Me.Controls.Add(Me.cmdQuery)
        Me.Controls.Add(Me.txtCondition)
        Me.Controls.Add(Me.cmdCancel)
        Me.Controls.Add(Me.cmdOk)
        Me.Controls.Add(Me.dgvItemList)
        Me.Controls.Add(Me.lblCondition)
        Me.Name = "frmSelectItemListData"
        CType(Me.dgvItemList, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents lblCondition As Label
    Friend WithEvents dgvItemList As cmpDataGridView4List
    Friend WithEvents cmdCancel As cmpButtonCancel
    Friend WithEvents cmdOk As Button
    Friend WithEvents txtCondition As TextBox
    Friend WithEvents cmdQuery As Button
    Friend WithEvents dgvcItemContent As DataGridViewTextBoxColumn
End Class
