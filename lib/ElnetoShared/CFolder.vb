''' <summary>
''' A folder as the settings keep it: its name and the two ids that find it again.
''' </summary>
Public Class CFolder
    Public Property Name As String
    Public Property EntryId As String
    Public Property StoreId As String
End Class
