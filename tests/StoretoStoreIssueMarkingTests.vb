''' <summary>
''' Each test seeds rows through AddIssue with fresh issue numbers and then drives the running site.
''' It checks the returned HTML or the database. The database is shared, so every assertion looks
''' only for that test's own issue numbers.
''' </summary>
Public Class StoretoStoreIssueMarkingTests
    <Fact>
    Public Sub ListShowsUnmarkedIssuesOldestFirst()
        Dim later As String = AddIssue(#2001-03-02#, "Main Store", False, "Saline", 5)
        Dim marked As String = AddIssue(#2001-03-01#, "Main Store", True, "Gauze", 1)
        Dim earlier As String = AddIssue(#2001-03-01#, "Sub Store", False, "Paracetamol", 10)

        Dim listed As List(Of String) = Rows(GetPage("StoretoStoreIssueMarking.aspx"))

        ' Matching on the row's tail expects the order: issue no, requisition no, day/month/year
        ' date, issued by, received by.
        Dim first As Integer = listed.FindIndex(Function(row) row.EndsWith(earlier & " R" & earlier & " 01/03/2001 Sub Store Ward 3"))
        Dim second As Integer = listed.FindIndex(Function(row) row.EndsWith(later & " R" & later & " 02/03/2001 Main Store Ward 3"))
        ' Fails if earlier is missing (-1) or not listed before later. Earlier is dated 1 March
        ' and later 2 March, so date order wins over insertion order.
        Assert.InRange(first, 0, second - 1)
        Assert.DoesNotContain(listed, Function(row) row.Contains(marked))
    End Sub

    <Fact>
    Public Sub SaveMarksTheSelectedIssueReceived()
        Dim selected As String = AddIssue(#2001-04-01#, "Main Store", False, "Saline", 5)
        Dim other As String = AddIssue(#2001-04-01#, "Main Store", False, "Gauze", 1)

        ' Posting BtnSave as both target and field fires its click. hidIssueNo carries the chosen
        ' issue.
        Dim answer As String = PostBack(GetPage("StoretoStoreIssueMarking.aspx"), "BtnSave", "BtnSave", " Save ", "hidIssueNo", selected)

        Assert.True(CBool(Sql("SELECT SIC_RECEIVED AND SIC_RECEIVEDON IS NOT NULL FROM STORE_ISSUE_CHALLAN WHERE SIC_ISSUENO = @p0", selected)))
        Assert.Contains("ShowMessage('Issue marked as received.');", answer)
        ' The response holds the rebound list, so the marked issue is gone while the other
        ' remains.
        Assert.DoesNotContain(selected, answer)
        Assert.Contains(other, answer)
    End Sub

    <Fact>
    Public Sub SaveWithoutSelectionMarksNothing()
        Dim unmarked As String = AddIssue(#2001-05-01#, "Main Store", False, "Saline", 5)

        ' An empty hidIssueNo matches no row, so 0 rows update.
        Dim answer As String = PostBack(GetPage("StoretoStoreIssueMarking.aspx"), "BtnSave", "BtnSave", " Save ", "hidIssueNo", "")

        Assert.Contains("ShowMessage('No issue was marked", answer)
        Assert.False(CBool(Sql("SELECT SIC_RECEIVED FROM STORE_ISSUE_CHALLAN WHERE SIC_ISSUENO = @p0", unmarked)))
        Assert.Contains(unmarked, answer)
    End Sub

    <Fact>
    Public Sub ReloadShowsIssuesAddedSinceTheListWasOpened()
        Dim page As String = GetPage("StoretoStoreIssueMarking.aspx")
        Dim added As String = AddIssue(#2001-06-01#, "Main Store", False, "Saline", 5)

        Assert.DoesNotContain(added, page)
        ' The page was fetched before the insert, so the new issue appears only once reload
        ' rebinds.
        Assert.Contains(added, PostBack(page, "btnReloadRepeter", "__EVENTTARGET", "btnReloadRepeter"))
    End Sub

    <Fact>
    Public Sub DetailsListTheItemLinesOfTheClickedIssue()
        Dim issueNo As String = AddIssue(#2001-07-01#, "Main Store", False, "Saline", 5, "Paracetamol", 10)
        ' This issue has no item lines; the details grid must then render no cells.
        Dim empty As String = AddIssue(#2001-07-01#, "Main Store", False)
        Dim page As String = GetPage("StoretoStoreIssueMarking.aspx")

        Assert.Contains(Rows(page), Function(row) row.Contains(" " & issueNo & " "))
        Assert.Contains("'StoretoStoreIssueDetails.aspx?IssueNo=' + encodeURIComponent(issueNo)", page)
        Dim details As String = GetPage("StoretoStoreIssueDetails.aspx?IssueNo=" & issueNo)
        ' The test expects the quantities to render with two decimals, for example 5 as 5.00.
        Assert.Contains("<td>Saline</td><td>5.00</td>", details)
        Assert.Contains("<td>Paracetamol</td><td>10.00</td>", details)
        Assert.DoesNotContain("<td>", GetPage("StoretoStoreIssueDetails.aspx?IssueNo=" & empty))
    End Sub
End Class
