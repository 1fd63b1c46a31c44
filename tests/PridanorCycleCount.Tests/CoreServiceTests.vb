Imports System.Collections.Concurrent
Imports System.IO
Imports System.Threading
Imports System.Xml
Imports RenleTro.GalaxyTrack.Pridanor.Core

''' <summary>The Core library's controls against the CoreService stand-in (issues 5 and 10). The station control is
''' aimed at a stand-in on a free port (Restart); the UI control reaches one on port 8731 (App.config).</summary>
Public Class CoreServiceTests
    Implements IDisposable

    Private Const StationKey As String = "PRIDANOR-STATION-01"
    Private Const UIPort As String = "8731"

    ''' <summary>A station control on the "CoreService" endpoint, aimed at the stand-in on port.</summary>
    Private Shared Function NewStation(port As String, key As String) As CoreClientControl
        Dim ctrl As New CoreClientControl("CoreService", key)
        ctrl.Restart("CoreService", "net.tcp://127.0.0.1:" & port & "/CoreService", key)
        Return ctrl
    End Function

    ''' <summary>
    ''' Holds every path that NewStateFile handed out, so that Dispose can delete them; xUnit builds
    ''' a new instance for each test and disposes it afterwards.
    ''' </summary>
    Private ReadOnly mStateFiles As New List(Of String)

    Private Function NewStateFile() As String
        ' The GUID in the name keeps tests, and repeated runs, from sharing a state file.
        mStateFiles.Add(Path.Combine(Path.GetTempPath(), "corestate-" & Guid.NewGuid().ToString("N") & ".xml"))
        Return mStateFiles.Last()
    End Function

    Public Sub Dispose() Implements IDisposable.Dispose
        mStateFiles.ForEach(Sub(f) File.Delete(f))
    End Sub

    ''' <summary>The TagIds of the observations the service saved, in order, that start with prefix.</summary>
    Private Shared Function SavedTagIds(stateFile As String, prefix As String) As List(Of String)
        Dim doc As New XmlDocument()
        doc.Load(stateFile)
        ' local-name() matches Observation and TagId whatever XML namespace they are written in,
        ' and document order gives the save order; the prefix filter keeps only the tags of the
        ' calling test's run.
        Return doc.SelectNodes("//*[local-name()='Observation']/*[local-name()='TagId']").Cast(Of XmlNode)().
            Select(Function(n) n.InnerText).Where(Function(t) t.StartsWith(prefix)).ToList()
    End Function

    <Fact>
    Public Sub SignsInWithTheStationKeyAndReportsAWrongKey()
        Dim port As String = StandIn.FreePort().ToString()
        Using svc As New StandIn("CoreService", port, NewStateFile())
            Dim good As CoreClientControl = NewStation(port, StationKey), bad As CoreClientControl = NewStation(port, "NOT-THE-KEY")
            Dim connected As New ManualResetEventSlim(), goodAuth As CoreAuthResponse = Nothing
            ' The BlockingCollection lets this thread wait, with a timeout, for the bad control's
            ' reply; badConnected ORs in every status change, so even a brief True is caught.
            Dim badAuth As New BlockingCollection(Of CoreAuthResponse), badConnected As Boolean = False
            AddHandler good.AuthenticationChanged, Sub(s, a) goodAuth = a
            AddHandler good.ConnectionStatusChanged, Sub(s, c) If c Then connected.Set()
            AddHandler bad.AuthenticationChanged, Sub(s, a) badAuth.Add(a)
            AddHandler bad.ConnectionStatusChanged, Sub(s, c) badConnected = badConnected Or c
            Try
                ' One at a time: Mono's service host lets the second of two sessions opened at once time out.
                good.Start()
                ' Waits up to 15 s for the first True status from the good control before the
                ' wrong key is tried.
                Assert.True(connected.Wait(15000))
                bad.Start()
                Assert.False(goodAuth.IsError)
                Assert.True(good.IsConnected)
                Dim a As CoreAuthResponse = Nothing
                ' Waits up to 15 s for the bad control's first sign-in reply; its code must be
                ' InvalidActivationKey.
                Assert.True(badAuth.TryTake(a, 15000))
                Assert.Equal(ErrorCode.InvalidActivationKey, a.ErrCode)
                ' Or evaluates both operands: the bad control must be disconnected now and must
                ' never have reported a connection.
                Assert.False(bad.IsConnected Or badConnected)

                ' The replies reach the caller.
                Dim antennas As AntennaConfigResponse = Nothing, masters As CycleCntMstrListResponse = Nothing
                Dim byStatus As CycleCntMstrListResponse = Nothing, details As CycleCntDtlListResponse = Nothing
                ' Each call hands its reply back through the ByRef argument; here only the arrival
                ' of a reply is checked.
                good.AntennaConfig_GetAll(antennas) : good.CycleCntMstr_GetAll(masters)
                good.CycleCntMstr_GetByStatus("OPEN", "EA", byStatus) : good.CycleCountDtl_GetByMstrKey(1, details)
                ' The array is typed CoreMessage so that all four reply types can be checked in
                ' one Assert.All.
                Assert.All(New CoreMessage() {antennas, masters, byStatus, details}, Sub(r) Assert.NotNull(r))

                ' With the service gone, a failed call drops the proxy and the next call answers disconnected.
                svc.Dispose()
                Dim hj As HighjumpToGalaxyTrackResponse = Nothing
                ' This first call fails on the dead channel; its result is not checked, because it
                ' is the failure that drops the proxy.
                good.t_rfid_hj_to_Galaxy_GetAll(hj)
                ' With no proxy left, the call returns False and fills in the disconnected reply.
                Assert.False(good.t_rfid_hj_to_Galaxy_GetAll(hj))
                Assert.Equal("Core Service Disconnected", hj.ErrMsg)
            Finally
                ' Runs in Finally so both controls' threads end even when an assertion fails, each
                ' bounded to 3000 ms.
                good.ShutdownWithWait(3000)
                bad.ShutdownWithWait(3000)
            End Try
        End Using
    End Sub

    <Fact>
    Public Sub EmbeddedClientSignsInAndCallsWithItsToken()
        Dim port As String = StandIn.FreePort().ToString()
        Using New StandIn("CoreService", port, NewStateFile())
            Dim client As New CoreServiceEmbeddedClient("CoreServiceEmbedded", "net.tcp://127.0.0.1:" & port & "/CoreServiceEmbedded")
            Try
                ' AuthenticateStation takes the key as Base64 of its UTF-8 bytes; the wrong key
                ' below is encoded the same way.
                Dim key As String = Convert.ToBase64String(Text.Encoding.UTF8.GetBytes(StationKey))
                Dim auth As CoreAuthResponse = client.AuthenticateStation(key)
                Assert.Equal(ErrorCode.Success, auth.ErrCode)
                ' The token from the sign-in goes with each later call; warehouse "PRI1", aisle
                ' "001" must give a non-empty list.
                Dim locs As LocationListResponse = client.GetLocations_ByAisle(auth.AuthToken, "PRI1", "001")
                Assert.Equal(ErrorCode.Success, locs.ErrCode)
                Assert.NotEmpty(locs.LocationList)
                Dim wrong As String = Convert.ToBase64String(Text.Encoding.UTF8.GetBytes("NOT-THE-KEY"))
                Assert.Equal(ErrorCode.InvalidActivationKey, client.AuthenticateStation(wrong).ErrCode)
            Finally
                ' Abort ends the WCF channel without a graceful close, which also works on a
                ' faulted channel.
                client.Abort()
                ' Mono's WCF client leaves an ambient transaction on the calling thread, which later SqlConnections would join.
                Transactions.Transaction.Current = Nothing
            End Try
        End Using
    End Sub

    <Fact>
    Public Sub ObservationsLoggedWhileTheServiceIsDownArriveOnceInOrder()
        ' run holds the first 8 characters of a GUID, so this test's tags, "<run>-01" to
        ' "<run>-20", are told apart from any others in the state file.
        Dim state As String = NewStateFile(), run As String = Guid.NewGuid().ToString("N").Substring(0, 8)
        Dim ids As List(Of String) = Enumerable.Range(1, 20).Select(Function(i) run & "-" & i.ToString("D2")).ToList()
        ' The control is started before any service listens on the port.
        Dim port As String = StandIn.FreePort().ToString(), ctrl As CoreClientControl = NewStation(port, StationKey)
        Try
            ctrl.Start()
            For Each id As String In ids
                ' While disconnected, each of the 20 observations is still accepted, so all of
                ' them must wait in the control's queue.
                Assert.True(ctrl.LogObservation(New Observation With {.TagId = id, .TimeStamp = Date.Now}))
            Next
            ' The service appears only after every observation was logged, so all 20 must reach it
            ' from the offline queue.
            Using New StandIn("CoreService", port, state)
                ' Polls for up to 30 s until at least 20 of this run's tags are saved.
                Assert.True(Station.WaitFor(Function() SavedTagIds(state, run).Count >= ids.Count, 30000))
                ' Shutting down before the exact comparison stops further sends; an equal list
                ' then proves each tag arrived exactly once and in logging order.
                ctrl.ShutdownWithWait(3000)
                Assert.Equal(ids, SavedTagIds(state, run))
            End Using
        Finally
            ' Covers an assertion failing before the inner shutdown.
            ctrl.ShutdownWithWait(3000)
        End Try
    End Sub

    <Fact>
    Public Sub UIControlSubscribesAgainAfterTheServiceRestarts()
        Dim state As String = NewStateFile()
        ' changes receives every connection status, and stations receives each StationInfo the
        ' service calls back with.
        Dim changes As New BlockingCollection(Of Boolean), stations As New BlockingCollection(Of StationInfo)
        Dim onStation As StationChangedDelegate = Sub(t, st) stations.Add(st)
        Dim ui As New CoreUIClientControl("CoreUIService")
        AddHandler ui.ConnectionStatusChanged, Sub(s, c) changes.Add(c)
        ' StationEvent is Shared, so the handler is removed in Finally; otherwise it would stay
        ' attached for later tests.
        AddHandler CoreUICallbackHandler.StationEvent, onStation
        ' Drains status changes and returns True at the first True, or False when none comes
        ' within ms; each TryTake restarts the timeout, so a series of False changes lengthens the
        ' wait.
        Dim connectedAgain As Func(Of Integer, Boolean) = Function(ms)
                                                               Dim c As Boolean
                                                               Do While changes.TryTake(c, ms)
                                                                   If c Then Return True
                                                               Loop
                                                               Return False
                                                           End Function
        Try
            Using New StandIn("CoreService", UIPort, state)
                ui.Start()
                Assert.True(connectedAgain(15000))
                Assert.Contains(ui.GetAllStations(), Function(st) st.StationName = "PRIDANOR-01")
            End Using
            ' A dead server is noticed by the 15 s keep-alive; the control then subscribes again.
            Using New StandIn("CoreService", UIPort, state)
                Assert.True(connectedAgain(45000))
                ' The new subscription gets the service's callbacks: a station signing in is reported.
                Dim ctrl As CoreClientControl = NewStation(UIPort, StationKey)
                ctrl.Start()
                Try
                    Dim st As StationInfo = Nothing
                    ' The sign-in must reach this test through the new subscription's StationEvent
                    ' within 15 s.
                    Assert.True(stations.TryTake(st, 15000))
                    Assert.Equal("PRIDANOR-01", st.StationName)
                Finally
                    ctrl.ShutdownWithWait(3000)
                End Try
            End Using
        Finally
            RemoveHandler CoreUICallbackHandler.StationEvent, onStation
            ' Unsubscribes and stops the UI control whatever the outcome.
            ui.ShutdownWithWait(3000)
        End Try
    End Sub

End Class
