' Keeps one duplex CoreUIClient alive on a ThreadManager thread. While disconnected it retries
' Subscribe about every 5 s; while connected it calls GetVersion every 15 s as a keep-alive.
' ConnectionStatusChanged reports each change. ThreadMain and CloseClient share _Client and
' _NewClient: every close sets _NewClient, and the loop then discards the old proxy and builds a
' fresh one. The public query methods read _Client on the caller's thread and fall back to an
' empty list, False or Nothing when disconnected or when the call throws.
Imports RenleTro.Logger
Imports System.ServiceModel
Imports System.Threading
Imports RenleTro.Threading

Public Class CoreUIClientControl
  Inherits ThreadManager

  Private _EndPointName As String = "x*DFxUxwWSim4ZOXEjR9GxZrFy4G6i2"
  ''' <summary>
  ''' Wait in ms between keep-alive checks while connected.
  ''' </summary>
  Private Const CDefaultInfoTimer As Integer = 15000
  ''' <summary>
  ''' Wait in ms between reconnect passes while disconnected.
  ''' </summary>
  Private Const CDefaultRetryTimer As Integer = 5000
  Private Const CDefaultBigTimer As Integer = 3600000
  Private Const CDefaultDayTimer As Integer = 86400000
  ''' <summary>
  ''' Minimum ms RetryTimer must exceed before a subscribe attempt. ThreadMain sets it to 1, so
  ''' pacing comes mostly from the wait timers.
  ''' </summary>
  Private _CreationRetryMs As Integer = CDefaultRetryTimer
  ''' <summary>
  ''' Set by CloseClient. Being in the wait handles, it ends the current wait at once so the loop
  ''' can replace the client.
  ''' </summary>
  Private _NewClient As New System.Threading.ManualResetEvent(False)
  Private _DBSystemNotAvailable As ManualResetEvent
  Private _WakeUpEvent As ManualResetEvent
  Private _InstanceContext As InstanceContext
  Private _RemoteAddress As Uri
  Private _Client As CoreUIClient
  Private _LastErrorMsg As String
  Private _StationMaster As StationMaster
  Private _LastErrorCode As ErrorCode = ErrorCode.Success
  Private _LastVerificationStatus As String = ""
  Private _DBConnectDate As Date
  Private _DBLastConnectCheck As Date
  Public Delegate Sub ConnectionStatusChangedDelegate(ByVal sender As Object, ByVal IsConnected As Boolean)
  Public Event ConnectionStatusChanged As ConnectionStatusChangedDelegate

  Public Overrides ReadOnly Property Name As String
    Get
      Return "Pridanor Station Control"
    End Get
  End Property
  ''' <summary>
  ''' Opened only means the channel state; the channel can stay Opened after the server has gone,
  ''' which is why ThreadMain pings with GetVersion.
  ''' </summary>
  Public ReadOnly Property IsConnected As Boolean
    Get
      Return _Client IsNot Nothing AndAlso _Client.State = CommunicationState.Opened
    End Get
  End Property

  ''' <summary>
  ''' The client is created here but not opened; ThreadMain's first Subscribe opens it.
  ''' </summary>
  Sub New(ByVal EndPointName As String)
    MyBase.New()
    _EndPointName = EndPointName
    _DBSystemNotAvailable = New ManualResetEvent(False)
    _WakeUpEvent = New ManualResetEvent(False)
    _InstanceContext = New InstanceContext(New CoreUICallbackHandler)
    _Client = New CoreUIClient(_InstanceContext, _EndPointName)
  End Sub
  Protected Sub Connect()


  End Sub
  Public Function GetAllStations() As List(Of StationInfo)
    Try
      If IsConnected Then
        Return _Client.GetAllStations
      End If
    Catch ex As Exception

    End Try
    Return New List(Of StationInfo)
  End Function
  ''' <summary>
  ''' False when disconnected, when the call fails or when the service answers False.
  ''' </summary>
  Public Function UpdateStationList() As Boolean
    Try
      If IsConnected Then
        Return _Client.UpdateStationList()
      End If
    Catch ex As Exception

    End Try
    Return False
  End Function
  ''' <summary>
  ''' Unlike the other queries, this returns Nothing on failure, so callers must check for Nothing.
  ''' </summary>
  Public Function GetServiceStatuses() As List(Of ServiceStatus)
    Try
      If IsConnected Then
        Return _Client.GetServiceStatuses()
      End If
    Catch ex As Exception

    End Try
    Return Nothing
  End Function
  Protected Overrides Sub ThreadMain()
    Dim WaitHandles(2) As WaitHandle, Result As Integer
    Dim CancelThreadFlg As Boolean = False
    Dim LastConnectedFlg As Boolean = False
    Dim CurrentTimer As Integer = CDefaultRetryTimer
    Dim RetryTimer As Stopwatch

    _DBConnectDate = Date.Now
    _DBLastConnectCheck = Date.Now.Subtract(New TimeSpan(0, 0, 10))
    WaitHandles(0) = _WakeUpEvent
    WaitHandles(1) = _NewClient
    WaitHandles(2) = MyBase.ShutdownEvent
    _CreationRetryMs = 1
    RetryTimer = New Stopwatch

    RetryTimer.Start()
    Do

      Try
        ' The 100 ms shutdown poll also paces every pass of the loop.
        If ShutdownEvent.WaitOne(100, False) Then
          CancelThreadFlg = True
        Else
          ' Replaces a closed client with a new proxy, because a faulted or aborted channel cannot
          ' be reopened.
          If _NewClient.WaitOne(0, False) Then
            CloseClient()

            _NewClient.Reset()
            RaiseEvent ConnectionStatusChanged(Me, False)
            _Client = New CoreUIClient(_InstanceContext, _EndPointName)
            RetryTimer = Stopwatch.StartNew
          End If
          If Not IsConnected Then
            CurrentTimer = CDefaultRetryTimer
            ' Raises the False status once per drop, not on every disconnected pass.
            If LastConnectedFlg Then
              RetryTimer = Stopwatch.StartNew
              RaiseEvent ConnectionStatusChanged(Me, False)
              LastConnectedFlg = False
            End If
            ' Worked example: a failed subscribe closes the client, the wait wakes on _NewClient,
            ' the next pass builds a new proxy and restarts RetryTimer near 0, which is not above
            ' 1, so it waits 5000 ms. After the 100 ms poll, about 5100 ms have elapsed and the
            ' next attempt runs.
            If RetryTimer.ElapsedMilliseconds > _CreationRetryMs Then
              RetryTimer.Reset()
              If Not ClientSubscribe() Then
                RetryTimer = Stopwatch.StartNew

              Else
                LastConnectedFlg = True
                RaiseEvent ConnectionStatusChanged(Me, True)
              End If
            End If

          Else
            CurrentTimer = CDefaultInfoTimer
          End If
          ' The result is the index of the signaled handle (0 wake-up, 1 new client, 2 shutdown),
          ' or WaitTimeout when the full CurrentTimer elapsed.
          Result = WaitHandle.WaitAny(WaitHandles, CurrentTimer, False)
          ' GetVersion serves as a keep-alive; when it fails the client is closed (a dead server
          ' leaves the channel Opened on Mono) and the reconnect path runs.
          If WaitHandle.WaitTimeout = Result AndAlso IsConnected Then
            Try
              _Client.GetVersion()
            Catch ex As Exception
              CloseClient()
            End Try
          End If

        End If

      Catch ex As Exception
        AppLogger.LogMsg(LogLevel.Exception, "ThreadMain() Exception: {0}", ex)
      End Try

    Loop Until CancelThreadFlg
    ' Final close unsubscribes while the connection is still open, so the service stops calling
    ' back after shutdown.
    CloseClient()
  End Sub
  ''' <summary>
  ''' A failure closes the client, which sets _NewClient, so the loop retries with a fresh proxy.
  ''' </summary>
  Private Function ClientSubscribe() As Boolean
    Try
      _Client.Subscribe()
    Catch ex As Exception
      CloseClient()
      Return False
    End Try

    Return True
  End Function
  ''' <summary>
  ''' Unsubscribes only while open, so the service stops calling back. The client is then aborted:
  ''' Close on a duplex channel stalls on Mono. This always leaves _Client as Nothing and sets _NewClient.
  ''' </summary>
  Private Sub CloseClient()
    Try
      If _Client IsNot Nothing Then
        If _Client.State <> CommunicationState.Faulted Then
          If IsConnected Then
            _Client.Unsubscribe()
          End If
          _Client.Abort()
        Else
          _Client.Abort()
        End If

      End If
    Catch ex As Exception
      ' On Mono Abort itself throws when the channel could never be created; then there is nothing to abort.
      Try
        _Client.Abort()
      Catch
      End Try
    Finally
      _Client = Nothing
    End Try
    _NewClient.Set()
  End Sub
End Class
