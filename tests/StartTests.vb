''' <summary>
''' Tests that the window shows saved settings on start, and that edits saved with Save Changes come
''' back when the program starts again on the settings file it wrote.
''' </summary>
Public Class StartTests
    Inherits FormTest

    <Fact>
    Public Sub StartShowsSavedSettings()
        Start("<RouterURL>http://127.0.0.1:8080/Status.htm</RouterURL><PollingInterval>7</PollingInterval><FTPID>wwip</FTPID><MailTo>to@example.test</MailTo><UseMail>True</UseMail>")
        Assert.Equal("http://127.0.0.1:8080/Status.htm", Ctl(Of TextBox)("txtRouterURL").Text)
        Assert.Equal("7", Ctl(Of TextBox)("txtRouterPollingInterval").Text)
        Assert.Equal("wwip", Ctl(Of TextBox)("txtFTPUserID").Text)
        Assert.Equal("to@example.test", Ctl(Of TextBox)("txtMailTo").Text)
        Assert.True(Ctl(Of CheckBox)("chkUseMail").Checked)
        ' The settings are split over three tabs: router, mail and FTP.
        Assert.Equal(3, Ctl(Of TabControl)("tabConfig").TabPages.Count)
        Assert.Equal("", Status())
    End Sub

    <Fact>
    Public Sub SaveChangesKeepsEditedFieldsForTheNextStart()
        Start()
        ' With no settings file, the form shows this default router URL.
        Assert.Equal("http://192.168.1.1/Status.htm", Ctl(Of TextBox)("txtRouterURL").Text)
        Ctl(Of TextBox)("txtRouterURL").Text = "http://127.0.0.1:8080/Status.htm"
        Ctl(Of TextBox)("txtRouterPollingInterval").Text = "3"
        Ctl(Of TextBox)("txtSMTPServer").Text = "127.0.0.1"
        Ctl(Of CheckBox)("chkUseFTP").Checked = True
        ' Validation pushes the edited fields into the settings before the save.
        oForm.ValidateChildren()
        Click("btnSaveChanges")
        ' Dispose only hides the form, and Start with no settings leaves the saved file alone, so
        ' the new form reads what Save Changes wrote.
        Dispose()
        Start()
        Assert.Equal("http://127.0.0.1:8080/Status.htm", Ctl(Of TextBox)("txtRouterURL").Text)
        Assert.Equal("3", Ctl(Of TextBox)("txtRouterPollingInterval").Text)
        Assert.Equal("127.0.0.1", Ctl(Of TextBox)("txtSMTPServer").Text)
        Assert.True(Ctl(Of CheckBox)("chkUseFTP").Checked)
    End Sub

End Class
