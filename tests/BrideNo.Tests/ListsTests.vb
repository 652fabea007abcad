Imports System.Reflection

''' <summary>Jobs 6-9: the diagram, shape, shape link and consistency check lists.</summary>
Public Class ListsTests

    Private Shared Function Grid(form As Form, name As String) As DataGridView
        Return HostDriver.Find(Of DataGridView)(form, name)
    End Function

    ''' <summary>One column's values of the rows that the grid shows, comma-separated.</summary>
    Private Shared Function Shown(grid As DataGridView, column As String) As String
        ' Each row must be bound to a DataRowView that has the column. Values are joined in
        ' display order, so a filter shows up as a different string. An empty grid gives "", which
        ' is how the Review query below is seen to find nothing.
        Return String.Join(",", grid.Rows.Cast(Of DataGridViewRow).Select(Function(r) CStr(CType(r.DataBoundItem, DataRowView)(column))))
    End Function

    Private Shared Sub SelectRow(grid As DataGridView, index As Integer)
        ' Column 0 is used only to make the row current. The row-mapping test below reads
        ' FLX_Parameter.Focused right after this, so moving the current row alone is expected to
        ' update the focused object.
        grid.CurrentCell = grid.Rows(index).Cells(0)
    End Sub

    ''' <summary>Double-clicks a row once the step has returned (the form it opens is modal).</summary>
    Private Shared Sub DoubleClickRow(grid As DataGridView, index As Integer)
        ' OnCellDoubleClick is protected, so it is reached through reflection. Invoking it raises
        ' CellDoubleClick with the given arguments, column 0 of the row, as a real double-click
        ' would.
        Dim onDoubleClick = GetType(DataGridView).GetMethod("OnCellDoubleClick", BindingFlags.NonPublic Or BindingFlags.Instance)
        ' Posting through BeginInvoke lets the current step return first. A direct call would open
        ' the modal form inside the step and block it until that form closed.
        grid.BeginInvoke(Sub() onDoubleClick.Invoke(grid, {New DataGridViewCellEventArgs(0, index)}))
    End Sub

    Private Shared Sub Choose(combo As ComboBox, text As String)
        ' FindStringExact ignores case and returns -1 when no item matches. That clears the
        ' selection instead of throwing, so a wrong text surfaces only as a later mismatch in the
        ' shown rows.
        combo.SelectedIndex = combo.FindStringExact(text)
    End Sub

    ''' <summary>
    ''' Runs a list job: before runs on the list (filters, reads), then the row is selected and
    ''' double-clicked. Returns the form that opened; the job must end without an error.
    ''' </summary>
    Private Shared Function OpenFromList(d As HostDriver, eventId As String, gridName As String, row As Integer, before As Action(Of Form, DataGridView)) As Form
        ' Set by the second step, so it stays Nothing if no form follows the double-click.
        Dim opened As Form = Nothing
        ' The first step gets the list form and the second gets the form opened from the row, in
        ' that order.
        d.Raise(eventId,
                Sub(f)
                    Dim g = Grid(f, gridName)
                    ' The before step runs first because filters change which data sits at the row
                    ' index. In the shape list test, filtering to Activity leaves
                    ' Activity1,Activity2, so row 1 is Activity2.
                    before(f, g)
                    SelectRow(g, row)
                    DoubleClickRow(g, row)
                End Sub,
                Sub(f) opened = f)
        ' Checked after Raise returns, so it covers every step of the job.
        Assert.Null(d.Run.FLX_Parameter.ErrorInfo)
        Return opened
    End Function

    Private Shared Function TargetName(d As HostDriver) As String
        ' The cast holds only when the target is a shape; the diagram list test compares the
        ' target with ActiveDiagram instead.
        Return CType(d.Run.FLX_Parameter.TargetIgrafxObj, IGrafx.DiagramObject).ObjectName
    End Function

    <Fact>
    Public Sub DiagramListShowsTheDiagramsAndOpensTheChosenOnesInfo()
        Dim d As New HostDriver()
        Dim names As String = Nothing
        ' Column "3" is read before row 1 is chosen. Of Flow A,Map B,Flow C, row 1 is Map B, which
        ' the assertions then expect as the active diagram, the target and the subject of
        ' frmDiagramInfo.
        Dim opened = OpenFromList(d, "SPS.COM.showDiagramList", "dgvDiagramList", 1, Sub(f, g) names = Shown(g, "3"))
        Assert.Equal("Flow A,Map B,Flow C", names)
        Assert.Equal("Map B", d.Run.App.ActiveDiagram.Name)
        Assert.IsType(Of BrideNo.frmDiagramInfo)(opened)
        Assert.Same(d.Run.App.ActiveDiagram, d.Run.FLX_Parameter.TargetIgrafxObj)
    End Sub

    <Fact>
    Public Sub ShapeListFilteredByShapeTypeOpensTheShapesInputForm()
        Dim d As New HostDriver()
        Dim all As String = Nothing, activities As String = Nothing
        Dim opened = OpenFromList(d, "SPS.COM.showShapeList", "dgvShapeList", 1,
                                  Sub(f, g)
                                      ' ddlItemList must already be visible when the list opens,
                                      ' before any shape type is chosen.
                                      Assert.True(HostDriver.Shown(HostDriver.Find(Of ComboBox)(f, "ddlItemList")))
                                      all = Shown(g, "SHAPENAME")
                                      Choose(HostDriver.Find(Of ComboBox)(f, "ddlShape"), "Activity")
                                      activities = Shown(g, "SHAPENAME")
                                  End Sub)
        ' The unfiltered list holds the diagram's own row, Flow A, ahead of its shapes. Choosing
        ' Activity in ddlShape narrows it at once, without a query click.
        Assert.Equal("Flow A,Activity1,Activity2,Label1,Incident1,Process1,Line1,Detail1", all)
        Assert.Equal("Activity1,Activity2", activities)
        Assert.IsType(Of BrideNo.frmActivityInfo)(opened)
        Assert.Equal("Activity2", TargetName(d))
    End Sub

    ''' <summary>clsList.getTargetInputForm with an offset: Next moves to the list's next row.</summary>
    <Fact>
    Public Sub InputFormsNextWalksTheShapeList()
        Dim d As New HostDriver()
        Dim walked As New List(Of String)
        d.Raise("SPS.COM.showShapeList",
                Sub(f)
                    Choose(HostDriver.Find(Of ComboBox)(f, "ddlShape"), "Activity")
                    ' No row is selected first; the double-click on row 0 alone is expected to
                    ' target Activity1.
                    DoubleClickRow(Grid(f, "dgvShapeList"), 0)
                End Sub,
                Sub(f)
                    walked.Add(TargetName(d))
                    ' ClickLater is used because Next leads to another form, which the third step
                    ' receives.
                    HostDriver.ClickLater(f, "cmdNext")
                End Sub,
                Sub(f)
                    ' In the third step the target is Activity2, the last of the two filtered
                    ' rows, so Next is expected to be disabled and the entry reads "Activity2
                    ' False".
                    walked.Add(TargetName(d) & " " & HostDriver.Find(Of Button)(f, "cmdNext").Enabled)
                End Sub)
        Assert.Null(d.Run.FLX_Parameter.ErrorInfo)
        Assert.Equal({"Activity1", "Activity2 False"}, walked)
    End Sub

    <Fact>
    Public Sub ShapeListQueriesOnAnItemsValue()
        Dim d As New HostDriver()
        Dim manual As String = Nothing, review As String = Nothing
        d.Raise("SPS.COM.showShapeList",
                Sub(f)
                    Dim g = Grid(f, "dgvShapeList")
                    Choose(HostDriver.Find(Of ComboBox)(f, "ddlShape"), "Activity")
                    Choose(HostDriver.Find(Of ComboBox)(f, "ddlItem"), "Activity type")
                    Choose(HostDriver.Find(Of ComboBox)(f, "ddlItemList"), "Manual")
                    ' Unlike the ddlShape filter, the item value takes effect only when cmdQuery
                    ' is clicked. Manual matches Activity1; Review matches nothing, so Shown
                    ' returns "".
                    HostDriver.Click(f, "cmdQuery")
                    manual = Shown(g, "SHAPENAME")
                    Choose(HostDriver.Find(Of ComboBox)(f, "ddlItemList"), "Review")
                    HostDriver.Click(f, "cmdQuery")
                    review = Shown(g, "SHAPENAME")
                End Sub)
        Assert.Equal("Activity1", manual)
        Assert.Equal("", review)
    End Sub

    ''' <summary>clsList.getShapeFromList: a row's document, diagram and object ID, 0 for the diagram.</summary>
    <Fact>
    Public Sub ShapeListRowsMapBackToTheirDiagramOrShape()
        Dim d As New HostDriver()
        Dim focused As New List(Of Object)
        d.Raise("SPS.COM.showShapeList",
                Sub(f)
                    Dim g = Grid(f, "dgvShapeList")
                    ' The diagram text is matched exactly, including its two spaces.
                    Choose(HostDriver.Find(Of ComboBox)(f, "ddlDiagram"), "D002  Map B")
                    ' Selecting row 1 before row 0 moves the current row at each step. focused(0)
                    ' comes from row 1, the shape Activity3, and focused(1) from row 0, the
                    ' diagram Map B itself.
                    For i = 1 To 0 Step -1
                        SelectRow(g, i)
                        focused.Add(d.Run.FLX_Parameter.Focused)
                    Next
                End Sub)
        Assert.Equal("Activity3", CType(focused(0), IGrafx.DiagramObject).ObjectName)
        Assert.Equal("Map B", CType(focused(1), IGrafx3.Diagram).Name)
    End Sub

    <Fact>
    Public Sub ShapeLinkDetailSavesTheTargetAndExecuteOpensIt()
        Dim d As New HostDriver()
        Dim descriptions As String = Nothing
        d.Raise("SPS.COM.showShapeLinkList",
                Sub(f)
                    Dim g = Grid(f, "dgvShapeLinkList")
                    ' The two links read "next step,risk memo". Row 1, risk memo, belongs to
                    ' Incident1, as the change record shows.
                    descriptions = Shown(g, "LINK_INFO")
                    SelectRow(g, 1)
                    ' ClickLater because Detail opens the link form, which the next step handles.
                    HostDriver.ClickLater(f, "cmdDetail")
                End Sub,
                Sub(f)
                    HostDriver.Find(Of TextBox)(f, "txtLinkTo").Text = "docs/risk2.txt"
                    HostDriver.Click(f, "cmdOk")
                End Sub,
                Sub(f) HostDriver.Click(f, "cmdExecLink"))
        Assert.Equal("next step,risk memo", descriptions)
        Assert.Contains("Flow A/Incident1 link1: docs/risk.txt (risk memo) -> docs/risk2.txt (risk memo)", d.Run.Changes())
        Assert.Equal({"execLink: Incident1 -> docs/risk2.txt"}, d.Run.FLX_Parameter.Handed)
    End Sub

    <Fact>
    Public Sub LinkDetailsNextShowsTheNextLink()
        Dim d As New HostDriver()
        Dim shown As New List(Of String)
        d.Raise("SPS.COM.showShapeLinkList",
                Sub(f) HostDriver.ClickLater(f, "cmdDetail"),
                Sub(f)
                    ' With no row selected, Detail opens on the first link, next step. Unlike the
                    ' input form's Next, this Next updates the same form, so a plain Click is
                    ' enough and the text is read straight after.
                    shown.Add(HostDriver.Find(Of TextBox)(f, "txtLinkInfo").Text)
                    HostDriver.Click(f, "cmdNext")
                    shown.Add(HostDriver.Find(Of TextBox)(f, "txtLinkInfo").Text & " " & HostDriver.Find(Of Button)(f, "cmdNext").Enabled)
                End Sub)
        Assert.Equal({"next step", "risk memo False"}, shown)
    End Sub

    <Fact>
    Public Sub ShapeLinkListFilteredByShapeType()
        Dim d As New HostDriver()
        Dim incidents As String = Nothing
        d.Raise("SPS.COM.showShapeLinkList",
                Sub(f)
                    ' Only the risk memo link survives the Incident filter, matching its shape
                    ' Incident1.
                    Choose(HostDriver.Find(Of ComboBox)(f, "ddlShape"), "Incident")
                    incidents = Shown(Grid(f, "dgvShapeLinkList"), "LINK_INFO")
                End Sub)
        Assert.Equal("risk memo", incidents)
    End Sub

    <Fact>
    Public Sub ConsistencyListShowsTheFaultsAndOpensTheShapeAtFault()
        Dim d As New HostDriver()
        Dim errors As String = Nothing
        ' Of the two faults, row 1 is the missing shape number; opening it targets Incident3 and
        ' shows frmIncidentInfo.
        Dim opened = OpenFromList(d, "SPS.COM.showCheckConsistencyList", "dgvCheckErrorList", 1, Sub(f, g) errors = Shown(g, "ERRORINFO"))
        Assert.Equal("Shape number 0003 is used twice,The shape number is not entered", errors)
        Assert.IsType(Of BrideNo.frmIncidentInfo)(opened)
        Assert.Equal("Incident3", TargetName(d))
    End Sub

    ''' <summary>Re-check lists the faults left; with none left the list closes.</summary>
    <Fact>
    Public Sub ReCheckListsTheFaultsLeftAndClosesWhenNoneAre()
        Dim d As New HostDriver()
        ' Map B's diagram is taken before the job so its shapes can be changed while the list is
        ' open.
        Dim mapB = d.Run.App.Documents(1).Diagrams(2)
        Dim left As String = Nothing
        Dim closed As Boolean
        d.Raise("SPS.COM.showCheckConsistencyList",
                Sub(f)
                    ' Giving the shape found by 3 the number 0004 ends the duplicate 0003. The
                    ' re-check then leaves one fault, shown as Incident.
                    mapB.Find(3).CustomData("bp_ShapeNumber") = "0004"
                    HostDriver.Click(f, "cmdReCheck")
                    left = Shown(Grid(f, "dgvCheckErrorList"), "SHAPENAME")
                    ' Giving the shape found by 4 the number 0003, now free, clears the last
                    ' fault. The re-check finds none, and the form's DialogResult, read inside the
                    ' step, is expected to be Cancel.
                    mapB.Find(4).CustomData("bp_ShapeNumber") = "0003"
                    HostDriver.Click(f, "cmdReCheck")
                    closed = (f.DialogResult = DialogResult.Cancel)
                End Sub)
        Assert.Equal("Incident", left)
        Assert.True(closed)
    End Sub

End Class
