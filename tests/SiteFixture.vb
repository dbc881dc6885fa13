' Starts the site as start.sh runs it, on its own ports and with its own data folder, so that the
' shipped App_Data files are not touched by a test run.
Public Class SiteFixture
    Implements IDisposable

    Public Const Admin As String = "CORP\admin"
    Public Shared ReadOnly BaseUrl As String = "http://127.0.0.1:" & If(Environment.GetEnvironmentVariable("TEST_PORT"), "18080")
    Public ReadOnly DataFolder As String = Path.Combine(Path.GetTempPath(), "trendreport-tests-" & Guid.NewGuid().ToString("N"))
    Private ReadOnly site As Process

    Public Sub New()
        Directory.CreateDirectory(DataFolder)
        File.WriteAllText(Path.Combine(DataFolder, "SecurityAdmins.csv"),
            "UserID,Role" & vbLf & Admin & ",PS Reporting" & vbLf & "CORP\auditor,PS Auditing" & vbLf)
        File.WriteAllText(Path.Combine(DataFolder, "AuditEvents.csv"), "UserID,EventType,EventDate" & vbLf)
        ' Today twice and three days ago, the first second of the month before last and the last
        ' second of the month before that; one event of another kind today.
        Dim thisMonth As New Date(Today.Year, Today.Month, 1)
        AddEvents(Tuple.Create("UnlocksAdmin", Today.AddHours(9)), Tuple.Create("UnlocksAdmin", Today.AddHours(17.5)),
            Tuple.Create("UnlocksAdmin", Today.AddDays(-3).AddHours(12)), Tuple.Create("UnlocksAdmin", thisMonth.AddMonths(-2)),
            Tuple.Create("UnlocksAdmin", thisMonth.AddMonths(-2).AddSeconds(-1)), Tuple.Create("ResetsAdmin", Today.AddHours(10)))
        Dim start As New ProcessStartInfo("bash", Path.GetFullPath(Path.Combine(RepoFolder(), "start.sh"))) With {.UseShellExecute = False}
        start.EnvironmentVariables("PORT") = New Uri(BaseUrl).Port.ToString()
        start.EnvironmentVariables("FASTCGI_PORT") = (New Uri(BaseUrl).Port + 1).ToString()
        start.EnvironmentVariables("DATA_FOLDER") = DataFolder
        site = Process.Start(start)
        Using client As New HttpClient()
            For attempt = 1 To 120
                Try
                    If client.GetAsync(BaseUrl & "/logon.aspx").Result.IsSuccessStatusCode Then Return
                Catch ex As AggregateException
                End Try
                Threading.Thread.Sleep(500)
            Next
        End Using
        Throw New TimeoutException("The site did not start on " & BaseUrl)
    End Sub

    Public Shared Function RepoFolder() As String
        Dim folder = AppDomain.CurrentDomain.BaseDirectory
        While Not File.Exists(Path.Combine(folder, "start.sh"))
            folder = Path.GetDirectoryName(folder.TrimEnd(Path.DirectorySeparatorChar))
        End While
        Return folder
    End Function

    ' Adds audit events, each (kind, date), to the site's data file.
    Public Sub AddEvents(ParamArray events As Tuple(Of String, Date)())
        File.AppendAllLines(Path.Combine(DataFolder, "AuditEvents.csv"),
            events.Select(Function(e) "CORP\someone," & e.Item1 & "," & e.Item2.ToString("yyyy-MM-dd HH:mm:ss")))
    End Sub

    ' A client that keeps its cookies and shows redirects rather than following them.
    Public Shared Function NewClient() As HttpClient
        Return New HttpClient(New HttpClientHandler() With {.AllowAutoRedirect = False, .CookieContainer = New CookieContainer()}) With {.BaseAddress = New Uri(BaseUrl)}
    End Function

    ' Signs in through the sign-in stand-in's form, as a browser would post it.
    Public Shared Function SignIn(client As HttpClient, userID As String, Optional returnUrl As String = "/") As HttpResponseMessage
        Return client.PostAsync("/logon.aspx?ReturnUrl=" & Uri.EscapeDataString(returnUrl),
            New FormUrlEncodedContent({New KeyValuePair(Of String, String)("UserID", userID)})).Result
    End Function

    Public Sub Dispose() Implements IDisposable.Dispose
        Process.Start("kill", "-TERM " & site.Id).WaitForExit()
        site.WaitForExit(10000)
        Directory.Delete(DataFolder, True)
    End Sub

End Class

<CollectionDefinition("Site")>
Public Class SiteCollection
    Implements ICollectionFixture(Of SiteFixture)
End Class
