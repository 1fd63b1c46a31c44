Imports System.Runtime.Serialization

''' <summary>
''' The station's state as sent to the Core Service by SetStationStatus.
''' </summary>
<Serializable(), DataContract(), DebuggerDisplay("Enabled={IsEnabled}, Running={IsRunning}")>
Public Class StationStatus
    <DataMember(Order:=0)> Public IsEnabled As Boolean
    <DataMember(Order:=1)> Public IsRunning As Boolean
End Class
