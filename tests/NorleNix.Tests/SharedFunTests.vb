Public Class SharedFunTests

    <Fact>
    Public Sub GetMonitorValue_ShowsSentinelsAndSignedValues()
        Assert.Equal("++++", SharedFun.GetMonitorValue(&H7FFF))
        Assert.Equal("####", SharedFun.GetMonitorValue(&H7FFE))
        Assert.Equal("-1.0", SharedFun.GetMonitorValue(&HFFF6, 1))
    End Sub

End Class
