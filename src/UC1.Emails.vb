' Compares two Outlook items under one of two option sets and, if every enabled check agrees,
' deletes or moves the second item. The checks run in a fixed order: subject, received time,
' sender name, importance, sent time, recipients, body, attachment count. Later checks run only
' while the pair still counts as duplicates. Option Strict Off lets the Object parameters be read
' late-bound, such as item.Subject. lastLineNumber records progress so the error handler can
' choose how much detail to show. The result is 0 for no action, 1 for a deleted duplicate and 2
' for an error.
Option Strict Off
Option Explicit On

Imports C1.Win.C1Input
Imports Microsoft.VisualBasic
Imports ElnetoInterfaceEngine
Imports ElnetoShared
Imports YSLicenses
Imports C1.Win.C1List

Partial Public Class UC1
	Inherits System.Windows.Forms.UserControl
	Implements IModulePropAPI
	
	Private Function EmailEliminateDuplicate(ByRef item As Object, _
													ByRef duplicatedItem As Object, _
													ByRef inDemo As Boolean, _
													Optional ByRef moveToFolder As Microsoft.Office.Interop.Outlook.MAPIFolder = Nothing, _
													Optional ByRef acrossOptionsWanted As Boolean = False) As Integer
		' The default of 0 stands for unsupported types and non-matching pairs alike.
		EmailEliminateDuplicate = 0
		On Error GoTo UI_ErrorHandler
		Dim isDuplicate As Boolean = True
		Dim lastLineNumber As Integer = 10
		Dim messageBody1 As String
		Dim messageBody2 As String
		Dim sReportMsg As String
		Dim canProcess As Boolean = False
		Dim secondsOffset As Integer
		Dim dtNewer As Date
		Dim dtExisting As Date
		Dim optionsIndex As Integer
		
		' m_options is read as a grid of "True"/"False" strings; the row chosen here sets which
		' checks apply.
		If acrossOptionsWanted Then
			optionsIndex = m_acrossIndex
		Else
			optionsIndex = m_emailIndex
		End If
		
		'Make sure these are emails worth processing
		If TypeName(item) = "MailItem" Or TypeName(item) = "PostItem" Or TypeName(item) = "MeetingItem" Then
			canProcess = True
		End If
		
		If canProcess Then
			canProcess = False
			' Both items must pass the type test; if the first fails, the second is never
			' examined.
			If TypeName(duplicatedItem) = "MailItem" Or TypeName(duplicatedItem) = "PostItem" Or TypeName(duplicatedItem) = "MeetingItem" Then
				canProcess = True
			End If
		End If
		
		WriteToLog("EmailEliminateDuplicate", "CanProcess: " & canProcess)
		If canProcess Then
			If (m_options(optionsIndex, m_emailOption_receivedTime) = "True") Then
				lastLineNumber = 102
				
				' The report text is only built here; it is logged later, and only when a check
				' fails.
				sReportMsg = "Comparing messages: " & vbCrLf & "Received Time: " & duplicatedItem.ReceivedTime & " Subject: " & duplicatedItem.Subject & vbCrLf & "Received Time: " & item.ReceivedTime & " Subject: " & item.Subject
			Else
				lastLineNumber = 104
				sReportMsg = "Comparing messages: " & vbCrLf & "Sent Time: " & duplicatedItem.SentOn & " Subject: " & duplicatedItem.Subject & vbCrLf & "Sent Time: " & item.SentOn & " Subject: " & item.Subject
			End If
			
			lastLineNumber = 106
			If (m_options(optionsIndex, m_emailOption_subject) = "True") Then
				lastLineNumber = 108
				If item.Subject <> duplicatedItem.Subject Then
					isDuplicate = False
					WriteToLog("CompareEmail", "Subjects are different")
				End If
			End If
			
			' Each stage is guarded by isDuplicate, so the first mismatch stops all further
			' checks.
			If isDuplicate Then
				lastLineNumber = 11
				If (m_options(optionsIndex, m_emailOption_receivedTime) = "True") Then
					lastLineNumber = 110
					dtNewer = item.ReceivedTime
					dtExisting = duplicatedItem.ReceivedTime
					
					lastLineNumber = 112
					If dtNewer = dtExisting Then
						'These are the same time (to the second)
						isDuplicate = True
					Else
						lastLineNumber = 114
						' When either date equals 1/1/4501, the pair passes the time check without
						' a tolerance test.
						If dtNewer = CDate("1/1/4501") Or dtExisting = CDate("1/1/4501") Then
							isDuplicate = True
						End If
					End If
					
					' This repeats the earlier tests so that the tolerance check runs only for two
					' real, unequal times.
					If dtNewer <> dtExisting And dtNewer <> CDate("1/1/4501") And dtExisting <> CDate("1/1/4501") Then
						'They are not exactly the same, test to see if they are close enough to the desired tolerance level
						lastLineNumber = 116
						' Abs makes the order of the two dates irrelevant; for example, 10:00:00
						' against 10:00:05 gives 5, which fails if m_compareWithinSeconds is 3.
						secondsOffset = Math.Abs(DateDiff(DateInterval.Second, dtNewer, dtExisting))
						If secondsOffset > m_compareWithinSeconds Then
							WriteToLog("CompareEmail", sReportMsg)
							WriteToLog("CompareEmail", "Received times are different: " & item.ReceivedTime & "; " & duplicatedItem.ReceivedTime)
							isDuplicate = False
						End If
					End If
				End If
			End If
			
			If isDuplicate Then
				lastLineNumber = 16
				If (m_options(optionsIndex, m_emailOption_senderName) = "True") Then
					If item.SenderName <> duplicatedItem.SenderName Then
						WriteToLog("CompareEmail", sReportMsg)
						WriteToLog("CompareEmail", "Sender names are different")
						isDuplicate = False
					End If
				End If
			End If
			
			If isDuplicate Then
				lastLineNumber = 18
				If (m_options(optionsIndex, m_emailOption_importance) = "True") Then
					If item.Importance <> duplicatedItem.Importance Then
						WriteToLog("CompareEmail", sReportMsg)
						WriteToLog("CompareEmail", "Importance levels are different")
						isDuplicate = False
					End If
				End If
			End If
			
			If isDuplicate Then
				lastLineNumber = 20
				If (m_options(optionsIndex, m_emailOption_sentTime) = "True") Then
					' Unlike the received-time check, sent times have no exact-match or 1/1/4501
					' case; only the tolerance applies.
					secondsOffset = Math.Abs(DateDiff(DateInterval.Second, item.SentOn, duplicatedItem.SentOn))
					If secondsOffset > m_compareWithinSeconds Then
						WriteToLog("CompareEmail", sReportMsg)
						WriteToLog("CompareEmail", "Sent at different times: " & item.SentOn & "; " & duplicatedItem.SentOn)
						isDuplicate = False
					End If
				End If
			End If
			
			If isDuplicate Then
				lastLineNumber = 22
				If (m_options(optionsIndex, m_emailOption_recipientsName) = "True") Then
					' The recipient test is skipped unless both items are MailItems, so a PostItem
					' pair passes this stage unchanged.
					If TypeName(duplicatedItem) = "MailItem" And TypeName(item) = "MailItem" Then
						If item.To <> duplicatedItem.To Then
							WriteToLog("CompareEmail", sReportMsg)
							WriteToLog("CompareEmail", "Recipients are different")
							isDuplicate = False
						End If
					End If
				End If
			End If
			
			If isDuplicate Then
				lastLineNumber = 12
				If (m_options(optionsIndex, m_emailOption_body) = "True") Then
					'Strip out any footers
					messageBody1 = Strip(item.body)
					messageBody2 = Strip(duplicatedItem.body)
					
					If messageBody1 <> messageBody2 Then
						isDuplicate = False
						WriteToLog("CompareEmail", sReportMsg)
						WriteToLog("CompareEmail", "Message bodies are different")
					End If
				End If
			End If
			
			If isDuplicate Then
				lastLineNumber = 14
				If (m_options(optionsIndex, m_emailOption_attachments) = "True") Then
					' Only the attachment count is compared, not names or contents.
					If item.Attachments.Count <> duplicatedItem.Attachments.Count Then
						WriteToLog("CompareEmail", sReportMsg)
						WriteToLog("CompareEmail", "Attachment counts are different")
						isDuplicate = False
					End If
				End If
			End If
			
			lastLineNumber = 24
			WriteToLog("EmailEliminateDuplicate", "Identical: " & isDuplicate)
			If isDuplicate Then
				' duplicatedItem is passed ByRef and cleared after deletion, so the caller's
				' reference is also set to Nothing.
				DeleteItem(duplicatedItem, moveToFolder)
				duplicatedItem = Nothing
				Return 1
			End If
		Else
			WriteToLog("CompareEmail", "Incorrect types passed in: " & TypeName(item) & " and " & TypeName(duplicatedItem))
		End If
		
		Exit Function
		
UI_ErrorHandler: 
		' The cursor is reset because an error can occur while a wait cursor is shown.
		System.Windows.Forms.Cursor.Current = System.Windows.Forms.Cursors.Default
		' The subject or received time read below may be what failed. The reason is kept, and a
		' second failure here skips the message instead of reaching the caller.
		Dim reason As String = Err.Description
		On Error GoTo -1
		On Error Resume Next
		' The initial 10 selects the middle branch, which adds the subject; any later marker, such
		' as 110 in the received-time check, adds both the subject and the received time.
		If lastLineNumber < 10 Then
			CYSUtil.YSUtil_MsgBox("Error processing types " & TypeName(duplicatedItem) & " and " & TypeName(item) & ".  Reason: " & reason & " LastLineNumber: " & lastLineNumber, 0, "DuplicateEliminatorEmails.EmailEliminateDuplicate")
		ElseIf lastLineNumber < 11 Then 
			CYSUtil.YSUtil_MsgBox("Error processing types " & TypeName(duplicatedItem) & " and " & TypeName(item) & ".  Reason: " & reason & " LastLineNumber: " & lastLineNumber & vbCrLf & "Subject: " & item.Subject, 0, "DuplicateEliminatorEmails.EmailEliminateDuplicate")
		Else
			CYSUtil.YSUtil_MsgBox("Error processing types " & TypeName(duplicatedItem) & " and " & TypeName(item) & ".  Reason: " & reason & " LastLineNumber: " & lastLineNumber & vbCrLf & "Subject: " & item.Subject & vbCrLf & "Received: " & item.ReceivedTime, 0, "DuplicateEliminatorEmails.EmailEliminateDuplicate")
		End If
		' Every handled error also adds an entry to the report file, not just a message box.
		WriteToReport("Eliminate Duplicates Report.txt", "Data error occurred.  Run the 'Inbox Repair Tool' (see Outlook Help for how to run it).", True)
		' Returning 2 lets the caller tell a failure apart from the 0 returned for a
		' non-duplicate.
		EmailEliminateDuplicate = 2
		Err.Clear()
	End Function
End Class
