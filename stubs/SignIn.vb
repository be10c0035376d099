' Stand-in for the larger program's sign-in, mapped at ~/SignIn.aspx: a form for the user, hospital, lab and
' outlet, stored in the session under the names that the pages read, then back to ReturnUrl.
' No password check and no users table.
Imports System.Web
Imports System.Web.SessionState

Public Class SignIn
    Implements IHttpHandler, IRequiresSessionState

    Private Shared ReadOnly SessionFields() As String = {"UserCode", "UserName", "HoCode", "LbCode", "OutletCode"}

    Public ReadOnly Property IsReusable As Boolean Implements IHttpHandler.IsReusable
        Get
            Return True
        End Get
    End Property

    Public Sub ProcessRequest(ByVal context As HttpContext) Implements IHttpHandler.ProcessRequest
        If context.Request.HttpMethod = "POST" Then
            For Each field As String In SessionFields
                context.Session(field) = context.Request.Form(field)
            Next
            context.Response.Redirect(If(context.Request.QueryString("ReturnUrl"), "~/"))
        Else
            context.Response.ContentType = "text/html"
            context.Response.Write("<html><body><h1>Sign in (stand-in)</h1><form method=""post"">")
            For Each field As String In SessionFields
                context.Response.Write(String.Format("<label>{0} <input name=""{0}"" /></label><br />", field))
            Next
            context.Response.Write("<input type=""submit"" value=""Sign in"" /></form></body></html>")
        End If
    End Sub

End Class
