' Stand-in for the ComponentOne WinForms controls that the page's designer file uses (no
' registry here serves them): thin subclasses of the WinForms controls with the members that the
' designer file and the page call. Style settings are kept and not drawn.
Imports System.ComponentModel

Namespace C1Command
    Public Enum TabStyleEnum
        Office2010
    End Enum

    Public Enum VisualStyle
        Custom
        Office2010Blue
    End Enum

    Public Class SelectedIndexChangingEventArgs
        Inherits EventArgs
        Public ReadOnly NewIndex As Integer

        Public Sub New(ByVal newIndex As Integer)
            Me.NewIndex = newIndex
        End Sub
    End Class

    ''' <summary>
    ''' A tab control whose pages keep their indexes while TabVisible hides some of them:
    ''' TabPages, SelectedIndex, SelectedTab and SelectedIndexChanging count every page.
    ''' </summary>
    Public Class C1DockingTab
        Inherits TabControl
        Implements ISupportInitialize

        Private ReadOnly m_pages As New List(Of C1DockingTabPage)

        Public Event SelectedIndexChanging(ByVal sender As Object, ByVal e As SelectedIndexChangingEventArgs)

        Public Property TabsSpacing As Integer
        Public Property TabStyle As TabStyleEnum
        Public Property VisualStyle As VisualStyle
        Public Property VisualStyleBase As VisualStyle

        Public Shadows ReadOnly Property TabPages As List(Of C1DockingTabPage)
            Get
                Return m_pages
            End Get
        End Property

        Public Shadows ReadOnly Property SelectedTab As C1DockingTabPage
            Get
                Return CType(MyBase.SelectedTab, C1DockingTabPage)
            End Get
        End Property

        Public Shadows Property SelectedIndex As Integer
            Get
                Return m_pages.IndexOf(SelectedTab)
            End Get
            Set(ByVal value As Integer)
                MyBase.SelectedTab = m_pages(value)
            End Set
        End Property

        Protected Overrides Sub OnControlAdded(ByVal e As ControlEventArgs)
            Dim page As C1DockingTabPage = CType(e.Control, C1DockingTabPage)
            If Not m_pages.Contains(page) Then
                m_pages.Add(page)
                page.Owner = Me
            End If
            MyBase.OnControlAdded(e)
        End Sub

        Protected Overrides Sub OnSelectedIndexChanged(ByVal e As EventArgs)
            ' SelectedIndexChanging is raised here after the selection has already changed, and
            ' its arguments offer no way to cancel, whereas ComponentOne raises it before the
            ' change.
            RaiseEvent SelectedIndexChanging(Me, New SelectedIndexChangingEventArgs(SelectedIndex))
            MyBase.OnSelectedIndexChanged(e)
        End Sub

        Friend Sub ShowPage(ByVal page As C1DockingTabPage, ByVal visible As Boolean)
            Dim shown As Boolean = MyBase.TabPages.Contains(page)
            If visible AndAlso Not shown Then
                MyBase.TabPages.Insert(m_pages.Take(m_pages.IndexOf(page)).Count(Function(p) p.TabVisible), page)
            ElseIf shown AndAlso Not visible Then
                MyBase.TabPages.Remove(page)
            End If
        End Sub

        Public Sub BeginInit() Implements ISupportInitialize.BeginInit
        End Sub

        Public Sub EndInit() Implements ISupportInitialize.EndInit
        End Sub
    End Class

    Public Class C1DockingTabPage
        Inherits TabPage

        Friend Owner As C1DockingTab
        Private m_tabVisible As Boolean = True

        Public Property TabForeColorSelected As Color

        Public Property TabVisible As Boolean
            Get
                Return m_tabVisible
            End Get
            Set(ByVal value As Boolean)
                m_tabVisible = value
                Owner.ShowPage(Me, value)
            End Set
        End Property
    End Class
End Namespace

Namespace C1Input
    Public Enum VisualStyle
        Office2010
    End Enum

    Public Class C1Button
        Inherits Button
        Public Property VisualStyleBaseStyle As VisualStyle
    End Class

    Public Class C1TextBox
        Inherits TextBox
        Implements ISupportInitialize

        Public Property BorderColor As Color
        Public Property TextDetached As Boolean
        Public Property VisualStyle As VisualStyle
        Public Property VisualStyleBaseStyle As VisualStyle

        Public Sub BeginInit() Implements ISupportInitialize.BeginInit
        End Sub

        Public Sub EndInit() Implements ISupportInitialize.EndInit
        End Sub
    End Class
End Namespace

Namespace C1List
    Public Enum DataModeEnum
        AddItem
    End Enum

    Public Enum LineStyleEnum
        None
    End Enum

    Public Enum VisualStyle
        Office2010
    End Enum

    Public Class PreviewInfo
        Public Property Location As Point
        Public Property Size As Size
        Public Property ZoomFactor As Double
    End Class

    Public Class PrintInfo
        Public Property PageSettings As Drawing.Printing.PageSettings
    End Class

    Public Class RowDivider
        Public Property Style As LineStyleEnum
    End Class

    ''' <summary>
    ''' A list of text rows filled with AddItem.
    ''' </summary>
    Public Class C1List
        Inherits ListBox
        Implements ISupportInitialize

        Public Property AddItemSeparator As Char
        Public Property Caption As String
        Public Property ColumnHeaders As Boolean
        Public Property DataMode As DataModeEnum
        Public Property DeadAreaBackColor As Color
        Public Property ExtendRightColumn As Boolean
        Public ReadOnly Property Images As New List(Of Image)
        Public Property MatchEntryTimeout As Long
        Public ReadOnly Property PreviewInfo As New PreviewInfo
        Public ReadOnly Property PrintInfo As New PrintInfo
        Public Property PropBag As String
        Public ReadOnly Property RowDivider As New RowDivider
        Public Property RowSubDividerColor As Color
        Public Property ShowHeaderCheckBox As Boolean
        Public Property VisualStyle As VisualStyle

        ''' <summary>
        ''' The whole text becomes one row and AddItemSeparator is ignored, while C1List in AddItem
        ''' mode splits the text on that separator into columns.
        ''' </summary>
        Public Sub AddItem(ByVal text As String)
            Items.Add(text)
        End Sub

        Public Sub ClearItems()
            Items.Clear()
        End Sub

        Public Sub BeginInit() Implements ISupportInitialize.BeginInit
        End Sub

        Public Sub EndInit() Implements ISupportInitialize.EndInit
        End Sub
    End Class
End Namespace

Namespace C1SuperTooltip
    Public Class C1SuperLabel
        Inherits Label
    End Class
End Namespace
