Partial Class frmMain
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(frmMain))
        Me.NotifyIcon = New System.Windows.Forms.NotifyIcon(Me.components)
        Me.lblRouterURL = New System.Windows.Forms.Label()
        Me.txtRouterURL = New System.Windows.Forms.TextBox()
        Me.grpRouterConnection = New System.Windows.Forms.GroupBox()
        Me.lblRouterPWDesc = New System.Windows.Forms.Label()
        Me.lblRouterUserIDDesc = New System.Windows.Forms.Label()
        Me.lblRouterURLDesc = New System.Windows.Forms.Label()
        Me.lblRouterPW = New System.Windows.Forms.Label()
        Me.txtRouterPW = New System.Windows.Forms.TextBox()
        Me.lblRouterUserID = New System.Windows.Forms.Label()
        Me.txtRouterUserID = New System.Windows.Forms.TextBox()
        Me.btnStart = New System.Windows.Forms.Button()
        Me.btnStop = New System.Windows.Forms.Button()
        Me.tabConfig = New System.Windows.Forms.TabControl()
        Me.tabRouter = New System.Windows.Forms.TabPage()
        Me.grpRouterTest = New System.Windows.Forms.GroupBox()
        Me.lblSelectIPDesc = New System.Windows.Forms.Label()
        Me.txtRouterHTMLSource = New System.Windows.Forms.TextBox()
        Me.btnTestRouterConnection = New System.Windows.Forms.Button()
        Me.btnGetWANIPPosition = New System.Windows.Forms.Button()
        Me.grpRouterOther = New System.Windows.Forms.GroupBox()
        Me.chkAutoPoll = New System.Windows.Forms.CheckBox()
        Me.lblAutoPollDesc = New System.Windows.Forms.Label()
        Me.lblRouterPollingInterval = New System.Windows.Forms.Label()
        Me.txtRouterPollingInterval = New System.Windows.Forms.TextBox()
        Me.lblRouterPollingIntervalDesc = New System.Windows.Forms.Label()
        Me.tabEMail = New System.Windows.Forms.TabPage()
        Me.chkUseMail = New System.Windows.Forms.CheckBox()
        Me.grpSMTP = New System.Windows.Forms.GroupBox()
        Me.lblSMTPPasswordDescription = New System.Windows.Forms.Label()
        Me.lblSMTPUserIDDescription = New System.Windows.Forms.Label()
        Me.lblSMTPPassword = New System.Windows.Forms.Label()
        Me.txtSMTPPassword = New System.Windows.Forms.TextBox()
        Me.lblSMTPUserID = New System.Windows.Forms.Label()
        Me.txtSMTPUserID = New System.Windows.Forms.TextBox()
        Me.btnTestEMail = New System.Windows.Forms.Button()
        Me.lblMailBodyDesc = New System.Windows.Forms.Label()
        Me.lblMailBody = New System.Windows.Forms.Label()
        Me.txtMailBody = New System.Windows.Forms.TextBox()
        Me.lblMailSubjectDesc = New System.Windows.Forms.Label()
        Me.lblMailSubject = New System.Windows.Forms.Label()
        Me.txtMailSubject = New System.Windows.Forms.TextBox()
        Me.lblMailFromDesc = New System.Windows.Forms.Label()
        Me.lblMailToDesc = New System.Windows.Forms.Label()
        Me.lblSMTPServerDesc = New System.Windows.Forms.Label()
        Me.lblMailFrom = New System.Windows.Forms.Label()
        Me.txtMailFrom = New System.Windows.Forms.TextBox()
        Me.lblMailTo = New System.Windows.Forms.Label()
        Me.txtMailTo = New System.Windows.Forms.TextBox()
        Me.lblSMTPServer = New System.Windows.Forms.Label()
        Me.txtSMTPServer = New System.Windows.Forms.TextBox()
        Me.tabFTP = New System.Windows.Forms.TabPage()
        Me.chkUseFTP = New System.Windows.Forms.CheckBox()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.lblFTPURLDesc = New System.Windows.Forms.Label()
        Me.lblFTPPW = New System.Windows.Forms.Label()
        Me.txtFTPPW = New System.Windows.Forms.TextBox()
        Me.lblFTPUserID = New System.Windows.Forms.Label()
        Me.txtFTPUserID = New System.Windows.Forms.TextBox()
        Me.lblFTPURL = New System.Windows.Forms.Label()
        Me.txtFTPURL = New System.Windows.Forms.TextBox()
        Me.grpFTPOther = New System.Windows.Forms.GroupBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.txtFTPUploadFileSource = New System.Windows.Forms.TextBox()
        Me.btnFTPGetUploadFileSource = New System.Windows.Forms.Button()
        Me.btnFTPGetUploadFileIPPosition = New System.Windows.Forms.Button()
        Me.btnSelectUploadFile = New System.Windows.Forms.Button()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.lblFTPUploadFile = New System.Windows.Forms.Label()
        Me.txtFTPUploadFile = New System.Windows.Forms.TextBox()
        Me.btnSaveChanges = New System.Windows.Forms.Button()
        Me.lblCurrentIPLabel = New System.Windows.Forms.Label()
        Me.lblCurrentIP = New System.Windows.Forms.Label()
        Me.btnGetIPNow = New System.Windows.Forms.Button()
        Me.MainMenu1 = New System.Windows.Forms.MainMenu()
        Me.MenuItem1 = New System.Windows.Forms.MenuItem()
        Me.miAbout = New System.Windows.Forms.MenuItem()
        Me.OpenFileDialog1 = New System.Windows.Forms.OpenFileDialog()
        Me.PollTimer = New System.Windows.Forms.Timer(Me.components)
        Me.pbCountdown = New System.Windows.Forms.ProgressBar()
        Me.lblCountdown = New System.Windows.Forms.Label()
        Me.ProgressTimer = New System.Windows.Forms.Timer(Me.components)
        Me.txtStatus = New System.Windows.Forms.TextBox()
        Me.grpRouterConnection.SuspendLayout()
        Me.tabConfig.SuspendLayout()
        Me.tabRouter.SuspendLayout()
        Me.grpRouterTest.SuspendLayout()
        Me.grpRouterOther.SuspendLayout()
        Me.tabEMail.SuspendLayout()
        Me.grpSMTP.SuspendLayout()
        Me.tabFTP.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        Me.grpFTPOther.SuspendLayout()
        Me.SuspendLayout()
        '
        'NotifyIcon
        '
        Me.NotifyIcon.Icon = CType(resources.GetObject("NotifyIcon.Icon"), System.Drawing.Icon)
        Me.NotifyIcon.Text = "Watch WAN IP"
        Me.NotifyIcon.Visible = True
        '
        'lblRouterURL
        '
        Me.lblRouterURL.Location = New System.Drawing.Point(8, 24)
        Me.lblRouterURL.Name = "lblRouterURL"
        Me.lblRouterURL.Size = New System.Drawing.Size(64, 23)
        Me.lblRouterURL.TabIndex = 3
        Me.lblRouterURL.Text = "URL :"
        '
        'txtRouterURL
        '
        Me.txtRouterURL.Location = New System.Drawing.Point(80, 24)
        Me.txtRouterURL.Name = "txtRouterURL"
        Me.txtRouterURL.Size = New System.Drawing.Size(304, 20)
        Me.txtRouterURL.TabIndex = 2
        Me.txtRouterURL.Text = ""
        '
        'grpRouterConnection
        '
        Me.grpRouterConnection.Controls.Add(Me.lblRouterPWDesc)
        Me.grpRouterConnection.Controls.Add(Me.lblRouterUserIDDesc)
        Me.grpRouterConnection.Controls.Add(Me.lblRouterURLDesc)
        Me.grpRouterConnection.Controls.Add(Me.lblRouterPW)
        Me.grpRouterConnection.Controls.Add(Me.txtRouterPW)
        Me.grpRouterConnection.Controls.Add(Me.lblRouterUserID)
        Me.grpRouterConnection.Controls.Add(Me.txtRouterUserID)
        Me.grpRouterConnection.Controls.Add(Me.lblRouterURL)
        Me.grpRouterConnection.Controls.Add(Me.txtRouterURL)
        Me.grpRouterConnection.Location = New System.Drawing.Point(8, 8)
        Me.grpRouterConnection.Name = "grpRouterConnection"
        Me.grpRouterConnection.Size = New System.Drawing.Size(552, 136)
        Me.grpRouterConnection.TabIndex = 7
        Me.grpRouterConnection.TabStop = False
        Me.grpRouterConnection.Text = "Connection"
        '
        'lblRouterPWDesc
        '
        Me.lblRouterPWDesc.Location = New System.Drawing.Point(392, 104)
        Me.lblRouterPWDesc.Name = "lblRouterPWDesc"
        Me.lblRouterPWDesc.Size = New System.Drawing.Size(152, 16)
        Me.lblRouterPWDesc.TabIndex = 11
        Me.lblRouterPWDesc.Text = "Password to log into Router"
        '
        'lblRouterUserIDDesc
        '
        Me.lblRouterUserIDDesc.Location = New System.Drawing.Point(392, 64)
        Me.lblRouterUserIDDesc.Name = "lblRouterUserIDDesc"
        Me.lblRouterUserIDDesc.Size = New System.Drawing.Size(152, 16)
        Me.lblRouterUserIDDesc.TabIndex = 10
        Me.lblRouterUserIDDesc.Text = "User ID to log into Router"
        '
        'lblRouterURLDesc
        '
        Me.lblRouterURLDesc.Location = New System.Drawing.Point(392, 24)
        Me.lblRouterURLDesc.Name = "lblRouterURLDesc"
        Me.lblRouterURLDesc.Size = New System.Drawing.Size(152, 32)
        Me.lblRouterURLDesc.TabIndex = 9
        Me.lblRouterURLDesc.Text = "Specific web page on router containing WAN IP address"
        '
        'lblRouterPW
        '
        Me.lblRouterPW.Location = New System.Drawing.Point(8, 104)
        Me.lblRouterPW.Name = "lblRouterPW"
        Me.lblRouterPW.Size = New System.Drawing.Size(64, 23)
        Me.lblRouterPW.TabIndex = 7
        Me.lblRouterPW.Text = "Password :"
        '
        'txtRouterPW
        '
        Me.txtRouterPW.Location = New System.Drawing.Point(80, 104)
        Me.txtRouterPW.Name = "txtRouterPW"
        Me.txtRouterPW.PasswordChar = "*"c
        Me.txtRouterPW.Size = New System.Drawing.Size(304, 20)
        Me.txtRouterPW.TabIndex = 6
        Me.txtRouterPW.Text = ""
        '
        'lblRouterUserID
        '
        Me.lblRouterUserID.Location = New System.Drawing.Point(8, 64)
        Me.lblRouterUserID.Name = "lblRouterUserID"
        Me.lblRouterUserID.Size = New System.Drawing.Size(64, 23)
        Me.lblRouterUserID.TabIndex = 5
        Me.lblRouterUserID.Text = "User ID :"
        '
        'txtRouterUserID
        '
        Me.txtRouterUserID.Location = New System.Drawing.Point(80, 64)
        Me.txtRouterUserID.Name = "txtRouterUserID"
        Me.txtRouterUserID.Size = New System.Drawing.Size(304, 20)
        Me.txtRouterUserID.TabIndex = 4
        Me.txtRouterUserID.Text = ""
        '
        'btnStart
        '
        Me.btnStart.Location = New System.Drawing.Point(8, 440)
        Me.btnStart.Name = "btnStart"
        Me.btnStart.Size = New System.Drawing.Size(64, 32)
        Me.btnStart.TabIndex = 8
        Me.btnStart.Text = "Start  Polling"
        '
        'btnStop
        '
        Me.btnStop.Location = New System.Drawing.Point(96, 440)
        Me.btnStop.Name = "btnStop"
        Me.btnStop.Size = New System.Drawing.Size(64, 32)
        Me.btnStop.TabIndex = 9
        Me.btnStop.Text = "Stop  Polling"
        '
        'tabConfig
        '
        Me.tabConfig.Controls.Add(Me.tabRouter)
        Me.tabConfig.Controls.Add(Me.tabEMail)
        Me.tabConfig.Controls.Add(Me.tabFTP)
        Me.tabConfig.Location = New System.Drawing.Point(8, 8)
        Me.tabConfig.Name = "tabConfig"
        Me.tabConfig.SelectedIndex = 0
        Me.tabConfig.Size = New System.Drawing.Size(584, 416)
        Me.tabConfig.TabIndex = 10
        '
        'tabRouter
        '
        Me.tabRouter.Controls.Add(Me.grpRouterConnection)
        Me.tabRouter.Controls.Add(Me.grpRouterTest)
        Me.tabRouter.Controls.Add(Me.grpRouterOther)
        Me.tabRouter.Location = New System.Drawing.Point(4, 22)
        Me.tabRouter.Name = "tabRouter"
        Me.tabRouter.Size = New System.Drawing.Size(576, 390)
        Me.tabRouter.TabIndex = 0
        Me.tabRouter.Text = "Router Configuration"
        '
        'grpRouterTest
        '
        Me.grpRouterTest.Controls.Add(Me.lblSelectIPDesc)
        Me.grpRouterTest.Controls.Add(Me.txtRouterHTMLSource)
        Me.grpRouterTest.Controls.Add(Me.btnTestRouterConnection)
        Me.grpRouterTest.Controls.Add(Me.btnGetWANIPPosition)
        Me.grpRouterTest.Location = New System.Drawing.Point(8, 152)
        Me.grpRouterTest.Name = "grpRouterTest"
        Me.grpRouterTest.Size = New System.Drawing.Size(552, 144)
        Me.grpRouterTest.TabIndex = 12
        Me.grpRouterTest.TabStop = False
        Me.grpRouterTest.Text = "Test Connection"
        '
        'lblSelectIPDesc
        '
        Me.lblSelectIPDesc.Location = New System.Drawing.Point(104, 16)
        Me.lblSelectIPDesc.Name = "lblSelectIPDesc"
        Me.lblSelectIPDesc.Size = New System.Drawing.Size(440, 16)
        Me.lblSelectIPDesc.TabIndex = 10
        Me.lblSelectIPDesc.Text = "(Click ""Get Source. Find and select the WAN IP address. Click ""Save Position"")"
        '
        'txtRouterHTMLSource
        '
        Me.txtRouterHTMLSource.BackColor = System.Drawing.SystemColors.Window
        Me.txtRouterHTMLSource.Font = New System.Drawing.Font("Courier New", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtRouterHTMLSource.Location = New System.Drawing.Point(80, 32)
        Me.txtRouterHTMLSource.Multiline = True
        Me.txtRouterHTMLSource.Name = "txtRouterHTMLSource"
        Me.txtRouterHTMLSource.ReadOnly = True
        Me.txtRouterHTMLSource.ScrollBars = System.Windows.Forms.ScrollBars.Both
        Me.txtRouterHTMLSource.Size = New System.Drawing.Size(464, 88)
        Me.txtRouterHTMLSource.TabIndex = 10
        Me.txtRouterHTMLSource.Text = ""
        '
        'btnTestRouterConnection
        '
        Me.btnTestRouterConnection.Location = New System.Drawing.Point(8, 32)
        Me.btnTestRouterConnection.Name = "btnTestRouterConnection"
        Me.btnTestRouterConnection.Size = New System.Drawing.Size(64, 32)
        Me.btnTestRouterConnection.TabIndex = 8
        Me.btnTestRouterConnection.Text = "Get Source"
        '
        'btnGetWANIPPosition
        '
        Me.btnGetWANIPPosition.Location = New System.Drawing.Point(8, 72)
        Me.btnGetWANIPPosition.Name = "btnGetWANIPPosition"
        Me.btnGetWANIPPosition.Size = New System.Drawing.Size(64, 32)
        Me.btnGetWANIPPosition.TabIndex = 12
        Me.btnGetWANIPPosition.Text = "Save Position"
        '
        'grpRouterOther
        '
        Me.grpRouterOther.Controls.Add(Me.chkAutoPoll)
        Me.grpRouterOther.Controls.Add(Me.lblAutoPollDesc)
        Me.grpRouterOther.Controls.Add(Me.lblRouterPollingInterval)
        Me.grpRouterOther.Controls.Add(Me.txtRouterPollingInterval)
        Me.grpRouterOther.Controls.Add(Me.lblRouterPollingIntervalDesc)
        Me.grpRouterOther.Location = New System.Drawing.Point(8, 304)
        Me.grpRouterOther.Name = "grpRouterOther"
        Me.grpRouterOther.Size = New System.Drawing.Size(552, 80)
        Me.grpRouterOther.TabIndex = 8
        Me.grpRouterOther.TabStop = False
        Me.grpRouterOther.Text = "Router Polling Configuration"
        '
        'chkAutoPoll
        '
        Me.chkAutoPoll.Location = New System.Drawing.Point(8, 48)
        Me.chkAutoPoll.Name = "chkAutoPoll"
        Me.chkAutoPoll.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.chkAutoPoll.Size = New System.Drawing.Size(106, 24)
        Me.chkAutoPoll.TabIndex = 16
        Me.chkAutoPoll.Text = ": Auto Poll"
        Me.chkAutoPoll.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblAutoPollDesc
        '
        Me.lblAutoPollDesc.Location = New System.Drawing.Point(136, 52)
        Me.lblAutoPollDesc.Name = "lblAutoPollDesc"
        Me.lblAutoPollDesc.Size = New System.Drawing.Size(392, 16)
        Me.lblAutoPollDesc.TabIndex = 13
        Me.lblAutoPollDesc.Text = "Check this to enable the program to start automatic polling when executed."
        '
        'lblRouterPollingInterval
        '
        Me.lblRouterPollingInterval.Location = New System.Drawing.Point(8, 24)
        Me.lblRouterPollingInterval.Name = "lblRouterPollingInterval"
        Me.lblRouterPollingInterval.Size = New System.Drawing.Size(88, 16)
        Me.lblRouterPollingInterval.TabIndex = 9
        Me.lblRouterPollingInterval.Text = "Polling Interval :"
        '
        'txtRouterPollingInterval
        '
        Me.txtRouterPollingInterval.Location = New System.Drawing.Point(96, 22)
        Me.txtRouterPollingInterval.Name = "txtRouterPollingInterval"
        Me.txtRouterPollingInterval.Size = New System.Drawing.Size(24, 20)
        Me.txtRouterPollingInterval.TabIndex = 14
        Me.txtRouterPollingInterval.Text = ""
        '
        'lblRouterPollingIntervalDesc
        '
        Me.lblRouterPollingIntervalDesc.Location = New System.Drawing.Point(136, 24)
        Me.lblRouterPollingIntervalDesc.Name = "lblRouterPollingIntervalDesc"
        Me.lblRouterPollingIntervalDesc.Size = New System.Drawing.Size(392, 16)
        Me.lblRouterPollingIntervalDesc.TabIndex = 12
        Me.lblRouterPollingIntervalDesc.Text = "Interval, in minutes, to poll the router for a WAN IP address change."
        '
        'tabEMail
        '
        Me.tabEMail.Controls.Add(Me.chkUseMail)
        Me.tabEMail.Controls.Add(Me.grpSMTP)
        Me.tabEMail.Location = New System.Drawing.Point(4, 22)
        Me.tabEMail.Name = "tabEMail"
        Me.tabEMail.Size = New System.Drawing.Size(576, 390)
        Me.tabEMail.TabIndex = 2
        Me.tabEMail.Text = "E-Mail Configuration"
        '
        'chkUseMail
        '
        Me.chkUseMail.Location = New System.Drawing.Point(8, 344)
        Me.chkUseMail.Name = "chkUseMail"
        Me.chkUseMail.Size = New System.Drawing.Size(368, 24)
        Me.chkUseMail.TabIndex = 10
        Me.chkUseMail.Text = "Use E-Mail (Check this to have WAN IP changes sent via e-mail.)"
        '
        'grpSMTP
        '
        Me.grpSMTP.Controls.Add(Me.lblSMTPPasswordDescription)
        Me.grpSMTP.Controls.Add(Me.lblSMTPUserIDDescription)
        Me.grpSMTP.Controls.Add(Me.lblSMTPPassword)
        Me.grpSMTP.Controls.Add(Me.txtSMTPPassword)
        Me.grpSMTP.Controls.Add(Me.lblSMTPUserID)
        Me.grpSMTP.Controls.Add(Me.txtSMTPUserID)
        Me.grpSMTP.Controls.Add(Me.btnTestEMail)
        Me.grpSMTP.Controls.Add(Me.lblMailBodyDesc)
        Me.grpSMTP.Controls.Add(Me.lblMailBody)
        Me.grpSMTP.Controls.Add(Me.txtMailBody)
        Me.grpSMTP.Controls.Add(Me.lblMailSubjectDesc)
        Me.grpSMTP.Controls.Add(Me.lblMailSubject)
        Me.grpSMTP.Controls.Add(Me.txtMailSubject)
        Me.grpSMTP.Controls.Add(Me.lblMailFromDesc)
        Me.grpSMTP.Controls.Add(Me.lblMailToDesc)
        Me.grpSMTP.Controls.Add(Me.lblSMTPServerDesc)
        Me.grpSMTP.Controls.Add(Me.lblMailFrom)
        Me.grpSMTP.Controls.Add(Me.txtMailFrom)
        Me.grpSMTP.Controls.Add(Me.lblMailTo)
        Me.grpSMTP.Controls.Add(Me.txtMailTo)
        Me.grpSMTP.Controls.Add(Me.lblSMTPServer)
        Me.grpSMTP.Controls.Add(Me.txtSMTPServer)
        Me.grpSMTP.Location = New System.Drawing.Point(8, 8)
        Me.grpSMTP.Name = "grpSMTP"
        Me.grpSMTP.Size = New System.Drawing.Size(552, 328)
        Me.grpSMTP.TabIndex = 9
        Me.grpSMTP.TabStop = False
        Me.grpSMTP.Text = "SMTP Configuration"
        '
        'lblSMTPPasswordDescription
        '
        Me.lblSMTPPasswordDescription.Location = New System.Drawing.Point(392, 88)
        Me.lblSMTPPasswordDescription.Name = "lblSMTPPasswordDescription"
        Me.lblSMTPPasswordDescription.Size = New System.Drawing.Size(152, 24)
        Me.lblSMTPPasswordDescription.TabIndex = 23
        Me.lblSMTPPasswordDescription.Text = "Password if your Server requires authentication"
        '
        'lblSMTPUserIDDescription
        '
        Me.lblSMTPUserIDDescription.Location = New System.Drawing.Point(392, 56)
        Me.lblSMTPUserIDDescription.Name = "lblSMTPUserIDDescription"
        Me.lblSMTPUserIDDescription.Size = New System.Drawing.Size(152, 24)
        Me.lblSMTPUserIDDescription.TabIndex = 22
        Me.lblSMTPUserIDDescription.Text = "User ID if your Server requires authentication"
        '
        'lblSMTPPassword
        '
        Me.lblSMTPPassword.Location = New System.Drawing.Point(8, 88)
        Me.lblSMTPPassword.Name = "lblSMTPPassword"
        Me.lblSMTPPassword.Size = New System.Drawing.Size(64, 23)
        Me.lblSMTPPassword.TabIndex = 21
        Me.lblSMTPPassword.Text = "Password :"
        '
        'txtSMTPPassword
        '
        Me.txtSMTPPassword.Location = New System.Drawing.Point(80, 88)
        Me.txtSMTPPassword.Name = "txtSMTPPassword"
        Me.txtSMTPPassword.PasswordChar = "*"c
        Me.txtSMTPPassword.Size = New System.Drawing.Size(304, 20)
        Me.txtSMTPPassword.TabIndex = 3
        Me.txtSMTPPassword.Text = ""
        '
        'lblSMTPUserID
        '
        Me.lblSMTPUserID.Location = New System.Drawing.Point(8, 56)
        Me.lblSMTPUserID.Name = "lblSMTPUserID"
        Me.lblSMTPUserID.Size = New System.Drawing.Size(64, 23)
        Me.lblSMTPUserID.TabIndex = 19
        Me.lblSMTPUserID.Text = "User ID :"
        '
        'txtSMTPUserID
        '
        Me.txtSMTPUserID.Location = New System.Drawing.Point(80, 56)
        Me.txtSMTPUserID.Name = "txtSMTPUserID"
        Me.txtSMTPUserID.Size = New System.Drawing.Size(304, 20)
        Me.txtSMTPUserID.TabIndex = 2
        Me.txtSMTPUserID.Text = ""
        '
        'btnTestEMail
        '
        Me.btnTestEMail.Location = New System.Drawing.Point(8, 288)
        Me.btnTestEMail.Name = "btnTestEMail"
        Me.btnTestEMail.Size = New System.Drawing.Size(64, 32)
        Me.btnTestEMail.TabIndex = 12
        Me.btnTestEMail.Text = "Test        E-Mail"
        '
        'lblMailBodyDesc
        '
        Me.lblMailBodyDesc.Location = New System.Drawing.Point(392, 216)
        Me.lblMailBodyDesc.Name = "lblMailBodyDesc"
        Me.lblMailBodyDesc.Size = New System.Drawing.Size(152, 56)
        Me.lblMailBodyDesc.TabIndex = 17
        Me.lblMailBodyDesc.Text = "Body of E-Mail. Note that the 1st line of the e-mail will contain the new WAN IP A" & _
        "ddress automatically."
        '
        'lblMailBody
        '
        Me.lblMailBody.Location = New System.Drawing.Point(8, 216)
        Me.lblMailBody.Name = "lblMailBody"
        Me.lblMailBody.Size = New System.Drawing.Size(64, 23)
        Me.lblMailBody.TabIndex = 15
        Me.lblMailBody.Text = "Body :"
        '
        'txtMailBody
        '
        Me.txtMailBody.Location = New System.Drawing.Point(80, 216)
        Me.txtMailBody.Multiline = True
        Me.txtMailBody.Name = "txtMailBody"
        Me.txtMailBody.PasswordChar = "*"c
        Me.txtMailBody.ScrollBars = System.Windows.Forms.ScrollBars.Both
        Me.txtMailBody.Size = New System.Drawing.Size(304, 64)
        Me.txtMailBody.TabIndex = 10
        Me.txtMailBody.Text = ""
        '
        'lblMailSubjectDesc
        '
        Me.lblMailSubjectDesc.Location = New System.Drawing.Point(392, 184)
        Me.lblMailSubjectDesc.Name = "lblMailSubjectDesc"
        Me.lblMailSubjectDesc.Size = New System.Drawing.Size(152, 24)
        Me.lblMailSubjectDesc.TabIndex = 14
        Me.lblMailSubjectDesc.Text = "Subject of E-Mail."
        '
        'lblMailSubject
        '
        Me.lblMailSubject.Location = New System.Drawing.Point(8, 184)
        Me.lblMailSubject.Name = "lblMailSubject"
        Me.lblMailSubject.Size = New System.Drawing.Size(64, 23)
        Me.lblMailSubject.TabIndex = 12
        Me.lblMailSubject.Text = "Subject :"
        '
        'txtMailSubject
        '
        Me.txtMailSubject.Location = New System.Drawing.Point(80, 184)
        Me.txtMailSubject.Name = "txtMailSubject"
        Me.txtMailSubject.Size = New System.Drawing.Size(304, 20)
        Me.txtMailSubject.TabIndex = 8
        Me.txtMailSubject.Text = ""
        '
        'lblMailFromDesc
        '
        Me.lblMailFromDesc.Location = New System.Drawing.Point(392, 152)
        Me.lblMailFromDesc.Name = "lblMailFromDesc"
        Me.lblMailFromDesc.Size = New System.Drawing.Size(152, 24)
        Me.lblMailFromDesc.TabIndex = 11
        Me.lblMailFromDesc.Text = "E-Mail address mail is sent from."
        '
        'lblMailToDesc
        '
        Me.lblMailToDesc.Location = New System.Drawing.Point(392, 120)
        Me.lblMailToDesc.Name = "lblMailToDesc"
        Me.lblMailToDesc.Size = New System.Drawing.Size(152, 24)
        Me.lblMailToDesc.TabIndex = 10
        Me.lblMailToDesc.Text = "E-Mail address to send mail to."
        '
        'lblSMTPServerDesc
        '
        Me.lblSMTPServerDesc.Location = New System.Drawing.Point(392, 24)
        Me.lblSMTPServerDesc.Name = "lblSMTPServerDesc"
        Me.lblSMTPServerDesc.Size = New System.Drawing.Size(152, 32)
        Me.lblSMTPServerDesc.TabIndex = 9
        Me.lblSMTPServerDesc.Text = "IP or Name of SMTP server to send e-mail through."
        '
        'lblMailFrom
        '
        Me.lblMailFrom.Location = New System.Drawing.Point(8, 152)
        Me.lblMailFrom.Name = "lblMailFrom"
        Me.lblMailFrom.Size = New System.Drawing.Size(64, 23)
        Me.lblMailFrom.TabIndex = 7
        Me.lblMailFrom.Text = "Mail From :"
        '
        'txtMailFrom
        '
        Me.txtMailFrom.Location = New System.Drawing.Point(80, 152)
        Me.txtMailFrom.Name = "txtMailFrom"
        Me.txtMailFrom.Size = New System.Drawing.Size(304, 20)
        Me.txtMailFrom.TabIndex = 6
        Me.txtMailFrom.Text = ""
        '
        'lblMailTo
        '
        Me.lblMailTo.Location = New System.Drawing.Point(8, 120)
        Me.lblMailTo.Name = "lblMailTo"
        Me.lblMailTo.Size = New System.Drawing.Size(64, 23)
        Me.lblMailTo.TabIndex = 5
        Me.lblMailTo.Text = "Mail To :"
        '
        'txtMailTo
        '
        Me.txtMailTo.Location = New System.Drawing.Point(80, 120)
        Me.txtMailTo.Name = "txtMailTo"
        Me.txtMailTo.Size = New System.Drawing.Size(304, 20)
        Me.txtMailTo.TabIndex = 4
        Me.txtMailTo.Text = ""
        '
        'lblSMTPServer
        '
        Me.lblSMTPServer.Location = New System.Drawing.Point(8, 24)
        Me.lblSMTPServer.Name = "lblSMTPServer"
        Me.lblSMTPServer.Size = New System.Drawing.Size(64, 23)
        Me.lblSMTPServer.TabIndex = 3
        Me.lblSMTPServer.Text = "Server :"
        '
        'txtSMTPServer
        '
        Me.txtSMTPServer.Location = New System.Drawing.Point(80, 24)
        Me.txtSMTPServer.Name = "txtSMTPServer"
        Me.txtSMTPServer.Size = New System.Drawing.Size(304, 20)
        Me.txtSMTPServer.TabIndex = 1
        Me.txtSMTPServer.Text = ""
        '
        'tabFTP
        '
        Me.tabFTP.Controls.Add(Me.chkUseFTP)
        Me.tabFTP.Controls.Add(Me.GroupBox1)
        Me.tabFTP.Controls.Add(Me.grpFTPOther)
        Me.tabFTP.Location = New System.Drawing.Point(4, 22)
        Me.tabFTP.Name = "tabFTP"
        Me.tabFTP.Size = New System.Drawing.Size(576, 390)
        Me.tabFTP.TabIndex = 1
        Me.tabFTP.Text = "FTP Configuration"
        '
        'chkUseFTP
        '
        Me.chkUseFTP.Location = New System.Drawing.Point(8, 336)
        Me.chkUseFTP.Name = "chkUseFTP"
        Me.chkUseFTP.Size = New System.Drawing.Size(336, 24)
        Me.chkUseFTP.TabIndex = 18
        Me.chkUseFTP.Text = "Use FTP (Check this to have WAN IP changes sent via FTP.)"
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.Label1)
        Me.GroupBox1.Controls.Add(Me.Label2)
        Me.GroupBox1.Controls.Add(Me.lblFTPURLDesc)
        Me.GroupBox1.Controls.Add(Me.lblFTPPW)
        Me.GroupBox1.Controls.Add(Me.txtFTPPW)
        Me.GroupBox1.Controls.Add(Me.lblFTPUserID)
        Me.GroupBox1.Controls.Add(Me.txtFTPUserID)
        Me.GroupBox1.Controls.Add(Me.lblFTPURL)
        Me.GroupBox1.Controls.Add(Me.txtFTPURL)
        Me.GroupBox1.Location = New System.Drawing.Point(8, 8)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(552, 136)
        Me.GroupBox1.TabIndex = 8
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Connection"
        '
        'Label1
        '
        Me.Label1.Location = New System.Drawing.Point(392, 104)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(152, 24)
        Me.Label1.TabIndex = 11
        Me.Label1.Text = "Password to log into FTP server"
        '
        'Label2
        '
        Me.Label2.Location = New System.Drawing.Point(392, 64)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(152, 24)
        Me.Label2.TabIndex = 10
        Me.Label2.Text = "User ID to log into FTP server"
        '
        'lblFTPURLDesc
        '
        Me.lblFTPURLDesc.Location = New System.Drawing.Point(392, 24)
        Me.lblFTPURLDesc.Name = "lblFTPURLDesc"
        Me.lblFTPURLDesc.Size = New System.Drawing.Size(152, 32)
        Me.lblFTPURLDesc.TabIndex = 9
        Me.lblFTPURLDesc.Text = "URL of FTP server to upload file to."
        '
        'lblFTPPW
        '
        Me.lblFTPPW.Location = New System.Drawing.Point(8, 104)
        Me.lblFTPPW.Name = "lblFTPPW"
        Me.lblFTPPW.Size = New System.Drawing.Size(64, 23)
        Me.lblFTPPW.TabIndex = 7
        Me.lblFTPPW.Text = "Password :"
        '
        'txtFTPPW
        '
        Me.txtFTPPW.Location = New System.Drawing.Point(80, 104)
        Me.txtFTPPW.Name = "txtFTPPW"
        Me.txtFTPPW.PasswordChar = "*"c
        Me.txtFTPPW.Size = New System.Drawing.Size(304, 20)
        Me.txtFTPPW.TabIndex = 6
        Me.txtFTPPW.Text = ""
        '
        'lblFTPUserID
        '
        Me.lblFTPUserID.Location = New System.Drawing.Point(8, 64)
        Me.lblFTPUserID.Name = "lblFTPUserID"
        Me.lblFTPUserID.Size = New System.Drawing.Size(64, 23)
        Me.lblFTPUserID.TabIndex = 5
        Me.lblFTPUserID.Text = "User ID :"
        '
        'txtFTPUserID
        '
        Me.txtFTPUserID.Location = New System.Drawing.Point(80, 64)
        Me.txtFTPUserID.Name = "txtFTPUserID"
        Me.txtFTPUserID.Size = New System.Drawing.Size(304, 20)
        Me.txtFTPUserID.TabIndex = 4
        Me.txtFTPUserID.Text = ""
        '
        'lblFTPURL
        '
        Me.lblFTPURL.Location = New System.Drawing.Point(8, 24)
        Me.lblFTPURL.Name = "lblFTPURL"
        Me.lblFTPURL.Size = New System.Drawing.Size(64, 23)
        Me.lblFTPURL.TabIndex = 3
        Me.lblFTPURL.Text = "URL :"
        '
        'txtFTPURL
        '
        Me.txtFTPURL.Location = New System.Drawing.Point(80, 24)
        Me.txtFTPURL.Name = "txtFTPURL"
        Me.txtFTPURL.Size = New System.Drawing.Size(304, 20)
        Me.txtFTPURL.TabIndex = 2
        Me.txtFTPURL.Text = ""
        '
        'grpFTPOther
        '
        Me.grpFTPOther.Controls.Add(Me.Label3)
        Me.grpFTPOther.Controls.Add(Me.txtFTPUploadFileSource)
        Me.grpFTPOther.Controls.Add(Me.btnFTPGetUploadFileSource)
        Me.grpFTPOther.Controls.Add(Me.btnFTPGetUploadFileIPPosition)
        Me.grpFTPOther.Controls.Add(Me.btnSelectUploadFile)
        Me.grpFTPOther.Controls.Add(Me.Label5)
        Me.grpFTPOther.Controls.Add(Me.lblFTPUploadFile)
        Me.grpFTPOther.Controls.Add(Me.txtFTPUploadFile)
        Me.grpFTPOther.Location = New System.Drawing.Point(8, 152)
        Me.grpFTPOther.Name = "grpFTPOther"
        Me.grpFTPOther.Size = New System.Drawing.Size(552, 176)
        Me.grpFTPOther.TabIndex = 9
        Me.grpFTPOther.TabStop = False
        Me.grpFTPOther.Text = "FTP File Configuration"
        '
        'Label3
        '
        Me.Label3.Location = New System.Drawing.Point(104, 64)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(440, 16)
        Me.Label3.TabIndex = 14
        Me.Label3.Text = "(Click ""Get Source. Find and select the WAN IP address. Click ""Save Position"")"
        '
        'txtFTPUploadFileSource
        '
        Me.txtFTPUploadFileSource.BackColor = System.Drawing.SystemColors.Window
        Me.txtFTPUploadFileSource.Font = New System.Drawing.Font("Courier New", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtFTPUploadFileSource.Location = New System.Drawing.Point(80, 80)
        Me.txtFTPUploadFileSource.Multiline = True
        Me.txtFTPUploadFileSource.Name = "txtFTPUploadFileSource"
        Me.txtFTPUploadFileSource.ReadOnly = True
        Me.txtFTPUploadFileSource.ScrollBars = System.Windows.Forms.ScrollBars.Both
        Me.txtFTPUploadFileSource.Size = New System.Drawing.Size(464, 88)
        Me.txtFTPUploadFileSource.TabIndex = 14
        Me.txtFTPUploadFileSource.Text = ""
        '
        'btnFTPGetUploadFileSource
        '
        Me.btnFTPGetUploadFileSource.Location = New System.Drawing.Point(8, 80)
        Me.btnFTPGetUploadFileSource.Name = "btnFTPGetUploadFileSource"
        Me.btnFTPGetUploadFileSource.Size = New System.Drawing.Size(64, 32)
        Me.btnFTPGetUploadFileSource.TabIndex = 12
        Me.btnFTPGetUploadFileSource.Text = "Get Source"
        '
        'btnFTPGetUploadFileIPPosition
        '
        Me.btnFTPGetUploadFileIPPosition.Location = New System.Drawing.Point(8, 120)
        Me.btnFTPGetUploadFileIPPosition.Name = "btnFTPGetUploadFileIPPosition"
        Me.btnFTPGetUploadFileIPPosition.Size = New System.Drawing.Size(64, 32)
        Me.btnFTPGetUploadFileIPPosition.TabIndex = 16
        Me.btnFTPGetUploadFileIPPosition.Text = "Save Position"
        '
        'btnSelectUploadFile
        '
        Me.btnSelectUploadFile.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnSelectUploadFile.Location = New System.Drawing.Point(368, 30)
        Me.btnSelectUploadFile.Name = "btnSelectUploadFile"
        Me.btnSelectUploadFile.Size = New System.Drawing.Size(22, 20)
        Me.btnSelectUploadFile.TabIndex = 10
        Me.btnSelectUploadFile.Text = "..."
        Me.btnSelectUploadFile.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label5
        '
        Me.Label5.Location = New System.Drawing.Point(400, 24)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(144, 32)
        Me.Label5.TabIndex = 9
        Me.Label5.Text = "Full path and filename of file to upload to FTP server"
        '
        'lblFTPUploadFile
        '
        Me.lblFTPUploadFile.Location = New System.Drawing.Point(8, 31)
        Me.lblFTPUploadFile.Name = "lblFTPUploadFile"
        Me.lblFTPUploadFile.Size = New System.Drawing.Size(72, 19)
        Me.lblFTPUploadFile.TabIndex = 3
        Me.lblFTPUploadFile.Text = "Upload File :"
        '
        'txtFTPUploadFile
        '
        Me.txtFTPUploadFile.Location = New System.Drawing.Point(80, 30)
        Me.txtFTPUploadFile.Name = "txtFTPUploadFile"
        Me.txtFTPUploadFile.Size = New System.Drawing.Size(288, 20)
        Me.txtFTPUploadFile.TabIndex = 8
        Me.txtFTPUploadFile.Text = ""
        '
        'btnSaveChanges
        '
        Me.btnSaveChanges.Location = New System.Drawing.Point(272, 440)
        Me.btnSaveChanges.Name = "btnSaveChanges"
        Me.btnSaveChanges.Size = New System.Drawing.Size(64, 32)
        Me.btnSaveChanges.TabIndex = 11
        Me.btnSaveChanges.Text = "Save Changes"
        '
        'lblCurrentIPLabel
        '
        Me.lblCurrentIPLabel.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblCurrentIPLabel.ForeColor = System.Drawing.SystemColors.HotTrack
        Me.lblCurrentIPLabel.Location = New System.Drawing.Point(344, 456)
        Me.lblCurrentIPLabel.Name = "lblCurrentIPLabel"
        Me.lblCurrentIPLabel.Size = New System.Drawing.Size(120, 23)
        Me.lblCurrentIPLabel.TabIndex = 12
        Me.lblCurrentIPLabel.Text = "Current WAN IP :"
        '
        'lblCurrentIP
        '
        Me.lblCurrentIP.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblCurrentIP.ForeColor = System.Drawing.SystemColors.HotTrack
        Me.lblCurrentIP.Location = New System.Drawing.Point(472, 456)
        Me.lblCurrentIP.Name = "lblCurrentIP"
        Me.lblCurrentIP.Size = New System.Drawing.Size(120, 23)
        Me.lblCurrentIP.TabIndex = 13
        Me.lblCurrentIP.Text = "000.000.000.000"
        '
        'btnGetIPNow
        '
        Me.btnGetIPNow.Location = New System.Drawing.Point(184, 440)
        Me.btnGetIPNow.Name = "btnGetIPNow"
        Me.btnGetIPNow.Size = New System.Drawing.Size(64, 32)
        Me.btnGetIPNow.TabIndex = 14
        Me.btnGetIPNow.Text = "Poll        Now"
        '
        'MainMenu1
        '
        Me.MainMenu1.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.MenuItem1})
        '
        'MenuItem1
        '
        Me.MenuItem1.Index = 0
        Me.MenuItem1.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.miAbout})
        Me.MenuItem1.Text = "&Help"
        '
        'miAbout
        '
        Me.miAbout.Index = 0
        Me.miAbout.Text = "&About..."
        '
        'pbCountdown
        '
        Me.pbCountdown.Location = New System.Drawing.Point(472, 432)
        Me.pbCountdown.Name = "pbCountdown"
        Me.pbCountdown.Size = New System.Drawing.Size(120, 16)
        Me.pbCountdown.TabIndex = 16
        '
        'lblCountdown
        '
        Me.lblCountdown.Location = New System.Drawing.Point(344, 432)
        Me.lblCountdown.Name = "lblCountdown"
        Me.lblCountdown.Size = New System.Drawing.Size(128, 16)
        Me.lblCountdown.TabIndex = 17
        Me.lblCountdown.Text = "Countdown to next poll :"
        '
        'ProgressTimer
        '
        Me.ProgressTimer.Interval = 3000
        '
        'txtStatus
        '
        Me.txtStatus.BackColor = System.Drawing.SystemColors.ScrollBar
        Me.txtStatus.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtStatus.Location = New System.Drawing.Point(0, 480)
        Me.txtStatus.Name = "txtStatus"
        Me.txtStatus.ReadOnly = True
        Me.txtStatus.Size = New System.Drawing.Size(600, 20)
        Me.txtStatus.TabIndex = 19
        Me.txtStatus.Text = ""
        '
        'frmMain
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.ClientSize = New System.Drawing.Size(600, 499)
        Me.Controls.Add(Me.lblCountdown)
        Me.Controls.Add(Me.pbCountdown)
        Me.Controls.Add(Me.btnGetIPNow)
        Me.Controls.Add(Me.lblCurrentIP)
        Me.Controls.Add(Me.lblCurrentIPLabel)
        Me.Controls.Add(Me.btnSaveChanges)
        Me.Controls.Add(Me.tabConfig)
        Me.Controls.Add(Me.btnStop)
        Me.Controls.Add(Me.btnStart)
        Me.Controls.Add(Me.txtStatus)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.MaximizeBox = False
        Me.Menu = Me.MainMenu1
        Me.Name = MODULE_NAME
        Me.Text = "WWIP - Watch WAN IP"
        Me.grpRouterConnection.ResumeLayout(False)
        Me.tabConfig.ResumeLayout(False)
        Me.tabRouter.ResumeLayout(False)
        Me.grpRouterTest.ResumeLayout(False)
        Me.grpRouterOther.ResumeLayout(False)
        Me.tabEMail.ResumeLayout(False)
        Me.grpSMTP.ResumeLayout(False)
        Me.tabFTP.ResumeLayout(False)
        Me.GroupBox1.ResumeLayout(False)
        Me.grpFTPOther.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents btnTestRouterConnection As System.Windows.Forms.Button
    Friend WithEvents btnGetIPNow As System.Windows.Forms.Button
    Friend WithEvents MainMenu1 As System.Windows.Forms.MainMenu
    Friend WithEvents MenuItem1 As System.Windows.Forms.MenuItem
    Friend WithEvents grpRouterTest As System.Windows.Forms.GroupBox
    Friend WithEvents NotifyIcon As System.Windows.Forms.NotifyIcon
    Friend WithEvents txtRouterURL As System.Windows.Forms.TextBox
    Friend WithEvents lblRouterURL As System.Windows.Forms.Label
    Friend WithEvents lblRouterUserID As System.Windows.Forms.Label
    Friend WithEvents lblRouterPollingIntervalDesc As System.Windows.Forms.Label
    Friend WithEvents lblRouterPollingInterval As System.Windows.Forms.Label
    Friend WithEvents grpRouterOther As System.Windows.Forms.GroupBox
    Friend WithEvents grpFTPOther As System.Windows.Forms.GroupBox
    Friend WithEvents btnSaveChanges As System.Windows.Forms.Button
    Friend WithEvents lblFTPUploadFile As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents txtFTPURL As System.Windows.Forms.TextBox
    Friend WithEvents lblFTPURL As System.Windows.Forms.Label
    Friend WithEvents txtFTPUserID As System.Windows.Forms.TextBox
    Friend WithEvents txtRouterUserID As System.Windows.Forms.TextBox
    Friend WithEvents lblFTPUserID As System.Windows.Forms.Label
    Friend WithEvents txtFTPPW As System.Windows.Forms.TextBox
    Friend WithEvents lblFTPPW As System.Windows.Forms.Label
    Friend WithEvents lblFTPURLDesc As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents tabFTP As System.Windows.Forms.TabPage
    Friend WithEvents tabConfig As System.Windows.Forms.TabControl
    Friend WithEvents grpRouterConnection As System.Windows.Forms.GroupBox
    Friend WithEvents miAbout As System.Windows.Forms.MenuItem
    Friend WithEvents btnStop As System.Windows.Forms.Button
    Friend WithEvents lblRouterPW As System.Windows.Forms.Label
    Friend WithEvents btnStart As System.Windows.Forms.Button
    Friend WithEvents txtRouterPW As System.Windows.Forms.TextBox
    Friend WithEvents lblRouterPWDesc As System.Windows.Forms.Label
    Friend WithEvents lblMailFromDesc As System.Windows.Forms.Label
    Friend WithEvents lblRouterUserIDDesc As System.Windows.Forms.Label
    Friend WithEvents lblRouterURLDesc As System.Windows.Forms.Label
    Friend WithEvents txtRouterPollingInterval As System.Windows.Forms.TextBox
    Friend WithEvents txtFTPUploadFile As System.Windows.Forms.TextBox
    Friend WithEvents OpenFileDialog1 As System.Windows.Forms.OpenFileDialog
    Friend WithEvents btnSelectUploadFile As System.Windows.Forms.Button
    Friend WithEvents btnGetWANIPPosition As System.Windows.Forms.Button
    Friend WithEvents txtRouterHTMLSource As System.Windows.Forms.TextBox
    Friend WithEvents lblSelectIPDesc As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents txtFTPUploadFileSource As System.Windows.Forms.TextBox
    Friend WithEvents btnFTPGetUploadFileSource As System.Windows.Forms.Button
    Friend WithEvents btnFTPGetUploadFileIPPosition As System.Windows.Forms.Button
    Friend WithEvents PollTimer As System.Windows.Forms.Timer
    Friend WithEvents lblAutoPollDesc As System.Windows.Forms.Label
    Friend WithEvents chkAutoPoll As System.Windows.Forms.CheckBox
    Friend WithEvents lblMailToDesc As System.Windows.Forms.Label
    Friend WithEvents lblSMTPServerDesc As System.Windows.Forms.Label
    Friend WithEvents lblMailFrom As System.Windows.Forms.Label
    Friend WithEvents pbCountdown As System.Windows.Forms.ProgressBar
    Friend WithEvents txtMailFrom As System.Windows.Forms.TextBox
    Friend WithEvents lblMailTo As System.Windows.Forms.Label
    Friend WithEvents lblCurrentIP As System.Windows.Forms.Label
    Friend WithEvents txtMailTo As System.Windows.Forms.TextBox
    Friend WithEvents lblSMTPServer As System.Windows.Forms.Label
    Friend WithEvents txtSMTPServer As System.Windows.Forms.TextBox
    Friend WithEvents lblMailSubjectDesc As System.Windows.Forms.Label
    Friend WithEvents lblMailSubject As System.Windows.Forms.Label
    Friend WithEvents txtMailSubject As System.Windows.Forms.TextBox
    Friend WithEvents lblMailBodyDesc As System.Windows.Forms.Label
    Friend WithEvents lblMailBody As System.Windows.Forms.Label
    Friend WithEvents txtMailBody As System.Windows.Forms.TextBox
    Friend WithEvents btnTestEMail As System.Windows.Forms.Button
    Friend WithEvents lblCountdown As System.Windows.Forms.Label
    Friend WithEvents chkUseMail As System.Windows.Forms.CheckBox
    Friend WithEvents lblCurrentIPLabel As System.Windows.Forms.Label
    Friend WithEvents chkUseFTP As System.Windows.Forms.CheckBox
    Friend WithEvents grpSMTP As System.Windows.Forms.GroupBox
    Friend WithEvents lblSMTPPasswordDescription As System.Windows.Forms.Label
    Friend WithEvents lblSMTPUserIDDescription As System.Windows.Forms.Label
    Friend WithEvents tabEMail As System.Windows.Forms.TabPage
    Friend WithEvents lblSMTPPassword As System.Windows.Forms.Label
    Friend WithEvents txtSMTPPassword As System.Windows.Forms.TextBox
    Friend WithEvents lblSMTPUserID As System.Windows.Forms.Label
    Friend WithEvents txtSMTPUserID As System.Windows.Forms.TextBox
    Friend WithEvents txtStatus As System.Windows.Forms.TextBox
    Friend WithEvents ProgressTimer As System.Windows.Forms.Timer
    Friend WithEvents tabRouter As System.Windows.Forms.TabPage

End Class
