' Carries the result of station authentication: the AuthToken on success, or the inherited error
' code and message when the error constructor is used. AuthToken is a required data member, so
' deserializing a reply that lacks it fails, while StationType may be absent.
Imports System.Runtime.Serialization

''' <summary>
''' Data returned from an Authentication action call.
''' </summary>
<Serializable, DataContract, System.Diagnostics.DebuggerDisplay("{ToString(),nq}"), CLSCompliant(False)> _
Public Class CoreAuthResponse
    Inherits CoreMessage


    ''' <summary>
    ''' Token which identifies the calling Station.
    ''' </summary>
    <DataMember(Order:=0, IsRequired:=True)> Public AuthToken As String

    <DataMember(Order:=1, IsRequired:=False)> Public StationType As String


    Public Sub New()
        MyBase.New()
    End Sub

    Public Sub New(ByVal ErrCode As ErrorCode, ByVal ErrMsg As String)
        MyBase.New(ErrCode, ErrMsg)
    End Sub

    Public Sub New(ByVal AuthToken As String)
        MyBase.New()
        Me.AuthToken = AuthToken
    End Sub

    ''' <summary>
    ''' Shows the inherited error fields when IsError is set, and otherwise shows the token and
    ''' station type.
    ''' </summary>
    Public Overrides Function ToString() As String
        If Me.IsError Then
            Return String.Format("ERROR: [ {0} - {1} ]", Me.ErrCode, Me.ErrMsg)
        Else
            Return String.Format("AuthToken:  {0} StationType {1}", Me.AuthToken, Me.StationType)
        End If
    End Function
End Class
