''' <summary>Jobs 1-4: the shape input forms (frmBaseShapeItemIO and clsFormControl) and their sub-dialogs.</summary>
Public Class InputFormsTests

    Private Shared Function Text(f As Control, name As String) As TextBox
        ' Shorthand for HostDriver.Find of a TextBox. It throws when no control has that name.
        Return HostDriver.Find(Of TextBox)(f, name)
    End Function

    Private Shared Sub Choose(f As Control, comboName As String, value As String)
        Dim combo = HostDriver.Find(Of ComboBox)(f, comboName)
        ' FindStringExact returns -1 when no entry matches, and a SelectedIndex of -1 leaves the
        ' combo with nothing selected. A wrong value therefore shows up later as a missing change,
        ' not as a failure here.
        combo.SelectedIndex = combo.FindStringExact(value)
    End Sub

    ''' <summary>Opens the target's form, changes one text and one list item and presses OK.</summary>
    Private Shared Function EditAndSave(target As String, textBox As String, value As String, combo As String, choice As String, ByRef title As String) As HostDriver
        Dim d As New HostDriver("target=" & target)
        ' The title is collected in a local and copied to the ByRef parameter after Raise returns,
        ' because a Visual Basic lambda cannot use a ByRef parameter.
        Dim shown As String = Nothing
        d.Raise("SPS.COM.showInputForm", Sub(f)
                                              shown = f.Text
                                              Text(f, textBox).Text = value
                                              Choose(f, combo, choice)
                                              HostDriver.Click(f, "cmdOk")
                                          End Sub)
        title = shown
        ' Every caller reads the returned driver's changes on the condition that the run recorded
        ' no error.
        Assert.Null(d.Run.FLX_Parameter.ErrorInfo)
        Return d
    End Function

    <Fact>
    Public Sub DiagramFormSavesTheDiagramsItems()
        Dim title As String = Nothing
        ' Changing the diagram ID also rewrites Process1's reference to it in bp_trFlow1. The
        ' chosen type Activity map is saved as the code 2, not as its text.
        Dim changes = EditAndSave("Flow A", "txtDiagramID", "D010", "ddlDiagramType", "Activity map", title).Run.Changes()
        Assert.Equal("BrideNo - 文書情報", title)
        Assert.Contains("Flow A bp_DiagramID: D001 -> D010", changes)
        Assert.Contains("Flow A bp_DiagramType: 1 -> 2", changes)
        Assert.Contains("Flow A/Process1 bp_trFlow1: D001 -> D010", changes)
    End Sub

    <Fact>
    Public Sub ActivityFormSavesTheActivitysItems()
        Dim title As String = Nothing
        ' The activity type is saved as the chosen text, unlike the diagram type above.
        Dim changes = EditAndSave("Activity1", "txtActivityName", "Take the order", "ddlShapeType", "Review", title).Run.Changes()
        Assert.Equal("BrideNo - Activity", title)
        Assert.Contains("Flow A/Activity1 bp_ShapeName: Activity1 -> Take the order", changes)
        Assert.Contains("Flow A/Activity1 bp_ActivityType: Manual -> Review", changes)
    End Sub

    <Fact>
    Public Sub AttachListOpensTheAttachedShapesAndNextMovesOn()
        Dim d As New HostDriver("target=Activity1")
        Dim listed As String = Nothing, first As String = Nothing, nextOne As String = Nothing
        Dim prevEnabled, nextEnabled As Boolean
        d.Raise("SPS.COM.showInputForm",
                Sub(f)
                    Dim grid = HostDriver.Find(Of DataGridView)(f, "dgvAttachList")
                    ' Each attached shape is listed as number and name. All three numbers are
                    ' 0001, so only the names tell the rows apart.
                    listed = String.Join(",", grid.Rows.Cast(Of DataGridViewRow).Select(Function(r) CStr(r.Cells("dgvcAttachShapeNo").Value) & " " & CStr(r.Cells("dgvcAttachShapeName").Value)))
                    Dim tab = HostDriver.Find(Of TabControl)(f, "tabItem")
                    ' The attach grid's page is selected, and the next line asserts that it is the
                    ' only visible page.
                    tab.SelectedTab = CType(grid.Parent, TabPage)
                    Assert.Equal({grid.Parent}, tab.TabPages.Cast(Of Control).Where(Function(p) p.Visible))
                    ' Row 1 is Incident, the middle entry, so its detail form has one listed shape
                    ' before it and one after it.
                    grid.CurrentCell = grid.Rows(1).Cells(0)
                    ' ClickLater is used because the detail button opens a modal form that would
                    ' otherwise hold this step open.
                    HostDriver.ClickLater(f, "cmdDetail")
                End Sub,
                Sub(f)
                    first = Text(f, "txtShapeName").Text
                    ' Prev is enabled because Label comes before Incident in the list.
                    prevEnabled = HostDriver.Find(Of Button)(f, "cmdPrev").Enabled
                    ' Raise runs the next step only on a newest form other than this one, so the
                    ' third step reads the form opened for the following row.
                    HostDriver.ClickLater(f, "cmdNext")
                End Sub,
                Sub(f)
                    nextOne = Text(f, "txtShapeName").Text
                    ' Process is the last listed row, so Next must be disabled there.
                    nextEnabled = HostDriver.Find(Of Button)(f, "cmdNext").Enabled
                End Sub)
        Assert.Null(d.Run.FLX_Parameter.ErrorInfo)
        Assert.Equal("0001 Label,0001 Incident,0001 Process", listed)
        Assert.Equal("Incident1", first)
        Assert.True(prevEnabled)
        Assert.Equal("Process1", nextOne)
        Assert.False(nextEnabled)
    End Sub

    <Fact>
    Public Sub AControlsTargetRisksAreListedAndARiskOfAnotherDiagramIsAdded()
        Dim d As New HostDriver("target=Process1")
        ' A shape number that starts with a digit but holds other characters.
        d.Run.App.Documents(1).Diagrams(2).Find(2).CustomData("bp_ShapeNumber") = "2b"
        Dim listed As String = Nothing
        d.Raise("SPS.COM.showInputForm", Sub(f)
                                              Dim grid = HostDriver.Find(Of DataGridView)(f, "dgvRiskList")
                                              ' Each row of the risk list is written as all of its
                                              ' cell values joined by spaces.
                                              listed = String.Join(",", grid.Rows.Cast(Of DataGridViewRow).Select(Function(r) String.Join(" ", r.Cells.Cast(Of DataGridViewCell).Select(Function(c) c.Value))))
                                              ' The risk page is selected before its combos and
                                              ' button are used.
                                              HostDriver.Find(Of TabControl)(f, "tabItem").SelectedTab = CType(grid.Parent, TabPage)
                                              ' Entries are matched exactly: two spaces separate
                                              ' diagram ID and name, and a tab separates risk
                                              ' number and name.
                                              Choose(f, "ddlDiagram", "D002  Map B")
                                              Choose(f, "ddlTargetRisk", "I0002" & vbTab & "Incident2")
                                              HostDriver.Click(f, "cmdAddRisk")
                                              HostDriver.Click(f, "cmdOk")
                                          End Sub)
        Assert.Null(d.Run.FLX_Parameter.ErrorInfo)
        Assert.Equal("D001 I0001 Incident1", listed)
        ' The added risk lands in the second bp_tr slot because Process1's first slot already
        ' refers to D001. Only the bp_tr changes are compared.
        Assert.Equal({"Flow A/Process1 bp_trFlow2 = D002", "Flow A/Process1 bp_trRisk2 = 2"}, d.Run.Changes().Where(Function(c) c.Contains("bp_tr")))
    End Sub

    <Fact>
    Public Sub IncidentFormSavesTheIncidentsItems()
        Dim title As String = Nothing
        Dim changes = EditAndSave("Incident1", "txtShapeName", "Lost order", "ddlShapeType", "Legal", title).Run.Changes()
        Assert.Equal("BrideNo - Incident", title)
        ' Changes written with " = " are filtered out, so that the two edited items, shown as old
        ' -> new, can be compared exactly and in order.
        Assert.Equal({"Flow A/Incident1 bp_ShapeName: Incident1 -> Lost order", "Flow A/Incident1 bp_IncidentType: Operational -> Legal"},
                     changes.Where(Function(c) Not c.Contains(" = ")))
    End Sub

    ''' <summary>The process ID and name boxes lie inside the dialog, above the tabs.</summary>
    <Fact>
    Public Sub ActivityMapFormSavesTheLinesItemsAndProcessInfo()
        Dim d As New HostDriver("target=Line1")
        Dim title As String = Nothing
        d.Raise("SPS.COM.showInputForm", Sub(f)
                                              title = f.Text
                                              ' Each process box must lie wholly within every
                                              ' container up to the form, and its bottom must be
                                              ' above the top of the tab control's client area.
                                              Dim tab = HostDriver.Find(Of TabControl)(f, "tabItem")
                                              For Each box In {Text(f, "txtProcessItemID"), Text(f, "txtProcessItemName")}
                                                  Assert.True(HostDriver.Shown(box), box.Name)
                                                  Assert.True(box.RectangleToScreen(box.ClientRectangle).Bottom < tab.RectangleToScreen(tab.ClientRectangle).Top, box.Name)
                                              Next
                                              ' The process ID and name are saved on the line as
                                              ' bp_ProcessID2 and bp_ProcessName2.
                                              Text(f, "txtProcessItemID").Text = "T07"
                                              Text(f, "txtProcessItemName").Text = "Packing"
                                              Text(f, "txtMapName").Text = "Order map"
                                              ' The choice in ddlTextOrCombo1 is saved as
                                              ' bp_Frequency, using its text.
                                              Choose(f, "ddlTextOrCombo1", "Weekly")
                                              HostDriver.Click(f, "cmdOk")
                                          End Sub)
        Dim changes = d.Run.Changes()
        Assert.Equal("BrideNo - Activity map", title)
        Assert.Contains("Flow A/Line1 bp_ShapeName: Line1 -> Order map", changes)
        Assert.Contains("Flow A/Line1 bp_Frequency = Weekly", changes)
        Assert.Contains("Flow A/Line1 bp_ProcessID2 = T07", changes)
        Assert.Contains("Flow A/Line1 bp_ProcessName2 = Packing", changes)
    End Sub

    ''' <summary>A driver for the target whose host has no items that pass the filter.</summary>
    Private Shared Function WithoutItems(target As String, filter As String) As HostDriver
        Dim d As New HostDriver("target=" & target)
        ' DataTable.Select returns an array of the matching rows, so removing them inside the loop
        ' does not disturb the enumeration. All removal happens before any form opens.
        For Each r In d.Run.Data("Item").Select(filter)
            d.Run.Data("Item").Rows.Remove(r)
        Next
        Return d
    End Function

    ''' <summary>
    ''' The process lists of the diagram form and of the activity map form: a row with no ID item
    ''' (Task, Id 9) is entered and its name saved; F2 on a list with no rows does nothing.
    ''' </summary>
    <Fact>
    Public Sub AProcessRowWithoutAnIDItemTakesItsNameAndF2OnAnEmptyListDoesNothing()
        ' OnKeyDown is protected, so it is called through reflection to deliver F2 to the grid
        ' without a real key press.
        Dim onKeyDown = GetType(Control).GetMethod("OnKeyDown", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance)
        ' Each entry gives the target, the ShapeId its items use and the path its changes are
        ' reported under. Flow A opens the diagram form and Line1 opens the activity map form.
        For Each shape In {({"Flow A", "1", "Flow A"}), ({"Line1", "2", "Flow A/Line1"})}
            ' Removing item Id 9 of that shape leaves the process row without an ID item.
            Dim d = WithoutItems(shape(0), $"ShapeId = '{shape(1)}' AND Id = '9'")
            Assert.False(PressOk(d, Sub(f)
                                        Dim grid = HostDriver.Find(Of DataGridView)(f, "dgvProcessInfo")
                                        ' The current cell is set to row 0 first, so that moving
                                        ' to row 1 is a real change of row. The name typed
                                        ' afterwards is saved as bp_ProcessName2.
                                        grid.CurrentCell = grid.Rows(0).Cells("dgvcProcessItemNameLst")
                                        grid.CurrentCell = grid.Rows(1).Cells("dgvcProcessItemNameLst")
                                        Text(f, "txtProcessItemName").Text = "Shipping"
                                    End Sub), shape(0))
            Assert.Contains(shape(2) & " bp_ProcessName2 = Shipping", d.Run.Changes())
            ' A second driver removes the shape's items of types 15, 16 and 17, which leaves the
            ' process list with no rows.
            Dim empty = WithoutItems(shape(0), $"ShapeId = '{shape(1)}' AND Type IN ('15', '16', '17')")
            ' No OK is pressed and Raise closes the form. The only check is that F2 on the empty
            ' grid recorded no error.
            empty.Raise("SPS.COM.showInputForm", Sub(f) onKeyDown.Invoke(HostDriver.Find(Of DataGridView)(f, "dgvProcessInfo"), {New KeyEventArgs(Keys.F2)}))
            Assert.Null(empty.Run.FLX_Parameter.ErrorInfo)
        Next
    End Sub

    ''' <summary>Opens the target's form, runs the step on it and presses OK; the form's visibility after OK.</summary>
    Private Shared Function PressOk(d As HostDriver, edit As Action(Of Form)) As Boolean
        Dim open As Boolean
        d.Raise("SPS.COM.showInputForm", Sub(f)
                                              edit(f)
                                              HostDriver.Click(f, "cmdOk")
                                              ' The value is read right after the click: True when
                                              ' validation kept the form open, False when OK
                                              ' closed it.
                                              open = f.Visible
                                          End Sub)
        Return open
    End Function

    <Fact>
    Public Sub AnEmptyRequiredItemShowsTheMessageAndSavesNothing()
        Dim d As New HostDriver("target=Incident1")
        ' Clearing the name leaves a required item empty, so OK shows message 0101 and keeps the
        ' form open.
        Assert.True(PressOk(d, Sub(f) Text(f, "txtShapeName").Text = ""))
        Assert.Equal({"0101: Enter Name."}, d.Run.FLX_Parameter.Message.Shown)
        Assert.Empty(d.Run.Changes())
    End Sub

    <Fact>
    Public Sub TheShapeNumberIsCheckedAsAShapeNumber()
        Dim d As New HostDriver("target=Activity1")
        ' Five digits are more than the four allowed, so 12345 is refused with message 3403 and
        ' the form stays open.
        Assert.True(PressOk(d, Sub(f) Text(f, "txtShapeNumber").Text = "12345"))
        Assert.Equal({"3403: Shape number takes at most 4 digits: 12345"}, d.Run.FLX_Parameter.Message.Shown)
        Assert.Empty(d.Run.Changes())
    End Sub

    <Fact>
    Public Sub ADiagramIDOfAnotherDiagramIsRefused()
        Dim d As New HostDriver("target=Flow A")
        ' D002 is already the ID of Map B, another diagram, so Flow A cannot take it.
        Assert.True(PressOk(d, Sub(f) Text(f, "txtDiagramID").Text = "D002"))
        Assert.Equal({"0105: The diagram ID D002 is already used by Map B."}, d.Run.FLX_Parameter.Message.Shown)
        Assert.Empty(d.Run.Changes())
    End Sub

    <Fact>
    Public Sub ALockedDocumentIsShownReadOnlyAndNotSaved()
        Dim d As New HostDriver("target=Incident1")
        d.Run.App.ActiveDiagram.Document.Locked = True
        Dim locked As String = Nothing
        Assert.False(PressOk(d, Sub(f)
                                    ' Builds one string from the name box's ReadOnly and the
                                    ' Enabled values of the type combo and the copy button. A
                                    ' locked document gives True False False.
                                    locked = $"{Text(f, "txtShapeName").ReadOnly} {HostDriver.Find(Of ComboBox)(f, "ddlShapeType").Enabled} {HostDriver.Find(Of Button)(f, "cmdCopyProp").Enabled}"
                                    ' The text is changed anyway. PressOk returning False shows
                                    ' that OK still closes the form, yet no change is saved.
                                    Text(f, "txtShapeName").Text = "Lost order"
                                End Sub))
        Assert.Equal("True False False", locked)
        Assert.Empty(d.Run.Changes())
    End Sub

    <Fact>
    Public Sub AnItemUnderAHiddenParentIsHidden()
        Dim items As New DataTable
        ' A minimal item table in which each item names its parent through ParentItemShapeId and
        ' ParentItemId.
        For Each c In {"ShapeId", "Id", "Attribute", "ParentItemShapeId", "ParentItemId"}
            items.Columns.Add(c)
        Next
        ' page is a top-level item (parent 0/0) set to Hide. group sits under page, item sits
        ' under group, and orphan points at Id 9, which no row has.
        Dim page = items.Rows.Add("3", "1", "Hide", "0", "0")
        Dim group = items.Rows.Add("3", "2", "Enable", "3", "1")
        Dim item = items.Rows.Add("3", "3", "Enable", "3", "2")
        Dim orphan = items.Rows.Add("3", "4", "Enable", "3", "9")
        ' item is hidden even though its direct parent, group, is Enable, so visibility follows
        ' the whole chain up to the hidden page. orphan stays visible because a missing parent
        ' hides nothing.
        Assert.False(BrideNo.clsFormControl.isItemVisible(item, items))
        Assert.True(BrideNo.clsFormControl.isItemVisible(orphan, items))
        ' Enabling the page alone makes the same item visible, with no other row changed.
        page("Attribute") = "Enable"
        Assert.True(BrideNo.clsFormControl.isItemVisible(item, items))
    End Sub

    <Fact>
    Public Sub TheExtendTextBoxEditsTheItemsText()
        Dim d As New HostDriver("target=Incident1")
        Dim shown As String = Nothing
        d.Raise("SPS.COM.showInputForm",
                Sub(f) HostDriver.ClickLater(f, "cmdExtendIncidentContent"),
                Sub(f)
                    ' The dialog opens holding the item's current text, Order lost.
                    shown = Text(f, "txtExtendText").Text
                    Text(f, "txtExtendText").Text = "Order lost twice"
                    HostDriver.Click(f, "cmdOk")
                    ' OpenForms(0) is the input form, since it was opened before the dialog.
                    Dim parent = Application.OpenForms(0)
                    ' The input form's OK is posted so that it runs after this step returns. With
                    ' no step left, Raise closes any form still open on a later tick, which would
                    ' lose the edit.
                    parent.BeginInvoke(Sub() HostDriver.Click(parent, "cmdOk"))
                End Sub)
        Assert.Equal("Order lost", shown)
        Assert.Contains("Flow A/Incident1 bp_ShapeDetail: Order lost -> Order lost twice", d.Run.Changes())
    End Sub

    <Fact>
    Public Sub TheItemListChoiceAddsTheChosenValues()
        Dim d As New HostDriver("target=Activity1")
        Dim listed As String = Nothing, landed As String = Nothing
        d.Raise("SPS.COM.showInputForm",
                Sub(f)
                    ' The box is emptied first, so that afterwards it holds only the values picked
                    ' in the list.
                    Text(f, "txtDicItem1").Text = ""
                    HostDriver.ClickLater(f, "cmdDicItem1")
                End Sub,
                Sub(f)
                    Dim grid = HostDriver.Find(Of DataGridView)(f, "dgvItemList")
                    listed = String.Join(",", grid.Rows.Cast(Of DataGridViewRow).Select(Function(r) CStr(r.Cells(0).Value)))
                    ' The selection is cleared before rows 1 and 2 are selected, so only CRM and
                    ' Mail are chosen.
                    grid.ClearSelection()
                    grid.Rows(1).Selected = True
                    grid.Rows(2).Selected = True
                    HostDriver.Click(f, "cmdOk")
                    ' Each chosen value is written followed by a line break, so the box ends with
                    ' a trailing break after Mail.
                    landed = Text(Application.OpenForms(0), "txtDicItem1").Text
                End Sub)
        Assert.Equal("ERP,CRM,Mail", listed)
        Assert.Equal("CRM" & vbCrLf & "Mail" & vbCrLf, landed)
    End Sub

    <Fact>
    Public Sub TheCopyDialogCopiesTheActivitysValues()
        Dim d As New HostDriver("target=Incident1")
        Dim listed As String = Nothing
        d.Raise("SPS.COM.showInputForm",
                Sub(f) HostDriver.ClickLater(f, "cmdCopyProp"),
                Sub(f)
                    Dim grid = HostDriver.Find(Of DataGridView)(f, "dgvCopyItem")
                    ' The rows are read through their bound DataRowView to list each copy item's
                    ' name with its value.
                    Dim rows = grid.Rows.Cast(Of DataGridViewRow).Select(Function(r) CType(r.DataBoundItem, DataRowView)).ToList()
                    listed = String.Join(",", rows.Select(Function(r) r("COPYITEMNAME") & "=" & r("COPYITEMVALUE")))
                    ' ClickCell plays the grid's own mouse handling on the first cell of rows 0
                    ' and 1, ticking Content and Cause.
                    HostDriver.ClickCell(grid.Rows(0).Cells(0))
                    HostDriver.ClickCell(grid.Rows(1).Cells(0))
                    ' A click on OK takes the focus first, which commits the last tick.
                    HostDriver.Find(Of Button)(f, "cmdOk").Focus()
                    ' The copy dialog's OK moves the ticked values into the incident form. The
                    ' next step presses that form's OK to save them.
                    HostDriver.Click(f, "cmdOk")
                End Sub,
                Sub(f) HostDriver.Click(f, "cmdOk"))
        ' Effect and Measure have empty values and are left unticked, so only Content and Cause
        ' are saved.
        Assert.Equal("Content=Receive the order,Cause=Customer call,Effect=,Measure=", listed)
        Assert.Contains("Flow A/Incident1 bp_ShapeDetail: Order lost -> Receive the order", d.Run.Changes())
        Assert.Contains("Flow A/Incident1 bp_Cause = Customer call", d.Run.Changes())
    End Sub

    <Fact>
    Public Sub TheControlListListsTheShapesTargetingTheRiskAndOpensThem()
        Dim d As New HostDriver("target=Incident1")
        Dim listed As String = Nothing, opened As String = Nothing
        d.Raise("SPS.COM.showInputForm",
                Sub(f)
                    ' The control list button is used from the risk page, so that page is selected
                    ' first.
                    HostDriver.Find(Of TabControl)(f, "tabItem").SelectedTab = HostDriver.Find(Of TabPage)(f, "pagRisk")
                    HostDriver.ClickLater(f, "cmdControlList")
                End Sub,
                Sub(f)
                    Dim grid = HostDriver.Find(Of DataGridView)(f, "dgvTargetSourceList")
                    ' Each row is written as its first two cells joined by " / ".
                    listed = String.Join(",", grid.Rows.Cast(Of DataGridViewRow).Select(Function(r) r.Cells(0).Value & " / " & r.Cells(1).Value))
                    ' Detail opens the form of the listed shape, Process1. The third step only
                    ' reads its name, and Raise closes every form afterwards.
                    HostDriver.ClickLater(CType(f, Form), "cmdDetail")
                End Sub,
                Sub(f) opened = Text(f, "txtShapeName").Text)
        Assert.Null(d.Run.FLX_Parameter.ErrorInfo)
        Assert.Equal("D001  Flow A / 0001  Process1", listed)
        Assert.Equal("Process1", opened)
    End Sub

End Class
