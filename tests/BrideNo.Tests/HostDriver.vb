' The add-in keeps one application (mdlCtrliGrafx.IGrafxApp): its tests run one at a time.
<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

''' <summary>
''' Test helper: runs a job through the host stand-in (HostRun) and, while its dialog is open,
''' plays the user's steps on the newest open form.
''' </summary>
Public Class HostDriver
    Public ReadOnly Property Run As HostRun

    Public Sub New(ParamArray args As String())
        Run = New HostRun(args)
        Run.FLX_Parameter.Message.Answer = MsgBoxResult.Ok
    End Sub

    ''' <summary>
    ''' Raises the event. Each step runs once on the form that is newest when the step's turn
    ''' comes (a new form must have opened since the last step); a step returns the form it left
    ''' open, or closes it. Forms still open after the last step are closed.
    ''' </summary>
    Public Sub Raise(eventIdentifier As String, ParamArray steps As Action(Of Form)())
        Dim queue As New Queue(Of Action(Of Form))(steps)
        Dim lastForm As Form = Nothing
        Dim timer As New Timer With {.Interval = 100}
        Dim failure As Exception = Nothing
        AddHandler timer.Tick,
            Sub()
                If Application.OpenForms.Count = 0 Then Exit Sub
                Dim newest = Application.OpenForms(Application.OpenForms.Count - 1)
                If Not newest.Visible Then Exit Sub
                If queue.Count = 0 Then
                    timer.Stop()
                    For i = Application.OpenForms.Count - 1 To 0 Step -1
                        Application.OpenForms(i).Close()
                    Next
                    Exit Sub
                End If
                If newest Is lastForm Then Exit Sub
                timer.Stop()
                lastForm = newest
                Try
                    queue.Dequeue()(newest)
                Catch ex As Exception
                    failure = ex
                    queue.Clear()
                End Try
                timer.Start()
            End Sub
        timer.Start()
        Try
            Run.Raise(eventIdentifier)
        Finally
            timer.Stop()
            timer.Dispose()
        End Try
        If failure IsNot Nothing Then Throw New Exception("A step failed: " & failure.Message, failure)
    End Sub

    ''' <summary>The first control of that name on the form, at any depth.</summary>
    Public Shared Function Find(Of T As Control)(form As Control, name As String) As T
        Dim found = form.Controls.Find(name, True)
        If found.Length = 0 Then Throw New ArgumentException("No control " & name)
        Return CType(found(0), T)
    End Function

    ''' <summary>Whether the control lies wholly inside each of its containers, up to its form.</summary>
    Public Shared Function Shown(c As Control) As Boolean
        Dim r = c.Parent.RectangleToScreen(c.Bounds)
        Dim p = c.Parent
        While p IsNot Nothing
            If Not p.RectangleToScreen(p.ClientRectangle).Contains(r) Then Return False
            p = p.Parent
        End While
        Return True
    End Function

    ''' <summary>
    ''' Clicks a button once the current step has returned, for buttons that open a dialog. A timer,
    ''' not BeginInvoke: under Mono BeginInvoke swallows an exception that the click throws.
    ''' </summary>
    Public Shared Sub ClickLater(form As Control, buttonName As String)
        Dim timer As New Timer With {.Interval = 1}
        AddHandler timer.Tick, Sub()
                                   timer.Dispose()
                                   Click(form, buttonName)
                               End Sub
        timer.Start()
    End Sub

    Public Shared Sub Click(form As Control, buttonName As String)
        Find(Of Button)(form, buttonName).PerformClick()
    End Sub

    ''' <summary>
    ''' A left click in the middle of a grid cell, through the grid's own mouse handling, in the
    ''' order Windows Forms raises it (the release raises MouseClick before MouseUp).
    ''' </summary>
    Public Shared Sub ClickCell(cell As DataGridViewCell)
        Dim grid = cell.DataGridView
        Dim box = grid.GetCellDisplayRectangle(cell.ColumnIndex, cell.RowIndex, False)
        Dim e As New MouseEventArgs(MouseButtons.Left, 1, box.X + box.Width \ 2, box.Y + box.Height \ 2, 0)
        For Each handler In {"OnMouseDown", "OnMouseClick", "OnMouseUp"}
            GetType(Control).GetMethod(handler, Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(grid, {e})
        Next
    End Sub
End Class
