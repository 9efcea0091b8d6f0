Imports System.Configuration
Imports System.IO
Imports System.Web.Hosting

Namespace CRM
    ''' <summary>
    ''' Appends timestamped lines to ErrorLog.txt in the folder that web.config's LogFolder names.
    ''' </summary>
    Public NotInheritable Class CreateLogFiles
        ''' <summary>
        ''' One shared lock for the class, so concurrent requests in this process append their lines
        ''' one at a time.
        ''' </summary>
        Private Shared ReadOnly fileLock As New Object()

        Private Sub New()
        End Sub

        Public Shared Sub ErrorLog(ByVal text As String)
            ' LogFolder is an app-relative path mapped to a disk folder. The tests read the log
            ' from App_Data/Logs under the web root.
            Dim folder As String = HostingEnvironment.MapPath(ConfigurationManager.AppSettings("LogFolder"))
            SyncLock fileLock
                ' CreateDirectory does nothing when the folder already exists, so every call can
                ' safely make sure it is there.
                Directory.CreateDirectory(folder)
                ' Each line is the local time to the second, a space, and then the text.
                ' PageLoadedLines in the tests counts lines ending in " Page Loaded".
                File.AppendAllText(Path.Combine(folder, "ErrorLog.txt"), DateTime.Now.ToString("yyyy-MM-dd HH:mm:ss") & " " & text & Environment.NewLine)
            End SyncLock
        End Sub
    End Class
End Namespace
