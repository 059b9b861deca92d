' Keeps the duplicate-search settings in step with the control's checkboxes, radio buttons and
' text boxes. Each checkbox handler writes "True" or "False" into the two-dimensional m_options
' array: the row is an item category (email, contacts, appointments, tasks, notes, journals, posts
' or across) and the column is one field. Every edit handler ends in SetDirty, which marks the
' settings unsaved, tells the host set through SetHost and refreshes the error display.
' UserControl_Show runs on Load with m_initializing set, so change events raised while values are
' loaded don't count as user edits. The host reads the result through the Dirty property, and
' UserControl_Terminate releases the folder lists and the host.
Option Strict Off
Option Explicit On

Imports System.ComponentModel
Imports ElnetoShared.CYSUtil
Imports ElnetoInterfaceEngine
Imports ElnetoShared


Partial Public Class UC1
	Inherits System.Windows.Forms.UserControl
	Implements ElnetoInterfaceEngine.IModulePropAPI

	''' <summary>
	''' Every edit handler in this class ends here, so this is the one place that turns a control
	''' change into "unsaved" state. The flag is set before the host is notified, so a host that
	''' reads Dirty inside OnStatusChange already sees True.
	''' </summary>
	Private Sub SetDirty()
		On Error GoTo ErrHandler

		' Change events raised while UserControl_Show loads the control arrive here with
		' m_initializing True, so loading values never marks the settings unsaved or notifies the
		' host.
		If m_initializing = False Then
			m_isDirty = True
			' Until SetHost has run, or after UserControl_Terminate has cleared m_host, only the
			' local flag changes and no notification goes out.
			If (Not (m_host Is Nothing)) Then
				m_host.OnStatusChange()
			End If
		End If

        ' This call sits outside the initialization check, so the error display is refreshed even
        ' for changes made while loading. A failure inside it goes to the handler below, after
        ' m_isDirty may already have been set.
        RefreshErrorState()

		Exit Sub
ErrHandler:
        ' The title is built from Globals.m_section, which UserControl_Show sets to
        ' "DupElim", giving "DupElim.SetDirty".
        YSUtil_MsgBox("Error occurred.  Reason: " & Err.Description, 0, Globals.m_section & ".SetDirty")
	End Sub
	 
	''' <summary>
	''' CheckState is an enum, and under Option Strict Off it is tested as a Boolean. Unchecked (0)
	''' is False, while Checked (1) and Indeterminate (2) are both nonzero and store "True". The
	''' option is kept as text, not as a Boolean.
	''' </summary>
	Private Sub chkSubject_CheckStateChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles chkSubject.CheckStateChanged
		If chkSubject.CheckState Then
			m_options(m_emailIndex, m_emailOption_subject) = "True"
		Else
			m_options(m_emailIndex, m_emailOption_subject) = "False"
		End If
		SetDirty()
	End Sub
	
	''' <summary>
	''' Like every checkbox handler below, this one changes a single cell of the email row
	''' (m_emailIndex). Other cells and other rows keep their values.
	''' </summary>
	Private Sub chkBody_CheckStateChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles chkBody.CheckStateChanged
		If chkBody.CheckState Then
			m_options(m_emailIndex, m_emailOption_body) = "True"
		Else
			m_options(m_emailIndex, m_emailOption_body) = "False"
		End If
		SetDirty()
	End Sub
	
	''' <summary>
	''' The email attachment-count checkbox writes to the column m_emailOption_attachments. This
	''' column name differs from the m_journalOption_attachmentsCount, m_postOption_attachmentsCount
	''' and m_acrossOption_attachmentsCount names used by the later rows.
	''' </summary>
	Private Sub chkAttachmentsCount_CheckStateChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles chkAttachmentsCount.CheckStateChanged
        If chkAttachmentsCount.CheckState Then
            m_options(m_emailIndex, m_emailOption_attachments) = "True"
        Else
            m_options(m_emailIndex, m_emailOption_attachments) = "False"
        End If
        SetDirty()
    End Sub
	
	Private Sub chkSenderName_CheckStateChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles chkSenderName.CheckStateChanged
		If chkSenderName.CheckState Then
			m_options(m_emailIndex, m_emailOption_senderName) = "True"
		Else
			m_options(m_emailIndex, m_emailOption_senderName) = "False"
		End If
		SetDirty()
	End Sub
	
	Private Sub chkImportance_CheckStateChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles chkImportance.CheckStateChanged
		If chkImportance.CheckState Then
			m_options(m_emailIndex, m_emailOption_importance) = "True"
		Else
			m_options(m_emailIndex, m_emailOption_importance) = "False"
		End If
		SetDirty()
	End Sub
	
	Private Sub chkSentTime_CheckStateChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles chkSentTime.CheckStateChanged
		If chkSentTime.CheckState Then
			m_options(m_emailIndex, m_emailOption_sentTime) = "True"
		Else
			m_options(m_emailIndex, m_emailOption_sentTime) = "False"
		End If
		SetDirty()
	End Sub
	
	Private Sub chkReceivedTime_CheckStateChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles chkReceivedTime.CheckStateChanged
		If chkReceivedTime.CheckState Then
			m_options(m_emailIndex, m_emailOption_receivedTime) = "True"
		Else
			m_options(m_emailIndex, m_emailOption_receivedTime) = "False"
		End If
		SetDirty()
	End Sub
	
	''' <summary>
	''' This is the last of eight handlers in this file that write into the email row. The across
	''' row further down has a checkbox with each of the same eight field names, but it writes into
	''' its own row m_acrossIndex.
	''' </summary>
	Private Sub chkRecipientsName_CheckStateChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles chkRecipientsName.CheckStateChanged
		If chkRecipientsName.CheckState Then
			m_options(m_emailIndex, m_emailOption_recipientsName) = "True"
		Else
			m_options(m_emailIndex, m_emailOption_recipientsName) = "False"
		End If
		SetDirty()
	End Sub
	
	''' <summary>
	''' Contact checkboxes write into row m_contactsIndex, and each m_contactOption_* constant picks
	''' the column. Twelve handlers in this file write to this row, the most of any category.
	''' </summary>
	Private Sub chkFirstName_CheckStateChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles chkFirstName.CheckStateChanged
		If chkFirstName.CheckState Then
			m_options(m_contactsIndex, m_contactOption_firstName) = "True"
		Else
			m_options(m_contactsIndex, m_contactOption_firstName) = "False"
		End If
		SetDirty()
	End Sub
	
	Private Sub chkCompanyName_CheckStateChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles chkCompanyName.CheckStateChanged
		If chkCompanyName.CheckState Then
			m_options(m_contactsIndex, m_contactOption_companyName) = "True"
		Else
			m_options(m_contactsIndex, m_contactOption_companyName) = "False"
		End If
		SetDirty()
	End Sub
	
	''' <summary>
	''' Business and home address are separate columns, so each one can be switched on or off
	''' without affecting the other.
	''' </summary>
	Private Sub chkBusinessAddress_CheckStateChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles chkBusinessAddress.CheckStateChanged
		If chkBusinessAddress.CheckState Then
			m_options(m_contactsIndex, m_contactOption_businessAddr) = "True"
		Else
			m_options(m_contactsIndex, m_contactOption_businessAddr) = "False"
		End If
		SetDirty()
	End Sub
	
	Private Sub chkHomeAddress_CheckStateChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles chkHomeAddress.CheckStateChanged
		If chkHomeAddress.CheckState Then
			m_options(m_contactsIndex, m_contactOption_homeAddr) = "True"
		Else
			m_options(m_contactsIndex, m_contactOption_homeAddr) = "False"
		End If
		SetDirty()
	End Sub
	
	Private Sub chkBusinessTelephone_CheckStateChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles chkBusinessTelephone.CheckStateChanged
		If chkBusinessTelephone.CheckState Then
			m_options(m_contactsIndex, m_contactOption_businessPhone) = "True"
		Else
			m_options(m_contactsIndex, m_contactOption_businessPhone) = "False"
		End If
		SetDirty()
	End Sub
	
	Private Sub chkBusinessFax_CheckStateChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles chkBusinessFax.CheckStateChanged
		If chkBusinessFax.CheckState Then
			m_options(m_contactsIndex, m_contactOption_businessFax) = "True"
		Else
			m_options(m_contactsIndex, m_contactOption_businessFax) = "False"
		End If
		SetDirty()
	End Sub
	
	Private Sub chkNotesArea_CheckStateChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles chkNotesArea.CheckStateChanged
		If chkNotesArea.CheckState Then
			m_options(m_contactsIndex, m_contactOption_notesArea) = "True"
		Else
			m_options(m_contactsIndex, m_contactOption_notesArea) = "False"
		End If
		SetDirty()
	End Sub
	
	''' <summary>
	''' The email-address option belongs to the contacts row, not the email row. Unchecking it
	''' changes m_options(m_contactsIndex, m_contactOption_email) only.
	''' </summary>
	Private Sub chkEmailAddress_CheckStateChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles chkEmailAddress.CheckStateChanged
		If chkEmailAddress.CheckState Then
			m_options(m_contactsIndex, m_contactOption_email) = "True"
		Else
			m_options(m_contactsIndex, m_contactOption_email) = "False"
		End If
		SetDirty()
	End Sub
	
	Private Sub chkHomePhone_CheckStateChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles chkHomePhone.CheckStateChanged
		If chkHomePhone.CheckState Then
			m_options(m_contactsIndex, m_contactOption_homePhone) = "True"
		Else
			m_options(m_contactsIndex, m_contactOption_homePhone) = "False"
		End If
		SetDirty()
	End Sub
	
	Private Sub chkMobilePhone_CheckStateChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles chkMobilePhone.CheckStateChanged
		If chkMobilePhone.CheckState Then
			m_options(m_contactsIndex, m_contactOption_mobilePhone) = "True"
		Else
			m_options(m_contactsIndex, m_contactOption_mobilePhone) = "False"
		End If
		SetDirty()
	End Sub
	
	''' <summary>
	''' The last name has its own column, separate from the first name handled earlier, so each name
	''' part is switched independently.
	''' </summary>
	Private Sub chkLastName_CheckStateChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles chkLastName.CheckStateChanged
		If chkLastName.CheckState Then
			m_options(m_contactsIndex, m_contactOption_lastName) = "True"
		Else
			m_options(m_contactsIndex, m_contactOption_lastName) = "False"
		End If
		SetDirty()
	End Sub
	
	Private Sub chkFileAs_CheckStateChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles chkFileAs.CheckStateChanged
		If chkFileAs.CheckState Then
			m_options(m_contactsIndex, m_contactOption_fileAs) = "True"
		Else
			m_options(m_contactsIndex, m_contactOption_fileAs) = "False"
		End If
		SetDirty()
	End Sub
	
	''' <summary>
	''' Appointment checkboxes use row m_appointmentsIndex. Subject and body have their own
	''' apptOption columns, separate from the email and task columns of the same name.
	''' </summary>
	Private Sub chkAppointmentSubject_CheckStateChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles chkAppointmentSubject.CheckStateChanged
		If chkAppointmentSubject.CheckState Then
			m_options(m_appointmentsIndex, m_apptOption_subject) = "True"
		Else
			m_options(m_appointmentsIndex, m_apptOption_subject) = "False"
		End If
		SetDirty()
	End Sub
	
	Private Sub chkLocation_CheckStateChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles chkLocation.CheckStateChanged
		If chkLocation.CheckState Then
			m_options(m_appointmentsIndex, m_apptOption_location) = "True"
		Else
			m_options(m_appointmentsIndex, m_apptOption_location) = "False"
		End If
		SetDirty()
	End Sub
	
	''' <summary>
	''' Start and end are two independent cells. Ticking start alone sets
	''' m_options(m_appointmentsIndex, m_apptOption_start) to "True" and leaves the end cell as it
	''' was.
	''' </summary>
	Private Sub chkStart_CheckStateChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles chkStart.CheckStateChanged
		If chkStart.CheckState Then
			m_options(m_appointmentsIndex, m_apptOption_start) = "True"
		Else
			m_options(m_appointmentsIndex, m_apptOption_start) = "False"
		End If
		SetDirty()
	End Sub
	
	Private Sub chkEnd_CheckStateChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles chkEnd.CheckStateChanged
		If chkEnd.CheckState Then
			m_options(m_appointmentsIndex, m_apptOption_end) = "True"
		Else
			m_options(m_appointmentsIndex, m_apptOption_end) = "False"
		End If
		SetDirty()
	End Sub
	
	Private Sub chkAppointmentBody_CheckStateChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles chkAppointmentBody.CheckStateChanged
		If chkAppointmentBody.CheckState Then
			m_options(m_appointmentsIndex, m_apptOption_body) = "True"
		Else
			m_options(m_appointmentsIndex, m_apptOption_body) = "False"
		End If
		SetDirty()
	End Sub
	
	Private Sub chkCategories_CheckStateChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles chkCategories.CheckStateChanged
		If chkCategories.CheckState Then
			m_options(m_appointmentsIndex, m_apptOption_categories) = "True"
		Else
			m_options(m_appointmentsIndex, m_apptOption_categories) = "False"
		End If
		SetDirty()
	End Sub
	
	Private Sub chkRecurrenceState_CheckStateChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles chkRecurrenceState.CheckStateChanged
		If chkRecurrenceState.CheckState Then
			m_options(m_appointmentsIndex, m_apptOption_recurrenceState) = "True"
		Else
			m_options(m_appointmentsIndex, m_apptOption_recurrenceState) = "False"
		End If
		SetDirty()
	End Sub
	
	Private Sub chkRequiredAttendees_CheckStateChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles chkRequiredAttendees.CheckStateChanged
		If chkRequiredAttendees.CheckState Then
			m_options(m_appointmentsIndex, m_apptOption_requiredAttendees) = "True"
		Else
			m_options(m_appointmentsIndex, m_apptOption_requiredAttendees) = "False"
		End If
		SetDirty()
	End Sub
	
	''' <summary>
	''' Task checkboxes write into row m_tasksIndex, and eight handlers in this file cover it.
	''' </summary>
	Private Sub chkTaskSubject_CheckStateChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles chkTaskSubject.CheckStateChanged
		If chkTaskSubject.CheckState Then
			m_options(m_tasksIndex, m_taskOption_subject) = "True"
		Else
			m_options(m_tasksIndex, m_taskOption_subject) = "False"
		End If
		SetDirty()
	End Sub
	
	Private Sub chkTaskDueDate_CheckStateChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles chkTaskDueDate.CheckStateChanged
		If chkTaskDueDate.CheckState Then
			m_options(m_tasksIndex, m_taskOption_dueDate) = "True"
		Else
			m_options(m_tasksIndex, m_taskOption_dueDate) = "False"
		End If
		SetDirty()
	End Sub
	
	Private Sub chkTaskStartDate_CheckStateChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles chkTaskStartDate.CheckStateChanged
		If chkTaskStartDate.CheckState Then
			m_options(m_tasksIndex, m_taskOption_startDate) = "True"
		Else
			m_options(m_tasksIndex, m_taskOption_startDate) = "False"
		End If
		SetDirty()
	End Sub
	
	Private Sub chkTaskStatus_CheckStateChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles chkTaskStatus.CheckStateChanged
		If chkTaskStatus.CheckState Then
			m_options(m_tasksIndex, m_taskOption_status) = "True"
		Else
			m_options(m_tasksIndex, m_taskOption_status) = "False"
		End If
		SetDirty()
	End Sub
	
	Private Sub chkTaskImportance_CheckStateChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles chkTaskImportance.CheckStateChanged
		If chkTaskImportance.CheckState Then
			m_options(m_tasksIndex, m_taskOption_importance) = "True"
		Else
			m_options(m_tasksIndex, m_taskOption_importance) = "False"
		End If
		SetDirty()
	End Sub
	
	''' <summary>
	''' Only the on/off choice for the percent-complete field is stored here, as "True" or "False".
	''' No number is kept.
	''' </summary>
	Private Sub chkTaskPercentComplete_CheckStateChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles chkTaskPercentComplete.CheckStateChanged
		If chkTaskPercentComplete.CheckState Then
			m_options(m_tasksIndex, m_taskOption_percentComplete) = "True"
		Else
			m_options(m_tasksIndex, m_taskOption_percentComplete) = "False"
		End If
		SetDirty()
	End Sub
	
	Private Sub chkTaskOwner_CheckStateChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles chkTaskOwner.CheckStateChanged
		If chkTaskOwner.CheckState Then
			m_options(m_tasksIndex, m_taskOption_owner) = "True"
		Else
			m_options(m_tasksIndex, m_taskOption_owner) = "False"
		End If
		SetDirty()
	End Sub
	
	Private Sub chkTaskBody_CheckStateChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles chkTaskBody.CheckStateChanged
		If chkTaskBody.CheckState Then
			m_options(m_tasksIndex, m_taskOption_body) = "True"
		Else
			m_options(m_tasksIndex, m_taskOption_body) = "False"
		End If
		SetDirty()
	End Sub
	
	''' <summary>
	''' Note checkboxes write into row m_notesIndex. With three handlers in this file (subject,
	''' body, color), it is the smallest group.
	''' </summary>
	Private Sub chkNoteSubject_CheckStateChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles chkNoteSubject.CheckStateChanged
		If chkNoteSubject.CheckState Then
			m_options(m_notesIndex, m_noteOption_subject) = "True"
		Else
			m_options(m_notesIndex, m_noteOption_subject) = "False"
		End If
		SetDirty()
	End Sub
	
	Private Sub chkNoteBody_CheckStateChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles chkNoteBody.CheckStateChanged
		If chkNoteBody.CheckState Then
			m_options(m_notesIndex, m_noteOption_body) = "True"
		Else
			m_options(m_notesIndex, m_noteOption_body) = "False"
		End If
		SetDirty()
	End Sub
	
	''' <summary>
	''' Color appears only in the notes row among the checkboxes in this file.
	''' </summary>
	Private Sub chkNoteColor_CheckStateChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles chkNoteColor.CheckStateChanged
		If chkNoteColor.CheckState Then
			m_options(m_notesIndex, m_noteOption_color) = "True"
		Else
			m_options(m_notesIndex, m_noteOption_color) = "False"
		End If
		SetDirty()
	End Sub
	
	''' <summary>
	''' Journal checkboxes write into row m_journalsIndex, and seven handlers in this file cover it.
	''' </summary>
	Private Sub chkJournalSubject_CheckStateChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles chkJournalSubject.CheckStateChanged
		If chkJournalSubject.CheckState Then
			m_options(m_journalsIndex, m_journalOption_subject) = "True"
		Else
			m_options(m_journalsIndex, m_journalOption_subject) = "False"
		End If
		SetDirty()
	End Sub
	
	Private Sub chkJournalBody_CheckStateChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles chkJournalBody.CheckStateChanged
		If chkJournalBody.CheckState Then
			m_options(m_journalsIndex, m_journalOption_body) = "True"
		Else
			m_options(m_journalsIndex, m_journalOption_body) = "False"
		End If
		SetDirty()
	End Sub
	
	Private Sub chkJournalAttachmentsCount_CheckStateChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles chkJournalAttachmentsCount.CheckStateChanged
		If chkJournalAttachmentsCount.CheckState Then
			m_options(m_journalsIndex, m_journalOption_attachmentsCount) = "True"
		Else
			m_options(m_journalsIndex, m_journalOption_attachmentsCount) = "False"
		End If
		SetDirty()
	End Sub
	
	Private Sub chkJournalCategories_CheckStateChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles chkJournalCategories.CheckStateChanged
		If chkJournalCategories.CheckState Then
			m_options(m_journalsIndex, m_journalOption_categories) = "True"
		Else
			m_options(m_journalsIndex, m_journalOption_categories) = "False"
		End If
		SetDirty()
	End Sub
	
	Private Sub chkJournalStart_CheckStateChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles chkJournalStart.CheckStateChanged
		If chkJournalStart.CheckState Then
			m_options(m_journalsIndex, m_journalOption_start) = "True"
		Else
			m_options(m_journalsIndex, m_journalOption_start) = "False"
		End If
		SetDirty()
	End Sub
	
	Private Sub chkJournalEnd_CheckStateChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles chkJournalEnd.CheckStateChanged
		If chkJournalEnd.CheckState Then
			m_options(m_journalsIndex, m_journalOption_end) = "True"
		Else
			m_options(m_journalsIndex, m_journalOption_end) = "False"
		End If
		SetDirty()
	End Sub
	
	''' <summary>
	''' The contact-names option is kept in the journals row, separate from every cell of the
	''' contacts row.
	''' </summary>
	Private Sub chkJournalContactNames_CheckStateChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles chkJournalContactNames.CheckStateChanged
		If chkJournalContactNames.CheckState Then
			m_options(m_journalsIndex, m_journalOption_contactNames) = "True"
		Else
			m_options(m_journalsIndex, m_journalOption_contactNames) = "False"
		End If
		SetDirty()
	End Sub
	
	''' <summary>
	''' Post checkboxes write into row m_postsIndex. The seven fields match the email row except
	''' that there is no recipients-name checkbox.
	''' </summary>
	Private Sub chkPostSubject_CheckStateChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles chkPostSubject.CheckStateChanged
		If chkPostSubject.CheckState Then
			m_options(m_postsIndex, m_postOption_subject) = "True"
		Else
			m_options(m_postsIndex, m_postOption_subject) = "False"
		End If
		SetDirty()
	End Sub
	
	Private Sub chkPostBody_CheckStateChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles chkPostBody.CheckStateChanged
		If chkPostBody.CheckState Then
			m_options(m_postsIndex, m_postOption_body) = "True"
		Else
			m_options(m_postsIndex, m_postOption_body) = "False"
		End If
		SetDirty()
	End Sub
	
	Private Sub chkPostAttachmentsCount_CheckStateChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles chkPostAttachmentsCount.CheckStateChanged
		If chkPostAttachmentsCount.CheckState Then
			m_options(m_postsIndex, m_postOption_attachmentsCount) = "True"
		Else
			m_options(m_postsIndex, m_postOption_attachmentsCount) = "False"
		End If
		SetDirty()
	End Sub
	
	Private Sub chkPostSenderName_CheckStateChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles chkPostSenderName.CheckStateChanged
		If chkPostSenderName.CheckState Then
			m_options(m_postsIndex, m_postOption_senderName) = "True"
		Else
			m_options(m_postsIndex, m_postOption_senderName) = "False"
		End If
		SetDirty()
	End Sub
	
	Private Sub chkPostImportance_CheckStateChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles chkPostImportance.CheckStateChanged
		If chkPostImportance.CheckState Then
			m_options(m_postsIndex, m_postOption_importance) = "True"
		Else
			m_options(m_postsIndex, m_postOption_importance) = "False"
		End If
		SetDirty()
	End Sub
	
	Private Sub chkPostSentTime_CheckStateChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles chkPostSentTime.CheckStateChanged
		If chkPostSentTime.CheckState Then
			m_options(m_postsIndex, m_postOption_sentTime) = "True"
		Else
			m_options(m_postsIndex, m_postOption_sentTime) = "False"
		End If
		SetDirty()
	End Sub
	
	Private Sub chkPostReceivedTime_CheckStateChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles chkPostReceivedTime.CheckStateChanged
		If chkPostReceivedTime.CheckState Then
			m_options(m_postsIndex, m_postOption_receivedTime) = "True"
		Else
			m_options(m_postsIndex, m_postOption_receivedTime) = "False"
		End If
		SetDirty()
	End Sub
	
	''' <summary>
	''' Across checkboxes write into row m_acrossIndex. They cover the same eight fields as the
	''' email row, but in a row of their own, so the two sets of choices never overwrite each other.
	''' </summary>
	Private Sub chkAcrossSubject_CheckStateChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles chkAcrossSubject.CheckStateChanged
		If chkAcrossSubject.CheckState Then
			m_options(m_acrossIndex, m_acrossOption_subject) = "True"
		Else
			m_options(m_acrossIndex, m_acrossOption_subject) = "False"
		End If
		SetDirty()
	End Sub
	
	Private Sub chkAcrossBody_CheckStateChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles chkAcrossBody.CheckStateChanged
		If chkAcrossBody.CheckState Then
			m_options(m_acrossIndex, m_acrossOption_body) = "True"
		Else
			m_options(m_acrossIndex, m_acrossOption_body) = "False"
		End If
		SetDirty()
	End Sub
	
	Private Sub chkAcrossAttachmentsCount_CheckStateChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles chkAcrossAttachmentsCount.CheckStateChanged
        If chkAcrossAttachmentsCount.CheckState Then
            m_options(m_acrossIndex, m_acrossOption_attachmentsCount) = "True"
        Else
            m_options(m_acrossIndex, m_acrossOption_attachmentsCount) = "False"
        End If
        SetDirty()
    End Sub
	
	Private Sub chkAcrossSenderName_CheckStateChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles chkAcrossSenderName.CheckStateChanged
		If chkAcrossSenderName.CheckState Then
			m_options(m_acrossIndex, m_acrossOption_senderName) = "True"
		Else
			m_options(m_acrossIndex, m_acrossOption_senderName) = "False"
		End If
		SetDirty()
	End Sub
	
	Private Sub chkAcrossImportance_CheckStateChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles chkAcrossImportance.CheckStateChanged
		If chkAcrossImportance.CheckState Then
			m_options(m_acrossIndex, m_acrossOption_importance) = "True"
		Else
			m_options(m_acrossIndex, m_acrossOption_importance) = "False"
		End If
		SetDirty()
	End Sub
	
	Private Sub chkAcrossSentTime_CheckStateChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles chkAcrossSentTime.CheckStateChanged
		If chkAcrossSentTime.CheckState Then
			m_options(m_acrossIndex, m_acrossOption_sentTime) = "True"
		Else
			m_options(m_acrossIndex, m_acrossOption_sentTime) = "False"
		End If
        SetDirty()
    End Sub
	
	Private Sub chkAcrossReceivedTime_CheckStateChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles chkAcrossReceivedTime.CheckStateChanged
		If chkAcrossReceivedTime.CheckState Then
			m_options(m_acrossIndex, m_acrossOption_receivedTime) = "True"
		Else
			m_options(m_acrossIndex, m_acrossOption_receivedTime) = "False"
		End If
		SetDirty()
	End Sub
	
	Private Sub chkAcrossRecipientsName_CheckStateChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles chkAcrossRecipientsName.CheckStateChanged
		If chkAcrossRecipientsName.CheckState Then
			m_options(m_acrossIndex, m_acrossOption_recipientsName) = "True"
		Else
			m_options(m_acrossIndex, m_acrossOption_recipientsName) = "False"
		End If
		SetDirty()
	End Sub
	
	''' <summary>
	''' One handler serves all eight delete radio buttons and writes nothing to m_options, so the
	''' choice lives only in each button's Checked state. When the checked button in a group
	''' changes, both the button being cleared and the one being set raise CheckedChanged. SetDirty
	''' then runs twice, which only sets the same flag again and repeats the host notification.
	''' </summary>
	Private Sub optDelete_CheckedChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles _
        optDelete8.CheckedChanged, _
        optDelete7.CheckedChanged, _
        optDelete6.CheckedChanged, _
        optDelete5.CheckedChanged, _
        optDelete4.CheckedChanged, _
        optDelete3.CheckedChanged, _
        optDelete2.CheckedChanged, _
        optDelete1.CheckedChanged
        SetDirty()
	End Sub
	
	''' <summary>
	''' Works the same way as the delete buttons: the eight move buttons only mark the settings
	''' unsaved and store nothing in m_options.
	''' </summary>
	Private Sub optMove_CheckedChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles _
        optMove8.CheckedChanged, _
        optMove7.CheckedChanged, _
        optMove6.CheckedChanged, _
        optMove5.CheckedChanged, _
        optMove4.CheckedChanged, _
        optMove3.CheckedChanged, _
        optMove2.CheckedChanged, _
        optMove1.CheckedChanged
        SetDirty()
	End Sub

	''' <summary>
	''' The index argument is never read, so every call does the same thing: one SetDirty call.
	''' </summary>
	Private Sub lstFolderName_Change(ByRef index As Short)
		SetDirty()
	End Sub
	
	''' <summary>
	''' Each keystroke marks the settings unsaved. The text is neither parsed nor stored here.
	''' </summary>
	Private Sub txtCompareWithinSeconds_TextChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txtCompareWithinSeconds.TextChanged
		SetDirty()
	End Sub
	
	''' <summary>
	''' Typing only marks the settings unsaved. The number reaches m_maxDuplicates only when the
	''' Validating handler below accepts the text.
	''' </summary>
	Private Sub txtMaxDuplicatesEx_TextChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txtMaxDuplicatesEx.TextChanged
        SetDirty()
	End Sub

    ''' <summary>
    ''' Runs when focus leaves the box. The text "12" sets m_maxDuplicates to 12. Text that is empty
    ''' or not numeric, such as "", "abc" or "1x", shows help string 83 and cancels the focus
    ''' change. "3.6" passes IsNumeric, and CInt rounds it to 4. A numeric value too large for
    ''' Integer, such as "99999999999", makes CInt raise an overflow, which On Error sends to the
    ''' same message. On every failure m_maxDuplicates keeps its previous value.
    ''' </summary>
    Private Sub txtMaxDuplicatesEx_Validating(ByVal eventSender As System.Object, ByVal eventArgs As System.ComponentModel.CancelEventArgs) Handles txtMaxDuplicatesEx.Validating
        ' Starting from the incoming Cancel value means a cancel already set by an earlier handler
        ' is not cleared on success.
        Dim Cancel As Boolean = eventArgs.Cancel
        On Error GoTo ErrHandler

        If IsNumeric(txtMaxDuplicatesEx.Text) Then
            m_maxDuplicates = CInt(txtMaxDuplicatesEx.Text)
        Else
            ' Text that isn't numeric takes the same path as a runtime error, so both give the
            ' same help message and cancellation.
            GoTo ErrHandler
        End If
        ' On success the jump passes over the handler, so no message appears and Cancel keeps its
        ' incoming value.
        GoTo EventExitSub

ErrHandler:
        ' The help text comes from m_langStrings, which UserControl_Show fills before any user
        ' edit can reach this point.
        MsgBox(YSUtil_GetHelpForControl(m_langStrings, 83), MsgBoxStyle.MsgBoxSetForeground, "DupElim")
        Cancel = True
        ' Clearing Err keeps the error that was handled here from being seen by later code that
        ' checks Err.
        Err.Clear()
EventExitSub:
        ' Focus is kept in the box only by writing Cancel back to the event argument. Setting the
        ' local variable alone would let focus leave with invalid text still shown.
        eventArgs.Cancel = Cancel
    End Sub
	
	''' <summary>
	''' One handler serves all eight move-to text boxes. Like the other text handlers, it only marks
	''' the settings unsaved.
	''' </summary>
	Private Sub txtMoveTo_TextChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles _
        txtMoveTo8.TextChanged, _
        txtMoveTo7.TextChanged, _
        txtMoveTo6.TextChanged, _
        txtMoveTo5.TextChanged, _
        txtMoveTo4.TextChanged, _
        txtMoveTo3.TextChanged, _
        txtMoveTo2.TextChanged, _
        txtMoveTo1.TextChanged
        SetDirty()
    End Sub
	
    ''' <summary>
    ''' Handles the control's Load event. The order matters: language strings are loaded first,
    ''' because the help text and the control captions are built from them, and values are loaded
    ''' last, once every control exists and is labelled.
    ''' </summary>
    Private Sub UserControl_Show() Handles MyBase.Load
        On Error GoTo ErrHandler

        ' errLoc is a step marker shown in the error message: 10, 12, 14 and 16 for the four load
        ' steps, and 18 after them. A failure in LoadValues reports 16. A failure in
        ' RefreshErrorState also reports 16, because errLoc is not changed before that call.
        Dim errLoc As Integer

        ' Set before any step that can raise change events, so SetDirty ignores them for the whole
        ' load.
        m_initializing = True
        Globals.m_section = "DupElim"

        errLoc = 10
        ' This fills m_langStrings, which the txtMaxDuplicatesEx validator also uses for its help
        ' message.
        Call YSUtil_LoadLanguageStrings(m_langStrings, "DupElim")

        errLoc = 12
        LoadHelpText()

        errLoc = 14
        SetControlsWithLocalStrings()

        errLoc = 16
        LoadValues()

        ' Runs while m_initializing is still True, so the error display reflects the values just
        ' loaded.
        RefreshErrorState()

        errLoc = 18
        ' Both flags are reset when every earlier step succeeds. If a step fails, the handler
        ' resets m_initializing too, so later edits still mark the settings unsaved.
        m_initializing = False
        ' Whatever state was left behind by earlier use of the control, a successful load leaves
        ' Dirty reporting False to the host.
        m_isDirty = False

        Exit Sub
ErrHandler:
        ' m_isDirty is left unchanged on this path, so after a failed load it keeps whatever value
        ' it had before.
        YSUtil_MsgBox("Error occurred at line " & CStr(errLoc) & ".  Reason: " & Err.Description, MsgBoxResult.Ok, "DupElim.UserControl_Show")
        m_initializing = False
        Err.Clear()
    End Sub
	
	''' <summary>
	''' Releases the references the control holds. Both folder lists are cleared one slot per
	''' category, using the same eight category indices that pick the m_options rows.
	''' </summary>
	Private Sub UserControl_Terminate()
        m_helpTexts = Nothing
        m_duplicatesFolderList(m_emailIndex) = Nothing
        m_duplicatesFolderList(m_contactsIndex) = Nothing
        m_duplicatesFolderList(m_appointmentsIndex) = Nothing
        m_duplicatesFolderList(m_tasksIndex) = Nothing
        m_duplicatesFolderList(m_notesIndex) = Nothing
        m_duplicatesFolderList(m_journalsIndex) = Nothing
        m_duplicatesFolderList(m_postsIndex) = Nothing
        m_duplicatesFolderList(m_acrossIndex) = Nothing
        m_moveToFolderList(m_emailIndex) = Nothing
        m_moveToFolderList(m_contactsIndex) = Nothing
        m_moveToFolderList(m_appointmentsIndex) = Nothing
        m_moveToFolderList(m_tasksIndex) = Nothing
        m_moveToFolderList(m_notesIndex) = Nothing
        m_moveToFolderList(m_journalsIndex) = Nothing
        m_moveToFolderList(m_postsIndex) = Nothing
        m_moveToFolderList(m_acrossIndex) = Nothing
        ' The across folder list is a separate field, cleared in addition to the m_acrossIndex
        ' slots of the two per-category lists.
        m_duplicatesAcrossFolderList = Nothing

        ' Cleared last. From here on, SetDirty's Nothing check skips host notification and changes
        ' only the local flag.
        m_host = Nothing
    End Sub
	
	 ''' <summary>
	 ''' Stores the host whose OnStatusChange method SetDirty calls. Until this runs, edits change
	 ''' only m_isDirty and nothing is reported.
	 ''' </summary>
	 Public Sub SetHost(ByRef theHost As Object) Implements ElnetoInterfaceEngine.IModulePropAPI.SetHost
	 	m_host = theHost
	 End Sub
	
	''' <summary>
	''' Reports m_isDirty, which SetDirty sets to True and a successful UserControl_Show sets back
	''' to False. A host usually reads it after SetDirty calls OnStatusChange.
	''' </summary>
	Public ReadOnly Property Dirty() As Boolean Implements ElnetoInterfaceEngine.IModulePropAPI.Dirty
	 	Get
	 		Dirty = m_isDirty
	 	End Get
	End Property
	 
End Class
