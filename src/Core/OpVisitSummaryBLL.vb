Namespace Cylaza.Mediware.CAS.Core
    Public Class OpVisitSummaryBLL
        ' The patient's results collected from fromDate through the whole of toDate; SavedPdcode where one of the patient's visit summaries holds the result.
        Public Function GetInvestigationList(ByVal ptNo As String, ByVal fromDate As Date, ByVal toDate As Date, ByVal searchText As String) As DataTable
            ' With toDate at midnight of day D, results up to D 23:59:59 are listed and those at
            ' midnight of D+1 are not; the subquery gives the result's pd_code when any visit
            ' summary of the same patient saved it, else NULL, and MAX folds duplicates across
            ' visits into one value.
            Return Db.GetTable("SELECT " & Db.ResultColumns & ", (SELECT MAX(s.pd_code) FROM visit_investigation s WHERE s.pt_no = r.pt_no AND " & Db.SameResult & ") AS savedpdcode" &
                               " FROM lab_result r WHERE r.pt_no = @p0 AND r.bmd_coll >= @p1 AND r.bmd_coll < @p2 + interval '1 day' ORDER BY r.bmd_coll, r.pdn_order", ptNo, fromDate, toDate)
        End Function

        ' The visit's saved investigations become items.
        Public Function SaveVisitSumInvgst(ByVal items As List(Of IPDischargeInvgstDto), ByVal ptNo As String, ByVal visitNo As String, ByVal doCode As String) As Boolean
            ' The delete and the inserts share one transaction, so a failing insert also undoes
            ' the delete when the transaction is disposed without Commit.
            Using con As NpgsqlConnection = Db.Open(), tx As NpgsqlTransaction = con.BeginTransaction()
                ' Every saved row of the visit goes first, so unticked results drop out and an
                ' empty items list clears the visit.
                Db.Command(con, "DELETE FROM visit_investigation WHERE pt_no = @p0 AND visitno = @p1", ptNo, visitNo).ExecuteNonQuery()
                Db.InsertInvestigations(con, "visit_investigation (pt_no, visitno, do_code, " & Db.InvestigationColumns & ")", items,
                                        Function(item) New Object() {ptNo, visitNo, doCode})
                tx.Commit()
            End Using
            ' A failure ends in an exception, not in False.
            Return True
        End Function
    End Class
End Namespace
