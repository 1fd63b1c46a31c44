' Stand-in for the outside licence library LogicNP.CryptoLicensing (not available here). The
' vendor's verification of signed licence codes cannot be had, so this stand-in can verify no code:
' every licence it is asked about is reported as not valid, and no feature is present.
Namespace LogicNP.CryptoLicensing

    Public Enum LicenseStatus
        Valid = 0
        NotValidated
        InvalidSignature
    End Enum

    Public Class CryptoLicense

        ''' <summary>The signed licence code; none is stored on this station.</summary>
        Public Property LicenseCode As String

        Public ReadOnly Property Status As LicenseStatus
            Get
                Return If(String.IsNullOrEmpty(LicenseCode), LicenseStatus.NotValidated, LicenseStatus.InvalidSignature)
            End Get
        End Property

        Public Function IsFeaturePresentEx(featureIndex As Integer) As Boolean
            Return Status = LicenseStatus.Valid
        End Function

    End Class

End Namespace
