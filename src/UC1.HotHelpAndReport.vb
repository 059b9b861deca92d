' Routes focus and hover events from the module's option controls into HandleMouseMove, keyed by a
' control name, and writes report lines to a text file under the application data folder. Enter
' events from each group of eight same-purpose frames all resolve to the name of that group's
' first frame, so one key serves the whole group. WriteToReport opens, writes and closes the file
' on every call, so callers can add to a report line by line without holding a file handle. The
' Globals module supplies profile section names, item-kind indices and the m_section value that
' WriteToReport uses in its error caption.
Imports ElnetoShared

Partial Public Class UC1
    Inherits System.Windows.Forms.UserControl
    Implements ElnetoInterfaceEngine.IModulePropAPI

    ''' <summary>
    ''' Whichever of the eight frames gains focus, the key passed is frmWhereToScan1's name;
    ''' entering frmWhereToScan5, for example, still sends "frmWhereToScan1".
    ''' </summary>
    Private Sub frmWhereToScan_Enter(sender As Object, e As EventArgs) Handles frmWhereToScan1.Enter _
        , frmWhereToScan2.Enter, frmWhereToScan3.Enter, frmWhereToScan4.Enter, frmWhereToScan5.Enter _
        , frmWhereToScan6.Enter, frmWhereToScan7.Enter, frmWhereToScan8.Enter
        HandleMouseMove(frmWhereToScan1.Name)
    End Sub

    ''' <summary>
    ''' As with the scan frames, all eight frames share the first frame's name as their key.
    ''' </summary>
    Private Sub frmDataToCompare_Enter(sender As Object, e As EventArgs) Handles frmDataToCompare1.Enter _
        , frmDataToCompare2.Enter, frmDataToCompare3.Enter, frmDataToCompare4.Enter, frmDataToCompare5.Enter _
        , frmDataToCompare6.Enter, frmDataToCompare7.Enter, frmDataToCompare8.Enter
        HandleMouseMove(frmDataToCompare1.Name)
    End Sub

    ''' <summary>
    ''' All eight duplicate-handling frames report the name of frmHandlingDuplicates1.
    ''' </summary>
    Private Sub frmHandlingDuplicates_Enter(sender As Object, e As EventArgs) Handles frmHandlingDuplicates1.Enter _
        , frmHandlingDuplicates2.Enter, frmHandlingDuplicates3.Enter, frmHandlingDuplicates4.Enter, frmHandlingDuplicates5.Enter _
        , frmHandlingDuplicates6.Enter, frmHandlingDuplicates7.Enter, frmHandlingDuplicates8.Enter
        HandleMouseMove(frmHandlingDuplicates1.Name)
    End Sub

    ''' <summary>
    ''' All eight go/progress frames report the name of frmGoAndProgress1.
    ''' </summary>
    Private Sub frmGoAndProgress_Enter(sender As Object, e As EventArgs) Handles frmGoAndProgress1.Enter _
        , frmGoAndProgress2.Enter, frmGoAndProgress3.Enter, frmGoAndProgress4.Enter, frmGoAndProgress5.Enter _
        , frmGoAndProgress6.Enter, frmGoAndProgress7.Enter, frmGoAndProgress8.Enter
        HandleMouseMove(frmGoAndProgress1.Name)
    End Sub


    ''' <summary>
    ''' Each MouseMove handler below passes its own control's name; the extra parentheses do not
    ''' change the value passed.
    ''' </summary>
    Private Sub lblMaxDuplicates_MouseMove(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.MouseEventArgs) Handles lblMaxDuplicates.MouseMove
        HandleMouseMove((lblMaxDuplicates.Name))
    End Sub

    Private Sub txtMaxDuplicatesEx_MouseMove(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.MouseEventArgs) Handles txtMaxDuplicatesEx.MouseMove
        HandleMouseMove((txtMaxDuplicatesEx.Name))
    End Sub

    Private Sub lblCompareWithinSeconds1_MouseMove(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.MouseEventArgs) Handles lblCompareWithinSeconds1.MouseMove
        HandleMouseMove((lblCompareWithinSeconds1.Name))
    End Sub

    Private Sub lblCompareWithinSeconds2_MouseMove(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.MouseEventArgs) Handles lblCompareWithinSeconds2.MouseMove
        HandleMouseMove((lblCompareWithinSeconds2.Name))
    End Sub

    Private Sub txtCompareWithinSeconds_MouseMove(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.MouseEventArgs) Handles txtCompareWithinSeconds.MouseMove
        HandleMouseMove((txtCompareWithinSeconds.Name))
    End Sub

    Private Sub lstAcrossFolderName_MouseMove(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.MouseEventArgs) Handles lstAcrossFolderName.MouseMove
        HandleMouseMove(lstAcrossFolderName.Name)
    End Sub

    Private Sub cmdAcrossDuplicatesFolders_MouseMove(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.MouseEventArgs) Handles cmdAcrossDuplicateFolders.MouseMove
        HandleMouseMove((cmdAcrossDuplicateFolders.Name))
    End Sub

    Private Sub cmdAcrossMultiFolders_MouseMove(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.MouseEventArgs) Handles cmdAcrossMultiFolders.MouseMove
        HandleMouseMove((cmdAcrossMultiFolders.Name))
    End Sub

    ' Write the report text
    Private Function WriteToReport(ByRef reportName As String, ByRef reportMsg As String, Optional ByRef appendWanted As Boolean = True) As Boolean
        ' Any runtime error in building the path, opening or writing jumps to ErrorHandler, which
        ' reports it and leaves the result False.
        On Error GoTo ErrorHandler

        ' False is set first so that the error path returns failure without assigning it again.
        WriteToReport = False

        Dim filePath As String
        Dim fileNumber As Short
        Dim CommonAppData As Boolean = False

        ' reportName is joined directly onto the returned folder string with no separator added,
        ' and CommonAppData is passed as False.
        filePath = CYSUtil.YSUtil_GetAppDataFolder(CommonAppData) & reportName
        ' When appendWanted is False, Output mode truncates any existing report; the default True
        ' uses Append, which creates the file if it is absent.
        If Not appendWanted Then
            fileNumber = FreeFile()
            FileOpen(fileNumber, filePath, OpenMode.Output)
        Else
            fileNumber = FreeFile()
            FileOpen(fileNumber, filePath, OpenMode.Append)
        End If

        ' PrintLine adds a line terminator, so each call adds one line, or more if reportMsg
        ' itself contains line breaks.
        PrintLine(fileNumber, reportMsg)
        ' Closing on every call flushes the text and releases the number obtained from FreeFile.
        FileClose(fileNumber)

        WriteToReport = True
        Exit Function

ErrorHandler:
        Dim ErrMsg As String

        ' The path is included so the message shows which report file failed.
        ErrMsg = "Error occurred.  Reason: " & Err.Description & "; Report Path: " & filePath
        CYSUtil.YSUtil_MsgBox(ErrMsg, 0, m_section & ".WriteToReport")
        ' Closes the file in case it was opened before the error occurred.
        FileClose(fileNumber)
        ' Clearing Err stops the error state from leaking to the caller, which sees only the False
        ' result.
        Err.Clear()
    End Function

End Class

Friend Module Globals

    Public Const m_section_main As String = "DupElim"
    Public Const m_friendlyName As String = "Eliminate Duplicates" 'message box caption

    ''' <summary>
    ''' Indices 0 to 6 select an item kind and 7 the across-folder mode; m_totalIndex 8 is one past
    ''' the last index, which is the count of these eight.
    ''' </summary>
    Public Const m_emailIndex As Short = 0
    Public Const m_contactsIndex As Short = 1
    Public Const m_appointmentsIndex As Short = 2
    Public Const m_tasksIndex As Short = 3
    Public Const m_notesIndex As Short = 4
    Public Const m_journalsIndex As Short = 5
    Public Const m_postsIndex As Short = 6
    Public Const m_acrossIndex As Short = 7
    Public Const m_totalIndex As Short = 8

    ''' <summary>
    ''' There is one profile section per index above, plus a section for the bundle.
    ''' </summary>
    Public Const m_section_bundle As String = "DuplicateEliminatorBundle"
    Public Const m_section_email As String = "DuplicateEliminatorEmails"
    Public Const m_section_contacts As String = "DuplicateEliminatorContacts"
    Public Const m_section_appointments As String = "DuplicateEliminatorAppointments"
    Public Const m_section_tasks As String = "DuplicateEliminatorTasks"
    Public Const m_section_notes As String = "DuplicateEliminatorNotes"
    Public Const m_section_journals As String = "DuplicateEliminatorJournals"
    Public Const m_section_posts As String = "DuplicateEliminatorPosts"
    Public Const m_section_across As String = "DuplicateEliminatorAcross"

    Public m_section As String 'holds one of the above profile sections

    Public Const m_demoLimit As Integer = 100

    Public m_everyOccurrence As Integer
End Module
