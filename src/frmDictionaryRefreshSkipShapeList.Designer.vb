<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmDictionaryRefreshSkipShapeList
    Inherits frmHideShapeList

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.SuspendLayout()
        '
        'frmDictionaryRefreshSkipShapeList
        '
        Me.Name = "frmDictionaryRefreshSkipShapeList"
        Me.Text = "%PRODUCT_NAME% - Dictionary refresh skip"
        Me.ResumeLayout(False)

    End Sub

    Public Sub New()
        MyBase.New()
        InitializeComponent()
    End Sub

End Class
