''' <summary>
''' Specializes the shared shape-item form for activities by renaming reused child controls, then
''' initializing the base form and each embedded user control on load.
''' </summary>
Public Class frmActivityInfo
    Inherits frmBaseShapeItemIO

    Public Sub New()

        ' この呼び出しはデザイナーで必要です。
        InitializeComponent()

        ' Renaming must follow InitializeComponent, because the child controls exist only after it
        ' runs.
        Me.uctShapeNoAndName.txtShapeName.Name = "txtActivityName"
        Me.uctShapeContentInput.lblContent.Name = "lblActivityDetail"
        Me.uctShapeContentInput.txtContent.Name = "txtActivityDetail"
        Me.uctShapeContentInput.cmdExtendContent.Name = "cmdExtendActivityDetail"

    End Sub

    Private Sub frmActivityInfo_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        init()
    End Sub

    Public Overloads Sub init()
        MyBase.init()
        uctShapeAssociate.init()
        uctShapeNoAndName.init()
        uctShapeContentInput.init()
    End Sub
End Class
