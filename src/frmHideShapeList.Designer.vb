<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmHideShapeList
    Inherits cmpFormBase

    'Form はコンポーネントの一覧をクリーンアップするために dispose をオーバーライドします。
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
        Me.dgvShapeList = New BrideNo.cmpDataGridView4List()
        Me.dgvcChecked = New System.Windows.Forms.DataGridViewCheckBoxColumn()
        Me.dgvcShapeNameLst = New System.Windows.Forms.DataGridViewTextBoxColumn()
        CType(Me.dgvShapeList, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'cmdCancel
        '
        Me.cmdCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.cmdCancel.Location = New System.Drawing.Point(405, 290)
        Me.cmdCancel.Name = "cmdCancel"
        Me.cmdCancel.Size = New System.Drawing.Size(84, 29)
        Me.cmdCancel.TabIndex = 2
        Me.cmdCancel.Text = "Cancel"
        Me.cmdCancel.UseVisualStyleBackColor = True
        '
        'cmdOk
        '
        Me.cmdOk.Location = New System.Drawing.Point(315, 290)
        Me.cmdOk.Name = "cmdOk"
        Me.cmdOk.Size = New System.Drawing.Size(84, 29)
        Me.cmdOk.TabIndex = 1
        Me.cmdOk.Text = "OK"
        Me.cmdOk.UseVisualStyleBackColor = True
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
        DataGridViewCellStyle1.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle1.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle1.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        DataGridViewCellStyle1.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle1.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle1.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle1.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.dgvShapeList.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle1
        Me.dgvShapeList.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dgvShapeList.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.dgvcChecked, Me.dgvcShapeNameLst})
        Me.dgvShapeList.ColVisible = Nothing
        DataGridViewCellStyle2.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle2.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle2.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        DataGridViewCellStyle2.ForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle2.SelectionBackColor = System.Drawing.Color.FromArgb(CType(CType(184, Byte), Integer), CType(CType(204, Byte), Integer), CType(CType(228, Byte), Integer))
        DataGridViewCellStyle2.SelectionForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle2.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.dgvShapeList.DefaultCellStyle = DataGridViewCellStyle2
        Me.dgvShapeList.dsBindingSource = Nothing
        Me.dgvShapeList.dtTable = Nothing
        Me.dgvShapeList.Location = New System.Drawing.Point(12, 12)
        Me.dgvShapeList.MultiSelect = False
        Me.dgvShapeList.Name = "dgvShapeList"
        Me.dgvShapeList.ReadOnly = False
        Me.dgvShapeList.RowHeadersVisible = False
        Me.dgvShapeList.RowTemplate.Height = 21
        Me.dgvShapeList.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.dgvShapeList.Size = New System.Drawing.Size(477, 272)
        Me.dgvShapeList.StandardTab = True
        Me.dgvShapeList.TabIndex = 0
        '
        'dgvcChecked
        '
        Me.dgvcChecked.HeaderText = ""
        Me.dgvcChecked.Name = "dgvcChecked"
        Me.dgvcChecked.ReadOnly = False
        Me.dgvcChecked.Width = 30
        '
        'dgvcShapeNameLst
        '
        Me.dgvcShapeNameLst.HeaderText = "ShapeName"
        Me.dgvcShapeNameLst.Name = "dgvcShapeNameLst"
        Me.dgvcShapeNameLst.ReadOnly = True
        Me.dgvcShapeNameLst.Width = 280
        '
        'frmHideShapeList
        '
        Me.AcceptButton = Me.cmdOk
        Me.AutoScaleDimensions = New System.Drawing.SizeF(96.0!, 96.0!)
        Me.CancelButton = Me.cmdCancel
        Me.ClientSize = New System.Drawing.Size(500, 325)
        Me.Controls.Add(Me.cmdCancel)
        Me.Controls.Add(Me.cmdOk)
        Me.Controls.Add(Me.dgvShapeList)
        Me.Name = "frmHideShapeList"
        Me.Text = "%PRODUCT_NAME% - Hide shapes"
        CType(Me.dgvShapeList, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents cmdCancel As BrideNo.cmpButtonCancel
    Friend WithEvents cmdOk As System.Windows.Forms.Button
    Friend WithEvents dgvShapeList As BrideNo.cmpDataGridView4List
    Friend WithEvents dgvcChecked As System.Windows.Forms.DataGridViewCheckBoxColumn
    Friend WithEvents dgvcShapeNameLst As System.Windows.Forms.DataGridViewTextBoxColumn
End Class
