Imports System.Configuration
Imports System.Globalization
Imports System.IO
Imports System.Web
Imports System.Web.UI

Namespace Cylaza.Mediware.CAS.Core

    ''' <summary>
    ''' Helpers that the pages share: the session check, client scripts, dates and the log file.
    ''' </summary>
    Public Class GenFunction

        ''' <summary>
        ''' Sends a request whose session holds no UserCode to the page named by the SignInPage
        ''' setting, with the page to come back to in ReturnUrl.
        ''' </summary>
        Public Sub CheckSession()
            Dim context As HttpContext = HttpContext.Current
            If context.Session Is Nothing OrElse context.Session("UserCode") Is Nothing Then
                Dim returnUrl As String = context.Request.FilePath & context.Request.Url.Query
                context.Response.Redirect(VirtualPathUtility.ToAbsolute(ConfigurationManager.AppSettings("SignInPage")) & "?ReturnUrl=" & HttpUtility.UrlEncode(returnUrl))
            End If
        End Sub

        ''' <summary>
        ''' Runs the script in the browser once the page has loaded, on a full load and after a
        ''' partial postback alike. Each call adds its own script.
        ''' </summary>
        Public Sub RunScript(ByVal page As Page, ByVal script As String, ByVal onLoad As Boolean)
            ScriptManager.RegisterStartupScript(page, GetType(Page), Guid.NewGuid().ToString(), script, True)
        End Sub

        ''' <summary>
        ''' Parses text in exactly the given format. False when the text is not such a date.
        ''' </summary>
        Public Function ConvertToDate(ByVal text As String, ByRef result As DateTime, ByVal format As String) As Boolean
            Return DateTime.TryParseExact(text, format, CultureInfo.InvariantCulture, DateTimeStyles.None, result)
        End Function

        ''' <summary>
        ''' Appends the message and the exception to Error.log in the LogFolder setting's folder
        ''' (relative to the application's root).
        ''' </summary>
        Public Sub AddToLogFile(ByVal message As String, ByVal ex As Exception, ByVal formName As String, ByVal userName As String)
            Dim folder As String = Path.Combine(AppDomain.CurrentDomain.BaseDirectory, ConfigurationManager.AppSettings("LogFolder"))
            Directory.CreateDirectory(folder)
            File.AppendAllText(Path.Combine(folder, "Error.log"),
                               DateTime.Now.ToString("s", CultureInfo.InvariantCulture) & " " & formName & " " & userName & " " & message & Environment.NewLine & Convert.ToString(ex) & Environment.NewLine)
        End Sub

    End Class

End Namespace
