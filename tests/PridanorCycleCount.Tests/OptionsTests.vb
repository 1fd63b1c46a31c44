Imports System.IO
Imports System.Windows.Forms
Imports Pridanor.CycleCount
Imports Westwind.Utilities.Configuration

''' <summary>
''' Options (issue 9): the password that guards Menu -> Options and its change on the Security page, OK's
''' checks and save, and Menu -> Exit. A timer plays the operator: it answers each dialog as it comes up.
''' </summary>
Public Class OptionsTests

    ''' <summary>
    ''' The password the default settings hold; the tests expect it to open Options.
    ''' </summary>
    Private Const InitialPassword As String = "pridanor"

    Private Shared Function Load(file As String) As AppConfig
        Dim cfg As New AppConfig()
        ' The provider loads from the given file and saves back to it; a file that does not exist
        ' yet gives the defaults.
        cfg.Initialize(New ConfigurationFileConfigurationProvider(Of AppConfig) With {.ConfigurationFile = file})
        Return cfg
    End Function

    ''' <summary>A new settings file holding the defaults, loaded as App.Configuration.</summary>
    Private Shared Function NewSettings() As String
        Dim file As String = Path.Combine(Path.GetTempPath(), "options-" & Guid.NewGuid().ToString("N") & ".config")
        App.Configuration = Load(file)
        Return file
    End Function

    ''' <summary>
    ''' Runs act while each dialog that comes up gets the next answer (later ones are closed); returns
    ''' "type|caption|labels" of each. Bounded: after 20 s every open form is closed.
    ''' </summary>
    Private Shared Function Operate(act As Action, ParamArray answers As Action(Of Form)()) As List(Of String)
        ' known keeps each form from being answered twice; seen gets one entry for each distinct
        ' form.
        Dim seen As New List(Of String), known As New HashSet(Of Form)
        Dim deadline As Date = Date.Now.AddSeconds(20)
        ' A Windows Forms Timer ticks on this thread's message loop, and a modal dialog pumps that
        ' loop, so ticks go on while act is blocked in ShowDialog.
        Using t As New Timer With {.Interval = 100}
            AddHandler t.Tick,
                Sub()
                    ' The last visible form with a handle is taken as the dialog now on top.
                    Dim top As Form = Application.OpenForms.Cast(Of Form)().LastOrDefault(Function(f) f.Visible AndAlso f.IsHandleCreated)
                    If Date.Now > deadline Then
                        ' After the deadline every open form is closed, which lets a stuck
                        ' ShowDialog return.
                        Application.OpenForms.Cast(Of Form)().ToList().ForEach(Sub(f) f.Close())
                    ElseIf top IsNot Nothing AndAlso known.Add(top) Then
                        seen.Add($"{top.GetType().Name}|{top.Text}|{String.Join(" ", top.Controls.OfType(Of Label)().Select(Function(l) l.Text))}")
                        ' Answers are used in the order dialogs appear; dialogs beyond the
                        ' supplied answers are closed.
                        Dim answer As Action(Of Form) = If(seen.Count <= answers.Length, answers(seen.Count - 1), Sub(f) f.Close())
                        ' BeginInvoke runs the answer after the Tick handler returns, so a dialog
                        ' that the answer opens is found by a later tick.
                        top.BeginInvoke(Sub() answer(top))
                    End If
                End Sub
            t.Start()
            act()
        End Using
        Return seen
    End Function

    Private Shared Function Ctl(f As Form, name As String) As Control
        ' Searching all children finds controls nested in tab pages; Single throws if the name is
        ' missing or repeated.
        Return f.Controls.Find(name, True).Single()
    End Function

    Private Shared Sub Click(f As Form, name As String)
        DirectCast(Ctl(f, name), Button).PerformClick()
    End Sub

    Private Shared Function EnterPassword(pw As String) As Action(Of Form)
        Return Sub(f)
                   ' The password dialog is expected to have exactly one TextBox, and its
                   ' AcceptButton submits it.
                   f.Controls.OfType(Of TextBox)().Single().Text = pw
                   f.AcceptButton.PerformClick()
               End Sub
    End Function

    Private Shared Function ShowOptions() As DialogResult
        Using frm As New frmOptions(False)
            Return frm.ShowDialog()
        End Using
    End Function

    <Fact>
    Public Sub OptionsNeedThePasswordAndAChangedPasswordOpensThemNextTime()
        Dim file As String = NewSettings()
        Using main As New frmMain()
            ' With a wrong password, three dialogs come up: the first is answered and the other
            ' two are closed.
            Dim seen = Operate(Sub() main.mnuOptions.PerformClick(), EnterPassword("wrong"))
            Assert.Equal(3, seen.Count)
            Assert.StartsWith("frmEnterPassword|", seen(0))
            ' Matched by caption, because the message box's type name can vary.
            Assert.Matches("^\w+\|Password\|", seen(1))     ' MessageBox "Incorrect Password.  Access Denied."
            Assert.Equal("Form||You do not have the correct level of security to modify options", seen(2))

            Dim cleared As String = Nothing
            seen = Operate(Sub() main.mnuOptions.PerformClick(), EnterPassword(InitialPassword),
                           Sub(f)
                               Click(f, "btnSecurity")
                               ' Three attempts: a wrong current password, a mismatched new pair,
                               ' and then a valid change to "pw2".
                               For Each attempt In {({"wrong", "pw2", "pw2"}), ({InitialPassword, "pw2", "pw3"}), ({InitialPassword, "pw2", "pw2"})}
                                   Ctl(f, "txtCurrentPassword").Text = attempt(0)
                                   Ctl(f, "txtNewPassword1").Text = attempt(1)
                                   Ctl(f, "txtNewPassword2").Text = attempt(2)
                                   Click(f, "btnSetNewPassword")
                               Next
                               ' After the successful change all three boxes are empty, so their
                               ' joined text is "".
                               cleared = Ctl(f, "txtCurrentPassword").Text & Ctl(f, "txtNewPassword1").Text & Ctl(f, "txtNewPassword2").Text
                               Click(f, "btnCancel")
                           End Sub)
            ' Only four dialogs appear, so the successful change shows no message box.
            Assert.Equal({"frmEnterPassword", "frmOptions", "Form|Security|Current Password is Incorrect", "Form|Security|Password Mismatch."},
                         seen.Select(Function(s) If(s.StartsWith("Form|"), s, s.Split("|"c)(0))))
            Assert.Equal("", cleared)

            ' The change was written at once (Cancel does not undo it): the file holds the new password.
            App.Configuration = Load(file)
            ' Entry 1 is the second dialog, which must be frmOptions once "pw2" is entered.
            Assert.StartsWith("frmOptions|", Operate(Sub() main.mnuOptions.PerformClick(), EnterPassword("pw2"))(1))
            ' The old password no longer opens Options.
            Assert.DoesNotContain(Operate(Sub() main.mnuOptions.PerformClick(), EnterPassword(InitialPassword)), Function(s) s.StartsWith("frmOptions|"))
        End Using
    End Sub

    <Fact>
    Public Sub OkShowsEachInvalidFieldOnItsPageAndSavesValidValuesCancelSavesNothing()
        Dim file As String = NewSettings()
        Dim notes As New List(Of String)
        ' Each pair is a control and a value it must reject: blank text, three octets, an octet
        ' over 255, a letter, and an empty field.
        Dim bad = {({"txtCoreEndPointName", " "}), ({"txtIOCtrl_IPAddr", "127.0.0"}), ({"txtRFID1IPAddr", "300.0.0.1"}), ({"txtRFID2IPAddr", "127.0.0.x"}), ({"txtRFID3IPAddr", ""})}
        Dim seen = Operate(Sub() notes.Add(ShowOptions().ToString()),
            Sub(f)
                Dim pages = DirectCast(Ctl(f, "tbcPanels"), TabControl)
                ' Records the opening page and two default values from the fresh settings.
                notes.Add(pages.SelectedTab.Name & " " & Ctl(f, "txtCoreEndPointName").Text & " " & Ctl(f, "txtRFID3IPAddr").Text)
                Click(f, "btnComponets")
                notes.Add(pages.SelectedTab.Name)
                For Each b In bad
                    Dim good As String = Ctl(f, b(0)).Text
                    Ctl(f, b(0)).Text = b(1)
                    ' Switching to Security before OK shows that OK moves back to the page holding
                    ' the invalid field.
                    Click(f, "btnSecurity")
                    Click(f, "btnOK")
                    ' Records the page shown, whether the invalid field has focus, and the page
                    ' caption.
                    notes.Add($"{pages.SelectedTab.Name} {f.ActiveControl Is Ctl(f, b(0))} {Ctl(f, "lblOptionName").Text}")
                    ' Restores the valid value, so only one field is invalid at each OK.
                    Ctl(f, b(0)).Text = good
                Next
                Ctl(f, "txtCoreEndPointName").Text = "CoreService2"
                DirectCast(Ctl(f, "nudProductPresent"), NumericUpDown).Value = 45.5D
                DirectCast(Ctl(f, "nudMsgTimeOut"), NumericUpDown).Value = 7
                DirectCast(Ctl(f, "cbEnableVerboseLogging"), CheckBox).Checked = True
                Ctl(f, "txtIOCtrl_IPAddr").Text = "127.0.0.9"
                Ctl(f, "txtRFID1IPAddr").Text = "127.0.0.11"
                Ctl(f, "txtRFID2IPAddr").Text = "127.0.0.12"
                Ctl(f, "txtRFID3IPAddr").Text = "127.0.0.13"
                Click(f, "btnOK")
            End Sub)
        ' Only the endpoint name lives on General; the four addresses are on Components; "OK" is
        ' the DialogResult that ShowDialog returned.
        Assert.Equal({"tabGeneral CoreService 127.0.0.3", "tabComponets",
                      "tabGeneral True General Options", "tabComponets True Components Options", "tabComponets True Components Options",
                      "tabComponets True Components Options", "tabComponets True Components Options", "OK"}, notes)
        ' Skips entry 0, the options form itself; the rest are the five validation messages in
        ' order.
        Assert.Equal({"Please enter a Core EndPoint Name.", "Please enter a valid I/O Control IP address.", "Please enter a valid RFID Reader Address 1.",
                      "Please enter a valid RFID Reader Address 2.", "Please enter a valid RFID Reader Address 3."},
                     seen.Skip(1).Select(Function(s) s.Split("|"c)(2)))

        Dim cfg As AppConfig = Load(file)
        ' The valid values, including 45.5 from the NumericUpDown, are read back from the file.
        Assert.Equal(New Object() {"CoreService2", 45.5, 7, True, "127.0.0.9", "127.0.0.11", "127.0.0.12", "127.0.0.13"},
                     New Object() {cfg.CoreEndPointName, cfg.ProductPresent_Seconds, cfg.MessageTimeOut_Seconds, cfg.VerboseLoggingEnabled,
                                   cfg.G400IPAddress, cfg.Impinj_Reader_Address1, cfg.Impinj_Reader_Address2, cfg.Impinj_Reader_Address3})

        App.Configuration = cfg
        ' Cancel after an edit must leave the file unchanged.
        Operate(Sub() ShowOptions(),
                Sub(f)
                    Ctl(f, "txtCoreEndPointName").Text = "Other"
                    Click(f, "btnCancel")
                End Sub)
        Assert.Equal("CoreService2", Load(file).CoreEndPointName)
    End Sub

    <Fact>
    Public Sub HmacRipemd160HelperGivesTheRipemd160Digest()
        ' RFC 2286, test case 2.
        Assert.Equal(Convert.ToBase64String(Enumerable.Range(0, 20).Select(Function(i) Convert.ToByte("dda6c0213a485a9e24f4742064a7f033b43c4069".Substring(i * 2, 2), 16)).ToArray()),
                     Security.EncryptStringHMACRIPEMD160("what do ya want for nothing?", "Jefe"))
    End Sub

    <Fact>
    Public Sub MenuExitClosesTheWindowAndShutsTheManagerAndItsDevicesDown()
        Using st As New Station("Devices")
            Dim devices = {"io", "reader1", "reader2", "reader3"}
            ' Waits until each simulated device has printed its connection line.
            Assert.True(Station.WaitFor(Function() devices.All(Function(d) st.Devices.Output.Contains("CONNECTED " & d))), "devices never connected")
            Dim mgr As clsSystemManager = st.Manager
            ' BeginInvoke runs the menu click on the form's own UI thread.
            st.Form.BeginInvoke(New Action(Sub() st.Form.mnuExit.PerformClick()))
            Assert.True(Station.WaitFor(Function() st.Form.IsDisposed), "window still open")
            ' By the time the window is disposed the manager has already stopped.
            Assert.False(mgr.IsRunning)
            ' On failure the message lists the device output, to show which device never
            ' disconnected.
            Assert.True(Station.WaitFor(Function() devices.All(Function(d) st.Devices.Output.Contains("DISCONNECTED " & d)), 5000), String.Join("; ", st.Devices.Output))
        End Using
    End Sub

End Class
