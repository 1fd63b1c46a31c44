Imports System.Runtime.Serialization

''' <summary>
''' The state of one of the Core Service's parts (such as its database), listed by GetServiceStatuses.
''' </summary>
<Serializable(), DataContract(), DebuggerDisplay("{ServiceName} Running={IsRunning}")>
Public Class ServiceStatus
    <DataMember(Order:=0)> Public ServiceName As String
    <DataMember(Order:=1)> Public IsRunning As Boolean
End Class
