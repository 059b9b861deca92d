Imports System.IO

''' <summary>
''' Appends timestamped messages to "section.log" in the app data folder.
''' </summary>
Public Class CLog
    Public Sub SaveMessage(ByVal section As String, ByVal title As String, ByVal message As String, ByVal commonAppData As Boolean)
        File.AppendAllText(CYSUtil.YSUtil_GetAppDataFolder(commonAppData) & section & ".log",
                           Now.ToString("s") & " " & title & ": " & message & Environment.NewLine)
    End Sub
End Class
