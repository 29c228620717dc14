' STAND-IN for the hospital system's sign-in service, which is not part of this module.
' It signs nobody in for real: it puts HoCode, UserCode, UserName and StoreCounter, given as
' request values, into the session and opens the quotation list.
Imports System.Web

Public Class LoginStandIn
    Implements IHttpHandler, SessionState.IRequiresSessionState

    Public ReadOnly Property IsReusable As Boolean Implements IHttpHandler.IsReusable
        Get
            Return True
        End Get
    End Property

    Public Sub ProcessRequest(ByVal context As HttpContext) Implements IHttpHandler.ProcessRequest
        Dim names As String() = {"HoCode", "UserCode", "UserName", "StoreCounter"}
        If String.IsNullOrEmpty(context.Request("UserCode")) Then
            context.Response.Write("<html><body><h3>Sign-in stand-in</h3><form method=""post"">")
            For Each name As String In names
                context.Response.Write(name & " <input name=""" & name & """ /><br/>")
            Next
            context.Response.Write("<input type=""submit"" value=""Sign in"" /></form></body></html>")
            Return
        End If
        For Each name As String In names
            context.Session(name) = context.Request(name)
        Next
        context.Response.Redirect("~/PharmacyStore/QuotationList.aspx")
    End Sub
End Class
