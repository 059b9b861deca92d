Option Strict Off
Option Explicit On

Imports C1.Win.C1Command
Imports UserControlParmsProperty
Imports ElnetoDateServerTimeCorrected
Imports System.Runtime.InteropServices.Marshal
Imports ElnetoShared.CYSApp
Imports ElnetoShared.CYSUtil
Imports Outlook = Microsoft.Office.Interop.Outlook

Partial Public Class UC1
  Inherits System.Windows.Forms.UserControl
  Implements ElnetoInterfaceEngine.IModulePropAPI

  Private Function EliminateDuplicatesAcrossFolders(ByRef olFolder As Outlook.MAPIFolder, ByRef olCompareAgainstFolder As Outlook.MAPIFolder, Optional ByRef moveToFolder As Outlook.MAPIFolder = Nothing) As Integer
On Error GoTo ProcError

    Dim errLoc As Integer = 2
    Dim myDuplicatedItems As Outlook.Items
    Dim myDeletedItems As Outlook.Items

    Dim olItem As Object
    Dim DuplicatedItem As Object

    Dim i As Integer
    Dim k As Integer
    Dim n As Integer
    Dim result As Integer  '0=Not Dup or Ignored, 1=Dup deleted, 2=Move processed content, 5= dups within seconds,
    Dim duplicatedCount As Integer
    Dim dr As MsgBoxResult

    Dim inDemo As Boolean
    Dim counter As Integer
    Dim keepChecking As Boolean
    Dim startingLen As Integer
    Dim searchLen As Integer
    Dim folderItemType As Integer
    Dim x As Integer
    Dim strSort As String
    Dim progressText As String

    ' Demo mode is switched on only when the engine answers the exact string "yes"; any other
    ' reply leaves inDemo False.
    With CType(m_host.engine, ElnetoInterfaceEngine.IEngineAPI)
      If .YSSendMessageToModule("engine", "isInDemo") = "yes" Then
        inDemo = True
      End If
    End With

    If inDemo = True Then
      ' The demo count is kept through GetSetting/SaveSetting under the key WindowPositionSetting,
      ' so it carries over between runs. Once it is 100 or more, nothing is compared, and the jump
      ' to bye_bye still saves the count and returns 0.
      m_demoCount = GetSetting(YSUtil_GetAppTitle(), YSUtil_GetAppTitle(), "WindowPositionSetting", "0")
      If m_demoCount >= 100 Then
        MsgBox(YSUtil_GetHelpForControl(m_langStrings, 99) & 100 & YSUtil_GetHelpForControl(m_langStrings, 100), MsgBoxStyle.OkOnly, YSUtil_GetHelpForControl(m_langStrings, 101))
        GoTo bye_bye
      End If
    End If

    Cursor.Current = Cursors.WaitCursor

    EliminateDuplicatesAcrossFolders = 0
    If Not olFolder Is Nothing Then
      ' Both counts are read once. n fixes the outer loop's bound, and startingLen sizes the
      ' progress bar even though the inner loop later reads the live count.
      startingLen = olFolder.Items.Count
      searchLen = startingLen
      n = olCompareAgainstFolder.Items.Count
      WriteToLog("EliminateDuplicatesAcrossFolders", "Folder Name: " & olFolder.Name)
      WriteToLog("EliminateDuplicatesAcrossFolders", "Item Count: " & startingLen)
      WriteToLog("EliminateDuplicatesAcrossFolders", "Compare Against Folder Name: " & olCompareAgainstFolder.Name)
      WriteToLog("EliminateDuplicatesAcrossFolders", "Compare Against Item Count: " & n)
      WriteToLog("EliminateDuplicatesAcrossFolders", "Max Duplicates: " & m_maxDuplicates)
      WriteToLog("EliminateDuplicatesAcrossFolders", "Compare Times Within: " & m_compareWithinSeconds)

      errLoc = 4
      strSort = "[Subject], [SenderName]"
      If strSort = "" Then
        MsgBox(YSUtil_GetHelpForControl(m_langStrings, 107) & vbCrLf & YSUtil_GetHelpForControl(m_langStrings, 108), MsgBoxStyle.OkOnly, YSUtil_GetHelpForControl(m_langStrings, 104))
        EliminateDuplicatesAcrossFolders = -1
        Cursor.Current = Cursors.Default
        Exit Function
      End If

      errLoc = 6
      myDuplicatedItems = olFolder.Items
      ' Both collections are sorted by subject, then sender. Every index below goes through these
      ' same Items objects, so the sorted order applies to myDuplicatedItems(i) and
      ' myDeletedItems(k).
      myDuplicatedItems.Sort(strSort)
      errLoc = 7
      myDeletedItems = olCompareAgainstFolder.Items
      myDeletedItems.Sort(strSort)

      If olFolder.DefaultItemType = Outlook.OlItemType.olPostItem Then
        folderItemType = Outlook.OlItemType.olPostItem
      Else
        folderItemType = Outlook.OlItemType.olMailItem
      End If
      duplicatedCount = 0
      keepChecking = True
      ' From here until the handler is restored after bye_bye, a failing call moves on to the next
      ' statement instead of reaching ProcError. errLoc keeps advancing but is not reported for
      ' these failures.
      On Error Resume Next
      errLoc = 8
      If myDuplicatedItems.Count >= 1 Then
        lblFolderName8.Text = olFolder.Name
        ProgressBar8.Maximum = startingLen
        ProgressBar8.Minimum = 1
        Application.DoEvents()

        For k = n To 1 Step -1
          ' counter turns the backward index into a forward position for display: with n = 40, k =
          ' 40 gives "1 of 40" and k = 1 gives "40 of 40".
          counter = n - k + 1
          progressText = counter & " of " & n & " in " & olCompareAgainstFolder.Name
          WriteToLog("EliminateDuplicatesAcrossFolders", progressText)
          lblCompareAgainstFolderName.Text = progressText
          errLoc = 14
          DuplicatedItem = myDeletedItems(k)
          ' A Nothing item jumps past the release step, since there is no object to free.
          If DuplicatedItem Is Nothing Then
            WriteToLog("EliminateDuplicatesAcrossFolders", "Typename(DuplicatedItem): Nothing (skipping index: " & k & ")")
            GoTo NextCompareItem
          End If

          ' The inner bound is the folder's count now, so items removed in an earlier pass are not
          ' fetched.
          For i = myDuplicatedItems.Count To 1 Step -1
            ' Walking i downward means an item removed at index i leaves every lower index, still
            ' to be visited, unchanged.
            errLoc = 10
            ' With Maximum 50 and the full count of 50, i = 50 gives a value of 1 and i = 1 gives
            ' 50. If earlier passes removed items, the bar starts further along.
            ProgressBar8.Value = ProgressBar8.Maximum - i + 1
            Application.DoEvents()

            errLoc = 12
            olItem = myDuplicatedItems(i)
            errLoc = 16
            ' A compare call that fails leaves 0, not the previous item's result.
            result = 0

            ' Only items whose Class is a post item go to the post comparer; every other class
            ' goes to the email comparer.
            If olItem.Class = Outlook.OlItemType.olPostItem Then
              result = PostEliminateDuplicate(olItem, DuplicatedItem, inDemo, moveToFolder, True)
            Else
              result = EmailEliminateDuplicate(olItem, DuplicatedItem, inDemo, moveToFolder, True)
            End If

            ' Only result 1 counts. The limit is checked before the demo increment, so with
            ' m_maxDuplicates = 10 the tenth duplicate stops both loops and is not added to
            ' m_demoCount.
            If result = 1 Then
              duplicatedCount += 1
              If duplicatedCount >= m_maxDuplicates Then
                keepChecking = False
                Exit For
              End If

              If inDemo = True Then
                m_demoCount += 1
                If m_demoCount >= 100 Then
                  MsgBox(YSUtil_GetHelpForControl(m_langStrings, 99) & 100 & YSUtil_GetHelpForControl(m_langStrings, 100), MsgBoxStyle.OkOnly, YSUtil_GetHelpForControl(m_langStrings, 101))
                  keepChecking = False
                  Exit For
                End If
              End If
            Else
              If result = 2 Then
                x = x + 1
                ' x starts at 0, so the prompt appears on the 1st, 101st, 201st and later result-2
                ' outcomes. Answering No stops both loops.
                If (x Mod 100) = 1 Then
                  Cursor.Current = Cursors.Default
                  dr = MsgBox(YSUtil_GetHelpForControl(m_langStrings, 109), MsgBoxStyle.YesNo, YSUtil_GetHelpForControl(m_langStrings, 110))
                  If dr = MsgBoxResult.No Then
                    keepChecking = False
                    Exit For
                  Else
                    Cursor.Current = Cursors.WaitCursor
                  End If
                End If
              End If
            End If

            errLoc = 26
            ' Each folder item is released once it has been compared. The Exit For paths skip this
            ' step and leave the last item for the cleanup at bye_bye.
            YSUtil_DestroyComObject(olItem)
            olItem = Nothing
          Next i
          ' keepChecking carries a stop out of the inner loop. In that case DuplicatedItem is not
          ' released here, and the release happens at bye_bye instead.
          If keepChecking = False Then
            Exit For
          End If

          YSUtil_DestroyComObject(DuplicatedItem)
          DuplicatedItem = Nothing

NextCompareItem:
        Next k
      End If
    End If
bye_bye:
    ' Every path that reaches bye_bye saves the counter, including the early exit at the demo
    ' limit.
    SaveSetting(YSUtil_GetAppTitle(), YSUtil_GetAppTitle(), "WindowPositionSetting", m_demoCount)

    YSUtil_DestroyComObject(olItem)
    YSUtil_DestroyComObject(DuplicatedItem)

    ' Clears any error that was passed over under Resume Next before normal error handling is
    ' restored.
    Err.Clear()

On Error GoTo ProcError
    errLoc = 28
    ProgressBar8.Value = ProgressBar8.Minimum
    ' Items that were moved (result 2) are not part of the returned count.
    EliminateDuplicatesAcrossFolders = duplicatedCount
    WriteToLog("EliminateDuplicatesAcrossFolders", "Eliminated Count: " & duplicatedCount & " have been eliminated")
    Cursor.Current = Cursors.Default
Exit Function

' ProcError only catches errors raised before Resume Next took effect or after it was cut off. The
' function then returns 0. The message shows the compare item's subject if there is one, otherwise
' the folder item's subject.
ProcError:
    Cursor.Current = Cursors.Default
    If Not DuplicatedItem Is Nothing Then
      YSUtil_MsgBox("Error processing types " & TypeName(DuplicatedItem) & " and " & TypeName(olItem) & " at line " & errLoc & ".  Reason: " &
          Err.Description & vbCrLf & "Subject: " & DuplicatedItem.Subject, vbOKOnly, Globals.m_section & ".EliminateDuplicatesAcrossFolders")
    Else
      If Not olItem Is Nothing Then
        YSUtil_MsgBox("Error processing types " & TypeName(DuplicatedItem) & " and " & TypeName(olItem) & ".  Reason: " &
          Err.Description & " LastLineNumber: " & errLoc & vbCrLf & "Subject: " & olItem.Subject, vbOKOnly, Globals.m_section & ".EliminateDuplicatesAcrossFolders")
      Else
        YSUtil_MsgBox("Error processing types " & TypeName(DuplicatedItem) & " and " & TypeName(olItem) & ".  Reason: " &
           Err.Description & " LastLineNumber: " & errLoc, vbOKOnly, Globals.m_section & ".EliminateDuplicatesAcrossFolders")
      End If
    End If
    ' Every error handled here also adds a line to the report file.
    WriteToReport("Eliminate Duplicates Report.txt", "Data error occurred.  Run the 'Inbox Repair Tool' (see Outlook Help for how to run it).", True)
    Err.Clear()
  End Function

End Class
