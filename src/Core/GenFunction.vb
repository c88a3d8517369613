Imports System.Configuration
Imports System.IO
Imports System.Web.Hosting

Namespace Cylaza.Mediware.CAS.Core
    Public Class GenFunction
        Private Shared ReadOnly _LogLock As New Object()

        ' Sends a request whose session holds no signed-in user to the sign-in page that Web.config
        ' names, with the requested URL to come back to, and ends the request.
        Public Sub CheckSession()
            Dim context As HttpContext = HttpContext.Current
            If context.Session("UserId") Is Nothing Then
                context.Response.Redirect(ConfigurationManager.AppSettings("SignInPage") & "?ReturnUrl=" & HttpUtility.UrlEncode(context.Request.RawUrl), True)
            End If
        End Sub

        ' Runs sScript in the browser with this response, on a full load and on a partial postback.
        ' bHasScriptTags tells that sScript already stands in its own script tags.
        Public Sub RunScript(ByVal objPage As Page, ByVal sScript As String, ByVal bHasScriptTags As Boolean)
            ScriptManager.RegisterStartupScript(objPage, objPage.GetType(), Guid.NewGuid().ToString(), sScript, Not bHasScriptTags)
        End Sub

        ' Appends one entry to the log file that Web.config names.
        Public Sub AddToLogFile(ByVal sMessage As String, ByVal ex As Exception, ByVal sSource As String, ByVal sDetail As String)
            Dim sPath As String = HostingEnvironment.MapPath(ConfigurationManager.AppSettings("LogFile"))
            SyncLock _LogLock
                Directory.CreateDirectory(Path.GetDirectoryName(sPath))
                File.AppendAllText(sPath, DateTime.Now.ToString("yyyy-MM-dd HH:mm:ss") & " | " & sMessage & " | " & sSource & " | " & sDetail & Environment.NewLine & Convert.ToString(ex) & Environment.NewLine)
            End SyncLock
        End Sub
    End Class
End Namespace
