<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Class uctExtendItemInput
    Inherits System.Windows.Forms.UserControl

    'Control overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()>
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        Dim DataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle2 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle3 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle4 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle5 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle6 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Me.ddlExtItemCombo = New System.Windows.Forms.ComboBox()
        Me.txtExtItemSingle = New System.Windows.Forms.TextBox()
        Me.lblExtClassificationNameLst = New System.Windows.Forms.Label()
        Me.grpExtItemInputControl = New System.Windows.Forms.GroupBox()
        Me.panDecisionTree = New System.Windows.Forms.Panel()
        Me.txtDTResult = New System.Windows.Forms.TextBox()
        Me.lblDTResult = New System.Windows.Forms.Label()
        Me.cmdInputDecision = New System.Windows.Forms.Button()
        Me.cmdExtendExtMulti = New System.Windows.Forms.Button()
        Me.txtExtClassificationName = New System.Windows.Forms.TextBox()
        Me.txtExtItemName = New System.Windows.Forms.TextBox()
        Me.txtExtItemMaxLength = New System.Windows.Forms.TextBox()
        Me.lblExtItemNameLst = New System.Windows.Forms.Label()
        Me.lblExtItemValueLst = New System.Windows.Forms.Label()
        Me.lblExtItemMaxLength = New System.Windows.Forms.Label()
        Me.cmdInitDecision = New System.Windows.Forms.Button()
        Me.dgvDecisionAnswer = New BrideNo.cmpDataGridView4List()
        Me.dgvcDecisionRowNo = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.dgvcDecisionContent = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.dgvcDecisionAnswer = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ClstItemList = New BrideNo.cmpCheckedListBox()
        Me.RlstItemList = New BrideNo.cmpChecedListBoxRadio()
        Me.txtExtItemMulti = New BrideNo.cmpTextBoxMultiLine()
        Me.dgvItem = New BrideNo.cmpDataGridView4List()
        Me.dgvcExtItemName = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.dgvcExtItemValue = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ShapeID = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ID = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Type = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.dgvClassification = New BrideNo.cmpDataGridView4List()
        Me.dvgcExtClassificationName = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.grpExtItemInputControl.SuspendLayout()
        Me.panDecisionTree.SuspendLayout()
        CType(Me.dgvDecisionAnswer, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dgvItem, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dgvClassification, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'ddlExtItemCombo
        '
        Me.ddlExtItemCombo.FormattingEnabled = True
        Me.ddlExtItemCombo.Location = New System.Drawing.Point(19, 30)
        Me.ddlExtItemCombo.Name = "ddlExtItemCombo"
        Me.ddlExtItemCombo.Size = New System.Drawing.Size(478, 20)
        Me.ddlExtItemCombo.TabIndex = 19
        '
        'txtExtItemSingle
        '
        Me.txtExtItemSingle.Location = New System.Drawing.Point(19, 30)
        Me.txtExtItemSingle.Name = "txtExtItemSingle"
        Me.txtExtItemSingle.Size = New System.Drawing.Size(478, 19)
        Me.txtExtItemSingle.TabIndex = 18
        '
        'lblExtClassificationNameLst
        '
        Me.lblExtClassificationNameLst.AutoSize = True
        Me.lblExtClassificationNameLst.Location = New System.Drawing.Point(9, 178)
        Me.lblExtClassificationNameLst.Name = "lblExtClassificationNameLst"
        Me.lblExtClassificationNameLst.Size = New System.Drawing.Size(149, 12)
        Me.lblExtClassificationNameLst.TabIndex = 20
        Me.lblExtClassificationNameLst.Text = "lblExtClassificationNameLst"
        '
        'grpExtItemInputControl
        '
        Me.grpExtItemInputControl.Controls.Add(Me.panDecisionTree)
        Me.grpExtItemInputControl.Controls.Add(Me.ClstItemList)
        Me.grpExtItemInputControl.Controls.Add(Me.ddlExtItemCombo)
        Me.grpExtItemInputControl.Controls.Add(Me.RlstItemList)
        Me.grpExtItemInputControl.Controls.Add(Me.txtExtItemSingle)
        Me.grpExtItemInputControl.Controls.Add(Me.txtExtItemMulti)
        Me.grpExtItemInputControl.Controls.Add(Me.cmdExtendExtMulti)
        Me.grpExtItemInputControl.Location = New System.Drawing.Point(251, 177)
        Me.grpExtItemInputControl.Name = "grpExtItemInputControl"
        Me.grpExtItemInputControl.Size = New System.Drawing.Size(512, 185)
        Me.grpExtItemInputControl.TabIndex = 3
        Me.grpExtItemInputControl.TabStop = False
        Me.grpExtItemInputControl.Text = "ExtItemInputControl"
        '
        'panDecisionTree
        '
        Me.panDecisionTree.Controls.Add(Me.cmdInitDecision)
        Me.panDecisionTree.Controls.Add(Me.txtDTResult)
        Me.panDecisionTree.Controls.Add(Me.lblDTResult)
        Me.panDecisionTree.Controls.Add(Me.cmdInputDecision)
        Me.panDecisionTree.Controls.Add(Me.dgvDecisionAnswer)
        Me.panDecisionTree.Location = New System.Drawing.Point(6, 13)
        Me.panDecisionTree.Name = "panDecisionTree"
        Me.panDecisionTree.Size = New System.Drawing.Size(500, 163)
        Me.panDecisionTree.TabIndex = 21
        '
        'txtDTResult
        '
        Me.txtDTResult.Location = New System.Drawing.Point(70, 138)
        Me.txtDTResult.Name = "txtDTResult"
        Me.txtDTResult.ReadOnly = True
        Me.txtDTResult.Size = New System.Drawing.Size(202, 19)
        Me.txtDTResult.TabIndex = 28
        Me.txtDTResult.TabStop = False
        '
        'lblDTResult
        '
        Me.lblDTResult.AutoSize = True
        Me.lblDTResult.Location = New System.Drawing.Point(3, 141)
        Me.lblDTResult.Name = "lblDTResult"
        Me.lblDTResult.Size = New System.Drawing.Size(53, 12)
        Me.lblDTResult.TabIndex = 27
        Me.lblDTResult.Text = "DTResult"
        '
        'cmdInputDecision
        '
        Me.cmdInputDecision.Location = New System.Drawing.Point(366, 135)
        Me.cmdInputDecision.Name = "cmdInputDecision"
        Me.cmdInputDecision.Size = New System.Drawing.Size(125, 25)
        Me.cmdInputDecision.TabIndex = 1
        Me.cmdInputDecision.Text = "cmdInputDecision"
        Me.cmdInputDecision.UseVisualStyleBackColor = True
        '
        'cmdExtendExtMulti
        '
        Me.cmdExtendExtMulti.Location = New System.Drawing.Point(440, 18)
        Me.cmdExtendExtMulti.Name = "cmdExtendExtMulti"
        Me.cmdExtendExtMulti.Size = New System.Drawing.Size(66, 21)
        Me.cmdExtendExtMulti.TabIndex = 16
        Me.cmdExtendExtMulti.Text = "ExtendExtMulti"
        Me.cmdExtendExtMulti.UseVisualStyleBackColor = True
        '
        'txtExtClassificationName
        '
        Me.txtExtClassificationName.Location = New System.Drawing.Point(11, 195)
        Me.txtExtClassificationName.Multiline = True
        Me.txtExtClassificationName.Name = "txtExtClassificationName"
        Me.txtExtClassificationName.ReadOnly = True
        Me.txtExtClassificationName.Size = New System.Drawing.Size(232, 39)
        Me.txtExtClassificationName.TabIndex = 22
        Me.txtExtClassificationName.TabStop = False
        '
        'txtExtItemName
        '
        Me.txtExtItemName.Location = New System.Drawing.Point(11, 262)
        Me.txtExtItemName.Multiline = True
        Me.txtExtItemName.Name = "txtExtItemName"
        Me.txtExtItemName.ReadOnly = True
        Me.txtExtItemName.Size = New System.Drawing.Size(232, 39)
        Me.txtExtItemName.TabIndex = 23
        Me.txtExtItemName.TabStop = False
        '
        'txtExtItemMaxLength
        '
        Me.txtExtItemMaxLength.Location = New System.Drawing.Point(11, 333)
        Me.txtExtItemMaxLength.Name = "txtExtItemMaxLength"
        Me.txtExtItemMaxLength.ReadOnly = True
        Me.txtExtItemMaxLength.Size = New System.Drawing.Size(109, 19)
        Me.txtExtItemMaxLength.TabIndex = 24
        Me.txtExtItemMaxLength.TabStop = False
        Me.txtExtItemMaxLength.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'lblExtItemNameLst
        '
        Me.lblExtItemNameLst.AutoSize = True
        Me.lblExtItemNameLst.Location = New System.Drawing.Point(9, 242)
        Me.lblExtItemNameLst.Name = "lblExtItemNameLst"
        Me.lblExtItemNameLst.Size = New System.Drawing.Size(101, 12)
        Me.lblExtItemNameLst.TabIndex = 25
        Me.lblExtItemNameLst.Text = "lblExtItemNameLst"
        '
        'lblExtItemValueLst
        '
        Me.lblExtItemValueLst.AutoSize = True
        Me.lblExtItemValueLst.Location = New System.Drawing.Point(428, 10)
        Me.lblExtItemValueLst.Name = "lblExtItemValueLst"
        Me.lblExtItemValueLst.Size = New System.Drawing.Size(101, 12)
        Me.lblExtItemValueLst.TabIndex = 2
        Me.lblExtItemValueLst.Text = "lblExtItemValueLst"
        Me.lblExtItemValueLst.Visible = False
        '
        'lblExtItemMaxLength
        '
        Me.lblExtItemMaxLength.AutoSize = True
        Me.lblExtItemMaxLength.Location = New System.Drawing.Point(9, 312)
        Me.lblExtItemMaxLength.Name = "lblExtItemMaxLength"
        Me.lblExtItemMaxLength.Size = New System.Drawing.Size(111, 12)
        Me.lblExtItemMaxLength.TabIndex = 26
        Me.lblExtItemMaxLength.Text = "lblExtItemMaxLength"
        '
        'cmdInitDecision
        '
        Me.cmdInitDecision.Location = New System.Drawing.Point(278, 135)
        Me.cmdInitDecision.Name = "cmdInitDecision"
        Me.cmdInitDecision.Size = New System.Drawing.Size(82, 25)
        Me.cmdInitDecision.TabIndex = 29
        Me.cmdInitDecision.Text = "cmdInitDecision"
        Me.cmdInitDecision.UseVisualStyleBackColor = True
        '
        'dgvDecisionAnswer
        '
        Me.dgvDecisionAnswer.AllowUserToAddRows = False
        Me.dgvDecisionAnswer.AllowUserToDeleteRows = False
        Me.dgvDecisionAnswer.AllowUserToResizeRows = False
        Me.dgvDecisionAnswer.ColDataAlign = Nothing
        Me.dgvDecisionAnswer.ColDataRowHeaderToolHeader = Nothing
        Me.dgvDecisionAnswer.ColDataType = Nothing
        Me.dgvDecisionAnswer.ColHeader = Nothing
        Me.dgvDecisionAnswer.ColLength = Nothing
        Me.dgvDecisionAnswer.ColMaxlength = Nothing
        Me.dgvDecisionAnswer.ColName = Nothing
        Me.dgvDecisionAnswer.ColReadOnly = Nothing
        DataGridViewCellStyle1.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle1.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle1.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        DataGridViewCellStyle1.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle1.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle1.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle1.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.dgvDecisionAnswer.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle1
        Me.dgvDecisionAnswer.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dgvDecisionAnswer.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.dgvcDecisionRowNo, Me.dgvcDecisionContent, Me.dgvcDecisionAnswer})
        Me.dgvDecisionAnswer.ColVisible = Nothing
        DataGridViewCellStyle2.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle2.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle2.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        DataGridViewCellStyle2.ForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle2.SelectionBackColor = System.Drawing.Color.FromArgb(CType(CType(184, Byte), Integer), CType(CType(204, Byte), Integer), CType(CType(228, Byte), Integer))
        DataGridViewCellStyle2.SelectionForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle2.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.dgvDecisionAnswer.DefaultCellStyle = DataGridViewCellStyle2
        Me.dgvDecisionAnswer.dsBindingSource = Nothing
        Me.dgvDecisionAnswer.dtTable = Nothing
        Me.dgvDecisionAnswer.Location = New System.Drawing.Point(5, 5)
        Me.dgvDecisionAnswer.MultiSelect = False
        Me.dgvDecisionAnswer.Name = "dgvDecisionAnswer"
        Me.dgvDecisionAnswer.ReadOnly = True
        Me.dgvDecisionAnswer.RowHeadersVisible = False
        Me.dgvDecisionAnswer.RowTemplate.Height = 21
        Me.dgvDecisionAnswer.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.dgvDecisionAnswer.Size = New System.Drawing.Size(486, 121)
        Me.dgvDecisionAnswer.StandardTab = True
        Me.dgvDecisionAnswer.TabIndex = 0
        '
        'dgvcDecisionRowNo
        '
        Me.dgvcDecisionRowNo.HeaderText = "DecisionRowNo"
        Me.dgvcDecisionRowNo.Name = "dgvcDecisionRowNo"
        Me.dgvcDecisionRowNo.ReadOnly = True
        Me.dgvcDecisionRowNo.Width = 30
        '
        'dgvcDecisionContent
        '
        Me.dgvcDecisionContent.HeaderText = "DecisionContent"
        Me.dgvcDecisionContent.Name = "dgvcDecisionContent"
        Me.dgvcDecisionContent.ReadOnly = True
        Me.dgvcDecisionContent.Width = 390
        '
        'dgvcDecisionAnswer
        '
        Me.dgvcDecisionAnswer.HeaderText = "DecisionAnswer"
        Me.dgvcDecisionAnswer.Name = "dgvcDecisionAnswer"
        Me.dgvcDecisionAnswer.ReadOnly = True
        Me.dgvcDecisionAnswer.Width = 45
        '
        'ClstItemList
        '
        Me.ClstItemList.CheckOnClick = True
        Me.ClstItemList.FormattingEnabled = True
        Me.ClstItemList.Location = New System.Drawing.Point(19, 18)
        Me.ClstItemList.Name = "ClstItemList"
        Me.ClstItemList.Size = New System.Drawing.Size(478, 158)
        Me.ClstItemList.TabIndex = 20
        '
        'RlstItemList
        '
        Me.RlstItemList.CheckOnClick = True
        Me.RlstItemList.FormattingEnabled = True
        Me.RlstItemList.Location = New System.Drawing.Point(19, 18)
        Me.RlstItemList.Name = "RlstItemList"
        Me.RlstItemList.Size = New System.Drawing.Size(478, 158)
        Me.RlstItemList.TabIndex = 17
        '
        'txtExtItemMulti
        '
        Me.txtExtItemMulti.AcceptsReturn = True
        Me.txtExtItemMulti.Location = New System.Drawing.Point(19, 18)
        Me.txtExtItemMulti.Multiline = True
        Me.txtExtItemMulti.Name = "txtExtItemMulti"
        Me.txtExtItemMulti.Size = New System.Drawing.Size(409, 150)
        Me.txtExtItemMulti.TabIndex = 15
        '
        'dgvItem
        '
        Me.dgvItem.AllowUserToAddRows = False
        Me.dgvItem.AllowUserToDeleteRows = False
        Me.dgvItem.AllowUserToResizeRows = False
        Me.dgvItem.ColDataAlign = Nothing
        Me.dgvItem.ColDataRowHeaderToolHeader = Nothing
        Me.dgvItem.ColDataType = Nothing
        Me.dgvItem.ColHeader = Nothing
        Me.dgvItem.ColLength = Nothing
        Me.dgvItem.ColMaxlength = Nothing
        Me.dgvItem.ColName = Nothing
        Me.dgvItem.ColReadOnly = Nothing
        DataGridViewCellStyle3.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle3.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle3.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        DataGridViewCellStyle3.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle3.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle3.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle3.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.dgvItem.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle3
        Me.dgvItem.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dgvItem.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.dgvcExtItemName, Me.dgvcExtItemValue, Me.ShapeID, Me.ID, Me.Type})
        Me.dgvItem.ColVisible = Nothing
        DataGridViewCellStyle4.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle4.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle4.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        DataGridViewCellStyle4.ForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle4.SelectionBackColor = System.Drawing.Color.FromArgb(CType(CType(184, Byte), Integer), CType(CType(204, Byte), Integer), CType(CType(228, Byte), Integer))
        DataGridViewCellStyle4.SelectionForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle4.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.dgvItem.DefaultCellStyle = DataGridViewCellStyle4
        Me.dgvItem.dsBindingSource = Nothing
        Me.dgvItem.dtTable = Nothing
        Me.dgvItem.Location = New System.Drawing.Point(251, 5)
        Me.dgvItem.MultiSelect = False
        Me.dgvItem.Name = "dgvItem"
        Me.dgvItem.ReadOnly = True
        Me.dgvItem.RowHeadersVisible = False
        Me.dgvItem.RowTemplate.Height = 21
        Me.dgvItem.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.dgvItem.Size = New System.Drawing.Size(512, 163)
        Me.dgvItem.StandardTab = True
        Me.dgvItem.TabIndex = 1
        '
        'dgvcExtItemName
        '
        Me.dgvcExtItemName.DataPropertyName = "DispName"
        Me.dgvcExtItemName.HeaderText = "ExtItemName"
        Me.dgvcExtItemName.Name = "dgvcExtItemName"
        Me.dgvcExtItemName.ReadOnly = True
        Me.dgvcExtItemName.Width = 165
        '
        'dgvcExtItemValue
        '
        Me.dgvcExtItemValue.DataPropertyName = "CustomDataValueDisp"
        Me.dgvcExtItemValue.HeaderText = "ExtItemValue"
        Me.dgvcExtItemValue.Name = "dgvcExtItemValue"
        Me.dgvcExtItemValue.ReadOnly = True
        Me.dgvcExtItemValue.Width = 325
        '
        'ShapeID
        '
        Me.ShapeID.DataPropertyName = "ShapeID"
        Me.ShapeID.HeaderText = "ShapeID"
        Me.ShapeID.Name = "ShapeID"
        Me.ShapeID.ReadOnly = True
        Me.ShapeID.Visible = False
        '
        'ID
        '
        Me.ID.DataPropertyName = "ID"
        Me.ID.HeaderText = "ID"
        Me.ID.Name = "ID"
        Me.ID.ReadOnly = True
        Me.ID.Visible = False
        '
        'Type
        '
        Me.Type.DataPropertyName = "Type"
        Me.Type.HeaderText = "Type"
        Me.Type.Name = "Type"
        Me.Type.ReadOnly = True
        Me.Type.Visible = False
        '
        'dgvClassification
        '
        Me.dgvClassification.AllowUserToAddRows = False
        Me.dgvClassification.AllowUserToDeleteRows = False
        Me.dgvClassification.AllowUserToResizeRows = False
        Me.dgvClassification.ColDataAlign = Nothing
        Me.dgvClassification.ColDataRowHeaderToolHeader = Nothing
        Me.dgvClassification.ColDataType = Nothing
        Me.dgvClassification.ColHeader = Nothing
        Me.dgvClassification.ColLength = Nothing
        Me.dgvClassification.ColMaxlength = Nothing
        Me.dgvClassification.ColName = Nothing
        Me.dgvClassification.ColReadOnly = Nothing
        DataGridViewCellStyle5.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle5.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle5.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        DataGridViewCellStyle5.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle5.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle5.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle5.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.dgvClassification.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle5
        Me.dgvClassification.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dgvClassification.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.dvgcExtClassificationName})
        Me.dgvClassification.ColVisible = Nothing
        DataGridViewCellStyle6.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle6.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle6.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        DataGridViewCellStyle6.ForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle6.SelectionBackColor = System.Drawing.Color.FromArgb(CType(CType(184, Byte), Integer), CType(CType(204, Byte), Integer), CType(CType(228, Byte), Integer))
        DataGridViewCellStyle6.SelectionForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle6.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.dgvClassification.DefaultCellStyle = DataGridViewCellStyle6
        Me.dgvClassification.dsBindingSource = Nothing
        Me.dgvClassification.dtTable = Nothing
        Me.dgvClassification.Location = New System.Drawing.Point(11, 5)
        Me.dgvClassification.MultiSelect = False
        Me.dgvClassification.Name = "dgvClassification"
        Me.dgvClassification.ReadOnly = True
        Me.dgvClassification.RowHeadersVisible = False
        Me.dgvClassification.RowTemplate.Height = 21
        Me.dgvClassification.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.dgvClassification.Size = New System.Drawing.Size(232, 163)
        Me.dgvClassification.StandardTab = True
        Me.dgvClassification.TabIndex = 0
        '
        'dvgcExtClassificationName
        '
        Me.dvgcExtClassificationName.DataPropertyName = "DispName"
        Me.dvgcExtClassificationName.HeaderText = "ExtClassificationName"
        Me.dvgcExtClassificationName.Name = "dvgcExtClassificationName"
        Me.dvgcExtClassificationName.ReadOnly = True
        Me.dvgcExtClassificationName.Width = 225
        '
        'uctExtendItemInput
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Inherit
        Me.Controls.Add(Me.lblExtItemMaxLength)
        Me.Controls.Add(Me.lblExtItemNameLst)
        Me.Controls.Add(Me.txtExtItemMaxLength)
        Me.Controls.Add(Me.txtExtItemName)
        Me.Controls.Add(Me.txtExtClassificationName)
        Me.Controls.Add(Me.grpExtItemInputControl)
        Me.Controls.Add(Me.lblExtClassificationNameLst)
        Me.Controls.Add(Me.dgvItem)
        Me.Controls.Add(Me.dgvClassification)
        Me.Controls.Add(Me.lblExtItemValueLst)
        Me.Name = "uctExtendItemInput"
        Me.Size = New System.Drawing.Size(776, 367)
        Me.grpExtItemInputControl.ResumeLayout(False)
        Me.grpExtItemInputControl.PerformLayout()
        Me.panDecisionTree.ResumeLayout(False)
        Me.panDecisionTree.PerformLayout()
        CType(Me.dgvDecisionAnswer, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dgvItem, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dgvClassification, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents ddlExtItemCombo As System.Windows.Forms.ComboBox
    Friend WithEvents txtExtItemSingle As System.Windows.Forms.TextBox
    Friend WithEvents RlstItemList As BrideNo.cmpChecedListBoxRadio
    Friend WithEvents dgvItem As BrideNo.cmpDataGridView4List
    Friend WithEvents dgvClassification As BrideNo.cmpDataGridView4List
    Friend WithEvents lblExtClassificationNameLst As System.Windows.Forms.Label
    Friend WithEvents grpExtItemInputControl As System.Windows.Forms.GroupBox
    Friend WithEvents txtExtClassificationName As System.Windows.Forms.TextBox
    Friend WithEvents txtExtItemName As System.Windows.Forms.TextBox
    Friend WithEvents txtExtItemMaxLength As System.Windows.Forms.TextBox
    Friend WithEvents lblExtItemNameLst As System.Windows.Forms.Label
    Friend WithEvents ClstItemList As BrideNo.cmpCheckedListBox
    Friend WithEvents lblExtItemValueLst As System.Windows.Forms.Label
    Friend WithEvents dvgcExtClassificationName As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents panDecisionTree As System.Windows.Forms.Panel
    Friend WithEvents lblDTResult As System.Windows.Forms.Label
    Friend WithEvents cmdInputDecision As System.Windows.Forms.Button
    Friend WithEvents dgvDecisionAnswer As BrideNo.cmpDataGridView4List
    Friend WithEvents lblExtItemMaxLength As System.Windows.Forms.Label
    Friend WithEvents txtDTResult As System.Windows.Forms.TextBox
    Friend WithEvents cmdExtendExtMulti As System.Windows.Forms.Button
    Friend WithEvents txtExtItemMulti As BrideNo.cmpTextBoxMultiLine
    Friend WithEvents dgvcExtItemName As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents dgvcExtItemValue As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ShapeID As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ID As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Type As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents dgvcDecisionRowNo As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents dgvcDecisionContent As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents dgvcDecisionAnswer As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents cmdInitDecision As System.Windows.Forms.Button

End Class
