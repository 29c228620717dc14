Partial Public Class PharmacyStore_PharmacyStore
    Inherits System.Web.UI.MasterPage

    Protected Sub Page_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        ' The header shows the session's store counter; a postback carries the counter the user
        ' set there into the session before the page's change events run.
        If IsPostBack Then
            Session("StoreCounter") = txtStoreCounter.Value
        Else
            txtStoreCounter.Value = Session("StoreCounter")
        End If
    End Sub
End Class
