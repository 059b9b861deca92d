Imports System.IO

''' <summary>
''' The names of the files in FolderName that match FileNameMask, counted from 1.
''' </summary>
Public Class CFileList
    Public Property FileNameMask As String = "*"
    Public Property FolderName As String = ""

    ''' <summary>
    ''' Rescans the folder on every call, with no cache; a missing folder yields an empty array.
    ''' </summary>
    Private Function Names() As String()
        If Not Directory.Exists(FolderName) Then Return New String() {}
        Dim found As String() = Directory.GetFiles(FolderName, FileNameMask)
        ' All paths share one folder, so sorting full paths also sorts by file name.
        Array.Sort(found)
        Return Array.ConvertAll(found, Function(f) Path.GetFileName(f))
    End Function

    Public ReadOnly Property FileCount() As Integer
        Get
            Return Names().Length
        End Get
    End Property

    Public ReadOnly Property FileName(ByVal index As Integer) As String
        Get
            ' The index is 1-based, so FileName(1) is Names()(0); 0 or anything above FileCount
            ' throws.
            Return Names()(index - 1)
        End Get
    End Property
End Class
