' Keeps a station's connection to the Core Service alive on a background thread, and gives the
' rest of the program blocking wrappers for the service's station operations. Tag observations
' handed to LogObservation wait in a RAM queue. ThreadMain signs the station in and forwards them,
' and it moves them into a TagObservationStore on disk whenever they cannot be delivered; once
' connected it sends the disk backlog first. Every wrapper and the thread share one Proxy, whose
' SyncLock serializes calls, and one Station_AuthToken that AuthenticateStation replaces; a
' NotAuthorized reply triggers one sign-in and one retry. An exception drops the proxy through
' ProxyDisconnected, the thread builds a new one on its next pass, and the wrappers report
' failures as reply objects.
Imports System.ServiceModel
Imports System.Runtime.InteropServices
Imports RenleTro.GalaxyTrack.Pridanor.TagStructure
Imports RenleTro.RFID.EPCglobal
Imports System.IO
Imports RenleTro.Logger
Imports RenleTro.Utility
''' <summary>
''' Use this class to send information to the Core Service Host. 
''' </summary>
Public Class CoreClientControl
	Inherits RenleTro.Threading.ThreadManager
	Const DefaultReconnectTimeMs = 1000
	''' <summary>
	''' Once the thread has taken the connected branch, WaitAny waits up to 15000 ms per pass. Any
	''' signalled handle ends that wait early, and a full timeout triggers a periodic status resend.
	''' </summary>
	Const ConnectedSleepTimeMs = 15000
	''' <summary>
	''' The first wait of ThreadMain, 5000 ms. It is also the retry interval chosen after a
	''' DatabaseError or ServerFault sign-in reply.
	''' </summary>
	Const DefaultDatabaseFaultReconnectTimeMs = 5000
	''' <summary>
	''' Retry interval after a NotAuthorized sign-in reply: 60000 ms, one minute.
	''' </summary>
	Const ReconnectTimeMsNotAuthorized = 60000
	''' <summary>
	''' Retry interval after an InvalidActivationKey reply: 1000 * 60 * 24 = 1,440,000 ms, which is
	''' 24 minutes.
	''' </summary>
	Const ReconnectTimeMsInvalidActivationKey = 1000 * 60 * 24
	''' <summary>
	''' The amount of time the Core Host thread will sleep between connections.
	''' </summary>
	Private slpinterval As Integer
	''' <summary>
	''' Name of the client endpoint configuration that is handed to every CoreClient ThreadMain
	''' builds.
	''' </summary>
	Private EndPointName As String
	''' <summary>
	''' Set only by Restart. While it is Nothing or blank, ThreadMain builds the proxy from the
	''' endpoint configuration alone; otherwise this address is passed as well.
	''' </summary>
	Private RemoteEndPoint As String
	''' <summary>
	''' The current channel, and also the lock that serializes every call on it. ProxyDisconnected
	''' sets it to Nothing, and ThreadMain builds a new one on its next pass.
	''' </summary>
	Private Proxy As CoreClient
	''' <summary>
	''' Created once in Init around a single CoreCallbackHandler. Every proxy built afterwards
	''' reuses it, so service callbacks reach that same handler object across reconnects.
	''' </summary>
	Private IC As System.ServiceModel.InstanceContext
	''' <summary>
	''' The activation key after EncryptString, that is, its UTF-8 bytes in Base64. This is the
	''' value passed to the service's AuthenticateStation on every sign-in.
	''' </summary>
	Private ActivationKeyEncrypted As String
	''' <summary>
	''' The latest sign-in reply. It is Nothing until the first reply and again after a sign-in call
	''' throws. IsAuthenticated and IsConnected depend on it, and ProxyDisconnected leaves it
	''' untouched.
	''' </summary>
	Private AuthRsp As CoreAuthResponse
	''' <summary>
	''' Token from the latest sign-in reply, passed as the first argument of every service call.
	''' ProxyDisconnected clears it.
	''' </summary>
	Private Station_AuthToken As String
	Private StationSerialNumber As String
	''' <summary>
	''' Written by ErrorCheckReply after most calls and by the catch in AuthenticateStation, so it
	''' holds the outcome of whichever of those calls finished last, on any thread.
	''' </summary>
	Private LastError As ErrorCode
	Private LastErrorMsg As String
	''' <summary>
	''' Assigned only when ThreadMain starts, so UpTime counts from thread start.
	''' </summary>
	Private LastConnectedTimestamp As DateTime
	Private AuthenticatedTimestamp As DateTime
	''' <summary>
	''' Written by SetStationStatus on the caller's thread and read by SetCurrentStationStatus on
	''' the service thread. It is created once in the constructor and never replaced, only its
	''' fields change.
	''' </summary>
	Private CurrentStationStatus As StationStatus
	''' <summary>
	''' Check for Restart Signal
	''' </summary>
	Private RestartSignal As System.Threading.ManualResetEvent
	''' <summary>
	''' A background thread signalls when we should authenicate with the Core Service
	''' </summary>
	Private AuthNowSignal As System.Threading.ManualResetEvent
	''' <summary>
	''' The Service Layer can signal the Station State needs to be updated with the Core Service
	''' </summary>
	Private SetStatusNowSignal As System.Threading.ManualResetEvent
	''' <summary>
	''' TagObservationStore is a thread safe class with methods to safely store and release observations 
	'''	to a database on disk. 
	''' </summary>
	Private TagObsStore As TagObservationStore
	''' <summary>
	''' Observations from LogObservation wait here for the service thread. Its IsFull check makes
	''' LogObservation return False instead of enqueuing, and its WaitDequeue handle is one of the
	''' handles that wake ThreadMain.
	''' </summary>
	Private ObservationRAMQueue As BlockingQueue(Of Observation)

	''' <summary>
	''' Upon initialization a subqueue is created on disk to temporarily hold observation data that
	''' could not be immediately sent to the Core Service Host.
	''' </summary>
	Private ForceIntoQueueDir As String
	''' <summary>
	''' Guards AuthRsp, which each sign-in replaces.
	''' </summary>
	Private ReadOnly AuthLock As New Object

	''' <summary>
	''' The restart signal starts set, so the service thread builds the first proxy on its first pass.
	''' </summary>
	Public Sub New(ByVal EndPointName As String, ByVal ActivationKey As String)
		MyBase.New()
		RestartSignal = New System.Threading.ManualResetEvent(True)
		AuthNowSignal = New System.Threading.ManualResetEvent(False)
		SetStatusNowSignal = New System.Threading.ManualResetEvent(False)
		CurrentStationStatus = New StationStatus
		Init(EndPointName, ActivationKey)
	End Sub

	''' <summary>
	''' Prepares what the service thread needs before it starts: the encoded key, the callback
	''' context, the RAM queue and the disk store folder. An exception from creating the directory
	''' or the store reaches the constructor.
	''' </summary>
	Private Sub Init(ByVal pEndPointName As String,
		ByVal pActivationKey As String)

		ActivationKeyEncrypted = EncryptString(pActivationKey)
		EndPointName = pEndPointName

		IC = New System.ServiceModel.InstanceContext(New CoreCallbackHandler)

		' The buffer between LogObservation callers and the service thread, created with the
		' argument 1000.
		ObservationRAMQueue = New BlockingQueue(Of Observation)(1000)

		' Resolves to an absolute path of the form app-data folder, company, product,
		' CoreObservationStore. Observations that cannot be sent are kept here.
		ForceIntoQueueDir = IO.Path.GetFullPath(IO.Path.Combine(GetCommonAppDataPath(), "CoreObservationStore"))

		' CreateDirectory also creates any missing parent folders, so the company and product
		' levels appear on first run as well.
		If Not IO.Directory.Exists(ForceIntoQueueDir) Then IO.Directory.CreateDirectory(ForceIntoQueueDir)

		TagObsStore = New TagObservationStore(ForceIntoQueueDir)


	End Sub
	''' <summary>
	''' Encodes the text as UTF-8 and then as Base64, so "ab" becomes "YWI=". A Nothing argument
	''' makes GetBytes throw; the warning is logged and Nothing is returned, and the caller stores
	''' that as the key.
	''' </summary>
	Private Function EncryptString(pString As String) As String
		Dim EncryptedString As String = Nothing
		Try
			EncryptedString = Convert.ToBase64String(System.Text.Encoding.UTF8.GetBytes(pString))
		Catch ex As Exception
			AppLogger.LogMsg(LogLevel.Warning, "Encryption Exception Message: {0}",
							 ex.Message)
		End Try

		Return EncryptedString
	End Function
	Public Shared Function GetCommonAppDataPath() As String
		' A Static local in a Shared function keeps its value for the life of the process. The
		' folder is resolved on the first call, and every later call from any instance returns the
		' same string.
		Static path As String = Nothing
		If path Is Nothing Then
			' On Linux the common folder (/usr/share) is not writable, so the user's own data folder is used.
			path = System.Environment.GetFolderPath(If(System.Environment.OSVersion.Platform = PlatformID.Unix,
			System.Environment.SpecialFolder.LocalApplicationData, System.Environment.SpecialFolder.CommonApplicationData))
			' Company and product names have characters illegal in file names replaced with "_",
			' and they become two nested folder levels.
			path = IO.Path.Combine(path, Misc.RemoveIllegalCharsInFileName(My.Application.Info.CompanyName, "_"))
			path = IO.Path.Combine(path, Misc.RemoveIllegalCharsInFileName(My.Application.Info.ProductName, "_"))

		End If
		Return path
	End Function
	''' <summary>
	''' Only to be used by the Test Client
	''' </summary>
	Public Sub Restart(ByVal EndPointName As String,
					   ByVal RemoteUri As String,
					   ByVal SerialNumber As String)
		' Only fields change here. The service thread picks them up when it sees RestartSignal: it
		' drops the current proxy and builds a new one with these values.
		Me.EndPointName = EndPointName
		Me.RemoteEndPoint = RemoteUri
		' The serial number takes the place of the activation key and is encoded the same way as
		' in Init.
		Me.ActivationKeyEncrypted = EncryptString(SerialNumber)
		RestartSignal.Set()


	End Sub
	''' <summary>
	''' Returns true when the service is connected to the Core Service.
	''' </summary>
	Public ReadOnly Property IsConnected As Boolean
		Get
			' All three must hold: a proxy exists, its channel is Opened, and the last sign-in
			' reply carried no error. A Nothing proxy short-circuits before State is read.
			Return Me.Proxy IsNot Nothing AndAlso Me.Proxy.State = CommunicationState.Opened AndAlso Me.IsAuthenticated()
		End Get
	End Property
	''' <summary>
	'''  Returns the timespan for how long the service host has been connected.
	''' </summary>
	Public ReadOnly Property UpTime As TimeSpan
		Get
			' LastConnectedTimestamp is set once when ThreadMain starts, so this value keeps
			' growing from that moment across later reconnects.
			Return Date.Now - LastConnectedTimestamp
		End Get
	End Property
	''' <summary>
	''' The last error returned by the Core Service.
	''' </summary>
	Public ReadOnly Property LastErrorCode As ErrorCode
		Get
			Return LastError

		End Get
	End Property
	''' <summary>
	''' The last Error Message returned by the Core Service.
	''' </summary>
	Public ReadOnly Property LastErrorMessage As String
		Get
			Return LastErrorMsg
		End Get
	End Property
	''' <summary>
	''' Implementing the Thread Manager
	''' </summary>
	Public Overrides ReadOnly Property Name As String
		Get
			Return "Core Client Control"
		End Get
	End Property
	''' <summary>
	''' Adds a copy of the observation to the RAM based queue.
	''' Returns True if the observation was added to the queue.
	''' </summary>
	Public Function LogObservation(Obs As Observation) As Boolean

		' When the queue is full nothing is queued and False is returned, so the caller decides
		' what to do with the observation.
		If Not ObservationRAMQueue.IsFull Then
			AppLogger.LogMsg(LogLevel.DebugInfo, "Observation logged in local queue")
			ObservationRAMQueue.Enqueue(Obs.Clone())
			Return True
		End If
		AppLogger.LogMsgUncond(LogLevel.DebugInfo, "Tag Observation Queue contained " + ObservationRAMQueue.Count.ToString())
		Return False

	End Function
	Public Delegate Sub ConnectionStatusChangedDelegate(sender As Object, IsConnected As Boolean)
	''' <summary>
	''' Fired whenever the connection is successfully established or lost.
	''' </summary>
	Public Event ConnectionStatusChanged As ConnectionStatusChangedDelegate

	Public Delegate Sub AuthenticationChangedDelegate(sender As Object, AuthRsp As CoreAuthResponse)
	''' <summary>
	''' Fired whenever an authentication response is received from the Core Service.
	''' </summary>
	Public Event AuthenticationChanged As AuthenticationChangedDelegate
	''' <summary>
	''' Returns True if we successfully logged this activity to the Core Host Service.
	''' </summary>
	Public Function LogDeactivate(obs As Observation, ByRef reply As CoreResponse) As Boolean
		' Sends on the caller's thread and bypasses the queue. The result says whether the service
		' accepted the observation, and LastErrorCode is updated either way.
		Return SendDeactivation(obs, reply)
	End Function
	''' <summary>
	''' Shows the pattern every wrapper below repeats. If connected, the call runs under SyncLock
	''' Proxy; a NotAuthorized reply leads to one sign-in and, if that succeeds, one retry with the
	''' new token. Any exception drops the proxy through ProxyDisconnected, and a Nothing reply
	''' becomes a ServerFault reply, so Reply is never Nothing on return. This wrapper does not
	''' update LastErrorCode.
	''' </summary>
	Public Function GetAntennaMaster(ByVal Aisle As String, ByRef Reply As AntennaMaster) As Boolean
		Reply = Nothing
		Try


			' While disconnected no call is made, and the reply carries NotAuthorized, the same
			' code a rejected token gives, so callers see one code for both cases.
			If IsConnected Then

				SyncLock Proxy
					Reply = Proxy.GetAntennaMaster(Station_AuthToken, Aisle)
					' If the service returns Nothing, reading ErrCode throws inside the Try. The
					' proxy is then dropped, and the Nothing reply is replaced below by a
					' ServerFault reply.
					If Reply.ErrCode = ErrorCode.NotAuthorized AndAlso AuthenticateStation() Then
						Reply = Proxy.GetAntennaMaster(Station_AuthToken, Aisle)
					End If
				End SyncLock
			Else
				Reply = New AntennaMaster(ErrorCode.NotAuthorized, "Core Service Disconnected")
			End If
		Catch ex As Exception
			' ProxyDisconnected sets Proxy to Nothing, so the service thread rebuilds it and signs
			' in again on its next pass, while this call returns at once.
			ProxyDisconnected()
		End Try

		If Reply Is Nothing Then Reply = New AntennaMaster(ErrorCode.ServerFault, "Null Response Received From Core Service")
		Return Not Reply.IsError
	End Function

	''' <summary>
	''' Same call-and-retry flow as GetAntennaMaster, and this wrapper also leaves LastErrorCode
	''' unchanged.
	''' </summary>
	Public Function AisleAntennaConfig_GetAll(ByRef Reply As AisleAntennaConfigListResponse) As Boolean
		Reply = Nothing
		Try


			If IsConnected Then

				SyncLock Proxy
					Reply = Proxy.AisleAntennaConfig_GetAll(Station_AuthToken)
					If Reply.ErrCode = ErrorCode.NotAuthorized AndAlso AuthenticateStation() Then
						Reply = Proxy.AisleAntennaConfig_GetAll(Station_AuthToken)
					End If
				End SyncLock

			Else
				Reply = New AisleAntennaConfigListResponse(ErrorCode.NotAuthorized, "Core Service Disconnected")
			End If
		Catch ex As Exception
			ProxyDisconnected()
		End Try

		If Reply Is Nothing Then Reply = New AisleAntennaConfigListResponse(ErrorCode.ServerFault, "Null Response Received From Core Service")
		Return Not Reply.IsError
	End Function



	''' <summary>
	''' Same flow, but the final reply is recorded through ErrorCheckReply, including a disconnected
	''' or null-response reply.
	''' </summary>
	Public Function AisleAntennaConfig_Update(AntConfig As AisleAntennaConfig, ByRef Reply As CoreResponse) As Boolean
		Reply = Nothing

		Try


			If IsConnected Then

				SyncLock Proxy
					Reply = Proxy.AisleAntennaConfig_Update(Station_AuthToken, AntConfig)
					If Reply.ErrCode = ErrorCode.NotAuthorized AndAlso AuthenticateStation() Then
						Reply = Proxy.AisleAntennaConfig_Update(Station_AuthToken, AntConfig)
					End If
				End SyncLock
			Else
				Reply = New CoreResponse(ErrorCode.NotAuthorized, "Core Service Disconnected")
			End If

		Catch ex As Exception
			ProxyDisconnected()
		End Try

		If Reply Is Nothing Then Reply = New CoreResponse(ErrorCode.ServerFault, "Null Response Received From Core Service")

		' Runs after the null check, so LastErrorCode and LastErrorMessage match the reply the
		' caller receives.
		ErrorCheckReply(Reply)

		Return Not Reply.IsError
	End Function

	''' <summary>
	''' A retry after a new sign-in sends the same AntConfig object a second time.
	''' </summary>
	Public Function AisleAntennaConfig_Insert(AntConfig As AisleAntennaConfig, ByRef Reply As CoreResponse) As Boolean
		Reply = Nothing

		Try

			If IsConnected Then

				SyncLock Proxy
					Reply = Proxy.AisleAntennaConfig_Insert(Station_AuthToken, AntConfig)
					If Reply.ErrCode = ErrorCode.NotAuthorized AndAlso AuthenticateStation() Then
						Reply = Proxy.AisleAntennaConfig_Insert(Station_AuthToken, AntConfig)
					End If
				End SyncLock
			Else
				Reply = New CoreResponse(ErrorCode.NotAuthorized, "Core Service Disconnected")
			End If

		Catch ex As Exception
			ProxyDisconnected()
		End Try
		If Reply Is Nothing Then Reply = New CoreResponse(ErrorCode.ServerFault, "Null Response Received From Core Service")
		ErrorCheckReply(Reply)
		Return Not Reply.IsError
	End Function

	''' <summary>
	''' Deletes by aisle. The flow matches the Update wrapper, including the single retry.
	''' </summary>
	Public Function AisleAntennaConfig_Delete(ByVal Aisle As String, ByRef Reply As CoreResponse) As Boolean
		Reply = Nothing
		Try

			If IsConnected Then

				SyncLock Proxy
					Reply = Proxy.AisleAntennaConfig_Delete(Station_AuthToken, Aisle)
					If Reply.ErrCode = ErrorCode.NotAuthorized AndAlso AuthenticateStation() Then
						Reply = Proxy.AisleAntennaConfig_Delete(Station_AuthToken, Aisle)
					End If
				End SyncLock
			Else
				Reply = New CoreResponse(ErrorCode.NotAuthorized, "Core Service Disconnected")
			End If

		Catch ex As Exception
			ProxyDisconnected()
		End Try

		If Reply Is Nothing Then Reply = New CoreResponse(ErrorCode.ServerFault, "Null Response Received From Core Service")
		ErrorCheckReply(Reply)
		Return Not Reply.IsError
	End Function

	''' <summary>
	''' Reads every antenna configuration. Unlike AisleAntennaConfig_GetAll, it records its reply
	''' through ErrorCheckReply.
	''' </summary>
	Public Function AntennaConfig_GetAll(ByRef Reply As AntennaConfigResponse) As Boolean
		Reply = Nothing
		Try

			If IsConnected Then

				SyncLock Proxy
					Reply = Proxy.AntennaConfig_GetAll(Station_AuthToken)
					If Reply.ErrCode = ErrorCode.NotAuthorized AndAlso AuthenticateStation() Then
						Reply = Proxy.AntennaConfig_GetAll(Station_AuthToken)
					End If
				End SyncLock
			Else
				Reply = New AntennaConfigResponse(ErrorCode.NotAuthorized, "Core Service Disconnected")
			End If

		Catch ex As Exception
			ProxyDisconnected()
		End Try

		If Reply Is Nothing Then Reply = New AntennaConfigResponse(ErrorCode.ServerFault, "Null Response Received From Core Service")
		ErrorCheckReply(Reply)
		Return Not Reply.IsError
	End Function
	''' <summary>
	''' The object goes to the service as given. The only check made on this side is the connection
	''' state.
	''' </summary>
	Public Function AntennaConfig_Update(AntConfig As AntennaConfig, ByRef Reply As CoreResponse) As Boolean
		Reply = Nothing
		Try
			If IsConnected Then

				SyncLock Proxy
					Reply = Proxy.AntennaConfig_Update(Station_AuthToken, AntConfig)
					If Reply.ErrCode = ErrorCode.NotAuthorized AndAlso AuthenticateStation() Then
						Reply = Proxy.AntennaConfig_Update(Station_AuthToken, AntConfig)
					End If
				End SyncLock
			Else
				Reply = New CoreResponse(ErrorCode.NotAuthorized, "Core Service Disconnected")
			End If

		Catch ex As Exception
			ProxyDisconnected()
		End Try

		If Reply Is Nothing Then Reply = New CoreResponse(ErrorCode.ServerFault, "Null Response Received From Core Service")
		ErrorCheckReply(Reply)
		Return Not Reply.IsError
	End Function

	''' <summary>
	''' A NotAuthorized reply leads to a second insert call with the same object after a successful
	''' sign-in.
	''' </summary>
	Public Function AntennaConfig_Insert(AntConfig As AntennaConfig, ByRef Reply As CoreResponse) As Boolean
		Reply = Nothing
		Try
			If IsConnected Then

				SyncLock Proxy
					Reply = Proxy.AntennaConfig_Insert(Station_AuthToken, AntConfig)
					If Reply.ErrCode = ErrorCode.NotAuthorized AndAlso AuthenticateStation() Then
						Reply = Proxy.AntennaConfig_Insert(Station_AuthToken, AntConfig)
					End If
				End SyncLock
			Else
				Reply = New CoreResponse(ErrorCode.NotAuthorized, "Core Service Disconnected")
			End If

		Catch ex As Exception
			ProxyDisconnected()
		End Try

		If Reply Is Nothing Then Reply = New CoreResponse(ErrorCode.ServerFault, "Null Response Received From Core Service")
		ErrorCheckReply(Reply)
		Return Not Reply.IsError
	End Function

	''' <summary>
	''' AntConfigKey is passed to the service unchanged, and an empty key is not rejected on this
	''' side.
	''' </summary>
	Public Function AntennaConfig_Delete(AntConfigKey As String, ByRef Reply As CoreResponse) As Boolean
		Reply = Nothing
		Try
			If IsConnected Then


				SyncLock Proxy
					Reply = Proxy.AntennaConfig_Delete(Station_AuthToken, AntConfigKey)
					If Reply.ErrCode = ErrorCode.NotAuthorized AndAlso AuthenticateStation() Then
						Reply = Proxy.AntennaConfig_Delete(Station_AuthToken, AntConfigKey)
					End If
				End SyncLock
			Else
				Reply = New CoreResponse(ErrorCode.NotAuthorized, "Core Service Disconnected")
			End If

		Catch ex As Exception
			ProxyDisconnected()
		End Try

		If Reply Is Nothing Then Reply = New CoreResponse(ErrorCode.ServerFault, "Null Response Received From Core Service")
		ErrorCheckReply(Reply)
		Return Not Reply.IsError
	End Function


	''' <summary>
	''' The cycle-count wrappers from here on all record their final reply in LastErrorCode.
	''' </summary>
	Public Function CycleCntMstr_GetAll(ByRef Reply As CycleCntMstrListResponse) As Boolean
		Reply = Nothing
		Try
			If IsConnected Then
				SyncLock Proxy
					Reply = Proxy.CycleCntMstr_GetAll(Station_AuthToken)
					If Reply.ErrCode = ErrorCode.NotAuthorized AndAlso AuthenticateStation() Then
						Reply = Proxy.CycleCntMstr_GetAll(Station_AuthToken)
					End If
				End SyncLock
			Else
				Reply = New CycleCntMstrListResponse(ErrorCode.NotAuthorized, "Core Service Disconnected")
			End If
		Catch ex As Exception
			ProxyDisconnected()
		End Try

		If Reply Is Nothing Then Reply = New CycleCntMstrListResponse(ErrorCode.ServerFault, "Null Response Received From Core Service")
		ErrorCheckReply(Reply)
		Return Not Reply.IsError
	End Function
	''' <summary>
	''' Status and TheState are passed through unchanged. The disconnected and null fallbacks are
	''' empty list responses that carry only an error code and message.
	''' </summary>
	Public Function CycleCntMstr_GetByStatus(Status As String, TheState As String, ByRef Reply As CycleCntMstrListResponse) As Boolean
		Reply = Nothing

		Try

			If IsConnected Then
				SyncLock Proxy
					Reply = Proxy.CycleCntMstr_GetByStatus(Station_AuthToken, Status, TheState)
					If Reply.ErrCode = ErrorCode.NotAuthorized AndAlso AuthenticateStation() Then
						Reply = Proxy.CycleCntMstr_GetByStatus(Station_AuthToken, Status, TheState)
					End If
				End SyncLock
			Else
				Reply = New CycleCntMstrListResponse(ErrorCode.NotAuthorized, "Core Service Disconnected")
			End If
		Catch ex As Exception
			ProxyDisconnected()
		End Try
		If Reply Is Nothing Then Reply = New CycleCntMstrListResponse(ErrorCode.ServerFault, "Null Response Received From Core Service")
		ErrorCheckReply(Reply)
		Return Not Reply.IsError
	End Function
	''' <summary>
	''' A retry after a new sign-in sends the same master record again.
	''' </summary>
	Public Function CycleCountMstr_Insert(CycleCntMstr As CycleCountMstr, ByRef reply As CoreResponse) As Boolean
		reply = Nothing
		Try
			If IsConnected Then

				SyncLock Proxy
					reply = Proxy.CycleCountMstr_Insert(Station_AuthToken, CycleCntMstr)
					If reply.ErrCode = ErrorCode.NotAuthorized AndAlso AuthenticateStation() Then
						reply = Proxy.CycleCountMstr_Insert(Station_AuthToken, CycleCntMstr)
					End If
				End SyncLock
			Else
				reply = New CoreResponse(ErrorCode.NotAuthorized, "Core Service Disconnected")
			End If
		Catch ex As Exception
			ProxyDisconnected()
		End Try

		If reply Is Nothing Then reply = New CoreResponse(ErrorCode.ServerFault, "Null Response Received From Core Service")
		ErrorCheckReply(reply)
		Return Not reply.IsError
	End Function

	''' <summary>
	''' Same flow as the insert. The Boolean only reports whether the final reply was free of error.
	''' </summary>
	Public Function CycleCountMstr_Update(CycleCntMstr As CycleCountMstr, ByRef reply As CoreResponse) As Boolean
		reply = Nothing
		Try
			If IsConnected Then

				SyncLock Proxy
					reply = Proxy.CycleCountMstr_Update(Station_AuthToken, CycleCntMstr)
					If reply.ErrCode = ErrorCode.NotAuthorized AndAlso AuthenticateStation() Then
						reply = Proxy.CycleCountMstr_Update(Station_AuthToken, CycleCntMstr)
					End If
				End SyncLock
			Else
				reply = New CoreResponse(ErrorCode.NotAuthorized, "Core Service Disconnected")
			End If
		Catch ex As Exception
			ProxyDisconnected()
		End Try
		If reply Is Nothing Then reply = New CoreResponse(ErrorCode.ServerFault, "Null Response Received From Core Service")
		ErrorCheckReply(reply)
		Return Not reply.IsError
	End Function

	''' <summary>
	''' RecId names the master record, and a retry after a new sign-in repeats the delete with the
	''' same id.
	''' </summary>
	Public Function CycleCountMstr_Delete(ByVal RecId As Integer, ByRef reply As CoreResponse) As Boolean
		reply = Nothing
		Try
			If IsConnected Then

				SyncLock Proxy
					reply = Proxy.CycleCountMstr_Delete(Station_AuthToken, RecId)
					If reply.ErrCode = ErrorCode.NotAuthorized AndAlso AuthenticateStation() Then
						reply = Proxy.CycleCountMstr_Delete(Station_AuthToken, RecId)
					End If
				End SyncLock
			Else
				reply = New CoreResponse(ErrorCode.NotAuthorized, "Core Service Disconnected")
			End If
		Catch ex As Exception
			ProxyDisconnected()
		End Try
		If reply Is Nothing Then reply = New CoreResponse(ErrorCode.ServerFault, "Null Response Received From Core Service")
		ErrorCheckReply(reply)
		Return Not reply.IsError
	End Function
	''' <summary>
	''' CylCntMstrKey is passed as given, and a missing key is reported by the service through the
	''' reply.
	''' </summary>
	Public Function CycleCountDtl_GetByMstrKey(CylCntMstrKey As Integer, ByRef Reply As CycleCntDtlListResponse) As Boolean
		Reply = Nothing
		Try
			If IsConnected Then

				SyncLock Proxy
					Reply = Proxy.CycleCountDtl_GetByMstrKey(Station_AuthToken, CylCntMstrKey)
					If Reply.ErrCode = ErrorCode.NotAuthorized AndAlso AuthenticateStation() Then
						Reply = Proxy.CycleCountDtl_GetByMstrKey(Station_AuthToken, CylCntMstrKey)
					End If
				End SyncLock
			Else
				Reply = New CycleCntDtlListResponse(ErrorCode.NotAuthorized, "Core Service Disconnected")
			End If
		Catch ex As Exception
			ProxyDisconnected()
		End Try
		If Reply Is Nothing Then Reply = New CycleCntDtlListResponse(ErrorCode.ServerFault, "Null Response Received From Core Service")
		ErrorCheckReply(Reply)
		Return Not Reply.IsError
	End Function
	''' <summary>
	''' Filters the detail lookup by both the master key and an aisle, both passed through
	''' unchanged.
	''' </summary>
	Public Function CycleCountDtl_GetbyCCMstrKey_Aisle(CylCntMstrKey As Integer, Aisle As String, ByRef Reply As CycleCntDtlListResponse) As Boolean
		Reply = Nothing
		Try
			If IsConnected Then

				SyncLock Proxy
					Reply = Proxy.CycleCountDtl_GetbyCCMstrKey_Aisle(Station_AuthToken, CylCntMstrKey, Aisle)
					If Reply.ErrCode = ErrorCode.NotAuthorized AndAlso AuthenticateStation() Then
						Reply = Proxy.CycleCountDtl_GetbyCCMstrKey_Aisle(Station_AuthToken, CylCntMstrKey, Aisle)
					End If
				End SyncLock
			Else
				Reply = New CycleCntDtlListResponse(ErrorCode.NotAuthorized, "Core Service Disconnected")
			End If
		Catch ex As Exception
			ProxyDisconnected()
		End Try
		If Reply Is Nothing Then Reply = New CycleCntDtlListResponse(ErrorCode.ServerFault, "Null Response Received From Core Service")
		ErrorCheckReply(Reply)
		Return Not Reply.IsError
	End Function
	''' <summary>
	''' The whole list goes in one call. A retry after a sign-in resends the whole list, not only
	''' part of it.
	''' </summary>
	Public Function CycleCountDtl_Upsert(lstCyclCntDtl As List(Of CycleCountDtl), ByRef reply As CoreResponse) As Boolean
		reply = Nothing
		Try
			If IsConnected Then

				SyncLock Proxy
					reply = Proxy.CycleCountDtl_Upsert(Station_AuthToken, lstCyclCntDtl)
					If reply.ErrCode = ErrorCode.NotAuthorized AndAlso AuthenticateStation() Then
						reply = Proxy.CycleCountDtl_Upsert(Station_AuthToken, lstCyclCntDtl)
					End If
				End SyncLock
			Else
				reply = New CoreResponse(ErrorCode.NotAuthorized, "Core Service Disconnected")
			End If
		Catch ex As Exception
			ProxyDisconnected()
		End Try

		If reply Is Nothing Then reply = New CoreResponse(ErrorCode.ServerFault, "Null Response Received From Core Service")
		ErrorCheckReply(reply)
		Return Not reply.IsError
	End Function

	''' <summary>
	''' Single-record counterpart of CycleCountDtl_Upsert, with the same single retry.
	''' </summary>
	Public Function CycleCountDtl_Insert(CycleCntDtl As CycleCountDtl, ByRef reply As CoreResponse) As Boolean
		reply = Nothing

		Try
			If IsConnected Then

				SyncLock Proxy
					reply = Proxy.CycleCountDtl_Insert(Station_AuthToken, CycleCntDtl)
					If reply.ErrCode = ErrorCode.NotAuthorized AndAlso AuthenticateStation() Then
						reply = Proxy.CycleCountDtl_Insert(Station_AuthToken, CycleCntDtl)
					End If
				End SyncLock
			Else
				reply = New CoreResponse(ErrorCode.NotAuthorized, "Core Service Disconnected")
			End If
		Catch ex As Exception
			ProxyDisconnected()
		End Try

		If reply Is Nothing Then reply = New CoreResponse(ErrorCode.ServerFault, "Null Response Received From Core Service")
		ErrorCheckReply(reply)
		Return Not reply.IsError
	End Function

	''' <summary>
	''' Updates one detail record. The final reply, success included, overwrites LastErrorCode.
	''' </summary>
	Public Function CycleCountDtl_Update(CycleCntDtl As CycleCountDtl, ByRef reply As CoreResponse) As Boolean
		reply = Nothing
		Try
			If IsConnected Then

				SyncLock Proxy
					reply = Proxy.CycleCountDtl_Update(Station_AuthToken, CycleCntDtl)
					If reply.ErrCode = ErrorCode.NotAuthorized AndAlso AuthenticateStation() Then
						reply = Proxy.CycleCountDtl_Update(Station_AuthToken, CycleCntDtl)
					End If
				End SyncLock
			Else
				reply = New CoreResponse(ErrorCode.NotAuthorized, "Core Service Disconnected")
			End If
		Catch ex As Exception
			ProxyDisconnected()
		End Try
		If reply Is Nothing Then reply = New CoreResponse(ErrorCode.ServerFault, "Null Response Received From Core Service")
		ErrorCheckReply(reply)
		Return Not reply.IsError
	End Function
	''' <summary>
	''' Here the reply parameter comes first. The fallbacks are CycleCountMstrDtl values, which
	''' expose ErrCode and IsError like the other replies.
	''' </summary>
	Public Function CycleCount_OpenExists(ByRef reply As CycleCountMstrDtl, TheState As String) As Boolean
		reply = Nothing
		Try
			If IsConnected Then

				SyncLock Proxy
					reply = Proxy.CycleCount_OpenExists(Station_AuthToken, TheState)
					If reply.ErrCode = ErrorCode.NotAuthorized AndAlso AuthenticateStation() Then
						reply = Proxy.CycleCount_OpenExists(Station_AuthToken, TheState)
					End If
				End SyncLock
			Else
				reply = New CycleCountMstrDtl(ErrorCode.NotAuthorized, "Core Service Disconnected")
			End If
		Catch ex As Exception
			ProxyDisconnected()
		End Try
		If reply Is Nothing Then reply = New CycleCountMstrDtl(ErrorCode.ServerFault, "Null Response Received From Core Service")
		ErrorCheckReply(reply)
		Return Not reply.IsError
	End Function
	''' <summary>
	''' The reply is the master record itself, and on failure it is a CycleCountMstr built only from
	''' an error code and message.
	''' </summary>
	Public Function CycleCntMstr_OpenCreate(Status As String, TheState As String, ByRef reply As CycleCountMstr) As Boolean
		reply = Nothing
		Try
			If IsConnected Then

				SyncLock Proxy
					reply = Proxy.CycleCntMstr_OpenCreate(Station_AuthToken, Status, TheState)
					If reply.ErrCode = ErrorCode.NotAuthorized AndAlso AuthenticateStation() Then
						reply = Proxy.CycleCntMstr_OpenCreate(Station_AuthToken, Status, TheState)
					End If
				End SyncLock
			Else
				reply = New CycleCountMstr(ErrorCode.NotAuthorized, "Core Service Disconnected")
			End If
		Catch ex As Exception
			ProxyDisconnected()
		End Try

		If reply Is Nothing Then reply = New CycleCountMstr(ErrorCode.ServerFault, "Null Response Received From Core Service")
		ErrorCheckReply(reply)
		Return Not reply.IsError
	End Function
	''' <summary>
	''' Same shape as CycleCount_OpenExists, with TheState passed as the only argument besides the
	''' token.
	''' </summary>
	Public Function CycleCount_OpenNew(ByRef reply As CycleCountMstrDtl, TheState As String) As Boolean
		reply = Nothing
		Try
			If IsConnected Then

				SyncLock Proxy
					reply = Proxy.CycleCount_OpenNew(Station_AuthToken, TheState)
					If reply.ErrCode = ErrorCode.NotAuthorized AndAlso AuthenticateStation() Then
						reply = Proxy.CycleCount_OpenNew(Station_AuthToken, TheState)
					End If
				End SyncLock
			Else
				reply = New CycleCountMstrDtl(ErrorCode.NotAuthorized, "Core Service Disconnected")
			End If
		Catch ex As Exception
			ProxyDisconnected()
		End Try
		If reply Is Nothing Then reply = New CycleCountMstrDtl(ErrorCode.ServerFault, "Null Response Received From Core Service")
		ErrorCheckReply(reply)
		Return Not reply.IsError
	End Function
	''' <summary>
	''' Only TheState is sent. The result reports whether the final reply, after any retry, was free
	''' of error.
	''' </summary>
	Public Function CycleCount_UpdateHighJump(TheState As String, ByRef reply As CoreResponse) As Boolean
		reply = Nothing
		Try
			If IsConnected Then
				SyncLock Proxy
					reply = Proxy.CycleCount_UpdateHighJump(Station_AuthToken, TheState)
					If reply.ErrCode = ErrorCode.NotAuthorized AndAlso AuthenticateStation() Then
						reply = Proxy.CycleCount_UpdateHighJump(Station_AuthToken, TheState)
					End If
				End SyncLock
			Else
				reply = New CoreResponse(ErrorCode.NotAuthorized, "Core Service Disconnected")
			End If

		Catch ex As Exception
			ProxyDisconnected()
		End Try

		If reply Is Nothing Then reply = New CoreResponse(ErrorCode.ServerFault, "Null Response Received From Core Service")

		ErrorCheckReply(reply)
		Return Not reply.IsError
	End Function

	''' <summary>
	''' Forces a call to SetStationStatus on the Core Service in the service thread.
	''' </summary>
	''' <param name="IsEnabled"></param>
	''' <param name="IsRunning"></param>
	Public Sub SetStationStatus(IsEnabled As Boolean, IsRunning As Boolean)
		' Both fields of the shared CurrentStationStatus are written on the caller's thread, and
		' the event wakes the service thread. That thread sends the status only on a connected
		' pass; until then the signal stays set.
		CurrentStationStatus.IsEnabled = IsEnabled
		CurrentStationStatus.IsRunning = IsRunning
		SetStatusNowSignal.Set()
	End Sub

	''' <summary>
	''' The Out attribute does not change the flow: reply is assigned on every path, and a
	''' disconnected or failed call gives a reply object too.
	''' </summary>
	Public Function LogLocation(Init As ObservationLocation, <Out()> ByRef reply As CoreResponse) As Boolean
		reply = Nothing
		Try
			If IsConnected Then
				SyncLock Proxy
					reply = Proxy.LogLocation(Station_AuthToken, Init)
					If reply.ErrCode = ErrorCode.NotAuthorized AndAlso AuthenticateStation() Then reply = Proxy.LogLocation(Station_AuthToken, Init)
				End SyncLock
			Else
				reply = New CoreResponse(ErrorCode.NotAuthorized, "Core Service Disconnected")
			End If
		Catch ex As Exception
			ProxyDisconnected()
		End Try

		If reply Is Nothing Then reply = New CoreResponse(ErrorCode.ServerFault, "Null Response Received From Core Service")
		ErrorCheckReply(reply)
		Return Not reply.IsError
	End Function

	''' <summary>
	''' Returns the warehouse locations in the given aisle and bay.
	''' </summary>
	Public Function GetLocations_ByAisleBay(Warehouse As String, Aisle As String, Bay As String, ByRef Reply As LocationListResponse) As Boolean
		Reply = Nothing
		Try
			If IsConnected Then

				SyncLock Proxy
					Reply = Proxy.GetLocations_ByAisleBay(Station_AuthToken, Warehouse, Aisle, Bay)
					If Reply.ErrCode = ErrorCode.NotAuthorized AndAlso AuthenticateStation() Then
						Reply = Proxy.GetLocations_ByAisleBay(Station_AuthToken, Warehouse, Aisle, Bay)
					End If
				End SyncLock
			Else
				Reply = New LocationListResponse(ErrorCode.NotAuthorized, "Core Service Disconnected")
			End If
		Catch ex As Exception
			ProxyDisconnected()
		End Try

		' The location queries finish without ErrorCheckReply, so LastErrorCode keeps the value
		' from an earlier call.
		If Reply Is Nothing Then Reply = New LocationListResponse(ErrorCode.ServerFault, "Null Response Received From Core Service")
		Return Not Reply.IsError
	End Function
	''' <summary>
	''' Returns the warehouse locations in the given aisle.
	''' </summary>
	Public Function GetLocations_ByAisle(Warehouse As String, Aisle As String, ByRef Reply As LocationListResponse) As Boolean
		Reply = Nothing
		Try
			If IsConnected Then

				SyncLock Proxy
					Reply = Proxy.GetLocations_ByAisle(Station_AuthToken, Warehouse, Aisle)
					If Reply.ErrCode = ErrorCode.NotAuthorized AndAlso AuthenticateStation() Then
						Reply = Proxy.GetLocations_ByAisle(Station_AuthToken, Warehouse, Aisle)
					End If
				End SyncLock
			Else
				Reply = New LocationListResponse(ErrorCode.NotAuthorized, "Core Service Disconnected")
			End If
		Catch ex As Exception
			ProxyDisconnected()
		End Try

		If Reply Is Nothing Then Reply = New LocationListResponse(ErrorCode.ServerFault, "Null Response Received From Core Service")
		Return Not Reply.IsError
	End Function

	''' <summary>
	''' Returns the aisle and bay counts of the given warehouse.
	''' </summary>
	Public Function GetLocations_ByWarehouse_AisleBayCnts(Warehouse As String, ByRef Reply As LocationWarehouseCounts) As Boolean
		Reply = Nothing
		Try
			If IsConnected Then

				SyncLock Proxy
					Reply = Proxy.GetLocations_ByWarehouse_AisleBayCnts(Station_AuthToken, Warehouse)
					If Reply.ErrCode = ErrorCode.NotAuthorized AndAlso AuthenticateStation() Then
						Reply = Proxy.GetLocations_ByWarehouse_AisleBayCnts(Station_AuthToken, Warehouse)
					End If
				End SyncLock
			Else
				Reply = New LocationWarehouseCounts(ErrorCode.NotAuthorized, "Core Service Disconnected")
			End If
		Catch ex As Exception
			ProxyDisconnected()
		End Try

		If Reply Is Nothing Then Reply = New LocationWarehouseCounts(ErrorCode.ServerFault, "Null Response Received From Core Service")
		Return Not Reply.IsError
	End Function

	''' <summary>
	''' Returns the warehouse location(s) where the tag was last located. 
	''' </summary>
	Public Function GetLocations_ByTID(TID As String, <Out()> ByRef Reply As LocationListResponse) As Boolean
		Reply = Nothing
		Try
			If IsConnected Then

				SyncLock Proxy
					Reply = Proxy.GetLocations_ByTID(Station_AuthToken, TID)
					If Reply.ErrCode = ErrorCode.NotAuthorized AndAlso AuthenticateStation() Then
						Reply = Proxy.GetLocations_ByTID(Station_AuthToken, TID)
					End If
				End SyncLock
			Else
				Reply = New LocationListResponse(ErrorCode.NotAuthorized, "Core Service Disconnected")
			End If
		Catch ex As Exception
			ProxyDisconnected()
		End Try

		If Reply Is Nothing Then Reply = New LocationListResponse(ErrorCode.ServerFault, "Null Response Received From Core Service")
		Return Not Reply.IsError
	End Function
	''' <summary>
	''' Returns the warehouse location(s) where the tag was last located. 
	''' </summary>
	Public Function GetLocations_ByEPC(EPC As String, ByRef Reply As LocationListResponse) As Boolean
		Reply = Nothing

		Try


			If IsConnected Then
				SyncLock Proxy
					Reply = Proxy.GetLocations_ByEPC(Station_AuthToken, EPC)
					If Reply.ErrCode = ErrorCode.NotAuthorized AndAlso AuthenticateStation() Then
						Reply = Proxy.GetLocations_ByEPC(Station_AuthToken, EPC)
					End If
				End SyncLock
			Else
				Reply = New LocationListResponse(ErrorCode.NotAuthorized, "Core Service Disconnected")
			End If
		Catch ex As Exception
			ProxyDisconnected()
		End Try


		If Reply Is Nothing Then Reply = New LocationListResponse(ErrorCode.ServerFault, "Null Response Received From Core Service")
		Return Not Reply.IsError
	End Function

	''' <summary>
	''' Looks up t_rfid_hj_to_Galaxy entries by license plate. Like the other lookups in this group,
	''' it does not touch LastErrorCode.
	''' </summary>
	Public Function t_rfid_hj_to_Galaxy_GetByLP(LicensePlate As String, ByRef Reply As HighjumpToGalaxyTrackResponse) As Boolean
		Reply = Nothing
		Try
			If IsConnected Then

				SyncLock Proxy
					Reply = Proxy.t_rfid_hj_to_Galaxy_GetByLP(Station_AuthToken, LicensePlate)
					If Reply.ErrCode = ErrorCode.NotAuthorized AndAlso AuthenticateStation() Then
						Reply = Proxy.t_rfid_hj_to_Galaxy_GetByLP(Station_AuthToken, LicensePlate)
					End If
				End SyncLock
			Else
				Reply = New HighjumpToGalaxyTrackResponse(ErrorCode.NotAuthorized, "Core Service Disconnected")
			End If
		Catch ex As Exception
			ProxyDisconnected()
		End Try

		If Reply Is Nothing Then Reply = New HighjumpToGalaxyTrackResponse(ErrorCode.ServerFault, "Null Response Received From Core Service")
		Return Not Reply.IsError
	End Function

	''' <summary>
	''' Reads all t_rfid_hj_to_Galaxy entries in one response, with the same fallback replies as the
	''' lookup by license plate.
	''' </summary>
	Public Function t_rfid_hj_to_Galaxy_GetAll(ByRef Reply As HighjumpToGalaxyTrackResponse) As Boolean
		Reply = Nothing
		Try
			If IsConnected Then

				SyncLock Proxy
					Reply = Proxy.t_rfid_hj_to_Galaxy_GetAll(Station_AuthToken)
					If Reply.ErrCode = ErrorCode.NotAuthorized AndAlso AuthenticateStation() Then
						Reply = Proxy.t_rfid_hj_to_Galaxy_GetAll(Station_AuthToken)
					End If
				End SyncLock
			Else
				Reply = New HighjumpToGalaxyTrackResponse(ErrorCode.NotAuthorized, "Core Service Disconnected")
			End If
		Catch ex As Exception
			ProxyDisconnected()
		End Try

		If Reply Is Nothing Then Reply = New HighjumpToGalaxyTrackResponse(ErrorCode.ServerFault, "Null Response Received From Core Service")
		Return Not Reply.IsError
	End Function
	''' <summary>
	''' In this group, the write wrappers call ErrorCheckReply and the read wrappers do not.
	''' </summary>
	Public Function t_rfid_hj_to_Galaxy_Update(HiJmpToGlxyTrk As HighjumpToGalaxyTrack, ByRef Reply As CoreResponse) As Boolean
		Reply = Nothing
		Try
			If IsConnected Then

				SyncLock Proxy
					Reply = Proxy.t_rfid_hj_to_Galaxy_Update(Station_AuthToken, HiJmpToGlxyTrk)
					If Reply.ErrCode = ErrorCode.NotAuthorized AndAlso AuthenticateStation() Then
						Reply = Proxy.t_rfid_hj_to_Galaxy_Update(Station_AuthToken, HiJmpToGlxyTrk)
					End If
				End SyncLock
			Else
				Reply = New CoreResponse(ErrorCode.NotAuthorized, "Core Service Disconnected")
			End If
		Catch ex As Exception
			ProxyDisconnected()
		End Try

		If Reply Is Nothing Then Reply = New CoreResponse(ErrorCode.ServerFault, "Null Response Received From Core Service")
		ErrorCheckReply(Reply)
		Return Not Reply.IsError
	End Function
	''' <summary>
	''' Looks up a t_rfid_Galaxy_to_HJ entry by its integer id, and LastErrorCode is left unchanged.
	''' </summary>
	Public Function t_rfid_Galaxy_to_HJ_GetByID(EntryId As Integer, ByRef reply As GalaxyTrackToHighjumpResponse) As Boolean
		reply = Nothing
		Try
			If IsConnected Then

				SyncLock Proxy
					reply = Proxy.t_rfid_Galaxy_to_HJ_GetByID(Station_AuthToken, EntryId)
					If reply.ErrCode = ErrorCode.NotAuthorized AndAlso AuthenticateStation() Then
						reply = Proxy.t_rfid_Galaxy_to_HJ_GetByID(Station_AuthToken, EntryId)
					End If
				End SyncLock
			Else
				reply = New GalaxyTrackToHighjumpResponse(ErrorCode.NotAuthorized, "Core Service Disconnected")
			End If
		Catch ex As Exception
			ProxyDisconnected()
		End Try

		If reply Is Nothing Then reply = New GalaxyTrackToHighjumpResponse(ErrorCode.ServerFault, "Null Response Received From Core Service")
		Return Not reply.IsError
	End Function

	''' <summary>
	''' Same lookup by license plate for the t_rfid_Galaxy_to_HJ side.
	''' </summary>
	Public Function t_rfid_Galaxy_to_HJ_GetByLP(LicensePlate As String, ByRef reply As GalaxyTrackToHighjumpResponse) As Boolean
		reply = Nothing
		Try
			If IsConnected Then

				SyncLock Proxy
					reply = Proxy.t_rfid_Galaxy_to_HJ_GetByLP(Station_AuthToken, LicensePlate)
					If reply.ErrCode = ErrorCode.NotAuthorized AndAlso AuthenticateStation() Then
						reply = Proxy.t_rfid_Galaxy_to_HJ_GetByLP(Station_AuthToken, LicensePlate)
					End If
				End SyncLock
			Else
				reply = New GalaxyTrackToHighjumpResponse(ErrorCode.NotAuthorized, "Core Service Disconnected")
			End If
		Catch ex As Exception
			ProxyDisconnected()
		End Try

		If reply Is Nothing Then reply = New GalaxyTrackToHighjumpResponse(ErrorCode.ServerFault, "Null Response Received From Core Service")
		Return Not reply.IsError
	End Function


	''' <summary>
	''' A retry after a new sign-in inserts the same object again in a second call.
	''' </summary>
	Public Function t_rfid_Galaxy_to_HJ_Insert(GlxyTrkToHiJmp As GalaxyTrackToHighjump, ByRef reply As CoreResponse) As Boolean
		reply = Nothing
		Try
			If IsConnected Then

				SyncLock Proxy
					reply = Proxy.t_rfid_Galaxy_to_HJ_Insert(Station_AuthToken, GlxyTrkToHiJmp)
					If reply.ErrCode = ErrorCode.NotAuthorized AndAlso AuthenticateStation() Then
						reply = Proxy.t_rfid_Galaxy_to_HJ_Insert(Station_AuthToken, GlxyTrkToHiJmp)
					End If
				End SyncLock
			Else
				reply = New CoreResponse(ErrorCode.NotAuthorized, "Core Service Disconnected")
			End If
		Catch ex As Exception
			ProxyDisconnected()
		End Try

		If reply Is Nothing Then reply = New CoreResponse(ErrorCode.ServerFault, "Null Response Received From Core Service")
		ErrorCheckReply(reply)
		Return Not reply.IsError
	End Function

	''' <summary>
	''' Records the final reply through ErrorCheckReply, like the other write wrappers.
	''' </summary>
	Public Function t_rfid_Galaxy_to_HJ_Update(GlxyTrkToHiJmp As GalaxyTrackToHighjump, ByRef reply As CoreResponse) As Boolean
		reply = Nothing
		Try
			If IsConnected Then

				SyncLock Proxy
					reply = Proxy.t_rfid_Galaxy_to_HJ_Update(Station_AuthToken, GlxyTrkToHiJmp)
					If reply.ErrCode = ErrorCode.NotAuthorized AndAlso AuthenticateStation() Then
						reply = Proxy.t_rfid_Galaxy_to_HJ_Update(Station_AuthToken, GlxyTrkToHiJmp)
					End If
				End SyncLock
			Else
				reply = New CoreResponse(ErrorCode.NotAuthorized, "Core Service Disconnected")
			End If

		Catch ex As Exception
			ProxyDisconnected()
		End Try

		If reply Is Nothing Then reply = New CoreResponse(ErrorCode.ServerFault, "Null Response Received From Core Service")

		ErrorCheckReply(reply)
		Return Not reply.IsError
	End Function
	''' <summary>
	''' The service thread: keeps the connection to the Core Service and sends queued observations.
	''' </summary>
	Protected Overrides Sub ThreadMain()
		' Each pass polls the shutdown event for 10 ms, rebuilds the proxy when needed, then
		' either signs in or sends data depending on IsConnected, and ends by blocking on WaitAny.
		' Exceptions in a pass are logged and the loop carries on.
		LastConnectedTimestamp = DateTime.Now
		AuthenticatedTimestamp = Date.Now.Subtract(New TimeSpan(0, 0, 10))
		' Resets the store's read state once, before any GetNextObs call in the loop.
		TagObsStore.ResetReadState()
		Dim TagCount As Integer = 0
		' WaitAny ends early when any of these is signalled. The manual-reset events stay
		' signalled until reset, and of them the loop resets only SetStatusNowSignal and
		' RestartSignal.
		Dim Events As System.Threading.WaitHandle() = {SetStatusNowSignal, ObservationRAMQueue.WaitDequeue, AuthNowSignal, RestartSignal, ShutdownEvent}
		Dim ShutdownSignaled As Boolean = False
		Dim WasConnected As Boolean = False
		' Starts at 5000 ms, and every connected pass sets it to 15000 ms. Nothing lowers it
		' again, so later disconnected passes also wait up to 15000 ms unless a handle fires.
		Dim Sleepms As Integer = DefaultDatabaseFaultReconnectTimeMs

		Dim connectstopwatch = New Stopwatch()
		' With slpinterval at 1, the first sign-in attempt runs as soon as more than 1 ms has
		' passed on the stopwatch. Error replies raise it, and other codes keep the previous
		' interval.
		slpinterval = 1
		connectstopwatch.Start()


		Do
			Try
				TagCount = 0
				' A 10 ms poll, so shutdown is noticed at the top of every pass even when WaitAny
				' returned because of another handle.
				ShutdownSignaled = ShutdownEvent.WaitOne(10, False)
				If ShutdownSignaled Then
					' On shutdown the RAM queue is moved to disk, not sent, so queued observations
					' are kept. The loop then ends and the proxy is dropped.
					If Not ObservationRAMQueue.IsEmpty Then
						' Passing Count lets every queued item move, because DrainObservations
						' allows one more than its limit and stops when the queue is empty.
						DrainObservations(ObservationRAMQueue.Count)
					End If
				Else

					' The restart signal is sent when the client parameters have changed, and a lost
					' proxy is rebuilt the same way.
					If Proxy Is Nothing Then RestartSignal.Set()
					' RestartSignal is set by Restart, by a failed sign-in or status send, and by
					' the line above when no proxy exists.
					If RestartSignal.WaitOne(0, False) Then
						' The old proxy is logged off and aborted before a new one is built, and
						' subscribers are told the connection is down.
						ProxyDisconnected()
						RestartSignal.Reset()
						RaiseEvent ConnectionStatusChanged(Me, False)
						If String.IsNullOrWhiteSpace(RemoteEndPoint) Then
							Proxy = New CoreClient(IC, EndPointName)
						Else
							Proxy = New CoreClient(IC, EndPointName, RemoteEndPoint)
						End If
						' Restarting the stopwatch delays the first sign-in on the new proxy until
						' slpinterval has passed.
						connectstopwatch = Stopwatch.StartNew()
					End If
					If Not IsConnected Then
						' ConnectionStatusChanged with False fires once per loss. WasConnected is
						' cleared here and set again only after a successful sign-in.
						If WasConnected Then
							connectstopwatch = Stopwatch.StartNew()
							RaiseEvent ConnectionStatusChanged(Me, False)
							WasConnected = False
						End If

						' For example, after a NotAuthorized reply slpinterval is 60000, so
						' sign-in is retried only once the stopwatch passes one minute; between
						' attempts each pass still waits up to Sleepms.
						If connectstopwatch.ElapsedMilliseconds > slpinterval Then
							' Reset stops the stopwatch and zeroes it. Each branch below restarts
							' it except a successful sign-in, where it stays stopped until the
							' connection is lost.
							connectstopwatch.Reset()

							' The sign-in runs under the proxy's lock, so it cannot interleave
							' with a wrapper call on another thread.
							SyncLock Proxy
								AuthenticateStation()

							End SyncLock
							' AuthRsp stays Nothing until some authentication reply has arrived, and a
							' failed call clears it.
							If AuthRsp Is Nothing Then
								AppLogger.LogMsg(LogLevel.DebugInfo, "Cannot connect to server")
								connectstopwatch = Stopwatch.StartNew()
							Else
								AppLogger.LogMsg(LogLevel.DebugInfo, "Cannot authenicate with server")
								' AuthenticateStation already raises this event when the error
								' code changed, so subscribers can receive the same reply twice.
								RaiseEvent AuthenticationChanged(Me, AuthRsp)

								If AuthRsp.IsError Then

									' Each error code picks the wait before the next attempt.
									' InvalidStationNumber and unlisted codes leave slpinterval as
									' it was.
									Select Case AuthRsp.ErrCode
										Case ErrorCode.InvalidActivationKey
											slpinterval = ReconnectTimeMsInvalidActivationKey
										Case ErrorCode.NotAuthorized
											slpinterval = ReconnectTimeMsNotAuthorized
										Case ErrorCode.DatabaseError
											slpinterval = DefaultDatabaseFaultReconnectTimeMs
										Case ErrorCode.ServerFault
											slpinterval = DefaultDatabaseFaultReconnectTimeMs
										Case ErrorCode.InvalidStationNumber
											'defaults
									End Select
									connectstopwatch = Stopwatch.StartNew()

								Else
									WasConnected = True
									AppLogger.LogMsg(LogLevel.DebugInfo, "Connected to Core Service")
									' Setting the signal makes the next connected pass send the
									' current station status right after sign-in.
									SetStatusNowSignal.Set()

									AppLogger.LogMsg(LogLevel.DebugInfo, "Got valid authentication response, Raising ConnectionStatusChanged")
									RaiseEvent ConnectionStatusChanged(Me, True)

								End If
							End If

						End If
						' While disconnected, the RAM queue moves to disk at most 26 items per
						' pass, because DrainObservations loops while i <= 25.
						If Not ObservationRAMQueue.IsEmpty Then
							AppLogger.LogMsg(LogLevel.DebugInfo, "Attempt to clear the queue also relieving ram...")
							DrainObservations(25)
						End If
					Else
						' The signal is reset before the send, so a request made during the send
						' stays set and is handled on the next pass.
						If SetStatusNowSignal.WaitOne(0, False) Then
							SetStatusNowSignal.Reset()
							SetCurrentStationStatus()

						End If
						' While the store holds anything, up to 26 RAM items are first moved into
						' it. RAM items are sent directly only once the store is empty.
						If Not TagObsStore.IsEmpty() Then

							DrainObservations(25)
							Dim id As Integer = 0
							Dim Obs As Observation = Nothing
							Dim rsp As CoreResponse = Nothing
							' At most 26 stored observations go out per pass, because TagCount
							' runs from 1 to 26 before the test fails. The first unsettled reply
							' ends the loop for this pass.
							While Not TagObsStore.IsEmpty() AndAlso TagCount <= 25
								TagCount += 1
								' When GetNextObs returns False nothing is sent, but TagCount has
								' already advanced, so the loop still ends after 26 tries at most.
								If TagObsStore.GetNextObs(id, Obs) Then
									SendDeactivation(Obs, rsp)
									' A stored observation is deleted once the service accepts or
									' refuses it. On a lost connection, a fault or a missing reply it
									' stays on disk for a later pass.
									If rsp IsNot Nothing AndAlso IsSettled(rsp) Then
										TagObsStore.Delete(id)
									Else
										Exit While
									End If
								End If

							End While
						End If
						If TagObsStore.IsEmpty() Then
							'Send observations from memory queue now. 
							TagCount = 0
							' The same limit of 26 sends per pass applies to the RAM queue.
							While Not ObservationRAMQueue.IsEmpty AndAlso TagCount <= 25
								TagCount += 1
								Dim rsp As CoreResponse = Nothing

								' The head is only peeked and is dequeued only after the service
								' accepts or refuses it. One that could not be delivered stays at
								' the front and is retried on the next pass, and the rest of the
								' queue waits behind it.
								SendDeactivation(ObservationRAMQueue.Peek, rsp)
								If rsp IsNot Nothing AndAlso IsSettled(rsp) Then
									ObservationRAMQueue.Dequeue()
								Else
									Exit While
								End If
							End While
						End If
						' After any connected pass the idle wait becomes 15000 ms.
						Sleepms = ConnectedSleepTimeMs
					End If

					' WaitAny returns WaitHandle.WaitTimeout when no handle is signalled
					' within Sleepms. Only then, and only while connected, is the status resent as
					' a periodic refresh. A signalled handle ends the wait early. A manual-reset
					' event keeps ending it until it is reset.
					If System.Threading.WaitHandle.WaitAny(Events, Sleepms, False) = System.Threading.WaitHandle.WaitTimeout AndAlso IsConnected Then
						' A full timeout while connected acts as a heartbeat, and the current
						' status is resent.
						SetCurrentStationStatus()
					End If
				End If

			Catch ex As Exception
				' The next pass starts after logging, unless the shutdown event had already been
				' seen in this pass.
				AppLogger.LogMsg(LogLevel.Error, "Exception in the CoreClientControl thread : {0}", ex)
			End Try
		Loop Until ShutdownSignaled

		' Logs off if still authenticated, and aborts the channel before the thread exits.
		ProxyDisconnected()
	End Sub
	''' <summary>
	''' Moves observations from the RAM queue to the queue on disk,
	''' it returns the number of observations moved from the buffer.
	''' </summary>
	Private Function DrainObservations(MaxCount As Integer) As Integer
		' The test runs before i increases, so up to MaxCount + 1 items move:
		' DrainObservations(25) moves at most 26. It returns the count moved, which ThreadMain
		' does not use.
		Dim i As Integer = 0
		While Not ObservationRAMQueue.IsEmpty AndAlso i <= MaxCount
			i += 1
			TagObsStore.EnqueueReading(ObservationRAMQueue.Dequeue)
		End While
		Return i
	End Function
	''' <summary>
	''' Attempts to send a tag observation to the Core Service, returns true if it was accepted. 
	''' </summary>
	Private Function SendDeactivation(obs As Observation, ByRef reply As CoreResponse) As Boolean
		' Uses the same call-and-retry flow as the public wrappers, through the service's
		' LogObservation. ThreadMain judges the reply with IsSettled rather than by this Boolean,
		' so a refused observation is dropped while a failed send is kept.
		reply = Nothing
		Try
			If IsConnected Then
				SyncLock Proxy
					reply = Proxy.LogObservation(Station_AuthToken, obs)
					If reply.ErrCode = ErrorCode.NotAuthorized AndAlso AuthenticateStation() Then reply = Proxy.LogObservation(Station_AuthToken, obs)
				End SyncLock
			Else
				' For example, while disconnected the reply is NotAuthorized. IsSettled treats
				' that as unsettled, so the caller keeps the observation.
				reply = New CoreResponse(ErrorCode.NotAuthorized, "Core Service Disconnected")
			End If
		Catch ex As Exception
			ProxyDisconnected()
		End Try

		If reply Is Nothing Then reply = New CoreResponse(ErrorCode.ServerFault, "Null Response Received From Core Service")
		ErrorCheckReply(reply)

		Return Not reply.IsError
	End Function

	''' <summary>
	''' True when the service accepted the observation, or answered that it refuses it: sending it
	''' again cannot succeed. A lost connection, a fault or a database error is worth a retry.
	''' </summary>
	Private Shared Function IsSettled(reply As CoreResponse) As Boolean
		' For example, a DatabaseError reply returns False and the observation is kept. A reply
		' with a code not listed returns True unless its IsTxError is True.
		Select Case reply.ErrCode
			Case ErrorCode.NotAuthorized, ErrorCode.DatabaseError, ErrorCode.ServerFault, ErrorCode.NoResponse
				Return False
		End Select
		Return Not reply.IsTxError
	End Function

	''' <summary>
	''' Reads AuthRsp under AuthLock, the lock AuthenticateStation holds while replacing it, so it
	''' waits for a sign-in in progress to finish.
	''' </summary>
	Private Function IsAuthenticated() As Boolean
		SyncLock AuthLock
			Return AuthRsp IsNot Nothing AndAlso Not AuthRsp.IsError
		End SyncLock
	End Function
	''' <summary>
	''' Copies the code and message of any reply, success included, so a successful call overwrites
	''' an earlier error.
	''' </summary>
	Private Sub ErrorCheckReply(reply As CoreMessage)
		LastError = reply.ErrCode
		LastErrorMsg = reply.ErrMsg
	End Sub

	Private Function TrySubscribe() As Boolean
		Try
			Proxy.Subscribe()
			Return True
		Catch ex As Exception
			ProxyDisconnected()
		End Try
		Return False
	End Function
	''' <summary>
	''' Can be called repeatedly. With Proxy already Nothing it only clears the token. The wrappers
	''' call it on exceptions, and ThreadMain calls it on restart and on exit.
	''' </summary>
	Private Sub ProxyDisconnected()
		Try
			If Proxy IsNot Nothing Then
				' The station logs off first only while authenticated, because log-off needs the
				' token. The channel is then aborted: Close on a duplex channel stalls on Mono.
				If Proxy.State <> System.ServiceModel.CommunicationState.Faulted Then
					If Me.IsConnected Then
						Proxy.StationLogOff(Station_AuthToken)
					End If
					Proxy.Abort()
				Else
					Proxy.Abort()
				End If
			End If
		Catch ex As Exception
			' If log-off throws, the channel is aborted. Proxy is cleared in every case. On Mono Abort
			' itself throws when the channel could never be created; then there is nothing to abort.
			Try
				Proxy.Abort()
			Catch
			End Try
		Finally
			Proxy = Nothing
		End Try
		' The token is cleared after the proxy, but AuthRsp is left as it is; only
		' AuthenticateStation replaces or clears it.
		Station_AuthToken = Nothing
	End Sub
	''' <summary>
	''' Authenicates with the HostService.
	''' </summary>
	Private Function AuthenticateStation() As Boolean

		' ThreadMain calls this with the proxy's lock held, and the wrappers call it after a
		' NotAuthorized reply. It returns True only when the reply carries no error. The token is
		' taken from the reply even when it is an error, so a failed sign-in replaces the previous
		' token.
		Dim success As Boolean = False
		Try
			' Read before the lock. Unknown stands in when there is no earlier reply, so the first
			' reply raises AuthenticationChanged unless its own code is Unknown.
			Dim OldErrorCode As ErrorCode = If(AuthRsp Is Nothing, ErrorCode.Unknown, AuthRsp.ErrCode)
			SyncLock AuthLock
				' If Proxy is Nothing this throws, and the catch below handles it like any failed
				' call.
				AuthRsp = Proxy.AuthenticateStation(Me.ActivationKeyEncrypted)

				success = Not AuthRsp.IsError
				Station_AuthToken = AuthRsp.AuthToken
				' The event fires only when the error code differs from the previous reply, so two
				' successful sign-ins in a row raise it once.
				If OldErrorCode <> AuthRsp.ErrCode Then
					RaiseEvent AuthenticationChanged(Me, AuthRsp)
				End If

				ErrorCheckReply(AuthRsp)
				AppLogger.LogMsg(LogLevel.DebugInfo, "Station authenticated: {0}: {1}", AuthRsp.IsError.ToString, AuthRsp.ErrMsg)
			End SyncLock

		Catch ex As Exception
			' If the call throws, AuthRsp is cleared so an old success does not count. The error
			' is recorded as NoResponse, and the service thread is signalled to rebuild the proxy.
			SyncLock AuthLock
				AuthRsp = Nothing
			End SyncLock
			Me.LastError = ErrorCode.NoResponse
			Me.LastErrorMsg = ex.Message
			Me.RestartSignal.Set()
		End Try

		Return success
	End Function
	''' <summary>
	''' Attempts to send the current status of the station to the server.
	''' </summary>
	Private Sub SetCurrentStationStatus()
		' Checks IsAuthenticated, not IsConnected, so the channel state is not tested here. A call
		' on a closed or faulted channel throws and lands in the catch.
		Try
			If IsAuthenticated() Then

				Dim Reply = Proxy.SetStationStatus(Station_AuthToken, CurrentStationStatus)
				' One sign-in and one retry follow a NotAuthorized reply. The retry's reply is not
				' inspected, and LastErrorCode is not updated.
				If Reply.ErrCode = ErrorCode.NotAuthorized Then
					If AuthenticateStation() Then
						Reply = Proxy.SetStationStatus(Station_AuthToken, CurrentStationStatus)
					End If
				End If

			End If
		Catch ex As Exception
			AppLogger.LogMsg(LogLevel.Warning, "Cannot send status to Core Service.")
			' Any failure asks ThreadMain to drop the proxy and rebuild it on its next pass.
			RestartSignal.Set()
		End Try
	End Sub


End Class
