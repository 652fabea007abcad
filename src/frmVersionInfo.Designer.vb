<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Class frmVersionInfo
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
        Me.lblSolutionBuild = New System.Windows.Forms.Label()
        Me.lblProgramBuild = New System.Windows.Forms.Label()
        Me.lblEdition = New System.Windows.Forms.Label()
        Me.lblCopyRight = New System.Windows.Forms.Label()
        Me.lblCopyright2 = New System.Windows.Forms.Label()
        Me.cmdCustImport = New System.Windows.Forms.Button()
        Me.lblSolutionVersion = New System.Windows.Forms.Label()
        Me.lblSolutionDetail = New System.Windows.Forms.Label()
        Me.lblProgramVersion = New System.Windows.Forms.Label()
        Me.lblProgramDetail = New System.Windows.Forms.Label()
        Me.ddlEdition = New System.Windows.Forms.ComboBox()
        Me.cmdCancel = New cmpButtonCancel()
        Me.SuspendLayout()
        '
        'lblSolutionBuild
        '
        Me.lblSolutionBuild.Location = New System.Drawing.Point(26, 29)
        Me.lblSolutionBuild.Name = "lblSolutionBuild"
        Me.lblSolutionBuild.Size = New System.Drawing.Size(82, 24)
        Me.lblSolutionBuild.TabIndex = 0
        Me.lblSolutionBuild.Text = "lblSolutionBuild"
        '
        'lblProgramBuild
        '
        Me.lblProgramBuild.Location = New System.Drawing.Point(26, 56)
        Me.lblProgramBuild.Name = "lblProgramBuild"
        Me.lblProgramBuild.Size = New System.Drawing.Size(82, 21)
        Me.lblProgramBuild.TabIndex = 3
        Me.lblProgramBuild.Text = "lblProgramBuild"
        '
        'lblEdition
        '
        Me.lblEdition.Location = New System.Drawing.Point(26, 83)
        Me.lblEdition.Name = "lblEdition"
        Me.lblEdition.Size = New System.Drawing.Size(82, 20)
        Me.lblEdition.TabIndex = 6
        Me.lblEdition.Text = "lblEdition"
        '
        'lblCopyRight
        '
        Me.lblCopyRight.Location = New System.Drawing.Point(100, 112)
        Me.lblCopyRight.Name = "lblCopyRight"
        Me.lblCopyRight.Size = New System.Drawing.Size(431, 38)
        Me.lblCopyRight.TabIndex = 8
        Me.lblCopyRight.Text = "lblCopyRight"
        '
        'lblCopyright2
        '
        Me.lblCopyright2.Location = New System.Drawing.Point(26, 150)
        Me.lblCopyright2.Name = "lblCopyright2"
        Me.lblCopyright2.Size = New System.Drawing.Size(515, 46)
        Me.lblCopyright2.TabIndex = 9
        Me.lblCopyright2.Text = "lblCopyright2"
        '
        'cmdCustImport
        '
        Me.cmdCustImport.Location = New System.Drawing.Point(410, 209)
        Me.cmdCustImport.Name = "cmdCustImport"
        Me.cmdCustImport.Size = New System.Drawing.Size(131, 29)
        Me.cmdCustImport.TabIndex = 10
        Me.cmdCustImport.Text = "cmdCustImport"
        Me.cmdCustImport.UseVisualStyleBackColor = True
        '
        'lblSolutionVersion
        '
        Me.lblSolutionVersion.Location = New System.Drawing.Point(114, 29)
        Me.lblSolutionVersion.Name = "lblSolutionVersion"
        Me.lblSolutionVersion.Size = New System.Drawing.Size(197, 24)
        Me.lblSolutionVersion.TabIndex = 1
        Me.lblSolutionVersion.Text = "lblSolutionVersion"
        '
        'lblSolutionDetail
        '
        Me.lblSolutionDetail.Location = New System.Drawing.Point(317, 29)
        Me.lblSolutionDetail.Name = "lblSolutionDetail"
        Me.lblSolutionDetail.Size = New System.Drawing.Size(200, 24)
        Me.lblSolutionDetail.TabIndex = 2
        Me.lblSolutionDetail.Text = "lblSolutionDetail"
        '
        'lblProgramVersion
        '
        Me.lblProgramVersion.Location = New System.Drawing.Point(114, 56)
        Me.lblProgramVersion.Name = "lblProgramVersion"
        Me.lblProgramVersion.Size = New System.Drawing.Size(197, 21)
        Me.lblProgramVersion.TabIndex = 4
        Me.lblProgramVersion.Text = "lblProgramVersion"
        '
        'lblProgramDetail
        '
        Me.lblProgramDetail.Location = New System.Drawing.Point(317, 53)
        Me.lblProgramDetail.Name = "lblProgramDetail"
        Me.lblProgramDetail.Size = New System.Drawing.Size(200, 24)
        Me.lblProgramDetail.TabIndex = 5
        Me.lblProgramDetail.Text = "lblProgramDetail"
        '
        'ddlEdition
        '
        Me.ddlEdition.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ddlEdition.FormattingEnabled = True
        Me.ddlEdition.Location = New System.Drawing.Point(116, 83)
        Me.ddlEdition.Name = "ddlEdition"
        Me.ddlEdition.Size = New System.Drawing.Size(195, 20)
        Me.ddlEdition.TabIndex = 7
        '
        'cmdCancel
        '
        Me.cmdCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.cmdCancel.Location = New System.Drawing.Point(457, 273)
        Me.cmdCancel.Name = "cmdCancel"
        Me.cmdCancel.Size = New System.Drawing.Size(84, 29)
        Me.cmdCancel.TabIndex = 11
        Me.cmdCancel.Text = "Cancel"
        Me.cmdCancel.UseVisualStyleBackColor = True
        '
        'frmVersionInfo
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(96.0!, 96.0!)
        Me.CancelButton = Me.cmdCancel
        Me.ClientSize = New System.Drawing.Size(546, 314)
        Me.Controls.Add(Me.cmdCancel)
        Me.Controls.Add(Me.ddlEdition)
        Me.Controls.Add(Me.lblProgramDetail)
        Me.Controls.Add(Me.lblProgramVersion)
        Me.Controls.Add(Me.lblSolutionDetail)
        Me.Controls.Add(Me.lblSolutionVersion)
        Me.Controls.Add(Me.cmdCustImport)
        Me.Controls.Add(Me.lblCopyright2)
        Me.Controls.Add(Me.lblCopyRight)
        Me.Controls.Add(Me.lblEdition)
        Me.Controls.Add(Me.lblProgramBuild)
        Me.Controls.Add(Me.lblSolutionBuild)
        Me.Name = "frmVersionInfo"
        Me.Text = "%PRODUCT_NAME% ‐ バージョン情報"
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents lblSolutionBuild As Label
    Friend WithEvents lblProgramBuild As Label
    Friend WithEvents lblEdition As Label
    Friend WithEvents lblCopyRight As Label
    Friend WithEvents lblCopyright2 As Label
    Friend WithEvents cmdCustImport As Button
    Friend WithEvents lblSolutionVersion As Label
    Friend WithEvents lblSolutionDetail As Label
    Friend WithEvents lblProgramVersion As Label
    Friend WithEvents lblProgramDetail As Label
    Friend WithEvents ddlEdition As ComboBox
    Friend WithEvents cmdCancel As cmpButtonCancel
End Class
