' Serializable data record of one person's badge: a primary and a temporary tag (EPC, TID,
' initialization date), name, company, status, on-site flag, last gate scan time and a
' sent-to-cloud flag. Its members carry no Order, so the data contract serializer writes them
' alphabetically by name. Clone and ToString each list every field.
Imports System.Runtime.Serialization

<Serializable, DataContract()>
Public Class Personnel
  <DataMember()> Public RecID As Integer
  <DataMember()> Public BadgeType As Integer
  <DataMember()> Public TagEPC As String
  <DataMember()> Public TagTID As String
  <DataMember()> Public TagInitDate As Date
  <DataMember()> Public TempTagEPC As String
  <DataMember()> Public TempTagTID As String
  <DataMember()> Public TempTagInitDate As Date
  <DataMember()> Public FirstName As String
  <DataMember()> Public LastName As String
  <DataMember()> Public Status As String
  <DataMember()> Public TimeStamp As DateTime
  <DataMember()> Public OnSite As Short
  <DataMember()> Public GateScanTime As DateTime
  <DataMember()> Public SentToCloud As Short
  <DataMember()> Public CompanyName As String
  Sub New()
  End Sub
  ''' <summary>
  ''' Copies field by field. Strings are immutable, so sharing them keeps the clone independent. A
  ''' field added to the class stays at its default here unless it is added by hand.
  ''' </summary>
  Function Clone() As Personnel
    Dim newObj As New Personnel()
    newObj.RecID = RecID
    newObj.BadgeType = BadgeType
    newObj.TagEPC = TagEPC
    newObj.TagTID = TagTID
    newObj.TagInitDate = TagInitDate
    newObj.TempTagEPC = TempTagEPC
    newObj.TempTagTID = TempTagTID
    newObj.TempTagInitDate = TempTagInitDate
    newObj.FirstName = FirstName
    newObj.LastName = LastName
    newObj.Status = Status
    newObj.TimeStamp = TimeStamp
    newObj.OnSite = OnSite
    newObj.GateScanTime = GateScanTime
    newObj.SentToCloud = SentToCloud
    newObj.CompanyName = CompanyName
    Return newObj
  End Function
  Overrides Function ToString() As String
    ' The sixteen placeholders map one-to-one, in declaration order, to the arguments below; only
    ' the first four are labelled. A field added to the class needs both a new placeholder and a
    ' new argument.
    Return String.Format("RecID: {0}, Badge Type: {1}, Tag EPC: {2}, Tag TID: {3}, {4}, {5}, {6}" &
                         ", {7}, {8}, {9}, {10}, {11}, {12}, {13}, {14}, {15} ",
                         RecID.ToString, BadgeType.ToString,
                         TagEPC, TagTID, TagInitDate.ToString,
                         TempTagEPC, TempTagTID, TempTagInitDate.ToString,
                         FirstName, LastName, Status, TimeStamp.ToString,
                         OnSite.ToString, GateScanTime.ToString,
                         SentToCloud.ToString, CompanyName)
  End Function

End Class
