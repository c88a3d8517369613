Imports System.Configuration
Imports System.Net
Imports System.Net.Http
Imports System.Text.RegularExpressions
Imports Npgsql

' Talks to the running site as a browser does: a session cookie, the page, and its form posted back.
Public Class Site
    Public Const PagePath As String = "/Indent/StoreIssueMarkingDetails.aspx"
    Private ReadOnly _Client As HttpClient

    Public Sub New(ByVal bSignIn As Boolean)
        _Client = New HttpClient(New HttpClientHandler() With {.CookieContainer = New CookieContainer(), .AllowAutoRedirect = False}) With {
            .BaseAddress = New Uri(ConfigurationManager.AppSettings("SiteUrl"))}
        If bSignIn Then
            _Client.PostAsync("/Login.aspx", New FormUrlEncodedContent(New Dictionary(Of String, String) From {{"UserId", "tester"}})).Result.Dispose()
        End If
    End Sub

    Public Function [Get](ByVal sQuery As String) As HttpResponseMessage
        Return _Client.GetAsync(PagePath & sQuery).Result
    End Function

    Public Function GetHtml(ByVal sQuery As String) As String
        Return [Get](sQuery).Content.ReadAsStringAsync().Result
    End Function

    ' Posts the page's form back with BtnSave and the row boxes of the given rows (1, 2, …) ticked.
    Public Function Save(ByVal sQuery As String, ByVal ParamArray tickedRows() As Integer) As String
        Dim fields As New List(Of KeyValuePair(Of String, String))
        For Each input As Match In Regex.Matches(GetHtml(sQuery), "<input[^>]*>")
            Dim name As Match = Regex.Match(input.Value, "name=""([^""]*)""")
            Dim value As Match = Regex.Match(input.Value, "value=""([^""]*)""")
            If name.Success AndAlso Not input.Value.Contains("type=""checkbox""") AndAlso Not input.Value.Contains("type=""submit""") Then
                fields.Add(New KeyValuePair(Of String, String)(name.Groups(1).Value, WebUtility.HtmlDecode(value.Groups(1).Value)))
            End If
        Next
        For Each iRow As Integer In tickedRows
            fields.Add(New KeyValuePair(Of String, String)("RptChildItemDetails$ctl" & iRow.ToString("00") & "$chkmarkchild", "on"))
        Next
        fields.Add(New KeyValuePair(Of String, String)("BtnSave", "Save"))
        Return _Client.PostAsync(PagePath & sQuery, New FormUrlEncodedContent(fields)).Result.Content.ReadAsStringAsync().Result
    End Function
End Class

' Makes each test's own issue in the site's database and reads back its marks.
Public Class Db
    Public Shared Function Scalar(ByVal sSql As String, ByVal ParamArray values() As Object) As Object
        Using con As New NpgsqlConnection(ConfigurationManager.ConnectionStrings("CAS").ConnectionString)
            con.Open()
            Using cmd As New NpgsqlCommand(sSql, con)
                For i As Integer = 0 To values.Length - 1
                    cmd.Parameters.AddWithValue("p" & i, values(i))
                Next
                Return cmd.ExecuteScalar()
            End Using
        End Using
    End Function

    ' A new issue from the sample store of iItems items T1, T2, … each at MRP 12.5; returns its ReqNo.
    Public Shared Function CreateIssue(ByVal iItems As Integer) As Integer
        Dim iSlNo As Integer = CInt(Scalar("INSERT INTO store_issue (sim_issue_no, sim_issue_date, sim_issued_by, psc_code)" &
            " VALUES ('TEST', '2026-12-01', 'Tester', 'MS') RETURNING sim_slno"))
        For i As Integer = 1 To iItems
            Scalar("INSERT INTO store_issue_item (sic_slno, it_code, itc_doctype, itc_docno, itc_slno, itc_alias, itc_desc, sin_qty, itn_mrp)" &
                " VALUES (@p0, @p1, 'GRN', 'D1', @p2, 'A', 'ITEM', 1, 12.5)", iSlNo, "T" & i, i)
        Next
        Return iSlNo
    End Function

    ' The items' marks in the page's order, e.g. "YNY".
    Public Shared Function ItemMarks(ByVal iSlNo As Integer) As String
        Return CStr(Scalar("SELECT string_agg(sic_marked, '' ORDER BY it_code) FROM store_issue_item WHERE sic_slno = @p0", iSlNo))
    End Function

    Public Shared Function IssueMark(ByVal iSlNo As Integer) As String
        Return CStr(Scalar("SELECT sim_marked FROM store_issue WHERE sim_slno = @p0", iSlNo))
    End Function
End Class
