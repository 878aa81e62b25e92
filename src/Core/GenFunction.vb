Namespace Cylaza.Sysatro.CAS.Core
    ''' <summary>Helpers shared by the program's pages.</summary>
    Public Class GenFunction
        ''' <summary>Registers a script for the page, for full and async postbacks alike; addScriptTag wraps it in $(document).ready.</summary>
        Public Sub RunScript(ByVal page As Page, ByVal script As String, ByVal addScriptTag As Boolean)
            If addScriptTag Then
                script = "$(document).ready(function() {   " + script + "});"
            End If
            ScriptManager.RegisterClientScriptBlock(page, page.GetType(), Guid.NewGuid().ToString(), script, True)
        End Sub

        ''' <summary>Appends a line to the site's log file, Log/ErrorLog.txt.</summary>
        Public Sub AddToLogFile(ByVal message As String, ByVal ex As Exception, ByVal userCode As String, ByVal formName As String)
            Dim folder As String = HostingEnvironment.MapPath("~/Log")
            Directory.CreateDirectory(folder)
            File.AppendAllText(Path.Combine(folder, "ErrorLog.txt"), DateTime.Now.ToString("yyyy-MM-dd HH:mm:ss") & " " & userCode & " " & formName & " " &
                               message & If(ex Is Nothing, "", " " & ex.GetType().FullName & ": " & ex.StackTrace) & Environment.NewLine)
        End Sub
    End Class
End Namespace
