''' <summary>
''' Asks for a password. ShowDialog returns OK when the operator confirms; Password is the text entered.
''' </summary>
Public Class frmEnterPassword
    Inherits Form

    ''' <summary>
    ''' Builds the dialog entirely in code with fixed pixel bounds. The constructor adds the
    ''' controls and links the keyboard button to the password box, and OnShown then places the
    ''' on-screen keyboard below the form.
    ''' </summary>
    Private ReadOnly txtPassword As New TextBox With {.UseSystemPasswordChar = True, .Bounds = New Rectangle(20, 60, 380, 32)}
    Private ReadOnly btnOK As New Button With {.Text = "OK", .DialogResult = DialogResult.OK, .Bounds = New Rectangle(150, 110, 120, 50)}
    Private ReadOnly btnCancel As New Button With {.Text = "Cancel", .DialogResult = DialogResult.Cancel, .Bounds = New Rectangle(280, 110, 120, 50)}
    Private ReadOnly oskbPassword As New RenleTro.OnScreenKeyboardButton With {.Bounds = New Rectangle(20, 110, 77, 50)}

    Public Sub New()
        Text = "Password"
        Font = New Font("Microsoft Sans Serif", 14.25!)
        FormBorderStyle = FormBorderStyle.FixedDialog
        StartPosition = FormStartPosition.CenterScreen
        MinimizeBox = False
        MaximizeBox = False
        ShowInTaskbar = False
        ClientSize = New Size(420, 175)
        Controls.AddRange({New Label With {.Text = "Enter Password:", .Bounds = New Rectangle(20, 20, 380, 30)}, txtPassword, oskbPassword, btnOK, btnCancel})
        oskbPassword.FocusControl = txtPassword
        ' Enter and Esc press these buttons, and their DialogResult values close the dialog with
        ' OK or Cancel.
        AcceptButton = btnOK
        CancelButton = btnCancel
        ActiveControl = txtPassword
    End Sub

    Public ReadOnly Property Password As String
        Get
            Return txtPassword.Text
        End Get
    End Property

    Protected Overrides Sub OnShown(e As EventArgs)
        MyBase.OnShown(e)
        ' This runs after CenterScreen placement, so Top + Height is the form's final bottom edge.
        oskbPassword.PositionKeyboard(Left, Top + Height)
    End Sub

End Class
