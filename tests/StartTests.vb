Imports ElnetoShared

Public Class StartTests

    <Fact>
    Public Sub OpensWithCaptionsHelpAndSavedSettings()
        Using d As New Driver()
            SaveSetting(CYSUtil.YSUtil_GetAppTitle(), "DuplicateEliminatorContacts", "IncludeEmailAddress", "True")
            SaveSetting(CYSUtil.YSUtil_GetAppTitle(), "DupElim", "MaxDuplicates", "7")
            d.Open()
            Assert.Empty(d.Seen)
            Assert.Equal("Where To Scan", d.Find(Of GroupBox)("frmWhereToScan1").Text)
            Assert.Equal("Company Name", d.Find(Of CheckBox)("chkCompanyName").Text)
            Assert.Equal("Maximum duplicates:", d.Find(Of Label)("lblMaxDuplicates").Text)
            Assert.True(d.Find(Of CheckBox)("chkEmailAddress").Checked)
            Assert.Equal("7", d.Find(Of TextBox)("txtMaxDuplicatesEx").Text)
            Assert.False(d.Page.Dirty)
        End Using
    End Sub
End Class
