<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmTargetSourceList
    Inherits BrideNo.cmpFormBase

    'フォームがコンポーネントの一覧をクリーンアップするために dispose をオーバーライドします。
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Windows フォーム デザイナで必要です。
    Private components As System.ComponentModel.IContainer

    'メモ: 以下のプロシージャは Windows フォーム デザイナで必要です。
    'Windows フォーム デザイナを使用して変更できます。  
    'コード エディタを使って変更しないでください。
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim DataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle2 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Me.dgvTargetSourceList = New BrideNo.cmpDataGridView4List()
        Me.dgvcDiagramInfo = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.dgvcSourceShapeInfo = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.cmdCancel = New BrideNo.cmpButtonCancel()
        Me.cmdDetail = New System.Windows.Forms.Button()
        CType(Me.dgvTargetSourceList, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'dgvTargetSourceList
        '
        Me.dgvTargetSourceList.AllowUserToAddRows = False
        Me.dgvTargetSourceList.AllowUserToDeleteRows = False
        Me.dgvTargetSourceList.AllowUserToResizeRows = False
        Me.dgvTargetSourceList.ColDataAlign = Nothing
        Me.dgvTargetSourceList.ColDataRowHeaderToolHeader = Nothing
        Me.dgvTargetSourceList.ColDataType = Nothing
        Me.dgvTargetSourceList.ColHeader = Nothing
        Me.dgvTargetSourceList.ColLength = Nothing
        Me.dgvTargetSourceList.ColMaxlength = Nothing
        Me.dgvTargetSourceList.ColName = Nothing
        Me.dgvTargetSourceList.ColReadOnly = Nothing
        DataGridViewCellStyle1.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle1.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle1.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        DataGridViewCellStyle1.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle1.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle1.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle1.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.dgvTargetSourceList.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle1
        Me.dgvTargetSourceList.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dgvTargetSourceList.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.dgvcDiagramInfo, Me.dgvcSourceShapeInfo})
        Me.dgvTargetSourceList.ColVisible = Nothing
        DataGridViewCellStyle2.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle2.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle2.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        DataGridViewCellStyle2.ForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle2.SelectionBackColor = System.Drawing.Color.FromArgb(CType(CType(184, Byte), Integer), CType(CType(204, Byte), Integer), CType(CType(228, Byte), Integer))
        DataGridViewCellStyle2.SelectionForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle2.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.dgvTargetSourceList.DefaultCellStyle = DataGridViewCellStyle2
        Me.dgvTargetSourceList.dsBindingSource = Nothing
        Me.dgvTargetSourceList.dtTable = Nothing
        Me.dgvTargetSourceList.Location = New System.Drawing.Point(12, 12)
        Me.dgvTargetSourceList.MultiSelect = False
        Me.dgvTargetSourceList.Name = "dgvTargetSourceList"
        Me.dgvTargetSourceList.ReadOnly = True
        Me.dgvTargetSourceList.RowHeadersVisible = False
        Me.dgvTargetSourceList.RowTemplate.Height = 21
        Me.dgvTargetSourceList.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.dgvTargetSourceList.Size = New System.Drawing.Size(607, 269)
        Me.dgvTargetSourceList.StandardTab = True
        Me.dgvTargetSourceList.TabIndex = 0
        '
        'dgvcDiagramInfo
        '
        Me.dgvcDiagramInfo.HeaderText = "DiagramInfo"
        Me.dgvcDiagramInfo.Name = "dgvcDiagramInfo"
        Me.dgvcDiagramInfo.ReadOnly = True
        Me.dgvcDiagramInfo.Width = 300
        '
        'dgvcSourceShapeInfo
        '
        Me.dgvcSourceShapeInfo.HeaderText = "SourceShapeInfo"
        Me.dgvcSourceShapeInfo.Name = "dgvcSourceShapeInfo"
        Me.dgvcSourceShapeInfo.ReadOnly = True
        Me.dgvcSourceShapeInfo.Width = 300
        '
        'cmdCancel
        '
        Me.cmdCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.cmdCancel.Location = New System.Drawing.Point(543, 287)
        Me.cmdCancel.Name = "cmdCancel"
        Me.cmdCancel.Size = New System.Drawing.Size(76, 32)
        Me.cmdCancel.TabIndex = 2
        Me.cmdCancel.Text = "cmdCancel"
        Me.cmdCancel.UseVisualStyleBackColor = True
        '
        'cmdDetail
        '
        Me.cmdDetail.Location = New System.Drawing.Point(12, 287)
        Me.cmdDetail.Name = "cmdDetail"
        Me.cmdDetail.Size = New System.Drawing.Size(76, 32)
        Me.cmdDetail.TabIndex = 1
        Me.cmdDetail.Text = "cmdDetail"
        Me.cmdDetail.UseVisualStyleBackColor = True
        '
        'frmTargetSourceList
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(96.0!, 96.0!)
        Me.CancelButton = Me.cmdCancel
        Me.ClientSize = New System.Drawing.Size(630, 324)
        Me.Controls.Add(Me.cmdDetail)
        Me.Controls.Add(Me.cmdCancel)
        Me.Controls.Add(Me.dgvTargetSourceList)
        Me.Name = "frmTargetSourceList"
        CType(Me.dgvTargetSourceList, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents dgvTargetSourceList As cmpDataGridView4List
    Friend WithEvents cmdCancel As cmpButtonCancel
    Friend WithEvents dgvcDiagramInfo As DataGridViewTextBoxColumn
    Friend WithEvents dgvcSourceShapeInfo As DataGridViewTextBoxColumn
    Friend WithEvents cmdDetail As Button
End Class
