Namespace Cylaza.Mediware.CAS.Core
    Public Class IPDischargeBLL
        ' Mode C: the admission's results; P: the patient's results collected from fromDate through the whole of toDate; A: all the patient's results.
        ' SavedPdcode and DIC_IMPInvgst come from summary dsSlNo where it holds the result.
        Public Function GetDischargeInvestigation(ByVal ipNo As String, ByVal ptNo As String, ByVal mode As String, ByVal fromDate As Date, ByVal toDate As Date, ByVal doCode As String, ByVal dsSlNo As String) As DataTable
            Dim filter As String
            Select Case mode
                Case "C"
                    filter = "r.ipno = @p0"
                Case "P"
                    filter = "r.pt_no = @p1 AND r.bmd_coll >= @p2 AND r.bmd_coll < @p3 + interval '1 day'"
                Case Else
                    filter = "r.pt_no = @p1"
            End Select
            Return Db.GetTable("SELECT " & Db.ResultColumns & ", s.pd_code AS savedpdcode, s.dic_impinvgst FROM lab_result r" &
                               " LEFT JOIN discharge_investigation s ON s.ds_slno::text = @p4 AND " & Db.SameResult &
                               " WHERE " & filter & " ORDER BY r.bmd_coll, r.pdn_order", ipNo, ptNo, fromDate, toDate, dsSlNo)
        End Function

        ' Mode "": creates the summary from mast with items; "E": items replace the investigations of summary mast.DSSlNo.
        Public Function SaveDischargeInvgst(ByVal items As List(Of IPDischargeInvgstDto), ByVal mast As DischargeDiagnosisMastDto, ByVal mode As String) As Boolean
            Using con As NpgsqlConnection = Db.Open(), tx As NpgsqlTransaction = con.BeginTransaction()
                Dim dsSlNo As Integer
                If mode = "E" Then
                    dsSlNo = CInt(mast.DSSlNo)
                    Db.Command(con, "DELETE FROM discharge_investigation WHERE ds_slno = @p0", dsSlNo).ExecuteNonQuery()
                Else
                    With mast
                        dsSlNo = Db.Command(con, "INSERT INTO discharge_summary (ipno, pt_no, do_code, cvslno, trslno, us_code, ipd_date, ipd_disc, other_diagnosis)" &
                                            " VALUES (@p0, @p1, @p2, @p3, @p4, @p5, @p6, @p7, @p8) RETURNING ds_slno",
                                            .IPNO, .PT_NO, .DO_CODE, .CvSlno, .TrSlno, .US_CODE, .IPD_date, .IPD_disc, .OtherDiagnosis).ExecuteScalar()
                    End With
                End If
                Db.InsertInvestigations(con, "discharge_investigation (ds_slno, ipno, dic_impinvgst, " & Db.InvestigationColumns & ")", items,
                                        Function(item) New Object() {dsSlNo, item.IPno, item.ImpIvstgn})
                tx.Commit()
            End Using
            Return True
        End Function

        ' Flag "": the row of another user who has the summary open, else it is marked open by the signed-in user. Flag "C": that mark is cleared.
        Public Function CheckDSOpenUser(ByVal ptNo As String, ByVal ipNo As String, ByVal cvSlNo As String, ByVal flag As String) As DataTable
            Dim userCode As Object = HttpContext.Current.Session("UserCode")
            If flag = "C" Then
                Db.Execute("DELETE FROM ds_open_user WHERE pt_no = @p0 AND ipno = @p1 AND cvslno = @p2 AND user_open = @p3", ptNo, ipNo, cvSlNo, userCode)
                Return New DataTable
            End If
            Db.Execute("INSERT INTO ds_open_user VALUES (@p0, @p1, @p2, @p3) ON CONFLICT DO NOTHING", ptNo, ipNo, cvSlNo, userCode)
            Return Db.GetTable("SELECT o.user_open, u.username FROM ds_open_user o LEFT JOIN app_user u ON u.us_code = o.user_open" &
                               " WHERE o.pt_no = @p0 AND o.ipno = @p1 AND o.cvslno = @p2 AND o.user_open <> @p3", ptNo, ipNo, cvSlNo, userCode)
        End Function
    End Class
End Namespace
