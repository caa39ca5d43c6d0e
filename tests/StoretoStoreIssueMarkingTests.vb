Imports Xunit

Public Class StoretoStoreIssueMarkingTests
    <Fact>
    Public Sub ListShowsUnmarkedIssuesOldestFirst()
        Dim later As String = AddIssue(#2001-03-02#, "Main Store", False, "Saline", 5)
        Dim marked As String = AddIssue(#2001-03-01#, "Main Store", True, "Gauze", 1)
        Dim earlier As String = AddIssue(#2001-03-01#, "Sub Store", False, "Paracetamol", 10)

        Dim listed As List(Of String) = Rows(GetPage("StoretoStoreIssueMarking.aspx"))

        Dim first As Integer = listed.FindIndex(Function(row) row.EndsWith(earlier & " R" & earlier & " 01/03/2001 Sub Store Ward 3"))
        Dim second As Integer = listed.FindIndex(Function(row) row.EndsWith(later & " R" & later & " 02/03/2001 Main Store Ward 3"))
        Assert.InRange(first, 0, second - 1)
        Assert.DoesNotContain(listed, Function(row) row.Contains(marked))
    End Sub
End Class
