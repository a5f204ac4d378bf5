Imports System.IO
Imports System.Net.Sockets
Imports System.Text

''' <summary>
''' The FTP client: a control connection to the server and a passive data connection for each
''' upload.
''' </summary>
Public Class CMSFTPExample

    Private Const MODULE_NAME As String = "CMSFTPExample"

    Private sServer As String
    Private sRemotePath As String
    Private sUserID As String
    Private sPassword As String
    Private iPort As Integer
    Private oControl As TcpClient
    Private oReader As StreamReader

    Public Sub New(ByVal server As String, ByVal remotePath As String, ByVal userID As String, ByVal password As String, ByVal port As Integer)
        sServer = server
        sRemotePath = remotePath
        sUserID = userID
        sPassword = password
        iPort = port
    End Sub

    ''' <summary>
    ''' Connects and logs on. False when the server refuses the user ID or password; CloseConnection
    ''' still ends the connection.
    ''' </summary>
    Public Function Login() As Boolean
        Try
1:          oControl = New TcpClient(sServer, iPort)
            oReader = New StreamReader(oControl.GetStream(), Encoding.ASCII)
2:          SendCommand("", "220")
3:          SendCommand("USER " & sUserID, "331")
4:          If SendCommand("PASS " & sPassword, "") Like "230*" Then Return True
            Return False
        Catch ex As Exception
            Throw New Exception("Error in " & MODULE_NAME & " : Login at line " & Erl() & ". " & ex.Message, ex)
        End Try
    End Function

    ''' <summary>
    ''' Sends the local file, in binary, to the remote folder under the file's own name.
    ''' </summary>
    Public Sub UploadFile(ByVal fileName As String)
        Dim oData As TcpClient
        Dim sReply As String
        Dim sParts() As String
        Dim bytes() As Byte
        Try
1:          SendCommand("TYPE I", "200")
            ' The reply to PASV ends with (h1,h2,h3,h4,p1,p2): the address and port to connect to.
2:          sReply = SendCommand("PASV", "227")
            sParts = sReply.Substring(sReply.IndexOf("(") + 1).Split(","c, ")"c)
3:          oData = New TcpClient(String.Join(".", sParts, 0, 4), CInt(sParts(4)) * 256 + CInt(sParts(5)))
4:          SendCommand("STOR " & sRemotePath & "/" & Path.GetFileName(fileName), "1")
5:          bytes = File.ReadAllBytes(fileName)
            oData.GetStream().Write(bytes, 0, bytes.Length)
            oData.Close()
6:          SendCommand("", "226")
        Catch ex As Exception
            Throw New Exception("Error in " & MODULE_NAME & " : UploadFile at line " & Erl() & ". " & ex.Message, ex)
        Finally
            If Not oData Is Nothing Then oData.Close()
            oData = Nothing
        End Try
    End Sub

    ''' <summary>
    ''' Says QUIT and closes the control connection, if Login opened one.
    ''' </summary>
    Public Sub CloseConnection()
        If oControl Is Nothing Then Exit Sub
        Try
1:          SendCommand("QUIT", "221")
        Catch ex As Exception
            Throw New Exception("Error in " & MODULE_NAME & " : CloseConnection at line " & Erl() & ". " & ex.Message, ex)
        Finally
            oControl.Close()
        End Try
    End Sub

    ''' <summary>
    ''' Sends a command (none where sCommand is empty) and returns the server's last reply line.
    ''' A reply that does not begin with sExpected is raised with the server's words.
    ''' </summary>
    Private Function SendCommand(ByVal sCommand As String, ByVal sExpected As String) As String
        Dim sReply As String
        If sCommand <> "" Then
            Dim bytes() As Byte = Encoding.ASCII.GetBytes(sCommand & vbCrLf)
            oControl.GetStream().Write(bytes, 0, bytes.Length)
        End If
        ' A reply of several lines ends with the line that has a space after its code.
        Do
            sReply = oReader.ReadLine()
        Loop Until sReply Is Nothing OrElse sReply Like "### *"
        If Not sReply Like sExpected & "*" Then Throw New Exception("The FTP server replied: " & sReply)
        Return sReply
    End Function

End Class
