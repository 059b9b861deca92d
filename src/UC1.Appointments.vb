' Compares two Outlook appointment items and hands the second one to DeleteItem when every
' comparison enabled in m_options finds them equal. The checks run in a fixed order: subject,
' start, end, recurrence, required attendees, location, body and categories. Each check runs only
' while the earlier ones have passed, so the first mismatch stops the rest. LastLineNumber records
' how far the comparison got, and the error handler uses it to choose how much detail to show. The
' caller reads the result: 1 means the duplicate was passed on for deletion, 2 means an error was
' handled, and otherwise the Integer default of 0 is returned.
#Region "Imports"

Imports VB = Microsoft.VisualBasic
Imports System.Text.RegularExpressions
Imports Microsoft.Office.Interop
Imports ElnetoShared
Imports ElnetoShared.CYSUtil

#End Region

Partial Public Class UC1
    Inherits System.Windows.Forms.UserControl
    Implements ElnetoInterfaceEngine.IModulePropAPI

#Region "Declarations"

#End Region

#Region "Appointments"

    ''' <summary>
    ''' Both items are late-bound Objects, so properties such as Start, Location and body are
    ''' resolved at run time, and any COM failure goes to the active error handler. moveToFolder is
    ''' only forwarded to DeleteItem.
    ''' </summary>
    Private Function AppointmentEliminateDuplicate(ByRef item As Object, ByRef duplicatedItem As Object, ByRef inDemo As Boolean, Optional ByRef moveToFolder As Microsoft.Office.Interop.Outlook.MAPIFolder = Nothing) As Integer

        Dim DeleteDuplicateItem As Boolean
        ' A progress marker, not a source line number. The values do not rise in check order:
        ' location sets 26 before body sets 18, and 24 is reused. The handler only tests for at
        ' least 11, at least 14, and exactly 26.
        Dim LastLineNumber As Integer
        Dim BodyItem As String
        Dim BodyDuplicatedItem As String
        Dim secondsDifference As Integer
        Dim logEntry As String


        ' Until this is overridden below, any late-bound or conversion error jumps to ErrorHandler
        ' and returns 2.
        On Error GoTo ErrorHandler

        If TypeName(item) = "AppointmentItem" And TypeName(duplicatedItem) = "AppointmentItem" Then

            ' Built in advance but written only when a check fails. The subject check clears the
            ' flag without writing to the log.
            logEntry = "Comparing appointments: " & vbNewLine & "Start Time: " & duplicatedItem.Start & " Subject: " & duplicatedItem.Subject & vbNewLine & "Start Time: " & item.Start & " Subject: " & item.Subject
            ' Starts as True and can only be cleared. A check that is switched off leaves it
            ' unchanged, so with every option off any two appointments count as duplicates.
            DeleteDuplicateItem = True

            'Are subject lines the same?
            If DeleteDuplicateItem Then
                LastLineNumber = 11
                ' Options are stored as strings and are compared to the literal "True".
                If m_options(m_appointmentsIndex, m_apptOption_subject) = "True" Then ' subject check
                    If item.Subject <> duplicatedItem.Subject Then DeleteDuplicateItem = False
                End If
            End If

            'Do start times match?
            If DeleteDuplicateItem Then
                LastLineNumber = 14
                If m_options(m_appointmentsIndex, m_apptOption_start) = "True" Then 'start times
                    ' Here only, errors do not abort. If CDate cannot convert either Start, the
                    ' Err test below skips the comparison, so the pair still counts as matching on
                    ' start time.
                    On Error Resume Next
                    secondsDifference = 0
                    ' Example: starts of 10:00:00 and 10:00:45 give 45 seconds. With
                    ' m_compareWithinSeconds = 60 they match; with 30 they differ. Math.Abs makes
                    ' the order of the two items irrelevant.
                    secondsDifference = Math.Abs(DateDiff(DateInterval.Second, CDate(item.Start), CDate(duplicatedItem.Start)))

                    If Err.Number Then
                        Err.Clear()
                    Else
                        If secondsDifference > m_compareWithinSeconds Then
                            DeleteDuplicateItem = False
                            WriteToLog("CompareAppointments", logEntry)
                            WriteToLog("CompareAppointments", "Start times are different: " & item.Start & "; " & duplicatedItem.Start)
                        End If
                    End If

                    ' Restores normal handling, so a conversion failure in the end-time check goes
                    ' to ErrorHandler instead of being ignored.
                    On Error GoTo ErrorHandler
                End If
            End If

            'Do end times match?
            If DeleteDuplicateItem Then
                LastLineNumber = 16
                If m_options(m_appointmentsIndex, m_apptOption_end) = "True" Then 'end times
                    secondsDifference = Math.Abs(DateDiff(DateInterval.Second, CDate(item.End), CDate(duplicatedItem.End)))
                    If secondsDifference > m_compareWithinSeconds Then
                        DeleteDuplicateItem = False
                        WriteToLog("CompareAppointments", logEntry)
                        WriteToLog("CompareAppointments", "End times are different: " & item.End & "; " & duplicatedItem.End)
                    End If
                End If
            End If


            'do the recurrences match?
            If DeleteDuplicateItem Then
                LastLineNumber = 22
                If m_options(m_appointmentsIndex, m_apptOption_recurrenceState) = "True" Then 'recurrence
                    If item.RecurrenceState <> duplicatedItem.RecurrenceState Then
                        DeleteDuplicateItem = False
                        WriteToLog("CompareAppointments", logEntry)
                        WriteToLog("CompareAppointments", "Recurrence states are different")
                    End If
                End If
            End If

            'do the required attendees match?
            If DeleteDuplicateItem Then
                LastLineNumber = 24
                If m_options(m_appointmentsIndex, m_apptOption_requiredAttendees) = "True" Then 'Required Attendees
                    If item.RequiredAttendees <> duplicatedItem.RequiredAttendees Then
                        DeleteDuplicateItem = False
                        WriteToLog("CompareAppointments", logEntry)
                        WriteToLog("CompareAppointments", "Required attendees are different")
                    End If
                End If
            End If

            'do the locations match?
            If DeleteDuplicateItem Then
                LastLineNumber = 26
                If m_options(m_appointmentsIndex, m_apptOption_location) = "True" Then 'ApptLocation
                    Dim itemloc As String
                    Dim dupeloc As String

                    ' Parentheses and square brackets are removed from both locations, so "(Room
                    ' 5)" and "Room 5" compare as equal. All other characters still have to match.
                    itemloc = VB.Replace(item.Location, "(", "")
                    itemloc = VB.Replace(itemloc, ")", "")
                    itemloc = VB.Replace(itemloc, "[", "")
                    itemloc = VB.Replace(itemloc, "]", "")

                    dupeloc = VB.Replace(duplicatedItem.Location, "(", "")
                    dupeloc = VB.Replace(dupeloc, ")", "")
                    dupeloc = VB.Replace(dupeloc, "[", "")
                    dupeloc = VB.Replace(dupeloc, "]", "")

                    If itemloc <> dupeloc Then
                        DeleteDuplicateItem = False
                        WriteToLog("CompareAppointments", logEntry)
                        WriteToLog("CompareAppointments", "Locations are different")
                    End If
                End If
            End If

            'do the bodies match?
            If DeleteDuplicateItem Then
                LastLineNumber = 18
                If m_options(m_appointmentsIndex, m_apptOption_body) = "True" Then 'body text
                    ' These finer markers (182 to 189) fall into the handler's "14 or more"
                    ' branch, so the message shows the exact step of the body read or Strip that
                    ' failed, along with the subject and start.
                    LastLineNumber = 182
                    BodyItem = item.body
                    LastLineNumber = 184
                    ' Both bodies go through the same Strip call, so they are compared in the same
                    ' normalized form and not as raw text.
                    BodyItem = Strip(BodyItem)
                    LastLineNumber = 186
                    BodyDuplicatedItem = duplicatedItem.body
                    LastLineNumber = 188
                    BodyDuplicatedItem = Strip(BodyDuplicatedItem)
                    LastLineNumber = 189
                    If BodyItem <> BodyDuplicatedItem Then
                        DeleteDuplicateItem = False
                        WriteToLog("CompareAppointments", logEntry)
                        WriteToLog("CompareAppointments", "Appointment bodies are different")
                    End If
                End If
            End If

            'do the categories match?
            If DeleteDuplicateItem Then
                LastLineNumber = 20
                If m_options(m_appointmentsIndex, m_apptOption_categories) = "True" Then 'categories
                    If item.Categories <> duplicatedItem.Categories Then
                        DeleteDuplicateItem = False
                        WriteToLog("CompareAppointments", logEntry)
                        WriteToLog("CompareAppointments", "Categories are different")
                    End If
                End If
            End If

            ' Resets the marker so that an error raised inside DeleteItem is reported as 24, not
            ' with the marker of the last check.
            LastLineNumber = 24
            If DeleteDuplicateItem Then
                Call DeleteItem(duplicatedItem, moveToFolder)
                ' Set only on this path. Mismatches and wrong types leave the function's default
                ' value of 0.
                AppointmentEliminateDuplicate = 1
            End If

        Else
            ' Nothing is compared or deleted; the call returns 0 after logging both type names.
            WriteToLog("CompareAppointments", "Incorrect types passed in: " & TypeName _
                   (item) & " and " & TypeName(duplicatedItem))

        End If
        Exit Function

ErrorHandler:
        Cursor.Current = Cursors.Default
        ' Message detail grows with progress. Below 11 it shows only the types and the reason.
        ' From 11 it adds the subject, from 14 the start date, and at 26 it also shows both raw
        ' locations.
        If LastLineNumber >= 11 Then
            If LastLineNumber >= 14 Then

                YSUtil_MsgBox("Error processing type " & TypeName(duplicatedItem) & " and " & TypeName(item) & ".  Reason: " & Err.Description & " LastLineNumber: " & LastLineNumber & vbCrLf & "Subject: " & item.Subject & vbCrLf & "Start Date: " & item.Start, , "DuplicateEliminatorAppointments.AppointmentsEliminateDuplicate")
                If LastLineNumber = 26 Then
                    YSUtil_MsgBox("Item.Location: " & item.Location, , "DuplicateEliminatorAppointments.AppointmentsEliminateDuplicate")
                    YSUtil_MsgBox("DuplicatedItem.Location: " & duplicatedItem.Location, MsgBoxResult.Ok, "DuplicateEliminatorAppointments.AppointmentsEliminateDuplicate")
                End If
            Else
                YSUtil_MsgBox("Error processing type " & TypeName(duplicatedItem) & " and " & TypeName(item) & ".  Reason: " & Err.Description & " LastLineNumber: " & LastLineNumber & vbCrLf & "Subject: " & item.Subject, , "DuplicateEliminatorAppointments.AppointmentsEliminateDuplicate")
            End If
        Else
            YSUtil_MsgBox("Error processing type " & TypeName(duplicatedItem) & " and " & TypeName(item) & ".  Reason: " & Err.Description & " LastLineNumber: " & LastLineNumber, , "DuplicateEliminatorAppointments.AppointmentsEliminateDuplicate")
        End If

        ' Every handled error is written to the report as a data error, whatever its cause, before
        ' the function returns 2.
        WriteToReport("Eliminate Duplicates Report.txt", "Data error occurred.  Run the 'Inbox Repair Tool' (see Outlook Help for how to run it).", True)
        AppointmentEliminateDuplicate = 2
        ' Clears the error so the caller does not see it, because the function ends normally here
        ' instead of raising.
        Err.Clear()

    End Function


#End Region


End Class
