' Removes duplicate Outlook items from one folder by sorting its Items collection on fields picked
' for the item kind, then comparing each item with its neighbour from the last pair back to the
' first. A per-kind helper judges each adjacent pair. A result of 1 counts as an elimination, and
' a result of 2 can lead to a yes/no prompt. MakeAcrossSortString builds the sort text for the
' cross-kind mode from the e-mail options, and EliminateDuplicates uses it. In demo mode a counter
' kept in a VB application setting stops work once it reaches 100 across runs. Progress goes to a
' per-kind label and progress bar and to report and log files.
Imports Microsoft.Office.Interop
Imports System.Reflection
Imports ElnetoShared.CYSUtil

Partial Public Class UC1
    Inherits System.Windows.Forms.UserControl
    Implements ElnetoInterfaceEngine.IModulePropAPI

    '**************************************************
    '**************************************************

    Private Function MakeAcrossSortString() As String
        ' Each property whose option in row m_emailIndex of m_options is the exact string "True"
        ' is added through SmartAppendSortField, and the order of these checks sets the sort
        ' precedence. With only subject and sender enabled, "[Subject]" goes in first and
        ' "[SenderName]" is appended to it. With no option set the result stays empty, which
        ' EliminateDuplicates reports to the user and answers with -1.
        Dim fldName As String
        Dim sFirst As String

        sFirst = ""
        If (m_options(m_emailIndex, m_emailOption_subject) = "True") Then
            fldName = "[Subject]"
            sFirst = SmartAppendSortField(sFirst, fldName)
        End If

        If (m_options(m_emailIndex, m_emailOption_receivedTime) = "True") Then
            fldName = "[ReceivedTime]"
            sFirst = SmartAppendSortField(sFirst, fldName)
        End If

        If (m_options(m_emailIndex, m_emailOption_senderName) = "True") Then
            fldName = "[SenderName]"
            sFirst = SmartAppendSortField(sFirst, fldName)
        End If

        If (m_options(m_emailIndex, m_emailOption_importance) = "True") Then
            fldName = "[Importance]"
            sFirst = SmartAppendSortField(sFirst, fldName)
        End If

        If (m_options(m_emailIndex, m_emailOption_sentTime) = "True") Then
            fldName = "[SentOn]"
            sFirst = SmartAppendSortField(sFirst, fldName)
        End If

        If (m_options(m_emailIndex, m_emailOption_recipientsName) = "True") Then
            fldName = "[To]"
            sFirst = SmartAppendSortField(sFirst, fldName)
        End If

        If (m_options(m_emailIndex, m_emailOption_body) = "True") Then
            fldName = "[Body]"
            sFirst = SmartAppendSortField(sFirst, fldName)
        End If

        Return sFirst
    End Function

    ''' <summary>
    ''' indexType picks the item kind: 0 e-mail, 1 contact, 2 appointment, 3 task, 4 note, 5
    ''' journal, 6 post, 7 across. moveToFolder is handed unchanged to each per-kind helper. The
    ''' return value is the count eliminated, -1 when no sort fields are chosen, and 0 when the
    ''' folder is Nothing, the demo limit is already reached, or an error happens before the count
    ''' is assigned.
    ''' </summary>
    Private Function EliminateDuplicates(ByRef indexType As Short, ByRef olFolder As Outlook.MAPIFolder, Optional ByRef moveToFolder As Outlook.MAPIFolder = Nothing) As Integer
        ' Any runtime error jumps to ehDup, which reports procSection as a checkpoint showing how
        ' far processing got.
        On Error GoTo ehDup

        Dim nRet As Integer
        Dim cnt As Integer
        Dim i As Integer
        Dim oItems As Outlook.Items
        Dim folderCount As Integer
        Dim vTest As Object
        Dim vCurrIndex As Object
        Dim vPrevIndex As Object
        Dim numSortFields As Integer
        Dim numEliminated As Integer
        Dim cntEliminated As Integer
        Dim procSection As Integer
        Dim retVal As MsgBoxResult
        Dim strSort As String
        Dim strMsg As String
        Dim iEng As ElnetoInterfaceEngine.IEngineAPI
        Dim localizedFolderName As C1.Win.C1SuperTooltip.C1SuperLabel = Nothing
        Dim progBar As ProgressBar = Nothing
        Dim isInDemo As Boolean

        ' procSection is only a progress marker for error messages and is reassigned at each
        ' stage.
        procSection = 2
        vCurrIndex = Nothing
        iEng = m_host.engine

        ' Demo mode holds only when the engine answers with exactly "yes".
        If iEng.YSSendMessageToModule("engine", "isInDemo") = "yes" Then
            isInDemo = True
        Else
            isInDemo = False
        End If
        iEng = Nothing

        If isInDemo Then
            ' The demo count lives under the setting key "WindowPositionSetting". At 100 or more,
            ' the code skips all work and goes to Hell, which saves the count unchanged and
            ' returns 0.
            m_demoCount = GetSetting(YSUtil_GetAppTitle(), YSUtil_GetAppTitle(), "WindowPositionSetting", "0")
            If m_demoCount >= 100 Then
                Dim verFull As String = YSUtil_GetHelpForControl(m_langStrings, 99) & 100 & _
                                        YSUtil_GetHelpForControl(m_langStrings, 100)
                MsgBox(verFull, MsgBoxStyle.OkOnly, _
                       YSUtil_GetHelpForControl(m_langStrings, 101))
                GoTo Hell
            End If
        End If

        Cursor.Current = Cursors.WaitCursor

        nRet = 0

        ' With a Nothing folder every step is skipped and control falls through to Hell, which
        ' returns 0.
        If (Not (olFolder) Is Nothing) Then
            ' The loop bound is fixed at this count taken before sorting, while the progress bar
            ' range uses oItems.Count.
            folderCount = olFolder.Items.Count
            cnt = folderCount
            WriteToReport("Eliminate Duplicates Report.txt", "*** Starting Duplicate Eliminator ***", False)
            WriteToReport("Eliminate Duplicates Report.txt", "Starting at " & Now(), True)
            WriteToLog("PrepareItems", "Folder name: " & olFolder.Name)
            WriteToLog("PrepareItems", "Count of items To compare: " & CStr(folderCount))
            WriteToLog("PrepareItems", "Stop at max duplicates: " & CStr(m_maxDuplicates))
            WriteToLog("PrepareItems", "Compare times within: " & CStr(m_compareWithinSeconds))
            ' The sort is applied to this held collection, and the index-based loop reads items
            ' from the same object, so both must use oItems.
            oItems = olFolder.Items
            procSection = 4

            strSort = ""
            Call WriteToLog("EliminateDuplicates", "A) Items.Count: " & CStr(oItems.Count))
            ' Each kind selects its own sort builder together with its own label and progress bar.
            If indexType = 0 Then
                strSort = MakeEmailSortString()
                localizedFolderName = lblFolderName1
                progBar = ProgressBar1
            ElseIf indexType = 1 Then
                strSort = MakeContactSortString()
                localizedFolderName = lblFolderName2
                progBar = ProgressBar2
            ElseIf indexType = 2 Then
                strSort = MakeApptSortString()
                localizedFolderName = lblFolderName3
                progBar = ProgressBar3
            ElseIf indexType = 3 Then
                strSort = MakeTaskSortString()
                localizedFolderName = lblFolderName4
                progBar = ProgressBar4

            ElseIf indexType = 4 Then
                strSort = MakeNoteSortString()
                localizedFolderName = lblFolderName5
                progBar = ProgressBar5

            ElseIf indexType = 5 Then
                strSort = MakeJournalSortString()
                localizedFolderName = lblFolderName6
                progBar = ProgressBar6

            ElseIf indexType = 6 Then
                strSort = MakePostSortString()
                localizedFolderName = lblFolderName7
                progBar = ProgressBar7

            ElseIf indexType = 7 Then
                strSort = MakeAcrossSortString()
                localizedFolderName = lblFolderName8
                progBar = ProgressBar8

            End If
            ' An empty sort string also results when indexType is outside 0 to 7. Returning here
            ' keeps localizedFolderName and progBar, which are still Nothing, from being used.
            If (strSort = "") Then
                MsgBox(YSUtil_GetHelpForControl(m_langStrings, 107) & vbCrLf & YSUtil_GetHelpForControl(m_langStrings, 108), MsgBoxStyle.OkOnly, YSUtil_GetHelpForControl(m_langStrings, 104))
                nRet = -1

                Cursor.Current = Cursors.Default
                Return nRet
            End If
            procSection = 600
            ' For contacts the built string only has to be non-empty, because a fixed three-field
            ' key replaces it. For e-mail and across, the user's fields are used only when the
            ' Outlook version string starts with "12". A version such as "16.0" falls back to
            ' Subject then SenderName.
            If indexType = 1 Then
                strSort = "[FileAs], [CompanyName], [FullName]"
                ' Missing.Value leaves out the optional Descending argument, so the sort is
                ' ascending.
                oItems.Sort(strSort, Reflection.Missing.Value)
            ElseIf indexType = 0 Or indexType = 7 Then
                Dim olVersion As String
                olVersion = olFolder.Application.Version
                If olVersion.StartsWith("12") Then
                    WriteToLog("EliminateDuplicates", "Sort before: " & strSort)
                    oItems.Sort(strSort, Reflection.Missing.Value)
                Else
                    strSort = "[Subject], [SenderName]"
                    WriteToLog("EliminateDuplicates", "Sort before: " & strSort)
                    oItems.Sort(strSort, Reflection.Missing.Value)
                End If
            Else
                oItems.Sort(strSort, Reflection.Missing.Value)
            End If
            procSection = 602
            WriteToLog("EliminateDuplicates", "Items.Count: " & CStr(oItems.Count))
            cntEliminated = 0
            procSection = 800
            ' With fewer than two items there is no adjacent pair to compare.
            If (oItems.Count > 1) Then
                procSection = 802

                localizedFolderName.Text = olFolder.Name
                progBar.Maximum = oItems.Count
                progBar.Minimum = 1
                Dim frm As Form = Me.ParentForm
                ' Walking downward means that if a helper removes the item at index i, the indexes
                ' still to be visited, all below i, do not shift.
                For i = folderCount To 2 Step -1
                    procSection = 10
                    ' With 10 items the value goes from 1 at i = 10 up to 9 at i = 2.
                    progBar.Value = progBar.Maximum - i + 1

                    ' Refreshing the parent form lets the progress bar repaint during this long
                    ' synchronous loop.
                    frm.Refresh()

                    procSection = 12
                    ' Outlook Items indexes start at 1, so i - 1 and i are neighbours in sort
                    ' order.
                    vPrevIndex = oItems.Item(i - 1)
                    procSection = 14
                    vCurrIndex = oItems.Item(i)
                    procSection = 15
                    vTest = Nothing

                    If (Not vPrevIndex Is Nothing) Then
                        WriteToLog("EliminateDuplicates", "Considering item: " & vPrevIndex.Subject)
                    End If

                    procSection = 16
                    numEliminated = 0
                    ' Kinds 0 and 7 both use the e-mail helper, and its last argument is True only
                    ' for 7.
                    If indexType = 0 Or indexType = 7 Then
                        If indexType = 7 Then
                            numEliminated = EmailEliminateDuplicate(vPrevIndex, vCurrIndex, isInDemo, moveToFolder, True)
                        Else
                            numEliminated = EmailEliminateDuplicate(vPrevIndex, vCurrIndex, isInDemo, moveToFolder, False)
                        End If
                    ElseIf indexType = 1 Then
                        numEliminated = ContactEliminateDuplicate(vPrevIndex, vCurrIndex, isInDemo, moveToFolder)
                        If numEliminated = 0 Then
                            If Not vTest Is Nothing Then
                                numEliminated = ContactEliminateDuplicate(vPrevIndex, vTest, isInDemo, moveToFolder)
                            End If
                        End If
                    ElseIf indexType = 2 Then
                        numEliminated = AppointmentEliminateDuplicate(vPrevIndex, vCurrIndex, isInDemo, moveToFolder)
                    ElseIf indexType = 3 Then
                        numEliminated = TaskEliminateDuplicate(vPrevIndex, vCurrIndex, isInDemo, moveToFolder)
                    ElseIf indexType = 6 Then
                        numEliminated = PostEliminateDuplicate(vPrevIndex, vCurrIndex, isInDemo, moveToFolder, False)
                    ElseIf indexType = 5 Then
                        numEliminated = JournalEliminateDuplicate(vPrevIndex, vCurrIndex, isInDemo, moveToFolder)
                    ElseIf indexType = 4 Then
                        numEliminated = NoteEliminateDuplicate(vPrevIndex, vCurrIndex, isInDemo, moveToFolder)
                    ElseIf indexType = 7 Then
                        numEliminated = AcrossEliminateDuplicate(vPrevIndex, vCurrIndex, isInDemo, moveToFolder)
                    End If
                    ' ReportItems are only noted in the report file and do not change any count.
                    If (TypeName(vPrevIndex) = "ReportItem") Then
                        WriteToReport("Eliminate Duplicates Report.txt", "Report Item   Subject: " & vPrevIndex.Subject, True)
                        WriteToReport("Eliminate Duplicates Report.txt", "We do not handle items of type " & TypeName(vPrevIndex), True)
                    End If

                    ' A result of 1 counts an elimination. The loop stops when the count reaches
                    ' m_maxDuplicates, when the trial limit flag is set, or when the demo count
                    ' reaches 100. For example, with m_maxDuplicates at 5 it stops right after the
                    ' fifth elimination.
                    If numEliminated = 1 Then
                        cntEliminated = cntEliminated + 1
                        If cntEliminated >= m_maxDuplicates Then
                            Exit For
                        ElseIf m_isInTrial = True AndAlso m_trialLimitReached = True Then
                            Exit For
                        Else
                            If isInDemo = True Then
                                m_demoCount = m_demoCount + 1
                                If m_demoCount >= 100 Then
                                    Dim verFull As String = YSUtil_GetHelpForControl(m_langStrings, 99) & 100 & _
                                                            YSUtil_GetHelpForControl(m_langStrings, 100)
                                    MsgBox(verFull, MsgBoxStyle.OkOnly, _
                                           YSUtil_GetHelpForControl(m_langStrings, 101))
                                    Exit For
                                End If
                            End If
                        End If
                    ElseIf numEliminated = 2 Then
                        ' A result of 2 is counted here, and the mod 5 test picks the 1st, 6th,
                        ' 11th and later such results. At those points, a nonzero
                        ' m_everyOccurrence shows the yes/no form, and answering No ends the loop.
                        numSortFields = numSortFields + 1
                        Dim mod5 As Integer
                        mod5 = numSortFields Mod 5
                        If mod5 = 1 Then
                            If (m_everyOccurrence <> 0) Then
                                Cursor.Current = Cursors.Default
                                Dim frm1 As New frmYesNo
                                retVal = frm1.ShowDialog()
                                frm1.Dispose()
                                frm1 = Nothing

                                ' DialogResult.No and MsgBoxResult.No share the value 7, so this
                                ' comparison matches the form's No answer.
                                If (retVal = MsgBoxResult.No) Then
                                    Exit For
                                End If
                                Cursor.Current = Cursors.WaitCursor
                            End If
                        End If
                    End If

                    procSection = 26
                    ' The items of this pass go to YSUtil_DestroyComObject and the variables are
                    ' cleared, so no reference from one pair carries into the next.
                    YSUtil_DestroyComObject(vTest)
                    YSUtil_DestroyComObject(vCurrIndex)
                    YSUtil_DestroyComObject(vPrevIndex)
                    vTest = Nothing
                    vCurrIndex = Nothing
                    vPrevIndex = Nothing
                Next
            End If
        End If

' Hell is reached after normal completion, after an early exit from the loop, after the demo limit
' check at the start, or when the folder is missing. The count is saved on every one of these
' paths.
Hell:
        SaveSetting(YSUtil_GetAppTitle(), YSUtil_GetAppTitle(), "WindowPositionSetting", CStr(m_demoCount))
        YSUtil_DestroyComObject(vPrevIndex)
        YSUtil_DestroyComObject(vCurrIndex)

        ' The error state is cleared and the handler re-armed, so a failure during cleanup still
        ' goes to ehDup.
        Err.Clear()
        On Error GoTo ehDup

        procSection = 28
        ' progBar is still Nothing when the demo limit or a missing folder skipped the loop.
        If Not progBar Is Nothing Then progBar.Value = progBar.Minimum

        ' Only eliminations counted with a helper result of 1 reach the caller.
        nRet = cntEliminated
        Call WriteToLog("PrepareItems", "Eliminated Count: " & CStr(cntEliminated) & " items have been eliminated")

        Cursor.Current = Cursors.Default
        Return nRet

' nRet is still 0 here unless the failure came after it was set to the elimination count.
ehDup:

        Cursor.Current = Cursors.Default
        ' The message includes the subject of the current item if it exists, otherwise the
        ' previous one, otherwise only the types and the checkpoint.
        If (Not (vCurrIndex) Is Nothing) Then
            strMsg = "Error processing types " & TypeName(vCurrIndex) & " and " & TypeName(vPrevIndex) & _
                     " at line " & CStr(procSection) & ".  Reason: " & Err.Description & _
                     vbCrLf & "Subject: " & vCurrIndex.Subject
            YSUtil_MsgBox(strMsg, 0, Globals.m_section & ".EliminateDuplicates")
        ElseIf (Not (vPrevIndex) Is Nothing) Then
            strMsg = "Error processing types " & TypeName(vCurrIndex) & " and " & TypeName(vPrevIndex) & _
                     ".  Reason: " & Err.Description & " LastLineNumber: " & CStr(procSection) & _
                     vbCrLf & "Subject: " & vPrevIndex.Subject
            YSUtil_MsgBox(strMsg, 0, Globals.m_section & ".EliminateDuplicates")
        Else
            strMsg = "Error processing types " & TypeName(vCurrIndex) & " and " & TypeName(vPrevIndex) & _
                     ".  Reason: " & Err.Description & " LastLineNumber: " & CStr(procSection)
            YSUtil_MsgBox(strMsg, 0, Globals.m_section & ".EliminateDuplicates")
        End If

        ' Clearing Err means the caller sees no pending error after the message has been shown.
        Err.Clear()

        Return nRet
    End Function


End Class
