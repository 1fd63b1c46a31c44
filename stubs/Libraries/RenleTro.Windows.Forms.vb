' Stand-in for the outside library RenleTro.Windows.Forms (not available here): a touch-friendly
' message box with large text and buttons, and a form field validator (not blank, IPv4 address).
Imports System.Drawing
Imports System.Windows.Forms

Namespace RenleTro.Windows.Forms

    ''' <summary>A modal message box in a large font, sized for a touch screen.</summary>
    Public NotInheritable Class BigMessageBox

        Public Shared Function Show(text As String, caption As String, buttons As MessageBoxButtons, icon As MessageBoxIcon,
                                    defaultButton As MessageBoxDefaultButton, options As MessageBoxOptions) As DialogResult
            Dim results As DialogResult() = {DialogResult.OK}
            Select Case buttons
                Case MessageBoxButtons.OKCancel : results = {DialogResult.OK, DialogResult.Cancel}
                Case MessageBoxButtons.AbortRetryIgnore : results = {DialogResult.Abort, DialogResult.Retry, DialogResult.Ignore}
                Case MessageBoxButtons.YesNoCancel : results = {DialogResult.Yes, DialogResult.No, DialogResult.Cancel}
                Case MessageBoxButtons.YesNo : results = {DialogResult.Yes, DialogResult.No}
                Case MessageBoxButtons.RetryCancel : results = {DialogResult.Retry, DialogResult.Cancel}
            End Select
            Using frm As New Form With {.Name = "BigMessageBox", .Text = If(caption, ""), .FormBorderStyle = FormBorderStyle.FixedDialog,
                                        .StartPosition = FormStartPosition.CenterScreen, .MinimizeBox = False, .MaximizeBox = False,
                                        .ShowInTaskbar = False, .TopMost = True, .Font = New Font(FontFamily.GenericSansSerif, 16.0!),
                                        .ClientSize = New Size(560, 240)}
                Dim sysIcon As Icon = Nothing
                Select Case icon
                    Case MessageBoxIcon.Error : sysIcon = SystemIcons.Error
                    Case MessageBoxIcon.Exclamation : sysIcon = SystemIcons.Exclamation
                    Case MessageBoxIcon.Information : sysIcon = SystemIcons.Information
                    Case MessageBoxIcon.Question : sysIcon = SystemIcons.Question
                End Select
                Dim left As Integer = 16
                If sysIcon IsNot Nothing Then
                    frm.Controls.Add(New PictureBox With {.Image = sysIcon.ToBitmap(), .SizeMode = PictureBoxSizeMode.CenterImage, .Bounds = New Rectangle(16, 16, 48, 48)})
                    left = 80
                End If
                Dim rtl As Boolean = (options And MessageBoxOptions.RightAlign) <> 0
                frm.Controls.Add(New Label With {.Name = "lblText", .Text = text, .Bounds = New Rectangle(left, 16, frm.ClientSize.Width - left - 16, 140),
                                                 .TextAlign = If(rtl, ContentAlignment.MiddleRight, ContentAlignment.MiddleLeft)})
                For i As Integer = 0 To results.Length - 1
                    Dim btn As New Button With {.Text = results(i).ToString(), .DialogResult = results(i), .Size = New Size(150, 56),
                                                .Location = New Point(frm.ClientSize.Width - (results.Length - i) * 166, 170)}
                    frm.Controls.Add(btn)
                    If i = CInt(defaultButton) \ &H100 Then frm.AcceptButton = btn : frm.ActiveControl = btn
                    If results(i) = DialogResult.Cancel OrElse results.Length = 1 Then frm.CancelButton = btn
                Next
                Return frm.ShowDialog()
            End Using
        End Function

    End Class

    ''' <summary>
    ''' Holds one rule per field. AddNotBlank and AddIPAddress put the value into the field and register
    ''' its rule; IsControlValid checks the field's current text (a field without a rule is valid) and,
    ''' when it fails, raises MovingFocusToControl and moves the focus to it.
    ''' </summary>
    Public Class FormValidator

        Public Event MovingFocusToControl(ctrl As Control)

        Private ReadOnly mRules As New Dictionary(Of Control, Func(Of String, Boolean))

        Public Sub AddNotBlank(ctrl As Control, value As String)
            Add(ctrl, value, Function(t) t.Trim().Length > 0)
        End Sub

        Public Sub AddIPAddress(ctrl As Control, value As String)
            Add(ctrl, value, AddressOf IsIPv4Address)
        End Sub

        Public Function IsControlValid(ctrl As Control) As Boolean
            Dim rule As Func(Of String, Boolean) = Nothing
            If Not mRules.TryGetValue(ctrl, rule) OrElse rule(If(ctrl.Text, "")) Then Return True
            RaiseEvent MovingFocusToControl(ctrl)
            ctrl.Focus()
            Return False
        End Function

        Private Sub Add(ctrl As Control, value As String, rule As Func(Of String, Boolean))
            ctrl.Text = value
            mRules(ctrl) = rule
        End Sub

        ''' <summary>Four dot-separated decimal numbers 0-255, e.g. 127.0.0.1.</summary>
        Private Shared Function IsIPv4Address(text As String) As Boolean
            Dim parts As String() = text.Trim().Split("."c)
            Dim n As Integer
            Return parts.Length = 4 AndAlso parts.All(Function(p) p.Length > 0 AndAlso p.Length <= 3 AndAlso p.All(AddressOf Char.IsDigit) AndAlso Integer.TryParse(p, n) AndAlso n <= 255)
        End Function

    End Class

End Namespace
