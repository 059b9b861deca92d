Imports ElnetoShared

''' <summary>The page opens in its host, shows the installed products' tabs and hot help.</summary>
Public Class StartTests

    <Fact>
    Public Sub OpensWithCaptionsHelpAndSavedSettings()
        Using d As New Driver()
            ' Both settings are saved before Open, so the assertions on chkEmailAddress and
            ' txtMaxDuplicatesEx below check that the page picked them up while loading.
            SaveSetting(CYSUtil.YSUtil_GetAppTitle(), "DuplicateEliminatorContacts", "IncludeEmailAddress", "True")
            SaveSetting(CYSUtil.YSUtil_GetAppTitle(), "DupElim", "MaxDuplicates", "7")
            d.Open()
            ' A normal load is expected to report no errors.
            Assert.Empty(d.Seen)
            Assert.Equal("Where To Scan", d.Find(Of GroupBox)("frmWhereToScan1").Text)
            Assert.Equal("Company Name", d.Find(Of CheckBox)("chkCompanyName").Text)
            Assert.Equal("Maximum duplicates:", d.Find(Of Label)("lblMaxDuplicates").Text)
            Assert.True(d.Find(Of CheckBox)("chkEmailAddress").Checked)
            Assert.Equal("7", d.Find(Of TextBox)("txtMaxDuplicatesEx").Text)
            ' Loading saved values must not count as an edit, so the page stays clean and Apply
            ' stays disabled.
            Assert.False(d.Page.Dirty)
            Assert.False(d.Host.ApplyButton.Enabled)
        End Using
    End Sub

    Private Shared Function VisibleTabs(ByVal d As Driver) As Integer()
        ' Range(0, 9) yields the indexes 0 through 8, keeping those whose TabVisible is true, so
        ' the tab control must hold at least nine pages.
        Return Enumerable.Range(0, 9).Where(Function(i) d.Tabs().TabPages(i).TabVisible).ToArray()
    End Function

    <Fact>
    Public Sub ShowsTheTabsOfTheInstalledProducts()
        Using d As New Driver()
            Assert.Equal({0, 1, 2, 3, 4, 5, 6, 7, 8}, VisibleTabs(d))
            Assert.Equal(0, d.Tabs().SelectedIndex)

            ' With the bundle answer removed and only Emails and Tasks answered True, re-enabling
            ' the page is expected to leave tabs 0, 3 and 8 visible and select tab 3.
            d.Host.Engine.Answers.Remove("DupElim/DuplicateEliminatorBundle")
            d.Host.Engine.Answers("DupElim/DuplicateEliminatorEmails") = "True"
            d.Host.Engine.Answers("DupElim/DuplicateEliminatorTasks") = "True"
            d.Page.Enabled = True
            Assert.Equal({0, 3, 8}, VisibleTabs(d))
            Assert.Equal(3, d.Tabs().SelectedIndex)

            ' Disabling the page leaves only tab 8 visible.
            d.Page.Enabled = False
            Assert.Equal({8}, VisibleTabs(d))
        End Using
    End Sub

    <Fact>
    Public Sub PointingSendsHotHelpUntilReset()
        Using d As New Driver()
            d.Point("chkSubject")
            Assert.Equal("Compare the subjects.", d.Host.HotHelp.Text)
            d.Point("cmdChooseFolder2")
            Assert.Equal("Choose one folder to scan.", d.Host.HotHelp.Text)
            ' Entering a frame sends its help text just as pointing at a control does.
            Driver.Raise(d.Find(Of GroupBox)("frmDataToCompare3"), "OnEnter", EventArgs.Empty)
            Assert.Equal("Data To Compare: two items are duplicates when every ticked field matches.", d.Host.HotHelp.Text)

            ' Once the help text is cleared by hand, entering the frame is expected to send
            ' nothing until the page gets the ResetHelpText message, which answers "ok".
            d.Host.HotHelp.Text = ""
            Driver.Raise(d.Find(Of GroupBox)("frmDataToCompare1"), "OnEnter", EventArgs.Empty)
            Assert.Equal("", d.Host.HotHelp.Text)
            Assert.Equal("ok", d.Page.SendPropMessage("ResetHelpText", ""))
            Driver.Raise(d.Find(Of GroupBox)("frmDataToCompare1"), "OnEnter", EventArgs.Empty)
            Assert.Equal("Data To Compare: two items are duplicates when every ticked field matches.", d.Host.HotHelp.Text)
        End Using
    End Sub

    <Fact>
    Public Sub EditsCountAfterALoadThatFails()
        Dim lang As String = IO.Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "DupElim.lang")
        ' Moving the language file aside makes the load fail; Finally moves it back even if an
        ' assertion throws, so later tests still find it.
        IO.File.Move(lang, lang & ".away")
        Try
            Using d As New Driver()
                ' Exactly one error is expected, and it must name UserControl_Show.
                Assert.StartsWith("DupElim.UserControl_Show: Error occurred at line 10.", d.Seen.Single())
                ' Even after a failed load, a click still marks the page dirty and enables Apply.
                d.Click("chkNoteColor")
                Assert.True(d.Page.Dirty)
                Assert.True(d.Host.ApplyButton.Enabled)
            End Using
        Finally
            IO.File.Move(lang & ".away", lang)
        End Try
    End Sub
End Class
