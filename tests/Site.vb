Imports System.IO
Imports System.Net
Imports System.Net.Http
Imports System.Net.Sockets
Imports Mono.Data.Sqlite

''' <summary>
''' The site hosted as start.sh hosts it (fastcgi-mono-server4 behind nginx, on free loopback
''' ports), from a copy of src/ whose database the site makes fresh. Tests add their own rows.
''' </summary>
Public Class Site
    Implements IDisposable

    Public ReadOnly Root As String = Path.Combine(Path.GetTempPath(), "site-" & Guid.NewGuid().ToString("N"))
    Public ReadOnly BaseUrl As String
    Private ReadOnly server As Process

    Public Sub New()
        Dim repo As String = AppDomain.CurrentDomain.BaseDirectory
        Do Until File.Exists(Path.Combine(repo, "start.sh"))
            repo = Path.GetDirectoryName(repo.TrimEnd("/"c))
        Loop
        Dim src As String = Path.Combine(repo, "src")
        For Each file As String In Directory.GetFiles(src, "*", SearchOption.AllDirectories)
            Dim relative As String = file.Substring(src.Length + 1)
            If relative.StartsWith("obj") OrElse relative.EndsWith(".db") Then Continue For
            Directory.CreateDirectory(Path.GetDirectoryName(Path.Combine(Root, relative)))
            IO.File.Copy(file, Path.Combine(Root, relative))
        Next
        Dim port As Integer = FreePortPair()
        BaseUrl = "http://127.0.0.1:" & port & "/"
        server = Process.Start(New ProcessStartInfo("bash", """" & Path.Combine(repo, "start.sh") & """ " & port & " """ & Root & """") With {.UseShellExecute = False})
        Using client As New HttpClient()
            For tries As Integer = 1 To 120
                Try
                    ' The first page request makes the database.
                    If client.GetAsync(BaseUrl & "Insurance/AcknowledgedBatchProcessing.aspx").Result.StatusCode = HttpStatusCode.OK AndAlso
                       IO.File.Exists(Path.Combine(Root, "App_Data", "Hospital.db")) Then Exit For
                Catch ex As AggregateException
                End Try
                Threading.Thread.Sleep(500)
            Next
        End Using
    End Sub

    Private Shared Function FreePortPair() As Integer
        Do
            Dim first As New TcpListener(IPAddress.Loopback, 0)
            first.Start()
            Dim port As Integer = CType(first.LocalEndpoint, IPEndPoint).Port
            Dim second As New TcpListener(IPAddress.Loopback, port + 1)
            Try
                second.Start()
                second.Stop()
                Return port
            Catch ex As SocketException
            Finally
                first.Stop()
            End Try
        Loop
    End Function

    ''' <summary>Runs SQL on the site's database, values going in as @p0, @p1, ...; returns the first value it reads.</summary>
    Public Function Sql(ByVal text As String, ByVal ParamArray values() As Object) As Object
        Using con As New SqliteConnection("Data Source=" & Path.Combine(Root, "App_Data", "Hospital.db")), cmd As New SqliteCommand(text, con)
            For i As Integer = 0 To values.Length - 1
                cmd.Parameters.AddWithValue("@p" & i, values(i))
            Next
            con.Open()
            Return cmd.ExecuteScalar()
        End Using
    End Function

    Public Sub Dispose() Implements IDisposable.Dispose
        ' TERM lets start.sh stop nginx and the mono server it started.
        Process.Start("kill", "-TERM " & server.Id).WaitForExit()
        server.WaitForExit(20000)
        Directory.Delete(Root, True)
    End Sub

End Class

<CollectionDefinition("Site")>
Public Class SiteCollection
    Implements ICollectionFixture(Of Site)
End Class
