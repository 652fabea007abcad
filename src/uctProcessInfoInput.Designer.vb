<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class uctProcessInfoInput
    Inherits System.Windows.Forms.UserControl

    'UserControl はコンポーネント一覧をクリーンアップするために dispose をオーバーライドします。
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
        Me.grpProcessInfo = New System.Windows.Forms.GroupBox()
        Me.dgvProcessInfo = New cmpDataGridView4List()
        Me.txtProcessItemName = New System.Windows.Forms.TextBox()
        Me.txtProcessItemID = New System.Windows.Forms.TextBox()
        Me.lblProcessItemNameLst = New System.Windows.Forms.Label()
        Me.lblProcessItemIDLst = New System.Windows.Forms.Label()
        Me.dgvcProcessItemClassLst = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.dgvcProcessItemIDLst = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.dgvcProcessItemNameLst = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.grpProcessInfo.SuspendLayout()
        CType(Me.dgvProcessInfo, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'grpProcessInfo
        '
        Me.grpProcessInfo.Controls.Add(Me.dgvProcessInfo)
        Me.grpProcessInfo.Controls.Add(Me.txtProcessItemName)
        Me.grpProcessInfo.Controls.Add(Me.txtProcessItemID)
        Me.grpProcessInfo.Controls.Add(Me.lblProcessItemNameLst)
        Me.grpProcessInfo.Controls.Add(Me.lblProcessItemIDLst)
        Me.grpProcessInfo.Location = New System.Drawing.Point(5, 3)
        Me.grpProcessInfo.Name = "grpProcessInfo"
        Me.grpProcessInfo.Size = New System.Drawing.Size(800, 150)
        Me.grpProcessInfo.TabIndex = 0
        Me.grpProcessInfo.TabStop = False
        Me.grpProcessInfo.Text = "grpProcessInfo"
        '
        'dgvProcessInfo
        '
        Me.dgvProcessInfo.AllowUserToAddRows = False
        Me.dgvProcessInfo.AllowUserToDeleteRows = False
        Me.dgvProcessInfo.AllowUserToResizeRows = False
        Me.dgvProcessInfo.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dgvProcessInfo.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.dgvcProcessItemClassLst, Me.dgvcProcessItemIDLst, Me.dgvcProcessItemNameLst})
        DataGridViewCellStyle1.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle1.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle1.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        DataGridViewCellStyle1.ForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle1.SelectionBackColor = System.Drawing.Color.FromArgb(CType(CType(184, Byte), Integer), CType(CType(204, Byte), Integer), CType(CType(228, Byte), Integer))
        DataGridViewCellStyle1.SelectionForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle1.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.dgvProcessInfo.DefaultCellStyle = DataGridViewCellStyle1
        Me.dgvProcessInfo.Location = New System.Drawing.Point(6, 16)
        Me.dgvProcessInfo.MultiSelect = False
        Me.dgvProcessInfo.Name = "dgvProcessInfo"
        Me.dgvProcessInfo.ReadOnly = True
        Me.dgvProcessInfo.RowHeadersVisible = False
        Me.dgvProcessInfo.RowTemplate.Height = 21
        Me.dgvProcessInfo.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.dgvProcessInfo.Size = New System.Drawing.Size(784, 103)
        Me.dgvProcessInfo.StandardTab = True
        Me.dgvProcessInfo.TabIndex = 0
        '
        'txtProcessItemName
        '
        Me.txtProcessItemName.Location = New System.Drawing.Point(424, 125)
        Me.txtProcessItemName.Name = "txtProcessItemName"
        Me.txtProcessItemName.Size = New System.Drawing.Size(366, 19)
        Me.txtProcessItemName.TabIndex = 4
        '
        'txtProcessItemID
        '
        Me.txtProcessItemID.Location = New System.Drawing.Point(119, 125)
        Me.txtProcessItemID.Name = "txtProcessItemID"
        Me.txtProcessItemID.Size = New System.Drawing.Size(130, 19)
        Me.txtProcessItemID.TabIndex = 2
        '
        'lblProcessItemNameLst
        '
        Me.lblProcessItemNameLst.AutoSize = True
        Me.lblProcessItemNameLst.Location = New System.Drawing.Point(293, 129)
        Me.lblProcessItemNameLst.Name = "lblProcessItemNameLst"
        Me.lblProcessItemNameLst.Size = New System.Drawing.Size(125, 12)
        Me.lblProcessItemNameLst.TabIndex = 3
        Me.lblProcessItemNameLst.Text = "lblProcessItemNameLst"
        '
        'lblProcessItemIDLst
        '
        Me.lblProcessItemIDLst.AutoSize = True
        Me.lblProcessItemIDLst.Location = New System.Drawing.Point(6, 129)
        Me.lblProcessItemIDLst.Name = "lblProcessItemIDLst"
        Me.lblProcessItemIDLst.Size = New System.Drawing.Size(107, 12)
        Me.lblProcessItemIDLst.TabIndex = 1
        Me.lblProcessItemIDLst.Text = "lblProcessItemIDLst"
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
        'uctProcessInfoInput
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Inherit
        Me.Controls.Add(Me.grpProcessInfo)
        Me.Name = "uctProcessInfoInput"
        Me.Size = New System.Drawing.Size(810, 156)
        Me.grpProcessInfo.ResumeLayout(False)
        Me.grpProcessInfo.PerformLayout()
        CType(Me.dgvProcessInfo, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents grpProcessInfo As GroupBox
    Friend WithEvents dgvProcessInfo As cmpDataGridView4List
    Friend WithEvents lblProcessItemNameLst As Label
    Friend WithEvents lblProcessItemIDLst As Label
    Friend WithEvents txtProcessItemName As TextBox
    Friend WithEvents txtProcessItemID As TextBox
    Friend WithEvents dgvcProcessItemClassLst As DataGridViewTextBoxColumn
    Friend WithEvents dgvcProcessItemIDLst As DataGridViewTextBoxColumn
    Friend WithEvents dgvcProcessItemNameLst As DataGridViewTextBoxColumn
End Class
