Imports System.Configuration
Imports System.Globalization
Imports System.IO
Imports System.Web
Imports System.Web.UI

Namespace Cylaza.Sysatro.CAS.Core

    ''' <summary>The page's common helpers: session check, error log, dates and start-up scripts.</summary>
    Public Class GenFunction

        ''' <summary>Sends a request whose session has no signed-in user to the sign-in page.</summary>
        Public Sub CheckSession()
            Dim context As HttpContext = HttpContext.Current
            If context.Session Is Nothing OrElse context.Session("UserCode") Is Nothing Then
                context.Response.Redirect(ConfigurationManager.AppSettings("SignInPage"), True)
            End If
        End Sub

        ''' <summary>Appends a caught exception to the log file that the setting LogFile names.</summary>
        Public Sub AddToLogFile(ByVal message As String, ByVal ex As Exception, ByVal module1 As String, ByVal module2 As String)
            Dim path As String = ConfigurationManager.AppSettings("LogFile")
            If Not System.IO.Path.IsPathRooted(path) Then path = System.IO.Path.Combine(AppDomain.CurrentDomain.BaseDirectory, path)
            Dim line As String = DateTime.Now.ToString("yyyy-MM-dd HH:mm:ss", CultureInfo.InvariantCulture) & " " & message & " " & module1 & module2 & Environment.NewLine
            If ex IsNot Nothing Then line &= ex.ToString() & Environment.NewLine
            SyncLock GetType(GenFunction)
                File.AppendAllText(path, line)
            End SyncLock
        End Sub

        ''' <summary>Reads a date written in the given format; False, and Date.MinValue, when it is not one.</summary>
        Public Function ConvertToDate(ByVal text As String, ByRef value As Date, ByVal format As String) As Boolean
            Return Date.TryParseExact(Convert.ToString(text).Trim(), format, CultureInfo.InvariantCulture, DateTimeStyles.None, value)
        End Function

        Public Function GetDateString(ByVal value As Date, ByVal format As String) As String
            Return value.ToString(format, CultureInfo.InvariantCulture)
        End Function

        ''' <summary>
        ''' Registers a script to run when the page (or its update panel) has loaded. Each call gets
        ''' its own key, so several calls in one request all run, in the order they were made. The
        ''' script is always wrapped in script tags: a bare script would otherwise not run.
        ''' </summary>
        Public Sub RunScript(ByVal page As Page, ByVal script As String, ByVal addScriptTags As Boolean)
            Dim count As Integer = CInt(If(page.Items("RunScript"), 0)) + 1
            page.Items("RunScript") = count
            ScriptManager.RegisterStartupScript(page, page.GetType(), "RunScript" & count, script, True)
        End Sub

        Public Function GetClientIPAddress() As String
            Dim request As HttpRequest = HttpContext.Current.Request
            Dim forwarded As String = request.ServerVariables("HTTP_X_FORWARDED_FOR")
            If Not String.IsNullOrEmpty(forwarded) Then Return forwarded.Split(","c)(0).Trim()
            Return request.UserHostAddress
        End Function

    End Class

End Namespace
