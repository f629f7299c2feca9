''' <summary>
''' Checks access to the page and its basic rendering. A Site made without a user code never signs
''' in, so the page answers 302 Found to the sign-in URL with the encoded return path. A signed-in
''' user gets 200 with the procedure table headers and the error dialog script.
''' </summary>
Public Class PageTests
    Private ReadOnly query As String = "IPNO=" & Site.NewId("I") & "&Pt_No=" & Site.NewId("P") & "&CvSlno=1&TRSLNo=1&DoCode=D1"

    <Fact>
    Public Sub RequestWithoutSignedInUserIsSentToSignIn()
        Dim response As HttpResponseMessage = New Site().Open(query)
        Assert.Equal(HttpStatusCode.Found, response.StatusCode)
        Assert.StartsWith("/SignIn.aspx?ReturnUrl=%2fEMR%2fDischargeInvestigation.aspx%3fIPNO%3d", response.Headers.Location.OriginalString)
    End Sub

    <Fact>
    Public Sub SignedInUserOpensThePage()
        Dim browser As New Site(Site.NewId("U"))
        Assert.Equal(HttpStatusCode.OK, browser.Open(query).StatusCode)
        Assert.Contains("Pending Procedure", browser.Html)
        Assert.Matches("<th[^>]*>Sl No</th>", browser.Html)
        Assert.Matches("<input name=""rptProcReq\$ctl00\$chkImphead""[^>]*/>Important</th>", browser.Html)
        Assert.Matches("<input name=""rptProcReq\$ctl00\$chkAll""[^>]*/>Select</th>", browser.Html)
        Assert.Contains("function ShowError(title, message)", browser.Html)
    End Sub
End Class
