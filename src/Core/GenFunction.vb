Imports System.Configuration
Imports System.Globalization
Imports System.IO
Imports System.Web.Hosting
Imports System.Web.UI

Namespace Cylaza.Mediware.CAS.Core

    ''' <summary>The pages' helpers: dates as text, scripts for the browser, the log file.</summary>
    Public Class GenFunction

        Public Function GetDateString(ByVal value As Date, ByVal format As String) As String
            Return value.ToString(format, CultureInfo.InvariantCulture)
        End Function

        ''' <summary>Parses the text in the format into result; False when it is no such date.</summary>
        Public Function ConvertToDate(ByVal text As String, ByRef result As Date, ByVal format As String) As Boolean
            Return Date.TryParseExact(text.Trim(), format, CultureInfo.InvariantCulture, DateTimeStyles.None, result)
        End Function

        ''' <summary>Has the browser run the script once this response is loaded, in a full page load and in an
        ''' UpdatePanel's partial postback alike; each call adds its own script. The flag changes nothing here.</summary>
        Public Sub RunScript(ByVal page As Page, ByVal script As String, ByVal flag As Boolean)
            ScriptManager.RegisterStartupScript(page, page.GetType(), "RunScript" & Guid.NewGuid().ToString("N"), script, True)
        End Sub

        ''' <summary>Appends the message and the exception to the application's log file, in the folder that the
        ''' setting LogFolder names (a "~/" path is in the site).</summary>
        Public Sub AddToLogFile(ByVal message As String, ByVal ex As Exception, ByVal source As String, ByVal user As String)
            Dim folder As String = If(ConfigurationManager.AppSettings("LogFolder"), "logs")
            If HostingEnvironment.IsHosted Then folder = HostingEnvironment.MapPath(folder)
            Directory.CreateDirectory(folder)
            File.AppendAllText(Path.Combine(folder, "App.log"), Date.Now.ToString("yyyy-MM-dd HH:mm:ss", CultureInfo.InvariantCulture) & " " & message & Environment.NewLine & If(ex Is Nothing, "", ex.ToString() & Environment.NewLine))
        End Sub
    End Class

End Namespace
