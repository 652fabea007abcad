<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Class frmCheckConsistencyList
    Inherits cmpFormBase
    'フォームがコンポーネントの一覧をクリーンアップするために dispose をオーバーライドします。
    <System.Diagnostics.DebuggerNonUserCode()>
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
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        Dim DataGridViewCellStyle10 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle11 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Me.cmdCancel = New BrideNo.cmpButtonCancel()
        Me.cmdDetail = New System.Windows.Forms.Button()
        Me.dgvCheckErrorList = New BrideNo.cmpDataGridView4List()
        Me.dgvcCheckErrorListDiagramID = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.dgvcCheckErrorListShapeTypeName = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.dgvcCheckErrorListShapeNo = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.dgvcCheckErrorListErrorInfo = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.cmdReCheck = New System.Windows.Forms.Button()
        CType(Me.dgvCheckErrorList, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'cmdCancel
        '
        Me.cmdCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.cmdCancel.Location = New System.Drawing.Point(582, 308)
        Me.cmdCancel.Name = "cmdCancel"
        Me.cmdCancel.Size = New System.Drawing.Size(76, 32)
        Me.cmdCancel.TabIndex = 2
        Me.cmdCancel.Text = "cmdCancel"
        Me.cmdCancel.UseVisualStyleBackColor = True
        '
        'cmdDetail
        '
        Me.cmdDetail.Location = New System.Drawing.Point(37, 308)
        Me.cmdDetail.Name = "cmdDetail"
        Me.cmdDetail.Size = New System.Drawing.Size(76, 32)
        Me.cmdDetail.TabIndex = 1
        Me.cmdDetail.Text = "cmdDetail"
        Me.cmdDetail.UseVisualStyleBackColor = True
        '
        'dgvCheckErrorList
        '
        Me.dgvCheckErrorList.AllowUserToAddRows = False
        Me.dgvCheckErrorList.AllowUserToDeleteRows = False
        Me.dgvCheckErrorList.AllowUserToResizeRows = False
        Me.dgvCheckErrorList.ColDataAlign = Nothing
        Me.dgvCheckErrorList.ColDataRowHeaderToolHeader = Nothing
        Me.dgvCheckErrorList.ColDataType = Nothing
        Me.dgvCheckErrorList.ColHeader = Nothing
        Me.dgvCheckErrorList.ColLength = Nothing
        Me.dgvCheckErrorList.ColMaxlength = Nothing
        Me.dgvCheckErrorList.ColName = Nothing
        Me.dgvCheckErrorList.ColReadOnly = Nothing
        DataGridViewCellStyle10.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle10.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle10.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        DataGridViewCellStyle10.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle10.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle10.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle10.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.dgvCheckErrorList.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle10
        Me.dgvCheckErrorList.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dgvCheckErrorList.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.dgvcCheckErrorListDiagramID, Me.dgvcCheckErrorListShapeTypeName, Me.dgvcCheckErrorListShapeNo, Me.dgvcCheckErrorListErrorInfo})
        Me.dgvCheckErrorList.ColVisible = Nothing
        DataGridViewCellStyle11.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle11.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle11.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        DataGridViewCellStyle11.ForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle11.SelectionBackColor = System.Drawing.Color.FromArgb(CType(CType(184, Byte), Integer), CType(CType(204, Byte), Integer), CType(CType(228, Byte), Integer))
        DataGridViewCellStyle11.SelectionForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle11.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.dgvCheckErrorList.DefaultCellStyle = DataGridViewCellStyle11
        Me.dgvCheckErrorList.dsBindingSource = Nothing
        Me.dgvCheckErrorList.dtTable = Nothing
        Me.dgvCheckErrorList.Location = New System.Drawing.Point(37, 33)
        Me.dgvCheckErrorList.MultiSelect = False
        Me.dgvCheckErrorList.Name = "dgvCheckErrorList"
        Me.dgvCheckErrorList.ReadOnly = True
        Me.dgvCheckErrorList.RowHeadersVisible = False
        Me.dgvCheckErrorList.RowTemplate.Height = 21
        Me.dgvCheckErrorList.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.dgvCheckErrorList.Size = New System.Drawing.Size(620, 269)
        Me.dgvCheckErrorList.StandardTab = True
        Me.dgvCheckErrorList.TabIndex = 0
        '
        'dgvcCheckErrorListDiagramID
        '
        Me.dgvcCheckErrorListDiagramID.HeaderText = "CheckErrorListDiagramID"
        Me.dgvcCheckErrorListDiagramID.Name = "dgvcCheckErrorListDiagramID"
        Me.dgvcCheckErrorListDiagramID.ReadOnly = True
        '
        'dgvcCheckErrorListShapeTypeName
        '
        Me.dgvcCheckErrorListShapeTypeName.HeaderText = "CheckErrorListShapeTypeName"
        Me.dgvcCheckErrorListShapeTypeName.Name = "dgvcCheckErrorListShapeTypeName"
        Me.dgvcCheckErrorListShapeTypeName.ReadOnly = True
        '
        'dgvcCheckErrorListShapeNo
        '
        Me.dgvcCheckErrorListShapeNo.HeaderText = "CheckErrorListShapeNo"
        Me.dgvcCheckErrorListShapeNo.Name = "dgvcCheckErrorListShapeNo"
        Me.dgvcCheckErrorListShapeNo.ReadOnly = True
        '
        'dgvcCheckErrorListErrorInfo
        '
        Me.dgvcCheckErrorListErrorInfo.HeaderText = "CheckErrorListErrorInfo"
        Me.dgvcCheckErrorListErrorInfo.Name = "dgvcCheckErrorListErrorInfo"
        Me.dgvcCheckErrorListErrorInfo.ReadOnly = True
        Me.dgvcCheckErrorListErrorInfo.Width = 300
        '
        'cmdReCheck
        '
        Me.cmdReCheck.Location = New System.Drawing.Point(119, 308)
        Me.cmdReCheck.Name = "cmdReCheck"
        Me.cmdReCheck.Size = New System.Drawing.Size(76, 32)
        Me.cmdReCheck.TabIndex = 3
        Me.cmdReCheck.Text = "cmdReCheck"
        Me.cmdReCheck.UseVisualStyleBackColor = True
        '
        'frmCheckConsistencyList
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(96.0!, 96.0!)
        Me.CancelButton = Me.cmdCancel
        Me.ClientSize = New System.Drawing.Size(686, 352)
        Me.Controls.Add(Me.cmdReCheck)
        Me.Controls.Add(Me.cmdCancel)
        Me.Controls.Add(Me.cmdDetail)
        Me.Controls.Add(Me.dgvCheckErrorList)
        Me.Name = "frmCheckConsistencyList"
        Me.Text = "%PRODUCT_NAME% - 整合性チェック一覧"
        CType(Me.dgvCheckErrorList, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents cmdCancel As cmpButtonCancel
    Friend WithEvents cmdDetail As Button
    Friend WithEvents dgvCheckErrorList As cmpDataGridView4List
    Friend WithEvents dgvcCheckErrorListDiagramID As DataGridViewTextBoxColumn
    Friend WithEvents dgvcCheckErrorListShapeTypeName As DataGridViewTextBoxColumn
    Friend WithEvents dgvcCheckErrorListShapeNo As DataGridViewTextBoxColumn
    Friend WithEvents dgvcCheckErrorListErrorInfo As DataGridViewTextBoxColumn
    Friend WithEvents cmdReCheck As Button
End Class
