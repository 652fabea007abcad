''' <summary>Jobs 1-4: the shape input forms (frmBaseShapeItemIO and clsFormControl) and their sub-dialogs.</summary>
Public Class InputFormsTests

    Private Shared Function Text(f As Control, name As String) As TextBox
        Return HostDriver.Find(Of TextBox)(f, name)
    End Function

    Private Shared Sub Choose(f As Control, comboName As String, value As String)
        Dim combo = HostDriver.Find(Of ComboBox)(f, comboName)
        combo.SelectedIndex = combo.FindStringExact(value)
    End Sub

    ''' <summary>Clicks a button once the current step has returned (for buttons that open a dialog).</summary>
    Private Shared Sub ClickLater(f As Form, name As String)
        f.BeginInvoke(Sub() HostDriver.Click(f, name))
    End Sub

    ''' <summary>Opens the target's form, changes one text and one list item and presses OK.</summary>
    Private Shared Function EditAndSave(target As String, textBox As String, value As String, combo As String, choice As String, ByRef title As String) As HostDriver
        Dim d As New HostDriver("target=" & target)
        Dim shown As String = Nothing
        d.Raise("SPS.COM.showInputForm", Sub(f)
                                              shown = f.Text
                                              Text(f, textBox).Text = value
                                              Choose(f, combo, choice)
                                              HostDriver.Click(f, "cmdOk")
                                          End Sub)
        title = shown
        Assert.Null(d.Run.FLX_Parameter.ErrorInfo)
        Return d
    End Function

    <Fact>
    Public Sub DiagramFormSavesTheDiagramsItems()
        Dim title As String = Nothing
        Dim changes = EditAndSave("Flow A", "txtDiagramID", "D010", "ddlDiagramType", "Activity map", title).Run.Changes()
        Assert.Equal("BrideNo - 文書情報", title)
        Assert.Contains("Flow A bp_DiagramID: D001 -> D010", changes)
        Assert.Contains("Flow A bp_DiagramTypeID: 1 -> 2", changes)
    End Sub

    <Fact>
    Public Sub IncidentFormSavesTheIncidentsItems()
        Dim title As String = Nothing
        Dim changes = EditAndSave("Incident1", "txtShapeName", "Lost order", "ddlShapeType", "Legal", title).Run.Changes()
        Assert.Equal("BrideNo - Incident", title)
        Assert.Equal({"Flow A/Incident1 bp_ShapeName: Incident1 -> Lost order", "Flow A/Incident1 bp_IncidentType: Operational -> Legal"},
                     changes.Where(Function(c) Not c.Contains(" = ")))
    End Sub

    <Fact>
    Public Sub ActivityMapFormSavesTheLinesItems()
        Dim title As String = Nothing
        Dim changes = EditAndSave("Line1", "txtMapName", "Order map", "ddlTextOrCombo1", "Weekly", title).Run.Changes()
        Assert.Equal("BrideNo - Activity map", title)
        Assert.Contains("Flow A/Line1 bp_ShapeName: Line1 -> Order map", changes)
        Assert.Contains("Flow A/Line1 bp_Frequency = Weekly", changes)
    End Sub

End Class
