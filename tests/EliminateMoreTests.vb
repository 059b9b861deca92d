''' <summary>Eliminate Duplicates on the Notes, Journals, Posts and Emails Across Folders tabs.</summary>
Public Class EliminateMoreTests

    ''' <summary>
    ''' Of the three notes, the first and third differ only by the line break ending the first's
    ''' body; the expected colors 1 then 3, in file order, mean the first note is the one deleted,
    ''' so that trailing break must not keep them apart.
    ''' </summary>
    <Fact>
    Public Sub NotesDeletesDuplicates()
        Using d As New Driver(EliminateTests.Store("<Folder EntryID='F7' Name='Notes' DefaultItemType='5'>" &
            "<NoteItem Subject='Idea' Body='Plan&#13;&#10;' Color='3'/><NoteItem Subject='Idea' Body='Plan' Color='1'/><NoteItem Subject='Idea' Body='Plan' Color='3'/></Folder>"))
            ' Run takes the zero-based tab, while the page's buttons and labels count from 1,
            ' hence lblFolderName5 below.
            EliminateTests.Run(d, 4, "Notes")
            Assert.Equal({"1", "3"}, EliminateTests.Left(d, "Notes", "Color"))
            Assert.Equal("Deleted 1 duplicate note from 1 folder.", d.Find(Of Label)("lblFolderName5").Text)
        End Using
    End Sub

    <Fact>
    Public Sub NotesReportsANoteThatCannotBeRemoved()
        Using d As New Driver(RunRuleTests.Notes(2))
            ' The mailbox file is replaced by a directory of the same path after the page has
            ' opened, so choosing folders still works but writing the removal back fails.
            IO.File.Delete(d.MailboxPath)
            IO.Directory.CreateDirectory(d.MailboxPath)
            Try
                EliminateTests.Run(d, 4, "Notes")
                ' Run clears Seen before pressing, so Seen(0) is the trial note and Seen(1) the
                ' error window.
                Assert.StartsWith("DuplicateEliminatorNotes.NoteEliminateDuplicate: Error processing types NoteItem and NoteItem.", d.Seen(1))
                Assert.EndsWith(" LastLineNumber: 28" & vbCrLf & "Subject: Idea", d.Seen(1))
            Finally
                ' The directory is removed here so that Dispose, which deletes a file at this
                ' path, does not meet a directory.
                IO.Directory.Delete(d.MailboxPath)
            End Try
        End Using
    End Sub

    ''' <summary>
    ''' With a 30-second window, the entry at 11:00:20 is 20 s after the first and is a duplicate;
    ''' the one at 11:01:00 is 60 s after the first and 40 s after the second, so it stays.
    ''' </summary>
    <Fact>
    Public Sub JournalsMovesDuplicates()
        Using d As New Driver(EliminateTests.Store("<Folder EntryID='F8' Name='Journal' DefaultItemType='4'>" &
            "<JournalItem Subject='Call' Start='2026-03-01T11:00:00' End='2026-03-01T11:10:00' ContactNames='Ann Lee'/>" &
            "<JournalItem Subject='Call' Start='2026-03-01T11:00:20' End='2026-03-01T11:10:00' ContactNames='Ann Lee'/>" &
            "<JournalItem Subject='Call' Start='2026-03-01T11:01:00' End='2026-03-01T11:10:00' ContactNames='Ann Lee'/>" &
            "</Folder><Folder EntryID='F9' Name='Old Journal' DefaultItemType='4'/>"))
            d.Find(Of TextBox)("txtCompareWithinSeconds").Text = "30"
            d.Tabs().SelectedIndex = 5
            ' The move target is chosen before Run, because Run applies the page and the Move To
            ' choice must be among the applied settings.
            d.Press("cmdMoveTo6", Driver.Choose("Old Journal"))
            EliminateTests.Run(d, 5, "Journal")
            Assert.Equal({"2026-03-01T11:00:00", "2026-03-01T11:01:00"}, EliminateTests.Left(d, "Journal", "Start"))
            Assert.Equal({"2026-03-01T11:00:20"}, EliminateTests.Left(d, "Old Journal", "Start"))
            Assert.Equal("Moved 1 duplicate journal item from 1 folder.", d.Find(Of Label)("lblFolderName6").Text)
        End Using
    End Sub

    ''' <summary>
    ''' The three posts differ only in sender, so the second Ann post is the one duplicate and Bob's
    ''' post stays.
    ''' </summary>
    <Fact>
    Public Sub PostsDeletesDuplicates()
        Dim post As String = "<PostItem Subject='Welcome' Body='Hello' SenderName='{0}' SentOn='2026-03-01T08:00:00' ReceivedTime='2026-03-01T08:00:00' Attachments='1'/>"
        Using d As New Driver(EliminateTests.Store("<Folder EntryID='F9' Name='Team Posts' DefaultItemType='6'>" &
            String.Format(post, "Ann") & String.Format(post, "Bob") & String.Format(post, "Ann") & "</Folder>"))
            EliminateTests.Run(d, 6, "Team Posts")
            Assert.Equal({"Ann", "Bob"}, EliminateTests.Left(d, "Team Posts", "SenderName"))
            Assert.Equal("Deleted 1 duplicate post from 1 folder.", d.Find(Of Label)("lblFolderName7").Text)
        End Using
    End Sub

    ''' <summary>
    ''' Inbox holds A, B, A and Archive holds A, C; with both chosen as compared folders and Inbox
    ''' scanned, one A is removed from each, giving 2 duplicates from 2 folders and leaving C alone
    ''' in Archive.
    ''' </summary>
    <Fact>
    Public Sub EmailsAcrossFoldersDeletesFromTheComparedFolders()
        Dim mail As String = "<MailItem Subject='{0}' Body='Hi' SenderName='Ann' To='Bob' SentOn='2026-03-01T10:00:00' ReceivedTime='2026-03-01T10:00:05'/>"
        Using d As New Driver(EliminateTests.Store(
            "<Folder EntryID='F1' Name='Inbox' DefaultItemType='0'>" & String.Format(mail, "A") & String.Format(mail, "B") & String.Format(mail, "A") & "</Folder>" &
            "<Folder EntryID='F2' Name='Archive' DefaultItemType='0'>" & String.Format(mail, "A") & String.Format(mail, "C") & "</Folder>"))
            d.Tabs().SelectedIndex = 7
            d.Press("cmdAcrossMultiFolders", Driver.Choose("Archive", "Inbox"))
            EliminateTests.Run(d, 7, "Inbox")
            Assert.Equal({"C"}, EliminateTests.Left(d, "Archive"))
            Assert.Equal({"A", "B"}, EliminateTests.Left(d, "Inbox"))
            Assert.Equal("Deleted 2 duplicate emails from 2 folders.", d.Find(Of Label)("lblFolderName8").Text)
            Assert.Contains("Compare Against Folder Name: Archive", d.Report())
        End Using
    End Sub
End Class
