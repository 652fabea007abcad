''' <summary>Jobs 14-17: the pattern dialogs.</summary>
Public Class PatternsTests

    <Fact>
    Public Sub Probe()
        Dim d As New HostDriver()
        Dim s As String = ""
        d.Raise("SPS.COM.showPatternLineEmphasis", Sub(f)
                                                     Dim g = HostDriver.Find(Of DataGridView)(f, "dgvEmphasisLine")
                                                     g.Rows(0).Cells("dgvcEmphasisLineCheck").Value = True
                                                     For Each r As DataGridViewRow In g.Rows
                                                         s &= String.Join("|", r.Cells.Cast(Of DataGridViewCell).Select(Function(c) CStr(If(c.Value, "null").ToString))) & " / "
                                                         s &= String.Join("|", CType(r.DataBoundItem, DataRowView).Row.ItemArray.Select(Function(c) c.ToString)) & vbLf
                                                     Next
                                                     s &= String.Join(",", g.Columns.Cast(Of DataGridViewColumn).Select(Function(c) c.Name & "=" & c.DataPropertyName))
                                                 End Sub)
        IO.File.WriteAllText("/tmp/probe.txt", s)
    End Sub

End Class
