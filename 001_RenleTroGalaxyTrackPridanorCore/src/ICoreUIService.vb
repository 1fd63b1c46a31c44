' Defines the duplex WCF contract for a management UI. It reads stations and service statuses,
' maintains station, antenna master, aisle antenna and antenna configuration records, and pairs
' with ICoreUIServiceEvents for pushed station and service-state changes. The configuration calls
' report success as a Boolean and return data and error text through ByRef parameters. No
' operation here takes an auth token.
Imports System.ServiceModel

<ServiceContract(CallbackContract:=GetType(ICoreUIServiceEvents))> _
Public Interface ICoreUIService
#Region "Public Methods - Service"
    <OperationContract()> _
    Function GetVersion() As String
    <OperationContract()> _
    Sub Subscribe()
    <OperationContract()> _
    Sub Unsubscribe()
    <OperationContract()> _
    Function GetAllStations() As List(Of StationInfo)
    <OperationContract()> _
    Function UpdateStationList() As Boolean
    <OperationContract()> _
    Function GetServiceStatuses() As List(Of ServiceStatus)
    <OperationContract()> _
    Function GetStationList() As List(Of StationMaster)
    <OperationContract()> _
    Function UpdateStation(ByVal StnMaster As StationMaster) As Boolean
    <OperationContract()> _
    Function InsertStation(ByVal StnMaster As StationMaster) As Boolean
    <OperationContract()> _
    Function DeleteStation(ByVal LineNumber As String) As Boolean
    <OperationContract()> _
    Function GetAntennaMasterList(ByVal StationName As String) As List(Of AntennaMaster)
    <OperationContract()> _
    Function UpdateAntennaMaster(ByVal AntMaster As AntennaMaster) As Boolean
    <OperationContract()> _
    Function InsertAntennaMaster(ByVal AntMaster As AntennaMaster) As Boolean
    <OperationContract()> _
    Function DeleteAntennaMaster(ByVal StationName As String, ByVal AntID As Integer) As Boolean

    ''' <summary>
    ''' WCF turns each ByRef parameter into a value that is sent in the request and sent back in the
    ''' reply, so ErrMsg and the list arguments travel both ways. Callers should read them after the
    ''' call returns, and large lists passed in only enlarge the request.
    ''' </summary>
    <OperationContract()> _
    Function AisleAntennaConfig_Insert(ByVal AisleAntCfg As AisleAntennaConfig, ByRef ErrMsg As String) As Boolean
    <OperationContract()> _
    Function AisleAntennaConfig_Update(ByVal AisleAntCfg As AisleAntennaConfig, ByRef ErrMsg As String) As Boolean
    <OperationContract()> _
    Function AisleAntennaConfig_Delete(ByVal Aisle As String, ByRef ErrMsg As String) As Boolean
    <OperationContract()> _
    Function AisleAntennaConfig_GetByAisle(ByVal Aisle As String, ByRef lstAisleAntennaConfig As List(Of AisleAntennaConfig), ByRef ErrMsg As String) As Boolean
    <OperationContract()> _
    Function AisleAntennaConfig_GetAll(ByRef lstAisleAntennaConfig As List(Of AisleAntennaConfig), ByRef ErrMsg As String) As Boolean

    <OperationContract()> _
    Function AntennaConfig_Insert(ByVal AntCfg As AntennaConfig, ByRef ErrMsg As String) As Boolean
    <OperationContract()> _
    Function AntennaConfig_Update(ByVal AntCfg As AntennaConfig, ByRef ErrMsg As String) As Boolean
    <OperationContract()> _
    Function AntennaConfig_Delete(ByVal AntCfgKey As String, ByRef ErrMsg As String) As Boolean
    <OperationContract()> _
    Function AntennaConfig_GetAll(ByRef lstAntennaCfg As List(Of AntennaConfig), ByRef ErrMsg As String) As Boolean
    <OperationContract()> _
    Function AntennaConfig_GetByAntennaConfig(ByVal AntCfg As String, ByRef lstAntennaCfg As List(Of AntennaConfig), ByRef ErrMsg As String) As Boolean
#End Region
End Interface

Public Interface ICoreUIServiceEvents
    ''' <summary>
    ''' Both callbacks are one-way: the service does not wait for the UI to handle them, and
    ''' exceptions in the UI's handler are not returned to the service.
    ''' </summary>
    <OperationContract(IsOneWay:=True)> _
    Sub StationChanged(ByVal EventType As StationEventType, ByVal StnInfo As StationInfo)
    <OperationContract(IsOneWay:=True)> _
    Sub ServiceStateChanged(ByVal DBStatus As ServiceStatus)
End Interface

''' <summary>
''' Its signature matches the ServiceStateChanged callback, so a callback implementation can hand
''' that event on to a handler of this delegate type.
''' </summary>
Public Delegate Sub ServiceStateChangedDelegate(ByVal Status As ServiceStatus)
