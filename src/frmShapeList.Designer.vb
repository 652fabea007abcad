<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Class frmShapeList
    Inherits BrideNo.cmpFormBase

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
        Dim DataGridViewCellStyle6 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle5 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Me.dgvShapeList = New BrideNo.cmpDataGridView4List()
        Me.dgvcShapeListDiagramID = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.dgvcShapeListShapeTypeName = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.dgvcShapeListShapeNo = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.dgvcShapeListShapeInfo = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.cmdDetail = New System.Windows.Forms.Button()
        Me.uctShapeDDL = New BrideNo.uctShapeDDL()
        Me.uctDiagramDDL = New BrideNo.uctDiagramDDL()
        Me.fraQueryCondition = New System.Windows.Forms.GroupBox()
        Me.cmdQuery = New System.Windows.Forms.Button()
        Me.uctItemAndItemListDDL = New BrideNo.uctItemAndItemListDDL()
        Me.cmdCancel = New BrideNo.cmpButtonCancel()
        CType(Me.dgvShapeList, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.fraQueryCondition.SuspendLayout()
        Me.SuspendLayout()
        '
        'dgvShapeList
        '
        Me.dgvShapeList.AllowUserToAddRows = False
        Me.dgvShapeList.AllowUserToDeleteRows = False
        Me.dgvShapeList.AllowUserToResizeRows = False
        Me.dgvShapeList.ColDataAlign = Nothing
        Me.dgvShapeList.ColDataRowHeaderToolHeader = Nothing
        Me.dgvShapeList.ColDataType = Nothing
        Me.dgvShapeList.ColHeader = Nothing
        Me.dgvShapeList.ColLength = Nothing
        Me.dgvShapeList.ColMaxlength = Nothing
        Me.dgvShapeList.ColName = Nothing
        Me.dgvShapeList.ColReadOnly = Nothing
        DataGridViewCellStyle6.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle6.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle6.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        DataGridViewCellStyle6.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle6.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle6.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle6.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.dgvShapeList.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle6
        Me.dgvShapeList.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dgvShapeList.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.dgvcShapeListDiagramID, Me.dgvcShapeListShapeTypeName, Me.dgvcShapeListShapeNo, Me.dgvcShapeListShapeInfo})
        Me.dgvShapeList.ColVisible = Nothing
        DataGridViewCellStyle5.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle5.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle5.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        DataGridViewCellStyle5.ForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle5.SelectionBackColor = System.Drawing.Color.FromArgb(CType(CType(184, Byte), Integer), CType(CType(204, Byte), Integer), CType(CType(228, Byte), Integer))
        DataGridViewCellStyle5.SelectionForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle5.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.dgvShapeList.DefaultCellStyle = DataGridViewCellStyle5
        Me.dgvShapeList.dsBindingSource = Nothing
        Me.dgvShapeList.dtTable = Nothing
        Me.dgvShapeList.Location = New System.Drawing.Point(12, 172)
        Me.dgvShapeList.MultiSelect = False
        Me.dgvShapeList.Name = "dgvShapeList"
        Me.dgvShapeList.ReadOnly = True
        Me.dgvShapeList.RowHeadersVisible = False
        Me.dgvShapeList.RowTemplate.Height = 21
        Me.dgvShapeList.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.dgvShapeList.Size = New System.Drawing.Size(620, 269)
        Me.dgvShapeList.StandardTab = True
        Me.dgvShapeList.TabIndex = 3
        '
        'dgvcShapeListDiagramID
        '
        Me.dgvcShapeListDiagramID.HeaderText = "ShapeListDiagramID"
        Me.dgvcShapeListDiagramID.Name = "dgvcShapeListDiagramID"
        Me.dgvcShapeListDiagramID.ReadOnly = True
        '
        'dgvcShapeListShapeTypeName
        '
        Me.dgvcShapeListShapeTypeName.HeaderText = "ShapeListShapeTypeName"
        Me.dgvcShapeListShapeTypeName.Name = "dgvcShapeListShapeTypeName"
        Me.dgvcShapeListShapeTypeName.ReadOnly = True
        '
        'dgvcShapeListShapeNo
        '
        Me.dgvcShapeListShapeNo.HeaderText = "ShapeListShapeNo"
        Me.dgvcShapeListShapeNo.Name = "dgvcShapeListShapeNo"
        Me.dgvcShapeListShapeNo.ReadOnly = True
        '
        'dgvcShapeListShapeInfo
        '
        Me.dgvcShapeListShapeInfo.HeaderText = "ShapeListShapeInfo"
        Me.dgvcShapeListShapeInfo.Name = "dgvcShapeListShapeInfo"
        Me.dgvcShapeListShapeInfo.ReadOnly = True
        Me.dgvcShapeListShapeInfo.Width = 300
        '
        'cmdDetail
        '
        Me.cmdDetail.Location = New System.Drawing.Point(12, 447)
        Me.cmdDetail.Name = "cmdDetail"
        Me.cmdDetail.Size = New System.Drawing.Size(76, 32)
        Me.cmdDetail.TabIndex = 4
        Me.cmdDetail.Text = "cmdDetail"
        Me.cmdDetail.UseVisualStyleBackColor = True
        '
        'uctShapeDDL
        '
        Me.uctShapeDDL.Location = New System.Drawing.Point(14, 49)
        Me.uctShapeDDL.Name = "uctShapeDDL"
        Me.uctShapeDDL.Size = New System.Drawing.Size(464, 31)
        Me.uctShapeDDL.TabIndex = 1
        '
        'uctDiagramDDL
        '
        Me.uctDiagramDDL.Location = New System.Drawing.Point(15, 10)
        Me.uctDiagramDDL.Name = "uctDiagramDDL"
        Me.uctDiagramDDL.Size = New System.Drawing.Size(442, 39)
        Me.uctDiagramDDL.TabIndex = 0
        '
        'fraQueryCondition
        '
        Me.fraQueryCondition.Controls.Add(Me.cmdQuery)
        Me.fraQueryCondition.Controls.Add(Me.uctItemAndItemListDDL)
        Me.fraQueryCondition.Location = New System.Drawing.Point(12, 92)
        Me.fraQueryCondition.Name = "fraQueryCondition"
        Me.fraQueryCondition.Size = New System.Drawing.Size(620, 61)
        Me.fraQueryCondition.TabIndex = 2
        Me.fraQueryCondition.TabStop = False
        Me.fraQueryCondition.Text = "QueryCondition"
        '
        'cmdQuery
        '
        Me.cmdQuery.Location = New System.Drawing.Point(534, 18)
        Me.cmdQuery.Name = "cmdQuery"
        Me.cmdQuery.Size = New System.Drawing.Size(76, 32)
        Me.cmdQuery.TabIndex = 2
        Me.cmdQuery.Text = "Query"
        Me.cmdQuery.UseVisualStyleBackColor = True
        '
        'uctItemAndItemListDDL
        '
        Me.uctItemAndItemListDDL.Location = New System.Drawing.Point(2, 21)
        Me.uctItemAndItemListDDL.Name = "uctItemAndItemListDDL"
        Me.uctItemAndItemListDDL.Size = New System.Drawing.Size(526, 27)
        Me.uctItemAndItemListDDL.TabIndex = 0
        Me.uctItemAndItemListDDL.TargetShapeRecord = Nothing
        '
        'cmdCancel
        '
        Me.cmdCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.cmdCancel.Location = New System.Drawing.Point(557, 447)
        Me.cmdCancel.Name = "cmdCancel"
        Me.cmdCancel.Size = New System.Drawing.Size(76, 32)
        Me.cmdCancel.TabIndex = 5
        Me.cmdCancel.Text = "cmdCancel"
        Me.cmdCancel.UseVisualStyleBackColor = True
        '
        'frmShapeList
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(96.0!, 96.0!)
        Me.CancelButton = Me.cmdCancel
        Me.ClientSize = New System.Drawing.Size(645, 483)
        Me.Controls.Add(Me.cmdCancel)
        Me.Controls.Add(Me.fraQueryCondition)
        Me.Controls.Add(Me.uctDiagramDDL)
        Me.Controls.Add(Me.uctShapeDDL)
        Me.Controls.Add(Me.cmdDetail)
        Me.Controls.Add(Me.dgvShapeList)
        Me.Name = "frmShapeList"
        Me.Text = "%PRODUCT_NAME% - 図形情報一覧"
        CType(Me.dgvShapeList, System.ComponentModel.ISupportInitialize).EndInit()
        Me.fraQueryCondition.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents cmdDetail As Button
    Friend WithEvents uctShapeDDL As BrideNo.uctShapeDDL
    Friend WithEvents uctDiagramDDL As BrideNo.uctDiagramDDL
    Friend WithEvents fraQueryCondition As GroupBox
    Friend WithEvents uctItemAndItemListDDL As BrideNo.uctItemAndItemListDDL
    Friend WithEvents dgvcShapeListDiagramID As DataGridViewTextBoxColumn
    Friend WithEvents dgvcShapeListShapeTypeName As DataGridViewTextBoxColumn
    Friend WithEvents dgvcShapeListShapeNo As DataGridViewTextBoxColumn
    Friend WithEvents dgvcShapeListShapeInfo As DataGridViewTextBoxColumn
    Friend WithEvents cmdCancel As cmpButtonCancel
    Friend WithEvents cmdQuery As Button
    Friend WithEvents dgvShapeList As cmpDataGridView4List
End Class
