Public Class ExtTmpProbe
    <Fact>
    Public Sub Probe()
        Dim d As New HostDriver("target=Activity1")
        Dim vis As Boolean
        d.Raise("SPS.COM.showInputForm", Sub(f)
                                              HostDriver.Click(f, "cmdOk")
                                              vis = f.Visible
                                          End Sub)
        Throw New Exception(vis & " " & String.Join(" | ", d.Run.FLX_Parameter.Message.Shown) & " || " & String.Join(" | ", d.Run.Changes()))
    End Sub
End Class
