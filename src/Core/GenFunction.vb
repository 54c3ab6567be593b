Imports System.Configuration
Imports System.Globalization
Imports System.IO
Imports System.Web
Imports System.Web.Hosting
Imports System.Web.UI

Namespace Cylaza.Mediware.CAS.Core
    ''' <summary>The helpers the pages share: the sign-in gate, scripts, dates and the error log.</summary>
    Public Class GenFunction

        ''' <summary>
        ''' Sends a request whose session has no signed-in user to the sign-in page (appSettings
        ''' "SignInPage"), with the address it asked for as ReturnUrl, and ends the request there.
        ''' </summary>
        Public Sub CheckSession()
            Dim context As HttpContext = HttpContext.Current
            If context.Session("UserCode") Is Nothing OrElse context.Session("UserCode").ToString = "" Then
                context.Response.Redirect(VirtualPathUtility.ToAbsolute(ConfigurationManager.AppSettings("SignInPage")) &
                                          "?ReturnUrl=" & HttpUtility.UrlEncode(context.Request.RawUrl), True)
            End If
        End Sub

        ''' <summary>
        ''' Registers the script through the ScriptManager, so that it runs on a full load and after
        ''' an async postback, wrapped in $(document).ready when addScriptTag is True.
        ''' </summary>
        Public Sub RunScript(ByVal page As Page, ByVal script As String, ByVal addScriptTag As Boolean)
            If addScriptTag Then
                script = "$(document).ready(function() {   " & script & "});"
            End If
            ScriptManager.RegisterStartupScript(page, page.GetType(), DateTime.Now.ToString("yyyyMMddHHmmss") & Rnd(100), script, True)
        End Sub

        ''' <summary>Appends a dated entry to the error log file (appSettings "ErrorLogFile").</summary>
        Public Sub AddToLogFile(ByVal message As String, ByVal exception As Exception, ByVal source As String, ByVal detail As String)
            ' Response.Redirect and Response.End end a request by aborting its thread: no error. Mono
            ' can lose that abort in a Catch block that runs code for the first time, so it goes on.
            If TypeOf exception Is Threading.ThreadAbortException Then
                Threading.Thread.CurrentThread.Abort(CType(exception, Threading.ThreadAbortException).ExceptionState)
            End If
            Dim logFile As String = HostingEnvironment.MapPath(ConfigurationManager.AppSettings("ErrorLogFile"))
            Directory.CreateDirectory(Path.GetDirectoryName(logFile))
            File.AppendAllText(logFile, DateTime.Now.ToString("dd/MM/yyyy HH:mm:ss") & " " & message & " " & source & " " & detail &
                               Environment.NewLine & If(exception Is Nothing, "", exception.ToString & Environment.NewLine))
        End Sub

        ''' <summary>The date as text in the format; "" for a null value.</summary>
        Public Function GetDateString(ByVal value As Object, ByVal format As String) As String
            If value Is Nothing OrElse IsDBNull(value) Then Return ""
            Return CDate(value).ToString(format, CultureInfo.InvariantCulture)
        End Function

        ''' <summary>Parses the text exactly in the format; result is set only when it parses.</summary>
        Public Function ConvertToDate(ByVal text As String, ByRef result As Date, ByVal format As String) As Boolean
            Dim parsed As Date
            If Date.TryParseExact(text, format, CultureInfo.InvariantCulture, DateTimeStyles.None, parsed) Then
                result = parsed
                Return True
            End If
            Return False
        End Function

        ''' <summary>The address of the browser's machine.</summary>
        Public Function GetClientIPAddress() As String
            Return HttpContext.Current.Request.UserHostAddress
        End Function
    End Class
End Namespace
