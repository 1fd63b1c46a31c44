Imports System.Runtime.Serialization

''' <summary>
''' A station's master record, listed by GetStationList and kept by InsertStation, UpdateStation and
''' DeleteStation (by LineNumber).
''' </summary>
<Serializable(), DataContract(), DebuggerDisplay("{LineNumber}: {StationName}")>
Public Class StationMaster
    <DataMember(Order:=0)> Public LineNumber As String
    <DataMember(Order:=1)> Public StationName As String
End Class
