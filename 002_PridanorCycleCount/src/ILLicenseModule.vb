''' <summary>
''' Holds no state or behavior; its only member is an empty parameterless constructor.
''' </summary>
Friend Class ILLicenseModule

    Public Sub New()
    End Sub

End Class
