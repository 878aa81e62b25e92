' STAND-IN: the larger medical-records program's sign-in, which this project does not hold.
' It checks no password: GET /SignIn.aspx?user=CODE stores CODE in Session("UserCode"), as the
' real sign-in does, and opens the Dental Ordering Master.

Public Class SignInStub
    Implements IHttpHandler, IRequiresSessionState

    Public ReadOnly Property IsReusable As Boolean Implements IHttpHandler.IsReusable
        Get
            Return True
        End Get
    End Property

    Public Sub ProcessRequest(ByVal context As HttpContext) Implements IHttpHandler.ProcessRequest
        context.Session("UserCode") = context.Request.QueryString("user")
        context.Response.Redirect("EMR/DentalOrderingMaster.aspx")
    End Sub
End Class
