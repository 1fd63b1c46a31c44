' Stand-ins for the string-hiding helpers that the obfuscated dsGalaxyTrack pieces call
' (bqPHZg8UgLTUTA2vnh.rGEd1ajW6vdv2b6RNi, Y3ppf2oWPbNOX81mCV.Nb7WSxYShjvr3kq1CK,
' ProtectedStrings.StringStore). They hold no string table and return no plain text: a string
' is the index it was asked for, written as digits; a test is False; the start-up call does nothing.

Namespace bqPHZg8UgLTUTA2vnh
    Public NotInheritable Class rGEd1ajW6vdv2b6RNi
        Public Shared Function Uojh0nlU1K(ByVal index As Integer) As String
            Return index.ToString(Globalization.CultureInfo.InvariantCulture)
        End Function

        Public Shared Function w0PhEkdNsi(ByVal index As Integer) As Boolean
            Return False
        End Function
    End Class
End Namespace

Namespace Y3ppf2oWPbNOX81mCV
    Public NotInheritable Class Nb7WSxYShjvr3kq1CK
        Public Shared Sub SLV0fFIsptsZtjvFft17()
        End Sub
    End Class
End Namespace

Namespace ProtectedStrings
    Public NotInheritable Class StringStore
        Public Shared Function GetString(ByVal index As Integer) As String
            Return index.ToString(Globalization.CultureInfo.InvariantCulture)
        End Function
    End Class
End Namespace
