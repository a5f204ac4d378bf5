''' <summary>
''' These tests cover the FTP side of the program: the upload file is chosen on the third settings
''' tab, the window around its address is saved, and polling a new address writes that address into
''' the file and sends it to the local FTP server, whose folder is FTP_DIR. The constructor
''' recreates the upload file and deletes any earlier upload, so each test starts with the old
''' address in the file and nothing on the server, and a missing upload is meaningful.
''' </summary>
Public Class FTPTests
    Inherits FormTest

    Private Const FTP_DIR As String = "/tmp/wwip-ftp/"
    Private ReadOnly sUploadFile As String = Path.Combine(Path.GetTempPath(), "wwip-test-upload.htm")

    Public Sub New()
        File.WriteAllText(sUploadFile, "<p>My IP: 203.0.113.7</p><p>Again: 203.0.113.7</p>")
        File.Delete(FTP_DIR & "wwip-test-upload.htm")
    End Sub

    ''' <summary>Upload file and FTP settings, with the window of the file's address as Save Position leaves it.</summary>
    Private Function FTPSettings(ByVal sPassword As String) As String
        ' Position 5 and length 21 are what Save Position leaves after selecting the address: it
        ' starts at 10 and is 11 long in the upload file, and widening by five on each side gives
        ' 10 − 5 = 5 and 11 + 10 = 21.
        Return "<UseFTP>True</UseFTP><FTPIP>127.0.0.1</FTPIP><FTPID>wwip</FTPID><FTPPW>" & sPassword & "</FTPPW><UpdateFile>" & sUploadFile & "</UpdateFile><UpdateFileIPPosition>5</UpdateFileIPPosition><UpdateFileIPLength>21</UpdateFileIPLength>"
    End Function

    <Fact>
    Public Sub GetSourceAndSavePositionOfTheUploadFile()
        Start("<UpdateFile>" & sUploadFile & "</UpdateFile>")
        Ctl(Of TabControl)("tabConfig").SelectedIndex = 2
        ' Browse, then Cancel in the file dialog as soon as it shows: the upload file stays.
        Dim tmrCancel As New Timer With {.Interval = 500}
        ' PerformClick blocks inside the modal file dialog, so only a timer tick can close it; the
        ' first modal form found is taken to be that dialog.
        AddHandler tmrCancel.Tick, Sub() Application.OpenForms.Cast(Of Form).First(Function(f) f.Modal).Close()
        tmrCancel.Start()
        Click("btnSelectUploadFile")
        tmrCancel.Stop()
        Assert.Equal(sUploadFile, Ctl(Of TextBox)("txtFTPUploadFile").Text)
        Click("btnFTPGetUploadFileSource")
        Dim txtSource As TextBox = Ctl(Of TextBox)("txtFTPUploadFileSource")
        Assert.Equal(File.ReadAllText(sUploadFile), txtSource.Text)
        txtSource.Select(10, 11)
        Click("btnFTPGetUploadFileIPPosition")
        Click("btnFTPGetUploadFileSource")
        ' Characters 5 to 25 of the file are the saved window, so the reloaded source selects it
        ' again.
        Assert.Equal(" IP: 203.0.113.7</p><", txtSource.SelectedText)
    End Sub

    <Fact>
    Public Sub ANewAddressIsWrittenInTheFileAndUploaded()
        PollANewAddress(FTPSettings("wwip"))
        Assert.Equal("", Status())
        ' Both occurrences are expected to change, though the saved window covers only the first.
        Assert.Equal("<p>My IP: 203.0.113.8</p><p>Again: 203.0.113.8</p>", File.ReadAllText(sUploadFile))
        Assert.Equal(File.ReadAllText(sUploadFile), File.ReadAllText(FTP_DIR & "wwip-test-upload.htm"))
    End Sub

    <Fact>
    Public Sub AFileBehindTheLastAddressIsStillUploaded()
        RouterShows("203.0.113.8")
        ' LastIP already equals what the router shows, but the file still holds the old address,
        ' so the upload is still expected.
        Start("<RouterURL>" & ROUTER_URL & "</RouterURL><LastIP>203.0.113.8</LastIP>" & FTPSettings("wwip"))
        SelectRouterIP("203.0.113.8")
        Click("btnGetIPNow")
        Assert.Equal("<p>My IP: 203.0.113.8</p><p>Again: 203.0.113.8</p>", File.ReadAllText(FTP_DIR & "wwip-test-upload.htm"))
    End Sub

    <Fact>
    Public Sub ARefusedLoginOrAFileWithoutAnAddressUploadsNothing()
        PollANewAddress(FTPSettings("wrong"))
        Assert.EndsWith("Unable to Login to FTP Server!", Status())
        File.WriteAllText(sUploadFile, "<p>No address here</p>")
        Click("btnGetIPNow")
        Assert.Contains("No IP address found at specified position in FTP upload file.", Status())
        Assert.False(File.Exists(FTP_DIR & "wwip-test-upload.htm"))
        ' Neither failed upload may record the new address as the last one.
        Assert.DoesNotContain("LastIP>203.0.113.8", File.ReadAllText(sConfigFile))
    End Sub

End Class
