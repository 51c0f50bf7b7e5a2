Imports System.Net
Imports System.Xml.Serialization

''' <summary>
''' Puts templates and their list on the shop's template server and reads them back, as the shop
''' does through its FTP and web hosts.
''' </summary>
Public Module Server
    Private Const Folder As String = "ftp://www.ftp-host.example/www/templates-site/"

    Private Function Client() As WebClient
        Return New WebClient With {.Credentials = New NetworkCredential("ftp_user", "YOUR_FTP_PASSWORD")}
    End Function

    Public Sub PutTemplate(path As String, template As Template)
        Dim local = IO.Path.GetTempFileName()
        Using file As New FileStream(local, FileMode.Create)
            Dim serializer As New XmlSerializer(GetType(Template))
            serializer.Serialize(file, template)
        End Using
        Client().UploadFile(Folder & path, local)
    End Sub

    ''' <summary>
    ''' Replaces the server's template list with these name,date lines.
    ''' </summary>
    Public Sub PutList(ParamArray lines As String())
        Client().UploadData(Folder & "ItemTemplates/TemplatesList.txt", System.Text.Encoding.ASCII.GetBytes(String.Join(vbLf, lines) & vbLf))
    End Sub

    Public Sub Remove(path As String)
        Dim request As FtpWebRequest = WebRequest.Create(Folder & path)
        request.Method = WebRequestMethods.Ftp.DeleteFile
        request.Credentials = Client().Credentials
        request.GetResponse().Close()
    End Sub

    Public Function GetFile(path As String) As String
        Return New WebClient().DownloadString("http://www.templates-host.example/" & path)
    End Function

    Public Function Dated(year As Integer) As String
        Return New Date(year, 6, 1).ToShortDateString()
    End Function
End Module
