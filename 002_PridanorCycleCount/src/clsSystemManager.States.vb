' Coordinates the system manager's state machine for a cycle-count station. Events from the I/O
' controller, up to three RFID readers and the core client are queued as SysEvent objects and
' handed one at a time to Handle_State. Handle_State dispatches on the current SysState and raises
' notification events. State changes go through Handle_ChangeState, which runs the exit step for
' the old state, swaps mSysState and runs the entry step for the new one. A change can also be
' queued with Async_ChangeState, and Handle_State applies it only after it has handled an event,
' so timing depends on when the next event arrives.
Imports RenleTro
Imports RenleTro.Threading
Imports RenleTro.MicroIO
Imports RenleTro.GalaxyTrack.Pridanor.Core
Imports RenleTro.Logger
Imports RenleTro.RFID.Impinj
Imports WestWind.Utilities
Imports GalaxyTrack.Pridanor.Gen5
Imports GalaxyTrack.Pridanor.TagStructure

Partial Public Class clsSystemManager
    Inherits ThreadManager




    ''' <summary>
    ''' Set to True by Handle_State_CheckStartup once the core is authenticated and reader 1 and the
    ''' I/O controller are connected.
    ''' </summary>
    Private mStartupCompleted As Boolean
    ''' <summary>
    ''' Last connection flag reported by the core client, written by
    ''' mCoreCtrl_ConnectionStatusChanged.
    ''' </summary>
    Private mCoreConnected As Boolean

#Region "Controls"

#End Region

#Region "Event Queues"
#End Region



    ''' <summary>
    ''' Central dispatcher for one queued event. Events are handled differently in each state; an
    ''' event code with no case in the current state is ignored. A pending state request switches to
    ''' a reduced path and is applied at the end.
    ''' </summary>
    Private Sub Handle_State(ByVal c As SysEvent)
        ' A Static local in an instance method is kept per instance, so this lock serializes event
        ' dispatch for one manager. It covers only the normal path, not the pending-request
        ' branch.
        Static syncState As Object = New Object()

        Try
            ' When no state change is pending, the event is dispatched by state. When one is
            ' pending, only status-type events are handled before the request is applied.
            If mRequestState Is Nothing Then
                ' Cleared on every normal dispatch so that a failure message left by an earlier
                ' event is not reported again.
                mFailureEvent = Nothing

                SyncLock syncState
                    ' Every state except Startup first passes the event to
                    ' Handle_State_ConnectionEvent, then runs its own cases.
                    If mSysState <> SysState.Startup Then Handle_State_ConnectionEvent(c)
                    Select Case mSysState
                        Case SysState.Startup
                            Select Case c.EventCode
                                Case SysEventCode.IOStatusChanged
                                    RaiseEvent mIOCtrlConnectionStatusChanged(Me, mIOCtrl_isConnected)

                                Case SysEventCode.Reader1_RFIDConnectionStatusChanged

                                    Handle_mRFIDCtrl1ReaderConnectionStatusChanged_secondary(mRFIDCtrl1_isConnected)
                                Case SysEventCode.Reader1_RFIDStatusChanged
                                    ' The cast reader state is kept in RFIDCtrlState1 before the
                                    ' handler runs, so it stays available after this event.
                                    ' Readers 2 and 3 below follow the same pattern.
                                    RFIDCtrlState1 = CType(c.Data, LLRPControl.CtrlState)
                                    Handle_mRFIDCtrl1ReaderStatusChange(RFIDCtrlState1)

                                Case SysEventCode.Reader2_RFIDConnectionStatusChanged

                                    Handle_mRFIDCtrl2ReaderConnectionStatusChanged(mRFIDCtrl2_isConnected)
                                Case SysEventCode.Reader2_RFIDStatusChanged
                                    RFIDCtrlState2 = CType(c.Data, LLRPControl.CtrlState)
                                    Handle_mRFIDCtrl2ReaderStatusChange(RFIDCtrlState2)

                                Case SysEventCode.Reader3_RFIDConnectionStatusChanged

                                    Handle_mRFIDCtrl3ReaderConnectionStatusChanged(mRFIDCtrl3_isConnected)
                                Case SysEventCode.Reader3_RFIDStatusChanged
                                    RFIDCtrlState3 = CType(c.Data, LLRPControl.CtrlState)
                                    Handle_mRFIDCtrl3ReaderStatusChange(RFIDCtrlState3)

                                Case SysEventCode.CoreAuthenticationChanged
                                    Handle_mCoreCtrlAuthenticationChange(mCoreAuthenticated)
                                Case SysEventCode.CoreConnectionChanged
                                Case SysEventCode.Reader1_TagRead

                                Case SysEventCode.Reader1_ReaderSettingsChanged

                                Case SysEventCode.Reader2_StartupTimerExpired
                                Case SysEventCode.Reader3_TagRead

                                Case SysEventCode.Reader3_ReaderSettingsChanged
                                Case SysEventCode.Finished
                            End Select

                            ' Runs after every event handled in Startup, whatever its code. An
                            ' event such as CoreConnectionChanged, which has an empty case above,
                            ' still triggers a startup check. This may switch straight to Idle.
                            Handle_State_CheckStartup()

                            ' This second Select still runs inside the Startup case even if the
                            ' check above has just moved to Idle. Input and product-present events
                            ' are handled here on the same pass.
                            Select Case c.EventCode
                                Case SysEventCode.InputChanged
                                    OnMicroIOInputChanged(CType(c.Data, InputChange))

                                Case SysEventCode.ProductPresentChanged
                                    Dim data As ProdPresentSensorState
                                    data = c.Data

                                    RaiseEvent ProductPresentChanged(Me, data)

                            End Select
                        Case SysState.Idle
                            Select Case c.EventCode
                                Case SysEventCode.InputChanged
                                    OnMicroIOInputChanged(CType(c.Data, InputChange))

                                ' In Idle the loaded data is only converted to text and
                                ' acknowledged through EventProcessed; nothing else is done with
                                ' it here.
                                Case SysEventCode.DataLoaded
                                    Dim CycleCountLocation As String
                                    CycleCountLocation = c.Data.ToString
                                    RaiseEvent EventProcessed(Me, mSysState, c)

                                Case SysEventCode.ProductPresentChanged
                                    Dim data As ProdPresentSensorState
                                    data = c.Data

                                    RaiseEvent ProductPresentChanged(Me, data)

                            End Select
                        Case SysState.OpenCycleCount
                            Select Case c.EventCode
                                Case SysEventCode.IOStatusChanged
                                Case SysEventCode.SysEventFailed
                                    Handle_Event_Failed(c)
                                Case SysEventCode.InputChanged
                                    OnMicroIOInputChanged(CType(c.Data, InputChange))

                                Case SysEventCode.DataLoaded
                                    Dim CycleCountLocation As String
                                    CycleCountLocation = c.Data.ToString
                                    RaiseEvent EventProcessed(Me, mSysState, c)

                                Case SysEventCode.ProductPresentChanged
                                    Dim data As ProdPresentSensorState
                                    data = c.Data

                                    RaiseEvent ProductPresentChanged(Me, data)
                                Case SysEventCode.ProcessManualSync
                                    HandleManualSync()
                            End Select
                        Case SysState.LookForLocation

                            Select Case c.EventCode
                                Case SysEventCode.InputChanged
                                    OnMicroIOInputChanged(CType(c.Data, InputChange))
                                Case SysEventCode.LocationRead
                                    ' The cast throws if Data is not a BayTag96. The outer Catch
                                    ' then logs the error and skips the pending-request step at
                                    ' the end of this method.
                                    Dim location As BayTag96 = CType(c.Data, BayTag96)
                                    _ProcessBayLocationChanged(location)
                                Case SysEventCode.ProductPresentChanged
                                    Dim data As ProdPresentSensorState
                                    data = c.Data
                                    RaiseEvent ProductPresentChanged(Me, data)
                                Case SysEventCode.ProcessManualSync
                                    HandleManualSync()
                                Case SysEventCode.PauseChanged
                                    ' The flag mPauseSystem decides whether pause is applied or
                                    ' lifted. EventProcessed follows in both cases.
                                    If mPauseSystem Then
                                        Turn_Off_Reader_Read()

                                    Else
                                        Turn_On_Reader_Read()
                                    End If
                                    RaiseEvent EventProcessed(Me, mSysState, c)
                            End Select
                        Case SysState.CycleCounting

                            Select Case c.EventCode
                                Case SysEventCode.IOStatusChanged
                                Case SysEventCode.SysEventFailed
                                    Handle_Event_Failed(c)
                                Case SysEventCode.DataLoaded

                                Case SysEventCode.LocationChanged

                                Case SysEventCode.PalletRead

                                Case SysEventCode.LocationRead
                                    Dim Location As BayTag96 = CType(c.Data, BayTag96)
                                    ' Location.Aisle and Location.Bay are read before processing,
                                    ' so a Nothing payload fails here rather than in
                                    ' _ProcessBayLocationChanged.
                                    AppLogger.LogMsg(LogLevel.Information, My.Resources.msgSystemManager_ReceivedLocationRead, Location.Aisle, Location.Bay)
                                    _ProcessBayLocationChanged(Location)

                                Case SysEventCode.InputChanged
                                    OnMicroIOInputChanged(CType(c.Data, InputChange))
                                Case SysEventCode.ProductPresentChanged
                                    Dim data As ProdPresentSensorState
                                    data = c.Data
                                    RaiseEvent ProductPresentChanged(Me, data)
                                Case SysEventCode.CycleCntDetl_Upsert
                                    Dim data As LicensePlateData


                                    data = c.Data
                                    ' The log call dereferences data.LPTag, so the payload must
                                    ' carry a tag before _ProcessLicensePlateData is reached.
                                    AppLogger.LogMsg(LogLevel.Information, My.Resources.msgSystemManager_ReceivedLicensePlateData, data.LPTag.LicensePlate, data.Antenna.ToString, data.RSSI.ToString)
                                    _ProcessLicensePlateData(data)

                                ' The end of an aisle syncs what has been counted without leaving
                                ' CycleCounting; entering Finished also calls SyncCountedLocation.
                                Case SysEventCode.ProcessEndOfAisle
                                    SyncCountedLocation()
                                Case SysEventCode.ProcessManualSync
                                    HandleManualSync()
                                Case SysEventCode.PauseChanged
                                    If mPauseSystem Then
                                        Turn_Off_Reader_Read()

                                    Else
                                        Turn_On_Reader_Read()
                                    End If
                                    RaiseEvent EventProcessed(Me, mSysState, c)
                            End Select

                        Case SysState.Finished
                            Select Case c.EventCode

                                ' EventProcessed is raised before HandleCloseCycleCount, so
                                ' listeners see the Finished event before the count is closed.
                                Case SysEventCode.Finished

                                    RaiseEvent EventProcessed(Me, mSysState, c)
                                    HandleCloseCycleCount()
                                Case SysEventCode.SysEventFailed
                                    Handle_Event_Failed(c)
                                Case SysEventCode.InputChanged
                                    OnMicroIOInputChanged(CType(c.Data, InputChange))
                            End Select
                        ' Paused, Fault and ReaderFault drop every event; Failed reacts only to
                        ' input changes.
                        Case SysState.Paused

                        Case SysState.Failed
                            If c.EventCode = SysEventCode.InputChanged Then OnMicroIOInputChanged(CType(c.Data, InputChange))
                        Case SysState.Fault
                        Case SysState.ReaderFault
                    End Select
                End SyncLock

            Else

                ' A Nothing event is skipped here, but any pending request below is still applied.
                If Not c Is Nothing Then

                    Select Case c.EventCode
                        Case SysEventCode.IOStatusChanged
                            ' This path reads mIOCtrl.IsConnected directly, while the Startup path
                            ' uses the cached mIOCtrl_isConnected flag.
                            RaiseEvent mIOCtrlConnectionStatusChanged(Me, mIOCtrl.IsConnected)

                        Case SysEventCode.CoreAuthenticationChanged
                            Handle_mCoreCtrlAuthenticationChange(mCoreAuthenticated)

                        Case SysEventCode.Reader1_RFIDStatusChanged
                            Handle_mRFIDCtrl1ReaderStatusChange(CType(c.Data, LLRPControl.CtrlState))
                        Case SysEventCode.Reader1_RFIDConnectionStatusChanged

                            Handle_mRFIDCtrl1ReaderConnectionStatusChanged_secondary(mRFIDCtrl1_isConnected)
                        Case SysEventCode.Reader2_RFIDStatusChanged
                            Handle_mRFIDCtrl2ReaderStatusChange(CType(c.Data, LLRPControl.CtrlState))

                        Case SysEventCode.Reader3_RFIDStatusChanged
                            Handle_mRFIDCtrl3ReaderStatusChange(CType(c.Data, LLRPControl.CtrlState))

                    End Select

                    ' Every non-null event on the pending path is acknowledged, even if its code
                    ' matched no case.
                    RaiseEvent EventProcessed(Me, mSysState, c)
                End If
            End If

            ' If an exception is thrown earlier in this Try, this step is skipped. The request
            ' then stays pending until the next event reaches this point.
            If Not mRequestState Is Nothing Then
                Dim request As StateChangeRequest = mRequestState
                ' The request is cleared before it is applied, so one queued during the
                ' Handle_ChangeState call below, such as the switch to Idle when leaving Paused,
                ' stays pending for the next event.
                mRequestState = Nothing
                Handle_ChangeState(request.RequestedState)
            End If

        Catch ex As Exception
            ' Exceptions are logged and swallowed, so one bad event does not stop the caller from
            ' handling later ones.
            AppLogger.LogMsg(LogLevel.Exception, "Exception in Handle_State:\n%0", ex.Message & vbCrLf & ex.ToString)
        End Try


    End Sub


    ''' <summary>
    ''' Decides whether startup is complete. Only core authentication, reader 1 and the I/O
    ''' controller are required; readers 2 and 3 are not checked.
    ''' </summary>
    Private Sub Handle_State_CheckStartup()
        Try
            ' VB And evaluates all three flags. Example: authenticated True, reader 1 True, I/O
            ' False gives False, so mSystemReady is cleared and the state stays as it is.
            If mCoreAuthenticated And mRFIDCtrl1_isConnected And mIOCtrl_isConnected Then
                mStartupCompleted = True
                mSystemReady = True
                ' The change is applied synchronously, and when called from Handle_State it runs
                ' while syncState is held. Entering Idle enqueues SystemReady for a later pass.
                Handle_ChangeState(SysState.Idle)

            Else
                mSystemReady = False
            End If
        Catch ex As Exception
            AppLogger.LogMsg(LogLevel.Exception, "Error in Handle_State_CheckStartup:\n%0", (ex.Message & vbCrLf & ex.ToString))
        End Try


    End Sub

    ''' <summary>
    ''' Only records the target. Handle_State applies it after its next event; a second call before
    ''' then replaces the first request.
    ''' </summary>
    Private Sub Async_ChangeState(ByVal c As SysState)
        mRequestState = New StateChangeRequest(c)
    End Sub

    ''' <summary>
    ''' Stores the message and its arguments as the current failure. Handle_State clears it again at
    ''' the start of each normal dispatch.
    ''' </summary>
    Private Sub Handle_Error(ByVal cMsg As String, ByVal ParamArray Params() As Object)
        mFailureEvent = New EventError(cMsg, Params)
    End Sub

    ''' <summary>
    ''' Applies a state change in this order: exit step for the old state, record it in mOldState,
    ''' set the new state, entry step, then StateChanged.
    ''' </summary>
    Private Sub Handle_ChangeState(ByVal c As SysState)

        Try

            ' Runs before mSysState changes, so the exit step sees the state being left. Leaving
            ' Paused queues a further change here.
            Handle_StateEnded()
            mOldState = mSysState

            mSysState = c
            Handle_StateStarted()

            ' Handle_StateEnded and Handle_StateStarted catch their own exceptions, so a failure
            ' inside either one still lets the state change and this event fire.
            RaiseEvent StateChanged(Me, mOldState, mSysState)
        Catch ex As Exception
            AppLogger.LogMsg(LogLevel.Exception, "Exception in Handle_ChangeState:\n%0", ex)
        End Try


    End Sub

    Private Sub Handle_StateStarted()
        ' When AppVariable.EnableStateEvents is True, the method returns at once: no logging, no
        ' reader enabling and no product-present replay.
        If AppVariable.EnableStateEvents = True Then Exit Sub

        Dim iOut As Short

        Try


            Select Case mSysState

                Case SysState.Startup
                    AppLogger.LogMsg(LogLevel.Information, My.Resources.msgSystemManager_ChangingState, My.Resources.SysState_Startup)
                Case SysState.LookForLocation
                    AppLogger.LogMsg(LogLevel.Information, My.Resources.msgSystemManager_ChangingState, My.Resources.SysState_LookForLocation)
                    RaiseEvent SysMgr_Message(Me, "LLRP Server Awaiting Connection")

                    ' Reader 1 is told to start reading as soon as location lookup begins.
                    mRFIDCtrl1.EnableRead(LLRPControl.CtrlEventId.EnableRead)
                Case SysState.OpenCycleCount
                    ' The cycle-count master record is opened and reader 1 enabled only when
                    ' mIOCtrl_AllProdAbsent returns True. Otherwise the user just gets a message
                    ' and the state stays OpenCycleCount.
                    If mIOCtrl_AllProdAbsent() Then
                        Dim cProdPres As ProdPresentSensorState

                        ' Replays a ProductPresentChanged event for each sensor index from 0 to
                        ' cAntCount - 1 whose cProductPresent entry is True. Listeners can then
                        ' rebuild their display on entry.
                        For iOut = 0 To ProductPresent.cAntCount - 1
                            If ProductPresent.cProductPresent(iOut) Then

                                cProdPres = New ProdPresentSensorState(iOut, ProductPresent.cProductPresent(iOut))
                                RaiseEvent ProductPresentChanged(Me, cProdPres)

                            End If
                        Next


                        mRFIDCtrl1.EnableRead(LLRPControl.CtrlEventId.EnableRead)
                        _CycleCountMstr_OpenCreate()

                    Else
                        RaiseEvent SysMgr_Message(Me, My.Resources.msgSystemManager_OpenCycleExcept)

                    End If
                Case SysState.CycleCounting
                    ' The sensor replay and start-up message happen only while no bay tag is
                    ' current. Re-entering CycleCounting with a known bay does neither.
                    If mCurrBayTag Is Nothing Then
                        Dim cProdPres As ProdPresentSensorState
                        For iOut = 0 To ProductPresent.cAntCount - 1
                            If ProductPresent.cProductPresent(iOut) Then

                                cProdPres = New ProdPresentSensorState(iOut, ProductPresent.cProductPresent(iOut))
                                RaiseEvent ProductPresentChanged(Me, cProdPres)

                            End If
                        Next
                        RaiseEvent SysMgr_Message(Me, My.Resources.msgSystemManager_InitCracolin)
                    End If
                Case SysState.Idle
                    AppLogger.LogMsg(LogLevel.Information, My.Resources.msgSystemManager_ChangingState, My.Resources.SysState_Idle)
                    Dim cProdPres As ProdPresentSensorState

                    For iOut = 0 To ProductPresent.cAntCount - 1
                        If ProductPresent.cProductPresent(iOut) Then
                            cProdPres = New ProdPresentSensorState(iOut, ProductPresent.cProductPresent(iOut))
                            RaiseEvent ProductPresentChanged(Me, cProdPres)
                        End If
                    Next
                    ' Goes into the main queue, so SystemReady is handled on a later pass of
                    ' Handle_State and not inside this change.
                    EnqueueEvent(New SysEvent(SysEventCode.SystemReady, Nothing))
                Case SysState.Failed
                    AppLogger.LogMsg(LogLevel.Information, My.Resources.msgSystemManager_ChangingState, My.Resources.SysState_Failed)
                Case SysState.Fault
                    AppLogger.LogMsg(LogLevel.Information, My.Resources.msgSystemManager_ChangingState, My.Resources.SysState_Fault)
                Case SysState.Paused
                    AppLogger.LogMsg(LogLevel.Information, My.Resources.msgSystemManager_ChangingState, My.Resources.SysState_Paused)
                Case SysState.Finished
                    AppLogger.LogMsg(LogLevel.Information, My.Resources.msgSystemManager_ChangingState, My.Resources.SysState_Finished)

                    ' Entering Finished syncs the counted locations, the same work
                    ' ProcessEndOfAisle triggers during counting.
                    SyncCountedLocation()

            End Select

        Catch ex As Exception
            AppLogger.LogMsg(LogLevel.Exception, "Exception in Handle_StateStarted():\n%0", ex)
        End Try
    End Sub

    ''' <summary>
    ''' Exit step for the state being left; Paused is the only state with an action.
    ''' </summary>
    Private Sub Handle_StateEnded()

        Try
            ' mSysState still holds the old state at this point, because Handle_ChangeState calls
            ' this method before assigning the new one.
            AppLogger.LogMsg(LogLevel.Information, "%0 State has ended", mSysState.ToString)
            Select Case mSysState

                ' Leaving Paused queues a further change to Idle, which Handle_State applies after
                ' the next event.
                Case SysState.Paused
                    Async_ChangeState(SysState.Idle)
                Case SysState.Startup
                Case SysState.Idle
                Case SysState.OpenCycleCount
                Case SysState.LookForLocation
                Case SysState.CycleCounting
                Case SysState.UpdateCore
                Case SysState.Finished
                Case SysState.Failed
                Case SysState.Fault

            End Select


        Catch ex As Exception
            AppLogger.LogMsg(LogLevel.Exception, "Exception in Handle_StateEnded():\n%0", ex)
        End Try

    End Sub

    Private Sub EnqueueEvent(ByVal cEventCode As SysEventCode, Optional ByVal e As Object = Nothing)
        ' Wraps the code and optional payload in a SysEvent for the main queue. The TryEnqueue
        ' result is not used.
        mqSysEvents.TryEnqueue(New SysEvent(cEventCode, e))
    End Sub

    Private Sub EnqueueEvent(ByVal c As SysEvent)
        ' Main-queue overload for a prebuilt SysEvent.
        mqSysEvents.TryEnqueue(c)

    End Sub
    Private Sub EnqueueSecondaryEvent(ByVal cEventCode As SysEventCode, Optional ByVal e As Object = Nothing)
        ' Secondary events go to mqPriorityEvents rather than mqSysEvents.
        mqPriorityEvents.TryEnqueue(New SysEvent(cEventCode, e))

    End Sub

    Private Sub EnqueueSecondaryEvent(ByVal c As SysEvent)
        ' Secondary-queue overload for a prebuilt SysEvent.
        mqPriorityEvents.TryEnqueue(c)
    End Sub

    Private Sub Handle_Event_Failed(ByVal c As SysEvent)

        ' The failed event itself is passed as the single format argument. mFailureEvent.Msg is
        ' what listeners receive.
        Handle_Error(My.Resources.ErrorCodeEventFailed, c)
        If mFailureEvent IsNot Nothing Then
            RaiseEvent EventFailed(Me, mSysState, c, mFailureEvent.Msg)
        End If

    End Sub

    ''' <summary>
    ''' The startup check runs only when the I/O controller reports itself connected right now;
    ''' otherwise nothing happens.
    ''' </summary>
    Private Sub CheckStartupIfIOConnected()
        If mIOCtrl.IsConnected Then
            Handle_State_CheckStartup()
        End If
    End Sub

    ''' <summary>
    ''' Replaces the core client with a new one aimed at strCoreServerIP. Its connection and
    ''' authentication changes then feed back into the event queue.
    ''' </summary>
    Private Sub Handle_mCoreCtrlStart(ByVal strCoreServerIP As String)


        Try


            If Not mCoreCtrl Is Nothing Then
                mCoreCtrl.Shutdown()
                ' Blocks the calling thread for 500 ms after shutdown before the old client is
                ' dropped and a new one is built.
                System.Threading.Thread.Sleep(500)
                mCoreCtrl = Nothing
            End If

            ' The endpoint name comes from configuration; only the server address varies per call.
            mCoreCtrl = New RenleTro.GalaxyTrack.Pridanor.Core.CoreClientControl(App.Configuration.CoreEndPointName, strCoreServerIP)
            AddHandler mCoreCtrl.ConnectionStatusChanged, AddressOf mCoreCtrl_ConnectionStatusChanged
            AddHandler mCoreCtrl.AuthenticationChanged, AddressOf _CoreAuthenticationChanged

            ' Handlers are attached before Start, so a status change raised during start-up is not
            ' missed.
            mCoreCtrl.Start()
        Catch ex As Exception
            AppLogger.LogMsg(LogLevel.Exception, "Exception in Handle_mCoreCtrlStart:\n%0", ex)
        End Try
    End Sub


    Private Sub mCoreCtrl_ConnectionStatusChanged(ByVal c As Object, ByVal e As Boolean)

        Try
            AppLogger.LogMsg(LogLevel.Information, "Core connection status changed to %0", e.ToString)
            ' The flag is stored before the event is queued, so the value is already current when
            ' Handle_State processes CoreConnectionChanged.
            mCoreConnected = e

            EnqueueEvent(SysEventCode.CoreConnectionChanged, e)
        Catch ex As Exception
            AppLogger.LogMsg(LogLevel.Exception, "Exception in mCoreCtrl_ConnectionStatusChanged:\n%0", ex)
        End Try
    End Sub

End Class
