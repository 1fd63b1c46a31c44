' Carries the antenna settings for one aisle as a serializable CoreMessage: an aisle string, an
' antenna configuration string and a last-update date. These are followed by the same
' three-reader, four-antenna grid of enabled, power and sensitivity values that AntennaConfig
' holds. ICoreService.GetAntennaMaster returns one for a given aisle, and ICoreUIService lists,
' inserts and updates them.
Imports System.Runtime.Serialization

<Serializable(), DataContract(), CLSCompliant(False), DebuggerDisplay("{ToString(),nq}")> _
Public Class AntennaMaster
    Inherits CoreMessage
    <DataMember(Order:=0)> Public Aisle As String
    ''' <summary>
    ''' Inside this class, the name AntennaConfig resolves to this String field and not to the
    ''' AntennaConfig class. Code added here that needs the type must qualify it.
    ''' </summary>
    <DataMember(Order:=1)> Public AntennaConfig As String
    <DataMember(Order:=2)> Public AisleACLastUpdate As Date
    ''' <summary>
    ''' The grid starts at Order 3 instead of 1, so each reader and antenna member sits two
    ''' positions later than its namesake in AntennaConfig. For example, Reader3Ant4Sens is 3 + 11*3
    ''' + 2 = 38 here but 36 there. Copying between the two types has to match members by name, not
    ''' by position.
    ''' </summary>
    <DataMember(Order:=3)> Public Reader1Ant1Enabled As Boolean
    <DataMember(Order:=4)> Public Reader1Ant1Pwr As Double
    <DataMember(Order:=5)> Public Reader1Ant1Sens As Integer
    <DataMember(Order:=6)> Public Reader1Ant2Enabled As Boolean
    <DataMember(Order:=7)> Public Reader1Ant2Pwr As Double
    <DataMember(Order:=8)> Public Reader1Ant2Sens As Integer
    <DataMember(Order:=9)> Public Reader1Ant3Enabled As Boolean
    <DataMember(Order:=10)> Public Reader1Ant3Pwr As Double
    <DataMember(Order:=11)> Public Reader1Ant3Sens As Integer
    <DataMember(Order:=12)> Public Reader1Ant4Enabled As Boolean
    <DataMember(Order:=13)> Public Reader1Ant4Pwr As Double
    <DataMember(Order:=14)> Public Reader1Ant4Sens As Integer
    <DataMember(Order:=15)> Public Reader2Ant1Enabled As Boolean
    <DataMember(Order:=16)> Public Reader2Ant1Pwr As Double
    <DataMember(Order:=17)> Public Reader2Ant1Sens As Integer
    <DataMember(Order:=18)> Public Reader2Ant2Enabled As Boolean
    <DataMember(Order:=19)> Public Reader2Ant2Pwr As Double
    <DataMember(Order:=20)> Public Reader2Ant2Sens As Integer
    <DataMember(Order:=21)> Public Reader2Ant3Enabled As Boolean
    <DataMember(Order:=22)> Public Reader2Ant3Pwr As Double
    <DataMember(Order:=23)> Public Reader2Ant3Sens As Integer
    <DataMember(Order:=24)> Public Reader2Ant4Enabled As Boolean
    <DataMember(Order:=25)> Public Reader2Ant4Pwr As Double
    <DataMember(Order:=26)> Public Reader2Ant4Sens As Integer
    <DataMember(Order:=27)> Public Reader3Ant1Enabled As Boolean
    <DataMember(Order:=28)> Public Reader3Ant1Pwr As Double
    <DataMember(Order:=29)> Public Reader3Ant1Sens As Integer
    <DataMember(Order:=30)> Public Reader3Ant2Enabled As Boolean
    <DataMember(Order:=31)> Public Reader3Ant2Pwr As Double
    <DataMember(Order:=32)> Public Reader3Ant2Sens As Integer
    <DataMember(Order:=33)> Public Reader3Ant3Enabled As Boolean
    <DataMember(Order:=34)> Public Reader3Ant3Pwr As Double
    <DataMember(Order:=35)> Public Reader3Ant3Sens As Integer
    <DataMember(Order:=36)> Public Reader3Ant4Enabled As Boolean
    <DataMember(Order:=37)> Public Reader3Ant4Pwr As Double
    <DataMember(Order:=38)> Public Reader3Ant4Sens As Integer
    ''' <summary>
    ''' DataContractSerializer does not run constructors when it rebuilds an instance. Anything set
    ''' up here or in CoreMessage's constructor is therefore absent from objects received over the
    ''' wire.
    ''' </summary>
    Sub New()
        MyBase.New()
    End Sub
    ''' <summary>
    ''' GetAntennaMaster returns this type directly rather than a response wrapper. This overload
    ''' lets an ErrorCode and message text reach CoreMessage's constructor on that same return type.
    ''' </summary>
    Sub New(ByVal ErrCode As ErrorCode, ByVal ErrMsg As String)
        MyBase.New(ErrCode, ErrMsg)
    End Sub
End Class
