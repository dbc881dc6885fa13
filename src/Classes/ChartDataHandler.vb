Namespace Passwordstate

    ' The chart-data API behind the trend report: GET {WebCharts}{ReportType}?UserID=...&Duration=N
    ' answers the points of that report's trend as JSON, oldest first, counted from AuditEvents.csv.
    Public Class ChartDataHandler
        Implements IHttpHandler

        Public Shared ReadOnly ReportTypes As String() = {"EnrolledUsersTrend", "UnlocksPortal", "UnlocksAdmin", "ResetsPortal", "ResetsAdmin"}

        Public ReadOnly Property IsReusable As Boolean Implements IHttpHandler.IsReusable
            Get
                Return True
            End Get
        End Property

        Public Sub ProcessRequest(context As HttpContext) Implements IHttpHandler.ProcessRequest
            ' The page writes each "\" of the account as "¿", since it travels in the URL.
            Dim userID As String = context.Request.QueryString("UserID")
            Dim reportType As String = VirtualPathUtility.GetFileName(context.Request.Path)
            Dim duration As Integer
            If userID Is Nothing OrElse Not SecurityAdmin.QueryIfSecurityAdminRole(userID.Replace("¿", "\"), "PS Reporting") Then
                context.Response.StatusCode = Net.HttpStatusCode.Forbidden
            ElseIf Not ReportTypes.Contains(reportType) OrElse
                Not Integer.TryParse(context.Request.QueryString("Duration"), NumberStyles.None, CultureInfo.InvariantCulture, duration) Then
                context.Response.StatusCode = Net.HttpStatusCode.BadRequest
            Else
                context.Response.ContentType = "application/json"
                context.Response.Write(New JavaScriptSerializer().Serialize(Points(reportType, duration, Date.Today)))
            End If
        End Sub

        ' Duration 0 is this month, a point a day from the 1st to Today; 1 is the past 30 days, a
        ' point a day; any other N is the past N months, a point a month ending with this one.
        Private Shared Function Points(ByVal ReportType As String, ByVal Duration As Integer, ByVal Today As Date) As List(Of Object)
            Dim thisMonth As New Date(Today.Year, Today.Month, 1)
            Dim byMonth As Boolean = Duration > 1
            Dim period As Date = If(Duration = 0, thisMonth, If(byMonth, thisMonth.AddMonths(1 - Duration), Today.AddDays(-29)))
            Dim events As Date() = Common.ReadDataFile("AuditEvents.csv").Where(Function(fields) fields(1) = ReportType).
                Select(Function(fields) Date.Parse(fields(2), CultureInfo.InvariantCulture)).ToArray()
            Dim result As New List(Of Object)
            While period <= Today
                Dim periodStart As Date = period
                period = If(byMonth, period.AddMonths(1), period.AddDays(1))
                Dim periodEnd As Date = period
                result.Add(New With {.Period = periodStart.ToString("yyyy-MM-dd"), .Count = events.Count(Function(d) d >= periodStart AndAlso d < periodEnd)})
            End While
            Return result
        End Function

    End Class

End Namespace
