Imports System.Runtime.Serialization

''' <summary>
''' A tag observation (deactivation) sent to the Core Service by LogObservation.
''' </summary>
<Serializable(), DataContract(), DebuggerDisplay("{TagId} @ {TimeStamp}")>
Public Class Observation
    <DataMember(Order:=0)> Public TagId As String
    <DataMember(Order:=1)> Public TimeStamp As Date

    ''' <summary>
    ''' A copy, so the queues never share the caller's instance.
    ''' </summary>
    Public Function Clone() As Observation
        Return DirectCast(MemberwiseClone(), Observation)
    End Function
End Class
