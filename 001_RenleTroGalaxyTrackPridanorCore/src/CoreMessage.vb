' Defines the base of every service message: a creation time plus an error code and text,
' serialized as required members in fixed order 0 to 2. Derived messages add their own members
' after these. A new message starts as Success with empty text and is stamped with the local time.
' IsError and IsTxError classify the code.
Imports System.Runtime.Serialization

<DataContract()>
Public MustInherit Class CoreMessage
  <DataMember(IsRequired:=True, Order:=0)>
  Public CurrentTime As Date
  <DataMember(IsRequired:=True, Order:=1)>
  Public ErrCode As ErrorCode
  <DataMember(IsRequired:=True, Order:=2)>
  Public ErrMsg As String

  Sub New()
    CurrentTime = Date.Now
    ErrCode = ErrorCode.Success
    ErrMsg = ""
  End Sub
  Sub New(ByVal ErrCode As ErrorCode, ByVal ErrMsg As String)
    Me.New()
    Me.ErrCode = ErrCode
    Me.ErrMsg = ErrMsg
  End Sub
  Sub New(ByVal Msg As CoreMessage)
    CurrentTime = Msg.CurrentTime
    ErrCode = Msg.ErrCode
    ErrMsg = Msg.ErrMsg
  End Sub
  Sub SetError(ByVal ErrCode As ErrorCode, ByVal ErrMsg As String)
    Me.ErrCode = ErrCode
    Me.ErrMsg = ErrMsg
  End Sub
  Sub ClearError()
    CurrentTime = Date.Now
    ErrCode = ErrorCode.Success
    ErrMsg = ""
  End Sub
  ReadOnly Property IsError As Boolean
    Get
      Return ErrCode <> ErrorCode.Success
    End Get
  End Property
  ReadOnly Property IsTxError As Boolean
    Get
      ' Depends on enum order: every ErrorCode value at or above TxError counts as a transaction
      ' error.
      Return ErrCode >= ErrorCode.TxError
    End Get
  End Property
  Overrides Function ToString() As String
    Return String.Format("Error[{0}]: {1}", ErrCode.ToString, ErrMsg)
  End Function

End Class
