Namespace My.Resources
    ''' <summary>
    ''' The delete buttons' images: blank placeholders, since the art is not part of the project.
    ''' </summary>
    Friend Module Resources
        Friend ReadOnly DuplicateEmail As Image = New Bitmap(16, 16)
        Friend ReadOnly DuplicateContacts As Image = New Bitmap(16, 16)
        Friend ReadOnly DuplicateAppointments As Image = New Bitmap(16, 16)
        Friend ReadOnly DuplicateTasks As Image = New Bitmap(16, 16)
        Friend ReadOnly DuplicateNotes As Image = New Bitmap(16, 16)
        Friend ReadOnly DuplicateJournals As Image = New Bitmap(16, 16)
        Friend ReadOnly DuplicatePosts As Image = New Bitmap(16, 16)
        Friend ReadOnly DuplicateEmailFolders As Image = New Bitmap(16, 16)
    End Module
End Namespace
