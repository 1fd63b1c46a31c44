' Serializable header record of a cycle count: open and close dates, status and state text,
' license plate totals and a comment, beside the inherited error fields. The error constructor
' sets code and text after the base default constructor has stamped the time.
Imports System.Runtime.Serialization

<Serializable(), CLSCompliant(False), DataContract(), DebuggerDisplay("{ToString(),nq}")>
Public Class CycleCountMstr
  Inherits CoreMessage
  <DataMember(Order:=0)>
  Public RecId As Integer
  <DataMember(Order:=1)>
  Public OpenDate As Date
  <DataMember(Order:=2)>
  Public CloseDate As Date
  <DataMember(Order:=3)>
  Public Status As String
  <DataMember(Order:=4)>
  Public State As String
  <DataMember(Order:=5)>
  Public LicensePlateCnt As Integer
  <DataMember(Order:=6)>
  Public LicensePlateMatched As Integer
  <DataMember(Order:=7)>
  Public TimeStamp As Date
  <DataMember(Order:=8)>
  Public Comment As String
  Sub New()
    MyBase.New()
  End Sub
  Sub New(ByVal ErrCode As ErrorCode, ByVal ErrMsg As String)
    MyBase.New()
    Me.ErrCode = ErrCode
    Me.ErrMsg = ErrMsg
  End Sub

End Class
