Imports System.Globalization
Imports System.IO
Imports System.Web.UI

Namespace Cylaza.Mediware.CAS.Domain

    ''' <summary>
    ''' Common helpers of the screens: day-first dates, client script and the error log.
    ''' </summary>
    Public Class GenFunction

        ''' <summary>
        ''' Reads a day-first date in the given format (a Date passes as it is). On text that does
        ''' not fit, the target keeps its value and False comes back.
        ''' </summary>
        Public Function ConvertToDate(ByVal value As Object, ByRef result As Date, ByVal format As String) As Boolean
            If TypeOf value Is Date Then
                result = CDate(value)
                Return True
            End If
            Dim parsed As Date
            If Date.TryParseExact(Convert.ToString(value).Trim(), format, CultureInfo.InvariantCulture, DateTimeStyles.AllowWhiteSpaces, parsed) Then
                result = parsed
                Return True
            End If
            Return False
        End Function

        ''' <summary>
        ''' The date as text in the given format, as ConvertToDate reads it back.
        ''' </summary>
        Public Function GetDateString(ByVal value As Date, ByVal format As String) As String
            Return value.ToString(format, CultureInfo.InvariantCulture)
        End Function

        ''' <summary>
        ''' Runs the script in the browser once the page has loaded, after a full postback and after
        ''' an UpdatePanel one alike. Each call gets its own key, so several scripts of one request all run.
        ''' The flag the callers pass makes no difference to that.
        ''' </summary>
        Public Sub RunScript(ByVal page As Page, ByVal script As String, ByVal blnFlag As Boolean)
            ScriptManager.RegisterStartupScript(page, page.GetType(), Guid.NewGuid().ToString(), script, True)
        End Sub

        ''' <summary>
        ''' Appends the message and the exception to the log file named by the LogFile setting.
        ''' </summary>
        Public Sub AddToLogFile(ByVal message As String, ByVal ex As Exception, ByVal userCode As String, ByVal extra As String)
            Dim path As String = System.Configuration.ConfigurationManager.AppSettings("LogFile")
            If String.IsNullOrEmpty(path) Then Exit Sub
            SyncLock GetType(GenFunction)
                File.AppendAllText(path, Date.Now.ToString("yyyy-MM-dd HH:mm:ss", CultureInfo.InvariantCulture) & " " & message & Environment.NewLine & If(ex Is Nothing, "", ex.ToString() & Environment.NewLine))
            End SyncLock
        End Sub

    End Class

End Namespace
