Option Explicit On

Imports ElnetoInterfaceEngine
Imports ElnetoShared.CYSUtil

Partial Public Class UC1
    Inherits System.Windows.Forms.UserControl
    Implements IModulePropAPI

    ''' <summary>
    ''' Writes every page setting to the user's settings in one pass. Index 0 to 7 in
    ''' m_duplicatesFolderList, m_moveToFolderList and optDeleteN (N = index + 1) selects Emails,
    ''' Contacts, Appointments, Tasks, Notes, Journals, Posts and Across. Each uses its own section,
    ''' so a reader must use the same section and key strings.
    ''' </summary>
    Public Sub Apply() Implements ElnetoInterfaceEngine.IModulePropAPI.Apply

        ' Any failing write jumps to the handler, which leaves the keys already written in place.
        ' A failed Apply can therefore leave some sections updated and others not.
        On Error GoTo ErrHandler

        'Global parms
        SaveSetting(YSUtil_GetAppTitle, "DupElim", "MaxDuplicates", m_maxDuplicates)
        ' The text box is copied into the field before saving, so the field and the stored value
        ' agree after Apply. MaxDuplicates is saved from the field as it stands, without reading a
        ' control here.
        m_compareWithinSeconds = txtCompareWithinSeconds.Text
        ' The box text is stored exactly as typed, for example "30" stays "30", with no number
        ' check before the write.
        SaveSetting(YSUtil_GetAppTitle, "DupElim", "CompareWithinSeconds", m_compareWithinSeconds)


        'Email
        SaveSetting(YSUtil_GetAppTitle, "DuplicateEliminatorEmails", "FolderCount", m_duplicatesFolderList(m_emailIndex).Count)
        ' One counter serves every folder loop in Apply. Each For starts it again at 1, so no
        ' value carries over between sections.
        Dim i As Int32
        ' The list is read with 1-based indexes, 1 To Count. An empty list writes FolderCount 0
        ' and no numbered keys.
        For i = 1 To m_duplicatesFolderList(m_emailIndex).Count
            ' The name, entry id and store id of one folder share the suffix i, so they must be
            ' written and read as one set.
            SaveSetting(YSUtil_GetAppTitle, "DuplicateEliminatorEmails", "FolderName" & i, m_duplicatesFolderList(m_emailIndex).Item(i).Name)
            ' With two folders the Emails section gets FolderCount 2 and the keys FolderName1,
            ' FolderEntryId1 and FolderStoreId1, then the same three ending in 2. A reader loops 1
            ' To FolderCount.
            SaveSetting(YSUtil_GetAppTitle, "DuplicateEliminatorEmails", "FolderEntryId" & i, m_duplicatesFolderList(m_emailIndex).Item(i).EntryID)
            ' The entry id and store id pair is what IEngineAPI.YSGetFolder takes to find the
            ' folder again; the name is not passed to it.
            SaveSetting(YSUtil_GetAppTitle, "DuplicateEliminatorEmails", "FolderStoreId" & i, m_duplicatesFolderList(m_emailIndex).Item(i).StoreID)
        Next i
        ' Delete and Move are always written as opposite strings, so exactly one of them is
        ' "True". Move is chosen whenever the delete option is not checked.
        If optDelete1.Checked = True Then
            ' The values are the texts "True" and "False", not Booleans, so a reader gets strings
            ' back from GetSetting.
            SaveSetting(YSUtil_GetAppTitle, "DuplicateEliminatorEmails", "DuplicatesDelete", "True")
            SaveSetting(YSUtil_GetAppTitle, "DuplicateEliminatorEmails", "DuplicatesMove", "False")
        Else
            SaveSetting(YSUtil_GetAppTitle, "DuplicateEliminatorEmails", "DuplicatesDelete", "False")
            SaveSetting(YSUtil_GetAppTitle, "DuplicateEliminatorEmails", "DuplicatesMove", "True")
        End If
        ' The move-to folder is saved even when delete is chosen. m_moveToFolderList(m_emailIndex) must
        ' therefore be set, or reading its members raises an error and the handler stops the save
        ' here.
        SaveSetting(YSUtil_GetAppTitle, "DuplicateEliminatorEmails", "MoveToFolderName", m_moveToFolderList(m_emailIndex).Name)
        ' Each section keeps only one move-to folder, so these keys have no count and no numeric
        ' suffix.
        SaveSetting(YSUtil_GetAppTitle, "DuplicateEliminatorEmails", "MoveToFolderEntryId", m_moveToFolderList(m_emailIndex).EntryId)
        ' SaveSetting stores each value under the current user's VB and VBA Program Settings
        ' registry key, so every Windows user keeps separate settings.
        SaveSetting(YSUtil_GetAppTitle, "DuplicateEliminatorEmails", "MoveToFolderStoreId", m_moveToFolderList(m_emailIndex).StoreId)
        ' The second index of m_options is a field number within the item type, starting at 1.
        ' Each key name is bound to one of the option constants.
        SaveSetting(YSUtil_GetAppTitle, "DuplicateEliminatorEmails", "IncludeSubject", m_options(m_emailIndex, m_emailOption_subject))
        ' SaveSetting takes strings, so each m_options cell is converted to text as it is written.
        SaveSetting(YSUtil_GetAppTitle, "DuplicateEliminatorEmails", "IncludeBody", m_options(m_emailIndex, m_emailOption_body))
        SaveSetting(YSUtil_GetAppTitle, "DuplicateEliminatorEmails", "IncludeAttachmentsCount", m_options(m_emailIndex, m_emailOption_attachments))
        SaveSetting(YSUtil_GetAppTitle, "DuplicateEliminatorEmails", "IncludeSenderName", m_options(m_emailIndex, m_emailOption_senderName))
        SaveSetting(YSUtil_GetAppTitle, "DuplicateEliminatorEmails", "IncludeImportance", m_options(m_emailIndex, m_emailOption_importance))
        SaveSetting(YSUtil_GetAppTitle, "DuplicateEliminatorEmails", "IncludeSentTime", m_options(m_emailIndex, m_emailOption_sentTime))
        SaveSetting(YSUtil_GetAppTitle, "DuplicateEliminatorEmails", "IncludeReceivedTime", m_options(m_emailIndex, m_emailOption_receivedTime))
        ' Emails write eight include keys, and Across writes the same eight names in its own
        ' section.
        SaveSetting(YSUtil_GetAppTitle, "DuplicateEliminatorEmails", "IncludeRecipientsName", m_options(m_emailIndex, m_emailOption_recipientsName))


        'Contacts
        SaveSetting(YSUtil_GetAppTitle, "DuplicateEliminatorContacts", "FolderCount", m_duplicatesFolderList(m_contactsIndex).Count)
        ' Shrinking a list leaves old keys behind. Going from 3 folders to 1 writes FolderCount 1
        ' and FolderName1 only, while FolderName2 and FolderName3 stay stored; a reader bounded by
        ' FolderCount skips them.
        For i = 1 To m_duplicatesFolderList(m_contactsIndex).Count
            SaveSetting(YSUtil_GetAppTitle, "DuplicateEliminatorContacts", "FolderName" & i, m_duplicatesFolderList(m_contactsIndex).Item(i).Name)
            SaveSetting(YSUtil_GetAppTitle, "DuplicateEliminatorContacts", "FolderEntryId" & i, m_duplicatesFolderList(m_contactsIndex).Item(i).EntryID)
            ' Each Contacts folder writes three keys, as in Emails, so a list of five adds fifteen
            ' numbered keys plus FolderCount.
            SaveSetting(YSUtil_GetAppTitle, "DuplicateEliminatorContacts", "FolderStoreId" & i, m_duplicatesFolderList(m_contactsIndex).Item(i).StoreID)
        Next i
        ' optDelete2 belongs to Contacts at index 1, following N = index + 1. Pairing a different
        ' option with this section would store another type's choice.
        If optDelete2.Checked = True Then
            SaveSetting(YSUtil_GetAppTitle, "DuplicateEliminatorContacts", "DuplicatesDelete", "True")
            SaveSetting(YSUtil_GetAppTitle, "DuplicateEliminatorContacts", "DuplicatesMove", "False")
        Else
            SaveSetting(YSUtil_GetAppTitle, "DuplicateEliminatorContacts", "DuplicatesDelete", "False")
            SaveSetting(YSUtil_GetAppTitle, "DuplicateEliminatorContacts", "DuplicatesMove", "True")
        End If
        ' The Contacts move-to folder comes from slot 1 of m_moveToFolderList, the same slot as
        ' its folder list.
        SaveSetting(YSUtil_GetAppTitle, "DuplicateEliminatorContacts", "MoveToFolderName", m_moveToFolderList(m_contactsIndex).Name)
        SaveSetting(YSUtil_GetAppTitle, "DuplicateEliminatorContacts", "MoveToFolderEntryId", m_moveToFolderList(m_contactsIndex).EntryId)
        SaveSetting(YSUtil_GetAppTitle, "DuplicateEliminatorContacts", "MoveToFolderStoreId", m_moveToFolderList(m_contactsIndex).StoreId)
        ' Contacts store twelve include keys, the most of any section, so a reader of this section
        ' must expect all twelve names.
        SaveSetting(YSUtil_GetAppTitle, "DuplicateEliminatorContacts", "IncludeFirstName", m_options(m_contactsIndex, m_contactOption_firstName))
        ' Contacts indexes are not in key order: last name is 11 and FileAs is 12, while company
        ' name is 2. The mapping goes by index, not by the order of these lines.
        SaveSetting(YSUtil_GetAppTitle, "DuplicateEliminatorContacts", "IncludeLastName", m_options(m_contactsIndex, m_contactOption_lastName))
        SaveSetting(YSUtil_GetAppTitle, "DuplicateEliminatorContacts", "IncludeCompanyName", m_options(m_contactsIndex, m_contactOption_companyName))
        SaveSetting(YSUtil_GetAppTitle, "DuplicateEliminatorContacts", "IncludeBusinessAddress", m_options(m_contactsIndex, m_contactOption_businessAddr))
        SaveSetting(YSUtil_GetAppTitle, "DuplicateEliminatorContacts", "IncludeHomeAddress", m_options(m_contactsIndex, m_contactOption_homeAddr))
        SaveSetting(YSUtil_GetAppTitle, "DuplicateEliminatorContacts", "IncludeBusinessTelephone", m_options(m_contactsIndex, m_contactOption_businessPhone))
        ' Business telephone, business fax, home phone and mobile phone each have their own key
        ' and option index, so each is chosen separately.
        SaveSetting(YSUtil_GetAppTitle, "DuplicateEliminatorContacts", "IncludeBusinessFax", m_options(m_contactsIndex, m_contactOption_businessFax))
        SaveSetting(YSUtil_GetAppTitle, "DuplicateEliminatorContacts", "IncludeNotesArea", m_options(m_contactsIndex, m_contactOption_notesArea))
        SaveSetting(YSUtil_GetAppTitle, "DuplicateEliminatorContacts", "IncludeEmailAddress", m_options(m_contactsIndex, m_contactOption_email))
        SaveSetting(YSUtil_GetAppTitle, "DuplicateEliminatorContacts", "IncludeHomePhone", m_options(m_contactsIndex, m_contactOption_homePhone))
        SaveSetting(YSUtil_GetAppTitle, "DuplicateEliminatorContacts", "IncludeMobilePhone", m_options(m_contactsIndex, m_contactOption_mobilePhone))
        SaveSetting(YSUtil_GetAppTitle, "DuplicateEliminatorContacts", "IncludeFileAs", m_options(m_contactsIndex, m_contactOption_fileAs))


        'Appointments
        SaveSetting(YSUtil_GetAppTitle, "DuplicateEliminatorAppointments", "FolderCount", m_duplicatesFolderList(m_appointmentsIndex).Count)
        ' Appointments use m_appointmentsIndex, slot 2, in both folder lists and in m_options.
        For i = 1 To m_duplicatesFolderList(m_appointmentsIndex).Count
            SaveSetting(YSUtil_GetAppTitle, "DuplicateEliminatorAppointments", "FolderName" & i, m_duplicatesFolderList(m_appointmentsIndex).Item(i).Name)
            SaveSetting(YSUtil_GetAppTitle, "DuplicateEliminatorAppointments", "FolderEntryId" & i, m_duplicatesFolderList(m_appointmentsIndex).Item(i).EntryID)
            ' Appointment folders follow the same three-keys-per-folder pattern, so FolderCount n
            ' means keys 1 to n of each name.
            SaveSetting(YSUtil_GetAppTitle, "DuplicateEliminatorAppointments", "FolderStoreId" & i, m_duplicatesFolderList(m_appointmentsIndex).Item(i).StoreID)
        Next i
        ' optDelete3 is the Appointments choice, matching slot 2 as N = index + 1.
        If optDelete3.Checked = True Then
            SaveSetting(YSUtil_GetAppTitle, "DuplicateEliminatorAppointments", "DuplicatesDelete", "True")
            SaveSetting(YSUtil_GetAppTitle, "DuplicateEliminatorAppointments", "DuplicatesMove", "False")
        Else
            SaveSetting(YSUtil_GetAppTitle, "DuplicateEliminatorAppointments", "DuplicatesDelete", "False")
            SaveSetting(YSUtil_GetAppTitle, "DuplicateEliminatorAppointments", "DuplicatesMove", "True")
        End If
        SaveSetting(YSUtil_GetAppTitle, "DuplicateEliminatorAppointments", "MoveToFolderName", m_moveToFolderList(m_appointmentsIndex).Name)
        SaveSetting(YSUtil_GetAppTitle, "DuplicateEliminatorAppointments", "MoveToFolderEntryId", m_moveToFolderList(m_appointmentsIndex).EntryId)
        SaveSetting(YSUtil_GetAppTitle, "DuplicateEliminatorAppointments", "MoveToFolderStoreId", m_moveToFolderList(m_appointmentsIndex).StoreId)
        ' Appointment field indexes run 1 to 8. Both Appointments and Emails have an IncludeBody
        ' key, but each section has its own.
        SaveSetting(YSUtil_GetAppTitle, "DuplicateEliminatorAppointments", "IncludeSubject", m_options(m_appointmentsIndex, m_apptOption_subject))
        SaveSetting(YSUtil_GetAppTitle, "DuplicateEliminatorAppointments", "IncludeLocation", m_options(m_appointmentsIndex, m_apptOption_location))
        ' IncludeStart and IncludeEnd also appear in the Journals section. The two pairs are
        ' separate values because the sections differ.
        SaveSetting(YSUtil_GetAppTitle, "DuplicateEliminatorAppointments", "IncludeStart", m_options(m_appointmentsIndex, m_apptOption_start))
        SaveSetting(YSUtil_GetAppTitle, "DuplicateEliminatorAppointments", "IncludeEnd", m_options(m_appointmentsIndex, m_apptOption_end))
        SaveSetting(YSUtil_GetAppTitle, "DuplicateEliminatorAppointments", "IncludeBody", m_options(m_appointmentsIndex, m_apptOption_body))
        SaveSetting(YSUtil_GetAppTitle, "DuplicateEliminatorAppointments", "IncludeCategories", m_options(m_appointmentsIndex, m_apptOption_categories))
        SaveSetting(YSUtil_GetAppTitle, "DuplicateEliminatorAppointments", "IncludeRecurrenceState", m_options(m_appointmentsIndex, m_apptOption_recurrenceState))
        SaveSetting(YSUtil_GetAppTitle, "DuplicateEliminatorAppointments", "IncludeRequiredAttendees", m_options(m_appointmentsIndex, m_apptOption_requiredAttendees))


        'Tasks
        SaveSetting(YSUtil_GetAppTitle, "DuplicateEliminatorTasks", "FolderCount", m_duplicatesFolderList(m_tasksIndex).Count)
        ' Tasks read slot 3 of each list and write under DuplicateEliminatorTasks.
        For i = 1 To m_duplicatesFolderList(m_tasksIndex).Count
            SaveSetting(YSUtil_GetAppTitle, "DuplicateEliminatorTasks", "FolderName" & i, m_duplicatesFolderList(m_tasksIndex).Item(i).Name)
            SaveSetting(YSUtil_GetAppTitle, "DuplicateEliminatorTasks", "FolderEntryId" & i, m_duplicatesFolderList(m_tasksIndex).Item(i).EntryID)
            SaveSetting(YSUtil_GetAppTitle, "DuplicateEliminatorTasks", "FolderStoreId" & i, m_duplicatesFolderList(m_tasksIndex).Item(i).StoreID)
        Next i
        ' optDelete4 is the Tasks choice.
        If optDelete4.Checked = True Then
            SaveSetting(YSUtil_GetAppTitle, "DuplicateEliminatorTasks", "DuplicatesDelete", "True")
            SaveSetting(YSUtil_GetAppTitle, "DuplicateEliminatorTasks", "DuplicatesMove", "False")
        Else
            SaveSetting(YSUtil_GetAppTitle, "DuplicateEliminatorTasks", "DuplicatesDelete", "False")
            SaveSetting(YSUtil_GetAppTitle, "DuplicateEliminatorTasks", "DuplicatesMove", "True")
        End If
        SaveSetting(YSUtil_GetAppTitle, "DuplicateEliminatorTasks", "MoveToFolderName", m_moveToFolderList(m_tasksIndex).Name)
        SaveSetting(YSUtil_GetAppTitle, "DuplicateEliminatorTasks", "MoveToFolderEntryId", m_moveToFolderList(m_tasksIndex).EntryId)
        SaveSetting(YSUtil_GetAppTitle, "DuplicateEliminatorTasks", "MoveToFolderStoreId", m_moveToFolderList(m_tasksIndex).StoreId)
        ' Tasks keep eight include keys. IncludeSubject, IncludeImportance and IncludeBody reuse
        ' names from other sections but are stored here for Tasks only.
        SaveSetting(YSUtil_GetAppTitle, "DuplicateEliminatorTasks", "IncludeSubject", m_options(m_tasksIndex, m_taskOption_subject))
        SaveSetting(YSUtil_GetAppTitle, "DuplicateEliminatorTasks", "IncludeDueDate", m_options(m_tasksIndex, m_taskOption_dueDate))
        SaveSetting(YSUtil_GetAppTitle, "DuplicateEliminatorTasks", "IncludeStartDate", m_options(m_tasksIndex, m_taskOption_startDate))
        SaveSetting(YSUtil_GetAppTitle, "DuplicateEliminatorTasks", "IncludeStatus", m_options(m_tasksIndex, m_taskOption_status))
        SaveSetting(YSUtil_GetAppTitle, "DuplicateEliminatorTasks", "IncludeImportance", m_options(m_tasksIndex, m_taskOption_importance))
        ' IncludePercentComplete and IncludeOwner exist only in the Tasks section.
        SaveSetting(YSUtil_GetAppTitle, "DuplicateEliminatorTasks", "IncludePercentComplete", m_options(m_tasksIndex, m_taskOption_percentComplete))
        SaveSetting(YSUtil_GetAppTitle, "DuplicateEliminatorTasks", "IncludeOwner", m_options(m_tasksIndex, m_taskOption_owner))
        SaveSetting(YSUtil_GetAppTitle, "DuplicateEliminatorTasks", "IncludeBody", m_options(m_tasksIndex, m_taskOption_body))


        'Notes
        SaveSetting(YSUtil_GetAppTitle, "DuplicateEliminatorNotes", "FolderCount", m_duplicatesFolderList(m_notesIndex).Count)
        ' Notes read slot 4 of each list and write under DuplicateEliminatorNotes.
        For i = 1 To m_duplicatesFolderList(m_notesIndex).Count
            SaveSetting(YSUtil_GetAppTitle, "DuplicateEliminatorNotes", "FolderName" & i, m_duplicatesFolderList(m_notesIndex).Item(i).Name)
            SaveSetting(YSUtil_GetAppTitle, "DuplicateEliminatorNotes", "FolderEntryId" & i, m_duplicatesFolderList(m_notesIndex).Item(i).EntryID)
            SaveSetting(YSUtil_GetAppTitle, "DuplicateEliminatorNotes", "FolderStoreId" & i, m_duplicatesFolderList(m_notesIndex).Item(i).StoreID)
        Next i
        ' optDelete5 is the Notes choice.
        If optDelete5.Checked = True Then
            SaveSetting(YSUtil_GetAppTitle, "DuplicateEliminatorNotes", "DuplicatesDelete", "True")
            SaveSetting(YSUtil_GetAppTitle, "DuplicateEliminatorNotes", "DuplicatesMove", "False")
        Else
            SaveSetting(YSUtil_GetAppTitle, "DuplicateEliminatorNotes", "DuplicatesDelete", "False")
            SaveSetting(YSUtil_GetAppTitle, "DuplicateEliminatorNotes", "DuplicatesMove", "True")
        End If
        SaveSetting(YSUtil_GetAppTitle, "DuplicateEliminatorNotes", "MoveToFolderName", m_moveToFolderList(m_notesIndex).Name)
        SaveSetting(YSUtil_GetAppTitle, "DuplicateEliminatorNotes", "MoveToFolderEntryId", m_moveToFolderList(m_notesIndex).EntryId)
        SaveSetting(YSUtil_GetAppTitle, "DuplicateEliminatorNotes", "MoveToFolderStoreId", m_moveToFolderList(m_notesIndex).StoreId)
        ' Notes keep the fewest include keys, three: subject, color and body.
        SaveSetting(YSUtil_GetAppTitle, "DuplicateEliminatorNotes", "IncludeSubject", m_options(m_notesIndex, m_noteOption_subject))
        SaveSetting(YSUtil_GetAppTitle, "DuplicateEliminatorNotes", "IncludeColor", m_options(m_notesIndex, m_noteOption_color))
        SaveSetting(YSUtil_GetAppTitle, "DuplicateEliminatorNotes", "IncludeBody", m_options(m_notesIndex, m_noteOption_body))


        'Journals
        SaveSetting(YSUtil_GetAppTitle, "DuplicateEliminatorJournals", "FolderCount", m_duplicatesFolderList(m_journalsIndex).Count)
        ' Journals read slot 5 of each list and write under DuplicateEliminatorJournals.
        For i = 1 To m_duplicatesFolderList(m_journalsIndex).Count
            SaveSetting(YSUtil_GetAppTitle, "DuplicateEliminatorJournals", "FolderName" & i, m_duplicatesFolderList(m_journalsIndex).Item(i).Name)
            SaveSetting(YSUtil_GetAppTitle, "DuplicateEliminatorJournals", "FolderEntryId" & i, m_duplicatesFolderList(m_journalsIndex).Item(i).EntryID)
            SaveSetting(YSUtil_GetAppTitle, "DuplicateEliminatorJournals", "FolderStoreId" & i, m_duplicatesFolderList(m_journalsIndex).Item(i).StoreID)
        Next i
        ' optDelete6 is the Journals choice.
        If optDelete6.Checked = True Then
            SaveSetting(YSUtil_GetAppTitle, "DuplicateEliminatorJournals", "DuplicatesDelete", "True")
            SaveSetting(YSUtil_GetAppTitle, "DuplicateEliminatorJournals", "DuplicatesMove", "False")
        Else
            SaveSetting(YSUtil_GetAppTitle, "DuplicateEliminatorJournals", "DuplicatesDelete", "False")
            SaveSetting(YSUtil_GetAppTitle, "DuplicateEliminatorJournals", "DuplicatesMove", "True")
        End If
        SaveSetting(YSUtil_GetAppTitle, "DuplicateEliminatorJournals", "MoveToFolderName", m_moveToFolderList(m_journalsIndex).Name)
        SaveSetting(YSUtil_GetAppTitle, "DuplicateEliminatorJournals", "MoveToFolderEntryId", m_moveToFolderList(m_journalsIndex).EntryId)
        SaveSetting(YSUtil_GetAppTitle, "DuplicateEliminatorJournals", "MoveToFolderStoreId", m_moveToFolderList(m_journalsIndex).StoreId)
        SaveSetting(YSUtil_GetAppTitle, "DuplicateEliminatorJournals", "IncludeSubject", m_options(m_journalsIndex, m_journalOption_subject))
        SaveSetting(YSUtil_GetAppTitle, "DuplicateEliminatorJournals", "IncludeBody", m_options(m_journalsIndex, m_journalOption_body))
        ' Journals share IncludeStart and IncludeEnd with Appointments, and
        ' IncludeAttachmentsCount with Emails, Posts and Across, but each value lands in its own
        ' section.
        SaveSetting(YSUtil_GetAppTitle, "DuplicateEliminatorJournals", "IncludeAttachmentsCount", m_options(m_journalsIndex, m_journalOption_attachmentsCount))
        SaveSetting(YSUtil_GetAppTitle, "DuplicateEliminatorJournals", "IncludeCategories", m_options(m_journalsIndex, m_journalOption_categories))
        SaveSetting(YSUtil_GetAppTitle, "DuplicateEliminatorJournals", "IncludeStart", m_options(m_journalsIndex, m_journalOption_start))
        SaveSetting(YSUtil_GetAppTitle, "DuplicateEliminatorJournals", "IncludeEnd", m_options(m_journalsIndex, m_journalOption_end))
        SaveSetting(YSUtil_GetAppTitle, "DuplicateEliminatorJournals", "IncludeContactNames", m_options(m_journalsIndex, m_journalOption_contactNames))


        'Posts
        SaveSetting(YSUtil_GetAppTitle, "DuplicateEliminatorPosts", "FolderCount", m_duplicatesFolderList(m_postsIndex).Count)
        ' Posts read slot 6 of each list and write under DuplicateEliminatorPosts.
        For i = 1 To m_duplicatesFolderList(m_postsIndex).Count
            SaveSetting(YSUtil_GetAppTitle, "DuplicateEliminatorPosts", "FolderName" & i, m_duplicatesFolderList(m_postsIndex).Item(i).Name)
            SaveSetting(YSUtil_GetAppTitle, "DuplicateEliminatorPosts", "FolderEntryId" & i, m_duplicatesFolderList(m_postsIndex).Item(i).EntryID)
            SaveSetting(YSUtil_GetAppTitle, "DuplicateEliminatorPosts", "FolderStoreId" & i, m_duplicatesFolderList(m_postsIndex).Item(i).StoreID)
        Next i
        ' optDelete7 is the Posts choice.
        If optDelete7.Checked = True Then
            SaveSetting(YSUtil_GetAppTitle, "DuplicateEliminatorPosts", "DuplicatesDelete", "True")
            SaveSetting(YSUtil_GetAppTitle, "DuplicateEliminatorPosts", "DuplicatesMove", "False")
        Else
            SaveSetting(YSUtil_GetAppTitle, "DuplicateEliminatorPosts", "DuplicatesDelete", "False")
            SaveSetting(YSUtil_GetAppTitle, "DuplicateEliminatorPosts", "DuplicatesMove", "True")
        End If
        SaveSetting(YSUtil_GetAppTitle, "DuplicateEliminatorPosts", "MoveToFolderName", m_moveToFolderList(m_postsIndex).Name)
        SaveSetting(YSUtil_GetAppTitle, "DuplicateEliminatorPosts", "MoveToFolderEntryId", m_moveToFolderList(m_postsIndex).EntryId)
        SaveSetting(YSUtil_GetAppTitle, "DuplicateEliminatorPosts", "MoveToFolderStoreId", m_moveToFolderList(m_postsIndex).StoreId)
        ' Posts write the first seven Email key names, from IncludeSubject to IncludeReceivedTime,
        ' and no IncludeRecipientsName.
        SaveSetting(YSUtil_GetAppTitle, "DuplicateEliminatorPosts", "IncludeSubject", m_options(m_postsIndex, m_postOption_subject))
        SaveSetting(YSUtil_GetAppTitle, "DuplicateEliminatorPosts", "IncludeBody", m_options(m_postsIndex, m_postOption_body))
        SaveSetting(YSUtil_GetAppTitle, "DuplicateEliminatorPosts", "IncludeAttachmentsCount", m_options(m_postsIndex, m_postOption_attachmentsCount))
        SaveSetting(YSUtil_GetAppTitle, "DuplicateEliminatorPosts", "IncludeSenderName", m_options(m_postsIndex, m_postOption_senderName))
        SaveSetting(YSUtil_GetAppTitle, "DuplicateEliminatorPosts", "IncludeImportance", m_options(m_postsIndex, m_postOption_importance))
        SaveSetting(YSUtil_GetAppTitle, "DuplicateEliminatorPosts", "IncludeSentTime", m_options(m_postsIndex, m_postOption_sentTime))
        SaveSetting(YSUtil_GetAppTitle, "DuplicateEliminatorPosts", "IncludeReceivedTime", m_options(m_postsIndex, m_postOption_receivedTime))


        'Across
        SaveSetting(YSUtil_GetAppTitle, "DuplicateEliminatorAcross", "FolderCount", m_duplicatesFolderList(m_acrossIndex).Count)
        ' The Across section holds two folder lists: this one, from slot 7 of
        ' m_duplicatesFolderList under FolderCount, and m_duplicatesAcrossFolderList, written
        ' next.
        For i = 1 To m_duplicatesFolderList(m_acrossIndex).Count
            SaveSetting(YSUtil_GetAppTitle, "DuplicateEliminatorAcross", "FolderName" & i, m_duplicatesFolderList(m_acrossIndex).Item(i).Name)
            SaveSetting(YSUtil_GetAppTitle, "DuplicateEliminatorAcross", "FolderEntryId" & i, m_duplicatesFolderList(m_acrossIndex).Item(i).EntryID)
            SaveSetting(YSUtil_GetAppTitle, "DuplicateEliminatorAcross", "FolderStoreId" & i, m_duplicatesFolderList(m_acrossIndex).Item(i).StoreID)
        Next i
        ' AcrossFolderCount plays the same role as FolderCount for the second list. It is 0 when
        ' the list is empty.
        SaveSetting(YSUtil_GetAppTitle, "DuplicateEliminatorAcross", "AcrossFolderCount", m_duplicatesAcrossFolderList.Count)
        ' The Across prefix keeps the two lists' keys apart in one section, so for example
        ' FolderName1 and AcrossFolderName1 can both be stored without clashing.
        For i = 1 To m_duplicatesAcrossFolderList.Count
            SaveSetting(YSUtil_GetAppTitle, "DuplicateEliminatorAcross", "AcrossFolderName" & i, m_duplicatesAcrossFolderList.Item(i).Name)
            SaveSetting(YSUtil_GetAppTitle, "DuplicateEliminatorAcross", "AcrossFolderEntryId" & i, m_duplicatesAcrossFolderList.Item(i).EntryID)
            ' A second list of two folders adds AcrossFolderCount 2 plus six numbered keys.
            SaveSetting(YSUtil_GetAppTitle, "DuplicateEliminatorAcross", "AcrossFolderStoreId" & i, m_duplicatesAcrossFolderList.Item(i).StoreID)
        Next i
        ' Across has its own delete/move choice, optDelete8, separate from the per-type choices.
        If optDelete8.Checked = True Then
            SaveSetting(YSUtil_GetAppTitle, "DuplicateEliminatorAcross", "DuplicatesDelete", "True")
            SaveSetting(YSUtil_GetAppTitle, "DuplicateEliminatorAcross", "DuplicatesMove", "False")
        Else
            SaveSetting(YSUtil_GetAppTitle, "DuplicateEliminatorAcross", "DuplicatesDelete", "False")
            SaveSetting(YSUtil_GetAppTitle, "DuplicateEliminatorAcross", "DuplicatesMove", "True")
        End If
        ' The Across move-to folder comes from slot 7 of m_moveToFolderList, like its first folder
        ' list. The second list has no move-to folder of its own.
        SaveSetting(YSUtil_GetAppTitle, "DuplicateEliminatorAcross", "MoveToFolderName", m_moveToFolderList(m_acrossIndex).Name)
        SaveSetting(YSUtil_GetAppTitle, "DuplicateEliminatorAcross", "MoveToFolderEntryId", m_moveToFolderList(m_acrossIndex).EntryId)
        SaveSetting(YSUtil_GetAppTitle, "DuplicateEliminatorAcross", "MoveToFolderStoreId", m_moveToFolderList(m_acrossIndex).StoreId)
        ' The eight Across include keys have the same names as the Email keys, so a reader can use
        ' one set of names for both sections.
        SaveSetting(YSUtil_GetAppTitle, "DuplicateEliminatorAcross", "IncludeSubject", m_options(m_acrossIndex, m_acrossOption_subject))
        SaveSetting(YSUtil_GetAppTitle, "DuplicateEliminatorAcross", "IncludeBody", m_options(m_acrossIndex, m_acrossOption_body))
        SaveSetting(YSUtil_GetAppTitle, "DuplicateEliminatorAcross", "IncludeAttachmentsCount", m_options(m_acrossIndex, m_acrossOption_attachmentsCount))
        SaveSetting(YSUtil_GetAppTitle, "DuplicateEliminatorAcross", "IncludeSenderName", m_options(m_acrossIndex, m_acrossOption_senderName))
        SaveSetting(YSUtil_GetAppTitle, "DuplicateEliminatorAcross", "IncludeImportance", m_options(m_acrossIndex, m_acrossOption_importance))
        SaveSetting(YSUtil_GetAppTitle, "DuplicateEliminatorAcross", "IncludeSentTime", m_options(m_acrossIndex, m_acrossOption_sentTime))
        SaveSetting(YSUtil_GetAppTitle, "DuplicateEliminatorAcross", "IncludeReceivedTime", m_options(m_acrossIndex, m_acrossOption_receivedTime))
        SaveSetting(YSUtil_GetAppTitle, "DuplicateEliminatorAcross", "IncludeRecipientsName", m_options(m_acrossIndex, m_acrossOption_recipientsName))

        ' The dirty flag is cleared only after every write has succeeded. After a failure it stays
        ' set, so the page still counts as changed.
        m_isDirty = False
        ' Without this exit, the success path would fall into ErrHandler and show an error message
        ' after a full save.
        Exit Sub
' The handler shows an OK-only box (style 0) with Err.Description, which gives the reason but not
' the section or key that failed.
ErrHandler:
        ' The error is shown and Apply returns normally without raising it again. A caller sees no
        ' exception; only the still-set dirty flag reflects the failure.
        YSUtil_MsgBox("Error occurred saving settings.  Reason: " & Err.Description, 0, "DupElim.Apply")
        ' HostForm calls OnStatusChange right after Apply returns, which sets its Apply button
        ' from Page.Dirty whether the save succeeded or not.
        Exit Sub
    End Sub

End Class
