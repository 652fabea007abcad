''' <summary>
''' The add-in's start: the host creates it and hands it its application, whose UserEvent the
''' add-in then handles (mdlCtrliGrafx).
''' </summary>
Public Class Connect

    Public Sub OnConnection(p_objApplication As IGrafx.Application)
        mdlCtrliGrafx.IGrafxApp = p_objApplication
    End Sub

End Class
