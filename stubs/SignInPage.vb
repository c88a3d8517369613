' Stand-in for the wider application's sign-in, which is not part of this project. It asks for a
' user id in a plain form (no password), puts it in the session under the key that
' GenFunction.CheckSession reads and sends the browser back to ReturnUrl.
Imports System.Web.SessionState

Public Class SignInPage
    Implements IHttpHandler, IRequiresSessionState

    Public ReadOnly Property IsReusable As Boolean Implements IHttpHandler.IsReusable
        Get
            Return True
        End Get
    End Property

    Public Sub ProcessRequest(ByVal context As HttpContext) Implements IHttpHandler.ProcessRequest
        Dim sReturnUrl As String = context.Request.QueryString("ReturnUrl")
        Dim sUserId As String = context.Request.Form("UserId")
        If context.Request.HttpMethod = "POST" AndAlso Not String.IsNullOrEmpty(sUserId) Then
            context.Session("UserId") = sUserId
            context.Response.Redirect(If(String.IsNullOrEmpty(sReturnUrl), "/", sReturnUrl), False)
            Return
        End If
        context.Response.ContentType = "text/html"
        context.Response.Write("<!DOCTYPE html><html><head><title>Sign in</title></head><body><form method=""post"">" &
            "<label>User id <input name=""UserId"" autofocus=""autofocus"" /></label> <input type=""submit"" value=""Sign in"" />" &
            "</form></body></html>")
    End Sub
End Class
