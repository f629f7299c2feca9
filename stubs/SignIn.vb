' Stand-in for the hospital system's sign-in page (served as ~/SignIn.aspx, the forms login URL):
' it signs in the user code it is given, with no password, into Session("UserCode") and returns to ReturnUrl.
Public Class SignIn
    Implements IHttpHandler, IRequiresSessionState

    Public ReadOnly Property IsReusable As Boolean Implements IHttpHandler.IsReusable
        Get
            Return True
        End Get
    End Property

    Public Sub ProcessRequest(ByVal context As HttpContext) Implements IHttpHandler.ProcessRequest
        Dim returnUrl As String = If(context.Request("ReturnUrl"), "~/")
        If String.IsNullOrEmpty(context.Request("UserCode")) Then
            context.Response.Write("<form method=""get""><input type=""hidden"" name=""ReturnUrl"" value=""" & HttpUtility.HtmlAttributeEncode(returnUrl) &
                                   """ />User code <input name=""UserCode"" /> <input type=""submit"" value=""Sign in"" /></form>")
        Else
            context.Session("UserCode") = context.Request("UserCode")
            context.Response.Redirect(returnUrl)
        End If
    End Sub
End Class
