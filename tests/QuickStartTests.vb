Public Class QuickStartTests
    <Fact>
    Public Sub Smoke()
        Dim f As New Global.QuickStart.QuickStart()
        Assert.NotNull(f.lblStartFlowmeter)
    End Sub
End Class
