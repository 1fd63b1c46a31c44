Imports System.Collections.Concurrent
Imports System.Reflection
Imports Pridanor.CycleCount

''' <summary>Devices (issue 6): the product-present sensors, the tag counts, reader 3's mode and a failed start-up.</summary>
Public Class DeviceTests

    <Fact>
    Public Sub SensorSetsPresentAfterTheConfiguredDelayAndClearsAtOnce()
        ' Presence must last 0.3 s before it is reported.
        App.Configuration = New AppConfig With {.ProductPresent_Seconds = 0.3}
        Dim pp As New clsProductPresent()
        Dim raised As New BlockingCollection(Of String)
        ' Each event is recorded as "input=isPresent", so order and values can be compared as
        ' strings.
        AddHandler pp.ProdtPresentIsPresent, Sub(s, input, isPresent) raised.Add(input & "=" & isPresent)
        Dim r As String = Nothing
        Try
            Dim sw As Stopwatch = Stopwatch.StartNew()
            pp.SetTempProdPresent(3, True)
            ' Right after the set the input still reads False, because the delay has not passed.
            Assert.False(pp(3))
            Assert.True(raised.TryTake(r, 5000))
            Assert.Equal("3=True", r)
            ' The 250 ms lower bound allows timer slack just under the 300 ms delay.
            Assert.InRange(sw.ElapsedMilliseconds, 250L, 5000L)
            Assert.True(pp.cProductPresent(3))

            pp.SetTempProdPresent(3, False)
            Assert.False(pp(3))
            ' A zero timeout: the cleared event must already have been raised when
            ' SetTempProdPresent returns.
            Assert.True(raised.TryTake(r, 0))
            Assert.Equal("3=False", r)

            ' A presence that drops before the delay is never reported as present.
            pp.SetTempProdPresent(PresentCode.Reader3_Antenna_2_Sensor, True)
            pp.SetTempProdPresent(PresentCode.Reader3_Antenna_2_Sensor, False)
            Assert.True(raised.TryTake(r, 0))
            ' Reader3_Antenna_2_Sensor is reported as input 7.
            Assert.Equal("7=False", r)
            ' 700 ms is well past the 300 ms delay, so no late True may follow.
            Assert.False(raised.TryTake(r, 700))
            Assert.False(pp.GetProdPresent(PresentCode.Reader3_Antenna_2_Sensor))
        Finally
            pp.Shutdown()
        End Try
    End Sub

    <Fact>
    Public Sub TagManagerCountsATagReadAgainAfterItsTimeoutAndABadTagOnce()
        Dim tags As New TagManager(0UI, 100, 50, 20000)   ' entries expire after 100 ms; not started, so never swept
        tags.AddTag("A")
        Threading.Thread.Sleep(200)
        ' 200 ms is past the 100 ms expiry, so the same tag counts as new again, and
        ' ProductionCount rises to 2.
        Assert.Equal(TagManager.TagStatus.New, tags.AddTag("A"))
        Assert.Equal(2UI, tags.ProductionCount)
        tags.MarkTagBad("A")
        ' Marking the same tag bad twice lowers the count only once: from 2 to 1.
        tags.MarkTagBad("A")
        Assert.Equal(1UI, tags.ProductionCount)
        ' Marked bad after the counter was reset: the count stays at zero.
        tags.AddTag("B")
        tags.ResetProductionCounter()
        tags.MarkTagBad("B")
        Assert.Equal(0UI, tags.ProductionCount)
    End Sub

    <Fact>
    Public Sub Reader3TakesTheReaderModeNamedInTheSettings()
        App.Configuration = New AppConfig With {.Reader3_RFID_ReaderMode = "Max Miller"}
        Dim mgr As New clsSystemManager()
        ' The setup method is not public, so it is called through reflection; it builds reader 3
        ' without starting the whole manager.
        GetType(clsSystemManager).GetMethod("Setup_mRFIDCtrl3", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(mgr, Nothing)
        Dim reader As LLRPControl = CType(Station.NonPublic(mgr, "mRFIDCtrl3"), LLRPControl)
        Try
            ' The settings text "Max Miller" must select the MaxMiller mode identifier.
            Assert.Equal(LLRPControl.RFIDMode.RFIDModeIdentifier.MaxMiller, CType(Station.NonPublic(reader, "mMode"), LLRPControl.RFIDMode).ReaderMode)
        Finally
            reader.ShutdownWithWait(2000)
        End Try
    End Sub

    <Fact>
    Public Sub AFailedStartUpEndsTheManagerThread()
        ' A settings file holding 0 s: the product-present timers refuse to start.
        App.Configuration = New AppConfig With {.ProductPresent_Seconds = 0}
        Dim mgr As New clsSystemManager()
        mgr.Start()
        Try
            ' Polls for up to 10 s for the manager thread to end on its own.
            Assert.True(Station.WaitFor(Function() Not mgr.IsRunning, 10000), "manager still running after a failed start-up")
        Finally
            mgr.ShutdownWithWait(2000)
        End Try
    End Sub

End Class
