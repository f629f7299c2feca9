''' <summary>
''' Drives the inpatient discharge investigation page through Site against the database. Each
''' instance makes random patient and admission ids, which keep the rows of separate tests apart,
''' and its constructor seeds the admission. Tests then add lab results, summaries, saved
''' investigations or users, open the page with query, and check what it rendered through Rows,
''' Value, IsChecked and Html, and what it stored through Sql and Saved.
''' </summary>
Public Class InpatientTests
    ''' <summary>
    ''' Tests match this script character for character, so it must stay identical to the text the
    ''' page emits to make the form read-only.
    ''' </summary>
    Private Const Disable As String = "$('input, select,  textarea,#btnApprove,#btnSearch,#btnClear').attr('disabled','disabled');"
    Private ReadOnly ptNo As String = Site.NewId("P")
    Private ReadOnly ipNo As String = Site.NewId("I")
    Private ReadOnly query As String = "IPNO=" & ipNo & "&Pt_No=" & ptNo & "&CvSlno=1&TRSLNo=4&DoCode=D1"

    Public Sub New()
        Site.Sql("INSERT INTO ip_admission VALUES (@p0, @p1, NULL, 'A')", ipNo, Date.Today.AddDays(-30))
    End Sub

    Private Function AddSummary(ByVal approval As String) As Integer
        ' Returns the new ds_slno; approval N gives an editable summary and Y one the page must
        ' show disabled.
        Return CInt(Site.Sql("INSERT INTO discharge_summary (ipno, pt_no, dsc_approval) VALUES (@p0, @p1, @p2) RETURNING ds_slno", ipNo, ptNo, approval))
    End Function

    Private Function NewUser(ByVal name As String) As String
        Dim code As String = Site.NewId("U")
        Site.Sql("INSERT INTO app_user VALUES (@p0, @p1)", code, name)
        Return code
    End Function

    Private Function Saved() As String
        ' Gives pd_code:dic_impinvgst pairs sorted by pd_code, e.g. HB:Y WBC:N; with no rows
        ' string_agg yields NULL, which Convert.ToString returns as an empty string.
        Return Convert.ToString(Site.Sql("SELECT string_agg(i.pd_code || ':' || i.dic_impinvgst, ' ' ORDER BY i.pd_code) FROM discharge_investigation i" &
                             " JOIN discharge_summary s USING (ds_slno) WHERE s.ipno = @p0", ipNo))
    End Function

    <Fact>
    Public Sub OpeningShowsTheSummaryWithItsSavedAndImportantResults()
        Site.AddResult(ptNo, ipNo, "HB", Date.Today.AddDays(-2))
        Site.AddResult(ptNo, ipNo, "WBC", Date.Today.AddDays(-1))
        Dim dsSlNo As Integer = AddSummary("N")
        ' HB is saved as Y and WBC as N, so the page should tick both for the summary and only HB
        ' as important: HB:SI WBC:S.
        Site.Sql("INSERT INTO discharge_investigation (ds_slno, ipno, dic_impinvgst, bmc_slno, bmc_cnt, pd_code, tsc_pdcodesub)" &
                 " SELECT @p0, ipno, CASE pd_code WHEN 'HB' THEN 'Y' ELSE 'N' END, bmc_slno, bmc_cnt, pd_code, tsc_pdcodesub FROM lab_result WHERE ipno = @p1", dsSlNo, ipNo)
        Dim browser As New Site(NewUser("Dr. A"))
        browser.Open(query)
        Assert.Equal(dsSlNo.ToString(), browser.Value("hdnDsslno"))
        Assert.Equal("HB:SI WBC:S", browser.Rows())
        Assert.True(browser.IsChecked("$chkAll"))
        Assert.False(browser.IsChecked("$chkImphead"))
        Assert.Equal(Date.Today.ToString("dd/MM/yyyy"), browser.Value("txtFromDate"))
        Assert.Equal(Date.Today.ToString("dd/MM/yyyy"), browser.Value("TxtToDate"))
        Assert.DoesNotContain(Disable, browser.Html)
        ' Opening the page should write the query's TRSLNo=4 into the existing summary.
        Assert.Equal("4", Site.Sql("SELECT trslno FROM discharge_summary WHERE ds_slno = @p0", dsSlNo))
    End Sub

    <Fact>
    Public Sub ApprovedSummaryComesDisabled()
        AddSummary("Y")
        Dim browser As New Site(NewUser("Dr. A"))
        browser.Open(query)
        Assert.Contains(Disable, browser.Html)
    End Sub

    <Fact>
    Public Sub SummaryOpenedByAnotherUserIsLockedUntilThatUserReleasesIt()
        Dim first As New Site(NewUser("Dr. First"))
        Dim secondCode As String = NewUser("Dr. Second")
        Dim second As New Site(secondCode)
        first.Open(query)
        second.Open(query)
        Assert.Contains("already opened by Dr. First Cannot change", second.Html)
        Assert.Contains(Disable, second.Html)
        ' Posting btnDSUser clears the first user's open mark, so the reopen shows no lock and
        ' string_agg returns only the second user's code.
        first.PostBack("btnDSUser")
        second.Open(query)
        Assert.DoesNotContain("already opened by", second.Html)
        Assert.Equal(secondCode, Site.Sql("SELECT string_agg(user_open, ' ') FROM ds_open_user WHERE ipno = @p0", ipNo))
    End Sub

    <Fact>
    Public Sub SearchListsTheAdmissionThePeriodOrAllOfThePatientsResults()
        ' BEFORE is one second before day and FIRST exactly at day; LAST is one second before
        ' midnight ending day+2 and AFTER at that midnight; only LAST and AFTER belong to the
        ' admission.
        Dim day As Date = Date.Today.AddDays(-20)
        Site.AddResult(ptNo, Nothing, "BEFORE", day.AddSeconds(-1))
        Site.AddResult(ptNo, Nothing, "FIRST", day)
        Site.AddResult(ptNo, ipNo, "LAST", day.AddDays(3).AddSeconds(-1))
        Site.AddResult(ptNo, ipNo, "AFTER", day.AddDays(3))
        Dim browser As New Site(NewUser("Dr. A"))
        browser.Open(query)
        ' OptCurrent names the radio group and OptPeriod is the chosen value; the whole to-date
        ' day counts, so the result is FIRST LAST.
        browser.PostBack("btnSearch", "OptCurrent", "OptPeriod", "txtFromDate", day.ToString("dd/MM/yyyy"), "TxtToDate", day.AddDays(2).ToString("dd/MM/yyyy"))
        Assert.Equal("FIRST LAST", browser.Rows())
        browser.PostBack("btnSearch", "OptCurrent", "OptCurrent")
        Assert.Equal("LAST AFTER", browser.Rows())
        browser.PostBack("btnSearch", "OptCurrent", "OptAll")
        Assert.Equal("BEFORE FIRST LAST AFTER", browser.Rows())
    End Sub

    <Fact>
    Public Sub ClearEmptiesTheList()
        Site.AddResult(ptNo, ipNo, "HB", Date.Today)
        Dim browser As New Site(NewUser("Dr. A"))
        browser.Open(query)
        browser.PostBack("btnClear")
        Assert.Equal("", browser.Rows())
    End Sub

    <Fact>
    Public Sub SaveCreatesTheSummaryThenReplacesItsInvestigations()
        Site.AddResult(ptNo, ipNo, "HB", Date.Today.AddDays(-3))
        Site.AddResult(ptNo, ipNo, "WBC", Date.Today.AddDays(-2))
        Site.AddResult(ptNo, ipNo, "CRP", Date.Today.AddDays(-1))
        Dim browser As New Site(NewUser("Dr. A"))
        browser.Open(query)
        ' The first save, with no summary yet, creates one: HB is ticked for the summary and as
        ' important, WBC for the summary only.
        browser.PostBack("btnApprove", browser.Field("HB", "chk"), "on", browser.Field("HB", "chkImp"), "on", browser.Field("WBC", "chk"), "on")
        Assert.Contains("ShowSuccess();", browser.Html)
        Assert.Contains("$('#btnSearch').click();", browser.Html)
        Assert.Equal("HB:Y WBC:N", Saved())
        browser.Open(query)
        Assert.Equal("HB:SI WBC:S CRP", browser.Rows())
        ' The summary count staying at one shows this save edits the existing summary, and WBC's
        ' row is gone.
        browser.PostBack("btnApprove", browser.Field("HB", "chkImp"), Nothing, browser.Field("WBC", "chk"), Nothing, browser.Field("CRP", "chk"), "on", browser.Field("CRP", "chkImp"), "on")
        Assert.Contains("ShowSuccess();", browser.Html)
        Assert.Equal("CRP:Y HB:N", Saved())
        Assert.Equal(1L, Site.Sql("SELECT count(*) FROM discharge_summary WHERE ipno = @p0", ipNo))
        browser.Open(query)
        Assert.Equal("HB:S WBC CRP:SI", browser.Rows())
    End Sub

    <Fact>
    Public Sub FailedSaveShowsTheErrorAndLogsIt()
        Site.AddResult(ptNo, ipNo, "HB", Date.Today)
        Dim browser As New Site(NewUser("Dr. A"))
        browser.Open(query)
        ' PostgreSQL rejects a NUL character in the PD_CODE, so the whole save rolls back, and the
        ' log gets a line naming the method and admission followed by the PostgresException.
        browser.PostBack("btnApprove", browser.Field("HB", "chk"), "on", browser.Field("HB", "hidPdCode"), "HB" & ChrW(0))
        Assert.Contains("ShowError('Error',", browser.Html)
        Assert.Equal("", Saved())
        Dim log As String = IO.File.ReadAllText(IO.Path.Combine(Site.Root, "src", "App_Data", "error.log"))
        Assert.Matches("Method : SaveDischargeInvgst , Exception: [^\n]*" & ipNo & "[^\n]*\n\S*PostgresException", log)
    End Sub
End Class
