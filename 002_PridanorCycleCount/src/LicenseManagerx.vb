Imports LogicNP.CryptoLicensing

''' <summary>
''' The program's licence check: a feature is licensed only when CryptoLicensing reports this
''' station's licence valid and holding that feature.
''' </summary>
Public Class LicenseManagerx

    Public Enum Features
        ClientCycleCount = 1
    End Enum

    Public Shared Function IsValid(feature As Features) As Boolean
        Dim lic As New CryptoLicense()
        Return lic.Status = LicenseStatus.Valid AndAlso lic.IsFeaturePresentEx(CInt(feature))
    End Function

End Class
