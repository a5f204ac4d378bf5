Imports System.Reflection

<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

''' <summary>
''' Drives frmMain as a user does: fields found by name, buttons clicked, the window read back.
''' The servers are those that stubs/servers.sh starts.
''' </summary>
Public MustInherit Class FormTest
    Implements IDisposable

    Protected Const ROUTER_URL As String = "http://127.0.0.1:8080/Test.htm"
    Protected Shared ReadOnly sConfigFile As String = Path.Combine(Path.GetDirectoryName(GetType(WWIP.frmMain).Assembly.Location), "WWIPConfig.xml")
    Protected oForm As Form

    ''' <summary>
    ''' Minimizing needs a window manager: openbox, on the X server that xvfb-run gives.
    ''' </summary>
    Shared Sub New()
        Process.Start("openbox")
        Threading.Thread.Sleep(2000)
    End Sub

    Public Sub New()
        File.Delete(sConfigFile)
    End Sub

    ''' <summary>Starts the program on the given saved settings (elements of the settings file).</summary>
    Protected Sub Start(Optional ByVal sSettings As String = "")
        If sSettings <> "" Then File.WriteAllText(sConfigFile, "<WWIPConfig>" & sSettings & "</WWIPConfig>")
        oForm = New WWIP.frmMain
        oForm.Show()
    End Sub

    Protected Function Ctl(Of T As Control)(ByVal sName As String) As T
        Return CType(oForm.Controls.Find(sName, True)(0), T)
    End Function

    Protected Sub Click(ByVal sName As String)
        Ctl(Of Button)(sName).PerformClick()
    End Sub

    ''' <summary>Puts a page with the given address on the router stand-in at ROUTER_URL.</summary>
    Protected Sub RouterShows(ByVal sIP As String)
        File.WriteAllText("/tmp/wwip-router/Test.htm", "<html><body>WAN IP Address: " & sIP & "</body></html>")
    End Sub

    ''' <summary>Router tab: Get Source, select the address shown, Save Position.</summary>
    Protected Sub SelectRouterIP(ByVal sIP As String)
        Click("btnTestRouterConnection")
        Dim txtSource As TextBox = Ctl(Of TextBox)("txtRouterHTMLSource")
        txtSource.Select(txtSource.Text.IndexOf(sIP), sIP.Length)
        Click("btnGetWANIPPosition")
    End Sub

    ''' <summary>Starts on the given settings with the router window saved on 203.0.113.7, then the router shows 203.0.113.8 and Poll Now is clicked.</summary>
    Protected Sub PollANewAddress(ByVal sSettings As String)
        RouterShows("203.0.113.7")
        Start("<RouterURL>" & ROUTER_URL & "</RouterURL><LastIP>203.0.113.7</LastIP>" & sSettings)
        SelectRouterIP("203.0.113.7")
        RouterShows("203.0.113.8")
        Click("btnGetIPNow")
    End Sub

    ''' <summary>Lets the window manager answer until the window is in the given state.</summary>
    Protected Sub WaitFor(ByVal eState As FormWindowState)
        For i As Integer = 1 To 100
            If oForm.WindowState = eState Then Exit Sub
            Application.DoEvents()
            Threading.Thread.Sleep(50)
        Next
    End Sub

    Protected Function Status() As String
        Return Ctl(Of TextBox)("txtStatus").Text
    End Function

    Protected Function TrayIcon() As NotifyIcon
        Return oForm.GetType().GetProperty("NotifyIcon", BindingFlags.NonPublic Or BindingFlags.Instance).GetValue(oForm, Nothing)
    End Function

    ''' <summary>
    ''' Hidden, not closed: Mono keeps sending X events to the windows a form recreated, and a
    ''' disposed form fails on them in the next test.
    ''' </summary>
    Public Sub Dispose() Implements IDisposable.Dispose
        oForm.Hide()
    End Sub

End Class
