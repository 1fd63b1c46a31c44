' Defines the WCF data contracts exchanged with the core service, and the client proxy that calls
' it. Every message type inherits CoreMessage, which carries the ErrCode and ErrMsg members that
' the error constructors fill. Because of that, any reply can report a failure in place of data.
' The response types wrap a list of records next to a separate count field, while the
' single-record types carry the fields sent in each direction by GalaxyTrackToHighjump and
' HighjumpToGalaxyTrack. CoreServiceEmbeddedClient passes each ICoreServiceEmbedded operation
' unchanged to its channel, and every operation except GetVersion and AuthenticateStation takes an
' AuthToken string first.
Imports RenleTro.GalaxyTrack

''' <summary>
''' DataContract makes DataContractSerializer write only members marked DataMember, in their Order.
''' Serializable lets formatter-based serializers handle the type as well. DebuggerDisplay shows
''' ToString in the debugger in place of the member tree.
''' </summary>
<System.Serializable()>
<System.CLSCompliant(False)>
<System.Runtime.Serialization.DataContract()>
<System.Diagnostics.DebuggerDisplay("{ToString(),nq}")>
Public Class CycleCntMstrListResponse
    Inherits CoreMessage

    ''' <summary>
    ''' Order fixes each element's position in the serialized message, so renaming or reordering
    ''' these members changes the wire format both ends must agree on.
    ''' </summary>
    <System.Runtime.Serialization.DataMemberAttribute(Order:=0)> _
    Public CycleCntMstrList As Generic.List(Of CycleCountMstr)

    ''' <summary>
    ''' No constructor here derives this from the list; it holds whatever the sender set, and stays
    ''' 0 for instances built with the list constructor.
    ''' </summary>
    <System.Runtime.Serialization.DataMemberAttribute(Order:=1)> _
    Public CycleCntMstrListCnt As Integer

    ''' <summary>
    ''' DataContractSerializer does not run constructors when deserializing, so members missing from
    ''' an incoming message stay Nothing or 0 whatever the constructors here do.
    ''' </summary>
    Public Sub New()
        MyBase.New()
    End Sub

    ''' <summary>
    ''' Error reply: the code and message go to CoreMessage, and the list is left Nothing, so
    ''' readers must check it before iterating.
    ''' </summary>
    Public Sub New(ByVal ErrCode As ErrorCode, ByVal ErrMsg As String)
        MyBase.new(ErrCode, ErrMsg)
    End Sub

    ''' <summary>
    ''' Copies the element references from value into a new list, so later Add or Remove calls on
    ''' the caller's list do not affect this response; the objects themselves are shared. If value
    ''' is Nothing, AddRange throws ArgumentNullException. VB inserts the implicit call to the
    ''' parameterless base constructor.
    ''' </summary>
    Public Sub New(ByVal value As Generic.List(Of CycleCountMstr))
        CycleCntMstrList = New System.Collections.Generic.List(Of CycleCountMstr)()
        If (Not (CycleCntMstrList Is Nothing)) Then
            CycleCntMstrList.AddRange(value)
        End If
    End Sub

End Class

''' <summary>
''' Pairs one CycleCountMstr with a list of CycleCountDtl items in a single message.
''' </summary>
<System.Serializable()>
<System.Diagnostics.DebuggerDisplay("{ToString(),nq}")>
<System.CLSCompliant(False)>
<System.Runtime.Serialization.DataContract()>
Public Class CycleCountMstrDtl
    Inherits CoreMessage

    <System.Runtime.Serialization.DataMemberAttribute(Order:=0)> _
    Public CyclCntMstr As CycleCountMstr

    <System.Runtime.Serialization.DataMemberAttribute(Order:=1)> _
    Public lstCyclCntDtl As Generic.List(Of CycleCountDtl)

    Public Sub New()
        MyBase.New()
    End Sub

    ''' <summary>
    ''' Sets the inherited ErrCode and ErrMsg after the parameterless base call. Me. is required
    ''' because the parameters have the same names as the members.
    ''' </summary>
    Public Sub New(ByVal ErrCode As ErrorCode, ByVal ErrMsg As String)
        MyBase.New()
        ' Call the base constructor.
        Me.ErrCode = ErrCode
        Me.ErrMsg = ErrMsg

    End Sub

    ''' <summary>
    ''' Only the master is assigned; lstCyclCntDtl stays Nothing until a caller sets it.
    ''' </summary>
    Public Sub New(ByVal CycleCntMstr As CycleCountMstr)
        MyBase.New()
        CyclCntMstr = CycleCntMstr
    End Sub

End Class


''' <summary>
''' WCF proxy. Each method passes its arguments to the channel and returns the reply, with no local
''' checks, caching or retry. ClientBase opens the channel from the endpoint chosen by the
''' constructor on first use. Transport failures reach the caller as exceptions from these calls,
''' while the returned message types can carry ErrCode and ErrMsg.
''' </summary>
<System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0")>
<System.Diagnostics.DebuggerStepThroughAttribute()>
Public Class CoreServiceEmbeddedClient
    Inherits System.ServiceModel.ClientBase(Of RenleTro.GalaxyTrack.Pridanor.Core.ICoreServiceEmbedded)
    Implements RenleTro.GalaxyTrack.Pridanor.Core.ICoreServiceEmbedded

    ''' <summary>
    ''' Uses the client endpoint configured for the ICoreServiceEmbedded contract in the application
    ''' configuration. ClientBase throws if no matching endpoint exists, or if several exist.
    ''' </summary>
    Public Sub New()
        MyBase.New()
    End Sub

    Public Sub New(ByVal endpointConfigurationName As String)
        MyBase.New(endpointConfigurationName)
    End Sub

    ''' <summary>
    ''' The string remoteAddress replaces the address of the named configuration endpoint and keeps
    ''' its binding and behaviors.
    ''' </summary>
    Public Sub New(ByVal endpointConfigurationName As String, ByVal remoteAddress As String)
        MyBase.New(endpointConfigurationName, remoteAddress)
    End Sub

    Public Sub New(ByVal endpointConfigurationName As String, ByVal remoteAddress As System.ServiceModel.EndpointAddress)
        MyBase.New(endpointConfigurationName, remoteAddress)
    End Sub

    ''' <summary>
    ''' Builds the endpoint entirely in code, without reading the configuration file.
    ''' </summary>
    Public Sub New(ByVal binding As System.ServiceModel.Channels.Binding, ByVal remoteAddress As System.ServiceModel.EndpointAddress)
        MyBase.New(binding, remoteAddress)
    End Sub

    ''' <summary>
    ''' Takes no token, so it can be called before any authentication.
    ''' </summary>
    Public Function GetVersion() As String Implements RenleTro.GalaxyTrack.Pridanor.Core.ICoreServiceEmbedded.GetVersion
        Return MyBase.Channel.GetVersion()
    End Function

    Public Function GetAntennaMaster(ByVal AuthToken As String, ByVal Aisle As String) As RenleTro.GalaxyTrack.Pridanor.Core.AntennaMaster Implements RenleTro.GalaxyTrack.Pridanor.Core.ICoreServiceEmbedded.GetAntennaMaster
        Return MyBase.Channel.GetAntennaMaster(AuthToken, Aisle)
    End Function

    ''' <summary>
    ''' Takes an activation key instead of an AuthToken, unlike the token-based operations below.
    ''' </summary>
    Public Function AuthenticateStation(ByVal ActivationKey As String) As RenleTro.GalaxyTrack.Pridanor.Core.CoreAuthResponse Implements RenleTro.GalaxyTrack.Pridanor.Core.ICoreServiceEmbedded.AuthenticateStation
        Return MyBase.Channel.AuthenticateStation(ActivationKey)
    End Function

    ''' <summary>
    ''' Returns nothing, so the only failure signal the caller can see is an exception raised by the
    ''' channel.
    ''' </summary>
    Public Sub StationLogOff(ByVal AuthToken As String) Implements RenleTro.GalaxyTrack.Pridanor.Core.ICoreServiceEmbedded.StationLogOff
        MyBase.Channel.StationLogOff(AuthToken)
    End Sub

    Public Function LogObservation(ByVal AuthToken As String, ByVal Obs As RenleTro.GalaxyTrack.Pridanor.Core.Observation) As RenleTro.GalaxyTrack.Pridanor.Core.CoreResponse Implements RenleTro.GalaxyTrack.Pridanor.Core.ICoreServiceEmbedded.LogObservation
        Return MyBase.Channel.LogObservation(AuthToken, Obs)
    End Function

    Public Function LogLocation(ByVal AuthToken As String, ByVal Init As RenleTro.GalaxyTrack.Pridanor.Core.ObservationLocation) As RenleTro.GalaxyTrack.Pridanor.Core.CoreResponse Implements RenleTro.GalaxyTrack.Pridanor.Core.ICoreServiceEmbedded.LogLocation
        Return MyBase.Channel.LogLocation(AuthToken, Init)
    End Function

    ''' <summary>
    ''' The narrowest of the three location lookups: warehouse, aisle and bay all pass through to
    ''' the service as given.
    ''' </summary>
    Public Function GetLocations_ByAisleBay(ByVal AuthToken As String, ByVal Warehouse As String, ByVal Aisle As String, ByVal Bay As String) As RenleTro.GalaxyTrack.Pridanor.Core.LocationListResponse Implements RenleTro.GalaxyTrack.Pridanor.Core.ICoreServiceEmbedded.GetLocations_ByAisleBay
        Return MyBase.Channel.GetLocations_ByAisleBay(AuthToken, Warehouse, Aisle, Bay)
    End Function

    Public Function GetLocations_ByAisle(ByVal AuthToken As String, ByVal Warehouse As String, ByVal Aisle As String) As RenleTro.GalaxyTrack.Pridanor.Core.LocationListResponse Implements RenleTro.GalaxyTrack.Pridanor.Core.ICoreServiceEmbedded.GetLocations_ByAisle
        Return MyBase.Channel.GetLocations_ByAisle(AuthToken, Warehouse, Aisle)
    End Function

    ''' <summary>
    ''' Returns only the two totals wrapped in LocationWarehouseCounts, not the location records.
    ''' </summary>
    Public Function GetLocations_ByWarehouse_AisleBayCnts(ByVal AuthToken As String, ByVal Warehouse As String) As RenleTro.GalaxyTrack.Pridanor.Core.LocationWarehouseCounts Implements RenleTro.GalaxyTrack.Pridanor.Core.ICoreServiceEmbedded.GetLocations_ByWarehouse_AisleBayCnts
        Return MyBase.Channel.GetLocations_ByWarehouse_AisleBayCnts(AuthToken, Warehouse)
    End Function

    ''' <summary>
    ''' Status and TheState are passed through as plain strings; the proxy sets no value ranges for
    ''' them.
    ''' </summary>
    Public Function CycleCntMstr_OpenCreate(ByVal AuthToken As String, ByVal Status As String, ByVal TheState As String) As RenleTro.GalaxyTrack.Pridanor.Core.CycleCountMstr Implements RenleTro.GalaxyTrack.Pridanor.Core.ICoreServiceEmbedded.CycleCntMstr_OpenCreate
        Return MyBase.Channel.CycleCntMstr_OpenCreate(AuthToken, Status, TheState)
    End Function

    Public Function CycleCountDtl_GetByMstrKey(ByVal AuthToken As String, ByVal CylCntMstrKey As Integer) As RenleTro.GalaxyTrack.Pridanor.Core.CycleCntDtlListResponse Implements RenleTro.GalaxyTrack.Pridanor.Core.ICoreServiceEmbedded.CycleCountDtl_GetByMstrKey
        Return MyBase.Channel.CycleCountDtl_GetByMstrKey(AuthToken, CylCntMstrKey)
    End Function

    Public Function CycleCountDtl_GetbyCCMstrKey_Aisle(ByVal AuthToken As String, ByVal CylCntMstrKey As Integer, ByVal Aisle As String) As RenleTro.GalaxyTrack.Pridanor.Core.CycleCntDtlListResponse Implements RenleTro.GalaxyTrack.Pridanor.Core.ICoreServiceEmbedded.CycleCountDtl_GetbyCCMstrKey_Aisle
        Return MyBase.Channel.CycleCountDtl_GetbyCCMstrKey_Aisle(AuthToken, CylCntMstrKey, Aisle)
    End Function

    ''' <summary>
    ''' The whole list is serialized into one request, so the message size grows with the number of
    ''' detail items.
    ''' </summary>
    Public Function CycleCountDtl_Upsert(ByVal AuthToken As String, ByVal lstCycleCntDetl As System.Collections.Generic.List(Of RenleTro.GalaxyTrack.Pridanor.Core.CycleCountDtl)) As RenleTro.GalaxyTrack.Pridanor.Core.CoreResponse Implements RenleTro.GalaxyTrack.Pridanor.Core.ICoreServiceEmbedded.CycleCountDtl_Upsert
        Return MyBase.Channel.CycleCountDtl_Upsert(AuthToken, lstCycleCntDetl)
    End Function

    Public Function CycleCount_UpdateHighJump(ByVal AuthToken As String, ByVal TheState As String) As RenleTro.GalaxyTrack.Pridanor.Core.CoreResponse Implements RenleTro.GalaxyTrack.Pridanor.Core.ICoreServiceEmbedded.CycleCount_UpdateHighJump
        Return MyBase.Channel.CycleCount_UpdateHighJump(AuthToken, TheState)
    End Function

    Public Function GetLocations_ByTID(ByVal AuthToken As String, ByVal TID As String) As RenleTro.GalaxyTrack.Pridanor.Core.LocationListResponse Implements RenleTro.GalaxyTrack.Pridanor.Core.ICoreServiceEmbedded.GetLocations_ByTID
        Return MyBase.Channel.GetLocations_ByTID(AuthToken, TID)
    End Function

    Public Function GetLocations_ByEPC(ByVal AuthToken As String, ByVal EPC As String) As RenleTro.GalaxyTrack.Pridanor.Core.LocationListResponse Implements RenleTro.GalaxyTrack.Pridanor.Core.ICoreServiceEmbedded.GetLocations_ByEPC
        Return MyBase.Channel.GetLocations_ByEPC(AuthToken, EPC)
    End Function

    ''' <summary>
    ''' The t_rfid_* methods read and write GalaxyTrackToHighjump and HighjumpToGalaxyTrack records
    ''' one at a time; the GetBy/GetAll calls return the matching Response wrappers.
    ''' </summary>
    Public Function t_rfid_hj_to_Galaxy_GetByLP(ByVal AuthToken As String, ByVal LicensePlate As String) As RenleTro.GalaxyTrack.Pridanor.Core.HighjumpToGalaxyTrackResponse Implements RenleTro.GalaxyTrack.Pridanor.Core.ICoreServiceEmbedded.t_rfid_hj_to_Galaxy_GetByLP
        Return MyBase.Channel.t_rfid_hj_to_Galaxy_GetByLP(AuthToken, LicensePlate)
    End Function

    Public Function t_rfid_hj_to_Galaxy_GetAll(ByVal AuthToken As String) As RenleTro.GalaxyTrack.Pridanor.Core.HighjumpToGalaxyTrackResponse Implements RenleTro.GalaxyTrack.Pridanor.Core.ICoreServiceEmbedded.t_rfid_hj_to_Galaxy_GetAll
        Return MyBase.Channel.t_rfid_hj_to_Galaxy_GetAll(AuthToken)
    End Function

    Public Function t_rfid_hj_to_Galaxy_Update(ByVal AuthToken As String, ByVal HJtoGlxyTrk As RenleTro.GalaxyTrack.Pridanor.Core.HighjumpToGalaxyTrack) As RenleTro.GalaxyTrack.Pridanor.Core.CoreResponse Implements RenleTro.GalaxyTrack.Pridanor.Core.ICoreServiceEmbedded.t_rfid_hj_to_Galaxy_Update
        Return MyBase.Channel.t_rfid_hj_to_Galaxy_Update(AuthToken, HJtoGlxyTrk)
    End Function

    Public Function t_rfid_Galaxy_to_HJ_GetByID(ByVal AuthToken As String, ByVal EntryId As Integer) As RenleTro.GalaxyTrack.Pridanor.Core.GalaxyTrackToHighjumpResponse Implements RenleTro.GalaxyTrack.Pridanor.Core.ICoreServiceEmbedded.t_rfid_Galaxy_to_HJ_GetByID
        Return MyBase.Channel.t_rfid_Galaxy_to_HJ_GetByID(AuthToken, EntryId)
    End Function

    Public Function t_rfid_Galaxy_to_HJ_GetByLP(ByVal AuthToken As String, ByVal LicensePlate As String) As RenleTro.GalaxyTrack.Pridanor.Core.GalaxyTrackToHighjumpResponse Implements RenleTro.GalaxyTrack.Pridanor.Core.ICoreServiceEmbedded.t_rfid_Galaxy_to_HJ_GetByLP
        Return MyBase.Channel.t_rfid_Galaxy_to_HJ_GetByLP(AuthToken, LicensePlate)
    End Function

    Public Function t_rfid_Galaxy_to_HJ_Insert(ByVal AuthToken As String, ByVal GlxyTrkToHiJmp As RenleTro.GalaxyTrack.Pridanor.Core.GalaxyTrackToHighjump) As RenleTro.GalaxyTrack.Pridanor.Core.CoreResponse Implements RenleTro.GalaxyTrack.Pridanor.Core.ICoreServiceEmbedded.t_rfid_Galaxy_to_HJ_Insert
        Return MyBase.Channel.t_rfid_Galaxy_to_HJ_Insert(AuthToken, GlxyTrkToHiJmp)
    End Function

    Public Function t_rfid_Galaxy_to_HJ_Update(ByVal AuthToken As String, ByVal GlxyTrkToHiJmp As RenleTro.GalaxyTrack.Pridanor.Core.GalaxyTrackToHighjump) As RenleTro.GalaxyTrack.Pridanor.Core.CoreResponse Implements RenleTro.GalaxyTrack.Pridanor.Core.ICoreServiceEmbedded.t_rfid_Galaxy_to_HJ_Update
        Return MyBase.Channel.t_rfid_Galaxy_to_HJ_Update(AuthToken, GlxyTrkToHiJmp)
    End Function

    ''' <summary>
    ''' StationStatus is serialized as defined by its own contract.
    ''' </summary>
    Public Function SetStationStatus(ByVal AuthToken As String, ByVal Status As RenleTro.GalaxyTrack.Pridanor.Core.StationStatus) As RenleTro.GalaxyTrack.Pridanor.Core.CoreResponse Implements RenleTro.GalaxyTrack.Pridanor.Core.ICoreServiceEmbedded.SetStationStatus
        Return MyBase.Channel.SetStationStatus(AuthToken, Status)
    End Function

End Class


''' <summary>
''' One record in the GalaxyTrack-to-HJ direction, serialized with Orders 0 to 13. Unset Date
''' members hold Date.MinValue and unset Integer members hold 0, because both are value types and
''' cannot be Nothing.
''' </summary>
<System.Serializable()>
<System.Diagnostics.DebuggerDisplay("{ToString(),nq}")>
<System.CLSCompliant(False)>
<System.Runtime.Serialization.DataContract()>
Public Class GalaxyTrackToHighjump
    Inherits CoreMessage

    <System.Runtime.Serialization.DataMemberAttribute(Order:=0)> _
    Public entry_id As Integer

    <System.Runtime.Serialization.DataMemberAttribute(Order:=1)> _
    Public Record_Create_Date As Date

    <System.Runtime.Serialization.DataMemberAttribute(Order:=2)> _
    Public Processed As String

    <System.Runtime.Serialization.DataMemberAttribute(Order:=3)> _
    Public Err_Msg As String

    <System.Runtime.Serialization.DataMemberAttribute(Order:=4)> _
    Public Process_Date As Date

    <System.Runtime.Serialization.DataMemberAttribute(Order:=5)> _
    Public Date_Time_Scanned As Date

    <System.Runtime.Serialization.DataMemberAttribute(Order:=6)> _
    Public Device As String

    <System.Runtime.Serialization.DataMemberAttribute(Order:=7)> _
    Public Wh_Id As String

    <System.Runtime.Serialization.DataMemberAttribute(Order:=8)> _
    Public Hu_Id As String

    <System.Runtime.Serialization.DataMemberAttribute(Order:=9)> _
    Public Location_Id As String

    <System.Runtime.Serialization.DataMemberAttribute(Order:=10)> _
    Public Galaxy_Location As String

    <System.Runtime.Serialization.DataMemberAttribute(Order:=11)> _
    Public Expected_Location As String

    <System.Runtime.Serialization.DataMemberAttribute(Order:=12)> _
    Public Tag_Id As String

    ''' <summary>
    ''' This is an Integer, so a missing reading cannot be told apart from 0.
    ''' </summary>
    <System.Runtime.Serialization.DataMemberAttribute(Order:=13)> _
    Public Relative_Signal_Strength As Integer

    Public Sub New()
        MyBase.New()
    End Sub

    ''' <summary>
    ''' The same pattern as the other record types: a parameterless base call, then the inherited
    ''' error fields set through Me.
    ''' </summary>
    Public Sub New(ByVal ErrCode As ErrorCode, ByVal ErrMsg As String)
        MyBase.New()
        ' Call the base constructor.
        Me.ErrCode = ErrCode
        Me.ErrMsg = ErrMsg

    End Sub

End Class


''' <summary>
''' All three constructors create the list, so an instance built locally never holds Nothing there.
''' Only a deserialized one can, and NumberOfHJ_To_GlxyTrk guards against that case.
''' </summary>
Public Class GalaxyTrackToHighjumpResponse
    Inherits CoreMessage

    <System.Runtime.Serialization.DataMemberAttribute(Order:=0)> _
    Public lstGlxyTrk_To_HJ As Generic.List(Of GalaxyTrackToHighjump)

    ''' <summary>
    ''' Not kept in step with the list by any code here; use NumberOfHJ_To_GlxyTrk for the actual
    ''' item count.
    ''' </summary>
    <System.Runtime.Serialization.DataMemberAttribute(Order:=1)> _
    Public lstGlxyTrk_To_HJCnt As Integer

    Public Sub New()
        MyBase.New()
        lstGlxyTrk_To_HJ = New System.Collections.Generic.List(Of GalaxyTrackToHighjump)
    End Sub

    Public Sub New(ByVal ErrCode As ErrorCode, ByVal ErrMsg As String)
        MyBase.New(ErrCode, ErrMsg)
        lstGlxyTrk_To_HJ = New System.Collections.Generic.List(Of GalaxyTrackToHighjump)
    End Sub

    ''' <summary>
    ''' Copies the element references, so the response list does not follow later changes to value;
    ''' a Nothing value makes AddRange throw ArgumentNullException.
    ''' </summary>
    Public Sub New(ByVal value As Generic.List(Of GalaxyTrackToHighjump))
        lstGlxyTrk_To_HJ = New System.Collections.Generic.List(Of GalaxyTrackToHighjump)
        If (Not (lstGlxyTrk_To_HJ Is Nothing)) Then
            lstGlxyTrk_To_HJ.AddRange(value)
        End If
    End Sub

    ''' <summary>
    ''' Counts the items actually present instead of trusting lstGlxyTrk_To_HJCnt. For example, a
    ''' list of 3 gives 3, and a list left Nothing by deserialization gives 0 rather than an
    ''' exception.
    ''' </summary>
    Public Function NumberOfHJ_To_GlxyTrk() As Integer
        If lstGlxyTrk_To_HJ Is Nothing Then
            Return 0
        Else
            Return lstGlxyTrk_To_HJ.Count
        End If

    End Function

    ''' <summary>
    ''' Adds no list contents; the text is whatever CoreMessage produces.
    ''' </summary>
    Public Overrides Function ToString() As String
        Return MyBase.ToString()
    End Function
End Class


<System.Serializable()>
<System.Diagnostics.DebuggerDisplay("{ToString(),nq}")>
<System.CLSCompliant(False)>
<System.Runtime.Serialization.DataContract()>
Public Class HighJumpData
    Inherits CoreMessage

    <System.Runtime.Serialization.DataMemberAttribute(Order:=0)> _
    Public RecId As Integer

    <System.Runtime.Serialization.DataMemberAttribute(Order:=1)> _
    Public RecordCreateDate As Date

    <System.Runtime.Serialization.DataMemberAttribute(Order:=2)> _
    Public Processed As String

    ''' <summary>
    ''' This record-level field has the same name as the inherited ErrMsg and hides it inside this
    ''' class, so an unqualified ErrMsg or Me.ErrMsg here means this field.
    ''' </summary>
    <System.Runtime.Serialization.DataMemberAttribute(Order:=3)> _
    Public ErrMsg As String

    <System.Runtime.Serialization.DataMemberAttribute(Order:=4)> _
    Public ProcessDate As Date

    <System.Runtime.Serialization.DataMemberAttribute(Order:=5)> _
    Public DateTimeScanned As Date

    <System.Runtime.Serialization.DataMemberAttribute(Order:=6)> _
    Public WhId As String

    <System.Runtime.Serialization.DataMemberAttribute(Order:=7)> _
    Public HuId As String

    <System.Runtime.Serialization.DataMemberAttribute(Order:=8)> _
    Public Aisle As String

    <System.Runtime.Serialization.DataMemberAttribute(Order:=9)> _
    Public Bay As String

    <System.Runtime.Serialization.DataMemberAttribute(Order:=10)> _
    Public Level As String

    <System.Runtime.Serialization.DataMemberAttribute(Order:=11)> _
    Public LocationId As String

    <System.Runtime.Serialization.DataMemberAttribute(Order:=12)> _
    Public GalaxyLocation As String

    <System.Runtime.Serialization.DataMemberAttribute(Order:=13)> _
    Public TagId As String

    ''' <summary>
    ''' A separate Integer identifier from RecId; both default to 0 when unset.
    ''' </summary>
    <System.Runtime.Serialization.DataMemberAttribute(Order:=14)> _
    Public HJ_Id As Integer

    Public Sub New()
        MyBase.New()
    End Sub

    ''' <summary>
    ''' MyBase reaches past the hiding field to the inherited ErrMsg, so the error text lands on
    ''' CoreMessage while this class's own ErrMsg stays Nothing. Writing Me.ErrMsg here would do the
    ''' reverse.
    ''' </summary>
    Public Sub New(ByVal ErrCode As ErrorCode, ByVal ErrMsg As String)
        MyBase.New()
        ' Call the base constructor.
        Me.ErrCode = ErrCode
        MyBase.ErrMsg = ErrMsg

    End Sub

End Class

<System.Serializable()>
<System.Diagnostics.DebuggerDisplay("{ToString(),nq}")>
<System.CLSCompliant(False)>
<System.Runtime.Serialization.DataContract()>
Public Class HighJumpDataResponse
    Inherits CoreMessage

    <System.Runtime.Serialization.DataMemberAttribute(Order:=0)> _
    Public lstHighJumpData As System.Collections.Generic.List(Of HighJumpData)

    <System.Runtime.Serialization.DataMemberAttribute(Order:=1)> _
    Public HighJumpDataCnt As Integer

    Public Sub New()
        MyBase.New()
        lstHighJumpData = New System.Collections.Generic.List(Of HighJumpData)
    End Sub

    Public Sub New(ByVal ErrCode As ErrorCode, ByVal ErrMsg As String)
        MyBase.New(ErrCode, ErrMsg)
        lstHighJumpData = New System.Collections.Generic.List(Of HighJumpData)
    End Sub

    ''' <summary>
    ''' Unlike the sibling list constructors, this one also sets the count from value. For example,
    ''' a 3-item input gives HighJumpDataCnt = 3, which matches NumberOf_HighJumpData_Recs until the
    ''' list is changed. A Nothing value throws in AddRange before the count is read.
    ''' </summary>
    Public Sub New(ByVal value As Generic.List(Of HighJumpData))
        lstHighJumpData = New System.Collections.Generic.List(Of HighJumpData)
        If (Not (lstHighJumpData Is Nothing)) Then
            lstHighJumpData.AddRange(value)
            HighJumpDataCnt = value.Count
        End If

    End Sub

    ''' <summary>
    ''' Returns the live list count, or 0 when a deserialized message left the list Nothing;
    ''' HighJumpDataCnt can drift from this after later edits.
    ''' </summary>
    Public Function NumberOf_HighJumpData_Recs() As Integer
        If lstHighJumpData Is Nothing Then
            Return 0
        Else
            Return lstHighJumpData.Count
        End If

    End Function

    Public Overrides Function ToString() As String
        Return MyBase.ToString()
    End Function

End Class

''' <summary>
''' One record in the HJ-to-GalaxyTrack direction. Its Orders 0 to 14 differ from
''' GalaxyTrackToHighjump's, so the two types cannot be swapped on the wire.
''' </summary>
<System.Serializable()>
<System.Diagnostics.DebuggerDisplay("{ToString(),nq}")>
<System.CLSCompliant(False)>
<System.Runtime.Serialization.DataContract()>
Public Class HighjumpToGalaxyTrack
    Inherits CoreMessage

    <System.Runtime.Serialization.DataMemberAttribute(Order:=0)> _
    Public entry_id As Integer

    <System.Runtime.Serialization.DataMemberAttribute(Order:=1)> _
    Public Record_Create_Date As Date

    <System.Runtime.Serialization.DataMemberAttribute(Order:=2)> _
    Public Processed As String

    <System.Runtime.Serialization.DataMemberAttribute(Order:=3)> _
    Public Err_Msg As String

    <System.Runtime.Serialization.DataMemberAttribute(Order:=4)> _
    Public Process_Date As Date

    <System.Runtime.Serialization.DataMemberAttribute(Order:=5)> _
    Public Type As String

    <System.Runtime.Serialization.DataMemberAttribute(Order:=6)> _
    Public Wh_Id As String

    <System.Runtime.Serialization.DataMemberAttribute(Order:=7)> _
    Public Hu_Id As String

    <System.Runtime.Serialization.DataMemberAttribute(Order:=8)> _
    Public Location_Id As String

    ''' <summary>
    ''' Integer, so an absent quantity deserializes as 0.
    ''' </summary>
    <System.Runtime.Serialization.DataMemberAttribute(Order:=9)> _
    Public Capacity_Qty As Integer

    <System.Runtime.Serialization.DataMemberAttribute(Order:=10)> _
    Public Galaxy_Location As String

    <System.Runtime.Serialization.DataMemberAttribute(Order:=11)> _
    Public Location_Type As String

    <System.Runtime.Serialization.DataMemberAttribute(Order:=12)> _
    Public Item_Number As String

    <System.Runtime.Serialization.DataMemberAttribute(Order:=13)> _
    Public Lot_Number As String

    <System.Runtime.Serialization.DataMemberAttribute(Order:=14)> _
    Public Tag_Id As String

    Public Sub New()
        MyBase.New()
    End Sub

    Public Sub New(ByVal ErrCode As ErrorCode, ByVal ErrMsg As String)
        MyBase.New()
        ' Call the base constructor.
        Me.ErrCode = ErrCode
        Me.ErrMsg = ErrMsg

    End Sub

End Class


''' <summary>
''' All constructors create lstHJ_To_GlxyTrk. HJ_To_GlsyTrkCnt is never derived here, so
''' NumberOfHJ_To_GlxyTrk is the dependable item count.
''' </summary>
<System.Serializable()> _
<System.CLSCompliant(False)>
<System.Runtime.Serialization.DataContract()> _
<System.Diagnostics.DebuggerDisplay("{ToString(),nq}")>
Public Class HighjumpToGalaxyTrackResponse
    Inherits CoreMessage

    <System.Runtime.Serialization.DataMemberAttribute(Order:=0)> _
    Public lstHJ_To_GlxyTrk As Generic.List(Of HighjumpToGalaxyTrack)

    <System.Runtime.Serialization.DataMemberAttribute(Order:=1)> _
    Public HJ_To_GlsyTrkCnt As Integer

    Public Sub New()
        MyBase.New()
        lstHJ_To_GlxyTrk = New System.Collections.Generic.List(Of HighjumpToGalaxyTrack)
    End Sub

    Public Sub New(ByVal ErrCode As ErrorCode, ByVal ErrMsg As String)
        MyBase.New(ErrCode, ErrMsg)
        lstHJ_To_GlxyTrk = New System.Collections.Generic.List(Of HighjumpToGalaxyTrack)
    End Sub

    ''' <summary>
    ''' Copies the element references into the new list; a Nothing value makes AddRange throw
    ''' ArgumentNullException.
    ''' </summary>
    Public Sub New(ByVal value As Generic.List(Of HighjumpToGalaxyTrack))
        lstHJ_To_GlxyTrk = New System.Collections.Generic.List(Of HighjumpToGalaxyTrack)
        If (Not (lstHJ_To_GlxyTrk Is Nothing)) Then
            lstHJ_To_GlxyTrk.AddRange(value)
        End If
    End Sub

    ''' <summary>
    ''' Gives 0 for a Nothing list, which can only come from deserialization, and otherwise the
    ''' current Count.
    ''' </summary>
    Public Function NumberOfHJ_To_GlxyTrk() As Integer
        If lstHJ_To_GlxyTrk Is Nothing Then
            Return 0
        Else
            Return lstHJ_To_GlxyTrk.Count
        End If

    End Function

    Public Overrides Function ToString() As String
        Return MyBase.ToString()
    End Function
End Class


''' <summary>
''' Carries only the inherited error fields. It is the reply type for the operations that report an
''' outcome but return no data.
''' </summary>
<System.Serializable()>
<System.CLSCompliant(False)>
<System.Runtime.Serialization.DataContract()>
<System.Diagnostics.DebuggerDisplay("{ToString(),nq}")>
Public Class CoreResponse
    Inherits CoreMessage

    Public Sub New()
        MyBase.New()
    End Sub

    Public Sub New(ByVal ErrCode As ErrorCode, ByVal ErrMsg As String)
        MyBase.new(ErrCode, Errmsg)
    End Sub

    ''' <summary>
    ''' Gives text such as "Error code: X; Error message: Y". String.Format writes a Nothing ErrMsg
    ''' as an empty string, and the code is rendered by ErrCode's own ToString.
    ''' </summary>
    Public Overrides Function ToString() As String
        Return String.Format("Error code: {0}; Error message: {1}", ErrCode.ToString, ErrMsg)
    End Function

End Class

''' <summary>
''' One addressed location with its two RFID identifiers. Equality is defined member by member
''' through Compare.
''' </summary>
<System.Serializable()>
<System.Diagnostics.DebuggerDisplay("{ToString(),nq}")>
<System.CLSCompliant(False)>
<System.Runtime.Serialization.DataContract()>
Public Class Location
    Inherits CoreMessage

    <System.Runtime.Serialization.DataMemberAttribute(Order:=0)> _
    Public RecordId As Integer

    <System.Runtime.Serialization.DataMemberAttribute(Order:=1)> _
    Public RFIDEPC As String

    <System.Runtime.Serialization.DataMemberAttribute(Order:=2)> _
    Public RFIDTID As String

    <System.Runtime.Serialization.DataMemberAttribute(Order:=3)> _
    Public Warehouse As String

    <System.Runtime.Serialization.DataMemberAttribute(Order:=4)> _
    Public Aisle As String


    <System.Runtime.Serialization.DataMemberAttribute(Order:=5)> _
    Public Bay As String

    <System.Runtime.Serialization.DataMemberAttribute(Order:=6)> _
    Public Status As String

    <System.Runtime.Serialization.DataMemberAttribute(Order:=7)> _
    Public TimeStamp As Date

    Public Sub New()
        MyBase.New()
    End Sub

    Public Sub New(ByVal ErrCode As ErrorCode, ByVal ErrMsg As String)
        MyBase.New()
        ' Call the base constructor.
        Me.ErrCode = ErrCode
        Me.ErrMsg = ErrMsg

    End Sub

    ''' <summary>
    ''' VB still runs CoreMessage's parameterless constructor first. Every serialized field is
    ''' filled, which leaves the inherited error fields at their defaults.
    ''' </summary>
    Public Sub New(ByVal RecordId As Integer, ByVal RFIDEPC As String, ByVal RFIDTID As String, ByVal Warehouse As String, ByVal Aisle As String, ByVal Bay As String, ByVal Status As String, TimeStamp As Date)
        Me.RecordId = RecordId
        Me.RFIDEPC = RFIDEPC
        Me.RFIDTID = RFIDTID
        Me.Warehouse = Warehouse
        Me.Aisle = Aisle
        Me.Bay = Bay
        Me.Status = Status
        Me.TimeStamp = TimeStamp
    End Sub

    ''' <summary>
    ''' Joins all eight fields with "|". For example, record 7 gives "7|epc|tid|W1|A|B|S|" followed
    ''' by the timestamp in current-culture format. String.Join writes Nothing members as empty
    ''' strings.
    ''' </summary>
    Public Overrides Function ToString() As String
        Return String.Join("|", RecordId.ToString, RFIDEPC, RFIDTID, Warehouse, Aisle, Bay, Status, TimeStamp.ToString)
    End Function

    ''' <summary>
    ''' Equality over all eight data members; the inherited error fields take no part. And, unlike
    ''' AndAlso, evaluates every comparison even after a mismatch. VB's string = treats Nothing and
    ''' "" as equal. DateTime.Compare returns 0 when the ticks match and ignores Kind. Both
    ''' arguments must be non-Nothing, or member access throws NullReferenceException.
    ''' </summary>
    Public Shared Function Compare(Location1 As Location, Location2 As Location) As Boolean
        Return (Location1.RecordId = Location2.RecordId And Location1.RFIDEPC = Location2.RFIDEPC _
                And Location1.RFIDTID = Location2.RFIDTID _
                And Location1.Warehouse = Location2.Warehouse And Location1.Aisle = Location2.Aisle _
                And Location1.Bay = Location2.Bay _
                And Location1.Status = Location2.Status And DateTime.Compare(Location1.TimeStamp, Location2.TimeStamp) = 0)

    End Function

    ''' <summary>
    ''' Returns a Boolean equality result, not the ordering integer that IComparable.CompareTo would
    ''' give.
    ''' </summary>
    Public Function CompareTo(Location1 As Location) As Boolean
        Return (Compare(Me, Location1))
    End Function


    ''' <summary>
    ''' VB requires = and &lt;&gt; to be overloaded as a pair, and both go through CompareTo, so a
    ''' Nothing left operand throws. Equals and GetHashCode are not overridden here, so
    ''' List.Contains and dictionaries still compare references.
    ''' </summary>
    Public Shared Operator =(Location1 As Location, Location2 As Location) As Boolean
        Return (Location1.CompareTo(Location2))
    End Operator

    Public Shared Operator <>(Location1 As Location, Location2 As Location) As Boolean

        Return (Not Location1.CompareTo(Location2))
    End Operator

End Class


''' <summary>
''' The parameterless and error constructors leave LocationList Nothing, unlike the HJ response
''' types, so callers must check it before iterating.
''' </summary>
<System.Serializable()>
<System.CLSCompliant(False)>
<System.Runtime.Serialization.DataContract()>
<System.Diagnostics.DebuggerDisplay("{ToString(),nq}")>
Public Class LocationListResponse
    Inherits CoreMessage

    <System.Runtime.Serialization.DataMemberAttribute(Order:=0)> _
    Public LocationList As System.Collections.Generic.List(Of Location)

    ''' <summary>
    ''' Stays 0 unless the sender sets it; the list constructor does not derive it from value.
    ''' </summary>
    <System.Runtime.Serialization.DataMemberAttribute(Order:=1)> _
    Public LocationCnt As Integer

    Public Sub New()
        MyBase.New()
    End Sub

    Public Sub New(ByVal ErrCode As ErrorCode, ByVal ErrMsg As String)
        MyBase.New(ErrCode, ErrMsg)
    End Sub

    ''' <summary>
    ''' Copies the element references, so later changes to the caller's list are not seen here; a
    ''' Nothing value makes AddRange throw ArgumentNullException.
    ''' </summary>
    Public Sub New(ByVal value As Generic.List(Of Location))
        LocationList = New System.Collections.Generic.List(Of Location)()
        If (Not (LocationList Is Nothing)) Then
            LocationList.AddRange(value)
        End If
    End Sub

    Public Overrides Function ToString() As String
        Return MyBase.ToString()
    End Function

End Class

''' <summary>
''' Holds two totals and no records. The error constructor leaves both totals at 0, so ErrCode must
''' be checked before treating 0 as a real count.
''' </summary>
<System.Serializable()>
<System.CLSCompliant(False)>
<System.Runtime.Serialization.DataContract()>
<System.Diagnostics.DebuggerDisplay("{ToString(),nq}")>
Public Class LocationWarehouseCounts
    Inherits CoreMessage

    <System.Runtime.Serialization.DataMemberAttribute(Order:=0)> _
    Public AisleCount As Integer

    <System.Runtime.Serialization.DataMemberAttribute(Order:=1)> _
    Public BayCount As Integer

    Public Sub New()
        MyBase.New()
    End Sub

    Public Sub New(ByVal ErrCode As ErrorCode, ByVal ErrMsg As String)
        MyBase.New(ErrCode, ErrMsg)
    End Sub

    ''' <summary>
    ''' Stores the two counts exactly as given, with no range checks, so negative values pass
    ''' through unchanged.
    ''' </summary>
    Public Sub New(ByVal AisleCnt As Integer, ByVal BayCnt As Integer)
        MyBase.New()
        AisleCount = AisleCnt
        BayCount = BayCnt
    End Sub

    Public Overrides Function ToString() As String
        Return MyBase.ToString()

    End Function

End Class
