' The stand-in web server. The hosts that the program calls (tinfoil.media, tinfoil.io, www.cheatslips.com,
' github.com, gbatemp.net) are out of reach here: stubs/start maps them to 127.0.0.1, and this answers
' their plain HTTPS GETs on 127.0.0.1:443, each answer computed from the files in stubs/data.
Imports System.IO
Imports System.Net
Imports System.Net.Security
Imports System.Net.Sockets
Imports System.Security.Cryptography.X509Certificates
Imports System.Text.RegularExpressions
Imports Newtonsoft.Json.Linq
Imports SharpCompress.Common
Imports SharpCompress.Writers

Module StubServer

    Private data As String
    Private certificate As X509Certificate2

    ''' <summary>
    ''' Arguments: the data folder and the server certificate (a PFX without password).
    ''' </summary>
    Sub Main(args As String())
        data = args(0)
        certificate = New X509Certificate2(args(1), "")
        Dim listener As New TcpListener(IPAddress.Loopback, 443)
        listener.Start()
        Do
            Dim client As TcpClient = listener.AcceptTcpClient()
            Threading.ThreadPool.QueueUserWorkItem(Sub(state) Serve(client))
        Loop
    End Sub

    Private Sub Serve(client As TcpClient)
        Try
            Using ssl As New SslStream(client.GetStream())
                ssl.AuthenticateAsServer(certificate)
                Dim reader As New StreamReader(ssl)
                Dim path As String = reader.ReadLine().Split(" "c)(1)
                Dim headers As New Dictionary(Of String, String)(StringComparer.OrdinalIgnoreCase)
                Dim line As String = reader.ReadLine()
                Do While line <> ""
                    headers(line.Substring(0, line.IndexOf(":"c))) = line.Substring(line.IndexOf(":"c) + 1).Trim()
                    line = reader.ReadLine()
                Loop
                Dim body As Byte() = Answer(headers("Host"), path, headers.ContainsKey("X-API-TOKEN") AndAlso headers("X-API-TOKEN") <> "")
                Dim head As String = If(body Is Nothing, "HTTP/1.1 404 Not Found", "HTTP/1.1 200 OK") & vbCrLf &
                    "Content-Length: " & If(body, New Byte() {}).Length & vbCrLf & "Connection: close" & vbCrLf & vbCrLf
                ssl.Write(Text.Encoding.ASCII.GetBytes(head), 0, head.Length)
                If body IsNot Nothing Then ssl.Write(body, 0, body.Length)
            End Using
        Catch ex As Exception
            Console.WriteLine(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' The body for a GET of host and path, or Nothing for a 404.
    ''' </summary>
    Private Function Answer(host As String, path As String, withToken As Boolean) As Byte()
        Console.WriteLine(host & path)
        Dim parts As String() = path.Trim("/"c).Split("/"c)
        Dim utf8 As Text.Encoding = Text.Encoding.UTF8
        Select Case host
            Case "tinfoil.media"
                If path = "/Title/ApiJson/" Then Return File.ReadAllBytes(IO.Path.Combine(data, "titlesdb.json"))
                ' A cover for each title in titlesdb.json: /ti/<TitleID>/256/256/
                If parts(0) = "ti" AndAlso File.ReadAllText(IO.Path.Combine(data, "titlesdb.json")).Contains("""" & parts(1) & """") Then
                    Return File.ReadAllBytes(IO.Path.Combine(data, "cover.png"))
                End If
            Case "tinfoil.io"
                ' /Title/<TitleID>/Cheats/<BuildID>
                If File.Exists(CheatFile(parts(1), parts(3))) Then Return File.ReadAllBytes(CheatFile(parts(1), parts(3)))
            Case "www.cheatslips.com"
                ' /api/v1/cheats/<TitleID>/<BuildID>: one entry a section, numbered from 1; /game/<TitleID>/<BuildID>/<n>: that section.
                Dim api As Boolean = parts(0) = "api"
                Dim titleId As String = parts(If(api, 3, 1))
                Dim buildId As String = parts(If(api, 4, 2))
                If Not File.Exists(CheatFile(titleId, buildId)) Then Return Nothing
                Dim sections As MatchCollection = Regex.Matches(File.ReadAllText(CheatFile(titleId, buildId)), "^\[(.+)\]\r?\n((?:[^\[].*\r?\n?)*)", RegexOptions.Multiline)
                Dim cheats As New JArray
                For n = 1 To sections.Count
                    Dim cheat As New JObject(New JProperty("id", n), New JProperty("titles", New JArray(sections(n - 1).Groups(1).Value)))
                    If api And withToken Then cheat.Add("url", "https://www.cheatslips.com/game/" & titleId & "/" & buildId & "/" & n)
                    If Not api AndAlso parts(3) = n.ToString Then
                        cheat.Add("content", sections(n - 1).Value)
                        Return utf8.GetBytes(cheat.ToString)
                    End If
                    cheats.Add(cheat)
                Next
                If api Then Return utf8.GetBytes(New JObject(New JProperty("cheats", cheats)).ToString)
            Case "github.com", "gbatemp.net"
                ' The same zip for every archive: each cheats/<TitleID>/<BuildID>.txt as cheats-main/titles/<TitleID>/cheats/<BuildID>.txt
                Using zip As New MemoryStream
                    Using writer As IWriter = WriterFactory.Open(zip, ArchiveType.Zip, New WriterOptions(CompressionType.Deflate))
                        For Each source In Directory.GetFiles(IO.Path.Combine(data, "cheats"), "*.txt", SearchOption.AllDirectories)
                            writer.Write("cheats-main/titles/" & IO.Path.GetFileName(IO.Path.GetDirectoryName(source)) & "/cheats/" & IO.Path.GetFileName(source), New FileInfo(source))
                        Next
                    End Using
                    Return zip.ToArray()
                End Using
        End Select
        Return Nothing
    End Function

    Private Function CheatFile(titleId As String, buildId As String) As String
        Return IO.Path.Combine(data, "cheats", titleId, buildId & ".txt")
    End Function

End Module
