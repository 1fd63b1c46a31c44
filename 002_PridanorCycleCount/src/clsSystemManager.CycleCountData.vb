' Records RFID cycle-count activity in a local SQL Server database and tracks where the trace unit
' is as it moves through aisles and bays. Bay tags go through _ProcessBayLocationChanged, which
' sets mCurrLocation and opens or closes the matching cycle-count location record. License plate
' reads go through _ProcessLicensePlateData, which needs that location and writes detail rows
' under the master key that _CycleCountMstr_OpenCreate stores in mCCMstrKey. Each database helper
' opens its own connection from GetConnectionString, runs one DBManagerLocal call only after
' CheckConnection passes, and logs and returns False on an exception. Core authentication and dock
' state changes are stored in shared fields and passed on as events.
Imports RenleTro.Logger
Imports RenleTro.MicroIO
Imports RenleTro.UserInterface
Imports RenleTro.Common
Imports RenleTro.RFID.Impinj
Imports RenleTro.RFID.EPCglobal

Imports RenleTro.GalaxyTrack.Common

Imports RenleTro.Threading
Imports RenleTro.GalaxyTrack.Pridanor.Core
Imports GalaxyTrack.Pridanor.TagStructure

Partial Public Class clsSystemManager
    Inherits RenleTro.Threading.ThreadManager


#Region "Variables and Constants"
    ''' <summary>
    ''' Holds the last dock state given to _TraceDockChanged.
    ''' </summary>
    Private mTraceDocked As Boolean
    ''' <summary>
    ''' True when the latest core response was not an error; a missing response counts as an error.
    ''' </summary>
    Private mCoreAuthenticated As Boolean
    Private mCoreAuthInitialized As Boolean
    ''' <summary>
    ''' Latest core response; an Unknown error response replaces Nothing before it is stored.
    ''' </summary>
    Private mCoreAuthResponse As CoreAuthResponse

    Public Event Failure As EventFailedDelegate
    Public Event LocationChanged As SysMgr_LocationChangedDelegate
    Public Event PalletRead As SysMgr_PalletReadDelegate
#End Region

    ''' <summary>
    ''' Notifies listeners through both the CoreAuthenticationChanged event and the queued system
    ''' event. Every failure is reported, but a success is reported only while mCoreAuthInitialized
    ''' is False, so repeated successes after initialization pass silently. This method does not
    ''' change mCoreAuthInitialized.
    ''' </summary>
    Private Sub _CoreAuthenticationChanged(ByVal c As Object, ByVal e As CoreAuthResponse)

        Try
            ' A Nothing response is turned into an Unknown error, so it marks the core as not
            ' authenticated instead of throwing on IsError.
            If e Is Nothing Then
                e = New CoreAuthResponse(ErrorCode.Unknown, String.Empty)
            End If

            mCoreAuthResponse = e
            mCoreAuthenticated = Not e.IsError

            AppLogger.LogMsg(LogLevel.Debug, CoreAuthenticationChangedMSG, mCoreAuthenticated.ToString)

            If mCoreAuthenticated = False Then
                RaiseEvent CoreAuthenticationChanged(Me, mCoreAuthenticated)

                EnqueueEvent(SysEventCode.CoreAuthenticationChanged, mCoreAuthenticated)
            ElseIf mCoreAuthenticated = True And mCoreAuthInitialized = False Then
                RaiseEvent CoreAuthenticationChanged(Me, mCoreAuthenticated)

                EnqueueEvent(SysEventCode.CoreAuthenticationChanged, mCoreAuthenticated)

                AppLogger.LogMsg(LogLevel.Debug, msg_CoreAuthenticationChanged_InitialConnection)

            End If


        Catch ex As Exception
            AppLogger.LogMsg(LogLevel.Error, CoreAuthenticationChangedExceptionMSG, ex)
        End Try

    End Sub

    ''' <summary>
    ''' Only logs and stores the flag; no event is raised.
    ''' </summary>
    Private Sub _TraceDockChanged(ByVal c As Boolean)

        AppLogger.LogMsg(LogLevel.Debug, TraceDockChangedMSG, c.ToString)

        mTraceDocked = c

    End Sub

    ''' <summary>
    ''' Handles one license plate read. If the lookup fails, the read is dropped. An existing row is
    ''' rewritten only when the new read has a stronger RSSI. A weaker or equal read only raises
    ''' PalletRead again, using the stored level and RSSI. A plate with no row gets a new detail row
    ''' under mCCMstrKey.
    ''' </summary>
    Private Sub _ProcessLicensePlateData(ByVal c As LicensePlateData)
        Dim countDtl As CycleCountDtl = Nothing
        Dim msg As String = String.Empty
        ' 1901-01-01 serves as the marker for a FirstSeen that was never filled. It is also used
        ' as HJ_CreateDate on new rows.
        Dim HJ_CreateDate As Date = New Date(1901, 1, 1)

        Try
            ' mCurrLocation is Nothing before the first bay tag and after an end-of-aisle tag, so
            ' reads between aisles are ignored.
            If c Is Nothing OrElse mCurrLocation Is Nothing Then
                Exit Sub
            End If


            If _CycleCountDtl_GetByLicensePlate(c.LPTag.LicensePlateFull, countDtl, msg) Then

                Dim curAisl As String = Me.mCurrLocation.Aisle
                ' Keeps only the first three characters of the aisle, dropping anything appended
                ' after them, such as the OddorEven suffix added in _ProcessBayLocationChanged.
                ' For example, "A12xy" becomes "A12", while "A1" stays "A1".
                If Me.mCurrLocation.Aisle.Length > 3 Then
                    curAisl = Me.mCurrLocation.Aisle.Substring(0, 3)
                Else
                    curAisl = Me.mCurrLocation.Aisle
                End If

                If countDtl IsNot Nothing Then
                    ' The comparison is strictly greater. With a stored value of -60, a read of
                    ' -55 updates the row, but a second read of -60 does not.
                    If c.RSSI > countDtl.RSSI Then
                        countDtl.RSSI = c.RSSI
                        countDtl.LastSeen = Now
                        countDtl.Status = "Seen"
                        ' FirstSeen is set only once, the first time a stronger read replaces the
                        ' marker date.
                        If countDtl.FirstSeen = HJ_CreateDate Then
                            countDtl.FirstSeen = countDtl.LastSeen
                        End If
                        countDtl.TagId = DirectCast(c.LPTag, RenleTro.RFID.EPCglobal.TDS.EPCEncoding).GetHexString()
                        ' The location is aisle, then bay, then level, for example "A12" & "03" &
                        ' "B" gives "A1203B".
                        countDtl.GT_Location = curAisl & Me.mCurrLocation.Bay & c.Level

                        ' Listeners hear about the read only if the database update succeeded.
                        If _CycleCountDtl_UpdateByLicensePlate(countDtl, msg) Then
                            RaiseEvent PalletRead(Me, c)
                        End If
                    Else
                        Dim tmp As LicensePlateData = c

                        ' Assumes the stored location is a 3-character aisle, a 2-character bay
                        ' and a 1-character level. For example "A12" & "03" & "B" gives
                        ' "A1203B": the first five characters "A1203" are matched against the
                        ' current aisle and bay, and "B" is taken as the level. A stored location
                        ' shorter than 6 characters throws here, and the read is only logged as a
                        ' warning.
                        If curAisl & Me.mCurrLocation.Bay = countDtl.GT_Location.Substring(0, 5) Then
                            tmp.Level = countDtl.GT_Location.Substring(5, 1)
                            tmp.RSSI = countDtl.RSSI
                            RaiseEvent PalletRead(Me, tmp)
                        End If
                    End If
                Else
                    ' This branch is reached when the lookup succeeded but returned no row,
                    ' meaning the plate is not yet recorded for this count.
                    Dim tmpCountDet As New CycleCountDtl
                    Dim CountDtls As New List(Of CycleCountDtl)

                    tmpCountDet.CyclCntMstrId = Me.mCCMstrKey
                    tmpCountDet.LicensePlate = c.LPTag.LicensePlateFull
                    tmpCountDet.HJ_CreateDate = HJ_CreateDate
                    tmpCountDet.CurrentTime = Now
                    tmpCountDet.RSSI = c.RSSI
                    tmpCountDet.FirstSeen = Now
                    tmpCountDet.LastSeen = Now
                    tmpCountDet.TagId = DirectCast(c.LPTag, RenleTro.RFID.EPCglobal.TDS.EPCEncoding).GetHexString()
                    tmpCountDet.GT_Location = curAisl & Me.mCurrLocation.Bay & c.Level
                    ' New rows start as "Unknown" with ExpectedLocation "0". The update branch
                    ' above sets the status to "Seen".
                    tmpCountDet.ExpectedLocation = "0"
                    tmpCountDet.Status = "Unknown"
                    tmpCountDet.TimeStamp = Now

                    CountDtls.Add(tmpCountDet)

                    ' PalletRead is raised only after the insert succeeds. The insert also
                    ' increments PalletsSeen when the location is not blank.
                    If _CycleCountDtl_Insert(CountDtls, mCCMstrKey) Then
                        RaiseEvent PalletRead(Me, c)
                    End If
                End If
            End If
        Catch ex As Exception
            ' Any exception, including a Substring on a stored location shorter than six
            ' characters, drops the read and is logged only as a warning.
            AppLogger.LogMsg(LogLevel.Warning, ProcessTraceDataException, ex.Message & CONST_NewLine2 & ex.ToString)
        End Try

    End Sub

    ''' <summary>
    ''' Gets a cycle-count master from the core, clears the local master table, stores the returned
    ''' master and keeps its RecId in mCCMstrKey for later detail inserts. Success is reported with
    ''' a DataLoaded event through EnqueueEvent. Failure goes through Handle_Event_Failed with a
    ''' message naming the failing step.
    ''' </summary>
    Private Function _CycleCountMstr_OpenCreate() As Boolean
        Dim blnRV As Boolean = False
        Dim ccMstr As CycleCountMstr = Nothing
        Dim msg As String = String.Empty

        Try
            blnRV = mCoreCtrl.CycleCntMstr_OpenCreate("DXC114", "EA", ccMstr)
            If blnRV AndAlso ccMstr IsNot Nothing AndAlso ccMstr.IsError = False Then
                mCycleCountMstr = ccMstr
                ' The local table is emptied first, so the new master is the only one stored
                ' locally.
                If _CycleCountMstr_DeleteAll(msg) Then

                    If _CycleCountMstr_Insert(mCycleCountMstr) Then
                        mCCMstrKey = mCycleCountMstr.RecId
                        msg = String.Format("Success :: Cycle Count Master Opened :: Cycle Count Date - {0} :: Cycle Count Time - {1}", ccMstr.OpenDate.ToShortDateString(), ccMstr.OpenDate.ToLongTimeString)
                    Else
                        msg = "Error :: Cycle Count Master NOT Opened :: Unable to create Cycle Count Master. Contact Responsible Party."
                        ' A failed local insert still goes on to refresh the warehouse totals and
                        ' stats below; only the reported result changes.
                        blnRV = False
                    End If

                    _Compute_Location_Bay_Aisle_Counts()

                    ' Stats receive the server totals and hand back the counted aisles and bays,
                    ' which keep the progress counters current.
                    If DBManagerLocal._CountStats(stats) Then
                        stats.Aisles = Aisles_Total
                        stats.Bays = Bays_Total
                        Aisles_Counted = stats.AislesCounted
                        Bays_Counted = stats.BaysCounted
                    End If

                Else
                    msg = String.Concat("Error :: Cycle Count Master NOT Opened :: Local Database Error - ", msg)
                    blnRV = False
                End If
            ElseIf ccMstr IsNot Nothing AndAlso ccMstr.IsError Then
                msg = String.Concat("Error :: Cycle Count Master NOT Opened :: Server Call Error - ", ccMstr.ErrMsg)
                blnRV = False

            Else
                blnRV = False
                msg = "Error :: Cycle Count Master NOT Opened :: Cycle Count not able to be Opened (server communication) Contact Responsible Party."
            End If

            If blnRV = True Then
                EnqueueEvent(New SysEvent(SysEventCode.DataLoaded, msg))
            Else
                Handle_Event_Failed(New SysEvent(SysEventCode.DataLoaded, msg))
            End If

        Catch ex As Exception
            ' An exception raises neither event, and the function returns whatever blnRV held when
            ' the exception was thrown.
            AppLogger.LogMsg(LogLevel.Error, Msg_DatabaseACCESS_Error, ex)

        End Try

        Return blnRV
    End Function

    ''' <summary>
    ''' Returns False with sErrMsg unchanged when the connection check fails. After an exception,
    ''' sErrMsg carries the exception message, which the caller adds to its failure text.
    ''' </summary>
    Private Function _CycleCountMstr_DeleteAll(ByRef sErrMsg As String) As Boolean
        Dim blnRV As Boolean = False

        Try
            Using cnLocal As New SqlClient.SqlConnection(GetConnectionString)

                If DBManagerLocal.CheckConnection(cnLocal) Then
                    blnRV = DBManagerLocal._CycleCountMstr_DeleteAll(cnLocal.CreateCommand(), sErrMsg)
                End If

            End Using

        Catch ex As Exception
            blnRV = False
            sErrMsg = ex.Message

            AppLogger.LogMsg(LogLevel.Error, Msg_DatabaseACCESS_Error, ex)

        End Try

        Return blnRV

    End Function

    ''' <summary>
    ''' On success, copies the master's OpenDate into CyclCntOpenDte. DBManagerLocal's error text
    ''' stays local and only the Boolean reaches the caller.
    ''' </summary>
    Private Function _CycleCountMstr_Insert(ByVal c As CycleCountMstr) As Boolean
        Dim blnRV As Boolean = False
        Dim sErrMsg As String = String.Empty

        Try
            Using cnLocal As New SqlClient.SqlConnection(GetConnectionString)

                If DBManagerLocal.CheckConnection(cnLocal) Then
                    blnRV = DBManagerLocal._CycleCountMstr_Insert(cnLocal.CreateCommand(), c, sErrMsg)

                    If blnRV Then
                        Me.CyclCntOpenDte = c.OpenDate
                    End If

                End If

            End Using

        Catch ex As Exception
            blnRV = False
            AppLogger.LogMsg(LogLevel.Error, Msg_DatabaseACCESS_Error, ex)

        End Try

        Return blnRV

    End Function

    ''' <summary>
    ''' Inserts each row with one shared command. The result reflects only the last row, and an
    ''' empty list returns False. PalletsSeen counts every successful row whose location is not
    ''' blank. A row whose GT_Location is Nothing throws at Trim, which makes the whole call return
    ''' False.
    ''' </summary>
    Private Function _CycleCountDtl_Insert(ByVal CountDtls As List(Of CycleCountDtl), ByVal i32CycleCntMstrId As Integer) As Boolean
        Dim blnRV As Boolean = False
        Dim sErrMsg As String = String.Empty

        Try

            Using cnLocal As New SqlClient.SqlConnection(GetConnectionString)
                If DBManagerLocal.CheckConnection(cnLocal) Then
                    Dim oCMD As SqlClient.SqlCommand = cnLocal.CreateCommand
                    For Each C As CycleCountDtl In CountDtls
                        blnRV = DBManagerLocal._CycleCountDtl_Insert(oCMD, C, i32CycleCntMstrId, sErrMsg)

                        If blnRV Then
                            If (String.IsNullOrEmpty(C.GT_Location.Trim) = False) Then
                                Me.PalletsSeen += 1
                            End If
                        End If

                    Next
                End If
            End Using

        Catch ex As Exception
            blnRV = False
            AppLogger.LogMsg(LogLevel.Error, Msg_DatabaseACCESS_Error, ex)

        End Try

        Return blnRV

    End Function

    ''' <summary>
    ''' The caller's sMsg is left as passed; any error text from DBManagerLocal stays in the local
    ''' sErrMsg.
    ''' </summary>
    Private Function _CycleCountDtl_UpdateByLicensePlate(ByVal c As CycleCountDtl, ByRef sMsg As String) As Boolean
        Dim blnRV As Boolean = False
        Dim sErrMsg As String = String.Empty

        Try
            Using cnLocal As New SqlClient.SqlConnection(GetConnectionString)

                If DBManagerLocal.CheckConnection(cnLocal) Then
                    blnRV = DBManagerLocal._CycleCountDtl_UpdateByLicensePlate(cnLocal.CreateCommand(), c, sErrMsg)
                End If

            End Using

        Catch ex As Exception
            blnRV = False
            AppLogger.LogMsg(LogLevel.Error, Msg_DatabaseACCESS_Error, ex)

        End Try

        Return blnRV

    End Function

    ''' <summary>
    ''' True means the lookup ran. The caller then treats v being Nothing as "no row for this
    ''' plate", and s carries any message from DBManagerLocal.
    ''' </summary>
    Private Function _CycleCountDtl_GetByLicensePlate(ByVal c As String, ByRef v As CycleCountDtl, ByRef s As String) As Boolean
        Dim blnRV As Boolean = False

        Try

            Using cnLocal As New SqlClient.SqlConnection(GetConnectionString)

                If DBManagerLocal.CheckConnection(cnLocal) Then
                    blnRV = DBManagerLocal._CycleCountDtl_GetByLicensePlate(cnLocal.CreateCommand(), c, v, s)
                End If

            End Using

        Catch ex As Exception
            blnRV = False
            AppLogger.LogMsg(LogLevel.Error, Msg_DatabaseACCESS_Error, ex)

        End Try

        Return blnRV

    End Function

    ''' <summary>
    ''' Reads aisle and bay totals for the configured warehouse from the core. Bays_Total and
    ''' Aisles_Total keep their old values if the call fails, returns an error or throws.
    ''' </summary>
    Private Sub _Compute_Location_Bay_Aisle_Counts()

        Try
            Dim CoreResponse As LocationWarehouseCounts = Nothing
            If mCoreCtrl.GetLocations_ByWarehouse_AisleBayCnts(App.Configuration.Warehouse, CoreResponse) Then
                If CoreResponse.IsError = False Then
                    Bays_Total = CoreResponse.BayCount
                    Aisles_Total = CoreResponse.AisleCount
                End If
            End If

        Catch ex As Exception
            AppLogger.LogMsg(LogLevel.Error, msg_MSSQL_CorePac_Comm_Error, ex.ToString)

        End Try

    End Sub

    ''' <summary>
    ''' Handles a bay tag. The end-of-aisle marker moves the current values to the previous ones,
    ''' clears them and queues ProcessEndOfAisle. Any other tag gets a side suffix on its aisle and
    ''' becomes mCurrLocation. A new warehouse or aisle recomputes the bay counts before the
    ''' location record is switched, while a new bay only switches the record. The same location
    ''' just logs. LocationChanged is raised with the raw tag in every path that does not throw.
    ''' </summary>
    Private Sub _ProcessBayLocationChanged(ByVal c As BayTag96)

        Try
            AppLogger.LogMsg(LogLevel.Debug, TraceBayLocation_ChangedMSG, c.Aisle & "_" & c.Bay)

            Dim oLoc As New Location, sSide As String = CONST_VUNetwork_BAY_SEARCH

            oLoc.Warehouse = c.Warehouse
            oLoc.Aisle = c.Aisle
            oLoc.Bay = c.Bay

            If oLoc Is Nothing Then Exit Sub

            If oLoc.Aisle = CONST_VUNetwork_AisleEnd And oLoc.Bay = CONST_VUNetwork_END Then

                mEndOfAisle = True
                mPrevBay = mCurrBay
                mPrevAisle = mCurrAisle
                mPrevLocation = mCurrLocation

                mCurrBay = String.Empty
                mCurrAisle = String.Empty
                mCurrLocation = Nothing

                ' Clearing mCurrLocation makes _ProcessLicensePlateData ignore reads until the
                ' next ordinary bay tag arrives.
                EnqueueEvent(SysEventCode.ProcessEndOfAisle, Nothing)

                RaiseEvent LocationChanged(Me, c)

                Exit Sub
            End If

            ' The suffix makes mCurrLocation.Aisle longer than the tag's aisle. That is why code
            ' reading the location cuts the aisle back to three characters.
            sSide = OddorEven(oLoc.Aisle, oLoc.Bay)

            oLoc.Aisle = String.Concat(oLoc.Aisle, sSide)

            ' The first bay after startup or after an end-of-aisle tag has no previous location to
            ' compare with, so mPrevLocation is not updated here.
            If mCurrLocation Is Nothing Then
                mCurrLocation = oLoc
                _Compute_BayAisle_Counts(oLoc.Aisle, oLoc.Bay)
                _Process_Initial_CycleCountLocation(oLoc)
            ElseIf (mCurrLocation.Warehouse <> oLoc.Warehouse Or
                    mCurrLocation.Aisle <> oLoc.Aisle Or
                    mCurrLocation.Bay <> oLoc.Bay) Then

                If mCurrLocation.Warehouse <> oLoc.Warehouse Then
                    'new warehouse - should happen only at opening or startup.
                    _Compute_BayAisle_Counts(oLoc.Aisle, oLoc.Bay)
                    _Process_Initial_CycleCountLocation(oLoc)
                ElseIf mCurrLocation.Aisle <> oLoc.Aisle Then
                    'new aisle
                    _Compute_BayAisle_Counts(oLoc.Aisle, oLoc.Bay)
                    _Process_Initial_CycleCountLocation(oLoc)
                ElseIf mCurrLocation.Bay <> oLoc.Bay Then
                    'new bay
                    _Process_Initial_CycleCountLocation(oLoc)
                End If

                ' mPrevLocation moves only when the warehouse, aisle or bay actually changed.
                mPrevLocation = mCurrLocation
                mCurrLocation = oLoc
            End If

            AppLogger.LogMsg(LogLevel.Debug, TraceBayLocationMSG, c.Aisle & "_" & c.Bay)

            RaiseEvent LocationChanged(Me, c)

        Catch ex As Exception
            AppLogger.LogMsg(LogLevel.Error, TraceBayLocationChangedException, ex.ToString)
        End Try

    End Sub

    ''' <summary>
    ''' Closes the open location record, if there is one, by stamping CountDate with Now, marking it
    ''' Counted, keeping it in mPrevCyclCntLoc and writing it. It then loads the record for the new
    ''' aisle and bay into mCurrCyclCntLoc. Any database failure raises EventFailed with a
    ''' LocationChanged event, and stats are refreshed afterwards in every case that does not throw.
    ''' </summary>
    Private Sub _Process_Initial_CycleCountLocation(ByVal c As Location)

        Try
            Dim blnRV As Boolean = False
            Dim msg As String = String.Empty

            Dim curAisl As String = c.Aisle
            ' The lookup key uses the aisle without its side suffix, for example "A12" rather than
            ' the longer stored string.
            If c.Aisle.Length > 3 Then
                curAisl = c.Aisle.Substring(0, 3)
            Else
                curAisl = c.Aisle
            End If

            If mCurrCyclCntLoc IsNot Nothing Then
                mCurrCyclCntLoc.CountDate = Now
                mCurrCyclCntLoc.Counted = True
                mPrevCyclCntLoc = mCurrCyclCntLoc

                Using cnLocal As New SqlClient.SqlConnection(GetConnectionString)
                    If DBManagerLocal.CheckConnection(cnLocal) Then

                        Using oCMD As SqlClient.SqlCommand = cnLocal.CreateCommand

                            ' The old record must be written successfully before the new one is
                            ' loaded; both calls share one command.
                            blnRV = DBManagerLocal._CycleCountLocations_UpdateByAisle_Bay(oCMD, mCurrCyclCntLoc, msg)

                            If blnRV Then
                                blnRV = DBManagerLocal._CycleCountLocations_GetBy_AisleBay(oCMD, c.Warehouse, curAisl, c.Bay, mCurrCyclCntLoc, msg)
                            End If

                            If Not blnRV Then
                                RaiseEvent EventFailed(Me, mSysState, New SysEvent(SysEventCode.LocationChanged, Nothing), "Unable to create/update the Cycle Counter Location Table.")
                            End If
                        End Using
                    End If
                End Using
            Else

                ' With no record open, as on the first bay, only the lookup runs.
                Using cnLocal As New SqlClient.SqlConnection(GetConnectionString)

                    If DBManagerLocal.CheckConnection(cnLocal) Then
                        Using oCMD As SqlClient.SqlCommand = cnLocal.CreateCommand

                            blnRV = DBManagerLocal._CycleCountLocations_GetBy_AisleBay(oCMD, c.Warehouse, curAisl, c.Bay, mCurrCyclCntLoc, msg)

                            If Not blnRV Then
                                RaiseEvent EventFailed(Me, mSysState, New SysEvent(SysEventCode.LocationChanged, Nothing), "Unable to create/update the Cycle Counter Location Table.")
                            End If
                        End Using

                    End If

                End Using

            End If

            ' Runs even when the database steps above failed, so the counters follow whatever
            ' _CountStats reports.
            If DBManagerLocal._CountStats(stats) Then
                stats.Aisles = Aisles_Total
                stats.Bays = Bays_Total
                Aisles_Counted = stats.AislesCounted
                Bays_Counted = stats.BaysCounted
            End If

        Catch ex As Exception
            AppLogger.LogMsg(LogLevel.Error, msg_MSSQL_Comm_Error, ex.ToString)
        End Try

    End Sub

End Class
