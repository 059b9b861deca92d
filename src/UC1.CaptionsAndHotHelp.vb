' Sets the captions of this control's frames, buttons, check boxes, options and labels from the
' localized string table, and forwards mouse-move events from those controls to HandleMouseMove as
' a control name. SetControlsWithLocalStrings reads every caption from m_langStrings, so that
' field must be loaded before the routine runs; otherwise every lookup works against whatever the
' field held at that moment. The mouse-move handlers come in two kinds: one handler per check box,
' which passes that box's own name, and shared handlers for the numbered copies 1 through 8, which
' pass only the name of copy 1.
Option Strict Off
Option Explicit On

Imports ElnetoShared.CYSUtil

Partial Public Class UC1
    Inherits System.Windows.Forms.UserControl
    Implements ElnetoInterfaceEngine.IModulePropAPI

    ''' <summary>
    ''' Each caption comes from YSUtil_GetHelpForControl using m_langStrings and a numeric string
    ''' key. Keys are shared between the numbered groups, so "1740" labels frmWhereToScan1,
    ''' frmWhereToScan2 and frmWhereToScan3 alike. Editing the text behind one key therefore changes
    ''' every copy at once. Only groups 1 to 3 are captioned here, even though the mouse-move
    ''' handlers below cover copies up to 8.
    ''' </summary>
    Private Sub SetControlsWithLocalStrings()
        ' Group 1 comes first because the message, contact and appointment field check boxes are
        ' captioned alongside it.
        frmWhereToScan1.Text = YSUtil_GetHelpForControl(m_langStrings, "1740")
        cmdChooseFolder1.Text = YSUtil_GetHelpForControl(m_langStrings, "1741")
        cmdChooseMulti1.Text = YSUtil_GetHelpForControl(m_langStrings, "2240")
        frmDataToCompare1.Text = YSUtil_GetHelpForControl(m_langStrings, "1742")
        ' Message field boxes use keys 3160 to 3166, plus 3186 for the attachments count. They are
        ' not assigned in key order; chkSubject takes 3161 after chkSentTime takes 3163. Search by
        ' key, not by position, when changing one.
        chkBody.Text = YSUtil_GetHelpForControl(m_langStrings, "3160")
        chkSenderName.Text = YSUtil_GetHelpForControl(m_langStrings, "3162")
        chkSentTime.Text = YSUtil_GetHelpForControl(m_langStrings, "3163")
        chkSubject.Text = YSUtil_GetHelpForControl(m_langStrings, "3161")
        chkAttachmentsCount.Text = YSUtil_GetHelpForControl(m_langStrings, "3186")

        chkImportance.Text = YSUtil_GetHelpForControl(m_langStrings, "3164")
        chkReceivedTime.Text = YSUtil_GetHelpForControl(m_langStrings, "3165")
        chkRecipientsName.Text = YSUtil_GetHelpForControl(m_langStrings, "3166")


        ' Contact field boxes use keys 3167 to 3179. The order differs again, so chkHomePhone
        ' (3172) is set after chkEmailAddress (3176).
        chkFirstName.Text = YSUtil_GetHelpForControl(m_langStrings, "3167")
        chkCompanyName.Text = YSUtil_GetHelpForControl(m_langStrings, "3168")
        chkHomeAddress.Text = YSUtil_GetHelpForControl(m_langStrings, "3169")
        chkBusinessAddress.Text = YSUtil_GetHelpForControl(m_langStrings, "3170")
        chkBusinessTelephone.Text = YSUtil_GetHelpForControl(m_langStrings, "3171")
        chkNotesArea.Text = YSUtil_GetHelpForControl(m_langStrings, "3173")
        chkBusinessFax.Text = YSUtil_GetHelpForControl(m_langStrings, "3174")
        chkEmailAddress.Text = YSUtil_GetHelpForControl(m_langStrings, "3176")
        chkHomePhone.Text = YSUtil_GetHelpForControl(m_langStrings, "3172")
        chkMobilePhone.Text = YSUtil_GetHelpForControl(m_langStrings, "3175")
        chkLastName.Text = YSUtil_GetHelpForControl(m_langStrings, "3179")
        chkFileAs.Text = YSUtil_GetHelpForControl(m_langStrings, "3178")

        ' Appointment field boxes use keys 3180 to 3188, except 3186, which chkAttachmentsCount
        ' already uses. chkRequiredAttendees takes 3180 and is set last, after the rest of the
        ' block.
        chkAppointmentSubject.Text = YSUtil_GetHelpForControl(m_langStrings, "3181")
        chkLocation.Text = YSUtil_GetHelpForControl(m_langStrings, "3187")
        chkStart.Text = YSUtil_GetHelpForControl(m_langStrings, "3183")
        chkEnd.Text = YSUtil_GetHelpForControl(m_langStrings, "3184")
        chkAppointmentBody.Text = YSUtil_GetHelpForControl(m_langStrings, "3182")
        chkRecurrenceState.Text = YSUtil_GetHelpForControl(m_langStrings, "3185")
        chkCategories.Text = YSUtil_GetHelpForControl(m_langStrings, "3188")

        chkRequiredAttendees.Text = YSUtil_GetHelpForControl(m_langStrings, "3180")

        cmdMoveTo1.Text = YSUtil_GetHelpForControl(m_langStrings, "1743")

        ' Assigning Text to this text box replaces whatever it held. Calling this routine after
        ' the user has typed a destination discards that entry and puts the localized text in its
        ' place.
        txtMoveTo1.Text = YSUtil_GetHelpForControl(m_langStrings, "1744")

        optMove1.Text = YSUtil_GetHelpForControl(m_langStrings, "1746")
        optDelete1.Text = YSUtil_GetHelpForControl(m_langStrings, "1748")
        cmdDelete1.Text = YSUtil_GetHelpForControl(m_langStrings, "1749")
        lblFolderName1.Text = YSUtil_GetHelpForControl(m_langStrings, "1750")
        ' The advanced settings frame and the index tab exist only once, so unlike the numbered
        ' controls their keys 1751 and 1780 are used a single time.
        frmAdvancedSettingsEx.Text = YSUtil_GetHelpForControl(m_langStrings, "1751")
        vsIndexTab1.Text = YSUtil_GetHelpForControl(m_langStrings, "1780")


        ' Group 2 reuses group 1's keys exactly (1740 to 1750 and 2240), but sets no field check
        ' boxes. Its captions therefore match group 1's and differ only in which controls they
        ' land on.
        frmWhereToScan2.Text = YSUtil_GetHelpForControl(m_langStrings, "1740")
        cmdChooseFolder2.Text = YSUtil_GetHelpForControl(m_langStrings, "1741")
        cmdChooseMulti2.Text = YSUtil_GetHelpForControl(m_langStrings, "2240")
        frmDataToCompare2.Text = YSUtil_GetHelpForControl(m_langStrings, "1742")
        cmdMoveTo2.Text = YSUtil_GetHelpForControl(m_langStrings, "1743")
        txtMoveTo2.Text = YSUtil_GetHelpForControl(m_langStrings, "1744")
        optMove2.Text = YSUtil_GetHelpForControl(m_langStrings, "1746")
        optDelete2.Text = YSUtil_GetHelpForControl(m_langStrings, "1748")
        cmdDelete2.Text = YSUtil_GetHelpForControl(m_langStrings, "1749")
        lblFolderName2.Text = YSUtil_GetHelpForControl(m_langStrings, "1750")

        ' Group 3 repeats the same key set as group 2. To add a group 4, copy this block and
        ' change the control suffix; the keys stay the same.
        frmWhereToScan3.Text = YSUtil_GetHelpForControl(m_langStrings, "1740")
        cmdChooseFolder3.Text = YSUtil_GetHelpForControl(m_langStrings, "1741")
        cmdChooseMulti3.Text = YSUtil_GetHelpForControl(m_langStrings, "2240")
        frmDataToCompare3.Text = YSUtil_GetHelpForControl(m_langStrings, "1742")
        cmdMoveTo3.Text = YSUtil_GetHelpForControl(m_langStrings, "1743")
        txtMoveTo3.Text = YSUtil_GetHelpForControl(m_langStrings, "1744")
        optMove3.Text = YSUtil_GetHelpForControl(m_langStrings, "1746")
        optDelete3.Text = YSUtil_GetHelpForControl(m_langStrings, "1748")
        cmdDelete3.Text = YSUtil_GetHelpForControl(m_langStrings, "1749")
        lblFolderName3.Text = YSUtil_GetHelpForControl(m_langStrings, "1750")
        ' lblMaxDuplicates is the only control here keyed 2630. It is set once, after the numbered
        ' groups.
        lblMaxDuplicates.Text = YSUtil_GetHelpForControl(m_langStrings, "2630")
    End Sub

    ''' <summary>
    ''' Reading Name from the control, rather than writing a literal, keeps the value passed to
    ''' HandleMouseMove equal to the designer name even if the control is renamed. Each per-field
    ''' handler that follows works the same way and ignores both eventSender and the mouse position.
    ''' </summary>
    Private Sub chkAppointmentSubject_MouseMove(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.MouseEventArgs) Handles chkAppointmentSubject.MouseMove
        Dim controlName As String = chkAppointmentSubject.Name
        HandleMouseMove(controlName)
    End Sub

    Private Sub chkLocation_MouseMove(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.MouseEventArgs) Handles chkLocation.MouseMove
        Dim controlName As String = chkLocation.Name
        HandleMouseMove(controlName)
    End Sub

    Private Sub chkStart_MouseMove(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.MouseEventArgs) Handles chkStart.MouseMove
        Dim controlName As String = chkStart.Name
        HandleMouseMove(controlName)
    End Sub

    Private Sub chkEnd_MouseMove(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.MouseEventArgs) Handles chkEnd.MouseMove
        Dim controlName As String = chkEnd.Name
        HandleMouseMove(controlName)
    End Sub

    Private Sub chkAppointmentBody_MouseMove(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.MouseEventArgs) Handles chkAppointmentBody.MouseMove
        Dim controlName As String = chkAppointmentBody.Name
        HandleMouseMove(controlName)
    End Sub

    Private Sub chkRecurrenceState_MouseMove(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.MouseEventArgs) Handles chkRecurrenceState.MouseMove
        Dim controlName As String = chkRecurrenceState.Name
        HandleMouseMove(controlName)
    End Sub

    Private Sub chkCategories_MouseMove(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.MouseEventArgs) Handles chkCategories.MouseMove
        Dim controlName As String = chkCategories.Name
        HandleMouseMove(controlName)
    End Sub

    Private Sub chkRequiredAttendees_MouseMove(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.MouseEventArgs) Handles chkRequiredAttendees.MouseMove
        Dim controlName As String = chkRequiredAttendees.Name
        HandleMouseMove(controlName)
    End Sub

    ''' <summary>
    ''' One handler serves all eight delete buttons, and it always passes cmdDelete1's name,
    ''' whichever copy raised the event. HandleMouseMove therefore cannot tell the copies apart, and
    ''' every copy gets the same response. A new copy only reaches this code once it is added to the
    ''' Handles clause.
    ''' </summary>
    Private Sub cmdDelete_MouseMove(ByVal eventSender As Object, ByVal eventArgs As System.Windows.Forms.MouseEventArgs) Handles cmdDelete1.MouseMove, cmdDelete2.MouseMove, cmdDelete3.MouseMove, cmdDelete4.MouseMove, cmdDelete5.MouseMove, cmdDelete6.MouseMove, cmdDelete7.MouseMove, cmdDelete8.MouseMove
        HandleMouseMove(cmdDelete1.Name)
    End Sub

    ''' <summary>
    ''' The progress bars get no caption above, but moving over any of the eight copies still
    ''' reports ProgressBar1's name.
    ''' </summary>
    Private Sub ProgressBar_MouseMove(ByVal eventSender As Object, ByVal eventArgs As System.Windows.Forms.MouseEventArgs) Handles ProgressBar1.MouseMove, ProgressBar2.MouseMove, ProgressBar3.MouseMove, ProgressBar4.MouseMove, ProgressBar5.MouseMove, ProgressBar6.MouseMove, ProgressBar7.MouseMove, ProgressBar8.MouseMove
        HandleMouseMove(ProgressBar1.Name)
    End Sub

    ''' <summary>
    ''' Every folder-name label, copies 1 to 8, reports lblFolderName1's name. This matches the
    ''' shared caption key 1750 used for copies 1 to 3.
    ''' </summary>
    Private Sub lblFolderName_MouseMove(ByVal eventSender As Object, ByVal eventArgs As System.Windows.Forms.MouseEventArgs) Handles lblFolderName1.MouseMove, lblFolderName2.MouseMove, lblFolderName3.MouseMove, lblFolderName4.MouseMove, lblFolderName5.MouseMove, lblFolderName6.MouseMove, lblFolderName7.MouseMove, lblFolderName8.MouseMove
        HandleMouseMove(lblFolderName1.Name)
    End Sub

    ''' <summary>
    ''' Moving over any move-to button reports cmdMoveTo1. The eventSender argument, which would
    ''' identify the actual copy, is not used.
    ''' </summary>
    Private Sub cmdMoveTo_MouseMove(ByVal eventSender As Object, ByVal eventArgs As System.Windows.Forms.MouseEventArgs) Handles cmdMoveTo1.MouseMove, cmdMoveTo2.MouseMove, cmdMoveTo3.MouseMove, cmdMoveTo4.MouseMove, cmdMoveTo5.MouseMove, cmdMoveTo6.MouseMove, cmdMoveTo7.MouseMove, cmdMoveTo8.MouseMove
        HandleMouseMove(cmdMoveTo1.Name)
    End Sub

    ''' <summary>
    ''' All eight destination text boxes report txtMoveTo1's name, so they share one response no
    ''' matter which copy has the pointer.
    ''' </summary>
    Private Sub txtMoveTo_MouseMove(ByVal eventSender As Object, ByVal eventArgs As System.Windows.Forms.MouseEventArgs) Handles txtMoveTo1.MouseMove, txtMoveTo2.MouseMove, txtMoveTo3.MouseMove, txtMoveTo4.MouseMove, txtMoveTo5.MouseMove, txtMoveTo6.MouseMove, txtMoveTo7.MouseMove, txtMoveTo8.MouseMove
        HandleMouseMove(txtMoveTo1.Name)
    End Sub

    ''' <summary>
    ''' The move option in each copy reports optMove1's name. The delete option below follows the
    ''' same pattern with optDelete1.
    ''' </summary>
    Private Sub optMove_MouseMove(ByVal eventSender As Object, ByVal eventArgs As System.Windows.Forms.MouseEventArgs) Handles optMove1.MouseMove, optMove2.MouseMove, optMove3.MouseMove, optMove4.MouseMove, optMove5.MouseMove, optMove6.MouseMove, optMove7.MouseMove, optMove8.MouseMove
        HandleMouseMove(optMove1.Name)
    End Sub

    ''' <summary>
    ''' Pairs with optMove_MouseMove: each option button in every copy passes only copy 1's name to
    ''' HandleMouseMove.
    ''' </summary>
    Private Sub optDelete_MouseMove(ByVal eventSender As Object, ByVal eventArgs As System.Windows.Forms.MouseEventArgs) Handles optDelete1.MouseMove, optDelete2.MouseMove, optDelete3.MouseMove, optDelete4.MouseMove, optDelete5.MouseMove, optDelete6.MouseMove, optDelete7.MouseMove, optDelete8.MouseMove
        HandleMouseMove(optDelete1.Name)
    End Sub

    ''' <summary>
    ''' The folder-name lists get no caption from SetControlsWithLocalStrings. They still take part
    ''' in mouse-move handling, always as lstFolderName1.
    ''' </summary>
    Private Sub lstFolderName_MouseMove(ByVal eventSender As Object, ByVal eventArgs As System.Windows.Forms.MouseEventArgs) Handles lstFolderName1.MouseMove, lstFolderName2.MouseMove, lstFolderName3.MouseMove, lstFolderName4.MouseMove, lstFolderName5.MouseMove, lstFolderName6.MouseMove, lstFolderName7.MouseMove, lstFolderName8.MouseMove
        HandleMouseMove(lstFolderName1.Name)
    End Sub

    ''' <summary>
    ''' All eight folder-choice buttons report cmdChooseFolder1. Their captions, where set, all use
    ''' key 1741.
    ''' </summary>
    Private Sub cmdChooseFolder_MouseMove(ByVal eventSender As Object, ByVal eventArgs As System.Windows.Forms.MouseEventArgs) Handles cmdChooseFolder1.MouseMove, cmdChooseFolder2.MouseMove, cmdChooseFolder3.MouseMove, cmdChooseFolder4.MouseMove, cmdChooseFolder5.MouseMove, cmdChooseFolder6.MouseMove, cmdChooseFolder7.MouseMove, cmdChooseFolder8.MouseMove
        HandleMouseMove(cmdChooseFolder1.Name)
    End Sub

    ''' <summary>
    ''' The multi-choice buttons report cmdChooseMulti1 for every copy, in line with the single
    ''' caption key 2240 they share.
    ''' </summary>
    Private Sub cmdChooseMulti_MouseMove(ByVal eventSender As Object, ByVal eventArgs As System.Windows.Forms.MouseEventArgs) Handles cmdChooseMulti1.MouseMove, cmdChooseMulti2.MouseMove, cmdChooseMulti3.MouseMove, cmdChooseMulti4.MouseMove, cmdChooseMulti5.MouseMove, cmdChooseMulti6.MouseMove, cmdChooseMulti7.MouseMove, cmdChooseMulti8.MouseMove
        HandleMouseMove(cmdChooseMulti1.Name)
    End Sub

    ''' <summary>
    ''' Contact field handlers start here. Each passes its own check box name, because these boxes
    ''' exist once and need no copy-1 mapping.
    ''' </summary>
    Private Sub chkFirstName_MouseMove(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.MouseEventArgs) Handles chkFirstName.MouseMove
        Dim controlName As String = chkFirstName.Name
        HandleMouseMove(controlName)
    End Sub

    Private Sub chkCompanyName_MouseMove(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.MouseEventArgs) Handles chkCompanyName.MouseMove
        Dim controlName As String = chkCompanyName.Name
        HandleMouseMove(controlName)
    End Sub

    Private Sub chkHomeAddress_MouseMove(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.MouseEventArgs) Handles chkHomeAddress.MouseMove
        Dim controlName As String = chkHomeAddress.Name
        HandleMouseMove(controlName)
    End Sub

    Private Sub chkBusinessAddress_MouseMove(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.MouseEventArgs) Handles chkBusinessAddress.MouseMove
        Dim controlName As String = chkBusinessAddress.Name
        HandleMouseMove(controlName)
    End Sub

    Private Sub chkBusinessTelephone_MouseMove(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.MouseEventArgs) Handles chkBusinessTelephone.MouseMove
        Dim controlName As String = chkBusinessTelephone.Name
        HandleMouseMove(controlName)
    End Sub

    ''' <summary>
    ''' chkNotesArea is handled like the other contact boxes; its caption key 3173 is set in
    ''' SetControlsWithLocalStrings, between the business telephone and fax boxes.
    ''' </summary>
    Private Sub chkNotesArea_MouseMove(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.MouseEventArgs) Handles chkNotesArea.MouseMove
        Dim controlName As String = chkNotesArea.Name
        HandleMouseMove(controlName)
    End Sub

    Private Sub chkBusinessFax_MouseMove(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.MouseEventArgs) Handles chkBusinessFax.MouseMove
        Dim controlName As String = chkBusinessFax.Name
        HandleMouseMove(controlName)
    End Sub

    Private Sub chkEmailAddress_MouseMove(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.MouseEventArgs) Handles chkEmailAddress.MouseMove
        Dim controlName As String = chkEmailAddress.Name
        HandleMouseMove(controlName)
    End Sub

    Private Sub chkHomePhone_MouseMove(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.MouseEventArgs) Handles chkHomePhone.MouseMove
        Dim controlName As String = chkHomePhone.Name
        HandleMouseMove(controlName)
    End Sub

    Private Sub chkMobilePhone_MouseMove(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.MouseEventArgs) Handles chkMobilePhone.MouseMove
        Dim controlName As String = chkMobilePhone.Name
        HandleMouseMove(controlName)
    End Sub

    Private Sub chkLastName_MouseMove(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.MouseEventArgs) Handles chkLastName.MouseMove
        Dim controlName As String = chkLastName.Name
        HandleMouseMove(controlName)
    End Sub

    Private Sub chkFileAs_MouseMove(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.MouseEventArgs) Handles chkFileAs.MouseMove
        Dim controlName As String = chkFileAs.Name
        HandleMouseMove(controlName)
    End Sub

    ''' <summary>
    ''' Message field handlers start here. They cover the same eight boxes captioned with keys 3160
    ''' to 3166 and 3186.
    ''' </summary>
    Private Sub chkBody_MouseMove(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.MouseEventArgs) Handles chkBody.MouseMove
        Dim controlName As String = chkBody.Name
        HandleMouseMove(controlName)
    End Sub

    Private Sub chkSenderName_MouseMove(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.MouseEventArgs) Handles chkSenderName.MouseMove
        Dim controlName As String = chkSenderName.Name
        HandleMouseMove(controlName)
    End Sub

    Private Sub chkSentTime_MouseMove(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.MouseEventArgs) Handles chkSentTime.MouseMove
        Dim controlName As String = chkSentTime.Name
        HandleMouseMove(controlName)
    End Sub

    Private Sub chkSubject_MouseMove(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.MouseEventArgs) Handles chkSubject.MouseMove
        Dim controlName As String = chkSubject.Name
        HandleMouseMove(controlName)
    End Sub

    ''' <summary>
    ''' chkAttachmentsCount is grouped with the message fields here and in the caption routine, even
    ''' though its key 3186 falls inside the appointment range.
    ''' </summary>
    Private Sub chkAttachmentsCount_MouseMove(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.MouseEventArgs) Handles chkAttachmentsCount.MouseMove
        Dim controlName As String = chkAttachmentsCount.Name
        HandleMouseMove(controlName)
    End Sub

    Private Sub chkImportance_MouseMove(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.MouseEventArgs) Handles chkImportance.MouseMove
        Dim controlName As String = chkImportance.Name
        HandleMouseMove(controlName)
    End Sub

    Private Sub chkReceivedTime_MouseMove(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.MouseEventArgs) Handles chkReceivedTime.MouseMove
        Dim controlName As String = chkReceivedTime.Name
        HandleMouseMove(controlName)
    End Sub

    ''' <summary>
    ''' This is the last per-field handler. A new field check box needs both a caption line in
    ''' SetControlsWithLocalStrings and a handler like this one to take part in mouse-move handling.
    ''' </summary>
    Private Sub chkRecipientsName_MouseMove(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.MouseEventArgs) Handles chkRecipientsName.MouseMove
        Dim controlName As String = chkRecipientsName.Name
        HandleMouseMove(controlName)
    End Sub

End Class
