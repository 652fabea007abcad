''' <summary>Job 5 (frmDetailDisp, number ranges) and the extended items of the input forms.</summary>
Public Class ExtItemsTests

    Private Shared Function DetailGrid(f As Form) As DataGridView
        Return HostDriver.Find(Of DataGridView)(f, "dgvDetailDisp")
    End Function

    Private Shared Function DetailRow(f As Form, shapeName As String) As DataRowView
        Return DetailGrid(f).Rows.Cast(Of DataGridViewRow).Select(Function(r) CType(r.DataBoundItem, DataRowView)).
            First(Function(r) CStr(r("SHAPENAME")) = shapeName)
    End Function

    ''' <summary>Types a value into a number cell of a shape's row, as the user does.</summary>
    Private Shared Sub TypeNumber(f As Form, shapeName As String, column As String, value As String)
        Dim grid = DetailGrid(f)
        Dim row = grid.Rows.Cast(Of DataGridViewRow).First(Function(r) CStr(r.Cells("dgvcShapeNameLst").Value) = shapeName)
        grid.CurrentCell = row.Cells(column)
        grid.CurrentCell.Value = value
    End Sub

    <Fact>
    Public Sub DetailDispShowsRangesAndSavesTheCheckedShapes()
        Dim d As New HostDriver("target=Detail1")
        Dim title = "", header = "", activity = "", label = "", typed = ""
        d.Raise("SPS.COM.showInputForm", Sub(f)
                                              title = f.Text
                                              header = DetailGrid(f).Columns("dgvcStartNoLst").HeaderText
                                              Dim a = DetailRow(f, "Activity"), l = DetailRow(f, "Label")
                                              activity = $"{a("CHECKED")} {a("STARTNO")}-{a("FINALNO")}"
                                              label = $"{l("CHECKED")} {l("STARTNO")}-{l("FINALNO")}"
                                              l("CHECKED") = True
                                              TypeNumber(f, "Label", "dgvcFinalNoLst", "7")
                                              typed = CStr(l("FINALNO"))
                                              HostDriver.Click(f, "cmdOk")
                                          End Sub)
        Assert.Null(d.Run.FLX_Parameter.ErrorInfo)
        Assert.Equal("BrideNo - Detail display", title)
        Assert.Equal("Start number", header)
        Assert.Equal("True 0001-0002", activity)
        Assert.Equal("False 0001-0001", label)
        Assert.Equal("0007", typed)
        Assert.Equal({"3;4", "1;1", "2;7", "Activity 0001-0002 / Label 0001-0007"},
                     {"bp_DetailShapeID", "bp_DetailStartNo", "bp_DetailFinalNo", "bp_DetailDispString"}.Select(Function(n) d.Run.FLX_Parameter.getCustomDataValue(n)))
    End Sub

    <Fact>
    Public Sub DetailDispKeepsTheFormOpenOnAMissingOrReversedRange()
        Dim d As New HostDriver("target=Detail1")
        Dim openAfterEmpty, openAfterReversed As Boolean
        d.Raise("SPS.COM.showInputForm", Sub(f)
                                              TypeNumber(f, "Activity", "dgvcStartNoLst", "")
                                              HostDriver.Click(f, "cmdOk")
                                              openAfterEmpty = f.Visible
                                              TypeNumber(f, "Activity", "dgvcStartNoLst", "3")
                                              HostDriver.Click(f, "cmdOk")
                                              openAfterReversed = f.Visible
                                          End Sub)
        Assert.True(openAfterEmpty)
        Assert.True(openAfterReversed)
        Assert.Equal({"3401: Enter Start number.", "0501: Start number must not be greater than Final number."}, d.Run.FLX_Parameter.Message.Shown)
        Assert.Empty(d.Run.Changes())
    End Sub

    <Fact>
    Public Sub DetailDispOnALockedDocumentIsReadOnlyAndSavesNoRange()
        Dim d As New HostDriver("target=Detail1")
        d.Run.App.ActiveDiagram.Document.Locked = True
        Dim readOnlyGrid As Boolean
        d.Raise("SPS.COM.showInputForm", Sub(f)
                                              readOnlyGrid = DetailGrid(f).ReadOnly
                                              DetailRow(f, "Label")("CHECKED") = True
                                              HostDriver.Click(f, "cmdOk")
                                          End Sub)
        Assert.True(readOnlyGrid)
        Assert.Equal({"Flow A/Detail1 bp_DetailDispString = Activity 0001-0002"}, d.Run.Changes())
    End Sub

End Class
