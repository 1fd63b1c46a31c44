' Stand-in for the outside control RenleTro.OnScreenKeyboardButton (not available here): a button
' that opens an on-screen keyboard window whose keys type into the focused field of the form.
Imports System.Drawing
Imports System.Windows.Forms

Namespace RenleTro

    Public Class OnScreenKeyboardButton
        Inherits UserControl

        Private ReadOnly mButton As New Button With {.Text = "Keyboard", .Dock = DockStyle.Fill, .Font = New Font(FontFamily.GenericSansSerif, 8.25!)}
        Private mKeyboard As Form
        Private mKeyboardLocation As Point? = Nothing
        Private mShift As Boolean

        ''' <summary>The field the keys type into; when Nothing, the form's active control.</summary>
        Public Property FocusControl As Control

        Public Sub New()
            Controls.Add(mButton)
            AddHandler mButton.Click, Sub() ShowKeyboard()
        End Sub

        ''' <summary>Places the keyboard window's top-left corner at (x, y), in screen coordinates.</summary>
        Public Sub PositionKeyboard(x As Integer, y As Integer)
            mKeyboardLocation = New Point(x, y)
            If mKeyboard IsNot Nothing Then mKeyboard.Location = mKeyboardLocation.Value
        End Sub

        Private Sub ShowKeyboard()
            If mKeyboard Is Nothing OrElse mKeyboard.IsDisposed Then
                mKeyboard = New Form With {.Text = "Keyboard", .FormBorderStyle = FormBorderStyle.FixedToolWindow, .ShowInTaskbar = False,
                                           .StartPosition = FormStartPosition.Manual, .Owner = ParentForm, .ClientSize = New Size(620, 260),
                                           .Font = New Font(FontFamily.GenericSansSerif, 14.0!)}
                Dim rows As String() = {"1234567890", "QWERTYUIOP", "ASDFGHJKL.", "ZXCVBNM-_,"}
                For r As Integer = 0 To rows.Length - 1
                    For c As Integer = 0 To rows(r).Length - 1
                        AddKey(rows(r)(c).ToString(), New Rectangle(10 + c * 60, 10 + r * 50, 56, 46))
                    Next
                Next
                Dim btnShift As New Button With {.Text = "Shift", .Bounds = New Rectangle(10, 210, 116, 46), .TabStop = False}
                AddHandler btnShift.Click, Sub() mShift = True
                mKeyboard.Controls.Add(btnShift)
                AddKey(" ", New Rectangle(130, 210, 176, 46))
                AddKey(vbBack, New Rectangle(310, 210, 176, 46))
                Dim btnClose As New Button With {.Text = "Close", .Bounds = New Rectangle(490, 210, 116, 46)}
                AddHandler btnClose.Click, Sub() mKeyboard.Hide()
                mKeyboard.Controls.Add(btnClose)
            End If
            If mKeyboardLocation.HasValue Then mKeyboard.Location = mKeyboardLocation.Value
            mKeyboard.Show()
        End Sub

        Private Sub AddKey(key As String, bounds As Rectangle)
            Dim btn As New Button With {.Text = If(key = vbBack, "Back", If(key = " ", "Space", key)), .Bounds = bounds, .TabStop = False}
            AddHandler btn.Click, Sub() TypeKey(key)
            mKeyboard.Controls.Add(btn)
        End Sub

        Private Sub TypeKey(key As String)
            Dim target = TryCast(If(FocusControl, ParentForm?.ActiveControl), TextBoxBase)
            If target Is Nothing Then Return
            If key = vbBack Then
                If target.SelectionLength = 0 AndAlso target.SelectionStart > 0 Then target.Select(target.SelectionStart - 1, 1)
                target.SelectedText = ""
            Else
                target.SelectedText = If(mShift, key, key.ToLowerInvariant())
                mShift = False
            End If
        End Sub

        Protected Overrides Sub Dispose(disposing As Boolean)
            If disposing AndAlso mKeyboard IsNot Nothing Then mKeyboard.Dispose()
            MyBase.Dispose(disposing)
        End Sub

    End Class

End Namespace
