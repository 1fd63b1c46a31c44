' Carries one aisle's antenna setting as a CoreMessage data contract and compares instances by
' value. Callers fill it through the three-value constructor, or use the error constructor to set
' the inherited ErrCode and ErrMsg instead. The = and <> operators go through CompareTo into the
' shared Compare.
Imports System.ServiceModel
Imports System.Runtime.Serialization


<Serializable(), DataContract, System.Diagnostics.DebuggerDisplay("{ToString(),nq}"), CLSCompliant(False)>
Public Class AisleAntennaConfig
    Inherits CoreMessage

    <DataMember(Order:=0)> Public Aisle As String
    <DataMember(Order:=1)> Public AntennaConfig As String
    <DataMember(Order:=2)> Public AisleACLastUpdate As DateTime

    Public Sub New()
    End Sub


    Public Sub New(ByVal ErrCode As ErrorCode, ByVal ErrMsg As String)
        MyBase.New()
        Me.ErrCode = ErrCode
        Me.ErrMsg = ErrMsg
    End Sub

    Public Sub New(ByVal Aisle As String, ByVal AntennaConfig As String, ByVal AisleACLastUpdate As DateTime)
        MyBase.New()
        Me.Aisle = Aisle
        Me.AntennaConfig = AntennaConfig
        Me.AisleACLastUpdate = AisleACLastUpdate

    End Sub
    Public Overrides Function ToString() As String
        ' Joins the three values with commas. For example, Aisle "A1" and AntennaConfig "C2" give
        ' "A1,C2," followed by the timestamp in the current culture's format, and DebuggerDisplay
        ' shows this text.
        Return String.Join(",", {Me.Aisle, Me.AntennaConfig, Me.AisleACLastUpdate.ToString()})
    End Function
    Public Shared Function Compare(ByVal AisleAntennaConfig1 As AisleAntennaConfig, ByVal AisleAntennaConfig2 As AisleAntennaConfig) As Boolean
        ' Instances are equal only when all three members match. And, unlike AndAlso, evaluates
        ' every comparison, and either argument being Nothing throws.
        Compare = AisleAntennaConfig1.Aisle = AisleAntennaConfig2.Aisle And
                  AisleAntennaConfig1.AntennaConfig = AisleAntennaConfig2.AntennaConfig And
                  AisleAntennaConfig1.AisleACLastUpdate = AisleAntennaConfig2.AisleACLastUpdate

    End Function
    Public Function CompareTo(ByVal AisleAntennaConfig1 As AisleAntennaConfig) As Boolean
        CompareTo = Compare(Me, AisleAntennaConfig1)
    End Function

    ''' <summary>
    ''' The left operand must not be Nothing, because CompareTo is called on it.
    ''' </summary>
    Public Shared Operator =(AisleAntennaConfig1 As AisleAntennaConfig, _
                             AisleAntennaConfig2 As AisleAntennaConfig) As Boolean

        Return AisleAntennaConfig1.CompareTo(AisleAntennaConfig2)

    End Operator
    Public Shared Operator <>(AisleAntennaConfig1 As AisleAntennaConfig, _
                              AisleAntennaConfig2 As AisleAntennaConfig) As Boolean
        Return Not AisleAntennaConfig1.CompareTo(AisleAntennaConfig2)

    End Operator

End Class
