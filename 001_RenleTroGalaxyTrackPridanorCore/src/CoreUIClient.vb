' Duplex WCF client proxy for ICoreUIService. Every operation passes its arguments straight to
' MyBase.Channel, so return values, ByRef outputs and faults come from the service unchanged.
' Service-to-client calls arrive on the callback object inside the InstanceContext given to each
' constructor. CoreUICallbackHandler is that callback: it re-raises each call as a shared event.
' Subscribe must succeed on the channel before the service pushes those callbacks; Unsubscribe
' stops them.
Imports System.ServiceModel

Public Class CoreUIClient : Inherits DuplexClientBase(Of ICoreUIService) : Implements ICoreUIService

  ''' <summary>
  ''' With no endpoint name, the base class looks up the client endpoint for ICoreUIService in the
  ''' application configuration.
  ''' </summary>
  Sub New(ByVal callbackInstance As System.ServiceModel.InstanceContext)
    MyBase.New(callbackInstance)
  End Sub

  Sub New(ByVal callbackInstance As System.ServiceModel.InstanceContext,
          ByVal endpointConfigurationName As String)
    MyBase.New(callbackInstance, endpointConfigurationName)
  End Sub

  ''' <summary>
  ''' The string address replaces the address of the named configured endpoint while keeping its
  ''' binding.
  ''' </summary>
  Sub New(ByVal callbackInstance As System.ServiceModel.InstanceContext,
          ByVal endpointConfigurationName As String,
          ByVal remoteAddress As String)
    MyBase.New(callbackInstance, endpointConfigurationName, remoteAddress)
  End Sub

  Sub New(ByVal callbackInstance As System.ServiceModel.InstanceContext,
          ByVal endpointConfigurationName As String,
          ByVal remoteAddress As System.ServiceModel.EndpointAddress)
    MyBase.New(callbackInstance, endpointConfigurationName, remoteAddress)
  End Sub

  ''' <summary>
  ''' Binding and address come entirely from code, so no configuration entry is needed.
  ''' </summary>
  Sub New(ByVal callbackInstance As System.ServiceModel.InstanceContext,
          ByVal binding As System.ServiceModel.Channels.Binding,
          ByVal remoteAddress As System.ServiceModel.EndpointAddress)
    MyBase.New(callbackInstance, binding, remoteAddress)
  End Sub

  ''' <summary>
  ''' The first call through Channel opens the proxy. A throw here therefore usually means the
  ''' service could not be reached, which CoreUIClientControl treats as "not connected".
  ''' </summary>
  Sub Subscribe() Implements ICoreUIService.Subscribe
    MyBase.Channel.Subscribe()
  End Sub
  Sub Unsubscribe() Implements ICoreUIService.Unsubscribe
    MyBase.Channel.Unsubscribe()
  End Sub
  ''' <summary>
  ''' The station to delete is identified by a line-number string, not by a StationMaster record.
  ''' </summary>
  Function DeleteStation(ByVal LineNumber As String) As Boolean Implements ICoreUIService.DeleteStation
    Return MyBase.Channel.DeleteStation(LineNumber)
  End Function
  Function GetAllStations() As List(Of StationInfo) Implements ICoreUIService.GetAllStations
    Return MyBase.Channel.GetAllStations()
  End Function
  Function GetServiceStatuses() As List(Of ServiceStatus) Implements ICoreUIService.GetServiceStatuses
    Return MyBase.Channel.GetServiceStatuses()
  End Function
  Function GetStationList() As List(Of StationMaster) Implements ICoreUIService.GetStationList
    Return MyBase.Channel.GetStationList()
  End Function
  Function GetAntennaMasterList(ByVal StationName As String) As List(Of AntennaMaster) Implements ICoreUIService.GetAntennaMasterList
    Return MyBase.Channel.GetAntennaMasterList(StationName)
  End Function
  Function GetVersion() As String Implements ICoreUIService.GetVersion
    Return MyBase.Channel.GetVersion()
  End Function
  Function InsertStation(ByVal StnMaster As StationMaster) As Boolean Implements ICoreUIService.InsertStation
    Return MyBase.Channel.InsertStation(StnMaster)
  End Function
  Function UpdateStation(ByVal StnMaster As StationMaster) As Boolean Implements ICoreUIService.UpdateStation
    Return MyBase.Channel.UpdateStation(StnMaster)
  End Function
  Function UpdateStationList() As Boolean Implements ICoreUIService.UpdateStationList
    Return MyBase.Channel.UpdateStationList()
  End Function
  ''' <summary>
  ''' ErrMsg is a ByRef parameter, so the service's message text is written back into the caller's
  ''' variable. The Boolean return value reports whether the insert succeeded.
  ''' </summary>
  Function AisleAntennaConfig_Insert(AisleAntCfg As AisleAntennaConfig, ByRef ErrMsg As String) As Boolean Implements ICoreUIService.AisleAntennaConfig_Insert
    Return MyBase.Channel.AisleAntennaConfig_Insert(AisleAntCfg, ErrMsg)
  End Function
  Function AisleAntennaConfig_Update(AisleAntCfg As AisleAntennaConfig, ByRef ErrMsg As String) As Boolean Implements ICoreUIService.AisleAntennaConfig_Update
    Return MyBase.Channel.AisleAntennaConfig_Update(AisleAntCfg, ErrMsg)
  End Function
  Function AisleAntennaConfig_Delete(Aisle As String, ByRef ErrMsg As String) As Boolean Implements ICoreUIService.AisleAntennaConfig_Delete
    Return MyBase.Channel.AisleAntennaConfig_Delete(Aisle, ErrMsg)
  End Function
  ''' <summary>
  ''' The caller's list variable is replaced by the list the service returns. Any list passed in is
  ''' not appended to.
  ''' </summary>
  Function AisleAntennaConfig_GetByAisle(Aisle As String, ByRef lstAisleAntennaConfig As List(Of AisleAntennaConfig), ByRef ErrMsg As String) As Boolean Implements ICoreUIService.AisleAntennaConfig_GetByAisle
    Return MyBase.Channel.AisleAntennaConfig_GetByAisle(Aisle, lstAisleAntennaConfig, ErrMsg)
  End Function
  Function AisleAntennaConfig_GetAll(ByRef lstAisleAntennaConfig As List(Of AisleAntennaConfig), ByRef ErrMsg As String) As Boolean Implements ICoreUIService.AisleAntennaConfig_GetAll
    Return MyBase.Channel.AisleAntennaConfig_GetAll(lstAisleAntennaConfig, ErrMsg)
  End Function


  Function AntennaConfig_Insert(AntCfg As AntennaConfig, ByRef ErrMsg As String) As Boolean Implements ICoreUIService.AntennaConfig_Insert
    Return MyBase.Channel.AntennaConfig_Insert(AntCfg, ErrMsg)
  End Function
  Function AntennaConfig_Update(AntCfg As AntennaConfig, ByRef ErrMsg As String) As Boolean Implements ICoreUIService.AntennaConfig_Update
    Return MyBase.Channel.AntennaConfig_Update(AntCfg, ErrMsg)
  End Function
  Function AntennaConfig_Delete(AntCfgKey As String, ByRef ErrMsg As String) As Boolean Implements ICoreUIService.AntennaConfig_Delete
    Return MyBase.Channel.AntennaConfig_Delete(AntCfgKey, ErrMsg)
  End Function
  Function AntennaConfig_GetAll(ByRef lstAntennaCfg As List(Of AntennaConfig), ByRef ErrMsg As String) As Boolean Implements ICoreUIService.AntennaConfig_GetAll
    Return MyBase.Channel.AntennaConfig_GetAll(lstAntennaCfg, ErrMsg)
  End Function
  Function AntennaConfig_GetByAntennaConfig(AntCfg As String, ByRef lstAntennaCfg As List(Of AntennaConfig), ByRef ErrMsg As String) As Boolean Implements ICoreUIService.AntennaConfig_GetByAntennaConfig
    Return MyBase.Channel.AntennaConfig_GetByAntennaConfig(AntCfg, lstAntennaCfg, ErrMsg)
  End Function
  Function UpdateAntennaMaster(AntMstr As AntennaMaster) As Boolean Implements ICoreUIService.UpdateAntennaMaster
    Return MyBase.Channel.UpdateAntennaMaster(AntMstr)
  End Function
  Function InsertAntennaMaster(AntMstr As AntennaMaster) As Boolean Implements ICoreUIService.InsertAntennaMaster
    Return MyBase.Channel.InsertAntennaMaster(AntMstr)
  End Function
  ''' <summary>
  ''' An antenna master is identified by the pair of station name and antenna id.
  ''' </summary>
  Function DeleteAntennaMaster(StnName As String, AntId As Integer) As Boolean Implements ICoreUIService.DeleteAntennaMaster
    Return MyBase.Channel.DeleteAntennaMaster(StnName, AntId)
  End Function

End Class
''' <summary>
''' Receives the service's duplex callbacks. Because the events are Shared, a handler attached once
''' hears callbacks from every client built with this class, and it stays referenced until it is
''' removed.
''' </summary>
Public Class CoreUICallbackHandler : Implements ICoreUIServiceEvents

#Region " Events"
  Public Shared Event ServiceStateStateChanged As ServiceStateChangedDelegate
  Public Shared Event StationEvent As StationChangedDelegate
#End Region
  ''' <summary>
  ''' The event name ServiceStateStateChanged stands as declared. Raising an event with no attached
  ''' handler does nothing.
  ''' </summary>
  Sub ServiceStateChanged(DBStatus As ServiceStatus) Implements ICoreUIServiceEvents.ServiceStateChanged
    RaiseEvent ServiceStateStateChanged(DBStatus)
  End Sub
  Sub StationChanged(EventType As StationEventType, StnInfo As StationInfo) Implements ICoreUIServiceEvents.StationChanged
    RaiseEvent StationEvent(EventType, StnInfo)
  End Sub
End Class
