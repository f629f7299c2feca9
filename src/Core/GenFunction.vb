Namespace Cylaza.Mediware.CAS.Core
    Public Class GenFunction
        Public Sub RunScript(ByVal page As Page, ByVal script As String, ByVal addScriptTags As Boolean)
            ' The script text is also its registration key, so the same script registered twice on
            ' one page is emitted once.
            ScriptManager.RegisterStartupScript(page, page.GetType(), script, script, addScriptTags)
        End Sub

        Public Sub CheckSession()
            ' Only the UserCode session value counts as signed in; without it the browser is
            ' redirected to the forms login URL, with the current raw URL encoded as ReturnUrl.
            If HttpContext.Current.Session("UserCode") Is Nothing Then
                HttpContext.Current.Response.Redirect(FormsAuthentication.LoginUrl & "?ReturnUrl=" & HttpUtility.UrlEncode(HttpContext.Current.Request.RawUrl))
            End If
        End Sub

        Public Sub AddToLogFile(ByVal message As String, ByVal ex As Exception, ByVal formName As String, ByVal userCode As String)
            Dim logFile As String = HostingEnvironment.MapPath(ConfigurationManager.AppSettings("LogFile"))
            ' Each entry is a timestamped message line followed by the exception text, so ex must
            ' be given.
            File.AppendAllText(logFile, DateTime.Now.ToString("yyyy-MM-dd HH:mm:ss") & " " & message & Environment.NewLine & ex.ToString() & Environment.NewLine)
        End Sub

        Public Sub ConvertToDate(ByVal text As String, ByRef value As Date, ByVal format As String)
            Dim parsed As Date
            ' When text is Nothing or does not match format exactly, value keeps whatever the
            ' caller passed in.
            If Date.TryParseExact(text, format, CultureInfo.InvariantCulture, DateTimeStyles.None, parsed) Then value = parsed
        End Sub
    End Class
End Namespace
