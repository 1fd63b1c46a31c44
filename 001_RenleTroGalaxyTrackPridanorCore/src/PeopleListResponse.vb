' Response carrying a list of Personnel beside the inherited error fields. The default and error
' constructors leave People as Nothing, and NumberOfEmployees then returns 0. The list constructor
' copies the items. ToString shows only the error part.
Imports System.Runtime.Serialization

<Serializable(), DebuggerDisplay("{ToString(),nq}"), DataContract(), CLSCompliant(False)>
Public Class PeopleListResponse
  Inherits CoreMessage

  <DataMember(Order:=0)>
  Public People As List(Of Personnel)
  Sub New()
    MyBase.New()
  End Sub
  Sub New(ByVal ErrCode As ErrorCode, ByVal ErrMsg As String)
    MyBase.New(ErrCode, ErrMsg)
  End Sub
  Sub New(ByVal value As List(Of Personnel))
    People = New List(Of Personnel)
    If People IsNot Nothing Then
      People.AddRange(value)
    End If

  End Sub
  Function NumberOfEmployees() As Integer
    If People Is Nothing Then
      Return 0
    Else
      Return People.Count
    End If
  End Function
  Overrides Function ToString() As String
    Return MyBase.ToString()

  End Function
End Class
