' Stand-in for the larger program's sign-in, mapped to /signin.ashx in src/web.config.
' It checks no password and grants nothing of its own: it puts the values it is given into the session and returns to ReturnUrl.

Public Class SignIn
    Implements IHttpHandler, IRequiresSessionState

    Private Shared ReadOnly Keys As String() = {"UserID", "HostPermissions", "ImpersonatingUser", "PassiveNode", "VirtualMachineType"}

    Public ReadOnly Property IsReusable As Boolean Implements IHttpHandler.IsReusable
        Get
            Return True
        End Get
    End Property

    Public Sub ProcessRequest(Context As HttpContext) Implements IHttpHandler.ProcessRequest
        Dim Request = Context.Request
        If Request("UserID") = "" Then
            Context.Response.Write("<form method=""get"">" & String.Concat(Keys.Select(Function(Key) $"<p>{Key} <input name=""{Key}"" /></p>")) &
                $"<input type=""hidden"" name=""ReturnUrl"" value=""{HttpUtility.HtmlAttributeEncode(Request("ReturnUrl"))}"" /><input type=""submit"" value=""Sign in"" /></form>")
        Else
            Context.Session.Clear()
            For Each Key In Keys
                If Request(Key) <> "" Then Context.Session(Key) = Request(Key)
            Next
            Context.Response.Redirect(If(Request("ReturnUrl") = "", "/edit.aspx", Request("ReturnUrl")))
        End If
    End Sub

End Class
