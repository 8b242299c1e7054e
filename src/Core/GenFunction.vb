Imports System.Globalization
Imports System.IO
Imports System.Web.UI

Namespace Cylaza.Mediware.CAS.Core

    ''' <summary>
    ''' Helpers shared by the hospital's pages: dates in a fixed format, page scripts, the error log
    ''' and the session check.
    ''' </summary>
    Public Class GenFunction

        ''' <summary>
        ''' Reads text in the given format (such as dd/MM/yyyy) into value; False, and value left as
        ''' it was, when the text is not such a date.
        ''' </summary>
        Public Function ConvertToDate(ByVal text As String, ByRef value As Date, ByVal format As String) As Boolean
            Dim parsed As Date
            If Not Date.TryParseExact(If(text, "").Trim(), format, CultureInfo.InvariantCulture, DateTimeStyles.None, parsed) Then Return False
            value = parsed
            Return True
        End Function

        Public Function GetDateString(ByVal value As Date, ByVal format As String) As String
            Return value.ToString(format, CultureInfo.InvariantCulture)
        End Function

        ''' <summary>
        ''' Registers a script with the page; when asked, it runs once the DOM is ready.
        ''' </summary>
        Public Sub RunScript(ByVal page As Page, ByVal script As String, ByVal addScriptTag As Boolean)
            If addScriptTag Then script = "$(document).ready(function() {   " & script & "});"
            ScriptManager.RegisterClientScriptBlock(page, page.GetType(), Guid.NewGuid().ToString(), script, True)
        End Sub

        ''' <summary>
        ''' Appends the message and the exception to App_Data/ErrorLog.txt of the site.
        ''' </summary>
        Public Sub AddToLogFile(ByVal message As String, ByVal ex As Exception, ByVal pageName As String, ByVal userCode As String)
            Dim logFile As String = Path.Combine(HttpRuntime.AppDomainAppPath, "App_Data", "ErrorLog.txt")
            SyncLock GetType(GenFunction)
                File.AppendAllText(logFile, Date.Now.ToString("yyyy-MM-dd HH:mm:ss", CultureInfo.InvariantCulture) & " " & pageName & " " & userCode & " " & message & Environment.NewLine & If(ex Is Nothing, "", ex.ToString() & Environment.NewLine))
            End SyncLock
        End Sub

        ''' <summary>
        ''' Sends a request whose session has no signed-in user to the error page.
        ''' </summary>
        Public Sub CheckSession()
            Dim context As HttpContext = HttpContext.Current
            If context.Session Is Nothing OrElse Len(context.Session("UserCode")) <= 0 Then
                context.Response.Redirect("~/ErrorForm.aspx?Message=Session Expired.")
            End If
        End Sub

    End Class

End Namespace
