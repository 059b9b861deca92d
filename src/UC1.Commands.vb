' Handles the add-in page's commands: working out which licensed add-in is installed, starting the
' duplicate removal, and picking the Outlook folders it works on, plus a few small string helpers.
' Each tab of vsIndexTab1 has its own numbered controls, and each handler maps the selected tab
' index (0 to 7) onto those controls and onto the slot of m_duplicatesFolderList or
' m_moveToFolderList with the same index. The folder pickers call SetDirty after changing the
' source folders. cmdDelete_Click refuses to run while the page is dirty, so the user must press
' Apply before DeleteDuplicates sees the new selection. Each folder is stored as a CFolder holding
' its name, EntryID and StoreID, not as a live Outlook object.
#Region "Imports"

Imports C1.Win.C1Input
Imports Microsoft.Office.Core
Imports Microsoft.Office.Interop
Imports System.ComponentModel
Imports System.IO
Imports System.Windows.Forms
Imports Microsoft.Win32
Imports System.Runtime.InteropServices
Imports ElnetoShared
Imports ElnetoShared.CYSUtil
Imports ElnetoShared.LANGUAGE_CONSTANTS
Imports ElnetoInterfaceEngine

#End Region

Partial Public Class UC1
    Inherits System.Windows.Forms.UserControl

    ''' <summary>
    ''' Only the exact string "True" maps to 1. Every other value, including an empty string or
    ''' "true", maps to 0.
    ''' </summary>
    Private Function Translate(ByRef myValue As String) As Integer
        If myValue = "True" Then
            Translate = 1
        Else
            Translate = 0
        End If
    End Function

    'Send Property Page Message
    '=====================================================================================
    'The container makes calls to this method to communicate to the propertypage
    'theMessage is a descriptor of what data is being sent
    'theData
    '=====================================================================================
    Public Function SendPropMessage(ByRef theMessage As String, ByRef theData As String) As String
        'We need to intercept any call for our help text and return our help text.
        'If we don't recognize this message then ignore it and indicate we didn't understand it.
        If theMessage = "ResetHelpText" Then
            'Message from parent control that string needs refreshed
            'Value is language ID of help string required
            m_lastHotHelp = "" ' let HotHelp get the text string
        End If

        ' Every message gets "ok", whether or not it is recognised; only "ResetHelpText" has any
        ' side effect.
        SendPropMessage = "ok"
    End Function

    ''' <summary>
    ''' Sets m_addInId and m_section from the contents of the .lic files in the application folder.
    ''' When several licence files exist, currentSection lets the caller keep the add-in it is
    ''' already using instead of whichever file happens to come last.
    ''' </summary>
    Private Sub InitializeAddInFriendlyName(Optional ByVal currentSection As String = "")
        Dim i As Integer
        Dim myFileList As New CFileList
        Dim fileName As String

        ' Only files ending in .lic are candidates, and they must sit directly in the folder the
        ' application runs from.
        myFileList.FileNameMask = "*.lic"
        myFileList.FolderName = My.Application.Info.DirectoryPath
        WriteToLog("GetAddInFriendlyName", "Looking for " & My.Application.Info.DirectoryPath & "\" & "*.lic")
        WriteToLog("GetAddInFriendlyName", "Found " & CStr(myFileList.FileCount) & " candidates")

        ' The file list is indexed from 1 up to FileCount; with no files the loop body never runs
        ' and both fields keep their previous values.
        For i = 1 To myFileList.FileCount
            WriteToLog("GetAddInFriendlyName", "Checking " & myFileList.FileName(i))
            ' ReadContents has already dropped a single trailing CRLF, so a file holding
            ' "Duplicate Notes Eliminator" plus a newline still matches below.
            fileName = ReadContents(My.Application.Info.DirectoryPath & "\" & myFileList.FileName(i))
            ' Contents that match none of these names leave m_addInId and m_section as they were,
            ' so an earlier match in the loop stands.
            If fileName = "Duplicate Appointments Eliminator" Then
                m_addInId = 8
                m_section = "DuplicateEliminatorAppointments"
            ElseIf fileName = "Duplicate Contacts Eliminator" Then
                m_addInId = 9
                m_section = "DuplicateEliminatorContacts"
            ElseIf fileName = "Duplicate Email Eliminator" Then
                m_addInId = 11
                m_section = "DuplicateEliminatorEmails"
            ElseIf fileName = "Duplicate Email Eliminator Across Folders" Then
                m_addInId = 12
                m_section = "DuplicateEliminatorAcross"
            ElseIf fileName = "Duplicate Journals Eliminator" Then
                m_addInId = 23
                m_section = "DuplicateEliminatorJournals"
            ElseIf fileName = "Duplicate Notes Eliminator" Then
                m_addInId = 24
                m_section = "DuplicateEliminatorNotes"
            ElseIf fileName = "Duplicate Posts Eliminator" Then
                m_addInId = 27
                m_section = "DuplicateEliminatorPosts"
            ElseIf fileName = "Duplicate Tasks Eliminator" Then
                m_addInId = 3
                m_section = "DuplicateEliminatorTasks"
            ElseIf fileName = "Duplicate Eliminator Bundle" Or fileName = "Eliminator Bundle" Then
                m_addInId = 32
                m_section = "DuplicateEliminatorBundle"
            End If
            ' With more than one licence, the loop stops as soon as a file yields the section the
            ' caller asked for. Otherwise it runs on and the last matching file wins. With a
            ' single file the loop ends after one pass anyway.
            If myFileList.FileCount > 1 Then
                If currentSection = m_section Then
                    Exit For
                End If
            End If
        Next
    End Sub

    ''' <summary>
    ''' Returns the whole text of a file, minus at most one trailing CRLF pair.
    ''' </summary>
    Private Function ReadContents(ByRef filePath As String) As String

        Dim myReader As StreamReader
        Dim whole As String

        ' On any failure a message box is shown, and the result is never assigned, so the caller's
        ' name comparisons match nothing.
        On Error GoTo bye
        myReader = My.Computer.FileSystem.OpenTextFileReader(filePath)
        whole = myReader.ReadToEnd

        ' Only one CRLF is removed: "abc" plus CRLF plus CRLF (7 chars) becomes "abc" plus CRLF (5
        ' chars). A lone trailing LF is kept.
        If whole.EndsWith(vbCrLf) Then
            ReadContents = whole.Substring(0, Len(whole) - 2)
        Else
            ReadContents = whole
        End If

        myReader.Close()
        Exit Function
bye:
        YSUtil_MsgBox("Error occurred.  Reason: " & Err.Description, vbOkOnly, m_section & ".ReadContacts (" & filePath & ")")

    End Function

#Region "Event Procedures"

    ''' <summary>
    ''' Shared Click handler for the eight Delete buttons; the selected tab decides which item type
    ''' and folder slot DeleteDuplicates works on.
    ''' </summary>
    Private Sub cmdDelete_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdDelete1.Click, cmdDelete2.Click, cmdDelete3.Click, cmdDelete4.Click, cmdDelete5.Click, cmdDelete6.Click, cmdDelete7.Click, cmdDelete8.Click
        Dim trialCounts As Integer
        Dim idx As Short = vsIndexTab1.SelectedIndex

        ' Passing the current section makes the licence lookup prefer the add-in already in use
        ' when several licence files are present, so m_section and m_addInId agree with the page
        ' being shown.
        InitializeAddInFriendlyName(m_section)

        ' A new activation object is built from the section and id just resolved, so the trial
        ' checks below use the same licence.
        m_activation = New ElnetoRegistration.CActivation(m_section, m_addInId)

        WriteToLog("cmdDelete", "name, section, id, tab index: " & "Eliminate Duplicates" & ", " & m_section & ", " & CStr(m_addInId) & ", " & CStr(idx))
        m_isInTrial = m_activation.IsInTrialMode
        WriteToLog("cmdDelete", "inTrial: " & m_isInTrial.ToString)
        If m_isInTrial Then
            ' A result of 0 blocks the run: the user is told why, the activation object is
            ' released and nothing is deleted. Any other value lets the run continue, with a
            ' notice about the trial limit.
            trialCounts = m_activation.IsTrialCountDone("Eliminate Duplicates", m_section, m_addInId)
            If trialCounts = 0 Then
                MsgBox(YSUtil_GetHelpForControl(m_langStrings, 99) & vbCrLf & vbCrLf & YSUtil_GetHelpForControl(m_langStrings, 100), 0, YSUtil_GetHelpForControl(m_langStrings, 101))
                m_activation = Nothing
                Exit Sub
            Else
                MsgBox("Note: The trial mode will only remove 100 duplicates.", 0, "Eliminate Duplicates")
            End If
        End If
        ' Unapplied edits would leave DeleteDuplicates using settings that differ from what the
        ' page shows, so the run is refused until Apply clears the dirty flag.
        If m_isDirty Then
            MsgBox("You must click Apply in order to continue.", 0, "Eliminate Duplicates")
        Else
            DeleteDuplicates(idx)
        End If
    End Sub

    ''' <summary>
    ''' Shared Click handler for the eight single-folder buttons. It replaces the tab's source
    ''' folder list with exactly one folder chosen in Outlook's own picker.
    ''' </summary>
    Private Sub cmdChooseFolder_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdChooseFolder1.Click, cmdChooseFolder2.Click, cmdChooseFolder3.Click, cmdChooseFolder4.Click, cmdChooseFolder5.Click, cmdChooseFolder6.Click, cmdChooseFolder7.Click, cmdChooseFolder8.Click
        On Error GoTo bye
        Dim myOlApp As Outlook.Application = m_host.OutlookApplication
        Dim myOlNameSpace As Outlook.NameSpace
        Dim myOlFolder As Outlook.MAPIFolder
        Dim newFolderList As New Collection
        Dim folderObject As CFolder
        Dim idx As Integer
        Dim lst As C1.Win.C1List.C1List

        myOlNameSpace = myOlApp.GetNamespace("MAPI")
        ' PickFolder returns Nothing when the user cancels, and then neither the list box nor the
        ' stored folders change.
        myOlFolder = myOlNameSpace.PickFolder
        If myOlFolder IsNot Nothing Then
            lst = Nothing
            ' The tab index picks both the list box to refresh and the slot of
            ' m_duplicatesFolderList to replace; the two must stay in step.
            idx = vsIndexTab1.SelectedIndex()
            If idx = 0 Then
                lst = lstFolderName1
            ElseIf idx = 1 Then
                lst = lstFolderName2
            ElseIf idx = 2 Then
                lst = lstFolderName3
            ElseIf idx = 3 Then
                lst = lstFolderName4
            ElseIf idx = 4 Then
                lst = lstFolderName5
            ElseIf idx = 5 Then
                lst = lstFolderName6
            ElseIf idx = 6 Then
                lst = lstFolderName7
            ElseIf idx = 7 Then
                lst = lstFolderName8
            End If
            lst.ClearItems()
            lst.AddItem(myOlFolder.Name)
            folderObject = New CFolder
            folderObject.Name = myOlFolder.Name
            ' EntryID and StoreID are kept together so the folder can be found again later, even
            ' when it is not in the default store.
            folderObject.EntryId = myOlFolder.EntryID
            folderObject.StoreId = myOlFolder.StoreID
            newFolderList.Add(folderObject)
            folderObject = Nothing
            m_duplicatesFolderList(idx) = Nothing
            ' A new Collection holding only this folder replaces the old list, so any folders
            ' chosen before with the multi-folder picker are dropped.
            m_duplicatesFolderList(idx) = newFolderList
            ' Marks the page as changed, which blocks Delete until the user applies.
            SetDirty()
        End If
        newFolderList = Nothing
        myOlFolder = Nothing
        myOlNameSpace = Nothing
        myOlApp = Nothing
        Exit Sub

bye:
        ' Any error in the picker or in reading folder properties ends up here, and the stored
        ' list may then be left unchanged.
        YSUtil_MsgBox("Error occurred.  Reason: " & Err.Description, 0, "DupElim.ChooseFolder")
        Err.Clear()
    End Sub

    ''' <summary>
    ''' Shared Click handler for the eight multi-folder buttons. It lets the user choose several
    ''' source folders for the selected tab.
    ''' </summary>
    Private Sub cmdMultiFolders_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdChooseMulti1.Click, cmdChooseMulti2.Click, cmdChooseMulti3.Click, cmdChooseMulti4.Click, cmdChooseMulti5.Click, cmdChooseMulti6.Click, cmdChooseMulti7.Click, cmdChooseMulti8.Click
        Dim idx As Integer = vsIndexTab1.SelectedIndex
        Dim myOlApp As Outlook.Application = m_host.OutlookApplication
        Dim myRet As Boolean
        Dim myProperty As String
        Dim myMapiLib As New CExtendedMAPIProperties
        Dim theMultis As Collection
        Dim i As Integer

        myProperty = YSUtil_GetHelpForControl(m_langStrings, 111) ' "Specify the Source Folder(s)..."
        ' The tab's current folder list is passed in; a True result means the selection was
        ' accepted. Any other result leaves the display and dirty state untouched.
        myRet = myMapiLib.PickOutlookFolders(myOlApp, True, m_duplicatesFolderList(idx), myProperty)
        If myRet = True Then
            Dim lst As C1.Win.C1List.C1List
            ' The list box is rebuilt from whatever the slot holds after the call, so what is
            ' displayed matches what will be processed.
            theMultis = m_duplicatesFolderList(idx)
            lst = Nothing
            If idx = 0 Then
                lst = lstFolderName1
            ElseIf idx = 1 Then
                lst = lstFolderName2
            ElseIf idx = 2 Then
                lst = lstFolderName3
            ElseIf idx = 3 Then
                lst = lstFolderName4
            ElseIf idx = 4 Then
                lst = lstFolderName5
            ElseIf idx = 5 Then
                lst = lstFolderName6
            ElseIf idx = 6 Then
                lst = lstFolderName7
            ElseIf idx = 7 Then
                lst = lstFolderName8
            End If
            lst.ClearItems()
            ' Collection indexes start at 1, and each entry's Name is what the user sees.
            For i = 1 To theMultis.Count
                lst.AddItem(theMultis(i).Name)
            Next
            theMultis = Nothing
            SetDirty()
        End If
        myMapiLib = Nothing
        myOlApp = Nothing
    End Sub

    ''' <summary>
    ''' Does the same single-folder replacement as cmdChooseFolder_Click, but for the across-folders
    ''' list, which has its own field and list box instead of a tab slot.
    ''' </summary>
    Private Sub cmdAcrossDuplicateFolders_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdAcrossDuplicateFolders.Click
        On Error GoTo bye
        Dim myOlApp As Outlook.Application = m_host.OutlookApplication
        Dim myOlNameSpace As Outlook.NameSpace
        Dim myOlFolder As Outlook.MAPIFolder
        Dim newFolderList As New Collection
        Dim folderObject As CFolder

        myOlNameSpace = myOlApp.GetNamespace("MAPI")
        myOlFolder = myOlNameSpace.PickFolder
        If myOlFolder IsNot Nothing Then
            lstAcrossFolderName.ClearItems()
            lstAcrossFolderName.AddItem(myOlFolder.Name)
            folderObject = New CFolder
            folderObject.Name = myOlFolder.Name
            folderObject.EntryId = myOlFolder.EntryID
            folderObject.StoreId = myOlFolder.StoreID
            newFolderList.Add(folderObject)
            folderObject = Nothing
            m_duplicatesAcrossFolderList = Nothing
            m_duplicatesAcrossFolderList = newFolderList
            SetDirty()
        End If

        ' Focus is handed back to the host whether or not a folder was chosen, since the Outlook
        ' picker took it away.
        m_host.SetFocus()
        newFolderList = Nothing
        myOlFolder = Nothing
        myOlNameSpace = Nothing
        myOlApp = Nothing
        Exit Sub

bye:
        YSUtil_MsgBox("Error occurred.  Reason: " & Err.Description, 0, "DupElim.cmdAcrossDuplicatesFolder_Click")
        Err.Clear()
    End Sub

    ''' <summary>
    ''' Multi-folder version of the across-folders picker. It works like cmdMultiFolders_Click but
    ''' reads and writes m_duplicatesAcrossFolderList.
    ''' </summary>
    Private Sub cmdAcrossMultiFolders_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdAcrossMultiFolders.Click
        Dim myOlApp As Outlook.Application = m_host.OutlookApplication
        Dim myRet As Boolean
        Dim myProperty As String
        Dim myMapiLib As New CExtendedMAPIProperties
        Dim theMultis As Collection
        Dim i As Integer

        myProperty = YSUtil_GetHelpForControl(m_langStrings, 111) ' "Specify the Source Folder(s)..."
        ' The across list is passed in, and on True it is read back to refresh
        ' lstAcrossFolderName.
        myRet = myMapiLib.PickOutlookFolders(myOlApp, True, m_duplicatesAcrossFolderList, myProperty)
        If myRet = True Then
            theMultis = m_duplicatesAcrossFolderList
            lstAcrossFolderName.ClearItems()
            For i = 1 To theMultis.Count
                lstAcrossFolderName.AddItem(theMultis(i).Name)
            Next
            theMultis = Nothing
            SetDirty()
        End If
        myMapiLib = Nothing
        myOlApp = Nothing
    End Sub

    ''' <summary>
    ''' Shared Click handler for the eight Move To buttons. It chooses the folder that duplicates
    ''' from the selected tab are moved to, instead of being deleted.
    ''' </summary>
    Private Sub cmdMoveTo_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdMoveTo1.Click, cmdMoveTo2.Click, cmdMoveTo3.Click, cmdMoveTo4.Click, cmdMoveTo5.Click, cmdMoveTo6.Click, cmdMoveTo7.Click, cmdMoveTo8.Click
        Dim idx As Integer = vsIndexTab1.SelectedIndex
        Dim txt As C1TextBox = Nothing
        Dim optMove As RadioButton = Nothing
        Dim optDelete As RadioButton = Nothing
        Dim btn As C1Button = Nothing

        ' All four controls are chosen from the tab index so the folder name, the move and delete
        ' options and the focus target belong to the same tab.
        If idx = 0 Then
            txt = txtMoveTo1
            optMove = optMove1
            optDelete = optDelete1
            btn = cmdMoveTo1
        ElseIf idx = 1 Then
            txt = txtMoveTo2
            optMove = optMove2
            optDelete = optDelete2
            btn = cmdMoveTo2
        ElseIf idx = 2 Then
            txt = txtMoveTo3
            optMove = optMove3
            optDelete = optDelete3
            btn = cmdMoveTo3
        ElseIf idx = 3 Then
            txt = txtMoveTo4
            optMove = optMove4
            optDelete = optDelete4
            btn = cmdMoveTo4
        ElseIf idx = 4 Then
            txt = txtMoveTo5
            optMove = optMove5
            optDelete = optDelete5
            btn = cmdMoveTo5
        ElseIf idx = 5 Then
            txt = txtMoveTo6
            optMove = optMove6
            optDelete = optDelete6
            btn = cmdMoveTo6
        ElseIf idx = 6 Then
            txt = txtMoveTo7
            optMove = optMove7
            optDelete = optDelete7
            btn = cmdMoveTo7
        ElseIf idx = 7 Then
            txt = txtMoveTo8
            optMove = optMove8
            optDelete = optDelete8
            btn = cmdMoveTo8
        End If
        Dim myOlApp As Outlook.Application = m_host.OutlookApplication
        Dim myOlNameSpace As Outlook.NameSpace
        Dim myOlFolder As Outlook.MAPIFolder
        Dim folderObject As CFolder
        Dim ans As MsgBoxResult

        myOlNameSpace = myOlApp.GetNamespace("MAPI")
        myOlFolder = myOlNameSpace.PickFolder
        ' If the picker is cancelled, the stored target and the options are left alone; only the
        ' focus step below still runs.
        If myOlFolder IsNot Nothing Then
            ' Each tab expects a target folder of its own item type: mail for tabs 0 and 7,
            ' contacts for 1, appointments for 2, tasks for 3, notes for 4, journal for 5 and
            ' posts for 6. A mismatch is only a warning: the dialog defaults to No, and Yes keeps
            ' the folder anyway.
            If idx = 0 Then
                If myOlFolder.DefaultItemType <> Outlook.OlItemType.olMailItem Then
                    ans = MsgBox(YSUtil_GetHelpForControl(m_langStrings, 84) & myOlFolder.Name & YSUtil_GetHelpForControl(m_langStrings, 86), MsgBoxStyle.MsgBoxSetForeground Or MsgBoxStyle.YesNo Or MsgBoxStyle.DefaultButton2 Or MsgBoxStyle.Question, YSUtil_GetHelpForControl(m_langStrings, 85))
                    ' Answering No exits before anything is stored, so the previous target folder
                    ' stays in effect.
                    If ans = vbNo Then
                        myOlFolder = Nothing
                        myOlNameSpace = Nothing
                        myOlApp = Nothing
                        Exit Sub
                    End If
                End If
            ElseIf idx = 1 Then
                If myOlFolder.DefaultItemType <> Outlook.OlItemType.olContactItem Then
                    ans = MsgBox(YSUtil_GetHelpForControl(m_langStrings, 84) & myOlFolder.Name & YSUtil_GetHelpForControl(m_langStrings, 87), MsgBoxStyle.MsgBoxSetForeground Or MsgBoxStyle.YesNo Or MsgBoxStyle.DefaultButton2 Or MsgBoxStyle.Question, YSUtil_GetHelpForControl(m_langStrings, 85))
                    If ans = vbNo Then
                        myOlFolder = Nothing
                        myOlNameSpace = Nothing
                        myOlApp = Nothing
                        Exit Sub
                    End If
                End If
            ElseIf idx = 2 Then
                If myOlFolder.DefaultItemType <> Outlook.OlItemType.olAppointmentItem Then
                    ans = MsgBox(YSUtil_GetHelpForControl(m_langStrings, 84) & myOlFolder.Name & YSUtil_GetHelpForControl(m_langStrings, 88), MsgBoxStyle.MsgBoxSetForeground Or MsgBoxStyle.YesNo Or MsgBoxStyle.DefaultButton2 Or MsgBoxStyle.Question, YSUtil_GetHelpForControl(m_langStrings, 85))
                    If ans = vbNo Then
                        myOlFolder = Nothing
                        myOlNameSpace = Nothing
                        myOlApp = Nothing
                        Exit Sub
                    End If
                End If
            ElseIf idx = 3 Then
                If myOlFolder.DefaultItemType <> Outlook.OlItemType.olTaskItem Then
                    ans = MsgBox(YSUtil_GetHelpForControl(m_langStrings, 84) & myOlFolder.Name & YSUtil_GetHelpForControl(m_langStrings, 127), MsgBoxStyle.MsgBoxSetForeground Or MsgBoxStyle.YesNo Or MsgBoxStyle.DefaultButton2 Or MsgBoxStyle.Question, YSUtil_GetHelpForControl(m_langStrings, 85))
                    If ans = vbNo Then
                        myOlFolder = Nothing
                        myOlNameSpace = Nothing
                        myOlApp = Nothing
                        Exit Sub
                    End If
                End If
            ElseIf idx = 4 Then
                If myOlFolder.DefaultItemType <> Outlook.OlItemType.olNoteItem Then
                    ans = MsgBox(YSUtil_GetHelpForControl(m_langStrings, 84) & myOlFolder.Name & YSUtil_GetHelpForControl(m_langStrings, 128), MsgBoxStyle.MsgBoxSetForeground Or MsgBoxStyle.YesNo Or MsgBoxStyle.DefaultButton2 Or MsgBoxStyle.Question, YSUtil_GetHelpForControl(m_langStrings, 85))
                    If ans = vbNo Then
                        myOlFolder = Nothing
                        myOlNameSpace = Nothing
                        myOlApp = Nothing
                        Exit Sub
                    End If
                End If
            ElseIf idx = 5 Then
                If myOlFolder.DefaultItemType <> Outlook.OlItemType.olJournalItem Then
                    ans = MsgBox(YSUtil_GetHelpForControl(m_langStrings, 84) & myOlFolder.Name & YSUtil_GetHelpForControl(m_langStrings, 129), MsgBoxStyle.MsgBoxSetForeground Or MsgBoxStyle.YesNo Or MsgBoxStyle.DefaultButton2 Or MsgBoxStyle.Question, YSUtil_GetHelpForControl(m_langStrings, 85))
                    If ans = vbNo Then
                        myOlFolder = Nothing
                        myOlNameSpace = Nothing
                        myOlApp = Nothing
                        Exit Sub
                    End If
                End If
            ElseIf idx = 6 Then
                If myOlFolder.DefaultItemType <> Outlook.OlItemType.olPostItem Then
                    ans = MsgBox(YSUtil_GetHelpForControl(m_langStrings, 84) & myOlFolder.Name & YSUtil_GetHelpForControl(m_langStrings, 130), MsgBoxStyle.MsgBoxSetForeground Or MsgBoxStyle.YesNo Or MsgBoxStyle.DefaultButton2 Or MsgBoxStyle.Question, YSUtil_GetHelpForControl(m_langStrings, 85))
                    If ans = vbNo Then
                        myOlFolder = Nothing
                        myOlNameSpace = Nothing
                        myOlApp = Nothing
                        Exit Sub
                    End If
                End If
            ElseIf idx = 7 Then
                If myOlFolder.DefaultItemType <> Outlook.OlItemType.olMailItem Then
                    ans = MsgBox(YSUtil_GetHelpForControl(m_langStrings, 84) & myOlFolder.Name & YSUtil_GetHelpForControl(m_langStrings, 131), MsgBoxStyle.MsgBoxSetForeground Or MsgBoxStyle.YesNo Or MsgBoxStyle.DefaultButton2 Or MsgBoxStyle.Question, YSUtil_GetHelpForControl(m_langStrings, 85))
                    If ans = vbNo Then
                        myOlFolder = Nothing
                        myOlNameSpace = Nothing
                        myOlApp = Nothing
                        Exit Sub
                    End If
                End If
            End If
            txt.Text = myOlFolder.Name
            folderObject = New CFolder
            folderObject.Name = myOlFolder.Name
            folderObject.EntryId = myOlFolder.EntryID
            folderObject.StoreId = myOlFolder.StoreID
            m_moveToFolderList(idx) = Nothing
            ' The target is kept as a CFolder (name, EntryID, StoreID) in the tab's slot of
            ' m_moveToFolderList, the same form used for the source folders.
            m_moveToFolderList(idx) = folderObject
            ' Choosing a target switches the tab to move mode, so the folder just picked is
            ' actually used rather than left beside a Delete option.
            optMove.Checked = True
            optDelete.Checked = False
            folderObject = Nothing
        End If
        ' Focus goes back to the tab's own Move To button after the Outlook dialog closes.
        btn.Focus()
        myOlFolder = Nothing
        myOlNameSpace = Nothing
        myOlApp = Nothing
    End Sub

    ''' <summary>
    ''' Removes trailing CR and LF characters, then trims spaces from both ends; CR or LF inside the
    ''' text are kept.
    ''' </summary>
    Private Function Strip(ByRef body As String) As String
        Dim i As Integer
        Dim ch As String
        Dim x As Integer

        If body <> "" Then
            x = Len(body)
            ' Scans backwards for the last character that is not CR or LF. For "abc" plus CRLF
            ' (length 5), positions 5 and 4 are skipped and the scan stops at 3, giving "abc".
            For i = x To 1 Step -1
                ch = Mid(body, i, 1)
                If ch <> vbCr And ch <> vbLf Then
                    Exit For
                Else
                End If
            Next
            ' If every character is CR or LF, the loop runs to the end and leaves i at 0, so Mid
            ' returns an empty string.
            Strip = Trim(Mid(body, 1, i))
        Else
            Strip = Trim(body)
        End If
    End Function

    ''' <summary>
    ''' Removes every CR, LF and space anywhere in the text, not only at the ends. For example, "A
    ''' B" plus CRLF plus "C" becomes "ABC".
    ''' </summary>
    Private Function StripCrLf(ByRef body As String) As String
        Dim aString As String

        aString = Trim(Replace(body, vbCr, ""))
        aString = Trim(Replace(aString, vbLf, ""))
        StripCrLf = Trim(Replace(aString, " ", ""))
    End Function

    ''' <summary>
    ''' Removes only parentheses, then trims the ends. "(555) 123-4567" becomes "555 123-4567", so
    ''' the inner space and the dash stay.
    ''' </summary>
    Private Function StripPunctuation(ByRef telephoneNumber As String) As String

        Dim aString As String

        aString = Replace(telephoneNumber, "(", "")
        aString = Replace(aString, ")", "")
        StripPunctuation = Trim(aString)

    End Function

#End Region

End Class
