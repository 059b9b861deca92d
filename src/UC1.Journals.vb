' Decides whether one Outlook journal item duplicates another and removes the duplicate when it
' does. Each comparison is switched on by a "True" string in the journal row of m_options, and the
' checks run in a fixed order until one of them finds a difference. When every enabled check
' matches, DeleteItem gets the duplicate and the optional folder, and the function returns 1. A
' type mismatch or any difference returns 0. A runtime error shows a message, writes a report line
' and returns 2.
#Region "Imports"

Imports System.Runtime.InteropServices
Imports Microsoft.Office.Interop
Imports Microsoft.Win32
Imports SP = ElnetoShared.YSUtil

#End Region

Partial Public Class UC1
    Inherits System.Windows.Forms.UserControl



#Region "JournalEliminateDuplicate"
    ''''<summary>
    ''''Eliminates duplicate Journal items
    ''''Compares certain properties to determine if two  objects are duplicates
    ''''</summary>
    ''''<returns> 0:   Item not a duplicate - not deleted; 1:   Item was a duplicate - it has been deleted from the Inbox
    ''''            2:   Error occurred.
    ''''</returns>
    ''''<param name="item">Inbox being examined for deletion</param>
    ''''<param name="duplicatedItem">Item identified as a possible duplicate</param>
    ''''<param name="inDemo">True if test option is running</param>
    ''''<param name="moveToFolder">Optional folder to move the duplicated item to instead of deleting it.</param>
    Private Function JournalEliminateDuplicate(ByRef item As Object, ByRef duplicatedItem As Object, ByRef inDemo As Boolean,
                                               Optional ByRef moveToFolder As Outlook.MAPIFolder = Nothing) As Integer
      ' The error handler reads this marker to decide how much item detail to put in its message.
      Dim lineNum As Integer
      Dim delIt As Boolean
      Dim body1 As String
      Dim body2 As String
      Dim secondsDiff As Integer
      Dim logMsg As String = ""

      On Error GoTo ErrHandler
      ' Both arguments must be journal items. Any other pairing is only logged and falls through
      ' to return 0.
      If (TypeName(item) = "JournalItem" And _
        TypeName(duplicatedItem) = "JournalItem") Then
        logMsg = "Comparing Journals: " & vbCrLf &
                 "Subject: " & duplicatedItem.Subject & vbCrLf &
                 "Subject: " & item.Subject
        WriteToLog("CompareJournals", logMsg)
        ' Each check below can only clear this flag, and once it is cleared the remaining checks
        ' are skipped.
        delIt = True  'assume we will delete it

        If delIt Then
          lineNum = 12
          ' Options are stored as strings, so only the exact text "True" enables a check.
          If (m_options(m_journalsIndex, m_journalOption_subject) = "True") Then
            If item.Subject <> duplicatedItem.Subject Then
              delIt = False
              WriteToLog("CompareJournals", "Subjects are different")
            End If
          End If
        End If

        If delIt Then
          lineNum = 26
          If (m_options(m_journalsIndex, m_journalOption_body) = "True") Then
            lineNum = 182
            ' Reading the bodies is the step most likely to fault, so the marker is advanced
            ' before each step.
            body1 = item.body
            lineNum = 184
            ' Both bodies pass through Strip before being compared, so items that differ only in
            ' what Strip removes still match.
            body1 = Strip(body1)
            lineNum = 186
            body2 = duplicatedItem.body
            lineNum = 188
            body2 = Strip(body2)
            lineNum = 189
            If (body1 <> body2) Then
              delIt = False
              WriteToLog("CompareJournals", "Bodies are different")
            End If

          End If
        End If

        If delIt Then
          lineNum = 30
          If (m_options(m_journalsIndex, m_journalOption_attachmentsCount) = "True") Then
            If (item.Attachments.Count <> duplicatedItem.Attachments.Count) Then
              delIt = False
              WriteToLog("CompareJournals", "Attachment counts are different")
            End If
          End If
        End If

        If delIt Then
          lineNum = 32
          If (m_options(m_journalsIndex, m_journalOption_categories) = "True") Then
            ' This is a plain string comparison, so the same categories listed in a different
            ' order count as different.
            If (item.Categories <> duplicatedItem.Categories) Then
              delIt = False
              WriteToLog("CompareJournals", "Categories are different")
            End If
          End If
        End If

        If delIt Then
          lineNum = 34
          If (m_options(m_journalsIndex, m_journalOption_start) = "True") Then
            ' Abs makes the argument order irrelevant. For example, starts of 10:00:00 and
            ' 10:00:45 differ by 45 seconds, and with m_compareWithinSeconds at 60 they still
            ' match. A gap exactly equal to the limit also matches.
            secondsDiff = Math.Abs(DateDiff(DateInterval.Second, item.Start, duplicatedItem.Start))
            If secondsDiff > m_compareWithinSeconds Then
              delIt = False
              WriteToLog("CompareJournals", "Start times are different: " & item.Start & "; " & duplicatedItem.Start)
            End If
          End If
        End If

        If delIt Then
          lineNum = 36
          If (m_options(m_journalsIndex, m_journalOption_end) = "True") Then
            secondsDiff = Math.Abs(DateDiff(DateInterval.Second, item.End, duplicatedItem.End))
            If secondsDiff > m_compareWithinSeconds Then
              delIt = False
              WriteToLog("CompareJournals", "End times are different: " & item.End & "; " & duplicatedItem.End)
            End If
          End If
        End If

        If delIt Then
          lineNum = 38
          If (m_options(m_journalsIndex, m_journalOption_contactNames) = "True") Then
            If item.ContactNames <> duplicatedItem.ContactNames Then
              delIt = False
              WriteToLog("CompareJournals", "Contact names are different")
            End If
          End If
        End If

        lineNum = 40
        If (delIt) Then
          ' Because duplicatedItem is ByRef, clearing it also clears the caller's reference to the
          ' removed item.
          DeleteItem(duplicatedItem, moveToFolder)
          duplicatedItem = Nothing
          Return 1
        End If

      Else
        WriteToLog("CompareJournal", "Incorrect types passed in: " & TypeName(item) _
                    & " and " & TypeName(duplicatedItem))
      End If

      ' Reaching here without returning 1 leaves the default Integer result of 0.
      Exit Function

      'Process unexpected errors
ErrHandler:
      ' The cursor is reset so a wait cursor does not stay on screen behind the message box.
      System.Windows.Forms.Cursor.Current = System.Windows.Forms.Cursors.Default
      ' A marker of 0 means the error came before any comparison, so the message leaves out item
      ' details. Every marker set during the checks is at least 11, which adds the subject and
      ' start time.
      If lineNum >= 10 Then
        If lineNum >= 11 Then
          ElnetoShared.CYSUtil.YSUtil_MsgBox("Error processing types " & TypeName(duplicatedItem) & " and " _
                        & TypeName(item) & ".  Reason: " _
                       & Err.Description & " LastLineNumber: " & lineNum & vbCrLf _
                       & "Subject: " & item.Subject & vbCrLf & "Start: " & item.Start,
                       0, Globals.m_section & ".JournalEliminateDuplicate")
        Else
          ElnetoShared.CYSUtil.YSUtil_MsgBox("Error processing types " & TypeName(duplicatedItem) & " and " _
                        & TypeName(item) & ".  Reason: " _
                        & Err.Description & " LastLineNumber: " & lineNum & vbCrLf _
                        & "Subject: " & item.Subject,
                        0, Globals.m_section & ".JournalEliminateDuplicate")
        End If
      Else
        ElnetoShared.CYSUtil.YSUtil_MsgBox("Error processing types " & TypeName(duplicatedItem) & " and " _
                      & TypeName(item) & ".  Reason: " _
                      & Err.Description & " LastLineNumber: " & lineNum,
                      0, Globals.m_section & ".JournalEliminateDuplicate")
      End If
      WriteToReport("Eliminate Duplicates Report.txt",
                    "Data error occurred.  Run the 'Inbox Repair Tool' (see Outlook Help for how to run it).", True)
      ' Err.Clear follows so the error does not stay visible to the caller after this function
      ' returns.
      JournalEliminateDuplicate = 2
      Err.Clear()

    End Function
#End Region

End Class
