Imports Pridanor.CycleCount

''' <summary>The station's jobs driven as a user and the devices drive them, through frmMain and clsSystemManager.</summary>
Public Class StationTests

    <Fact>
    Public Sub MainWindowStartsTheSystemManagerAndItsEventLoop()
        Using st As New Station("Devices")
            ' StateChanged(Startup) from the manager's thread reaches the window.
            st.WaitForState("System Starting")
            ' The manager is already running once the window has been shown.
            Assert.True(st.Manager.IsRunning)
            ' The loop handles the I/O connection event: the window's I/O status follows.
            Assert.True(Station.WaitFor(Function() CBool(st.FormField("mIOCtrlConnStatus"))), "I/O connection never reached the window")
            ' The state is checked again after I/O connects: without the database and the Core
            ' service, startup stays at System Starting.
            st.WaitForState("System Starting")
        End Using
    End Sub

    <Fact>
    Public Sub StartupReachesReadyOnceCoreReaderAndIoAreUp()
        Using st As New Station("SqlServer", "CoreService", "Devices")
            st.WaitForState("Ready to Scan")
            Assert.True(CBool(st.FormField("mCoreAuthStatus")))
            Assert.True(CBool(st.FormField("mRFIDCtrl1ConnStatus")))
            Assert.True(CBool(st.FormField("mIOCtrlConnStatus")))
            ' Losing the Core service turns the core status back.
            st.StandIns.Single(Function(s) s.Output.Any(Function(l) l.Contains("/CoreService"))).Dispose()
            ' This gets 40 seconds instead of the default 20, since the flag only drops once the
            ' manager notices the service is gone.
            Assert.True(Station.WaitFor(Function() Not CBool(st.FormField("mCoreAuthStatus")), 40000), "core status kept after the service was lost")
        End Using
    End Sub

    <Fact>
    Public Sub OpenCycleCountOpensTheCountOnTheCoreServiceAndStartsCounting()
        Using st As New Station("SqlServer", "CoreService", "Devices")
            Dim opened As Integer = 0
            ' The manager raises StateChanged on its own thread, hence Interlocked. The handler
            ' counts entries into OpenCycleCount.
            AddHandler st.Manager.StateChanged, Sub(s, oldState, newState) If newState = clsSystemManager.SysState.OpenCycleCount Then Threading.Interlocked.Increment(opened)
            st.OpenCount()
            ' Exactly one entry, so one button click opens the count only once.
            Assert.Equal(1, opened)
            Dim mgr As clsSystemManager = st.Manager
            Assert.Equal("OPEN", mgr.mCycleCountMstr.Status)
            Assert.Equal(mgr.mCycleCountMstr.RecId, mgr.mCCMstrKey)
            ' 3 aisles and 13 bays are the totals the opened count reports.
            Assert.Equal({3, 13}, {mgr.Aisles_Total, mgr.Bays_Total})
            Assert.Equal("Close Cycle Count", st.Text("btnOpenCycleCnt"))
            Dim master As XElement = st.ServiceState("CycleCountMstr").Single()
            Assert.Equal({mgr.mCCMstrKey.ToString(), "OPEN"}, {Station.Field(master, "RecId"), Station.Field(master, "Status")})
        End Using
    End Sub

    <Fact>
    Public Sub OpenCycleCountFailsWhileTheLocalDatabaseIsDown()
        ' Without SqlServer nothing listens on the configured local port, so the local database is
        ' down.
        Using st As New Station("CoreService", "Devices")
            st.WaitForState("Ready to Scan")
            st.Click("btnOpenCycleCnt")
            Assert.True(Station.WaitFor(Function() st.Text("lblMessage").Contains("NOT Opened")), st.Text("lblMessage"))
            ' Waiting two more seconds catches a late move into Cycle Counting.
            Threading.Thread.Sleep(2000)
            Assert.NotEqual("Cycle Counting", st.Text("lblCurrentState"))
        End Using
    End Sub

    <Fact>
    Public Sub BayTagLoadsTheAisleAndPalletTagsAreCountedByLevel()
        Using st As New Station("SqlServer", "CoreService", "Devices")
            st.OpenCount()
            ' A pallet before any bay tag has no location: dropped.
            st.Send("reader1 PLATE 3 20000001 -55")
            ' No local row is written for a plate read before any bay tag.
            Assert.Null(Station.LocalRow("20000001"))

            ' The longer settle time gives the bay tag time to load the aisle's expected pallets.
            st.Send("reader1 BAY 1 PRI1 001 01 -50", 4000)
            Assert.Equal("New Location Detected: 001 / 01", st.Text("lblMessage"))
            Dim mgr As clsSystemManager = st.Manager
            Assert.True(CType(Station.NonPublic(mgr, "mCurrAntennaMstr"), RenleTro.GalaxyTrack.Pridanor.Core.AntennaMaster).Reader3Ant4Enabled)
            ' Six pallets are expected at this location; each one gets a local row with status
            ' Expected, such as plate 20000004.
            Assert.Equal(6, mgr.ExpectedPallets)
            Assert.Equal("Expected", Station.LocalRow("20000004").Status)

            ' Reader 1 antenna 3 is level A, reader 2 antenna 1 level B: an expected plate is Seen,
            ' an unexpected one Unknown; a stronger read replaces the stored one, a weaker one does not.
            st.Send("reader1 PLATE 3 20000001 -55")
            st.Send("reader2 PLATE 1 29999999 -60")
            Assert.Equal({"20000001 - -55"}, st.Pallets("lvwL1"))
            Assert.Equal({"29999999 - -60"}, st.Pallets("lvwL2"))
            ' Reader 1 antenna 4 also counts as level A. Its -45 read is stronger than the stored
            ' -55, so it replaces it.
            st.Send("reader1 PLATE 4 20000001 -45")
            ' A -70 read is weaker than -45 and is ignored.
            st.Send("reader1 PLATE 3 20000001 -70")
            Dim seen As RenleTro.GalaxyTrack.Pridanor.Core.CycleCountDtl = Station.LocalRow("20000001")
            ' GT_Location joins aisle 001, bay 01 and the level letter: "001" + "01" + "A" gives
            ' "00101A".
            Assert.Equal({"Seen", "-45", "00101A"}, {seen.Status, seen.RSSI.ToString(), seen.GT_Location})
            Assert.Equal({"20000001 - -45"}, st.Pallets("lvwL1"))
            Assert.Equal({"Unknown", "00101B"}, {Station.LocalRow("29999999").Status, Station.LocalRow("29999999").GT_Location})
        End Using
    End Sub

    <Fact>
    Public Sub EndOfAisleUploadsTheChangedRowsAndAFailedUploadKeepsThemUnsent()
        Using st As New Station("SqlServer", "CoreService", "Devices")
            st.OpenCount()
            st.Send("reader1 BAY 1 PRI1 001 01 -50", 4000)
            st.Send("reader1 PLATE 3 20000001 -55")
            ' The END OF tag ends the aisle, which uploads the changed rows and marks them Sent
            ' locally.
            st.Send("reader1 BAY 1 PRI1 END OF -50", 4000)
            Assert.Equal("Task Completed", st.Text("lblMessage"))
            Assert.Equal("Sent", Station.LocalRow("20000001").Status)
            ' The service keeps the status the row had when it was uploaded, Seen, not the local
            ' Sent.
            Dim uploaded As XElement = st.ServiceState("CycleCountDtl").Single(Function(d) Station.Field(d, "LicensePlate") = "20000001")
            Assert.Equal({"Seen", "00101A"}, {Station.Field(uploaded, "Status"), Station.Field(uploaded, "GT_Location")})
            Assert.Equal(1, st.Manager.Bays_Counted)

            ' With the Core service gone, the next aisle's rows stay unsent and the window says so.
            st.Send("reader1 BAY 1 PRI1 002 01 -50", 4000)
            st.Send("reader1 PLATE 3 20000007 -55")
            st.StandIns.Single(Function(s) s.Output.Any(Function(l) l.Contains("/CoreService"))).Dispose()
            ' Each aisle end has its own end tag (another TID).
            st.Send("reader1 BAY 1 PRI1 END OF -50 E2000002", 12000)
            ' The failed upload leaves the row at Seen, so a later upload or sync can still send
            ' it.
            Assert.Equal("Seen", Station.LocalRow("20000007").Status)
            Assert.Contains("SysEventFailed", st.Text("lblMessage"))
        End Using
    End Sub

    <Fact>
    Public Sub PauseStopsReadingUntilResumed()
        Using st As New Station("SqlServer", "CoreService", "Devices")
            st.OpenCount()
            st.Send("reader1 BAY 1 PRI1 001 01 -50", 4000)
            ' The first click pauses counting and shows pnlMessage; the second click at 371
            ' resumes it.
            st.Click("btnPause")
            Assert.True(Station.WaitFor(Function() st.OnUi(Function() st.Control("pnlMessage").Visible)), "pause panel not shown")
            st.Send("reader1 PLATE 3 20000001 -55", 3000)
            ' The read during the pause changes nothing: the row stays Expected and the level A
            ' list stays empty.
            Assert.Equal("Expected", Station.LocalRow("20000001").Status)
            Assert.Empty(st.Pallets("lvwL1"))

            st.Click("btnPause")
            Assert.True(Station.WaitFor(Function() Not st.OnUi(Function() st.Control("pnlMessage").Visible)), "pause panel still shown")
            ' After resuming, the same plate is read again and marked Seen.
            st.Send("reader1 PLATE 3 20000001 -54", 3000)
            Assert.Equal("Seen", Station.LocalRow("20000001").Status)
        End Using
    End Sub

    <Fact>
    Public Sub ManualSyncUploadsOnlyUnsentRowsAndUpdatesHighJump()
        Using st As New Station("SqlServer", "CoreService", "Devices")
            st.WaitForState("Ready to Scan")
            ' No count open: the button only shows its box.
            st.Click("btnSync")
            ' With no count open, the sync button only shows a box, which OK dismisses.
            st.AnswerDialog(System.Windows.Forms.DialogResult.OK)

            st.OpenCount()
            st.Send("reader1 BAY 1 PRI1 001 01 -50", 4000)
            st.Send("reader1 PLATE 3 20000001 -55")
            st.Click("btnSync")
            Assert.True(Station.WaitFor(Function() Station.LocalRow("20000001").Status = "Sent"), "row not marked Sent")
            ' Plate 20000004 was never read, yet its Expected row is also marked Sent, so a sync
            ' uploads every unsent row of the count.
            Assert.Equal("Sent", Station.LocalRow("20000004").Status)
            Assert.True(Station.WaitFor(Function() st.ServiceState("GalaxyTrackToHighjump").Count > 0), "HighJump not updated")
            ' This snapshot of the first upload is compared after the second sync: if it is
            ' unchanged, rows already Sent were not uploaded again.
            Dim firstUpload As String = st.ServiceState("CycleCountDtl").Single(Function(d) Station.Field(d, "LicensePlate") = "20000001").ToString()

            st.Send("reader1 PLATE 4 20000002 -50")
            st.Click("btnSync")
            Assert.True(Station.WaitFor(Function() Station.LocalRow("20000002").Status = "Sent"), "second row not marked Sent")
            Assert.Equal(firstUpload, st.ServiceState("CycleCountDtl").Single(Function(d) Station.Field(d, "LicensePlate") = "20000001").ToString())
        End Using
    End Sub

    <Fact>
    Public Sub CloseCycleCountClosesItOnTheServiceAndANewCountOpensCleanly()
        Using st As New Station("SqlServer", "CoreService", "Devices")
            st.OpenCount()
            Dim firstKey As Integer = st.Manager.mCCMstrKey
            st.Send("reader1 BAY 1 PRI1 001 01 -50", 4000)
            st.Send("reader1 PLATE 3 20000001 -55")
            ' While a count is open the same button closes it, after a confirmation box that is
            ' answered with OK.
            st.Click("btnOpenCycleCnt")
            st.AnswerDialog(System.Windows.Forms.DialogResult.OK)
            ' A closed count leaves mCCMstrKey at -1.
            Assert.True(Station.WaitFor(Function() st.Text("lblMessage") = "Task Completed" AndAlso st.Manager.mCCMstrKey = -1), "count not closed")
            Assert.Equal("Open Cycle Count", st.Text("btnOpenCycleCnt"))
            Assert.Empty(st.Pallets("lvwL1"))
            Dim closed As XElement = st.ServiceState("CycleCountMstr").Single()
            Assert.NotEqual("OPEN", Station.Field(closed, "Status"))
            ' Closing clears both local tables, the count master and its locations.
            Assert.Equal(0, Station.LocalCount("CycleCountMstr") + Station.LocalCount("CycleCountLocations"))

            ' The reset input returns to Ready, and the next count starts from the expected pallets again.
            st.Send("io IN 0 1", 0)
            st.OpenCount()
            ' The new count's key is the previous one plus one.
            Assert.Equal(firstKey + 1, st.Manager.mCCMstrKey)
            st.Send("reader1 BAY 1 PRI1 001 02 -50", 4000)
            Assert.Equal(6, st.Manager.ExpectedPallets)
            ' A plate that was Seen in the closed count starts again as Expected in the new one.
            Assert.Equal("Expected", Station.LocalRow("20000001").Status)
        End Using
    End Sub

End Class
