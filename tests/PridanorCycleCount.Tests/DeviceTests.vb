Imports System.Collections.Concurrent
Imports Pridanor.CycleCount

''' <summary>Devices (issue 6): the product-present sensors.</summary>
Public Class DeviceTests

    <Fact>
    Public Sub SensorSetsPresentAfterTheConfiguredDelayAndClearsAtOnce()
        App.Configuration = New AppConfig With {.ProductPresent_Seconds = 0.3}
        Dim pp As New clsProductPresent()
        Dim raised As New BlockingCollection(Of String)
        AddHandler pp.ProdtPresentIsPresent, Sub(s, input, isPresent) raised.Add(input & "=" & isPresent)
        Dim r As String = Nothing
        Try
            Dim sw As Stopwatch = Stopwatch.StartNew()
            pp.SetTempProdPresent(3, True)
            Assert.False(pp(3))
            Assert.True(raised.TryTake(r, 5000))
            Assert.Equal("3=True", r)
            Assert.InRange(sw.ElapsedMilliseconds, 250L, 5000L)
            Assert.True(pp.cProductPresent(3))

            pp.SetTempProdPresent(3, False)
            Assert.False(pp(3))
            Assert.True(raised.TryTake(r, 0))
            Assert.Equal("3=False", r)

            ' A presence that drops before the delay is never reported as present.
            pp.SetTempProdPresent(PresentCode.Reader3_Antenna_2_Sensor, True)
            pp.SetTempProdPresent(PresentCode.Reader3_Antenna_2_Sensor, False)
            Assert.True(raised.TryTake(r, 0))
            Assert.Equal("7=False", r)
            Assert.False(raised.TryTake(r, 700))
            Assert.False(pp.GetProdPresent(PresentCode.Reader3_Antenna_2_Sensor))
        Finally
            pp.Shutdown()
        End Try
    End Sub

End Class
