' Stand-in for the mail client's object model (no package serves it here, and there is no COM).
' Application opens a mailbox file: <Stores><Store StoreID Name><Folder EntryID Name
' DefaultItemType>, items as elements named by their class with their properties as attributes
' (dates ISO 8601, Attachments a count). Items stay live, and the file is written back after
' each Delete or Move.
Imports System.Globalization
Imports System.Reflection
Imports System.Text.RegularExpressions
Imports System.Xml.Linq

Public Enum OlItemType
    olMailItem = 0
    olAppointmentItem = 1
    olContactItem = 2
    olTaskItem = 3
    olJournalItem = 4
    olNoteItem = 5
    olPostItem = 6
End Enum

Public Class Application
    Private ReadOnly m_path As String
    Private ReadOnly m_document As XDocument
    Private ReadOnly m_session As [NameSpace]

    Public Sub New(ByVal mailboxPath As String)
        m_path = mailboxPath
        m_document = XDocument.Load(mailboxPath)
        m_session = New [NameSpace](Me, m_document)
    End Sub

    ''' <summary>
    ''' Fixed here, whereas Outlook reports the version of the installed client, including its build
    ''' number.
    ''' </summary>
    Public ReadOnly Property Version As String = "12.0"

    ''' <summary>
    ''' The type argument is ignored here, while Outlook accepts only "MAPI".
    ''' </summary>
    Public Function GetNamespace(ByVal type As String) As [NameSpace]
        Return m_session
    End Function

    Friend Sub Save()
        m_document.Save(m_path)
    End Sub
End Class

Public Class [NameSpace]
    Private ReadOnly m_application As Application
    Private ReadOnly m_document As XDocument

    Friend Sub New(ByVal application As Application, ByVal document As XDocument)
        m_application = application
        m_document = document
    End Sub

    ''' <summary>
    ''' The top folder of each store.
    ''' </summary>
    Public ReadOnly Property Folders As List(Of MAPIFolder)
        Get
            ' A plain list indexed from 0, unlike Outlook's Folders collection, which counts from
            ' 1.
            Return m_document.Root.Elements("Store").Select(Function(e) New MAPIFolder(m_application, e)).ToList()
        End Get
    End Property

    ''' <summary>
    ''' The folder with these ids, or Nothing when there is none.
    ''' </summary>
    Public Function GetFolderFromID(ByVal entryId As String, ByVal storeId As String) As MAPIFolder
        ' A missing folder gives Nothing here, whereas Outlook raises an error.
        Dim found As XElement = m_document.Descendants("Folder").FirstOrDefault(
            Function(e) CStr(e.Attribute("EntryID")) = entryId AndAlso CStr(e.Ancestors("Store").First().Attribute("StoreID")) = storeId)
        Return If(found Is Nothing, Nothing, New MAPIFolder(m_application, found))
    End Function

    ''' <summary>
    ''' A dialog listing every folder; Cancel gives Nothing.
    ''' </summary>
    Public Function PickFolder() As MAPIFolder
        Dim choices As New List(Of MAPIFolder)
        Using dialog As New Form With {.Text = "Select Folder", .ClientSize = New Drawing.Size(300, 300), .StartPosition = FormStartPosition.CenterParent}
            Dim list As New ListBox With {.Name = "lstFolders", .Dock = DockStyle.Top, .Height = 260}
            Dim ok As New Button With {.Name = "cmdOK", .Text = "OK", .DialogResult = DialogResult.OK, .Location = New Drawing.Point(130, 268)}
            Dim cancel As New Button With {.Name = "cmdCancel", .Text = "Cancel", .DialogResult = DialogResult.Cancel, .Location = New Drawing.Point(215, 268)}
            AddFolders(Folders, 0, choices, list)
            dialog.Controls.AddRange(New Control() {list, ok, cancel})
            dialog.AcceptButton = ok
            dialog.CancelButton = cancel
            If dialog.ShowDialog() = DialogResult.OK AndAlso list.SelectedIndex >= 0 Then
                Return choices(list.SelectedIndex)
            End If
        End Using
        Return Nothing
    End Function

    Private Sub AddFolders(ByVal folders As List(Of MAPIFolder), ByVal depth As Integer, ByVal choices As List(Of MAPIFolder), ByVal list As ListBox)
        For Each folder As MAPIFolder In folders
            choices.Add(folder)
            list.Items.Add(New String(" "c, depth * 2) & folder.Name)
            AddFolders(folder.Folders, depth + 1, choices, list)
        Next
    End Sub
End Class

''' <summary>
''' A store's top folder or one of its folders.
''' </summary>
Public Class MAPIFolder
    Private ReadOnly m_application As Application
    Friend ReadOnly Element As XElement

    Friend Sub New(ByVal application As Application, ByVal element As XElement)
        m_application = application
        Me.Element = element
    End Sub

    Public ReadOnly Property Application As Application
        Get
            Return m_application
        End Get
    End Property

    Public ReadOnly Property Name As String
        Get
            Return CStr(Element.Attribute("Name"))
        End Get
    End Property

    Public ReadOnly Property EntryID As String
        Get
            Return If(CStr(Element.Attribute("EntryID")), "")
        End Get
    End Property

    Public ReadOnly Property StoreID As String
        Get
            Return CStr(Element.AncestorsAndSelf("Store").First().Attribute("StoreID"))
        End Get
    End Property

    Public ReadOnly Property DefaultItemType As OlItemType
        Get
            Return CType(CInt(If(CStr(Element.Attribute("DefaultItemType")), "0")), OlItemType)
        End Get
    End Property

    ''' <summary>
    ''' Also indexed from 0, unlike Outlook's Folders collection.
    ''' </summary>
    Public ReadOnly Property Folders As List(Of MAPIFolder)
        Get
            Return Element.Elements("Folder").Select(Function(e) New MAPIFolder(m_application, e)).ToList()
        End Get
    End Property

    Public ReadOnly Property Items As Items
        Get
            Return New Items(Me)
        End Get
    End Property

    Friend Function ItemList() As List(Of OutlookItem)
        Return Element.Elements().Where(Function(e) e.Name.LocalName <> "Folder").Select(Function(e) OutlookItem.Create(m_application, e)).ToList()
    End Function
End Class

''' <summary>
''' A folder's items, counted from 1, in the order of the last Sort. They stay live: an item
''' deleted or moved away no longer counts.
''' </summary>
Public Class Items
    Private ReadOnly m_folder As MAPIFolder
    Private m_sortFields As String() = {}

    Friend Sub New(ByVal folder As MAPIFolder)
        m_folder = folder
    End Sub

    ''' <summary>
    ''' Orders the items by the properties named as "[A], [B]"; equal items keep their order.
    ''' </summary>
    Public Sub Sort(ByVal sortProperty As String, Optional ByVal descending As Object = Nothing)
        ' The descending argument is ignored, so items always sort ascending, unlike Outlook's
        ' Sort.
        m_sortFields = Regex.Matches(sortProperty, "\[([^\]]+)\]").Cast(Of Match)().Select(Function(m) m.Groups(1).Value).ToArray()
    End Sub

    Private Function Sorted() As List(Of OutlookItem)
        Return m_folder.ItemList().OrderBy(Function(i) i, Comparer(Of OutlookItem).Create(AddressOf CompareItems)).ToList()
    End Function

    Private Function CompareItems(ByVal x As OutlookItem, ByVal y As OutlookItem) As Integer
        For Each field As String In m_sortFields
            Dim order As Integer = Comparer.Default.Compare(x.Value(field), y.Value(field))
            If order <> 0 Then Return order
        Next
        Return 0
    End Function

    Public ReadOnly Property Count As Integer
        Get
            Return m_folder.ItemList().Count
        End Get
    End Property

    Default Public ReadOnly Property Item(ByVal index As Object) As Object
        Get
            Return Sorted()(CInt(index) - 1)
        End Get
    End Property
End Class

Public Class Attachments
    Public ReadOnly Count As Integer

    Friend Sub New(ByVal count As Integer)
        Me.Count = count
    End Sub
End Class

''' <summary>
''' What every item has. Each public field is read from the attribute of its name.
''' </summary>
Public MustInherit Class OutlookItem
    Private m_application As Application
    Private m_element As XElement

    Public Subject As String
    Public Body As String
    Public Categories As String
    Public Importance As Integer
    Public Attachments As Attachments

    Friend Shared Function Create(ByVal application As Application, ByVal element As XElement) As OutlookItem
        Dim item As OutlookItem = CType(Activator.CreateInstance(GetType(OutlookItem).Assembly.GetType(GetType(OutlookItem).Namespace & "." & element.Name.LocalName, True)), OutlookItem)
        item.m_application = application
        item.m_element = element
        For Each field As FieldInfo In item.GetType().GetFields()
            ' A missing attribute leaves number and date fields at their .NET defaults, whereas
            ' Outlook shows an unset date as a fixed far-future placeholder.
            Dim text As String = CStr(element.Attribute(field.Name))
            If field.FieldType Is GetType(Attachments) Then
                field.SetValue(item, New Attachments(CInt(If(text, "0"))))
            ElseIf text IsNot Nothing Then
                field.SetValue(item, Convert.ChangeType(text, field.FieldType, CultureInfo.InvariantCulture))
            ElseIf field.FieldType Is GetType(String) Then
                field.SetValue(item, "")
            End If
        Next
        Return item
    End Function

    ''' <summary>
    ''' The value of the field or property of that name, in any case.
    ''' </summary>
    Friend Function Value(ByVal name As String) As Object
        Dim flags As BindingFlags = BindingFlags.Public Or BindingFlags.Instance Or BindingFlags.IgnoreCase
        Dim field As FieldInfo = [GetType]().GetField(name, flags)
        Return If(field IsNot Nothing, field.GetValue(Me), [GetType]().GetProperty(name, flags).GetValue(Me, Nothing))
    End Function

    Public ReadOnly Property [Class] As OlItemType
        Get
            ' Gives an OlItemType value built from the class name, whereas Outlook's Class returns
            ' an OlObjectClass value, so the numbers differ from Outlook's for every item type.
            Return CType([Enum].Parse(GetType(OlItemType), "ol" & [GetType]().Name), OlItemType)
        End Get
    End Property

    Public Sub Delete()
        ' The item is removed from the file outright, whereas Outlook's Delete moves it to the
        ' Deleted Items folder.
        m_element.Remove()
        m_application.Save()
    End Sub

    Public Function Move(ByVal destinationFolder As MAPIFolder) As Object
        m_element.Remove()
        destinationFolder.Element.Add(m_element)
        m_application.Save()
        Return Create(m_application, m_element)
    End Function
End Class

Public Class MailItem
    Inherits OutlookItem
    Public SenderName As String
    Public [To] As String
    Public SentOn As Date
    Public ReceivedTime As Date
End Class

Public Class PostItem
    Inherits OutlookItem
    Public SenderName As String
    Public SentOn As Date
    Public ReceivedTime As Date
End Class

Public Class ContactItem
    Inherits OutlookItem
    Public FirstName As String
    Public LastName As String
    Public CompanyName As String
    Public FileAs As String
    Public BusinessAddress As String
    Public HomeAddress As String
    Public BusinessTelephoneNumber As String
    Public Business2TelephoneNumber As String
    Public BusinessFaxNumber As String
    Public HomeTelephoneNumber As String
    Public Home2TelephoneNumber As String
    Public MobileTelephoneNumber As String
    Public Email1Address As String
    Public Email2Address As String
    Public Email3Address As String

    Public ReadOnly Property FullName As String
        Get
            Return Trim(FirstName & " " & LastName)
        End Get
    End Property

    Public ReadOnly Property LastNameAndFirstName As String
        Get
            Return If(FirstName = "", LastName, LastName & ", " & FirstName)
        End Get
    End Property

    Public ReadOnly Property FullNameAndCompany As String
        Get
            Return If(CompanyName = "", FullName, FullName & vbCrLf & CompanyName)
        End Get
    End Property
End Class

Public Class AppointmentItem
    Inherits OutlookItem
    Public Start As Date
    Public [End] As Date
    Public Location As String
    Public RequiredAttendees As String
    Public RecurrenceState As Integer
End Class

Public Class TaskItem
    Inherits OutlookItem
    Public DueDate As Date
    Public StartDate As Date
    Public Status As Integer
    Public PercentComplete As Integer
    Public Owner As String
End Class

Public Class NoteItem
    Inherits OutlookItem
    Public Color As Integer
End Class

Public Class JournalItem
    Inherits OutlookItem
    Public Start As Date
    Public [End] As Date
    Public ContactNames As String
End Class
