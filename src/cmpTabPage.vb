''' <summary>
''' Tab page that takes its background color from the given TabControl.
''' </summary>
Public Class cmpTabPage
    Inherits TabPage


    Public Sub New(ByVal p_objParent As TabControl)
        Me.BackColor = p_objParent.BackColor
    End Sub


End Class
