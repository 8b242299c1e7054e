' STAND-IN for the hospital's sign-in service, which is outside this code. It checks no password:
' it signs in the user that it is given (SignIn.aspx?UserCode=...&UserName=...&HoCode=...) by
' setting the session keys that the pages read, and sends the browser to the settlement page.
Public Class SignIn
    Implements IHttpHandler, System.Web.SessionState.IRequiresSessionState

    Public ReadOnly Property IsReusable As Boolean Implements IHttpHandler.IsReusable
        Get
            Return True
        End Get
    End Property

    Public Sub ProcessRequest(ByVal context As HttpContext) Implements IHttpHandler.ProcessRequest
        context.Session("UserCode") = context.Request("UserCode")
        context.Session("UserName") = context.Request("UserName")
        context.Session("HoCode") = context.Request("HoCode")
        context.Session("HO_CODE") = context.Request("HoCode")
        context.Response.Redirect("~/Insurance/AcknowledgedBatchProcessing.aspx")
    End Sub

End Class
