' Main window that creates one clsSystemManager on load, subscribes its own handlers to that
' manager's events, starts it, and on close unsubscribes and shuts it down. The manager raises
' events from another thread, so each handler first checks InvokeRequired and re-posts itself with
' BeginInvoke; all control updates then run on the UI thread. Connection, sensor and antenna
' events turn indicator images green or red. State and processed events drive the status labels,
' the Pause button and the counters. Location changes empty the five level lists, and pallet reads
' file each license plate into the list for its level, A to E. Buttons open or close a cycle
' count, pause the manager and start a sync, and the options menu is placed behind a password
' check.
Imports LogicNP.CryptoLicensing
Imports RenleTro
Imports RenleTro.Logger
Imports RenleTro.Windows.Forms
Imports RenleTro.GalaxyTrack.Pridanor.Core
Imports LLRPControl
Imports GalaxyTrack.Pridanor.TagStructure

Public Class frmMain

#Region " Private Members "
    Private validator As FormValidator

    Private mFirstLoad As Boolean
    Private SystemMgr As clsSystemManager
    ''' <summary>
    ''' Set only by SysMgr_CoreAuthenticationChanged on the UI thread; btnOpenCycleCnt_Click refuses
    ''' to open or close a cycle count while it is False, and SetRunMode reads it to pick the
    ''' application state.
    ''' </summary>
    Private mCoreAuthStatus As Boolean = False
    ''' <summary>
    ''' Last connection status reported for each device, written only inside the UI-thread branch of
    ''' its handler. The RFID flags are also forced to True by the matching StatusChange handler.
    ''' </summary>
    Private mIOCtrlConnStatus As Boolean = False
    Private mRFIDCtrl1ConnStatus As Boolean = False
    Private mRFIDCtrl2ConnStatus As Boolean = False
    Private mRFIDCtrl3ConnStatus As Boolean = False

    ''' <summary>
    ''' Written by SetRunMode from the core authentication flag.
    ''' </summary>
    Private mAppState As ApplicationState

    ''' <summary>
    ''' mPrevRunMode and mCurrRunMode are maintained by ChangeMode, which keeps the previous value
    ''' only when the mode really changes.
    ''' </summary>
    Private mModeWhenFaulted, mPrevRunMode, mCurrRunMode As RunModes

    Private mQuitting As Boolean
    Private mStatusText As String

    ''' <summary>
    ''' Copied from the StateChanged event so the latest and the preceding manager states are on
    ''' hand outside the handler.
    ''' </summary>
    Private mSysManagerState As clsSystemManager.SysState
    Private mPrevSysMgrState As clsSystemManager.SysState

    Public mGalaxyTrack As Pridanor.CycleCount.dsGalaxyTrack

    Private mCounter1 As Integer
    Private mCounter2 As Integer
    Private mCounter3 As Integer
    Private mCounter4 As Integer

#End Region

    ''' <summary>
    ''' Form-level run modes used by ChangeMode; Initializing is 0 and is therefore the value
    ''' mCurrRunMode starts with.
    ''' </summary>
    Protected Enum RunModes
        Initializing = 0
        Initialized
        GettingProducts
        Idle
        ProductSelected
        NewRecord
        EditRecord
        DisplayMessage
        Fault
    End Enum

    Private Enum ApplicationState
        Unknown
        Initialize
        Idle
        PrintingLabel
        Shutdown
        Fault
    End Enum

#Region " Form Events "
    Private Sub frmMain_Load(sender As Object, e As EventArgs) Handles MyBase.Load

        Try
            '** fill image list
            imgPallet.Images.Add(My.Resources.pallet_4)
            ' The pallet bitmap becomes index 0 of imgPallet, and SysMgr_PalletRead creates its
            ' list items with image index 0, so this Add must run before any pallet is read.
            lvwL1.LargeImageList = imgPallet
            lvwL2.LargeImageList = imgPallet
            lvwL3.LargeImageList = imgPallet
            lvwL4.LargeImageList = imgPallet
            lvwL5.LargeImageList = imgPallet


            '** setup the application logger
            If App.Configuration.VerboseLoggingEnabled Then
                ' The configuration chooses between a verbose log file and one that records faults
                ' only.
                AppLogger.Add(New FileLogger(LogLevel.Verbose))
            Else
                AppLogger.Add(New FileLogger(LogLevel.Fault))
            End If
            ' LogMsgUncond is used here so the load message with the version is written whatever
            ' level the logger was created with.
            AppLogger.LogMsgUncond(LogLevel.Verbose, "Loading {0} Form", {My.Application.Info.Version.ToString})

            '** set the initial current state
            Me.lblCurrentState.Text = clsSystemManager.SysState.Startup.ToString()
            ' The label shows Startup until the manager raises its first StateChanged event.
            Me.lblCurrentState.BackColor = Color.LightPink

            '** disable pause button
            Me.btnPause.Enabled = False

            '** init message panel
            ShowMessagePanel(False, "Nothing to See Here Yo")

            ' Started last, after the controls and the logger are ready, because the manager's
            ' events can begin arriving as soon as it runs. Any exception from the steps above is
            ' logged and the form still opens.
            StartSystemManager()

        Catch ex As Exception
            AppLogger.LogMsg(LogLevel.Fault, "{0} Form Load: {1}", {MyBase.Text, ex.Message & "  " & ex.ToString})
        End Try
    End Sub

    Private Sub frmMain_FormClosing(sender As Object, e As FormClosingEventArgs) Handles MyBase.FormClosing

        Try

            ' Handlers are detached before the shutdown so that events raised while the manager
            ' stops no longer reach a form that is being closed.
            RemoveHandler SystemMgr.CoreAuthenticationChanged, AddressOf Me.SysMgr_CoreAuthenticationChanged
            RemoveHandler SystemMgr.mIOCtrlConnectionStatusChanged, AddressOf Me.SysMgr_mIOCtrlConnectionStatusChanged
            RemoveHandler SystemMgr.StateChanged, AddressOf Me.SysMgr_StateChanged
            RemoveHandler SystemMgr.EventProcessed, AddressOf Me.SysMgr_EventProcessed
            RemoveHandler SystemMgr.SysMgr_RFID1_ConnectionStatusChanged, AddressOf Me.SysMgr_SysMgr_RFID1_ConnectionStatusChanged
            RemoveHandler SystemMgr.SysMgr_RFID1_StatusChange, AddressOf Me.SysMgr_RFID1_StatusChange
            RemoveHandler SystemMgr.SysMgr_RFID2_ConnectionStatusChanged, AddressOf Me.SysMgr_SysMgr_RFID2_ConnectionStatusChanged
            RemoveHandler SystemMgr.SysMgr_RFID2_StatusChange, AddressOf Me.SysMgr_RFID2_StatusChange
            RemoveHandler SystemMgr.SysMgr_RFID3_ConnectionStatusChanged, AddressOf Me.SysMgr_SysMgr_RFID3_ConnectionStatusChanged
            RemoveHandler SystemMgr.SysMgr_RFID3_StatusChange, AddressOf Me.SysMgr_RFID3_StatusChange
            RemoveHandler SystemMgr.SysMgr_TagsObserved, AddressOf Me.SysMgr_On_SysMgr_TagsObserved
            RemoveHandler SystemMgr.LocationChanged, AddressOf Me.SysMgr_LocationChanged
            RemoveHandler SystemMgr.PalletRead, AddressOf Me.SysMgr_PalletRead
            RemoveHandler SystemMgr.SysMgr_AntConfigChanged, AddressOf Me.SysMgr_AntennaConfigChanged
            RemoveHandler SystemMgr.ProductPresentChanged, AddressOf Me.SysMgr_ProductPresent
            RemoveHandler SystemMgr.SysMgr_Message, AddressOf Me.SysMgr_MessageReceived
            RemoveHandler SystemMgr.EventFailed, AddressOf Me.SysMgr_EventFailed

            ' If the manager is running, the close is delayed by at least four seconds: a 2000 ms
            ' graceful wait, a 2500 ms sleep, a forced Shutdown if it still runs, then another
            ' 1500 ms. All of this blocks the UI thread.
            If SystemMgr.IsRunning Then
                '** shut the system manager down
                SystemMgr.ShutdownWithWait(2000)

                System.Threading.Thread.Sleep(2500)
                '** make sure it is shutdown by now...forcing down
                If SystemMgr.IsRunning Then SystemMgr.Shutdown()

                '** wait a little bit...
                System.Threading.Thread.Sleep(1500)

                ' The reference is cleared only when the manager was running; otherwise it is left
                ' in place.
                SystemMgr = Nothing
            End If

        Catch ex As Exception
            AppLogger.LogMsg(LogLevel.Fault, "{0} Form Closing: {1}", {MyBase.Text, ex.Message & "  " & ex.ToString})
        End Try
    End Sub

    Private Sub StartSystemManager()
        Try

            ' A new manager object is created on each call, and every handler is attached before
            ' Start so that no event raised at startup is missed.
            SystemMgr = New clsSystemManager

            '** setup the system manager events
            AddHandler SystemMgr.CoreAuthenticationChanged, AddressOf Me.SysMgr_CoreAuthenticationChanged
            AddHandler SystemMgr.mIOCtrlConnectionStatusChanged, AddressOf Me.SysMgr_mIOCtrlConnectionStatusChanged
            AddHandler SystemMgr.StateChanged, AddressOf Me.SysMgr_StateChanged
            AddHandler SystemMgr.EventProcessed, AddressOf Me.SysMgr_EventProcessed
            AddHandler SystemMgr.SysMgr_RFID1_ConnectionStatusChanged, AddressOf Me.SysMgr_SysMgr_RFID1_ConnectionStatusChanged
            AddHandler SystemMgr.SysMgr_RFID1_StatusChange, AddressOf Me.SysMgr_RFID1_StatusChange
            AddHandler SystemMgr.SysMgr_RFID2_ConnectionStatusChanged, AddressOf Me.SysMgr_SysMgr_RFID2_ConnectionStatusChanged
            AddHandler SystemMgr.SysMgr_RFID2_StatusChange, AddressOf Me.SysMgr_RFID2_StatusChange
            AddHandler SystemMgr.SysMgr_RFID3_ConnectionStatusChanged, AddressOf Me.SysMgr_SysMgr_RFID3_ConnectionStatusChanged
            AddHandler SystemMgr.SysMgr_RFID3_StatusChange, AddressOf Me.SysMgr_RFID3_StatusChange
            AddHandler SystemMgr.SysMgr_TagsObserved, AddressOf Me.SysMgr_On_SysMgr_TagsObserved
            AddHandler SystemMgr.LocationChanged, AddressOf Me.SysMgr_LocationChanged
            AddHandler SystemMgr.PalletRead, AddressOf Me.SysMgr_PalletRead
            AddHandler SystemMgr.SysMgr_AntConfigChanged, AddressOf Me.SysMgr_AntennaConfigChanged
            AddHandler SystemMgr.ProductPresentChanged, AddressOf Me.SysMgr_ProductPresent
            AddHandler SystemMgr.SysMgr_Message, AddressOf Me.SysMgr_MessageReceived
            AddHandler SystemMgr.EventFailed, AddressOf Me.SysMgr_EventFailed

            '** start the sysmgr thread
            SystemMgr.Start()

            Me.lblMessage.Text = String.Empty
            ' Errors while building or starting the manager are logged under the Form Load label,
            ' and the form then stays open without a working manager.
            mQuitting = False


        Catch e As Exception
            AppLogger.LogMsg(LogLevel.Fault, "{0} Form Load: {1}", {MyBase.Text, e.Message & "  " & e.ToString})
        End Try
    End Sub

    Private Sub SysMgr_CoreAuthenticationChanged(ByVal sender As Object, ByVal lState As Boolean)

        If Me.InvokeRequired Then
            ' BeginInvoke returns at once; the same method runs again later on the UI thread with
            ' the same sender and state, and then takes the Else branch.
            Me.BeginInvoke(New clsSystemManager.CoreAuthenticationChangedDelegate(AddressOf SysMgr_CoreAuthenticationChanged), {sender, lState})
        Else
            ' The flag is written only on the UI thread, so the button handlers always read a
            ' value set on that thread.
            mCoreAuthStatus = lState

            '** change the status light color
            picCoreStatus.Image = If(lState, My.Resources.No_Border_bullet_ball_glass_green_Large, My.Resources.No_Border_bullet_ball_glass_red_Large)

            '** let the message text change hands on the RunModeState Change...
        End If

    End Sub

    Private Sub SysMgr_mIOCtrlConnectionStatusChanged(ByVal sender As Object, ByVal lState As Boolean)

        If Me.InvokeRequired Then
            ' CoreAuthenticationChangedDelegate is reused because this handler has the same
            ' (sender, Boolean) shape.
            Me.BeginInvoke(New clsSystemManager.CoreAuthenticationChangedDelegate(AddressOf SysMgr_mIOCtrlConnectionStatusChanged), {sender, lState})
        Else
            mIOCtrlConnStatus = lState

            '** change the status light color
            picDigital_IOStatus.Image = If(lState, My.Resources.No_Border_bullet_ball_glass_green_Large, My.Resources.No_Border_bullet_ball_glass_red_Large)

            '** let the message text change hands on the RunModeState Change...

        End If

    End Sub

    Private Sub SysMgr_ProductPresent(ByVal sender As Object, ByVal aProdPresentState As clsSystemManager.ProdPresentSensorState)

        If Me.InvokeRequired Then
            ' Exit Sub stops the worker-thread call here; only the marshalled call continues
            ' below.
            Me.BeginInvoke(New clsSystemManager.SysMgr_ProductPresentDelegate(AddressOf SysMgr_ProductPresent), {sender, aProdPresentState})
            Exit Sub
        End If

        ' With sensors enabled, only the one indicator named in the event changes. Otherwise all
        ' ten are shown green, whatever state was reported.
        If App.Configuration.UseSensors Then
            ' Sensor is zero-based: Sensor 4 gives "picInput" & "5" padded to "05", so
            ' "picInput05". Sensors 0 through 9 map to picInput01 through picInput10.
            Dim sensorNbr As String = "picInput" & (aProdPresentState.Sensor + 1).ToString.PadLeft(2, "0"c)

            Dim ctl As PictureBox = Nothing
            Select Case sensorNbr
                Case "picInput01" : ctl = picInput01
                Case "picInput02" : ctl = picInput02
                Case "picInput03" : ctl = picInput03
                Case "picInput04" : ctl = picInput04
                Case "picInput05" : ctl = picInput05
                Case "picInput06" : ctl = picInput06
                Case "picInput07" : ctl = picInput07
                Case "picInput08" : ctl = picInput08
                Case "picInput09" : ctl = picInput09
                Case "picInput10" : ctl = picInput10
            End Select

            ' The chosen indicator turns green when State is True and red when it is False.
            ctl.Image = If(aProdPresentState.State, My.Resources.No_Border_bullet_ball_glass_green_Large, My.Resources.No_Border_bullet_ball_glass_red_Large)

        Else
            'spoof the sensors to green to keep the UI changing in case there is a problem with it not being defined yet.
            picInput01.Image = My.Resources.No_Border_bullet_ball_glass_green_Large
            picInput02.Image = My.Resources.No_Border_bullet_ball_glass_green_Large
            picInput03.Image = My.Resources.No_Border_bullet_ball_glass_green_Large
            picInput04.Image = My.Resources.No_Border_bullet_ball_glass_green_Large
            picInput05.Image = My.Resources.No_Border_bullet_ball_glass_green_Large
            picInput06.Image = My.Resources.No_Border_bullet_ball_glass_green_Large
            picInput07.Image = My.Resources.No_Border_bullet_ball_glass_green_Large
            picInput08.Image = My.Resources.No_Border_bullet_ball_glass_green_Large
            picInput09.Image = My.Resources.No_Border_bullet_ball_glass_green_Large
            picInput10.Image = My.Resources.No_Border_bullet_ball_glass_green_Large
        End If
    End Sub

    Private Sub SysMgr_On_SysMgr_TagsObserved(ByVal sender As Object, ByVal tag As LicensePlateTag96)

        If Me.InvokeRequired Then
            ' Only the marshalling step exists; observed tags cause no change on the form.
            Me.BeginInvoke(New clsSystemManager.SysMgr_TagObservedDelegate(AddressOf SysMgr_On_SysMgr_TagsObserved), {sender, tag})
            Exit Sub
        End If

    End Sub

    Private Sub SysMgr_SysMgr_RFID1_ConnectionStatusChanged(ByVal istatus As Boolean)

        If Me.InvokeRequired Then
            ' The connection events carry only a Boolean and no sender, so the argument array
            ' holds just that one value.
            Me.BeginInvoke(New clsSystemManager.SysMgr_RFID1_ConnectionStatusChangedDelegate(AddressOf SysMgr_SysMgr_RFID1_ConnectionStatusChanged), New Object() {istatus})
        Else
            mRFIDCtrl1ConnStatus = istatus

            '** change the status light color
            picRFIDStatus1.Image = If(mRFIDCtrl1ConnStatus, My.Resources.No_Border_bullet_ball_glass_green_Large, My.Resources.No_Border_bullet_ball_glass_red_Large)

            '** let the message text change hands on the RunModeState Change...
        End If
    End Sub

    Private Sub SysMgr_RFID1_StatusChange(ByVal sender As Object, ByVal newState As CtrlState)

        If Me.InvokeRequired Then
            Me.BeginInvoke(New clsSystemManager.SysMgr_RFID1_StatusChangeDelegate(AddressOf SysMgr_RFID1_StatusChange), {sender, newState})
        Else
            ' Any status change from reader 1, whatever newState holds, marks it as connected and
            ' stops the flash timer; readers 2 and 3 below behave the same way.
            mRFIDCtrl1ConnStatus = True
            Me.tmrFlash.Enabled = False
        End If

    End Sub

    Private Sub SysMgr_SysMgr_RFID2_ConnectionStatusChanged(ByVal istatus As Boolean)

        If Me.InvokeRequired Then
            Me.BeginInvoke(New clsSystemManager.SysMgr_RFID2_ConnectionStatusChangedDelegate(AddressOf SysMgr_SysMgr_RFID2_ConnectionStatusChanged), New Object() {istatus})
        Else
            mRFIDCtrl2ConnStatus = istatus

            '** change the status light color
            picRFIDStatus2.Image = If(mRFIDCtrl2ConnStatus, My.Resources.No_Border_bullet_ball_glass_green_Large, My.Resources.No_Border_bullet_ball_glass_red_Large)

            '** let the message text change hands on the RunModeState Change...
        End If

    End Sub
    Private Sub SysMgr_RFID2_StatusChange(ByVal sender As Object, ByVal newState As CtrlState)

        If Me.InvokeRequired Then
            Me.BeginInvoke(New clsSystemManager.SysMgr_RFID2_StatusChangeDelegate(AddressOf SysMgr_RFID2_StatusChange), {sender, newState})
        Else
            mRFIDCtrl2ConnStatus = True
            Me.tmrFlash.Enabled = False
        End If

    End Sub

    Private Sub SysMgr_SysMgr_RFID3_ConnectionStatusChanged(ByVal istatus As Boolean)

        If Me.InvokeRequired Then
            Me.BeginInvoke(New clsSystemManager.SysMgr_RFID3_ConnectionStatusChangedDelegate(AddressOf SysMgr_SysMgr_RFID3_ConnectionStatusChanged), New Object() {istatus})
        Else
            mRFIDCtrl3ConnStatus = istatus

            '** change the status light color
            picRFIDStatus3.Image = If(mRFIDCtrl3ConnStatus, My.Resources.No_Border_bullet_ball_glass_green_Large, My.Resources.No_Border_bullet_ball_glass_red_Large)

            '** let the message text change hands on the RunModeState Change...

        End If

    End Sub
    Private Sub SysMgr_RFID3_StatusChange(ByVal sender As Object, ByVal newState As CtrlState)

        If Me.InvokeRequired Then
            Me.BeginInvoke(New clsSystemManager.SysMgr_RFID3_StatusChangeDelegate(AddressOf SysMgr_RFID3_StatusChange), {sender, newState})
        Else
            mRFIDCtrl3ConnStatus = True
            Me.tmrFlash.Enabled = False
        End If

    End Sub

    Private Sub SysMgr_EventProcessed(ByVal Sender As Object, ByVal pState As clsSystemManager.SysState, ByVal pevent As clsSystemManager.SysEvent)

        If Me.InvokeRequired Then
            ' The manager's state and the processed event are passed through unchanged, so the
            ' UI-thread call sees the same pair.
            Me.BeginInvoke(New clsSystemManager.EventProcessedDelegate(AddressOf SysMgr_EventProcessed), {Sender, pState, pevent})
            Exit Sub
        End If

        Select Case pevent.EventCode

            ' After data has loaded, the counters are refreshed. If the manager is already in
            ' OpenCycleCount, the count is started from here, so opening a cycle count takes two
            ' steps: OpenCycleCount from the button, then StartCycleCount once this event arrives.
            Case clsSystemManager.SysEventCode.DataLoaded
                Me.lblCurrentState.Text = "DataLoaded"
                Me.lblCurrentState.ForeColor = Color.Black
                Me.lblCurrentState.BackColor = Color.LightBlue
                Me.lblMessage.Text = "Waiting to open CycleCount detail"
                UpdateCycleCountStats()

                If pState = clsSystemManager.SysState.OpenCycleCount Then SystemMgr.StartCycleCount()

            Case clsSystemManager.SysEventCode.ProcessEndOfAisle
                UpdateCycleCountStats()
                ' The event's Data is shown as text; a Nothing Data would throw here.
                Me.lblMessage.Text = pevent.Data.ToString

            Case clsSystemManager.SysEventCode.Finished
                Me.lblCurrentState.Text = pState.ToString
                Me.lblCurrentState.ForeColor = Color.Black
                Me.lblCurrentState.BackColor = Color.LightBlue
                Me.lblMessage.Text = pevent.Data.ToString
                ' The label's Tag holds its format string, and passing "" empties the bay part of
                ' that text once the count finishes.
                Me.lblCurrBay.Text = String.Format(Me.lblCurrBay.Tag.ToString, "")
                UpdateCycleCountStats()

            Case clsSystemManager.SysEventCode.PauseChanged

                ' The panel is shown while PauseSystem is True and hidden when it becomes False;
                ' the warning text is the same on every pause.
                ShowMessagePanel(SystemMgr.PauseSystem, "Warning:" & Environment.NewLine & _
                                  "Pick-Face Hot Spot not defined." & Environment.NewLine & _
                                  "Please advise Manager.")
                ' The Pause button is only ever enabled here when the system has paused; this
                ' branch never disables it.
                If SystemMgr.PauseSystem Then Me.btnPause.Enabled = SystemMgr.PauseSystem
        End Select

    End Sub

    Private Sub SysMgr_EventFailed(ByVal sender As Object, ByVal State As clsSystemManager.SysState, ByVal sEvent As clsSystemManager.SysEvent, ByVal msg As String)

        If Me.InvokeRequired Then
            Me.BeginInvoke(New clsSystemManager.EventFailedDelegate(AddressOf SysMgr_EventFailed), {sender, State, sEvent, msg})
        Else
            ' A failed event only changes the message line; the state and event arguments are not
            ' used on the UI thread.
            Me.lblMessage.Text = msg
        End If

    End Sub

    Private Sub SysMgr_StateChanged(ByVal Sender As Object, ByVal oldState As clsSystemManager.SysState, ByVal newState As clsSystemManager.SysState)

        If Me.InvokeRequired Then
            Me.BeginInvoke(New clsSystemManager.StateChangedDelegate(AddressOf SysMgr_StateChanged), {Sender, oldState, newState})
            Exit Sub
        End If

        ' Both states are stored before the Select, so they are current even for states that have
        ' no Case below.
        mSysManagerState = newState
        mPrevSysMgrState = oldState

        Select Case newState
            Case clsSystemManager.SysState.Startup
                Me.lblCurrentState.Text = "System Starting"
                Me.lblCurrentState.BackColor = Color.Yellow

                '** try to disable some stuff
                Me.btnPause.Enabled = False

                '** clear all the panels
                ClearPalletLists()

            Case clsSystemManager.SysState.Idle
                Me.lblCurrentState.Text = "Idle"
                Me.lblCurrentState.ForeColor = Color.Black
                Me.lblCurrentState.BackColor = Color.LightBlue

                ' This second assignment replaces "Idle", so the label reads "Ready to Scan" in
                ' the Idle state.
                Me.lblCurrentState.Text = "Ready to Scan"

                Me.btnPause.Enabled = False

            ' Startup, Finished and Failed empty the five level lists; Fault keeps whatever
            ' pallets were shown.
            Case clsSystemManager.SysState.Finished
                '** clear all the panels
                ClearPalletLists()
                Me.lblCurrentState.Text = "Cycle Count Finished"
                Me.lblCurrentState.ForeColor = Color.Black
                Me.lblCurrentState.BackColor = Color.LightBlue
                Me.btnPause.Enabled = False

            Case clsSystemManager.SysState.Failed
                Me.lblCurrentState.Text = "Failed"
                Me.lblCurrentState.BackColor = Color.Red

                '** try to disable some stuff
                Me.btnPause.Enabled = False

                '** clear all the panels
                ClearPalletLists()
            Case clsSystemManager.SysState.Fault

                Me.lblCurrentState.Text = "Fault"
                Me.lblCurrentState.BackColor = Color.Red

                '** try to disable some stuff
                Me.btnPause.Enabled = False

            ' Pause is enabled only in CycleCounting and LookForLocation; every other handled
            ' state disables it.
            Case clsSystemManager.SysState.CycleCounting
                Me.lblCurrentState.Text = "Cycle Counting"
                Me.lblCurrentState.BackColor = Color.DarkGreen

                '** enable some stuff
                Me.btnPause.Enabled = True
            Case clsSystemManager.SysState.LookForLocation
                Me.lblCurrentState.Text = "Default"
                Me.lblCurrentState.BackColor = Color.DarkGreen
                Me.lblMessage.Text = "Nothing Caught"

                '** enable some stuff
                Me.btnPause.Enabled = True
        End Select

    End Sub
    Private Sub SysMgr_LocationChanged(ByVal sender As Object, ByVal tag As BayTag96)

        If Me.InvokeRequired Then
            Me.BeginInvoke(New clsSystemManager.SysMgr_LocationChangedDelegate(AddressOf SysMgr_LocationChanged), {sender, tag})
            Exit Sub
        End If

        AppLogger.LogMsg(LogLevel.Verbose, "SysMgr_LocationChanged: {0}", {tag.Aisle & " / " & tag.Bay})

        ' An Aisle of "END" together with a Bay of "OF" marks the end of the run; any other pair
        ' is treated as a new location and shown in lblCurrBay through its Tag format.
        If tag.Aisle = "END" And tag.Bay = "OF" Then
            Me.lblMessage.Text = "All Aisles have been counted."
            ' Both branches empty all five level lists, so the lists only ever hold pallets read
            ' at the current location.
            lvwL1.Items.Clear() : lvwL2.Items.Clear() : lvwL3.Items.Clear() : lvwL4.Items.Clear()
            lvwL5.Items.Clear()

        Else
            Me.lblCurrBay.Text = String.Format(Me.lblCurrBay.Tag.ToString, tag.Aisle & " / " & tag.Bay)
            Me.lblMessage.Text = "New Location Detected: " & tag.Aisle & " / " & tag.Bay
            lvwL1.Items.Clear() : lvwL2.Items.Clear() : lvwL3.Items.Clear() : lvwL4.Items.Clear()
            lvwL5.Items.Clear()
        End If

        UpdateCycleCountStats()

        ' DoEvents lets the cleared lists and new labels repaint before the next queued event is
        ' processed.
        System.Windows.Forms.Application.DoEvents()

    End Sub
#End Region

#Region "Package Db Updates"
    Private Sub SysMgr_PalletRead(ByVal sender As Object, ByVal palletData As LicensePlateData)

        If Me.InvokeRequired Then
            ' Reads for which the manager passes Nothing are ignored once back on the UI thread.
            Me.BeginInvoke(New clsSystemManager.SysMgr_PalletReadDelegate(AddressOf SysMgr_PalletRead), {sender, palletData})
            Exit Sub
        End If

        '** If a good read - Must check level to see what list to put it in
        If Not palletData Is Nothing Then

            ' Item text is the full license plate, " - ", then the RSSI, for example "LP123 - -52
            ' ". Existing items are matched by checking that their text starts with the plate.
            Dim itemText As String = palletData.LPTag.LicensePlateFull.Trim & " - " & palletData.RSSI.ToString.Trim & "  "

            '***check to see if we need to move it or add it

            Dim LvI As New ListViewItem(itemText, 0)
            Dim bMoved As Boolean = False

            ' The five lists map to levels A to E. In each list, an item for this plate is either
            ' refreshed in place, if the list matches the read's level, or removed, if the plate
            ' now reads at another level. Example: a plate shown in lvwL1 that now reads at level
            ' C is removed from lvwL1, is not found in lvwL2, lvwL3, lvwL4 or lvwL5, and is then
            ' added to lvwL3.
            For Each itm As ListViewItem In lvwL1.Items

                If itm.Text.StartsWith(palletData.LPTag.LicensePlateFull) Then

                    ' move it to the appropriate level listview
                    If palletData.Level <> "A" Then
                        ' Exit For right after Remove ends the enumeration before the changed
                        ' collection is read again. bMoved stays False, so the search continues
                        ' and the plate is added to its new list below.
                        lvwL1.Items.Remove(itm)
                        Exit For
                    Else
                        ' The item is updated with the new RSSI rather than added a second time;
                        ' bMoved = True skips the remaining lists and the add below.
                        itm.Text = itemText : bMoved = True
                        Exit For
                    End If


                End If
            Next

            ' Each later list is searched only if no earlier list already held the plate at the
            ' correct level.
            If Not bMoved Then
                For Each itm As ListViewItem In lvwL2.Items

                    If itm.Text.StartsWith(palletData.LPTag.LicensePlateFull) Then

                        ' move it to the appropriate level listview
                        If palletData.Level <> "B" Then
                            lvwL2.Items.Remove(itm)
                            Exit For
                        Else
                            itm.Text = itemText : bMoved = True
                            Exit For
                        End If

                    End If
                Next
            End If

            If Not bMoved Then
                For Each itm As ListViewItem In lvwL3.Items

                    If itm.Text.StartsWith(palletData.LPTag.LicensePlateFull) Then

                        ' move it to the appropriate level listview
                        If palletData.Level <> "C" Then
                            lvwL3.Items.Remove(itm)
                            Exit For
                        Else
                            itm.Text = itemText : bMoved = True
                            Exit For
                        End If

                    End If
                Next
            End If

            If Not bMoved Then
                For Each itm As ListViewItem In lvwL4.Items

                    If itm.Text.StartsWith(palletData.LPTag.LicensePlateFull) Then

                        ' move it to the appropriate level listview
                        If palletData.Level <> "D" Then
                            lvwL4.Items.Remove(itm)
                            Exit For
                        Else
                            itm.Text = itemText : bMoved = True
                            Exit For
                        End If

                    End If
                Next
            End If

            If Not bMoved Then
                For Each itm As ListViewItem In lvwL5.Items

                    If itm.Text.StartsWith(palletData.LPTag.LicensePlateFull) Then

                        ' move it to the appropriate level listview
                        If palletData.Level <> "E" Then
                            lvwL5.Items.Remove(itm)
                            Exit For
                        Else
                            itm.Text = itemText : bMoved = True
                            Exit For
                        End If

                    End If
                Next
            End If

            ' A Level outside A to E matches no Case, so the plate is not added anywhere, although
            ' any existing entry for it was still removed above.
            If Not bMoved Then
                Select Case palletData.Level
                    Case "A" : lvwL1.Items.Add(LvI)
                    Case "B" : lvwL2.Items.Add(LvI)
                    Case "C" : lvwL3.Items.Add(LvI)
                    Case "D" : lvwL4.Items.Add(LvI)
                    Case "E" : lvwL5.Items.Add(LvI)
                End Select
            End If
            ' Counters refresh only when a read is present.
            UpdateCycleCountStats()
        End If

    End Sub
#End Region

#Region "Eventbased functions"
    Private Sub SysMgr_AntennaConfigChanged(ByVal sender As Object, ByVal Config As AntennaMaster)

        If Me.InvokeRequired Then
            Me.BeginInvoke(New clsSystemManager.SysMgr_AntConfigChangedDelegate(AddressOf SysMgr_AntennaConfigChanged), {sender, Config})
            Exit Sub
        End If

        ' A Nothing configuration leaves every antenna indicator as it was.
        If Config IsNot Nothing Then
            ' Ten indicators show antenna enablement: picAnt01 and picAnt02 show reader 1 antennas
            ' 3 and 4, picAnt03 to picAnt06 show reader 2 antennas 1 to 4, and picAnt07 to
            ' picAnt10 show reader 3 antennas 1 to 4. IIf evaluates both images and returns
            ' Object, which is then assigned to Image.
            picAnt01.Image = IIf(Config.Reader1Ant3Enabled, My.Resources.No_Border_bullet_ball_glass_green_Large, My.Resources.No_Border_bullet_ball_glass_red_Large)
            picAnt02.Image = IIf(Config.Reader1Ant4Enabled, My.Resources.No_Border_bullet_ball_glass_green_Large, My.Resources.No_Border_bullet_ball_glass_red_Large)
            picAnt03.Image = IIf(Config.Reader2Ant1Enabled, My.Resources.No_Border_bullet_ball_glass_green_Large, My.Resources.No_Border_bullet_ball_glass_red_Large)
            picAnt04.Image = IIf(Config.Reader2Ant2Enabled, My.Resources.No_Border_bullet_ball_glass_green_Large, My.Resources.No_Border_bullet_ball_glass_red_Large)
            picAnt05.Image = IIf(Config.Reader2Ant3Enabled, My.Resources.No_Border_bullet_ball_glass_green_Large, My.Resources.No_Border_bullet_ball_glass_red_Large)
            picAnt06.Image = IIf(Config.Reader2Ant4Enabled, My.Resources.No_Border_bullet_ball_glass_green_Large, My.Resources.No_Border_bullet_ball_glass_red_Large)
            picAnt07.Image = IIf(Config.Reader3Ant1Enabled, My.Resources.No_Border_bullet_ball_glass_green_Large, My.Resources.No_Border_bullet_ball_glass_red_Large)
            picAnt08.Image = IIf(Config.Reader3Ant2Enabled, My.Resources.No_Border_bullet_ball_glass_green_Large, My.Resources.No_Border_bullet_ball_glass_red_Large)
            picAnt09.Image = IIf(Config.Reader3Ant3Enabled, My.Resources.No_Border_bullet_ball_glass_green_Large, My.Resources.No_Border_bullet_ball_glass_red_Large)
            picAnt10.Image = IIf(Config.Reader3Ant4Enabled, My.Resources.No_Border_bullet_ball_glass_green_Large, My.Resources.No_Border_bullet_ball_glass_red_Large)
        End If

    End Sub


    Private Sub SysMgr_MessageReceived(ByVal sender As Object, ByVal msg As String)
        If Me.InvokeRequired Then
            Me.BeginInvoke(New clsSystemManager.SysMgr_MessageDelegate(AddressOf SysMgr_MessageReceived), {sender, msg})

        Else

            ' Messages from the manager share lblMessage with the event handlers above, so
            ' whichever event arrives last sets the text.
            Me.lblMessage.Text = msg

        End If
    End Sub

    Private Sub SetRunMode()
        ' Without core authentication the state becomes Initialize and the run mode is left
        ' unchanged; with it, the state becomes Idle and the run mode becomes Initialized.
        If mCoreAuthStatus = False Then
            mAppState = ApplicationState.Initialize
        Else
            If mCoreAuthStatus Then
                mAppState = ApplicationState.Idle
                ChangeMode(RunModes.Initialized)
            Else
                mAppState = ApplicationState.Fault
                ChangeMode(RunModes.Fault)
            End If
        End If
    End Sub
#End Region

#Region " Utility Routines "

    '** This is the main application state machine management routine
    '   It records the current and previous run modes

    Protected Sub ChangeMode(ByVal newRunMode As RunModes)

        '** if the mode is the same, bail
        If newRunMode = mCurrRunMode Then Exit Sub

        '** set the mode flags
        mPrevRunMode = mCurrRunMode
        ' The previous mode is saved before the current one is overwritten, so mPrevRunMode holds
        ' the mode being left. A repeat of the current mode returns early, so the previous mode is
        ' never overwritten with the same value.
        mCurrRunMode = newRunMode

    End Sub

    Private Sub ClearPalletLists()
        Me.lvwL1.Items.Clear()
        Me.lvwL2.Items.Clear()
        Me.lvwL3.Items.Clear()
        Me.lvwL4.Items.Clear()
        Me.lvwL5.Items.Clear()

    End Sub

    ' show the menu above the button
    Private Sub btnMenu_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnMenu.Click
        ' Point (0,0) of the button, turned into screen coordinates, anchors the menu at the
        ' button's top-left corner, and AboveRight opens it upward.
        Me.cmsMenu.Show(btnMenu.PointToScreen(New System.Drawing.Point(0, 0)), ToolStripDropDownDirection.AboveRight)
    End Sub

    Private Sub mnuExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuExit.Click
        Try
            ' Close raises FormClosing, which performs the manager shutdown; an exception from
            ' that path is swallowed here.
            Me.Close()
        Catch ex As Exception

        End Try

    End Sub
#End Region

    Private Sub mnuOptions_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles mnuOptions.Click
        Try
            Dim cancelled As Boolean = False
            ' InstalledResourceCode must hold the HMAC-SHA256 result of the valid password,
            ' because CheckPasswordEntry compares it with the hash of what the user types, not
            ' with the plain text.
            Dim passwordOk As Boolean = CheckPasswordEntry(App.Configuration.InstalledResourceCode, cancelled)

            If passwordOk Then
                '** open options form

                Dim viewOnly As Boolean = Not passwordOk
                ' Reaching this point means passwordOk is True, so frmOptions always receives False here.
                Using frm As New frmOptions(viewOnly)

                    ' The options dialog is modal and is disposed by Using when it closes.
                    frm.ShowDialog()

                End Using
            Else
                '** Show an error
                BigMessageBox.Show("You do not have the correct level of security to modify options", Nothing, MessageBoxButtons.OK, MessageBoxIcon.None, MessageBoxDefaultButton.Button1, CType(0, MessageBoxOptions))
            End If
        Catch ex As Exception
            AppLogger.LogMsg(LogLevel.Fault, "{0} Options Form Show: {1}", {MyBase.Text, ex.Message & "  " & ex.ToString})
        End Try
    End Sub

    ''' <summary>
    ''' Returns True only when the password dialog closes with OK and the entered password hashes to
    ''' the stored value. A non-OK close sets Cancelled to True; a wrong password shows a message
    ''' and leaves Cancelled as the caller passed it. Any exception is logged and the result is
    ''' False.
    ''' </summary>
    Protected Function CheckPasswordEntry(ByVal EncryptedValidPassword As String, Optional ByRef Cancelled As Boolean = False) As Boolean
        Dim compare As Boolean = False

        Try

            Using frm As New frmEnterPassword
                '** get the p/w from the user
                If frm.ShowDialog = System.Windows.Forms.DialogResult.OK Then
                    '** if entered
                    If Security.EncryptStringHMACSHA256(frm.Password, Security.PasswordHashKey) = EncryptedValidPassword Then
                        compare = True
                    Else
                        '** if no match tell em
                        MessageBox.Show("Incorrect Password.  Access Denied.", "Password", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                    End If
                Else
                    Cancelled = True
                End If
            End Using
        Catch ex As Exception
            AppLogger.LogMsg(LogLevel.Fault, "{0} Password Form Error: {1}", {MyBase.Text, ex.Message & "  " & ex.ToString})
        End Try

        Return compare

    End Function


    Private Sub btnOpenCycleCnt_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOpenCycleCnt.Click

        ' The authentication check covers both opening and closing, so a count cannot be closed
        ' from here while the core is unauthenticated.
        If mCoreAuthStatus = True Then
            ' The button caption doubles as the open/closed flag: "Open Cycle Count" means nothing
            ' is open. Changing the caption text elsewhere would change which branch runs.
            If btnOpenCycleCnt.Text = "Open Cycle Count" Then
                ' Opening only asks the manager for the OpenCycleCount state; the count itself
                ' starts when the DataLoaded event arrives in that state.
                SystemMgr.OpenCycleCount()
                btnOpenCycleCnt.Text = "Close Cycle Count"
            Else
                '*** make sure.
                If BigMessageBox.Show("Are you sure you want to close the current " & Environment.NewLine & _
                                  "CycleCount?", "Close CycleCount", MessageBoxButtons.OKCancel, MessageBoxIcon.Question, MessageBoxDefaultButton.Button1, CType(0, MessageBoxOptions)) <> System.Windows.Forms.DialogResult.Cancel Then
                    ' Any answer other than Cancel closes the count, and the caption flips back
                    ' only after CloseCycleCount returns.
                    SystemMgr.CloseCycleCount()
                    btnOpenCycleCnt.Text = "Open Cycle Count"
                End If
            End If
        Else
            BigMessageBox.Show("The Core must be authenticated with Galaxy Track to Open a CycleCount.", "Core not Authenticated", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, CType(0, MessageBoxOptions))
        End If

    End Sub

    ''' <summary>
    ''' Each label's Tag holds a format string with a {0} slot. For example, with a Tag of "Bays:
    ''' {0}" and Bays_Total equal to 12, the label reads "Bays: 12". Any exception, including one
    ''' from a missing manager or Tag, is logged and leaves the labels partly updated.
    ''' </summary>
    Private Sub UpdateCycleCountStats()
        Try
            ' With no cycle count master the opened-date slot is filled with an empty string;
            ' otherwise it shows the short date and short time of the opening.
            If SystemMgr.mCycleCountMstr Is Nothing Then
                Me.lblCCOpened.Text = String.Format(Me.lblCCOpened.Tag.ToString, "")
            Else
                Me.lblCCOpened.Text = String.Format(Me.lblCCOpened.Tag.ToString, SystemMgr.CyclCntOpenDte.ToShortDateString & " " & SystemMgr.CyclCntOpenDte.ToShortTimeString)
            End If
            Me.lblAislesTotal.Text = String.Format(Me.lblAislesTotal.Tag.ToString, SystemMgr.Aisles_Total.ToString)
            Me.lblAislesCntd.Text = String.Format(Me.lblAislesCntd.Tag.ToString, SystemMgr.Aisles_Counted.ToString)
            Me.lblBaysTotal.Text = String.Format(Me.lblBaysTotal.Tag.ToString, SystemMgr.Bays_Total.ToString)
            Me.lblBaysCntd.Text = String.Format(Me.lblBaysCntd.Tag.ToString, SystemMgr.Bays_Counted.ToString)
        Catch ex As Exception
            AppLogger.LogMsg(LogLevel.Fault, "{0} CycleCount Label Update Error: {1}", {MyBase.Text, ex.Message & "  " & ex.ToString})
        End Try
    End Sub

    Private Sub btnPause_Click(sender As Object, e As EventArgs) Handles btnPause.Click

        ' The pause flag decides, and the caption follows it: "Pause" while the system runs,
        ' "Resume" while it is paused.
        If Not SystemMgr.PauseSystem Then
            ' Setting PauseSystem is what the manager sees; the PauseChanged event it raises then
            ' shows or hides the warning panel.
            SystemMgr.PauseSystem = True
            Me.btnPause.Text = "Resume"
        Else
            SystemMgr.PauseSystem = False
            Me.btnPause.Text = "Pause"
        End If

    End Sub

    ''' <summary>
    ''' Shown, the panel is resized to a large fixed rectangle and displays msg. Hidden, it shrinks
    ''' to a small fixed rectangle and its text is reset, so msg is ignored when isVisible is False.
    ''' Visible is set last, after the size and text are in place.
    ''' </summary>
    Private Sub ShowMessagePanel(ByVal isVisible As Boolean, ByVal msg As String)

        If isVisible Then
            pnlMessage.Width = 720
            pnlMessage.Height = 598
            pnlMessage.Left = 305
            pnlMessage.Top = 158
            lblPanelMsg.Text = msg
        Else
            pnlMessage.Width = 79
            pnlMessage.Height = 111
            pnlMessage.Left = 178
            pnlMessage.Top = 74
            lblPanelMsg.Text = "Nothing to See Here Yo"
        End If
        pnlMessage.Visible = isVisible

    End Sub

    Private Sub btnSync_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSync.Click

        ' AndAlso makes sure Status is read only when a master exists; the sync runs only when
        ' that status equals "OPEN".
        If (Not SystemMgr.mCycleCountMstr Is Nothing) AndAlso (SystemMgr.mCycleCountMstr.Status = "OPEN") Then
            SystemMgr.SyncToHighJump()
        Else
            ' Any other case, including a closed or missing master, shows an error box and does
            ' not call the manager.
            BigMessageBox.Show("No Cycle Count is open." & Environment.NewLine & "High-Jum sync is not available.", "No CycleCount" _
                               , MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, CType(0, MessageBoxOptions))
        End If
    End Sub
End Class
