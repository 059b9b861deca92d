Imports System.IO
Imports ElnetoShared

''' <summary>Eliminate Duplicates on the Emails, Contacts, Appointments and Tasks tabs.</summary>
Public Class EliminateTests

    ''' <summary>
    ''' Wraps folder XML in one store with a fixed StoreID, the shape every mailbox file takes in
    ''' these tests.
    ''' </summary>
    Friend Shared Function Store(ByVal folders As String) As String
        Return "<Stores><Store StoreID='S1' Name='Personal Folders'>" & folders & "</Store></Stores>"
    End Function

    ''' <summary>The subjects (or another attribute) of the items left in a folder, in file order.</summary>
    Friend Shared Function Left(ByVal d As Driver, ByVal folder As String, Optional ByVal attribute As String = "Subject") As String()
        ' Single throws unless exactly one folder anywhere in the file has that name; only its
        ' direct children are read, nested Folder elements are skipped, and CStr on a missing
        ' attribute gives Nothing, as ContactsDeletesDuplicates expects.
        Return d.Mailbox().Descendants("Folder").Single(Function(f) CStr(f.Attribute("Name")) = folder).Elements().
            Where(Function(e) e.Name.LocalName <> "Folder").Select(Function(e) CStr(e.Attribute(attribute))).ToArray()
    End Function

    ''' <summary>Chooses the tab's folders, applies, and presses Eliminate Duplicates; the report is not opened.</summary>
    Friend Shared Sub Run(ByVal d As Driver, ByVal tab As Integer, ParamArray folders As String())
        ' Buttons and labels are numbered from 1, so tab 0 uses cmdChooseMulti1 and cmdDelete1.
        d.Tabs().SelectedIndex = tab
        d.Press("cmdChooseMulti" & (tab + 1), Driver.Choose(folders))
        ' Apply comes before the removal because a page with unapplied changes refuses to run, as
        ' RefusesUnappliedChanges shows.
        d.Apply()
        ' Clearing Seen leaves only the removal's own windows for the test to check.
        d.Seen.Clear()
        ' OK answers the trial note and No declines the report offer; Answering asserts both
        ' answers were used, so at least two windows must open, and any further one is closed with
        ' Cancel.
        d.Press("cmdDelete" & (tab + 1), Driver.Reply("OK"), Driver.Reply("No"))
    End Sub

    ''' <summary>
    ''' Only subject, body and received time vary; sender, recipient, importance, sent time and
    ''' attachment count are the same for every message.
    ''' </summary>
    Private Shared Function Mail(ByVal subject As String, Optional ByVal body As String = "Hi", Optional ByVal received As String = "2026-03-01T10:00:05") As String
        Return "<MailItem Subject='" & subject & "' Body='" & body & "' SenderName='Ann' To='Bob' Importance='1' SentOn='2026-03-01T10:00:00' ReceivedTime='" & received & "' Attachments='0'/>"
    End Function

    ''' <summary>
    ''' Of the four Lunch messages, the one with body Bye differs and stays; the two later Lunch/Hi
    ''' copies go, leaving subjects Lunch, Report, Lunch with bodies Hi, Hi, Bye.
    ''' </summary>
    <Fact>
    Public Sub EmailsDeletesDuplicates()
        Using d As New Driver(Store("<Folder EntryID='F1' Name='Inbox' DefaultItemType='0'>" &
                                    Mail("Lunch") & Mail("Report") & Mail("Lunch") & Mail("Lunch", "Bye") & Mail("Lunch") & "</Folder>"))
            Run(d, 0, "Inbox")
            Assert.Equal({"Lunch", "Report", "Lunch"}, Left(d, "Inbox"))
            Assert.Equal({"Hi", "Hi", "Bye"}, Left(d, "Inbox", "Body"))
            Assert.Equal({"Eliminate Duplicates: Note: The trial mode will only remove 100 duplicates.",
                          "Eliminate Duplicates: Deleted 2 duplicate emails from 1 folder." & vbCrLf & "Would you like to see a report showing the differences?"}, d.Seen)
            Assert.Equal("Deleted 2 duplicate emails from 1 folder.", d.Find(Of Label)("lblFolderName1").Text)
            ' The report and the log are read from the app data folder, which the Driver empties
            ' at the start of each test.
            Assert.Contains("Eliminated Count: 2 items have been eliminated", d.Report())
            Assert.True(File.Exists(CYSUtil.YSUtil_GetAppDataFolder(False) & "DupElim.log"))
        End Using
    End Sub

    ''' <summary>
    ''' With a 5-second window, 13:00:09 is 4 s after 13:00:05 and is removed, while 10:00:05 is
    ''' three hours earlier and stays.
    ''' </summary>
    <Fact>
    Public Sub EmailsReceivedHoursApartAreNotDuplicates()
        Using d As New Driver(Store("<Folder EntryID='F1' Name='Inbox' DefaultItemType='0'>" &
                                    Mail("Lunch", received:="2026-03-01T10:00:05") & Mail("Lunch", received:="2026-03-01T13:00:05") &
                                    Mail("Lunch", received:="2026-03-01T13:00:09") & "</Folder>"))
            d.Find(Of TextBox)("txtCompareWithinSeconds").Text = "5"
            Run(d, 0, "Inbox")
            Assert.Equal({"2026-03-01T10:00:05", "2026-03-01T13:00:05"}, Left(d, "Inbox", "ReceivedTime"))
        End Using
    End Sub

    <Fact>
    Public Sub ContactsDeletesDuplicates()
        ' Expected survivors are Bob and the last two Ann entries: the first Ann is taken as a
        ' copy of the third despite the bracketed phone, the trailing space in the first name and
        ' the line break in the address, while the fourth differs by one phone digit.
        Using d As New Driver(Store("<Folder EntryID='F3' Name='Contacts' DefaultItemType='2'>" &
            "<ContactItem FirstName='Ann' LastName='Lee' CompanyName='Acme' FileAs='Lee, Ann' BusinessTelephoneNumber='(555) 123-4567' BusinessAddress='12 Main St'/>" &
            "<ContactItem FirstName='Bob' LastName='Ray' CompanyName='Acme' FileAs='Ray, Bob'/>" &
            "<ContactItem FirstName='Ann ' LastName='Lee' CompanyName='Acme' FileAs='Lee, Ann' BusinessTelephoneNumber='555 123-4567' BusinessAddress='12 Main&#13;&#10;St'/>" &
            "<ContactItem FirstName='Ann' LastName='Lee' CompanyName='Acme' FileAs='Lee, Ann' BusinessTelephoneNumber='555 123-4568' BusinessAddress='12 Main St'/>" &
            "</Folder>"))
            Run(d, 1, "Contacts")
            Assert.Equal({Nothing, "555 123-4567", "555 123-4568"}, Left(d, "Contacts", "BusinessTelephoneNumber"))
            Assert.Equal("Deleted 1 duplicate contact from 1 folder.", d.Find(Of Label)("lblFolderName2").Text)
        End Using
    End Sub

    <Fact>
    Public Sub AppointmentsMovesDuplicates()
        ' With a 60-second window, the second review starts 30 s after the first and is moved even
        ' though its location uses parentheses instead of brackets; the third starts two hours
        ' later and stays.
        Using d As New Driver(Store("<Folder EntryID='F5' Name='Calendar' DefaultItemType='1'>" &
            "<AppointmentItem Subject='Review' Location='Room [A]' Start='2026-03-03T14:00:00' End='2026-03-03T15:00:00'/>" &
            "<AppointmentItem Subject='Review' Location='Room (A)' Start='2026-03-03T14:00:30' End='2026-03-03T15:00:00'/>" &
            "<AppointmentItem Subject='Review' Location='Room A' Start='2026-03-03T16:00:00' End='2026-03-03T17:00:00'/>" &
            "</Folder><Folder EntryID='F6' Name='Old Calendar' DefaultItemType='1'/>"))
            d.Find(Of TextBox)("txtCompareWithinSeconds").Text = "60"
            d.Tabs().SelectedIndex = 2
            d.Press("cmdMoveTo3", Driver.Choose("Old Calendar"))
            Run(d, 2, "Calendar")
            Assert.Equal({"Room [A]", "Room A"}, Left(d, "Calendar", "Location"))
            Assert.Equal({"Room (A)"}, Left(d, "Old Calendar", "Location"))
            Assert.Equal("Moved 1 duplicate appointment from 1 folder.", d.Find(Of Label)("lblFolderName3").Text)
        End Using
    End Sub

    <Fact>
    Public Sub TasksDeletesDuplicates()
        ' Done holds a copy of the first task, and the test expects it to stay; only the 10:00:05
        ' task, 5 s after 10:00:00, goes, yet the message counts both scanned folders.
        Using d As New Driver(Store("<Folder EntryID='F6' Name='Tasks' DefaultItemType='3'>" &
            "<TaskItem Subject='Call' DueDate='2026-03-05T00:00:00' StartDate='2026-03-04T10:00:00'/>" &
            "<TaskItem Subject='Call' DueDate='2026-03-05T00:00:00' StartDate='2026-03-04T10:00:05'/>" &
            "<TaskItem Subject='Call' DueDate='2026-03-05T00:00:00' StartDate='2026-03-04T11:00:00'/>" &
            "</Folder><Folder EntryID='F7' Name='Done' DefaultItemType='3'><TaskItem Subject='Call' DueDate='2026-03-05T00:00:00' StartDate='2026-03-04T10:00:00'/></Folder>"))
            d.Find(Of TextBox)("txtCompareWithinSeconds").Text = "10"
            Run(d, 3, "Tasks", "Done")
            Assert.Equal({"2026-03-04T10:00:00", "2026-03-04T11:00:00"}, Left(d, "Tasks", "StartDate"))
            Assert.Equal(1, Left(d, "Done").Length)
            Assert.Equal("Deleted 1 duplicate task from 2 folders.", d.Find(Of Label)("lblFolderName4").Text)
        End Using
    End Sub
End Class
