' Sets up the duplicate-elimination settings control when it is enabled or disabled. It passes the
' enabled state to each child control and sets the text color. It then hides tabs 0 to 7 and shows
' tab 8. When enabling, it asks the engine's "DupElim" module which features apply, and each
' "True" reply makes the matching tabs visible. One "True" for the bundle query shows all eight
' tabs. Otherwise each category is queried on its own, in a fixed order.
Imports ElnetoInterfaceEngine
Imports C1.Win.C1Command

Partial Public Class UC1
    Inherits System.Windows.Forms.UserControl

    ''' <summary>
    ''' Write-only, and every assignment rebuilds tab visibility from scratch. Setting False leaves
    ''' only tab 8 visible.
    ''' </summary>
    Public WriteOnly Property Enabled() As Boolean
        Set(ByVal Value As Boolean)

            ' Late binding through Object needs Option Strict Off. Only direct children in
            ' Me.Controls are reached, not controls nested inside them.
            Dim objLateBound As Object
            For Each objLateBound In Me.Controls
                objLateBound.Enabled = Value
            Next


            ' The selected tab's caption color is set here, next to the control's ForeColor, so
            ' the tab header follows the enabled state too.
            If Value = True Then
                Me.ForeColor = SystemColors.ControlText
                'Setting this required for color to update on Enable=True
                vsIndexTab1.SelectedTab.TabForeColorSelected = Color.Black
            Else
                Me.ForeColor = SystemColors.GrayText
                'Setting this required for color to update on Enable=True
                vsIndexTab1.SelectedTab.TabForeColorSelected = SystemColors.GrayText
            End If
            ' All eight feature tabs start hidden. A disable, or any engine reply other than
            ' "True", therefore leaves them hidden.
            Me.vsIndexTab1.TabPages(0).TabVisible = False
            Me.vsIndexTab1.TabPages(1).TabVisible = False
            Me.vsIndexTab1.TabPages(2).TabVisible = False
            Me.vsIndexTab1.TabPages(3).TabVisible = False
            Me.vsIndexTab1.TabPages(4).TabVisible = False
            Me.vsIndexTab1.TabPages(5).TabVisible = False
            Me.vsIndexTab1.TabPages(6).TabVisible = False
            Me.vsIndexTab1.TabPages(7).TabVisible = False

            ' Tab 8 is shown in both states, without any engine query.
            Me.vsIndexTab1.TabPages(8).TabVisible = True
            If Value = True Then

                ' m_host.Engine must implement IEngineAPI, or the CType cast throws before any tab
                ' is shown.
                Dim EngineObj As IEngineAPI
                Dim reply As String
                EngineObj = CType(m_host.Engine, IEngineAPI)
                'Bundle of all Dupe elim props
                reply = EngineObj.YSSendMessageToModule("DupElim", "DuplicateEliminatorBundle")
                ' Replies are compared with the exact string "True". A bundle reply shows tabs 0
                ' to 7, selects tab 0, and skips all the per-category queries below.
                If reply = "True" Then
                    Me.vsIndexTab1.TabPages(0).TabVisible = True
                    Me.vsIndexTab1.TabPages(1).TabVisible = True
                    Me.vsIndexTab1.TabPages(2).TabVisible = True
                    Me.vsIndexTab1.TabPages(3).TabVisible = True
                    Me.vsIndexTab1.TabPages(4).TabVisible = True
                    Me.vsIndexTab1.TabPages(5).TabVisible = True
                    Me.vsIndexTab1.TabPages(6).TabVisible = True
                    Me.vsIndexTab1.TabPages(7).TabVisible = True
                    Me.vsIndexTab1.SelectedIndex = 0
                Else
                    'Email Dupe elim props
                    reply = EngineObj.YSSendMessageToModule("DupElim", "DuplicateEliminatorEmails")
                    ' From here on, each category is tested independently. Each match overwrites
                    ' SelectedIndex, so the last visible category in query order ends up selected.
                    ' For example, if Emails and Tasks reply "True", tabs 0 and 3 appear and index
                    ' 3 is selected.
                    If reply = "True" Then
                        Me.vsIndexTab1.TabPages(0).TabVisible = True
                        ' Each matching category sets the selected caption color on tab 0, not on
                        ' its own tab.
                        Me.vsIndexTab1.TabPages(0).TabForeColorSelected = Color.Black
                        Me.vsIndexTab1.SelectedIndex = 0
                    End If
                    'Contact DupeElim properties
                    reply = EngineObj.YSSendMessageToModule("DupElim", "DuplicateEliminatorContacts")
                    If reply = "True" Then
                        Me.vsIndexTab1.TabPages(1).TabVisible = True
                        Me.vsIndexTab1.TabPages(0).TabForeColorSelected = Color.Black
                        Me.vsIndexTab1.SelectedIndex = 1
                    End If
                    'Appointment DupeElim properties
                    reply = EngineObj.YSSendMessageToModule("DupElim", "DuplicateEliminatorAppointments")
                    If reply = "True" Then
                        Me.vsIndexTab1.TabPages(2).TabVisible = True
                        Me.vsIndexTab1.TabPages(0).TabForeColorSelected = Color.Black
                        Me.vsIndexTab1.SelectedIndex = 2
                    End If
                    ' Task DupeElim properties
                    reply = EngineObj.YSSendMessageToModule("DupElim", "DuplicateEliminatorTasks")
                    If reply = "True" Then
                        Me.vsIndexTab1.TabPages(3).TabVisible = True
                        Me.vsIndexTab1.TabPages(0).TabForeColorSelected = Color.Black
                        Me.vsIndexTab1.SelectedIndex = 3
                    End If
                    'Note DupeElim properties
                    reply = EngineObj.YSSendMessageToModule("DupElim", "DuplicateEliminatorNotes")
                    If reply = "True" Then
                        Me.vsIndexTab1.TabPages(4).TabVisible = True
                        Me.vsIndexTab1.TabPages(0).TabForeColorSelected = Color.Black
                        Me.vsIndexTab1.SelectedIndex = 4
                    End If
                    'JornalEntry DupeElim properties
                    reply = EngineObj.YSSendMessageToModule("DupElim", "DuplicateEliminatorJournals")
                    If reply = "True" Then
                        Me.vsIndexTab1.TabPages(5).TabVisible = True
                        Me.vsIndexTab1.TabPages(0).TabForeColorSelected = Color.Black
                        Me.vsIndexTab1.SelectedIndex = 5
                    End If
                    'Posting DupeElim properties
                    reply = EngineObj.YSSendMessageToModule("DupElim", "DuplicateEliminatorPosts")
                    If reply = "True" Then
                        Me.vsIndexTab1.TabPages(6).TabVisible = True
                        Me.vsIndexTab1.TabPages(0).TabForeColorSelected = Color.Black
                        Me.vsIndexTab1.SelectedIndex = 6
                    End If
                    'DupeElim Across Menu Options
                    reply = EngineObj.YSSendMessageToModule("DupElim", "DuplicateEliminatorAcross")
                    ' Across is queried last, so when it replies "True", tab 7 is selected
                    ' whatever came before. If no category matches, only tab 8 stays visible.
                    If reply = "True" Then
                        Me.vsIndexTab1.TabPages(7).TabVisible = True
                        Me.vsIndexTab1.TabPages(0).TabForeColorSelected = Color.Black
                        Me.vsIndexTab1.SelectedIndex = 7
                    End If
                End If
            End If
        End Set
    End Property

End Class
