<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmBaseShapeItemIO
    Inherits cmpFormBase

    'フォームがコンポーネントの一覧をクリーンアップするために dispose をオーバーライドします。
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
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
        Dim DataGridViewCellStyle4 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle5 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle6 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Me.tabItem = New System.Windows.Forms.TabControl()
        Me.pagNumber = New System.Windows.Forms.TabPage()
        Me.grpDocumentInfo = New System.Windows.Forms.GroupBox()
        Me.txtDistFileInfo = New System.Windows.Forms.TextBox()
        Me.lblDistFileInfo = New System.Windows.Forms.Label()
        Me.txtProductVersion = New System.Windows.Forms.TextBox()
        Me.lblProductVersion = New System.Windows.Forms.Label()
        Me.dgvNumSet = New BrideNo.cmpDataGridView4List()
        Me.dgvcNumSetShapeLst = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.dgvcNumSetNumerLst = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.pagAttachIncident = New System.Windows.Forms.TabPage()
        Me.cmdDetail = New System.Windows.Forms.Button()
        Me.dgvAttachList = New BrideNo.cmpDataGridView4List()
        Me.dgvcAttachShapeName = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.dgvcAttachShapeNo = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.dgvcAttachShapeDetail = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.pagActProperty = New System.Windows.Forms.TabPage()
        Me.cmdDicItem4 = New System.Windows.Forms.Button()
        Me.lblDicItem4 = New System.Windows.Forms.Label()
        Me.txtDicItem4 = New BrideNo.cmpTextBoxMultiLine()
        Me.cmdDicItem2 = New System.Windows.Forms.Button()
        Me.lblDicItem2 = New System.Windows.Forms.Label()
        Me.txtDicItem2 = New BrideNo.cmpTextBoxMultiLine()
        Me.cmdDicItem1 = New System.Windows.Forms.Button()
        Me.lblDicItem1 = New System.Windows.Forms.Label()
        Me.txtDicItem1 = New BrideNo.cmpTextBoxMultiLine()
        Me.txtTextOrCombo6 = New System.Windows.Forms.TextBox()
        Me.ddlTextOrCombo6 = New System.Windows.Forms.ComboBox()
        Me.lblTextOrCombo6 = New System.Windows.Forms.Label()
        Me.txtTextOrCombo5 = New System.Windows.Forms.TextBox()
        Me.ddlTextOrCombo5 = New System.Windows.Forms.ComboBox()
        Me.lblTextOrCombo5 = New System.Windows.Forms.Label()
        Me.txtTextOrCombo4 = New System.Windows.Forms.TextBox()
        Me.ddlTextOrCombo4 = New System.Windows.Forms.ComboBox()
        Me.lblTextOrCombo4 = New System.Windows.Forms.Label()
        Me.txtTextOrCombo3 = New System.Windows.Forms.TextBox()
        Me.ddlTextOrCombo3 = New System.Windows.Forms.ComboBox()
        Me.lblTextOrCombo3 = New System.Windows.Forms.Label()
        Me.txtTextOrCombo2 = New System.Windows.Forms.TextBox()
        Me.ddlTextOrCombo2 = New System.Windows.Forms.ComboBox()
        Me.lblTextOrCombo2 = New System.Windows.Forms.Label()
        Me.txtTextOrCombo1 = New System.Windows.Forms.TextBox()
        Me.ddlTextOrCombo1 = New System.Windows.Forms.ComboBox()
        Me.lblTextOrCombo1 = New System.Windows.Forms.Label()
        Me.cmdDicItem3 = New System.Windows.Forms.Button()
        Me.lblDicItem3 = New System.Windows.Forms.Label()
        Me.txtDicItem3 = New BrideNo.cmpTextBoxMultiLine()
        Me.pagRisk = New System.Windows.Forms.TabPage()
        Me.cmdControlList = New System.Windows.Forms.Button()
        Me.lblAssertion = New System.Windows.Forms.Label()
        Me.lblPurpose = New System.Windows.Forms.Label()
        Me.lstAssertion = New BrideNo.cmpCheckedListBox()
        Me.lstPurpose = New BrideNo.cmpCheckedListBox()
        Me.pagMultiText1 = New System.Windows.Forms.TabPage()
        Me.cmdExtendMultiText13 = New System.Windows.Forms.Button()
        Me.txtMultiText13 = New BrideNo.cmpTextBoxMultiLine()
        Me.lblMultiText13 = New System.Windows.Forms.Label()
        Me.cmdExtendMultiText12 = New System.Windows.Forms.Button()
        Me.txtMultiText12 = New BrideNo.cmpTextBoxMultiLine()
        Me.lblMultiText12 = New System.Windows.Forms.Label()
        Me.cmdExtendMultiText11 = New System.Windows.Forms.Button()
        Me.txtMultiText11 = New BrideNo.cmpTextBoxMultiLine()
        Me.lblMultiText11 = New System.Windows.Forms.Label()
        Me.pagMultiText2 = New System.Windows.Forms.TabPage()
        Me.cmdExtendMultiText24 = New System.Windows.Forms.Button()
        Me.txtMultiText24 = New BrideNo.cmpTextBoxMultiLine()
        Me.lblMultiText24 = New System.Windows.Forms.Label()
        Me.cmdExtendMultiText23 = New System.Windows.Forms.Button()
        Me.txtMultiText23 = New BrideNo.cmpTextBoxMultiLine()
        Me.lblMultiText23 = New System.Windows.Forms.Label()
        Me.cmdExtendMultiText22 = New System.Windows.Forms.Button()
        Me.txtMultiText22 = New BrideNo.cmpTextBoxMultiLine()
        Me.lblMultiText22 = New System.Windows.Forms.Label()
        Me.cmdExtendMultiText21 = New System.Windows.Forms.Button()
        Me.txtMultiText21 = New BrideNo.cmpTextBoxMultiLine()
        Me.lblMultiText21 = New System.Windows.Forms.Label()
        Me.pagTargetRisk = New System.Windows.Forms.TabPage()
        Me.grpTargetRiskInfo = New System.Windows.Forms.GroupBox()
        Me.uctTargetDiagramDDL = New BrideNo.uctDiagramDDL()
        Me.cmdDelRisk = New System.Windows.Forms.Button()
        Me.cmdAddRisk = New System.Windows.Forms.Button()
        Me.txtRiskDetail = New BrideNo.cmpTextBoxMultiLine()
        Me.ddlTargetRisk = New System.Windows.Forms.ComboBox()
        Me.lblTargetRisk = New System.Windows.Forms.Label()
        Me.dgvRiskList = New BrideNo.cmpDataGridView4List()
        Me.dgvcDiagramIDLst = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.dgvcRiskNoLst = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.dgvcRiskDetailLst = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.cmdOk = New System.Windows.Forms.Button()
        Me.uctExtendItem = New BrideNo.uctExtendItemInput()
        Me.cmdPrev = New System.Windows.Forms.Button()
        Me.cmdNext = New System.Windows.Forms.Button()
        Me.cmdCancel = New BrideNo.cmpButtonCancel()
        Me.tabItem.SuspendLayout()
        Me.pagNumber.SuspendLayout()
        Me.grpDocumentInfo.SuspendLayout()
        CType(Me.dgvNumSet, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pagAttachIncident.SuspendLayout()
        CType(Me.dgvAttachList, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pagActProperty.SuspendLayout()
        Me.pagRisk.SuspendLayout()
        Me.pagMultiText1.SuspendLayout()
        Me.pagMultiText2.SuspendLayout()
        Me.pagTargetRisk.SuspendLayout()
        Me.grpTargetRiskInfo.SuspendLayout()
        CType(Me.dgvRiskList, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'tabItem
        '
        Me.tabItem.Controls.Add(Me.pagNumber)
        Me.tabItem.Controls.Add(Me.pagAttachIncident)
        Me.tabItem.Controls.Add(Me.pagActProperty)
        Me.tabItem.Controls.Add(Me.pagRisk)
        Me.tabItem.Controls.Add(Me.pagMultiText1)
        Me.tabItem.Controls.Add(Me.pagMultiText2)
        Me.tabItem.Controls.Add(Me.pagTargetRisk)
        Me.tabItem.Location = New System.Drawing.Point(17, 230)
        Me.tabItem.Name = "tabItem"
        Me.tabItem.SelectedIndex = 0
        Me.tabItem.Size = New System.Drawing.Size(802, 390)
        Me.tabItem.TabIndex = 30
        '
        'pagNumber
        '
        Me.pagNumber.Controls.Add(Me.grpDocumentInfo)
        Me.pagNumber.Controls.Add(Me.dgvNumSet)
        Me.pagNumber.Location = New System.Drawing.Point(4, 22)
        Me.pagNumber.Name = "pagNumber"
        Me.pagNumber.Size = New System.Drawing.Size(794, 364)
        Me.pagNumber.TabIndex = 0
        Me.pagNumber.Text = "pagNumber"
        Me.pagNumber.UseVisualStyleBackColor = True
        '
        'grpDocumentInfo
        '
        Me.grpDocumentInfo.Controls.Add(Me.txtDistFileInfo)
        Me.grpDocumentInfo.Controls.Add(Me.lblDistFileInfo)
        Me.grpDocumentInfo.Controls.Add(Me.txtProductVersion)
        Me.grpDocumentInfo.Controls.Add(Me.lblProductVersion)
        Me.grpDocumentInfo.Location = New System.Drawing.Point(43, 269)
        Me.grpDocumentInfo.Name = "grpDocumentInfo"
        Me.grpDocumentInfo.Size = New System.Drawing.Size(726, 77)
        Me.grpDocumentInfo.TabIndex = 1
        Me.grpDocumentInfo.TabStop = False
        Me.grpDocumentInfo.Text = "DocumentInfo"
        '
        'txtDistFileInfo
        '
        Me.txtDistFileInfo.Location = New System.Drawing.Point(135, 47)
        Me.txtDistFileInfo.Name = "txtDistFileInfo"
        Me.txtDistFileInfo.ReadOnly = True
        Me.txtDistFileInfo.Size = New System.Drawing.Size(565, 19)
        Me.txtDistFileInfo.TabIndex = 3
        '
        'lblDistFileInfo
        '
        Me.lblDistFileInfo.AutoSize = True
        Me.lblDistFileInfo.Location = New System.Drawing.Point(16, 50)
        Me.lblDistFileInfo.Name = "lblDistFileInfo"
        Me.lblDistFileInfo.Size = New System.Drawing.Size(76, 12)
        Me.lblDistFileInfo.TabIndex = 2
        Me.lblDistFileInfo.Text = "lblDistFileInfo"
        '
        'txtProductVersion
        '
        Me.txtProductVersion.Location = New System.Drawing.Point(135, 22)
        Me.txtProductVersion.Name = "txtProductVersion"
        Me.txtProductVersion.ReadOnly = True
        Me.txtProductVersion.Size = New System.Drawing.Size(565, 19)
        Me.txtProductVersion.TabIndex = 1
        '
        'lblProductVersion
        '
        Me.lblProductVersion.AutoSize = True
        Me.lblProductVersion.Location = New System.Drawing.Point(16, 25)
        Me.lblProductVersion.Name = "lblProductVersion"
        Me.lblProductVersion.Size = New System.Drawing.Size(95, 12)
        Me.lblProductVersion.TabIndex = 0
        Me.lblProductVersion.Text = "lblProductVersion"
        '
        'dgvNumSet
        '
        Me.dgvNumSet.AllowUserToAddRows = False
        Me.dgvNumSet.AllowUserToDeleteRows = False
        Me.dgvNumSet.AllowUserToResizeRows = False
        Me.dgvNumSet.ColDataAlign = Nothing
        Me.dgvNumSet.ColDataRowHeaderToolHeader = Nothing
        Me.dgvNumSet.ColDataType = Nothing
        Me.dgvNumSet.ColHeader = Nothing
        Me.dgvNumSet.ColLength = Nothing
        Me.dgvNumSet.ColMaxlength = Nothing
        Me.dgvNumSet.ColName = Nothing
        Me.dgvNumSet.ColReadOnly = Nothing
        DataGridViewCellStyle1.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle1.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle1.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        DataGridViewCellStyle1.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle1.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle1.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle1.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.dgvNumSet.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle1
        Me.dgvNumSet.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dgvNumSet.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.dgvcNumSetShapeLst, Me.dgvcNumSetNumerLst})
        Me.dgvNumSet.ColVisible = Nothing
        DataGridViewCellStyle2.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle2.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle2.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        DataGridViewCellStyle2.ForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle2.SelectionBackColor = System.Drawing.Color.FromArgb(CType(CType(184, Byte), Integer), CType(CType(204, Byte), Integer), CType(CType(228, Byte), Integer))
        DataGridViewCellStyle2.SelectionForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle2.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.dgvNumSet.DefaultCellStyle = DataGridViewCellStyle2
        Me.dgvNumSet.dsBindingSource = Nothing
        Me.dgvNumSet.dtTable = Nothing
        Me.dgvNumSet.Location = New System.Drawing.Point(43, 27)
        Me.dgvNumSet.MultiSelect = False
        Me.dgvNumSet.Name = "dgvNumSet"
        Me.dgvNumSet.ReadOnly = True
        Me.dgvNumSet.RowHeadersVisible = False
        Me.dgvNumSet.RowTemplate.Height = 21
        Me.dgvNumSet.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.dgvNumSet.Size = New System.Drawing.Size(504, 213)
        Me.dgvNumSet.StandardTab = True
        Me.dgvNumSet.TabIndex = 0
        '
        'dgvcNumSetShapeLst
        '
        Me.dgvcNumSetShapeLst.DataPropertyName = "ListDispName"
        Me.dgvcNumSetShapeLst.HeaderText = "dgvcNumSetShapeLst"
        Me.dgvcNumSetShapeLst.Name = "dgvcNumSetShapeLst"
        Me.dgvcNumSetShapeLst.ReadOnly = True
        Me.dgvcNumSetShapeLst.Width = 300
        '
        'dgvcNumSetNumerLst
        '
        Me.dgvcNumSetNumerLst.DataPropertyName = "CustomDataValue"
        Me.dgvcNumSetNumerLst.HeaderText = "dgvcNumSetNumerLst"
        Me.dgvcNumSetNumerLst.Name = "dgvcNumSetNumerLst"
        Me.dgvcNumSetNumerLst.ReadOnly = True
        Me.dgvcNumSetNumerLst.Width = 200
        '
        'pagAttachIncident
        '
        Me.pagAttachIncident.Controls.Add(Me.cmdDetail)
        Me.pagAttachIncident.Controls.Add(Me.dgvAttachList)
        Me.pagAttachIncident.Location = New System.Drawing.Point(4, 22)
        Me.pagAttachIncident.Name = "pagAttachIncident"
        Me.pagAttachIncident.Padding = New System.Windows.Forms.Padding(3)
        Me.pagAttachIncident.Size = New System.Drawing.Size(794, 364)
        Me.pagAttachIncident.TabIndex = 1
        Me.pagAttachIncident.Text = "pagAttachIncident"
        Me.pagAttachIncident.UseVisualStyleBackColor = True
        '
        'cmdDetail
        '
        Me.cmdDetail.Location = New System.Drawing.Point(668, 329)
        Me.cmdDetail.Name = "cmdDetail"
        Me.cmdDetail.Size = New System.Drawing.Size(84, 29)
        Me.cmdDetail.TabIndex = 2
        Me.cmdDetail.Text = "Detail"
        Me.cmdDetail.UseVisualStyleBackColor = True
        '
        'dgvAttachList
        '
        Me.dgvAttachList.AllowUserToAddRows = False
        Me.dgvAttachList.AllowUserToDeleteRows = False
        Me.dgvAttachList.AllowUserToResizeRows = False
        Me.dgvAttachList.ColDataAlign = Nothing
        Me.dgvAttachList.ColDataRowHeaderToolHeader = Nothing
        Me.dgvAttachList.ColDataType = Nothing
        Me.dgvAttachList.ColHeader = Nothing
        Me.dgvAttachList.ColLength = Nothing
        Me.dgvAttachList.ColMaxlength = Nothing
        Me.dgvAttachList.ColName = Nothing
        Me.dgvAttachList.ColReadOnly = Nothing
        DataGridViewCellStyle3.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle3.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle3.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        DataGridViewCellStyle3.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle3.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle3.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle3.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.dgvAttachList.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle3
        Me.dgvAttachList.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dgvAttachList.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.dgvcAttachShapeName, Me.dgvcAttachShapeNo, Me.dgvcAttachShapeDetail})
        Me.dgvAttachList.ColVisible = Nothing
        DataGridViewCellStyle4.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle4.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle4.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        DataGridViewCellStyle4.ForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle4.SelectionBackColor = System.Drawing.Color.FromArgb(CType(CType(184, Byte), Integer), CType(CType(204, Byte), Integer), CType(CType(228, Byte), Integer))
        DataGridViewCellStyle4.SelectionForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle4.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.dgvAttachList.DefaultCellStyle = DataGridViewCellStyle4
        Me.dgvAttachList.dsBindingSource = Nothing
        Me.dgvAttachList.dtTable = Nothing
        Me.dgvAttachList.Location = New System.Drawing.Point(36, 23)
        Me.dgvAttachList.MultiSelect = False
        Me.dgvAttachList.Name = "dgvAttachList"
        Me.dgvAttachList.ReadOnly = True
        Me.dgvAttachList.RowHeadersVisible = False
        Me.dgvAttachList.RowTemplate.Height = 21
        Me.dgvAttachList.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.dgvAttachList.Size = New System.Drawing.Size(716, 301)
        Me.dgvAttachList.StandardTab = True
        Me.dgvAttachList.TabIndex = 1
        '
        'dgvcAttachShapeName
        '
        Me.dgvcAttachShapeName.DataPropertyName = "SHAPENAME"
        Me.dgvcAttachShapeName.HeaderText = "dgvcAttachShapeName"
        Me.dgvcAttachShapeName.Name = "dgvcAttachShapeName"
        Me.dgvcAttachShapeName.ReadOnly = True
        Me.dgvcAttachShapeName.Width = 200
        '
        'dgvcAttachShapeNo
        '
        Me.dgvcAttachShapeNo.DataPropertyName = "SHAPENUMBER"
        Me.dgvcAttachShapeNo.HeaderText = "dgvcAttachShapeNo"
        Me.dgvcAttachShapeNo.Name = "dgvcAttachShapeNo"
        Me.dgvcAttachShapeNo.ReadOnly = True
        '
        'dgvcAttachShapeDetail
        '
        Me.dgvcAttachShapeDetail.DataPropertyName = "SHAPEDETAIL"
        Me.dgvcAttachShapeDetail.HeaderText = "dgvcAttachShapeDetail"
        Me.dgvcAttachShapeDetail.Name = "dgvcAttachShapeDetail"
        Me.dgvcAttachShapeDetail.ReadOnly = True
        Me.dgvcAttachShapeDetail.Width = 400
        '
        'pagActProperty
        '
        Me.pagActProperty.Controls.Add(Me.cmdDicItem4)
        Me.pagActProperty.Controls.Add(Me.lblDicItem4)
        Me.pagActProperty.Controls.Add(Me.txtDicItem4)
        Me.pagActProperty.Controls.Add(Me.cmdDicItem2)
        Me.pagActProperty.Controls.Add(Me.lblDicItem2)
        Me.pagActProperty.Controls.Add(Me.txtDicItem2)
        Me.pagActProperty.Controls.Add(Me.cmdDicItem1)
        Me.pagActProperty.Controls.Add(Me.lblDicItem1)
        Me.pagActProperty.Controls.Add(Me.txtDicItem1)
        Me.pagActProperty.Controls.Add(Me.txtTextOrCombo6)
        Me.pagActProperty.Controls.Add(Me.ddlTextOrCombo6)
        Me.pagActProperty.Controls.Add(Me.lblTextOrCombo6)
        Me.pagActProperty.Controls.Add(Me.txtTextOrCombo5)
        Me.pagActProperty.Controls.Add(Me.ddlTextOrCombo5)
        Me.pagActProperty.Controls.Add(Me.lblTextOrCombo5)
        Me.pagActProperty.Controls.Add(Me.txtTextOrCombo4)
        Me.pagActProperty.Controls.Add(Me.ddlTextOrCombo4)
        Me.pagActProperty.Controls.Add(Me.lblTextOrCombo4)
        Me.pagActProperty.Controls.Add(Me.txtTextOrCombo3)
        Me.pagActProperty.Controls.Add(Me.ddlTextOrCombo3)
        Me.pagActProperty.Controls.Add(Me.lblTextOrCombo3)
        Me.pagActProperty.Controls.Add(Me.txtTextOrCombo2)
        Me.pagActProperty.Controls.Add(Me.ddlTextOrCombo2)
        Me.pagActProperty.Controls.Add(Me.lblTextOrCombo2)
        Me.pagActProperty.Controls.Add(Me.txtTextOrCombo1)
        Me.pagActProperty.Controls.Add(Me.ddlTextOrCombo1)
        Me.pagActProperty.Controls.Add(Me.lblTextOrCombo1)
        Me.pagActProperty.Controls.Add(Me.cmdDicItem3)
        Me.pagActProperty.Controls.Add(Me.lblDicItem3)
        Me.pagActProperty.Controls.Add(Me.txtDicItem3)
        Me.pagActProperty.Location = New System.Drawing.Point(4, 22)
        Me.pagActProperty.Name = "pagActProperty"
        Me.pagActProperty.Padding = New System.Windows.Forms.Padding(3)
        Me.pagActProperty.Size = New System.Drawing.Size(794, 364)
        Me.pagActProperty.TabIndex = 2
        Me.pagActProperty.Text = "pagActProperty"
        Me.pagActProperty.UseVisualStyleBackColor = True
        '
        'cmdDicItem4
        '
        Me.cmdDicItem4.Location = New System.Drawing.Point(155, 192)
        Me.cmdDicItem4.Name = "cmdDicItem4"
        Me.cmdDicItem4.Size = New System.Drawing.Size(75, 23)
        Me.cmdDicItem4.TabIndex = 11
        Me.cmdDicItem4.Text = "DicItem"
        Me.cmdDicItem4.UseVisualStyleBackColor = True
        '
        'lblDicItem4
        '
        Me.lblDicItem4.AutoSize = True
        Me.lblDicItem4.Location = New System.Drawing.Point(14, 197)
        Me.lblDicItem4.Name = "lblDicItem4"
        Me.lblDicItem4.Size = New System.Drawing.Size(44, 12)
        Me.lblDicItem4.TabIndex = 9
        Me.lblDicItem4.Text = "DicItem"
        '
        'txtDicItem4
        '
        Me.txtDicItem4.AcceptsReturn = True
        Me.txtDicItem4.Location = New System.Drawing.Point(14, 221)
        Me.txtDicItem4.Multiline = True
        Me.txtDicItem4.Name = "txtDicItem4"
        Me.txtDicItem4.Size = New System.Drawing.Size(216, 125)
        Me.txtDicItem4.TabIndex = 10
        '
        'cmdDicItem2
        '
        Me.cmdDicItem2.Location = New System.Drawing.Point(435, 8)
        Me.cmdDicItem2.Name = "cmdDicItem2"
        Me.cmdDicItem2.Size = New System.Drawing.Size(75, 23)
        Me.cmdDicItem2.TabIndex = 5
        Me.cmdDicItem2.Text = "DicItem"
        Me.cmdDicItem2.UseVisualStyleBackColor = True
        '
        'lblDicItem2
        '
        Me.lblDicItem2.AutoSize = True
        Me.lblDicItem2.Location = New System.Drawing.Point(294, 13)
        Me.lblDicItem2.Name = "lblDicItem2"
        Me.lblDicItem2.Size = New System.Drawing.Size(44, 12)
        Me.lblDicItem2.TabIndex = 3
        Me.lblDicItem2.Text = "DicItem"
        '
        'txtDicItem2
        '
        Me.txtDicItem2.AcceptsReturn = True
        Me.txtDicItem2.Location = New System.Drawing.Point(294, 37)
        Me.txtDicItem2.Multiline = True
        Me.txtDicItem2.Name = "txtDicItem2"
        Me.txtDicItem2.Size = New System.Drawing.Size(216, 125)
        Me.txtDicItem2.TabIndex = 4
        '
        'cmdDicItem1
        '
        Me.cmdDicItem1.Location = New System.Drawing.Point(155, 8)
        Me.cmdDicItem1.Name = "cmdDicItem1"
        Me.cmdDicItem1.Size = New System.Drawing.Size(75, 23)
        Me.cmdDicItem1.TabIndex = 2
        Me.cmdDicItem1.Text = "DicItem"
        Me.cmdDicItem1.UseVisualStyleBackColor = True
        '
        'lblDicItem1
        '
        Me.lblDicItem1.AutoSize = True
        Me.lblDicItem1.Location = New System.Drawing.Point(14, 13)
        Me.lblDicItem1.Name = "lblDicItem1"
        Me.lblDicItem1.Size = New System.Drawing.Size(44, 12)
        Me.lblDicItem1.TabIndex = 0
        Me.lblDicItem1.Text = "DicItem"
        '
        'txtDicItem1
        '
        Me.txtDicItem1.AcceptsReturn = True
        Me.txtDicItem1.Location = New System.Drawing.Point(14, 37)
        Me.txtDicItem1.Multiline = True
        Me.txtDicItem1.Name = "txtDicItem1"
        Me.txtDicItem1.Size = New System.Drawing.Size(216, 125)
        Me.txtDicItem1.TabIndex = 1
        '
        'txtTextOrCombo6
        '
        Me.txtTextOrCombo6.Location = New System.Drawing.Point(619, 287)
        Me.txtTextOrCombo6.Name = "txtTextOrCombo6"
        Me.txtTextOrCombo6.Size = New System.Drawing.Size(160, 19)
        Me.txtTextOrCombo6.TabIndex = 28
        '
        'ddlTextOrCombo6
        '
        Me.ddlTextOrCombo6.FormattingEnabled = True
        Me.ddlTextOrCombo6.Location = New System.Drawing.Point(619, 287)
        Me.ddlTextOrCombo6.Name = "ddlTextOrCombo6"
        Me.ddlTextOrCombo6.Size = New System.Drawing.Size(160, 20)
        Me.ddlTextOrCombo6.TabIndex = 29
        '
        'lblTextOrCombo6
        '
        Me.lblTextOrCombo6.AutoSize = True
        Me.lblTextOrCombo6.Location = New System.Drawing.Point(518, 290)
        Me.lblTextOrCombo6.Name = "lblTextOrCombo6"
        Me.lblTextOrCombo6.Size = New System.Drawing.Size(95, 12)
        Me.lblTextOrCombo6.TabIndex = 27
        Me.lblTextOrCombo6.Text = "TextOrComboBox"
        '
        'txtTextOrCombo5
        '
        Me.txtTextOrCombo5.Location = New System.Drawing.Point(350, 287)
        Me.txtTextOrCombo5.Name = "txtTextOrCombo5"
        Me.txtTextOrCombo5.Size = New System.Drawing.Size(160, 19)
        Me.txtTextOrCombo5.TabIndex = 25
        '
        'ddlTextOrCombo5
        '
        Me.ddlTextOrCombo5.FormattingEnabled = True
        Me.ddlTextOrCombo5.Location = New System.Drawing.Point(350, 287)
        Me.ddlTextOrCombo5.Name = "ddlTextOrCombo5"
        Me.ddlTextOrCombo5.Size = New System.Drawing.Size(160, 20)
        Me.ddlTextOrCombo5.TabIndex = 26
        '
        'lblTextOrCombo5
        '
        Me.lblTextOrCombo5.AutoSize = True
        Me.lblTextOrCombo5.Location = New System.Drawing.Point(249, 290)
        Me.lblTextOrCombo5.Name = "lblTextOrCombo5"
        Me.lblTextOrCombo5.Size = New System.Drawing.Size(95, 12)
        Me.lblTextOrCombo5.TabIndex = 24
        Me.lblTextOrCombo5.Text = "TextOrComboBox"
        '
        'txtTextOrCombo4
        '
        Me.txtTextOrCombo4.Location = New System.Drawing.Point(619, 254)
        Me.txtTextOrCombo4.Name = "txtTextOrCombo4"
        Me.txtTextOrCombo4.Size = New System.Drawing.Size(160, 19)
        Me.txtTextOrCombo4.TabIndex = 22
        '
        'ddlTextOrCombo4
        '
        Me.ddlTextOrCombo4.FormattingEnabled = True
        Me.ddlTextOrCombo4.Location = New System.Drawing.Point(619, 254)
        Me.ddlTextOrCombo4.Name = "ddlTextOrCombo4"
        Me.ddlTextOrCombo4.Size = New System.Drawing.Size(160, 20)
        Me.ddlTextOrCombo4.TabIndex = 23
        '
        'lblTextOrCombo4
        '
        Me.lblTextOrCombo4.AutoSize = True
        Me.lblTextOrCombo4.Location = New System.Drawing.Point(518, 257)
        Me.lblTextOrCombo4.Name = "lblTextOrCombo4"
        Me.lblTextOrCombo4.Size = New System.Drawing.Size(95, 12)
        Me.lblTextOrCombo4.TabIndex = 21
        Me.lblTextOrCombo4.Text = "TextOrComboBox"
        '
        'txtTextOrCombo3
        '
        Me.txtTextOrCombo3.Location = New System.Drawing.Point(350, 254)
        Me.txtTextOrCombo3.Name = "txtTextOrCombo3"
        Me.txtTextOrCombo3.Size = New System.Drawing.Size(160, 19)
        Me.txtTextOrCombo3.TabIndex = 19
        '
        'ddlTextOrCombo3
        '
        Me.ddlTextOrCombo3.FormattingEnabled = True
        Me.ddlTextOrCombo3.Location = New System.Drawing.Point(350, 254)
        Me.ddlTextOrCombo3.Name = "ddlTextOrCombo3"
        Me.ddlTextOrCombo3.Size = New System.Drawing.Size(160, 20)
        Me.ddlTextOrCombo3.TabIndex = 20
        '
        'lblTextOrCombo3
        '
        Me.lblTextOrCombo3.AutoSize = True
        Me.lblTextOrCombo3.Location = New System.Drawing.Point(249, 257)
        Me.lblTextOrCombo3.Name = "lblTextOrCombo3"
        Me.lblTextOrCombo3.Size = New System.Drawing.Size(95, 12)
        Me.lblTextOrCombo3.TabIndex = 18
        Me.lblTextOrCombo3.Text = "TextOrComboBox"
        '
        'txtTextOrCombo2
        '
        Me.txtTextOrCombo2.Location = New System.Drawing.Point(619, 221)
        Me.txtTextOrCombo2.Name = "txtTextOrCombo2"
        Me.txtTextOrCombo2.Size = New System.Drawing.Size(160, 19)
        Me.txtTextOrCombo2.TabIndex = 16
        '
        'ddlTextOrCombo2
        '
        Me.ddlTextOrCombo2.FormattingEnabled = True
        Me.ddlTextOrCombo2.Location = New System.Drawing.Point(619, 221)
        Me.ddlTextOrCombo2.Name = "ddlTextOrCombo2"
        Me.ddlTextOrCombo2.Size = New System.Drawing.Size(160, 20)
        Me.ddlTextOrCombo2.TabIndex = 17
        '
        'lblTextOrCombo2
        '
        Me.lblTextOrCombo2.AutoSize = True
        Me.lblTextOrCombo2.Location = New System.Drawing.Point(518, 224)
        Me.lblTextOrCombo2.Name = "lblTextOrCombo2"
        Me.lblTextOrCombo2.Size = New System.Drawing.Size(95, 12)
        Me.lblTextOrCombo2.TabIndex = 15
        Me.lblTextOrCombo2.Text = "TextOrComboBox"
        '
        'txtTextOrCombo1
        '
        Me.txtTextOrCombo1.Location = New System.Drawing.Point(350, 221)
        Me.txtTextOrCombo1.Name = "txtTextOrCombo1"
        Me.txtTextOrCombo1.Size = New System.Drawing.Size(160, 19)
        Me.txtTextOrCombo1.TabIndex = 13
        '
        'ddlTextOrCombo1
        '
        Me.ddlTextOrCombo1.FormattingEnabled = True
        Me.ddlTextOrCombo1.Location = New System.Drawing.Point(350, 221)
        Me.ddlTextOrCombo1.Name = "ddlTextOrCombo1"
        Me.ddlTextOrCombo1.Size = New System.Drawing.Size(160, 20)
        Me.ddlTextOrCombo1.TabIndex = 14
        '
        'lblTextOrCombo1
        '
        Me.lblTextOrCombo1.AutoSize = True
        Me.lblTextOrCombo1.Location = New System.Drawing.Point(249, 224)
        Me.lblTextOrCombo1.Name = "lblTextOrCombo1"
        Me.lblTextOrCombo1.Size = New System.Drawing.Size(95, 12)
        Me.lblTextOrCombo1.TabIndex = 12
        Me.lblTextOrCombo1.Text = "TextOrComboBox"
        '
        'cmdDicItem3
        '
        Me.cmdDicItem3.Location = New System.Drawing.Point(708, 8)
        Me.cmdDicItem3.Name = "cmdDicItem3"
        Me.cmdDicItem3.Size = New System.Drawing.Size(75, 23)
        Me.cmdDicItem3.TabIndex = 8
        Me.cmdDicItem3.Text = "DicItem"
        Me.cmdDicItem3.UseVisualStyleBackColor = True
        '
        'lblDicItem3
        '
        Me.lblDicItem3.AutoSize = True
        Me.lblDicItem3.Location = New System.Drawing.Point(567, 13)
        Me.lblDicItem3.Name = "lblDicItem3"
        Me.lblDicItem3.Size = New System.Drawing.Size(44, 12)
        Me.lblDicItem3.TabIndex = 6
        Me.lblDicItem3.Text = "DicItem"
        '
        'txtDicItem3
        '
        Me.txtDicItem3.AcceptsReturn = True
        Me.txtDicItem3.Location = New System.Drawing.Point(567, 37)
        Me.txtDicItem3.Multiline = True
        Me.txtDicItem3.Name = "txtDicItem3"
        Me.txtDicItem3.Size = New System.Drawing.Size(216, 125)
        Me.txtDicItem3.TabIndex = 7
        '
        'pagRisk
        '
        Me.pagRisk.Controls.Add(Me.cmdControlList)
        Me.pagRisk.Controls.Add(Me.lblAssertion)
        Me.pagRisk.Controls.Add(Me.lblPurpose)
        Me.pagRisk.Controls.Add(Me.lstAssertion)
        Me.pagRisk.Controls.Add(Me.lstPurpose)
        Me.pagRisk.Location = New System.Drawing.Point(4, 22)
        Me.pagRisk.Name = "pagRisk"
        Me.pagRisk.Padding = New System.Windows.Forms.Padding(3)
        Me.pagRisk.Size = New System.Drawing.Size(794, 364)
        Me.pagRisk.TabIndex = 3
        Me.pagRisk.Text = "pagRisk"
        Me.pagRisk.UseVisualStyleBackColor = True
        '
        'cmdControlList
        '
        Me.cmdControlList.Location = New System.Drawing.Point(635, 9)
        Me.cmdControlList.Name = "cmdControlList"
        Me.cmdControlList.Size = New System.Drawing.Size(119, 29)
        Me.cmdControlList.TabIndex = 81
        Me.cmdControlList.Text = "cmdControlList"
        Me.cmdControlList.UseVisualStyleBackColor = True
        '
        'lblAssertion
        '
        Me.lblAssertion.AutoSize = True
        Me.lblAssertion.Location = New System.Drawing.Point(401, 26)
        Me.lblAssertion.Name = "lblAssertion"
        Me.lblAssertion.Size = New System.Drawing.Size(54, 12)
        Me.lblAssertion.TabIndex = 3
        Me.lblAssertion.Text = "Assertion"
        '
        'lblPurpose
        '
        Me.lblPurpose.AutoSize = True
        Me.lblPurpose.Location = New System.Drawing.Point(24, 26)
        Me.lblPurpose.Name = "lblPurpose"
        Me.lblPurpose.Size = New System.Drawing.Size(46, 12)
        Me.lblPurpose.TabIndex = 2
        Me.lblPurpose.Text = "Purpose"
        '
        'lstAssertion
        '
        Me.lstAssertion.CheckOnClick = True
        Me.lstAssertion.FormattingEnabled = True
        Me.lstAssertion.Location = New System.Drawing.Point(403, 52)
        Me.lstAssertion.Name = "lstAssertion"
        Me.lstAssertion.Size = New System.Drawing.Size(351, 284)
        Me.lstAssertion.TabIndex = 1
        '
        'lstPurpose
        '
        Me.lstPurpose.CheckOnClick = True
        Me.lstPurpose.FormattingEnabled = True
        Me.lstPurpose.Location = New System.Drawing.Point(26, 52)
        Me.lstPurpose.Name = "lstPurpose"
        Me.lstPurpose.Size = New System.Drawing.Size(351, 284)
        Me.lstPurpose.TabIndex = 0
        '
        'pagMultiText1
        '
        Me.pagMultiText1.Controls.Add(Me.cmdExtendMultiText13)
        Me.pagMultiText1.Controls.Add(Me.txtMultiText13)
        Me.pagMultiText1.Controls.Add(Me.lblMultiText13)
        Me.pagMultiText1.Controls.Add(Me.cmdExtendMultiText12)
        Me.pagMultiText1.Controls.Add(Me.txtMultiText12)
        Me.pagMultiText1.Controls.Add(Me.lblMultiText12)
        Me.pagMultiText1.Controls.Add(Me.cmdExtendMultiText11)
        Me.pagMultiText1.Controls.Add(Me.txtMultiText11)
        Me.pagMultiText1.Controls.Add(Me.lblMultiText11)
        Me.pagMultiText1.Location = New System.Drawing.Point(4, 22)
        Me.pagMultiText1.Name = "pagMultiText1"
        Me.pagMultiText1.Padding = New System.Windows.Forms.Padding(3)
        Me.pagMultiText1.Size = New System.Drawing.Size(794, 364)
        Me.pagMultiText1.TabIndex = 4
        Me.pagMultiText1.Text = "pagMultiText1"
        Me.pagMultiText1.UseVisualStyleBackColor = True
        '
        'cmdExtendMultiText13
        '
        Me.cmdExtendMultiText13.Location = New System.Drawing.Point(713, 240)
        Me.cmdExtendMultiText13.Name = "cmdExtendMultiText13"
        Me.cmdExtendMultiText13.Size = New System.Drawing.Size(66, 21)
        Me.cmdExtendMultiText13.TabIndex = 8
        Me.cmdExtendMultiText13.Text = "ExtendMultiText13"
        Me.cmdExtendMultiText13.UseVisualStyleBackColor = True
        '
        'txtMultiText13
        '
        Me.txtMultiText13.AcceptsReturn = True
        Me.txtMultiText13.Location = New System.Drawing.Point(19, 240)
        Me.txtMultiText13.Multiline = True
        Me.txtMultiText13.Name = "txtMultiText13"
        Me.txtMultiText13.Size = New System.Drawing.Size(688, 82)
        Me.txtMultiText13.TabIndex = 7
        '
        'lblMultiText13
        '
        Me.lblMultiText13.AutoSize = True
        Me.lblMultiText13.Location = New System.Drawing.Point(17, 225)
        Me.lblMultiText13.Name = "lblMultiText13"
        Me.lblMultiText13.Size = New System.Drawing.Size(77, 12)
        Me.lblMultiText13.TabIndex = 6
        Me.lblMultiText13.Text = "lblMultiText13"
        '
        'cmdExtendMultiText12
        '
        Me.cmdExtendMultiText12.Location = New System.Drawing.Point(713, 133)
        Me.cmdExtendMultiText12.Name = "cmdExtendMultiText12"
        Me.cmdExtendMultiText12.Size = New System.Drawing.Size(66, 21)
        Me.cmdExtendMultiText12.TabIndex = 5
        Me.cmdExtendMultiText12.Text = "ExtendMultiText12"
        Me.cmdExtendMultiText12.UseVisualStyleBackColor = True
        '
        'txtMultiText12
        '
        Me.txtMultiText12.AcceptsReturn = True
        Me.txtMultiText12.Location = New System.Drawing.Point(19, 133)
        Me.txtMultiText12.Multiline = True
        Me.txtMultiText12.Name = "txtMultiText12"
        Me.txtMultiText12.Size = New System.Drawing.Size(688, 82)
        Me.txtMultiText12.TabIndex = 4
        '
        'lblMultiText12
        '
        Me.lblMultiText12.AutoSize = True
        Me.lblMultiText12.Location = New System.Drawing.Point(17, 118)
        Me.lblMultiText12.Name = "lblMultiText12"
        Me.lblMultiText12.Size = New System.Drawing.Size(77, 12)
        Me.lblMultiText12.TabIndex = 3
        Me.lblMultiText12.Text = "lblMultiText12"
        '
        'cmdExtendMultiText11
        '
        Me.cmdExtendMultiText11.Location = New System.Drawing.Point(713, 28)
        Me.cmdExtendMultiText11.Name = "cmdExtendMultiText11"
        Me.cmdExtendMultiText11.Size = New System.Drawing.Size(66, 21)
        Me.cmdExtendMultiText11.TabIndex = 2
        Me.cmdExtendMultiText11.Text = "ExtendMultiText11"
        Me.cmdExtendMultiText11.UseVisualStyleBackColor = True
        '
        'txtMultiText11
        '
        Me.txtMultiText11.AcceptsReturn = True
        Me.txtMultiText11.Location = New System.Drawing.Point(19, 28)
        Me.txtMultiText11.Multiline = True
        Me.txtMultiText11.Name = "txtMultiText11"
        Me.txtMultiText11.Size = New System.Drawing.Size(688, 82)
        Me.txtMultiText11.TabIndex = 1
        '
        'lblMultiText11
        '
        Me.lblMultiText11.AutoSize = True
        Me.lblMultiText11.Location = New System.Drawing.Point(17, 13)
        Me.lblMultiText11.Name = "lblMultiText11"
        Me.lblMultiText11.Size = New System.Drawing.Size(77, 12)
        Me.lblMultiText11.TabIndex = 0
        Me.lblMultiText11.Text = "lblMultiText11"
        '
        'pagMultiText2
        '
        Me.pagMultiText2.Controls.Add(Me.cmdExtendMultiText24)
        Me.pagMultiText2.Controls.Add(Me.txtMultiText24)
        Me.pagMultiText2.Controls.Add(Me.lblMultiText24)
        Me.pagMultiText2.Controls.Add(Me.cmdExtendMultiText23)
        Me.pagMultiText2.Controls.Add(Me.txtMultiText23)
        Me.pagMultiText2.Controls.Add(Me.lblMultiText23)
        Me.pagMultiText2.Controls.Add(Me.cmdExtendMultiText22)
        Me.pagMultiText2.Controls.Add(Me.txtMultiText22)
        Me.pagMultiText2.Controls.Add(Me.lblMultiText22)
        Me.pagMultiText2.Controls.Add(Me.cmdExtendMultiText21)
        Me.pagMultiText2.Controls.Add(Me.txtMultiText21)
        Me.pagMultiText2.Controls.Add(Me.lblMultiText21)
        Me.pagMultiText2.Location = New System.Drawing.Point(4, 22)
        Me.pagMultiText2.Name = "pagMultiText2"
        Me.pagMultiText2.Padding = New System.Windows.Forms.Padding(3)
        Me.pagMultiText2.Size = New System.Drawing.Size(794, 364)
        Me.pagMultiText2.TabIndex = 6
        Me.pagMultiText2.Text = "pagMultiText2"
        Me.pagMultiText2.UseVisualStyleBackColor = True
        '
        'cmdExtendMultiText24
        '
        Me.cmdExtendMultiText24.Location = New System.Drawing.Point(713, 285)
        Me.cmdExtendMultiText24.Name = "cmdExtendMultiText24"
        Me.cmdExtendMultiText24.Size = New System.Drawing.Size(66, 21)
        Me.cmdExtendMultiText24.TabIndex = 11
        Me.cmdExtendMultiText24.Text = "ExtendMultiText24"
        Me.cmdExtendMultiText24.UseVisualStyleBackColor = True
        '
        'txtMultiText24
        '
        Me.txtMultiText24.AcceptsReturn = True
        Me.txtMultiText24.Location = New System.Drawing.Point(19, 285)
        Me.txtMultiText24.Multiline = True
        Me.txtMultiText24.Name = "txtMultiText24"
        Me.txtMultiText24.Size = New System.Drawing.Size(688, 64)
        Me.txtMultiText24.TabIndex = 10
        '
        'lblMultiText24
        '
        Me.lblMultiText24.AutoSize = True
        Me.lblMultiText24.Location = New System.Drawing.Point(17, 270)
        Me.lblMultiText24.Name = "lblMultiText24"
        Me.lblMultiText24.Size = New System.Drawing.Size(77, 12)
        Me.lblMultiText24.TabIndex = 9
        Me.lblMultiText24.Text = "lblMultiText24"
        '
        'cmdExtendMultiText23
        '
        Me.cmdExtendMultiText23.Location = New System.Drawing.Point(713, 200)
        Me.cmdExtendMultiText23.Name = "cmdExtendMultiText23"
        Me.cmdExtendMultiText23.Size = New System.Drawing.Size(66, 21)
        Me.cmdExtendMultiText23.TabIndex = 8
        Me.cmdExtendMultiText23.Text = "ExtendMultiText23"
        Me.cmdExtendMultiText23.UseVisualStyleBackColor = True
        '
        'txtMultiText23
        '
        Me.txtMultiText23.AcceptsReturn = True
        Me.txtMultiText23.Location = New System.Drawing.Point(19, 200)
        Me.txtMultiText23.Multiline = True
        Me.txtMultiText23.Name = "txtMultiText23"
        Me.txtMultiText23.Size = New System.Drawing.Size(688, 64)
        Me.txtMultiText23.TabIndex = 7
        '
        'lblMultiText23
        '
        Me.lblMultiText23.AutoSize = True
        Me.lblMultiText23.Location = New System.Drawing.Point(17, 185)
        Me.lblMultiText23.Name = "lblMultiText23"
        Me.lblMultiText23.Size = New System.Drawing.Size(77, 12)
        Me.lblMultiText23.TabIndex = 6
        Me.lblMultiText23.Text = "lblMultiText23"
        '
        'cmdExtendMultiText22
        '
        Me.cmdExtendMultiText22.Location = New System.Drawing.Point(713, 114)
        Me.cmdExtendMultiText22.Name = "cmdExtendMultiText22"
        Me.cmdExtendMultiText22.Size = New System.Drawing.Size(66, 21)
        Me.cmdExtendMultiText22.TabIndex = 5
        Me.cmdExtendMultiText22.Text = "ExtendMultiText22"
        Me.cmdExtendMultiText22.UseVisualStyleBackColor = True
        '
        'txtMultiText22
        '
        Me.txtMultiText22.AcceptsReturn = True
        Me.txtMultiText22.Location = New System.Drawing.Point(19, 114)
        Me.txtMultiText22.Multiline = True
        Me.txtMultiText22.Name = "txtMultiText22"
        Me.txtMultiText22.Size = New System.Drawing.Size(688, 64)
        Me.txtMultiText22.TabIndex = 4
        '
        'lblMultiText22
        '
        Me.lblMultiText22.AutoSize = True
        Me.lblMultiText22.Location = New System.Drawing.Point(17, 99)
        Me.lblMultiText22.Name = "lblMultiText22"
        Me.lblMultiText22.Size = New System.Drawing.Size(77, 12)
        Me.lblMultiText22.TabIndex = 3
        Me.lblMultiText22.Text = "lblMultiText22"
        '
        'cmdExtendMultiText21
        '
        Me.cmdExtendMultiText21.Location = New System.Drawing.Point(713, 26)
        Me.cmdExtendMultiText21.Name = "cmdExtendMultiText21"
        Me.cmdExtendMultiText21.Size = New System.Drawing.Size(66, 21)
        Me.cmdExtendMultiText21.TabIndex = 2
        Me.cmdExtendMultiText21.Text = "ExtendMultiText21"
        Me.cmdExtendMultiText21.UseVisualStyleBackColor = True
        '
        'txtMultiText21
        '
        Me.txtMultiText21.AcceptsReturn = True
        Me.txtMultiText21.Location = New System.Drawing.Point(19, 26)
        Me.txtMultiText21.Multiline = True
        Me.txtMultiText21.Name = "txtMultiText21"
        Me.txtMultiText21.Size = New System.Drawing.Size(688, 64)
        Me.txtMultiText21.TabIndex = 1
        '
        'lblMultiText21
        '
        Me.lblMultiText21.AutoSize = True
        Me.lblMultiText21.Location = New System.Drawing.Point(17, 11)
        Me.lblMultiText21.Name = "lblMultiText21"
        Me.lblMultiText21.Size = New System.Drawing.Size(77, 12)
        Me.lblMultiText21.TabIndex = 0
        Me.lblMultiText21.Text = "lblMultiText21"
        '
        'pagTargetRisk
        '
        Me.pagTargetRisk.Controls.Add(Me.grpTargetRiskInfo)
        Me.pagTargetRisk.Controls.Add(Me.dgvRiskList)
        Me.pagTargetRisk.Location = New System.Drawing.Point(4, 22)
        Me.pagTargetRisk.Name = "pagTargetRisk"
        Me.pagTargetRisk.Padding = New System.Windows.Forms.Padding(3)
        Me.pagTargetRisk.Size = New System.Drawing.Size(794, 364)
        Me.pagTargetRisk.TabIndex = 5
        Me.pagTargetRisk.Text = "pagTargetRisk"
        Me.pagTargetRisk.UseVisualStyleBackColor = True
        '
        'grpTargetRiskInfo
        '
        Me.grpTargetRiskInfo.Controls.Add(Me.uctTargetDiagramDDL)
        Me.grpTargetRiskInfo.Controls.Add(Me.cmdDelRisk)
        Me.grpTargetRiskInfo.Controls.Add(Me.cmdAddRisk)
        Me.grpTargetRiskInfo.Controls.Add(Me.txtRiskDetail)
        Me.grpTargetRiskInfo.Controls.Add(Me.ddlTargetRisk)
        Me.grpTargetRiskInfo.Controls.Add(Me.lblTargetRisk)
        Me.grpTargetRiskInfo.Location = New System.Drawing.Point(24, 150)
        Me.grpTargetRiskInfo.Name = "grpTargetRiskInfo"
        Me.grpTargetRiskInfo.Size = New System.Drawing.Size(743, 208)
        Me.grpTargetRiskInfo.TabIndex = 1
        Me.grpTargetRiskInfo.TabStop = False
        Me.grpTargetRiskInfo.Text = "TargetRiskInfo"
        '
        'uctTargetDiagramDDL
        '
        Me.uctTargetDiagramDDL.Location = New System.Drawing.Point(23, 18)
        Me.uctTargetDiagramDDL.Name = "uctTargetDiagramDDL"
        Me.uctTargetDiagramDDL.Size = New System.Drawing.Size(699, 39)
        Me.uctTargetDiagramDDL.TabIndex = 0
        '
        'cmdDelRisk
        '
        Me.cmdDelRisk.Location = New System.Drawing.Point(656, 126)
        Me.cmdDelRisk.Name = "cmdDelRisk"
        Me.cmdDelRisk.Size = New System.Drawing.Size(66, 21)
        Me.cmdDelRisk.TabIndex = 5
        Me.cmdDelRisk.Text = "DelRisk"
        Me.cmdDelRisk.UseVisualStyleBackColor = True
        '
        'cmdAddRisk
        '
        Me.cmdAddRisk.Location = New System.Drawing.Point(656, 99)
        Me.cmdAddRisk.Name = "cmdAddRisk"
        Me.cmdAddRisk.Size = New System.Drawing.Size(66, 21)
        Me.cmdAddRisk.TabIndex = 4
        Me.cmdAddRisk.Text = "AddRisk"
        Me.cmdAddRisk.UseVisualStyleBackColor = True
        '
        'txtRiskDetail
        '
        Me.txtRiskDetail.AcceptsReturn = True
        Me.txtRiskDetail.Location = New System.Drawing.Point(102, 99)
        Me.txtRiskDetail.Multiline = True
        Me.txtRiskDetail.Name = "txtRiskDetail"
        Me.txtRiskDetail.Size = New System.Drawing.Size(548, 94)
        Me.txtRiskDetail.TabIndex = 3
        '
        'ddlTargetRisk
        '
        Me.ddlTargetRisk.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ddlTargetRisk.FormattingEnabled = True
        Me.ddlTargetRisk.Location = New System.Drawing.Point(102, 63)
        Me.ddlTargetRisk.Name = "ddlTargetRisk"
        Me.ddlTargetRisk.Size = New System.Drawing.Size(339, 20)
        Me.ddlTargetRisk.TabIndex = 2
        '
        'lblTargetRisk
        '
        Me.lblTargetRisk.AutoSize = True
        Me.lblTargetRisk.Location = New System.Drawing.Point(25, 66)
        Me.lblTargetRisk.Name = "lblTargetRisk"
        Me.lblTargetRisk.Size = New System.Drawing.Size(61, 12)
        Me.lblTargetRisk.TabIndex = 1
        Me.lblTargetRisk.Text = "TargetRisk"
        '
        'dgvRiskList
        '
        Me.dgvRiskList.AllowUserToAddRows = False
        Me.dgvRiskList.AllowUserToDeleteRows = False
        Me.dgvRiskList.AllowUserToResizeRows = False
        Me.dgvRiskList.ColDataAlign = Nothing
        Me.dgvRiskList.ColDataRowHeaderToolHeader = Nothing
        Me.dgvRiskList.ColDataType = Nothing
        Me.dgvRiskList.ColHeader = Nothing
        Me.dgvRiskList.ColLength = Nothing
        Me.dgvRiskList.ColMaxlength = Nothing
        Me.dgvRiskList.ColName = Nothing
        Me.dgvRiskList.ColReadOnly = Nothing
        DataGridViewCellStyle5.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle5.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle5.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        DataGridViewCellStyle5.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle5.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle5.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle5.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.dgvRiskList.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle5
        Me.dgvRiskList.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dgvRiskList.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.dgvcDiagramIDLst, Me.dgvcRiskNoLst, Me.dgvcRiskDetailLst})
        Me.dgvRiskList.ColVisible = Nothing
        DataGridViewCellStyle6.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle6.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle6.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        DataGridViewCellStyle6.ForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle6.SelectionBackColor = System.Drawing.Color.FromArgb(CType(CType(184, Byte), Integer), CType(CType(204, Byte), Integer), CType(CType(228, Byte), Integer))
        DataGridViewCellStyle6.SelectionForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle6.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.dgvRiskList.DefaultCellStyle = DataGridViewCellStyle6
        Me.dgvRiskList.dsBindingSource = Nothing
        Me.dgvRiskList.dtTable = Nothing
        Me.dgvRiskList.Location = New System.Drawing.Point(24, 20)
        Me.dgvRiskList.MultiSelect = False
        Me.dgvRiskList.Name = "dgvRiskList"
        Me.dgvRiskList.ReadOnly = True
        Me.dgvRiskList.RowHeadersVisible = False
        Me.dgvRiskList.RowTemplate.Height = 21
        Me.dgvRiskList.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.dgvRiskList.Size = New System.Drawing.Size(743, 124)
        Me.dgvRiskList.StandardTab = True
        Me.dgvRiskList.TabIndex = 0
        '
        'dgvcDiagramIDLst
        '
        Me.dgvcDiagramIDLst.HeaderText = "DiagramIDLst"
        Me.dgvcDiagramIDLst.Name = "dgvcDiagramIDLst"
        Me.dgvcDiagramIDLst.ReadOnly = True
        Me.dgvcDiagramIDLst.Width = 150
        '
        'dgvcRiskNoLst
        '
        Me.dgvcRiskNoLst.HeaderText = "RiskNoLst"
        Me.dgvcRiskNoLst.Name = "dgvcRiskNoLst"
        Me.dgvcRiskNoLst.ReadOnly = True
        Me.dgvcRiskNoLst.Width = 150
        '
        'dgvcRiskDetailLst
        '
        Me.dgvcRiskDetailLst.HeaderText = "RiskDetailLst"
        Me.dgvcRiskDetailLst.Name = "dgvcRiskDetailLst"
        Me.dgvcRiskDetailLst.ReadOnly = True
        Me.dgvcRiskDetailLst.Width = 430
        '
        'cmdOk
        '
        Me.cmdOk.Location = New System.Drawing.Point(644, 626)
        Me.cmdOk.Name = "cmdOk"
        Me.cmdOk.Size = New System.Drawing.Size(84, 29)
        Me.cmdOk.TabIndex = 50
        Me.cmdOk.Text = "cmdOK"
        Me.cmdOk.UseVisualStyleBackColor = True
        '
        'uctExtendItem
        '
        Me.uctExtendItem.Location = New System.Drawing.Point(35, 250)
        Me.uctExtendItem.Name = "uctExtendItem"
        Me.uctExtendItem.Size = New System.Drawing.Size(769, 363)
        Me.uctExtendItem.TabIndex = 40
        '
        'cmdPrev
        '
        Me.cmdPrev.Location = New System.Drawing.Point(17, 626)
        Me.cmdPrev.Name = "cmdPrev"
        Me.cmdPrev.Size = New System.Drawing.Size(84, 29)
        Me.cmdPrev.TabIndex = 70
        Me.cmdPrev.Text = "cmdPrev"
        Me.cmdPrev.UseVisualStyleBackColor = True
        '
        'cmdNext
        '
        Me.cmdNext.Location = New System.Drawing.Point(107, 626)
        Me.cmdNext.Name = "cmdNext"
        Me.cmdNext.Size = New System.Drawing.Size(84, 29)
        Me.cmdNext.TabIndex = 80
        Me.cmdNext.Text = "cmdNext"
        Me.cmdNext.UseVisualStyleBackColor = True
        '
        'cmdCancel
        '
        Me.cmdCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.cmdCancel.Location = New System.Drawing.Point(734, 627)
        Me.cmdCancel.Name = "cmdCancel"
        Me.cmdCancel.Size = New System.Drawing.Size(84, 29)
        Me.cmdCancel.TabIndex = 60
        Me.cmdCancel.Text = "cmdCancel"
        Me.cmdCancel.UseVisualStyleBackColor = True
        '
        'frmBaseShapeItemIO
        '
        Me.AcceptButton = Me.cmdOk
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Inherit
        Me.CancelButton = Me.cmdCancel
        Me.ClientSize = New System.Drawing.Size(834, 661)
        Me.Controls.Add(Me.tabItem)
        Me.Controls.Add(Me.cmdCancel)
        Me.Controls.Add(Me.cmdNext)
        Me.Controls.Add(Me.cmdPrev)
        Me.Controls.Add(Me.cmdOk)
        Me.Controls.Add(Me.uctExtendItem)
        Me.Name = "frmBaseShapeItemIO"
        Me.Text = "%PRODUCT_NAME% - %SHAPETYPE_NAME%"
        Me.tabItem.ResumeLayout(False)
        Me.pagNumber.ResumeLayout(False)
        Me.grpDocumentInfo.ResumeLayout(False)
        Me.grpDocumentInfo.PerformLayout()
        CType(Me.dgvNumSet, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pagAttachIncident.ResumeLayout(False)
        CType(Me.dgvAttachList, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pagActProperty.ResumeLayout(False)
        Me.pagActProperty.PerformLayout()
        Me.pagRisk.ResumeLayout(False)
        Me.pagRisk.PerformLayout()
        Me.pagMultiText1.ResumeLayout(False)
        Me.pagMultiText1.PerformLayout()
        Me.pagMultiText2.ResumeLayout(False)
        Me.pagMultiText2.PerformLayout()
        Me.pagTargetRisk.ResumeLayout(False)
        Me.grpTargetRiskInfo.ResumeLayout(False)
        Me.grpTargetRiskInfo.PerformLayout()
        CType(Me.dgvRiskList, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents uctExtendItem As uctExtendItemInput
    Friend WithEvents tabItem As System.Windows.Forms.TabControl
    Friend WithEvents cmdOk As System.Windows.Forms.Button
    Friend WithEvents cmdPrev As Button
    Friend WithEvents cmdNext As Button
    Friend WithEvents pagNumber As TabPage
    Friend WithEvents dgvNumSet As cmpDataGridView4List
    Friend WithEvents cmdCancel As cmpButtonCancel
    Friend WithEvents dgvcNumSetShapeLst As DataGridViewTextBoxColumn
    Friend WithEvents dgvcNumSetNumerLst As DataGridViewTextBoxColumn
    Friend WithEvents pagAttachIncident As TabPage
    Friend WithEvents dgvAttachList As cmpDataGridView4List
    Friend WithEvents dgvcAttachShapeName As DataGridViewTextBoxColumn
    Friend WithEvents dgvcAttachShapeNo As DataGridViewTextBoxColumn
    Friend WithEvents dgvcAttachShapeDetail As DataGridViewTextBoxColumn
    Friend WithEvents cmdDetail As Button
    Friend WithEvents pagActProperty As TabPage
    Friend WithEvents pagRisk As TabPage
    Friend WithEvents lblAssertion As Label
    Friend WithEvents lblPurpose As Label
    Friend WithEvents lstAssertion As cmpCheckedListBox
    Friend WithEvents lstPurpose As cmpCheckedListBox
    Friend WithEvents cmdDicItem3 As Button
    Friend WithEvents lblDicItem3 As Label
    Friend WithEvents txtDicItem3 As cmpTextBoxMultiLine
    Friend WithEvents cmdDicItem2 As Button
    Friend WithEvents lblDicItem2 As Label
    Friend WithEvents txtDicItem2 As cmpTextBoxMultiLine
    Friend WithEvents cmdDicItem1 As Button
    Friend WithEvents lblDicItem1 As Label
    Friend WithEvents txtDicItem1 As cmpTextBoxMultiLine
    Friend WithEvents txtTextOrCombo6 As TextBox
    Friend WithEvents ddlTextOrCombo6 As ComboBox
    Friend WithEvents lblTextOrCombo6 As Label
    Friend WithEvents txtTextOrCombo5 As TextBox
    Friend WithEvents ddlTextOrCombo5 As ComboBox
    Friend WithEvents lblTextOrCombo5 As Label
    Friend WithEvents txtTextOrCombo4 As TextBox
    Friend WithEvents ddlTextOrCombo4 As ComboBox
    Friend WithEvents lblTextOrCombo4 As Label
    Friend WithEvents txtTextOrCombo3 As TextBox
    Friend WithEvents ddlTextOrCombo3 As ComboBox
    Friend WithEvents lblTextOrCombo3 As Label
    Friend WithEvents txtTextOrCombo2 As TextBox
    Friend WithEvents ddlTextOrCombo2 As ComboBox
    Friend WithEvents lblTextOrCombo2 As Label
    Friend WithEvents txtTextOrCombo1 As TextBox
    Friend WithEvents ddlTextOrCombo1 As ComboBox
    Friend WithEvents lblTextOrCombo1 As Label
    Friend WithEvents pagMultiText1 As TabPage
    Friend WithEvents cmdExtendMultiText13 As Button
    Friend WithEvents txtMultiText13 As cmpTextBoxMultiLine
    Friend WithEvents lblMultiText13 As Label
    Friend WithEvents cmdExtendMultiText12 As Button
    Friend WithEvents txtMultiText12 As cmpTextBoxMultiLine
    Friend WithEvents lblMultiText12 As Label
    Friend WithEvents cmdExtendMultiText11 As Button
    Friend WithEvents txtMultiText11 As cmpTextBoxMultiLine
    Friend WithEvents lblMultiText11 As Label
    Friend WithEvents pagTargetRisk As TabPage
    Friend WithEvents grpTargetRiskInfo As GroupBox
    Friend WithEvents dgvRiskList As cmpDataGridView4List
    Friend WithEvents cmdDelRisk As Button
    Friend WithEvents cmdAddRisk As Button
    Friend WithEvents txtRiskDetail As cmpTextBoxMultiLine
    Friend WithEvents ddlTargetRisk As ComboBox
    Friend WithEvents lblTargetRisk As Label
    Friend WithEvents uctTargetDiagramDDL As uctDiagramDDL
    Friend WithEvents dgvcDiagramIDLst As DataGridViewTextBoxColumn
    Friend WithEvents dgvcRiskNoLst As DataGridViewTextBoxColumn
    Friend WithEvents dgvcRiskDetailLst As DataGridViewTextBoxColumn
    Friend WithEvents grpDocumentInfo As GroupBox
    Friend WithEvents txtDistFileInfo As TextBox
    Friend WithEvents lblDistFileInfo As Label
    Friend WithEvents txtProductVersion As TextBox
    Friend WithEvents lblProductVersion As Label
    Friend WithEvents pagMultiText2 As TabPage
    Friend WithEvents cmdExtendMultiText24 As Button
    Friend WithEvents txtMultiText24 As cmpTextBoxMultiLine
    Friend WithEvents lblMultiText24 As Label
    Friend WithEvents cmdExtendMultiText23 As Button
    Friend WithEvents txtMultiText23 As cmpTextBoxMultiLine
    Friend WithEvents lblMultiText23 As Label
    Friend WithEvents cmdExtendMultiText22 As Button
    Friend WithEvents txtMultiText22 As cmpTextBoxMultiLine
    Friend WithEvents lblMultiText22 As Label
    Friend WithEvents cmdExtendMultiText21 As Button
    Friend WithEvents txtMultiText21 As cmpTextBoxMultiLine
    Friend WithEvents lblMultiText21 As Label
    Friend WithEvents cmdControlList As Button
    Friend WithEvents cmdDicItem4 As Button
    Friend WithEvents lblDicItem4 As Label
    Friend WithEvents txtDicItem4 As cmpTextBoxMultiLine
End Class
