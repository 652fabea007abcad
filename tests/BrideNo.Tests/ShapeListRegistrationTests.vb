''' <summary>Jobs 22 and 23: the hide-shape and dictionary-refresh-skip lists.</summary>
Public Class ShapeListRegistrationTests

    ''' <summary>
    ''' Marks rows by their position in the grid, so the indexes only pick the intended shapes while
    ''' the dialog binds its rows in the order the expected values assume. It then presses OK, which
    ''' saves the selection.
    ''' </summary>
    Private Shared Sub CheckRows(form As Form, ParamArray rows As Integer())
        Dim grid = HostDriver.Find(Of DataGridView)(form, "dgvShapeList")
        For Each r In rows
            ' Setting CHECKED on the bound DataRowView, not on the grid cell, puts the change
            ' straight into the table that the dialog reads when OK is pressed.
            CType(grid.Rows(r).DataBoundItem, DataRowView)("CHECKED") = True
        Next
        HostDriver.Click(form, "cmdOk")
    End Sub

    ''' <summary>
    ''' Joins SHAPENAME of every row whose CHECKED is true, in grid order, with "," and no spaces.
    ''' If no row is checked, the result is "".
    ''' </summary>
    Private Shared Function CheckedNames(form As Form) As String
        Dim grid = HostDriver.Find(Of DataGridView)(form, "dgvShapeList")
        Return String.Join(",", grid.Rows.Cast(Of DataGridViewRow).
            Where(Function(r) CBool(CType(r.DataBoundItem, DataRowView)("CHECKED"))).
            Select(Function(r) CStr(CType(r.DataBoundItem, DataRowView)("SHAPENAME"))))
    End Function

    <Theory>
    <InlineData("SPS.COM.showHideShapeList", "bp_HideShapeID", "3;7", "Activity,Incident")>
    <InlineData("SPS.COM.showDictionaryRefreshSkipShapeList", "bp_DictionaryRefreshSkipShapeID", "7;8", "Incident,Process")>
    Public Sub CheckedShapesAreSavedAndShownCheckedAgain(eventId As String, customData As String, ids As String, names As String)
        Dim driver As New HostDriver()
        ' The hide list checks rows 0 and 2 and the refresh-skip list checks rows 0 and 1, chosen
        ' so that the saved value matches the ids in the InlineData, e.g. "3;7".
        driver.Raise(eventId, Sub(f) CheckRows(f, 0, If(eventId.Contains("Hide"), 2, 1)))
        Assert.Null(driver.Run.FLX_Parameter.ErrorInfo)
        Assert.Equal(ids, driver.Run.FLX_Parameter.getCustomDataValue(customData))

        Dim shown As String = Nothing
        ' A fresh driver is seeded with the saved ids, so the second dialog has to read the value
        ' back and check exactly those shapes.
        Dim again As New HostDriver()
        again.Run.FLX_Parameter.setCustomDataValue(customData, ids)
        again.Raise(eventId, Sub(f) shown = CheckedNames(f))
        Assert.Equal(names, shown)
    End Sub

    <Fact>
    Public Sub CancelAndLockedDocumentChangeNothing()
        Dim driver As New HostDriver()
        ' Cancel has to leave the run with no recorded changes.
        driver.Raise("SPS.COM.showHideShapeList", Sub(f) HostDriver.Click(f, "cmdCancel"))
        Assert.Empty(driver.Run.Changes())

        Dim locked As New HostDriver()
        locked.Run.App.ActiveDiagram.Document.Locked = True
        Dim readOnlyGrid As Boolean
        ' On a locked document the grid is expected to be read-only, and checking a row and
        ' pressing OK must still record no change.
        locked.Raise("SPS.COM.showHideShapeList", Sub(f)
                                                      readOnlyGrid = HostDriver.Find(Of DataGridView)(f, "dgvShapeList").ReadOnly
                                                      CheckRows(f, 0)
                                                  End Sub)
        Assert.True(readOnlyGrid)
        Assert.Empty(locked.Run.Changes())
    End Sub

End Class
