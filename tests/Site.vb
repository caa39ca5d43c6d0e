' Drives the running site over HTTP and sets up rows in its database.
Module Site
    Public ReadOnly BaseUrl As String = "http://127.0.0.1:" & If(Environment.GetEnvironmentVariable("PORT"), "8080") & "/PharmacyStore/"
    Private Const ConnectionString As String = "Host=127.0.0.1;Database=pharmacy;Username=pharmacy;Password=pharmacy"

    Public Function Sql(ByVal text As String, ByVal ParamArray values() As Object) As Object
        Using connection As New NpgsqlConnection(ConnectionString), command As New NpgsqlCommand(text, connection)
            For i As Integer = 0 To values.Length - 1
                command.Parameters.AddWithValue("p" & i, values(i))
            Next
            connection.Open()
            Return command.ExecuteScalar()
        End Using
    End Function

    ' Inserts an issue with the given item lines (item name, quantity) and returns its new issue no.
    Public Function AddIssue(ByVal issueDate As Date, ByVal issuedBy As String, ByVal received As Boolean, ByVal ParamArray lines() As Object) As String
        Dim issueNo As String = "T" & Guid.NewGuid().ToString("N").Substring(0, 12)
        Sql("INSERT INTO STORE_ISSUE_CHALLAN (SIC_ISSUENO, SIC_ISSUEDBY, SIC_RECVDBY, SIC_RECEIVED) VALUES (@p0, @p1, 'Ward 3', @p2)", issueNo, issuedBy, received)
        For i As Integer = 0 To lines.Length - 1 Step 2
            Sql("INSERT INTO STORE_ISSUE_DETAIL VALUES (@p0, @p1, @p2, @p3, @p4)", issueNo, "R" & issueNo, issueDate, lines(i), lines(i + 1))
        Next
        Return issueNo
    End Function

    Public Function GetPage(ByVal path As String) As String
        Return New WebClient().DownloadString(BaseUrl & path)
    End Function

    ' Posts the page's own hidden fields back as an async postback of UpdatePanel1 raised by target.
    Public Function PostBack(ByVal page As String, ByVal target As String, ByVal ParamArray fields() As String) As String
        Dim form As New NameValueCollection()
        For Each input As Match In Regex.Matches(page, "<input type=""hidden"" name=""([^""]*)"" id=""[^""]*"" value=""([^""]*)""")
            form(input.Groups(1).Value) = WebUtility.HtmlDecode(input.Groups(2).Value)
        Next
        form("ScriptManager1") = "UpdatePanel1|" & target
        For i As Integer = 0 To fields.Length - 1 Step 2
            form(fields(i)) = fields(i + 1)
        Next
        Dim client As New WebClient()
        client.Headers("X-MicrosoftAjax") = "Delta=true"
        Return Text.Encoding.UTF8.GetString(client.UploadValues(BaseUrl & "StoretoStoreIssueMarking.aspx", form))
    End Function

    ' The list's rows as text, each with its hidden requisition no in place of the input.
    Public Function Rows(ByVal page As String) As List(Of String)
        Return Regex.Matches(page, "<tr onclick=""PopupDetails\(this\);"">(.*?)</tr>", RegexOptions.Singleline).Cast(Of Match)().Select(
            Function(row) Regex.Replace(Regex.Replace(Regex.Replace(row.Groups(1).Value, "<input[^>]*value=""([^""]*)""[^>]*>", "$1"), "<[^>]*>", " "), "\s+", " ").Trim()).ToList()
    End Function
End Module
