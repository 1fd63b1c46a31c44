' Defines the WCF contracts that stations and clients call on the core service: station
' authentication and status, observation and location logging, location lookups, aisle and antenna
' configuration upkeep, cycle-count masters and details, and reading and writing t_rfid
' hj-to-Galaxy and Galaxy-to-HJ records. ICoreService is duplex and adds Subscribe and
' Unsubscribe. ICoreServiceEmbedded offers a subset without callbacks, and ICoreServiceEvents is
' the callback side. Apart from GetVersion, AuthenticateStation, Subscribe and Unsubscribe, every
' operation takes an auth token string as its first argument, while AuthenticateStation takes an
' activation key.
Imports System.ServiceModel

''' <summary>
''' CallbackContract makes this a duplex contract, so it can only be hosted on a binding that
''' supports callbacks, such as NetTcpBinding or WSDualHttpBinding. A connecting client must supply
''' an ICoreServiceEvents implementation.
''' </summary>
<ServiceContract(CallbackContract:=GetType(ICoreServiceEvents))> _
Public Interface ICoreService
#Region "Public Methods - Service"
    ''' <summary>
    ''' Operation names default to the method names, and parameter names become element names in the
    ''' request message. Renaming either, even by case, breaks existing clients, and WCF rejects two
    ''' operations with the same name, so overloads cannot be added here.
    ''' </summary>
    <OperationContract()> _
    Function GetVersion() As String
    <OperationContract()> _
    Function GetAntennaMaster(ByVal AuthToken As String, ByVal Aisle As String) As AntennaMaster
    <OperationContract()> _
    Function AuthenticateStation(ByVal ActivationKey As String) As CoreAuthResponse
    <OperationContract()> _
    Function SetStationStatus(ByVal AuthToken As String, ByVal Status As StationStatus) As CoreResponse
    ''' <summary>
    ''' Without IsOneWay this Sub is still request-reply: the caller waits until the service
    ''' finishes and receives any fault, it just gets no value back.
    ''' </summary>
    <OperationContract()> _
    Sub StationLogOff(ByVal AuthToken As String)

    <OperationContract()> _
    Function LogObservation(ByVal AuthToken As String, ByVal Obs As Observation) As CoreResponse
    <OperationContract()> _
    Function LogLocation(ByVal AuthToken As String, ByVal Init As ObservationLocation) As CoreResponse
    <OperationContract()> _
    Function GetLocations_ByAisleBay(ByVal AuthToken As String, ByVal Warehouse As String, ByVal Aisle As String, ByVal Bay As String) As LocationListResponse
    <OperationContract()> _
    Function GetLocations_ByAisle(ByVal AuthToken As String, ByVal Warehouse As String, ByVal Aisle As String) As LocationListResponse
    <OperationContract()> _
    Function GetLocations_ByWarehouse_AisleBayCnts(ByVal AuthToken As String, ByVal Warehouse As String) As LocationWarehouseCounts
    <OperationContract()> _
    Function GetLocations_ByTID(ByVal AuthToken As String, ByVal TID As String) As LocationListResponse
    <OperationContract()> _
    Function GetLocations_ByEPC(ByVal AuthToken As String, ByVal EPC As String) As LocationListResponse

    ''' <summary>
    ''' The token parameter is spelled Authtoken here, and since the request element takes that
    ''' name, a client built from a different contract must send this exact casing.
    ''' </summary>
    <OperationContract()> _
    Function AisleAntennaConfig_GetAll(ByVal Authtoken As String) As AisleAntennaConfigListResponse
    <OperationContract()> _
    Function AisleAntennaConfig_Update(ByVal AuthToken As String, ByVal AntConfig As AisleAntennaConfig) As CoreResponse
    <OperationContract()> _
    Function AisleAntennaConfig_Insert(ByVal AuthToken As String, ByVal AntConfig As AisleAntennaConfig) As CoreResponse
    <OperationContract()> _
    Function AisleAntennaConfig_Delete(ByVal AuthToken As String, ByVal Aisle As String) As CoreResponse

    <OperationContract()> _
    Function AntennaConfig_GetAll(ByVal AuthToken As String) As AntennaConfigResponse
    <OperationContract()> _
    Function AntennaConfig_GetByAntConfigKey(ByVal AuthToken As String, ByVal AntConfigKey As String) As AntennaConfig
    <OperationContract()> _
    Function AntennaConfig_Update(ByVal AuthToken As String, ByVal AntConfig As AntennaConfig) As CoreResponse
    <OperationContract()> _
    Function AntennaConfig_Insert(ByVal AuthToken As String, ByVal AntConfig As AntennaConfig) As CoreResponse
    <OperationContract()> _
    Function AntennaConfig_Delete(ByVal AuthToken As String, ByVal AntConfigKey As String) As CoreResponse

    <OperationContract()> _
    Function CycleCntMstr_GetAll(ByVal AuthToken As String) As CycleCntMstrListResponse
    <OperationContract()> _
    Function CycleCntMstr_GetByStatus(ByVal AuthToken As String, ByVal Status As String, ByVal TheState As String) As CycleCntMstrListResponse
    <OperationContract()> _
    Function CycleCountMstr_Insert(ByVal AuthToken As String, ByVal CycleCntMstr As CycleCountMstr) As CoreResponse
    <OperationContract()> _
    Function CycleCountMstr_Update(ByVal AuthToken As String, ByVal CycleCntMstr As CycleCountMstr) As CoreResponse
    <OperationContract()> _
    Function CycleCountMstr_Delete(ByVal AuthToken As String, ByVal RecId As Integer) As CoreResponse
    <OperationContract()> _
    Function CycleCntMstr_OpenCreate(ByVal AuthToken As String, ByVal Status As String, ByVal TheState As String) As CycleCountMstr
    <OperationContract()> _
    Function CycleCountDtl_GetByMstrKey(ByVal AuthToken As String, ByVal CylCntMstrKey As Integer) As CycleCntDtlListResponse
    <OperationContract()> _
    Function CycleCountDtl_GetbyCCMstrKey_Aisle(ByVal AuthToken As String, ByVal CylCntMstrKey As Integer, ByVal Aisle As String) As CycleCntDtlListResponse
    ''' <summary>
    ''' All details travel as one list in a single message, so a large count can exceed the
    ''' binding's MaxReceivedMessageSize quota and fail before the service sees it.
    ''' </summary>
    <OperationContract()> _
    Function CycleCountDtl_Upsert(ByVal AuthToken As String, ByVal lstCycleCntDetl As List(Of CycleCountDtl)) As CoreResponse
    <OperationContract()> _
    Function CycleCountDtl_Insert(ByVal AuthToken As String, ByVal CycleCntDtl As CycleCountDtl) As CoreResponse
    <OperationContract()> _
    Function CycleCountDtl_Update(ByVal AuthToken As String, ByVal CycleCntDtl As CycleCountDtl) As CoreResponse
    <OperationContract()> _
    Function CycleCount_OpenExists(ByVal AuthToken As String, ByVal TheState As String) As CycleCountMstrDtl
    <OperationContract()> _
    Function CycleCount_OpenNew(ByVal AuthToken As String, ByVal TheState As String) As CycleCountMstrDtl
    ''' <summary>
    ''' The first parameter is named AuthTokey, and the request message carries that name. Change it
    ''' only together with every client.
    ''' </summary>
    <OperationContract()> _
    Function CycleCount_UpdateHighJump(ByVal AuthTokey As String, ByVal TheState As String) As CoreResponse

    <OperationContract()> _
    Function t_rfid_hj_to_Galaxy_GetByLP(ByVal AuthToken As String, ByVal LicensePlate As String) As HighjumpToGalaxyTrackResponse
    <OperationContract()> _
    Function t_rfid_hj_to_Galaxy_GetAll(ByVal AuthToken As String) As HighjumpToGalaxyTrackResponse
    <OperationContract()> _
    Function t_rfid_hj_to_Galaxy_Update(ByVal AuthToken As String, ByVal HJtoGlxyTrk As HighjumpToGalaxyTrack) As CoreResponse
    <OperationContract()> _
    Function t_rfid_Galaxy_to_HJ_GetByID(ByVal AuthToken As String, ByVal EntryId As Integer) As GalaxyTrackToHighjumpResponse
    <OperationContract()> _
    Function t_rfid_Galaxy_to_HJ_GetByLP(ByVal AuthToken As String, ByVal LicensePlate As String) As GalaxyTrackToHighjumpResponse
    <OperationContract()> _
    Function t_rfid_Galaxy_to_HJ_Insert(ByVal AuthToken As String, ByVal GlxyTrkToHiJmp As GalaxyTrackToHighjump) As CoreResponse
    <OperationContract()> _
    Function t_rfid_Galaxy_to_HJ_Update(ByVal AuthToken As String, ByVal GlxyTrkToHiJmp As GalaxyTrackToHighjump) As CoreResponse

    ''' <summary>
    ''' Subscribe and Unsubscribe take no token and appear only on this duplex contract, so a client
    ''' of ICoreServiceEmbedded cannot register for callbacks.
    ''' </summary>
    <OperationContract()> _
    Sub Subscribe()
    <OperationContract()> _
    Sub Unsubscribe()
#End Region
End Interface

''' <summary>
''' Declares no callback contract, so it can be exposed over plain request-reply bindings such as
''' BasicHttpBinding. It repeats 24 of ICoreService's operations with the same names and signatures.
''' It leaves out Subscribe, Unsubscribe, the aisle and antenna configuration calls, and every
''' cycle-count call except CycleCntMstr_OpenCreate, the two detail reads, CycleCountDtl_Upsert and
''' CycleCount_UpdateHighJump. A change to a shared operation has to be made in both interfaces.
''' </summary>
<ServiceContract()> _
Public Interface ICoreServiceEmbedded
#Region "Public Methods - Service"
    <OperationContract()> _
    Function GetVersion() As String
    <OperationContract()> _
    Function GetAntennaMaster(ByVal AuthToken As String, ByVal Aisle As String) As AntennaMaster
    <OperationContract()> _
    Function AuthenticateStation(ByVal ActivationKey As String) As CoreAuthResponse
    <OperationContract()> _
    Function SetStationStatus(ByVal AuthToken As String, ByVal Status As StationStatus) As CoreResponse
    <OperationContract()> _
    Sub StationLogOff(ByVal AuthToken As String)

    <OperationContract()> _
    Function LogObservation(ByVal AuthToken As String, ByVal Obs As Observation) As CoreResponse
    <OperationContract()> _
    Function LogLocation(ByVal AuthToken As String, ByVal Init As ObservationLocation) As CoreResponse
    <OperationContract()> _
    Function GetLocations_ByAisleBay(ByVal AuthToken As String, ByVal Warehouse As String, ByVal Aisle As String, ByVal Bay As String) As LocationListResponse
    <OperationContract()> _
    Function GetLocations_ByAisle(ByVal AuthToken As String, ByVal Warehouse As String, ByVal Aisle As String) As LocationListResponse
    <OperationContract()> _
    Function GetLocations_ByWarehouse_AisleBayCnts(ByVal AuthToken As String, ByVal Warehouse As String) As LocationWarehouseCounts
    <OperationContract()> _
    Function GetLocations_ByTID(ByVal AuthToken As String, ByVal TID As String) As LocationListResponse
    <OperationContract()> _
    Function GetLocations_ByEPC(ByVal AuthToken As String, ByVal EPC As String) As LocationListResponse

    <OperationContract()> _
    Function CycleCntMstr_OpenCreate(ByVal AuthToken As String, ByVal Status As String, ByVal TheState As String) As CycleCountMstr
    <OperationContract()> _
    Function CycleCountDtl_GetByMstrKey(ByVal AuthToken As String, ByVal CylCntMstrKey As Integer) As CycleCntDtlListResponse
    <OperationContract()> _
    Function CycleCountDtl_GetbyCCMstrKey_Aisle(ByVal AuthToken As String, ByVal CylCntMstrKey As Integer, ByVal Aisle As String) As CycleCntDtlListResponse
    <OperationContract()> _
    Function CycleCountDtl_Upsert(ByVal AuthToken As String, ByVal lstCycleCntDetl As List(Of CycleCountDtl)) As CoreResponse
    <OperationContract()> _
    Function CycleCount_UpdateHighJump(ByVal AuthTokey As String, ByVal TheState As String) As CoreResponse

    <OperationContract()> _
    Function t_rfid_hj_to_Galaxy_GetByLP(ByVal AuthToken As String, ByVal LicensePlate As String) As HighjumpToGalaxyTrackResponse
    <OperationContract()> _
    Function t_rfid_hj_to_Galaxy_GetAll(ByVal AuthToken As String) As HighjumpToGalaxyTrackResponse
    <OperationContract()> _
    Function t_rfid_hj_to_Galaxy_Update(ByVal AuthToken As String, ByVal HJtoGlxyTrk As HighjumpToGalaxyTrack) As CoreResponse
    <OperationContract()> _
    Function t_rfid_Galaxy_to_HJ_GetByID(ByVal AuthToken As String, ByVal EntryId As Integer) As GalaxyTrackToHighjumpResponse
    <OperationContract()> _
    Function t_rfid_Galaxy_to_HJ_GetByLP(ByVal AuthToken As String, ByVal LicensePlate As String) As GalaxyTrackToHighjumpResponse
    <OperationContract()> _
    Function t_rfid_Galaxy_to_HJ_Insert(ByVal AuthToken As String, ByVal GlxyTrkToHiJmp As GalaxyTrackToHighjump) As CoreResponse
    <OperationContract()> _
    Function t_rfid_Galaxy_to_HJ_Update(ByVal AuthToken As String, ByVal GlxyTrkToHiJmp As GalaxyTrackToHighjump) As CoreResponse

#End Region
End Interface

''' <summary>
''' Callback side of ICoreService. It needs no ServiceContract attribute of its own, because WCF
''' builds it from the CallbackContract reference.
''' </summary>
Public Interface ICoreServiceEvents
    ''' <summary>
    ''' As a one-way call, the service sends it without waiting for a reply, and a failure in the
    ''' client's handler is not reported back.
    ''' </summary>
    <OperationContract(IsOneWay:=True)> _
    Sub placeholder()
End Interface
