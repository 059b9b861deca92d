' Builds the help-text table for the UC1 user control, pairing each control's runtime Name with a
' localized string. Each string comes from CYSUtil.YSUtil_GetHelpForControl, called with the
' shared m_langStrings and a numeric index. The result is stored in the shared field m_helpTexts.
' So m_langStrings must already hold the language strings before LoadHelpText runs, and any code
' that looks up help by control name through m_helpTexts needs this method to have run first.
Option Strict Off
Option Explicit On

Imports ElnetoShared
Imports ElnetoInterfaceEngine
Imports ElnetoRegistration


Partial Public Class UC1
	Inherits System.Windows.Forms.UserControl
	Implements IModulePropAPI
	
    ''' <summary>
    ''' Rebuilds the whole table on every call, adding one entry per listed control. Several
    ''' controls share an index and so receive identical text.
    ''' </summary>
    Private Sub LoadHelpText()
        ' A fresh Collection drops entries from an earlier call. Without it, a second call would
        ' fail on its first Add, because Microsoft.VisualBasic.Collection rejects a key it already
        ' holds.
        m_helpTexts = New Collection
        ' The help string is the item and the control's Name is the key, so renaming a control in
        ' the designer carries over here automatically. Collection keys compare
        ' case-insensitively, so two controls whose names differ only in case would clash.
        m_helpTexts.Add(CYSUtil.YSUtil_GetHelpForControl(m_langStrings, 0), frmWhereToScan1.Name)
        m_helpTexts.Add(CYSUtil.YSUtil_GetHelpForControl(m_langStrings, 2), lstFolderName1.Name)
        m_helpTexts.Add(CYSUtil.YSUtil_GetHelpForControl(m_langStrings, 3), cmdChooseFolder1.Name)
        m_helpTexts.Add(CYSUtil.YSUtil_GetHelpForControl(m_langStrings, 5), cmdChooseMulti1.Name)
        m_helpTexts.Add(CYSUtil.YSUtil_GetHelpForControl(m_langStrings, 7), frmDataToCompare1.Name)
        m_helpTexts.Add(CYSUtil.YSUtil_GetHelpForControl(m_langStrings, 9), chkBody.Name)
        m_helpTexts.Add(CYSUtil.YSUtil_GetHelpForControl(m_langStrings, 11), chkSenderName.Name)
        m_helpTexts.Add(CYSUtil.YSUtil_GetHelpForControl(m_langStrings, 13), chkSentTime.Name)
        m_helpTexts.Add(CYSUtil.YSUtil_GetHelpForControl(m_langStrings, 15), chkSubject.Name)
        m_helpTexts.Add(CYSUtil.YSUtil_GetHelpForControl(m_langStrings, 17), chkAttachmentsCount.Name)
        m_helpTexts.Add(CYSUtil.YSUtil_GetHelpForControl(m_langStrings, 19), chkImportance.Name)
        m_helpTexts.Add(CYSUtil.YSUtil_GetHelpForControl(m_langStrings, 21), chkReceivedTime.Name)
        m_helpTexts.Add(CYSUtil.YSUtil_GetHelpForControl(m_langStrings, 23), chkRecipientsName.Name)
        m_helpTexts.Add(CYSUtil.YSUtil_GetHelpForControl(m_langStrings, 25), chkFirstName.Name)
        m_helpTexts.Add(CYSUtil.YSUtil_GetHelpForControl(m_langStrings, 27), chkCompanyName.Name)
        m_helpTexts.Add(CYSUtil.YSUtil_GetHelpForControl(m_langStrings, 29), chkHomeAddress.Name)
        m_helpTexts.Add(CYSUtil.YSUtil_GetHelpForControl(m_langStrings, 31), chkBusinessAddress.Name)
        m_helpTexts.Add(CYSUtil.YSUtil_GetHelpForControl(m_langStrings, 33), chkBusinessTelephone.Name)
        m_helpTexts.Add(CYSUtil.YSUtil_GetHelpForControl(m_langStrings, 35), chkNotesArea.Name)
        m_helpTexts.Add(CYSUtil.YSUtil_GetHelpForControl(m_langStrings, 37), chkBusinessFax.Name)
        m_helpTexts.Add(CYSUtil.YSUtil_GetHelpForControl(m_langStrings, 39), chkEmailAddress.Name)
        m_helpTexts.Add(CYSUtil.YSUtil_GetHelpForControl(m_langStrings, 41), chkHomePhone.Name)
        m_helpTexts.Add(CYSUtil.YSUtil_GetHelpForControl(m_langStrings, 43), chkMobilePhone.Name)
        m_helpTexts.Add(CYSUtil.YSUtil_GetHelpForControl(m_langStrings, 45), chkLastName.Name)
        m_helpTexts.Add(CYSUtil.YSUtil_GetHelpForControl(m_langStrings, 47), chkFileAs.Name)
        m_helpTexts.Add(CYSUtil.YSUtil_GetHelpForControl(m_langStrings, 49), chkAppointmentSubject.Name)
        m_helpTexts.Add(CYSUtil.YSUtil_GetHelpForControl(m_langStrings, 51), chkLocation.Name)
        m_helpTexts.Add(CYSUtil.YSUtil_GetHelpForControl(m_langStrings, 53), chkStart.Name)
        m_helpTexts.Add(CYSUtil.YSUtil_GetHelpForControl(m_langStrings, 55), chkEnd.Name)
        m_helpTexts.Add(CYSUtil.YSUtil_GetHelpForControl(m_langStrings, 57), chkAppointmentBody.Name)
        m_helpTexts.Add(CYSUtil.YSUtil_GetHelpForControl(m_langStrings, 59), chkRecurrenceState.Name)
        m_helpTexts.Add(CYSUtil.YSUtil_GetHelpForControl(m_langStrings, 61), chkCategories.Name)
        m_helpTexts.Add(CYSUtil.YSUtil_GetHelpForControl(m_langStrings, 63), chkRequiredAttendees.Name)
        ' From here the indices run consecutively, 132 through 156, one per task, note, journal
        ' and post checkbox. The earlier indices mostly step by two, starting 0, 2, 3, 5, 7.
        m_helpTexts.Add(CYSUtil.YSUtil_GetHelpForControl(m_langStrings, 132), chkTaskSubject.Name)
        m_helpTexts.Add(CYSUtil.YSUtil_GetHelpForControl(m_langStrings, 133), chkTaskDueDate.Name)
        m_helpTexts.Add(CYSUtil.YSUtil_GetHelpForControl(m_langStrings, 134), chkTaskStartDate.Name)
        m_helpTexts.Add(CYSUtil.YSUtil_GetHelpForControl(m_langStrings, 135), chkTaskStatus.Name)
        m_helpTexts.Add(CYSUtil.YSUtil_GetHelpForControl(m_langStrings, 136), chkTaskImportance.Name)
        m_helpTexts.Add(CYSUtil.YSUtil_GetHelpForControl(m_langStrings, 137), chkTaskPercentComplete.Name)
        m_helpTexts.Add(CYSUtil.YSUtil_GetHelpForControl(m_langStrings, 138), chkTaskOwner.Name)
        m_helpTexts.Add(CYSUtil.YSUtil_GetHelpForControl(m_langStrings, 139), chkTaskBody.Name)
        m_helpTexts.Add(CYSUtil.YSUtil_GetHelpForControl(m_langStrings, 140), chkNoteSubject.Name)
        m_helpTexts.Add(CYSUtil.YSUtil_GetHelpForControl(m_langStrings, 141), chkNoteColor.Name)
        m_helpTexts.Add(CYSUtil.YSUtil_GetHelpForControl(m_langStrings, 142), chkNoteBody.Name)
        m_helpTexts.Add(CYSUtil.YSUtil_GetHelpForControl(m_langStrings, 143), chkJournalSubject.Name)
        m_helpTexts.Add(CYSUtil.YSUtil_GetHelpForControl(m_langStrings, 144), chkJournalBody.Name)
        m_helpTexts.Add(CYSUtil.YSUtil_GetHelpForControl(m_langStrings, 145), chkJournalAttachmentsCount.Name)
        m_helpTexts.Add(CYSUtil.YSUtil_GetHelpForControl(m_langStrings, 146), chkJournalCategories.Name)
        m_helpTexts.Add(CYSUtil.YSUtil_GetHelpForControl(m_langStrings, 147), chkJournalStart.Name)
        m_helpTexts.Add(CYSUtil.YSUtil_GetHelpForControl(m_langStrings, 148), chkJournalEnd.Name)
        m_helpTexts.Add(CYSUtil.YSUtil_GetHelpForControl(m_langStrings, 149), chkJournalContactNames.Name)
        m_helpTexts.Add(CYSUtil.YSUtil_GetHelpForControl(m_langStrings, 150), chkPostBody.Name)
        m_helpTexts.Add(CYSUtil.YSUtil_GetHelpForControl(m_langStrings, 151), chkPostSenderName.Name)
        m_helpTexts.Add(CYSUtil.YSUtil_GetHelpForControl(m_langStrings, 152), chkPostSentTime.Name)
        m_helpTexts.Add(CYSUtil.YSUtil_GetHelpForControl(m_langStrings, 153), chkPostSubject.Name)
        m_helpTexts.Add(CYSUtil.YSUtil_GetHelpForControl(m_langStrings, 154), chkPostAttachmentsCount.Name)
        m_helpTexts.Add(CYSUtil.YSUtil_GetHelpForControl(m_langStrings, 155), chkPostImportance.Name)
        m_helpTexts.Add(CYSUtil.YSUtil_GetHelpForControl(m_langStrings, 156), chkPostReceivedTime.Name)
        ' All three cross-folder controls use index 199 and therefore show the same help text.
        ' Repeating a value is allowed; only the keys must be unique.
        m_helpTexts.Add(CYSUtil.YSUtil_GetHelpForControl(m_langStrings, 199), lstAcrossFolderName.Name)
        m_helpTexts.Add(CYSUtil.YSUtil_GetHelpForControl(m_langStrings, 199), cmdAcrossDuplicateFolders.Name)
        m_helpTexts.Add(CYSUtil.YSUtil_GetHelpForControl(m_langStrings, 199), cmdAcrossMultiFolders.Name)
        ' Frame entries sit among the controls they group. Insertion order matters only if the
        ' collection is read by its 1-based position, not for lookups by Name.
        m_helpTexts.Add(CYSUtil.YSUtil_GetHelpForControl(m_langStrings, 80), frmHandlingDuplicates1.Name)
        m_helpTexts.Add(CYSUtil.YSUtil_GetHelpForControl(m_langStrings, 65), cmdMoveTo1.Name)
        m_helpTexts.Add(CYSUtil.YSUtil_GetHelpForControl(m_langStrings, 67), txtMoveTo1.Name)
        m_helpTexts.Add(CYSUtil.YSUtil_GetHelpForControl(m_langStrings, 68), optMove1.Name)
        m_helpTexts.Add(CYSUtil.YSUtil_GetHelpForControl(m_langStrings, 70), optDelete1.Name)
        m_helpTexts.Add(CYSUtil.YSUtil_GetHelpForControl(m_langStrings, 81), frmGoAndProgress1.Name)
        m_helpTexts.Add(CYSUtil.YSUtil_GetHelpForControl(m_langStrings, 72), cmdDelete1.Name)
        m_helpTexts.Add(CYSUtil.YSUtil_GetHelpForControl(m_langStrings, 74), ProgressBar1.Name)
        m_helpTexts.Add(CYSUtil.YSUtil_GetHelpForControl(m_langStrings, 75), lblFolderName1.Name)
        ' The label and the text box beside it share index 77, so hovering or asking help on
        ' either yields the same text.
        m_helpTexts.Add(CYSUtil.YSUtil_GetHelpForControl(m_langStrings, 77), lblMaxDuplicates.Name)
        m_helpTexts.Add(CYSUtil.YSUtil_GetHelpForControl(m_langStrings, 77), txtMaxDuplicatesEx.Name)
        ' These last three entries share index 200. Any control added to this list needs a Name
        ' not already present. Otherwise Add raises an error, the remaining lines never run, and
        ' m_helpTexts is left holding only the entries added before the failure.
        m_helpTexts.Add(CYSUtil.YSUtil_GetHelpForControl(m_langStrings, 200), lblCompareWithinSeconds1.Name)
        m_helpTexts.Add(CYSUtil.YSUtil_GetHelpForControl(m_langStrings, 200), lblCompareWithinSeconds2.Name)
        m_helpTexts.Add(CYSUtil.YSUtil_GetHelpForControl(m_langStrings, 200), txtCompareWithinSeconds.Name)
    End Sub
	
End Class
