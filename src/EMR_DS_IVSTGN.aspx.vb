Imports Cylaza.Mediware.CAS.Domain
Imports System.Web
Imports System.Web.Security
Imports Cylaza.Mediware.CAS.Core
Imports System.Web.UI
Imports System.Web.UI.WebControls
Imports System.Data.SqlClient
Imports System.Web.UI.HtmlControls
Imports System.IO
Imports System.Collections.Generic
Imports System.Data

Partial Class EMR_DischargeInvestigation
Inherits System.Web.UI.Page
    ''' <summary>
    ''' Runs on every request, postbacks included. For any OPIP value other than "OP" it first reads
    ''' the discharge summary header, so hdnDsslno is already filled when the inpatient grid is
    ''' loaded further down on first load.
    ''' </summary>
    Protected Sub EMR_DischargeInvestigation_Load(sender As Object, e As EventArgs) Handles Me.Load
        Dim dtDSIvgst As New DataTable
        Dim DsBLL As New DischargeSummaryBLL
        Dim fn As New GenFunction
        Try
            If Request("OPIP") <> "OP" Then
                dtDSIvgst = DsBLL.GetDischargeSummary(Request("IPNO"), Request("CVSLNO"), Request("TRSLNo"), Request("DoCode"))
                If dtDSIvgst.Rows.Count > 0 Then
                    ' Only a non-empty serial is copied, so an empty Ds_slno leaves hdnDsslno with
                    ' whatever value it already holds.
                    If dtDSIvgst.Rows(0).Item("Ds_slno").ToString() <> "" Then
                        hdnDsslno.Value = dtDSIvgst.Rows(0).Item("Ds_slno").ToString()
                    End If
                    ' An approved summary (DSC_APPROVAL = "Y") is locked on the client. Because
                    ' this block sits outside the IsPostBack test, the lock is registered again on
                    ' every round trip.
                    If dtDSIvgst IsNot Nothing AndAlso dtDSIvgst.Rows.Count > 0 AndAlso dtDSIvgst.Rows(0)("DSC_APPROVAL") = "Y" Then
                        fn.RunScript(Me, "$('input, select,  textarea,#btnApprove,#btnSearch,#btnClear').attr('disabled','disabled');", True)
                    End If
                End If
            End If
            ' First-load setup only. Later postbacks keep the user's dates and grid through view
            ' state.
            If Not IsPostBack Then
                fn.CheckSession()
                DsBLL.UpdateTrslno(Request("TrSlno"), Request("IpNo"), Request("DoCode"))
                ' Both boxes default to today in dd/MM/yyyy with the invariant culture. That is
                ' the same pattern later passed to ConvertToDate, so the defaults parse back
                ' without change.
                txtFromDate.Value = DateTime.Today.ToString("dd/MM/yyyy", System.Globalization.CultureInfo.InvariantCulture)
                TxtToDate.Value = DateTime.Today.ToString("dd/MM/yyyy", System.Globalization.CultureInfo.InvariantCulture)
                ' Outpatient path. EntryFrom "CA" selects the discharge title and any other value
                ' selects the visit title. Period selection is forced, the inpatient-only controls
                ' (.OpHide) are hidden, and the grid comes from the visit summary list.
                If Request("OPIP") = "OP" Then
                    If Request("EntryFrom") = "CA" Then
                        divTitle.InnerHtml = "DISCHARGE SUMMARY INVESTIGATION"
                    Else
                        divTitle.InnerHtml = "VISIT SUMMARY INVESTIGATION"
                    End If
                    fn.RunScript(Me, "$('.OpHide').hide(); $('#OptPeriod').attr('checked','True'); $('#txtFromDate').show(); $('#TxtToDate').show();", True)
                    LoadVisitSummInvestigation()
                    ' Leaving here on the outpatient first load skips the open-by-another-user
                    ' check below, which applies only to inpatients anyway.
                    Exit Sub
                Else
                    ' Inpatient first load uses the serial set above and lists in "C" mode.
                    LoadDischargeInvestigation(hdnDsslno.Value)
                End If
            End If
            ' Registered scripts are not kept across postbacks, so the outpatient hiding is sent
            ' again on each later request.
            If Request("OPIP") = "OP" Then
                fn.RunScript(Me, "$('.OpHide').hide(); $('#OptPeriod').attr('checked','True'); $('#txtFromDate').show(); $('#TxtToDate').show();", True)
            Else
                Dim Ds As New IPDischargeBLL
                Dim dtAco As New DataTable
                ' The empty last argument is the lookup form of this call. If the returned
                ' USER_OPEN differs from the session user, the page warns and locks. No row, or a
                ' matching user, leaves it editable.
                dtAco = Ds.CheckDSOpenUser(Request("Pt_No"), Request("IPNO"), Request("CvSlno"), "")
                If dtAco.Rows.Count > 0 Then
                    If dtAco.Rows(0).Item("USER_OPEN") <> HttpContext.Current.Session("UserCode") Then
                        ' The other user's name is JavaScript-encoded, so a quote in it cannot
                        ' break the generated ShowError call.
                        fn.RunScript(Me, "ShowError('Warning','This Discharge Summary is already opened by " & HttpUtility.JavaScriptStringEncode(Convert.ToString(dtAco.Rows(0).Item("UserName"))) & " Cannot change until that user closed.');", True)
                        fn.RunScript(Me, "$('input, select,  textarea,#btnApprove,#btnSearch,#btnClear').attr('disabled','disabled');", True)
                    End If
                End If
            End If
        Catch ex As Exception
            Dim lx As New GenFunction()
            ' Errors are logged with the method name and raw URL, then shown to the user. The page
            ' still renders whatever was bound before the failure.
            lx.AddToLogFile("Method : " & System.Reflection.MethodInfo.GetCurrentMethod().Name & " , Exception: " & ex.Message & " Exception Path : " & HttpContext.Current.Request.RawUrl, ex, "", "")
            RunScript("ShowError('Error','" + HttpUtility.JavaScriptStringEncode(ex.Message) + "');")
        Finally
        End Try
    End Sub
    ''' <summary>
    ''' Makes the same call as the load check but with mode "C" and discards the returned table, so
    ''' only the call itself matters here.
    ''' </summary>
    Protected Sub btnDSUser_ServerClick(sender As Object, e As EventArgs) Handles btnDSUser.ServerClick
        Dim Ds As New IPDischargeBLL
        Ds.CheckDSOpenUser(Request("Pt_No"), Request("IPNO"), Request("CvSlno"), "C")
    End Sub
    ''' <summary>
    ''' Binds the inpatient grid in current ("C") mode with both dates at DateTime.MinValue, then
    ''' ticks boxes from the data. Returns True on success, or False after logging and showing the
    ''' error.
    ''' </summary>
    Private Function LoadDischargeInvestigation(Optional ByVal _dsslno As String = "") As Boolean
        Dim dtSearch As System.Data.DataTable = New System.Data.DataTable
        Dim bllNR As IPDischargeBLL = New IPDischargeBLL
        Dim c As Integer = 0
        Dim chkFlag As Integer = 0
        Dim ChkCount As Integer = 0
        Try
            ' The serial argument defaults to "" when none is passed. The page load passes
            ' hdnDsslno.Value, which is empty if no summary row was found.
            dtSearch = bllNR.GetDischargeInvestigation(Request("IPNo"), Request("Pt_No"), "C", DateTime.MinValue, DateTime.MinValue, Request("DoCode"), _dsslno)
            rptProcReq.DataSource = dtSearch
            rptProcReq.DataBind()
            ' Repeater item i is created from table row i in the same order, so indexing
            ' dtSearch.Rows by the item index reads that item's own data.
            For iRowCount As Integer = 0 To rptProcReq.Items.Count - 1
                ChkCount = ChkCount + 1
                ' A non-null SavedPdcode marks an investigation already saved for this summary, so
                ' its row box starts ticked.
                If Not IsDBNull(dtSearch.Rows(iRowCount).Item("SavedPdcode")) Then
                    CType(rptProcReq.Items(iRowCount).FindControl("chk"), HtmlInputCheckBox).Checked = True
                    chkFlag = chkFlag + 1
                End If

                ' With a null DIC_IMPInvgst, chkImp keeps its markup default. Only an explicit
                ' value sets or clears it.
                If Not IsDBNull(dtSearch.Rows(iRowCount).Item("DIC_IMPInvgst")) Then
                    If dtSearch.Rows(iRowCount).Item("DIC_IMPInvgst") = "Y" Then
                        CType(rptProcReq.Items(iRowCount).FindControl("chkImp"), HtmlInputCheckBox).Checked = True
                        c = c + 1
                    Else
                        CType(rptProcReq.Items(iRowCount).FindControl("chkImp"), HtmlInputCheckBox).Checked = False
                    End If
                End If
            Next
            ' Header boxes are ticked only when every row is. For example, 4 rows with 4 saved and
            ' 3 important tick chkAll but leave chkImphead clear. Controls(0) is the header item,
            ' so a HeaderTemplate must exist or this throws.
            If ChkCount > 0 Then
                If c = ChkCount Then
                    CType(rptProcReq.Controls(0).Controls(0).FindControl("chkImphead"), HtmlInputCheckBox).Checked = True
                Else
                    CType(rptProcReq.Controls(0).Controls(0).FindControl("chkImphead"), HtmlInputCheckBox).Checked = False
                End If

                If chkFlag = ChkCount Then
                    CType(rptProcReq.Controls(0).Controls(0).FindControl("chkAll"), HtmlInputCheckBox).Checked = True
                Else
                    CType(rptProcReq.Controls(0).Controls(0).FindControl("chkAll"), HtmlInputCheckBox).Checked = False
                End If
            Else
                ' With no rows, both header boxes are cleared rather than left at their markup
                ' state.
                CType(rptProcReq.Controls(0).Controls(0).FindControl("chkAll"), HtmlInputCheckBox).Checked = False
                CType(rptProcReq.Controls(0).Controls(0).FindControl("chkImphead"), HtmlInputCheckBox).Checked = False
            End If
            Return True
        Catch ex As Exception
            Dim lx As New GenFunction()
            lx.AddToLogFile("Method : " & System.Reflection.MethodInfo.GetCurrentMethod().Name & " , Exception: " & ex.Message & " Exception Path : " & HttpContext.Current.Request.RawUrl, ex, "", "")
            RunScript("ShowError('Error','" + HttpUtility.JavaScriptStringEncode(ex.Message) + "');")
            Return False
        End Try
    End Function
    ''' <summary>
    ''' Lists the patient's investigations for the outpatient visit summary between the two date
    ''' boxes. No boxes are pre-ticked here, unlike the inpatient loader.
    ''' </summary>
    Private Function LoadVisitSummInvestigation() As Boolean
        Dim dt As New DataTable
        Dim VsBLL As New OpVisitSummaryBLL
        Dim Gf As New GenFunction
        Try
            Dim _frmDate As Date
            Dim _toDate As Date
            ' A blank box leaves its Date at the VB default (Date.MinValue), and that value is
            ' passed on as the bound.
            If txtFromDate.Value.Trim <> "" Then
                Gf.ConvertToDate(txtFromDate.Value, _frmDate, "dd/MM/yyyy")
            End If
            If TxtToDate.Value.Trim <> "" Then
                Gf.ConvertToDate(TxtToDate.Value, _toDate, "dd/MM/yyyy")
            End If
            dt = VsBLL.GetInvestigationList(Request("Pt_No"), _frmDate, _toDate, "")
            rptProcReq.DataSource = dt
            rptProcReq.DataBind()
            Return True
        Catch ex As Exception
            Dim lx As New GenFunction()
            lx.AddToLogFile("Method : " & System.Reflection.MethodInfo.GetCurrentMethod().Name & " , Exception: " & ex.Message & " Exception Path : " & HttpContext.Current.Request.RawUrl, ex, "", "")
            RunScript("ShowError('Error','" + HttpUtility.JavaScriptStringEncode(ex.Message) + "');")
            Return False
        End Try
    End Function
    ''' <summary>
    ''' Search button. Outpatients simply reload the dated visit list. Inpatients list by the
    ''' selected radio option, then apply the same tick rules as LoadDischargeInvestigation.
    ''' </summary>
    Protected Sub BtnShow_ServerClick(sender As Object, e As EventArgs) Handles btnSearch.ServerClick
        Dim dtSearch As System.Data.DataTable = New System.Data.DataTable
        Dim bllNR As IPDischargeBLL = New IPDischargeBLL
        Dim Gf As New GenFunction
        Dim ChkCount As Integer = 0
        Dim c As Integer = 0
        Dim d As Integer = 0
        If Request("OPIP") = "OP" Then
            LoadVisitSummInvestigation()
        Else
            Dim _frmDate As Date
            Dim _toDate As Date
            If txtFromDate.Value.Trim <> "" Then
                Gf.ConvertToDate(txtFromDate.Value, _frmDate, "dd/MM/yyyy")
            End If
            If TxtToDate.Value.Trim <> "" Then
                Gf.ConvertToDate(TxtToDate.Value, _toDate, "dd/MM/yyyy")
            End If
            ' Mode is "C" when OptCurrent is checked, otherwise "P" when OptPeriod is checked,
            ' otherwise "A". The parsed dates are sent in every mode. For example, OptPeriod with
            ' both boxes filled sends "P" and the two parsed dates.
            dtSearch = bllNR.GetDischargeInvestigation(Request("IPNo"), Request("Pt_No"), IIf(OptCurrent.Checked, "C", IIf(OptPeriod.Checked, "P", "A")), _frmDate, _toDate, Request("DoCode"), hdnDsslno.Value)
            rptProcReq.DataSource = dtSearch
            rptProcReq.DataBind()

            ' Here c counts saved rows and d counts important rows, the reverse of the letters
            ' used in LoadDischargeInvestigation.
            For iRowCount As Integer = 0 To rptProcReq.Items.Count - 1
                ChkCount = ChkCount + 1

                If Not IsDBNull(dtSearch.Rows(iRowCount).Item("SavedPdcode")) Then
                    CType(rptProcReq.Items(iRowCount).FindControl("chk"), HtmlInputCheckBox).Checked = True
                    c = c + 1
                End If

                If Not IsDBNull(dtSearch.Rows(iRowCount).Item("DIC_IMPInvgst")) Then
                    If dtSearch.Rows(iRowCount).Item("DIC_IMPInvgst") = "Y" Then
                        CType(rptProcReq.Items(iRowCount).FindControl("chkImp"), HtmlInputCheckBox).Checked = True
                        d = d + 1
                    Else
                        CType(rptProcReq.Items(iRowCount).FindControl("chkImp"), HtmlInputCheckBox).Checked = False
                    End If
                End If
            Next
            If ChkCount > 0 Then
                If d = ChkCount Then
                    CType(rptProcReq.Controls(0).Controls(0).FindControl("chkImphead"), HtmlInputCheckBox).Checked = True
                Else
                    CType(rptProcReq.Controls(0).Controls(0).FindControl("chkImphead"), HtmlInputCheckBox).Checked = False
                End If

                If c = ChkCount Then
                    CType(rptProcReq.Controls(0).Controls(0).FindControl("chkAll"), HtmlInputCheckBox).Checked = True
                Else
                    CType(rptProcReq.Controls(0).Controls(0).FindControl("chkAll"), HtmlInputCheckBox).Checked = False
                End If
            Else
                CType(rptProcReq.Controls(0).Controls(0).FindControl("chkAll"), HtmlInputCheckBox).Checked = False
                CType(rptProcReq.Controls(0).Controls(0).FindControl("chkImphead"), HtmlInputCheckBox).Checked = False
            End If

            ' Date boxes are shown only for period mode, because their client visibility resets on
            ' every postback.
            If OptPeriod.Checked = True Then
                RunScript("$('#txtFromDate').show();$('#TxtToDate').show();")
            Else
                RunScript("$('#txtFromDate').hide();$('#TxtToDate').hide();")
            End If

            ' Registered after the grid and visibility scripts, so SetDatatable runs on the
            ' freshly rendered rows.
            RunScript("SetDatatable();")
        End If
    End Sub
    ''' <summary>
    ''' Each call gets a new GUID key, so repeated scripts are never dropped as duplicates and run
    ''' in registration order. Registering through ScriptManager makes them work in both full and
    ''' partial postbacks.
    ''' </summary>
    Private Sub RunScript(ByVal Script As String)
        System.Web.UI.ScriptManager.RegisterClientScriptBlock(Me, Me.GetType(), Guid.NewGuid().ToString(), Script, True)
    End Sub
    ''' <summary>
    ''' Rebinds the grid with empty inpatient and patient numbers in "C" mode, then blanks the
    ''' search fields on the client and reselects OptCurrent.
    ''' </summary>
    Protected Sub btnClear_ServerClick(sender As Object, e As EventArgs) Handles btnClear.ServerClick
        Dim dtSearch As System.Data.DataTable = New System.Data.DataTable
        Dim bllNR As IPDischargeBLL = New IPDischargeBLL
        dtSearch = bllNR.GetDischargeInvestigation("", "", "C", DateTime.MinValue, DateTime.MinValue, Request("DoCode"), "")
        rptProcReq.DataSource = dtSearch
        rptProcReq.DataBind()
        RunScript("$('#Txtptno').val('');$('#hdndocode').val('');$('#hdnPdCode').val('');$('#TxtPtname').val('');$('#txtDoctor').val('');$('#txtFromDate').val('');$('#TxtToDate').val('');$('#TxtProcedure').val('');$('#OptCurrent').attr('checked','checked');")
    End Sub
    ''' <summary>
    ''' Saves the ticked inpatient investigations against the discharge summary, adding a new
    ''' summary when none exists and editing the existing one otherwise. On success it re-runs the
    ''' search. It returns True whenever no exception occurs, even if the save reports failure.
    ''' </summary>
    Private Function SaveDischargeInvgst() As Boolean
        Try
            Dim itemsIvgst As New List(Of IPDischargeInvgstDto)
            Dim gf As New GenFunction
            Dim dtDs As New DataTable
            Dim dtAddis As New DataTable
            Dim mastdto As New DischargeDiagnosisMastDto
            Dim DsBLL As New DischargeDiagnosisBLL
            Dim _dsbll As New IPDischargeBLL
            Dim dsummbll As New DischargeSummaryBLL()
            dtDs = DsBLL.GetDischargeSummary(Request("IPNo"), Request("CVSLNO"), Request("TRSLNo"))
            dtAddis = dsummbll.GetIPadmissDischarge(Request("IPNo"))
            ' Discharge time is now, unless the admission row has both IPC_STATUS and IPD_DISC
            ' set. In that case the recorded IPD_DISC is used.
            Dim _dtDisTime As DateTime = DateTime.Now
            If dtAddis.Rows.Count > 0 Then
                If Not IsDBNull(dtAddis.Rows(0).Item("IPC_STATUS")) AndAlso Not IsDBNull(dtAddis.Rows(0).Item("IPD_DISC")) Then
                    _dtDisTime = dtAddis.Rows(0).Item("IPD_DISC")
                End If
            End If
            ' Admission time comes from Admitdate. With no admission row it falls back to now, so
            ' both times end up as now.
            Dim _dtAdmitTime As DateTime
            If dtAddis.Rows.Count > 0 Then
                _dtAdmitTime = dtAddis.Rows(0).Item("Admitdate")
            Else
                _dtAdmitTime = DateTime.Now
            End If
            With mastdto
                .DO_CODE = Request("DoCode")
                .IPD_date = _dtAdmitTime
                .IPD_disc = _dtDisTime
                .IPNO = Request("IPNo")
                .PT_NO = Request("Pt_No")
                .US_CODE = Session("UserCode")
                .OtherDiagnosis = ""
                .CvSlno = Request("CVSLNO")
                .TrSlno = Request("TRSLNo")
            End With
            ' Only rows whose chk box is ticked are saved. Each row's values come from its hidden
            ' fields, which are posted back with the form.
            For iRowCount As Integer = 0 To rptProcReq.Items.Count - 1
                Dim Iivgstdto As New IPDischargeInvgstDto
                If CType(rptProcReq.Items(iRowCount).FindControl("chk"), HtmlInputCheckBox).Checked = True Then
                    With Iivgstdto
                        .IPno = Request("IpNo")
                        .BMC_SLNO = CType(rptProcReq.Items(iRowCount).FindControl("hidBmcSlno"), HtmlInputHidden).Value
                        .BMC_CNT = CType(rptProcReq.Items(iRowCount).FindControl("hidBmcCnt"), HtmlInputHidden).Value
                        .PD_CODE = CType(rptProcReq.Items(iRowCount).FindControl("hidPdCode"), HtmlInputHidden).Value
                        .TSC_PDCODESUB = CType(rptProcReq.Items(iRowCount).FindControl("hidPdCodeSub"), HtmlInputHidden).Value
                        ' Val reads leading digits and yields 0 for blank or non-numeric text. For
                        ' example, "" gives 0 and "12a" gives 12.
                        .TGN_NO = Val(CType(rptProcReq.Items(iRowCount).FindControl("hidTgnNo"), HtmlInputHidden).Value)
                        .PDC_REPTYPE = CType(rptProcReq.Items(iRowCount).FindControl("hidRepType"), HtmlInputHidden).Value
                        .PG_CODE = CType(rptProcReq.Items(iRowCount).FindControl("hidPgCode"), HtmlInputHidden).Value
                        .PGC_DESC = CType(rptProcReq.Items(iRowCount).FindControl("hidPgcDesc"), HtmlInputHidden).Value
                        .PGC_DESC_TESTGROUP = CType(rptProcReq.Items(iRowCount).FindControl("hidPgcTestGroup"), HtmlInputHidden).Value
                        .PG_CODE_TESTGROUP = CType(rptProcReq.Items(iRowCount).FindControl("hidPgcTestGroupCode"), HtmlInputHidden).Value
                        ' Collection time uses a 12-hour pattern with an AM/PM designator, so the
                        ' hidden value must be rendered in that form.
                        gf.ConvertToDate(CType(rptProcReq.Items(iRowCount).FindControl("hidDate"), HtmlInputHidden).Value, .BMD_COLL, "dd/MM/yyyy hh:mm:ss tt")
                        .PDN_ORDER = Val(CType(rptProcReq.Items(iRowCount).FindControl("hidPdnOrder"), HtmlInputHidden).Value)
                        .TestType = CType(rptProcReq.Items(iRowCount).FindControl("hidTestType"), HtmlInputHidden).Value
                        ' The important flag is stored as "Y" or "N" and is read back by the
                        ' loaders through DIC_IMPInvgst.
                        If CType(rptProcReq.Items(iRowCount).FindControl("chkImp"), HtmlInputCheckBox).Checked = True Then
                            .ImpIvstgn = "Y"
                        Else
                            .ImpIvstgn = "N"
                        End If
                    End With
                    itemsIvgst.Add(Iivgstdto)
                End If
            Next

            Dim _dsresult As Boolean

            ' With no existing summary the mode is "" and no DSSlNo is set. Otherwise the mode is
            ' "E" with the existing DS_SLNO, so the rows attach to that summary.
            If dtDs Is Nothing Or dtDs.Rows.Count <= 0 Then

                _dsresult = _dsbll.SaveDischargeInvgst(itemsIvgst, mastdto, "")

            Else
                mastdto.DSSlNo = dtDs.Rows(0)("DS_SLNO").ToString()
                _dsresult = _dsbll.SaveDischargeInvgst(itemsIvgst, mastdto, "E")
            End If
            If _dsresult Then
                RunScript("ShowSuccess();")
                ' Clicking the search button from script posts back to BtnShow_ServerClick, which
                ' reloads the grid with the saved ticks and the current filter.
                RunScript("$('#btnSearch').click();")
            Else
                RunScript("ShowError('Error','Failed to Save Discharge Investigation.');")
            End If
            Return True
        Catch ex As Exception
            Dim lx As New GenFunction()
            lx.AddToLogFile("Method : " & System.Reflection.MethodInfo.GetCurrentMethod().Name & " , Exception: " & ex.Message & " Exception Path : " & HttpContext.Current.Request.RawUrl, ex, "", "")
            RunScript("ShowError('Error','" + HttpUtility.JavaScriptStringEncode(ex.Message) + "');")
            Return False
        Finally
            ' The save button is re-enabled after every outcome: success, reported failure or
            ' exception.
            RunScript("$('#btSave').removeAttr('disabled');")
        End Try
    End Function
    ''' <summary>
    ''' Outpatient counterpart of SaveDischargeInvgst. It gathers the same row values, minus the
    ''' inpatient number and the important flag, and saves them by patient, VisitNo and doctor code.
    ''' It then reloads the list directly instead of through a search click.
    ''' </summary>
    Private Function SaveVisitSummInvgst() As Boolean
        Dim itemsIvgst As New List(Of IPDischargeInvgstDto)
        Dim gf As New GenFunction
        Dim opVsBll As New OpVisitSummaryBLL
        Try
            For iRowCount As Integer = 0 To rptProcReq.Items.Count - 1
                Dim Iivgstdto As New IPDischargeInvgstDto
                If CType(rptProcReq.Items(iRowCount).FindControl("chk"), HtmlInputCheckBox).Checked = True Then
                    With Iivgstdto
                        .BMC_SLNO = CType(rptProcReq.Items(iRowCount).FindControl("hidBmcSlno"), HtmlInputHidden).Value
                        .BMC_CNT = CType(rptProcReq.Items(iRowCount).FindControl("hidBmcCnt"), HtmlInputHidden).Value
                        .PD_CODE = CType(rptProcReq.Items(iRowCount).FindControl("hidPdCode"), HtmlInputHidden).Value
                        .TSC_PDCODESUB = CType(rptProcReq.Items(iRowCount).FindControl("hidPdCodeSub"), HtmlInputHidden).Value
                        .TGN_NO = Val(CType(rptProcReq.Items(iRowCount).FindControl("hidTgnNo"), HtmlInputHidden).Value)
                        .PDC_REPTYPE = CType(rptProcReq.Items(iRowCount).FindControl("hidRepType"), HtmlInputHidden).Value
                        .PG_CODE = CType(rptProcReq.Items(iRowCount).FindControl("hidPgCode"), HtmlInputHidden).Value
                        .PGC_DESC = CType(rptProcReq.Items(iRowCount).FindControl("hidPgcDesc"), HtmlInputHidden).Value
                        .PGC_DESC_TESTGROUP = CType(rptProcReq.Items(iRowCount).FindControl("hidPgcTestGroup"), HtmlInputHidden).Value
                        .PG_CODE_TESTGROUP = CType(rptProcReq.Items(iRowCount).FindControl("hidPgcTestGroupCode"), HtmlInputHidden).Value
                        gf.ConvertToDate(CType(rptProcReq.Items(iRowCount).FindControl("hidDate"), HtmlInputHidden).Value, .BMD_COLL, "dd/MM/yyyy hh:mm:ss tt")
                        .PDN_ORDER = Val(CType(rptProcReq.Items(iRowCount).FindControl("hidPdnOrder"), HtmlInputHidden).Value)
                        .TestType = CType(rptProcReq.Items(iRowCount).FindControl("hidTestType"), HtmlInputHidden).Value
                    End With
                    itemsIvgst.Add(Iivgstdto)
                End If
            Next

            ' VisitNo is read from the request only here, and PT_NO is looked up under a
            ' differently cased key than elsewhere.
            Dim _dsresult As Boolean = opVsBll.SaveVisitSumInvgst(itemsIvgst, Request("PT_NO"), Request("VisitNo"), Request("DoCode"))
            If _dsresult Then
                RunScript("ShowSuccess();")
                LoadVisitSummInvestigation()
            Else
                RunScript("ShowError('Error','Failed to Save Discharge Investigation.');")
            End If
            Return True
        Catch ex As Exception
            gf.AddToLogFile("Method : " & System.Reflection.MethodInfo.GetCurrentMethod().Name & " , Exception: " & ex.Message & " Exception Path : " & HttpContext.Current.Request.RawUrl, ex, "", "")
            RunScript("ShowError('Error','" + HttpUtility.JavaScriptStringEncode(ex.Message) + "');")
            Return False
        Finally
            RunScript("$('#btSave').removeAttr('disabled');")
        End Try
    End Function
    ''' <summary>
    ''' Approve is the save action: OPIP "OP" saves the visit summary and anything else saves the
    ''' discharge summary. The Boolean results are ignored because each save method reports to the
    ''' user itself.
    ''' </summary>
    Protected Sub btnApprove_ServerClick(sender As Object, e As EventArgs) Handles btnApprove.ServerClick
        If Request("OPIP") = "OP" Then
            SaveVisitSummInvgst()
        Else
            SaveDischargeInvgst()
        End If
    End Sub
    ''' <summary>
    ''' The handler is empty. Per-row checkbox state is set in the loops after DataBind instead.
    ''' </summary>
    Protected Sub rptProcReq_ItemDataBound(sender As Object, e As RepeaterItemEventArgs) Handles rptProcReq.ItemDataBound
    End Sub
End Class
