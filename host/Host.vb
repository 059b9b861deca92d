Imports DupElimProp
Imports ElnetoInterfaceEngine
Imports Microsoft.Office.Interop

''' <summary>
''' The engine's answers: the bundle is installed (every product tab shows) and the engine runs
''' unpaid ("isInDemo" is "yes"). Folders are found in the mail client's stores.
''' </summary>
Public Class Engine
    Implements IEngineAPI

    Private ReadOnly m_application As Outlook.Application
    Public ReadOnly Answers As New Dictionary(Of String, String) From {
        {"DupElim/DuplicateEliminatorBundle", "True"},
        {"engine/isInDemo", "yes"}}

    Public Sub New(ByVal application As Outlook.Application)
        m_application = application
    End Sub

    Public Function YSSendMessageToModule(ByVal moduleName As String, ByVal message As String) As String Implements IEngineAPI.YSSendMessageToModule
        Dim answer As String = ""
        Answers.TryGetValue(moduleName & "/" & message, answer)
        Return answer
    End Function

    Public Function YSGetFolder(ByVal entryId As String, ByVal storeId As String) As Object Implements IEngineAPI.YSGetFolder
        Return m_application.GetNamespace("MAPI").GetFolderFromID(entryId, storeId)
    End Function
End Class

''' <summary>
''' The window the engine shows the page in: the page, an Apply button that is enabled while the
''' page is dirty, and a line with the hot help. It is the host object the page calls back.
''' </summary>
Public Class HostForm
    Inherits Form

    Public ReadOnly Page As New UC1
    Public ReadOnly ApplyButton As New Button With {.Text = "&Apply", .Enabled = False, .Dock = DockStyle.Right}
    Public ReadOnly HotHelp As New Label With {.Dock = DockStyle.Fill, .AutoEllipsis = True}
    Public ReadOnly Property OutlookApplication As Outlook.Application
    Public ReadOnly Property Engine As Engine

    Public Sub New(ByVal mailboxPath As String)
        OutlookApplication = New Outlook.Application(mailboxPath)
        Engine = New Engine(OutlookApplication)
        Text = "Eliminate Duplicates"
        ClientSize = New Size(480, 430)
        Dim bar As New Panel With {.Dock = DockStyle.Bottom, .Height = 30}
        bar.Controls.Add(HotHelp)
        bar.Controls.Add(ApplyButton)
        Page.Dock = DockStyle.Fill
        Controls.Add(Page)
        Controls.Add(bar)
        AddHandler ApplyButton.Click, AddressOf ApplyButton_Click
        Page.SetHost(Me)
        Page.Enabled = True
    End Sub

    Private Sub ApplyButton_Click(ByVal sender As Object, ByVal e As EventArgs)
        Page.Apply()
        OnStatusChange()
    End Sub

    Public Sub OnStatusChange()
        ApplyButton.Enabled = Page.Dirty
    End Sub

    Public Sub SetHotHelp(ByVal text As String, ByVal errorState As String)
        HotHelp.Text = text
    End Sub

    Public Sub SetFocus()
        Activate()
    End Sub
End Class

Public Module Program
    Public Sub Main(ByVal args As String())
        Application.EnableVisualStyles()
        Application.Run(New HostForm(args(0)))
    End Sub
End Module
