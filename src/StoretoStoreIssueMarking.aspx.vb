''' <summary>
''' Lists issues not yet received. Save marks the issue posted in hidIssueNo as received, and the
''' reload button rebinds the list. The list binds only on the first load; Save and reload each
''' rebind it so their result shows in the same response.
''' </summary>
Public Class PharmacyStore_StoretoStoreIssueMarking
    Inherits System.Web.UI.Page

    Protected WithEvents form1 As HtmlForm
    Protected WithEvents ScriptManager1 As ScriptManager
    Protected WithEvents divLoadMessage As UpdateProgress
    Protected WithEvents UpdatePanel1 As UpdatePanel
    Protected WithEvents RptItemDetails As Repeater
    Protected WithEvents Div_Table_Detl As HtmlGenericControl
    Protected WithEvents BtnSave As Button
    Protected WithEvents btnReloadRepeter As HtmlInputButton

    Protected Sub Page_Load(ByVal sender As Object, ByVal e As EventArgs) Handles Me.Load
        If Not IsPostBack Then
            BindIssues()
        End If
    End Sub

    Protected Sub BtnSave_Click(ByVal sender As Object, ByVal e As EventArgs) Handles BtnSave.Click
        ' NOT SIC_RECEIVED stops an issue that is already received from being stamped again. An
        ' empty or unknown hidIssueNo updates 0 rows, which selects the second message.
        Dim marked As Integer = DataHelper.Execute("UPDATE STORE_ISSUE_CHALLAN SET SIC_RECEIVED = TRUE, SIC_RECEIVEDON = now() WHERE SIC_ISSUENO = @p0 AND NOT SIC_RECEIVED", Request.Form("hidIssueNo"))
        ' Rebinding drops the just-marked issue from the list sent back.
        BindIssues()
        ScriptManager.RegisterStartupScript(Me, Me.GetType(), "Message", "ShowMessage('" & If(marked > 0, "Issue marked as received.", "No issue was marked: select an issue that is not yet received.") & "');", True)
    End Sub

    Protected Sub btnReloadRepeter_ServerClick(ByVal sender As Object, ByVal e As EventArgs) Handles btnReloadRepeter.ServerClick
        BindIssues()
    End Sub

    Private Sub BindIssues()
        ' The join yields one row per item line, so DISTINCT collapses them to one row per issue.
        ' Issues without detail lines are not listed.
        RptItemDetails.DataSource = DataHelper.GetTable("SELECT DISTINCT SID_ISSUENO AS IssueNo, SID_REQNO AS ReqNo, SID_DATE, SIC_ISSUEDBY, SIC_RECVDBY FROM STORE_ISSUE_DETAIL JOIN STORE_ISSUE_CHALLAN ON SIC_ISSUENO = SID_ISSUENO WHERE NOT SIC_RECEIVED ORDER BY SID_DATE, IssueNo")
        RptItemDetails.DataBind()
    End Sub
End Class
