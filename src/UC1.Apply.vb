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
        SaveSetting(YSUtil_GetAppTitle, "DupElim", "CompareWithinSeconds", m_compareWithinSeconds)


        'Email
        SaveSetting(YSUtil_GetAppTitle, "DuplicateEliminatorEmails", "FolderCount", m_duplicatesFolderList(0).Count)
        Dim i As Int32
        ' The list is read with 1-based indexes, 1 To Count. An empty list writes FolderCount 0
        ' and no numbered keys.
        For i = 1 To m_duplicatesFolderList(0).Count
            ' The name, entry id and store id of one folder share the suffix i, so they must be
            ' written and read as one set.
            SaveSetting(YSUtil_GetAppTitle, "DuplicateEliminatorEmails", "FolderName" & i, m_duplicatesFolderList(0).Item(i).Name)
            SaveSetting(YSUtil_GetAppTitle, "DuplicateEliminatorEmails", "FolderEntryId" & i, m_duplicatesFolderList(0).Item(i).EntryID)
            SaveSetting(YSUtil_GetAppTitle, "DuplicateEliminatorEmails", "FolderStoreId" & i, m_duplicatesFolderList(0).Item(i).StoreID)
        Next i
        ' Delete and Move are always written as opposite strings, so exactly one of them is
        ' "True". Move is chosen whenever the delete option is not checked.
        If optDelete1.Checked = True Then
            SaveSetting(YSUtil_GetAppTitle, "DuplicateEliminatorEmails", "DuplicatesDelete", "True")
            SaveSetting(YSUtil_GetAppTitle, "DuplicateEliminatorEmails", "DuplicatesMove", "False")
        Else
            SaveSetting(YSUtil_GetAppTitle, "DuplicateEliminatorEmails", "DuplicatesDelete", "False")
            SaveSetting(YSUtil_GetAppTitle, "DuplicateEliminatorEmails", "DuplicatesMove", "True")
        End If
        ' The move-to folder is saved even when delete is chosen. m_moveToFolderList(0) must
        ' therefore be set, or reading its members raises an error and the handler stops the save
        ' here.
        SaveSetting(YSUtil_GetAppTitle, "DuplicateEliminatorEmails", "MoveToFolderName", m_moveToFolderList(0).Name)
        SaveSetting(YSUtil_GetAppTitle, "DuplicateEliminatorEmails", "MoveToFolderEntryId", m_moveToFolderList(0).EntryId)
        SaveSetting(YSUtil_GetAppTitle, "DuplicateEliminatorEmails", "MoveToFolderStoreId", m_moveToFolderList(0).StoreId)
        ' The second index of m_options is a field number within the item type, starting at 1.
        ' Each key name is bound to a fixed index, so renumbering the options means changing these
        ' lines as well.
        SaveSetting(YSUtil_GetAppTitle, "DuplicateEliminatorEmails", "IncludeSubject", m_options(0, 1))
        SaveSetting(YSUtil_GetAppTitle, "DuplicateEliminatorEmails", "IncludeBody", m_options(0, 2))
        SaveSetting(YSUtil_GetAppTitle, "DuplicateEliminatorEmails", "IncludeAttachmentsCount", m_options(0, 3))
        SaveSetting(YSUtil_GetAppTitle, "DuplicateEliminatorEmails", "IncludeSenderName", m_options(0, 4))
        SaveSetting(YSUtil_GetAppTitle, "DuplicateEliminatorEmails", "IncludeImportance", m_options(0, 5))
        SaveSetting(YSUtil_GetAppTitle, "DuplicateEliminatorEmails", "IncludeSentTime", m_options(0, 6))
        SaveSetting(YSUtil_GetAppTitle, "DuplicateEliminatorEmails", "IncludeReceivedTime", m_options(0, 7))
        SaveSetting(YSUtil_GetAppTitle, "DuplicateEliminatorEmails", "IncludeRecipientsName", m_options(0, 8))


        'Contacts
        SaveSetting(YSUtil_GetAppTitle, "DuplicateEliminatorContacts", "FolderCount", m_duplicatesFolderList(1).Count)
        For i = 1 To m_duplicatesFolderList(1).Count
            SaveSetting(YSUtil_GetAppTitle, "DuplicateEliminatorContacts", "FolderName" & i, m_duplicatesFolderList(1).Item(i).Name)
            SaveSetting(YSUtil_GetAppTitle, "DuplicateEliminatorContacts", "FolderEntryId" & i, m_duplicatesFolderList(1).Item(i).EntryID)
            SaveSetting(YSUtil_GetAppTitle, "DuplicateEliminatorContacts", "FolderStoreId" & i, m_duplicatesFolderList(1).Item(i).StoreID)
        Next i
        If optDelete2.Checked = True Then
            SaveSetting(YSUtil_GetAppTitle, "DuplicateEliminatorContacts", "DuplicatesDelete", "True")
            SaveSetting(YSUtil_GetAppTitle, "DuplicateEliminatorContacts", "DuplicatesMove", "False")
        Else
            SaveSetting(YSUtil_GetAppTitle, "DuplicateEliminatorContacts", "DuplicatesDelete", "False")
            SaveSetting(YSUtil_GetAppTitle, "DuplicateEliminatorContacts", "DuplicatesMove", "True")
        End If
        SaveSetting(YSUtil_GetAppTitle, "DuplicateEliminatorContacts", "MoveToFolderName", m_moveToFolderList(1).Name)
        SaveSetting(YSUtil_GetAppTitle, "DuplicateEliminatorContacts", "MoveToFolderEntryId", m_moveToFolderList(1).EntryId)
        SaveSetting(YSUtil_GetAppTitle, "DuplicateEliminatorContacts", "MoveToFolderStoreId", m_moveToFolderList(1).StoreId)
        SaveSetting(YSUtil_GetAppTitle, "DuplicateEliminatorContacts", "IncludeFirstName", m_options(1, 1))
        ' Contacts indexes are not in key order: last name is 11 and FileAs is 12, while company
        ' name is 2. The mapping goes by index, not by the order of these lines.
        SaveSetting(YSUtil_GetAppTitle, "DuplicateEliminatorContacts", "IncludeLastName", m_options(1, 11))
        SaveSetting(YSUtil_GetAppTitle, "DuplicateEliminatorContacts", "IncludeCompanyName", m_options(1, 2))
        SaveSetting(YSUtil_GetAppTitle, "DuplicateEliminatorContacts", "IncludeBusinessAddress", m_options(1, 3))
        SaveSetting(YSUtil_GetAppTitle, "DuplicateEliminatorContacts", "IncludeHomeAddress", m_options(1, 4))
        SaveSetting(YSUtil_GetAppTitle, "DuplicateEliminatorContacts", "IncludeBusinessTelephone", m_options(1, 5))
        SaveSetting(YSUtil_GetAppTitle, "DuplicateEliminatorContacts", "IncludeBusinessFax", m_options(1, 6))
        SaveSetting(YSUtil_GetAppTitle, "DuplicateEliminatorContacts", "IncludeNotesArea", m_options(1, 7))
        SaveSetting(YSUtil_GetAppTitle, "DuplicateEliminatorContacts", "IncludeEmailAddress", m_options(1, 8))
        SaveSetting(YSUtil_GetAppTitle, "DuplicateEliminatorContacts", "IncludeHomePhone", m_options(1, 9))
        SaveSetting(YSUtil_GetAppTitle, "DuplicateEliminatorContacts", "IncludeMobilePhone", m_options(1, 10))
        SaveSetting(YSUtil_GetAppTitle, "DuplicateEliminatorContacts", "IncludeFileAs", m_options(1, 12))


        'Appointments
        SaveSetting(YSUtil_GetAppTitle, "DuplicateEliminatorAppointments", "FolderCount", m_duplicatesFolderList(2).Count)
        For i = 1 To m_duplicatesFolderList(2).Count
            SaveSetting(YSUtil_GetAppTitle, "DuplicateEliminatorAppointments", "FolderName" & i, m_duplicatesFolderList(2).Item(i).Name)
            SaveSetting(YSUtil_GetAppTitle, "DuplicateEliminatorAppointments", "FolderEntryId" & i, m_duplicatesFolderList(2).Item(i).EntryID)
            SaveSetting(YSUtil_GetAppTitle, "DuplicateEliminatorAppointments", "FolderStoreId" & i, m_duplicatesFolderList(2).Item(i).StoreID)
        Next i
        If optDelete3.Checked = True Then
            SaveSetting(YSUtil_GetAppTitle, "DuplicateEliminatorAppointments", "DuplicatesDelete", "True")
            SaveSetting(YSUtil_GetAppTitle, "DuplicateEliminatorAppointments", "DuplicatesMove", "False")
        Else
            SaveSetting(YSUtil_GetAppTitle, "DuplicateEliminatorAppointments", "DuplicatesDelete", "False")
            SaveSetting(YSUtil_GetAppTitle, "DuplicateEliminatorAppointments", "DuplicatesMove", "True")
        End If
        SaveSetting(YSUtil_GetAppTitle, "DuplicateEliminatorAppointments", "MoveToFolderName", m_moveToFolderList(2).Name)
        SaveSetting(YSUtil_GetAppTitle, "DuplicateEliminatorAppointments", "MoveToFolderEntryId", m_moveToFolderList(2).EntryId)
        SaveSetting(YSUtil_GetAppTitle, "DuplicateEliminatorAppointments", "MoveToFolderStoreId", m_moveToFolderList(2).StoreId)
        ' Appointment field indexes run 1 to 8. Both Appointments and Emails have an IncludeBody
        ' key, but each section has its own.
        SaveSetting(YSUtil_GetAppTitle, "DuplicateEliminatorAppointments", "IncludeSubject", m_options(2, 1))
        SaveSetting(YSUtil_GetAppTitle, "DuplicateEliminatorAppointments", "IncludeLocation", m_options(2, 2))
        SaveSetting(YSUtil_GetAppTitle, "DuplicateEliminatorAppointments", "IncludeStart", m_options(2, 3))
        SaveSetting(YSUtil_GetAppTitle, "DuplicateEliminatorAppointments", "IncludeEnd", m_options(2, 4))
        SaveSetting(YSUtil_GetAppTitle, "DuplicateEliminatorAppointments", "IncludeBody", m_options(2, 5))
        SaveSetting(YSUtil_GetAppTitle, "DuplicateEliminatorAppointments", "IncludeCategories", m_options(2, 6))
        SaveSetting(YSUtil_GetAppTitle, "DuplicateEliminatorAppointments", "IncludeRecurrenceState", m_options(2, 7))
        SaveSetting(YSUtil_GetAppTitle, "DuplicateEliminatorAppointments", "IncludeRequiredAttendees", m_options(2, 8))


        'Tasks
        SaveSetting(YSUtil_GetAppTitle, "DuplicateEliminatorTasks", "FolderCount", m_duplicatesFolderList(3).Count)
        For i = 1 To m_duplicatesFolderList(3).Count
            SaveSetting(YSUtil_GetAppTitle, "DuplicateEliminatorTasks", "FolderName" & i, m_duplicatesFolderList(3).Item(i).Name)
            SaveSetting(YSUtil_GetAppTitle, "DuplicateEliminatorTasks", "FolderEntryId" & i, m_duplicatesFolderList(3).Item(i).EntryID)
            SaveSetting(YSUtil_GetAppTitle, "DuplicateEliminatorTasks", "FolderStoreId" & i, m_duplicatesFolderList(3).Item(i).StoreID)
        Next i
        If optDelete4.Checked = True Then
            SaveSetting(YSUtil_GetAppTitle, "DuplicateEliminatorTasks", "DuplicatesDelete", "True")
            SaveSetting(YSUtil_GetAppTitle, "DuplicateEliminatorTasks", "DuplicatesMove", "False")
        Else
            SaveSetting(YSUtil_GetAppTitle, "DuplicateEliminatorTasks", "DuplicatesDelete", "False")
            SaveSetting(YSUtil_GetAppTitle, "DuplicateEliminatorTasks", "DuplicatesMove", "True")
        End If
        SaveSetting(YSUtil_GetAppTitle, "DuplicateEliminatorTasks", "MoveToFolderName", m_moveToFolderList(3).Name)
        SaveSetting(YSUtil_GetAppTitle, "DuplicateEliminatorTasks", "MoveToFolderEntryId", m_moveToFolderList(3).EntryId)
        SaveSetting(YSUtil_GetAppTitle, "DuplicateEliminatorTasks", "MoveToFolderStoreId", m_moveToFolderList(3).StoreId)
        SaveSetting(YSUtil_GetAppTitle, "DuplicateEliminatorTasks", "IncludeSubject", m_options(3, 1))
        SaveSetting(YSUtil_GetAppTitle, "DuplicateEliminatorTasks", "IncludeDueDate", m_options(3, 2))
        SaveSetting(YSUtil_GetAppTitle, "DuplicateEliminatorTasks", "IncludeStartDate", m_options(3, 3))
        SaveSetting(YSUtil_GetAppTitle, "DuplicateEliminatorTasks", "IncludeStatus", m_options(3, 4))
        SaveSetting(YSUtil_GetAppTitle, "DuplicateEliminatorTasks", "IncludeImportance", m_options(3, 5))
        SaveSetting(YSUtil_GetAppTitle, "DuplicateEliminatorTasks", "IncludePercentComplete", m_options(3, 6))
        SaveSetting(YSUtil_GetAppTitle, "DuplicateEliminatorTasks", "IncludeOwner", m_options(3, 7))
        SaveSetting(YSUtil_GetAppTitle, "DuplicateEliminatorTasks", "IncludeBody", m_options(3, 8))


        'Notes
        SaveSetting(YSUtil_GetAppTitle, "DuplicateEliminatorNotes", "FolderCount", m_duplicatesFolderList(4).Count)
        For i = 1 To m_duplicatesFolderList(4).Count
            SaveSetting(YSUtil_GetAppTitle, "DuplicateEliminatorNotes", "FolderName" & i, m_duplicatesFolderList(4).Item(i).Name)
            SaveSetting(YSUtil_GetAppTitle, "DuplicateEliminatorNotes", "FolderEntryId" & i, m_duplicatesFolderList(4).Item(i).EntryID)
            SaveSetting(YSUtil_GetAppTitle, "DuplicateEliminatorNotes", "FolderStoreId" & i, m_duplicatesFolderList(4).Item(i).StoreID)
        Next i
        If optDelete5.Checked = True Then
            SaveSetting(YSUtil_GetAppTitle, "DuplicateEliminatorNotes", "DuplicatesDelete", "True")
            SaveSetting(YSUtil_GetAppTitle, "DuplicateEliminatorNotes", "DuplicatesMove", "False")
        Else
            SaveSetting(YSUtil_GetAppTitle, "DuplicateEliminatorNotes", "DuplicatesDelete", "False")
            SaveSetting(YSUtil_GetAppTitle, "DuplicateEliminatorNotes", "DuplicatesMove", "True")
        End If
        SaveSetting(YSUtil_GetAppTitle, "DuplicateEliminatorNotes", "MoveToFolderName", m_moveToFolderList(4).Name)
        SaveSetting(YSUtil_GetAppTitle, "DuplicateEliminatorNotes", "MoveToFolderEntryId", m_moveToFolderList(4).EntryId)
        SaveSetting(YSUtil_GetAppTitle, "DuplicateEliminatorNotes", "MoveToFolderStoreId", m_moveToFolderList(4).StoreId)
        SaveSetting(YSUtil_GetAppTitle, "DuplicateEliminatorNotes", "IncludeSubject", m_options(4, 1))
        SaveSetting(YSUtil_GetAppTitle, "DuplicateEliminatorNotes", "IncludeColor", m_options(4, 2))
        SaveSetting(YSUtil_GetAppTitle, "DuplicateEliminatorNotes", "IncludeBody", m_options(4, 3))


        'Journals
        SaveSetting(YSUtil_GetAppTitle, "DuplicateEliminatorJournals", "FolderCount", m_duplicatesFolderList(5).Count)
        For i = 1 To m_duplicatesFolderList(5).Count
            SaveSetting(YSUtil_GetAppTitle, "DuplicateEliminatorJournals", "FolderName" & i, m_duplicatesFolderList(5).Item(i).Name)
            SaveSetting(YSUtil_GetAppTitle, "DuplicateEliminatorJournals", "FolderEntryId" & i, m_duplicatesFolderList(5).Item(i).EntryID)
            SaveSetting(YSUtil_GetAppTitle, "DuplicateEliminatorJournals", "FolderStoreId" & i, m_duplicatesFolderList(5).Item(i).StoreID)
        Next i
        If optDelete6.Checked = True Then
            SaveSetting(YSUtil_GetAppTitle, "DuplicateEliminatorJournals", "DuplicatesDelete", "True")
            SaveSetting(YSUtil_GetAppTitle, "DuplicateEliminatorJournals", "DuplicatesMove", "False")
        Else
            SaveSetting(YSUtil_GetAppTitle, "DuplicateEliminatorJournals", "DuplicatesDelete", "False")
            SaveSetting(YSUtil_GetAppTitle, "DuplicateEliminatorJournals", "DuplicatesMove", "True")
        End If
        SaveSetting(YSUtil_GetAppTitle, "DuplicateEliminatorJournals", "MoveToFolderName", m_moveToFolderList(5).Name)
        SaveSetting(YSUtil_GetAppTitle, "DuplicateEliminatorJournals", "MoveToFolderEntryId", m_moveToFolderList(5).EntryId)
        SaveSetting(YSUtil_GetAppTitle, "DuplicateEliminatorJournals", "MoveToFolderStoreId", m_moveToFolderList(5).StoreId)
        SaveSetting(YSUtil_GetAppTitle, "DuplicateEliminatorJournals", "IncludeSubject", m_options(5, 1))
        SaveSetting(YSUtil_GetAppTitle, "DuplicateEliminatorJournals", "IncludeBody", m_options(5, 2))
        SaveSetting(YSUtil_GetAppTitle, "DuplicateEliminatorJournals", "IncludeAttachmentsCount", m_options(5, 3))
        SaveSetting(YSUtil_GetAppTitle, "DuplicateEliminatorJournals", "IncludeCategories", m_options(5, 4))
        SaveSetting(YSUtil_GetAppTitle, "DuplicateEliminatorJournals", "IncludeStart", m_options(5, 5))
        SaveSetting(YSUtil_GetAppTitle, "DuplicateEliminatorJournals", "IncludeEnd", m_options(5, 6))
        SaveSetting(YSUtil_GetAppTitle, "DuplicateEliminatorJournals", "IncludeContactNames", m_options(5, 7))


        'Posts
        SaveSetting(YSUtil_GetAppTitle, "DuplicateEliminatorPosts", "FolderCount", m_duplicatesFolderList(6).Count)
        For i = 1 To m_duplicatesFolderList(6).Count
            SaveSetting(YSUtil_GetAppTitle, "DuplicateEliminatorPosts", "FolderName" & i, m_duplicatesFolderList(6).Item(i).Name)
            SaveSetting(YSUtil_GetAppTitle, "DuplicateEliminatorPosts", "FolderEntryId" & i, m_duplicatesFolderList(6).Item(i).EntryID)
            SaveSetting(YSUtil_GetAppTitle, "DuplicateEliminatorPosts", "FolderStoreId" & i, m_duplicatesFolderList(6).Item(i).StoreID)
        Next i
        If optDelete7.Checked = True Then
            SaveSetting(YSUtil_GetAppTitle, "DuplicateEliminatorPosts", "DuplicatesDelete", "True")
            SaveSetting(YSUtil_GetAppTitle, "DuplicateEliminatorPosts", "DuplicatesMove", "False")
        Else
            SaveSetting(YSUtil_GetAppTitle, "DuplicateEliminatorPosts", "DuplicatesDelete", "False")
            SaveSetting(YSUtil_GetAppTitle, "DuplicateEliminatorPosts", "DuplicatesMove", "True")
        End If
        SaveSetting(YSUtil_GetAppTitle, "DuplicateEliminatorPosts", "MoveToFolderName", m_moveToFolderList(6).Name)
        SaveSetting(YSUtil_GetAppTitle, "DuplicateEliminatorPosts", "MoveToFolderEntryId", m_moveToFolderList(6).EntryId)
        SaveSetting(YSUtil_GetAppTitle, "DuplicateEliminatorPosts", "MoveToFolderStoreId", m_moveToFolderList(6).StoreId)
        SaveSetting(YSUtil_GetAppTitle, "DuplicateEliminatorPosts", "IncludeSubject", m_options(6, 1))
        SaveSetting(YSUtil_GetAppTitle, "DuplicateEliminatorPosts", "IncludeBody", m_options(6, 2))
        SaveSetting(YSUtil_GetAppTitle, "DuplicateEliminatorPosts", "IncludeAttachmentsCount", m_options(6, 3))
        SaveSetting(YSUtil_GetAppTitle, "DuplicateEliminatorPosts", "IncludeSenderName", m_options(6, 4))
        SaveSetting(YSUtil_GetAppTitle, "DuplicateEliminatorPosts", "IncludeImportance", m_options(6, 5))
        SaveSetting(YSUtil_GetAppTitle, "DuplicateEliminatorPosts", "IncludeSentTime", m_options(6, 6))
        SaveSetting(YSUtil_GetAppTitle, "DuplicateEliminatorPosts", "IncludeReceivedTime", m_options(6, 7))


        'Across
        SaveSetting(YSUtil_GetAppTitle, "DuplicateEliminatorAcross", "FolderCount", m_duplicatesFolderList(7).Count)
        For i = 1 To m_duplicatesFolderList(7).Count
            SaveSetting(YSUtil_GetAppTitle, "DuplicateEliminatorAcross", "FolderName" & i, m_duplicatesFolderList(7).Item(i).Name)
            SaveSetting(YSUtil_GetAppTitle, "DuplicateEliminatorAcross", "FolderEntryId" & i, m_duplicatesFolderList(7).Item(i).EntryID)
            SaveSetting(YSUtil_GetAppTitle, "DuplicateEliminatorAcross", "FolderStoreId" & i, m_duplicatesFolderList(7).Item(i).StoreID)
        Next i
        ' AcrossFolderCount plays the same role as FolderCount for the second list. It is 0 when
        ' the list is empty.
        SaveSetting(YSUtil_GetAppTitle, "DuplicateEliminatorAcross", "AcrossFolderCount", m_duplicatesAcrossFolderList.Count)
        For i = 1 To m_duplicatesAcrossFolderList.Count
            SaveSetting(YSUtil_GetAppTitle, "DuplicateEliminatorAcross", "AcrossFolderName" & i, m_duplicatesAcrossFolderList.Item(i).Name)
            SaveSetting(YSUtil_GetAppTitle, "DuplicateEliminatorAcross", "AcrossFolderEntryId" & i, m_duplicatesAcrossFolderList.Item(i).EntryID)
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
        SaveSetting(YSUtil_GetAppTitle, "DuplicateEliminatorAcross", "MoveToFolderName", m_moveToFolderList(7).Name)
        SaveSetting(YSUtil_GetAppTitle, "DuplicateEliminatorAcross", "MoveToFolderEntryId", m_moveToFolderList(7).EntryId)
        SaveSetting(YSUtil_GetAppTitle, "DuplicateEliminatorAcross", "MoveToFolderStoreId", m_moveToFolderList(7).StoreId)
        SaveSetting(YSUtil_GetAppTitle, "DuplicateEliminatorAcross", "IncludeSubject", m_options(7, 1))
        SaveSetting(YSUtil_GetAppTitle, "DuplicateEliminatorAcross", "IncludeBody", m_options(7, 2))
        SaveSetting(YSUtil_GetAppTitle, "DuplicateEliminatorAcross", "IncludeAttachmentsCount", m_options(7, 3))
        SaveSetting(YSUtil_GetAppTitle, "DuplicateEliminatorAcross", "IncludeSenderName", m_options(7, 4))
        SaveSetting(YSUtil_GetAppTitle, "DuplicateEliminatorAcross", "IncludeImportance", m_options(7, 5))
        SaveSetting(YSUtil_GetAppTitle, "DuplicateEliminatorAcross", "IncludeSentTime", m_options(7, 6))
        SaveSetting(YSUtil_GetAppTitle, "DuplicateEliminatorAcross", "IncludeReceivedTime", m_options(7, 7))
        SaveSetting(YSUtil_GetAppTitle, "DuplicateEliminatorAcross", "IncludeRecipientsName", m_options(7, 8))

        ' The dirty flag is cleared only after every write has succeeded. After a failure it stays
        ' set, so the page still counts as changed.
        m_isDirty = False
        Exit Sub
ErrHandler:
        ' The error is shown and Apply returns normally without raising it again. A caller sees no
        ' exception; only the still-set dirty flag reflects the failure.
        YSUtil_MsgBox("Error occurred saving settings.  Reason: " & Err.Description, 0, "DupElim.Apply")
        Exit Sub
    End Sub

End Class
