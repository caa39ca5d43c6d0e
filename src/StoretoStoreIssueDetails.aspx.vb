''' <summary>
''' Builds a form holding one grid at init and fills it with the item name and quantity of each
''' detail line whose issue number equals the IssueNo query value.
''' </summary>
Public Class PharmacyStore_StoretoStoreIssueDetails
    Inherits System.Web.UI.Page

    Protected Overrides Sub OnInit(ByVal e As EventArgs)
        MyBase.OnInit(e)
        Dim form1 As New HtmlForm()
        Dim grdItems As New GridView()
        form1.Controls.Add(grdItems)
        Controls.Add(form1)
        grdItems.DataSource = DataHelper.GetTable("SELECT SID_ITEMNAME AS ""Item"", SID_QTY AS ""Quantity"" FROM STORE_ISSUE_DETAIL WHERE SID_ISSUENO = @p0", Request.QueryString("IssueNo"))
        grdItems.DataBind()
    End Sub
End Class
