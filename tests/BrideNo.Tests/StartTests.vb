''' <summary>The start class and the event handler (job 21, unknown identifiers), and the record sets it reads.</summary>
Public Class StartTests

    ''' <summary>Runs job 21 on Activity1 (cost 20) and gives AutoComputeResult.</summary>
    Private Shared Function Compute(formula As String) As String
        ' Every call uses a new driver whose arguments name the target shape and the formula. The
        ' Null check means that even a failed computation must not report an error.
        Dim driver As New HostDriver("target=Activity1", "formula=" & formula)
        driver.Raise("SPS.COM.getAutoComputeResult")
        Assert.Null(driver.Run.FLX_Parameter.ErrorInfo)
        Return CStr(driver.Run.Parameter("AutoComputeResult"))
    End Function

    <Fact>
    Public Sub AutoComputeRunsThroughTheStartClass()
        ' [cost] takes Activity1's cost of 20, so 20*2+1 gives 41.
        Assert.Equal("41", Compute("[cost]*2+1"))
    End Sub

    <Fact>
    Public Sub AFormulaThatCannotBeComputedGivesAnEmptyResult()
        ' The formula ends in a bare operator, so it cannot be computed. The result is "" and
        ' ErrorInfo stays null.
        Assert.Equal("", Compute("[cost]*"))
    End Sub

    <Fact>
    Public Sub AnUnknownIdentifierShowsNothingAndReturnsNoError()
        Dim driver As New HostDriver()
        Dim shown = False
        ' The callback would set shown if any dialog opened, so it must stay False for an
        ' identifier the handler does not know.
        driver.Raise("SPS.COM.noSuchThing", Sub(f) shown = True)
        Assert.False(shown)
        Assert.Null(driver.Run.FLX_Parameter.ErrorInfo)
        Assert.Empty(driver.Run.Changes())
    End Sub

    <Fact>
    Public Sub ARecordSetGivesBackItsRowsAndColumnTypes()
        Dim dt As New DataTable
        dt.Columns.Add("Name", GetType(String))
        dt.Columns.Add("Count", GetType(Integer))
        dt.Columns.Add("Checked", GetType(Boolean))
        dt.Rows.Add("Activity", 3, True)
        dt.Rows.Add(DBNull.Value, 7, False)
        ' Round trip: Convert turns the DataTable into a record set and reverse turns it back into
        ' a DataTable.
        Dim back = BrideNo.clsDataTable2ADORecordset.reverse(New BrideNo.clsDataTable2ADORecordset(dt).Convert())
        ' The Integer column is expected back as Long, so the round trip widens it, while String
        ' and Boolean keep their types.
        Assert.Equal({GetType(String), GetType(Long), GetType(Boolean)}, back.Columns.Cast(Of DataColumn).Select(Function(c) c.DataType))
        ' String.Join writes DBNull as an empty string, so the row with the null name reads
        ' "|7|False".
        Assert.Equal({"Activity|3|True", "|7|False"}, back.Rows.Cast(Of DataRow).Select(Function(r) String.Join("|", r.ItemArray)))
    End Sub

End Class
