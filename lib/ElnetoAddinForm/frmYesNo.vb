''' <summary>
''' Asks whether to go on; ShowDialog gives Yes or No.
''' </summary>
Public Class frmYesNo
    Inherits Form

    ''' <summary>
    ''' Each button's DialogResult closes the modal form and becomes ShowDialog's result, so no
    ''' click handler is needed.
    ''' </summary>
    Public Sub New()
        Dim yesButton As New Button With {.Text = "&Yes", .DialogResult = DialogResult.Yes, .Location = New Point(20, 20)}
        Dim noButton As New Button With {.Text = "&No", .DialogResult = DialogResult.No, .Location = New Point(110, 20)}
        Controls.Add(yesButton)
        Controls.Add(noButton)
        ' Enter clicks Yes, and Esc clicks No.
        AcceptButton = yesButton
        CancelButton = noButton
        ClientSize = New Size(210, 65)
        FormBorderStyle = FormBorderStyle.FixedDialog
        StartPosition = FormStartPosition.CenterParent
    End Sub
End Class
