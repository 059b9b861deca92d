Imports Microsoft.Office.Interop

''' <summary>
''' Holds only the folder picker, which needs an Outlook.Application whose MAPI namespace lists the
''' stores.
''' </summary>
Public Class CExtendedMAPIProperties

    ''' <summary>
    ''' A dialog with the given caption that lists every folder of the application's stores and
    ''' ticks those already in folders. OK puts a CFolder of each ticked folder into folders and
    ''' gives True; Cancel gives False and changes nothing.
    ''' </summary>
    Public Function PickOutlookFolders(ByVal application As Outlook.Application, ByVal multiple As Boolean, ByRef folders As Collection, ByVal caption As String) As Boolean
        ' Holds the folders in the same order as the list's rows, so checked index i maps to
        ' choices(i).
        Dim choices As New List(Of Outlook.MAPIFolder)
        Using dialog As New Form With {.Text = caption, .ClientSize = New Size(300, 300), .StartPosition = FormStartPosition.CenterParent}
            Dim list As New CheckedListBox With {.Name = "lstFolders", .Dock = DockStyle.Top, .Height = 260, .CheckOnClick = True}
            Dim ok As New Button With {.Name = "cmdOK", .Text = "OK", .DialogResult = DialogResult.OK, .Location = New Point(130, 268)}
            Dim cancel As New Button With {.Name = "cmdCancel", .Text = "Cancel", .DialogResult = DialogResult.Cancel, .Location = New Point(215, 268)}
            ' Filling starts at depth 0 with the store roots, and passing folders ticks the rows
            ' already picked.
            AddFolders(application.GetNamespace("MAPI").Folders, 0, choices, list, folders)
            dialog.Controls.AddRange(New Control() {list, ok, cancel})
            dialog.AcceptButton = ok
            dialog.CancelButton = cancel
            ' On Cancel, Return False leaves the caller's folders unchanged, and Using still
            ' disposes the dialog.
            If dialog.ShowDialog() <> DialogResult.OK Then
                Return False
            End If
            ' A new Collection replaces the caller's, so folders unticked now drop out; with
            ' nothing ticked the result is an empty collection and True.
            folders = New Collection
            For Each index As Integer In list.CheckedIndices
                folders.Add(New CFolder With {.Name = choices(index).Name, .EntryId = choices(index).EntryID, .StoreId = choices(index).StoreID})
            Next
        End Using
        Return True
    End Function

    Private Sub AddFolders(ByVal level As List(Of Outlook.MAPIFolder), ByVal depth As Integer, ByVal choices As List(Of Outlook.MAPIFolder), ByVal list As CheckedListBox, ByVal ticked As Collection)
        For Each folder As Outlook.MAPIFolder In level
            ' A row is ticked only when some entry has both the same entry id and the same store
            ' id.
            Dim isTicked As Boolean = ticked IsNot Nothing AndAlso ticked.Cast(Of CFolder)().Any(Function(f) f.EntryId = folder.EntryID AndAlso f.StoreId = folder.StoreID)
            choices.Add(folder)
            ' Each level adds two spaces of indent, so a folder at depth 2 shows behind four
            ' spaces.
            list.Items.Add(New String(" "c, depth * 2) & folder.Name, isTicked)
            ' Recursing right after the add gives depth-first order: a folder, then all its
            ' subfolders, then its next sibling.
            AddFolders(folder.Folders, depth + 1, choices, list, ticked)
        Next
    End Sub
End Class
