Imports System.Web
Imports System.Web.SessionState

Namespace Stubs
    ''' <summary>
    ''' STAND-IN for the hospital system's sign-in, which is not part of this page. It asks for a
    ''' user code and a hospital code, puts them in Session("UserCode") and Session("HoCode"), and
    ''' returns to the address in ReturnUrl (where GenFunction.CheckSession sent the browser from).
    ''' It checks no password.
    ''' </summary>
    Public Class SignIn
        Implements IHttpHandler, IRequiresSessionState

        Public ReadOnly Property IsReusable As Boolean Implements IHttpHandler.IsReusable
            Get
                Return True
            End Get
        End Property

        Public Sub ProcessRequest(ByVal context As HttpContext) Implements IHttpHandler.ProcessRequest
            Dim returnUrl As String = context.Request("ReturnUrl")
            If context.Request.HttpMethod = "POST" AndAlso context.Request.Form("UserCode") <> "" Then
                context.Session("UserCode") = context.Request.Form("UserCode")
                context.Session("HoCode") = context.Request.Form("HoCode")
                ' Only an address of this site is followed back.
                context.Response.Redirect(If(returnUrl <> "" AndAlso returnUrl.StartsWith("/") AndAlso Not returnUrl.StartsWith("//"), returnUrl, "~/"), False)
                Return
            End If
            context.Response.ContentType = "text/html"
            context.Response.Write("<!DOCTYPE html><html><head><title>Sign in (stand-in)</title></head><body><h3>Sign in (stand-in)</h3>" &
                "<form method=""post""><input type=""hidden"" name=""ReturnUrl"" value=""" & HttpUtility.HtmlAttributeEncode(returnUrl) & """/>" &
                "<p>User code <input name=""UserCode"" /></p><p>Hospital code <input name=""HoCode"" /></p>" &
                "<p><input type=""submit"" value=""Sign in"" /></p></form></body></html>")
        End Sub
    End Class
End Namespace
