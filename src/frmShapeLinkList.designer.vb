<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmShapeLinkList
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
        Me.uctDiagramDDL = New BrideNo.uctDiagramDDL()
        Me.uctShapeDDL = New BrideNo.uctShapeDDL()
        Me.cmdCancel = New BrideNo.cmpButtonCancel()
        Me.dgvShapeLinkList = New BrideNo.cmpDataGridView4List()
        Me.dgvcLinkDiagramID = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.dgvcLinkShapeName = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.dgvcLinkShapeNo = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.dgvcLinkTarget = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.cmdDetail = New System.Windows.Forms.Button()
        Me.cmdExecLink = New System.Windows.Forms.Button()
        CType(Me.dgvShapeLinkList, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'uctDiagramDDL
        '
        Me.uctDiagramDDL.Location = New System.Drawing.Point(12, 3)
        Me.uctDiagramDDL.Name = "uctDiagramDDL"
        Me.uctDiagramDDL.Size = New System.Drawing.Size(467, 31)
        Me.uctDiagramDDL.TabIndex = 0
        '
        'uctShapeDDL
        '
        Me.uctShapeDDL.Location = New System.Drawing.Point(12, 40)
        Me.uctShapeDDL.Name = "uctShapeDDL"
        Me.uctShapeDDL.Size = New System.Drawing.Size(457, 33)
        Me.uctShapeDDL.TabIndex = 1
        '
        'cmdCancel
        '
        Me.cmdCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.cmdCancel.Location = New System.Drawing.Point(568, 369)
        Me.cmdCancel.Name = "cmdCancel"
        Me.cmdCancel.Size = New System.Drawing.Size(76, 32)
        Me.cmdCancel.TabIndex = 5
        Me.cmdCancel.Text = "Cancel"
        Me.cmdCancel.UseVisualStyleBackColor = True
        '
        'dgvShapeLinkList
        '
        Me.dgvShapeLinkList.AllowUserToAddRows = False
        Me.dgvShapeLinkList.AllowUserToDeleteRows = False
        Me.dgvShapeLinkList.AllowUserToResizeRows = False
        Me.dgvShapeLinkList.ColDataAlign = Nothing
        Me.dgvShapeLinkList.ColDataRowHeaderToolHeader = Nothing
        Me.dgvShapeLinkList.ColDataType = Nothing
        Me.dgvShapeLinkList.ColHeader = Nothing
        Me.dgvShapeLinkList.ColLength = Nothing
        Me.dgvShapeLinkList.ColMaxlength = Nothing
        Me.dgvShapeLinkList.ColName = Nothing
        Me.dgvShapeLinkList.ColReadOnly = Nothing
        DataGridViewCellStyle1.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle1.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle1.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        DataGridViewCellStyle1.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle1.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle1.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle1.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.dgvShapeLinkList.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle1
        Me.dgvShapeLinkList.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dgvShapeLinkList.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.dgvcLinkDiagramID, Me.dgvcLinkShapeName, Me.dgvcLinkShapeNo, Me.dgvcLinkTarget})
        Me.dgvShapeLinkList.ColVisible = Nothing
        DataGridViewCellStyle2.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle2.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle2.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        DataGridViewCellStyle2.ForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle2.SelectionBackColor = System.Drawing.Color.FromArgb(CType(CType(184, Byte), Integer), CType(CType(204, Byte), Integer), CType(CType(228, Byte), Integer))
        DataGridViewCellStyle2.SelectionForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle2.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.dgvShapeLinkList.DefaultCellStyle = DataGridViewCellStyle2
        Me.dgvShapeLinkList.dsBindingSource = Nothing
        Me.dgvShapeLinkList.dtTable = Nothing
        Me.dgvShapeLinkList.Location = New System.Drawing.Point(12, 88)
        Me.dgvShapeLinkList.MultiSelect = False
        Me.dgvShapeLinkList.Name = "dgvShapeLinkList"
        Me.dgvShapeLinkList.ReadOnly = True
        Me.dgvShapeLinkList.RowHeadersVisible = False
        Me.dgvShapeLinkList.RowTemplate.Height = 21
        Me.dgvShapeLinkList.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.dgvShapeLinkList.Size = New System.Drawing.Size(632, 275)
        Me.dgvShapeLinkList.StandardTab = True
        Me.dgvShapeLinkList.TabIndex = 2
        '
        'dgvcLinkDiagramID
        '
        Me.dgvcLinkDiagramID.HeaderText = "LinkDiagramID"
        Me.dgvcLinkDiagramID.Name = "dgvcLinkDiagramID"
        Me.dgvcLinkDiagramID.ReadOnly = True
        '
        'dgvcLinkShapeName
        '
        Me.dgvcLinkShapeName.HeaderText = "LinkShapeName"
        Me.dgvcLinkShapeName.Name = "dgvcLinkShapeName"
        Me.dgvcLinkShapeName.ReadOnly = True
        Me.dgvcLinkShapeName.Width = 120
        '
        'dgvcLinkShapeNo
        '
        Me.dgvcLinkShapeNo.HeaderText = "LinkShapeNo"
        Me.dgvcLinkShapeNo.Name = "dgvcLinkShapeNo"
        Me.dgvcLinkShapeNo.ReadOnly = True
        '
        'dgvcLinkTarget
        '
        Me.dgvcLinkTarget.HeaderText = "LinkTarget"
        Me.dgvcLinkTarget.Name = "dgvcLinkTarget"
        Me.dgvcLinkTarget.ReadOnly = True
        Me.dgvcLinkTarget.Width = 300
        '
        'cmdDetail
        '
        Me.cmdDetail.Location = New System.Drawing.Point(124, 369)
        Me.cmdDetail.Name = "cmdDetail"
        Me.cmdDetail.Size = New System.Drawing.Size(76, 32)
        Me.cmdDetail.TabIndex = 4
        Me.cmdDetail.Text = "Detail"
        Me.cmdDetail.UseVisualStyleBackColor = True
        '
        'cmdExecLink
        '
        Me.cmdExecLink.Location = New System.Drawing.Point(12, 369)
        Me.cmdExecLink.Name = "cmdExecLink"
        Me.cmdExecLink.Size = New System.Drawing.Size(106, 32)
        Me.cmdExecLink.TabIndex = 3
        Me.cmdExecLink.Text = "ExecLink"
        Me.cmdExecLink.UseVisualStyleBackColor = True
        '
        'frmShapeLinkList
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(96.0!, 96.0!)
        Me.CancelButton = Me.cmdCancel
        Me.ClientSize = New System.Drawing.Size(656, 404)
        Me.Controls.Add(Me.cmdExecLink)
        Me.Controls.Add(Me.cmdDetail)
        Me.Controls.Add(Me.dgvShapeLinkList)
        Me.Controls.Add(Me.cmdCancel)
        Me.Controls.Add(Me.uctShapeDDL)
        Me.Controls.Add(Me.uctDiagramDDL)
        Me.Name = "frmShapeLinkList"
        Me.Text = "%PRODUCT_NAME% - 外部リンク情報一覧"
        CType(Me.dgvShapeLinkList, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents uctDiagramDDL As uctDiagramDDL
    Friend WithEvents uctShapeDDL As uctShapeDDL
    Friend WithEvents cmdCancel As cmpButtonCancel
    Friend WithEvents dgvShapeLinkList As cmpDataGridView4List
    Friend WithEvents cmdDetail As System.Windows.Forms.Button
    Friend WithEvents cmdExecLink As System.Windows.Forms.Button
    Friend WithEvents dgvcLinkDiagramID As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents dgvcLinkShapeName As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents dgvcLinkShapeNo As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents dgvcLinkTarget As System.Windows.Forms.DataGridViewTextBoxColumn
End Class
