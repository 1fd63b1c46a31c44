' Defines a cycle count detail record and a response that carries a list of such details. Each
' detail links to its header through CyclCntMstrId. It holds HJ_-prefixed fields next to the tag
' reading, given by TagId, first and last seen times and RSSI. Both types inherit the time and
' error fields of CoreMessage, so a failed request can return one with only the error set.
Imports System.Runtime.Serialization

<Serializable, DebuggerDisplay("{ToString(),nq}"), DataContract(), CLSCompliant(False)> _
Public Class CycleCountDtl
  Inherits CoreMessage
  <DataMember(Order:=0)>
  Public RecId As Integer
  <DataMember(Order:=1)>
  Public CyclCntMstrId As Integer
  <DataMember(Order:=2)>
  Public HJEntryId As Integer
  <DataMember(Order:=3)>
  Public LicensePlate As String
  <DataMember(Order:=4)>
  Public HJ_WarehouseId As String
  <DataMember(Order:=5)>
  Public HJ_Location As String
  <DataMember(Order:=6)>
  Public HJ_CreateDate As Date
  <DataMember(Order:=7)>
  Public HJ_Type As String
  <DataMember(Order:=8)>
  Public HJ_Tag_Id As String
  <DataMember(Order:=9)>
  Public GT_Location As String
  <DataMember(Order:=10)>
  Public ExpectedLocation As String
  <DataMember(Order:=11)>
  Public TagId As String
  <DataMember(Order:=12)>
  Public FirstSeen As Date
  <DataMember(Order:=13)>
  Public LastSeen As Date
  <DataMember(Order:=14)>
  Public RSSI As Integer
  <DataMember(Order:=15)>
  Public Status As String
  <DataMember(Order:=16)>
  Public TimeStamp As Date
  Sub New()
    MyBase.New()
  End Sub
  Sub New(ByVal ErrCode As ErrorCode, ByVal ErrMsg As String)
    MyBase.New()
    Me.ErrCode = ErrCode
    Me.ErrMsg = ErrMsg
  End Sub

End Class
<Serializable(), CLSCompliant(False), DataContract(), DebuggerDisplay("{ToString(),nq}")>
Public Class CycleCntDtlListResponse
  Inherits CoreMessage
  <DataMember(Order:=0)>
  Public CycleCountDtlList As List(Of CycleCountDtl)
  ''' <summary>
  ''' None of the constructors fills this count; the sender must set it separately from the list.
  ''' </summary>
  <DataMember(Order:=1)>
  Public CycleCountDtlCnt As Integer
  Sub New()
    MyBase.New()
  End Sub
  Sub New(ByVal ErrCode As ErrorCode, ByVal ErrMsg As String)
    MyBase.New(ErrCode, ErrMsg)
  End Sub
  ''' <summary>
  ''' Copies the given items into a new list, so later changes to value do not show here. The
  ''' implicit base constructor leaves Success with empty text.
  ''' </summary>
  Sub New(ByVal value As List(Of CycleCountDtl))
    CycleCountDtlList = New List(Of CycleCountDtl)
    If CycleCountDtlList IsNot Nothing Then
      CycleCountDtlList.AddRange(value)
    End If

  End Sub
End Class
