''' <summary>
''' Asks for the controller's password before a write (ReadModulePassword).
''' </summary>
Public Class InPW
    Inherits Form

    ''' <summary>
    ''' Friend, so that Controller.WithDialogs can type into TextBox1 and click Button1 or Button2
    ''' while the dialog is modal.
    ''' </summary>
    Friend WithEvents TextBox1 As New TextBox
    Friend WithEvents Button1 As New Button
    Friend WithEvents Button2 As New Button

    Public Sub New()
        Text = "Password"
        FormBorderStyle = FormBorderStyle.FixedDialog
        StartPosition = FormStartPosition.CenterParent
        MaximizeBox = False
        MinimizeBox = False
        ClientSize = New Size(240, 80)
        TextBox1.SetBounds(12, 12, 216, 21)
        TextBox1.PasswordChar = "*"c
        Button1.SetBounds(72, 45, 75, 23)
        Button1.Text = "OK"
        ' Each button's DialogResult closes a modal ShowDialog with OK or Cancel, so no click
        ' handler is needed; AcceptButton and CancelButton tie Enter and Escape to them.
        Button1.DialogResult = DialogResult.OK
        Button2.SetBounds(153, 45, 75, 23)
        Button2.Text = "Cancel"
        Button2.DialogResult = DialogResult.Cancel
        Controls.AddRange(New Control() {TextBox1, Button1, Button2})
        AcceptButton = Button1
        CancelButton = Button2
    End Sub
End Class
