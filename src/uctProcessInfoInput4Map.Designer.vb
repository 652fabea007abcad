<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class uctProcessInfoInput4Map
    Inherits System.Windows.Forms.UserControl

    'UserControl overrides dispose to clean up the component list.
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

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim DataGridViewCellStyle2 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle3 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Me.grpProcessInfo = New System.Windows.Forms.GroupBox()
        Me.ddlProcessLevel = New System.Windows.Forms.ComboBox()
        Me.dgvProcessInfo = New BrideNo.cmpDataGridView4List()
        Me.dgvcProcessItemClassLst = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.dgvcProcessItemIDLst = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.dgvcProcessItemNameLst = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.txtProcessItemName = New System.Windows.Forms.TextBox()
        Me.txtProcessItemID = New System.Windows.Forms.TextBox()
        Me.lblProcessItemNameLst = New System.Windows.Forms.Label()
        Me.lblProcessItemIDLst = New System.Windows.Forms.Label()
        Me.grpProcessInfo.SuspendLayout()
        CType(Me.dgvProcessInfo, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'grpProcessInfo
        '
        Me.grpProcessInfo.Controls.Add(Me.ddlProcessLevel)
        Me.grpProcessInfo.Controls.Add(Me.dgvProcessInfo)
        Me.grpProcessInfo.Controls.Add(Me.txtProcessItemName)
        Me.grpProcessInfo.Controls.Add(Me.txtProcessItemID)
        Me.grpProcessInfo.Controls.Add(Me.lblProcessItemNameLst)
        Me.grpProcessInfo.Controls.Add(Me.lblProcessItemIDLst)
        Me.grpProcessInfo.Location = New System.Drawing.Point(4, 0)
        Me.grpProcessInfo.Name = "grpProcessInfo"
        Me.grpProcessInfo.Size = New System.Drawing.Size(800, 142)
        Me.grpProcessInfo.TabIndex = 0
        Me.grpProcessInfo.TabStop = False
        Me.grpProcessInfo.Text = "grpProcessInfo"
        '
        'ddlProcessLevel
        '
        Me.ddlProcessLevel.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ddlProcessLevel.FormattingEnabled = True
        Me.ddlProcessLevel.Location = New System.Drawing.Point(8, 14)
        Me.ddlProcessLevel.Name = "ddlProcessLevel"
        Me.ddlProcessLevel.Size = New System.Drawing.Size(782, 20)
        Me.ddlProcessLevel.TabIndex = 0
        '
        'dgvProcessInfo
        '
        Me.dgvProcessInfo.AllowUserToAddRows = False
        Me.dgvProcessInfo.AllowUserToDeleteRows = False
        Me.dgvProcessInfo.AllowUserToResizeRows = False
        Me.dgvProcessInfo.ColDataAlign = Nothing
        Me.dgvProcessInfo.ColDataRowHeaderToolHeader = Nothing
        Me.dgvProcessInfo.ColDataType = Nothing
        Me.dgvProcessInfo.ColHeader = Nothing
        Me.dgvProcessInfo.ColLength = Nothing
        Me.dgvProcessInfo.ColMaxlength = Nothing
        Me.dgvProcessInfo.ColName = Nothing
        Me.dgvProcessInfo.ColReadOnly = Nothing
        DataGridViewCellStyle2.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle2.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle2.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        DataGridViewCellStyle2.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle2.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle2.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle2.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.dgvProcessInfo.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle2
        Me.dgvProcessInfo.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dgvProcessInfo.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.dgvcProcessItemClassLst, Me.dgvcProcessItemIDLst, Me.dgvcProcessItemNameLst})
        Me.dgvProcessInfo.ColVisible = Nothing
        DataGridViewCellStyle3.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle3.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle3.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        DataGridViewCellStyle3.ForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle3.SelectionBackColor = System.Drawing.Color.FromArgb(CType(CType(184, Byte), Integer), CType(CType(204, Byte), Integer), CType(CType(228, Byte), Integer))
        DataGridViewCellStyle3.SelectionForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle3.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.dgvProcessInfo.DefaultCellStyle = DataGridViewCellStyle3
        Me.dgvProcessInfo.dsBindingSource = Nothing
        Me.dgvProcessInfo.dtTable = Nothing
        Me.dgvProcessInfo.Location = New System.Drawing.Point(6, 40)
        Me.dgvProcessInfo.MultiSelect = False
        Me.dgvProcessInfo.Name = "dgvProcessInfo"
        Me.dgvProcessInfo.ReadOnly = True
        Me.dgvProcessInfo.RowHeadersVisible = False
        Me.dgvProcessInfo.RowTemplate.Height = 21
        Me.dgvProcessInfo.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.dgvProcessInfo.Size = New System.Drawing.Size(784, 69)
        Me.dgvProcessInfo.StandardTab = True
        Me.dgvProcessInfo.TabIndex = 1
        '
        'dgvcProcessItemClassLst
        '
        Me.dgvcProcessItemClassLst.DataPropertyName = "DispName"
        Me.dgvcProcessItemClassLst.HeaderText = "dgvcProcessItemClassLst"
        Me.dgvcProcessItemClassLst.Name = "dgvcProcessItemClassLst"
        Me.dgvcProcessItemClassLst.ReadOnly = True
        Me.dgvcProcessItemClassLst.Width = 140
        '
        'dgvcProcessItemIDLst
        '
        Me.dgvcProcessItemIDLst.DataPropertyName = "CustomDataValueID"
        Me.dgvcProcessItemIDLst.HeaderText = "dgvcProcessItemIDLst"
        Me.dgvcProcessItemIDLst.Name = "dgvcProcessItemIDLst"
        Me.dgvcProcessItemIDLst.ReadOnly = True
        Me.dgvcProcessItemIDLst.Width = 120
        '
        'dgvcProcessItemNameLst
        '
        Me.dgvcProcessItemNameLst.DataPropertyName = "CustomDataValueName"
        Me.dgvcProcessItemNameLst.HeaderText = "dgvcProcessItemNameLst"
        Me.dgvcProcessItemNameLst.Name = "dgvcProcessItemNameLst"
        Me.dgvcProcessItemNameLst.ReadOnly = True
        Me.dgvcProcessItemNameLst.Width = 500
        '
        'txtProcessItemName
        '
        Me.txtProcessItemName.Location = New System.Drawing.Point(424, 116)
        Me.txtProcessItemName.Name = "txtProcessItemName"
        Me.txtProcessItemName.Size = New System.Drawing.Size(366, 19)
        Me.txtProcessItemName.TabIndex = 5
        '
        'txtProcessItemID
        '
        Me.txtProcessItemID.Location = New System.Drawing.Point(119, 116)
        Me.txtProcessItemID.Name = "txtProcessItemID"
        Me.txtProcessItemID.Size = New System.Drawing.Size(130, 19)
        Me.txtProcessItemID.TabIndex = 3
        '
        'lblProcessItemNameLst
        '
        Me.lblProcessItemNameLst.AutoSize = True
        Me.lblProcessItemNameLst.Location = New System.Drawing.Point(293, 120)
        Me.lblProcessItemNameLst.Name = "lblProcessItemNameLst"
        Me.lblProcessItemNameLst.Size = New System.Drawing.Size(125, 12)
        Me.lblProcessItemNameLst.TabIndex = 4
        Me.lblProcessItemNameLst.Text = "lblProcessItemNameLst"
        '
        'lblProcessItemIDLst
        '
        Me.lblProcessItemIDLst.AutoSize = True
        Me.lblProcessItemIDLst.Location = New System.Drawing.Point(6, 120)
        Me.lblProcessItemIDLst.Name = "lblProcessItemIDLst"
        Me.lblProcessItemIDLst.Size = New System.Drawing.Size(107, 12)
        Me.lblProcessItemIDLst.TabIndex = 2
        Me.lblProcessItemIDLst.Text = "lblProcessItemIDLst"
        '
        'uctProcessInfoInput4Map
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Inherit
        Me.Controls.Add(Me.grpProcessInfo)
        Me.Name = "uctProcessInfoInput4Map"
        Me.Size = New System.Drawing.Size(809, 144)
        Me.grpProcessInfo.ResumeLayout(False)
        Me.grpProcessInfo.PerformLayout()
        CType(Me.dgvProcessInfo, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents grpProcessInfo As GroupBox
    Friend WithEvents dgvProcessInfo As cmpDataGridView4List
    Friend WithEvents dgvcProcessItemClassLst As DataGridViewTextBoxColumn
    Friend WithEvents dgvcProcessItemIDLst As DataGridViewTextBoxColumn
    Friend WithEvents dgvcProcessItemNameLst As DataGridViewTextBoxColumn
    Friend WithEvents txtProcessItemName As TextBox
    Friend WithEvents txtProcessItemID As TextBox
    Friend WithEvents lblProcessItemNameLst As Label
    Friend WithEvents lblProcessItemIDLst As Label
    Friend WithEvents ddlProcessLevel As ComboBox
End Class
