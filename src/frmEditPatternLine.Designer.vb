<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Class frmEditPatternLine
    Inherits cmpFormBase

    'フォームがコンポーネントの一覧をクリーンアップするために dispose をオーバーライドします。
    <System.Diagnostics.DebuggerNonUserCode()>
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
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        Dim DataGridViewCellStyle3 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle4 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Me.uctPatternDDL = New BrideNo.uctPatternDDL()
        Me.dgvPatternLine = New BrideNo.cmpDataGridView4List()
        Me.cmdCancel = New BrideNo.cmpButtonCancel()
        Me.cmdOk = New System.Windows.Forms.Button()
        Me.cmdApply = New System.Windows.Forms.Button()
        Me.dgvcPatternLineCheck = New System.Windows.Forms.DataGridViewCheckBoxColumn()
        Me.dgvcPatternLineShapeNo = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.dgvcPatternLineShapeName = New System.Windows.Forms.DataGridViewTextBoxColumn()
        CType(Me.dgvPatternLine, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'uctPatternDDL
        '
        Me.uctPatternDDL.Location = New System.Drawing.Point(12, 12)
        Me.uctPatternDDL.Name = "uctPatternDDL"
        Me.uctPatternDDL.Size = New System.Drawing.Size(450, 33)
        Me.uctPatternDDL.TabIndex = 0
        '
        'dgvPatternLine
        '
        Me.dgvPatternLine.AllowUserToAddRows = False
        Me.dgvPatternLine.AllowUserToDeleteRows = False
        Me.dgvPatternLine.AllowUserToResizeRows = False
        Me.dgvPatternLine.ColDataAlign = Nothing
        Me.dgvPatternLine.ColDataRowHeaderToolHeader = Nothing
        Me.dgvPatternLine.ColDataType = Nothing
        Me.dgvPatternLine.ColHeader = Nothing
        Me.dgvPatternLine.ColLength = Nothing
        Me.dgvPatternLine.ColMaxlength = Nothing
        Me.dgvPatternLine.ColName = Nothing
        Me.dgvPatternLine.ColReadOnly = Nothing
        DataGridViewCellStyle3.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle3.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle3.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        DataGridViewCellStyle3.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle3.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle3.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle3.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.dgvPatternLine.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle3
        Me.dgvPatternLine.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dgvPatternLine.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.dgvcPatternLineCheck, Me.dgvcPatternLineShapeNo, Me.dgvcPatternLineShapeName})
        Me.dgvPatternLine.ColVisible = Nothing
        DataGridViewCellStyle4.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle4.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle4.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        DataGridViewCellStyle4.ForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle4.SelectionBackColor = System.Drawing.Color.FromArgb(CType(CType(184, Byte), Integer), CType(CType(204, Byte), Integer), CType(CType(228, Byte), Integer))
        DataGridViewCellStyle4.SelectionForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle4.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.dgvPatternLine.DefaultCellStyle = DataGridViewCellStyle4
        Me.dgvPatternLine.dsBindingSource = Nothing
        Me.dgvPatternLine.dtTable = Nothing
        Me.dgvPatternLine.Location = New System.Drawing.Point(22, 51)
        Me.dgvPatternLine.MultiSelect = False
        Me.dgvPatternLine.Name = "dgvPatternLine"
        Me.dgvPatternLine.ReadOnly = True
        Me.dgvPatternLine.RowHeadersVisible = False
        Me.dgvPatternLine.RowTemplate.Height = 21
        Me.dgvPatternLine.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.dgvPatternLine.Size = New System.Drawing.Size(414, 361)
        Me.dgvPatternLine.StandardTab = True
        Me.dgvPatternLine.TabIndex = 1
        '
        'cmdCancel
        '
        Me.cmdCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.cmdCancel.Location = New System.Drawing.Point(352, 426)
        Me.cmdCancel.Name = "cmdCancel"
        Me.cmdCancel.Size = New System.Drawing.Size(84, 29)
        Me.cmdCancel.TabIndex = 4
        Me.cmdCancel.Text = "Cancel"
        Me.cmdCancel.UseVisualStyleBackColor = True
        '
        'cmdOk
        '
        Me.cmdOk.Location = New System.Drawing.Point(262, 426)
        Me.cmdOk.Name = "cmdOk"
        Me.cmdOk.Size = New System.Drawing.Size(84, 29)
        Me.cmdOk.TabIndex = 3
        Me.cmdOk.Text = "cmdOK"
        Me.cmdOk.UseVisualStyleBackColor = True
        '
        'cmdApply
        '
        Me.cmdApply.Location = New System.Drawing.Point(22, 426)
        Me.cmdApply.Name = "cmdApply"
        Me.cmdApply.Size = New System.Drawing.Size(84, 29)
        Me.cmdApply.TabIndex = 2
        Me.cmdApply.Text = "cmdApply"
        Me.cmdApply.UseVisualStyleBackColor = True
        '
        'dgvcPatternLineCheck
        '
        Me.dgvcPatternLineCheck.HeaderText = ""
        Me.dgvcPatternLineCheck.Name = "dgvcPatternLineCheck"
        Me.dgvcPatternLineCheck.ReadOnly = True
        Me.dgvcPatternLineCheck.Width = 30
        '
        'dgvcPatternLineShapeNo
        '
        Me.dgvcPatternLineShapeNo.HeaderText = "PatternLineShapeNo"
        Me.dgvcPatternLineShapeNo.Name = "dgvcPatternLineShapeNo"
        Me.dgvcPatternLineShapeNo.ReadOnly = True
        Me.dgvcPatternLineShapeNo.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.dgvcPatternLineShapeNo.Width = 60
        '
        'dgvcPatternLineShapeName
        '
        Me.dgvcPatternLineShapeName.HeaderText = "PatternLineShapeName"
        Me.dgvcPatternLineShapeName.Name = "dgvcPatternLineShapeName"
        Me.dgvcPatternLineShapeName.ReadOnly = True
        Me.dgvcPatternLineShapeName.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.dgvcPatternLineShapeName.Width = 320
        '
        'frmEditPatternLine
        '
        Me.AcceptButton = Me.cmdOk
        Me.AutoScaleDimensions = New System.Drawing.SizeF(96.0!, 96.0!)
        Me.CancelButton = Me.cmdCancel
        Me.ClientSize = New System.Drawing.Size(460, 467)
        Me.Controls.Add(Me.cmdApply)
        Me.Controls.Add(Me.cmdCancel)
        Me.Controls.Add(Me.cmdOk)
        Me.Controls.Add(Me.dgvPatternLine)
        Me.Controls.Add(Me.uctPatternDDL)
        Me.Name = "frmEditPatternLine"
        Me.Text = "%PRODUCT_NAME% - %HCP0002%"
        CType(Me.dgvPatternLine, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents uctPatternDDL As BrideNo.uctPatternDDL
    Friend WithEvents dgvPatternLine As BrideNo.cmpDataGridView4List
    Friend WithEvents cmdCancel As BrideNo.cmpButtonCancel
    Friend WithEvents cmdOk As System.Windows.Forms.Button
    Friend WithEvents cmdApply As System.Windows.Forms.Button
    Friend WithEvents dgvcPatternLineCheck As System.Windows.Forms.DataGridViewCheckBoxColumn
    Friend WithEvents dgvcPatternLineShapeNo As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents dgvcPatternLineShapeName As System.Windows.Forms.DataGridViewTextBoxColumn
End Class
