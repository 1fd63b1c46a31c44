' Wraps a list of AisleAntennaConfig entries and a count in a CoreMessage as the
' AisleAntennaConfig_GetAll reply. The error constructor leaves the list Nothing, while the list
' constructor allocates a new list and copies the given entries into it.
Imports System.Runtime.Serialization


''' <summary>
''' Returns a list of AisleAntennaConfig entries
''' </summary>
<Serializable(), DataContract, System.Diagnostics.DebuggerDisplay("{ToString(),nq}"), CLSCompliant(False)>
Public Class AisleAntennaConfigListResponse
    Inherits CoreMessage

    <DataMember(Order:=0)> Public AisleAntennaConfigList As List(Of AisleAntennaConfig)
    <DataMember(Order:=1)> Public AisleAntennaConfigCnt As Integer

    Public Sub New()
    End Sub

    Public Sub New(ByVal ErrCode As ErrorCode, ByVal ErrMsg As String)
        MyBase.New(ErrCode, ErrMsg)
    End Sub

    Public Sub New(ByVal value As List(Of AisleAntennaConfig))
        AisleAntennaConfigList = New List(Of AisleAntennaConfig)

        If Not AisleAntennaConfigList Is Nothing Then
            AisleAntennaConfigList.AddRange(value)
        End If
    End Sub


End Class
