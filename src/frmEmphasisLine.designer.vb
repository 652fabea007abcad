<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmEmphasisLine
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
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim DataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle2 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle3 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Me.cmdCancel = New BrideNo.cmpButtonCancel()
        Me.cmdOk = New System.Windows.Forms.Button()
        Me.dgvEmphasisLine = New BrideNo.cmpDataGridView4List()
        Me.dgvcEmphasisLineCheck = New System.Windows.Forms.DataGridViewCheckBoxColumn()
        Me.dgvcEmphasisLineCheckOrder = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.dgvcEmphasisLineColorView = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.dgvcEmphasisLineName = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.cmdApply = New System.Windows.Forms.Button()
        Me.cmdInit = New System.Windows.Forms.Button()
        Me.chkPatternDisplay = New System.Windows.Forms.CheckBox()
        Me.lblEmphasisLineNotice = New System.Windows.Forms.Label()
        CType(Me.dgvEmphasisLine, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'cmdCancel
        '
        Me.cmdCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.cmdCancel.Location = New System.Drawing.Point(423, 285)
        Me.cmdCancel.Name = "cmdCancel"
        Me.cmdCancel.Size = New System.Drawing.Size(84, 29)
        Me.cmdCancel.TabIndex = 4
        Me.cmdCancel.Text = "Cancel"
        Me.cmdCancel.UseVisualStyleBackColor = True
        '
        'cmdOk
        '
        Me.cmdOk.Location = New System.Drawing.Point(333, 285)
        Me.cmdOk.Name = "cmdOk"
        Me.cmdOk.Size = New System.Drawing.Size(84, 29)
        Me.cmdOk.TabIndex = 3
        Me.cmdOk.Text = "cmdOK"
        Me.cmdOk.UseVisualStyleBackColor = True
        '
        'dgvEmphasisLine
        '
        Me.dgvEmphasisLine.AllowUserToAddRows = False
        Me.dgvEmphasisLine.AllowUserToDeleteRows = False
        Me.dgvEmphasisLine.AllowUserToResizeRows = False
        Me.dgvEmphasisLine.ColDataAlign = Nothing
        Me.dgvEmphasisLine.ColDataRowHeaderToolHeader = Nothing
        Me.dgvEmphasisLine.ColDataType = Nothing
        Me.dgvEmphasisLine.ColHeader = Nothing
        Me.dgvEmphasisLine.ColLength = Nothing
        Me.dgvEmphasisLine.ColMaxlength = Nothing
        Me.dgvEmphasisLine.ColName = Nothing
        Me.dgvEmphasisLine.ColReadOnly = Nothing
        DataGridViewCellStyle1.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle1.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle1.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        DataGridViewCellStyle1.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle1.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle1.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle1.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.dgvEmphasisLine.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle1
        Me.dgvEmphasisLine.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dgvEmphasisLine.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.dgvcEmphasisLineCheck, Me.dgvcEmphasisLineCheckOrder, Me.dgvcEmphasisLineColorView, Me.dgvcEmphasisLineName})
        Me.dgvEmphasisLine.ColVisible = Nothing
        DataGridViewCellStyle2.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle2.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle2.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        DataGridViewCellStyle2.ForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle2.SelectionBackColor = System.Drawing.Color.FromArgb(CType(CType(184, Byte), Integer), CType(CType(204, Byte), Integer), CType(CType(228, Byte), Integer))
        DataGridViewCellStyle2.SelectionForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle2.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.dgvEmphasisLine.DefaultCellStyle = DataGridViewCellStyle2
        Me.dgvEmphasisLine.dsBindingSource = Nothing
        Me.dgvEmphasisLine.dtTable = Nothing
        Me.dgvEmphasisLine.Location = New System.Drawing.Point(22, 23)
        Me.dgvEmphasisLine.MultiSelect = False
        Me.dgvEmphasisLine.Name = "dgvEmphasisLine"
        Me.dgvEmphasisLine.ReadOnly = True
        Me.dgvEmphasisLine.RowHeadersVisible = False
        Me.dgvEmphasisLine.RowTemplate.Height = 21
        Me.dgvEmphasisLine.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.dgvEmphasisLine.Size = New System.Drawing.Size(485, 228)
        Me.dgvEmphasisLine.StandardTab = True
        Me.dgvEmphasisLine.TabIndex = 0
        '
        'dgvcEmphasisLineCheck
        '
        Me.dgvcEmphasisLineCheck.HeaderText = ""
        Me.dgvcEmphasisLineCheck.Name = "dgvcEmphasisLineCheck"
        Me.dgvcEmphasisLineCheck.ReadOnly = True
        Me.dgvcEmphasisLineCheck.Width = 30
        '
        'dgvcEmphasisLineCheckOrder
        '
        DataGridViewCellStyle3.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.dgvcEmphasisLineCheckOrder.DefaultCellStyle = DataGridViewCellStyle3
        Me.dgvcEmphasisLineCheckOrder.HeaderText = "EmphasisLineCheckOrder"
        Me.dgvcEmphasisLineCheckOrder.Name = "dgvcEmphasisLineCheckOrder"
        Me.dgvcEmphasisLineCheckOrder.ReadOnly = True
        Me.dgvcEmphasisLineCheckOrder.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.dgvcEmphasisLineCheckOrder.Width = 50
        '
        'dgvcEmphasisLineColorView
        '
        Me.dgvcEmphasisLineColorView.HeaderText = "EmphasisLineColorView"
        Me.dgvcEmphasisLineColorView.Name = "dgvcEmphasisLineColorView"
        Me.dgvcEmphasisLineColorView.ReadOnly = True
        Me.dgvcEmphasisLineColorView.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.dgvcEmphasisLineColorView.Width = 21
        '
        'dgvcEmphasisLineName
        '
        Me.dgvcEmphasisLineName.HeaderText = "EmphasisLineName"
        Me.dgvcEmphasisLineName.Name = "dgvcEmphasisLineName"
        Me.dgvcEmphasisLineName.ReadOnly = True
        Me.dgvcEmphasisLineName.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.dgvcEmphasisLineName.Width = 380
        '
        'cmdApply
        '
        Me.cmdApply.Location = New System.Drawing.Point(22, 285)
        Me.cmdApply.Name = "cmdApply"
        Me.cmdApply.Size = New System.Drawing.Size(84, 29)
        Me.cmdApply.TabIndex = 1
        Me.cmdApply.Text = "cmdApply"
        Me.cmdApply.UseVisualStyleBackColor = True
        '
        'cmdInit
        '
        Me.cmdInit.Location = New System.Drawing.Point(112, 285)
        Me.cmdInit.Name = "cmdInit"
        Me.cmdInit.Size = New System.Drawing.Size(84, 29)
        Me.cmdInit.TabIndex = 2
        Me.cmdInit.Text = "cmdInit"
        Me.cmdInit.UseVisualStyleBackColor = True
        '
        'chkPatternDisplay
        '
        Me.chkPatternDisplay.AutoSize = True
        Me.chkPatternDisplay.Location = New System.Drawing.Point(24, 262)
        Me.chkPatternDisplay.Margin = New System.Windows.Forms.Padding(2)
        Me.chkPatternDisplay.Name = "chkPatternDisplay"
        Me.chkPatternDisplay.Size = New System.Drawing.Size(117, 16)
        Me.chkPatternDisplay.TabIndex = 5
        Me.chkPatternDisplay.Text = "chkPatternDisplay"
        Me.chkPatternDisplay.UseVisualStyleBackColor = True
        '
        'lblEmphasisLineNotice
        '
        Me.lblEmphasisLineNotice.Location = New System.Drawing.Point(165, 262)
        Me.lblEmphasisLineNotice.Name = "lblEmphasisLineNotice"
        Me.lblEmphasisLineNotice.Size = New System.Drawing.Size(342, 16)
        Me.lblEmphasisLineNotice.TabIndex = 6
        Me.lblEmphasisLineNotice.Text = "lblEmphasisLineNotice"
        Me.lblEmphasisLineNotice.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'frmEmphasisLine
        '
        Me.AcceptButton = Me.cmdOk
        Me.AutoScaleDimensions = New System.Drawing.SizeF(96.0!, 96.0!)
        Me.CancelButton = Me.cmdCancel
        Me.ClientSize = New System.Drawing.Size(529, 323)
        Me.Controls.Add(Me.lblEmphasisLineNotice)
        Me.Controls.Add(Me.chkPatternDisplay)
        Me.Controls.Add(Me.cmdInit)
        Me.Controls.Add(Me.cmdApply)
        Me.Controls.Add(Me.dgvEmphasisLine)
        Me.Controls.Add(Me.cmdCancel)
        Me.Controls.Add(Me.cmdOk)
        Me.KeyPreview = True
        Me.Margin = New System.Windows.Forms.Padding(4)
        Me.Name = "frmEmphasisLine"
        Me.Text = "%PRODUCT_NAME% - %HCP0003%"
        CType(Me.dgvEmphasisLine, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents cmdCancel As BrideNo.cmpButtonCancel
    Friend WithEvents cmdOk As System.Windows.Forms.Button
    Friend WithEvents dgvEmphasisLine As BrideNo.cmpDataGridView4List
    Friend WithEvents cmdApply As System.Windows.Forms.Button
    Friend WithEvents cmdInit As System.Windows.Forms.Button
    Friend WithEvents chkPatternDisplay As System.Windows.Forms.CheckBox
    Friend WithEvents dgvcEmphasisLineCheck As DataGridViewCheckBoxColumn
    Friend WithEvents dgvcEmphasisLineCheckOrder As DataGridViewTextBoxColumn
    Friend WithEvents dgvcEmphasisLineColorView As DataGridViewTextBoxColumn
    Friend WithEvents dgvcEmphasisLineName As DataGridViewTextBoxColumn
    Friend WithEvents lblEmphasisLineNotice As Label
End Class
