' Declares the state and constants for a Windows Forms user control that is exposed to COM under a
' ProgId and implements the host engine's module property interface. Field numbers for each item
' kind are held as Short constants. The kinds are email, contact, appointment, task, note,
' journal, post and cross-folder. After the designer components are built, the constructor sizes
' the option grid and the folder arrays from m_totalIndex. A Win32 shell call is also declared for
' the control's use.
Imports Microsoft.Win32
Imports System.Runtime.InteropServices
Imports ElnetoShared
Imports ElnetoRegistration

<Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> <System.Runtime.InteropServices.ProgId("UC1_NET.UC1")> Partial Public Class UC1
    Inherits System.Windows.Forms.UserControl
    Implements ElnetoInterfaceEngine.IModulePropAPI

#Region " component designer generated code "

    ' Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer
    ''' <summary>
    ''' Each item kind numbers its fields from 1 on its own, so one value names a different field
    ''' depending on the kind: 8 is the recipients name for email, the email address for contacts
    ''' and the required attendees for appointments.
    ''' </summary>
    Private Const m_emailOption_subject As Short = 1
    Private Const m_emailOption_body As Short = 2
    Private Const m_emailOption_attachments As Short = 3
    Private Const m_emailOption_senderName As Short = 4
    Private Const m_emailOption_importance As Short = 5
    Private Const m_emailOption_sentTime As Short = 6
    Private Const m_emailOption_receivedTime As Short = 7
    Private Const m_emailOption_recipientsName As Short = 8

    ''' <summary>
    ''' Contact numbers run highest, reaching 12, which equals the second upper bound given to
    ''' m_options in the constructor, so every option number declared here fits inside that
    ''' dimension.
    ''' </summary>
    Private Const m_contactOption_firstName As Short = 1
    Private Const m_contactOption_companyName As Short = 2
    Private Const m_contactOption_businessAddr As Short = 3
    Private Const m_contactOption_homeAddr As Short = 4
    Private Const m_contactOption_businessPhone As Short = 5
    Private Const m_contactOption_businessFax As Short = 6
    Private Const m_contactOption_notesArea As Short = 7
    Private Const m_contactOption_email As Short = 8
    Private Const m_contactOption_homePhone As Short = 9
    Private Const m_contactOption_mobilePhone As Short = 10
    Private Const m_contactOption_lastName As Short = 11
    Private Const m_contactOption_fileAs As Short = 12

    Private Const m_apptOption_subject As Short = 1
    Private Const m_apptOption_location As Short = 2
    Private Const m_apptOption_start As Short = 3
    Private Const m_apptOption_end As Short = 4
    Private Const m_apptOption_body As Short = 5
    Private Const m_apptOption_categories As Short = 6
    Private Const m_apptOption_recurrenceState As Short = 7
    Private Const m_apptOption_requiredAttendees As Short = 8

    Private Const m_taskOption_subject As Short = 1
    Private Const m_taskOption_dueDate As Short = 2
    Private Const m_taskOption_startDate As Short = 3
    Private Const m_taskOption_status As Short = 4
    Private Const m_taskOption_importance As Short = 5
    Private Const m_taskOption_percentComplete As Short = 6
    Private Const m_taskOption_owner As Short = 7
    Private Const m_taskOption_body As Short = 8

    Private Const m_noteOption_subject As Short = 1
    Private Const m_noteOption_color As Short = 2
    Private Const m_noteOption_body As Short = 3

    Private Const m_journalOption_subject As Short = 1
    Private Const m_journalOption_body As Short = 2
    Private Const m_journalOption_attachmentsCount As Short = 3
    Private Const m_journalOption_categories As Short = 4
    Private Const m_journalOption_start As Short = 5
    Private Const m_journalOption_end As Short = 6
    Private Const m_journalOption_contactNames As Short = 7

    ''' <summary>
    ''' Post numbers 1 to 7 name the same fields as the cross-folder set below, and the cross-folder
    ''' set adds 8 for recipients name, matching the email set.
    ''' </summary>
    Private Const m_postOption_subject As Short = 1
    Private Const m_postOption_body As Short = 2
    Private Const m_postOption_attachmentsCount As Short = 3
    Private Const m_postOption_senderName As Short = 4
    Private Const m_postOption_importance As Short = 5
    Private Const m_postOption_sentTime As Short = 6
    Private Const m_postOption_receivedTime As Short = 7

    Private Const m_acrossOption_subject As Short = 1
    Private Const m_acrossOption_body As Short = 2
    Private Const m_acrossOption_attachmentsCount As Short = 3
    Private Const m_acrossOption_senderName As Short = 4
    Private Const m_acrossOption_importance As Short = 5
    Private Const m_acrossOption_sentTime As Short = 6
    Private Const m_acrossOption_receivedTime As Short = 7
    Private Const m_acrossOption_recipientsName As Short = 8

    Private m_host As Object
    Private m_isDirty As Boolean
    Private m_initializing As Boolean
    Private m_options(,) As String
    Private m_maxDuplicates As Integer
    Private m_compareWithinSeconds As Integer
    Private m_lastHotHelp As String
    Private m_errorState As String
    Private m_helpTexts As Collection
    Private m_langStrings As Collection

    Private m_demoCount As Integer

    ''' <summary>
    ''' Parallel arrays indexed 0 to m_totalIndex - 1 and resized together in the constructor; right
    ''' after ReDim every element is Nothing, so each slot needs a check or assignment before use.
    ''' </summary>
    Private m_duplicatesFolderList() As Collection
    Private m_moveToFolderList() As CFolder
    Private m_duplicatesAcrossFolderList As Collection

    Private m_addInId As Integer

    Private m_activation As CActivation
    Private m_isInTrial As Boolean
    Private m_trialLimitReached As Boolean

    ''' <summary>
    ''' Binds to the ANSI entry point of the shell API, so the string arguments are marshalled as
    ''' ANSI text; nShowCmd sets how any launched window appears.
    ''' </summary>
    Private Declare Function ShellExecute Lib "shell32.dll" _
    Alias "ShellExecuteA" ( _
    ByVal hWnd As Integer, _
    ByVal lpOperation As String, _
    ByVal lpFile As String, _
    ByVal lpParameters As String, _
    ByVal lpDirectory As String, _
    ByVal nShowCmd As Integer _
    ) As Integer

    Public Sub New()
        InitializeComponent()
        ' Visual Basic array bounds are inclusive, so with m_totalIndex at 5 this gives 5 rows (0
        ' to 4) by 13 columns (0 to 12); ReDim without Preserve starts every cell empty.
        ReDim m_options(m_totalIndex - 1, 12)
        ReDim m_duplicatesFolderList(m_totalIndex - 1)
        ReDim m_moveToFolderList(m_totalIndex - 1)
    End Sub

#End Region
End Class
