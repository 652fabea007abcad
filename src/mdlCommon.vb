Option Explicit On
Option Strict On

Imports System.Threading

Friend Module mdlCommon

    Private _UnExpectedException As clsUnExpectedException = Nothing
    Public Property UnExpectedException() As clsUnExpectedException
        Get
            Return _UnExpectedException
        End Get
        Set(ByVal pobjUnExpectedException As clsUnExpectedException)
            _UnExpectedException = pobjUnExpectedException
        End Set
    End Property

    Public Sub StartApplication(p_objForm As Form)
        '       ************************************************************************************
        '       * Create initial form.                                                            *
        '       *                                                                                 *
        '       *            ENT-20040218-xxxx:アプリケーションレベルのエラーハンドラを実装します。*
        '       ************************************************************************************
        UnExpectedException = Nothing
        ' Each handler is removed before it is added, so repeated calls attach it only once.
        RemoveHandler Application.ThreadException, AddressOf Application_ThreadException
        AddHandler Application.ThreadException, AddressOf Application_ThreadException
        RemoveHandler Thread.GetDomain().UnhandledException, AddressOf Application_UnhandledException
        AddHandler Thread.GetDomain().UnhandledException, AddressOf Application_UnhandledException
        ' This blocks until the dialog closes. Errors on the UI thread during that time go to
        ' Application_ThreadException, which records them in UnExpectedException.
        p_objForm.ShowDialog()
    End Sub
    Public Sub Application_UnhandledException(ByVal sender As Object, ByVal e As UnhandledExceptionEventArgs)
        abortFenteTec(CType(e.ExceptionObject, Exception))
    End Sub
    Public Sub Application_ThreadException(ByVal sender As Object, ByVal e As ThreadExceptionEventArgs)
        Dim intIndex As Integer
        Try
            abortFenteTec(e.Exception)
        Finally
            ' Count down because a closed form may leave OpenForms and shift the later indexes.
            ' Closing ends each dialog's modal loop (a disposed modal form never leaves it under
            ' Mono); whoever showed a dialog disposes it once ShowDialog returns.
            For intIndex = System.Windows.Forms.Application.OpenForms.Count - 1 To 0 Step -1
                System.Windows.Forms.Application.OpenForms.Item(intIndex).Close()
            Next
        End Try
    End Sub
    Private Sub abortFenteTec(ByVal p_objException As Exception)
        ' Keep the original exception as the inner exception so its stack trace is not lost.
        UnExpectedException = New clsUnExpectedException(p_objException.Message, p_objException)
    End Sub
End Module
