' Runs duplicate elimination over Outlook folders for one item type at a time, or across two
' folder lists, and reports the result. The tab-change handler sets m_section, which names the
' settings and log section used by the other members. DeleteDuplicates takes the controls of the
' selected tab, resolves an optional move-to folder, and hands each resolved folder to
' EliminateDuplicates or EliminateDuplicatesAcrossFolders. It adds up their counts, stops when one
' returns -1, and shows a localized summary. DeleteItem removes or moves one item and counts trial
' use. The Make…SortString functions build comma-separated field lists from the option flags
' through SmartAppendSortField.
Imports Microsoft.VisualBasic.ControlChars

Imports Microsoft.VisualBasic
Imports Microsoft.Office.Interop

Imports System.IO.Path
Imports System.IO.Directory
Imports System.Runtime.InteropServices
Imports System.ComponentModel

Imports ElnetoAddinForm
Imports ElnetoInterfaceEngine
Imports ElnetoShared
Imports ElnetoShared.CYSUtil
Imports ElnetoShared.YesNoToAll
Imports ElnetoShared.CExportFormat
Imports ElnetoShared.CFormatOptions
Imports ElnetoShared.CExportOptions
Imports ElnetoRegistration

Imports Microsoft.Win32

Partial Public Class UC1
    Inherits System.Windows.Forms.UserControl


    ''' <summary>
    ''' Writes the message to the log under m_section, with the section name added to the title in
    ''' parentheses. For example, "DeleteDuplicates" in section "DuplicateEliminatorAcross" becomes
    ''' "DeleteDuplicates(DuplicateEliminatorAcross)". The same text then goes to the report file
    ''' with True, while DeleteDuplicates starts an across-folders run with False.
    ''' </summary>
    Private Sub WriteToLog(ByRef title As String, ByRef msg As String)
        Dim clog As New ElnetoShared.CLog

        clog.SaveMessage(m_section, title & "(" & m_section & ")", msg, False)

        clog = Nothing

        WriteToReport("Eliminate Duplicates Report.txt", msg, True)
    End Sub


    ''' <summary>
    ''' Runs while the tab is still changing, so m_section already names the new page before any of
    ''' its handlers read settings. Indexes 0 to 7 follow the same order as the indexType values in
    ''' DeleteDuplicates, where 7 is the across-folders case. Any other index leaves m_section as it
    ''' was.
    ''' </summary>
    Private Sub vsIndexTab1_SelectedIndexChanging(ByVal sender As Object, _
        ByVal e As C1.Win.C1Command.SelectedIndexChangingEventArgs) _
        Handles vsIndexTab1.SelectedIndexChanging

        If e.NewIndex = 0 Then
            m_section = "DuplicateEliminatorEmails"
        ElseIf e.NewIndex = 1 Then
            m_section = "DuplicateEliminatorContacts"
        ElseIf e.NewIndex = 2 Then
            m_section = "DuplicateEliminatorAppointments"
        ElseIf e.NewIndex = 3 Then
            m_section = "DuplicateEliminatorTasks"
        ElseIf e.NewIndex = 4 Then
            m_section = "DuplicateEliminatorNotes"
        ElseIf e.NewIndex = 5 Then
            m_section = "DuplicateEliminatorJournals"
        ElseIf e.NewIndex = 6 Then
            m_section = "DuplicateEliminatorPosts"
        ElseIf e.NewIndex = 7 Then
            m_section = "DuplicateEliminatorAcross"
        End If
    End Sub


    ''' <summary>
    ''' The input controls come from the selected tab, but the folder lists, the move-to entry and
    ''' the result wording come from indexType. The two are read independently of each other.
    ''' </summary>
    Private Sub DeleteDuplicates(ByRef indexType As Short)
        On Error GoTo ErrHandler
        Dim folder As Outlook.MAPIFolder
        Dim moveToFolder As Outlook.MAPIFolder
        Dim folderName As CFolder
        Dim folderEntryId As String
        Dim folderStoreId As String

        Dim acrossFolder As Outlook.MAPIFolder
        Dim acrossFolderInfo As CFolder

        Dim folderList As Collection
        Dim folderIndex As Integer

        Dim tab As Integer

        Dim folders As Collection


        Dim eliminationCount As Integer

        'Folder list indexes
        Dim cfoldersIdx As Integer
        Dim aflIdx As Integer

        'Across folders loop index
        Dim index As Integer

        Dim aborted As Boolean

        Dim moveToTextBox As C1.Win.C1Input.C1TextBox
        Dim deleteButton As C1.Win.C1Input.C1Button
        Dim deleteOption As RadioButton
        Dim localizedFolderName As C1.Win.C1SuperTooltip.C1SuperLabel

        Dim foldersCount As Integer
        Dim foldersText As String
        Dim msgText As String
        Dim nextLine As String

        ' Each tab has its own move-to box, delete button, delete/move option and result label, so
        ' the rest of the method works through these four variables only.
        tab = vsIndexTab1.SelectedIndex

        If tab = 0 Then
            moveToTextBox = txtMoveTo1
            deleteButton = cmdDelete1
            deleteOption = optDelete1
            localizedFolderName = lblFolderName1
        ElseIf tab = 1 Then
            moveToTextBox = txtMoveTo2
            deleteButton = cmdDelete2
            deleteOption = optDelete2
            localizedFolderName = lblFolderName2
        ElseIf tab = 2 Then
            moveToTextBox = txtMoveTo3
            deleteButton = cmdDelete3
            deleteOption = optDelete3
            localizedFolderName = lblFolderName3
        ElseIf tab = 3 Then
            moveToTextBox = txtMoveTo4
            deleteButton = cmdDelete4
            deleteOption = optDelete4
            localizedFolderName = lblFolderName4
        ElseIf tab = 4 Then
            moveToTextBox = txtMoveTo5
            deleteButton = cmdDelete5
            deleteOption = optDelete5
            localizedFolderName = lblFolderName5
        ElseIf tab = 5 Then
            moveToTextBox = txtMoveTo6
            deleteButton = cmdDelete6
            deleteOption = optDelete6
            localizedFolderName = lblFolderName6
        ElseIf tab = 6 Then
            moveToTextBox = txtMoveTo7
            deleteButton = cmdDelete7
            deleteOption = optDelete7
            localizedFolderName = lblFolderName7
        ElseIf tab = 7 Then
            moveToTextBox = txtMoveTo8
            deleteButton = cmdDelete8
            deleteOption = optDelete8
            localizedFolderName = lblFolderName8
        End If

        ' errLoc records the last step reached, and ErrHandler prints it as the "line" where a failure
        ' happened. Each step sets its own value, so a new step needs a number not used elsewhere
        ' in this method.
        Dim errLoc As Integer = 2


        Dim engine As IEngineAPI
        engine = m_host.engine
        ' When the delete option is not checked, items are moved rather than deleted. The per-type
        ' move-to entry is used first; without one, the entry and store ids saved under m_section
        ' are used, and GetSetting gives "" for a missing value.
        If Not deleteOption.Checked Then
            Dim moveToFolderInfo As CFolder

            moveToFolderInfo = m_moveToFolderList(indexType)

            If moveToFolderInfo Is Nothing Then
                folderEntryId = GetSetting(YSUtil_GetAppTitle, m_section, "MoveToFolderEntryId", "")
                folderStoreId = GetSetting(YSUtil_GetAppTitle, m_section, "MoveToFolderStoreId", "")

                moveToFolder = engine.YSGetFolder(folderEntryId, folderStoreId)
            Else
                moveToFolder = engine.YSGetFolder(moveToFolderInfo.EntryId, moveToFolderInfo.StoreId)
            End If

            errLoc = 4

            ' No folder could be resolved, so nothing is touched and the method returns before the
            ' button is disabled. The message differs depending on whether the user typed a folder
            ' name at all.
            If moveToFolder Is Nothing Then
                If moveToTextBox.Text = "" Then
                    MsgBox(YSUtil_GetHelpForControl(m_langStrings, 89) & vbCrLf & YSUtil_GetHelpForControl(m_langStrings, 90), 0, YSUtil_GetHelpForControl(m_langStrings, 91))
                Else
                    MsgBox(YSUtil_GetHelpForControl(m_langStrings, 92) & moveToTextBox.Text & YSUtil_GetHelpForControl(m_langStrings, 93) & vbCrLf & YSUtil_GetHelpForControl(m_langStrings, 94), 0, YSUtil_GetHelpForControl(m_langStrings, 95))
                End If

                Exit Sub
            End If
        Else
            moveToFolder = Nothing
        End If

        errLoc = 6

        ' The button shows a busy caption and stays disabled for the whole run, so a second run
        ' cannot start on top of this one. Both the normal end and ErrHandler restore it.
        deleteButton.Text = YSUtil_GetHelpForControl(m_langStrings, 96)
        deleteButton.Enabled = False
        Dim cancelClicked As Boolean

        Dim duplicatesCount As Integer

        cancelClicked = False

        duplicatesCount = 0
        ' duplicatesCount collects the total across all folders, and the shared m_everyOccurrence
        ' is reset at the start of each run.
        m_everyOccurrence = 0

        folders = m_duplicatesFolderList(indexType)

        ' Across-folders mode pairs every folder in the type-7 list with every folder in
        ' m_duplicatesAcrossFolderList. For example, 2 source folders and 3 across folders give up
        ' to 6 comparisons.
        If indexType = 7 Then

            errLoc = 8


            WriteToReport("Eliminate Duplicates Report.txt", "Starting To Eliminate Duplicates " & Now(), False)

            'The across folders code

            For cfoldersIdx = 1 To folders.Count

                errLoc = 10

                folderName = CType(folders.Item(cfoldersIdx), CFolder)

                folder = engine.YSGetFolder(folderName.EntryId, folderName.StoreId)

                ' A folder whose ids no longer resolve is skipped without a message, and it adds
                ' nothing to the count.
                If Not folder Is Nothing Then

                    For aflIdx = 1 To m_duplicatesAcrossFolderList.Count

                        errLoc = 12

                        acrossFolderInfo = CType(m_duplicatesAcrossFolderList(aflIdx), CFolder)

                        acrossFolder = engine.YSGetFolder(acrossFolderInfo.EntryId, acrossFolderInfo.StoreId)

                        If Not acrossFolder Is Nothing Then
                            errLoc = 14
                            Dim recursive As Boolean

                            recursive = False

                            ' A pair counts as the same folder only when name, entry id and store
                            ' id all match. Such a pair is handled by the single-folder
                            ' EliminateDuplicates with type 7, instead of comparing the folder
                            ' with itself. Both branches of the post-item test make the same call.
                            If folderName.Name = acrossFolderInfo.Name Then
                                If folderName.EntryId = acrossFolderInfo.EntryId Then
                                    If folderName.StoreId = acrossFolderInfo.StoreId Then

                                        errLoc = 16

                                        recursive = True

                                        WriteToLog("DeleteDuplicates", "Same folder name: " & folderName.Name)

                                        If folder.DefaultItemType = Outlook.OlItemType.olPostItem Then
                                            eliminationCount = EliminateDuplicates(7, folder, moveToFolder)
                                        Else
                                            eliminationCount = EliminateDuplicates(7, folder, moveToFolder)
                                        End If
                                    End If
                                End If
                            End If

                            If Not recursive Then
                                errLoc = 18
                                eliminationCount = EliminateDuplicatesAcrossFolders(folder, acrossFolder, moveToFolder)
                            End If
                            ' A return of -1 means the user cancelled. It leaves the inner loop
                            ' here, and the check after the inner loop then leaves the outer one,
                            ' so counts already added are kept.
                            If eliminationCount = -1 Then
                                cancelClicked = True
                                Exit For
                            Else
                                duplicatesCount = duplicatesCount + eliminationCount
                            End If
                        End If

                        acrossFolder = Nothing
                        acrossFolderInfo = Nothing
                    Next
                End If

                folder = Nothing
                folderName = Nothing

                If cancelClicked Then
                    Exit For
                End If
            Next
        Else

            errLoc = 30

            ' In single-type mode each folder is searched on its own with indexType, and its
            ' result is added to the total. Cancel (-1) stops the loop at once.
            For folderIndex = 1 To folders.Count

                errLoc = 32

                folderName = CType(folders.Item(folderIndex), CFolder)

                folder = engine.YSGetFolder(folderName.EntryId, folderName.StoreId)


                If Not folder Is Nothing Then

                    errLoc = 34

                    eliminationCount = EliminateDuplicates(indexType, folder, moveToFolder)

                    If eliminationCount = -1 Then
                        cancelClicked = True
                        Exit For
                    Else
                        duplicatesCount = duplicatesCount + eliminationCount
                    End If
                End If

                folder = Nothing
                folderName = Nothing


            Next

        End If

        errLoc = 40

        ' The normal caption comes back and the button is enabled again before the summary is
        ' shown.
        deleteButton.Text = YSUtil_GetHelpForControl(m_langStrings, 97)
        deleteButton.Enabled = True

        errLoc = 42
        Dim boxStyle As Integer
        Dim ans As MsgBoxResult

        Dim line1 As String
        Dim endLine As String

        Dim foldersInt As Integer

        Dim shellCommand As String

        ' After a cancel the summary is a single localized string. Otherwise it is built from
        ' several pieces: a delete or move lead-in (115 or 116), the count, string 117, the
        ' item-type noun, and then string 118, the folder count and string 119.
        If cancelClicked Then
            foldersText = YSUtil_GetHelpForControl(m_langStrings, 98)
        Else
            line1 = ""

            If indexType = 0 Then
                line1 = YSUtil_GetHelpForControl(m_langStrings, 112)
            ElseIf indexType = 1 Then
                line1 = YSUtil_GetHelpForControl(m_langStrings, 113)
            ElseIf indexType = 2 Then
                line1 = YSUtil_GetHelpForControl(m_langStrings, 114)
            ElseIf indexType = 3 Then
                line1 = YSUtil_GetHelpForControl(m_langStrings, 122)
            ElseIf indexType = 4 Then
                line1 = YSUtil_GetHelpForControl(m_langStrings, 123)
            ElseIf indexType = 5 Then
                line1 = YSUtil_GetHelpForControl(m_langStrings, 124)
            ElseIf indexType = 6 Then
                line1 = YSUtil_GetHelpForControl(m_langStrings, 125)
            ElseIf indexType = 7 Then
                line1 = YSUtil_GetHelpForControl(m_langStrings, 126)
            End If

            If moveToFolder Is Nothing Then
                foldersText = YSUtil_GetHelpForControl(m_langStrings, 115)
            Else
                foldersText = YSUtil_GetHelpForControl(m_langStrings, 116)
            End If

            foldersText = foldersText & duplicatesCount & YSUtil_GetHelpForControl(m_langStrings, 117) & line1

            ' The plural suffix 120 is added only for more than one duplicate, so counts of 0 and
            ' 1 stay singular.
            If duplicatesCount > 1 Then
                foldersText = foldersText & YSUtil_GetHelpForControl(m_langStrings, 120)
            End If

            errLoc = 46

            ' In across mode the folder count is the length of the across list, not the source
            ' list. For example, 3 source folders and 2 across folders report 2.
            If indexType = 7 Then
                foldersCount = m_duplicatesAcrossFolderList.Count
            Else
                foldersCount = folders.Count
            End If

            foldersText = foldersText & YSUtil_GetHelpForControl(m_langStrings, 118) & foldersCount & YSUtil_GetHelpForControl(m_langStrings, 119)
            errLoc = 48

            ' With one folder or none the sentence ends in a period, and more than one folder adds
            ' string 121 instead. For example, 5 duplicates in 2 folders give lead-in, 5, 117,
            ' noun, 120, 118, 2, 119, 121.
            If foldersCount > 1 Then
                foldersText = foldersText & YSUtil_GetHelpForControl(m_langStrings, 121)
            Else
                foldersText = foldersText & "."
            End If

        End If
        ' The summary stays on the tab's label after the dialog closes. The dialog then offers to
        ' open the report written during the run.
        localizedFolderName.Text = foldersText
        msgText = foldersText & vbCrLf & "Would you like to see a report showing the differences?"
        ans = MsgBox(msgText, MsgBoxStyle.YesNo, "Eliminate Duplicates")

        If ans = MsgBoxResult.Yes Then

            ' The path is wrapped in quotes so that spaces in the application data folder survive.
            ' ShellExecute with the "open" verb opens the file in the program registered for .txt,
            ' and show value 1 shows its window normally.
            shellCommand = """" & YSUtil_GetAppDataFolder(False) & "Eliminate Duplicates Report.txt" & """"

            ShellExecute(0, "open", shellCommand, "", "", 1)

        End If

        folders = Nothing

        engine = Nothing
        Exit Sub

ErrHandler:
        ' An error ends the run at the step reached. The summary, the label update and the report
        ' prompt are skipped, and the running count is not shown.
        nextLine = "Error occurred at line " & errLoc & ".  Reason: " & Err.Description

        YSUtil_MsgBox(nextLine, 0, m_section & ".DeleteDuplicates")
        ' The button gets back its text and is enabled again, as at the end of a run.
        deleteButton.Text = YSUtil_GetHelpForControl(m_langStrings, 97)
        deleteButton.Enabled = True

        ' Clears the error state so that it does not linger after the method returns.
        Err.Clear()
    End Sub

    ''' <summary>
    ''' Sets Unread to False on a late-bound item. On Error Resume Next lets items without that
    ''' property pass without stopping DeleteItem.
    ''' </summary>
    Private Sub MarkItemUnread(ByRef item As Object)
        On Error Resume Next

        item.Unread = False
    End Sub

    ''' <summary>
    ''' In trial mode each call first adds one to the trial count. CTrialException only sets
    ''' m_trialLimitReached, so the item in hand is still deleted or moved, and any other exception
    ''' is shown in a message. A Nothing moveToFolder means delete, and otherwise the item is moved
    ''' there. Because item is ByRef, setting it to Nothing also clears the caller's variable.
    ''' </summary>
    Private Sub DeleteItem(ByRef item As Object, Optional ByRef moveToFolder As Outlook.MAPIFolder = Nothing)
        If m_isInTrial Then
            Try
                m_activation.IncrementTrialCount("Eliminate Duplicates", m_section, m_addInId)
            Catch ex As CTrialException
                m_trialLimitReached = True
            Catch ex As Exception
                YSUtil_MsgBox("Error Occurred.  Reason: " & ex.Message, MsgBoxResult.Ok, m_section & ".ExportVCard")
            End Try
        End If

        MarkItemUnread(item)

        If moveToFolder Is Nothing Then
            item.Delete()
        Else
            item.Move(moveToFolder)
        End If

        item = Nothing
    End Sub


    ''' <summary>
    ''' Adds ", " only when the list already has content, so the list never starts with a separator.
    ''' For example, "" plus "[Subject]" gives "[Subject]", and adding "[SentOn]" then gives
    ''' "[Subject], [SentOn]".
    ''' </summary>
    Private Function SmartAppendSortField(ByRef bodyString As String, ByRef fieldString As String) As String
        Dim sortString As String

        sortString = ""
        If bodyString <> "" Then
            sortString = bodyString & ", "
        End If
        sortString = sortString & fieldString
        SmartAppendSortField = sortString
    End Function

    'Make sort string from body checked fields
    Private Function MakeContactSortString() As String
        ' Each option is compared with the text "True", so any other stored value counts as off.
        ' The order of the checks fixes the field order, and the result is "" when nothing is
        ' checked. The single email option adds all three email address fields, so CompanyName
        ' plus email gives "[CompanyName], [Email1Address], [Email2Address], [Email3Address]".
        Dim sortString As String


        sortString = ""

        If m_options(m_contactsIndex, m_contactOption_companyName) = "True" Then
            sortString = SmartAppendSortField(sortString, "[CompanyName]")
        End If

        If m_options(m_contactsIndex, m_contactOption_lastName) = "True" Then
            sortString = SmartAppendSortField(sortString, "[LastName]")
        End If

        If m_options(m_contactsIndex, m_contactOption_firstName) = "True" Then
            sortString = SmartAppendSortField(sortString, "[FirstName]")
        End If

        If m_options(m_contactsIndex, m_contactOption_fileAs) = "True" Then
            sortString = SmartAppendSortField(sortString, "[FileAs]")
        End If

        If m_options(m_contactsIndex, m_contactOption_email) = "True" Then
            sortString = SmartAppendSortField(sortString, "[Email1Address]")
        End If

        If m_options(m_contactsIndex, m_contactOption_email) = "True" Then
            sortString = SmartAppendSortField(sortString, "[Email2Address]")
        End If

        If m_options(m_contactsIndex, m_contactOption_email) = "True" Then
            sortString = SmartAppendSortField(sortString, "[Email3Address]")
        End If

        MakeContactSortString = sortString
    End Function


    'Make sort string from body checked fields
    Private Function MakeEmailSortString() As String
        ' The list is built the same way from up to seven email options, with the recipients
        ' option mapped to [To]. For example, subject and body checked give "[Subject], [Body]".
        Dim sortString As String

        sortString = ""

        If m_options(m_emailIndex, m_emailOption_subject) = "True" Then
            sortString = SmartAppendSortField(sortString, "[Subject]")
        End If

        If m_options(m_emailIndex, m_emailOption_receivedTime) = "True" Then
            sortString = SmartAppendSortField(sortString, "[ReceivedTime]")
        End If

        If m_options(m_emailIndex, m_emailOption_senderName) = "True" Then
            sortString = SmartAppendSortField(sortString, "[SenderName]")
        End If

        If m_options(m_emailIndex, m_emailOption_importance) = "True" Then
            sortString = SmartAppendSortField(sortString, "[Importance]")
        End If

        If m_options(m_emailIndex, m_emailOption_sentTime) = "True" Then
            sortString = SmartAppendSortField(sortString, "[SentOn]")
        End If

        If m_options(m_emailIndex, m_emailOption_recipientsName) = "True" Then
            sortString = SmartAppendSortField(sortString, "[To]")
        End If

        If m_options(m_emailIndex, m_emailOption_body) = "True" Then
            sortString = SmartAppendSortField(sortString, "[Body]")
        End If

        MakeEmailSortString = sortString
    End Function

    'Make sort string from body checked fields
    Private Function MakeApptSortString() As String
        ' Appointment options add fields in the order subject, start, end, required attendees,
        ' location and body. Start and end alone give "[Start], [End]".
        Dim sortString As String

        sortString = ""

        If m_options(m_appointmentsIndex, m_apptOption_subject) = "True" Then
            sortString = SmartAppendSortField(sortString, "[Subject]")
        End If

        If m_options(m_appointmentsIndex, m_apptOption_start) = "True" Then
            sortString = SmartAppendSortField(sortString, "[Start]")
        End If

        If m_options(m_appointmentsIndex, m_apptOption_end) = "True" Then
            sortString = SmartAppendSortField(sortString, "[End]")
        End If

        If m_options(m_appointmentsIndex, m_apptOption_requiredAttendees) = "True" Then
            sortString = SmartAppendSortField(sortString, "[RequiredAttendees]")
        End If

        If m_options(m_appointmentsIndex, m_apptOption_location) = "True" Then
            sortString = SmartAppendSortField(sortString, "[Location]")
        End If

        If m_options(m_appointmentsIndex, m_apptOption_body) = "True" Then
            sortString = SmartAppendSortField(sortString, "[body]")
        End If

        MakeApptSortString = sortString
    End Function

    'Make sort string from body checked fields
    Private Function MakeTaskSortString() As String
        ' Up to eight task fields are added in a fixed order. Checking subject, status and owner
        ' gives "[Subject], [Status], [Owner]".
        Dim sortString As String

        sortString = ""

        If m_options(m_tasksIndex, m_taskOption_subject) = "True" Then
            sortString = SmartAppendSortField(sortString, "[Subject]")
        End If

        If m_options(m_tasksIndex, m_taskOption_dueDate) = "True" Then
            sortString = SmartAppendSortField(sortString, "[DueDate]")
        End If

        If m_options(m_tasksIndex, m_taskOption_startDate) = "True" Then
            sortString = SmartAppendSortField(sortString, "[StartDate]")
        End If

        If m_options(m_tasksIndex, m_taskOption_status) = "True" Then
            sortString = SmartAppendSortField(sortString, "[Status]")
        End If

        If m_options(m_tasksIndex, m_taskOption_importance) = "True" Then
            sortString = SmartAppendSortField(sortString, "[Importance]")
        End If

        If m_options(m_tasksIndex, m_taskOption_percentComplete) = "True" Then
            sortString = SmartAppendSortField(sortString, "[PercentComplete]")
        End If
        If m_options(m_tasksIndex, m_taskOption_owner) = "True" Then
            sortString = SmartAppendSortField(sortString, "[Owner]")
        End If

        If m_options(m_tasksIndex, m_taskOption_body) = "True" Then
            sortString = SmartAppendSortField(sortString, "[Body]")
        End If


        MakeTaskSortString = sortString
    End Function

    'Make sort string from body checked fields
    Private Function MakeNoteSortString() As String
        ' Note options cover only subject, color and body. For example, color and body give
        ' "[Color], [Body]".
        Dim sortString As String

        sortString = ""

        If m_options(m_notesIndex, m_noteOption_subject) = "True" Then
            sortString = SmartAppendSortField(sortString, "[Subject]")
        End If

        If m_options(m_notesIndex, m_noteOption_color) = "True" Then
            sortString = SmartAppendSortField(sortString, "[Color]")
        End If

        If m_options(m_notesIndex, m_noteOption_body) = "True" Then
            sortString = SmartAppendSortField(sortString, "[Body]")
        End If

        MakeNoteSortString = sortString
    End Function

    'Make sort string from body checked fields
    Private Function MakeJournalSortString() As String
        ' In the journal list body comes before start and end, unlike the appointment list.
        ' Subject and start give "[Subject], [Start]".
        Dim sortString As String

        sortString = ""

        If m_options(m_journalsIndex, m_journalOption_subject) = "True" Then
            sortString = SmartAppendSortField(sortString, "[Subject]")
        End If

        If m_options(m_journalsIndex, m_journalOption_body) = "True" Then
            sortString = SmartAppendSortField(sortString, "[Body]")
        End If

        If m_options(m_journalsIndex, m_journalOption_start) = "True" Then
            sortString = SmartAppendSortField(sortString, "[Start]")
        End If

        If m_options(m_journalsIndex, m_journalOption_end) = "True" Then
            sortString = SmartAppendSortField(sortString, "[End]")
        End If

        If m_options(m_journalsIndex, m_journalOption_contactNames) = "True" Then
            sortString = SmartAppendSortField(sortString, "[ContactNames]")
        End If

        MakeJournalSortString = sortString
    End Function

    'Make sort string from body checked fields
    Private Function MakePostSortString() As String
        ' Post options follow the email order but have no recipients field. Sender name and sent
        ' time give "[SenderName], [SentOn]".
        Dim sortString As String

        sortString = ""

        If m_options(m_postsIndex, m_postOption_subject) = "True" Then
            sortString = SmartAppendSortField(sortString, "[Subject]")
        End If

        If m_options(m_postsIndex, m_postOption_receivedTime) = "True" Then
            sortString = SmartAppendSortField(sortString, "[ReceivedTime]")
        End If

        If m_options(m_postsIndex, m_postOption_senderName) = "True" Then
            sortString = SmartAppendSortField(sortString, "[SenderName]")
        End If

        If m_options(m_postsIndex, m_postOption_importance) = "True" Then
            sortString = SmartAppendSortField(sortString, "[Importance]")
        End If

        If m_options(m_postsIndex, m_postOption_sentTime) = "True" Then
            sortString = SmartAppendSortField(sortString, "[SentOn]")
        End If

        If m_options(m_postsIndex, m_postOption_body) = "True" Then
            sortString = SmartAppendSortField(sortString, "[Body]")
        End If

        MakePostSortString = sortString
    End Function

End Class
