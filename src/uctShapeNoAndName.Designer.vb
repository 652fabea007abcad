<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class uctShapeNoAndName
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
        Me.lblPrefix = New System.Windows.Forms.Label()
        Me.grpPrefix = New System.Windows.Forms.GroupBox()
        Me.txtShapeNumber = New System.Windows.Forms.TextBox()
        Me.txtShapeName = New System.Windows.Forms.TextBox()
        Me.lblDictionaryNo = New System.Windows.Forms.Label()
        Me.txtDictionaryNo = New System.Windows.Forms.TextBox()
        Me.cmdExcelDic = New System.Windows.Forms.Button()
        Me.txtDictionaryGroupID = New System.Windows.Forms.TextBox()
        Me.lblDictionaryGroupID = New System.Windows.Forms.Label()
        Me.grpPrefix.SuspendLayout()
        Me.SuspendLayout()
        '
        'lblPrefix
        '
        Me.lblPrefix.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblPrefix.Location = New System.Drawing.Point(4, 12)
        Me.lblPrefix.Name = "lblPrefix"
        Me.lblPrefix.Size = New System.Drawing.Size(53, 21)
        Me.lblPrefix.TabIndex = 0
        Me.lblPrefix.Text = "PFX"
        Me.lblPrefix.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'grpPrefix
        '
        Me.grpPrefix.Controls.Add(Me.lblPrefix)
        Me.grpPrefix.Location = New System.Drawing.Point(13, -4)
        Me.grpPrefix.Name = "grpPrefix"
        Me.grpPrefix.Size = New System.Drawing.Size(63, 39)
        Me.grpPrefix.TabIndex = 0
        Me.grpPrefix.TabStop = False
        '
        'txtShapeNumber
        '
        Me.txtShapeNumber.Location = New System.Drawing.Point(82, 10)
        Me.txtShapeNumber.Name = "txtShapeNumber"
        Me.txtShapeNumber.Size = New System.Drawing.Size(69, 25)
        Me.txtShapeNumber.TabIndex = 1
        '
        'txtShapeName
        '
        Me.txtShapeName.Location = New System.Drawing.Point(157, 10)
        Me.txtShapeName.Name = "txtShapeName"
        Me.txtShapeName.Size = New System.Drawing.Size(351, 25)
        Me.txtShapeName.TabIndex = 2
        '
        'lblDictionaryNo
        '
        Me.lblDictionaryNo.AutoSize = True
        Me.lblDictionaryNo.Location = New System.Drawing.Point(536, 35)
        Me.lblDictionaryNo.Name = "lblDictionaryNo"
        Me.lblDictionaryNo.Size = New System.Drawing.Size(123, 18)
        Me.lblDictionaryNo.TabIndex = 5
        Me.lblDictionaryNo.Text = "lblDictionaryNo"
        '
        'txtDictionaryNo
        '
        Me.txtDictionaryNo.Location = New System.Drawing.Point(635, 32)
        Me.txtDictionaryNo.Name = "txtDictionaryNo"
        Me.txtDictionaryNo.Size = New System.Drawing.Size(92, 25)
        Me.txtDictionaryNo.TabIndex = 7
        '
        'cmdExcelDic
        '
        Me.cmdExcelDic.Location = New System.Drawing.Point(733, 9)
        Me.cmdExcelDic.Name = "cmdExcelDic"
        Me.cmdExcelDic.Size = New System.Drawing.Size(66, 21)
        Me.cmdExcelDic.TabIndex = 7
        Me.cmdExcelDic.Text = "ExcelDic"
        Me.cmdExcelDic.UseVisualStyleBackColor = True
        '
        'txtDictionaryGroupID
        '
        Me.txtDictionaryGroupID.Location = New System.Drawing.Point(635, 10)
        Me.txtDictionaryGroupID.Name = "txtDictionaryGroupID"
        Me.txtDictionaryGroupID.Size = New System.Drawing.Size(92, 25)
        Me.txtDictionaryGroupID.TabIndex = 4
        '
        'lblDictionaryGroupID
        '
        Me.lblDictionaryGroupID.AutoSize = True
        Me.lblDictionaryGroupID.Location = New System.Drawing.Point(536, 13)
        Me.lblDictionaryGroupID.Name = "lblDictionaryGroupID"
        Me.lblDictionaryGroupID.Size = New System.Drawing.Size(163, 18)
        Me.lblDictionaryGroupID.TabIndex = 3
        Me.lblDictionaryGroupID.Text = "lblDictionaryGroupID"
        '
        'uctShapeNoAndName
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Inherit
        Me.Controls.Add(Me.txtDictionaryGroupID)
        Me.Controls.Add(Me.lblDictionaryGroupID)
        Me.Controls.Add(Me.cmdExcelDic)
        Me.Controls.Add(Me.txtDictionaryNo)
        Me.Controls.Add(Me.lblDictionaryNo)
        Me.Controls.Add(Me.txtShapeName)
        Me.Controls.Add(Me.txtShapeNumber)
        Me.Controls.Add(Me.grpPrefix)
        Me.Name = "uctShapeNoAndName"
        Me.Size = New System.Drawing.Size(802, 65)
        Me.grpPrefix.ResumeLayout(False)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents lblPrefix As System.Windows.Forms.Label
    Friend WithEvents grpPrefix As System.Windows.Forms.GroupBox
    Friend WithEvents txtShapeNumber As System.Windows.Forms.TextBox
    Friend WithEvents txtShapeName As System.Windows.Forms.TextBox
    Friend WithEvents lblDictionaryNo As System.Windows.Forms.Label
    Friend WithEvents txtDictionaryNo As System.Windows.Forms.TextBox
    Friend WithEvents cmdExcelDic As System.Windows.Forms.Button
    Friend WithEvents txtDictionaryGroupID As System.Windows.Forms.TextBox
    Friend WithEvents lblDictionaryGroupID As System.Windows.Forms.Label
End Class
