Imports ElnetoShared

''' <summary>Editing marks the page dirty; Apply saves every tab and a new page shows it.</summary>
Public Class SettingsTests

    ''' <summary>
    ''' Each edit starts from a clean page, so Apply must both save and disable the host's Apply
    ''' button again before the next edit.
    ''' </summary>
    <Fact>
    Public Sub EditingMarksDirtyAndTellsTheHost()
        Using d As New Driver()
            ' Covers a check box, an option button, the Move To text and both number boxes.
            Dim edits As New List(Of Action) From {
                Sub() d.Click("chkNoteColor"),
                Sub() d.Find(Of RadioButton)("optMove3").Checked = True,
                Sub() d.Find(Of TextBox)("txtMoveTo5").Text = "Archive",
                Sub() d.Find(Of TextBox)("txtMaxDuplicatesEx").Text = "12",
                Sub() d.Find(Of TextBox)("txtCompareWithinSeconds").Text = "9"}
            For Each edit As Action In edits
                Assert.False(d.Host.ApplyButton.Enabled)
                edit()
                Assert.True(d.Page.Dirty)
                Assert.True(d.Host.ApplyButton.Enabled)
                d.Apply()
                Assert.False(d.Page.Dirty)
            Next
        End Using
    End Sub

    <Fact>
    Public Sub MaxDuplicatesMustBeANumber()
        Using d As New Driver()
            d.Find(Of TextBox)("txtMaxDuplicatesEx").Text = "many"
            ' Leave returns True when Validating was cancelled: a word and an empty box are both
            ' refused, each with its own message window.
            Assert.True(d.Leave("txtMaxDuplicatesEx"))
            d.Find(Of TextBox)("txtMaxDuplicatesEx").Text = ""
            Assert.True(d.Leave("txtMaxDuplicatesEx"))
            Assert.Equal({"DupElim: Please enter a number for the maximum duplicates.",
                          "DupElim: Please enter a number for the maximum duplicates."}, d.Seen)
            d.Find(Of TextBox)("txtMaxDuplicatesEx").Text = "25"
            Assert.False(d.Leave("txtMaxDuplicatesEx"))
            d.Apply()
            ' Apply stores the maximum as a string under the DupElim section.
            Assert.Equal("25", GetSetting(CYSUtil.YSUtil_GetAppTitle(), "DupElim", "MaxDuplicates"))
        End Using
    End Sub

    <Fact>
    Public Sub ApplySavesEveryTabAndANewPageShowsIt()
        Using d As New Driver()
            ' All walks every nested control, so check boxes on hidden tabs are included; the
            ' snapshot lets the test check that each box was flipped after reopening.
            Dim before As Dictionary(Of String, Boolean) = d.All(Of CheckBox)().ToDictionary(Function(c) c.Name, Function(c) c.Checked)
            For Each box As CheckBox In d.All(Of CheckBox)()
                d.Click(box.Name)
            Next
            ' Move is selected on all eight tabs, though no Move To folder is set.
            For tab As Integer = 1 To 8
                d.Find(Of RadioButton)("optMove" & tab).Checked = True
            Next
            d.Find(Of TextBox)("txtMaxDuplicatesEx").Text = "5"
            d.Leave("txtMaxDuplicatesEx")
            d.Find(Of TextBox)("txtCompareWithinSeconds").Text = "30"
            d.Apply()
            Assert.False(d.Page.Dirty)
            ' Settings are stored as the strings False and True, one value per option button.
            Assert.Equal("False", GetSetting(CYSUtil.YSUtil_GetAppTitle(), "DuplicateEliminatorNotes", "DuplicatesDelete"))
            Assert.Equal("True", GetSetting(CYSUtil.YSUtil_GetAppTitle(), "DuplicateEliminatorNotes", "DuplicatesMove"))

            d.Open()
            ' Loading the saved settings must open no window.
            Assert.Empty(d.Seen)
            Assert.All(d.All(Of CheckBox)(), Sub(box) Assert.True(box.Checked <> before(box.Name), box.Name))
            Assert.All(d.All(Of RadioButton)().Where(Function(o) o.Name.StartsWith("optMove")), Sub(o) Assert.True(o.Checked, o.Name))
            Assert.Equal("5", d.Find(Of TextBox)("txtMaxDuplicatesEx").Text)
            Assert.Equal("30", d.Find(Of TextBox)("txtCompareWithinSeconds").Text)
            Assert.False(d.Page.Dirty)
        End Using
    End Sub

    <Fact>
    Public Sub DefaultsWhenNothingIsSaved()
        Using d As New Driver()
            ' Only these seven boxes start unticked; every option is Delete, the maximum is 1000
            ' and the time window 0 seconds.
            Assert.Equal({"chkAcrossRecipientsName", "chkEmailAddress", "chkFileAs", "chkHomePhone", "chkMobilePhone", "chkNotesArea", "chkRecipientsName"},
                         d.All(Of CheckBox)().Where(Function(c) Not c.Checked).Select(Function(c) c.Name).OrderBy(Function(n) n).ToArray())
            Assert.All(d.All(Of RadioButton)().Where(Function(o) o.Name.StartsWith("optDelete")), Sub(o) Assert.True(o.Checked, o.Name))
            Assert.Equal("1000", d.Find(Of TextBox)("txtMaxDuplicatesEx").Text)
            Assert.Equal("0", d.Find(Of TextBox)("txtCompareWithinSeconds").Text)
        End Using
    End Sub

    <Fact>
    Public Sub AFailedWriteShowsItsMessageAndStaysDirty()
        Using d As New Driver()
            ' The path points into Mono's registry emulation under HOME, where the Tasks section's
            ' settings would be kept; a plain file placed there makes saving that section fail.
            Dim tasksKey As String = IO.Path.Combine(Environment.GetEnvironmentVariable("HOME"), ".mono", "registry", "CurrentUser", "software",
                                                     "vb and vba program settings", CYSUtil.YSUtil_GetAppTitle().ToLower(), "duplicateeliminatortasks")
            IO.Directory.CreateDirectory(IO.Path.GetDirectoryName(tasksKey))
            IO.File.WriteAllText(tasksKey, "")
            Try
                ' The edit makes the page dirty; the failed save must show one message and leave
                ' it dirty with Apply still enabled.
                d.Click("chkTaskOwner")
                d.Apply()
                Assert.StartsWith("DupElim.Apply: Error occurred saving settings.  Reason: ", d.Seen.Single())
                Assert.True(d.Page.Dirty)
                Assert.True(d.Host.ApplyButton.Enabled)
            Finally
                ' The blocking file is removed even if an assertion fails, so later tests can
                ' write settings.
                IO.File.Delete(tasksKey)
            End Try
        End Using
    End Sub
End Class
