Imports System.Data.SqlClient
Imports RenleTro.GalaxyTrack.Pridanor.Core
Imports RenleTro.Logger

''' <summary>
''' The members the other pieces call and none of them holds: log texts, the bay-tag markers, the
''' reader start-up, the per-aisle load, connection events after start-up and the sensor check.
''' </summary>
Partial Public Class clsSystemManager
    Inherits RenleTro.Threading.ThreadManager

    Private Const CoreAuthenticationChangedMSG As String = "Core authentication changed, authenticated = {0}"
    Private Const msg_CoreAuthenticationChanged_InitialConnection As String = "Core authenticated on the initial connection"
    Private Const CoreAuthenticationChangedExceptionMSG As String = "Exception in the core authentication change: {0}"
    Private Const TraceDockChangedMSG As String = "Trace dock changed: {0}"
    Private Const ProcessTraceDataException As String = "Exception processing license plate data: {0}"
    Private Const CONST_NewLine2 As String = vbCrLf & vbCrLf
    Private Const Msg_DatabaseACCESS_Error As String = "Local database access error: {0}"
    Private Const msg_MSSQL_CorePac_Comm_Error As String = "Core service communication error: {0}"
    Private Const TraceBayLocation_ChangedMSG As String = "Bay location changed: {0}"
    Private Const TraceBayLocationMSG As String = "Bay location: {0}"
    Private Const TraceBayLocationChangedException As String = "Exception processing the bay location: {0}"
    Private Const msg_MSSQL_Comm_Error As String = "Local database communication error: {0}"

    ''' <summary>
    ''' The side a bay is on before OddorEven sets it, and the end-of-aisle bay tag (Aisle "END",
    ''' Bay "OF").
    ''' </summary>
    Private Const CONST_VUNetwork_BAY_SEARCH As String = ""
    Private Const CONST_VUNetwork_AisleEnd As String = "END"
    Private Const CONST_VUNetwork_END As String = "OF"

    ''' <summary>
    ''' Starts the Core client with the station's activation key.
    ''' </summary>
    Private Sub InitCoreMgr()
        Handle_mCoreCtrlStart(App.Configuration.CoreActivationKey)
    End Sub

    ''' <summary>
    ''' Sets the three readers' start-up timer callbacks, then sets up and starts the readers.
    ''' </summary>
    Private Sub InitRFIDCtrl()
        cb_ReaderStartupExpire1 = AddressOf Handle_mRFIDCtrl1ReaderStartupExpire
        cb_ReaderStartupExpire2 = AddressOf ReaderStartupExpire2
        cb_ReaderStartupExpire3 = AddressOf ReaderStartupExpire3
        InstantiateRFIDControls()
        Setup_mRFIDCtrl2()
        Setup_mRFIDCtrl3()
    End Sub

    ''' <summary>
    ''' After start-up, connection and reader status events keep the form's lights current in every
    ''' state.
    ''' </summary>
    Private Sub Handle_State_ConnectionEvent(ByVal c As SysEvent)
        Select Case c.EventCode
            Case SysEventCode.IOStatusChanged
                RaiseEvent mIOCtrlConnectionStatusChanged(Me, mIOCtrl_isConnected)
            Case SysEventCode.CoreAuthenticationChanged
                Handle_mCoreCtrlAuthenticationChange(mCoreAuthenticated)
            Case SysEventCode.CoreConnectionChanged
                ' A lost connection is a lost sign-in: no response counts as not authenticated.
                If Not mCoreConnected Then _CoreAuthenticationChanged(Me, Nothing)
            Case SysEventCode.Reader1_RFIDConnectionStatusChanged
                Handle_mRFIDCtrl1ReaderConnectionStatusChanged_secondary(mRFIDCtrl1_isConnected)
            Case SysEventCode.Reader2_RFIDConnectionStatusChanged
                Handle_mRFIDCtrl2ReaderConnectionStatusChanged(mRFIDCtrl2_isConnected)
            Case SysEventCode.Reader3_RFIDConnectionStatusChanged
                Handle_mRFIDCtrl3ReaderConnectionStatusChanged(mRFIDCtrl3_isConnected)
        End Select
    End Sub

    ''' <summary>
    ''' The queued side of the core authentication: the flag is already set and the form told by
    ''' _CoreAuthenticationChanged; start-up re-checks it after this.
    ''' </summary>
    Private Sub Handle_mCoreCtrlAuthenticationChange(ByVal IsAuthenticated As Boolean)
        AppLogger.LogMsg(LogLevel.Information, "Core authentication handled, authenticated = {0}", IsAuthenticated)
    End Sub

    ''' <summary>
    ''' The core client is started again when a reader reports Idle with no core client. It signs in
    ''' with the station's key from the settings, as at start-up, not with the reader's key.
    ''' </summary>
    Private Sub ResetReaderConnection(ByVal ActivationKey As String)
        InitCoreMgr()
    End Sub

    ''' <summary>
    ''' True when no product-present sensor reports product.
    ''' </summary>
    Private Function mIOCtrl_AllProdAbsent() As Boolean
        Return Not (mProductPresent0 Or mProductPresent1 Or mProductPresent2 Or mProductPresent3 Or mProductPresent4 Or
                    mProductPresent5 Or mProductPresent6 Or mProductPresent7 Or mProductPresent8 Or mProductPresent9)
    End Function

    ''' <summary>
    ''' Restarts the one-shot read-location timer.
    ''' </summary>
    Private Sub ReFreshTimer()
        mtReadLocTimer.Stop()
        mtReadLocTimer.Start()
    End Sub

    ''' <summary>
    ''' Run on the first bay and on each new aisle: loads the aisle's antenna master, locations and
    ''' expected pallets.
    ''' </summary>
    Private Sub _Compute_BayAisle_Counts(ByVal Aisle As String, ByVal Bay As String)
        HandleAntennaLocation(Aisle, Bay)
    End Sub

    ''' <summary>
    ''' Stores the aisle's expected pallets from the Core service in the local detail table under
    ''' the cycle count key. A plate already stored keeps its row.
    ''' </summary>
    Private Sub GetScanData_FromList(ByVal CycleCountDtls As List(Of CycleCountDtl), ByVal CycleCntMstrId As Integer)
        Dim msg As String = String.Empty
        Try
            Using cnLocal As New SqlConnection(GetConnectionString)
                If DBManagerLocal.CheckConnection(cnLocal) Then
                    Using oCMD As SqlCommand = cnLocal.CreateCommand
                        For Each dtl As CycleCountDtl In CycleCountDtls
                            Dim stored As CycleCountDtl = Nothing
                            If DBManagerLocal._CycleCountDtl_GetByLicensePlate(oCMD, dtl.LicensePlate, stored, msg) AndAlso stored Is Nothing AndAlso
                               DBManagerLocal._CycleCountDtl_Insert(oCMD, dtl, CycleCntMstrId, msg) Then
                                ExpectedPallets += 1
                            End If
                        Next
                    End Using
                End If
            End Using
        Catch ex As Exception
            AppLogger.LogMsg(LogLevel.Error, Msg_DatabaseACCESS_Error, ex)
        End Try
    End Sub

End Class
