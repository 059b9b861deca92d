Imports System.IO
Imports System.Reflection
Imports DupElimHost
Imports ElnetoShared

<Assembly: Xunit.CollectionBehavior(DisableTestParallelization:=True)>

''' <summary>
''' Opens the page as the host does, on a mailbox file made by the test, with no saved settings,
''' and answers the modal windows that open while the test presses the page's buttons.
''' </summary>
Public Class Driver
    Implements IDisposable

    Public ReadOnly MailboxPath As String = Path.GetTempFileName()
    Public Host As HostForm
    ''' <summary>Caption and text of each modal window answered, in order.</summary>
    Public ReadOnly Seen As New List(Of String)

    Private Shared ReadOnly Sections As String() = {"DupElim", "DuplicateEliminatorEmails", "DuplicateEliminatorContacts",
        "DuplicateEliminatorAppointments", "DuplicateEliminatorTasks", "DuplicateEliminatorNotes", "DuplicateEliminatorJournals",
        "DuplicateEliminatorPosts", "DuplicateEliminatorAcross", CYSUtil.YSUtil_GetAppTitle()}

    Public Sub New(Optional ByVal mailbox As String = "<Stores/>")
        For Each section As String In Sections
            Try
                DeleteSetting(CYSUtil.YSUtil_GetAppTitle(), section)
            Catch ex As ArgumentException
            End Try
        Next
        For Each report As String In Directory.GetFiles(CYSUtil.YSUtil_GetAppDataFolder(False))
            File.Delete(report)
        Next
        File.WriteAllText(MailboxPath, mailbox)
        Open()
    End Sub

    ''' <summary>Closes the page and opens a new one, as the host does.</summary>
    Public Sub Open()
        If Host IsNot Nothing Then Host.Dispose()
        Host = New HostForm(MailboxPath)
        Answering(AddressOf Host.Show)
    End Sub

    Public ReadOnly Property Page As DupElimProp.UC1
        Get
            Return Host.Page
        End Get
    End Property

    Public Function Find(Of T As Control)(ByVal name As String) As T
        Return CType(Page.Controls.Find(name, True).Single(), T)
    End Function

    ''' <summary>Every control of that type on the page, hidden tabs included.</summary>
    Public Function All(Of T As Control)(Optional ByVal parent As Control = Nothing) As List(Of T)
        Dim found As New List(Of T)
        For Each child As Control In If(parent, Page).Controls
            If TypeOf child Is T Then found.Add(CType(child, T))
            found.AddRange(All(Of T)(child))
        Next
        Return found
    End Function

    Public Function Tabs() As C1.Win.C1Command.C1DockingTab
        Return Find(Of C1.Win.C1Command.C1DockingTab)("vsIndexTab1")
    End Function

    ''' <summary>Raises a protected event handler of a control, such as OnMouseMove.</summary>
    Public Shared Sub Raise(ByVal target As Control, ByVal handler As String, ByVal args As EventArgs)
        GetType(Control).GetMethod(handler, BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(target, New Object() {args})
    End Sub

    ''' <summary>Leaves a text box: raises its Validating and tells whether it was refused.</summary>
    Public Function Leave(ByVal name As String) As Boolean
        Dim args As New ComponentModel.CancelEventArgs()
        Answering(Sub() Raise(Find(Of Control)(name), "OnValidating", args))
        Return args.Cancel
    End Function

    ''' <summary>Clicks a control of the page as the user does.</summary>
    Public Sub Click(ByVal name As String)
        Raise(Find(Of Control)(name), "OnClick", EventArgs.Empty)
    End Sub

    Public Sub Point(ByVal name As String)
        Raise(Find(Of Control)(name), "OnMouseMove", New MouseEventArgs(MouseButtons.None, 0, 1, 1, 0))
    End Sub

    ''' <summary>Presses the host's Apply button.</summary>
    Public Sub Apply()
        Answering(AddressOf Host.ApplyButton.PerformClick)
    End Sub

    ''' <summary>Presses a button of the page, answering the windows that open meanwhile.</summary>
    Public Sub Press(ByVal name As String, ParamArray answers As Action(Of Form)())
        Answering(AddressOf Find(Of Button)(name).PerformClick, answers)
    End Sub

    ''' <summary>
    ''' Runs the action; each modal window that opens meanwhile gets the next answer (one left
    ''' over is closed with Cancel).
    ''' </summary>
    Public Sub Answering(ByVal action As Action, ParamArray answers As Action(Of Form)())
        Dim pending As New Queue(Of Action(Of Form))(answers)
        Dim answered As New HashSet(Of Form)
        Using timer As New Timer With {.Interval = 20}
            AddHandler timer.Tick,
                Sub()
                    For Each dialog As Form In Application.OpenForms.Cast(Of Form)().Where(Function(f) f.Modal AndAlso f.Visible AndAlso Not answered.Contains(f)).ToList()
                        answered.Add(dialog)
                        Dim text As FieldInfo = dialog.GetType().GetField("msgbox_text", BindingFlags.NonPublic Or BindingFlags.Instance)
                        Seen.Add(dialog.Text & ": " & If(text Is Nothing, "", CStr(text.GetValue(dialog))))
                        If pending.Count > 0 Then
                            pending.Dequeue()(dialog)
                        Else
                            dialog.DialogResult = DialogResult.Cancel
                        End If
                    Next
                End Sub
            timer.Start()
            action()
            Application.DoEvents()
        End Using
        Assert.Empty(pending)
    End Sub

    ''' <summary>Answers a window by pressing its button with that text.</summary>
    Public Shared Function Reply(ByVal buttonText As String) As Action(Of Form)
        Return Sub(dialog)
                   Dim button As Button = dialog.Controls.OfType(Of Button)().FirstOrDefault(Function(b) b.Text.Replace("&", "") = buttonText)
                   If button Is Nothing Then dialog.DialogResult = DialogResult.Abort Else button.PerformClick()
               End Sub
    End Function

    ''' <summary>Answers a folder picker: selects (or ticks) the folders with these names, then OK.</summary>
    Public Shared Function Choose(ParamArray folderNames As String()) As Action(Of Form)
        Return Sub(dialog)
                   Dim list As ListBox = CType(dialog.Controls("lstFolders"), ListBox)
                   For i As Integer = 0 To list.Items.Count - 1
                       Dim wanted As Boolean = folderNames.Contains(CStr(list.Items(i)).Trim())
                       If TypeOf list Is CheckedListBox Then
                           CType(list, CheckedListBox).SetItemChecked(i, wanted)
                       ElseIf wanted Then
                           list.SelectedIndex = i
                       End If
                   Next
                   Reply("OK")(dialog)
               End Sub
    End Function

    Public Function Mailbox() As XDocument
        Return XDocument.Load(MailboxPath)
    End Function

    Public Function Report() As String
        Return File.ReadAllText(CYSUtil.YSUtil_GetAppDataFolder(False) & "Eliminate Duplicates Report.txt")
    End Function

    Public Sub Dispose() Implements IDisposable.Dispose
        Host.Dispose()
        File.Delete(MailboxPath)
    End Sub
End Class
