Namespace Cylaza.Mediware.CAS.Core
    ' Data access over the EMR connection string; parameters are named p0, p1, ... in the order given.
    Friend Module Db
        ' The lab result columns that the lists bind, the columns of a saved investigation, and the match of a saved investigation s to its result r.
        Public Const ResultColumns As String = "r.pdc_desc, r.subdesc, r.bmc_slno, r.bmc_cnt, r.pd_code, r.tsc_pdcodesub, r.tgn_no, r.pdc_reptype, r.pg_code, r.pdn_order, r.pgc_desc, r.pgc_desc_testgroup, r.pg_code_testgroup, r.bmd_coll, r.testtype"
        Public Const InvestigationColumns As String = "bmc_slno, bmc_cnt, pd_code, tsc_pdcodesub, tgn_no, pdc_reptype, pg_code, pgc_desc, pgc_desc_testgroup, pg_code_testgroup, bmd_coll, pdn_order, testtype"
        Public Const SameResult As String = "s.bmc_slno = r.bmc_slno AND s.bmc_cnt = r.bmc_cnt AND s.pd_code = r.pd_code AND s.tsc_pdcodesub = r.tsc_pdcodesub"

        Public Function Open() As NpgsqlConnection
            Dim con As New NpgsqlConnection(ConfigurationManager.ConnectionStrings("EMR").ConnectionString)
            con.Open()
            Return con
        End Function

        Public Function Command(ByVal con As NpgsqlConnection, ByVal sql As String, ByVal ParamArray values() As Object) As NpgsqlCommand
            Dim cmd As New NpgsqlCommand(sql, con)
            For i As Integer = 0 To values.Length - 1
                cmd.Parameters.AddWithValue("p" & i, If(values(i), DBNull.Value))
            Next
            Return cmd
        End Function

        Public Function Execute(ByVal sql As String, ByVal ParamArray values() As Object) As Integer
            Using con As NpgsqlConnection = Open()
                Return Command(con, sql, values).ExecuteNonQuery()
            End Using
        End Function

        Public Function GetTable(ByVal sql As String, ByVal ParamArray values() As Object) As DataTable
            Dim dt As New DataTable
            Using con As NpgsqlConnection = Open()
                dt.Load(Command(con, sql, values).ExecuteReader())
            End Using
            Return dt
        End Function

        ' Inserts each investigation into table, whose column list names the columns of leading(item) and then InvestigationColumns.
        Public Sub InsertInvestigations(ByVal con As NpgsqlConnection, ByVal table As String, ByVal items As List(Of IPDischargeInvgstDto), ByVal leading As Func(Of IPDischargeInvgstDto, Object()))
            For Each item As IPDischargeInvgstDto In items
                Dim values As New List(Of Object)(leading(item))
                values.AddRange({item.BMC_SLNO, item.BMC_CNT, item.PD_CODE, item.TSC_PDCODESUB, item.TGN_NO, item.PDC_REPTYPE, item.PG_CODE, item.PGC_DESC, item.PGC_DESC_TESTGROUP, item.PG_CODE_TESTGROUP, item.BMD_COLL, item.PDN_ORDER, item.TestType})
                Dim names As String = String.Join(", ", Enumerable.Range(0, values.Count).Select(Function(i) "@p" & i))
                Command(con, "INSERT INTO " & table & " VALUES (" & names & ")", values.ToArray()).ExecuteNonQuery()
            Next
        End Sub
    End Module
End Namespace
