<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmEditPattern
    Inherits cmpFormBase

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
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        Dim DataGridViewCellStyle6 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle7 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Me.dgvPattern = New BrideNo.cmpDataGridView4List()
        Me.cmdCancel = New BrideNo.cmpButtonCancel()
        Me.cmdAdd = New System.Windows.Forms.Button()
        Me.cmdEdit = New System.Windows.Forms.Button()
        Me.cmdDel = New System.Windows.Forms.Button()
        Me.cmdUp = New System.Windows.Forms.Button()
        Me.cmdDown = New System.Windows.Forms.Button()
        Me.dgvcPatternListColorView = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.dgvcPatternListName = New System.Windows.Forms.DataGridViewTextBoxColumn()
        CType(Me.dgvPattern, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'dgvPattern
        '
        Me.dgvPattern.AllowUserToAddRows = False
        Me.dgvPattern.AllowUserToDeleteRows = False
        Me.dgvPattern.AllowUserToResizeRows = False
        Me.dgvPattern.ColDataAlign = Nothing
        Me.dgvPattern.ColDataRowHeaderToolHeader = Nothing
        Me.dgvPattern.ColDataType = Nothing
        Me.dgvPattern.ColHeader = Nothing
        Me.dgvPattern.ColLength = Nothing
        Me.dgvPattern.ColMaxlength = Nothing
        Me.dgvPattern.ColName = Nothing
        Me.dgvPattern.ColReadOnly = Nothing
        DataGridViewCellStyle6.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle6.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle6.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        DataGridViewCellStyle6.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle6.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle6.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle6.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.dgvPattern.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle6
        Me.dgvPattern.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dgvPattern.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.dgvcPatternListColorView, Me.dgvcPatternListName})
        Me.dgvPattern.ColVisible = Nothing
        DataGridViewCellStyle7.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle7.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle7.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        DataGridViewCellStyle7.ForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle7.SelectionBackColor = System.Drawing.Color.FromArgb(CType(CType(184, Byte), Integer), CType(CType(204, Byte), Integer), CType(CType(228, Byte), Integer))
        DataGridViewCellStyle7.SelectionForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle7.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.dgvPattern.DefaultCellStyle = DataGridViewCellStyle7
        Me.dgvPattern.dsBindingSource = Nothing
        Me.dgvPattern.dtTable = Nothing
        Me.dgvPattern.Location = New System.Drawing.Point(25, 23)
        Me.dgvPattern.MultiSelect = False
        Me.dgvPattern.Name = "dgvPattern"
        Me.dgvPattern.ReadOnly = True
        Me.dgvPattern.RowHeadersVisible = False
        Me.dgvPattern.RowTemplate.Height = 21
        Me.dgvPattern.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.dgvPattern.Size = New System.Drawing.Size(414, 228)
        Me.dgvPattern.StandardTab = True
        Me.dgvPattern.TabIndex = 0
        '
        'cmdCancel
        '
        Me.cmdCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.cmdCancel.Location = New System.Drawing.Point(456, 225)
        Me.cmdCancel.Name = "cmdCancel"
        Me.cmdCancel.Size = New System.Drawing.Size(84, 26)
        Me.cmdCancel.TabIndex = 6
        Me.cmdCancel.Text = "cmdCancel"
        Me.cmdCancel.UseVisualStyleBackColor = True
        '
        'cmdAdd
        '
        Me.cmdAdd.Location = New System.Drawing.Point(456, 23)
        Me.cmdAdd.Name = "cmdAdd"
        Me.cmdAdd.Size = New System.Drawing.Size(84, 29)
        Me.cmdAdd.TabIndex = 1
        Me.cmdAdd.Text = "cmdAdd"
        Me.cmdAdd.UseVisualStyleBackColor = True
        '
        'cmdEdit
        '
        Me.cmdEdit.Location = New System.Drawing.Point(456, 58)
        Me.cmdEdit.Name = "cmdEdit"
        Me.cmdEdit.Size = New System.Drawing.Size(84, 29)
        Me.cmdEdit.TabIndex = 2
        Me.cmdEdit.Text = "cmdEdit"
        Me.cmdEdit.UseVisualStyleBackColor = True
        '
        'cmdDel
        '
        Me.cmdDel.Location = New System.Drawing.Point(456, 93)
        Me.cmdDel.Name = "cmdDel"
        Me.cmdDel.Size = New System.Drawing.Size(84, 29)
        Me.cmdDel.TabIndex = 3
        Me.cmdDel.Text = "cmdDel"
        Me.cmdDel.UseVisualStyleBackColor = True
        '
        'cmdUp
        '
        Me.cmdUp.Location = New System.Drawing.Point(456, 128)
        Me.cmdUp.Name = "cmdUp"
        Me.cmdUp.Size = New System.Drawing.Size(84, 29)
        Me.cmdUp.TabIndex = 4
        Me.cmdUp.Text = "cmdUp"
        Me.cmdUp.UseVisualStyleBackColor = True
        '
        'cmdDown
        '
        Me.cmdDown.Location = New System.Drawing.Point(456, 163)
        Me.cmdDown.Name = "cmdDown"
        Me.cmdDown.Size = New System.Drawing.Size(84, 29)
        Me.cmdDown.TabIndex = 5
        Me.cmdDown.Text = "cmdDown"
        Me.cmdDown.UseVisualStyleBackColor = True
        '
        'dgvcPatternListColorView
        '
        Me.dgvcPatternListColorView.HeaderText = "PatternListColorView"
        Me.dgvcPatternListColorView.Name = "dgvcPatternListColorView"
        Me.dgvcPatternListColorView.ReadOnly = True
        Me.dgvcPatternListColorView.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.dgvcPatternListColorView.Width = 21
        '
        'dgvcPatternListName
        '
        Me.dgvcPatternListName.HeaderText = "PatternListName"
        Me.dgvcPatternListName.Name = "dgvcPatternListName"
        Me.dgvcPatternListName.ReadOnly = True
        Me.dgvcPatternListName.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.dgvcPatternListName.Width = 380
        '
        'frmEditPattern
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(96.0!, 96.0!)
        Me.CancelButton = Me.cmdCancel
        Me.ClientSize = New System.Drawing.Size(552, 272)
        Me.Controls.Add(Me.cmdDown)
        Me.Controls.Add(Me.cmdUp)
        Me.Controls.Add(Me.cmdDel)
        Me.Controls.Add(Me.cmdEdit)
        Me.Controls.Add(Me.cmdAdd)
        Me.Controls.Add(Me.cmdCancel)
        Me.Controls.Add(Me.dgvPattern)
        Me.Name = "frmEditPattern"
        Me.Text = "%PRODUCT_NAME% ‐ %HCP0001%"
        CType(Me.dgvPattern, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents dgvPattern As cmpDataGridView4List
    Friend WithEvents cmdCancel As cmpButtonCancel
    Friend WithEvents cmdAdd As System.Windows.Forms.Button
    Friend WithEvents cmdEdit As System.Windows.Forms.Button
    Friend WithEvents cmdDel As System.Windows.Forms.Button
    Friend WithEvents cmdUp As System.Windows.Forms.Button
    Friend WithEvents cmdDown As System.Windows.Forms.Button
    Friend WithEvents dgvcPatternListColorView As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents dgvcPatternListName As System.Windows.Forms.DataGridViewTextBoxColumn
End Class
