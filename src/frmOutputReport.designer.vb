<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmOutputReport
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
        Dim DataGridViewCellStyle5 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle6 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle7 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle8 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Me.uctDiagramTypeDDL = New BrideNo.uctDiagramTypeDDL()
        Me.dgvDiagram = New BrideNo.cmpDataGridView4List()
        Me.dgvcDiagramCheck = New System.Windows.Forms.DataGridViewCheckBoxColumn()
        Me.dgvcDiagramID = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.dgvcDiagramName = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.fraFormat = New System.Windows.Forms.GroupBox()
        Me.dgvExcelSheet = New BrideNo.cmpDataGridView4List()
        Me.dgvcExcelSheetCheck = New System.Windows.Forms.DataGridViewCheckBoxColumn()
        Me.dgvcExcelSheetName = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ddlExcelFile = New System.Windows.Forms.ComboBox()
        Me.lblExcelFile = New System.Windows.Forms.Label()
        Me.fraCondition = New System.Windows.Forms.GroupBox()
        Me.uctItemAndItemListDDL = New BrideNo.uctItemAndItemListDDL()
        Me.uctShapeDDL = New BrideNo.uctShapeDDL()
        Me.fraOutput = New System.Windows.Forms.GroupBox()
        Me.cmdSelectPath = New System.Windows.Forms.Button()
        Me.txtOutputPath = New System.Windows.Forms.TextBox()
        Me.optNoAutoOutput = New System.Windows.Forms.RadioButton()
        Me.optSelectPath = New System.Windows.Forms.RadioButton()
        Me.cmdCancel = New BrideNo.cmpButtonCancel()
        Me.cmdOk = New System.Windows.Forms.Button()
        Me.uctPatternDDL = New BrideNo.uctPatternDDL()
        Me.cmdAllSelect = New System.Windows.Forms.Button()
        Me.cmdAllDeSelect = New System.Windows.Forms.Button()
        CType(Me.dgvDiagram, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.fraFormat.SuspendLayout()
        CType(Me.dgvExcelSheet, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.fraCondition.SuspendLayout()
        Me.fraOutput.SuspendLayout()
        Me.SuspendLayout()
        '
        'uctDiagramTypeDDL
        '
        Me.uctDiagramTypeDDL.Location = New System.Drawing.Point(12, 3)
        Me.uctDiagramTypeDDL.Name = "uctDiagramTypeDDL"
        Me.uctDiagramTypeDDL.Size = New System.Drawing.Size(423, 31)
        Me.uctDiagramTypeDDL.TabIndex = 0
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
        DataGridViewCellStyle5.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle5.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle5.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        DataGridViewCellStyle5.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle5.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle5.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle5.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.dgvDiagram.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle5
        Me.dgvDiagram.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dgvDiagram.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.dgvcDiagramCheck, Me.dgvcDiagramID, Me.dgvcDiagramName})
        Me.dgvDiagram.ColVisible = Nothing
        DataGridViewCellStyle6.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle6.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle6.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        DataGridViewCellStyle6.ForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle6.SelectionBackColor = System.Drawing.Color.FromArgb(CType(CType(184, Byte), Integer), CType(CType(204, Byte), Integer), CType(CType(228, Byte), Integer))
        DataGridViewCellStyle6.SelectionForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle6.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.dgvDiagram.DefaultCellStyle = DataGridViewCellStyle6
        Me.dgvDiagram.dsBindingSource = Nothing
        Me.dgvDiagram.dtTable = Nothing
        Me.dgvDiagram.Location = New System.Drawing.Point(22, 40)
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
        Me.dgvcDiagramID.Width = 200
        '
        'dgvcDiagramName
        '
        Me.dgvcDiagramName.HeaderText = "DiagramName"
        Me.dgvcDiagramName.Name = "dgvcDiagramName"
        Me.dgvcDiagramName.ReadOnly = True
        Me.dgvcDiagramName.Width = 400
        '
        'fraFormat
        '
        Me.fraFormat.Controls.Add(Me.dgvExcelSheet)
        Me.fraFormat.Controls.Add(Me.ddlExcelFile)
        Me.fraFormat.Controls.Add(Me.lblExcelFile)
        Me.fraFormat.Location = New System.Drawing.Point(12, 226)
        Me.fraFormat.Name = "fraFormat"
        Me.fraFormat.Size = New System.Drawing.Size(677, 140)
        Me.fraFormat.TabIndex = 4
        Me.fraFormat.TabStop = False
        Me.fraFormat.Text = "Format"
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
        DataGridViewCellStyle7.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle7.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle7.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        DataGridViewCellStyle7.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle7.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle7.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle7.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.dgvExcelSheet.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle7
        Me.dgvExcelSheet.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dgvExcelSheet.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.dgvcExcelSheetCheck, Me.dgvcExcelSheetName})
        Me.dgvExcelSheet.ColVisible = Nothing
        DataGridViewCellStyle8.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle8.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle8.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        DataGridViewCellStyle8.ForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle8.SelectionBackColor = System.Drawing.Color.FromArgb(CType(CType(184, Byte), Integer), CType(CType(204, Byte), Integer), CType(CType(228, Byte), Integer))
        DataGridViewCellStyle8.SelectionForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle8.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.dgvExcelSheet.DefaultCellStyle = DataGridViewCellStyle8
        Me.dgvExcelSheet.dsBindingSource = Nothing
        Me.dgvExcelSheet.dtTable = Nothing
        Me.dgvExcelSheet.Location = New System.Drawing.Point(10, 44)
        Me.dgvExcelSheet.MultiSelect = False
        Me.dgvExcelSheet.Name = "dgvExcelSheet"
        Me.dgvExcelSheet.ReadOnly = True
        Me.dgvExcelSheet.RowHeadersVisible = False
        Me.dgvExcelSheet.RowTemplate.Height = 21
        Me.dgvExcelSheet.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.dgvExcelSheet.Size = New System.Drawing.Size(653, 81)
        Me.dgvExcelSheet.StandardTab = True
        Me.dgvExcelSheet.TabIndex = 2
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
        'ddlExcelFile
        '
        Me.ddlExcelFile.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ddlExcelFile.FormattingEnabled = True
        Me.ddlExcelFile.Location = New System.Drawing.Point(89, 18)
        Me.ddlExcelFile.Name = "ddlExcelFile"
        Me.ddlExcelFile.Size = New System.Drawing.Size(337, 20)
        Me.ddlExcelFile.TabIndex = 1
        '
        'lblExcelFile
        '
        Me.lblExcelFile.AutoSize = True
        Me.lblExcelFile.Location = New System.Drawing.Point(8, 21)
        Me.lblExcelFile.Name = "lblExcelFile"
        Me.lblExcelFile.Size = New System.Drawing.Size(64, 12)
        Me.lblExcelFile.TabIndex = 0
        Me.lblExcelFile.Text = "lblExcelFile"
        '
        'fraCondition
        '
        Me.fraCondition.Controls.Add(Me.uctItemAndItemListDDL)
        Me.fraCondition.Controls.Add(Me.uctShapeDDL)
        Me.fraCondition.Location = New System.Drawing.Point(12, 412)
        Me.fraCondition.Name = "fraCondition"
        Me.fraCondition.Size = New System.Drawing.Size(677, 100)
        Me.fraCondition.TabIndex = 6
        Me.fraCondition.TabStop = False
        Me.fraCondition.Text = "Condition"
        '
        'uctItemAndItemListDDL
        '
        Me.uctItemAndItemListDDL.Location = New System.Drawing.Point(10, 59)
        Me.uctItemAndItemListDDL.Name = "uctItemAndItemListDDL"
        Me.uctItemAndItemListDDL.Size = New System.Drawing.Size(526, 27)
        Me.uctItemAndItemListDDL.TabIndex = 1
        Me.uctItemAndItemListDDL.TargetShapeRecord = Nothing
        '
        'uctShapeDDL
        '
        Me.uctShapeDDL.Location = New System.Drawing.Point(10, 18)
        Me.uctShapeDDL.Name = "uctShapeDDL"
        Me.uctShapeDDL.Size = New System.Drawing.Size(426, 35)
        Me.uctShapeDDL.TabIndex = 0
        '
        'fraOutput
        '
        Me.fraOutput.Controls.Add(Me.cmdSelectPath)
        Me.fraOutput.Controls.Add(Me.txtOutputPath)
        Me.fraOutput.Controls.Add(Me.optNoAutoOutput)
        Me.fraOutput.Controls.Add(Me.optSelectPath)
        Me.fraOutput.Location = New System.Drawing.Point(12, 518)
        Me.fraOutput.Name = "fraOutput"
        Me.fraOutput.Size = New System.Drawing.Size(677, 74)
        Me.fraOutput.TabIndex = 7
        Me.fraOutput.TabStop = False
        Me.fraOutput.Text = "Output"
        '
        'cmdSelectPath
        '
        Me.cmdSelectPath.Location = New System.Drawing.Point(587, 13)
        Me.cmdSelectPath.Name = "cmdSelectPath"
        Me.cmdSelectPath.Size = New System.Drawing.Size(84, 29)
        Me.cmdSelectPath.TabIndex = 2
        Me.cmdSelectPath.Text = "SelectPath"
        Me.cmdSelectPath.UseVisualStyleBackColor = True
        '
        'txtOutputPath
        '
        Me.txtOutputPath.Location = New System.Drawing.Point(28, 18)
        Me.txtOutputPath.MaxLength = 260
        Me.txtOutputPath.Name = "txtOutputPath"
        Me.txtOutputPath.Size = New System.Drawing.Size(553, 19)
        Me.txtOutputPath.TabIndex = 1
        '
        'optNoAutoOutput
        '
        Me.optNoAutoOutput.AutoSize = True
        Me.optNoAutoOutput.Location = New System.Drawing.Point(10, 40)
        Me.optNoAutoOutput.Name = "optNoAutoOutput"
        Me.optNoAutoOutput.Size = New System.Drawing.Size(95, 16)
        Me.optNoAutoOutput.TabIndex = 3
        Me.optNoAutoOutput.TabStop = True
        Me.optNoAutoOutput.Text = "NoAutoOutput"
        Me.optNoAutoOutput.UseVisualStyleBackColor = True
        '
        'optSelectPath
        '
        Me.optSelectPath.AutoSize = True
        Me.optSelectPath.Location = New System.Drawing.Point(10, 18)
        Me.optSelectPath.Name = "optSelectPath"
        Me.optSelectPath.Size = New System.Drawing.Size(14, 13)
        Me.optSelectPath.TabIndex = 0
        Me.optSelectPath.TabStop = True
        Me.optSelectPath.UseVisualStyleBackColor = True
        '
        'cmdCancel
        '
        Me.cmdCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.cmdCancel.Location = New System.Drawing.Point(605, 598)
        Me.cmdCancel.Name = "cmdCancel"
        Me.cmdCancel.Size = New System.Drawing.Size(84, 29)
        Me.cmdCancel.TabIndex = 9
        Me.cmdCancel.Text = "Cancel"
        Me.cmdCancel.UseVisualStyleBackColor = True
        '
        'cmdOk
        '
        Me.cmdOk.Location = New System.Drawing.Point(509, 598)
        Me.cmdOk.Name = "cmdOk"
        Me.cmdOk.Size = New System.Drawing.Size(84, 29)
        Me.cmdOk.TabIndex = 8
        Me.cmdOk.Text = "cmdOK"
        Me.cmdOk.UseVisualStyleBackColor = True
        '
        'uctPatternDDL
        '
        Me.uctPatternDDL.Location = New System.Drawing.Point(16, 372)
        Me.uctPatternDDL.Name = "uctPatternDDL"
        Me.uctPatternDDL.Size = New System.Drawing.Size(426, 34)
        Me.uctPatternDDL.TabIndex = 5
        '
        'cmdAllSelect
        '
        Me.cmdAllSelect.Location = New System.Drawing.Point(509, 5)
        Me.cmdAllSelect.Name = "cmdAllSelect"
        Me.cmdAllSelect.Size = New System.Drawing.Size(84, 29)
        Me.cmdAllSelect.TabIndex = 2
        Me.cmdAllSelect.Text = "AllSelect"
        Me.cmdAllSelect.UseVisualStyleBackColor = True
        '
        'cmdAllDeSelect
        '
        Me.cmdAllDeSelect.Location = New System.Drawing.Point(599, 5)
        Me.cmdAllDeSelect.Name = "cmdAllDeSelect"
        Me.cmdAllDeSelect.Size = New System.Drawing.Size(84, 29)
        Me.cmdAllDeSelect.TabIndex = 3
        Me.cmdAllDeSelect.Text = "AllDeSelect"
        Me.cmdAllDeSelect.UseVisualStyleBackColor = True
        '
        'frmOutputReport
        '
        Me.AcceptButton = Me.cmdOk
        Me.AutoScaleDimensions = New System.Drawing.SizeF(96.0!, 96.0!)
        Me.CancelButton = Me.cmdCancel
        Me.ClientSize = New System.Drawing.Size(701, 635)
        Me.Controls.Add(Me.cmdAllDeSelect)
        Me.Controls.Add(Me.cmdAllSelect)
        Me.Controls.Add(Me.uctPatternDDL)
        Me.Controls.Add(Me.cmdCancel)
        Me.Controls.Add(Me.cmdOk)
        Me.Controls.Add(Me.fraOutput)
        Me.Controls.Add(Me.fraCondition)
        Me.Controls.Add(Me.fraFormat)
        Me.Controls.Add(Me.dgvDiagram)
        Me.Controls.Add(Me.uctDiagramTypeDDL)
        Me.Name = "frmOutputReport"
        Me.Text = "%PRODUCT_NAME% - 帳票出力"
        CType(Me.dgvDiagram, System.ComponentModel.ISupportInitialize).EndInit()
        Me.fraFormat.ResumeLayout(False)
        Me.fraFormat.PerformLayout()
        CType(Me.dgvExcelSheet, System.ComponentModel.ISupportInitialize).EndInit()
        Me.fraCondition.ResumeLayout(False)
        Me.fraOutput.ResumeLayout(False)
        Me.fraOutput.PerformLayout()
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents uctDiagramTypeDDL As uctDiagramTypeDDL
    Friend WithEvents dgvDiagram As cmpDataGridView4List
    Friend WithEvents fraFormat As GroupBox
    Friend WithEvents dgvExcelSheet As cmpDataGridView4List
    Friend WithEvents ddlExcelFile As ComboBox
    Friend WithEvents lblExcelFile As Label
    Friend WithEvents fraCondition As GroupBox
    Friend WithEvents uctItemAndItemListDDL As uctItemAndItemListDDL
    Friend WithEvents uctShapeDDL As uctShapeDDL
    Friend WithEvents fraOutput As GroupBox
    Friend WithEvents optNoAutoOutput As RadioButton
    Friend WithEvents optSelectPath As RadioButton
    Friend WithEvents cmdSelectPath As Button
    Friend WithEvents txtOutputPath As TextBox
    Friend WithEvents cmdCancel As cmpButtonCancel
    Friend WithEvents cmdOk As Button
    Friend WithEvents uctPatternDDL As uctPatternDDL
    Friend WithEvents cmdAllSelect As Button
    Friend WithEvents cmdAllDeSelect As Button
    Friend WithEvents dgvcDiagramCheck As DataGridViewCheckBoxColumn
    Friend WithEvents dgvcDiagramID As DataGridViewTextBoxColumn
    Friend WithEvents dgvcDiagramName As DataGridViewTextBoxColumn
    Friend WithEvents dgvcExcelSheetCheck As DataGridViewCheckBoxColumn
    Friend WithEvents dgvcExcelSheetName As DataGridViewTextBoxColumn
End Class
