''' <summary>
''' Drives the trend report page over HTTP with the fixture's cookie-keeping clients, which show
''' redirects instead of following them. A client signs in through the sign-in form, and its session
''' cookie then carries the user into each page request. Results are read straight from the raw
''' HTML: label spans, script variables, the postback call and the hidden form fields, which are
''' posted back to act as the Return button would.
''' </summary>
<Collection("Site")>
Public Class PageTests

    Private Const Page As String = "/admin/passwordresetportal/reporting/trendreport.aspx"

    ''' <summary>
    ''' A non-greedy match takes one span's inner text and decodes its entities; with no such span
    ''' the failed match gives "", the same as an empty label.
    ''' </summary>
    Private Shared Function Label(html As String, id As String) As String
        Return WebUtility.HtmlDecode(Regex.Match(html, "<span id=""" & id & """>(.*?)</span>").Groups(1).Value)
    End Function

    ''' <summary>
    ''' Fails the test on any status but 200, such as a redirect to sign-in or to the error page,
    ''' then returns the body.
    ''' </summary>
    Private Shared Function Get200(client As HttpClient, url As String) As String
        Dim response = client.GetAsync(url).Result
        Assert.Equal(HttpStatusCode.OK, response.StatusCode)
        Return response.Content.ReadAsStringAsync().Result
    End Function

    <Fact>
    Public Sub EachReportTypeShowsItsNameAndDescription()
        Dim client = SiteFixture.NewClient()
        ' Sign-in stores the user in the session, and the session cookie kept in the client's
        ' container carries it into the page requests below.
        SiteFixture.SignIn(client, SiteFixture.Admin)
        Dim reports = {
            ({"EnrolledUsersTrend", "Show trend of Enrolled Users", "This report will show a trend of total users enrolling over time."}),
            ({"UnlocksPortal", "Show trend of Account Unlocks via the Portal", "This report will show a trend of Account Unlocks via the Portal."}),
            ({"UnlocksAdmin", "Show trend of Account Unlocks by an Admin", "This report will show a trend of Account Unlocks performed by Admins of Passwordstate."}),
            ({"ResetsPortal", "Show trend of Account Resets via the Portal", "This report will show a trend of Account Resets via the Portal."}),
            ({"ResetsAdmin", "Show trend of Account Resets by an Admin", "This report will show a trend of Account Resets performed by Admins of Passwordstate."})}
        For Each report In reports
            Dim html = Get200(client, Page & "?ReportType=" & report(0))
            Assert.Equal(report(1), Label(html, "ReportName"))
            Assert.Equal(report(2), Label(html, "ReportDescription"))
        Next
        ' Matched exactly: another case, an unknown type or none leaves both labels empty.
        For Each query In {"?ReportType=unlocksadmin", "?ReportType=Unknown", ""}
            Dim html = Get200(client, Page & query)
            Assert.Equal("", Label(html, "ReportName"))
            Assert.Equal("", Label(html, "ReportDescription"))
        Next
    End Sub

    <Fact>
    Public Sub WithNoSessionTheBrowserSignsInAndComesBackToTheReport()
        Dim client = SiteFixture.NewClient()
        Dim response = client.GetAsync(Page & "?ReportType=UnlocksPortal").Result
        Assert.Equal(HttpStatusCode.Found, response.StatusCode)
        ' OriginalString keeps the relative Location as the site sent it, so it can be posted to
        ' directly with its ReturnUrl.
        Dim signIn = response.Headers.Location.OriginalString
        Assert.StartsWith("/logon.aspx?ReturnUrl=", signIn)
        Dim back = client.PostAsync(signIn, New FormUrlEncodedContent({New KeyValuePair(Of String, String)("UserID", SiteFixture.Admin)})).Result
        ' The sign-in handler reads ReturnUrl decoded from the query and redirects to it, here the
        ' report with its query intact.
        Assert.Equal(Page & "?ReportType=UnlocksPortal", back.Headers.Location.OriginalString)
        Dim html = Get200(client, back.Headers.Location.OriginalString)
        Assert.Equal("Show trend of Account Unlocks via the Portal", Label(html, "ReportName"))
        ' The session's user and API address reach the page script, each "\" written as "¿".
        Assert.Contains("var UserID = 'CORP¿admin';", html)
        Assert.Contains("var WebCharts = '/api/charts/'", html)
    End Sub

    <Fact>
    Public Sub OnlySecurityAdminsWithThePSReportingRoleAreLetIn()
        ' Listed with another role, or not listed: sent to the error page.
        For Each user In {"CORP\auditor", "CORP\nobody"}
            Dim client = SiteFixture.NewClient()
            SiteFixture.SignIn(client, user)
            Dim response = client.GetAsync(Page & "?ReportType=ResetsAdmin").Result
            Assert.Equal(HttpStatusCode.Found, response.StatusCode)
            Assert.Equal("/error/nonsecurityadmin.aspx", response.Headers.Location.OriginalString)
            Assert.Contains("not a Security Administrator", Get200(client, "/error/nonsecurityadmin.aspx"))
        Next
        ' Accounts match in any case.
        Dim admin = SiteFixture.NewClient()
        SiteFixture.SignIn(admin, SiteFixture.Admin.ToUpperInvariant())
        Get200(admin, Page & "?ReportType=ResetsAdmin")
    End Sub

    <Fact>
    Public Sub ReturnToReportsPostsBackAndShowsTheReportsList()
        Dim client = SiteFixture.NewClient()
        SiteFixture.SignIn(client, SiteFixture.Admin)
        Dim url = Page & "?ReportType=ResetsPortal"
        Dim html = Get200(client, url)
        ' Return renders as a __doPostBack call whose quotes appear HTML-encoded as &#39;.
        Assert.Contains("__doPostBack(&#39;ReturnButton&#39;", html)
        ' Collects every hidden field whose name starts with "__", such as the view state, so the
        ' post carries what the page would post.
        Dim fields = Regex.Matches(html, "<input type=""hidden"" name=""(__\w+)"" id=""\w+"" value=""([^""]*)""").Cast(Of Match)().
            ToDictionary(Function(m) m.Groups(1).Value, Function(m) m.Groups(2).Value)
        ' Naming ReturnButton as the event target makes the page raise that button's postback.
        fields("__EVENTTARGET") = "ReturnButton"
        Dim response = client.PostAsync(url, New FormUrlEncodedContent(fields)).Result
        Assert.Equal(HttpStatusCode.Found, response.StatusCode)
        ' Location may be relative, so it is resolved against the page's URL before its path is
        ' compared.
        Dim list = New Uri(New Uri(SiteFixture.BaseUrl & url), response.Headers.Location)
        Assert.Equal("/admin/passwordresetportal/reporting/default.aspx", list.AbsolutePath)
        Dim reports = Get200(client, list.AbsolutePath)
        For Each name In {"EnrolledUsersTrend", "UnlocksPortal", "UnlocksAdmin", "ResetsPortal", "ResetsAdmin"}
            ' The closing quote after each name stops a longer type that begins with that name
            ' from passing.
            Assert.Contains("trendreport.aspx?ReportType=" & name & """", reports)
        Next
    End Sub

End Class
