' Watches the WAN IP address that a router reports on its status page, and acts when that address
' changes. At load, settings from CWWIPConfig are copied into the form's fields. Each field's
' Validating handler copies its value back and marks the configuration dirty, and
' btnSaveChanges_Click saves it. Each check runs PollRouter to put the page into
' txtRouterHTMLSource. ScrapeIP then reads a stored position and length window from that text and
' sets bIPChanged. On a change, btnGetIPNow_Click can rewrite and FTP-upload a local file, record
' LastIP and send mail. PollTimer repeats the check every interval, and ProgressTimer drains a
' countdown bar between checks.
Imports System.Net
Imports System.IO
Imports System.Text.RegularExpressions

Imports System.Reflection

Public Class frmMain

    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

    End Sub

    ''' <summary>
    ''' Holds the settings every handler reads and writes; it is created in frmMain_Load and
    ''' released on closing.
    ''' </summary>
    Private oConfig As CWWIPConfig
    ''' <summary>
    ''' Set by ScrapeIP and read right afterwards by btnGetIPNow_Click; ScrapeIP clears it at the
    ''' start of each scrape.
    ''' </summary>
    Private bIPChanged As Boolean = False

    Private Const MODULE_NAME As String = "frmMain"
    Private Const POLLING_MSG As String = "Polling router for WAN IP address..."
    ''' <summary>
    ''' Appended to the tray tooltip when the scraped address looks like an offline router.
    ''' </summary>
    Private Const OFFLINE_MSG As String = " (OffLine)"

    <STAThread()> Shared Sub Main()
        Application.Run(New frmMain)
    End Sub

    ''' <summary>
    ''' The fields must be filled before the AutoPoll start below, because PollRouter and the FTP
    ''' and mail checks read the text boxes and check boxes, not oConfig.
    ''' </summary>
    Private Sub frmMain_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Try

            'instantiate the configuration file
            oConfig = New CWWIPConfig

            ' An empty URL falls back to a default status page, so the first poll has a target.
            If oConfig.RouterURL = "" Then
                oConfig.RouterURL = "http://192.168.1.1/Status.htm"
            End If

            'populate router UI config fields
            txtRouterURL.Text = oConfig.RouterURL
            txtRouterUserID.Text = oConfig.RouterID
            txtRouterPW.Text = oConfig.RouterPW
            txtRouterPollingInterval.Text = oConfig.PollingInterval
            chkAutoPoll.Checked = oConfig.AutoPoll


            'populate FTP UI config fields
            txtFTPURL.Text = oConfig.FTPIP
            txtFTPUserID.Text = oConfig.FTPID
            txtFTPPW.Text = oConfig.FTPPW
            txtFTPUploadFile.Text = oConfig.UpdateFile
            chkUseFTP.Checked = oConfig.UseFTP

            'populate E-Mail UI config fields
            txtSMTPServer.Text = oConfig.SMTPServer
            txtSMTPUserID.Text = oConfig.SMTPUserID
            txtSMTPPassword.Text = oConfig.SMTPPassword
            txtMailTo.Text = oConfig.MailTo
            txtMailFrom.Text = oConfig.MailFrom
            txtMailSubject.Text = oConfig.MailSubject
            txtMailBody.Text = oConfig.MailBody
            chkUseMail.Checked = oConfig.UseMail

            btnStart.Enabled = True
            btnStop.Enabled = False

            ' Starting here hides the window and runs a full check at once, because btnStart_Click
            ' calls btnGetIPNow_Click before arming the timers.
            If oConfig.AutoPoll = True Then
                Me.ShowInTaskbar = False
                Me.WindowState = FormWindowState.Minimized
                btnStart_Click(Me, New System.EventArgs)
            End If

            'set the form icon
            Dim thisAssembly As [Assembly] = [Assembly].GetExecutingAssembly()
            ' The name must match the manifest name of the embedded icon resource; any failure
            ' here lands in the Catch below and shows in the status box.
            Dim inputStream As Stream = thisAssembly.GetManifestResourceStream("WWIP.EMC3WWIP.ico")
            Me.Icon = New Icon(inputStream)

        Catch ex As Exception
            UpdateStatus("Error in frmMain : frmMain_Load at line " & Erl() & "." & ex.Message, Color.Red)
        End Try
    End Sub

    ''' <summary>
    ''' Hiding the tray icon stops it from lingering in the notification area after the form is
    ''' gone.
    ''' </summary>
    Private Sub frmMain_Closing(ByVal sender As System.Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles MyBase.Closing
        oConfig = Nothing
        NotifyIcon.Visible = False
        NotifyIcon = Nothing
    End Sub

    Private Sub btnStart_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnStart.Click
        Try
            ' The immediate check catches and reports its own errors, so polling still starts when
            ' the first check fails.
            btnGetIPNow_Click(Me, New System.EventArgs)

            btnStart.Enabled = False
            btnStop.Enabled = True
            btnGetIPNow.Enabled = False

            UpdateStatus(POLLING_MSG, Color.Black)

            ' Minutes become milliseconds; for example, 5 gives 5 * 60 * 1000 = 300000.
            PollTimer.Interval = oConfig.PollingInterval * 60 * 1000
            PollTimer.Enabled = True
            PollTimer.Start()

            lblCountdown.Visible = True
            pbCountdown.Visible = True

            ' The bar counts down from the interval to zero. With a 1000 ms ProgressTimer and a 5
            ' minute interval, it starts at 300000 and loses 1000 per tick, so it is empty after
            ' 300 ticks, just as PollTimer fires.
            pbCountdown.Step = ProgressTimer.Interval
            pbCountdown.Minimum = 0
            pbCountdown.Maximum = oConfig.PollingInterval * 60 * 1000
            pbCountdown.Value = oConfig.PollingInterval * 60 * 1000
            ' The negation has to follow the Step assignment above; a positive step would make
            ' PerformStep count up from a full bar and do nothing visible.
            pbCountdown.Step = pbCountdown.Step() * -1
            ProgressTimer.Enabled = True
            ProgressTimer.Start()

        Catch ex As Exception
            ' On any failure both timers are stopped and the countdown is hidden, so the form
            ' never shows polling that is not running.
            UpdateStatus("Error in frmMain : btnStart_Click at line " & Erl() & "." & ex.Message, Color.Red)
            PollTimer.Enabled = False
            PollTimer.Stop()
            lblCountdown.Visible = False
            pbCountdown.Visible = False
            ProgressTimer.Enabled = False
            ProgressTimer.Stop()
        Finally
        End Try
    End Sub

    ''' <summary>
    ''' Restores the idle state: Start and Get IP Now become usable again and both timers stop.
    ''' </summary>
    Private Sub btnStop_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnStop.Click
        Try
            btnStart.Enabled = True
            btnStop.Enabled = False
            btnGetIPNow.Enabled = True

            PollTimer.Stop()
            PollTimer.Enabled = False

            lblCountdown.Visible = False
            pbCountdown.Visible = False
            ProgressTimer.Enabled = False
            ProgressTimer.Stop()

            UpdateStatus("Polling Stopped.", Color.Black)

        Catch ex As Exception

        Finally

        End Try
    End Sub

#Region " Router Status Query and Display: frmMain.tabRouter.btnTestRouterConnection_Click "

    ''' <summary>
    ''' Fetches the page and highlights the stored window, so the user can check that it still
    ''' covers the address before saving.
    ''' </summary>
    Private Sub btnTestRouterConnection_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnTestRouterConnection.Click

        Try
            Me.Cursor = Cursors.WaitCursor

            UpdateStatus("Testing router connection...", Color.Black)

            PollRouter()

            ' The selection is made again here because PollRouter replaces the text after its own
            ' selection, which resets it.
            txtRouterHTMLSource.Select(oConfig.IPPosition, oConfig.IPLength)
            txtRouterHTMLSource.HideSelection = False
            txtRouterHTMLSource.ScrollToCaret()

            UpdateStatus("", Color.Black)

        Catch ex As Exception
            UpdateStatus(ex.Message, Color.Red)
        Finally
            Me.Cursor = Cursors.Default
        End Try

    End Sub

    Private Sub UpdateStatus(ByVal sMessage As String, ByVal TextColor As Color)
        txtStatus.ForeColor = TextColor
        txtStatus.Text = sMessage

    End Sub

    ''' <summary>
    ''' Writes only when something has marked the configuration dirty: a Validating handler, a file
    ''' or position choice, or a detected IP change.
    ''' </summary>
    Private Sub btnSaveChanges_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSaveChanges.Click
        Try
            Me.Cursor = Cursors.WaitCursor

            If oConfig.IsDirty Then
                oConfig.SaveConfig()
                oConfig.IsDirty = False
            End If

            UpdateStatus("", Color.Black)

        Catch ex As Exception
            MessageBox.Show("Error in frmMain : btnSaveChanges_Click at line " & Erl() & "." & vbCrLf & vbCrLf & ex.ToString)
            UpdateStatus("Error in frmMain : btnSaveChanges_Click at line " & Erl() & "." & vbCrLf & vbCrLf & ex.ToString, Color.Red)
        Finally
            Me.Cursor = Cursors.Default
        End Try

    End Sub

    Private Sub btnSelectUploadFile_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSelectUploadFile.Click
        Try
2:          If OpenFileDialog1.ShowDialog() <> DialogResult.OK Then Exit Sub
            OpenFileDialog1.Multiselect = False
4:          txtFTPUploadFile.Text = OpenFileDialog1.FileName
6:          oConfig.UpdateFile = txtFTPUploadFile.Text()
            ' The chosen path is stored in oConfig at once but is written to disk only by
            ' btnSaveChanges_Click.
            oConfig.IsDirty = True


        Catch ex As Exception
            Throw New Exception("Error in frmMain : btnSelectUploadFile_Click at line " & Erl() & ". " & ex.Message, ex)
        Finally

        End Try
    End Sub

    ''' <summary>
    ''' Runs one complete check. PollRouter must fill the text before ScrapeIP reads the window from
    ''' it.
    ''' </summary>
    Private Sub btnGetIPNow_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnGetIPNow.Click
        Try
            Me.Cursor = Cursors.WaitCursor
            'poll the router for current WAN IP address.
            PollRouter()
            ScrapeIP()

            If bIPChanged = True Then

                ' The FTP work has to run before LastIP is overwritten, because UpdateFTPFileIP
                ' uses LastIP as the old address it replaces in the file.
                If chkUseFTP.Checked = True Then
                    UpdateFTPFileIP()
                    FTPUploadFile()
                End If
                ' If the FTP update or upload throws, the jump to Catch skips this step, the save
                ' and the mail, so LastIP keeps the old address and the next poll tries again.
                oConfig.LastIP = lblCurrentIP.Text()
                oConfig.IsDirty = True
                ' Saving before the mail means the message body, which quotes oConfig.LastIP,
                ' reports the new address.
                btnSaveChanges_Click(Me, New System.EventArgs)
                If chkUseMail.Checked = True Then
                    SendEMail()
                End If
            End If
        Catch ex As Exception
            UpdateStatus("Error in frmMain : btnStart_Click at line " & Erl() & "." & ex.Message, Color.Red)
        Finally
            Me.Cursor = Cursors.Default
        End Try
    End Sub

    ''' <summary>
    ''' Makes two authenticated GET requests that share one NetworkCredential and one
    ''' CookieContainer, so cookies set by the first response are sent with the second. Only the
    ''' second response's headers and body stay in the text box. Stored positions count from the
    ''' start of the header block, so a change in header lengths moves the address within the text.
    ''' </summary>
    Private Sub PollRouter()
        Dim HttpWResp As HttpWebResponse
        Dim sr As StreamReader
        Dim webReq As HttpWebRequest
        Dim myCredential As ICredentials
        Dim myCookieContainer As CookieContainer
        Dim strURI As String
        Try
            ' Clearing first keeps a failed request from leaving the previous page in place.
            txtRouterHTMLSource.Text = ""

            strURI = txtRouterURL.Text

            'sets up the request
1:          webReq = CType(WebRequest.Create(strURI), HttpWebRequest)

            'sets up authentication
2:          webReq.Credentials = New NetworkCredential(txtRouterUserID.Text, txtRouterPW.Text)

            'sets up cookie storage/usage
            webReq.CookieContainer = New CookieContainer()

            'gets the response
            HttpWResp = CType(webReq.GetResponse(), HttpWebResponse)

            'stores the cookies for future use
            HttpWResp.Cookies = webReq.CookieContainer.GetCookies(webReq.RequestUri)

            'gets ready to load the response into the form
            myCookieContainer = webReq.CookieContainer
            ' Credentials and cookies are kept so the second request below can reuse them.
            myCredential = webReq.Credentials
3:          sr = New IO.StreamReader(HttpWResp.GetResponseStream())

4:          txtRouterHTMLSource.Text = webReq.GetResponse.Headers.ToString

5:          txtRouterHTMLSource.Text &= sr.ReadToEnd

            sr.Close()

            ' This highlight is lost when the second response replaces the text below.
            txtRouterHTMLSource.Select(oConfig.IPPosition, oConfig.IPLength)
            txtRouterHTMLSource.HideSelection = False
            txtRouterHTMLSource.ScrollToCaret()

            'sets up the request
            webReq = CType(WebRequest.Create(strURI), HttpWebRequest)
            ' The container still holds the cookies from the first response, so they go out with
            ' this request.
            webReq.Credentials = myCredential
            webReq.CookieContainer = myCookieContainer
            sr = New IO.StreamReader(webReq.GetResponse.GetResponseStream())
            txtRouterHTMLSource.Text = webReq.GetResponse.Headers.ToString
            txtRouterHTMLSource.Text &= sr.ReadToEnd

            sr.Close()
        Catch ex As Exception
            Throw New Exception("Error in frmMain : PollRouter at line " & Erl() & ". " & ex.Message, ex)
        Finally
            ' The reader and the first response are closed here even when a request throws.
            If Not sr Is Nothing Then sr.Close()
            If Not HttpWResp Is Nothing Then HttpWResp.Close()
            sr = Nothing
            webReq = Nothing
        End Try
    End Sub

    ''' <summary>
    ''' The user selects the address in the page source and presses this button. The window is then
    ''' widened so that small shifts in the page still keep the address inside it. For example, a
    ''' selection starting at 200 with length 13 becomes position 195 and length 23, which covers
    ''' 195 to 217. A start of 6 or less is left unchanged and only gains 5 in length.
    ''' </summary>
    Private Sub btnGetWANIPPosition_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnGetWANIPPosition.Click
        oConfig.IPPosition = txtRouterHTMLSource.SelectionStart()
        oConfig.IPLength = txtRouterHTMLSource.SelectionLength()
        Dim IncBy As Integer = 5

        If oConfig.IPPosition - 5 > 1 Then
            oConfig.IPPosition -= 5
            IncBy *= 2

        End If
        ' The length grows only while the window stays shorter than the whole text.
        If oConfig.IPLength + IncBy < txtRouterHTMLSource.Text.Length Then
            oConfig.IPLength += IncBy
        End If
        oConfig.IsDirty = True

    End Sub

    ''' <summary>
    ''' Reads the stored window from the router text and takes the first dotted quad in it. When
    ''' nothing matches, the label gets an empty string, which RouterIsOffline treats as offline.
    ''' </summary>
    Private Sub ScrapeIP()

        Dim ipClass As New Regex("\d{1,3}\.\d{1,3}\.\d{1,3}\.\d{1,3}")

        Dim bRouterOffline As Boolean
        Dim KeyIPFromFTP As String
        Try
            bIPChanged = False
2:          txtRouterHTMLSource.SelectionStart = oConfig.IPPosition
            txtRouterHTMLSource.SelectionLength = oConfig.IPLength

4:          lblCurrentIP.Text = ipClass.Match(txtRouterHTMLSource.SelectedText).ToString

            ' An offline router never counts as a change, so a dead link cannot overwrite LastIP
            ' with an empty or zero address.
            bRouterOffline = RouterIsOffline(lblCurrentIP.Text)
            If bRouterOffline Then
                NotifyIcon.Text = "Watch WAN IP: " & lblCurrentIP.Text() & OFFLINE_MSG
                UpdateStatus("Router appears offline. Check WWIP Router Configuration and router hardware connection.", Color.Red)
            Else
                NotifyIcon.Text = "Watch WAN IP: " & lblCurrentIP.Text()
                UpdateStatus("", Color.Black)
            End If

            ' A new address is reported at once, and the file check below is skipped because the
            ' FTP step will rewrite the file anyway.
            If lblCurrentIP.Text <> oConfig.LastIP And bRouterOffline = False Then
                bIPChanged = True
                Exit Sub
            End If

            ' When the address matches LastIP, the local upload file is also compared. A file that
            ' still holds another address counts as a change, so it gets rewritten and uploaded.
            If chkUseFTP.Checked = True And bRouterOffline = False Then
                ' This reloads the file from disk, so the comparison sees its current contents; a
                ' missing file throws out of ScrapeIP.
                btnFTPGetUploadFileSource_Click(Me, New System.EventArgs)
6:              txtFTPUploadFileSource.Select(oConfig.UpdateFileIPPosition, oConfig.UpdateFileIPLength)
                KeyIPFromFTP = txtFTPUploadFileSource.SelectedText
8:              KeyIPFromFTP = ipClass.Match(KeyIPFromFTP).Value
                If lblCurrentIP.Text <> KeyIPFromFTP And lblCurrentIP.Text.Length > 0 Then
                    bIPChanged = True
                End If
            End If

        Catch ex As Exception
            Throw New Exception("Error in frmMain : ScrapeIP at line " & Erl() & ". " & ex.Message, ex)
        Finally
            ipClass = Nothing
        End Try
    End Sub

    ''' <summary>
    ''' Loads the whole upload file into the text box and highlights the stored window, so the user
    ''' can check or set it.
    ''' </summary>
    Private Sub btnFTPGetUploadFileSource_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnFTPGetUploadFileSource.Click
        Dim sr As StreamReader
        Try
1:          sr = New IO.StreamReader(txtFTPUploadFile.Text)
2:          txtFTPUploadFileSource.Text = sr.ReadToEnd
            txtFTPUploadFileSource.Select(oConfig.UpdateFileIPPosition, oConfig.UpdateFileIPLength)
            txtFTPUploadFileSource.HideSelection = False
            txtFTPUploadFileSource.ScrollToCaret()
            sr.Close()

        Catch ex As Exception
            Throw New Exception("Error in frmMain : btnFTPGetUploadFileSource_Click at line " & Erl() & ". " & ex.Message, ex)
        Finally
            sr = Nothing
        End Try
    End Sub

    ''' <summary>
    ''' Works like btnGetWANIPPosition_Click, but on the upload file text: it stores the selection
    ''' widened by up to 5 characters on each side.
    ''' </summary>
    Private Sub btnFTPGetUploadFileIPPosition_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnFTPGetUploadFileIPPosition.Click
        oConfig.UpdateFileIPPosition = txtFTPUploadFileSource.SelectionStart()
        oConfig.UpdateFileIPLength = txtFTPUploadFileSource.SelectionLength()
        Dim IncBy As Integer = 5

        ' A start of 6 or less is kept, and the length then grows only by 5.
        If oConfig.UpdateFileIPPosition - 5 > 1 Then
            oConfig.UpdateFileIPPosition -= 5
            IncBy *= 2

        End If
        If oConfig.UpdateFileIPLength + IncBy < txtFTPUploadFileSource.Text.Length Then
            oConfig.UpdateFileIPLength += IncBy
        End If
        oConfig.IsDirty = True
    End Sub

    ''' <summary>
    ''' Reloads the upload file and takes the dotted quad found in its stored window as the old
    ''' address. It replaces every occurrence of that address in the whole file with the current
    ''' one, then writes the result back to oConfig.UpdateFile.
    ''' </summary>
    Private Sub UpdateFTPFileIP()
        Dim ipClass As New Regex("\d{1,3}\.\d{1,3}\.\d{1,3}\.\d{1,3}")
        Dim UpdateFileIP As String
        Dim sw As StreamWriter
        Try
2:          Call btnFTPGetUploadFileSource_Click(Me, New System.EventArgs)

4:          txtFTPUploadFileSource.Select(oConfig.UpdateFileIPPosition, oConfig.UpdateFileIPLength)

6:          UpdateFileIP = txtFTPUploadFileSource.SelectedText
            ' No match yields an empty string, which leads to the exception below.
            UpdateFileIP = ipClass.Match(UpdateFileIP).Value
            'update with the new ip address only if it has changed
            If oConfig.LastIP <> UpdateFileIP Then oConfig.LastIP = UpdateFileIP

            'now do the replacement
            If oConfig.LastIP.Length > 0 Then
10:             txtFTPUploadFileSource.Text = txtFTPUploadFileSource.Text.Replace(oConfig.LastIP(), lblCurrentIP.Text())
            Else
                Throw New Exception("No IP address found at specified position in FTP upload file.")
            End If

12:         sw = New StreamWriter(oConfig.UpdateFile)
13:         sw.BaseStream.SetLength(0)
14:         sw.Write(txtFTPUploadFileSource.Text)
            'This flush() was causing an error: "The handle is invalid" when the file exsists.
16:         sw.Flush()
            sw.Close()
        Catch ex As Exception
            Throw New Exception(ex.Message & " Error in frmMain : UpdateFTPFileIP at line " & Erl() & ".", ex)
        Finally
            If Not sw Is Nothing Then sw.Close()
            ipClass = Nothing
            sw = Nothing
        End Try
    End Sub

    ''' <summary>
    ''' Uploads oConfig.UpdateFile through CMSFTPExample using the configured host, user ID,
    ''' password and port 21. A failed login throws before any upload, and CloseConnection runs in
    ''' Finally whenever the object was created.
    ''' </summary>
    Private Sub FTPUploadFile()
        Dim ftp As CMSFTPExample
        Try
            'instantiate the ftp class and get ready to connect and log on to the server (root)
            ftp = New CMSFTPExample(oConfig.FTPIP, "", oConfig.FTPID, oConfig.FTPPW, 21)
            'do the login 
1:          If ftp.Login() = False Then Throw New Exception("Error in frmMain : FTPUploadFile at line " & Err.Erl & ". Unable to Login to FTP Server!")
2:          ftp.UploadFile(oConfig.UpdateFile)

        Catch ex As Exception
            Throw New Exception("Error in frmMain : FTPUploadFile at line " & Erl() & ". " & ex.Message, ex)
        Finally
            If Not ftp Is Nothing Then ftp.CloseConnection()
            ftp = Nothing
        End Try

    End Sub

    ''' <summary>
    ''' Errors inside the check are caught and shown by btnGetIPNow_Click, so one failed poll does
    ''' not stop the timer.
    ''' </summary>
    Private Sub PollTimer_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PollTimer.Tick
        btnGetIPNow_Click(Me, New EventArgs)
        ' Refills the countdown after each poll so it tracks PollTimer, whose interval, like the
        ' countdown's Maximum, is set when polling starts.
        pbCountdown.Value = pbCountdown.Maximum
    End Sub

    Private Sub ProgressTimer_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ProgressTimer.Tick
        ' Each tick removes one ProgressTimer interval from the bar, because btnStart_Click set a
        ' negative Step.
        pbCountdown.PerformStep()
    End Sub

    ''' <summary>
    ''' Double-clicking the tray icon toggles between the normal window and a minimized window with
    ''' no taskbar button.
    ''' </summary>
    Private Sub NotifyIcon_DoubleClick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles NotifyIcon.DoubleClick
        If Me.WindowState = FormWindowState.Minimized Then
            Me.WindowState = FormWindowState.Normal
            Me.ShowInTaskbar = True
        Else
            Me.ShowInTaskbar = False
            Me.WindowState = FormWindowState.Minimized
        End If
    End Sub

    Protected Overrides Sub OnResize(ByVal e As EventArgs)
        MyBase.OnResize(e)
        ' However the window gets minimized, its taskbar button is removed, which leaves the tray
        ' icon as the way back.
        If Me.WindowState = FormWindowState.Minimized Then Me.ShowInTaskbar = False
    End Sub

#End Region

    Private Sub miAbout_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles miAbout.Click
        MessageBox.Show(Application.ProductName() & vbCrLf & "Version: " & Application.ProductVersion() & vbCrLf & "Copyright 2004 by Pat Sample, " & Application.CompanyName() & vbCrLf & "tools@vendor.example" & vbCrLf & "http://www.vendor.example/tools" & vbCrLf & "PayPal Payments/Donations Acccepted by tools@vendor.example", "About WWIP...")
    End Sub

    ''' <summary>
    ''' The test sends the real change notice, so its body quotes the stored LastIP rather than a
    ''' newly found address.
    ''' </summary>
    Private Sub btnTestEMail_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnTestEMail.Click
        Try
            Me.Cursor = Cursors.WaitCursor

            SendEMail()

            UpdateStatus("Test e-mail sent.", Color.Black)

        Catch ex As Exception
            UpdateStatus("Error in frmMain : btnTestEMail_Click at line " & Erl() & "." & ex.Message, Color.Red)

        Finally
            Me.Cursor = Cursors.Default
        End Try

    End Sub

    ''' <summary>
    ''' Builds a message from the mail settings in oConfig and sends it through System.Web.Mail.
    ''' SMTP authentication fields are added only when the SMTP user ID text box is not empty.
    ''' </summary>
    Private Sub SendEMail()
1:      Dim theMailMessage As New System.Web.Mail.MailMessage

        Try

2:          theMailMessage.To = oConfig.MailTo()
            theMailMessage.From = oConfig.MailFrom()

            theMailMessage.Subject = oConfig.MailSubject()
            theMailMessage.Body = "WAN IP address changed to """ & oConfig.LastIP & """." & Chr(13) & Chr(10) & oConfig.MailBody()

            ' The check reads the text box while the values come from oConfig; the Validating
            ' handlers keep the two in step once focus leaves the box.
            If txtSMTPUserID.Text.Length() > 0 Then
                theMailMessage.Fields.Add("http://schemas.microsoft.com/cdo/configuration/smtpauthenticate", "1")
                theMailMessage.Fields.Add("http://schemas.microsoft.com/cdo/configuration/sendusername", oConfig.SMTPUserID())
                theMailMessage.Fields.Add("http://schemas.microsoft.com/cdo/configuration/sendpassword", oConfig.SMTPPassword())
            End If

            ' SmtpServer is a shared property, so it is set again before every send.
            System.Web.Mail.SmtpMail.SmtpServer = oConfig.SMTPServer()

4:          System.Web.Mail.SmtpMail.Send(theMailMessage)


        Catch ex As Exception
            Throw New Exception("Error in frmMain : SendEMail at line " & Erl() & ". " & ex.Message, ex)
        Finally
            theMailMessage = Nothing
        End Try


    End Sub

    Private Function RouterIsOffline(ByRef CurrentIP As String) As Boolean
        Select Case CurrentIP
            Case "0.0.0.0", "000.000.000.000", ""
                Return True
            Case Else
                Return False

        End Select
    End Function

    ''' <summary>
    ''' Each Validating handler below copies its control into oConfig and marks it dirty whenever
    ''' focus leaves the control, even if the value did not change; nothing reaches disk until
    ''' btnSaveChanges_Click runs.
    ''' </summary>
    Private Sub txtFTPPW_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles txtFTPPW.Validating
        oConfig.FTPPW = txtFTPPW.Text
        oConfig.IsDirty = True
    End Sub

    Private Sub txtFTPUploadFile_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles txtFTPUploadFile.Validating
        oConfig.UpdateFile = txtFTPUploadFile.Text
        oConfig.IsDirty = True
    End Sub

    Private Sub txtFTPURL_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles txtFTPURL.Validating
        oConfig.FTPIP = txtFTPURL.Text
        oConfig.IsDirty = True
    End Sub

    Private Sub txtFTPUserID_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles txtFTPUserID.Validating
        oConfig.FTPID = txtFTPUserID.Text
        oConfig.IsDirty = True
    End Sub

    Private Sub chkUseFTP_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles chkUseFTP.Validating
        oConfig.UseFTP = chkUseFTP.Checked
        oConfig.IsDirty = True
    End Sub

    ''' <summary>
    ''' The new interval takes effect only at the next Start, because btnStart_Click computes the
    ''' timer interval and bar range.
    ''' </summary>
    Private Sub txtRouterPollingInterval_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles txtRouterPollingInterval.Validating
        oConfig.PollingInterval = txtRouterPollingInterval.Text
        oConfig.IsDirty = True
    End Sub

    Private Sub txtRouterPW_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles txtRouterPW.Validating
        oConfig.RouterPW = txtRouterPW.Text
        oConfig.IsDirty = True
    End Sub

    ''' <summary>
    ''' PollRouter reads txtRouterURL directly, so the next poll uses the new URL even before it is
    ''' saved.
    ''' </summary>
    Private Sub txtRouterURL_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles txtRouterURL.Validating
        oConfig.RouterURL = txtRouterURL.Text
        oConfig.IsDirty = True
    End Sub

    Private Sub txtRouterUserID_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles txtRouterUserID.Validating
        oConfig.RouterID = txtRouterUserID.Text
        oConfig.IsDirty = True
    End Sub

    ''' <summary>
    ''' AutoPoll is read only in frmMain_Load, so it matters only from the next launch, after it has
    ''' been saved.
    ''' </summary>
    Private Sub chkAutoPoll_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles chkAutoPoll.Validating
        oConfig.AutoPoll = chkAutoPoll.Checked
        oConfig.IsDirty = True
    End Sub

    Private Sub txtSMTPServer_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles txtSMTPServer.Validating
        oConfig.SMTPServer = txtSMTPServer.Text
        oConfig.IsDirty = True
    End Sub

    Private Sub txtSMTPUserID_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles txtSMTPUserID.Validating
        oConfig.SMTPUserID = txtSMTPUserID.Text
        oConfig.IsDirty = True
    End Sub

    Private Sub txtSMTPPassword_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles txtSMTPPassword.Validating
        oConfig.SMTPPassword = txtSMTPPassword.Text
        oConfig.IsDirty = True
    End Sub

    Private Sub txtMailTo_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles txtMailTo.Validating
        oConfig.MailTo = txtMailTo.Text
        oConfig.IsDirty = True
    End Sub

    Private Sub txtMailFrom_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles txtMailFrom.Validating
        oConfig.MailFrom = txtMailFrom.Text
        oConfig.IsDirty = True
    End Sub

    Private Sub txtMailSubject_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles txtMailSubject.Validating
        oConfig.MailSubject = txtMailSubject.Text
        oConfig.IsDirty = True
    End Sub

    Private Sub txtMailBody_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles txtMailBody.Validating
        oConfig.MailBody = txtMailBody.Text
        oConfig.IsDirty = True
    End Sub

    Private Sub chkUseMail_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles chkUseMail.Validating
        oConfig.UseMail = chkUseMail.Checked
        oConfig.IsDirty = True
    End Sub

End Class
