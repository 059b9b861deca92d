Imports ElnetoShared

''' <summary>The run's own rules: the refusals, the maximum and the trial.</summary>
Public Class RunRuleTests

    ''' <summary>
    ''' Expected first in Seen by several tests below, before the run's result.
    ''' </summary>
    Private Const TrialNote As String = "Eliminate Duplicates: Note: The trial mode will only remove 100 duplicates."

    ''' <summary>
    ''' Builds a Notes folder of count identical notes, so count - 1 of them are duplicates.
    ''' </summary>
    Friend Shared Function Notes(ByVal count As Integer) As String
        Return EliminateTests.Store("<Folder EntryID='F7' Name='Notes' DefaultItemType='5'>" &
            String.Concat(Enumerable.Repeat("<NoteItem Subject='Idea' Body='Same' Color='3'/>", count)) & "</Folder>")
    End Function

    <Fact>
    Public Sub RefusesUnappliedChanges()
        Using d As New Driver(Notes(2))
            EliminateTests.Run(d, 4, "Notes")
            ' Ticking a compare field after the run leaves the page dirty, so the second press
            ' must be refused after the trial note and leave the single note the first run kept.
            d.Click("chkNoteColor")
            d.Seen.Clear()
            d.Press("cmdDelete5", Driver.Reply("OK"), Driver.Reply("OK"))
            Assert.Equal({TrialNote, "Eliminate Duplicates: You must click Apply in order to continue."}, d.Seen)
            Assert.Single(EliminateTests.Left(d, "Notes"))
        End Using
    End Sub

    <Fact>
    Public Sub RefusesWithNoFieldTicked()
        Using d As New Driver(Notes(2))
            ' These three compare fields are ticked by default, so the clicks untick them all.
            d.Click("chkNoteSubject")
            d.Click("chkNoteColor")
            d.Click("chkNoteBody")
            d.Tabs().SelectedIndex = 4
            d.Press("cmdChooseFolder5", Driver.Choose("Notes"))
            d.Apply()
            d.Seen.Clear()
            ' Answering asserts every answer is used, so three windows are expected; the second is
            ' the refusal, and the page then reports the removal as cancelled.
            d.Press("cmdDelete5", Driver.Reply("OK"), Driver.Reply("OK"), Driver.Reply("No"))
            Assert.Equal("Eliminate Duplicates: No field to compare has been ticked." & vbCrLf & "Tick at least one field under Data To Compare.", d.Seen(1))
            Assert.Equal("The removal was cancelled.", d.Find(Of Label)("lblFolderName5").Text)
            Assert.Equal(2, EliminateTests.Left(d, "Notes").Length)
        End Using
    End Sub

    <Fact>
    Public Sub RefusesMoveWithNoFolderThatResolves()
        Using d As New Driver(Notes(2).Replace("</Store>", "<Folder EntryID='F8' Name='Old Notes' DefaultItemType='5'/></Store>"))
            d.Tabs().SelectedIndex = 4
            ' Move is selected with no Move To folder set, which the press must refuse.
            d.Find(Of RadioButton)("optMove5").Checked = True
            d.Press("cmdChooseFolder5", Driver.Choose("Notes"))
            d.Apply()
            d.Press("cmdDelete5", Driver.Reply("OK"), Driver.Reply("OK"))
            Assert.Equal("No Move To Folder: No folder has been chosen to move the duplicates to." & vbCrLf &
                         "Choose one with the Move To button, or choose to delete the duplicates.", d.Seen.Last())

            d.Press("cmdMoveTo5", Driver.Choose("Old Notes"))
            d.Apply()
            ' The chosen Move To folder is then deleted from the file and a new page opened, so
            ' the saved choice no longer resolves to a folder.
            Dim mailbox As XDocument = d.Mailbox()
            mailbox.Descendants("Folder").Single(Function(f) CStr(f.Attribute("Name")) = "Old Notes").Remove()
            mailbox.Save(d.MailboxPath)
            d.Open()
            d.Tabs().SelectedIndex = 4
            d.Press("cmdDelete5", Driver.Reply("OK"), Driver.Reply("OK"))
            Assert.Equal("Move To Folder Not Found: The folder Old Notes that the duplicates are moved to cannot be found." & vbCrLf &
                         "Choose it again with the Move To button.", d.Seen.Last())
            Assert.Equal(2, EliminateTests.Left(d, "Notes").Length)
        End Using
    End Sub

    <Fact>
    Public Sub StopsAtMaxDuplicates()
        ' Four identical notes give three duplicates; with a maximum of 2 the run stops after two,
        ' leaving two notes.
        Using d As New Driver(Notes(4))
            d.Find(Of TextBox)("txtMaxDuplicatesEx").Text = "2"
            ' Leave raises Validating, so the maximum is accepted before Run applies the page.
            d.Leave("txtMaxDuplicatesEx")
            EliminateTests.Run(d, 4, "Notes")
            Assert.Equal(2, EliminateTests.Left(d, "Notes").Length)
            Assert.Equal("Deleted 2 duplicate notes from 1 folder.", d.Find(Of Label)("lblFolderName5").Text)
        End Using
    End Sub

    <Fact>
    Public Sub TrialRemovesAHundredThenRefuses()
        ' 103 identical notes hold 102 duplicates; the trial stops at 100, leaving 3.
        Using d As New Driver(Notes(103))
            EliminateTests.Run(d, 4, "Notes")
            Assert.Equal(TrialNote, d.Seen(0))
            Assert.Equal(3, EliminateTests.Left(d, "Notes").Length)

            d.Open()
            d.Seen.Clear()
            d.Tabs().SelectedIndex = 4
            ' A new page on the same settings refuses at once: only the limit window opens, with
            ' no trial note.
            d.Press("cmdDelete5", Driver.Reply("OK"))
            Assert.Equal({"Trial Limit Reached: The trial limit has been reached. The trial removes at most " & vbCrLf & vbCrLf &
                          " duplicates. Purchase the full version to remove more."}, d.Seen)
            Assert.Equal(3, EliminateTests.Left(d, "Notes").Length)
        End Using
    End Sub

    <Fact>
    Public Sub AnErrorDuringTheRunFreesTheButton()
        Using d As New Driver(Notes(2))
            ' Settings are written straight to the store, bypassing the page's validation: a
            ' maximum that is not a number and a Move To folder equal to the Notes folder being
            ' scanned; Open then loads them.
            SaveSetting(CYSUtil.YSUtil_GetAppTitle(), "DupElim", "MaxDuplicates", "many")
            SaveSetting(CYSUtil.YSUtil_GetAppTitle(), "DuplicateEliminatorNotes", "MoveToFolderEntryId", "F7")
            SaveSetting(CYSUtil.YSUtil_GetAppTitle(), "DuplicateEliminatorNotes", "MoveToFolderStoreId", "S1")
            d.Open()
            d.Tabs().SelectedIndex = 4
            d.Press("cmdDelete5", Driver.Reply("OK"), Driver.Reply("OK"))
            ' After the error the Remove button must be enabled again with its normal caption,
            ' ready for another run.
            Assert.Contains(".DeleteDuplicates: Error occurred at line 30.", d.Seen.Last())
            Assert.True(d.Find(Of Button)("cmdDelete5").Enabled)
            Assert.Equal("Remove Now...", d.Find(Of Button)("cmdDelete5").Text)
        End Using
    End Sub

    <Fact>
    Public Sub DemoLimitRefusesWithoutAnError()
        Using d As New Driver(Notes(2))
            ' With this value saved, the run is expected to show the limit window, remove nothing
            ' and still report 0, with no error window.
            SaveSetting(CYSUtil.YSUtil_GetAppTitle(), CYSUtil.YSUtil_GetAppTitle(), "WindowPositionSetting", "100")
            EliminateTests.Run(d, 4, "Notes")
            Assert.Equal({TrialNote, "Trial Limit Reached: The trial limit has been reached. The trial removes at most 100 duplicates. Purchase the full version to remove more.",
                          "Eliminate Duplicates: Deleted 0 duplicate note from 1 folder." & vbCrLf & "Would you like to see a report showing the differences?"}, d.Seen)
            Assert.Equal(2, EliminateTests.Left(d, "Notes").Length)
        End Using
    End Sub
End Class
