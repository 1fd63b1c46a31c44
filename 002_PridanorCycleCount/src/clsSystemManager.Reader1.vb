Imports RenleTro.GalaxyTrack.Pridanor.Core
Imports RenleTro.Threading

Imports Westwind.Utilities
Imports RenleTro
Imports RenleTro.Logger
Imports System.Threading
Imports RenleTro.RFID.Impinj
Imports GalaxyTrack.Pridanor.TagStructure

Partial Public Class clsSystemManager
    Inherits ThreadManager

    ''' <summary>
    ''' Pause in milliseconds between re-enabling successive readers after their antenna sets are
    ''' rewritten.
    ''' </summary>
    Private Const const_min_Antenna_Check_Wait_ms As Integer = 100

    Private occupancyState As SysState

    'Reader 1 Definitions


    'Reader 2 Definitions

    'Reader 3 Definitions

    'Antenna Master Definitions

    Public Event RFID_ConnectionStatusChanged As SysMgr_RFID1_ConnectionStatusChangedDelegate   'Event to return connection status to system manager listeners (E.g. form layer)
    Public Event RFID_Status_Change As SysMgr_RFID1_StatusChangeDelegate
    Public Event AntennaConfigChanged As SysMgr_AntConfigChangedDelegate

    ''' <summary>
    ''' Method that sets the initial state of the antenna array if IsRotating = True from the config file.  The antenna state can
    ''' change at any time during operation based upon the occupancy state.  This initial state is only used to set the current antenna
    ''' set immediately upon system startup and be used prior to any occupancy state change. 
    ''' </summary>
    ''' <remarks></remarks>
    ''' 
    ''' 02/05/2020.  Add functionality to pause active antennas prior to change and resume after change has been made.
    Private Sub Set_AntennaSet_From_Config()
        Try
            ' Running readers are paused before their antenna tables are cleared and rewritten.
            ' Every reader is re-enabled below whether or not it was running on entry.
            If (mRFIDCtrl1.IsRunning) Then
                mRFIDCtrl1.DisableRead()
            End If
            If (mRFIDCtrl2.IsRunning) Then
                mRFIDCtrl2.DisableRead()
            End If
            If (mRFIDCtrl3.IsRunning) Then
                mRFIDCtrl3.DisableRead()
            End If
            ' When mCurrAntennaMstr is Nothing, the readers paused above stay paused, but
            ' AntennaConfigChanged is still raised with Nothing. Listeners must accept a Nothing
            ' antenna master.
            If (Not mCurrAntennaMstr Is Nothing) Then
                With mCurrAntennaMstr
                    'Reader1 - Set Antennas
                    mRFIDCtrl1.ClearAntennaConfiguration()
                    ' Each reader gets all four ports rewritten from the antenna master after the
                    ' clear, including disabled ones, so no setting from the previous set
                    ' survives.
                    mRFIDCtrl1.SetAntennaConfiguration(1, .Reader1Ant1Enabled, .Reader1Ant1Pwr, .Reader1Ant1Sens)
                    mRFIDCtrl1.SetAntennaConfiguration(2, .Reader1Ant2Enabled, .Reader1Ant2Pwr, .Reader1Ant2Sens)
                    mRFIDCtrl1.SetAntennaConfiguration(3, .Reader1Ant3Enabled, .Reader1Ant3Pwr, .Reader1Ant3Sens)
                    mRFIDCtrl1.SetAntennaConfiguration(4, .Reader1Ant4Enabled, .Reader1Ant4Pwr, .Reader1Ant4Sens)
                    mRFIDCtrl1.EnableRead(LLRPControl.CtrlEventId.EnableRead)
                    ' Enables are staggered by const_min_Antenna_Check_Wait_ms, so with the
                    ' current 100 ms the three readers take at least 300 ms and the caller's
                    ' thread blocks for that time.
                    Thread.Sleep(const_min_Antenna_Check_Wait_ms)

                    'Reader2 - Set Antennas
                    mRFIDCtrl2.ClearAntennaConfiguration()
                    mRFIDCtrl2.SetAntennaConfiguration(1, .Reader2Ant1Enabled, .Reader2Ant1Pwr, .Reader2Ant1Sens)
                    mRFIDCtrl2.SetAntennaConfiguration(2, .Reader2Ant2Enabled, .Reader2Ant2Pwr, .Reader2Ant2Sens)
                    mRFIDCtrl2.SetAntennaConfiguration(3, .Reader2Ant3Enabled, .Reader2Ant3Pwr, .Reader2Ant3Sens)
                    mRFIDCtrl2.SetAntennaConfiguration(4, .Reader2Ant4Enabled, .Reader2Ant4Pwr, .Reader2Ant4Sens)
                    mRFIDCtrl2.EnableRead(LLRPControl.CtrlEventId.EnableRead)
                    Thread.Sleep(const_min_Antenna_Check_Wait_ms)

                    'Reader3 - Set Antennas
                    mRFIDCtrl3.ClearAntennaConfiguration()
                    mRFIDCtrl3.SetAntennaConfiguration(1, .Reader3Ant1Enabled, .Reader3Ant1Pwr, .Reader3Ant1Sens)
                    mRFIDCtrl3.SetAntennaConfiguration(2, .Reader3Ant2Enabled, .Reader3Ant2Pwr, .Reader3Ant2Sens)
                    mRFIDCtrl3.SetAntennaConfiguration(3, .Reader3Ant3Enabled, .Reader3Ant3Pwr, .Reader3Ant3Sens)
                    mRFIDCtrl3.SetAntennaConfiguration(4, .Reader3Ant4Enabled, .Reader3Ant4Pwr, .Reader3Ant4Sens)
                    mRFIDCtrl3.EnableRead(LLRPControl.CtrlEventId.EnableRead)
                    Thread.Sleep(const_min_Antenna_Check_Wait_ms)

                    'Log the current config power and then set the power configuration.
                    AppLogger.LogMsg(LogLevel.Info, "SysMgr_SetAntennaConfiguration - {0}, {1}, {2}", .Reader1Ant1Enabled.ToString(), .Reader1Ant1Pwr.ToString, .Reader1Ant1Sens.ToString)
                    ' The log lines carry no reader or antenna number. The twelve entries are
                    ' identified only by their order: Reader1 antennas 1 to 4, then Reader2, then
                    ' Reader3.
                    AppLogger.LogMsg(LogLevel.Info, "SysMgr_SetAntennaConfiguration - {0}, {1}, {2}", .Reader1Ant2Enabled.ToString(), .Reader1Ant2Pwr.ToString, .Reader1Ant2Sens.ToString)
                    AppLogger.LogMsg(LogLevel.Info, "SysMgr_SetAntennaConfiguration - {0}, {1}, {2}", .Reader1Ant3Enabled.ToString(), .Reader1Ant3Pwr.ToString, .Reader1Ant3Sens.ToString)
                    AppLogger.LogMsg(LogLevel.Info, "SysMgr_SetAntennaConfiguration - {0}, {1}, {2}", .Reader1Ant4Enabled.ToString(), .Reader1Ant4Pwr.ToString, .Reader1Ant4Sens.ToString)

                    AppLogger.LogMsg(LogLevel.Info, "SysMgr_SetAntennaConfiguration - {0}, {1}, {2}", .Reader2Ant1Enabled.ToString(), .Reader2Ant1Pwr.ToString, .Reader2Ant1Sens.ToString)
                    AppLogger.LogMsg(LogLevel.Info, "SysMgr_SetAntennaConfiguration - {0}, {1}, {2}", .Reader2Ant2Enabled.ToString(), .Reader2Ant2Pwr.ToString, .Reader2Ant2Sens.ToString)
                    AppLogger.LogMsg(LogLevel.Info, "SysMgr_SetAntennaConfiguration - {0}, {1}, {2}", .Reader2Ant3Enabled.ToString(), .Reader2Ant3Pwr.ToString, .Reader2Ant3Sens.ToString)
                    AppLogger.LogMsg(LogLevel.Info, "SysMgr_SetAntennaConfiguration - {0}, {1}, {2}", .Reader2Ant4Enabled.ToString(), .Reader2Ant4Pwr.ToString, .Reader2Ant4Sens.ToString)

                    AppLogger.LogMsg(LogLevel.Info, "SysMgr_SetAntennaConfiguration - {0}, {1}, {2}", .Reader3Ant1Enabled.ToString(), .Reader3Ant1Pwr.ToString, .Reader3Ant1Sens.ToString)
                    AppLogger.LogMsg(LogLevel.Info, "SysMgr_SetAntennaConfiguration - {0}, {1}, {2}", .Reader3Ant2Enabled.ToString(), .Reader3Ant2Pwr.ToString, .Reader3Ant2Sens.ToString)
                    AppLogger.LogMsg(LogLevel.Info, "SysMgr_SetAntennaConfiguration - {0}, {1}, {2}", .Reader3Ant3Enabled.ToString(), .Reader3Ant3Pwr.ToString, .Reader3Ant3Sens.ToString)
                    AppLogger.LogMsg(LogLevel.Info, "SysMgr_SetAntennaConfiguration - {0}, {1}, {2}", .Reader3Ant4Enabled.ToString(), .Reader3Ant4Pwr.ToString, .Reader3Ant4Sens.ToString)
                End With
            End If

            'Raise Event that the antenna master has been changed
            RaiseEvent SysMgr_AntConfigChanged(Me, mCurrAntennaMstr)
        Catch ex As Exception
            ' An exception at any step skips the remaining readers and the AntennaConfigChanged
            ' event. Readers already disabled above can be left with read off.
            AppLogger.LogMsg(LogLevel.Error, "Set_AntennaSet_From_Config:  Failure in executing functionality.  Exception = {0}", ex.Message & ", STACK = " & ex.ToString)
        End Try

    End Sub

    Private Sub Turn_On_Reader_Read()

        Try
            AppLogger.LogMsg(LogLevel.Info, "Turn_On_Reader_Read:  Setting all physical reader and antenna read states to True (Read On).")
            mRFIDCtrl1.EnableRead(LLRPControl.CtrlEventId.EnableRead)
            ' 400 ms between enables, so this call blocks for about 1.2 s. An exception from one
            ' reader skips the readers after it.
            Thread.Sleep(400)
            mRFIDCtrl2.EnableRead(LLRPControl.CtrlEventId.EnableRead)
            Thread.Sleep(400)
            mRFIDCtrl3.EnableRead(LLRPControl.CtrlEventId.EnableRead)
            Thread.Sleep(400)
        Catch ex As Exception
            AppLogger.LogMsg(LogLevel.Error, "Turn_On_Reader_Read:  Exception = {0}", ex.Message & ", STACK = " & ex.ToString)
        End Try

    End Sub

    Private Sub Turn_Off_Reader_Read()
        ' A Static local in an instance method gives one lock per manager instance. It serializes
        ' concurrent Turn_Off calls only; Turn_On_Reader_Read and Set_AntennaSet_From_Config do
        ' not take this lock.
        Static readLock As Object = New Object

        Try
            SyncLock readLock
                AppLogger.LogMsg(LogLevel.Info, "Turn_Off_Reader_Read:  Setting all physical reader and antenna read states to False (Read OFF).")
                ' Readers are stopped one after another while the lock is held, each with 1500 as
                ' its wait argument. An exception from one skips the readers after it.
                mRFIDCtrl1.DisableReadWithWait(1500)
                mRFIDCtrl2.DisableReadWithWait(1500)
                mRFIDCtrl3.DisableReadWithWait(1500)
            End SyncLock
        Catch ex As Exception
            AppLogger.LogMsg(LogLevel.Error, "Turn_Off_Reader_Read:  Exception = {0}", ex.Message & ", STACK = " & ex.ToString)
        End Try

    End Sub


    Private Sub InstantiateRFIDControls()

        Try
            mRFIDCtrl1 = New LLRPControl(App.Configuration.Impinj_Reader_Address1)
            Dim readerConfig As New LLRPControl.RFIDMode
            With readerConfig
                ' Any value not listed below falls back to AutoSet, so a mistyped config entry
                ' silently selects AutoSet instead of failing.
                Select Case App.Configuration.Reader1_RFID_ReaderMode
                    Case "MaxThroughput"
                        .ReaderMode = LLRPControl.RFIDMode.RFIDModeIdentifier.MaxThroughput
                    Case "HybridMode"
                        .ReaderMode = LLRPControl.RFIDMode.RFIDModeIdentifier.HybridMode
                    Case "DenseReader_M4"
                        .ReaderMode = LLRPControl.RFIDMode.RFIDModeIdentifier.DenseReader_M4
                    Case "DenseReader_M8"
                        .ReaderMode = LLRPControl.RFIDMode.RFIDModeIdentifier.DenseReader_M8
                    Case "MaxMiller"
                        .ReaderMode = LLRPControl.RFIDMode.RFIDModeIdentifier.MaxMiller
                    Case "AutoSet"
                        .ReaderMode = LLRPControl.RFIDMode.RFIDModeIdentifier.AutoSet
                    Case "AutoSet_Static"
                        .ReaderMode = LLRPControl.RFIDMode.RFIDModeIdentifier.AutoSet_Statid
                    Case "AutoSet_Static_Fast"
                        .ReaderMode = LLRPControl.RFIDMode.RFIDModeIdentifier.AutoSet_Static_Fast
                    Case "AutoSet_Static_DRM"
                        .ReaderMode = LLRPControl.RFIDMode.RFIDModeIdentifier.AutoSet_Static_DRM
                    Case Else
                        .ReaderMode = LLRPControl.RFIDMode.RFIDModeIdentifier.AutoSet
                End Select

                ' Any value not listed falls back to Single_Target.
                Select Case App.Configuration.Reader1_RFID_SearchMode
                    Case "Reader_Selected"
                        .SearchMode = LLRPControl.RFIDMode.RFIDSearchMode.Reader_Selected
                    Case "Single_Target"
                        .SearchMode = LLRPControl.RFIDMode.RFIDSearchMode.Single_Target
                    Case "Dual_Target"
                        .SearchMode = LLRPControl.RFIDMode.RFIDSearchMode.Dual_Target
                    Case "Single_Target_With_Suppression"
                        .SearchMode = LLRPControl.RFIDMode.RFIDSearchMode.Single_Target_With_Suppression
                    Case Else
                        .SearchMode = LLRPControl.RFIDMode.RFIDSearchMode.Single_Target
                End Select

                'Defaults to session 1 to allow for targeted identification based upon occupancy
                Select Case App.Configuration.Reader1_RFID_Session
                    Case "Session0"
                        .Session = LLRPControl.RFIDMode.RFIDSession.Session0
                    Case "Session1"
                        .Session = LLRPControl.RFIDMode.RFIDSession.Session1
                    Case "Session2"
                        .Session = LLRPControl.RFIDMode.RFIDSession.Session2
                    Case "Session3"
                        .Session = LLRPControl.RFIDMode.RFIDSession.Session3
                    Case Else
                        .Session = LLRPControl.RFIDMode.RFIDSession.Session1
                End Select
            End With

            mRFIDCtrl1.SetRFIDConfig(readerConfig.ReaderMode, readerConfig.Session, readerConfig.SearchMode) 'This needs to be written prior to startup
            ' At startup only antenna 1 is configured, using the configured transmit power and a
            ' fixed sensitivity of -60. The other ports are set later from the antenna master.
            mRFIDCtrl1.SetAntennaConfiguration(1, True, App.Configuration.Reader1_Ant1TxPower_dBm, -60)
            AddHandler mRFIDCtrl1.ConnectionStatusChanged, AddressOf Handle_mRFIDCtrl1ReaderConnectionStatusChanged
            AddHandler mRFIDCtrl1.StatusChange, AddressOf Handle_mRFIDCtrl1ReaderStatusChange
            AddHandler mRFIDCtrl1.TagsObserved, AddressOf Handle_mRFIDCtrl1TagsObserved
            mRFIDCtrl1.Start()

            ' One-shot timer: due after 45000 ms with period Timeout.Infinite, so the expiry
            ' callback runs at most once, 45 s after Start. Because mReaderStartupTimer1 is
            ' Shared, creating a second manager replaces the timer for every instance.
            mReaderStartupTimer1 = New System.Threading.Timer(cb_ReaderStartupExpire1, Nothing, 45000, Timeout.Infinite) 'Create timer to wait for startup.  Abort the app if it does not start in the specified amount of time.


        Catch ex As Exception
            AppLogger.LogMsg(LogLevel.Error, "InstantiateRFIDControls:  Exception = {0}", ex.Message & ", STACK = " & ex.ToString)
        End Try

    End Sub

    Private Sub Handle_mRFIDCtrl1ReaderConnectionStatusChanged(status As Boolean)
        ' The field is set before RaiseSysEvent so anything run from that event, including the
        ' secondary handler, reads the new value rather than the previous one.
        mRFIDCtrl1_isConnected = status
        EnqueueEvent(SysEventCode.Reader1_RFIDConnectionStatusChanged, status) 'Raise the initial connection status change message and raise an event 
    End Sub

    Private Sub Handle_mRFIDCtrl1ReaderConnectionStatusChanged_secondary(status As Boolean) 'Needs to be sub'ed since it will be triggered from the RaiseSysEvent
        'Will be used only when the connection status is re-triggered within the state database.
        Try
            'Raise the event and write the result to the event log
            RaiseEvent SysMgr_RFID1_ConnectionStatusChanged(mRFIDCtrl1_isConnected)
            AppLogger.LogMsg(LogLevel.Info, "Handle_mRFIDCtrl1ReaderConnectionStatusChanged:  RFIDReader connection status changed.  mRFIDCtrl1_isConnected = {0}", mRFIDCtrl1_isConnected.ToString)

            If (status) Then 'Reader Startup is completed. Timer is not used to track startup since start is completed.
                ' Change(Infinite, Infinite) cancels the pending one-shot without disposing the
                ' timer, so a reader that connects within 45 s never reaches the startup-expired
                ' handler.
                mReaderStartupTimer1.Change(System.Threading.Timeout.Infinite, System.Threading.Timeout.Infinite) 'turn off the timer expiration notification
                Handle_mRFIDCtrl1ReaderConnectionStatusChangedWasConnected = True 'Set the boolean to True so reset functionality will trigger when the connection status changes in the reverse direction 
            Else
                ' The WasConnected flag makes the drop branch run once per connect cycle. A false
                ' status before any successful connect is ignored, and repeated false
                ' notifications after a drop do nothing until a true status arrives.
                If (Handle_mRFIDCtrl1ReaderConnectionStatusChangedWasConnected = True) Then 'Ensure that there has been a prior connection before triggering the reset methods
                    Handle_mRFIDCtrl1ReaderConnectionStatusChangedWasConnected = False 'Set to false to ensure that the functionality is not re-executed
                    AppLogger.LogMsg(LogLevel.Info, "Handle_mRFIDCtrl1ReaderConnectionStatusChanged:  Connection dropped on reader1.  mRFIDCtrl1 is running = {0}", Handle_mRFIDCtrl1ReaderConnectionStatusChangedWasConnected.ToString())
                End If
            End If
        Catch ex As Exception
            AppLogger.LogMsg(LogLevel.Error, "Handle_mRFIDCtrl1ReaderConnectionStatusChanged:  Exception = {0}", ex.Message & ", STACK = " & ex.ToString)
        End Try
    End Sub

    Private Sub Handle_mRFIDCtrl1ReaderStatusChange(c As LLRPControl, ctrlState As LLRPControl.CtrlState)
        ' Same name as the Protected one-argument overload below. This overload matches the
        ' StatusChange signature (control, state) that AddHandler binds to, and only forwards the
        ' state as a system event.
        EnqueueEvent(SysEventCode.Reader1_RFIDStatusChanged, ctrlState)
    End Sub

    Protected Sub Handle_mRFIDCtrl1ReaderStatusChange(RFIDReaderCtrlState As LLRPControl.CtrlState)
        'Will be used only when the reader status is re-triggered within the state database.
        Try

            RaiseEvent SysMgr_RFID1_StatusChange(mRFIDCtrl1, RFIDReaderCtrlState) 'Raise event for status change to the ui layer

            ' Both checks below use the controller's live IsConnected rather than the cached
            ' mRFIDCtrl1_isConnected field, and the two can differ.
            Dim connectionStatus As Boolean = mRFIDCtrl1.IsConnected 'Assign the connection status
            RFIDCtrlState1 = RFIDReaderCtrlState 'globally capture the reader status.  Value used to aid in manipulting for authorization (e.g. how many reads after beep etc.)

            If (connectionStatus) Then 'If the reader is still connected
                Select Case RFIDReaderCtrlState
                    Case LLRPControl.CtrlState.Idle 'Muted Message. If the reader has returned to Idle State.  
                        If (mSysState = SysState.Occupied) Then 'If there has been occupancy, meaning a tag is present
                        End If
                    Case LLRPControl.CtrlState.EnablingRead, LLRPControl.CtrlState.DecodingTags
                        AppLogger.LogMsg(LogLevel.Info, "Handle_mRFIDCtrl1ReaderStatusChange:  Sending Beep to indicate reader enable on return to Idle state.")
                End Select
            End If

            If (connectionStatus) Then
                If (RFIDReaderCtrlState = LLRPControl.CtrlState.Idle) Then
                    ' A reset happens only when the reader is connected, Idle, and the Shared
                    ' mCoreCtrl is Nothing. A status other than Idle, or a disconnected reader,
                    ' never resets here.
                    If mCoreCtrl Is Nothing Then 'State DB  has been destroyed, started, or never initialized.  
                        ResetReaderConnection(mRFIDCtrl1.ActivationKey)
                    End If
                End If
            End If
        Catch ex As Exception
            AppLogger.LogMsg(LogLevel.Error, "Handle_mRFIDCtrl1ReaderStatusChange:  Exception = {0}", ex.Message & ", STACK = " & ex.ToString)
        End Try
    End Sub

    Private Sub Handle_mRFIDCtrl1ReaderStartupExpire(ByVal status As Object)
        Try
            ' The flag is set before RaiseSysEvent, so anything handling
            ' Reader1_StartupTimerExpired already sees it as True. It is not cleared when the
            ' reader later connects.
            mReader1CanError = True
            AppLogger.LogMsg(LogLevel.Info, "Handle_mRFIDCtrl1ReaderStartupExpire: Reader1 Startup Timer has expired.  Setting Timer Expired boolean to True.")
            EnqueueEvent(SysEventCode.Reader1_StartupTimerExpired, Nothing)
        Catch ex As Exception
            AppLogger.LogMsg(LogLevel.Error, "Handle_mRFIDCtrl1ReaderStartupExpire:  Exception = {0}", ex.Message & ", STACK = " & ex.ToString)
        End Try
    End Sub

End Class
