' Compares two Outlook post or mail items against configured criteria and deletes or moves the
' second one when every enabled criterion matches. It also keeps the host's hot-help panel in step
' with the control under the mouse. PostEliminateDuplicate reads its criteria from one row of the
' shared m_options table, picked by acrossOptionsWanted, and returns 0, 1 or 2. Mismatches are
' logged under "ComparePost", and trapped errors raise a message box and add a line to the report
' file. RefreshErrorState clears m_errorState and then calls HandleMouseMove with an empty control
' name, which also resets m_lastHotHelp.
Imports Microsoft.Office.Interop
Imports Microsoft.Office.Interop.Outlook
Imports ElnetoShared.CYSUtil
Imports ElnetoInterfaceEngine
Imports ElnetoRegistration

Partial Public Class UC1
    Inherits System.Windows.Forms.UserControl

    ''' <summary>
    ''' Returns 0 when the items are kept, including when the types are wrong. Returns 1 when
    ''' duplicatedItem was deleted or moved and set to Nothing through ByRef, and 2 when an error
    ''' was trapped. Each enabled check can only turn identical to False, so with no option set to
    ''' "True" any two post or mail items count as duplicates.
    ''' </summary>
    Private Function PostEliminateDuplicate(ByRef item As Object, ByRef duplicatedItem As Object, _
                                            ByRef inDemo As Boolean, _
                                            Optional ByRef moveToFolder As Outlook.MAPIFolder = Nothing, _
                                            Optional ByRef acrossOptionsWanted As Boolean = False) As Integer

        PostEliminateDuplicate = 0 ' assume no duplication

        On Error GoTo ProcError

        ' Only eliminate duplication if we're processing Posts and Mail items together
        Dim identical As Boolean = True
        ' lineNumber records the last stage reached, and the error handler uses it to decide which
        ' item properties it may show.
        Dim lineNumber As Integer
        Dim logEntry As String
        Dim bodyNew As String
        Dim bodyOld As String

        Dim optionsIndex As Integer
        If acrossOptionsWanted Then
            optionsIndex = m_acrossIndex
        Else
            optionsIndex = m_postsIndex
        End If

        lineNumber = 10
        Dim canProcess As Boolean = False
        ' TypeName gives the class name of the object at run time, so only post and mail items
        ' pass, and both arguments must pass.
        If TypeName(item) = "PostItem" Or TypeName(item) = "MailItem" Then
            canProcess = True
        End If

        If canProcess Then

            canProcess = False
            If TypeName(duplicatedItem) = "PostItem" Or TypeName(duplicatedItem) = "MailItem" Then
                canProcess = True
            End If

        End If

        If canProcess Then

            ' The log text shows sent times when the sent-time option is on and received times
            ' otherwise. It is built once and written only when a later check fails.
            If m_options(optionsIndex, m_postOption_sentTime) = "True" Then
                ' compare sent date/time instead of received date/time
                lineNumber = 12
                logEntry = "Comparing messages: " & vbCrLf & "Sent Time: " & duplicatedItem.SentOn & " Subject: " & duplicatedItem.Subject & vbCrLf & "Sent Time: " & item.SentOn & " Subject: " & item.Subject
            Else
                lineNumber = 14
                logEntry = "Comparing messages: " & vbCrLf & "Received Time: " & duplicatedItem.ReceivedTime & " Subject: " & duplicatedItem.Subject & vbCrLf & "Received Time: " & item.ReceivedTime & " Subject: " & item.Subject
            End If

            lineNumber = 16
            ' Options are stored as strings, so only the exact text "True" enables a check, and
            ' any other value skips it.
            If m_options(optionsIndex, m_postOption_subject) = "True" Then
                ' only eliminate item with same Subject
                If item.subject <> duplicatedItem.Subject Then
                    identical = False
                End If
            End If

            If identical Then
                lineNumber = 18
                If m_options(optionsIndex, m_postOption_receivedTime) = "True" Then
                    ' only eliminate items received within delta seconds
                    Dim secondsDifference As Integer
                    ' Example: with m_compareWithinSeconds at 5, times of 10:00:00 and 10:00:07
                    ' differ by 7 and the items are kept, while 10:00:04 gives 4 and passes. A
                    ' difference equal to the limit also passes because the test is strictly
                    ' greater. Math.Abs makes the order of the two dates irrelevant.
                    secondsDifference = Math.Abs(DateDiff(DateInterval.Second, CDate(item.ReceivedTime), CDate(duplicatedItem.ReceivedTime)))

                    If secondsDifference > m_compareWithinSeconds Then
                        WriteToLog("ComparePost", logEntry)
                        WriteToLog("ComparePost", "Received times are different")
                        identical = False
                    End If
                End If
            End If

            If identical Then
                lineNumber = 20
                If m_options(optionsIndex, m_postOption_senderName) = "True" Then
                    ' sender must be the same to eliminate duplicate
                    If item.SenderName <> duplicatedItem.SenderName Then
                        WriteToLog("ComparePost", logEntry)
                        WriteToLog("ComparePost", "Sender names are different")
                        identical = False
                    End If
                End If
            End If

            If identical Then
                lineNumber = 22
                If m_options(optionsIndex, m_postOption_importance) = "True" Then
                    ' importance level must be the same to eliminate duplicate
                    If item.Importance <> duplicatedItem.Importance Then
                        WriteToLog("ComparePost", logEntry)
                        WriteToLog("ComparePost", "Importance levels are different")
                        identical = False
                    End If
                End If
            End If

            If identical Then
                lineNumber = 24
                ' The sent-time option does two jobs: it chose the log text above, and here it
                ' requires the SentOn values to fall within the same seconds window.
                If m_options(optionsIndex, m_postOption_sentTime) = "True" Then
                    ' only eliminate items sent within delta seconds
                    Dim secondsDifference As Integer
                    secondsDifference = Math.Abs(DateDiff(DateInterval.Second, CDate(item.SentOn), CDate(duplicatedItem.SentOn)))

                    If secondsDifference > m_compareWithinSeconds Then
                        WriteToLog("ComparePost", logEntry)
                        WriteToLog("ComparePost", "Sent at different times: " & item.SentOn & "; " & duplicatedItem.SentOn)
                        identical = False
                    End If
                End If
            End If

            If identical Then
                lineNumber = 28
                If m_options(optionsIndex, m_postOption_body) = "True" Then
                    ' message body must be the same to eliminate duplicate
                    bodyOld = Strip(item.body)
                    bodyNew = Strip(duplicatedItem.body)
                    If bodyNew <> bodyOld Then
                        identical = False
                        WriteToLog("ComparePost", logEntry)
                        WriteToLog("ComparePost", "Message bodies are different")
                    End If
                End If
            End If

            If identical Then
                lineNumber = 30
                If m_options(optionsIndex, m_postOption_attachmentsCount) = "True" Then
                    ' number of attachments must be the same to eliminate duplicate
                    If item.Attachments.Count <> duplicatedItem.Attachments.Count Then
                        WriteToLog("ComparePost", logEntry)
                        WriteToLog("ComparePost", "Attachment counts are different")
                        identical = False
                    End If
                End If
            End If

            lineNumber = 32
            If identical Then
                ' Only duplicatedItem is removed and item stays. moveToFolder is passed on to
                ' DeleteItem unchanged. Clearing the ByRef argument lets the caller see that the
                ' object is gone.
                DeleteItem(duplicatedItem, moveToFolder)
                duplicatedItem = Nothing
                PostEliminateDuplicate = 1
            End If

        Else
            WriteToLog("ComparePost", "Incorrect types passed in: " & TypeName(item) & " and " & TypeName(duplicatedItem))
        End If

        Exit Function

ProcError:
        System.Windows.Forms.Cursor.Current = System.Windows.Forms.Cursors.Default
        ' The subject or received time read below may be what failed. The reason is kept, and a
        ' second failure here skips the message instead of reaching the caller.
        Dim reason As String = Err.Description
        ' On Error GoTo -1 ends the active error so that the Resume Next below takes effect.
        ' Err.Description had to be read before this line because it resets Err.
        On Error GoTo -1
        On Error Resume Next
        ' A value below 10 means the failure came before the type check, so no item property is
        ' read. Exactly 10 adds only the subject, and later stages add the received time as well.
        If lineNumber < 10 Then
            YSUtil_MsgBox("Error processing types " & TypeName(duplicatedItem) & " and " & TypeName(item) & ".  Reason: " & reason & " LastLineNumber: " & lineNumber, 0, "DuplicateEliminatorPosts.PostEliminateDuplicate")
        Else
            If lineNumber < 11 Then
                YSUtil_MsgBox("Error processing types " & TypeName(duplicatedItem) & " and " & TypeName(item) & ".  Reason: " & reason & " LastLineNumber: " & lineNumber & vbCrLf & "Subject: " & item.Subject, 0, "DuplicateEliminatorPosts.PostEliminateDuplicate")
            Else
                YSUtil_MsgBox("Error processing types " & TypeName(duplicatedItem) & " and " & TypeName(item) & ".  Reason: " & reason & " LastLineNumber: " & lineNumber & vbCrLf & "Subject: " & item.Subject & vbCrLf & "Received: " & item.ReceivedTime, 0, "DuplicateEliminatorPosts.PostEliminateDuplicate")
            End If
        End If
        ' Every trapped error adds the repair advice to the report file before the function
        ' returns 2.
        WriteToReport("Eliminate Duplicates Report.txt", "Data error occurred.  Run the 'Inbox Repair Tool' (see Outlook Help for how to run it).", True)
        PostEliminateDuplicate = 2
        Err.Clear()
        Exit Function
    End Function

    Private Function AcrossEliminateDuplicate(ByRef item As Object, ByRef duplicatedItem As Object, ByRef inDemo As Boolean, _
                                            Optional ByRef moveToFolder As Outlook.MAPIFolder = Nothing) As Integer
    End Function

    ''' <summary>
    ''' Clears the error text shown with hot help and sends it to the host at once by passing an
    ''' empty control name through HandleMouseMove. The local variable is needed because that
    ''' parameter is ByRef.
    ''' </summary>
    Private Sub RefreshErrorState()

        m_errorState = ""

        Dim theHelpText As String = ""
        HandleMouseMove(theHelpText)
    End Sub

    ''' <summary>
    ''' Help is sent to the host only when the control name changes, so repeated mouse moves over
    ''' one control do not look help up again. An empty name clears m_lastHotHelp and sends empty
    ''' help text with the current error state, so the next hover over any control, even the
    ''' previous one, sends its help. While m_host is Nothing, nothing is sent and m_lastHotHelp
    ''' stays as it was.
    ''' </summary>
    Private Sub HandleMouseMove(ByRef theControlName As String)

        Dim helpText As String = ""

        If Not m_host Is Nothing Then
            If theControlName = "" Then

                m_lastHotHelp = ""
                m_host.SetHotHelp(helpText, m_errorState)
            Else
                If m_lastHotHelp <> theControlName Then
                    m_lastHotHelp = theControlName
                    helpText = YSUtil_GetHelpForControl(m_helpTexts, theControlName)
                    m_host.SetHotHelp(helpText, m_errorState)
                End If
            End If
        End If
    End Sub


End Class
