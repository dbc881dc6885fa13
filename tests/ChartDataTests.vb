' The chart-data API, through HTTP, on the events that SiteFixture writes.
<Collection("Site")>
Public Class ChartDataTests

    ''' <summary>
    ''' Shared by the "Site" collection; kept so a test can append events to the running site's data
    ''' file.
    ''' </summary>
    Private ReadOnly site As SiteFixture

    Public Sub New(site As SiteFixture)
        Me.site = site
    End Sub

    ''' <summary>
    ''' The default account is the fixture's admin with "\" written as "¿", as the page sends it;
    ''' duration stays raw so malformed values reach the handler.
    ''' </summary>
    Public Shared Function Fetch(reportType As String, duration As String, Optional userID As String = "CORP¿admin") As HttpResponseMessage
        Return SiteFixture.NewClient().GetAsync("/api/charts/" & reportType & "?UserID=" & Uri.EscapeDataString(userID) & "&Duration=" & duration).Result
    End Function

    ' The points as (period, count), oldest first.
    Public Shared Function Points(reportType As String, duration As String) As List(Of Tuple(Of Date, Integer))
        Dim response = Fetch(reportType, duration)
        Assert.Equal(HttpStatusCode.OK, response.StatusCode)
        Return New JavaScriptSerializer().Deserialize(Of List(Of Dictionary(Of String, Object)))(response.Content.ReadAsStringAsync().Result).
            Select(Function(p) Tuple.Create(Date.ParseExact(p("Period"), "yyyy-MM-dd", Globalization.CultureInfo.InvariantCulture), CInt(p("Count")))).ToList()
    End Function

    <Fact>
    Public Sub PastThirtyDaysGivesAPointADayWithGapsAtZero()
        Dim days = Points("UnlocksAdmin", "1")
        ' Duration 1 starts at Today.AddDays(-29), so index 29 is today and index 0 is 29 days
        ' back.
        Assert.Equal(Enumerable.Range(0, 30).Select(Function(i) Today.AddDays(i - 29)), days.Select(Function(p) p.Item1))
        ' Today's two unlocks and one three days ago; the reset of today is another kind.
        Assert.Equal(Enumerable.Range(0, 30).Select(Function(i) If(i = 29, 2, If(i = 26, 1, 0))), days.Select(Function(p) p.Item2))
        Assert.Equal(1, Points("ResetsAdmin", "1").Sum(Function(p) p.Item2))
    End Sub

    <Fact>
    Public Sub ThisMonthGivesAPointADayFromTheFirstToToday()
        Dim days = Points("UnlocksAdmin", "0")
        Assert.Equal(Enumerable.Range(1, Today.Day).Select(Function(d) New Date(Today.Year, Today.Month, d)), days.Select(Function(p) p.Item1))
        Assert.Equal(2, days.Last().Item2)
        ' The unlock three days ago is in this month only from the 4th on; on the 3rd it falls on
        ' the last day of last month.
        Assert.Equal(If(Today.Day > 3, 3, 2), days.Sum(Function(p) p.Item2))
    End Sub

    <Fact>
    Public Sub PastMonthsGivesAPointAMonthEndingWithThisOne()
        Dim thisMonth As New Date(Today.Year, Today.Month, 1)
        Dim months = Points("UnlocksAdmin", "6")
        Assert.Equal(Enumerable.Range(0, 6).Select(Function(i) thisMonth.AddMonths(i - 5)), months.Select(Function(p) p.Item1))
        ' The last second of a month and the first of the next fall in their own months.
        Dim threeDaysAgoThisMonth = Today.AddDays(-3) >= thisMonth
        ' Index 2 holds the second before the month before last began and index 3 that month's
        ' first second; the unlock three days ago lands in index 4 or 5.
        Assert.Equal({0, 0, 1, 1, If(threeDaysAgoThisMonth, 0, 1), If(threeDaysAgoThisMonth, 3, 2)}, months.Select(Function(p) p.Item2))
    End Sub

    <Fact>
    Public Sub ANewEventShowsOnTheNextCall()
        Assert.Equal(0, Points("ResetsPortal", "1").Last().Item2)
        ' The handler rereads AuditEvents.csv on each call, so the appended line counts at once.
        site.AddEvents(Tuple.Create("ResetsPortal", Today.AddHours(8)))
        Assert.Equal(1, Points("ResetsPortal", "1").Last().Item2)
    End Sub

    <Fact>
    Public Sub OnlyASecurityAdminWithPSReportingGetsData()
        ' "CORPadmin" lacks the separator and the empty ID matches no row, so both are refused
        ' like the unlisted and wrong-role accounts.
        For Each userID In {"CORP¿auditor", "CORP¿nobody", "CORPadmin", ""}
            Dim response = Fetch("UnlocksAdmin", "1", userID)
            Assert.Equal(HttpStatusCode.Forbidden, response.StatusCode)
            Assert.Equal("", response.Content.ReadAsStringAsync().Result)
        Next
    End Sub

    <Fact>
    Public Sub AnUnknownReportTypeOrADurationThatIsNotAWholeNumberIsRefused()
        ' Report types match case-sensitively, and NumberStyles.None admits digits only, so a
        ' sign, a decimal point or an empty value fails to parse.
        For Each request In {({"unlocksadmin", "1"}), ({"Other", "1"}), ({"UnlocksAdmin", "1.5"}), ({"UnlocksAdmin", "-1"}), ({"UnlocksAdmin", "x"}), ({"UnlocksAdmin", ""})}
            Assert.Equal(HttpStatusCode.BadRequest, Fetch(request(0), request(1)).StatusCode)
        Next
    End Sub

End Class
