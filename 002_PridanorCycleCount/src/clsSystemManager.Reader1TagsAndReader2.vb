Imports RenleTro.GalaxyTrack.Pridanor
Imports RenleTro.GalaxyTrack.Pridanor.Component
Imports RenleTro.GalaxyTrack.Pridanor.Core
Imports RenleTro.GalaxyTrack.Pridanor.Database
Imports GalaxyTrack.Pridanor.TagStructure
Imports RenleTro.RFID.EPCglobal
Imports RenleTro.RFID.Impinj
Imports RenleTro.Logger
Imports RenleTro.GalaxyTrack
Imports Westwind.Utilities
Partial Public Class clsSystemManager
    Inherits RenleTro.Threading.ThreadManager

#Region "Protected Variables"

    'The Device that will handle the RFID from Reader 2. This will be the UMC or the UMD.

    'The callback for the startup timer of the UMC or UMD.
    'local var only used in the Handle_mRFIDCtrl2ReaderConnectionStatusChanged() to track if we had
    'established a connection at least once for this instance of the class.

#End Region

#Region "Protected Variables"
    'Current Antenna Master
#End Region
#Region "Public Events"

    Public Event sysMgr_RFIDStatusChanged2 As SysMgr_RFID2_StatusChangeDelegate

    Public Event sysMgr_RFIDconnectionStatusChanged2 As SysMgr_RFID2_ConnectionStatusChangedDelegate
#End Region

    Private Sub Handle_mRFIDCtrl1TagsObserved(ops As Object, e As ArrayList)
        ' With RFID processing disabled, the call returns before the ReaderFault connection
        ' refresh as well.
        If App.Configuration.DisableSysProcRFID Then Return
        Try
            Dim ptStatus As TagManager.TagStatus = TagManager.TagStatus.New
            Dim palletStatus As PalletTagManager.TagStatus = PalletTagManager.TagStatus.New

            ' In ReaderFault the connected flag is refreshed from the control before the
            ' mPauseSystem check, so it updates even while reads are being ignored.
            If mSysState = clsSystemManager.SysState.ReaderFault Then
                mRFIDCtrl1_isConnected = mRFIDCtrl1.IsConnected
            End If

            If mPauseSystem Then Return


            Dim baytag As BayTag96 = Nothing
            Dim licensePlateTag As LicensePlateTag96 = Nothing
            If e.Count > 0 Then
                For Each ta As LLRPControl.TagActivity In e
                    If ta.Antenna = 1 Then
                        'Retreive the Location Bar Code Info
                        Try
                            baytag = BayTag96.TryConvertTagHexToBayTag96(ta.EPCTag.GetHexStringFull)
                        Catch ex As Exception
                            AppLogger.LogMsg(LogLevel.ApplicationTrace, "ERROR: [Antenna 1] Unable to create bayTag for this read. Should NEVER have happened. Error=[{0}]", New Object() {ex.Message})
                        End Try
                        If baytag IsNot Nothing Then
                            ' Bay tags are tracked by serialized TID, while the current-bay test
                            ' below compares EPC hex.
                            ptStatus = mTagMgr_Loc.AddTag(ta.SerializedTIDString())
                            Dim locationText As String = baytag.Warehouse + "." + baytag.Aisle + "." + baytag.Bay

                            AppLogger.LogMsgUncond(LogLevel.ApplicationTrace, "DisplayBAY [{0}] [{1}]", New Object() {locationText, ptStatus.ToString})
                            ' A bay becomes current only when the TID manager reports New and the
                            ' EPC differs from the current one. Re-reads of the current bay, or a
                            ' New TID carrying the same EPC, leave previous and current unchanged.
                            If ptStatus = TagManager.TagStatus.New AndAlso mCurrBayTagEPC <> ta.EPCTag.GetHexStringFull Then
                                ' Order matters: previous must take the old current before it is
                                ' overwritten, for both the tag and its EPC.
                                mPrevBayTag = mCurrBayTag
                                mCurrBayTag = baytag
                                mPrevBayTagEPC = mCurrBayTagEPC
                                mCurrBayTagEPC = ta.EPCTag.GetHexStringFull

                                ' Every SysEvent still waiting in this queue is discarded before
                                ' LocationRead is raised, so events queued while the previous bay
                                ' was current are dropped, not processed.
                                mqPriorityEvents.Clear()
                                EnqueueEvent(New SysEvent(SysEventCode.LocationRead, baytag))
                            End If
                        End If
                    End If
                    If ta.Antenna = 3 Or ta.Antenna = 4 Then

                        ' Only New or Better statuses go on to decoding; any other status drops
                        ' the read here.
                        palletStatus = mPTagMgr.AddTag(ta.EPCTag.GetHexStringFull, ta.RSSI)
                        If palletStatus = PalletTagManager.TagStatus.New Or palletStatus = PalletTagManager.TagStatus.Better Then

                            'Process the Pallet
                            Try
                                licensePlateTag = LicensePlateTag96.TryConvertTagHexToLicensePlateTag96(ta.EPCTag.GetHexStringFull)
                            Catch ex As Exception
                                AppLogger.LogMsg(LogLevel.ApplicationTrace, "ERROR: [Antenna 3/4] Unable to create LicensePlateTag for this read. Should NEVER have happened. Error=[{0}]", New Object() {ex.Message})
                            End Try


                            ' A tag that decodes with an empty license plate is neither logged nor
                            ' upserted.
                            If licensePlateTag IsNot Nothing AndAlso Not String.IsNullOrEmpty(licensePlateTag.LicensePlate) Then
                                AppLogger.LogMsg(LogLevel.ApplicationTrace, "DisplayPALLET [{0}] [{1}] [{2}] [{3}]", New Object() {licensePlateTag.LicensePlate, ta.Antenna.ToString, ta.RSSI.ToString, palletStatus.ToString})

                                ' ProductPresent slots 0 and 1 belong to reader 1 antennas 3 and
                                ' 4; reader 2 uses slots 2 to 5. The sensor test covers the
                                ' antenna pair, so a read from either antenna is upserted when
                                ' either enabled antenna has its sensor set. VB And and Or
                                ' evaluate both sides, so both slots are read every time.
                                If App.Configuration.UseSensors Then
                                    '2. Sensors are installed: only upsert the reads of the antennas whose product present sensor is set.
                                    If (mCurrAntennaMstr.Reader1Ant3Enabled And ProductPresent(0)) Or (mCurrAntennaMstr.Reader1Ant4Enabled And ProductPresent(1)) Then
                                        'Upsert the reads
                                        Dim reads As LicensePlateData = New LicensePlateData(licensePlateTag, ta.Antenna, CInt(ta.RSSI), PhysLocation_Get(1, ta.Antenna))
                                        ' CInt rounds a fractional RSSI to the nearest integer
                                        ' with halves going to even, e.g. -62.5 becomes -62 and
                                        ' -63.5 becomes -64.
                                        EnqueueSecondaryEvent(SysEventCode.CycleCntDetl_Upsert, reads)
                                    End If
                                Else
                                    '3. if we do NOT have sensors installed, just upsert the reads.
                                    If mCurrAntennaMstr.Reader1Ant3Enabled Or mCurrAntennaMstr.Reader1Ant4Enabled Then
                                        'Upsert the reads
                                        Dim reads As LicensePlateData = New LicensePlateData(licensePlateTag, ta.Antenna, CInt(ta.RSSI), PhysLocation_Get(1, ta.Antenna))
                                        EnqueueSecondaryEvent(SysEventCode.CycleCntDetl_Upsert, reads)
                                    End If
                                End If
                            End If
                        End If

                    End If
                Next
            End If
        Catch ex As Exception
            ' An exception that escapes the inner handlers ends processing of the rest of this
            ' batch; it is logged and not rethrown.
            AppLogger.LogMsg(LogLevel.ApplicationError, "ERROR: [{0}]", New Object() {ex.Message + vbCrLf + ex.ToString})
        End Try
    End Sub

    Private Sub Setup_mRFIDCtrl2()
        If App.Configuration.DisableSysProcRFID Then Return

        Try
            ' Each call builds a new control for Impinj_Reader_Address2, and the handlers below
            ' attach to that instance only.
            mRFIDCtrl2 = New LLRPControl(App.Configuration.Impinj_Reader_Address2)

            Dim ReaderMode2 As LLRPControl.RFIDMode = New LLRPControl.RFIDMode()


            With ReaderMode2
                '***********************************************************************
                'Use this to alter the READER MODE used on this READER. (Reader Mode)
                Select Case App.Configuration.Reader2_RFID_ReaderMode
                    ' Unlisted values, including an empty one, fall back to defaults: AutoSet for
                    ' reader mode, Single_Target for search mode and Session1 for session.
                    Case "MaxThroughput" : .ReaderMode = LLRPControl.RFIDMode.RFIDModeIdentifier.MaxThroughput
                    Case "Hybrid" : .ReaderMode = LLRPControl.RFIDMode.RFIDModeIdentifier.HybridMode
                    Case "DenseReader_M4" : .ReaderMode = LLRPControl.RFIDMode.RFIDModeIdentifier.DenseReader_M4
                    Case "DenseReader_M8" : .ReaderMode = LLRPControl.RFIDMode.RFIDModeIdentifier.DenseReader_M8
                    Case "MaxMiller" : .ReaderMode = LLRPControl.RFIDMode.RFIDModeIdentifier.MaxMiller
                    Case "AutoSet" : .ReaderMode = LLRPControl.RFIDMode.RFIDModeIdentifier.AutoSet
                    Case "AutoSet_Statid" : .ReaderMode = LLRPControl.RFIDMode.RFIDModeIdentifier.AutoSet_Statid
                    Case "AutoSet_Static_Fast" : .ReaderMode = LLRPControl.RFIDMode.RFIDModeIdentifier.AutoSet_Static_Fast
                    Case "AutoSet_Static_DRM" : .ReaderMode = LLRPControl.RFIDMode.RFIDModeIdentifier.AutoSet_Static_DRM
                    Case Else : .ReaderMode = LLRPControl.RFIDMode.RFIDModeIdentifier.AutoSet
                End Select
                '***********************************************************************

                '***********************************************************************
                'Use this to alter the SEARCH mode used on this READER.
                Select Case App.Configuration.Reader2_RFID_SearchMode
                    Case "ReaderSelected" : .SearchMode = LLRPControl.RFIDMode.RFIDSearchMode.Reader_Selected
                    Case "SingleTarget" : .SearchMode = LLRPControl.RFIDMode.RFIDSearchMode.Single_Target
                    Case "DualTarget" : .SearchMode = LLRPControl.RFIDMode.RFIDSearchMode.Dual_Target
                    Case "SingleTargetWithSuppression" : .SearchMode = LLRPControl.RFIDMode.RFIDSearchMode.Single_Target_With_Suppression
                    Case Else : .SearchMode = LLRPControl.RFIDMode.RFIDSearchMode.Single_Target
                End Select
                '***********************************************************************


                '***********************************************************************
                'Use this to alter the session used on this READER.
                Select Case App.Configuration.Reader2_RFID_Session
                    Case "Session0" : .Session = LLRPControl.RFIDMode.RFIDSession.Session0
                    Case "Session1" : .Session = LLRPControl.RFIDMode.RFIDSession.Session1
                    Case "Session2" : .Session = LLRPControl.RFIDMode.RFIDSession.Session2
                    Case "Session3" : .Session = LLRPControl.RFIDMode.RFIDSession.Session3
                    Case Else : .Session = LLRPControl.RFIDMode.RFIDSession.Session1
                End Select
                '***********************************************************************

            End With

            ' Mode, session and search mode are applied together before Start.
            mRFIDCtrl2.SetRFIDConfig(ReaderMode2.ReaderMode, ReaderMode2.Session, ReaderMode2.SearchMode)

            AddHandler mRFIDCtrl2.ConnectionStatusChanged, AddressOf mRFIDCtrl2_ConnectionStatusChanged

            AddHandler mRFIDCtrl2.StatusChange, AddressOf mRFIDCtrl2_StatusChange

            AddHandler mRFIDCtrl2.TagsObserved, AddressOf Handle_mRFIDCtrl2ReadersTagsObserved

            ' The mode is set and the handlers are attached before Start, so the first status and
            ' tag events reach this class. The startup timer created next has a 45000 ms due time
            ' and an infinite period, so it fires once, 45 s later, unless Change stops it
            ' first. cb_ReaderStartupExpire2 must already be set: a Nothing callback makes the
            ' Timer constructor throw ArgumentNullException, which the catch below logs after
            ' Start has already run.
            mRFIDCtrl2.Start()

            'begin the startup timer.
            mReaderStartupTimer2 = New System.Threading.Timer(cb_ReaderStartupExpire2, Nothing, 45000, System.Threading.Timeout.Infinite)

        Catch ex As Exception
            AppLogger.LogMsg(LogLevel.ApplicationError, "Failed to Setup RFID Control2. Exception Msg=[{0}].", New Object() {ex.Message + vbCrLf + ex.ToString})
        End Try
    End Sub
#Region "Private Sub Handle_mRFIDCtrl2ReaderConnectionStatusChanged()"
    Private Sub mRFIDCtrl2_ConnectionStatusChanged(isConnected As Boolean)
        ' The flag is stored before EnqueueEvent is called, so whatever handles
        ' Reader2_RFIDConnectionStatusChanged sees the new value.
        mRFIDCtrl2_isConnected = isConnected

        EnqueueEvent(SysEventCode.Reader2_RFIDConnectionStatusChanged, isConnected)
    End Sub

    Private Sub Handle_mRFIDCtrl2ReaderConnectionStatusChanged(isConnected As Boolean)
        If App.Configuration.DisableSysProcRFID Then Return

        Try
            ' The event carries the stored mRFIDCtrl2_isConnected, not the isConnected argument.
            RaiseEvent SysMgr_RFID2_ConnectionStatusChanged(mRFIDCtrl2_isConnected)

            AppLogger.LogMsg(LogLevel.ApplicationTrace, "mRFIDCtrl2_ConnectionStatusChanged() -> isConnected=[{0}].", New Object() {mRFIDCtrl2_isConnected.ToString})

            If isConnected Then
                ' Timeout.Infinite for both due time and period cancels the pending startup
                ' expiry. If setup failed before the timer was created, this call
                ' throws and the catch logs it.
                mReaderStartupTimer2.Change(System.Threading.Timeout.Infinite, System.Threading.Timeout.Infinite)
                ' Set only on connect, so a disconnect before the first connection skips the
                ' branch below.
                Handle_mRFIDCtrl2ReaderConnectionStatusChangedWasConnected = True

            ElseIf Handle_mRFIDCtrl2ReaderConnectionStatusChangedWasConnected = True Then
                Handle_mRFIDCtrl2ReaderConnectionStatusChangedWasConnected = False 'this will keep us from stopping/starting the timer multiple times

                AppLogger.LogMsg(LogLevel.ApplicationTrace, "mRFIDCtrl2_ConnectionStatusChanged() -> mReaderStartupTimer2 (was) Started! value=[{0}].", New Object() {Handle_mRFIDCtrl2ReaderConnectionStatusChangedWasConnected.ToString})
            End If
        Catch ex As Exception
            AppLogger.LogMsg(LogLevel.ApplicationError, "ERROR: [{0}] Exception Msg=[{1}].", New Object() {ex.Message + vbCrLf + ex.ToString})
        End Try
    End Sub
#End Region
#Region "Private Sub mRFIDCtrl_SysMgr_StatusChange()"
    Private Sub mRFIDCtrl2_StatusChange(c As LLRPControl, e As LLRPControl.CtrlState)
        EnqueueEvent(SysEventCode.Reader2_RFIDStatusChanged, e)
    End Sub
#End Region

#Region "Protected Sub Handle_mRFIDCtrl2ReaderStatusChange()"
    Protected Sub Handle_mRFIDCtrl2ReaderStatusChange(ByVal RFIDReaderCtrlState As LLRPControl.CtrlState)
        If App.Configuration.DisableSysProcRFID Then Return
        Try
            ' Listeners are told before the state is recorded or the connection checked, so they
            ' get every state, even while disconnected.
            RaiseEvent SysMgr_RFID2_StatusChange(mRFIDCtrl2, RFIDReaderCtrlState)

            ' Read live from the control rather than from the cached mRFIDCtrl2_isConnected flag.
            Dim RFIDConnectionStatus As Boolean = mRFIDCtrl2.IsConnected
            RFIDCtrlState2 = RFIDReaderCtrlState

            'Is the reader connected?
            If RFIDConnectionStatus Then
                ' Only Set_EM_PUB_CONFIG and Set_EM_PUB_ENABLE produce output; Idle and all other
                ' states do nothing.
                Select Case RFIDReaderCtrlState
                    Case LLRPControl.CtrlState.Idle
                        '(DO NOTHING)

                    Case LLRPControl.CtrlState.Set_EM_PUB_CONFIG, LLRPControl.CtrlState.Set_EM_PUB_ENABLE

                        AppLogger.LogMsg(LogLevel.ApplicationTrace, "mRFIDCtrl2_SysMgr_StatusChange().", New Object() {})
                End Select
            End If
        Catch ex As Exception
            AppLogger.LogMsg(LogLevel.ApplicationError, "ERROR: [{0}] Exception Msg=[{1}].", New Object() {ex.Message + vbCrLf + ex.ToString})
        End Try
    End Sub
#End Region

#Region "Private Sub ReaderStartupExpire2()"
    ''' <summary>
    ''' Runs on a thread-pool thread once the 45 s due time passes; the expiry is handed to
    ''' EnqueueEvent as Reader2_StartupTimerExpired with no payload.
    ''' </summary>
    Private Sub ReaderStartupExpire2(ops As Object)
        mReader2CanError = True

        AppLogger.LogMsg(LogLevel.ApplicationTrace, "mReaderStartupTimer Time has expired.", New Object() {})

        EnqueueEvent(SysEventCode.Reader2_StartupTimerExpired, Nothing)
    End Sub
#End Region

    Private Sub Handle_mRFIDCtrl2ReadersTagsObserved(ops As Object, e As ArrayList)
        If App.Configuration.DisableSysProcRFID Then Return

        Try
            Dim palletStatus As PalletTagManager.TagStatus = PalletTagManager.TagStatus.New

            If mSysState = clsSystemManager.SysState.ReaderFault Then
                mRFIDCtrl2_isConnected = mRFIDCtrl2.IsConnected
            End If

            If mPauseSystem Then Return

            Dim licensePlateTag As LicensePlateTag96 = Nothing
            If e.Count > 0 Then
                For Each taga As LLRPControl.TagActivity In e
                    ' mPTagMgr is Shared and is also fed by reader 1's antennas 3 and 4, keyed by
                    ' the EPC hex, so a pallet already seen on reader 1 may not come back New
                    ' here. The tag is registered before the antenna test, so reads on every
                    ' antenna count toward its status.
                    palletStatus = mPTagMgr.AddTag(taga.EPCTag.GetHexStringFull, taga.RSSI)

                    If palletStatus = PalletTagManager.TagStatus.New Or palletStatus = PalletTagManager.TagStatus.Better Then

                        ' Reader 2 antennas 1 and 2 use ProductPresent slots 2 and 3, and antennas
                        ' 3 and 4 below use slots 4 and 5. Reads on any other antenna are
                        ' registered above but never upserted.
                        If taga.Antenna = 1 Or taga.Antenna = 2 Then

                            'Process the Pallet
                            Try
                                licensePlateTag = LicensePlateTag96.TryConvertTagHexToLicensePlateTag96(taga.EPCTag.GetHexStringFull)
                            Catch ex As Exception
                                AppLogger.LogMsg(LogLevel.ApplicationTrace, "ERROR: [Antenna 1/2] Unable to create LicensePlateTag for this read. Should NEVER have happened. Error=[{0}]", New Object() {ex.Message})
                            End Try

                            If licensePlateTag IsNot Nothing AndAlso Not String.IsNullOrEmpty(licensePlateTag.LicensePlate) Then
                                AppLogger.LogMsg(LogLevel.ApplicationTrace, "DisplayPALLET [{0}] [{1}] [{2}]", New Object() {licensePlateTag.LicensePlate, taga.Antenna.ToString, taga.RSSI.ToString})

                                If App.Configuration.UseSensors Then
                                    '2. Sensors are installed: only upsert the reads of the antennas whose product present sensor is set.
                                    If (mCurrAntennaMstr.Reader2Ant1Enabled And ProductPresent(2)) Or (mCurrAntennaMstr.Reader2Ant2Enabled And ProductPresent(3)) Then
                                        'Upsert the reads
                                        Dim reads As LicensePlateData = New LicensePlateData(licensePlateTag, taga.Antenna, CInt(taga.RSSI), PhysLocation_Get(2, taga.Antenna))
                                        EnqueueSecondaryEvent(SysEventCode.CycleCntDetl_Upsert, reads)
                                    End If
                                Else
                                    '3. if we do NOT have sensors installed, just upsert the reads.
                                    If mCurrAntennaMstr.Reader2Ant1Enabled Or mCurrAntennaMstr.Reader2Ant2Enabled Then
                                        'Upsert the reads
                                        Dim reads As LicensePlateData = New LicensePlateData(licensePlateTag, taga.Antenna, CInt(taga.RSSI), PhysLocation_Get(2, taga.Antenna))
                                        EnqueueSecondaryEvent(SysEventCode.CycleCntDetl_Upsert, reads)
                                    End If
                                End If
                            End If
                        End If

                        ' The same pair rule as for antennas 1 and 2 applies: a read from either
                        ' antenna is upserted when either enabled antenna passes the test.
                        If taga.Antenna = 3 Or taga.Antenna = 4 Then
                            'Process the Pallet
                            Try
                                licensePlateTag = LicensePlateTag96.TryConvertTagHexToLicensePlateTag96(taga.EPCTag.GetHexStringFull)
                            Catch ex As Exception
                                AppLogger.LogMsg(LogLevel.ApplicationTrace, "ERROR: [Antenna 1/2] Unable to create LicensePlateTag for this read. Should NEVER have happened. Error=[{0}]", New Object() {ex.Message})
                            End Try

                            If licensePlateTag IsNot Nothing AndAlso Not String.IsNullOrEmpty(licensePlateTag.LicensePlate) Then
                                AppLogger.LogMsg(LogLevel.ApplicationTrace, "DisplayPALLET [{0}] [{1}] [{2}]", New Object() {licensePlateTag.LicensePlate, taga.Antenna.ToString, taga.RSSI.ToString})

                                If App.Configuration.UseSensors Then
                                    '2. Sensors are installed: only upsert the reads of the antennas whose product present sensor is set.
                                    If (mCurrAntennaMstr.Reader2Ant3Enabled And ProductPresent(4)) Or (mCurrAntennaMstr.Reader2Ant4Enabled And ProductPresent(5)) Then
                                        'Upsert the reads
                                        Dim reads As LicensePlateData = New LicensePlateData(licensePlateTag, taga.Antenna, CInt(taga.RSSI), PhysLocation_Get(2, taga.Antenna))
                                        EnqueueSecondaryEvent(SysEventCode.CycleCntDetl_Upsert, reads)
                                    End If
                                Else
                                    '3. if we do NOT have sensors installed, just upsert the reads.
                                    If mCurrAntennaMstr.Reader2Ant3Enabled Or mCurrAntennaMstr.Reader2Ant4Enabled Then
                                        'Upsert the reads
                                        Dim reads As LicensePlateData = New LicensePlateData(licensePlateTag, taga.Antenna, CInt(taga.RSSI), PhysLocation_Get(2, taga.Antenna))
                                        EnqueueSecondaryEvent(SysEventCode.CycleCntDetl_Upsert, reads)
                                    End If
                                End If
                            End If

                        End If
                    End If
                Next
            End If
        Catch ex As Exception
            AppLogger.LogMsg(LogLevel.ApplicationError, "ERROR: [{0}]", New Object() {ex.Message + vbCrLf + ex.ToString})
        End Try
    End Sub

End Class
