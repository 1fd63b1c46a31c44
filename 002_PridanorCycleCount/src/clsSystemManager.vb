' Declares the state held by a system manager built on a thread-manager base class. It covers a
' state-machine record (current, old and requested state, start/stop/pause/power-down flags with
' matching timeout flags), an I/O controller, and three LLRP RFID readers, each with its own
' connection flag, control state, startup timer and error flag. It also holds current and previous
' aisle, bay and location data for a cycle count, with progress counters. Two blocking queues of
' SysEvent pass events between threads, and public events let listeners follow state, input,
' reader and authentication changes.
Imports GT3000.Lib
Imports System.Threading
Imports LogicNP.CryptoLicensing
Imports System.IO
Imports Westwind.Utilities
Imports RenleTro.Utility
Imports RenleTro.GalaxyTrack.Pridanor.Core
Imports RenleTro


Partial Public Class clsSystemManager : Inherits RenleTro.Threading.ThreadManager

    Private Const SLEEP_INTERVAL_MS As Integer = 100
#Region "Properties"
    Private Const SYSTEM_MISSION_WAREHOUSE As String = "Warehouse"

    ''' <summary>
    ''' Per-machine data folder built from CommonApplicationData, then the company name, then the
    ''' product name. For example, C:\ProgramData with company "Co" and product "App" gives
    ''' C:\ProgramData\Co\App. The folder is only named here, not created.
    ''' </summary>
    Public Shared ReadOnly Property AppDataPath As String
        Get
            ' A Static local keeps its value between calls, so the path is worked out once and
            ' every later call returns the cached string; Nothing means it has not been computed
            ' yet.
            Static _AppDataPath As String = Nothing
            If _AppDataPath Is Nothing Then
                _AppDataPath = Environment.GetFolderPath(Environment.SpecialFolder.CommonApplicationData)
                ' Trim strips invalid path characters only from the start and end of each name;
                ' any such characters in the middle are kept.
                _AppDataPath = Path.Combine(_AppDataPath, My.Application.Info.CompanyName.Trim(Path.GetInvalidPathChars()))
                _AppDataPath = Path.Combine(_AppDataPath, My.Application.Info.ProductName.Trim(Path.GetInvalidPathChars()))
            End If
            Return _AppDataPath
        End Get
    End Property

#End Region


#Region "PRIVATE"
    ''' <summary>
    ''' The current, previous and requested states are stored separately so that a change can be
    ''' compared against the state it replaces.
    ''' </summary>
    Private mCurrState As SysState
    Private mOldState As SysState
    Private mRequestState As StateChangeRequest
    Private mFailureEvent As EventError
    Private mDoStart As Boolean
    Private mDoStop As Boolean
    Private mDoPause As Boolean
    Private mDoPowerDown As Boolean
    Private currState As SysState
    Private mStartTmeout As Boolean
    Private ts_id_num_entry As Integer
    Private mPauseTimeout As Boolean
    Private ts_id_num_Old_sent As Boolean
    Private mStopTimeout As Boolean
    Private mPowerDownTimeout As Boolean

    Private _mCoreAuth As CoreAuthResponse

#End Region


    ''' <summary>
    ''' Shared, so one core client control serves every clsSystemManager instance, not one per
    ''' object.
    ''' </summary>
    Protected Shared mCoreCtrl As CoreClientControl
    Protected mIOCtrl As G400_IO
    Protected mIOCtrl_isConnected As Boolean
    Protected mRFIDCtrl1 As LLRPControl
    Protected mRFIDCtrl1_isConnected As Boolean
    Protected RFIDCtrlState1 As LLRPControl.CtrlState
    ''' <summary>
    ''' The startup timer and the error flag for each reader are Shared, while its connection flag
    ''' and control state belong to each instance.
    ''' </summary>
    Protected Shared mReaderStartupTimer1 As Timer
    Protected cb_ReaderStartupExpire1 As TimerCallback
    ''' <summary>
    ''' Shared flags start False once per application domain, not once per new manager.
    ''' </summary>
    Protected Shared mReader1CanError As Boolean = False
    Protected Handle_mRFIDCtrl1ReaderConnectionStatusChangedWasConnected As Boolean

    Protected mRFIDCtrl2 As LLRPControl
    Protected mRFIDCtrl2_isConnected As Boolean
    Protected RFIDCtrlState2 As LLRPControl.CtrlState
    Protected Shared mReaderStartupTimer2 As Timer
    Protected cb_ReaderStartupExpire2 As TimerCallback
    Protected Shared mReader2CanError As Boolean = False
    Protected Handle_mRFIDCtrl2ReaderConnectionStatusChangedWasConnected As Boolean

    Protected mRFIDCtrl3 As LLRPControl
    Protected mRFIDCtrl3_isConnected As Boolean
    Protected RFIDCtrlState3 As LLRPControl.CtrlState
    Protected Shared mReaderStartupTimer3 As Timer
    Protected cb_ReaderStartupExpire3 As TimerCallback
    Protected Shared mReader3CanError As Boolean = False
    Protected Handle_mRFIDCtrl3ReaderConnectionStatusChangedWasConnected As Boolean

    ''' <summary>
    ''' Both tag managers are Shared and seen by every instance.
    ''' </summary>
    Protected Shared mPTagMgr As PalletTagManager
    Protected Shared mTagMgr_Loc As TagManager
    Protected mPrevConnStat_IO As Boolean
    Protected mPrevConnStat_Host As Boolean

    ''' <summary>
    ''' Both fields use the same BlockingQueue type, so the one named "Stack" hands items out in
    ''' that queue's order, not last-in-first-out.
    ''' </summary>
    Private mEventQueue As BlockingQueue(Of SysEvent)
    Private mEventStack As BlockingQueue(Of SysEvent)

    Private recoveryinitiated As String
    Private b_SystemMgr_MsgTest As Boolean

    'Hardware stats
    Private mPrevInp1Status As Boolean
    Private mPrevOut1Status As Boolean
    Private mPrevInp2Status As Boolean
    Private mPrevOut2Status As Boolean
    Private mPrevInp3Status As Boolean
    Private mPrevOut3Status As Boolean

    Private verboseLoging As Boolean
    Private m_bIsTesting As Boolean
    Private mAislePulseOn As Boolean

    ''' <summary>
    ''' A System.Timers.Timer raises Elapsed on a thread-pool thread, so its handler runs apart from
    ''' the manager's own thread.
    ''' </summary>
    Private AislePulse_Timer As System.Timers.Timer

    ' classes related to Cycle Count

    Protected mCurrBayTagEPC As String
    ''' <summary>
    ''' Each current value has a previous counterpart, so a move from one bay, aisle or location to
    ''' the next can be detected by comparing the two.
    ''' </summary>
    Protected mCurrBayTag As GalaxyTrack.Pridanor.TagStructure.BayTag96
    Protected mPrevBayTagEPC As String
    Protected mPrevBayTag As GalaxyTrack.Pridanor.TagStructure.BayTag96
    Protected mCurrLocation As RenleTro.GalaxyTrack.Pridanor.Core.Location
    Protected mPrevLocation As RenleTro.GalaxyTrack.Pridanor.Core.Location
    Protected mCurrAisle As String
    Protected mPrevAisle As String
    Protected mCurrBay As String
    Protected mPrevBay As String
    Protected mCurrAisleSuf As String
    Protected mPrevAisleSub As String

    Protected mEndOfAisle As Boolean

    Protected mCurrAntennaMstr As RenleTro.GalaxyTrack.Pridanor.Core.AntennaMaster

    Protected ProductPresent As clsProductPresent

    ' closely coupled to tracking tables

    Public mGalaxyTrack As dsGalaxyTrack
    ''' <summary>
    ''' Public totals and counters for the open cycle count, readable and writable by any caller.
    ''' </summary>
    Public mCCMstrKey As Integer
    Public mCycleCountMstr As RenleTro.GalaxyTrack.Pridanor.Core.CycleCountMstr
    Public mCycleCountDtl As RenleTro.GalaxyTrack.Pridanor.Core.CycleCountMstrDtl
    Public mCurrCyclCntLoc As DBManagerLocal.CycleCountLocations
    Public mPrevCyclCntLoc As DBManagerLocal.CycleCountLocations
    Public Aisles_Total As Integer
    Public Aisles_Counted As Integer
    Public Bays_Total As Integer
    Public Bays_Counted As Integer
    Public ExpectedPallets As Integer
    Public LocationsMatched As Integer
    Public LocationsMismatched As Integer
    Public PalletsSeen As Integer
    Public CyclCntOpenDte As DateTime

    ' data tables

    Public stats As DBManagerLocal.LocationCountStats

    ''' <summary>
    ''' Public events for listeners; they are raised by code outside this declaration.
    ''' </summary>
    Public Event VerboseLoggingEnabled As VerboseLoggingEnabledDelegate
    Public Event InputChanged As InputChangedDelegate
    Public Event StateChanged As StateChangedDelegate
    Public Event EventProcessed As EventProcessedDelegate
    Public Event EventFailed As EventFailedDelegate

    Public Event CoreAuthenticationChanged As CoreAuthenticationChangedDelegate
    Public Event mIOCtrlConnectionStatusChanged As mIOCtrlConnectionStatusChangedDelegate
    Public Event SysMgr_ProductPresent As SysMgr_ProductPresentDelegate

    Public Event SysMgr_RFID1_ConnectionStatusChanged As SysMgr_RFID1_ConnectionStatusChangedDelegate
    Public Event SysMgr_RFID1_StatusChange As SysMgr_RFID1_StatusChangeDelegate

    Public Event SysMgr_RFID2_ConnectionStatusChanged As SysMgr_RFID2_ConnectionStatusChangedDelegate
    Public Event SysMgr_RFID2_StatusChange As SysMgr_RFID2_StatusChangeDelegate

    Public Event SysMgr_RFID3_ConnectionStatusChanged As SysMgr_RFID3_ConnectionStatusChangedDelegate
    Public Event SysMgr_RFID3_StatusChange As SysMgr_RFID3_StatusChangeDelegate

End Class
