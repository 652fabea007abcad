Imports System.Windows.Forms

Partial Class frmDiagramInfo
	Inherits frmBaseShapeItemIO
	Friend WithEvents grpDiagramInfo As GroupBox
	Friend WithEvents txtDiagramID As TextBox
	Friend WithEvents lblDiagramID As Label
	Friend WithEvents uctDiagramTypeDDL As uctDiagramTypeDDL
	Friend WithEvents txtPrevDiagramID As TextBox
	Friend WithEvents uctProcessInfo As uctProcessInfoInput

	Private Sub InitializeComponent()
		Me.uctProcessInfo = New uctProcessInfoInput()
        Me.grpDiagramInfo = New GroupBox()
        Me.uctDiagramTypeDDL = New uctDiagramTypeDDL()
        Me.txtDiagramID = New TextBox()
		Me.lblDiagramID = New Label()
		Me.txtPrevDiagramID = New TextBox()
		Me.grpDiagramInfo.SuspendLayout()
		Me.SuspendLayout()
		'
		'uctProcessInfo
		'
        Me.uctProcessInfo.Location = New Point(12, 59)
		Me.uctProcessInfo.Name = "uctProcessInfo"
        Me.uctProcessInfo.Size = New Size(814, 162)
		Me.uctProcessInfo.TabIndex = 1
		'
		'grpDiagramInfo
		'
		Me.grpDiagramInfo.Controls.Add(Me.txtPrevDiagramID)
        Me.grpDiagramInfo.Controls.Add(Me.uctDiagramTypeDDL)
        Me.grpDiagramInfo.Controls.Add(Me.txtDiagramID)
		Me.grpDiagramInfo.Controls.Add(Me.lblDiagramID)
        Me.grpDiagramInfo.Location = New Point(14, 5)
		Me.grpDiagramInfo.Name = "grpDiagramInfo"
        Me.grpDiagramInfo.Size = New Size(810, 42)
		Me.grpDiagramInfo.TabIndex = 0
		Me.grpDiagramInfo.TabStop = False
		'
		'uctDiagramTypeDDL
		'
        Me.uctDiagramTypeDDL.Location = New Point(356, 7)
        Me.uctDiagramTypeDDL.Name = "uctDiagramTypeDDL"
        Me.uctDiagramTypeDDL.Size = New Size(448, 33)
        Me.uctDiagramTypeDDL.TabIndex = 11
		'
		'txtDiagramID
		'
		Me.txtDiagramID.Location = New Point(82, 14)
		Me.txtDiagramID.Name = "txtDiagramID"
		Me.txtDiagramID.Size = New Size(243, 19)
		Me.txtDiagramID.TabIndex = 10
		'
		'lblDiagramID
		'
		Me.lblDiagramID.AutoSize = True
		Me.lblDiagramID.Location = New Point(6, 17)
		Me.lblDiagramID.Name = "lblDiagramID"
		Me.lblDiagramID.Size = New Size(70, 12)
		Me.lblDiagramID.TabIndex = 10
		Me.lblDiagramID.Text = "lblDiagramID"
		'
		'txtPrevDiagramID
		'
		Me.txtPrevDiagramID.Location = New Point(331, 14)
		Me.txtPrevDiagramID.Name = "txtPrevDiagramID"
		Me.txtPrevDiagramID.Size = New Size(19, 19)
		Me.txtPrevDiagramID.TabIndex = 12
		Me.txtPrevDiagramID.Visible = False
		'
		'frmDiagramInfo
		'
        Me.ClientSize = New Size(834, 661)
		Me.Controls.Add(Me.grpDiagramInfo)
		Me.Controls.Add(Me.uctProcessInfo)
		Me.Name = "frmDiagramInfo"
		Me.Text = "%PRODUCT_NAME% - 文書情報"
		Me.Controls.SetChildIndex(Me.uctProcessInfo, 0)
		Me.Controls.SetChildIndex(Me.grpDiagramInfo, 0)
		Me.grpDiagramInfo.ResumeLayout(False)
		Me.grpDiagramInfo.PerformLayout()
		Me.ResumeLayout(False)

	End Sub
End Class
