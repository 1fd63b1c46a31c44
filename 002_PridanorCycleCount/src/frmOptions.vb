Imports RenleTro.Logger
Imports RenleTro.Windows.Forms

Public Class frmOptions
    Inherits Form

    ''' <summary>
    ''' Holds the tab last shown through GoToPanel; used to skip reselecting it.
    ''' </summary>
    Private mLastTabPage As TabPage = Nothing


    Private mViewOnly As Boolean = False
    Private mValidator As FormValidator

    ''' <summary>
    ''' Create the options form; when ViewOnly is set, the settings on all tabs cannot be changed.
    ''' </summary>
    ''' <remarks></remarks>
    Public Sub New(ByVal ViewOnly As Boolean)
        ' This call is required by the Windows Form Designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.
        mViewOnly = ViewOnly
    End Sub

    ''' <summary>
    ''' When this form loads, set the option values to reflect all controls on screen.
    ''' </summary>
    ''' <param name="e"></param>
    ''' <remarks></remarks>

    Protected Overrides Sub OnLoad(ByVal e As System.EventArgs)
        MyBase.OnLoad(e)

        'Set the version number for the version label.
        lblVersion.Text = String.Format(lblVersion.Tag.ToString(), My.Application.Info.Version.ToString())

        ' Disabling a page disables its children. The menu and OK stay enabled, and OK still saves
        ' the loaded values.
        For Each Tab As Control In Me.tbcPanels.TabPages
            Tab.Enabled = Not mViewOnly
        Next

        ' Select default tab options
        mLastTabPage = Nothing
        GoToPanel(btnGeneral)

        SetupControlCallbacks(btnGeneral)
        ' The validator must exist before GetControlValues, which registers fields with it.
        mValidator = New FormValidator
        AddHandler mValidator.MovingFocusToControl, AddressOf mValidator_MovingFocusToControl

        GetControlValues()
    End Sub

    ''' <summary>
    ''' Set new System Password
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    Private Sub btnSetNewPassword_Click(sender As Object, e As EventArgs) Handles btnSetNewPassword.Click
        ' Validate passwords and confirm they are matching and set
        If Security.EncryptStringHMACSHA256(txtCurrentPassword.Text, Security.PasswordHashKey) = App.Configuration.InstalledResourceCode Then
            ' Two empty new-password boxes are equal and are accepted.
            If txtNewPassword1.Text = txtNewPassword2.Text Then
                ' Save new password
                App.Configuration.InstalledResourceCode = Security.EncryptStringHMACSHA256(txtNewPassword1.Text, Security.PasswordHashKey)
                ' This is written at once, so Cancel does not undo a password change.
                App.Configuration.Write()

                ' Clear old passwords
                txtCurrentPassword.Text = Nothing
                txtNewPassword1.Text = Nothing
                txtNewPassword2.Text = Nothing
            Else
                BigMessageBox.Show("Password Mismatch.", "Security", MessageBoxButtons.OK, MessageBoxIcon.Exclamation, MessageBoxDefaultButton.Button1, CType(0, MessageBoxOptions))
            End If
        Else
            BigMessageBox.Show("Current Password is Incorrect", "Security", MessageBoxButtons.OK, MessageBoxIcon.Exclamation, MessageBoxDefaultButton.Button1, CType(0, MessageBoxOptions))
        End If
    End Sub

    ''' <summary>
    ''' Save the changes and close the form.
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub btnOK_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnOK.Click
        ' When validation fails, DialogResult stays None and the form stays open.
        If ValidateControlValues() Then
            SetConfigurationValues()
            ' This is set even when the save below failed, because SetConfigurationValues catches
            ' its own exceptions.
            Me.DialogResult = System.Windows.Forms.DialogResult.OK
        End If
    End Sub

    ''' <summary>
    ''' Cancel the changes and close the form.
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub btnCancel_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnCancel.Click
        Me.DialogResult = System.Windows.Forms.DialogResult.Cancel
    End Sub

    Public Sub mValidator_MovingFocusToControl(Ctrl As Control)
        ' Make sure this field's tab is active
        GoToPanel(TryCast(Ctrl.Parent, TabPage), Nothing)
    End Sub

    ''' <summary>
    ''' Load the configuration values into our controls.
    ''' </summary>
    ''' <remarks></remarks>
    Private Sub GetControlValues()

        ' The text fields are handed to the validator with their configured value instead of being
        ' assigned here.
        mValidator.AddNotBlank(txtCoreEndPointName, App.Configuration.CoreEndPointName)

        '' Core Settings
        nudProductPresent.Value = App.Configuration.ProductPresent_Seconds
        ' Setting Value outside Minimum/Maximum throws ArgumentOutOfRangeException. The stored
        ' values must be 15–300 and 2–20, or OnLoad fails.
        nudMsgTimeOut.Value = App.Configuration.MessageTimeOut_Seconds
        cbEnableVerboseLogging.Checked = App.Configuration.VerboseLoggingEnabled

        ' IP Address validations
        mValidator.AddIPAddress(txtIOCtrl_IPAddr, App.Configuration.G400IPAddress)

        mValidator.AddIPAddress(txtRFID1IPAddr, App.Configuration.Impinj_Reader_Address1)
        mValidator.AddIPAddress(txtRFID2IPAddr, App.Configuration.Impinj_Reader_Address2)
        mValidator.AddIPAddress(txtRFID3IPAddr, App.Configuration.Impinj_Reader_Address3)
    End Sub

    ''' <summary>
    ''' Check the entered values; show the first invalid one and return False.
    ''' </summary>
    ''' <remarks></remarks>
    Private Function ValidateControlValues() As Boolean
        ' The checks run in order and return on the first failure, so later fields are reported
        ' only once earlier ones pass.
        If Not mValidator.IsControlValid(txtCoreEndPointName) Then
            BigMessageBox.Show("Please enter a Core EndPoint Name.", "Invalid Setting", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, CType(0, MessageBoxOptions))
            ' The tab is looked up by its Name key. This sets SelectedTab directly, so
            ' lblOptionName, the highlight and mLastTabPage are not updated.
            tbcPanels.SelectedTab = tbcPanels.TabPages("tabGeneral")
            txtCoreEndPointName.Select()
            Return False
        End If

        If Not mValidator.IsControlValid(txtIOCtrl_IPAddr) Then
            BigMessageBox.Show("Please enter a valid I/O Control IP address.", "Invalid Setting", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, CType(0, MessageBoxOptions))
            tbcPanels.SelectedTab = tbcPanels.TabPages("tabComponets")
            txtIOCtrl_IPAddr.Select()
            Return False
        End If

        If Not mValidator.IsControlValid(txtRFID1IPAddr) Then
            BigMessageBox.Show("Please enter a valid RFID Reader Address 1.", "Invalid Setting", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, CType(0, MessageBoxOptions))
            tbcPanels.SelectedTab = tbcPanels.TabPages("tabComponets")
            txtRFID1IPAddr.Select()
            Return False
        End If

        If Not mValidator.IsControlValid(txtRFID2IPAddr) Then
            BigMessageBox.Show("Please enter a valid RFID Reader Address 2.", "Invalid Setting", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, CType(0, MessageBoxOptions))
            tbcPanels.SelectedTab = tbcPanels.TabPages("tabComponets")
            txtRFID2IPAddr.Select()
            Return False
        End If

        If Not mValidator.IsControlValid(txtRFID3IPAddr) Then
            BigMessageBox.Show("Please enter a valid RFID Reader Address 3.", "Invalid Setting", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, CType(0, MessageBoxOptions))
            tbcPanels.SelectedTab = tbcPanels.TabPages("tabComponets")
            txtRFID3IPAddr.Select()
            Return False
        End If

        Return True
    End Function

    ''' <summary>
    ''' Save the options in the form values to the configuration file.
    ''' </summary>
    ''' <remarks></remarks>
    Private Sub SetConfigurationValues()
        '' Read in control values
        '' then Write to the config file

        Try

            ' Core Settings
            App.Configuration.CoreEndPointName = txtCoreEndPointName.Text

            ' One decimal place carries over, e.g. 15.5 stays 15.5.
            App.Configuration.ProductPresent_Seconds = Convert.ToDouble(nudProductPresent.Value)
            ' nudMsgTimeOut has no decimal places, so this conversion sees whole numbers.
            App.Configuration.MessageTimeOut_Seconds = Convert.ToInt32(nudMsgTimeOut.Value)

            App.Configuration.VerboseLoggingEnabled = cbEnableVerboseLogging.Checked

            ' IP Address validations
            App.Configuration.G400IPAddress = txtIOCtrl_IPAddr.Text

            App.Configuration.Impinj_Reader_Address1 = txtRFID1IPAddr.Text
            App.Configuration.Impinj_Reader_Address2 = txtRFID2IPAddr.Text
            App.Configuration.Impinj_Reader_Address3 = txtRFID3IPAddr.Text

            App.Configuration.Write()

        Catch ex As Exception
            AppLogger.LogMsg(LogLevel.Errors,
                             "Error encountered attempting to save configuration file.  Details: {0}",
                             ex.Message + vbNewLine + ex.ToString)

            BigMessageBox.Show("An error occurred saving your configuration file:" + vbNewLine + ex.Message,
                               "Save Failed",
                               MessageBoxButtons.OK,
                               MessageBoxIcon.Error,
                               MessageBoxDefaultButton.Button1,
                               CType(0, MessageBoxOptions))
        End Try
    End Sub


#Region "Page Functions"


    ''' <summary>
    ''' Show the page that belongs to a menu button on the left.
    ''' </summary>
    ''' <param name="Btn"></param>
    ''' <remarks></remarks>
    Private Sub SetupControlCallbacks(ByVal Btn As Button)
        If Btn IsNot Nothing Then
            ' Relies on the naming rule "btn" + suffix = "tab" + suffix, e.g. btnComponets gives
            ' tabComponets, so the spelling must match. A button with no matching tab gets Nothing
            ' and no page is shown.
            Dim TB As TabPage = TryCast(FindControlRecursive(tbcPanels, "tab" + Btn.Name.Substring(3)), TabPage)
            GoToPanel(TB, Btn)
        End If
    End Sub

    Private Sub GoToPanel(ByVal TB As TabPage, Optional Btn As Button = Nothing)
        If TB IsNot Nothing Then
            ' Selecting the current tab again does nothing. OnLoad resets mLastTabPage to Nothing
            ' so the first call always runs.
            If Not TB.Equals(mLastTabPage) Then
                tbcPanels.SelectedTab = TB
                mLastTabPage = TB

                ' Highlight the associated button
                If Btn Is Nothing Then
                    Btn = GetButtonForTab(tlpMenu, GetTabPanelButtonName(TB))
                End If

                If Btn IsNot Nothing Then
                    lblOptionName.Text = Btn.Text + " Options"

                Else
                    lblOptionName.Text = "Options"

                End If
            End If
        End If
    End Sub

    Private Function GetButtonForTab(ByVal c As TableLayoutPanel, ByVal BtnName As String) As Button
        If c Is Nothing Then
            Return Nothing
        Else
            Return TryCast(FindControlRecursive(c, BtnName), Button)
        End If
    End Function

    Private Function FindControlRecursive(ByVal c As Control, ByVal Name As String) As Control
        For Each Ctrl As Control In c.Controls
            ' Direct children are checked before any descendant, and the first match wins.
            If Ctrl.Name = Name Then Return Ctrl
        Next

        For Each Ctrl As Control In c.Controls
            Dim FoundCtrl As Control = FindControlRecursive(Ctrl, Name)
            If FoundCtrl IsNot Nothing Then Return FoundCtrl
        Next

        Return Nothing
    End Function

    Private Function GetTabPanelButtonName(ByVal c As TabPage) As String
        ' This is the reverse of the naming rule: tabSecurity gives btnSecurity. tabDatabase and
        ' tabEmailNotification have no menu button, so their header reads just "Options".
        Return "btn" & c.Name.Substring(3)
    End Function

    Private Sub pnl_Click(ByVal sender As Object, e As EventArgs) Handles btnGeneral.Click, btnComponets.Click, btnSecurity.Click
        GoToPanel(TryCast(sender, Button))
    End Sub

    Private Sub GoToPanel(ByVal c As Button)
        ' Every control in tlpMenu must be a Button, or this loop throws InvalidCastException.
        For Each B As Button In tlpMenu.Controls
            B.BackColor = SystemColors.Control
        Next

        If c IsNot Nothing Then
            c.BackColor = Color.LightGreen

            SetupControlCallbacks(c)
        End If
    End Sub
#End Region

    ''' <summary>
    ''' Exclude seconds from a timespan.
    ''' </summary>
    ''' <param name="c">Timespan object.</param>
    ''' <returns>The timespan without seconds.</returns>
    ''' <remarks></remarks>
    Private Shared Function ClearSeconds(ByVal c As TimeSpan) As TimeSpan
        ' Days and milliseconds are dropped as well: 1.02:30:45.500 becomes 02:30:00.
        Return New TimeSpan(c.Hours, c.Minutes, 0)
    End Function


    Private Sub txtSQLConnectionString_GotFocus(sender As Object, e As EventArgs) Handles txtSQLConnectionString.GotFocus, txtNewPassword1.GotFocus, txtNewPassword2.GotFocus, txtCurrentPassword.GotFocus
    End Sub

    Private Sub cbEnableVerboseLogging_CheckedChanged(sender As Object, e As EventArgs)
        If cbEnableVerboseLogging.Checked Then
            cbEnableVerboseLogging.ImageIndex = 0
        Else
            cbEnableVerboseLogging.ImageIndex = 1
        End If
    End Sub

    Private Sub oskbOptions_Load(sender As Object, e As EventArgs) Handles oskbOptions.Load
        ' This places the keyboard at the form's bottom-left corner, in screen coordinates.
        oskbOptions.PositionKeyboard(Me.Left, Me.Top + Me.Height)
    End Sub
End Class
