' Holds the types that the cycle-count system manager uses to describe its states, events and
' state requests, plus the application shell that launches the main form. The delegates and enums
' set the signatures and codes that system-manager callbacks and event payloads share.
' OnMicroIOInputChanged takes each micro-IO input change and passes it to a per-bit overload.
' Depending on mSysState, it then either ignores the input, records product presence, or requests
' a state change through Async_ChangeState. ControlApp is the Windows Forms entry point: Main
' builds the single shared instance that CurControlApp and SetSplashscreenReady rely on.
Option Explicit On
Option Strict On

Imports GalaxyTrack.Pridanor.TagStructure
Imports RenleTro.Databases
Imports RenleTro.GalaxyTrack.Pridanor.Core
Imports RenleTro.Logger
Imports RenleTro.MicroIO
Imports RenleTro.RFID.EPCglobal
Imports RenleTro.Threading

Partial Public Class clsSystemManager
    Inherits ThreadManager

#Region "   Delegates   "

    ''' <summary>
    ''' Receives the manager that raised the callback and whether the core connection is now
    ''' authenticated.
    ''' </summary>
    Public Delegate Sub CoreAuthenticationChangedDelegate(SysMgr As clsSystemManager, CoreIsAuthenticated As Boolean)

    Public Delegate Sub SysMgr_AntConfigChangedDelegate(SysMgr As clsSystemManager, AntMstr As AntennaMaster)

    ''' <summary>
    ''' Unlike EventProcessedDelegate, this adds the error text that explains why the event was not
    ''' handled in the current state.
    ''' </summary>
    Public Delegate Sub EventFailedDelegate(SysMgr As clsSystemManager, CurState As SysState, Ev As SysEvent, ErrMsg As String)

    Public Delegate Sub EventProcessedDelegate(SysMgr As clsSystemManager, CurState As SysState, Ev As SysEvent)
    Public Delegate Sub InputChangedDelegate(SysMgr As clsSystemManager, IChg As InputChange)
    Public Delegate Sub mIOCtrlConnectionStatusChangedDelegate(SysMgr As clsSystemManager, mIOCtrlConnectionStatus As Boolean)
    Public Delegate Sub SysMgr_LocationChangedDelegate(SysMgr As Pridanor.CycleCount.clsSystemManager, NewLocation As BayTag96)
    Public Delegate Sub SysMgr_MessageDelegate(SysMgr As Pridanor.CycleCount.clsSystemManager, Message As String)
    Public Delegate Sub SysMgr_PalletReadDelegate(SysMgr As Pridanor.CycleCount.clsSystemManager, PalletData As LicensePlateData)
    Public Delegate Sub SysMgr_ProductPresentDelegate(SysMgr As clsSystemManager, mProdPresentSensorState As clsSystemManager.ProdPresentSensorState)
    Public Delegate Sub SysMgr_RFID1_ConnectionStatusChangedDelegate(IsConnected As Boolean)
    Public Delegate Sub SysMgr_RFID1_StatusChangeDelegate(sender As LLRPControl, Status As LLRPControl.CtrlState)
    Public Delegate Sub SysMgr_RFID2_ConnectionStatusChangedDelegate(IsConnected As Boolean)
    Public Delegate Sub SysMgr_RFID2_StatusChangeDelegate(sender As LLRPControl, Status As LLRPControl.CtrlState)
    Public Delegate Sub SysMgr_RFID3_ConnectionStatusChangedDelegate(IsConnected As Boolean)
    Public Delegate Sub SysMgr_RFID3_StatusChangeDelegate(sender As LLRPControl, Status As LLRPControl.CtrlState)
    Public Delegate Sub SysMgr_TagObservedDelegate(sender As Object, LP As LicensePlateTag96)
    Public Delegate Sub StateChangedDelegate(SysMgr As Pridanor.CycleCount.clsSystemManager, OldState As SysState, NewState As SysState)
    Public Delegate Sub VerboseLoggingEnabledDelegate(IsEnabled As Boolean)

#End Region

    ''' <summary>
    ''' Startup is set to 0 and each following member counts up by one, so Idle is 1 and Occupied is
    ''' 12. Inserting a member in the middle renumbers every member after it.
    ''' </summary>
    Public Enum SysState
        Startup = &H0
        Idle
        OpenCycleCount
        LookForLocation
        CycleCounting
        UpdateCore
        Finished
        Paused
        Failed
        Fault
        ReaderFault
        Init
        Occupied
    End Enum

    ''' <summary>
    ''' Numbered consecutively from SystemReady = 0, in the same way as SysState. Each of the three
    ''' readers has its own block of five codes in the same order.
    ''' </summary>
    Public Enum SysEventCode
        SystemReady = &H0
        IncrementCounts
        InputChanged
        IOStatusChanged
        SysEventFailed
        ProductPresentChanged
        DataLoaded
        LocationRead
        LocationChanged
        PalletRead
        ProcessEndOfAisle
        ProcessManualSync
        CycleCntDetl_Upsert
        Reader1_StartupTimerExpired
        Reader1_RFIDConnectionStatusChanged
        Reader1_RFIDStatusChanged
        Reader1_TagRead
        Reader1_ReaderSettingsChanged
        Reader2_StartupTimerExpired
        Reader2_RFIDConnectionStatusChanged
        Reader2_RFIDStatusChanged
        Reader2_TagRead
        Reader2_ReaderSettingsChanged
        Reader3_StartupTimerExpired
        Reader3_RFIDConnectionStatusChanged
        Reader3_RFIDStatusChanged
        Reader3_TagRead
        Reader3_ReaderSettingsChanged
        Finished
        CoreConnectionChanged
        CoreAuthenticationChanged
        PauseChanged
        ResetSystem
        ResetFault
    End Enum

    ''' <summary>
    ''' Pairs a sensor number with its on/off reading. The parameterless constructor leaves Sensor
    ''' at 0 and State at False.
    ''' </summary>
    Public Class ProdPresentSensorState
        Public Property Sensor As Int16
        Public Property State As Boolean

        Public Sub New()
        End Sub
        Public Sub New(Sensor As Int16, State As Boolean)
            Me.Sensor = Sensor
            Me.State = State
        End Sub
    End Class

    ''' <summary>
    ''' EventCode and Data can only be set in the constructor, so an event cannot change after it is
    ''' queued or passed around.
    ''' </summary>
    Public Class SysEvent
        ReadOnly Property EventCode As SysEventCode
        ReadOnly Property Data As Object

        Sub New(EventCode As SysEventCode, Optional Data As Object = Nothing)
            Me.EventCode = EventCode
            Me.Data = Data
        End Sub

        ''' <summary>
        ''' The Data part is left out when there is no payload. For example, New
        ''' SysEvent(SysEventCode.PalletRead) prints "Code: PalletRead", and adding Data "X" prints
        ''' "Code: PalletRead - Data: X".
        ''' </summary>
        Public Overrides Function ToString() As String
            If Data Is Nothing Then
                Return String.Format("Code: {0}", EventCode)
            Else
                Return String.Format("Code: {0} - Data: {1}", EventCode, Data)
            End If
        End Function

    End Class

    ''' <summary>
    ''' Carries one target state, fixed at construction. ToString gives the enum member name, such
    ''' as "Idle".
    ''' </summary>
    Private Class StateChangeRequest

        Public Sub New(s As SysState)
            RequestedState = s
        End Sub

        Public ReadOnly Property RequestedState As SysState


        Public Overrides Function ToString() As String
            Return RequestedState.ToString
        End Function

    End Class

    Private Class EventError

        ''' <summary>
        ''' The message is formatted once, at construction. New EventError("Reader {0} failed", 2)
        ''' stores "Reader 2 failed". A placeholder with no matching parameter, or a stray brace,
        ''' makes String.Format throw here.
        ''' </summary>
        Public Sub New(Msg As String, ParamArray Params() As Object)
            mMsg = String.Format(Msg, Params)
        End Sub

        Private mMsg As String

        Public ReadOnly Property Msg As String
            Get
                Return mMsg
            End Get
        End Property


        Public Overrides Function ToString() As String
            Return mMsg
        End Function

    End Class

    'when an input changes via the DIInputChanged event, the input value will be one of the DI constants
    'else the inputs call back from the mIO control, digital states have to be grabbed from the value property which when the input is an array should have a tostring, to convert it an integer
    Private Sub OnMicroIOInputChanged(c As InputChange)

        ' The per-bit expansion runs only when a debugger is attached. The index and state of 255
        ' (Byte.MaxValue) act as a marker meaning the whole register arrived at once.
        If ApplicationHelper.IsDebuggerAttached Then
            AppLogger.LogMsg(LogLevel.DEBUG, "(Begin) OnMicroIOInputChanged, State = {0}, IChg.Index={1}, IChg.State={2}", mSysState, c.Index, c.State)

            If c.Index = Byte.MaxValue AndAlso c.State = Byte.MaxValue Then
                Dim BitState As Byte
                ' Bits 0 to 9 of InputRegister are each sent to the overload as their own index
                ' with a state of 0 or 1. For InputRegister = 5 (binary 101), indexes 0 and 2 get
                ' state 1, and indexes 1 and 3 through 9 get state 0.
                For ci As Int32 = 0 To 9

                    BitState = CByte((c.InputRegister >> ci) And 1)
                    '0 = mIO1 reset
                    '1 = mIO2 reset
                    '2 = mIO3 reset
                    '4 = mIOAllOK
                    OnMicroIOInputChanged(CByte(ci), BitState)
                Next
            End If
        End If
        ' Runs on every call, so the raw index and state are forwarded even after the marker was
        ' expanded above.
        OnMicroIOInputChanged(c.Index, c.State)

        ' True when the input just went OFF. Only the CycleCounting branch uses it, as the
        ' temporary product-present value for that input.
        Dim InitialProductCheck As Boolean = (c.State = DigitalState.OFF)

        ' OpenCycleCount, LookForLocation, UpdateCore, Paused and Startup take no action. Any
        ' state not listed here, such as Init, ReaderFault or Occupied, returns from Case Else
        ' without logging.
        Select Case mSysState
            Case SysState.OpenCycleCount

            Case SysState.LookForLocation

            Case SysState.UpdateCore
                '###########################################
                '  No input changes for this state.
                '###########################################

            Case SysState.Paused

            Case SysState.Startup
                Select Case c.Index
                    Case uInputs.mIO1_ResetOut

                    Case uInputs.mIO2_ResetOut

                    Case uInputs.mIO3_ResetOut

                    Case uInputs.mIOAllOK

                    Case uInputs.PLCMon

                    Case uInputs.RFID1Mon

                    Case uInputs.RFID2Mon

                    Case uInputs.RFID3Mon

                    Case uInputs.PowerMonITC

                End Select
            Case SysState.Idle
                ' The inputs listed here are accepted without action. Any other index in Idle
                ' writes the "(End)" debug line and returns.
                Select Case c.Index
                    Case uInputs.PowerMonITC

                    Case uInputs.DisabledInput

                    Case uInputs.RFID1Mon

                    Case uInputs.RFID2Mon

                    Case uInputs.RFID3Mon

                    Case uInputs.PLCMon

                    Case uInputs.mIOAllOK

                    Case uInputs.AntennaSyncAreaTriggerSw

                    Case Else
                        AppLogger.LogMsg(LogLevel.DEBUG, "(End) OnMicroIOInputChanged, State = {0}, IChg.Index={1}, IChg.State={2}", mSysState, c.Index, c.State)
                        Return

                End Select

            Case SysState.CycleCounting
                ' Every input index is forwarded while counting, with no filtering by input type.
                ProductPresent.SetTempProdPresent(c.Index, InitialProductCheck)

            Case SysState.Finished
                Select Case c.Index
                    Case uInputs.PowerMonITC

                    Case uInputs.RFID1Mon

                    Case uInputs.RFID2Mon

                    Case uInputs.RFID3Mon

                    Case uInputs.mIOAllOK

                    Case uInputs.PLCMon

                    Case uInputs.mIO1_ResetOut
                        'When the reset occurs go back to idle.
                        If c.State = DigitalState.ON Then
                            Async_ChangeState(SysState.Idle)
                        End If
                    Case Else
                        AppLogger.LogMsg(LogLevel.DEBUG, "(End) OnMicroIOInputChanged, State = {0}, IChg.Index={1}, IChg.State={2}", mSysState, c.Index, c.State)
                        Return
                End Select

            Case SysState.Failed
                Select Case c.Index
                    Case uInputs.PowerMonITC

                    Case uInputs.RFID1Mon

                    Case uInputs.RFID2Mon

                    Case uInputs.RFID3Mon

                    Case uInputs.mIOAllOK

                    Case uInputs.PLCMon

                    Case uInputs.mIO1_ResetOut
                        'When the reset occurs go back to idle.
                        If c.State <> DigitalState.OFF Then
                            Async_ChangeState(SysState.Idle)
                        End If
                    Case Else
                        AppLogger.LogMsg(LogLevel.DEBUG, "(End) OnMicroIOInputChanged, State = {0}, IChg.Index={1}, IChg.State={2}", mSysState, c.Index, c.State)
                        Return

                End Select

            Case SysState.Fault
                Select Case c.Index
                    Case uInputs.PowerMonITC

                    Case uInputs.RFID1Mon

                    Case uInputs.RFID2Mon

                    Case uInputs.RFID3Mon

                    Case uInputs.mIOAllOK

                    Case uInputs.PLCMon

                    Case uInputs.mIO1_ResetOut
                        ' A change on this input requests Fault again whatever its state, rather
                        ' than leaving the fault.
                        Async_ChangeState(SysState.Fault)
                    Case Else
                        AppLogger.LogMsg(LogLevel.DEBUG, "(End) OnMicroIOInputChanged, State = {0}, IChg.Index={1}, IChg.State={2}", mSysState, c.Index, c.State)
                        Return
                End Select

            Case Else
                Return

        End Select

    End Sub


End Class

''' <summary>
''' Uses the Visual Basic application framework. Main creates the instance and Run drives
''' initialization, main-form creation and shutdown through the overrides below.
''' </summary>
Class ControlApp
    Inherits Global.Microsoft.VisualBasic.ApplicationServices.WindowsFormsApplicationBase

    Const SuperMasterCalPassword As String = "<SUPER_MASTER_CAL_PASSWORD>" 'Not the safest thing, and probably not a good idea to handle passwords in clear text.

    Private Shared mControlApp As ControlApp

    <STAThread()>
    Public Shared Sub Main(c As String())

        ' Stored before Run starts, so the shared helpers can reach the instance while the forms
        ' are running. Before Main runs, CurControlApp returns Nothing.
        mControlApp = New ControlApp
        mControlApp.Run(c)
    End Sub

    Public Shared ReadOnly Property CurControlApp As ControlApp
        Get
            Return mControlApp
        End Get
    End Property

    Public Sub New()
        ' Windows authentication, a single allowed instance, and shutdown when the main form
        ' closes are all fixed here, before Run reads them.
        MyBase.New(AuthenticationMode.Windows)

        EnableVisualStyles = True
        IsSingleInstance = True
        SaveMySettingsOnExit = True
        ShutdownStyle = ShutdownMode.AfterMainFormCloses
    End Sub

    Public Shared Sub SetSplashscreenReady()
        Try

            ' Only warns: the splash screen is still closed afterwards if one exists. If
            ' mControlApp is Nothing, the exception is caught below and shown as a message box.
            If mControlApp.MainForm Is Nothing OrElse mControlApp.MainForm.IsHandleCreated = False Then
                MessageBox.Show("Probably trying to create the forms on a different thread.")
            End If

            If mControlApp.SplashScreen IsNot Nothing Then
                ' When called from another thread, the method re-invokes itself on the splash
                ' screen's thread, and that second call performs the Close.
                If mControlApp.SplashScreen.InvokeRequired Then
                    mControlApp.SplashScreen.Invoke(New MethodInvoker(AddressOf SetSplashscreenReady))
                Else
                    mControlApp.SplashScreen.Close()
                End If
            End If
        Catch ex As Exception
            MessageBox.Show("Error during SetSplashscreen: " & ex.Message)
        End Try

    End Sub

    Public Shared Function Is64Bit() As Boolean
        ' Reports whether the current process is 64-bit, not the operating system: IntPtr.Size is
        ' 8 in a 64-bit process and 4 in a 32-bit one.
        Return IntPtr.Size = 8
    End Function

    Public Shared Sub SetupFormForFullScreen(f As Form)
        ' With AutoScaleMode set to None, the form's controls keep their designed sizes instead of
        ' being rescaled for font or DPI. The remaining settings give a borderless, maximized
        ' window with no caption buttons.
        f.AutoScaleMode = AutoScaleMode.None
        f.FormBorderStyle = FormBorderStyle.None
        f.ControlBox = False
        f.MaximizeBox = False
        f.MinimizeBox = False
        f.StartPosition = FormStartPosition.CenterScreen
        f.WindowState = FormWindowState.Maximized

    End Sub


    Protected Overrides Sub OnCreateMainForm()
        [Application].EnableVisualStyles()

        ' frmMain becomes the main form, so with AfterMainFormCloses set, closing it ends the
        ' application.
        MainForm = New frmMain

    End Sub

    ''' <summary>
    ''' Left empty, so SplashScreen is not assigned by this override.
    ''' </summary>
    Protected Overrides Sub OnCreateSplashScreen()

    End Sub

    Protected Overrides Function OnInitialize(commandLineArgs As System.Collections.ObjectModel.ReadOnlyCollection(Of String)) As Boolean
        ' Thread.Name can only be set once per thread, so setting it again elsewhere on this
        ' thread would throw.
        System.Threading.Thread.CurrentThread.Name = "Main"

        'Fix thread hanging on 6.1 Galaxies
        Process.GetCurrentProcess.ProcessorAffinity = New IntPtr(1)

        Return MyBase.OnInitialize(commandLineArgs)
    End Function

    Protected Overrides Function OnStartup(e As Global.Microsoft.VisualBasic.ApplicationServices.StartupEventArgs) As Boolean
        ' Adds nothing; the framework's default startup handling decides whether the application
        ' continues.
        Return MyBase.OnStartup(e)
    End Function

    Protected Overrides Function OnUnhandledException(c As Global.Microsoft.VisualBasic.ApplicationServices.UnhandledExceptionEventArgs) As Boolean
        ' The user sees only the exception message, not the stack trace. The base call then
        ' decides whether the application keeps running.
        MessageBox.Show("An unhandled exception has occurred.  Please contact IT for support." & vbCrLf & c.Exception.Message, "Unhandled Exception Occurred.", MessageBoxButtons.OK, MessageBoxIcon.Error)

        Return MyBase.OnUnhandledException(c)
    End Function

End Class
