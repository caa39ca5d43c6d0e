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

    Private Sub BindIssues()
        RptItemDetails.DataSource = DataHelper.GetTable("SELECT DISTINCT SID_ISSUENO AS IssueNo, SID_REQNO AS ReqNo, SID_DATE, SIC_ISSUEDBY, SIC_RECVDBY FROM STORE_ISSUE_DETAIL JOIN STORE_ISSUE_CHALLAN ON SIC_ISSUENO = SID_ISSUENO WHERE NOT SIC_RECEIVED ORDER BY SID_DATE, IssueNo")
        RptItemDetails.DataBind()
    End Sub
End Class
