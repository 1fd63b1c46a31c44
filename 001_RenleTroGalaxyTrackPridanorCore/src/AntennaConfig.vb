' Carries one antenna configuration as a serializable message: for each of three readers with four
' antennas each, it holds an enabled flag, a power value and a sensitivity value, next to the
' string member h. As a CoreMessage subclass, it is the type that the core and UI service
' contracts return, insert and update for antenna configurations.
Imports System.Runtime.Serialization

<Serializable(), DataContract(), DebuggerDisplay("{ToString(),nq}"), CLSCompliant(False)> _
Public Class AntennaConfig
    Inherits CoreMessage
    ''' <summary>
    ''' Each Order value fixes where a member sits in the DataContractSerializer output, and that
    ''' serializer reads elements in the same order. Renumbering or inserting a member therefore
    ''' breaks exchange with peers built against the current layout. The grid follows Order = 1 +
    ''' ((reader-1)*4 + (antenna-1))*3 + k, where k is 0 for Enabled, 1 for Pwr and 2 for Sens. For
    ''' example, Reader2Ant3Pwr gives 1 + (4+2)*3 + 1 = 20.
    ''' </summary>
    <DataMember(Order:=0)> Public h As String
    <DataMember(Order:=1)> Public Reader1Ant1Enabled As Boolean
    <DataMember(Order:=2)> Public Reader1Ant1Pwr As Double
    <DataMember(Order:=3)> Public Reader1Ant1Sens As Integer
    <DataMember(Order:=4)> Public Reader1Ant2Enabled As Boolean
    <DataMember(Order:=5)> Public Reader1Ant2Pwr As Double
    <DataMember(Order:=6)> Public Reader1Ant2Sens As Integer
    <DataMember(Order:=7)> Public Reader1Ant3Enabled As Boolean
    <DataMember(Order:=8)> Public Reader1Ant3Pwr As Double
    <DataMember(Order:=9)> Public Reader1Ant3Sens As Integer
    <DataMember(Order:=10)> Public Reader1Ant4Enabled As Boolean
    <DataMember(Order:=11)> Public Reader1Ant4Pwr As Double
    <DataMember(Order:=12)> Public Reader1Ant4Sens As Integer
    <DataMember(Order:=13)> Public Reader2Ant1Enabled As Boolean
    <DataMember(Order:=14)> Public Reader2Ant1Pwr As Double
    <DataMember(Order:=15)> Public Reader2Ant1Sens As Integer
    <DataMember(Order:=16)> Public Reader2Ant2Enabled As Boolean
    <DataMember(Order:=17)> Public Reader2Ant2Pwr As Double
    <DataMember(Order:=18)> Public Reader2Ant2Sens As Integer
    <DataMember(Order:=19)> Public Reader2Ant3Enabled As Boolean
    <DataMember(Order:=20)> Public Reader2Ant3Pwr As Double
    <DataMember(Order:=21)> Public Reader2Ant3Sens As Integer
    <DataMember(Order:=22)> Public Reader2Ant4Enabled As Boolean
    <DataMember(Order:=23)> Public Reader2Ant4Pwr As Double
    <DataMember(Order:=24)> Public Reader2Ant4Sens As Integer
    <DataMember(Order:=25)> Public Reader3Ant1Enabled As Boolean
    <DataMember(Order:=26)> Public Reader3Ant1Pwr As Double
    <DataMember(Order:=27)> Public Reader3Ant1Sens As Integer
    <DataMember(Order:=28)> Public Reader3Ant2Enabled As Boolean
    <DataMember(Order:=29)> Public Reader3Ant2Pwr As Double
    <DataMember(Order:=30)> Public Reader3Ant2Sens As Integer
    <DataMember(Order:=31)> Public Reader3Ant3Enabled As Boolean
    <DataMember(Order:=32)> Public Reader3Ant3Pwr As Double
    <DataMember(Order:=33)> Public Reader3Ant3Sens As Integer
    <DataMember(Order:=34)> Public Reader3Ant4Enabled As Boolean
    <DataMember(Order:=35)> Public Reader3Ant4Pwr As Double
    <DataMember(Order:=36)> Public Reader3Ant4Sens As Integer
End Class
