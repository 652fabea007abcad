''' <summary>Jobs 14-17: pattern maintenance, pattern line, emphasis and batch line dialogs.</summary>
Public Class PatternsTests

    ''' <summary>The items of one of the active diagram's property lists: "name=value", comma-separated.</summary>
    Private Shared Function List(d As HostDriver, name As String) As String
        Dim pl As IGrafx.PropertyList = Nothing
        ' A missing list and one marked Deleted both give "", so an assertion of "" cannot tell
        ' them apart.
        If Not d.Run.App.ActiveDiagram.PropertyLists.TryGetValue(name, pl) OrElse pl.Deleted Then Return ""
        ' Items are indexed from 1 to Count; with names Main flow and P3 under keys 1 and 3, the
        ' result is 1=Main flow,3=P3.
        Return String.Join(",", Enumerable.Range(1, pl.Count).Select(Function(i) pl(i).Name & "=" & CStr(pl(i).Value)))
    End Function

    Private Shared Function Grid(form As Form, name As String) As DataGridView
        Return HostDriver.Find(Of DataGridView)(form, name)
    End Function

    Private Shared Sub SelectRow(grid As DataGridView, index As Integer)
        ' Column 1 of the row is made current; the pattern buttons act on the current row, as the
        ' expectations below show.
        grid.CurrentCell = grid.Rows(index).Cells(1)
    End Sub

    <Fact>
    Public Sub PatternMainteAddsMovesAndDeletesPatterns()
        Dim d As New HostDriver()
        ' Yes answers the delete confirmation, so cmdDel goes ahead.
        d.Run.FLX_Parameter.Message.Answer = MsgBoxResult.Yes
        d.Raise("SPS.COM.showPatternMainte",
                Sub(f)
                    SelectRow(Grid(f, "dgvPattern"), 0)
                    ' ClickLater because Add opens the name form, which the second step fills.
                    HostDriver.ClickLater(f, "cmdAdd")
                End Sub,
                Sub(f)
                    HostDriver.Find(Of TextBox)(f, "txtPatternName").Text = "P3"
                    ' Red set on the picture box is expected back as 255 in PATTERNCOLORS.
                    HostDriver.Find(Of PictureBox)(f, "picPatternColor").BackColor = Drawing.Color.Red
                    HostDriver.Click(f, "cmdOk")
                End Sub,
                Sub(f)
                    ' The expected orders fit P3 being placed right after the selected first row:
                    ' Main flow, P3, Exceptions. Up on row 1 gives P3, Main flow, Exceptions, and
                    ' Delete on row 2 removes Exceptions, leaving P3 at order 1 and Main flow at
                    ' order 2.
                    SelectRow(Grid(f, "dgvPattern"), 1)
                    HostDriver.Click(f, "cmdUp")
                    SelectRow(Grid(f, "dgvPattern"), 2)
                    HostDriver.Click(f, "cmdDel")
                    ' The lists are read after Cancel, so the add, move and delete are expected to
                    ' be kept even though the form is left by Cancel.
                    HostDriver.Click(f, "cmdCancel")
                End Sub)
        Assert.Null(d.Run.FLX_Parameter.ErrorInfo)
        Assert.Equal("1=Main flow,3=P3", List(d, "PATTERNNAMES"))
        Assert.Equal("1=2,3=1", List(d, "PATTERNDISPLAYORDERS"))
        Assert.Equal("1=16711680,3=255", List(d, "PATTERNCOLORS"))
        Assert.Contains("HCP0001: Delete the pattern Exceptions?", d.Run.FLX_Parameter.Message.Shown)
    End Sub

    <Fact>
    Public Sub EmptyAndDuplicateNamesAreRefused()
        Dim d As New HostDriver()
        d.Raise("SPS.COM.showPatternMainte",
                Sub(f) HostDriver.ClickLater(f, "cmdAdd"),
                Sub(f)
                    ' The first OK, with an empty name, gives message 0003. The padded "
                    ' Exceptions " then gives 0008, so the name is matched against existing ones
                    ' without its spaces.
                    HostDriver.Click(f, "cmdOk")
                    HostDriver.Find(Of TextBox)(f, "txtPatternName").Text = " Exceptions "
                    HostDriver.Click(f, "cmdOk")
                    HostDriver.Click(f, "cmdCancel")
                End Sub)
        Assert.Equal({"0003: Pattern is required.", "0008: This Pattern already exists."}, d.Run.FLX_Parameter.Message.Shown)
        ' Neither refused OK nor Cancel writes any change.
        Assert.Empty(d.Run.Changes())
    End Sub

    <Fact>
    Public Sub EditingTheEmphasisedPatternKeepsItsEmphasisAndDeletingItClearsIt()
        Dim d As New HostDriver()
        d.Run.FLX_Parameter.Message.Answer = MsgBoxResult.Yes
        ' Pattern 2 is emphasised before the form opens, so the edit and the delete both meet an
        ' emphasised pattern.
        d.Run.FLX_Parameter.emphasisPatternShape("2")
        d.Raise("SPS.COM.showPatternMainte",
                Sub(f)
                    ' Row 1 is Exceptions, pattern 2, in the display order Main flow, Exceptions.
                    SelectRow(Grid(f, "dgvPattern"), 1)
                    HostDriver.ClickLater(f, "cmdEdit")
                End Sub,
                Sub(f)
                    HostDriver.Find(Of TextBox)(f, "txtPatternName").Text = "Errors"
                    HostDriver.Click(f, "cmdOk")
                End Sub,
                Sub(f)
                    ' After the rename, Incident1 is still recorded under pattern 2, so renaming
                    ' keeps the emphasis.
                    Assert.Equal("Incident1=2", List(d, "EMPHASISSHAPES"))
                    SelectRow(Grid(f, "dgvPattern"), 1)
                    ' The confirmation uses the new name Errors. Answered Yes, the deletion also
                    ' clears the emphasis ID and EMPHASISSHAPES.
                    HostDriver.Click(f, "cmdDel")
                End Sub)
        Assert.Contains("HCP0004: The pattern Errors is emphasised. Delete it and clear its emphasis?", d.Run.FLX_Parameter.Message.Shown)
        Assert.Equal("1=Main flow", List(d, "PATTERNNAMES"))
        Assert.Equal("", d.Run.FLX_Parameter.getCurrentEmphasisPatternID())
        Assert.Equal("", List(d, "EMPHASISSHAPES"))
    End Sub

    <Fact>
    Public Sub PatternLineSavesTheCheckedShapes()
        Dim d As New HostDriver()
        d.Run.FLX_Parameter.emphasisPatternShape("2")
        d.Raise("SPS.COM.showPatternLineMainte",
                Sub(f)
                    ' Choosing pattern 2 by value loads its shapes, with their check states, into
                    ' the grid.
                    HostDriver.Find(Of ComboBox)(f, "ddlPattern").SelectedValue = "2"
                    ' The grid's rows come from a DataTable behind a BindingSource; writing to it
                    ' changes the checks without cell editing.
                    Dim rows = CType(CType(Grid(f, "dgvPatternLine").DataSource, BindingSource).DataSource, DataTable).Rows
                    ' Row 3 is the already emphasised Incident1. After unticking it and ticking
                    ' rows 2 and 4, EMPHASISSHAPES becomes Label1=2,Process1=2, so those rows are
                    ' Label1 and Process1.
                    Assert.True(CBool(rows(3)("PatternLineCheck")))
                    rows(3)("PatternLineCheck") = False
                    rows(2)("PatternLineCheck") = True
                    rows(4)("PatternLineCheck") = True
                    HostDriver.Click(f, "cmdOk")
                End Sub)
        Assert.Null(d.Run.FLX_Parameter.ErrorInfo)
        ' PATTERNDATA2 then holds exactly the two ticked shapes. Because pattern 2 is emphasised,
        ' EMPHASISSHAPES follows the new membership at OK.
        Assert.Equal("3=3,5=5", List(d, "PATTERNDATA2"))
        Assert.Equal("Label1=2,Process1=2", List(d, "EMPHASISSHAPES"))
    End Sub

    ''' <summary>A run whose diagram has a third pattern, P3, with its display order and colour.</summary>
    Private Shared Function WithThirdPattern() As HostDriver
        Dim d As New HostDriver()
        ' editPattern's result is passed on as the new pattern's ID, while the colour is set for
        ' "3", so this relies on the third pattern getting ID 3.
        d.Run.FLX_Parameter.editDisplayOrder(d.Run.FLX_Parameter.editPattern("P3"), 3)
        d.Run.FLX_Parameter.editPatternColor("3", 255)
        Return d
    End Function

    ''' <summary>The stand-in's maximum (System HCP0004) is 2: a third tick is refused, each time.</summary>
    <Fact>
    Public Sub EmphasisEmphasisesTheCheckedPatternsShapesUpToTheMaximum()
        Dim d = WithThirdPattern()
        Dim ticks As String = Nothing
        d.Raise("SPS.COM.showPatternLineEmphasis",
                Sub(f)
                    Dim g = Grid(f, "dgvEmphasisLine")
                    ' Row 1 is ticked first and gets order 1; row 0 is ticked second and gets
                    ' order 2. Both clicks on row 2 are refused, which gives the two HCP0005
                    ' messages.
                    For Each i In {1, 0, 2, 2}
                        HostDriver.ClickCell(g.Rows(i).Cells("dgvcEmphasisLineCheck"))
                    Next
                    ' EditedFormattedValue is read because a clicked check cell may still be in
                    ' edit. An unticked row's order is empty, giving "False ".
                    ticks = String.Join(",", g.Rows.Cast(Of DataGridViewRow).Select(Function(r) $"{r.Cells("dgvcEmphasisLineCheck").EditedFormattedValue} {r.Cells("dgvcEmphasisLineCheckOrder").Value}"))
                    ' Checking chkPatternDisplay before OK is what makes getPatternDisplay return
                    ' True.
                    HostDriver.Find(Of CheckBox)(f, "chkPatternDisplay").Checked = True
                    HostDriver.Click(f, "cmdOk")
                End Sub)
        Assert.Equal({"HCP0005: Up to 2 patterns can be emphasised.", "HCP0005: Up to 2 patterns can be emphasised."}, d.Run.FLX_Parameter.Message.Shown)
        Assert.Equal("True 2,True 1,False ", ticks)
        ' The ID string lists pattern IDs in tick order: pattern 2 from row 1 first, then pattern
        ' 1 from row 0. EMPHASISSHAPES follows the same order.
        Assert.Equal("2;1", d.Run.FLX_Parameter.getCurrentEmphasisPatternID())
        Assert.Equal("Incident1=2,Activity1=1,Activity2=1", List(d, "EMPHASISSHAPES"))
        Assert.True(d.Run.FLX_Parameter.getPatternDisplay())
    End Sub

    <Fact>
    Public Sub EmphasisShowsTheSavedChecksInOrderAndInitClearsThem()
        Dim d = WithThirdPattern()
        ' "2;1" is read back as order 2 on row 0 and order 1 on row 1, the same mapping the
        ' previous test produced.
        d.Run.FLX_Parameter.emphasisPatternShape("2;1")
        Dim orders As String = Nothing
        d.Raise("SPS.COM.showPatternLineEmphasis",
                Sub(f)
                    Dim g = Grid(f, "dgvEmphasisLine")
                    orders = String.Join(",", g.Rows.Cast(Of DataGridViewRow).Select(Function(r) $"{r.Cells("dgvcEmphasisLineCheckOrder").Value}"))
                    ' cmdInit clears the ticks, and OK saves that, leaving no emphasis ID and an
                    ' empty EMPHASISSHAPES.
                    HostDriver.Click(f, "cmdInit")
                    HostDriver.Click(f, "cmdOk")
                End Sub)
        Assert.Null(d.Run.FLX_Parameter.ErrorInfo)
        Assert.Equal("2,1,", orders)
        Assert.Equal("", d.Run.FLX_Parameter.getCurrentEmphasisPatternID())
        Assert.Equal("", List(d, "EMPHASISSHAPES"))
    End Sub

    <Fact>
    Public Sub BatchLineMakesANewPatternOfTheSelectedShapes()
        ' The run starts with Label1 and Process1 selected.
        Dim d As New HostDriver("select=Label1;Process1")
        d.Raise("SPS.COM.showPatternLineBatch",
                Sub(f)
                    ' Clearing the selection first makes the typed text a new pattern name rather
                    ' than an existing item.
                    HostDriver.Find(Of ComboBox)(f, "ddlPattern").SelectedIndex = -1
                    HostDriver.Find(Of ComboBox)(f, "ddlPattern").Text = "P4"
                    HostDriver.Click(f, "cmdOk")
                End Sub)
        Assert.Null(d.Run.FLX_Parameter.ErrorInfo)
        ' P4 gets ID 3 and the next display order, 3, after the existing 1 and 2.
        Assert.Equal("1=Main flow,2=Exceptions,3=P4", List(d, "PATTERNNAMES"))
        Assert.Equal("1=1,2=2,3=3", List(d, "PATTERNDISPLAYORDERS"))
        ' Only the last entry, the new pattern's, is checked; it gets 8421504 without any colour
        ' being chosen.
        Assert.Equal("3=8421504", List(d, "PATTERNCOLORS").Split(","c).Last())
        ' The keys 3 and 5 are the same ones that Label1 and Process1 gave in the pattern line
        ' test.
        Assert.Equal("3=3,5=5", List(d, "PATTERNDATA3"))
    End Sub

    <Fact>
    Public Sub BatchLineAddsTheTargetShapeToTheChosenPattern()
        Dim d As New HostDriver("target=Process1")
        d.Raise("SPS.COM.showPatternLineBatch",
                Sub(f)
                    ' With a target shape instead of a selection, ddlPattern is shown for choosing
                    ' an existing pattern.
                    Assert.True(HostDriver.Shown(HostDriver.Find(Of ComboBox)(f, "ddlPattern")))
                    HostDriver.Find(Of ComboBox)(f, "ddlPattern").SelectedValue = "2"
                    HostDriver.Click(f, "cmdOk")
                End Sub)
        ' Process1 joins pattern 2 next to its existing entry 4 rather than making a new pattern,
        ' so PATTERNNAMES stays as it was.
        Assert.Equal("4=4,5=5", List(d, "PATTERNDATA2"))
        Assert.Equal("1=Main flow,2=Exceptions", List(d, "PATTERNNAMES"))
    End Sub

#Region "clsList.PatternNameList"

    Private Shared Function PropList(ParamArray items As String()) As IGrafx.PropertyList
        Dim pl As New IGrafx.PropertyList
        For Each item In items
            ' Each item is split at "=" into key and value. An item without "=" throws, and a
            ' value holding "=" keeps only the part before it.
            pl.SetValue(item.Split("="c)(0), item.Split("="c)(1))
        Next
        Return pl
    End Function

    Private Shared Function Rows(combo As ComboBox, column As String) As String
        ' DBNull.ToString gives "", which is how the blank first entries show below.
        Return String.Join(",", CType(combo.DataSource, BindingSource).Cast(Of DataRowView).Select(Function(r) r(column).ToString))
    End Function

    <Fact>
    Public Sub ListIsOrderedByDiagramThenDisplayOrderAndKeepsEachNameOnce()
        ' Hashtable order is undefined, so the D001-before-D002 order in the result comes from
        ' setListData itself.
        Dim names As New Hashtable From {{"D002", PropList("1=A", "3=C")}, {"D001", PropList("1=A", "2=B")}}
        Dim orders As New Hashtable From {{"D002", PropList("1=1")}, {"D001", PropList("1=2", "2=1")}}
        Dim combo As New ComboBox
        clsList.PatternNameList.setListData(combo, names, orders, "(none)")
        ' The "(none)" entry comes first, with no diagram or order. D001 follows by order, B (1)
        ' then A (2). From D002, A is dropped as already listed, and C, which has no order, comes
        ' last with a blank order.
        Assert.Equal("(none),B,A,C", Rows(combo, "PatternName"))
        Assert.Equal(",D001,D001,D002", Rows(combo, "DiagramID"))
        Assert.Equal(",1,2,", Rows(combo, "PatternDisplayOrder"))
    End Sub

    <Fact>
    Public Sub MissingOrdersRenumberTheWholeListAndNewOrdersShiftTheRest()
        Dim host = New HostRun({}).FLX_Parameter
        Dim stored = host.getPropListPatternDisplayOrders()
        ' Pattern 2 loses its display order, so the first initDisplayOrders call has something to
        ' fill.
        stored.Remove("2")
        Dim combo As New ComboBox
        Dim load = Sub() clsList.PatternNameList.setListData(combo, New Hashtable From {{"D001", host.getPropListPatternNames()}}, New Hashtable From {{"D001", stored}})
        load()
        ' True on the first call, when an order was missing. After reloading it returns False, and
        ' the renumbered list reads Exceptions, Main flow.
        Assert.True(clsList.PatternNameList.initDisplayOrders(combo, host))
        load()
        Assert.False(clsList.PatternNameList.initDisplayOrders(combo, host))
        Assert.Equal("Exceptions,Main flow", Rows(combo, "PatternName"))

        host.editPattern("P3")
        ' P3 is put at order 2, which moves Main flow down to 3.
        clsList.PatternNameList.setDisplayOrder(combo, host, "3", 2)
        host.editPattern("P4")
        load()
        ' Without an order, P4 goes last, giving orders 1 to 4 as Exceptions, P3, Main flow, P4.
        clsList.PatternNameList.setDisplayOrder(combo, host, "4")
        load()
        Assert.Equal("Exceptions,P3,Main flow,P4", Rows(combo, "PatternName"))
        Assert.Equal("1,2,3,4", Rows(combo, "PatternDisplayOrder"))
    End Sub

#End Region

End Class
