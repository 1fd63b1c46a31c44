Imports System.Runtime.Serialization

''' <summary>
''' A station as the Core Service sees it, listed by GetAllStations and sent with StationChanged.
''' </summary>
<Serializable(), DataContract(), DebuggerDisplay("{StationName} Connected={IsConnected}")>
Public Class StationInfo
    <DataMember(Order:=0)> Public StationName As String
    <DataMember(Order:=1)> Public IsConnected As Boolean
    <DataMember(Order:=2)> Public LastSeen As Date
End Class
