<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmInputDecisionRoute
    Inherits BrideNo.cmpFormBase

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
        Me.cmdYes = New System.Windows.Forms.Button()
        Me.cmdNo = New System.Windows.Forms.Button()
        Me.txtNextQuestion = New System.Windows.Forms.TextBox()
        Me.dgvDecisionAnswer = New BrideNo.cmpDataGridView4List()
        Me.dgvcDecisionRowNo = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.dgvcDecisionContent = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.dgvcDecisionAnswer = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.lblNextQuestion = New System.Windows.Forms.Label()
        Me.lblPreQuestion = New System.Windows.Forms.Label()
        Me.cmdCancel = New BrideNo.cmpButtonCancel()
        Me.cmdBack = New System.Windows.Forms.Button()
        CType(Me.dgvDecisionAnswer, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'cmdYes
        '
        Me.cmdYes.Location = New System.Drawing.Point(169, 287)
        Me.cmdYes.Name = "cmdYes"
        Me.cmdYes.Size = New System.Drawing.Size(84, 29)
        Me.cmdYes.TabIndex = 4
        Me.cmdYes.Text = "cmdYes"
        Me.cmdYes.UseVisualStyleBackColor = True
        '
        'cmdNo
        '
        Me.cmdNo.Location = New System.Drawing.Point(280, 287)
        Me.cmdNo.Name = "cmdNo"
        Me.cmdNo.Size = New System.Drawing.Size(84, 29)
        Me.cmdNo.TabIndex = 5
        Me.cmdNo.Text = "cmdNo"
        Me.cmdNo.UseVisualStyleBackColor = True
        '
        'txtNextQuestion
        '
        Me.txtNextQuestion.Location = New System.Drawing.Point(25, 193)
        Me.txtNextQuestion.Multiline = True
        Me.txtNextQuestion.Name = "txtNextQuestion"
        Me.txtNextQuestion.ReadOnly = True
        Me.txtNextQuestion.Size = New System.Drawing.Size(486, 84)
        Me.txtNextQuestion.TabIndex = 3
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
        Me.dgvDecisionAnswer.Location = New System.Drawing.Point(25, 28)
        Me.dgvDecisionAnswer.MultiSelect = False
        Me.dgvDecisionAnswer.Name = "dgvDecisionAnswer"
        Me.dgvDecisionAnswer.ReadOnly = True
        Me.dgvDecisionAnswer.RowHeadersVisible = False
        Me.dgvDecisionAnswer.RowTemplate.Height = 21
        Me.dgvDecisionAnswer.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.dgvDecisionAnswer.Size = New System.Drawing.Size(486, 131)
        Me.dgvDecisionAnswer.StandardTab = True
        Me.dgvDecisionAnswer.TabIndex = 1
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
        Me.dgvcDecisionContent.Width = 400
        '
        'dgvcDecisionAnswer
        '
        Me.dgvcDecisionAnswer.HeaderText = "DecisionAnswer"
        Me.dgvcDecisionAnswer.Name = "dgvcDecisionAnswer"
        Me.dgvcDecisionAnswer.ReadOnly = True
        Me.dgvcDecisionAnswer.Width = 50
        '
        'lblNextQuestion
        '
        Me.lblNextQuestion.AutoSize = True
        Me.lblNextQuestion.Location = New System.Drawing.Point(23, 175)
        Me.lblNextQuestion.Name = "lblNextQuestion"
        Me.lblNextQuestion.Size = New System.Drawing.Size(86, 12)
        Me.lblNextQuestion.TabIndex = 2
        Me.lblNextQuestion.Text = "lblNextQuestion"
        '
        'lblPreQuestion
        '
        Me.lblPreQuestion.AutoSize = True
        Me.lblPreQuestion.Location = New System.Drawing.Point(23, 9)
        Me.lblPreQuestion.Name = "lblPreQuestion"
        Me.lblPreQuestion.Size = New System.Drawing.Size(79, 12)
        Me.lblPreQuestion.TabIndex = 0
        Me.lblPreQuestion.Text = "lblPreQuestion"
        '
        'cmdCancel
        '
        Me.cmdCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.cmdCancel.Location = New System.Drawing.Point(427, 324)
        Me.cmdCancel.Name = "cmdCancel"
        Me.cmdCancel.Size = New System.Drawing.Size(84, 29)
        Me.cmdCancel.TabIndex = 6
        Me.cmdCancel.Text = "Cancel"
        Me.cmdCancel.UseVisualStyleBackColor = True
        '
        'cmdBack
        '
        Me.cmdBack.Location = New System.Drawing.Point(25, 324)
        Me.cmdBack.Name = "cmdBack"
        Me.cmdBack.Size = New System.Drawing.Size(84, 29)
        Me.cmdBack.TabIndex = 71
        Me.cmdBack.Text = "cmdBack"
        Me.cmdBack.UseVisualStyleBackColor = True
        '
        'frmInputDecisionRoute
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(96.0!, 96.0!)
        Me.CancelButton = Me.cmdCancel
        Me.ClientSize = New System.Drawing.Size(532, 365)
        Me.Controls.Add(Me.cmdBack)
        Me.Controls.Add(Me.cmdCancel)
        Me.Controls.Add(Me.lblPreQuestion)
        Me.Controls.Add(Me.lblNextQuestion)
        Me.Controls.Add(Me.dgvDecisionAnswer)
        Me.Controls.Add(Me.txtNextQuestion)
        Me.Controls.Add(Me.cmdNo)
        Me.Controls.Add(Me.cmdYes)
        Me.Name = "frmInputDecisionRoute"
        Me.Text = "%PRODUCT_NAME% - デシジョンツリー回答"
        CType(Me.dgvDecisionAnswer, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents cmdYes As Button
    Friend WithEvents cmdNo As Button
    Friend WithEvents txtNextQuestion As TextBox
    Friend WithEvents dgvDecisionAnswer As cmpDataGridView4List
    Friend WithEvents dgvcDecisionRowNo As DataGridViewTextBoxColumn
    Friend WithEvents dgvcDecisionContent As DataGridViewTextBoxColumn
    Friend WithEvents dgvcDecisionAnswer As DataGridViewTextBoxColumn
    Friend WithEvents lblNextQuestion As Label
    Friend WithEvents lblPreQuestion As Label
    Friend WithEvents cmdCancel As cmpButtonCancel
    Friend WithEvents cmdBack As Button
End Class
