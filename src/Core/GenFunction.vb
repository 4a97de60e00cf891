Namespace Cylaza.Mediware.CAS.Core
    Public Class GenFunction
        ''' <summary>Registers script to run in the browser after a full or a partial postback:
        ''' as a startup script when startup is True, else as a client script block.</summary>
        Public Sub RunScript(page As Page, script As String, startup As Boolean)
            Dim key As String = Guid.NewGuid().ToString()
            If startup Then
                ScriptManager.RegisterStartupScript(page, page.GetType(), key, script, True)
            Else
                ScriptManager.RegisterClientScriptBlock(page, page.GetType(), key, script, True)
            End If
        End Sub

        ''' <summary>Exact parse of text in format; False, and value left as it was, when it is no such date.</summary>
        Public Function ConvertToDate(text As String, ByRef value As Date, format As String) As Boolean
            Dim parsed As Date
            If Not Date.TryParseExact(text, format, CultureInfo.InvariantCulture, DateTimeStyles.None, parsed) Then Return False
            value = parsed
            Return True
        End Function

        ''' <summary>Appends a dated entry to the log file named by the LogFile setting (relative to the application's folder).</summary>
        Public Sub AddToLogFile(message As String, ex As Exception, text1 As String, text2 As String)
            Dim logFile As String = Path.Combine(AppDomain.CurrentDomain.BaseDirectory, ConfigurationManager.AppSettings("LogFile"))
            Directory.CreateDirectory(Path.GetDirectoryName(logFile))
            Dim entry As String = Date.Now.ToString("yyyy-MM-dd HH:mm:ss", CultureInfo.InvariantCulture) & " " & message & Environment.NewLine
            If ex IsNot Nothing Then entry &= ex.ToString() & Environment.NewLine
            If Not String.IsNullOrEmpty(text1) Then entry &= text1 & Environment.NewLine
            If Not String.IsNullOrEmpty(text2) Then entry &= text2 & Environment.NewLine
            File.AppendAllText(logFile, entry)
        End Sub
    End Class
End Namespace
