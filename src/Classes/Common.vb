Namespace Passwordstate

    Public Class Common

        ' Where QuerySessionStatus sends a browser whose session holds no signed-in user.
        Public Const SignInPage As String = "/logon.aspx"

        ' Sends a browser with no signed-in user (a new or expired session) to sign in, to come
        ' back to Path; the redirect ends the response, so the page goes no further.
        Public Shared Sub QuerySessionStatus(ByVal Path As String)
            Dim context As HttpContext = HttpContext.Current
            If context.Session("UserID") Is Nothing Then
                context.Response.Redirect(SignInPage & "?ReturnUrl=" & HttpUtility.UrlEncode(Path), True)
            End If
        End Sub

        ' The head markup of the site's CSS styling, from the CSSStyling setting in web.config.
        Public Shared Function ReturnCSSStyling() As String
            Return "<style type=""text/css"">" & ConfigurationManager.AppSettings("CSSStyling") & "</style>"
        End Function

        ' A data file of the site: in App_Data, or in the folder that the DATA_FOLDER environment
        ' variable names where it is set.
        Public Shared Function DataFile(ByVal Name As String) As String
            Dim folder As String = Environment.GetEnvironmentVariable("DATA_FOLDER")
            If String.IsNullOrEmpty(folder) Then folder = HttpRuntime.AppDomainAppPath & "App_Data"
            Return Path.Combine(folder, Name)
        End Function

        ' The lines of a comma-separated data file, split into fields, below its heading line.
        Public Shared Function ReadDataFile(ByVal Name As String) As IEnumerable(Of String())
            Return File.ReadLines(DataFile(Name)).Skip(1).Where(Function(line) line.Trim() <> "").
                Select(Function(line) line.Split(","c).Select(Function(field) field.Trim()).ToArray())
        End Function

    End Class

End Namespace
