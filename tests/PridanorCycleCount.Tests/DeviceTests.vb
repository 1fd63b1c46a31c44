Imports System.Collections.Concurrent
Imports GalaxyTrack.Pridanor.TagStructure
Imports Pridanor.CycleCount

''' <summary>Devices (issue 6): the EPC layouts reader tags are decoded with, and the product-present sensors.</summary>
Public Class DeviceTests

    <Fact>
    Public Sub BayAndLicensePlateEpcsDecodeAndAForeignEpcDoesNot()
        Dim bay As BayTag96 = BayTag96.TryConvertTagHexToBayTag96("4250524931454E44004F4600")
        Assert.Equal({"PRI1", "END", "OF"}, {bay.Warehouse, bay.Aisle, bay.Bay})
        Dim lp As LicensePlateTag96 = LicensePlateTag96.TryConvertTagHexToLicensePlateTag96("4C3030303132333435000000")
        Assert.Equal({"00012345", "12345"}, {lp.LicensePlateFull, lp.LicensePlate})
        Assert.Equal("4C3030303132333435000000", DirectCast(lp, RenleTro.RFID.EPCglobal.TDS.EPCEncoding).GetHexString())
        ' A plate is no bay tag, and a foreign (SGTIN-96) EPC is neither: Nothing, no exception.
        Assert.Null(BayTag96.TryConvertTagHexToBayTag96("4C3030303132333435000000"))
        Assert.Null(BayTag96.TryConvertTagHexToBayTag96("3034257BF7194E4000001A85"))
        Assert.Null(LicensePlateTag96.TryConvertTagHexToLicensePlateTag96("3034257BF7194E4000001A85"))
    End Sub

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
