Imports System.IO
Imports System.Reflection
Imports System.Xml

''' <summary>
''' The saved settings: one XML file beside the program, an element for each property.
''' </summary>
Public Class CWWIPConfig

    ''' <summary>
    ''' Used as the prefix of every wrapped error message.
    ''' </summary>
    Private Const MODULE_NAME As String = "CWWIPConfig"
    ''' <summary>
    ''' ConfigPath puts this beside the assembly, the same path FormTest writes its settings to.
    ''' </summary>
    Private Const CONFIG_FILE As String = "WWIPConfig.xml"

    ''' <summary>
    ''' A field, not a property, so it is not stored.
    ''' </summary>
    Public IsDirty As Boolean = False

    Public Property RouterURL As String = ""
    Public Property RouterID As String = ""
    Public Property RouterPW As String = ""
    Public Property PollingInterval As Integer
    Public Property IPPosition As Integer
    Public Property IPLength As Integer
    Public Property AutoPoll As Boolean
    Public Property FTPIP As String = ""
    Public Property FTPID As String = ""
    Public Property FTPPW As String = ""
    Public Property UpdateFile As String = ""
    Public Property UpdateFileIPPosition As Integer
    Public Property UpdateFileIPLength As Integer
    Public Property UseFTP As Boolean
    Public Property SMTPServer As String = ""
    Public Property SMTPUserID As String = ""
    Public Property SMTPPassword As String = ""
    Public Property MailTo As String = ""
    Public Property MailFrom As String = ""
    Public Property MailSubject As String = ""
    Public Property MailBody As String = ""
    Public Property UseMail As Boolean
    Public Property LastIP As String = ""

    Public Sub New()
        Dim oDoc As New XmlDocument
        Try
            ' Without a file, every property keeps its initial value: "" for strings, 0 for
            ' integers, False for booleans.
            If Not File.Exists(ConfigPath()) Then Exit Sub
2:          oDoc.Load(ConfigPath())
            For Each oNode As XmlNode In oDoc.DocumentElement.ChildNodes
                ' Each element name must match a public property of this class; the element's text
                ' is converted to that property's type, so "7" becomes Integer 7 and "True"
                ' becomes Boolean True.
                Dim oProp As PropertyInfo = Me.GetType().GetProperty(oNode.Name)
4:              oProp.SetValue(Me, Convert.ChangeType(oNode.InnerText, oProp.PropertyType), Nothing)
            Next
        Catch ex As Exception
            ' Erl gives the last label reached: 0 before Load, 2 after it, 4 once a value has been
            ' set.
            Throw New Exception("Error in " & MODULE_NAME & " : New at line " & Erl() & ". " & ex.Message, ex)
        End Try
    End Sub

    Public Sub SaveConfig()
        Dim oDoc As New XmlDocument
        Try
            oDoc.AppendChild(oDoc.CreateElement("WWIPConfig"))
            ' GetProperties returns only public properties; each value becomes text by implicit
            ' conversion, so True is written as "True", which the constructor reads back.
            For Each oProp As PropertyInfo In Me.GetType().GetProperties()
2:              oDoc.DocumentElement.AppendChild(oDoc.CreateElement(oProp.Name)).InnerText = oProp.GetValue(Me, Nothing)
            Next
4:          oDoc.Save(ConfigPath())
        Catch ex As Exception
            Throw New Exception("Error in " & MODULE_NAME & " : SaveConfig at line " & Erl() & ". " & ex.Message, ex)
        End Try
    End Sub

    Private Function ConfigPath() As String
        Return Path.Combine(Path.GetDirectoryName([Assembly].GetExecutingAssembly().Location), CONFIG_FILE)
    End Function

End Class
