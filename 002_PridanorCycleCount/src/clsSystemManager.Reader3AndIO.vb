' Connects the third RFID reader and turns its reads and the IO inputs into work for the system
' manager. Setup builds an LLRP controller from configuration and hooks its callbacks. Each
' callback records the new state and enqueues a SysEventCode, and the Handle_ methods then raise
' the public events. Tag reads are filtered through the pallet tag manager and decoded as license
' plates. A read is queued as a cycle-count upsert only if its antenna is enabled and, when
' sensors are in use, product is present; it carries a physical location letter. Sensor inputs,
' where a state of 0 means present, update ProductPresent and the per-index flags.
Imports System.Threading
Imports RenleTro
Imports RenleTro.Logger
Imports RenleTro.MicroIO
Imports RenleTro.RFID.EPCglobal.Impinj
Imports RenleTro.GalaxyTrack.Pridanor.Core
Imports GalaxyTrack.Pridanor.TagStructure


Partial Public Class clsSystemManager
	Inherits RenleTro.Threading.ThreadManager


#Region "Private Members"

	''' <summary>
	''' Per-input product flags for sensor indexes 0 to 9, set by OnMicroIOInputChanged to True when
	''' the input state is 0.
	''' </summary>
	Private mProductPresent0 As Boolean
	Private mProductPresent1 As Boolean
	Private mProductPresent2 As Boolean
	Private mProductPresent3 As Boolean
	Private mProductPresent4 As Boolean
	Private mProductPresent5 As Boolean
	Private mProductPresent6 As Boolean
	Private mProductPresent7 As Boolean
	Private mProductPresent8 As Boolean
	Private mProductPresent9 As Boolean

#End Region

#Region "Protected Members"


	' RFID Reader Control - Reader 1


	' RFID Reader Control - Reader 2


	' RFID Reader Control - Reader 3




#End Region

#Region "Public Events"

	''' <summary>
	''' ProductPresentChanged is raised from ProdPresent_PresentChanged; the reader events are
	''' raised by the Handle_ methods below.
	''' </summary>
	Public Event ProductPresentChanged As SysMgr_ProductPresentDelegate
	Public Event RFID3_ConnectionStatusChanged As SysMgr_RFID3_ConnectionStatusChangedDelegate
	Public Event RFID3_StatusChange As SysMgr_RFID3_StatusChangeDelegate

#End Region

#Region "RFID Reader Control - Reader 3"

	'###################### RFID Reader Control - Reader 3 #######################################################################
	Private Sub Setup_mRFIDCtrl3()

		' With virtual RFID enabled no controller is created, and the connection and tag handlers
		' below return at once in that mode.
		If Not App.Configuration.VirtualRFID_Enabled Then

			Try


				mRFIDCtrl3 = New LLRPControl(App.Configuration.Impinj_Reader_Address3)

				Dim mode As New LLRPControl.RFIDMode
				With mode
					' Configuration labels map to reader modes; any label not matched here falls
					' back to AutoSet.
					Select Case App.Configuration.Reader3_RFID_ReaderMode

						Case "Max Throughput"
							.ReaderMode = LLRPControl.RFIDMode.RFIDModeIdentifier.MaxThroughput

						Case "Hybrid Mode"
							.ReaderMode = LLRPControl.RFIDMode.RFIDModeIdentifier.HybridMode

						Case "Dense Reader M4"
							.ReaderMode = LLRPControl.RFIDMode.RFIDModeIdentifier.DenseReader_M4

						Case "Dense Reader M8"
							.ReaderMode = LLRPControl.RFIDMode.RFIDModeIdentifier.DenseReader_M8

						Case "Max Miller"
							.ReaderMode = LLRPControl.RFIDMode.RFIDModeIdentifier.MaxMiller

						Case "Auto Set"
							.ReaderMode = LLRPControl.RFIDMode.RFIDModeIdentifier.AutoSet

						Case "AutoSet_Statid"
							.ReaderMode = LLRPControl.RFIDMode.RFIDModeIdentifier.AutoSet_Statid

						Case "Auto Set Static Fast"
							.ReaderMode = LLRPControl.RFIDMode.RFIDModeIdentifier.AutoSet_Static_Fast

						Case "AutoSet_Static_DRM"
							.ReaderMode = LLRPControl.RFIDMode.RFIDModeIdentifier.AutoSet_Static_DRM

						Case Else
							.ReaderMode = LLRPControl.RFIDMode.RFIDModeIdentifier.AutoSet

					End Select

					' Any search mode label not matched here falls back to Single_Target.
					Select Case App.Configuration.Reader3_RFID_SearchMode
						Case "Reader_Selected"
							.SearchMode = LLRPControl.RFIDMode.RFIDSearchMode.Reader_Selected

						Case "Single_Target"
							.SearchMode = LLRPControl.RFIDMode.RFIDSearchMode.Single_Target

						Case "Dual_Target"
							.SearchMode = LLRPControl.RFIDMode.RFIDSearchMode.Dual_Target

						Case "Single Target with Suppression"
							.SearchMode = LLRPControl.RFIDMode.RFIDSearchMode.Single_Target_With_Suppression

						Case Else
							.SearchMode = LLRPControl.RFIDMode.RFIDSearchMode.Single_Target

					End Select

					' Any session label not matched here, such as "S4", falls back to Session1.
					Select Case App.Configuration.Reader3_RFID_Session
						Case "S0"
							.Session = LLRPControl.RFIDMode.RFIDSession.Session0

						Case "S1"
							.Session = LLRPControl.RFIDMode.RFIDSession.Session1

						Case "S2"
							.Session = LLRPControl.RFIDMode.RFIDSession.Session2

						Case "S3"
							.Session = LLRPControl.RFIDMode.RFIDSession.Session3

						Case Else
							.Session = LLRPControl.RFIDMode.RFIDSession.Session1

					End Select
				End With


				' set this immediately so that the constructor does not have to run before hooking up the event
				mRFIDCtrl3.SetRFIDConfig(mode.ReaderMode, mode.Session, mode.SearchMode)

				' Handlers are attached before Start so that connection, status and tag events
				' raised once the reader thread runs reach this class.
				AddHandler mRFIDCtrl3.ConnectionStatusChanged, AddressOf mRFIDCtrl3_ConnectionStatusChanged
				AddHandler mRFIDCtrl3.StatusChange, AddressOf mRFIDCtrl3_StatusChange
				AddHandler mRFIDCtrl3.TagsObserved, AddressOf Handle_mRFIDCtrl3ReadersTagsObserved

				' THIS ALSO INITIALIZES AND STARTS THE THREAD.
				mRFIDCtrl3.Start()

				' One-shot timer: it fires once after 45000 ms (45 s) and never repeats because
				' the period is Infinite. A connect reported before then stops it in
				' Handle_mRFIDCtrl3ReaderConnectionStatusChanged.
				mReaderStartupTimer3 = New System.Threading.Timer(cb_ReaderStartupExpire3, Nothing, 45000, Timeout.Infinite)

			Catch ex As Exception
				' Any setup failure is logged and swallowed, so the manager keeps running without
				' a started reader 3.
				AppLogger.LogMsg(LogLevel.ERR, "Reader3: Unhandled exception in mgr.Setup.", ex.Message + vbCrLf + ex.ToString)

			End Try

		End If

	End Sub


	''' <summary>
	''' Reader callback: it stores the flag and queues the change instead of raising the public
	''' event here.
	''' </summary>
	Private Sub mRFIDCtrl3_ConnectionStatusChanged(isConnected As Boolean)
		mRFIDCtrl3_isConnected = isConnected
		EnqueueEvent(SysEventCode.Reader3_RFIDConnectionStatusChanged, isConnected)
	End Sub

	''' <summary>
	''' Handles the queued connection change. The event raises the current mRFIDCtrl3_isConnected
	''' field, while the branch below uses the queued isConnected value, and the two can differ if
	''' the state changed again meanwhile.
	''' </summary>
	Private Sub Handle_mRFIDCtrl3ReaderConnectionStatusChanged(isConnected As Boolean)
		If App.Configuration.VirtualRFID_Enabled Then Return

		Try

			RaiseEvent SysMgr_RFID3_ConnectionStatusChanged(mRFIDCtrl3_isConnected)
			AppLogger.LogMsg(LogLevel.INFO, "Reader3:Connection Status Changed <-- {0}", mRFIDCtrl3_isConnected.ToString)

			If isConnected Then
				' Disabling the startup timer on connect keeps its callback from setting
				' mReader3CanError.
				mReaderStartupTimer3.Change(Timeout.Infinite, Timeout.Infinite)
				' Remembers that the reader has connected at least once, so a later disconnect is
				' logged as a possible connection loss.
				Handle_mRFIDCtrl3ReaderConnectionStatusChangedWasConnected = True


			Else
				If Handle_mRFIDCtrl3ReaderConnectionStatusChangedWasConnected Then
					AppLogger.LogMsg(LogLevel.INFO, "Reader3: Possible Connection Lost <-- {0}", Handle_mRFIDCtrl3ReaderConnectionStatusChangedWasConnected.ToString)

				End If

			End If

		Catch ex As Exception
			AppLogger.LogMsg(LogLevel.ERR, "Reader3: Unhandled exception in Sys_StateChange.", ex.Message + vbCrLf + ex.ToString)
		End Try

	End Sub

	''' <summary>
	''' Reader status callback: it logs the new state and queues it for
	''' Handle_mRFIDCtrl3ReaderStatusChange.
	''' </summary>
	Private Sub mRFIDCtrl3_StatusChange(sender As LLRPControl, newState As LLRPControl.CtrlState)

		Try
			AppLogger.LogMsg(LogLevel.INFO, "Reader3: Status Changed <-- {0}", newState.ToString)
			EnqueueEvent(SysEventCode.Reader3_RFIDStatusChanged, newState)

		Catch ex As Exception
			AppLogger.LogMsg(LogLevel.ERR, "Reader3: Unhandled exception in Sys_StateChange.", ex.Message + vbCrLf + ex.ToString)
		End Try
	End Sub

	''' <summary>
	''' Raises the public status event with the controller, then stores the state in RFIDCtrlState3.
	''' </summary>
	Protected Sub Handle_mRFIDCtrl3ReaderStatusChange(RFIDReaderCtrlState As LLRPControl.CtrlState)
		Try
			RaiseEvent SysMgr_RFID3_StatusChange(mRFIDCtrl3, RFIDReaderCtrlState)

			Dim ic As Boolean
			ic = mRFIDCtrl3.IsConnected

			RFIDCtrlState3 = RFIDReaderCtrlState

		Catch ex As Exception
			AppLogger.LogMsg(LogLevel.ERR, "Reader3: Unhandled exception in Sys_StateChange.", ex.Message + vbCrLf + ex.ToString)
		End Try

	End Sub

	''' <summary>
	''' Timer callback run on a thread-pool thread once the 45 s grace period ends without a
	''' connect; from then on reader 3 is allowed to report errors.
	''' </summary>
	Private Sub ReaderStartupExpire3(state As Object)
		mReader3CanError = True
		AppLogger.LogMsg(LogLevel.INFO, "Reader3: CanError Set to True")
		EnqueueEvent(SysEventCode.Reader3_StartupTimerExpired, Nothing)
	End Sub

	''' <summary>
	''' Tag batch callback: each reported tag goes through the pallet tag manager, and only those it
	''' reports as New or Better are decoded and possibly queued as CycleCntDetl_Upsert.
	''' </summary>
	Private Sub Handle_mRFIDCtrl3ReadersTagsObserved(sender As Object, e As ArrayList)
		If App.Configuration.VirtualRFID_Enabled Then Return

		Try

			Dim RetStatus As PalletTagManager.TagStatus = PalletTagManager.TagStatus.[New]

			' if software reports a fault... after a status change event from the reader.
			'					then check the state. 
			'						if the reader is connected then..
			'								override setting connected.
			'
			' As this is a workaround for the Iomega reader.	
			If mSysState = SysState.ReaderFault Then
				mRFIDCtrl3_isConnected = mRFIDCtrl3.IsConnected

			End If

			' While mPauseSystem is True, every observed tag is ignored.
			If Not mPauseSystem Then

				Dim lp As LicensePlateTag96

				' An empty batch does nothing.
				If e.Count > 0 Then

					For Each ta As LLRPControl.TagActivity In e

						' RetStatus is overwritten for every tag, so its initial value of New
						' never decides anything.
						RetStatus = mPTagMgr.AddTag(ta.EPCTag.GetHexStringFull, ta.RSSI)

						' A read that the tag manager reports as neither New nor Better produces
						' no upsert.
						If RetStatus = PalletTagManager.TagStatus.[New] Or RetStatus = PalletTagManager.TagStatus.Better Then

							' Check the individual tags here and raise an event as the tag arrives.
							' This might be time sensitive for alarming purposes.

							If ta.Antenna = 1 Or ta.Antenna = 2 Then

								lp = Nothing

								Try
									' Non-product tags fail to convert; the failure is logged at
									' DEBUG and lp stays Nothing, so the tag is skipped.
									lp = LicensePlateTag96.TryConvertTagHexToLicensePlateTag96(ta.EPCTag.GetHexStringFull)
								Catch ex As Exception
									AppLogger.LogMsg(LogLevel.DEBUG, "Not a valid Product Tag: {0}", ex.Message)
								End Try

								If Not lp Is Nothing Then

									AppLogger.LogMsg(LogLevel.DEBUG, "Tag observed: {0},{1},{2}", lp.LicensePlate, ta.Antenna.ToString, ta.RSSI.ToString)

									If App.Configuration.UseSensors Then

										' With sensors, the read passes if either antenna of the
										' pair is enabled with product present. A read on antenna
										' 1 therefore passes when antenna 2 is enabled and its
										' sensor shows product. Both GetProdPresent calls run
										' because And/Or do not short-circuit.
										If (mCurrAntennaMstr.Reader3Ant1Enabled And ProductPresent.GetProdPresent(PresentCode.Reader3_Antenna_1_Sensor)) Or _
														(mCurrAntennaMstr.Reader3Ant2Enabled And ProductPresent.GetProdPresent(PresentCode.Reader3_Antenna_2_Sensor)) Then

											' PhysLocation_Get(3, 1) and (3, 2) give "D".
											Dim newLPD As New LicensePlateData(lp, ta.Antenna, ta.RSSI, PhysLocation_Get(3, ta.Antenna))
											EnqueueSecondaryEvent(SysEventCode.CycleCntDetl_Upsert, newLPD)

										End If


									Else

										' Without sensors, either enabled antenna of the pair is
										' enough.
										If mCurrAntennaMstr.Reader3Ant1Enabled Or mCurrAntennaMstr.Reader3Ant2Enabled Then

											Dim newLPD As New LicensePlateData(lp, ta.Antenna, ta.RSSI, PhysLocation_Get(3, ta.Antenna))
											EnqueueSecondaryEvent(SysEventCode.CycleCntDetl_Upsert, newLPD)

										End If

									End If


								End If

							End If

							' Same flow as antennas 1 and 2, gated on the antenna 3 and 4 flags
							' and sensors.
							If ta.Antenna = 3 Or ta.Antenna = 4 Then

								lp = Nothing

								Try
									lp = LicensePlateTag96.TryConvertTagHexToLicensePlateTag96(ta.EPCTag.GetHexStringFull)
								Catch ex As Exception
									AppLogger.LogMsg(LogLevel.DEBUG, "Not a valid Product Tag: {0}", ex.Message)
								End Try

								If Not lp Is Nothing Then

									AppLogger.LogMsg(LogLevel.DEBUG, "Tag observed: {0},{1},{2}", lp.LicensePlate, ta.Antenna.ToString, ta.RSSI.ToString)
									If App.Configuration.UseSensors Then
										If (mCurrAntennaMstr.Reader3Ant3Enabled And ProductPresent.GetProdPresent(PresentCode.Reader3_Antenna_3_Sensor)) Or _
														(mCurrAntennaMstr.Reader3Ant4Enabled And ProductPresent.GetProdPresent(PresentCode.Reader3_Antenna_4_Sensor)) Then

											' PhysLocation_Get(3, 3) and (3, 4) give "E".
											Dim newLPD As New LicensePlateData(lp, ta.Antenna, ta.RSSI, PhysLocation_Get(3, ta.Antenna))
											EnqueueSecondaryEvent(SysEventCode.CycleCntDetl_Upsert, newLPD)

										End If


									Else

										If mCurrAntennaMstr.Reader3Ant3Enabled Or mCurrAntennaMstr.Reader3Ant4Enabled Then

											Dim newLPD As New LicensePlateData(lp, ta.Antenna, ta.RSSI, PhysLocation_Get(3, ta.Antenna))
											EnqueueSecondaryEvent(SysEventCode.CycleCntDetl_Upsert, newLPD)

										End If

									End If

								End If

							End If

						End If


					Next

				End If

			End If

		Catch ex As Exception
			AppLogger.LogMsg(LogLevel.ERR, "Reader 3: Unhandled exception in Device_TagsObserved.", ex.Message + vbCrLf + ex.ToString)
		End Try

	End Sub

	''' <summary>
	''' Maps a reader and antenna pair to a location letter. Reader numbers outside 1 to 3 and
	''' unlisted pairs return "Index not defined"; reader 1 antennas 1 and 2 (11, 12) are examples.
	''' </summary>
	Private Function PhysLocation_Get(ByVal aReaderNum As Integer, ByVal aAntennaNum As Integer) As String

		Dim result As String = "Index not defined"

		Try

			If aReaderNum > 0 And aReaderNum < 4 Then

				' Packs the reader and antenna into one key: reader 3, antenna 2 gives 3 * 10 + 2
				' = 32, which maps to level "D". Antenna 0 on reader 3 gives 30, which falls to "Index
				' not defined".
				Dim searchIndex As Integer = (aReaderNum * 10) + aAntennaNum

				Select Case searchIndex

					' Only reader 1's antennas 3 and 4 (13, 14) give "A"; reader 2 splits into "B"
					' for antennas 1 and 2 and "C" for antennas 3 and 4.
					Case 13, 14
						result = "A"

					Case 21, 22
						result = "B"

					Case 23, 24
						result = "C"

					Case 31, 32
						result = "D"

					Case 33, 34
						result = "E"

					Case Else
						result = "Index not defined"

				End Select

			End If

		Catch ex As Exception
			result = "Index not defined"
			AppLogger.LogMsg(LogLevel.ERR, "Unhandled exception in UDF_PhysLocation_Get.", ex.Message + vbCrLf + ex.ToString)
		End Try

		Return result

	End Function

	''' <summary>
	''' Forwards a sensor change as ProdPresentSensorState; CShort throws OverflowException for an
	''' Input outside the Short range, and nothing here catches it.
	''' </summary>
	Public Sub ProdPresent_PresentChanged(sender As Object, Input As Integer, IsPresent As Boolean)

		Dim InputPresentChangeEventArgs As New ProdPresentSensorState(CShort(Input), IsPresent)

		RaiseEvent ProductPresentChanged(Me, InputPresentChangeEventArgs)

	End Sub
#End Region

#Region "IO Control Events"

	''' <summary>
	''' Stores the IO connection flag and queues the change.
	''' </summary>
	Private Sub IO_ConnectionStatusChanged(sender As Object, e As Boolean)

		mIOCtrl_isConnected = e
		EnqueueEvent(SysEventCode.IOStatusChanged, e)

	End Sub

	Private Sub IO_InputChanged(sender As Object, e As InputChange)
		' Input 0 in the Init state takes no action; the system stays in Init until a reader
		' connects.
		If e.Index = 0 Then
			Select Case mSysState

				Case SysState.Init
					'Stay in INIT State until a reader is connected.

			End Select

		End If

		' Subscribers are notified directly on the IO callback, and the same change is then also
		' queued as SysEventCode.InputChanged.
		RaiseEvent InputChanged(Me, e)

		EnqueueEvent(SysEventCode.InputChanged, e)

	End Sub

#End Region

#Region "Set Activity"

	''' <summary>
	''' Only logs the current system state.
	''' </summary>
	Private Sub Set_Activity()

		Try
			AppLogger.LogMsg(LogLevel.INFO, "Setting Activity to {0} due to IO Event.", mSysState.ToString)
		Catch ex As Exception
			AppLogger.LogMsg(LogLevel.ERR, "Unhandled exception in Set_Activity.", "clsSystemManager", ex.Message + vbCrLf + ex.ToString)
		End Try

	End Sub

#End Region


	''' <summary>
	''' Sensor inputs are active-low: state 0 means product present and any other value means
	''' absent. In virtual RFID mode sensor input is ignored entirely.
	''' </summary>
	Private Sub OnMicroIOInputChanged(aSensorIndex As Byte, aState As Byte)
		If App.Configuration.VirtualRFID_Enabled Then Return

		Try
			' ProductPresent is updated for every index, while the per-index fields below cover
			' indexes 0 to 9 only.
			ProductPresent.SetTempProdPresent(aSensorIndex, aState = 0)
			' For example, sensor 3 with state 0 sets mProductPresent3 True, and state 1 sets it
			' False.
			Select Case aSensorIndex
				Case 0
					If aState = 0 Then
						mProductPresent0 = True
					Else
						mProductPresent0 = False
					End If

				Case 1
					If aState = 0 Then
						mProductPresent1 = True
					Else
						mProductPresent1 = False
					End If

				Case 2
					If aState = 0 Then
						mProductPresent2 = True
					Else
						mProductPresent2 = False
					End If

				Case 3
					If aState = 0 Then
						mProductPresent3 = True
					Else
						mProductPresent3 = False
					End If

				Case 4
					If aState = 0 Then
						mProductPresent4 = True
					Else
						mProductPresent4 = False
					End If

				Case 5
					If aState = 0 Then
						mProductPresent5 = True
					Else
						mProductPresent5 = False
					End If

				Case 6
					If aState = 0 Then
						mProductPresent6 = True
					Else
						mProductPresent6 = False
					End If

				Case 7
					If aState = 0 Then
						mProductPresent7 = True
					Else
						mProductPresent7 = False
					End If

				Case 8
					If aState = 0 Then
						mProductPresent8 = True
					Else
						mProductPresent8 = False
					End If

				Case 9
					If aState = 0 Then
						mProductPresent9 = True
					Else
						mProductPresent9 = False
					End If

			End Select

		Catch ex As Exception
			AppLogger.LogMsg(LogLevel.ERR, "Unhandled exception in ProdPresent_ProductPresentSensor.", "clsSystemManager", ex.Message + vbCrLf + ex.ToString)
		End Try

	End Sub

End Class
