Imports System.Windows.Forms

Partial Class frmIncidentInfo
    Inherits frmBaseShapeItemIO
    Friend WithEvents uctShapeNoAndName As uctShapeNoAndName
    Friend WithEvents uctShapeAssociate As uctShapeAssociate
	Friend WithEvents cmdCopyProp As Button
	Friend WithEvents uctShapeContentInput As uctShapeContentInput

	Private Sub InitializeComponent()
		Me.uctShapeContentInput = New uctShapeContentInput(Me.DesignMode)
        Me.uctShapeNoAndName = New uctShapeNoAndName()
        Me.uctShapeAssociate = New uctShapeAssociate()
		Me.cmdCopyProp = New Button
		Me.SuspendLayout()
		'
		'uctShapeContentInput
		'
		Me.uctShapeContentInput.Location = New Point(14, 116)
		Me.uctShapeContentInput.Name = "uctShapeContentInput"
		Me.uctShapeContentInput.Size = New Size(810, 109)
		Me.uctShapeContentInput.TabIndex = 2
		'
		'uctShapeNoAndName
		'
        Me.uctShapeNoAndName.Location = New Point(4, 60)
		Me.uctShapeNoAndName.Name = "uctShapeNoAndName"
        Me.uctShapeNoAndName.Size = New Size(817, 51)
		Me.uctShapeNoAndName.TabIndex = 1
		'
		'uctShapeAssociate
		'
        Me.uctShapeAssociate.Location = New Point(14, 2)
		Me.uctShapeAssociate.Name = "uctShapeAssociate"
        Me.uctShapeAssociate.Size = New Size(810, 54)
		Me.uctShapeAssociate.TabIndex = 0
		'
		'cmdCopyProp
		'
		Me.cmdCopyProp.Location = New Point(281, 627)
		Me.cmdCopyProp.Name = "cmdCopyProp"
		Me.cmdCopyProp.Size = New Size(84, 29)
		Me.cmdCopyProp.TabIndex = 90
		Me.cmdCopyProp.Text = "cmdCopyProp"
		Me.cmdCopyProp.UseVisualStyleBackColor = True
		Me.cmdCopyProp.Visible = False
		'
		'frmIncidentInfo
		'
        Me.ClientSize = New Size(834, 661)
		Me.Controls.Add(Me.cmdCopyProp)
		Me.Controls.Add(Me.uctShapeAssociate)
		Me.Controls.Add(Me.uctShapeNoAndName)
		Me.Controls.Add(Me.uctShapeContentInput)
		Me.Name = "frmIncidentInfo"
		Me.Controls.SetChildIndex(Me.uctShapeContentInput, 0)
		Me.Controls.SetChildIndex(Me.uctShapeNoAndName, 0)
		Me.Controls.SetChildIndex(Me.uctShapeAssociate, 0)
		Me.Controls.SetChildIndex(Me.cmdCopyProp, 0)
		Me.ResumeLayout(False)

	End Sub
End Class
