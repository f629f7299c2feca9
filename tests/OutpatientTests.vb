''' <summary>
''' Exercises the page's outpatient mode, chosen by OPIP=OP with a visit number in place of an
''' admission. Each instance makes fresh patient and visit ids and one browser signed in as a fresh
''' user, which every step of a test shares. The tests cover the heading chosen by EntryFrom, the
''' default period of today, the date-window boundaries, and saves that replace the visit's
''' investigations.
''' </summary>
Public Class OutpatientTests
    Private ReadOnly ptNo As String = Site.NewId("P")
    Private ReadOnly visitNo As String = Site.NewId("V")
    Private ReadOnly query As String = "OPIP=OP&Pt_No=" & ptNo & "&VisitNo=" & visitNo & "&DoCode=D1"
    Private ReadOnly browser As New Site(Site.NewId("U"))

    <Fact>
    Public Sub OpeningListsTodaysResultsForPeriodSearch()
        ' One second before today's midnight is outside the default period of today, so only TODAY
        ' is listed.
        Site.AddResult(ptNo, Nothing, "YESTERDAY", Date.Today.AddSeconds(-1))
        Site.AddResult(ptNo, Nothing, "TODAY", Date.Today)
        browser.Open(query & "&EntryFrom=CA")
        Assert.Contains(">DISCHARGE SUMMARY INVESTIGATION</div>", browser.Html)
        Assert.Contains("$('.OpHide').hide(); $('#OptPeriod').attr('checked','True'); $('#txtFromDate').show(); $('#TxtToDate').show();", browser.Html)
        Assert.Equal(Date.Today.ToString("dd/MM/yyyy"), browser.Value("txtFromDate"))
        Assert.Equal(Date.Today.ToString("dd/MM/yyyy"), browser.Value("TxtToDate"))
        Assert.Equal("TODAY", browser.Rows())
        browser.Open(query)
        Assert.Contains(">VISIT SUMMARY INVESTIGATION</div>", browser.Html)
    End Sub

    <Fact>
    Public Sub SearchListsThePeriodOrEverythingUpToTheToDate()
        Dim day As Date = Date.Today.AddDays(-20)
        Site.AddResult(ptNo, Nothing, "BEFORE", day.AddSeconds(-1))
        Site.AddResult(ptNo, Nothing, "FIRST", day)
        Site.AddResult(ptNo, Nothing, "LAST", day.AddDays(2).AddSeconds(-1))
        Site.AddResult(ptNo, Nothing, "AFTER", day.AddDays(2))
        browser.Open(query)
        browser.PostBack("btnSearch", "txtFromDate", day.ToString("dd/MM/yyyy"), "TxtToDate", day.AddDays(1).ToString("dd/MM/yyyy"))
        Assert.Equal("FIRST LAST", browser.Rows())
        ' TxtToDate keeps day+1 from the previous postback, so an empty from-date lists everything
        ' through that day, leaving out AFTER at the following midnight.
        browser.PostBack("btnSearch", "txtFromDate", "")
        Assert.Equal("BEFORE FIRST LAST", browser.Rows())
    End Sub

    <Fact>
    Public Sub SaveReplacesTheVisitsInvestigationsAndRelistsThemTicked()
        Site.AddResult(ptNo, Nothing, "TSH", Date.Today)
        Site.AddResult(ptNo, Nothing, "T4", Date.Today.AddMinutes(1))
        browser.Open(query)
        browser.PostBack("btnApprove", browser.Field("TSH", "chk"), "on")
        Assert.Contains("ShowSuccess();", browser.Html)
        Assert.Equal("TSH:S T4", browser.Rows())
        ' Unticking TSH and ticking T4 replaces the visit's rows, so only T4 stays saved.
        browser.PostBack("btnApprove", browser.Field("TSH", "chk"), Nothing, browser.Field("T4", "chk"), "on")
        Assert.Equal("TSH T4:S", browser.Rows())
        Assert.Equal("T4", Site.Sql("SELECT string_agg(pd_code, ' ') FROM visit_investigation WHERE pt_no = @p0 AND visitno = @p1", ptNo, visitNo))
    End Sub
End Class
