Public Class StartTests

    <Fact>
    Public Sub AutoComputeRunsThroughTheStartClass()
        Dim driver As New HostDriver("target=Activity1", "formula=[cost]*2+1")
        driver.Raise("SPS.COM.getAutoComputeResult")
        Assert.Null(driver.Run.FLX_Parameter.ErrorInfo)
        Assert.Equal("41", CStr(driver.Run.Parameter("AutoComputeResult")))
    End Sub

End Class
