''' <summary>Job 5 (frmDetailDisp, number ranges) and the extended items of the input forms.</summary>
Public Class ExtItemsTests

    ''' <summary>
    ''' Every lookup goes through HostDriver.Find. It searches the form's controls at any depth and
    ''' throws ArgumentException when no control has that name, so a renamed grid fails the test
    ''' straight away.
    ''' </summary>
    Private Shared Function DetailGrid(f As Form) As DataGridView
        Return HostDriver.Find(Of DataGridView)(f, "dgvDetailDisp")
    End Function

    ''' <summary>
    ''' Returns the bound DataRowView rather than the grid row. A write through it, such as CHECKED
    ''' below, changes the data source directly and skips cell editing. First throws when no row has
    ''' that SHAPENAME.
    ''' </summary>
    Private Shared Function DetailRow(f As Form, shapeName As String) As DataRowView
        Return DetailGrid(f).Rows.Cast(Of DataGridViewRow).Select(Function(r) CType(r.DataBoundItem, DataRowView)).
            First(Function(r) CStr(r("SHAPENAME")) = shapeName)
    End Function

    ''' <summary>Types a value into a number cell of a shape's row, as the user does.</summary>
    Private Shared Sub TypeNumber(f As Form, shapeName As String, column As String, value As String)
        Dim grid = DetailGrid(f)
        ' Matches on the displayed cell dgvcShapeNameLst, while DetailRow matches on the bound
        ' SHAPENAME column, so both helpers must be given the same shape name.
        Dim row = grid.Rows.Cast(Of DataGridViewRow).First(Function(r) CStr(r.Cells("dgvcShapeNameLst").Value) = shapeName)
        ' The cell is made current before its value is set, so the value lands in that shape's row
        ' and column as a typed edit would.
        grid.CurrentCell = row.Cells(column)
        grid.CurrentCell.Value = value
    End Sub

    <Fact>
    Public Sub DetailDispShowsRangesAndSavesTheCheckedShapes()
        ' The run is aimed at Detail1. The step passed to Raise runs on the form that the event
        ' opens.
        Dim d As New HostDriver("target=Detail1")
        ' Values are copied out inside the step because Raise closes any form still open after the
        ' last step. The assertions run only after Raise has returned.
        Dim title = "", header = "", activity = "", label = "", typed = ""
        d.Raise("SPS.COM.showInputForm", Sub(f)
                                              title = f.Text
                                              header = DetailGrid(f).Columns("dgvcStartNoLst").HeaderText
                                              Dim a = DetailRow(f, "Activity"), l = DetailRow(f, "Label")
                                              ' Start and final numbers are held as four-digit
                                              ' text, as the expected 0001-0002 shows.
                                              activity = $"{a("CHECKED")} {a("STARTNO")}-{a("FINALNO")}"
                                              label = $"{l("CHECKED")} {l("STARTNO")}-{l("FINALNO")}"
                                              ' Label is checked through its data row, and then
                                              ' its final number is typed through the grid.
                                              ' Reading the bound value back gives 0007, so the
                                              ' typed 7 is padded to four digits.
                                              l("CHECKED") = True
                                              TypeNumber(f, "Label", "dgvcFinalNoLst", "7")
                                              typed = CStr(l("FINALNO"))
                                              ' Both ranges pass validation here, so this OK
                                              ' closes the form and the saved parameters below
                                              ' come from it.
                                              HostDriver.Click(f, "cmdOk")
                                          End Sub)
        Assert.Null(d.Run.FLX_Parameter.ErrorInfo)
        Assert.Equal("BrideNo - Detail display", title)
        Assert.Equal("Start number", header)
        Assert.Equal("True 0001-0002", activity)
        Assert.Equal("False 0001-0001", label)
        Assert.Equal("0007", typed)
        ' Each parameter holds one value per checked shape, joined by semicolons in the same
        ' order: Activity first (1 to 2), then Label (1 to 7). The numbers are saved without the
        ' padding the grid shows. The display string joins the padded ranges with " / ".
        Assert.Equal({"3;4", "1;1", "2;7", "Activity 0001-0002 / Label 0001-0007"},
                     {"bp_DetailShapeID", "bp_DetailStartNo", "bp_DetailFinalNo", "bp_DetailDispString"}.Select(Function(n) d.Run.FLX_Parameter.getCustomDataValue(n)))
    End Sub

    <Fact>
    Public Sub DetailDispKeepsTheFormOpenOnAMissingOrReversedRange()
        Dim d As New HostDriver("target=Detail1")
        Dim openAfterEmpty, openAfterReversed As Boolean
        d.Raise("SPS.COM.showInputForm", Sub(f)
                                              ' Clearing Activity's start number and pressing OK
                                              ' must give message 3401 and leave the form visible,
                                              ' so the same form takes the second edit.
                                              TypeNumber(f, "Activity", "dgvcStartNoLst", "")
                                              HostDriver.Click(f, "cmdOk")
                                              openAfterEmpty = f.Visible
                                              ' A start of 3 against Activity's final 0002 makes a
                                              ' reversed range: 3 is greater than 2, so message
                                              ' 0501 appears and the form again stays open.
                                              TypeNumber(f, "Activity", "dgvcStartNoLst", "3")
                                              HostDriver.Click(f, "cmdOk")
                                              openAfterReversed = f.Visible
                                          End Sub)
        Assert.True(openAfterEmpty)
        Assert.True(openAfterReversed)
        Assert.Equal({"3401: Enter Start number.", "0501: Start number must not be greater than Final number."}, d.Run.FLX_Parameter.Message.Shown)
        ' No OK succeeded, and Raise closes the form after the last step without saving, so no
        ' change reaches the document.
        Assert.Empty(d.Run.Changes())
    End Sub

    <Fact>
    Public Sub DetailDispOnALockedDocumentIsReadOnlyAndSavesNoRange()
        Dim d As New HostDriver("target=Detail1")
        ' The lock is set before the event is raised, so the form is already read-only when it
        ' opens.
        d.Run.App.ActiveDiagram.Document.Locked = True
        Dim readOnlyGrid As Boolean
        d.Raise("SPS.COM.showInputForm", Sub(f)
                                              readOnlyGrid = DetailGrid(f).ReadOnly
                                              ' Label is checked through its bound row, past the
                                              ' read-only grid. The single change asserted below
                                              ' shows that this tick saves nothing and no range
                                              ' parameter is written. Only the display string is
                                              ' written, carrying Activity's range alone.
                                              DetailRow(f, "Label")("CHECKED") = True
                                              HostDriver.Click(f, "cmdOk")
                                          End Sub)
        Assert.True(readOnlyGrid)
        Assert.Equal({"Flow A/Detail1 bp_DetailDispString = Activity 0001-0002"}, d.Run.Changes())
    End Sub

    ''' <summary>Shows Activity1's extended item tab and enters that item of that classification.</summary>
    Private Shared Sub SelectItem(f As Form, classification As String, item As String)
        Dim tabs = HostDriver.Find(Of TabControl)(f, "tabItem")
        ' The extended item grids are used from pagExtItem1, so that page is selected first, as
        ' the user would select it.
        tabs.SelectedTab = tabs.TabPages("pagExtItem1")
        ' Order matters: the classification row is entered before the item row, as a user picks
        ' them.
        For Each pair In {({"dgvClassification", classification}), ({"dgvItem", item})}
            Dim grid = HostDriver.Find(Of DataGridView)(f, pair(0))
            Dim row = grid.Rows.Cast(Of DataGridViewRow).First(Function(r) CStr(r.DataBoundItem("DispName")) = pair(1))
            ' Windows Forms refuses a hidden cell as CurrentCell, so the first visible cell of the
            ' matching row is used. First throws if no row has that DispName.
            grid.CurrentCell = row.Cells.Cast(Of DataGridViewCell).First(Function(c) c.Visible)
        Next
    End Sub

    ''' <summary>The shown value of each extended item (all classifications), by item name.</summary>
    Private Shared Function ExtValues(f As Form) As Dictionary(Of String, String)
        ' Reads the DataTable behind the item grid's BindingSource instead of the grid rows, so
        ' items of every classification are included whichever one is selected. ToDictionary
        ' throws if two items share a DispName.
        Dim table = CType(CType(HostDriver.Find(Of DataGridView)(f, "dgvItem").DataSource, BindingSource).DataSource, DataTable)
        Return table.Rows.Cast(Of DataRow).ToDictionary(Function(r) CStr(r("DispName")), Function(r) r("CustomDataValueDisp").ToString)
    End Function

    <Fact>
    Public Sub ExtendedItemsShowVisibleItemsComputeAndSave()
        Dim d As New HostDriver("target=Activity1")
        Dim classes As String = Nothing, before As Dictionary(Of String, String) = Nothing, after As Dictionary(Of String, String) = Nothing
        d.Raise("SPS.COM.showInputForm", Sub(f)
                                              ' Values are captured after Likelihood is entered
                                              ' but before any edit, so they can be compared with
                                              ' the values captured after.
                                              SelectItem(f, "Risk", "Likelihood")
                                              ' Lists the classification grid's rows in order.
                                              ' Only Risk and Data are expected.
                                              classes = String.Join(",", HostDriver.Find(Of DataGridView)(f, "dgvClassification").Rows.Cast(Of DataGridViewRow).Select(Function(r) r.DataBoundItem("DispName")))
                                              before = ExtValues(f)
                                              ' The later assertions show that ticking entry 0
                                              ' here makes Likelihood High. Ticking entry 1 of the
                                              ' Channels list turns Mail;Web into Mail;Phone;Web.
                                              HostDriver.Find(Of CheckedListBox)(f, "RlstItemList").SetItemChecked(0, True)
                                              SelectItem(f, "Risk", "Channels")
                                              HostDriver.Find(Of CheckedListBox)(f, "ClstItemList").SetItemChecked(1, True)
                                              SelectItem(f, "Data", "Count")
                                              ' Count is typed straight into the single-value box,
                                              ' so 3 becomes 5.
                                              HostDriver.Find(Of TextBox)(f, "txtExtItemSingle").Text = "5"
                                              after = ExtValues(f)
                                              HostDriver.Click(f, "cmdOk")
                                          End Sub)
        Assert.Equal("Risk,Data", classes)
        ' ExtValues reads the whole table, so the absence of these items means the form never
        ' loaded them, not just that the grid hides them.
        Assert.False(before.ContainsKey("Old code") OrElse before.ContainsKey("Retired"))
        Assert.Equal({"B", "60", "Mail;Web", "Internal"}, {before("Risk level"), before("Score"), before("Channels"), before("Data class")})
        ' Raising Likelihood to High changes the derived items without any direct edit: Risk level
        ' goes from B to A and Score from 60 to 100.
        Assert.Equal({"High", "A", "100"}, {after("Likelihood"), after("Risk level"), after("Score")})
        Dim changes = d.Run.Changes()
        Assert.Contains("Flow A/Activity1 ext_Likelihood: Low -> High", changes)
        Assert.Contains("Flow A/Activity1 ext_Count: 3 -> 5", changes)
        Assert.Contains("Flow A/Activity1 ext_RiskLevel = A", changes)
        Assert.Contains("Flow A/Activity1 ext_Channels: Mail;Web -> Mail;Phone;Web", changes)
        ' Risk level is saved as a new value, but Score is never written even though its shown
        ' value changed.
        Assert.DoesNotContain(changes, Function(c) c.Contains("ext_Score"))
    End Sub

    <Fact>
    Public Sub AnEmptyRequiredExtendedItemKeepsTheFormOpen()
        Dim d As New HostDriver("target=Activity1")
        Dim stillOpen As Boolean
        d.Raise("SPS.COM.showInputForm", Sub(f)
                                              SelectItem(f, "Risk", "Comment")
                                              ' Comment is cleared so that a required item is
                                              ' empty. OK then shows one message naming the item,
                                              ' keeps the form open and saves nothing.
                                              HostDriver.Find(Of TextBox)(f, "txtExtItemSingle").Text = ""
                                              HostDriver.Click(f, "cmdOk")
                                              stillOpen = f.Visible
                                          End Sub)
        Assert.True(stillOpen)
        Assert.Single(d.Run.FLX_Parameter.Message.Shown)
        Assert.Contains("Comment", d.Run.FLX_Parameter.Message.Shown(0))
        Assert.Empty(d.Run.Changes())
    End Sub

    <Fact>
    Public Sub DecisionRouteAndExtendedTextBoxFillTheItems()
        Dim d As New HostDriver("target=Activity1")
        Dim question As String = Nothing, result As String = Nothing
        d.Raise("SPS.COM.showInputForm",
                Sub(f)
                    SelectItem(f, "Data", "Data class")
                    ' ClickLater is needed because the decision button opens a modal dialog. Raise
                    ' stops its timer while a step runs, so a direct click would wait inside this
                    ' step and the next step would never be run on the dialog.
                    HostDriver.ClickLater(f, "cmdInputDecision")
                End Sub,
                Sub(route)
                    ' Each Yes answers the current question. The question shown after the first
                    ' answer is captured before the second answer, and the route saved below goes
                    ' from 1-2 to 1-1-1.
                    HostDriver.Click(route, "cmdYes")
                    question = HostDriver.Find(Of TextBox)(route, "txtNextQuestion").Text
                    HostDriver.Click(route, "cmdYes")
                End Sub,
                Sub(f)
                    ' This step runs on the input form again. Once the route dialog closes, the
                    ' input form is newest and differs from the last step's form, so Raise gives
                    ' it the next step.
                    result = HostDriver.Find(Of TextBox)(f, "txtDTResult").Text
                    SelectItem(f, "Risk", "Notes")
                    ' The Notes item opens the text box dialog, and that dialog's OK writes
                    ' ext_Notes.
                    HostDriver.ClickLater(f, "cmdExtendExtMulti")
                End Sub,
                Sub(box)
                    HostDriver.Find(Of TextBox)(box, "txtExtendText").Text = "Long note"
                    HostDriver.Click(box, "cmdOk")
                End Sub,
                Sub(f) HostDriver.Click(f, "cmdOk"))
        Assert.Equal("Is it personal data?", question)
        Assert.Equal("Personal data", result)
        Dim changes = d.Run.Changes()
        Assert.Contains("Flow A/Activity1 bp_DecTree1: 1-2 -> 1-1-1", changes)
        Assert.Contains("Flow A/Activity1 bp_ResultDecTree1: Internal -> Personal data", changes)
        Assert.Contains("Flow A/Activity1 ext_Notes = Long note", changes)
    End Sub

    <Fact>
    Public Sub DictionaryChoiceFillsTheItemsFromTheEntry()
        Dim d As New HostDriver("target=Activity1")
        Dim entries As String = Nothing, comment As String = Nothing
        d.Raise("SPS.COM.showInputForm",
                Sub(f) HostDriver.ClickLater(f, "cmdExcelDic"),
                Sub(dic)
                    Dim grid = HostDriver.Find(Of DataGridView)(dic, "dgvDictionaryData")
                    ' Each dictionary entry is listed as its shape name and its decision result.
                    entries = String.Join(",", grid.Rows.Cast(Of DataGridViewRow).Select(Function(r) r.Cells("bp_ShapeName").Value & "/" & r.Cells("bp_ResultDecTree1").Value))
                    ' Making the second row current picks Invoice check. OK then copies that entry
                    ' onto the input form, renaming the shape and filling Comment with Monthly.
                    grid.CurrentCell = grid.Rows(1).Cells("bp_ShapeName")
                    HostDriver.Click(dic, "cmdOk")
                End Sub,
                Sub(f)
                    comment = ExtValues(f)("Comment")
                    HostDriver.Click(f, "cmdOk")
                End Sub)
        Assert.Equal("Order entry/Personal data,Invoice check/Internal", entries)
        Assert.Equal("Monthly", comment)
        Dim changes = d.Run.Changes()
        Assert.Contains("Flow A/Activity1 bp_ShapeName: Activity1 -> Invoice check", changes)
        ' The second entry is saved as dictionary number 2, and its group ID Finance is saved with
        ' it.
        Assert.Contains("Flow A/Activity1 bp_DictionaryNumber = 2", changes)
        Assert.Contains("Flow A/Activity1 bp_DictionaryGroupID = Finance", changes)
        Assert.Contains("Flow A/Activity1 ext_Comment: Reviewed -> Monthly", changes)
    End Sub

    <Fact>
    Public Sub ExtendedItemsOfALockedDocumentAreReadOnly()
        Dim d As New HostDriver("target=Activity1")
        ' The lock is set before the event is raised, as in the other locked tests.
        d.Run.App.ActiveDiagram.Document.Locked = True
        Dim textReadOnly As Boolean, answerEnabled, dictionaryEnabled As Boolean
        d.Raise("SPS.COM.showInputForm", Sub(f)
                                              SelectItem(f, "Risk", "Comment")
                                              textReadOnly = HostDriver.Find(Of TextBox)(f, "txtExtItemSingle").ReadOnly
                                              ' The decision and dictionary buttons are checked
                                              ' while Data class is selected, and both must be
                                              ' disabled. No OK is pressed, so Raise closes the
                                              ' form after this step.
                                              SelectItem(f, "Data", "Data class")
                                              answerEnabled = HostDriver.Find(Of Button)(f, "cmdInputDecision").Enabled
                                              dictionaryEnabled = HostDriver.Find(Of Button)(f, "cmdExcelDic").Enabled
                                          End Sub)
        Assert.True(textReadOnly)
        Assert.False(answerEnabled OrElse dictionaryEnabled)
    End Sub

End Class
