' Detects duplicate Outlook tasks and notes by comparing two late-bound items field by field and
' deletes the second item when every enabled field matches. Which fields take part comes from
' m_options, indexed by item type and field, where only the exact string "True" enables a check.
' Both functions return 0 when the items differ or are of the wrong type, 1 after deleting the
' duplicate (or moving it when moveToFolder is given), and 2 when an error occurs. Option Strict
' Off allows the Object parameters to be read as task and note properties at run time.
Option Strict Off
Option Explicit On

Imports Outlook = Microsoft.Office.Interop.Outlook
Imports ElnetoShared

Partial Public Class UC1
    Inherits System.Windows.Forms.UserControl

#Region "Signatures"

    ''' <summary>
    ''' Returns 0, 1 or 2 as above. On success the caller's duplicatedItem variable is cleared,
    ''' because it is passed ByRef.
    ''' </summary>
    Private Function TaskEliminateDuplicate(ByRef item As Object, ByRef duplicatedItem As Object, ByRef inDemo As Boolean, Optional ByRef moveToFolder As Outlook.MAPIFolder = Nothing) As Integer

        TaskEliminateDuplicate = 0

        On Error GoTo TaskEliminateDuplicate_Error

        Dim lastLineNumber As Integer

        ' Both items must report TypeName "TaskItem". Any other pair is only logged and returns 0,
        ' leaving both items untouched.
        If TypeName(item) = "TaskItem" And TypeName(duplicatedItem) = "TaskItem" Then

            WriteToLog("CompareTasks", "Comparing tasks: " & vbCrLf & _
               "Due Date: " & duplicatedItem.DueDate & " Subject: " & duplicatedItem.Subject & vbCrLf & _
               "Due Date: " & item.DueDate & " Subject: " & item.Subject)

            ' result starts True and each later block runs only while it is still True. The first
            ' enabled field that differs ends the comparison, so only that difference is logged.
            ' If no option is "True", nothing is compared and any two tasks count as duplicates.
            Dim result As Boolean = True

            If result Then
                ' lastLineNumber is a progress marker, not a source position. The error handler
                ' reports it so a failure can be traced to the comparison that was running.
                lastLineNumber = 12
                If m_options(m_tasksIndex, m_taskOption_subject) = "True" Then
                    If item.Subject <> duplicatedItem.Subject Then
                        result = False
                        WriteToLog("CompareTasks", "Subjects are different")
                    End If
                End If
            End If

            If result Then
                lastLineNumber = 14
                If m_options(m_tasksIndex, m_taskOption_dueDate) = "True" Then
                    ' Due dates must match exactly, unlike start dates below, which allow a
                    ' tolerance.
                    If item.DueDate <> duplicatedItem.DueDate Then
                        result = False
                        WriteToLog("CompareTasks", "DueDates are different: " & item.DueDate & "; " & duplicatedItem.DueDate)
                    End If
                End If
            End If

            If result Then
                lastLineNumber = 16
                If m_options(m_tasksIndex, m_taskOption_startDate) = "True" Then
                    ' The start-date check allows a tolerance. For example, 09:00:00 against
                    ' 09:00:45 gives 45 seconds, which passes if m_compareWithinSeconds is 45 or
                    ' more. A gap too large for Integer (about 68 years) makes CInt raise an
                    ' overflow, which the handler turns into a return of 2.
                    Dim secondsDifference As Integer = CInt(Math.Abs(DateDiff(DateInterval.Second, CDate(item.StartDate), CDate(duplicatedItem.StartDate))))
                    If secondsDifference > m_compareWithinSeconds Then
                        result = False
                        WriteToLog("CompareTasks", "StartDates are different: " & item.StartDate & "; " & duplicatedItem.StartDate)
                    End If
                End If
            End If

            If result Then
                lastLineNumber = 18
                If m_options(m_tasksIndex, m_taskOption_status) = "True" Then
                    If item.Status <> duplicatedItem.Status Then
                        result = False
                        WriteToLog("CompareTasks", "Statuses are different")
                    End If
                End If
            End If

            If result Then
                lastLineNumber = 20
                If m_options(m_tasksIndex, m_taskOption_importance) = "True" Then
                    If item.Importance <> duplicatedItem.Importance Then
                        result = False
                        WriteToLog("CompareTasks", "Importance are different")
                    End If
                End If
            End If

            If result Then
                lastLineNumber = 22
                If m_options(m_tasksIndex, m_taskOption_percentComplete) = "True" Then
                    If item.PercentComplete <> duplicatedItem.PercentComplete Then
                        result = False
                        WriteToLog("CompareTasks", "PercentCompletes are different")
                    End If
                End If
            End If

            If result Then
                lastLineNumber = 24
                If m_options(m_tasksIndex, m_taskOption_owner) = "True" Then
                    If item.Owner <> duplicatedItem.Owner Then
                        result = False
                        WriteToLog("CompareTasks", "Owners are different")
                    End If
                End If
            End If

            If result Then
                lastLineNumber = 26
                If m_options(m_tasksIndex, m_taskOption_body) = "True" Then
                    lastLineNumber = 182
                    ' Both bodies go through the same Strip call before the comparison. Markers
                    ' 182 to 189 show whether reading or stripping a body was the step that
                    ' failed.
                    Dim body1 As String = item.body
                    lastLineNumber = 184
                    body1 = Strip(body1)
                    lastLineNumber = 186
                    Dim body2 As String = duplicatedItem.body
                    lastLineNumber = 188
                    body2 = Strip(body2)
                    lastLineNumber = 189
                    If body1 <> body2 Then
                        result = False
                        WriteToLog("CompareTasks", "Bodies are different")
                    End If
                End If
            End If

            lastLineNumber = 28
            ' Deletion happens only after every enabled check has passed. Setting the ByRef
            ' argument to Nothing stops the caller from using the removed item.
            If result Then
                DeleteItem(duplicatedItem, moveToFolder)
                duplicatedItem = Nothing
                TaskEliminateDuplicate = 1
                Exit Function
            End If
        Else
            WriteToLog("CompareTask", "Incorrect types passed in: " & TypeName(item) & " and " & TypeName(duplicatedItem))
        End If

        Exit Function

TaskEliminateDuplicate_Error:

        ' The handler resets the cursor to the default before the message box appears.
        System.Windows.Forms.Cursor.Current = Cursors.Default

        ' The marker is still 0 only if the failure happened before the first check, for example
        ' while the log line was reading DueDate or Subject. That branch leaves the subject out of
        ' the message. The other branches add item.Subject.
        If lastLineNumber < 10 Then
            YSUtil_MsgBox("Error processing types " & TypeName(duplicatedItem) & " and " & TypeName(item) & ".  Reason: " & Err.Description & " LastLineNumber: " & lastLineNumber, MsgBoxStyle.OkOnly, Globals.m_section & ".TaskEliminateDuplicate")
        ElseIf lastLineNumber < 11 Then
            YSUtil_MsgBox("Error processing types " & TypeName(duplicatedItem) & " and " & TypeName(item) & ".  Reason: " & Err.Description & " LastLineNumber: " & lastLineNumber & vbCrLf & "Subject: " & item.Subject, MsgBoxStyle.OkOnly, Globals.m_section & ".TaskEliminateDuplicate")
        Else
            YSUtil_MsgBox("Error processing types " & TypeName(duplicatedItem) & " and " & TypeName(item) & ".  Reason: " & Err.Description & " LastLineNumber: " & lastLineNumber & vbCrLf & "Subject: " & item.Subject, MsgBoxStyle.OkOnly, Globals.m_section & ".TaskEliminateDuplicate")
        End If
        ' A data-error note is appended to the report file so the failure shows up in the run's
        ' report as well as in the message box.
        WriteToReport("Eliminate Duplicates Report.txt", "Data error occurred.  Run the 'Inbox Repair Tool' (see Outlook Help for how to run it).", True)
        ' Err is cleared after the return value is set to 2, so the caller sees only the return
        ' code.
        TaskEliminateDuplicate = 2
        Err.Clear()

    End Function

    ''' <summary>
    ''' Same flow and return codes as TaskEliminateDuplicate, but for items whose TypeName is
    ''' "NoteItem". Only subject, color and body can be compared.
    ''' </summary>
    Private Function NoteEliminateDuplicate(ByRef item As Object, ByRef duplicatedItem As Object, ByRef inDemo As Boolean, Optional ByRef moveToFolder As Outlook.MAPIFolder = Nothing) As Integer

        NoteEliminateDuplicate = 0

        On Error GoTo NoteEliminateDuplicate_Error

        Dim lastLineNumber As Integer

        If TypeName(item) = "NoteItem" And TypeName(duplicatedItem) = "NoteItem" Then

            WriteToLog("CompareNotes", "Comparing Notes: " & vbCrLf & _
             "Subject: " & duplicatedItem.Subject & vbCrLf & _
             "Subject: " & item.Subject)

            ' As with tasks, the first differing enabled field stops the comparison. With every
            ' note option off, any two notes are treated as duplicates.
            Dim result As Boolean = True

            If result Then
                lastLineNumber = 12
                If m_options(m_notesIndex, m_noteOption_subject) = "True" Then
                    If item.Subject <> duplicatedItem.Subject Then
                        result = False
                        WriteToLog("CompareNotes", "Subjects are different")
                    End If
                End If
            End If
            If result Then
                ' The color check reuses marker 12 from the subject check, so an error report
                ' cannot tell these two comparisons apart.
                lastLineNumber = 12
                If m_options(m_notesIndex, m_noteOption_color) = "True" Then
                    If item.Color <> duplicatedItem.Color Then
                        result = False
                        WriteToLog("CompareNotes", "Colors are different")
                    End If
                End If
            End If

            If result Then
                lastLineNumber = 26
                ' Note bodies are stripped with the same Strip routine and progress markers as
                ' task bodies.
                If m_options(m_notesIndex, m_noteOption_body) = "True" Then
                    lastLineNumber = 182
                    Dim body1 As String = item.body
                    lastLineNumber = 184
                    body1 = Strip(body1)
                    lastLineNumber = 186
                    Dim body2 As String = duplicatedItem.body
                    lastLineNumber = 188
                    body2 = Strip(body2)
                    lastLineNumber = 189
                    If body1 <> body2 Then
                        result = False
                        WriteToLog("CompareNotes", "Bodies are different")
                    End If
                End If
            End If

            lastLineNumber = 28
            ' On a match the duplicate note is deleted or moved through DeleteItem, and the
            ' caller's reference is cleared.
            If result Then
                DeleteItem(duplicatedItem, moveToFolder)
                duplicatedItem = Nothing
                NoteEliminateDuplicate = 1
                Exit Function
            End If
        Else
            WriteToLog("CompareNote", "Incorrect types passed in: " & TypeName(item) & " and " & TypeName(duplicatedItem))
        End If

        Exit Function

NoteEliminateDuplicate_Error:

        ' The note handler matches the task handler: it resets the cursor, shows a message that
        ' includes the subject when the marker is 10 or more, writes the report entry, returns 2
        ' and clears Err.
        System.Windows.Forms.Cursor.Current = Cursors.Default

        If lastLineNumber < 10 Then
            YSUtil_MsgBox("Error processing types " & TypeName(duplicatedItem) & " and " & TypeName(item) & ".  Reason: " & Err.Description & " LastLineNumber: " & lastLineNumber, MsgBoxStyle.OkOnly, Globals.m_section & ".NoteEliminateDuplicate")
        ElseIf lastLineNumber < 11 Then
            YSUtil_MsgBox("Error processing types " & TypeName(duplicatedItem) & " and " & TypeName(item) & ".  Reason: " & Err.Description & " LastLineNumber: " & lastLineNumber & vbCrLf & "Subject: " & item.Subject, MsgBoxStyle.OkOnly, Globals.m_section & ".NoteEliminateDuplicate")
        Else
            YSUtil_MsgBox("Error processing types " & TypeName(duplicatedItem) & " and " & TypeName(item) & ".  Reason: " & Err.Description & " LastLineNumber: " & lastLineNumber & vbCrLf & "Subject: " & item.Subject, MsgBoxStyle.OkOnly, Globals.m_section & ".NoteEliminateDuplicate")
        End If
        WriteToReport("Eliminate Duplicates Report.txt", "Data error occurred.  Run the 'Inbox Repair Tool' (see Outlook Help for how to run it).", True)
        NoteEliminateDuplicate = 2
        Err.Clear()

    End Function

#End Region

    End Class
