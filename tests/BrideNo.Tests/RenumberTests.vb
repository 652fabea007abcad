''' <summary>Jobs 10 and 11: renumbering shapes (frmRenumber, frmRenumberSelect).</summary>
Public Class RenumberTests

    ''' <summary>Ticks (or not) the row of that list name and types its start number into the grid.</summary>
    Private Shared Sub SetStart(form As Form, listName As String, startNo As String, Optional tick As Boolean = True)
        Dim grid = HostDriver.Find(Of DataGridView)(form, "dgvRenumberShape")
        ' First throws if no row has that ListDispName.
        Dim row = grid.Rows.Cast(Of DataGridViewRow).First(Function(r) CStr(CType(r.DataBoundItem, DataRowView)("ListDispName")) = listName)
        ' The tick is written into the bound row, while the start number goes through the grid
        ' cell once that cell is current.
        CType(row.DataBoundItem, DataRowView)("RenumberCheck") = tick
        grid.CurrentCell = row.Cells("dgvcRenumberListStartNo")
        grid.CurrentCell.Value = startNo
    End Sub

    Private Shared Function StartShown(form As Form, listName As String) As String
        Dim grid = HostDriver.Find(Of DataGridView)(form, "dgvRenumberShape")
        ' Reads the bound row's RenumberStartNo, so the value comes from the data rather than the
        ' cell text.
        Return grid.Rows.Cast(Of DataGridViewRow).Select(Function(r) CType(r.DataBoundItem, DataRowView)).
            First(Function(r) CStr(r("ListDispName")) = listName)("RenumberStartNo").ToString
    End Function

    ''' <summary>frmRenumber with the activities ticked from that start number, then OK.</summary>
    Private Shared Function RenumberActivitiesFrom(startNo As String) As HostRun
        Dim d As New HostDriver()
        d.Raise("SPS.COM.showRenumberList", Sub(f)
                                                 SetStart(f, "Activity", startNo)
                                                 HostDriver.Click(f, "cmdOk")
                                             End Sub)
        ' The run is returned after the form has closed, so callers can check its changes and
        ' messages.
        Return d.Run
    End Function

    <Fact>
    Public Sub RenumberActivitiesFrom10()
        Dim run = RenumberActivitiesFrom("10")
        Assert.Null(run.FLX_Parameter.ErrorInfo)
        ' From 10, the two activities get 0010 and 0011 in turn. The start number is kept on Flow
        ' A as bp_StartNumber3, padded to four digits.
        Assert.Equal({"Flow A bp_StartNumber3 = 0010",
                      "Flow A/Activity1 bp_ShapeNumber: 0001 -> 0010",
                      "Flow A/Activity2 bp_ShapeNumber: 0002 -> 0011"}, run.Changes())
    End Sub

    <Fact>
    Public Sub KeptStartNumberIsShownPadded()
        Dim d As New HostDriver()
        ' A kept start number of "7" for Incident is shown padded as 0007. Activity, with none
        ' kept here, shows 0001.
        d.Run.FLX_Parameter.setCustomDataValue("bp_StartNumber7", "7")
        Dim incident As String = Nothing, activity As String = Nothing
        d.Raise("SPS.COM.showRenumberList", Sub(f)
                                                 incident = StartShown(f, "Incident")
                                                 activity = StartShown(f, "Activity")
                                             End Sub)
        Assert.Equal("0007", incident)
        Assert.Equal("0001", activity)
    End Sub

    <Fact>
    Public Sub StartNumberWithLettersIsRefused()
        Dim run = RenumberActivitiesFrom("1a")
        ' The letters are refused with 3402, and nothing is changed.
        Assert.Equal({"3402: Shape number takes digits only: 1a"}, run.FLX_Parameter.Message.Shown)
        Assert.Empty(run.Changes())
    End Sub

    <Fact>
    Public Sub UntickedRowsAreNotCheckedAndIGrafxNumbersComeFirst()
        Dim d As New HostDriver()
        d.Raise("SPS.COM.showRenumberList", Sub(f)
                                                 ' Label is left unticked with the invalid "x", yet
                                                 ' no message appears, so unticked rows are not
                                                 ' validated.
                                                 SetStart(f, "Label", "x", tick:=False)
                                                 SetStart(f, "Incident", "5")
                                                 ' chkRenumShapeNo also hands over the diagram's
                                                 ' iGrafx shape numbers, listed in the Handed record.
                                                 HostDriver.Find(Of CheckBox)(f, "chkRenumShapeNo").Checked = True
                                                 HostDriver.Click(f, "cmdOk")
                                             End Sub)
        Assert.Empty(d.Run.FLX_Parameter.Message.Shown)
        ' Incident1 goes from 0001 to 0005, and the Incident start number is kept as
        ' bp_StartNumber7.
        Assert.Equal({"Flow A bp_StartNumber7 = 0005", "Flow A/Incident1 bp_ShapeNumber: 0001 -> 0005"}, d.Run.Changes())
        Assert.Equal({"iGrafx shape numbers of Flow A: 1 Activity1, 2 Label1, 3 Activity2, 4 Incident1, 5 Process1, 6 Line1, 7 Detail1"},
                     d.Run.FLX_Parameter.Handed)
    End Sub

    <Fact>
    Public Sub RenumberSelectedActivitiesVertically()
        Dim d As New HostDriver()
        d.Raise("SPS.COM.showRenumberSelect", Sub(f)
                                                   HostDriver.Find(Of TextBox)(f, "txtStartNo").Text = "20"
                                                   ' Vertical order puts Activity2 before Activity1, so
                                                   ' starting from 20 with the default step, Activity2
                                                   ' gets 0020 and Activity1 gets 0021.
                                                   HostDriver.Find(Of RadioButton)(f, "optVertical").Checked = True
                                                   HostDriver.Click(f, "cmdOk")
                                               End Sub)
        Assert.Null(d.Run.FLX_Parameter.ErrorInfo)
        Assert.Empty(d.Run.FLX_Parameter.Message.Shown)
        Assert.Equal({"Flow A/Activity1 bp_ShapeNumber: 0001 -> 0021",
                      "Flow A/Activity2 bp_ShapeNumber: 0002 -> 0020"}, d.Run.Changes())
    End Sub

    <Fact>
    Public Sub SkippingErrorsAsksAndNoChangesNothing()
        Dim d As New HostDriver()
        ' No answers the question that skipping errors raises.
        d.Run.FLX_Parameter.Message.Answer = MsgBoxResult.No
        d.Raise("SPS.COM.showRenumberSelect", Sub(f)
                                                   HostDriver.Find(Of CheckBox)(f, "chkEscapeError").Checked = True
                                                   HostDriver.Click(f, "cmdOk")
                                               End Sub)
        ' Single requires exactly one message, and only its code prefix, HCP0002, is compared.
        ' After No, nothing is changed or handed.
        Assert.Equal("HCP0002", d.Run.FLX_Parameter.Message.Shown.Single().Substring(0, 7))
        Assert.Empty(d.Run.Changes())
        Assert.Empty(d.Run.FLX_Parameter.Handed)
    End Sub

    <Fact>
    Public Sub StartOrStepWithLettersIsRefused()
        For Each box In {"txtStartNo", "txtStep"}
            ' A fresh run is used for each box, so the message from one box does not count toward
            ' the other.
            Dim d As New HostDriver()
            d.Raise("SPS.COM.showRenumberSelect", Sub(f)
                                                       HostDriver.Find(Of TextBox)(f, box).Text = "1a"
                                                       HostDriver.Click(f, "cmdOk")
                                                   End Sub)
            ' Letters in either the start or the step give exactly one message and no change.
            Assert.Single(d.Run.FLX_Parameter.Message.Shown)
            Assert.Empty(d.Run.Changes())
        Next
    End Sub

End Class
