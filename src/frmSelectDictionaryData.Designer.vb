<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmSelectDictionaryData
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
        Dim DataGridViewCellStyle4 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Me.dgvDictionaryData = New BrideNo.cmpDataGridView4List()
        Me.cmdCancel = New BrideNo.cmpButtonCancel()
        Me.cmdOk = New System.Windows.Forms.Button()
        Me.uctDictionaryGroupID = New BrideNo.uctItemLabelAndDDL()
        CType(Me.dgvDictionaryData, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'dgvDictionaryData
        '
        Me.dgvDictionaryData.AllowUserToAddRows = False
        Me.dgvDictionaryData.AllowUserToDeleteRows = False
        Me.dgvDictionaryData.AllowUserToResizeRows = False
        Me.dgvDictionaryData.ColDataAlign = Nothing
        Me.dgvDictionaryData.ColDataRowHeaderToolHeader = Nothing
        Me.dgvDictionaryData.ColDataType = Nothing
        Me.dgvDictionaryData.ColHeader = Nothing
        Me.dgvDictionaryData.ColLength = Nothing
        Me.dgvDictionaryData.ColMaxlength = Nothing
        Me.dgvDictionaryData.ColName = Nothing
        Me.dgvDictionaryData.ColReadOnly = Nothing
        DataGridViewCellStyle4.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle4.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle4.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        DataGridViewCellStyle4.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle4.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle4.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle4.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.dgvDictionaryData.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle4
        Me.dgvDictionaryData.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dgvDictionaryData.ColVisible = Nothing
        DataGridViewCellStyle1.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle1.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle1.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        DataGridViewCellStyle1.ForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle1.SelectionBackColor = System.Drawing.Color.FromArgb(CType(CType(184, Byte), Integer), CType(CType(204, Byte), Integer), CType(CType(228, Byte), Integer))
        DataGridViewCellStyle1.SelectionForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle1.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.dgvDictionaryData.DefaultCellStyle = DataGridViewCellStyle1
        Me.dgvDictionaryData.dsBindingSource = Nothing
        Me.dgvDictionaryData.dtTable = Nothing
        Me.dgvDictionaryData.Location = New System.Drawing.Point(18, 69)
        Me.dgvDictionaryData.Margin = New System.Windows.Forms.Padding(4)
        Me.dgvDictionaryData.MultiSelect = False
        Me.dgvDictionaryData.Name = "dgvDictionaryData"
        Me.dgvDictionaryData.ReadOnly = True
        Me.dgvDictionaryData.RowHeadersVisible = False
        Me.dgvDictionaryData.RowTemplate.Height = 21
        Me.dgvDictionaryData.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.dgvDictionaryData.Size = New System.Drawing.Size(1290, 748)
        Me.dgvDictionaryData.StandardTab = True
        Me.dgvDictionaryData.TabIndex = 0
        '
        'cmdCancel
        '
        Me.cmdCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.cmdCancel.Location = New System.Drawing.Point(1182, 840)
        Me.cmdCancel.Margin = New System.Windows.Forms.Padding(4)
        Me.cmdCancel.Name = "cmdCancel"
        Me.cmdCancel.Size = New System.Drawing.Size(126, 44)
        Me.cmdCancel.TabIndex = 2
        Me.cmdCancel.Text = "Cancel"
        Me.cmdCancel.UseVisualStyleBackColor = True
        '
        'cmdOk
        '
        Me.cmdOk.Location = New System.Drawing.Point(1047, 840)
        Me.cmdOk.Margin = New System.Windows.Forms.Padding(4)
        Me.cmdOk.Name = "cmdOk"
        Me.cmdOk.Size = New System.Drawing.Size(126, 44)
        Me.cmdOk.TabIndex = 1
        Me.cmdOk.Text = "cmdOK"
        Me.cmdOk.UseVisualStyleBackColor = True
        '
        'uctDictionaryGroupID
        '
        Me.uctDictionaryGroupID.Location = New System.Drawing.Point(18, 19)
        Me.uctDictionaryGroupID.Margin = New System.Windows.Forms.Padding(5, 4, 5, 4)
        Me.uctDictionaryGroupID.Name = "uctDictionaryGroupID"
        Me.uctDictionaryGroupID.Size = New System.Drawing.Size(470, 45)
        Me.uctDictionaryGroupID.TabIndex = 3
        '
        'frmSelectDictionaryData
        '
        Me.AcceptButton = Me.cmdOk
        Me.AutoScaleDimensions = New System.Drawing.SizeF(144.0!, 144.0!)
        Me.CancelButton = Me.cmdCancel
        Me.ClientSize = New System.Drawing.Size(1326, 902)
        Me.Controls.Add(Me.uctDictionaryGroupID)
        Me.Controls.Add(Me.cmdCancel)
        Me.Controls.Add(Me.cmdOk)
        Me.Controls.Add(Me.dgvDictionaryData)
        Me.Margin = New System.Windows.Forms.Padding(6)
        Me.Name = "frmSelectDictionaryData"
        Me.Text = "%PRODUCT_NAME% - 辞書データ一覧"
        CType(Me.dgvDictionaryData, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents dgvDictionaryData As cmpDataGridView4List
    Friend WithEvents cmdCancel As cmpButtonCancel
    Friend WithEvents cmdOk As System.Windows.Forms.Button
    Friend WithEvents uctDictionaryGroupID As uctItemLabelAndDDL
End Class
