Imports System.Web

''' <summary>
''' Stand-in for the larger system's sign-in, which is not part of this page. It signs in the seed
''' data's user US1 of hospital HO1 at store ST1, as the real sign-in would fill the session, and
''' sends the browser on to the Indent Authorization page.
''' </summary>
Public Class SignIn
    Implements IHttpHandler, System.Web.SessionState.IRequiresSessionState

    Public ReadOnly Property IsReusable As Boolean Implements IHttpHandler.IsReusable
        Get
            Return True
        End Get
    End Property

    Public Sub ProcessRequest(ByVal context As HttpContext) Implements IHttpHandler.ProcessRequest
        context.Session("UserCode") = "US1"
        context.Session("HoCode") = "HO1"
        context.Session("StoreCounter") = "ST1"
        context.Response.Redirect("~/PharmacyStore/IndentAuthorize2.aspx")
    End Sub
End Class
