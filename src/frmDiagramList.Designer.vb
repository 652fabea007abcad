Imports System.Windows.Forms

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmDiagramList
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
        Me.cmdDetail = New System.Windows.Forms.Button()
        Me.dgvDiagramList = New BrideNo.cmpDataGridView4List()
        Me.dgvcDiagramListID = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.dgvcDiagramListTypeName = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.dgvcDiagramListName = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.cmdCancel = New BrideNo.cmpButtonCancel()
        CType(Me.dgvDiagramList, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'cmdDetail
        '
        Me.cmdDetail.Location = New System.Drawing.Point(23, 298)
        Me.cmdDetail.Name = "cmdDetail"
        Me.cmdDetail.Size = New System.Drawing.Size(76, 32)
        Me.cmdDetail.TabIndex = 1
        Me.cmdDetail.Text = "cmdDetail"
        Me.cmdDetail.UseVisualStyleBackColor = True
        '
        'dgvDiagramList
        '
        Me.dgvDiagramList.AllowUserToAddRows = False
        Me.dgvDiagramList.AllowUserToDeleteRows = False
        Me.dgvDiagramList.AllowUserToResizeRows = False
        Me.dgvDiagramList.ColDataAlign = Nothing
        Me.dgvDiagramList.ColDataRowHeaderToolHeader = Nothing
        Me.dgvDiagramList.ColDataType = Nothing
        Me.dgvDiagramList.ColHeader = Nothing
        Me.dgvDiagramList.ColLength = Nothing
        Me.dgvDiagramList.ColMaxlength = Nothing
        Me.dgvDiagramList.ColName = Nothing
        Me.dgvDiagramList.ColReadOnly = Nothing
        DataGridViewCellStyle1.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle1.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle1.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        DataGridViewCellStyle1.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle1.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle1.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle1.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.dgvDiagramList.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle1
        Me.dgvDiagramList.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dgvDiagramList.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.dgvcDiagramListID, Me.dgvcDiagramListTypeName, Me.dgvcDiagramListName})
        Me.dgvDiagramList.ColVisible = Nothing
        DataGridViewCellStyle2.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle2.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle2.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        DataGridViewCellStyle2.ForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle2.SelectionBackColor = System.Drawing.Color.FromArgb(CType(CType(184, Byte), Integer), CType(CType(204, Byte), Integer), CType(CType(228, Byte), Integer))
        DataGridViewCellStyle2.SelectionForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle2.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.dgvDiagramList.DefaultCellStyle = DataGridViewCellStyle2
        Me.dgvDiagramList.dsBindingSource = Nothing
        Me.dgvDiagramList.dtTable = Nothing
        Me.dgvDiagramList.Location = New System.Drawing.Point(23, 23)
        Me.dgvDiagramList.MultiSelect = False
        Me.dgvDiagramList.Name = "dgvDiagramList"
        Me.dgvDiagramList.ReadOnly = True
        Me.dgvDiagramList.RowHeadersVisible = False
        Me.dgvDiagramList.RowTemplate.Height = 21
        Me.dgvDiagramList.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.dgvDiagramList.Size = New System.Drawing.Size(554, 269)
        Me.dgvDiagramList.StandardTab = True
        Me.dgvDiagramList.TabIndex = 0
        '
        'dgvcDiagramListID
        '
        Me.dgvcDiagramListID.HeaderText = "dgvcDiagramListID"
        Me.dgvcDiagramListID.Name = "dgvcDiagramListID"
        Me.dgvcDiagramListID.ReadOnly = True
        Me.dgvcDiagramListID.Width = 150
        '
        'dgvcDiagramListTypeName
        '
        Me.dgvcDiagramListTypeName.HeaderText = "dgvcDiagramListTypeName"
        Me.dgvcDiagramListTypeName.Name = "dgvcDiagramListTypeName"
        Me.dgvcDiagramListTypeName.ReadOnly = True
        '
        'dgvcDiagramListName
        '
        Me.dgvcDiagramListName.HeaderText = "dgvcDiagramListName"
        Me.dgvcDiagramListName.Name = "dgvcDiagramListName"
        Me.dgvcDiagramListName.ReadOnly = True
        Me.dgvcDiagramListName.Width = 300
        '
        'cmdCancel
        '
        Me.cmdCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.cmdCancel.Location = New System.Drawing.Point(501, 298)
        Me.cmdCancel.Name = "cmdCancel"
        Me.cmdCancel.Size = New System.Drawing.Size(76, 32)
        Me.cmdCancel.TabIndex = 2
        Me.cmdCancel.Text = "cmdCancel"
        Me.cmdCancel.UseVisualStyleBackColor = True
        '
        'frmDiagramList
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(96.0!, 96.0!)
        Me.CancelButton = Me.cmdCancel
        Me.ClientSize = New System.Drawing.Size(600, 337)
        Me.Controls.Add(Me.cmdCancel)
        Me.Controls.Add(Me.cmdDetail)
        Me.Controls.Add(Me.dgvDiagramList)
        Me.Name = "frmDiagramList"
        Me.Text = "%PRODUCT_NAME% - 文書情報一覧"
        CType(Me.dgvDiagramList, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents cmdDetail As Button
    Friend WithEvents dgvcDiagramListID As DataGridViewTextBoxColumn
    Friend WithEvents dgvcDiagramListTypeName As DataGridViewTextBoxColumn
    Friend WithEvents dgvcDiagramListName As DataGridViewTextBoxColumn
    Friend WithEvents cmdCancel As cmpButtonCancel
    Friend WithEvents dgvDiagramList As cmpDataGridView4List
End Class
