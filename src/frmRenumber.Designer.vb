<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmRenumber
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
        Dim DataGridViewCellStyle13 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle14 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Me.dgvRenumberShape = New BrideNo.cmpDataGridView4List()
        Me.dgvcRenumberListCheck = New System.Windows.Forms.DataGridViewCheckBoxColumn()
        Me.dgvcRenumberListShapeName = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.dgvcRenumberListStartNo = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.lblMessage = New System.Windows.Forms.Label()
        Me.chkRenumShapeNo = New System.Windows.Forms.CheckBox()
        Me.cmdOk = New System.Windows.Forms.Button()
        Me.cmdCancel = New BrideNo.cmpButtonCancel()
        CType(Me.dgvRenumberShape, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'dgvRenumberShape
        '
        Me.dgvRenumberShape.AllowUserToAddRows = False
        Me.dgvRenumberShape.AllowUserToDeleteRows = False
        Me.dgvRenumberShape.AllowUserToResizeRows = False
        Me.dgvRenumberShape.ColDataAlign = Nothing
        Me.dgvRenumberShape.ColDataRowHeaderToolHeader = Nothing
        Me.dgvRenumberShape.ColDataType = Nothing
        Me.dgvRenumberShape.ColHeader = Nothing
        Me.dgvRenumberShape.ColLength = Nothing
        Me.dgvRenumberShape.ColMaxlength = Nothing
        Me.dgvRenumberShape.ColName = Nothing
        Me.dgvRenumberShape.ColReadOnly = Nothing
        DataGridViewCellStyle13.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle13.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle13.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        DataGridViewCellStyle13.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle13.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle13.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle13.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.dgvRenumberShape.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle13
        Me.dgvRenumberShape.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dgvRenumberShape.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.dgvcRenumberListCheck, Me.dgvcRenumberListShapeName, Me.dgvcRenumberListStartNo})
        Me.dgvRenumberShape.ColVisible = Nothing
        DataGridViewCellStyle14.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle14.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle14.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        DataGridViewCellStyle14.ForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle14.SelectionBackColor = System.Drawing.Color.FromArgb(CType(CType(184, Byte), Integer), CType(CType(204, Byte), Integer), CType(CType(228, Byte), Integer))
        DataGridViewCellStyle14.SelectionForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle14.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.dgvRenumberShape.DefaultCellStyle = DataGridViewCellStyle14
        Me.dgvRenumberShape.dsBindingSource = Nothing
        Me.dgvRenumberShape.dtTable = Nothing
        Me.dgvRenumberShape.Location = New System.Drawing.Point(21, 42)
        Me.dgvRenumberShape.MultiSelect = False
        Me.dgvRenumberShape.Name = "dgvRenumberShape"
        Me.dgvRenumberShape.ReadOnly = True
        Me.dgvRenumberShape.RowHeadersVisible = False
        Me.dgvRenumberShape.RowTemplate.Height = 21
        Me.dgvRenumberShape.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.dgvRenumberShape.Size = New System.Drawing.Size(316, 340)
        Me.dgvRenumberShape.StandardTab = True
        Me.dgvRenumberShape.TabIndex = 0
        '
        'dgvcRenumberListCheck
        '
        Me.dgvcRenumberListCheck.HeaderText = "RenumberListCheck"
        Me.dgvcRenumberListCheck.Name = "dgvcRenumberListCheck"
        Me.dgvcRenumberListCheck.ReadOnly = True
        Me.dgvcRenumberListCheck.Width = 30
        '
        'dgvcRenumberListShapeName
        '
        Me.dgvcRenumberListShapeName.HeaderText = "RenumberListShapeName"
        Me.dgvcRenumberListShapeName.Name = "dgvcRenumberListShapeName"
        Me.dgvcRenumberListShapeName.ReadOnly = True
        Me.dgvcRenumberListShapeName.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.dgvcRenumberListShapeName.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.dgvcRenumberListShapeName.Width = 200
        '
        'dgvcRenumberListStartNo
        '
        Me.dgvcRenumberListStartNo.HeaderText = "RenumberListStartNo"
        Me.dgvcRenumberListStartNo.Name = "dgvcRenumberListStartNo"
        Me.dgvcRenumberListStartNo.ReadOnly = True
        Me.dgvcRenumberListStartNo.Width = 80
        '
        'lblMessage
        '
        Me.lblMessage.AutoSize = True
        Me.lblMessage.Location = New System.Drawing.Point(19, 16)
        Me.lblMessage.Name = "lblMessage"
        Me.lblMessage.Size = New System.Drawing.Size(50, 12)
        Me.lblMessage.TabIndex = 1
        Me.lblMessage.Text = "Message"
        '
        'chkRenumShapeNo
        '
        Me.chkRenumShapeNo.AutoSize = True
        Me.chkRenumShapeNo.Location = New System.Drawing.Point(21, 391)
        Me.chkRenumShapeNo.Name = "chkRenumShapeNo"
        Me.chkRenumShapeNo.Size = New System.Drawing.Size(104, 16)
        Me.chkRenumShapeNo.TabIndex = 2
        Me.chkRenumShapeNo.Text = "RenumShapeNo"
        Me.chkRenumShapeNo.UseVisualStyleBackColor = True
        '
        'cmdOk
        '
        Me.cmdOk.Location = New System.Drawing.Point(155, 416)
        Me.cmdOk.Name = "cmdOk"
        Me.cmdOk.Size = New System.Drawing.Size(84, 29)
        Me.cmdOk.TabIndex = 61
        Me.cmdOk.Text = "cmdOK"
        Me.cmdOk.UseVisualStyleBackColor = True
        '
        'cmdCancel
        '
        Me.cmdCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.cmdCancel.Location = New System.Drawing.Point(253, 416)
        Me.cmdCancel.Name = "cmdCancel"
        Me.cmdCancel.Size = New System.Drawing.Size(84, 29)
        Me.cmdCancel.TabIndex = 62
        Me.cmdCancel.Text = "Cancel"
        Me.cmdCancel.UseVisualStyleBackColor = True
        '
        'frmRenumber
        '
        Me.AcceptButton = Me.cmdOk
        Me.AutoScaleDimensions = New System.Drawing.SizeF(96.0!, 96.0!)
        Me.CancelButton = Me.cmdCancel
        Me.ClientSize = New System.Drawing.Size(357, 457)
        Me.Controls.Add(Me.cmdCancel)
        Me.Controls.Add(Me.cmdOk)
        Me.Controls.Add(Me.chkRenumShapeNo)
        Me.Controls.Add(Me.lblMessage)
        Me.Controls.Add(Me.dgvRenumberShape)
        Me.Name = "frmRenumber"
        Me.Text = "%PRODUCT_NAME% - リナンバリング "
        CType(Me.dgvRenumberShape, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents dgvRenumberShape As cmpDataGridView4List
    Friend WithEvents lblMessage As Label
    Friend WithEvents chkRenumShapeNo As CheckBox
    Friend WithEvents cmdOk As Button
    Friend WithEvents cmdCancel As cmpButtonCancel
    Friend WithEvents dgvcRenumberListCheck As DataGridViewCheckBoxColumn
    Friend WithEvents dgvcRenumberListShapeName As DataGridViewTextBoxColumn
    Friend WithEvents dgvcRenumberListStartNo As DataGridViewTextBoxColumn
End Class
