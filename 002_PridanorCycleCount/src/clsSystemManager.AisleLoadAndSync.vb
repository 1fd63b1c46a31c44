' Loads an aisle's cycle-count locations and detail rows into the local database and sends counted
' detail rows to the core service. It also closes the count when it is done. HandleAntennaLocation
' resolves the antenna master and writes one Open location row per returned location, keyed by the
' first three characters of the antenna location. It then hands that aisle's detail rows to the
' scan logic. SyncCountedLocation and HandleManualSync read changed detail rows for mCCMstrKey,
' upsert them to the core and mark each row Sent locally only after the core accepts them.
' HandleCloseCycleCount updates the master, empties the local tables and resets the state shared
' through mCCMstrKey, mCurrCyclCntLoc and the reader controllers.
Imports System.Data.SqlClient
Imports System.Runtime.ExceptionServices
Imports System.Security.Permissions
Imports RenleTro.GalaxyTrack
Imports GalaxyTrack.Pridanor.TagStructure
Imports Microsoft.VisualBasic.Interaction
Imports RenleTro.GalaxyTrack.Pridanor.Core
Imports RenleTro.Logger
Imports RenleTro.Utilities
Imports Westwind.Utilities

Partial Public Class clsSystemManager
    Inherits RenleTro.Threading.ThreadManager


#Region "Target Tag and Antenna Info"

    Private clsState As SysState
    ''' <summary>
    ''' Checked at the end of SyncCountedLocation; while False, the first reader's antenna is
    ''' reconfigured and reading is enabled again.
    ''' </summary>
    Private bSyncInProgress As Boolean

#End Region

#Region "Locator Objects"

#End Region

#Region "Event Handlers"

    Public Event EventMessage As SysMgr_MessageDelegate

#End Region

#Region "Ctrls SyncInProgress Functions"

    ''' <summary>
    ''' Prepares an aisle for counting from an antenna location. It sets the current antenna master,
    ''' seeds local location rows, loads the aisle's detail rows and raises one failure event if any
    ''' step left SetLocation False.
    ''' </summary>
    Private Sub HandleAntennaLocation(strAntenLoc As String, strProcess As String)
        Try
            Dim antennaMaster As AntennaMaster = Nothing
            Dim SetLocation As Boolean = False
            Dim strMsg As String = String.Empty
            Dim locations As LocationListResponse = Nothing

            ' SetLocation becomes True only when the lookup succeeds, returns a master and that
            ' master is not in error. A missing master or a failed lookup is replaced by an error
            ' master carrying a code.
            If (mCoreCtrl.GetAntennaMaster(strAntenLoc, antennaMaster)) Then

                If (antennaMaster IsNot Nothing) Then

                    ' Stored even when the master reports an error, so later code sees the error
                    ' master rather than the previous one.
                    mCurrAntennaMstr = antennaMaster

                    If Not antennaMaster.IsError Then

                        Set_AntennaSet_From_Config()
                        SetLocation = True
                    End If
                Else
                    antennaMaster = New AntennaMaster(ErrorCode.Unknown, "7336")
                End If
            Else
                antennaMaster = New AntennaMaster(ErrorCode.Unknown, "7432")
            End If

            ' The aisle key is the first three characters of the antenna location, so "A12B" gives
            ' "A12". A value of three characters or fewer is used whole.
            Dim LocationCounter As Integer = 0
            Dim strLocation As String = strAntenLoc
            If strAntenLoc.Length > 3 Then
                strLocation = strAntenLoc.Substring(0, 3)
            Else
                strLocation = strAntenLoc
            End If

            ' Uses the warehouse of the current location together with the aisle key. When the
            ' lookup fails or returns nothing, location seeding is skipped without setting
            ' SetLocation to False.
            If mCoreCtrl.GetLocations_ByAisle(mCurrLocation.Warehouse, strLocation, locations) Then
                If locations IsNot Nothing Then
                    If (locations.LocationList.Count > 0) Then

                        Using CycCntLoc As SqlConnection = New SqlConnection(Globals.GalaxyTrackConn)
                            If DBManagerLocal.DBConnect_GalaxyTrack(CycCntLoc, "") Then
                                ' One command object is reused for every upsert in the loop below
                                ' and is released with the connection.
                                Dim maxTimeCmd As SqlCommand = CycCntLoc.CreateCommand()
                                For Each loc As Location In locations.LocationList
                                    LocationCounter = LocationCounter + 1
                                    Dim CycleCountsLocation As New DBManagerLocal.CycleCountLocations
                                    CycleCountsLocation.Warehouse = loc.Warehouse
                                    CycleCountsLocation.Aisle = loc.Aisle
                                    CycleCountsLocation.Bay = loc.Bay
                                    CycleCountsLocation.CyclCntMstrId = mCCMstrKey
                                    ' First and last flags come from the 1-based position in the
                                    ' list. With three locations, the first gets IsFirst and the
                                    ' third gets IsLast. A single location gets both.
                                    If LocationCounter = 1 Then
                                        CycleCountsLocation.IsFirst = True
                                    Else
                                        CycleCountsLocation.IsFirst = False
                                    End If
                                    If LocationCounter = locations.LocationList.Count Then
                                        CycleCountsLocation.IsLast = True
                                    Else
                                        CycleCountsLocation.IsLast = False
                                    End If
                                    ' Every seeded row starts as Open, stamped with the local
                                    ' time, and is tied to the current master key through
                                    ' CyclCntMstrId.
                                    CycleCountsLocation.Status = "Open"
                                    CycleCountsLocation.TimeStamp = Now
                                    DBManagerLocal._CycleCountLocations_Upsert(maxTimeCmd, CycleCountsLocation, strMsg)
                                Next
                            End If
                        End Using
                    End If
                End If

            End If
            ' Repeats the three-character aisle truncation because the detail query takes the same
            ' aisle key as the location query.
            Dim cycleCountDtlList As CycleCntDtlListResponse = Nothing
            Dim adjAntennaLoc As String = strAntenLoc
            If adjAntennaLoc.Length > 3 Then
                adjAntennaLoc = strAntenLoc.Substring(0, 3)
            End If

            ' A failed call or an error response clears SetLocation and records a message for the
            ' failure event below.
            If (mCoreCtrl.CycleCountDtl_GetbyCCMstrKey_Aisle(mCCMstrKey, adjAntennaLoc, cycleCountDtlList)) Then

                If Not cycleCountDtlList.IsError Then

                    If cycleCountDtlList.CycleCountDtlList.Count > 0 Then

                        ' Non-empty detail lists go to the scan logic with the master key. An
                        ' empty list only raises a message and is not treated as a failure.
                        GetScanData_FromList(cycleCountDtlList.CycleCountDtlList, mCCMstrKey)
                    Else
                        RaiseEvent SysMgr_Message(Me, "No pallets found")
                    End If
                Else
                    SetLocation = False
                    strMsg = CDbl("1454") & cycleCountDtlList.ErrMsg
                End If
            Else
                SetLocation = False
                strMsg += "2645"
            End If

            ' One failure event covers both a bad antenna master and a failed detail fetch,
            ' carrying whatever text strMsg holds.
            If Not SetLocation Then
                EnqueueEvent(New SysEvent(SysEventCode.SysEventFailed, strMsg))
            End If

        Catch ex As Exception
            ' Exceptions are only logged here, so no failure event is queued for them.
            AppLogger.LogMsg(LogLevel.Error, "5544", ex.Message & vbNewLine & ex.ToString)
        End Try

    End Sub

    ''' <summary>
    ''' Classifies a bay number as odd or even by its remainder after dividing by 2. Bay " 7 " trims
    ''' to 7, leaves remainder 1 and returns "7838". "12" leaves 0 and keeps the default "5359".
    ''' </summary>
    Function OddorEven(ByVal Aisle As String, ByVal Bay As String) As String
        Dim remainder As Integer = 0
        Dim retEvenOdd As String = "5359"
        Try
            ' A non-numeric bay skips the test and returns the default. A numeric value too large
            ' for CInt throws, is logged, and the default is still returned.
            If IsNumeric(Bay.Trim) Then
                Math.DivRem(CInt(Bay.Trim), 2, remainder)
                If remainder > 0 Then
                    retEvenOdd = "7838"
                Else
                    retEvenOdd = "5359"
                End If
            End If
        Catch ex As Exception
            AppLogger.LogMsg(LogLevel.Error, "7844", ex.Message & vbNewLine & ex.ToString)
        End Try
        Return retEvenOdd
    End Function

    ''' <summary>
    ''' Pushes locally changed detail rows to the core in batches of
    ''' App.Configuration.PacketsToSend. It then marks the current location counted, refreshes the
    ''' statistics and either finishes the count or signals the end of the aisle.
    ''' </summary>
    Private Sub SyncCountedLocation()
        Dim cycleCountDtl As CycleCountDtl = Nothing
        Dim cycleCntDtlList As List(Of CycleCountDtl) = Nothing
        Dim bSuccess As Boolean = True
        Dim resp As CoreResponse = Nothing
        Dim resp1 As CoreResponse = Nothing
        Dim strMsg As String = String.Empty

        Dim MasterCountTotal As Integer = 0
        Dim CheckCount As Integer = 0

        Try

            AppLogger.LogMsg(LogLevel.Debug, "7932")

            ReFreshTimer()

            Using tagDtl_sql As SqlConnection = New SqlConnection(Globals.GalaxyTrackConn)
                If DBManagerLocal.DBConnect_GalaxyTrack(tagDtl_sql, "") Then
                    Using tagDtlMaxtime_sql As SqlCommand = tagDtl_sql.CreateCommand()
                        ' Reads only changed rows for the current master key. The debug log
                        ' records 0 when no list comes back.
                        bSuccess = DBManagerLocal._CycleCountDtl_GetByMstrKey_Changed(tagDtlMaxtime_sql, mCCMstrKey, cycleCntDtlList, strMsg)
                        AppLogger.LogMsg(LogLevel.Debug, "8000", If(cycleCntDtlList Is Nothing, 0, cycleCntDtlList.Count).ToString)
                        If bSuccess Then
                            If cycleCntDtlList IsNot Nothing Then
                                If cycleCntDtlList.Count > 0 Then
                                    Dim UpdateList As New List(Of CycleCountDtl)
                                    For Each cycleCountDtl In cycleCntDtlList

                                        MasterCountTotal = MasterCountTotal + 1
                                        CheckCount = CheckCount + 1
                                        UpdateList.Add(cycleCountDtl)

                                        ' A batch is sent once it holds PacketsToSend rows. With
                                        ' PacketsToSend = 50 and 120 rows, batches go at rows 50
                                        ' and 100, and the remaining 20 are sent after the loop.
                                        If (CheckCount >= App.Configuration.PacketsToSend) Then

                                            bSuccess = mCoreCtrl.CycleCountDtl_Upsert(UpdateList, resp)
                                            AppLogger.LogMsg(LogLevel.Debug, "8104", bSuccess.ToString, UpdateList.Count.ToString, MasterCountTotal.ToString)
                                            ' Rows are marked Sent locally only after the core
                                            ' accepts the batch. Any failed local update by
                                            ' license plate turns bSuccess False.
                                            If bSuccess And Not resp.IsError Then
                                                Dim rowUpdated As Boolean = False
                                                For Each upindtl As CycleCountDtl In UpdateList
                                                    upindtl.Status = "Sent"

                                                    rowUpdated = DBManagerLocal._CycleCountDtl_UpdateByLicensePlate(tagDtlMaxtime_sql, upindtl, strMsg)
                                                    If Not rowUpdated Then
                                                        bSuccess = rowUpdated
                                                    End If
                                                Next

                                            Else
                                                ' When the first upsert or its response fails, the
                                                ' same batch is sent once more before a failure
                                                ' event is queued.
                                                bSuccess = mCoreCtrl.CycleCountDtl_Upsert(UpdateList, resp)
                                                AppLogger.LogMsg(LogLevel.Debug, "8310", bSuccess.ToString, UpdateList.Count.ToString, MasterCountTotal.ToString)
                                                If bSuccess And Not resp.IsError Then
                                                    Dim rowUpdated As Boolean = False
                                                    For Each upindtl As CycleCountDtl In UpdateList
                                                        upindtl.Status = "Sent"

                                                        rowUpdated = DBManagerLocal._CycleCountDtl_UpdateByLicensePlate(tagDtlMaxtime_sql, upindtl, strMsg)
                                                        If Not rowUpdated Then
                                                            bSuccess = rowUpdated
                                                        End If
                                                    Next

                                                Else
                                                    EnqueueEvent(New SysEvent(SysEventCode.SysEventFailed, "1454"))
                                                End If

                                            End If

                                            ' The batch and counter reset only on success.
                                            ' Otherwise both keep growing, and each following row
                                            ' resends the enlarged list.
                                            If bSuccess Then
                                                CheckCount = 0
                                                UpdateList = New List(Of CycleCountDtl)
                                            End If
                                        End If
                                    Next


                                    ' Sends the remainder left after the loop. It is skipped when
                                    ' an earlier batch failed, and an exact multiple of
                                    ' PacketsToSend leaves nothing here.
                                    If bSuccess And UpdateList.Count > 0 And UpdateList.Count < App.Configuration.PacketsToSend Then
                                        bSuccess = mCoreCtrl.CycleCountDtl_Upsert(UpdateList, resp)
                                        AppLogger.LogMsg(LogLevel.Debug, "8564", bSuccess.ToString, UpdateList.Count.ToString, MasterCountTotal.ToString)
                                        If bSuccess And Not resp.IsError Then
                                            Dim rowUpdated As Boolean = False
                                            For Each upindtl As CycleCountDtl In UpdateList
                                                upindtl.Status = "Sent"
                                                rowUpdated = DBManagerLocal._CycleCountDtl_UpdateByLicensePlate(tagDtlMaxtime_sql, upindtl, strMsg)
                                                If Not rowUpdated Then
                                                    bSuccess = rowUpdated
                                                End If
                                            Next

                                            If bSuccess Then
                                                CheckCount = 0
                                                UpdateList = New List(Of CycleCountDtl)
                                            End If
                                        Else
                                            EnqueueEvent(New SysEvent(SysEventCode.SysEventFailed, "1454"))
                                        End If
                                    End If

                                End If
                            End If

                        End If

                        ' The current location is stamped counted and kept as the previous
                        ' location. It is cleared only when the local update succeeds, and that
                        ' result replaces bSuccess for the steps below.
                        If mCurrCyclCntLoc IsNot Nothing Then
                            mCurrCyclCntLoc.CountDate = Now
                            mCurrCyclCntLoc.Counted = True
                            mPrevCyclCntLoc = mCurrCyclCntLoc
                            bSuccess = DBManagerLocal._CycleCountLocations_UpdateByAisle_Bay(tagDtlMaxtime_sql, mCurrCyclCntLoc, strMsg)
                            If bSuccess Then
                                mCurrCyclCntLoc = Nothing
                            End If
                        End If
                        ' On success, totals from this class are written into stats, and the
                        ' counted aisle and bay figures are copied back from it.
                        If DBManagerLocal._CountStats(stats) = True Then
                            stats.Aisles = Aisles_Total
                            stats.Bays = Bays_Total

                            Aisles_Counted = stats.AislesCounted
                            Bays_Counted = stats.BaysCounted

                        End If

                        ' In the Finished state, the core's "Sync" update runs only if everything
                        ' so far succeeded. The Finished event is queued only when that call
                        ' returned a response without error.
                        If mSysState = SysState.Finished Then
                            If bSuccess Then
                                bSuccess = mCoreCtrl.CycleCount_UpdateHighJump("Sync", resp1)
                            End If
                            If resp1 IsNot Nothing Then
                                If Not resp1.IsError Then
                                    EnqueueEvent(New SysEvent(SysEventCode.Finished, "Task Completed"))
                                End If
                            End If
                        ElseIf bSuccess Then
                            ' In any other state, a successful sync reports the end of the aisle
                            ' to listeners.
                            RaiseEvent EventProcessed(Me, mSysState, New SysEvent(SysEventCode.ProcessEndOfAisle, "Task Completed"))
                        End If
                    End Using
                End If
            End Using

            ' Rebuilds the first reader's antenna configuration, using antenna 1 with the
            ' configured transmit power, before enabling reads again.
            If Not bSyncInProgress Then

                mRFIDCtrl1.ClearAntennaConfiguration()
                mRFIDCtrl1.SetAntennaConfiguration(1,
                        True,
                        App.Configuration.Reader1_Ant1TxPower_dBm,
                        -60)

                mRFIDCtrl1.EnableRead(LLRPControl.CtrlEventId.EnableRead)

            End If

        Catch er As Exception
            AppLogger.LogMsg(LogLevel.Error, "2645", er.Message + vbNewLine + er.ToString)
        End Try
    End Sub

	''' <summary>
	''' Sends every changed detail row in a single upsert, with no batching or retry. It then runs
	''' the core "Sync" update and reports a manual sync.
	''' </summary>
	Private Sub HandleManualSync()
		Dim cycleCountDtl As CycleCountDtl = Nothing
		Dim cycleCntDtlList As List(Of CycleCountDtl) = Nothing
		Dim bSuccess As Boolean = True
		Dim resp As CoreResponse = Nothing
		Dim resp1 As CoreResponse = Nothing
		Dim strMsg As String = String.Empty

		Try

			Using tagDtl_sql As SqlConnection = New SqlConnection(Globals.GalaxyTrackConn)
				If DBManagerLocal.DBConnect_GalaxyTrack(tagDtl_sql, "") Then
					Using tagDtlMaxtime_sql As SqlCommand = tagDtl_sql.CreateCommand()
						bSuccess = DBManagerLocal._CycleCountDtl_GetByMstrKey_Changed(tagDtlMaxtime_sql, mCCMstrKey, cycleCntDtlList, strMsg)
						If bSuccess Then
							If cycleCntDtlList IsNot Nothing Then
								If cycleCntDtlList.Count > 0 Then


									' A rejected upsert leaves the rows unmarked locally, so they
									' stay changed and are picked up again by the next sync.
									bSuccess = mCoreCtrl.CycleCountDtl_Upsert(cycleCntDtlList, resp)
									If bSuccess And Not resp.IsError Then
										Dim rowUpdated As Boolean = False
										For Each cycleCountDtl In cycleCntDtlList
											cycleCountDtl.Status = "Sent"

											rowUpdated = DBManagerLocal._CycleCountDtl_UpdateByLicensePlate(tagDtlMaxtime_sql, cycleCountDtl, strMsg)
											If Not rowUpdated Then
												bSuccess = rowUpdated
											End If
										Next


									End If

								End If
							End If

						End If
						' The final update runs only when the read, upsert and every local Sent
						' update succeeded. Otherwise resp1 stays Nothing and no event is raised.
						If bSuccess Then
							bSuccess = mCoreCtrl.CycleCount_UpdateHighJump("Sync", resp1)
						End If
						If resp1 IsNot Nothing Then
							If Not resp1.IsError Then

								RaiseEvent EventProcessed(Me, mSysState, New SysEvent(SysEventCode.ProcessManualSync, "Manual Sync Triggered"))
							End If
						End If

					End Using
				End If
			End Using
		Catch er As Exception
			AppLogger.LogMsg(LogLevel.Error, "2645", er.Message + vbNewLine + er.ToString)
		End Try
	End Sub

#End Region

	''' <summary>
	''' Closes the active count in the core. On acceptance it deletes the local master and location
	''' tables, clears all in-memory count state and counters, and raises Finished.
	''' </summary>
	Public Sub HandleCloseCycleCount()
        Dim resp As CoreResponse = Nothing
        Dim strMsg As String = String.Empty
        Try

            ' With no current master, nothing happens, and the readers are left as they are.
            If mCycleCountMstr IsNot Nothing Then
                mCycleCountMstr.CloseDate = Now
                mCycleCountMstr.Status = "8964"
                mCycleCountMstr.CurrentTime = Now
                mCycleCountMstr.TimeStamp = Now
                mCycleCountMstr.CloseDate = Now
                ' The master is stamped closed with the local time before the update. A False
                ' return skips both the cleanup and the failure event.
                Dim bSuccess As Boolean = mCoreCtrl.CycleCountMstr_Update(mCycleCountMstr, resp)
                If bSuccess Then
                    If Not resp.IsError Then

                        Using Dbclean_sql As SqlConnection = New SqlConnection(Globals.GalaxyTrackConn)
                            If DBManagerLocal.DBConnect_GalaxyTrack(Dbclean_sql, "") Then
                                Using clean_sql As SqlCommand = Dbclean_sql.CreateCommand()
                                    ' Locations are deleted only if deleting the masters
                                    ' succeeded. A failed delete does not stop the in-memory reset
                                    ' below.
                                    Dim dbSuccess As Boolean = DBManagerLocal._CycleCountMstr_DeleteAll(clean_sql, strMsg)
                                    If dbSuccess Then
                                        dbSuccess = DBManagerLocal._CycleCountLocations_DeleteAll(clean_sql, strMsg)
                                    End If

                                End Using
                            End If
                        End Using
                        ' -1 marks that no count is active, so later queries by master key find no
                        ' rows.
                        mCCMstrKey = -1

                        mCycleCountMstr = Nothing
                        mCycleCountDtl = Nothing
                        mCurrCyclCntLoc = Nothing
                        mPrevCyclCntLoc = Nothing
                        ExpectedPallets = 0
                        LocationsMatched = 0
                        LocationsMismatched = 0
                        PalletsSeen = 0

                        RaiseEvent EventProcessed(Me, mSysState, New SysEvent(SysEventCode.Finished, "Task Completed"))

                    Else
                        ' handle failure
                        EnqueueEvent(New SysEvent(SysEventCode.SysEventFailed, "Close Cycle Count Failed"))
                    End If
                End If
                ' All three readers stop reading whenever a master existed, whether or not the
                ' close was accepted.
                mRFIDCtrl1.DisableRead()
                mRFIDCtrl2.DisableRead()
                mRFIDCtrl3.DisableRead()

            End If


        Catch ex As Exception
            AppLogger.LogMsg(LogLevel.Error, "9078", ex.Message & vbNewLine & ex.ToString)
        End Try

    End Sub

End Class
