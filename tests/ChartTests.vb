' The chart drawn in headless Chromium (Debian's chromium and chromium-driver) by the page script,
' read back through Kendo in the page.
<Collection("Site")>
Public Class ChartTests
    Implements IDisposable

    Private ReadOnly downloads As String = Path.Combine(Path.GetTempPath(), "trendreport-downloads-" & Guid.NewGuid().ToString("N"))
    Private ReadOnly browser As ChromeDriver

    Public Sub New()
        Dim options As New ChromeOptions() With {.BinaryLocation = "/usr/bin/chromium"}
        options.AddArguments("--headless", "--no-sandbox", "--disable-gpu", "--disable-quic", "--no-first-run",
            "--disable-background-networking", "--disable-component-update", "--disable-sync")
        options.AddUserProfilePreference("download.default_directory", downloads)
        browser = New ChromeDriver(ChromeDriverService.CreateDefaultService("/usr/bin", "chromedriver"), options)
    End Sub

    ' Opens a report as an administrator, signing in on the way, and waits for its first chart.
    Private Sub Open(reportType As String)
        browser.Navigate().GoToUrl(SiteFixture.BaseUrl & "/admin/passwordresetportal/reporting/trendreport.aspx?ReportType=" & reportType)
        browser.FindElement(By.Id("UserID")).SendKeys(SiteFixture.Admin)
        browser.FindElement(By.Id("SignInButton")).Click()
        WaitForChart()
    End Sub

    Private Sub WaitForChart()
        Dim wait As New WebDriverWait(browser, TimeSpan.FromSeconds(20))
        ' Until the report has loaded, the browser may still show the sign-in page.
        wait.IgnoreExceptionTypes(GetType(JavaScriptException))
        wait.Until(Function(b) CBool(browser.ExecuteScript("return !!$('#chart').data('kendoChart') && fetchedDuration === $find('Duration').get_value();")))
        Threading.Thread.Sleep(300)
    End Sub

    ' A value of the drawn chart, by a script expression over its options o.
    Private Function Chart(expression As String) As Object
        Return browser.ExecuteScript("var o = $('#chart').data('kendoChart').options; return " & expression & ";")
    End Function

    <Fact>
    Public Sub TheChartShowsTheAPIsCountsForThePastThirtyDays()
        Open("UnlocksAdmin")
        Dim counts = ChartDataTests.Points("UnlocksAdmin", "1").Select(Function(p) CLng(p.Item2))
        Assert.Equal(counts, CType(Chart("o.series[0].data"), IEnumerable(Of Object)).Cast(Of Long)())
        Assert.Equal("Show trend of Account Unlocks by an Admin", Chart("o.title.text"))
        Assert.Equal("days", Chart("o.categoryAxis.baseUnit"))
        ' As the page starts: a line, not stacked, in the session's theme.
        Assert.Equal({"line", "False", "flat"}, {Chart("o.seriesDefaults.type"), Chart("o.seriesDefaults.stack").ToString(), Chart("o.theme")})
    End Sub

    <Fact>
    Public Sub PickingGraphTypeStackingAndThemeRedrawsWithThem()
        Open("UnlocksAdmin")
        browser.FindElement(By.CssSelector("#StatisticsGraphType input[value=column]")).Click()
        Assert.Equal("column", Chart("o.seriesDefaults.type"))
        browser.FindElement(By.CssSelector("#StatisticsGraphStacked input[value=True]")).Click()
        Assert.Equal(True, Chart("o.seriesDefaults.stack"))
        browser.FindElement(By.CssSelector("#StatisticsGraphTheme option[value=moonlight]")).Click()
        Assert.Equal("moonlight", Chart("o.theme"))
        ' The picked theme stays when another option redraws the chart.
        browser.FindElement(By.CssSelector("#StatisticsGraphType input[value=area]")).Click()
        Assert.Equal({"area", "moonlight"}, {Chart("o.seriesDefaults.type"), Chart("o.theme")})
    End Sub

    <Fact>
    Public Sub PickingAnotherDurationShowsThatSpansPoints()
        Open("UnlocksAdmin")
        browser.FindElement(By.CssSelector("#Duration option[value='6']")).Click()
        WaitForChart()
        Dim counts = ChartDataTests.Points("UnlocksAdmin", "6").Select(Function(p) CLng(p.Item2))
        Assert.Equal(counts, CType(Chart("o.series[0].data"), IEnumerable(Of Object)).Cast(Of Long)())
        Assert.Equal("months", Chart("o.categoryAxis.baseUnit"))
    End Sub

    <Fact>
    Public Sub ExportToPDFDownloadsAPDFOfTheChart()
        Open("UnlocksAdmin")
        browser.FindElement(By.Id("ExportButton")).Click()
        Dim file = Path.Combine(downloads, "Show trend of Account Unlocks by an Admin.pdf")
        Dim wait As New WebDriverWait(browser, TimeSpan.FromSeconds(20))
        wait.Until(Function(b) IO.File.Exists(file))
        Threading.Thread.Sleep(500)
        Assert.Equal("%PDF", Text.Encoding.ASCII.GetString(IO.File.ReadAllBytes(file), 0, 4))
        ' The export stays in the browser: the page did not post back.
        Assert.EndsWith("ReportType=UnlocksAdmin", browser.Url)
    End Sub

    <Fact>
    Public Sub AnUnknownReportTypeDrawsNoData()
        Open("Unknown")
        Assert.Equal(0L, Chart("o.series[0].data.length"))
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        browser.Quit()
        If Directory.Exists(downloads) Then Directory.Delete(downloads, True)
    End Sub

End Class
