' Wraps AntennaConfig entries and their count in a CoreMessage as the AntennaConfig_GetAll reply.
' Each constructor allocates a fresh list. The list constructor copies the entries and sets
' AntennaConfigCnt from value.Count, so three entries give 3.
Imports System.Runtime.Serialization

<Serializable(), CLSCompliant(False), DataContract, System.Diagnostics.DebuggerDisplay("{ToString(),nq}")>
Public Class AntennaConfigResponse
    Inherits CoreMessage
    <DataMember(Order:=0)> Public AntennaConfig As List(Of AntennaConfig)
    <DataMember(Order:=1)> Public AntennaConfigCnt As Integer

    Public Sub New()
        MyBase.New()
        AntennaConfig = New List(Of AntennaConfig)
    End Sub

    Public Sub New(ByVal ErrCode As ErrorCode, ByVal ErrMsg As String)
        MyBase.New(ErrCode, ErrMsg)
        AntennaConfig = New List(Of AntennaConfig)
    End Sub

    Public Sub New(ByVal value As List(Of AntennaConfig))
        MyBase.New()
        AntennaConfig = New List(Of AntennaConfig)
        If Not AntennaConfig Is Nothing Then
            AntennaConfig.AddRange(value)
        End If

        AntennaConfigCnt = value.Count
    End Sub

End Class
