' Runs the system manager's worker thread. ThreadMain first calls StartUp, which builds the event
' queues, the product-present monitor, the G400 digital IO, two tag managers, the core manager and
' the RFID readers. It then loops, handing queued events to Handle_State until the base class
' signals shutdown or startup fails. Each pass drains the ordinary queue completely and takes
' priority events in bursts of at most ten. When the loop ends, Shutdown discards pending events,
' unhooks handlers and stops each component in turn, forcing a stop on any still running after its
' wait.
Imports Pridanor.CycleCount.clsSystemManager
Imports RenleTro
Imports RenleTro.GalaxyTrack.Pridanor
Imports RenleTro.GalaxyTrack.Pridanor.DB
Imports RenleTro.GalaxyTrack.Pridanor.Core
Imports RenleTro.Logger
Imports RenleTro.MicroIO
Imports RenleTro.RFID
Imports GalaxyTrack.Pridanor.TagStructure
Imports System.Data.SqlClient
Imports RenleTro.Utility
Imports Westwind.Utilities
Imports System.Timers

Partial Public Class clsSystemManager
    Inherits RenleTro.Threading.ThreadManager

    ''' <summary>
    ''' Serves both as the WaitAny timeout in ThreadMain (100 ms) and as the ordinary queue's
    ''' constructor argument, so changing it alters both.
    ''' </summary>
    Private Const QUEUE_TIMEOUT As Integer = 100

    Public Event SysMgr_AntConfigChanged As SysMgr_AntConfigChangedDelegate
    Public Event SysMgr_TagsObserved As SysMgr_TagObservedDelegate
    Public Event SysMgr_LocationChanged As SysMgr_LocationChangedDelegate
    Public Event SysMgr_PalletRead As SysMgr_PalletReadDelegate
    Public Event SysMgr_Message As SysMgr_MessageDelegate

    ''' <summary>
    ''' IsActive and IsReady are both derived from this value.
    ''' </summary>
    Private mSysState As SysState
    ''' <summary>
    ''' Exit flag for the ThreadMain loop. It is set when the base ShutdownEvent is seen signalled,
    ''' or by StartUp when initialization throws.
    ''' </summary>
    Private mShutdown As Boolean
    Private mSystemReady As Boolean
    Private mPauseSystem As Boolean
    Private mResetSystem As Boolean

    'Queue/processing vars
    Private mqSysEvents As BlockingQueue(Of SysEvent)
    ''' <summary>
    ''' This queue is not among ThreadMain's wait handles. An event placed here alone is picked up
    ''' only when the 100 ms wait times out or when an ordinary event wakes the loop.
    ''' </summary>
    Private mqPriorityEvents As BlockingQueue(Of SysEvent)
    ''' <summary>
    ''' Created stopped and one-shot in StartUp. Once enabled, it raises Elapsed a single time after
    ''' 10 seconds and must be enabled again to fire again.
    ''' </summary>
    Private mtReadLocTimer As System.Timers.Timer

    Public Overrides ReadOnly Property Name As String
        Get
            Return "SystemManager"
        End Get
    End Property

    ''' <summary>
    ''' Reads and writes the configuration directly. The G400_IO is built from this value in
    ''' StartUp, so a new address is used only when a controller is next constructed.
    ''' </summary>
    Public Property DigitalIOIPAddress As String
        'Set the IP Address for IO controller
        Get
            Return App.Configuration.G400IPAddress
        End Get
        Set(value As String)
            App.Configuration.G400IPAddress = value
        End Set
    End Property

    ''' <summary>
    ''' Startup, Idle and Fault count as inactive. For example, Idle gives IsActive False and
    ''' IsReady True, CycleCounting gives True and False, and Fault gives False for both.
    ''' </summary>
    Public ReadOnly Property IsActive As Boolean
        Get
            Return mSysState <> SysState.Idle AndAlso
                      mSysState <> SysState.Fault AndAlso
                      mSysState <> SysState.Startup
        End Get
    End Property

    Public ReadOnly Property IsReady As Boolean
        Get
            Return mSysState = SysState.Idle
        End Get
    End Property

    Public ReadOnly Property DigitalIOIsOnLine As Boolean
        Get
            ' Checks for Nothing first, so this is False before StartUp creates the controller and
            ' after Shutdown clears it.
            Return mIOCtrl IsNot Nothing AndAlso
                   mIOCtrl.IsConnected
        End Get
    End Property

    Property PauseSystem() As Boolean
        Get
            Return mPauseSystem
        End Get
        Set(ByVal value As Boolean)
            ' The field is set before the event is queued, so the handler reads the new value. The
            ' event is queued even when the value does not change.
            mPauseSystem = value

            'Log Pause State change to log
            EnqueueEvent(SysEventCode.PauseChanged, Nothing)
        End Set
    End Property

    Property ResetSystem() As Boolean
        Get
            Return mResetSystem
        End Get
        Set(ByVal value As Boolean)
            ' Unlike PauseSystem, no event is queued; only the field changes.
            mResetSystem = value
        End Set
    End Property

    Public ReadOnly Property SystemReady As Boolean
        Get
            Return mSystemReady
        End Get
    End Property

#Region " - Cycle Count Start Manual SYNC "
    ''' <summary>
    ''' Handle_ChangeState runs here on the caller's thread, not through the event queue as
    ''' SyncToHighJump does.
    ''' </summary>
    Public Sub OpenCycleCount()
        'UI button event
        Handle_ChangeState(SysState.OpenCycleCount)
    End Sub
    Public Sub StartCycleCount()
        'UI button event
        Handle_ChangeState(SysState.CycleCounting)
    End Sub

    ''' <summary>
    ''' Queued rather than run directly, so the sync is handled on the manager thread after any
    ''' events already waiting.
    ''' </summary>
    Public Sub SyncToHighJump()
        'UI button event to sync manually via Cycle Count Push button
        EnqueueEvent(New SysEvent(SysEventCode.ProcessManualSync, Nothing))
    End Sub

    Public Sub CloseCycleCount()
        'UI button event
        Handle_ChangeState(SysState.Finished)
    End Sub
#End Region

#Region "ThreadManager/Thread Main"

    Protected Overrides Sub ThreadMain()
        Dim spinCountDown As Integer = 0

        'Start/Initialize the Threading
        StartUp()

        ' WaitAny wakes on either the base shutdown event or the ordinary queue's WaitDequeue
        ' handle.
        Dim events(1) As System.Threading.WaitHandle
        events(0) = MyBase.ShutdownEvent
        events(1) = mqSysEvents.WaitDequeue

        Do
            Try
                ' The ordinary queue is emptied before any priority event is handled on each pass.
                While Not mqSysEvents.IsEmpty
                    AppLogger.LogMsg(LogLevel.Debug, "Event Queue has {0} pending events", mqSysEvents.Count.ToString)
                    Handle_State(mqSysEvents.Dequeue())
                End While

                While Not mqPriorityEvents.IsEmpty
                    ' spinCountDown persists across passes and is reset only on reaching 10. For
                    ' example, if 4 priority events are handled on one pass, the next pass handles
                    ' at most 6 more before leaving to check for shutdown.
                    If spinCountDown < 10 Then
                        Handle_State(mqPriorityEvents.Dequeue())
                        spinCountDown += 1
                    Else
                        AppLogger.LogMsg(LogLevel.Debug, "Event Queue has {0} pending events", mqPriorityEvents.Count.ToString)
                        spinCountDown = 0
                        Exit While
                    End If
                End While

                ' A zero timeout polls the event without blocking.
                If MyBase.ShutdownEvent.WaitOne(0, False) Then
                    mShutdown = True
                Else
                    ' The result is ignored. The 100 ms timeout guarantees the loop revisits the
                    ' priority queue and the shutdown check at least that often.
                    System.Threading.WaitHandle.WaitAny(events, QUEUE_TIMEOUT, False)
                End If

            Catch ex As Exception
                ' The loop continues after logging. The event that threw has already been
                ' dequeued, so it is not retried.
                AppLogger.LogMsg(LogLevel.Error, "Error processing SysMgr Event Queue in ThreadMain(): {0}", ex)
            End Try
        Loop Until mShutdown

        'Stop/Shut Down the Threading
        Shutdown()

        ' Runs only after this manager's own components are stopped, allowing the base class up to
        ' 2000 ms.
        MyBase.ShutdownWithWait(2000)

        AppLogger.LogMsg(LogLevel.Debug, "System Manager Thread Shutdown Completed")
    End Sub

#End Region

#Region "Startup / Shutdown Management"

    Private Sub StartUp()
        'Initialize the System

        Try
            ' Startup is entered first, so IsActive and IsReady both stay False while
            ' initialization runs.
            Handle_ChangeState(SysState.Startup)

            'Controller Verbose Logging
            RaiseEvent VerboseLoggingEnabled(App.Configuration.VerboseLoggingEnabled)
            AppLogger.LogMsg(LogLevel.Debug, "System Settings Loaded - Set System Manager to IDLE State")

            'Start the thread to process events
            mqSysEvents = New Utility.BlockingQueue(Of SysEvent)(QUEUE_TIMEOUT)
            ' The two queues are given different constructor values: 100 for the ordinary queue
            ' and 3500 for the priority queue.
            mqPriorityEvents = New Utility.BlockingQueue(Of SysEvent)(3500)

            'Start the Product Present Monitoring
            ProductPresent = New clsProductPresent()
            AddHandler ProductPresent.ProdtPresentIsPresent, AddressOf ProdPresent_PresentChanged

            'Setup Process for the rest of the System Manager Options
            System.Threading.Thread.Sleep(500)

            'Setup Gantner IO control
            mIOCtrl = New G400_IO(App.Configuration.G400IPAddress, App.Configuration.G400IPPort)
            ' Handlers are attached before Start, so connection and input changes raised once the
            ' controller runs reach this manager.
            AddHandler mIOCtrl.ConnectionStatusChanged, AddressOf IO_ConnectionStatusChanged
            AddHandler mIOCtrl.InputChanged, AddressOf IO_InputChanged
            mIOCtrl.Start()

            'Start Tag Managers and Timers for Tag Processing
            mPTagMgr = New PalletTagManager(App.Configuration.TagRemoveFromList * 1000,
                                      App.Configuration.DuplicateTagRead * 1000,
                                      CInt(App.Configuration.DuplicateTagRead / 2 * 1000))
            ' Each setting is multiplied by 1000, and the third argument is half the duplicate
            ' setting. A setting of 3 gives 3000 and CInt(1.5 * 1000) = 1500.
            mTagMgr_Loc = New TagManager(0UI, App.Configuration.TagRemoveFromList_Loc * 1000,
                                         App.Configuration.DuplicateTagRead_Loc * 1000,
                                         CInt(App.Configuration.DuplicateTagRead_Loc / 2 * 1000))

            ' Both tag managers are running before the core manager and RFID readers start.
            mPTagMgr.Start()
            mTagMgr_Loc.Start()

            'intialize and start the Core Manager
            InitCoreMgr()

            'intialize and start the RFID Controllers
            InitRFIDCtrl()

            mtReadLocTimer = New System.Timers.Timer(10000)
            mtReadLocTimer.Enabled = False
            mtReadLocTimer.AutoReset = False

            'Register Tag Mapping Classes
            GalaxyTrack.Pridanor.TagStructure.BayTag96Factory.Register()
            ' Tag mapping registration is the last step, after the readers have been initialized.
            GalaxyTrack.Pridanor.TagStructure.LicensePlateTagFactory.Register()

        Catch ex As Exception
            ' Steps after the failing one never run, so their fields remain Nothing, and Shutdown
            ' checks each for Nothing.
            AppLogger.LogMsg(LogLevel.Error, "Error, unable to initialize SysMgr Process, Exception: ({0})", ex)
            ' The manager cannot run without what failed to start: the thread ends, and Shutdown
            ' releases what was started.
            mShutdown = True
        End Try

    End Sub

    Private Sub Shutdown()
        ' All teardown sits in one Try, so an exception in any step skips every later step.
        Try
            'Clear Queues
            mqSysEvents?.Clear()
            mqPriorityEvents?.Clear()
            AppLogger.LogMsg(LogLevel.Debug, "Core is Shutting Down, Clear All Low Priority Queue Events")

            If mRFIDCtrl1 IsNot Nothing Then

                ' Reading is disabled before the handlers are removed, so tag delivery stops
                ' first.
                If mRFIDCtrl1.IsRunning Then mRFIDCtrl1.DisableRead()

                'Remove event handlers
                RemoveHandler mRFIDCtrl1.ConnectionStatusChanged, AddressOf Handle_mRFIDCtrl1ReaderConnectionStatusChanged
                RemoveHandler mRFIDCtrl1.StatusChange, AddressOf Handle_mRFIDCtrl1ReaderStatusChange
                RemoveHandler mRFIDCtrl1.TagsObserved, AddressOf Handle_mRFIDCtrl1TagsObserved

                'Shutdown the thread.
                'DO NOT need to block waiting for shutdown since the IO thread is terminating.
                If mRFIDCtrl1.IsRunning Then
                    ' The 600 ms sleep follows a 500 ms wait, so a reader can take up to about 1.1
                    ' s before the forced Shutdown.
                    mRFIDCtrl1.ShutdownWithWait(500)
                    System.Threading.Thread.Sleep(600)
                    If mRFIDCtrl1.IsRunning Then
                        'Shutdown not completed by above, so force it to shutdown now.
                        mRFIDCtrl1.Shutdown()
                    End If
                End If

                mRFIDCtrl1 = Nothing

            End If

            AppLogger.LogMsg(LogLevel.Debug, "Core is Shutting Down, 1st RFID Reader Shutdown")

            ' The same sequence is repeated for the second and third readers. Each RemoveHandler
            ' must name the exact method that was attached, because removing a handler that is not
            ' attached has no effect.
            If mRFIDCtrl2 IsNot Nothing Then

                If mRFIDCtrl2.IsRunning Then mRFIDCtrl2.DisableRead()

                'Remove event handlers
                RemoveHandler mRFIDCtrl2.ConnectionStatusChanged, AddressOf mRFIDCtrl2_ConnectionStatusChanged
                RemoveHandler mRFIDCtrl2.StatusChange, AddressOf mRFIDCtrl2_StatusChange
                RemoveHandler mRFIDCtrl2.TagsObserved, AddressOf Handle_mRFIDCtrl2ReadersTagsObserved

                'Shutdown the thread.
                'DO NOT need to block waiting for shutdown since the IO thread is terminating.
                If mRFIDCtrl2.IsRunning Then
                    mRFIDCtrl2.ShutdownWithWait(500)
                    System.Threading.Thread.Sleep(600)
                    If mRFIDCtrl2.IsRunning Then
                        'Shutdown not completed by above, so force it to shutdown now.
                        mRFIDCtrl2.Shutdown()
                    End If
                End If

                mRFIDCtrl2 = Nothing
            End If

            AppLogger.LogMsg(LogLevel.Debug, "Core is Shutting Down, 2nd RFID Reader Shutdown")

            If mRFIDCtrl3 IsNot Nothing Then

                If mRFIDCtrl3.IsRunning Then mRFIDCtrl3.DisableRead()

                'Remove event handlers
                RemoveHandler mRFIDCtrl3.ConnectionStatusChanged, AddressOf mRFIDCtrl3_ConnectionStatusChanged
                RemoveHandler mRFIDCtrl3.StatusChange, AddressOf mRFIDCtrl3_StatusChange
                RemoveHandler mRFIDCtrl3.TagsObserved, AddressOf Handle_mRFIDCtrl3ReadersTagsObserved

                'Shutdown the thread.
                'DO NOT need to block waiting for shutdown since the IO thread is terminating.
                If mRFIDCtrl3.IsRunning Then
                    mRFIDCtrl3.ShutdownWithWait(500)
                    System.Threading.Thread.Sleep(600)
                    If mRFIDCtrl3.IsRunning Then
                        'Shutdown not completed by above, so force it to shutdown now.
                        mRFIDCtrl3.Shutdown()
                    End If
                End If

                mRFIDCtrl3 = Nothing
            End If

            AppLogger.LogMsg(LogLevel.Debug, "Core is Shutting Down, ShutDown Core Manager")

            ' The core manager's thread is stopped only if it is running; its handlers are removed
            ' either way.
            If mCoreCtrl IsNot Nothing Then
                RemoveHandler mCoreCtrl.ConnectionStatusChanged, AddressOf mCoreCtrl_ConnectionStatusChanged
                RemoveHandler mCoreCtrl.AuthenticationChanged, AddressOf _CoreAuthenticationChanged

                If mCoreCtrl.IsRunning Then
                    mCoreCtrl.ShutdownWithWait(500)
                    System.Threading.Thread.Sleep(600)
                    If mCoreCtrl.IsRunning Then
                        'Shutdown not completed by above, so force it to shutdown now.
                        mCoreCtrl.Shutdown()
                    End If

                    mCoreCtrl = Nothing

                End If
            End If

            ' Outputs are switched off while the controller still exists, before its handlers are
            ' removed and its thread is stopped.
            mIOCtrl?.SetSystemReadyState(False)
            mIOCtrl?.SetSLGreen(False)
            mIOCtrl?.SetSLAmber(False)
            mIOCtrl?.SetSLRed(False)
            mIOCtrl?.SetAudibleState(False)
            mIOCtrl?.Process_PassFail(False)

            AppLogger.LogMsg(LogLevel.Debug, "Core is Shutting Down, Shutdown Tag Managers")

            If mIOCtrl IsNot Nothing Then
                'Remove Event Handlers
                RemoveHandler mIOCtrl.ConnectionStatusChanged, AddressOf IO_ConnectionStatusChanged
                RemoveHandler mIOCtrl.InputChanged, AddressOf IO_InputChanged
            End If

            'Shutdown the thread.
            'DO NOT need to block waiting for shutdown since the IO thread is terminating.
            mIOCtrl?.ShutdownWithWait(500)
            ' This sleep runs even when mIOCtrl is Nothing.
            System.Threading.Thread.Sleep(600)
            ' When mIOCtrl is Nothing, the null-propagated Boolean is Nothing, which If treats as
            ' False.
            If mIOCtrl?.IsRunning Then
                'Shutdown not completed by above, so force it to shutdown now.
                mIOCtrl.Shutdown()
            End If

            mIOCtrl = Nothing

            AppLogger.LogMsg(LogLevel.Debug, "Core is Shutting Down, Shutdown Digital IO")

            ' Same stop-then-force pattern as the readers, but the 600 ms sleep here is
            ' unconditional.
            If mPTagMgr?.IsRunning Then
                mPTagMgr.ShutdownWithWait(500)
            End If
            System.Threading.Thread.Sleep(600)
            If mPTagMgr?.IsRunning Then
                mPTagMgr.Shutdown()
            End If

            mPTagMgr = Nothing

            AppLogger.LogMsg(LogLevel.Debug, "Core is Shutting Down, Shutdown T-Tag")

            ' Unlike mPTagMgr, ShutdownWithWait is called without first checking IsRunning.
            mTagMgr_Loc?.ShutdownWithWait(500)
            System.Threading.Thread.Sleep(600)

            If mTagMgr_Loc?.IsRunning Then
                'Shutdown not completed by above, so force it to shutdown now.
                mTagMgr_Loc.Shutdown()
            End If

            mTagMgr_Loc = Nothing

            AppLogger.LogMsg(LogLevel.Debug, "Core is Shutting Down, Shutdown T-Tag")

            ' The product-present monitor is stopped last, matching its creation as the first
            ' component in StartUp.
            If ProductPresent IsNot Nothing Then
                RemoveHandler ProductPresent.ProdtPresentIsPresent, AddressOf ProdPresent_PresentChanged
                ProductPresent.Shutdown()
                System.Threading.Thread.Sleep(600)
                ProductPresent = Nothing
            End If

            AppLogger.LogMsg(LogLevel.Debug, "Core is Shutting Down, Shutdown Product Present")

        Catch ex As Exception
            AppLogger.LogMsg(LogLevel.Error, "Error, unable to Shutdown SysMgr Process, Exception: ({0})", ex)
        End Try
    End Sub

#End Region

End Class
