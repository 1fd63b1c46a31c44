' Stand-in for the outside library GalaxyTrack.Pridanor.TagStructure (not available here): the bay
' and license-plate tag types, LicensePlateData and the two factories. The 96-bit EPC layouts are
' this stand-in's own design (12 bytes = 24 hex digits; text is ASCII, right-padded with 00 bytes):
'   Bay tag:           byte 0 = 42 ('B'), bytes 1-4 warehouse, 5-8 aisle, 9-10 bay, byte 11 = 00.
'                      e.g. PRI1 / 01 / 03 = 42 50524931 30310000 3033 00
'                      The end-of-aisle marker is a bay tag with aisle "END" and bay "OF".
'   License plate tag: byte 0 = 4C ('L'), bytes 1-11 the plate (up to 11 characters).
'                      e.g. 00012345 = 4C 3030303132333435000000
'                      LicensePlateFull is the plate as written; LicensePlate drops its leading zeros.
' Any other header, length, non-hex digit or non-printable character is a foreign EPC: the
' TryConvert functions return Nothing for it (they never throw).
Imports System.Text
Imports RenleTro.RFID.EPCglobal.TDS

Namespace GalaxyTrack.Pridanor.TagStructure

    Friend Module TagLayout
        Public Const BayHeader As Byte = &H42
        Public Const LicensePlateHeader As Byte = &H4C

        ''' <summary>The 12 EPC bytes of hex when it has the given header and printable padded text, else Nothing.</summary>
        Friend Function Decode(hex As String, header As Byte) As Byte()
            Dim b() As Byte = EPCEncoding.ParseHex(hex)
            If b Is Nothing OrElse b.Length <> 12 OrElse b(0) <> header Then Return Nothing
            For i As Integer = 1 To 11
                If b(i) <> 0 AndAlso (b(i) < &H20 OrElse b(i) > &H7E) Then Return Nothing
            Next
            Return b
        End Function

        Friend Function Text(b() As Byte, start As Integer, length As Integer) As String
            Return Encoding.ASCII.GetString(b, start, length).TrimEnd(ChrW(0), " "c)
        End Function
    End Module

    Public Class BayTag96
        Inherits EPCEncoding

        Private Sub New(b() As Byte)
            MyBase.New(b)
            Warehouse = Text(b, 1, 4) : Aisle = Text(b, 5, 4) : Bay = Text(b, 9, 2)
        End Sub

        Public ReadOnly Property Warehouse As String
        Public ReadOnly Property Aisle As String
        Public ReadOnly Property Bay As String

        Public Shared Function TryConvertTagHexToBayTag96(hex As String) As BayTag96
            Dim b() As Byte = Decode(hex, BayHeader)
            If b Is Nothing OrElse b(11) <> 0 Then Return Nothing
            Return New BayTag96(b)
        End Function
    End Class

    Public Class LicensePlateTag96
        Inherits EPCEncoding

        Private Sub New(b() As Byte)
            MyBase.New(b)
            LicensePlateFull = Text(b, 1, 11)
            LicensePlate = LicensePlateFull.TrimStart("0"c)
        End Sub

        Public ReadOnly Property LicensePlate As String
        Public ReadOnly Property LicensePlateFull As String

        Public Shared Function TryConvertTagHexToLicensePlateTag96(hex As String) As LicensePlateTag96
            Dim b() As Byte = Decode(hex, LicensePlateHeader)
            Return If(b Is Nothing, Nothing, New LicensePlateTag96(b))
        End Function
    End Class

    ''' <summary>One pallet read: the plate, the antenna and RSSI it was read with, and its rack level.</summary>
    Public Class LicensePlateData
        Public Sub New(lp As LicensePlateTag96, antenna As Integer, rssi As Integer, level As String)
            LPTag = lp : Me.Antenna = antenna : Me.RSSI = rssi : Me.Level = level
        End Sub
        Public ReadOnly Property LPTag As LicensePlateTag96
        Public ReadOnly Property Antenna As Integer
        Public Property RSSI As Integer
        Public Property Level As String
    End Class

    ''' <summary>The layouts above are fixed in this stand-in, so registering has nothing to add.</summary>
    Public NotInheritable Class BayTag96Factory
        Public Shared Sub Register()
        End Sub
    End Class

    Public NotInheritable Class LicensePlateTagFactory
        Public Shared Sub Register()
        End Sub
    End Class

End Namespace
