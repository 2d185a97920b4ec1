Imports System.Globalization
Imports System.IO
Imports System.Web.Configuration

''' <summary>
''' The record's shared helpers: exact date parsing and formatting, the error log and page
''' scripts.
''' </summary>
Public Class GenFunction

    ''' <summary>
    ''' Parses text in exactly the given format (e.g. dd/MM/yyyy); False when it does not parse.
    ''' </summary>
    Public Function ConvertToDate(ByVal text As String, ByRef result As Date, ByVal format As String) As Boolean
        Return Date.TryParseExact(If(text, "").Trim(), format, CultureInfo.InvariantCulture, DateTimeStyles.None, result)
    End Function

    ''' <summary>
    ''' The date in the given format, with the slashes kept whatever the culture.
    ''' </summary>
    Public Function GetDateString(ByVal value As Object, ByVal format As String) As String
        Return CDate(value).ToString(format, CultureInfo.InvariantCulture)
    End Function

    ''' <summary>
    ''' Appends the time, the message and the exception to the log file in the folder that
    ''' web.config names (LogFolder).
    ''' </summary>
    Public Sub AddToLogFile(ByVal message As String, ByVal ex As Exception, ByVal source As String, ByVal extra As String)
        Dim folder As String = WebConfigurationManager.AppSettings("LogFolder")
        If HttpContext.Current IsNot Nothing Then folder = HttpContext.Current.Server.MapPath(folder)
        Directory.CreateDirectory(folder)
        File.AppendAllText(Path.Combine(folder, "error.log"), Date.Now.ToString("yyyy-MM-dd HH:mm:ss", CultureInfo.InvariantCulture) & " " & message & Environment.NewLine & If(ex Is Nothing, "", ex.ToString() & Environment.NewLine))
    End Sub

    ''' <summary>
    ''' Registers a script on the page, wrapped in a jQuery document-ready handler when
    ''' addScriptTag is True.
    ''' </summary>
    Public Sub RunScript(ByVal page As Page, ByVal script As String, ByVal addScriptTag As Boolean)
        If addScriptTag Then
            script = "$(document).ready(function() {   " & script & "});"
        End If
        ScriptManager.RegisterClientScriptBlock(page, page.GetType(), Guid.NewGuid().ToString(), script, True)
    End Sub

End Class
