Option Strict Off
Option Explicit On

Imports Microsoft.Office.Interop

Imports ElnetoShared

Partial Public Class UC1
    Inherits UserControl

#Region "Contacts"
    ''' <summary>
    ''' Compares a kept contact (item) with a candidate duplicate and removes the duplicate when
    ''' every ticked field matches. It returns 0 when the two are not duplicates or not both
    ''' contacts, 1 when the duplicate was handed to DeleteItem, and 2 when an error was caught.
    ''' </summary>
    Private Function ContactEliminateDuplicate(ByRef item As Object, ByRef duplicatedItem As Object, ByRef inDemo As Boolean, Optional ByRef moveToFolder As Outlook.MAPIFolder = Nothing) As Integer
        Dim bRet As Integer = 0
        On Error GoTo EndsHere

        Dim logEntry As String            'string of characters representing strings to compare.
        Dim Z1 As String
        Dim Z2 As String
        Dim zBody1 As String       'string of characters representing body to compare.
        Dim zBody2 As String       'string of characters representing body to compare.
        Dim zFirstName1 As String  'string of characters representing FirstName to compare.
        Dim zFirstName2 As String  'string of characters representing FirstName to compare.
        Dim zLastName1 As String   'string of characters representing LastName to compare.
        Dim zLastName2 As String   'string of characters representing LastName to compare.
        Dim zCompany1 As String    'String holding company name.
        Dim zCompany2 As String    'String holding company name.
        Dim zBusAddr1 As String    'string of characters representing Business Address to compare.
        Dim zBusAddr2 As String    'string of characters representing Business Address to compare.
        Dim zHomeAddr1 As String   'string of characters representing Home Address to compare.
        Dim zHomeAddr2 As String   'string of characters representing Home Address to compare.
        Dim zBusPhone1 As String   'string of characters representing Business phone to compare.
        Dim zBusPhone2 As String   'string of characters representing Business phone to compare.
        Dim zHomePhone1 As String  'string of characters representing Home phone to compare.
        Dim zHomePhone2 As String  'string of characters representing Home phone to compare.
        Dim bAllSame As Boolean    'Flag for processing...
        Dim iLast As Integer       'helps trap errors

        '    Make sure only given two contacts.  (Should be called only with that.)
        If TypeName(item) = "ContactItem" And _
        TypeName(duplicatedItem) = "ContactItem" Then

            bAllSame = True
            ' iLast records how far processing got, and the error handler uses it to pick its
            ' message. Below 10 shows no contact details. 10 and 11 add the name. 12 and above add
            ' the company as well.
            iLast = 200

            Err.Clear()
            ' If either contact cannot supply FullNameAndCompany, the function returns 0 quietly
            ' with no dialog or report, so the pair is left alone rather than counted as an error.
            On Error Resume Next
            Z1 = duplicatedItem.FullNameAndCompany
            If Err.Number <> 0 Then
                Return bRet
            End If
            Z2 = item.FullNameAndCompany
            If Err.Number <> 0 Then
                Return bRet
            End If
            On Error GoTo EndsHere
            ' From here on, a failed late-bound property read jumps to EndsHere. Option Strict is
            ' off, so these reads on Object are resolved only at run time.
            iLast = 10

            ' This summary is built once and written to the log ahead of each difference message,
            ' so every logged difference shows both contacts.
            logEntry = "Comparing: " & vbCrLf & "FullName: " & duplicatedItem.FullName & " CompanyName: " & duplicatedItem.CompanyName & vbCrLf & _
                "FullName: " & item.FullName & " CompanyName: " & item.CompanyName

            iLast = 110

            ' Each field block runs only while bAllSame is still True, so the first block that
            ' finds a difference ends the comparison. If no option is ticked at all, any two
            ' contacts count as duplicates and the second is removed.
            If bAllSame = True Then
                'Check to see if Option is chosen...
                If m_options(m_contactsIndex, m_contactOption_lastName) = "True" Then
                    iLast = 112
                    zLastName2 = Strip(item.LastName)
                    iLast = 114
                    zLastName1 = Strip(duplicatedItem.LastName)
                    iLast = 116

                    If zLastName1 <> zLastName2 Then
                        bAllSame = False
                    End If
                End If
            End If            'If bAllSame is already false, don't check...  (speed purposes)

            iLast = 120

            If bAllSame = True Then
                'Check to see if Option is chosen...
                If m_options(m_contactsIndex, m_contactOption_firstName) = "True" Then
                    iLast = 122
                    zFirstName2 = Strip(item.FirstName)
                    iLast = 124
                    zFirstName1 = Strip(duplicatedItem.FirstName)
                    iLast = 126

                    If zFirstName1 <> zFirstName2 Then
                        bAllSame = False
                        WriteToLog("CompareContacts", logEntry)
                        WriteToLog("CompareContacts", "First names are different")
                    End If
                End If
            End If            'If bAllSame is already false, don't check...  (speed purposes)

            If bAllSame = True Then
                iLast = 12

                'Check to see if Option is chosen...
                If m_options(m_contactsIndex, m_contactOption_companyName) = "True" Then
                    'check Business Company Name
                    zCompany2 = Strip(item.CompanyName)
                    zCompany1 = Strip(duplicatedItem.CompanyName)

                    If zCompany1 <> zCompany2 Then
                        bAllSame = False
                    End If
                End If
            End If

            If bAllSame = True Then
                iLast = 13
                'Check to see if Option is chosen...
                If m_options(m_contactsIndex, m_contactOption_fileAs) = "True" Then
                    ' File As is compared as stored, with no stripping, unlike the name and
                    ' company fields.
                    If item.FileAs <> duplicatedItem.FileAs Then
                        bAllSame = False
                        WriteToLog("CompareContacts", logEntry)
                        WriteToLog("CompareContacts", "File As fields are different")
                    End If
                End If
            End If

            If bAllSame = True Then
                iLast = 14
                'Check to see if Option is chosen...
                If m_options(m_contactsIndex, m_contactOption_businessAddr) = "True" Then
                    'check Business Address..
                    zBusAddr2 = StripCrLf(item.BusinessAddress)
                    zBusAddr1 = StripCrLf(duplicatedItem.BusinessAddress)

                    If zBusAddr1 <> zBusAddr2 Then
                        bAllSame = False
                        WriteToLog("CompareContacts", logEntry)
                        WriteToLog("CompareContacts", "Business addresses are different")
                    End If
                End If
            End If

            If bAllSame = True Then
                iLast = 16
                'Check to see if Option is chosen...
                If m_options(m_contactsIndex, m_contactOption_homeAddr) = "True" Then
                    'Check Home Address...
                    zHomeAddr2 = StripCrLf(item.HomeAddress)
                    zHomeAddr1 = StripCrLf(duplicatedItem.HomeAddress)

                    If zHomeAddr1 <> zHomeAddr2 Then
                        bAllSame = False
                        WriteToLog("CompareContacts", logEntry)
                        WriteToLog("CompareContacts", "Home addresses are different")
                    End If
                End If
            End If

            If bAllSame = True Then
                iLast = 18
                'Check to see if Option is chosen...
                If m_options(m_contactsIndex, m_contactOption_businessPhone) = "True" Then
                    'check Phones, Business phone...
                    zBusPhone2 = StripPunctuation(item.BusinessTelephoneNumber)
                    zBusPhone1 = StripPunctuation(duplicatedItem.BusinessTelephoneNumber)

                    ' Phone and fax numbers are compared after StripPunctuation, so numbers that
                    ' differ only in what it removes count as equal.
                    If zBusPhone1 <> zBusPhone2 Then
                        bAllSame = False
                        WriteToLog("CompareContacts", logEntry)
                        WriteToLog("CompareContacts", "Business telephone numbers are different")
                    End If

                    ' The second business number is compared even when the first one already
                    ' differed, so both differences can appear in the log. The same holds for the
                    ' home numbers and the three e-mail addresses.
                    zBusPhone2 = StripPunctuation(item.Business2TelephoneNumber)
                    zBusPhone1 = StripPunctuation(duplicatedItem.Business2TelephoneNumber)

                    If zBusPhone1 <> zBusPhone2 Then
                        bAllSame = False
                        WriteToLog("CompareContacts", logEntry)
                        WriteToLog("CompareContacts", "Business 2 telephone numbers are different")
                    End If
                End If
            End If

            If bAllSame = True Then
                iLast = 20
                'Check to see if Option is chosen...
                If m_options(m_contactsIndex, m_contactOption_businessFax) = "True" Then
                    'Check Fax Number...
                    zBusPhone2 = StripPunctuation(item.BusinessFaxNumber)
                    zBusPhone1 = StripPunctuation(duplicatedItem.BusinessFaxNumber)

                    If zBusPhone1 <> zBusPhone2 Then
                        bAllSame = False
                        WriteToLog("CompareContacts", logEntry)
                        WriteToLog("CompareContacts", "Business fax numbers are different")
                    End If
                End If
            End If

            ' The e-mail addresses are compared as stored. An address that is set on one contact
            ' and empty on the other counts as a difference.
            If bAllSame = True Then
                iLast = 23
                'Check to see if Option is chosen...
                If m_options(m_contactsIndex, m_contactOption_email) = "True" Then

                    'Check the 3 E-mail addresses...
                    If item.Email1Address <> duplicatedItem.Email1Address Then
                        bAllSame = False
                        WriteToLog("CompareContacts", logEntry)
                        WriteToLog("CompareContacts", "Email (1) addresses are different")
                    End If
                    If item.Email2Address <> duplicatedItem.Email2Address Then
                        bAllSame = False
                        WriteToLog("CompareContacts", logEntry)
                        WriteToLog("CompareContacts", "Email (2) addresses are different")
                    End If
                    If item.Email3Address <> duplicatedItem.Email3Address Then
                        bAllSame = False
                        WriteToLog("CompareContacts", logEntry)
                        WriteToLog("CompareContacts", "Email (3) addresses are different")
                    End If
                End If
                iLast = 24
            End If

            If bAllSame = True Then
                iLast = 26
                'Check to see if Option is chosen...
                If m_options(m_contactsIndex, m_contactOption_homePhone) = "True" Then
                    'check Phones, Home phone...
                    zHomePhone2 = StripPunctuation(item.HomeTelephoneNumber)
                    zHomePhone1 = StripPunctuation(duplicatedItem.HomeTelephoneNumber)

                    If zHomePhone1 <> zHomePhone2 Then
                        bAllSame = False
                        WriteToLog("CompareContacts", logEntry)
                        WriteToLog("CompareContacts", "Home telephone numbers are different")
                    End If

                    zHomePhone2 = StripPunctuation(item.Home2TelephoneNumber)
                    zHomePhone1 = StripPunctuation(duplicatedItem.Home2TelephoneNumber)

                    If zHomePhone1 <> zHomePhone2 Then
                        bAllSame = False
                        WriteToLog("CompareContacts", logEntry)
                        WriteToLog("CompareContacts", "Home telephone 2 numbers are different")
                    End If
                End If
                iLast = 28
            End If

            If bAllSame = True Then
                iLast = 30
                'Check to see if Option is chosen...
                If m_options(m_contactsIndex, m_contactOption_mobilePhone) = "True" Then
                    'Check Mobile Phone Number...
                    zHomePhone2 = StripPunctuation(item.MobileTelephoneNumber)
                    zHomePhone1 = StripPunctuation(duplicatedItem.MobileTelephoneNumber)

                    If zHomePhone1 <> zHomePhone2 Then
                        bAllSame = False
                        WriteToLog("CompareContacts", logEntry)
                        WriteToLog("CompareContacts", "Mobile telephone numbers are different")
                    End If
                End If
                iLast = 32
            End If

            ' The notes body is checked last, after every other ticked field has already matched,
            ' even though its option index is 7.
            If bAllSame = True Then
                iLast = 22
                'Check to see if Option is chosen...
                If m_options(m_contactsIndex, m_contactOption_notesArea) = "True" Then
                    'Check Bodies...
                    zBody2 = Strip(item.body)
                    zBody1 = Strip(duplicatedItem.body)

                    If zBody1 <> zBody2 Then
                        bAllSame = False
                        WriteToLog("CompareContacts", logEntry)
                        WriteToLog("CompareContacts", "Bodies are different")
                    End If
                End If
            End If

            If bAllSame = True Then
                ' Only duplicatedItem is removed; item is never touched. moveToFolder is passed
                ' through unchanged, and when it is omitted it is Nothing.
                DeleteItem(duplicatedItem, moveToFolder)
                bRet = 1
            End If

        Else
            ' Wrong item types produce only a log entry and a return of 0, with no dialog.
            WriteToLog("CompareContacts", "Incorrect types passed in: " & TypeName(item) & " and " & TypeName(duplicatedItem))
        End If

        Return bRet

EndsHere:
        ' Resets any wait cursor the caller set, so it does not stay on while the message box is
        ' shown.
        System.Windows.Forms.Cursor.Current = Cursors.Default

        If iLast < 10 Then
            CYSUtil.YSUtil_MsgBox("Error processing type " & TypeName(duplicatedItem) & _
                " and " & TypeName(item) & ".  Reason: " & Err.Description & _
                " LastLineNumber: " & iLast, 0, "DuplicateEliminatorContacts.ContactsEliminateDuplicate")
        ElseIf iLast < 12 Then
            CYSUtil.YSUtil_MsgBox("Error processing type " & TypeName(duplicatedItem) & _
                " and " & TypeName(item) & ".  Reason: " & Err.Description & _
                " LastLineNumber: " & iLast & vbCrLf & "Name: " & item.LastNameAndFirstName, 0, "DuplicateEliminatorContacts.ContactsEliminateDuplicate")
        Else
            CYSUtil.YSUtil_MsgBox("Error processing type " & TypeName(duplicatedItem) & _
                " and " & TypeName(item) & ".  Reason: " & Err.Description & _
                " LastLineNumber: " & iLast & vbCrLf & "Name: " & item.LastNameAndFirstName & _
                vbCrLf & "Company Name: " & item.CompanyName, 0, "DuplicateEliminatorContacts.ContactsEliminateDuplicate")
        End If

        WriteToReport("Eliminate Duplicates Report.txt", "Error processing type " & TypeName(duplicatedItem) & _
            " and " & TypeName(item) & ".  Reason: " & Err.Description & _
            " LastLineNumber: " & iLast & vbCrLf & "Name: " & item.LastNameAndFirstName, True)
        ' Every caught error also writes two lines to the report file: the failing pair, then the
        ' repair hint.
        WriteToReport("Eliminate Duplicates Report.txt", "Data error occurred.  Run the 'Inbox Repair Tool' (see Outlook Help for how to run it).", True)

        bRet = 2
        ' The error is cleared before returning 2, so the caller does not see a leftover Err state
        ' from this pair.
        Err.Clear()
        Return bRet

    End Function
#End Region

End Class
