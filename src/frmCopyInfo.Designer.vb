<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmCopyInfo
    Inherits BrideNo.cmpFormBase

    'フォームがコンポーネントの一覧をクリーンアップするために dispose をオーバーライドします。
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
        Dim DataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle2 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Me.cmdCancel = New BrideNo.cmpButtonCancel()
        Me.cmdOk = New System.Windows.Forms.Button()
        Me.lblMessageInsert = New System.Windows.Forms.Label()
        Me.dgvCopyItem = New BrideNo.cmpDataGridView4List()
        Me.dgvcChecked = New System.Windows.Forms.DataGridViewCheckBoxColumn()
        Me.dgvcItemName = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.dgvcItemValue = New System.Windows.Forms.DataGridViewTextBoxColumn()
        CType(Me.dgvCopyItem, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'cmdCancel
        '
        Me.cmdCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.cmdCancel.Location = New System.Drawing.Point(550, 242)
        Me.cmdCancel.Name = "cmdCancel"
        Me.cmdCancel.Size = New System.Drawing.Size(84, 29)
        Me.cmdCancel.TabIndex = 3
        Me.cmdCancel.Text = "Cancel"
        Me.cmdCancel.UseVisualStyleBackColor = True
        '
        'cmdOk
        '
        Me.cmdOk.Location = New System.Drawing.Point(452, 242)
        Me.cmdOk.Name = "cmdOk"
        Me.cmdOk.Size = New System.Drawing.Size(84, 29)
        Me.cmdOk.TabIndex = 2
        Me.cmdOk.Text = "cmdOK"
        Me.cmdOk.UseVisualStyleBackColor = True
        '
        'lblMessageInsert
        '
        Me.lblMessageInsert.AutoSize = True
        Me.lblMessageInsert.Location = New System.Drawing.Point(12, 9)
        Me.lblMessageInsert.Name = "lblMessageInsert"
        Me.lblMessageInsert.Size = New System.Drawing.Size(91, 12)
        Me.lblMessageInsert.TabIndex = 0
        Me.lblMessageInsert.Text = "lblMessageInsert"
        '
        'dgvCopyItem
        '
        Me.dgvCopyItem.AllowUserToAddRows = False
        Me.dgvCopyItem.AllowUserToDeleteRows = False
        Me.dgvCopyItem.AllowUserToResizeRows = False
        Me.dgvCopyItem.ColDataAlign = Nothing
        Me.dgvCopyItem.ColDataRowHeaderToolHeader = Nothing
        Me.dgvCopyItem.ColDataType = Nothing
        Me.dgvCopyItem.ColHeader = Nothing
        Me.dgvCopyItem.ColLength = Nothing
        Me.dgvCopyItem.ColMaxlength = Nothing
        Me.dgvCopyItem.ColName = Nothing
        Me.dgvCopyItem.ColReadOnly = Nothing
        DataGridViewCellStyle1.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle1.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle1.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        DataGridViewCellStyle1.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle1.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle1.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle1.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.dgvCopyItem.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle1
        Me.dgvCopyItem.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dgvCopyItem.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.dgvcChecked, Me.dgvcItemName, Me.dgvcItemValue})
        Me.dgvCopyItem.ColVisible = Nothing
        DataGridViewCellStyle2.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle2.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle2.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        DataGridViewCellStyle2.ForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle2.SelectionBackColor = System.Drawing.Color.FromArgb(CType(CType(184, Byte), Integer), CType(CType(204, Byte), Integer), CType(CType(228, Byte), Integer))
        DataGridViewCellStyle2.SelectionForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle2.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.dgvCopyItem.DefaultCellStyle = DataGridViewCellStyle2
        Me.dgvCopyItem.dsBindingSource = Nothing
        Me.dgvCopyItem.dtTable = Nothing
        Me.dgvCopyItem.Location = New System.Drawing.Point(14, 24)
        Me.dgvCopyItem.MultiSelect = False
        Me.dgvCopyItem.Name = "dgvCopyItem"
        Me.dgvCopyItem.ReadOnly = True
        Me.dgvCopyItem.RowHeadersVisible = False
        Me.dgvCopyItem.RowTemplate.Height = 21
        Me.dgvCopyItem.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.dgvCopyItem.Size = New System.Drawing.Size(620, 212)
        Me.dgvCopyItem.StandardTab = True
        Me.dgvCopyItem.TabIndex = 1
        '
        'dgvcChecked
        '
        Me.dgvcChecked.HeaderText = ""
        Me.dgvcChecked.Name = "dgvcChecked"
        Me.dgvcChecked.ReadOnly = True
        Me.dgvcChecked.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.dgvcChecked.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.Automatic
        Me.dgvcChecked.Width = 30
        '
        'dgvcItemName
        '
        Me.dgvcItemName.HeaderText = "ItemName"
        Me.dgvcItemName.Name = "dgvcItemName"
        Me.dgvcItemName.ReadOnly = True
        Me.dgvcItemName.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.dgvcItemName.Width = 180
        '
        'dgvcItemValue
        '
        Me.dgvcItemValue.HeaderText = "ItemValue"
        Me.dgvcItemValue.Name = "dgvcItemValue"
        Me.dgvcItemValue.ReadOnly = True
        Me.dgvcItemValue.Width = 400
        '
        'frmCopyInfo
        '
        Me.AcceptButton = Me.cmdOk
        Me.AutoScaleDimensions = New System.Drawing.SizeF(96.0!, 96.0!)
        Me.CancelButton = Me.cmdCancel
        Me.ClientSize = New System.Drawing.Size(646, 276)
        Me.Controls.Add(Me.dgvCopyItem)
        Me.Controls.Add(Me.lblMessageInsert)
        Me.Controls.Add(Me.cmdCancel)
        Me.Controls.Add(Me.cmdOk)
        Me.Name = "frmCopyInfo"
        Me.Text = "%PRODUCT_NAME% - 複写"
        CType(Me.dgvCopyItem, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents cmdCancel As BrideNo.cmpButtonCancel
    Friend WithEvents cmdOk As System.Windows.Forms.Button
    Friend WithEvents lblMessageInsert As System.Windows.Forms.Label
    Friend WithEvents dgvCopyItem As cmpDataGridView4List
    Friend WithEvents dgvcChecked As System.Windows.Forms.DataGridViewCheckBoxColumn
    Friend WithEvents dgvcItemName As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents dgvcItemValue As System.Windows.Forms.DataGridViewTextBoxColumn

End Class
