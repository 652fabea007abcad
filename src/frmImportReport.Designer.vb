<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Class frmImportReport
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
        Dim DataGridViewCellStyle4 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle5 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle2 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Me.cmdAllDeSelect = New System.Windows.Forms.Button()
        Me.cmdAllSelect = New System.Windows.Forms.Button()
        Me.dgvDiagram = New BrideNo.cmpDataGridView4List()
        Me.dgvcDiagramCheck = New System.Windows.Forms.DataGridViewCheckBoxColumn()
        Me.dgvcDiagramID = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.dgvcDiagramTypeName = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.dgvcDiagramName = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.cmdCancel = New BrideNo.cmpButtonCancel()
        Me.cmdOk = New System.Windows.Forms.Button()
        Me.chkDeleteShpaePreImport = New System.Windows.Forms.CheckBox()
        Me.lblTargetDiagram = New System.Windows.Forms.Label()
        Me.lblTargetSheet = New System.Windows.Forms.Label()
        Me.dgvExcelSheet = New BrideNo.cmpDataGridView4List()
        Me.dgvcExcelSheetCheck = New System.Windows.Forms.DataGridViewCheckBoxColumn()
        Me.dgvcExcelSheetName = New System.Windows.Forms.DataGridViewTextBoxColumn()
        CType(Me.dgvDiagram, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dgvExcelSheet, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'cmdAllDeSelect
        '
        Me.cmdAllDeSelect.Location = New System.Drawing.Point(589, 8)
        Me.cmdAllDeSelect.Name = "cmdAllDeSelect"
        Me.cmdAllDeSelect.Size = New System.Drawing.Size(84, 29)
        Me.cmdAllDeSelect.TabIndex = 3
        Me.cmdAllDeSelect.Text = "AllDeSelect"
        Me.cmdAllDeSelect.UseVisualStyleBackColor = True
        '
        'cmdAllSelect
        '
        Me.cmdAllSelect.Location = New System.Drawing.Point(499, 8)
        Me.cmdAllSelect.Name = "cmdAllSelect"
        Me.cmdAllSelect.Size = New System.Drawing.Size(84, 29)
        Me.cmdAllSelect.TabIndex = 2
        Me.cmdAllSelect.Text = "AllSelect"
        Me.cmdAllSelect.UseVisualStyleBackColor = True
        '
        'dgvDiagram
        '
        Me.dgvDiagram.AllowUserToAddRows = False
        Me.dgvDiagram.AllowUserToDeleteRows = False
        Me.dgvDiagram.AllowUserToResizeRows = False
        Me.dgvDiagram.ColDataAlign = Nothing
        Me.dgvDiagram.ColDataRowHeaderToolHeader = Nothing
        Me.dgvDiagram.ColDataType = Nothing
        Me.dgvDiagram.ColHeader = Nothing
        Me.dgvDiagram.ColLength = Nothing
        Me.dgvDiagram.ColMaxlength = Nothing
        Me.dgvDiagram.ColName = Nothing
        Me.dgvDiagram.ColReadOnly = Nothing
        DataGridViewCellStyle4.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle4.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle4.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        DataGridViewCellStyle4.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle4.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle4.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle4.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.dgvDiagram.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle4
        Me.dgvDiagram.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dgvDiagram.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.dgvcDiagramCheck, Me.dgvcDiagramID, Me.dgvcDiagramTypeName, Me.dgvcDiagramName})
        Me.dgvDiagram.ColVisible = Nothing
        DataGridViewCellStyle5.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle5.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle5.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        DataGridViewCellStyle5.ForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle5.SelectionBackColor = System.Drawing.Color.FromArgb(CType(CType(184, Byte), Integer), CType(CType(204, Byte), Integer), CType(CType(228, Byte), Integer))
        DataGridViewCellStyle5.SelectionForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle5.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.dgvDiagram.DefaultCellStyle = DataGridViewCellStyle5
        Me.dgvDiagram.dsBindingSource = Nothing
        Me.dgvDiagram.dtTable = Nothing
        Me.dgvDiagram.Location = New System.Drawing.Point(12, 43)
        Me.dgvDiagram.MultiSelect = False
        Me.dgvDiagram.Name = "dgvDiagram"
        Me.dgvDiagram.ReadOnly = True
        Me.dgvDiagram.RowHeadersVisible = False
        Me.dgvDiagram.RowTemplate.Height = 21
        Me.dgvDiagram.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.dgvDiagram.Size = New System.Drawing.Size(653, 180)
        Me.dgvDiagram.StandardTab = True
        Me.dgvDiagram.TabIndex = 1
        '
        'dgvcDiagramCheck
        '
        Me.dgvcDiagramCheck.HeaderText = ""
        Me.dgvcDiagramCheck.Name = "dgvcDiagramCheck"
        Me.dgvcDiagramCheck.ReadOnly = True
        Me.dgvcDiagramCheck.Width = 40
        '
        'dgvcDiagramID
        '
        Me.dgvcDiagramID.HeaderText = "DiagramID"
        Me.dgvcDiagramID.Name = "dgvcDiagramID"
        Me.dgvcDiagramID.ReadOnly = True
        Me.dgvcDiagramID.Width = 140
        '
        'dgvcDiagramTypeName
        '
        Me.dgvcDiagramTypeName.HeaderText = "DiagramTypeName"
        Me.dgvcDiagramTypeName.Name = "dgvcDiagramTypeName"
        Me.dgvcDiagramTypeName.ReadOnly = True
        Me.dgvcDiagramTypeName.Width = 160
        '
        'dgvcDiagramName
        '
        Me.dgvcDiagramName.HeaderText = "DiagramName"
        Me.dgvcDiagramName.Name = "dgvcDiagramName"
        Me.dgvcDiagramName.ReadOnly = True
        Me.dgvcDiagramName.Width = 300
        '
        'cmdCancel
        '
        Me.cmdCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.cmdCancel.Location = New System.Drawing.Point(589, 477)
        Me.cmdCancel.Name = "cmdCancel"
        Me.cmdCancel.Size = New System.Drawing.Size(84, 29)
        Me.cmdCancel.TabIndex = 8
        Me.cmdCancel.Text = "Cancel"
        Me.cmdCancel.UseVisualStyleBackColor = True
        '
        'cmdOk
        '
        Me.cmdOk.Location = New System.Drawing.Point(493, 477)
        Me.cmdOk.Name = "cmdOk"
        Me.cmdOk.Size = New System.Drawing.Size(84, 29)
        Me.cmdOk.TabIndex = 7
        Me.cmdOk.Text = "cmdOK"
        Me.cmdOk.UseVisualStyleBackColor = True
        '
        'chkDeleteShpaePreImport
        '
        Me.chkDeleteShpaePreImport.AutoSize = True
        Me.chkDeleteShpaePreImport.Location = New System.Drawing.Point(12, 450)
        Me.chkDeleteShpaePreImport.Name = "chkDeleteShpaePreImport"
        Me.chkDeleteShpaePreImport.Size = New System.Drawing.Size(137, 16)
        Me.chkDeleteShpaePreImport.TabIndex = 6
        Me.chkDeleteShpaePreImport.Text = "DeleteShpaePreImport"
        Me.chkDeleteShpaePreImport.UseVisualStyleBackColor = True
        '
        'lblTargetDiagram
        '
        Me.lblTargetDiagram.AutoSize = True
        Me.lblTargetDiagram.Location = New System.Drawing.Point(12, 24)
        Me.lblTargetDiagram.Name = "lblTargetDiagram"
        Me.lblTargetDiagram.Size = New System.Drawing.Size(80, 12)
        Me.lblTargetDiagram.TabIndex = 0
        Me.lblTargetDiagram.Text = "TargetDiagram"
        '
        'lblTargetSheet
        '
        Me.lblTargetSheet.AutoSize = True
        Me.lblTargetSheet.Location = New System.Drawing.Point(12, 236)
        Me.lblTargetSheet.Name = "lblTargetSheet"
        Me.lblTargetSheet.Size = New System.Drawing.Size(67, 12)
        Me.lblTargetSheet.TabIndex = 4
        Me.lblTargetSheet.Text = "TargetSheet"
        '
        'dgvExcelSheet
        '
        Me.dgvExcelSheet.AllowUserToAddRows = False
        Me.dgvExcelSheet.AllowUserToDeleteRows = False
        Me.dgvExcelSheet.AllowUserToResizeRows = False
        Me.dgvExcelSheet.ColDataAlign = Nothing
        Me.dgvExcelSheet.ColDataRowHeaderToolHeader = Nothing
        Me.dgvExcelSheet.ColDataType = Nothing
        Me.dgvExcelSheet.ColHeader = Nothing
        Me.dgvExcelSheet.ColLength = Nothing
        Me.dgvExcelSheet.ColMaxlength = Nothing
        Me.dgvExcelSheet.ColName = Nothing
        Me.dgvExcelSheet.ColReadOnly = Nothing
        DataGridViewCellStyle1.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle1.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle1.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        DataGridViewCellStyle1.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle1.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle1.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle1.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.dgvExcelSheet.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle1
        Me.dgvExcelSheet.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dgvExcelSheet.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.dgvcExcelSheetCheck, Me.dgvcExcelSheetName})
        Me.dgvExcelSheet.ColVisible = Nothing
        DataGridViewCellStyle2.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle2.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle2.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        DataGridViewCellStyle2.ForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle2.SelectionBackColor = System.Drawing.Color.FromArgb(CType(CType(184, Byte), Integer), CType(CType(204, Byte), Integer), CType(CType(228, Byte), Integer))
        DataGridViewCellStyle2.SelectionForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle2.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.dgvExcelSheet.DefaultCellStyle = DataGridViewCellStyle2
        Me.dgvExcelSheet.dsBindingSource = Nothing
        Me.dgvExcelSheet.dtTable = Nothing
        Me.dgvExcelSheet.Location = New System.Drawing.Point(12, 256)
        Me.dgvExcelSheet.MultiSelect = False
        Me.dgvExcelSheet.Name = "dgvExcelSheet"
        Me.dgvExcelSheet.ReadOnly = True
        Me.dgvExcelSheet.RowHeadersVisible = False
        Me.dgvExcelSheet.RowTemplate.Height = 21
        Me.dgvExcelSheet.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.dgvExcelSheet.Size = New System.Drawing.Size(653, 180)
        Me.dgvExcelSheet.StandardTab = True
        Me.dgvExcelSheet.TabIndex = 5
        '
        'dgvcExcelSheetCheck
        '
        Me.dgvcExcelSheetCheck.HeaderText = ""
        Me.dgvcExcelSheetCheck.Name = "dgvcExcelSheetCheck"
        Me.dgvcExcelSheetCheck.ReadOnly = True
        Me.dgvcExcelSheetCheck.Width = 40
        '
        'dgvcExcelSheetName
        '
        Me.dgvcExcelSheetName.HeaderText = "ExcelSheetName"
        Me.dgvcExcelSheetName.Name = "dgvcExcelSheetName"
        Me.dgvcExcelSheetName.ReadOnly = True
        Me.dgvcExcelSheetName.Width = 600
        '
        'frmImportReport
        '
        Me.AcceptButton = Me.cmdOk
        Me.AutoScaleDimensions = New System.Drawing.SizeF(96.0!, 96.0!)
        Me.CancelButton = Me.cmdCancel
        Me.ClientSize = New System.Drawing.Size(684, 519)
        Me.Controls.Add(Me.dgvExcelSheet)
        Me.Controls.Add(Me.lblTargetSheet)
        Me.Controls.Add(Me.lblTargetDiagram)
        Me.Controls.Add(Me.chkDeleteShpaePreImport)
        Me.Controls.Add(Me.cmdCancel)
        Me.Controls.Add(Me.cmdOk)
        Me.Controls.Add(Me.cmdAllDeSelect)
        Me.Controls.Add(Me.cmdAllSelect)
        Me.Controls.Add(Me.dgvDiagram)
        Me.Name = "frmImportReport"
        Me.Text = "%PRODUCT_NAME% - 一括取込"
        CType(Me.dgvDiagram, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dgvExcelSheet, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents cmdAllDeSelect As Button
    Friend WithEvents cmdAllSelect As Button
    Friend WithEvents dgvDiagram As cmpDataGridView4List
    Friend WithEvents cmdCancel As cmpButtonCancel
    Friend WithEvents cmdOk As Button
    Friend WithEvents chkDeleteShpaePreImport As CheckBox
    Friend WithEvents lblTargetDiagram As Label
    Friend WithEvents lblTargetSheet As Label
    Friend WithEvents dgvcDiagramCheck As DataGridViewCheckBoxColumn
    Friend WithEvents dgvcDiagramID As DataGridViewTextBoxColumn
    Friend WithEvents dgvcDiagramTypeName As DataGridViewTextBoxColumn
    Friend WithEvents dgvcDiagramName As DataGridViewTextBoxColumn
    Friend WithEvents dgvExcelSheet As cmpDataGridView4List
    Friend WithEvents dgvcExcelSheetCheck As DataGridViewCheckBoxColumn
    Friend WithEvents dgvcExcelSheetName As DataGridViewTextBoxColumn
End Class
