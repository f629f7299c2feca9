' Drives the started site as a browser would: signs in through the stand-in sign-in page, opens the page and posts
' its form back with the inputs a browser submits; sets up and reads the site's database with the tests' own rows.
Public Class Site
    Public Const BaseUrl As String = "http://127.0.0.1:8080"
    Public Shared ReadOnly Root As String = FindRoot()
    Private Shared ReadOnly ConnectionString As String =
        XDocument.Load(IO.Path.Combine(Root, "src", "Web.config")).Descendants("add").First(Function(e) e.@name = "EMR").@connectionString

    Private ReadOnly http As New HttpClient(New HttpClientHandler With {.CookieContainer = New CookieContainer, .AllowAutoRedirect = False})
    Private url As String
    Public Html As String

    Public Sub New(Optional ByVal userCode As String = Nothing)
        If userCode IsNot Nothing Then Send(HttpMethod.Get, BaseUrl & "/SignIn.aspx?UserCode=" & userCode)
    End Sub

    Public Function Open(ByVal query As String) As HttpResponseMessage
        url = BaseUrl & "/EMR/DischargeInvestigation.aspx?" & query
        Return Send(HttpMethod.Get, url)
    End Function

    ' Posts the form back as __doPostBack(target) does, with changes as name, value pairs; a value of Nothing leaves the input out.
    Public Sub PostBack(ByVal target As String, ByVal ParamArray changes() As String)
        Dim fields As New Dictionary(Of String, String)
        For Each tag In Inputs().Where(Function(a) a.ContainsKey("name") AndAlso a("type") <> "button" AndAlso
                                           (Not {"checkbox", "radio"}.Contains(a("type")) OrElse a.ContainsKey("checked")))
            fields(tag("name")) = If(tag.ContainsKey("value"), tag("value"), "on")
        Next
        fields("__EVENTTARGET") = target
        For i As Integer = 0 To changes.Length - 1 Step 2
            fields.Remove(changes(i))
            If changes(i + 1) IsNot Nothing Then fields(changes(i)) = changes(i + 1)
        Next
        Send(HttpMethod.Post, url, New FormUrlEncodedContent(fields))
    End Sub

    Private Function Send(ByVal method As HttpMethod, ByVal address As String, Optional ByVal content As HttpContent = Nothing) As HttpResponseMessage
        Dim response As HttpResponseMessage = http.SendAsync(New HttpRequestMessage(method, address) With {.Content = content}).Result
        Html = response.Content.ReadAsStringAsync().Result
        Return response
    End Function

    Public Function Inputs() As List(Of Dictionary(Of String, String))
        Return Regex.Matches(Html, "<input\b[^>]*>").Cast(Of Match)().Select(
            Function(tag) Regex.Matches(tag.Value, "([\w-]+)=""([^""]*)""").Cast(Of Match)().ToDictionary(
                Function(a) a.Groups(1).Value, Function(a) WebUtility.HtmlDecode(a.Groups(2).Value))).ToList()
    End Function

    Public Function Value(ByVal id As String) As String
        Return Inputs().First(Function(a) a("id") = id)("value")
    End Function

    Public Function IsChecked(ByVal nameEnd As String) As Boolean
        Return Inputs().First(Function(a) a.ContainsKey("name") AndAlso a("name").EndsWith(nameEnd)).ContainsKey("checked")
    End Function

    ' The name of an input in the row of the listed result with the given PD_CODE.
    Public Function Field(ByVal pdCode As String, ByVal input As String) As String
        Dim name As String = Inputs().First(Function(a) a.ContainsKey("name") AndAlso a("name").EndsWith("$hidPdCode") AndAlso a("value") = pdCode)("name")
        Return name.Replace("hidPdCode", input)
    End Function

    ' The listed results by PD_CODE, each followed by :S when ticked for the summary and I when ticked important.
    Public Function Rows() As String
        Return String.Join(" ", Inputs().Where(Function(a) a.ContainsKey("name") AndAlso a("name").EndsWith("$hidPdCode")).Select(
            Function(a)
                Dim s As String = If(IsChecked(Field(a("value"), "chk")), "S", "") & If(IsChecked(Field(a("value"), "chkImp")), "I", "")
                Return a("value") & If(s = "", "", ":" & s)
            End Function))
    End Function

    Public Shared Function NewId(ByVal prefix As String) As String
        Return prefix & Guid.NewGuid().ToString("N").Substring(0, 10)
    End Function

    ' Runs the statement with values as @p0, @p1, ... and returns the first column of its first row.
    Public Shared Function Sql(ByVal statement As String, ByVal ParamArray values() As Object) As Object
        Using con As New NpgsqlConnection(ConnectionString)
            con.Open()
            Using cmd As New NpgsqlCommand(statement, con)
                For i As Integer = 0 To values.Length - 1
                    cmd.Parameters.AddWithValue("p" & i, If(values(i), DBNull.Value))
                Next
                Return cmd.ExecuteScalar()
            End Using
        End Using
    End Function

    ' A lab result of the patient, in the admission when ipNo is given, collected at the given time.
    Public Shared Sub AddResult(ByVal ptNo As String, ByVal ipNo As String, ByVal pdCode As String, ByVal collected As Date)
        Sql("INSERT INTO lab_result (ipno, pt_no, bmc_slno, bmc_cnt, pd_code, pdc_desc, subdesc, tgn_no, pdc_reptype, pg_code, pgc_desc," &
            " pgc_desc_testgroup, pg_code_testgroup, pdn_order, testtype, bmd_coll)" &
            " VALUES (@p0, @p1, @p2, '1', @p3, @p3 || ' test', 'normal', 1, 'N', 'BIO', 'Biochemistry', 'Group', 'GRP', 1, 'L', @p4)",
            ipNo, ptNo, ptNo & pdCode, pdCode, collected)
    End Sub

    Private Shared Function FindRoot() As String
        Dim dir As New IO.DirectoryInfo(AppDomain.CurrentDomain.BaseDirectory)
        Do Until IO.File.Exists(IO.Path.Combine(dir.FullName, "src", "Web.config"))
            dir = dir.Parent
        Loop
        Return dir.FullName
    End Function
End Class
