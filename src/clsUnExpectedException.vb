''' <summary>
''' An error caught while a dialog ran (mdlCommon), kept with the original as its inner exception
''' until the event handler rethrows it.
''' </summary>
Public Class clsUnExpectedException
    Inherits Exception

    Public Sub New(p_strMessage As String, p_objInnerException As Exception)
        MyBase.New(p_strMessage, p_objInnerException)
    End Sub

End Class
