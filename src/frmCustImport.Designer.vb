<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmCustImport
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
        Me.cmdGetOpenFile = New System.Windows.Forms.Button()
        Me.txtSrcFile = New System.Windows.Forms.TextBox()
        Me.lblOrgSrcFile = New System.Windows.Forms.Label()
        Me.fraPreviousData = New System.Windows.Forms.GroupBox()
        Me.txtLocation = New System.Windows.Forms.TextBox()
        Me.lblLocation = New System.Windows.Forms.Label()
        Me.txtComment = New System.Windows.Forms.TextBox()
        Me.lblComment = New System.Windows.Forms.Label()
        Me.txtFileMaker = New System.Windows.Forms.TextBox()
        Me.lblFileMaker = New System.Windows.Forms.Label()
        Me.txtMakeDate = New System.Windows.Forms.TextBox()
        Me.lblMakeDate = New System.Windows.Forms.Label()
        Me.txtImportDate = New System.Windows.Forms.TextBox()
        Me.lblImportDate = New System.Windows.Forms.Label()
        Me.cmdRestConfig = New System.Windows.Forms.Button()
        Me.cmdCancel = New BrideNo.cmpButtonCancel()
        Me.cmdExecuteImport = New System.Windows.Forms.Button()
        Me.fraPreviousData.SuspendLayout()
        Me.SuspendLayout()
        '
        'cmdGetOpenFile
        '
        Me.cmdGetOpenFile.Location = New System.Drawing.Point(437, 29)
        Me.cmdGetOpenFile.Name = "cmdGetOpenFile"
        Me.cmdGetOpenFile.Size = New System.Drawing.Size(84, 29)
        Me.cmdGetOpenFile.TabIndex = 2
        Me.cmdGetOpenFile.Text = "GetOpenFile"
        Me.cmdGetOpenFile.UseVisualStyleBackColor = True
        '
        'txtSrcFile
        '
        Me.txtSrcFile.Location = New System.Drawing.Point(14, 34)
        Me.txtSrcFile.MaxLength = 260
        Me.txtSrcFile.Name = "txtSrcFile"
        Me.txtSrcFile.Size = New System.Drawing.Size(417, 19)
        Me.txtSrcFile.TabIndex = 1
        '
        'lblOrgSrcFile
        '
        Me.lblOrgSrcFile.Location = New System.Drawing.Point(12, 9)
        Me.lblOrgSrcFile.Name = "lblOrgSrcFile"
        Me.lblOrgSrcFile.Size = New System.Drawing.Size(419, 22)
        Me.lblOrgSrcFile.TabIndex = 0
        Me.lblOrgSrcFile.Text = "lblOrgSrcFile"
        Me.lblOrgSrcFile.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'fraPreviousData
        '
        Me.fraPreviousData.Controls.Add(Me.txtLocation)
        Me.fraPreviousData.Controls.Add(Me.lblLocation)
        Me.fraPreviousData.Controls.Add(Me.txtComment)
        Me.fraPreviousData.Controls.Add(Me.lblComment)
        Me.fraPreviousData.Controls.Add(Me.txtFileMaker)
        Me.fraPreviousData.Controls.Add(Me.lblFileMaker)
        Me.fraPreviousData.Controls.Add(Me.txtMakeDate)
        Me.fraPreviousData.Controls.Add(Me.lblMakeDate)
        Me.fraPreviousData.Controls.Add(Me.txtImportDate)
        Me.fraPreviousData.Controls.Add(Me.lblImportDate)
        Me.fraPreviousData.Controls.Add(Me.cmdRestConfig)
        Me.fraPreviousData.Location = New System.Drawing.Point(14, 59)
        Me.fraPreviousData.Name = "fraPreviousData"
        Me.fraPreviousData.Size = New System.Drawing.Size(515, 199)
        Me.fraPreviousData.TabIndex = 3
        Me.fraPreviousData.TabStop = False
        Me.fraPreviousData.Text = "fraPreviousData"
        '
        'txtLocation
        '
        Me.txtLocation.Location = New System.Drawing.Point(121, 164)
        Me.txtLocation.Name = "txtLocation"
        Me.txtLocation.ReadOnly = True
        Me.txtLocation.Size = New System.Drawing.Size(203, 19)
        Me.txtLocation.TabIndex = 9
        '
        'lblLocation
        '
        Me.lblLocation.Location = New System.Drawing.Point(9, 164)
        Me.lblLocation.Name = "lblLocation"
        Me.lblLocation.Size = New System.Drawing.Size(90, 19)
        Me.lblLocation.TabIndex = 8
        Me.lblLocation.Text = "lblLocation"
        Me.lblLocation.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txtComment
        '
        Me.txtComment.Location = New System.Drawing.Point(121, 93)
        Me.txtComment.Multiline = True
        Me.txtComment.Name = "txtComment"
        Me.txtComment.ReadOnly = True
        Me.txtComment.Size = New System.Drawing.Size(387, 60)
        Me.txtComment.TabIndex = 7
        '
        'lblComment
        '
        Me.lblComment.Location = New System.Drawing.Point(9, 96)
        Me.lblComment.Name = "lblComment"
        Me.lblComment.Size = New System.Drawing.Size(106, 30)
        Me.lblComment.TabIndex = 6
        Me.lblComment.Text = "lblComment"
        '
        'txtFileMaker
        '
        Me.txtFileMaker.Location = New System.Drawing.Point(121, 68)
        Me.txtFileMaker.Name = "txtFileMaker"
        Me.txtFileMaker.ReadOnly = True
        Me.txtFileMaker.Size = New System.Drawing.Size(387, 19)
        Me.txtFileMaker.TabIndex = 5
        '
        'lblFileMaker
        '
        Me.lblFileMaker.Location = New System.Drawing.Point(9, 68)
        Me.lblFileMaker.Name = "lblFileMaker"
        Me.lblFileMaker.Size = New System.Drawing.Size(106, 19)
        Me.lblFileMaker.TabIndex = 4
        Me.lblFileMaker.Text = "lblFileMaker"
        Me.lblFileMaker.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txtMakeDate
        '
        Me.txtMakeDate.Location = New System.Drawing.Point(121, 43)
        Me.txtMakeDate.Name = "txtMakeDate"
        Me.txtMakeDate.ReadOnly = True
        Me.txtMakeDate.Size = New System.Drawing.Size(387, 19)
        Me.txtMakeDate.TabIndex = 3
        '
        'lblMakeDate
        '
        Me.lblMakeDate.Location = New System.Drawing.Point(9, 43)
        Me.lblMakeDate.Name = "lblMakeDate"
        Me.lblMakeDate.Size = New System.Drawing.Size(106, 19)
        Me.lblMakeDate.TabIndex = 2
        Me.lblMakeDate.Text = "lblMakeDate"
        Me.lblMakeDate.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txtImportDate
        '
        Me.txtImportDate.Location = New System.Drawing.Point(121, 18)
        Me.txtImportDate.Name = "txtImportDate"
        Me.txtImportDate.ReadOnly = True
        Me.txtImportDate.Size = New System.Drawing.Size(387, 19)
        Me.txtImportDate.TabIndex = 1
        '
        'lblImportDate
        '
        Me.lblImportDate.Location = New System.Drawing.Point(9, 18)
        Me.lblImportDate.Name = "lblImportDate"
        Me.lblImportDate.Size = New System.Drawing.Size(106, 19)
        Me.lblImportDate.TabIndex = 0
        Me.lblImportDate.Text = "lblImportDate"
        Me.lblImportDate.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'cmdRestConfig
        '
        Me.cmdRestConfig.Location = New System.Drawing.Point(334, 159)
        Me.cmdRestConfig.Name = "cmdRestConfig"
        Me.cmdRestConfig.Size = New System.Drawing.Size(175, 29)
        Me.cmdRestConfig.TabIndex = 10
        Me.cmdRestConfig.Text = "cmdRestConfig"
        Me.cmdRestConfig.UseVisualStyleBackColor = True
        '
        'cmdCancel
        '
        Me.cmdCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.cmdCancel.Location = New System.Drawing.Point(445, 264)
        Me.cmdCancel.Name = "cmdCancel"
        Me.cmdCancel.Size = New System.Drawing.Size(84, 29)
        Me.cmdCancel.TabIndex = 5
        Me.cmdCancel.Text = "Cancel"
        Me.cmdCancel.UseVisualStyleBackColor = True
        '
        'cmdExecuteImport
        '
        Me.cmdExecuteImport.Location = New System.Drawing.Point(347, 264)
        Me.cmdExecuteImport.Name = "cmdExecuteImport"
        Me.cmdExecuteImport.Size = New System.Drawing.Size(84, 29)
        Me.cmdExecuteImport.TabIndex = 4
        Me.cmdExecuteImport.Text = "cmdExecuteImport"
        Me.cmdExecuteImport.UseVisualStyleBackColor = True
        '
        'frmCustImport
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(96.0!, 96.0!)
        Me.CancelButton = Me.cmdCancel
        Me.ClientSize = New System.Drawing.Size(540, 298)
        Me.Controls.Add(Me.cmdCancel)
        Me.Controls.Add(Me.cmdExecuteImport)
        Me.Controls.Add(Me.fraPreviousData)
        Me.Controls.Add(Me.lblOrgSrcFile)
        Me.Controls.Add(Me.cmdGetOpenFile)
        Me.Controls.Add(Me.txtSrcFile)
        Me.Name = "frmCustImport"
        Me.Text = "%PRODUCT_NAME% ‐ 配布ファイル取込（ユーザー）"
        Me.fraPreviousData.ResumeLayout(False)
        Me.fraPreviousData.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents cmdGetOpenFile As Button
    Friend WithEvents txtSrcFile As TextBox
    Friend WithEvents lblOrgSrcFile As Label
    Friend WithEvents fraPreviousData As GroupBox
    Friend WithEvents cmdRestConfig As Button
    Friend WithEvents cmdCancel As cmpButtonCancel
    Friend WithEvents cmdExecuteImport As Button
    Friend WithEvents txtLocation As TextBox
    Friend WithEvents lblLocation As Label
    Friend WithEvents txtComment As TextBox
    Friend WithEvents lblComment As Label
    Friend WithEvents txtFileMaker As TextBox
    Friend WithEvents lblFileMaker As Label
    Friend WithEvents txtMakeDate As TextBox
    Friend WithEvents lblMakeDate As Label
    Friend WithEvents txtImportDate As TextBox
    Friend WithEvents lblImportDate As Label
End Class
