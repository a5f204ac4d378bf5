''' <summary>
''' Tests of the router tab: Get Source shows the HTTP headers and page from the router test server
''' and reselects the saved window, an unreachable URL is reported in red, and Save Position widens
''' the selection by five characters on each side.
''' </summary>
Public Class RouterTests
    Inherits FormTest

    <Fact>
    Public Sub GetSourceShowsHeadersAndPageWithTheSavedWindowSelected()
        RouterShows("203.0.113.7")
        ' A saved position of 10 and length 6 must come back as the selection after Get Source.
        Start("<RouterURL>" & ROUTER_URL & "</RouterURL><IPPosition>10</IPPosition><IPLength>6</IPLength>")
        Click("btnTestRouterConnection")
        Dim txtSource As TextBox = Ctl(Of TextBox)("txtRouterHTMLSource")
        Assert.StartsWith("Server: SimpleHTTP", txtSource.Text)
        Assert.EndsWith("WAN IP Address: 203.0.113.7</body></html>", txtSource.Text)
        Assert.Equal(10, txtSource.SelectionStart)
        Assert.Equal(6, txtSource.SelectionLength)
        Assert.Equal("", Status())
    End Sub

    <Fact>
    Public Sub UnreachableRouterShowsTheErrorInRed()
        ' Nothing is expected to answer on port 9, so fetching the page fails inside PollRouter.
        Start("<RouterURL>http://127.0.0.1:9/Status.htm</RouterURL>")
        Click("btnTestRouterConnection")
        Assert.StartsWith("Error in frmMain : PollRouter", Status())
        Assert.Equal(Color.Red, Ctl(Of TextBox)("txtStatus").ForeColor)
    End Sub

    <Fact>
    Public Sub SavePositionWidensTheSelectionByFiveEachSide()
        RouterShows("203.0.113.7")
        Start("<RouterURL>" & ROUTER_URL & "</RouterURL>")
        SelectRouterIP("203.0.113.7")
        Click("btnTestRouterConnection")
        Dim txtSource As TextBox = Ctl(Of TextBox)("txtRouterHTMLSource")
        ' Selecting the address and saving moves the start five characters left and adds ten to
        ' the length.
        Assert.Equal(txtSource.Text.IndexOf("203.0.113.7") - 5, txtSource.SelectionStart)
        Assert.Equal("203.0.113.7".Length + 10, txtSource.SelectionLength)
        ' Near the start of the text the position stays and only the length grows.
        txtSource.Select(3, 4)
        Click("btnGetWANIPPosition")
        Click("btnTestRouterConnection")
        Assert.Equal(3, txtSource.SelectionStart)
        ' Moving the start from 3 back by five would give −2, so it stays at 3 and only the five
        ' on the right are added: 4 + 5 = 9.
        Assert.Equal(9, txtSource.SelectionLength)
    End Sub

End Class
