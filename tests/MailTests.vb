''' <summary>
''' Tests of the Test E-mail button on the second settings tab, against a local SMTP debugging
''' server that logs each message it receives to /tmp/wwip-smtp.log, and against an address where
''' sending fails.
''' </summary>
Public Class MailTests
    Inherits FormTest

    <Fact>
    Public Sub TestEMailIsDeliveredWithTheLastAddressFirst()
        ' A unique subject picks this run's message out of a log that may hold earlier ones.
        Dim sSubject As String = "WWIP test " & Guid.NewGuid().ToString()
        Start("<SMTPServer>127.0.0.1</SMTPServer><MailTo>to@example.test</MailTo><MailFrom>from@example.test</MailFrom><MailSubject>" & sSubject & "</MailSubject><MailBody>Body text.</MailBody><LastIP>203.0.113.9</LastIP>")
        Ctl(Of TabControl)("tabConfig").SelectedIndex = 1
        Click("btnTestEMail")
        Assert.Equal("Test e-mail sent.", Status())
        Dim sLog As String = File.ReadAllText("/tmp/wwip-smtp.log")
        Dim sMessage As String = sLog.Substring(sLog.IndexOf("Subject: " & sSubject))
        ' The debugging server prints each line of the message as a Python bytes literal.
        Assert.Contains("b'WAN IP address changed to ""203.0.113.9"".'" & vbLf & "b'Body text.'", sMessage)
    End Sub

    <Fact>
    Public Sub AnUnreachableServerShowsTheErrorInRed()
        Start("<SMTPServer>127.0.0.2</SMTPServer><MailTo>to@example.test</MailTo><MailFrom>from@example.test</MailFrom>")
        Ctl(Of TabControl)("tabConfig").SelectedIndex = 1
        Click("btnTestEMail")
        ' The error comes from the button's handler and is shown in red in the status box.
        Assert.StartsWith("Error in frmMain : btnTestEMail_Click", Status())
        Assert.Equal(Color.Red, Ctl(Of TextBox)("txtStatus").ForeColor)
    End Sub

End Class
