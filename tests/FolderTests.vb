''' <summary>Choosing the folders to scan, to compare against and to move to.</summary>
Public Class FolderTests

    ''' <summary>
    ''' Old Mail is nested inside Inbox, and Contacts and Tasks hold other item types, which the
    ''' Move To type check needs.
    ''' </summary>
    Private Const Mailbox As String =
        "<Stores><Store StoreID='S1' Name='Personal Folders'>" &
        "<Folder EntryID='F1' Name='Inbox' DefaultItemType='0'><Folder EntryID='F2' Name='Old Mail' DefaultItemType='0'/></Folder>" &
        "<Folder EntryID='F3' Name='Contacts' DefaultItemType='2'/><Folder EntryID='F4' Name='Tasks' DefaultItemType='3'/>" &
        "</Store></Stores>"

    ''' <summary>
    ''' Reads a list's rows; Cast fails if any row is not a string.
    ''' </summary>
    Private Shared Function Rows(ByVal d As Driver, ByVal list As String) As String()
        Return d.Find(Of ListBox)(list).Items.Cast(Of String)().ToArray()
    End Function

    <Fact>
    Public Sub ChoosesTheFoldersToScanOnATab()
        Using d As New Driver(Mailbox)
            d.Tabs().SelectedIndex = 1
            d.Press("cmdChooseFolder2", Driver.Choose("Contacts"))
            Assert.Equal({"Contacts"}, Rows(d, "lstFolderName2"))
            Assert.True(d.Page.Dirty)
            d.Apply()
            ' Pressed with no answers, both pickers are closed with Cancel by Answering; the list
            ' must keep Contacts and the page must stay clean.
            d.Press("cmdChooseFolder2")
            d.Press("cmdChooseMulti2")
            Assert.Equal({"Contacts"}, Rows(d, "lstFolderName2"))
            Assert.False(d.Page.Dirty)

            d.Tabs().SelectedIndex = 0
            d.Press("cmdChooseMulti1", Driver.Choose("Inbox", "Old Mail"))
            Assert.Equal({"Inbox", "Old Mail"}, Rows(d, "lstFolderName1"))
            ' Windows without a msgbox_text field show nothing after the colon: two Select Folder
            ' pickers from cmdChooseFolder2, then two source pickers, the cancelled one from tab 1
            ' and the one answered here.
            Assert.Equal({"Select Folder: ", "Select Folder: ", "Specify the Source Folder(s)...: ", "Specify the Source Folder(s)...: "}, d.Seen)
            d.Apply()
            ' Open builds a new page, so the lists below come from the saved settings.
            d.Open()
            Assert.Equal({"Inbox", "Old Mail"}, Rows(d, "lstFolderName1"))
            Assert.Equal({"Contacts"}, Rows(d, "lstFolderName2"))
        End Using
    End Sub

    <Fact>
    Public Sub ChoosesTheFoldersToCompareAgainst()
        Using d As New Driver(Mailbox)
            d.Tabs().SelectedIndex = 7
            ' The single-folder picker sets the list to one row; the multi picker then replaces it
            ' rather than adding to it.
            d.Press("cmdAcrossDuplicateFolders", Driver.Choose("Old Mail"))
            Assert.Equal({"Old Mail"}, Rows(d, "lstAcrossFolderName"))
            d.Press("cmdAcrossMultiFolders", Driver.Choose("Inbox", "Old Mail"))
            Assert.Equal({"Inbox", "Old Mail"}, Rows(d, "lstAcrossFolderName"))
            ' Choosing compared folders must not fill this tab's own scan list.
            Assert.Empty(Rows(d, "lstFolderName8"))
            d.Apply()
            d.Open()
            Assert.Equal({"Inbox", "Old Mail"}, Rows(d, "lstAcrossFolderName"))
        End Using
    End Sub

    <Fact>
    Public Sub ChoosesTheFolderToMoveTo()
        Using d As New Driver(Mailbox)
            d.Tabs().SelectedIndex = 3
            d.Press("cmdMoveTo4", Driver.Choose("Tasks"))
            Assert.Equal("Tasks", d.Find(Of TextBox)("txtMoveTo4").Text)
            Assert.True(d.Find(Of RadioButton)("optMove4").Checked)
            Assert.Equal({"Select Folder: "}, d.Seen)

            ' Inbox holds mail, so the tasks tab asks before accepting it; answering No must keep
            ' the earlier Tasks choice.
            d.Press("cmdMoveTo4", Driver.Choose("Inbox"), Driver.Reply("No"))
            Assert.Equal("Move To Folder: The folder Inbox is not a tasks folder. Move the duplicates there anyway?", d.Seen.Last())
            Assert.Equal("Tasks", d.Find(Of TextBox)("txtMoveTo4").Text)

            d.Tabs().SelectedIndex = 1
            ' Answering Yes accepts the mismatched folder for the contacts tab and selects Move.
            d.Press("cmdMoveTo2", Driver.Choose("Inbox"), Driver.Reply("Yes"))
            Assert.Equal("Inbox", d.Find(Of TextBox)("txtMoveTo2").Text)
            Assert.True(d.Find(Of RadioButton)("optMove2").Checked)
            d.Apply()
            d.Open()
            Assert.Equal("Inbox", d.Find(Of TextBox)("txtMoveTo2").Text)
            Assert.True(d.Find(Of RadioButton)("optMove2").Checked)
            Assert.Equal("Tasks", d.Find(Of TextBox)("txtMoveTo4").Text)
        End Using
    End Sub
End Class
