' On first load, the page checks the session, injects the shared CSS, turns away users without the
' "PS Reporting" security-admin role, and then fills in the report title and description from the
' ReportType query value. It also applies the graph theme stored in session. The return button
' sends the user back to default.aspx.
Imports Passwordstate.Security
Imports Passwordstate.Business
Imports System.Web
Imports System.Web.UI
Imports System.Web.UI.WebControls
Imports Telerik.Web.UI
Imports System.Web.Security.AntiXss
Imports System.Web.Configuration

Partial Public Class admin_passwordresetportal_reporting_trendreport
    Inherits System.Web.UI.Page

    Protected Sub Page_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load

        ' Setup runs only on the first request, so postbacks such as the return button click skip
        ' it.
        If Not Page.IsPostBack Then

            Passwordstate.Common.QuerySessionStatus(Page.Request.Url.PathAndQuery)

            litHead.Text = System.Environment.NewLine & Passwordstate.Common.ReturnCSSStyling()

            ' Passing True ends the response here, so nothing below runs for users without the
            ' role.
            If Not Passwordstate.SecurityAdmin.QueryIfSecurityAdminRole("PS Reporting") Then Response.Redirect("/error/nonsecurityadmin.aspx", True)

            ' Each check is a separate If, but at most one can match because the values differ. An
            ' unknown or missing ReportType leaves ReportName and ReportDescription as the markup
            ' sets them.
            If Request.QueryString("ReportType") = "EnrolledUsersTrend" Then
                ReportName.Text = Server.HtmlEncode("Show trend of Enrolled Users")
                ReportDescription.Text = Server.HtmlEncode("This report will show a trend of total users enrolling over time.")
            End If

            If Request.QueryString("ReportType") = "UnlocksPortal" Then
                ReportName.Text = Server.HtmlEncode("Show trend of Account Unlocks via the Portal")
                ReportDescription.Text = Server.HtmlEncode("This report will show a trend of Account Unlocks via the Portal.")
            End If

            If Request.QueryString("ReportType") = "UnlocksAdmin" Then
                ReportName.Text = Server.HtmlEncode("Show trend of Account Unlocks by an Admin")
                ReportDescription.Text = Server.HtmlEncode("This report will show a trend of Account Unlocks performed by Admins of Passwordstate.")
            End If

            If Request.QueryString("ReportType") = "ResetsPortal" Then
                ReportName.Text = Server.HtmlEncode("Show trend of Account Resets via the Portal")
                ReportDescription.Text = Server.HtmlEncode("This report will show a trend of Account Resets via the Portal.")
            End If

            If Request.QueryString("ReportType") = "ResetsAdmin" Then
                ReportName.Text = Server.HtmlEncode("Show trend of Account Resets by an Admin")
                ReportDescription.Text = Server.HtmlEncode("This report will show a trend of Account Resets performed by Admins of Passwordstate.")
            End If

            ' The theme is read from session state, so it is whatever value an earlier page stored
            ' there.
            graphStyle.Text = Session("StatisticsGraphTheme")

        End If

    End Sub

    Protected Sub ReturnButton_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ReturnButton.Click

        ' This URL is relative, so it resolves against this page's own folder.
        Response.Redirect("default.aspx")

    End Sub

End Class
