' Stand-in for the product's sign-in, which checks accounts against a directory service that is
' not rebuilt here. It is a form with one User ID box and checks no password: posted with a User ID,
' it fills the session as the product's sign-in would and returns to ReturnUrl; posted empty, it
' shows the form again with a message. web.config serves it at /logon.aspx.
Namespace SignIn

    Public Class SignInPage
        Implements IHttpHandler, SessionState.IRequiresSessionState

        Public ReadOnly Property IsReusable As Boolean Implements IHttpHandler.IsReusable
            Get
                Return True
            End Get
        End Property

        Public Sub ProcessRequest(context As HttpContext) Implements IHttpHandler.ProcessRequest
            Dim message As String = ""
            If context.Request.HttpMethod = "POST" Then
                Dim userID As String = context.Request.Form("UserID")
                If Not String.IsNullOrEmpty(userID) Then
                    context.Session("UserID") = userID
                    context.Session("WebCharts") = ConfigurationManager.AppSettings("WebCharts")
                    context.Session("StatisticsGraphTheme") = ConfigurationManager.AppSettings("StatisticsGraphTheme")
                    context.Response.Redirect(If(context.Request.QueryString("ReturnUrl"), "/"), False)
                    Return
                End If
                message = "<p class=""message"">Please enter your User ID.</p>"
            End If
            context.Response.ContentType = "text/html"
            context.Response.Write("<!DOCTYPE html><html><head><title>Sign In</title></head><body>" &
                "<form method=""post""><h1>Sign In</h1>" & message &
                "<label for=""UserID"">User ID</label> <input type=""text"" id=""UserID"" name=""UserID"" /> " &
                "<input type=""submit"" id=""SignInButton"" value=""Sign In"" /></form></body></html>")
        End Sub

    End Class

End Namespace
