''' <summary>
''' Tests of Poll Now: a new address reaches the label, the tray tooltip and the saved LastIP, and a
''' page showing zeros or no address is reported as the router being offline.
''' </summary>
Public Class PollTests
    Inherits FormTest

    <Fact>
    Public Sub PollNowShowsANewAddressAndSavesIt()
        PollANewAddress("")
        Assert.Equal("203.0.113.8", Ctl(Of Label)("lblCurrentIP").Text)
        Assert.Equal("Watch WAN IP: 203.0.113.8", TrayIcon().Text)
        Assert.Contains("<LastIP>203.0.113.8</LastIP>", File.ReadAllText(sConfigFile))
        Assert.Equal("", Status())
    End Sub

    <Fact>
    Public Sub NoAddressOrZerosShowTheRouterOffline()
        RouterShows("203.0.113.7")
        Start("<RouterURL>" & ROUTER_URL & "</RouterURL>")
        SelectRouterIP("203.0.113.7")
        ' Both a zero address and a page without an address have to take the offline path.
        For Each sIP As String In New String() {"0.0.0.0", "none"}
            RouterShows(sIP)
            Click("btnGetIPNow")
            Assert.StartsWith("Router appears offline.", Status())
            Assert.Equal(Color.Red, Ctl(Of TextBox)("txtStatus").ForeColor)
            Assert.EndsWith("(OffLine)", TrayIcon().Text)
        Next
        ' Neither poll found an address, so none was saved.
        Assert.DoesNotContain("LastIP", File.ReadAllText(sConfigFile))
    End Sub

End Class
