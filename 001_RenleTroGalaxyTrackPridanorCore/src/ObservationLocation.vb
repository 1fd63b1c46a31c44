Imports System.Runtime.Serialization

''' <summary>
''' The location a station reports to the Core Service by LogLocation.
''' </summary>
<Serializable(), DataContract(), DebuggerDisplay("{Location} @ {TimeStamp}")>
Public Class ObservationLocation
    <DataMember(Order:=0)> Public Location As String
    <DataMember(Order:=1)> Public TimeStamp As Date
End Class
