Namespace Cylaza.Mediware.CAS.Core
    Public Class DischargeSummaryBLL
        ' The admission's discharge summary: DS_SLNO and DSC_APPROVAL (N until approved).
        Public Function GetDischargeSummary(ByVal ipNo As String, ByVal cvSlNo As String, ByVal trSlNo As String, ByVal doCode As String) As DataTable
            ' Matches on ipno alone, so an admission with no summary gives an empty table and one
            ' with several summaries gives several rows.
            Return Db.GetTable("SELECT ds_slno, dsc_approval FROM discharge_summary WHERE ipno = @p0", ipNo)
        End Function

        Public Function UpdateTrslno(ByVal trSlNo As String, ByVal ipNo As String, ByVal doCode As String) As Boolean
            ' True only when at least one summary row of the admission was updated, so an
            ' admission without a summary gives False.
            Return Db.Execute("UPDATE discharge_summary SET trslno = @p0 WHERE ipno = @p1", trSlNo, ipNo) > 0
        End Function

        Public Function GetIPadmissDischarge(ByVal ipNo As String) As DataTable
            Return Db.GetTable("SELECT admitdate, ipd_disc, ipc_status FROM ip_admission WHERE ipno = @p0", ipNo)
        End Function
    End Class
End Namespace
