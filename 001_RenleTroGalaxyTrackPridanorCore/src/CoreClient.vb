' Client proxy for the duplex core service. Each method forwards its arguments unchanged to the
' WCF channel built by DuplexClientBase, which serializes them, sends them to the endpoint and
' returns the deserialized reply. The InstanceContext passed to each constructor wraps the local
' callback object, such as CoreCallbackHandler, that receives calls from the service. Most
' operations take an AuthToken first, the kind of value AuthenticateStation returns in
' CoreAuthResponse.AuthToken. No method catches exceptions, so communication failures and service
' faults reach the caller.
Imports System.ServiceModel

''' <summary>
''' Because the class implements ICoreService, callers can use it through the contract interface.
''' The channel opens on the first call if it was not opened explicitly.
''' </summary>
Public Class CoreClient
    Inherits DuplexClientBase(Of ICoreService)
    Implements ICoreService

    ''' <summary>
    ''' Takes binding and address from the client endpoint configured for ICoreService. The callback
    ''' instance must implement the callback contract.
    ''' </summary>
    Public Sub New(ByVal callbackInstance As InstanceContext)
        MyBase.New(callbackInstance)
    End Sub


    ''' <summary>
    ''' Selects a named endpoint element from configuration, for when several endpoints exist for
    ''' the contract.
    ''' </summary>
    Public Sub New(ByVal callbackInstance As InstanceContext, ByVal endpointConfigurationName As String)
        MyBase.New(callbackInstance, endpointConfigurationName)
    End Sub

    ''' <summary>
    ''' Uses the named endpoint's binding but replaces its address with the given URI text.
    ''' </summary>
    Public Sub New(ByVal callbackInstance As InstanceContext, ByVal endpointConfigurationName As String, ByVal remoteAddress As String)
        MyBase.New(callbackInstance, endpointConfigurationName, remoteAddress)
    End Sub

    ''' <summary>
    ''' Same as the string overload, but takes a ready EndpointAddress, which can also carry
    ''' identity and headers.
    ''' </summary>
    Public Sub New(ByVal callbackInstance As InstanceContext, ByVal endpointConfigurationName As String, ByVal remoteAddress As System.ServiceModel.EndpointAddress)
        MyBase.New(callbackInstance, endpointConfigurationName, remoteAddress)
    End Sub

    ''' <summary>
    ''' Skips configuration entirely, so the binding given here must support duplex callbacks.
    ''' </summary>
    Public Sub New(ByVal callbackInstance As InstanceContext, ByVal binding As System.ServiceModel.Channels.Binding, ByVal remoteAddress As System.ServiceModel.EndpointAddress)
        MyBase.New(callbackInstance, binding, remoteAddress)
    End Sub

    ''' <summary>
    ''' Needs no AuthToken, unlike most operations, and returns nothing, so a failure can surface
    ''' only as an exception.
    ''' </summary>
    Public Sub Subscribe() Implements ICoreService.Subscribe
        Channel.Subscribe()
    End Sub

    ''' <summary>
    ''' The counterpart of Subscribe; it also takes no token and returns nothing.
    ''' </summary>
    Public Sub Unsubscribe() Implements ICoreService.Unsubscribe
        Channel.Unsubscribe()
    End Sub
    ''' <summary>
    ''' One of the few calls that need no token, so it can run before authenticating.
    ''' </summary>
    Public Function GetVersion() As String Implements ICoreService.GetVersion
        Return Channel.GetVersion()
    End Function

    ''' <summary>
    ''' Passes the aisle as text, the same key AisleAntennaConfig uses, and returns the
    ''' AntennaMaster reply as deserialized, with no local checks.
    ''' </summary>
    Public Function GetAntennaMaster(AuthToken As String, Aisle As String) As AntennaMaster Implements ICoreService.GetAntennaMaster
        Return Channel.GetAntennaMaster(AuthToken, Aisle)
    End Function

    ''' <summary>
    ''' Exchanges an activation key for a CoreAuthResponse. Check its error state before reading
    ''' AuthToken, since the error constructor leaves the token unset.
    ''' </summary>
    Public Function AuthenticateStation(ByVal ActivationKey As String) As CoreAuthResponse Implements ICoreService.AuthenticateStation
        Return Channel.AuthenticateStation(ActivationKey)
    End Function

    ''' <summary>
    ''' The CoreResponse reply is the only sign of the outcome, because nothing is checked locally.
    ''' </summary>
    Public Function SetStationStatus(ByVal AuthToken As String, ByVal Status As StationStatus) As CoreResponse Implements ICoreService.SetStationStatus
        Return Channel.SetStationStatus(AuthToken, Status)
    End Function

    ''' <summary>
    ''' Unlike the other token calls, it returns no CoreResponse, so a failure can surface only as
    ''' an exception.
    ''' </summary>
    Public Sub StationLogOff(ByVal AuthToken As String) Implements ICoreService.StationLogOff
        Channel.StationLogOff(AuthToken)
    End Sub

    ''' <summary>
    ''' Sends one Observation per call, so logging many observations takes many round trips.
    ''' </summary>
    Public Function LogObservation(ByVal AuthToken As String, ByVal Obs As Observation) As CoreResponse Implements ICoreService.LogObservation
        Return Channel.LogObservation(AuthToken, Obs)
    End Function

    ''' <summary>
    ''' Like LogObservation, each call carries one ObservationLocation.
    ''' </summary>
    Public Function LogLocation(ByVal AuthToken As String, ByVal Init As ObservationLocation) As CoreResponse Implements ICoreService.LogLocation
        Return Channel.LogLocation(AuthToken, Init)
    End Function

    ''' <summary>
    ''' The GetLocations_By calls return LocationListResponse, filtered here by warehouse, aisle and
    ''' bay, next by warehouse and aisle, and then by a single TID or EPC. All arguments are
    ''' positional strings, so their order must match the contract.
    ''' </summary>
    Public Function GetLocations_ByAisleBay(ByVal AuthToken As String, ByVal Warehouse As String, ByVal Aisle As String, ByVal Bay As String) As LocationListResponse Implements ICoreService.GetLocations_ByAisleBay
        Return Channel.GetLocations_ByAisleBay(AuthToken, Warehouse, Aisle, Bay)
    End Function

    Public Function GetLocations_ByAisle(ByVal AuthToken As String, ByVal Warehouse As String, ByVal Aisle As String) As LocationListResponse Implements ICoreService.GetLocations_ByAisle
        Return Channel.GetLocations_ByAisle(AuthToken, Warehouse, Aisle)
    End Function
    ''' <summary>
    ''' Returns count data in LocationWarehouseCounts rather than a location list.
    ''' </summary>
    Public Function GetLocations_ByWarehouse_AisleBayCnts(ByVal AuthToken As String, ByVal Warehouse As String) As LocationWarehouseCounts Implements ICoreService.GetLocations_ByWarehouse_AisleBayCnts
        Return Channel.GetLocations_ByWarehouse_AisleBayCnts(AuthToken, Warehouse)
    End Function
    Public Function GetLocations_ByTID(ByVal AuthToken As String, ByVal TID As String) As LocationListResponse Implements ICoreService.GetLocations_ByTID
        Return Channel.GetLocations_ByTID(AuthToken, TID)
    End Function
    Public Function GetLocations_ByEPC(ByVal AuthToken As String, ByVal EPC As String) As LocationListResponse Implements ICoreService.GetLocations_ByEPC
        Return Channel.GetLocations_ByEPC(AuthToken, EPC)
    End Function


    ''' <summary>
    ''' The AisleAntennaConfig calls read all, update, insert and delete. Insert and update send the
    ''' whole AisleAntennaConfig, while delete is keyed by the aisle string alone.
    ''' </summary>
    Public Function AisleAntennaConfig_GetAll(ByVal Authtoken As String) As AisleAntennaConfigListResponse Implements ICoreService.AisleAntennaConfig_GetAll
        Return Channel.AisleAntennaConfig_GetAll(Authtoken)
    End Function
    Public Function AisleAntennaConfig_Update(ByVal AuthToken As String, ByVal AntConfig As AisleAntennaConfig) As CoreResponse Implements ICoreService.AisleAntennaConfig_Update
        Return Channel.AisleAntennaConfig_Update(AuthToken, AntConfig)
    End Function
    Public Function AisleAntennaConfig_Insert(ByVal AuthToken As String, ByVal AntConfig As AisleAntennaConfig) As CoreResponse Implements ICoreService.AisleAntennaConfig_Insert
        Return Channel.AisleAntennaConfig_Insert(AuthToken, AntConfig)
    End Function
    Public Function AisleAntennaConfig_Delete(ByVal AuthToken As String, ByVal Aisle As String) As CoreResponse Implements ICoreService.AisleAntennaConfig_Delete
        Return Channel.AisleAntennaConfig_Delete(AuthToken, Aisle)
    End Function


    ''' <summary>
    ''' The AntennaConfig calls follow the same pattern keyed by AntConfigKey. The single lookup
    ''' returns a bare AntennaConfig rather than a response wrapper.
    ''' </summary>
    Public Function AntennaConfig_GetAll(ByVal AuthToken As String) As AntennaConfigResponse Implements ICoreService.AntennaConfig_GetAll
        Return Channel.AntennaConfig_GetAll(AuthToken)
    End Function
    Public Function AntennaConfig_GetByAntConfigKey(AuthToken As String, AntConfigKey As String) As AntennaConfig Implements ICoreService.AntennaConfig_GetByAntConfigKey
        Return Channel.AntennaConfig_GetByAntConfigKey(AuthToken, AntConfigKey)
    End Function
    Public Function AntennaConfig_Update(ByVal AuthToken As String, ByVal AntConfig As AntennaConfig) As CoreResponse Implements ICoreService.AntennaConfig_Update
        Return Channel.AntennaConfig_Update(AuthToken, AntConfig)
    End Function
    Public Function AntennaConfig_Insert(ByVal AuthToken As String, ByVal AntConfig As AntennaConfig) As CoreResponse Implements ICoreService.AntennaConfig_Insert
        Return Channel.AntennaConfig_Insert(AuthToken, AntConfig)
    End Function
    Public Function AntennaConfig_Delete(ByVal AuthToken As String, ByVal AntConfigKey As String) As CoreResponse Implements ICoreService.AntennaConfig_Delete
        Return Channel.AntennaConfig_Delete(AuthToken, AntConfigKey)
    End Function


    ''' <summary>
    ''' Master-record reads return CycleCntMstrListResponse, writes send a CycleCountMstr, and
    ''' delete is keyed by the integer RecId.
    ''' </summary>
    Public Function CycleCntMstr_GetAll(ByVal AuthToken As String) As CycleCntMstrListResponse Implements ICoreService.CycleCntMstr_GetAll
        Return Channel.CycleCntMstr_GetAll(AuthToken)
    End Function

    ''' <summary>
    ''' Status and TheState are both strings passed by position, so swapping them still compiles but
    ''' sends the wrong values.
    ''' </summary>
    Public Function CycleCntMstr_GetByStatus(ByVal AuthToken As String, ByVal Status As String, ByVal TheState As String) As CycleCntMstrListResponse Implements ICoreService.CycleCntMstr_GetByStatus
        Return Channel.CycleCntMstr_GetByStatus(AuthToken, Status, TheState)
    End Function

    Public Function CycleCountMstr_Insert(ByVal AuthToken As String, ByVal CycleCntMstr As CycleCountMstr) As CoreResponse Implements ICoreService.CycleCountMstr_Insert
        Return Channel.CycleCountMstr_Insert(AuthToken, CycleCntMstr)
    End Function

    Public Function CycleCountMstr_Update(ByVal AuthToken As String, ByVal CycleCntMstr As CycleCountMstr) As CoreResponse Implements ICoreService.CycleCountMstr_Update
        Return Channel.CycleCountMstr_Update(AuthToken, CycleCntMstr)
    End Function

    ''' <summary>
    ''' Takes the same parameters as GetByStatus but returns a single CycleCountMstr instead of a
    ''' list response.
    ''' </summary>
    Public Function CycleCntMstr_OpenCreate(ByVal AuthToken As String, ByVal Status As String, ByVal TheState As String) As CycleCountMstr Implements ICoreService.CycleCntMstr_OpenCreate
        Return Channel.CycleCntMstr_OpenCreate(AuthToken, Status, TheState)
    End Function

    Public Function CycleCountMstr_Delete(ByVal AuthToken As String, ByVal RecId As Integer) As CoreResponse Implements ICoreService.CycleCountMstr_Delete
        Return Channel.CycleCountMstr_Delete(AuthToken, RecId)
    End Function


    ''' <summary>
    ''' Detail reads use the integer master key, and the next call also narrows the result by aisle.
    ''' </summary>
    Public Function CycleCountDtl_GetByMstrKey(ByVal AuthToken As String, ByVal CylCntMstrKey As Integer) As CycleCntDtlListResponse Implements ICoreService.CycleCountDtl_GetByMstrKey
        Return Channel.CycleCountDtl_GetByMstrKey(AuthToken, CylCntMstrKey)
    End Function

    Public Function CycleCountDtl_GetbyCCMstrKey_Aisle(ByVal AuthToken As String, ByVal CylCntMstrKey As Integer, ByVal Aisle As String) As CycleCntDtlListResponse Implements ICoreService.CycleCountDtl_GetbyCCMstrKey_Aisle
        Return Channel.CycleCountDtl_GetbyCCMstrKey_Aisle(AuthToken, CylCntMstrKey, Aisle)
    End Function


    ''' <summary>
    ''' Sends the whole list in one call, while Insert and Update each carry a single CycleCountDtl.
    ''' </summary>
    Public Function CycleCountDtl_Upsert(ByVal AuthToken As String, ByVal lstCycleCntDetl As List(Of CycleCountDtl)) As CoreResponse Implements ICoreService.CycleCountDtl_Upsert
        Return Channel.CycleCountDtl_Upsert(AuthToken, lstCycleCntDetl)
    End Function

    Public Function CycleCountDtl_Insert(ByVal AuthToken As String, ByVal CycleCntDtl As CycleCountDtl) As CoreResponse Implements ICoreService.CycleCountDtl_Insert
        Return Channel.CycleCountDtl_Insert(AuthToken, CycleCntDtl)
    End Function

    Public Function CycleCountDtl_Update(ByVal AuthToken As String, ByVal CycleCntDtl As CycleCountDtl) As CoreResponse Implements ICoreService.CycleCountDtl_Update
        Return Channel.CycleCountDtl_Update(AuthToken, CycleCntDtl)
    End Function

    ''' <summary>
    ''' OpenExists and OpenNew both take only TheState and return a combined CycleCountMstrDtl.
    ''' </summary>
    Public Function CycleCount_OpenExists(ByVal AuthToken As String, ByVal TheState As String) As CycleCountMstrDtl Implements ICoreService.CycleCount_OpenExists
        Return Channel.CycleCount_OpenExists(AuthToken, TheState)
    End Function

    Public Function CycleCount_OpenNew(ByVal AuthToken As String, ByVal TheState As String) As CycleCountMstrDtl Implements ICoreService.CycleCount_OpenNew
        Return Channel.CycleCount_OpenNew(AuthToken, TheState)
    End Function

    ''' <summary>
    ''' Also sends only TheState, but gets back a CoreResponse instead of record data.
    ''' </summary>
    Public Function CycleCount_UpdateHighJump(ByVal AuthToken As String, ByVal TheState As String) As CoreResponse Implements ICoreService.CycleCount_UpdateHighJump
        Return Channel.CycleCount_UpdateHighJump(AuthToken, TheState)
    End Function


    ''' <summary>
    ''' These calls read HighjumpToGalaxyTrackResponse by license plate or in full, and update one
    ''' HighjumpToGalaxyTrack; this group has no insert or delete.
    ''' </summary>
    Public Function t_rfid_hj_to_Galaxy_GetByLP(ByVal AuthToken As String, ByVal LicensePlate As String) As HighjumpToGalaxyTrackResponse Implements ICoreService.t_rfid_hj_to_Galaxy_GetByLP
        Return Channel.t_rfid_hj_to_Galaxy_GetByLP(AuthToken, LicensePlate)
    End Function

    Public Function t_rfid_hj_to_Galaxy_GetAll(ByVal AuthToken As String) As HighjumpToGalaxyTrackResponse Implements ICoreService.t_rfid_hj_to_Galaxy_GetAll
        Return Channel.t_rfid_hj_to_Galaxy_GetAll(AuthToken)
    End Function

    Public Function t_rfid_hj_to_Galaxy_Update(ByVal AuthToken As String, ByVal HJtoGlxyTrk As HighjumpToGalaxyTrack) As CoreResponse Implements ICoreService.t_rfid_hj_to_Galaxy_Update
        Return Channel.t_rfid_hj_to_Galaxy_Update(AuthToken, HJtoGlxyTrk)
    End Function


    ''' <summary>
    ''' These calls read GalaxyTrackToHighjumpResponse by integer EntryId or by license plate, and
    ''' insert or update one GalaxyTrackToHighjump; none of them deletes.
    ''' </summary>
    Public Function t_rfid_Galaxy_to_HJ_GetByID(ByVal AuthToken As String, ByVal EntryId As Integer) As GalaxyTrackToHighjumpResponse Implements ICoreService.t_rfid_Galaxy_to_HJ_GetByID
        Return Channel.t_rfid_Galaxy_to_HJ_GetByID(AuthToken, EntryId)
    End Function

    Public Function t_rfid_Galaxy_to_HJ_GetByLP(ByVal AuthToken As String, ByVal LicensePlate As String) As GalaxyTrackToHighjumpResponse Implements ICoreService.t_rfid_Galaxy_to_HJ_GetByLP
        Return Channel.t_rfid_Galaxy_to_HJ_GetByLP(AuthToken, LicensePlate)
    End Function

    Public Function t_rfid_Galaxy_to_HJ_Insert(ByVal AuthToken As String, ByVal GlxyTrkToHiJmp As GalaxyTrackToHighjump) As CoreResponse Implements ICoreService.t_rfid_Galaxy_to_HJ_Insert
        Return Channel.t_rfid_Galaxy_to_HJ_Insert(AuthToken, GlxyTrkToHiJmp)
    End Function

    Public Function t_rfid_Galaxy_to_HJ_Update(ByVal AuthToken As String, ByVal GlxyTrkToHiJmp As GalaxyTrackToHighjump) As CoreResponse Implements ICoreService.t_rfid_Galaxy_to_HJ_Update
        Return Channel.t_rfid_Galaxy_to_HJ_Update(AuthToken, GlxyTrkToHiJmp)
    End Function


End Class
