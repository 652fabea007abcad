Partial Class frmActivityInfo
    Inherits frmBaseShapeItemIO

    Friend WithEvents uctShapeAssociate As uctShapeAssociate
    Friend WithEvents uctShapeNoAndName As uctShapeNoAndName
    Friend WithEvents uctShapeContentInput As uctShapeContentInput

    Private Sub InitializeComponent()
        Me.uctShapeAssociate = New uctShapeAssociate()
        Me.uctShapeNoAndName = New uctShapeNoAndName()
        Me.uctShapeContentInput = New uctShapeContentInput(Me.DesignMode)
        Me.SuspendLayout()
        '
        'uctShapeAssociate
        '
        Me.uctShapeAssociate.Location = New System.Drawing.Point(14, 2)
        Me.uctShapeAssociate.Name = "uctShapeAssociate"
        Me.uctShapeAssociate.Size = New System.Drawing.Size(810, 59)
        Me.uctShapeAssociate.TabIndex = 0
        '
        'uctShapeNoAndName
        '
        Me.uctShapeNoAndName.Location = New System.Drawing.Point(4, 60)
        Me.uctShapeNoAndName.Name = "uctShapeNoAndName"
        Me.uctShapeNoAndName.Size = New System.Drawing.Size(817, 51)
        Me.uctShapeNoAndName.TabIndex = 1
        '
        'uctShapeContentInput
        '
        Me.uctShapeContentInput.Location = New System.Drawing.Point(14, 116)
        Me.uctShapeContentInput.Name = "uctShapeContentInput"
        Me.uctShapeContentInput.Size = New System.Drawing.Size(810, 109)
        Me.uctShapeContentInput.TabIndex = 2
        '
        'frmActivityInfo
        '
        Me.ClientSize = New System.Drawing.Size(834, 661)
        Me.Controls.Add(Me.uctShapeAssociate)
        Me.Controls.Add(Me.uctShapeNoAndName)
        Me.Controls.Add(Me.uctShapeContentInput)
        Me.Name = "frmActivityInfo"
        Me.Controls.SetChildIndex(Me.uctShapeContentInput, 0)
        Me.Controls.SetChildIndex(Me.uctShapeNoAndName, 0)
        Me.Controls.SetChildIndex(Me.uctShapeAssociate, 0)
        Me.ResumeLayout(False)

    End Sub

End Class
