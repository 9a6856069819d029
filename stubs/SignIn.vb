' Stand-in for the product's sign-in service, which is not here: it signs nobody in for real.
' /Login.aspx?HoCode=…&PHCode=… (or its small form) stores the hospital code and the pharmacy's OU code in
' the session and sends the user on to the Pending Department Requests page. Registered in web.config.
Imports System.Web
Imports System.Web.SessionState

Public Class SignInStandIn
    Implements IHttpHandler, IRequiresSessionState

    Public ReadOnly Property IsReusable As Boolean Implements IHttpHandler.IsReusable
        Get
            Return True
        End Get
    End Property

    Public Sub ProcessRequest(ByVal context As HttpContext) Implements IHttpHandler.ProcessRequest
        If Not String.IsNullOrEmpty(context.Request("HoCode")) Then
            context.Session("HoCode") = context.Request("HoCode")
            context.Session("PHCode") = context.Request("PHCode")
            context.Response.Redirect("~/Pharmacy/PendingDepartmentRequest.aspx")
        Else
            context.Response.Write("<html><body><h1>Sign-in stand-in</h1><form method=""get"">" &
                                   "Hospital code <input name=""HoCode"" /> Pharmacy OU code <input name=""PHCode"" /> " &
                                   "<button type=""submit"">Sign in</button></form></body></html>")
        End If
    End Sub
End Class
