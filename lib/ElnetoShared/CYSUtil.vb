Imports System.IO

''' <summary>
''' Helpers shared by the modules: messages, language strings, help texts and folders.
''' </summary>
Public Class CYSUtil

    ''' <summary>
    ''' The name the settings and the app data folder are kept under.
    ''' </summary>
    Public Shared Function YSUtil_GetAppTitle() As String
        Return "YSApp"
    End Function

    Public Shared Function YSUtil_MsgBox(ByVal message As String, Optional ByVal style As Integer = 0, Optional ByVal title As String = "") As MsgBoxResult
        Return MsgBox(message, CType(style, MsgBoxStyle), title)
    End Function

    ''' <summary>
    ''' The text stored under key, or "" when there is none.
    ''' </summary>
    Public Shared Function YSUtil_GetHelpForControl(ByVal texts As Collection, ByVal key As Object) As String
        If texts IsNot Nothing AndAlso texts.Contains(CStr(key)) Then
            Return CStr(texts(CStr(key)))
        End If
        Return ""
    End Function

    ''' <summary>
    ''' Loads a module's language strings from "moduleName.lang" beside the program: one
    ''' "key=text" a line, read as UTF-8.
    ''' </summary>
    Public Shared Sub YSUtil_LoadLanguageStrings(ByRef strings As Collection, ByVal moduleName As String)
        strings = New Collection
        For Each line As String In File.ReadAllLines(Path.Combine(AppDomain.CurrentDomain.BaseDirectory, moduleName & ".lang"))
            Dim split As Integer = line.IndexOf("="c)
            If split > 0 Then
                strings.Add(line.Substring(split + 1), line.Substring(0, split))
            End If
        Next
    End Sub

    ''' <summary>
    ''' The folder for the app's logs and reports, made if missing, ending with a separator.
    ''' </summary>
    Public Shared Function YSUtil_GetAppDataFolder(ByVal commonAppData As Boolean) As String
        Dim root As Environment.SpecialFolder = If(commonAppData, Environment.SpecialFolder.CommonApplicationData, Environment.SpecialFolder.ApplicationData)
        Dim folder As String = Path.Combine(Environment.GetFolderPath(root), YSUtil_GetAppTitle())
        Directory.CreateDirectory(folder)
        Return folder & Path.DirectorySeparatorChar
    End Function

    Public Shared Sub YSUtil_DestroyComObject(ByRef item As Object)
        If item IsNot Nothing AndAlso Runtime.InteropServices.Marshal.IsComObject(item) Then
            Runtime.InteropServices.Marshal.ReleaseComObject(item)
        End If
        item = Nothing
    End Sub
End Class
