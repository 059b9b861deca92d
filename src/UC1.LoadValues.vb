' Restores the duplicate-eliminator settings from the per-user Visual Basic program settings,
' stored under the application title that CYSUtil.YSUtil_GetAppTitle returns, into this control's
' member fields and form controls. LoadValues handles eight item kinds in turn: email, contacts,
' appointments, tasks, notes, journals, posts and a cross-folder kind. For each kind it rebuilds
' the folder Collection in m_duplicatesFolderList and its list box, and fills the move-to CFolder
' in m_moveToFolderList and its text box. It then sets the delete or move option buttons and
' copies each include flag into both m_options and a check box. Each setting is written to a field
' and to a control, so the fields and the screen start out matching. A conversion or control error
' stops the load at that point, and the error is reported in a message box.
Option Strict Off
Option Explicit On

Partial Public Class UC1
    Inherits System.Windows.Forms.UserControl
    Implements ElnetoInterfaceEngine.IModulePropAPI

    ''' <summary>
    ''' Every value comes from GetSetting with a section named after the item kind and a default
    ''' that applies when the key was never saved, so a first run gets a working set of choices.
    ''' Repeated calls rebuild the collections and clear the list boxes, which keeps earlier loads
    ''' from piling up.
    ''' </summary>
    Public Sub LoadValues()
        ' A runtime error anywhere below jumps to errHandler. Causes include CInt on non-numeric
        ' text and CBool on text that is not a boolean. Whatever was loaded before the failure
        ' stays in place, and every later field keeps its previous value.
        On Error GoTo errHandler
        ' Used only by the loop at the end that picks the first visible tab.
        Dim nTab As Short
        ' Holds each include flag as the raw text read from settings, and is reused for every flag
        ' in turn.
        Dim h As String

        ' The default "1000" is used when the key is missing. CInt turns the text into a number,
        ' so "1000" becomes 1000. Fractional text is rounded, and any non-numeric text raises an
        ' error that lands in errHandler.
        m_maxDuplicates = CInt(GetSetting(CYSUtil.YSUtil_GetAppTitle, "DupElim", "MaxDuplicates", "1000"))
        ' Option Strict Off lets the integer go straight into Text by implicit conversion, so the
        ' box shows "1000" for the default.
        txtMaxDuplicatesEx.Text = m_maxDuplicates

        ' Defaults to 0 when no value was saved, and is converted and displayed the same way as
        ' the maximum above.
        m_compareWithinSeconds = CInt(GetSetting(CYSUtil.YSUtil_GetAppTitle, "DupElim", "CompareWithinSeconds", "0"))
        txtCompareWithinSeconds.Text = m_compareWithinSeconds

        ' A fresh Collection replaces whatever this slot held before, so folders from an earlier
        ' load are not kept alongside the new ones.
        m_duplicatesFolderList(m_emailIndex) = New Collection
        lstFolderName1.ColumnHeaders = False
        lstFolderName1.ExtendRightColumn = True ' No need for horiz scroll bar
        ' The list is emptied first so that its rows line up one for one with the new Collection.
        lstFolderName1.ClearItems()
        ' FolderCount says how many numbered folder entries to read. With the default "0" the loop
        ' below never runs, and the kind starts with no folders.
        Dim iNumFolders As Integer = CInt(GetSetting(CYSUtil.YSUtil_GetAppTitle, "DuplicateEliminatorEmails", "FolderCount", "0"))
        Dim j As Integer
        ' For example, FolderCount "3" reads FolderName1, FolderName2 and FolderName3 with their
        ' matching EntryId and StoreId keys. Each folder is added in that order, so row k of the
        ' list and item k of the Collection describe the same folder.
        For j = 1 To iNumFolders
            Dim f As New ElnetoShared.CFolder
            ' A missing numbered key returns "" instead of failing, so a count larger than the
            ' number of saved entries yields folders with blank names and ids.
            f.Name = GetSetting(CYSUtil.YSUtil_GetAppTitle, "DuplicateEliminatorEmails", "FolderName" & j, "")
            f.EntryId = GetSetting(CYSUtil.YSUtil_GetAppTitle, "DuplicateEliminatorEmails", "FolderEntryId" & j, "")
            f.StoreId = GetSetting(CYSUtil.YSUtil_GetAppTitle, "DuplicateEliminatorEmails", "FolderStoreId" & j, "")
            ' Folders are added without a key, so the Collection accepts two entries for the same
            ' folder.
            m_duplicatesFolderList(m_emailIndex).Add(f)
            lstFolderName1.AddItem(f.Name)
            ' This only drops the local reference; the folder object is still held by the
            ' Collection.
            f = Nothing
        Next

        ' The move-to target is built from three keys that all default to "". A target that was
        ' never chosen therefore becomes a CFolder whose Name, EntryId and StoreId are empty, not
        ' Nothing.
        Dim oMoveToFolder As ElnetoShared.CFolder = New ElnetoShared.CFolder()
        oMoveToFolder.Name = CStr(GetSetting(CYSUtil.YSUtil_GetAppTitle, _
            "DuplicateEliminatorEmails", "MoveToFolderName", ""))
        oMoveToFolder.EntryId = CStr(GetSetting(CYSUtil.YSUtil_GetAppTitle, _
            "DuplicateEliminatorEmails", "MoveToFolderEntryId", ""))
        oMoveToFolder.StoreId = CStr(GetSetting(CYSUtil.YSUtil_GetAppTitle, _
            "DuplicateEliminatorEmails", "MoveToFolderStoreId", ""))
        ' Each item kind has one move-to CFolder in m_moveToFolderList, at the same index as its
        ' folder Collection in m_duplicatesFolderList.
        m_moveToFolderList(m_emailIndex) = oMoveToFolder
        oMoveToFolder = Nothing
        ' The text box reads the same MoveToFolderName key again, so it shows the same name that
        ' was just stored in the CFolder.
        txtMoveTo1.Text = CStr(GetSetting(CYSUtil.YSUtil_GetAppTitle, _
            "DuplicateEliminatorEmails", "MoveToFolderName", ""))

        Dim bDelete As Boolean
        ' The default "True" makes deleting the initial choice. CBool turns "True" or "False" into
        ' a Boolean, and text it cannot convert raises an error that goes to errHandler.
        bDelete = CBool(GetSetting(CYSUtil.YSUtil_GetAppTitle, _
            "DuplicateEliminatorEmails", "DuplicatesDelete", "True"))
        ' Both buttons are set explicitly here, so the result does not depend on which one was
        ' checked before the call.
        If (bDelete = True) Then
            optDelete1.Checked = True
            optMove1.Checked = False
        Else
            optDelete1.Checked = False
            optMove1.Checked = True
        End If


        ' The flag is kept as text, not as a Boolean. m_options receives the saved string as is,
        ' and Translate turns that same string into the check box state.
        h = GetSetting(CYSUtil.YSUtil_GetAppTitle, _
            "DuplicateEliminatorEmails", "IncludeSubject", "True")
        ' m_options is addressed by item kind and by that kind's option constant, so each kind has
        ' its own row of include flags.
        m_options(m_emailIndex, m_emailOption_subject) = h
        chkSubject.CheckState = Translate(h)

        h = GetSetting(CYSUtil.YSUtil_GetAppTitle, _
            "DuplicateEliminatorEmails", "IncludeBody", "True")
        m_options(m_emailIndex, m_emailOption_body) = h
        chkBody.CheckState = Translate(h)

        h = GetSetting(CYSUtil.YSUtil_GetAppTitle, _
            "DuplicateEliminatorEmails", "IncludeAttachmentsCount", "True")
        m_options(m_emailIndex, m_emailOption_attachments) = h
        chkAttachmentsCount.CheckState = Translate(h)

        h = GetSetting(CYSUtil.YSUtil_GetAppTitle, _
            "DuplicateEliminatorEmails", "IncludeSenderName", "True")
        m_options(m_emailIndex, m_emailOption_senderName) = h
        chkSenderName.CheckState = Translate(h)

        h = GetSetting(CYSUtil.YSUtil_GetAppTitle, _
            "DuplicateEliminatorEmails", "IncludeImportance", "True")
        m_options(m_emailIndex, m_emailOption_importance) = h
        chkImportance.CheckState = Translate(h)

        h = GetSetting(CYSUtil.YSUtil_GetAppTitle, _
            "DuplicateEliminatorEmails", "IncludeSentTime", "True")
        m_options(m_emailIndex, m_emailOption_sentTime) = h
        chkSentTime.CheckState = Translate(h)

        h = GetSetting(CYSUtil.YSUtil_GetAppTitle, _
            "DuplicateEliminatorEmails", "IncludeReceivedTime", "True")
        m_options(m_emailIndex, m_emailOption_receivedTime) = h
        chkReceivedTime.CheckState = Translate(h)

        ' Unlike the other email flags, recipient names default to "False", so they are left out
        ' of the comparison unless a saved setting turns them on.
        h = GetSetting(CYSUtil.YSUtil_GetAppTitle, _
            "DuplicateEliminatorEmails", "IncludeRecipientsName", "False")
        m_options(m_emailIndex, m_emailOption_recipientsName) = h
        chkRecipientsName.CheckState = Translate(h)

        ' Contacts repeat the email pattern under the DuplicateEliminatorContacts section and fill
        ' the slot at m_contactsIndex.
        m_duplicatesFolderList(m_contactsIndex) = New Collection
        lstFolderName2.ColumnHeaders = False
        lstFolderName2.ExtendRightColumn = True ' No need for horiz scroll bar
        lstFolderName2.ClearItems()
        ' As with email, a missing count reads as "0" and leaves the contact folder list empty.
        iNumFolders = CInt(GetSetting(CYSUtil.YSUtil_GetAppTitle, "DuplicateEliminatorContacts", "FolderCount", "0"))
        For j = 1 To iNumFolders
            Dim f As New ElnetoShared.CFolder
            f.Name = GetSetting(CYSUtil.YSUtil_GetAppTitle, "DuplicateEliminatorContacts", "FolderName" & j, "")
            f.EntryId = GetSetting(CYSUtil.YSUtil_GetAppTitle, "DuplicateEliminatorContacts", "FolderEntryId" & j, "")
            f.StoreId = GetSetting(CYSUtil.YSUtil_GetAppTitle, "DuplicateEliminatorContacts", "FolderStoreId" & j, "")
            m_duplicatesFolderList(m_contactsIndex).Add(f)
            lstFolderName2.AddItem(f.Name)
            f = Nothing
        Next

        Dim oMoveToFolder2 As ElnetoShared.CFolder = New ElnetoShared.CFolder()
        oMoveToFolder2.Name = CStr(GetSetting(CYSUtil.YSUtil_GetAppTitle, _
            "DuplicateEliminatorContacts", "MoveToFolderName", ""))
        oMoveToFolder2.EntryId = CStr(GetSetting(CYSUtil.YSUtil_GetAppTitle, _
            "DuplicateEliminatorContacts", "MoveToFolderEntryId", ""))
        oMoveToFolder2.StoreId = CStr(GetSetting(CYSUtil.YSUtil_GetAppTitle, _
            "DuplicateEliminatorContacts", "MoveToFolderStoreId", ""))
        m_moveToFolderList(m_contactsIndex) = oMoveToFolder2
        oMoveToFolder2 = Nothing
        txtMoveTo2.Text = CStr(GetSetting(CYSUtil.YSUtil_GetAppTitle, _
            "DuplicateEliminatorContacts", "MoveToFolderName", ""))

        ' The contacts delete-or-move choice uses the same "True" default as email.
        bDelete = CBool(GetSetting(CYSUtil.YSUtil_GetAppTitle, _
            "DuplicateEliminatorContacts", "DuplicatesDelete", "True"))
        ' Only the chosen button is set to True in this branch. The other button's Checked value
        ' is not assigned by this code.
        If (bDelete = True) Then
            optDelete2.Checked = True
        Else
            optMove2.Checked = True
        End If

        ' The first seven contact fields, from first name through business fax, default to "True".
        h = GetSetting(CYSUtil.YSUtil_GetAppTitle, _
            "DuplicateEliminatorContacts", "IncludeFirstName", "True")
        m_options(m_contactsIndex, m_contactOption_firstName) = h
        chkFirstName.CheckState = Translate(h)

        h = GetSetting(CYSUtil.YSUtil_GetAppTitle, _
            "DuplicateEliminatorContacts", "IncludeLastName", "True")
        m_options(m_contactsIndex, m_contactOption_lastName) = h
        chkLastName.CheckState = Translate(h)


        h = GetSetting(CYSUtil.YSUtil_GetAppTitle, _
            "DuplicateEliminatorContacts", "IncludeCompanyName", "True")
        m_options(m_contactsIndex, m_contactOption_companyName) = h
        chkCompanyName.CheckState = Translate(h)

        h = GetSetting(CYSUtil.YSUtil_GetAppTitle, _
            "DuplicateEliminatorContacts", "IncludeBusinessAddress", "True")
        m_options(m_contactsIndex, m_contactOption_businessAddr) = h
        chkBusinessAddress.CheckState = Translate(h)

        h = GetSetting(CYSUtil.YSUtil_GetAppTitle, _
            "DuplicateEliminatorContacts", "IncludeHomeAddress", "True")
        m_options(m_contactsIndex, m_contactOption_homeAddr) = h
        chkHomeAddress.CheckState = Translate(h)

        h = GetSetting(CYSUtil.YSUtil_GetAppTitle, _
            "DuplicateEliminatorContacts", "IncludeBusinessTelephone", "True")
        m_options(m_contactsIndex, m_contactOption_businessPhone) = h
        chkBusinessTelephone.CheckState = Translate(h)

        h = GetSetting(CYSUtil.YSUtil_GetAppTitle, _
            "DuplicateEliminatorContacts", "IncludeBusinessFax", "True")
        m_options(m_contactsIndex, m_contactOption_businessFax) = h
        chkBusinessFax.CheckState = Translate(h)

        ' From notes area onward, the contact fields default to "False": notes, email address,
        ' home phone, mobile phone and file-as. They take part only when a saved setting enables
        ' them.
        h = GetSetting(CYSUtil.YSUtil_GetAppTitle, _
            "DuplicateEliminatorContacts", "IncludeNotesArea", "False")
        m_options(m_contactsIndex, m_contactOption_notesArea) = h
        chkNotesArea.CheckState = Translate(h)

        h = GetSetting(CYSUtil.YSUtil_GetAppTitle, _
            "DuplicateEliminatorContacts", "IncludeEmailAddress", "False")
        m_options(m_contactsIndex, m_contactOption_email) = h
        chkEmailAddress.CheckState = Translate(h)

        h = GetSetting(CYSUtil.YSUtil_GetAppTitle, _
            "DuplicateEliminatorContacts", "IncludeHomePhone", "False")
        m_options(m_contactsIndex, m_contactOption_homePhone) = h
        chkHomePhone.CheckState = Translate(h)

        h = GetSetting(CYSUtil.YSUtil_GetAppTitle, _
            "DuplicateEliminatorContacts", "IncludeMobilePhone", "False")
        m_options(m_contactsIndex, m_contactOption_mobilePhone) = h
        chkMobilePhone.CheckState = Translate(h)

        h = GetSetting(CYSUtil.YSUtil_GetAppTitle, _
            "DuplicateEliminatorContacts", "IncludeFileAs", "False")
        m_options(m_contactsIndex, m_contactOption_fileAs) = h
        chkFileAs.CheckState = Translate(h)

        ' Appointments follow the same steps under the DuplicateEliminatorAppointments section and
        ' fill the slot at m_appointmentsIndex.
        m_duplicatesFolderList(m_appointmentsIndex) = New Collection
        lstFolderName3.ColumnHeaders = False
        lstFolderName3.ExtendRightColumn = True ' No need for horiz scroll bar
        lstFolderName3.ClearItems()
        ' An absent count again gives "0" and an empty appointment folder list.
        iNumFolders = CInt(GetSetting(CYSUtil.YSUtil_GetAppTitle, "DuplicateEliminatorAppointments", "FolderCount", "0"))
        For j = 1 To iNumFolders
            Dim f As New ElnetoShared.CFolder
            f.Name = GetSetting(CYSUtil.YSUtil_GetAppTitle, "DuplicateEliminatorAppointments", "FolderName" & j, "")
            f.EntryId = GetSetting(CYSUtil.YSUtil_GetAppTitle, "DuplicateEliminatorAppointments", "FolderEntryId" & j, "")
            f.StoreId = GetSetting(CYSUtil.YSUtil_GetAppTitle, "DuplicateEliminatorAppointments", "FolderStoreId" & j, "")
            m_duplicatesFolderList(m_appointmentsIndex).Add(f)
            lstFolderName3.AddItem(f.Name)
            f = Nothing
        Next

        Dim oMoveToFolder3 As ElnetoShared.CFolder = New ElnetoShared.CFolder()
        oMoveToFolder3.Name = CStr(GetSetting(CYSUtil.YSUtil_GetAppTitle, _
            "DuplicateEliminatorAppointments", "MoveToFolderName", ""))
        oMoveToFolder3.EntryId = CStr(GetSetting(CYSUtil.YSUtil_GetAppTitle, _
            "DuplicateEliminatorAppointments", "MoveToFolderEntryId", ""))
        oMoveToFolder3.StoreId = CStr(GetSetting(CYSUtil.YSUtil_GetAppTitle, _
            "DuplicateEliminatorAppointments", "MoveToFolderStoreId", ""))
        m_moveToFolderList(m_appointmentsIndex) = oMoveToFolder3
        oMoveToFolder3 = Nothing
        txtMoveTo3.Text = CStr(GetSetting(CYSUtil.YSUtil_GetAppTitle, _
            "DuplicateEliminatorAppointments", "MoveToFolderName", ""))

        bDelete = CBool(GetSetting(CYSUtil.YSUtil_GetAppTitle, _
            "DuplicateEliminatorAppointments", "DuplicatesDelete", "True"))
        ' As with contacts, only the chosen option button is assigned.
        If (bDelete = True) Then
            optDelete3.Checked = True
        Else
            optMove3.Checked = True
        End If
        h = GetSetting(CYSUtil.YSUtil_GetAppTitle, _
            "DuplicateEliminatorAppointments", "IncludeSubject", "True")
        ' The option value here comes from a second GetSetting call on the same key with the same
        ' default, while the check box uses h. Both reads come from the same stored entry.
        m_options(m_appointmentsIndex, m_apptOption_subject) = GetSetting(CYSUtil.YSUtil_GetAppTitle, _
            "DuplicateEliminatorAppointments", "IncludeSubject", "True")
        chkAppointmentSubject.CheckState = Translate(h)

        h = GetSetting(CYSUtil.YSUtil_GetAppTitle, _
            "DuplicateEliminatorAppointments", "IncludeLocation", "True")
        m_options(m_appointmentsIndex, m_apptOption_location) = h
        chkLocation.CheckState = Translate(h)

        h = GetSetting(CYSUtil.YSUtil_GetAppTitle, _
            "DuplicateEliminatorAppointments", "IncludeStart", "True")
        m_options(m_appointmentsIndex, m_apptOption_start) = h
        chkStart.CheckState = Translate(h)

        h = GetSetting(CYSUtil.YSUtil_GetAppTitle, _
            "DuplicateEliminatorAppointments", "IncludeEnd", "True")
        m_options(m_appointmentsIndex, m_apptOption_end) = h
        chkEnd.CheckState = Translate(h)

        h = GetSetting(CYSUtil.YSUtil_GetAppTitle, _
            "DuplicateEliminatorAppointments", "IncludeBody", "True")
        m_options(m_appointmentsIndex, m_apptOption_body) = h
        chkAppointmentBody.CheckState = Translate(h)

        h = GetSetting(CYSUtil.YSUtil_GetAppTitle, _
            "DuplicateEliminatorAppointments", "IncludeCategories", "True")
        m_options(m_appointmentsIndex, m_apptOption_categories) = h
        chkCategories.CheckState = Translate(h)

        ' The recurrence-state flag defaults to "True" like the other appointment flags, so a
        ' first run compares it too.
        h = GetSetting(CYSUtil.YSUtil_GetAppTitle, _
            "DuplicateEliminatorAppointments", "IncludeRecurrenceState", "True")
        m_options(m_appointmentsIndex, m_apptOption_recurrenceState) = h
        chkRecurrenceState.CheckState = Translate(h)

        h = GetSetting(CYSUtil.YSUtil_GetAppTitle, _
            "DuplicateEliminatorAppointments", "IncludeRequiredAttendees", "True")
        m_options(m_appointmentsIndex, m_apptOption_requiredAttendees) = h
        ' All eight appointment flags read here default to "True".
        chkRequiredAttendees.CheckState = Translate(h)

        'note "Has Attachments" is deprecated

        m_duplicatesFolderList(m_tasksIndex) = New Collection
        ' Tasks fill the slot at m_tasksIndex; the Collection for that slot has just been
        ' replaced, and the list box is prepared the same way as for the other kinds.
        lstFolderName4.ColumnHeaders = False
        lstFolderName4.ExtendRightColumn = True ' No need for horiz scroll bar
        lstFolderName4.ClearItems()
        ' Task folders are read from the DuplicateEliminatorTasks section, using the same numbered
        ' FolderName, FolderEntryId and FolderStoreId keys.
        iNumFolders = CInt(GetSetting(CYSUtil.YSUtil_GetAppTitle, "DuplicateEliminatorTasks", "FolderCount", "0"))
        For j = 1 To iNumFolders
            Dim f As New ElnetoShared.CFolder
            f.Name = GetSetting(CYSUtil.YSUtil_GetAppTitle, "DuplicateEliminatorTasks", "FolderName" & j, "")
            f.EntryId = GetSetting(CYSUtil.YSUtil_GetAppTitle, "DuplicateEliminatorTasks", "FolderEntryId" & j, "")
            f.StoreId = GetSetting(CYSUtil.YSUtil_GetAppTitle, "DuplicateEliminatorTasks", "FolderStoreId" & j, "")
            m_duplicatesFolderList(m_tasksIndex).Add(f)
            lstFolderName4.AddItem(f.Name)
            f = Nothing
        Next

        Dim oMoveToFolder4 As ElnetoShared.CFolder = New ElnetoShared.CFolder()
        oMoveToFolder4.Name = CStr(GetSetting(CYSUtil.YSUtil_GetAppTitle, _
            "DuplicateEliminatorTasks", "MoveToFolderName", ""))
        oMoveToFolder4.EntryId = CStr(GetSetting(CYSUtil.YSUtil_GetAppTitle, _
            "DuplicateEliminatorTasks", "MoveToFolderEntryId", ""))
        oMoveToFolder4.StoreId = CStr(GetSetting(CYSUtil.YSUtil_GetAppTitle, _
            "DuplicateEliminatorTasks", "MoveToFolderStoreId", ""))
        m_moveToFolderList(m_tasksIndex) = oMoveToFolder4
        oMoveToFolder4 = Nothing
        txtMoveTo4.Text = CStr(GetSetting(CYSUtil.YSUtil_GetAppTitle, _
            "DuplicateEliminatorTasks", "MoveToFolderName", ""))

        bDelete = CBool(GetSetting(CYSUtil.YSUtil_GetAppTitle, _
            "DuplicateEliminatorTasks", "DuplicatesDelete", "True"))
        ' As with contacts, only one of the two task option buttons is assigned.
        If (bDelete = True) Then
            optDelete4.Checked = True
        Else
            optMove4.Checked = True
        End If
        h = GetSetting(CYSUtil.YSUtil_GetAppTitle, _
            "DuplicateEliminatorTasks", "IncludeSubject", "True")
        ' As for appointments, the subject option is stored from a second read of the same key
        ' with the same default, and the check box uses h.
        m_options(m_tasksIndex, m_taskOption_subject) = GetSetting(CYSUtil.YSUtil_GetAppTitle, _
            "DuplicateEliminatorTasks", "IncludeSubject", "True")
        chkTaskSubject.CheckState = Translate(h)

        ' Every task flag from due date through body defaults to "True".
        h = GetSetting(CYSUtil.YSUtil_GetAppTitle, _
            "DuplicateEliminatorTasks", "IncludeDueDate", "True")
        m_options(m_tasksIndex, m_taskOption_dueDate) = h
        chkTaskDueDate.CheckState = Translate(h)

        h = GetSetting(CYSUtil.YSUtil_GetAppTitle, _
            "DuplicateEliminatorTasks", "IncludeStartDate", "True")
        m_options(m_tasksIndex, m_taskOption_startDate) = h
        chkTaskStartDate.CheckState = Translate(h)

        h = GetSetting(CYSUtil.YSUtil_GetAppTitle, _
            "DuplicateEliminatorTasks", "IncludeStatus", "True")
        m_options(m_tasksIndex, m_taskOption_status) = h
        chkTaskStatus.CheckState = Translate(h)

        h = GetSetting(CYSUtil.YSUtil_GetAppTitle, _
            "DuplicateEliminatorTasks", "IncludeImportance", "True")
        m_options(m_tasksIndex, m_taskOption_importance) = h
        chkTaskImportance.CheckState = Translate(h)

        h = GetSetting(CYSUtil.YSUtil_GetAppTitle, _
            "DuplicateEliminatorTasks", "IncludePercentComplete", "True")
        m_options(m_tasksIndex, m_taskOption_percentComplete) = h
        chkTaskPercentComplete.CheckState = Translate(h)

        h = GetSetting(CYSUtil.YSUtil_GetAppTitle, _
            "DuplicateEliminatorTasks", "IncludeOwner", "True")
        m_options(m_tasksIndex, m_taskOption_owner) = h
        chkTaskOwner.CheckState = Translate(h)

        h = GetSetting(CYSUtil.YSUtil_GetAppTitle, _
            "DuplicateEliminatorTasks", "IncludeBody", "True")
        m_options(m_tasksIndex, m_taskOption_body) = h
        chkTaskBody.CheckState = Translate(h)

        'note "HasAttachments" is deprecated

        m_duplicatesFolderList(m_notesIndex) = New Collection
        ' Notes fill the slot at m_notesIndex, whose Collection has just been replaced, and reuse
        ' the same list-box setup.
        lstFolderName5.ColumnHeaders = False
        lstFolderName5.ExtendRightColumn = True ' No need for horiz scroll bar
        lstFolderName5.ClearItems()
        ' Note folders come from the DuplicateEliminatorNotes section, and an absent count gives
        ' an empty list.
        iNumFolders = CInt(GetSetting(CYSUtil.YSUtil_GetAppTitle, "DuplicateEliminatorNotes", "FolderCount", "0"))
        For j = 1 To iNumFolders
            Dim f As New ElnetoShared.CFolder
            f.Name = GetSetting(CYSUtil.YSUtil_GetAppTitle, "DuplicateEliminatorNotes", "FolderName" & j, "")
            f.EntryId = GetSetting(CYSUtil.YSUtil_GetAppTitle, "DuplicateEliminatorNotes", "FolderEntryId" & j, "")
            f.StoreId = GetSetting(CYSUtil.YSUtil_GetAppTitle, "DuplicateEliminatorNotes", "FolderStoreId" & j, "")
            m_duplicatesFolderList(m_notesIndex).Add(f)
            lstFolderName5.AddItem(f.Name)
            f = Nothing
        Next

        Dim oMoveToFolder5 As ElnetoShared.CFolder = New ElnetoShared.CFolder()
        oMoveToFolder5.Name = CStr(GetSetting(CYSUtil.YSUtil_GetAppTitle, _
            "DuplicateEliminatorNotes", "MoveToFolderName", ""))
        oMoveToFolder5.EntryId = CStr(GetSetting(CYSUtil.YSUtil_GetAppTitle, _
            "DuplicateEliminatorNotes", "MoveToFolderEntryId", ""))
        oMoveToFolder5.StoreId = CStr(GetSetting(CYSUtil.YSUtil_GetAppTitle, _
            "DuplicateEliminatorNotes", "MoveToFolderStoreId", ""))
        m_moveToFolderList(m_notesIndex) = oMoveToFolder5
        oMoveToFolder5 = Nothing
        txtMoveTo5.Text = CStr(GetSetting(CYSUtil.YSUtil_GetAppTitle, _
            "DuplicateEliminatorNotes", "MoveToFolderName", ""))

        bDelete = CBool(GetSetting(CYSUtil.YSUtil_GetAppTitle, _
            "DuplicateEliminatorNotes", "DuplicatesDelete", "True"))
        ' Only the chosen note option button is assigned.
        If (bDelete = True) Then
            optDelete5.Checked = True
        Else
            optMove5.Checked = True
        End If
        h = GetSetting(CYSUtil.YSUtil_GetAppTitle, _
            "DuplicateEliminatorNotes", "IncludeSubject", "True")
        ' The note subject option also comes from a second read of the same key, while the check
        ' box reads h.
        m_options(m_notesIndex, m_noteOption_subject) = GetSetting(CYSUtil.YSUtil_GetAppTitle, _
            "DuplicateEliminatorNotes", "IncludeSubject", "True")
        chkNoteSubject.CheckState = Translate(h)

        ' The note color and body flags both default to "True", so all three note fields take part
        ' on a first run.
        h = GetSetting(CYSUtil.YSUtil_GetAppTitle, _
            "DuplicateEliminatorNotes", "IncludeColor", "True")
        m_options(m_notesIndex, m_noteOption_color) = h
        chkNoteColor.CheckState = Translate(h)

        h = GetSetting(CYSUtil.YSUtil_GetAppTitle, _
            "DuplicateEliminatorNotes", "IncludeBody", "True")
        m_options(m_notesIndex, m_noteOption_body) = h
        chkNoteBody.CheckState = Translate(h)

        ' Journals follow the same steps under DuplicateEliminatorJournals and fill the slot at
        ' m_journalsIndex.
        m_duplicatesFolderList(m_journalsIndex) = New Collection
        lstFolderName6.ColumnHeaders = False
        lstFolderName6.ExtendRightColumn = True ' No need for horiz scroll bar
        lstFolderName6.ClearItems()
        iNumFolders = CInt(GetSetting(CYSUtil.YSUtil_GetAppTitle, "DuplicateEliminatorJournals", "FolderCount", "0"))
        For j = 1 To iNumFolders
            Dim f As New ElnetoShared.CFolder
            f.Name = GetSetting(CYSUtil.YSUtil_GetAppTitle, "DuplicateEliminatorJournals", "FolderName" & j, "")
            f.EntryId = GetSetting(CYSUtil.YSUtil_GetAppTitle, "DuplicateEliminatorJournals", "FolderEntryId" & j, "")
            f.StoreId = GetSetting(CYSUtil.YSUtil_GetAppTitle, "DuplicateEliminatorJournals", "FolderStoreId" & j, "")
            m_duplicatesFolderList(m_journalsIndex).Add(f)
            lstFolderName6.AddItem(f.Name)
            f = Nothing
        Next

        Dim oMoveToFolder6 As ElnetoShared.CFolder = New ElnetoShared.CFolder()
        oMoveToFolder6.Name = CStr(GetSetting(CYSUtil.YSUtil_GetAppTitle, _
            "DuplicateEliminatorJournals", "MoveToFolderName", ""))
        oMoveToFolder6.EntryId = CStr(GetSetting(CYSUtil.YSUtil_GetAppTitle, _
            "DuplicateEliminatorJournals", "MoveToFolderEntryId", ""))
        oMoveToFolder6.StoreId = CStr(GetSetting(CYSUtil.YSUtil_GetAppTitle, _
            "DuplicateEliminatorJournals", "MoveToFolderStoreId", ""))
        m_moveToFolderList(m_journalsIndex) = oMoveToFolder6
        oMoveToFolder6 = Nothing
        txtMoveTo6.Text = CStr(GetSetting(CYSUtil.YSUtil_GetAppTitle, _
            "DuplicateEliminatorJournals", "MoveToFolderName", ""))

        bDelete = CBool(GetSetting(CYSUtil.YSUtil_GetAppTitle, _
            "DuplicateEliminatorJournals", "DuplicatesDelete", "True"))
        ' Only the chosen journal option button is assigned.
        If (bDelete = True) Then
            optDelete6.Checked = True
        Else
            optMove6.Checked = True
        End If

        h = GetSetting(CYSUtil.YSUtil_GetAppTitle, _
            "DuplicateEliminatorJournals", "IncludeSubject", "True")
        ' As for the other kinds above, the journal subject option is stored from a second read of
        ' the same key and default.
        m_options(m_journalsIndex, m_journalOption_subject) = GetSetting(CYSUtil.YSUtil_GetAppTitle, _
            "DuplicateEliminatorJournals", "IncludeSubject", "True")
        chkJournalSubject.CheckState = Translate(h)

        h = GetSetting(CYSUtil.YSUtil_GetAppTitle, _
            "DuplicateEliminatorJournals", "IncludeBody", "True")
        m_options(m_journalsIndex, m_journalOption_body) = h
        chkJournalBody.CheckState = Translate(h)

        h = GetSetting(CYSUtil.YSUtil_GetAppTitle, _
            "DuplicateEliminatorJournals", "IncludeAttachmentsCount", "True")
        m_options(m_journalsIndex, m_journalOption_attachmentsCount) = h
        chkJournalAttachmentsCount.CheckState = Translate(h)

        h = GetSetting(CYSUtil.YSUtil_GetAppTitle, _
            "DuplicateEliminatorJournals", "IncludeCategories", "True")
        m_options(m_journalsIndex, m_journalOption_categories) = h
        chkJournalCategories.CheckState = Translate(h)

        h = GetSetting(CYSUtil.YSUtil_GetAppTitle, _
            "DuplicateEliminatorJournals", "IncludeStart", "True")
        m_options(m_journalsIndex, m_journalOption_start) = h
        chkJournalStart.CheckState = Translate(h)

        h = GetSetting(CYSUtil.YSUtil_GetAppTitle, _
            "DuplicateEliminatorJournals", "IncludeEnd", "True")
        m_options(m_journalsIndex, m_journalOption_end) = h
        chkJournalEnd.CheckState = Translate(h)

        ' The contact-names flag defaults to "True", like every other journal flag.
        h = GetSetting(CYSUtil.YSUtil_GetAppTitle, _
            "DuplicateEliminatorJournals", "IncludeContactNames", "True")
        m_options(m_journalsIndex, m_journalOption_contactNames) = h
        chkJournalContactNames.CheckState = Translate(h)


        ' Posts fill the slot at m_postsIndex under the DuplicateEliminatorPosts section.
        m_duplicatesFolderList(m_postsIndex) = New Collection
        lstFolderName7.ColumnHeaders = False
        lstFolderName7.ExtendRightColumn = True ' No need for horiz scroll bar
        lstFolderName7.ClearItems()
        iNumFolders = CInt(GetSetting(CYSUtil.YSUtil_GetAppTitle, "DuplicateEliminatorPosts", "FolderCount", "0"))
        For j = 1 To iNumFolders
            Dim f As New ElnetoShared.CFolder
            f.Name = GetSetting(CYSUtil.YSUtil_GetAppTitle, "DuplicateEliminatorPosts", "FolderName" & j, "")
            f.EntryId = GetSetting(CYSUtil.YSUtil_GetAppTitle, "DuplicateEliminatorPosts", "FolderEntryId" & j, "")
            f.StoreId = GetSetting(CYSUtil.YSUtil_GetAppTitle, "DuplicateEliminatorPosts", "FolderStoreId" & j, "")
            m_duplicatesFolderList(m_postsIndex).Add(f)
            lstFolderName7.AddItem(f.Name)
            f = Nothing
        Next

        Dim oMoveToFolder7 As ElnetoShared.CFolder = New ElnetoShared.CFolder()
        oMoveToFolder7.Name = CStr(GetSetting(CYSUtil.YSUtil_GetAppTitle, _
            "DuplicateEliminatorPosts", "MoveToFolderName", ""))
        oMoveToFolder7.EntryId = CStr(GetSetting(CYSUtil.YSUtil_GetAppTitle, _
            "DuplicateEliminatorPosts", "MoveToFolderEntryId", ""))
        oMoveToFolder7.StoreId = CStr(GetSetting(CYSUtil.YSUtil_GetAppTitle, _
            "DuplicateEliminatorPosts", "MoveToFolderStoreId", ""))
        m_moveToFolderList(m_postsIndex) = oMoveToFolder7
        oMoveToFolder7 = Nothing
        txtMoveTo7.Text = CStr(GetSetting(CYSUtil.YSUtil_GetAppTitle, _
            "DuplicateEliminatorPosts", "MoveToFolderName", ""))

        bDelete = CBool(GetSetting(CYSUtil.YSUtil_GetAppTitle, _
            "DuplicateEliminatorPosts", "DuplicatesDelete", "True"))
        ' As in the email block, both post buttons are set explicitly on each branch.
        If (bDelete = True) Then
            optDelete7.Checked = True
            optMove7.Checked = False
        Else
            optDelete7.Checked = False
            optMove7.Checked = True
        End If

        h = GetSetting(CYSUtil.YSUtil_GetAppTitle, _
            "DuplicateEliminatorPosts", "IncludeSubject", "True")
        m_options(m_postsIndex, m_postOption_subject) = h
        chkPostSubject.CheckState = Translate(h)

        h = GetSetting(CYSUtil.YSUtil_GetAppTitle, _
            "DuplicateEliminatorPosts", "IncludeBody", "True")
        m_options(m_postsIndex, m_postOption_body) = h
        chkPostBody.CheckState = Translate(h)

        h = GetSetting(CYSUtil.YSUtil_GetAppTitle, _
            "DuplicateEliminatorPosts", "IncludeAttachmentsCount", "True")
        m_options(m_postsIndex, m_postOption_attachmentsCount) = h
        chkPostAttachmentsCount.CheckState = Translate(h)

        h = GetSetting(CYSUtil.YSUtil_GetAppTitle, _
            "DuplicateEliminatorPosts", "IncludeSenderName", "True")
        m_options(m_postsIndex, m_postOption_senderName) = h
        chkPostSenderName.CheckState = Translate(h)

        h = GetSetting(CYSUtil.YSUtil_GetAppTitle, _
            "DuplicateEliminatorPosts", "IncludeImportance", "True")
        m_options(m_postsIndex, m_postOption_importance) = h
        chkPostImportance.CheckState = Translate(h)

        h = GetSetting(CYSUtil.YSUtil_GetAppTitle, _
            "DuplicateEliminatorPosts", "IncludeSentTime", "True")
        m_options(m_postsIndex, m_postOption_sentTime) = h
        chkPostSentTime.CheckState = Translate(h)

        ' All seven post flags default to "True". Posts have no recipients flag, unlike email.
        h = GetSetting(CYSUtil.YSUtil_GetAppTitle, _
            "DuplicateEliminatorPosts", "IncludeReceivedTime", "True")
        m_options(m_postsIndex, m_postOption_receivedTime) = h
        chkPostReceivedTime.CheckState = Translate(h)

        'Loads across-folder duplicates, which are really across COMBINATIONS of folders.

        m_duplicatesFolderList(m_acrossIndex) = New Collection
        ' This list backs m_duplicatesFolderList(m_acrossIndex), which is read from the plain
        ' FolderCount and FolderName keys of the DuplicateEliminatorAcross section.
        lstFolderName8.ColumnHeaders = False
        lstFolderName8.ExtendRightColumn = True ' No need for horiz scroll bar
        lstFolderName8.ClearItems()
        ' For example, FolderCount "2" in this section adds FolderName1 and FolderName2 to the
        ' combination list in that order.
        iNumFolders = CInt(GetSetting(CYSUtil.YSUtil_GetAppTitle, "DuplicateEliminatorAcross", "FolderCount", "0"))
        For j = 1 To iNumFolders
            Dim f As New ElnetoShared.CFolder
            f.Name = GetSetting(CYSUtil.YSUtil_GetAppTitle, "DuplicateEliminatorAcross", "FolderName" & j, "")
            f.EntryId = GetSetting(CYSUtil.YSUtil_GetAppTitle, "DuplicateEliminatorAcross", "FolderEntryId" & j, "")
            f.StoreId = GetSetting(CYSUtil.YSUtil_GetAppTitle, "DuplicateEliminatorAcross", "FolderStoreId" & j, "")
            m_duplicatesFolderList(m_acrossIndex).Add(f)
            lstFolderName8.AddItem(f.Name)
            f = Nothing
        Next

        'Loads across-folder duplicates, which are really across ONE folder (all folders)

        m_duplicatesAcrossFolderList = New Collection
        ' A second, separate list for the cross-folder kind. It is held in
        ' m_duplicatesAcrossFolderList, a single Collection that is not indexed by item kind.
        lstAcrossFolderName.ColumnHeaders = False
        lstAcrossFolderName.ExtendRightColumn = True ' No need for horiz scroll bar

        lstAcrossFolderName.ClearItems()
        ' This list reads the Across-prefixed keys (AcrossFolderCount, AcrossFolderName1 and so
        ' on). It shares the DuplicateEliminatorAcross section with the list above without
        ' overwriting it.
        iNumFolders = CInt(GetSetting(CYSUtil.YSUtil_GetAppTitle, "DuplicateEliminatorAcross", "AcrossFolderCount", "0"))
        For j = 1 To iNumFolders
            Dim f As New ElnetoShared.CFolder
            f.Name = GetSetting(CYSUtil.YSUtil_GetAppTitle, "DuplicateEliminatorAcross", "AcrossFolderName" & j, "")
            f.EntryId = GetSetting(CYSUtil.YSUtil_GetAppTitle, "DuplicateEliminatorAcross", "AcrossFolderEntryId" & j, "")
            f.StoreId = GetSetting(CYSUtil.YSUtil_GetAppTitle, "DuplicateEliminatorAcross", "AcrossFolderStoreId" & j, "")
            m_duplicatesAcrossFolderList.Add(f)
            lstAcrossFolderName.AddItem(f.Name)
            f = Nothing
        Next

        ' Only one move-to target is read for the cross-folder kind, and it is stored at
        ' m_acrossIndex. No separate target is loaded for the second list.
        Dim oMoveToFolder8 As ElnetoShared.CFolder = New ElnetoShared.CFolder()
        oMoveToFolder8.Name = CStr(GetSetting(CYSUtil.YSUtil_GetAppTitle, _
            "DuplicateEliminatorAcross", "MoveToFolderName", ""))
        oMoveToFolder8.EntryId = CStr(GetSetting(CYSUtil.YSUtil_GetAppTitle, _
            "DuplicateEliminatorAcross", "MoveToFolderEntryId", ""))
        oMoveToFolder8.StoreId = CStr(GetSetting(CYSUtil.YSUtil_GetAppTitle, _
            "DuplicateEliminatorAcross", "MoveToFolderStoreId", ""))
        m_moveToFolderList(m_acrossIndex) = oMoveToFolder8
        oMoveToFolder8 = Nothing
        txtMoveTo8.Text = CStr(GetSetting(CYSUtil.YSUtil_GetAppTitle, _
            "DuplicateEliminatorAcross", "MoveToFolderName", ""))

        bDelete = CBool(GetSetting(CYSUtil.YSUtil_GetAppTitle, _
            "DuplicateEliminatorAcross", "DuplicatesDelete", "True"))
        ' Both cross-folder buttons are set explicitly, as in the email and posts blocks.
        If (bDelete = True) Then
            optDelete8.Checked = True
            optMove8.Checked = False
        Else
            optDelete8.Checked = False
            optMove8.Checked = True
        End If

        ' The cross-folder flags use the same names and defaults as the email flags, but they are
        ' read from the DuplicateEliminatorAcross section.
        h = GetSetting(CYSUtil.YSUtil_GetAppTitle, _
            "DuplicateEliminatorAcross", "IncludeSubject", "True")
        m_options(m_acrossIndex, m_acrossOption_subject) = h
        chkAcrossSubject.CheckState = Translate(h)

        h = GetSetting(CYSUtil.YSUtil_GetAppTitle, _
            "DuplicateEliminatorAcross", "IncludeBody", "True")
        m_options(m_acrossIndex, m_acrossOption_body) = h
        chkAcrossBody.CheckState = Translate(h)

        h = GetSetting(CYSUtil.YSUtil_GetAppTitle, _
            "DuplicateEliminatorAcross", "IncludeAttachmentsCount", "True")
        m_options(m_acrossIndex, m_acrossOption_attachmentsCount) = h
        chkAcrossAttachmentsCount.CheckState = Translate(h)

        h = GetSetting(CYSUtil.YSUtil_GetAppTitle, _
            "DuplicateEliminatorAcross", "IncludeSenderName", "True")
        m_options(m_acrossIndex, m_acrossOption_senderName) = h
        chkAcrossSenderName.CheckState = Translate(h)

        h = GetSetting(CYSUtil.YSUtil_GetAppTitle, _
            "DuplicateEliminatorAcross", "IncludeImportance", "True")
        m_options(m_acrossIndex, m_acrossOption_importance) = h
        chkAcrossImportance.CheckState = Translate(h)

        h = GetSetting(CYSUtil.YSUtil_GetAppTitle, _
            "DuplicateEliminatorAcross", "IncludeSentTime", "True")
        m_options(m_acrossIndex, m_acrossOption_sentTime) = h
        chkAcrossSentTime.CheckState = Translate(h)

        h = GetSetting(CYSUtil.YSUtil_GetAppTitle, _
            "DuplicateEliminatorAcross", "IncludeReceivedTime", "True")
        m_options(m_acrossIndex, m_acrossOption_receivedTime) = h
        chkAcrossReceivedTime.CheckState = Translate(h)

        ' As for email, recipient names are excluded by default in the cross-folder comparison.
        h = GetSetting(CYSUtil.YSUtil_GetAppTitle, _
            "DuplicateEliminatorAcross", "IncludeRecipientsName", "False")
        m_options(m_acrossIndex, m_acrossOption_recipientsName) = h
        chkAcrossRecipientsName.CheckState = Translate(h)

        ' Selects the first visible tab among pages 0 through 7. For example, if pages 0 and 1 are
        ' hidden and page 2 is visible, SelectedIndex becomes 2 and the loop stops. If none is
        ' visible, the selection is left as it was.
        For nTab = 0 To 7
            If vsIndexTab1.TabPages(nTab).Visible Then
                vsIndexTab1.SelectedIndex = nTab
                Exit For
            End If
        Next nTab

        ' Leaving here keeps a successful load from falling through into the error message.
        Exit Sub
errHandler:
        ' The message shows the runtime error's description, and the box is titled with the
        ' routine's name. The error is not raised again, so the caller carries on with whatever
        ' settings were loaded before the failure.
        CYSUtil.YSUtil_MsgBox("Error occurred.  Reason: " & Err.Description, MsgBoxStyle.OKOnly, "DupElim.LoadValues")
    End Sub

End Class
