' Stand-in for the GalaxyTrack Core service host (the central Core Service the station talks to, with
' HighJump behind it), which cannot be had here. A WCF ServiceHost on 127.0.0.1 serves ICoreService,
' ICoreServiceEmbedded and ICoreUIService from the Core library's own contracts over netTcpBinding
' (App.config). It serves the small warehouse in Warehouse.xml (locations, aisle antenna configurations,
' pallets HighJump expects) and keeps its whole state in a plain XML file (DataContractSerializer),
' written after each change. Command line: CoreService.exe [port=8730] [statefile=<exe folder>/CoreServiceState.xml]
Imports System.Configuration
Imports System.IO
Imports System.Runtime.Serialization
Imports System.ServiceModel
Imports System.Threading
Imports System.Xml
Imports RenleTro.GalaxyTrack.Pridanor.Core
Imports Emb = RenleTro.GalaxyTrack.Pridanor.Core.ICoreServiceEmbedded
Imports Svc = RenleTro.GalaxyTrack.Pridanor.Core.ICoreService

Public Module CoreServiceProgram
    Public Sub Main(args() As String)
        Dim dir As String = AppDomain.CurrentDomain.BaseDirectory
        Dim port As String = Arg(args, 0, "port", "8730")
        Dim svc As New CoreServiceStandIn(Arg(args, 1, "statefile", Path.Combine(dir, "CoreServiceState.xml")), Path.Combine(dir, "Warehouse.xml"))
        Dim baseUri As New Uri("net.tcp://127.0.0.1:" & port & "/")
        Dim host As New ServiceHost(svc, baseUri)
        ' Mono opens one TCP listener per listen URI, so the three endpoints listen on the base address together
        ' (which Mono allows for one Binding instance).
        For Each ep In host.Description.Endpoints
            ep.ListenUri = baseUri
            ep.Binding = host.Description.Endpoints(0).Binding
        Next
        host.Open()
        Console.WriteLine("READY net.tcp://127.0.0.1:" & port & "/CoreService")
        Thread.Sleep(Timeout.Infinite)
    End Sub

    Private Function Arg(args() As String, i As Integer, name As String, def As String) As String
        If args.Length <= i Then Return def
        Return If(args(i).StartsWith(name & "=", StringComparison.OrdinalIgnoreCase), args(i).Substring(name.Length + 1), args(i))
    End Function
End Module

''' <summary>Everything the service keeps, saved whole to the state file.</summary>
<DataContract(Namespace:="http://schemas.datacontract.org/2004/07/RenleTro.GalaxyTrack.Pridanor.Core")>
Public Class ServiceState
    <DataMember(Order:=0)> Public Warehouse As String
    <DataMember(Order:=1)> Public Locations As New List(Of Location)
    <DataMember(Order:=2)> Public AntennaConfigs As New List(Of AntennaConfig)
    <DataMember(Order:=3)> Public AisleConfigs As New List(Of AisleAntennaConfig)
    <DataMember(Order:=4)> Public HighJump As New List(Of HighjumpToGalaxyTrack)
    <DataMember(Order:=5)> Public ToHighJump As New List(Of GalaxyTrackToHighjump)
    <DataMember(Order:=6)> Public Masters As New List(Of CycleCountMstr)
    <DataMember(Order:=7)> Public Details As New List(Of CycleCountDtl)
    <DataMember(Order:=8)> Public Observations As New List(Of Observation)
    <DataMember(Order:=9)> Public LoggedLocations As New List(Of ObservationLocation)
    <DataMember(Order:=10)> Public StationMasters As New List(Of StationMaster)
    <DataMember(Order:=11)> Public Stations As New List(Of StationInfo)
    <DataMember(Order:=12)> Public StationStatuses As New Dictionary(Of String, StationStatus)
End Class

<ServiceBehavior(InstanceContextMode:=InstanceContextMode.Single, ConcurrencyMode:=ConcurrencyMode.Multiple)>
Public Class CoreServiceStandIn
    Implements ICoreService, ICoreServiceEmbedded, ICoreUIService

    ''' <summary>The app's "no date" value, which pallets not seen yet carry, with the lowest RSSI (LLRP PeakRSSI is 8-bit signed).</summary>
    Private Shared ReadOnly NotSeen As New Date(1901, 1, 1)
    Private Const NotSeenRssi As Integer = -128
    ''' <summary>The Status of an open cycle count master; any other Status is closed.</summary>
    Private Const OpenStatus As String = "OPEN"

    Private ReadOnly S As ServiceState
    Private ReadOnly StateFile As String
    Private ReadOnly Ser As New DataContractSerializer(GetType(ServiceState))
    Private ReadOnly Tokens As New Dictionary(Of String, String)
    Private ReadOnly UISubscribers As New List(Of ICoreUIServiceEvents)
    Private ReadOnly Subscribers As New List(Of ICoreServiceEvents)
    Private SavedOk As Boolean = True

    Public Sub New(stateFile As String, warehouseFile As String)
        Me.StateFile = stateFile
        If File.Exists(stateFile) Then
            Using r As XmlReader = XmlReader.Create(stateFile)
                S = DirectCast(Ser.ReadObject(r), ServiceState)
            End Using
            For Each st In S.Stations : st.IsConnected = False : Next
        Else
            S = LoadWarehouse(warehouseFile)
        End If
        Save()
    End Sub

    Private Shared Function LoadWarehouse(file As String) As ServiceState
        Dim x As XElement = XElement.Load(file), now As Date = Date.Now
        Dim s As New ServiceState With {.Warehouse = x.@Id}
        For Each e In x.<Station>
            s.StationMasters.Add(New StationMaster With {.LineNumber = e.@LineNumber, .StationName = e.@Name})
            s.Stations.Add(New StationInfo With {.StationName = e.@Name, .LastSeen = NotSeen})
        Next
        For Each e In x.<AntennaConfig>
            Dim cfg As New AntennaConfig With {.h = e.@Name}
            For Each a In e.<Antennas>
                For Each id In a.@Ids.Split({" "c}, StringSplitOptions.RemoveEmptyEntries)
                    Dim p As String = "Reader" & id.Replace(".", "Ant")
                    SetField(cfg, p & "Enabled", True)
                    SetField(cfg, p & "Pwr", Val(a.@Pwr))
                    SetField(cfg, p & "Sens", CInt(Val(a.@Sens)))
                Next
            Next
            s.AntennaConfigs.Add(cfg)
        Next
        For Each e In x.<Aisle>
            s.AisleConfigs.Add(New AisleAntennaConfig(e.@Id, e.@AntennaConfig, now))
            For Each bay In e.@Bays.Split({" "c}, StringSplitOptions.RemoveEmptyEntries)
                s.Locations.Add(New Location(s.Locations.Count + 1, "", "", s.Warehouse, e.@Id, bay, "Active", now))
            Next
        Next
        For Each e In x.<Pallet>
            s.HighJump.Add(New HighjumpToGalaxyTrack With {.entry_id = s.HighJump.Count + 1, .Record_Create_Date = now,
                .Processed = "N", .Err_Msg = "", .Process_Date = NotSeen, .Type = "PALLET", .Wh_Id = s.Warehouse, .Hu_Id = e.@Plate,
                .Location_Id = e.@Aisle & "-" & e.@Bay & "-" & e.@Level, .Capacity_Qty = CInt(Val(e.@Qty)),
                .Galaxy_Location = e.@Aisle & e.@Bay & e.@Level, .Location_Type = "RACK", .Item_Number = e.@Item, .Lot_Number = e.@Lot, .Tag_Id = ""})
        Next
        Return s
    End Function

#Region "Helpers"
    Private Shared Sub SetField(o As Object, name As String, value As Object)
        o.GetType().GetField(name).SetValue(o, value)
    End Sub

    ''' <summary>Copies the ReaderNAntM* settings between AntennaConfig and AntennaMaster (same field names).</summary>
    Private Shared Sub CopyAntennas(src As Object, dst As Object)
        For Each f In dst.GetType().GetFields().Where(Function(x) x.Name.StartsWith("Reader"))
            f.SetValue(dst, src.GetType().GetField(f.Name).GetValue(src))
        Next
    End Sub

    Private Shared Function Same(a As String, b As String) As Boolean
        Return String.Equals(If(a, "").Trim(), If(b, "").Trim(), StringComparison.OrdinalIgnoreCase)
    End Function

    Private Shared Function AisleOf(loc As String) As String
        Return Left(If(loc, ""), 3)
    End Function

    Private Shared Function Fail(Of T As {CoreMessage, New})(code As ErrorCode, msg As String) As T
        Dim r As New T
        r.SetError(code, msg)
        Return r
    End Function

    ''' <summary>Runs f for the station owning the token (NotAuthorized for an unknown token).</summary>
    Private Function Run(Of T As {CoreMessage, New})(token As String, change As Boolean, f As Func(Of String, T)) As T
        Dim station As String = Nothing
        SyncLock S
            If token Is Nothing OrElse Not Tokens.TryGetValue(token, station) Then Return Fail(Of T)(ErrorCode.NotAuthorized, "Unknown token")
        End SyncLock
        Return Local(change, Function() f(station))
    End Function

    ''' <summary>Runs f under the state lock; a successful change is saved at once; an exception becomes ServerFault.</summary>
    Private Function Local(Of T As {CoreMessage, New})(change As Boolean, f As Func(Of T)) As T
        SyncLock S
            Try
                Dim r As T = f()
                If change AndAlso Not r.IsError Then Save()
                Return r
            Catch ex As Exception
                Return Fail(Of T)(ErrorCode.ServerFault, ex.Message)
            End Try
        End SyncLock
    End Function

    Private Shared Function UI(r As CoreMessage, ByRef ErrMsg As String) As Boolean
        ErrMsg = r.ErrMsg
        Return Not r.IsError
    End Function

    ''' <summary>Inserts (refused when a match exists) or replaces (refused when none does) one record.</summary>
    Private Shared Function Put(Of T)(list As List(Of T), item As T, match As Func(Of T, Boolean), insert As Boolean, what As String) As CoreResponse
        If item Is Nothing Then Return Fail(Of CoreResponse)(ErrorCode.ItemDoesNotExist, "No " & what & " given")
        Dim i As Integer = list.FindIndex(Function(x) match(x))
        If insert AndAlso i >= 0 Then Return Fail(Of CoreResponse)(ErrorCode.RecordExists, what & " exists")
        If Not insert AndAlso i < 0 Then Return Fail(Of CoreResponse)(ErrorCode.NotFound, what & " not found")
        If insert Then list.Add(item) Else list(i) = item
        Return New CoreResponse()
    End Function

    Private Shared Function Remove(Of T)(list As List(Of T), match As Func(Of T, Boolean), what As String) As CoreResponse
        If list.RemoveAll(Function(x) match(x)) = 0 Then Return Fail(Of CoreResponse)(ErrorCode.NotFound, what & " not found")
        Return New CoreResponse()
    End Function

    Private Shared Function NextId(Of T)(list As List(Of T), id As Func(Of T, Integer)) As Integer
        Return list.Select(id).DefaultIfEmpty(0).Max() + 1
    End Function

    Private Sub Save()
        Dim ok As Boolean = True
        Try
            Dim tmp As String = StateFile & ".tmp"
            Using w As XmlWriter = XmlWriter.Create(tmp, New XmlWriterSettings With {.Indent = True})
                Ser.WriteObject(w, S)
            End Using
            If File.Exists(StateFile) Then File.Replace(tmp, StateFile, Nothing) Else File.Move(tmp, StateFile)
        Catch ex As Exception
            ok = False
            Console.Error.WriteLine("State not saved: " & ex.Message)
        End Try
        If ok <> SavedOk Then
            SavedOk = ok
            Notify(Sub(cb) cb.ServiceStateChanged(New ServiceStatus With {.ServiceName = "StateFile", .IsRunning = ok}))
        End If
    End Sub

    ''' <summary>Calls every UI subscriber back on the thread pool; one that fails is dropped.</summary>
    Private Sub Notify(call_ As Action(Of ICoreUIServiceEvents))
        For Each cb In UISubscribers.ToArray()
            ThreadPool.QueueUserWorkItem(Sub()
                Try
                    call_(cb)
                Catch ex As Exception
                    SyncLock S
                        UISubscribers.Remove(cb)
                    End SyncLock
                End Try
            End Sub)
        Next
    End Sub

    Private Sub StationSeen(name As String, connected As Boolean, kind As StationEventType)
        Dim st As StationInfo = S.Stations.FirstOrDefault(Function(x) Same(x.StationName, name))
        If st Is Nothing Then
            st = New StationInfo With {.StationName = name}
            S.Stations.Add(st)
            Notify(Sub(cb) cb.StationChanged(StationEventType.Added, st))
        End If
        st.IsConnected = connected
        st.LastSeen = Date.Now
        Notify(Sub(cb) cb.StationChanged(kind, st))
    End Sub

    Private Function Statuses() As List(Of ServiceStatus)
        Return New List(Of ServiceStatus) From {New ServiceStatus With {.ServiceName = "StateFile", .IsRunning = SavedOk},
                                                New ServiceStatus With {.ServiceName = "HighJump", .IsRunning = S.HighJump.Count > 0}}
    End Function
#End Region

#Region "Stations"
    Public Function GetVersion() As String Implements Svc.GetVersion, Emb.GetVersion, ICoreUIService.GetVersion
        Return "CoreService stand-in " & GetType(CoreServiceStandIn).Assembly.GetName().Version.ToString()
    End Function

    ''' <summary>The key arrives as Base64 of its UTF-8 bytes; the one in appSettings StationActivationKey gets a new token.</summary>
    Public Function AuthenticateStation(ActivationKey As String) As CoreAuthResponse Implements Svc.AuthenticateStation, Emb.AuthenticateStation
        Return Local(True, Function()
            Dim key As String = Nothing
            Try
                key = Text.Encoding.UTF8.GetString(Convert.FromBase64String(ActivationKey))
            Catch ex As Exception
            End Try
            If key Is Nothing OrElse key <> ConfigurationManager.AppSettings("StationActivationKey") Then Return Fail(Of CoreAuthResponse)(ErrorCode.InvalidActivationKey, "Unknown activation key")
            Dim name As String = ConfigurationManager.AppSettings("StationName")
            Dim r As New CoreAuthResponse(Guid.NewGuid().ToString("N")) With {.StationType = "CycleCount"}
            Tokens(r.AuthToken) = name
            StationSeen(name, True, StationEventType.ConnectionStatusChanged)
            Return r
        End Function)
    End Function

    Public Sub StationLogOff(AuthToken As String) Implements Svc.StationLogOff, Emb.StationLogOff
        SyncLock S
            Dim name As String = Nothing
            If AuthToken IsNot Nothing AndAlso Tokens.TryGetValue(AuthToken, name) Then
                Tokens.Remove(AuthToken)
                If Not Tokens.ContainsValue(name) Then StationSeen(name, False, StationEventType.ConnectionStatusChanged)
                Save()
            End If
        End SyncLock
    End Sub

    Public Function SetStationStatus(AuthToken As String, Status As StationStatus) As CoreResponse Implements Svc.SetStationStatus, Emb.SetStationStatus
        Return Run(AuthToken, True, Function(stn)
            If Status Is Nothing Then Return Fail(Of CoreResponse)(ErrorCode.ItemDoesNotExist, "No status given")
            S.StationStatuses(stn) = Status
            StationSeen(stn, True, StationEventType.StatusChanged)
            Return New CoreResponse()
        End Function)
    End Function

    Public Function LogObservation(AuthToken As String, Obs As Observation) As CoreResponse Implements Svc.LogObservation, Emb.LogObservation
        Return Run(AuthToken, True, Function(stn) If(Obs Is Nothing, Fail(Of CoreResponse)(ErrorCode.ItemDoesNotExist, "No observation given"), Added(S.Observations, Obs)))
    End Function

    Public Function LogLocation(AuthToken As String, Init As ObservationLocation) As CoreResponse Implements Svc.LogLocation, Emb.LogLocation
        Return Run(AuthToken, True, Function(stn) If(Init Is Nothing, Fail(Of CoreResponse)(ErrorCode.ItemDoesNotExist, "No location given"), Added(S.LoggedLocations, Init)))
    End Function

    Private Shared Function Added(Of T)(list As List(Of T), item As T) As CoreResponse
        list.Add(item)
        Return New CoreResponse()
    End Function

    Public Sub Subscribe() Implements Svc.Subscribe
        SyncLock S
            Subscribers.Add(OperationContext.Current.GetCallbackChannel(Of ICoreServiceEvents)())
        End SyncLock
    End Sub

    Public Sub Unsubscribe() Implements Svc.Unsubscribe
        SyncLock S
            Subscribers.Remove(OperationContext.Current.GetCallbackChannel(Of ICoreServiceEvents)())
        End SyncLock
    End Sub

    Public Sub UISubscribe() Implements ICoreUIService.Subscribe
        SyncLock S
            UISubscribers.Add(OperationContext.Current.GetCallbackChannel(Of ICoreUIServiceEvents)())
        End SyncLock
    End Sub

    Public Sub UIUnsubscribe() Implements ICoreUIService.Unsubscribe
        SyncLock S
            UISubscribers.Remove(OperationContext.Current.GetCallbackChannel(Of ICoreUIServiceEvents)())
        End SyncLock
    End Sub

    Public Function GetAllStations() As List(Of StationInfo) Implements ICoreUIService.GetAllStations
        SyncLock S
            Return S.Stations.ToList()
        End SyncLock
    End Function

    ''' <summary>Brings the station list in line with the station masters: adds the new ones, removes the dropped ones.</summary>
    Public Function UpdateStationList() As Boolean Implements ICoreUIService.UpdateStationList
        Return Not Local(True, Function()
            For Each m In S.StationMasters.Where(Function(x) Not S.Stations.Any(Function(st) Same(st.StationName, x.StationName)))
                Dim st As New StationInfo With {.StationName = m.StationName, .LastSeen = NotSeen}
                S.Stations.Add(st)
                Notify(Sub(cb) cb.StationChanged(StationEventType.Added, st))
            Next
            For Each st In S.Stations.Where(Function(x) Not S.StationMasters.Any(Function(m) Same(m.StationName, x.StationName))).ToList()
                S.Stations.Remove(st)
                Notify(Sub(cb) cb.StationChanged(StationEventType.Removed, st))
            Next
            Return New CoreResponse()
        End Function).IsError
    End Function

    Public Function GetServiceStatuses() As List(Of ServiceStatus) Implements ICoreUIService.GetServiceStatuses
        SyncLock S
            Return Statuses()
        End SyncLock
    End Function

    Public Function GetStationList() As List(Of StationMaster) Implements ICoreUIService.GetStationList
        SyncLock S
            Return S.StationMasters.ToList()
        End SyncLock
    End Function

    Public Function UpdateStation(StnMaster As StationMaster) As Boolean Implements ICoreUIService.UpdateStation
        Return Not Local(True, Function() Put(S.StationMasters, StnMaster, Function(x) Same(x.LineNumber, StnMaster.LineNumber), False, "Station")).IsError
    End Function

    Public Function InsertStation(StnMaster As StationMaster) As Boolean Implements ICoreUIService.InsertStation
        Return Not Local(True, Function() Put(S.StationMasters, StnMaster, Function(x) Same(x.LineNumber, StnMaster.LineNumber), True, "Station")).IsError
    End Function

    Public Function DeleteStation(LineNumber As String) As Boolean Implements ICoreUIService.DeleteStation
        Return Not Local(True, Function() Remove(S.StationMasters, Function(x) Same(x.LineNumber, LineNumber), "Station")).IsError
    End Function
#End Region

#Region "Antenna configurations"
    ''' <summary>The aisle's configuration: exact aisle id first, else its first 3 characters (the app adds a side suffix).</summary>
    Private Function AisleCfg(aisle As String) As AisleAntennaConfig
        Return If(S.AisleConfigs.FirstOrDefault(Function(a) Same(a.Aisle, aisle)), S.AisleConfigs.FirstOrDefault(Function(a) Same(a.Aisle, AisleOf(aisle))))
    End Function

    Private Function MasterOf(ac As AisleAntennaConfig) As AntennaMaster
        If ac Is Nothing Then Return Fail(Of AntennaMaster)(ErrorCode.NotFound, "No antenna configuration for this aisle")
        Dim cfg As AntennaConfig = S.AntennaConfigs.FirstOrDefault(Function(c) Same(c.h, ac.AntennaConfig))
        If cfg Is Nothing Then Return Fail(Of AntennaMaster)(ErrorCode.NotFound, "No antenna configuration " & ac.AntennaConfig)
        Dim m As New AntennaMaster With {.Aisle = ac.Aisle, .AntennaConfig = ac.AntennaConfig, .AisleACLastUpdate = ac.AisleACLastUpdate}
        CopyAntennas(cfg, m)
        Return m
    End Function

    Public Function GetAntennaMaster(AuthToken As String, Aisle As String) As AntennaMaster Implements Svc.GetAntennaMaster, Emb.GetAntennaMaster
        Return Run(AuthToken, False, Function(stn) MasterOf(AisleCfg(Aisle)))
    End Function

    Private Function AisleCfgSet(cfg As AisleAntennaConfig, insert As Boolean) As CoreResponse
        If cfg IsNot Nothing AndAlso Not S.AntennaConfigs.Any(Function(c) Same(c.h, cfg.AntennaConfig)) Then Return Fail(Of CoreResponse)(ErrorCode.NotFound, "No antenna configuration " & cfg.AntennaConfig)
        If cfg IsNot Nothing Then cfg.AisleACLastUpdate = Date.Now
        Return Put(S.AisleConfigs, cfg, Function(x) Same(x.Aisle, cfg.Aisle), insert, "Aisle antenna configuration")
    End Function

    Private Function AntCfgSet(cfg As AntennaConfig, insert As Boolean) As CoreResponse
        Return Put(S.AntennaConfigs, cfg, Function(x) Same(x.h, cfg.h), insert, "Antenna configuration")
    End Function

    Private Function AntCfgDelete(key As String) As CoreResponse
        If S.AisleConfigs.Any(Function(a) Same(a.AntennaConfig, key)) Then Return Fail(Of CoreResponse)(ErrorCode.RecordExists, "Antenna configuration in use by an aisle")
        Return Remove(S.AntennaConfigs, Function(x) Same(x.h, key), "Antenna configuration")
    End Function

    Public Function AisleAntennaConfig_GetAll(Authtoken As String) As AisleAntennaConfigListResponse Implements Svc.AisleAntennaConfig_GetAll
        Return Run(Authtoken, False, Function(stn) New AisleAntennaConfigListResponse(S.AisleConfigs) With {.AisleAntennaConfigCnt = S.AisleConfigs.Count})
    End Function

    Public Function AisleAntennaConfig_Update(AuthToken As String, AntConfig As AisleAntennaConfig) As CoreResponse Implements Svc.AisleAntennaConfig_Update
        Return Run(AuthToken, True, Function(stn) AisleCfgSet(AntConfig, False))
    End Function

    Public Function AisleAntennaConfig_Insert(AuthToken As String, AntConfig As AisleAntennaConfig) As CoreResponse Implements Svc.AisleAntennaConfig_Insert
        Return Run(AuthToken, True, Function(stn) AisleCfgSet(AntConfig, True))
    End Function

    Public Function AisleAntennaConfig_Delete(AuthToken As String, Aisle As String) As CoreResponse Implements Svc.AisleAntennaConfig_Delete
        Return Run(AuthToken, True, Function(stn) Remove(S.AisleConfigs, Function(x) Same(x.Aisle, Aisle), "Aisle antenna configuration"))
    End Function

    Public Function AntennaConfig_GetAll(AuthToken As String) As AntennaConfigResponse Implements Svc.AntennaConfig_GetAll
        Return Run(AuthToken, False, Function(stn) New AntennaConfigResponse(S.AntennaConfigs))
    End Function

    Public Function AntennaConfig_GetByAntConfigKey(AuthToken As String, AntConfigKey As String) As AntennaConfig Implements Svc.AntennaConfig_GetByAntConfigKey
        Return Run(AuthToken, False, Function(stn) If(S.AntennaConfigs.FirstOrDefault(Function(c) Same(c.h, AntConfigKey)), Fail(Of AntennaConfig)(ErrorCode.NotFound, "No antenna configuration " & AntConfigKey)))
    End Function

    Public Function AntennaConfig_Update(AuthToken As String, AntConfig As AntennaConfig) As CoreResponse Implements Svc.AntennaConfig_Update
        Return Run(AuthToken, True, Function(stn) AntCfgSet(AntConfig, False))
    End Function

    Public Function AntennaConfig_Insert(AuthToken As String, AntConfig As AntennaConfig) As CoreResponse Implements Svc.AntennaConfig_Insert
        Return Run(AuthToken, True, Function(stn) AntCfgSet(AntConfig, True))
    End Function

    Public Function AntennaConfig_Delete(AuthToken As String, AntConfigKey As String) As CoreResponse Implements Svc.AntennaConfig_Delete
        Return Run(AuthToken, True, Function(stn) AntCfgDelete(AntConfigKey))
    End Function

    ''' <summary>Every aisle's antenna master, for a known station (one warehouse serves all stations).</summary>
    Public Function GetAntennaMasterList(StationName As String) As List(Of AntennaMaster) Implements ICoreUIService.GetAntennaMasterList
        SyncLock S
            If Not S.StationMasters.Any(Function(m) Same(m.StationName, StationName)) Then Return New List(Of AntennaMaster)
            Return S.AisleConfigs.Select(Function(a) MasterOf(a)).Where(Function(m) Not m.IsError).ToList()
        End SyncLock
    End Function

    ''' <summary>Keeps the master's antenna settings as the antenna configuration it names (or AISLE-aisle) and points the aisle at it.</summary>
    Private Function MasterSet(am As AntennaMaster, insert As Boolean) As CoreResponse
        If am Is Nothing Then Return Fail(Of CoreResponse)(ErrorCode.ItemDoesNotExist, "No antenna master given")
        Dim exists As Boolean = S.AisleConfigs.Any(Function(a) Same(a.Aisle, am.Aisle))
        If insert AndAlso exists Then Return Fail(Of CoreResponse)(ErrorCode.RecordExists, "Aisle " & am.Aisle & " exists")
        If Not insert AndAlso Not exists Then Return Fail(Of CoreResponse)(ErrorCode.NotFound, "Aisle " & am.Aisle & " not found")
        Dim cfg As New AntennaConfig With {.h = If(String.IsNullOrWhiteSpace(am.AntennaConfig), "AISLE-" & am.Aisle, am.AntennaConfig)}
        CopyAntennas(am, cfg)
        AntCfgSet(cfg, Not S.AntennaConfigs.Any(Function(c) Same(c.h, cfg.h)))
        Return AisleCfgSet(New AisleAntennaConfig(am.Aisle, cfg.h, Date.Now), insert)
    End Function

    Public Function UpdateAntennaMaster(AntMaster As AntennaMaster) As Boolean Implements ICoreUIService.UpdateAntennaMaster
        Return Not Local(True, Function() MasterSet(AntMaster, False)).IsError
    End Function

    Public Function InsertAntennaMaster(AntMaster As AntennaMaster) As Boolean Implements ICoreUIService.InsertAntennaMaster
        Return Not Local(True, Function() MasterSet(AntMaster, True)).IsError
    End Function

    ''' <summary>AntID is the aisle number (aisle "002" is 2).</summary>
    Public Function DeleteAntennaMaster(StationName As String, AntID As Integer) As Boolean Implements ICoreUIService.DeleteAntennaMaster
        Return Not Local(True, Function() Remove(S.AisleConfigs, Function(a) Val(a.Aisle) = AntID, "Aisle " & AntID)).IsError
    End Function

    Public Function UIAisleAntennaConfig_Insert(AisleAntCfg As AisleAntennaConfig, ByRef ErrMsg As String) As Boolean Implements ICoreUIService.AisleAntennaConfig_Insert
        Return UI(Local(True, Function() AisleCfgSet(AisleAntCfg, True)), ErrMsg)
    End Function

    Public Function UIAisleAntennaConfig_Update(AisleAntCfg As AisleAntennaConfig, ByRef ErrMsg As String) As Boolean Implements ICoreUIService.AisleAntennaConfig_Update
        Return UI(Local(True, Function() AisleCfgSet(AisleAntCfg, False)), ErrMsg)
    End Function

    Public Function UIAisleAntennaConfig_Delete(Aisle As String, ByRef ErrMsg As String) As Boolean Implements ICoreUIService.AisleAntennaConfig_Delete
        Return UI(Local(True, Function() Remove(S.AisleConfigs, Function(x) Same(x.Aisle, Aisle), "Aisle antenna configuration")), ErrMsg)
    End Function

    Public Function UIAisleAntennaConfig_GetByAisle(Aisle As String, ByRef lstAisleAntennaConfig As List(Of AisleAntennaConfig), ByRef ErrMsg As String) As Boolean Implements ICoreUIService.AisleAntennaConfig_GetByAisle
        SyncLock S
            lstAisleAntennaConfig = S.AisleConfigs.Where(Function(x) Same(x.Aisle, Aisle)).ToList()
        End SyncLock
        If lstAisleAntennaConfig.Count = 0 Then ErrMsg = "No aisle antenna configuration for " & Aisle
        Return lstAisleAntennaConfig.Count > 0
    End Function

    Public Function UIAisleAntennaConfig_GetAll(ByRef lstAisleAntennaConfig As List(Of AisleAntennaConfig), ByRef ErrMsg As String) As Boolean Implements ICoreUIService.AisleAntennaConfig_GetAll
        SyncLock S
            lstAisleAntennaConfig = S.AisleConfigs.ToList()
        End SyncLock
        Return True
    End Function

    Public Function UIAntennaConfig_Insert(AntCfg As AntennaConfig, ByRef ErrMsg As String) As Boolean Implements ICoreUIService.AntennaConfig_Insert
        Return UI(Local(True, Function() AntCfgSet(AntCfg, True)), ErrMsg)
    End Function

    Public Function UIAntennaConfig_Update(AntCfg As AntennaConfig, ByRef ErrMsg As String) As Boolean Implements ICoreUIService.AntennaConfig_Update
        Return UI(Local(True, Function() AntCfgSet(AntCfg, False)), ErrMsg)
    End Function

    Public Function UIAntennaConfig_Delete(AntCfgKey As String, ByRef ErrMsg As String) As Boolean Implements ICoreUIService.AntennaConfig_Delete
        Return UI(Local(True, Function() AntCfgDelete(AntCfgKey)), ErrMsg)
    End Function

    Public Function UIAntennaConfig_GetAll(ByRef lstAntennaCfg As List(Of AntennaConfig), ByRef ErrMsg As String) As Boolean Implements ICoreUIService.AntennaConfig_GetAll
        SyncLock S
            lstAntennaCfg = S.AntennaConfigs.ToList()
        End SyncLock
        ErrMsg = ""
        Return True
    End Function

    Public Function UIAntennaConfig_GetByAntennaConfig(AntCfg As String, ByRef lstAntennaCfg As List(Of AntennaConfig), ByRef ErrMsg As String) As Boolean Implements ICoreUIService.AntennaConfig_GetByAntennaConfig
        SyncLock S
            lstAntennaCfg = S.AntennaConfigs.Where(Function(c) Same(c.h, AntCfg)).ToList()
        End SyncLock
        ErrMsg = If(lstAntennaCfg.Count = 0, "No antenna configuration " & AntCfg, "")
        Return lstAntennaCfg.Count > 0
    End Function
#End Region

#Region "Locations"
    Private Function Locs(pred As Func(Of Location, Boolean)) As LocationListResponse
        Dim l As List(Of Location) = S.Locations.Where(pred).ToList()
        If l.Count = 0 Then Return Fail(Of LocationListResponse)(ErrorCode.NotFound, "No such location")
        Return New LocationListResponse(l) With {.LocationCnt = l.Count}
    End Function

    Public Function GetLocations_ByAisleBay(AuthToken As String, Warehouse As String, Aisle As String, Bay As String) As LocationListResponse Implements Svc.GetLocations_ByAisleBay, Emb.GetLocations_ByAisleBay
        Return Run(AuthToken, False, Function(stn) Locs(Function(l) Same(l.Warehouse, Warehouse) AndAlso Same(l.Aisle, Aisle) AndAlso Same(l.Bay, Bay)))
    End Function

    Public Function GetLocations_ByAisle(AuthToken As String, Warehouse As String, Aisle As String) As LocationListResponse Implements Svc.GetLocations_ByAisle, Emb.GetLocations_ByAisle
        Return Run(AuthToken, False, Function(stn) Locs(Function(l) Same(l.Warehouse, Warehouse) AndAlso Same(l.Aisle, Aisle)))
    End Function

    Public Function GetLocations_ByTID(AuthToken As String, TID As String) As LocationListResponse Implements Svc.GetLocations_ByTID, Emb.GetLocations_ByTID
        Return Run(AuthToken, False, Function(stn) Locs(Function(l) l.RFIDTID <> "" AndAlso Same(l.RFIDTID, TID)))
    End Function

    Public Function GetLocations_ByEPC(AuthToken As String, EPC As String) As LocationListResponse Implements Svc.GetLocations_ByEPC, Emb.GetLocations_ByEPC
        Return Run(AuthToken, False, Function(stn) Locs(Function(l) l.RFIDEPC <> "" AndAlso Same(l.RFIDEPC, EPC)))
    End Function

    Public Function GetLocations_ByWarehouse_AisleBayCnts(AuthToken As String, Warehouse As String) As LocationWarehouseCounts Implements Svc.GetLocations_ByWarehouse_AisleBayCnts, Emb.GetLocations_ByWarehouse_AisleBayCnts
        Return Run(AuthToken, False, Function(stn)
            Dim l As List(Of Location) = S.Locations.Where(Function(x) Same(x.Warehouse, Warehouse)).ToList()
            If l.Count = 0 Then Return Fail(Of LocationWarehouseCounts)(ErrorCode.NotFound, "No warehouse " & Warehouse)
            Return New LocationWarehouseCounts(l.Select(Function(x) x.Aisle).Distinct().Count(), l.Count)
        End Function)
    End Function
#End Region

#Region "Cycle counts"
    Private Function OpenMaster() As CycleCountMstr
        Return S.Masters.LastOrDefault(Function(m) Same(m.Status, OpenStatus))
    End Function

    Private Function NewMaster(state As String, stn As String) As CycleCountMstr
        Dim m As New CycleCountMstr With {.RecId = NextId(S.Masters, Function(x) x.RecId), .OpenDate = Date.Now, .CloseDate = NotSeen, .Status = OpenStatus,
            .State = state, .LicensePlateCnt = S.HighJump.Count, .TimeStamp = Date.Now, .Comment = "Opened by " & stn}
        S.Masters.Add(m)
        Return m
    End Function

    ''' <summary>The pallets HighJump expects (in the aisle, or all), each as its stored detail or as a new not-seen row,
    ''' then the stored details of pallets HighJump does not expect (seen in the aisle, or all).</summary>
    Private Function DetailsOf(key As Integer, aisle As String) As List(Of CycleCountDtl)
        Dim stored As List(Of CycleCountDtl) = S.Details.Where(Function(d) d.CyclCntMstrId = key).ToList()
        Dim rows As New List(Of CycleCountDtl)
        For Each hj In S.HighJump.Where(Function(h) h.Galaxy_Location <> "" AndAlso (aisle Is Nothing OrElse Same(AisleOf(h.Galaxy_Location), aisle)))
            rows.Add(If(stored.FirstOrDefault(Function(d) Same(d.LicensePlate, hj.Hu_Id)), New CycleCountDtl With {.CyclCntMstrId = key, .HJEntryId = hj.entry_id,
                .LicensePlate = hj.Hu_Id, .HJ_WarehouseId = hj.Wh_Id, .HJ_Location = hj.Galaxy_Location, .HJ_CreateDate = hj.Record_Create_Date, .HJ_Type = hj.Type,
                .HJ_Tag_Id = hj.Tag_Id, .GT_Location = "", .ExpectedLocation = "1", .TagId = "", .FirstSeen = NotSeen, .LastSeen = NotSeen, .RSSI = NotSeenRssi,
                .Status = "Expected", .TimeStamp = Date.Now}))
        Next
        rows.AddRange(stored.Where(Function(d) Not rows.Contains(d) AndAlso (aisle Is Nothing OrElse Same(AisleOf(d.GT_Location), aisle))))
        Return rows
    End Function

    Private Function DetailList(key As Integer, aisle As String) As CycleCntDtlListResponse
        If Not S.Masters.Any(Function(m) m.RecId = key) Then Return Fail(Of CycleCntDtlListResponse)(ErrorCode.LoadDoesNotExist, "No cycle count " & key)
        Dim rows As List(Of CycleCountDtl) = DetailsOf(key, aisle)
        Return New CycleCntDtlListResponse(rows) With {.CycleCountDtlCnt = rows.Count}
    End Function

    ''' <summary>Stores one detail by master and license plate: mode 0 upsert, 1 insert only, 2 update only.</summary>
    Private Function DetailPut(d As CycleCountDtl, mode As Integer) As CoreResponse
        If d Is Nothing Then Return Fail(Of CoreResponse)(ErrorCode.ItemDoesNotExist, "No detail given")
        If Not S.Masters.Any(Function(m) m.RecId = d.CyclCntMstrId) Then Return Fail(Of CoreResponse)(ErrorCode.LoadDoesNotExist, "No cycle count " & d.CyclCntMstrId)
        Dim old As CycleCountDtl = S.Details.FirstOrDefault(Function(x) x.CyclCntMstrId = d.CyclCntMstrId AndAlso Same(x.LicensePlate, d.LicensePlate))
        If old Is Nothing AndAlso mode = 2 Then Return Fail(Of CoreResponse)(ErrorCode.NotFound, "No detail for " & d.LicensePlate)
        If old IsNot Nothing AndAlso mode = 1 Then Return Fail(Of CoreResponse)(ErrorCode.RecordExists, "Detail exists for " & d.LicensePlate)
        d.RecId = If(old Is Nothing, NextId(S.Details, Function(x) x.RecId), old.RecId)
        S.Details.Remove(old)
        S.Details.Add(d)
        Return New CoreResponse()
    End Function

    Public Function CycleCntMstr_GetAll(AuthToken As String) As CycleCntMstrListResponse Implements Svc.CycleCntMstr_GetAll
        Return Run(AuthToken, False, Function(stn) New CycleCntMstrListResponse(S.Masters) With {.CycleCntMstrListCnt = S.Masters.Count})
    End Function

    Public Function CycleCntMstr_GetByStatus(AuthToken As String, Status As String, TheState As String) As CycleCntMstrListResponse Implements Svc.CycleCntMstr_GetByStatus
        Return Run(AuthToken, False, Function(stn)
            Dim l As List(Of CycleCountMstr) = S.Masters.Where(Function(m) Same(m.Status, Status) AndAlso (String.IsNullOrEmpty(TheState) OrElse Same(m.State, TheState))).ToList()
            Return New CycleCntMstrListResponse(l) With {.CycleCntMstrListCnt = l.Count}
        End Function)
    End Function

    Public Function CycleCountMstr_Insert(AuthToken As String, CycleCntMstr As CycleCountMstr) As CoreResponse Implements Svc.CycleCountMstr_Insert
        Return Run(AuthToken, True, Function(stn)
            If CycleCntMstr IsNot Nothing AndAlso CycleCntMstr.RecId = 0 Then CycleCntMstr.RecId = NextId(S.Masters, Function(x) x.RecId)
            Return Put(S.Masters, CycleCntMstr, Function(m) m.RecId = CycleCntMstr.RecId, True, "Cycle count")
        End Function)
    End Function

    ''' <summary>Replaces the master with that RecId; one whose Status is no longer OPEN is closed (CloseDate set if missing).</summary>
    Public Function CycleCountMstr_Update(AuthToken As String, CycleCntMstr As CycleCountMstr) As CoreResponse Implements Svc.CycleCountMstr_Update
        Return Run(AuthToken, True, Function(stn)
            If CycleCntMstr IsNot Nothing AndAlso Not Same(CycleCntMstr.Status, OpenStatus) AndAlso CycleCntMstr.CloseDate <= NotSeen Then CycleCntMstr.CloseDate = Date.Now
            Return Put(S.Masters, CycleCntMstr, Function(m) m.RecId = CycleCntMstr.RecId, False, "Cycle count")
        End Function)
    End Function

    Public Function CycleCountMstr_Delete(AuthToken As String, RecId As Integer) As CoreResponse Implements Svc.CycleCountMstr_Delete
        Return Run(AuthToken, True, Function(stn)
            S.Details.RemoveAll(Function(d) d.CyclCntMstrId = RecId)
            Return Remove(S.Masters, Function(m) m.RecId = RecId, "Cycle count")
        End Function)
    End Function

    ''' <summary>Returns the open master (Status OPEN); with none, creates one with the next RecId and State TheState.</summary>
    Public Function CycleCntMstr_OpenCreate(AuthToken As String, Status As String, TheState As String) As CycleCountMstr Implements Svc.CycleCntMstr_OpenCreate, Emb.CycleCntMstr_OpenCreate
        Return Run(AuthToken, True, Function(stn) If(OpenMaster(), NewMaster(TheState, stn)))
    End Function

    Public Function CycleCount_OpenExists(AuthToken As String, TheState As String) As CycleCountMstrDtl Implements Svc.CycleCount_OpenExists
        Return Run(AuthToken, False, Function(stn)
            Dim m As CycleCountMstr = OpenMaster()
            If m Is Nothing Then Return Fail(Of CycleCountMstrDtl)(ErrorCode.LoadDoesNotExist, "No open cycle count")
            Return New CycleCountMstrDtl(m) With {.lstCyclCntDtl = DetailsOf(m.RecId, Nothing)}
        End Function)
    End Function

    Public Function CycleCount_OpenNew(AuthToken As String, TheState As String) As CycleCountMstrDtl Implements Svc.CycleCount_OpenNew
        Return Run(AuthToken, True, Function(stn)
            If OpenMaster() IsNot Nothing Then Return Fail(Of CycleCountMstrDtl)(ErrorCode.LoadAlreadyOpened, "A cycle count is open")
            Dim m As CycleCountMstr = NewMaster(TheState, stn)
            Return New CycleCountMstrDtl(m) With {.lstCyclCntDtl = DetailsOf(m.RecId, Nothing)}
        End Function)
    End Function

    Public Function CycleCountDtl_GetByMstrKey(AuthToken As String, CylCntMstrKey As Integer) As CycleCntDtlListResponse Implements Svc.CycleCountDtl_GetByMstrKey, Emb.CycleCountDtl_GetByMstrKey
        Return Run(AuthToken, False, Function(stn) DetailList(CylCntMstrKey, Nothing))
    End Function

    Public Function CycleCountDtl_GetbyCCMstrKey_Aisle(AuthToken As String, CylCntMstrKey As Integer, Aisle As String) As CycleCntDtlListResponse Implements Svc.CycleCountDtl_GetbyCCMstrKey_Aisle, Emb.CycleCountDtl_GetbyCCMstrKey_Aisle
        Return Run(AuthToken, False, Function(stn) DetailList(CylCntMstrKey, AisleOf(Aisle)))
    End Function

    Public Function CycleCountDtl_Upsert(AuthToken As String, lstCycleCntDetl As List(Of CycleCountDtl)) As CoreResponse Implements Svc.CycleCountDtl_Upsert, Emb.CycleCountDtl_Upsert
        Return Run(AuthToken, True, Function(stn)
            Dim bad As CycleCountDtl = If(lstCycleCntDetl, New List(Of CycleCountDtl)).FirstOrDefault(Function(d) d Is Nothing OrElse Not S.Masters.Any(Function(m) m.RecId = d.CyclCntMstrId))
            If lstCycleCntDetl Is Nothing OrElse bad IsNot Nothing Then Return Fail(Of CoreResponse)(ErrorCode.LoadDoesNotExist, "Detail without a cycle count")
            For Each d In lstCycleCntDetl : DetailPut(d, 0) : Next
            Return New CoreResponse()
        End Function)
    End Function

    Public Function CycleCountDtl_Insert(AuthToken As String, CycleCntDtl As CycleCountDtl) As CoreResponse Implements Svc.CycleCountDtl_Insert
        Return Run(AuthToken, True, Function(stn) DetailPut(CycleCntDtl, 1))
    End Function

    Public Function CycleCountDtl_Update(AuthToken As String, CycleCntDtl As CycleCountDtl) As CoreResponse Implements Svc.CycleCountDtl_Update
        Return Run(AuthToken, True, Function(stn) DetailPut(CycleCntDtl, 2))
    End Function

    ''' <summary>Applies the open count's seen pallets (details with a GT_Location) to the HighJump records: FOUND in the
    ''' expected aisle and bay, MOVED elsewhere, UNEXPECTED when HighJump had none; pallets expected in an aisle where
    ''' pallets were seen but not seen themselves become MISSING. Each change is also written as a GalaxyTrack-to-HighJump row.</summary>
    Public Function CycleCount_UpdateHighJump(AuthTokey As String, TheState As String) As CoreResponse Implements Svc.CycleCount_UpdateHighJump, Emb.CycleCount_UpdateHighJump
        Return Run(AuthTokey, True, Function(stn)
            Dim m As CycleCountMstr = OpenMaster()
            If m Is Nothing Then Return Fail(Of CoreResponse)(ErrorCode.LoadDoesNotExist, "No open cycle count")
            Dim seen As List(Of CycleCountDtl) = S.Details.Where(Function(d) d.CyclCntMstrId = m.RecId AndAlso Not String.IsNullOrEmpty(d.GT_Location)).ToList()
            Dim aisles As List(Of String) = seen.Select(Function(d) AisleOf(d.GT_Location)).ToList()
            m.LicensePlateMatched = 0
            For Each d In seen
                Dim hj As HighjumpToGalaxyTrack = S.HighJump.FirstOrDefault(Function(h) Same(h.Hu_Id, d.LicensePlate))
                If hj Is Nothing Then
                    hj = New HighjumpToGalaxyTrack With {.entry_id = NextId(S.HighJump, Function(h) h.entry_id), .Record_Create_Date = Date.Now, .Processed = "N",
                        .Err_Msg = "", .Process_Date = NotSeen, .Type = "PALLET", .Wh_Id = S.Warehouse, .Hu_Id = d.LicensePlate, .Location_Id = "", .Galaxy_Location = ""}
                    S.HighJump.Add(hj)
                End If
                Dim found As Boolean = hj.Galaxy_Location <> "" AndAlso Same(Left(d.GT_Location, 5), Left(hj.Galaxy_Location, 5))
                If found Then m.LicensePlateMatched += 1
                Apply(hj, If(hj.Galaxy_Location = "", "UNEXPECTED at ", If(found, "FOUND at ", "MOVED to ")) & d.GT_Location, d, stn)
            Next
            For Each hj In S.HighJump.Where(Function(h) h.Galaxy_Location <> "" AndAlso aisles.Contains(AisleOf(h.Galaxy_Location)) AndAlso Not seen.Any(Function(d) Same(d.LicensePlate, h.Hu_Id)))
                Apply(hj, "MISSING", Nothing, stn)
            Next
            m.TimeStamp = Date.Now
            Return New CoreResponse()
        End Function)
    End Function

    Private Sub Apply(hj As HighjumpToGalaxyTrack, result As String, d As CycleCountDtl, stn As String)
        If hj.Err_Msg = result Then Return
        hj.Processed = "Y"
        hj.Err_Msg = result
        hj.Process_Date = Date.Now
        If d IsNot Nothing AndAlso Not String.IsNullOrEmpty(d.TagId) Then hj.Tag_Id = d.TagId
        S.ToHighJump.Add(New GalaxyTrackToHighjump With {.entry_id = NextId(S.ToHighJump, Function(x) x.entry_id), .Record_Create_Date = Date.Now, .Processed = "Y",
            .Err_Msg = result, .Process_Date = Date.Now, .Date_Time_Scanned = If(d Is Nothing, NotSeen, d.LastSeen), .Device = stn, .Wh_Id = hj.Wh_Id, .Hu_Id = hj.Hu_Id,
            .Location_Id = hj.Location_Id, .Galaxy_Location = If(d Is Nothing, "", d.GT_Location), .Expected_Location = hj.Galaxy_Location, .Tag_Id = hj.Tag_Id,
            .Relative_Signal_Strength = If(d Is Nothing, 0, d.RSSI)})
    End Sub
#End Region

#Region "HighJump tables"
    Private Shared Function HJList(l As List(Of HighjumpToGalaxyTrack)) As HighjumpToGalaxyTrackResponse
        If l.Count = 0 Then Return Fail(Of HighjumpToGalaxyTrackResponse)(ErrorCode.NotFound, "No HighJump record")
        Return New HighjumpToGalaxyTrackResponse(l) With {.HJ_To_GlsyTrkCnt = l.Count}
    End Function

    Private Shared Function GTList(l As List(Of GalaxyTrackToHighjump)) As GalaxyTrackToHighjumpResponse
        If l.Count = 0 Then Return Fail(Of GalaxyTrackToHighjumpResponse)(ErrorCode.NotFound, "No GalaxyTrack record")
        Return New GalaxyTrackToHighjumpResponse(l) With {.lstGlxyTrk_To_HJCnt = l.Count}
    End Function

    Public Function t_rfid_hj_to_Galaxy_GetByLP(AuthToken As String, LicensePlate As String) As HighjumpToGalaxyTrackResponse Implements Svc.t_rfid_hj_to_Galaxy_GetByLP, Emb.t_rfid_hj_to_Galaxy_GetByLP
        Return Run(AuthToken, False, Function(stn) HJList(S.HighJump.Where(Function(h) Same(h.Hu_Id, LicensePlate)).ToList()))
    End Function

    Public Function t_rfid_hj_to_Galaxy_GetAll(AuthToken As String) As HighjumpToGalaxyTrackResponse Implements Svc.t_rfid_hj_to_Galaxy_GetAll, Emb.t_rfid_hj_to_Galaxy_GetAll
        Return Run(AuthToken, False, Function(stn) HJList(S.HighJump.ToList()))
    End Function

    Public Function t_rfid_hj_to_Galaxy_Update(AuthToken As String, HJtoGlxyTrk As HighjumpToGalaxyTrack) As CoreResponse Implements Svc.t_rfid_hj_to_Galaxy_Update, Emb.t_rfid_hj_to_Galaxy_Update
        Return Run(AuthToken, True, Function(stn) Put(S.HighJump, HJtoGlxyTrk, Function(h) h.entry_id = HJtoGlxyTrk.entry_id, False, "HighJump record"))
    End Function

    Public Function t_rfid_Galaxy_to_HJ_GetByID(AuthToken As String, EntryId As Integer) As GalaxyTrackToHighjumpResponse Implements Svc.t_rfid_Galaxy_to_HJ_GetByID, Emb.t_rfid_Galaxy_to_HJ_GetByID
        Return Run(AuthToken, False, Function(stn) GTList(S.ToHighJump.Where(Function(g) g.entry_id = EntryId).ToList()))
    End Function

    Public Function t_rfid_Galaxy_to_HJ_GetByLP(AuthToken As String, LicensePlate As String) As GalaxyTrackToHighjumpResponse Implements Svc.t_rfid_Galaxy_to_HJ_GetByLP, Emb.t_rfid_Galaxy_to_HJ_GetByLP
        Return Run(AuthToken, False, Function(stn) GTList(S.ToHighJump.Where(Function(g) Same(g.Hu_Id, LicensePlate)).ToList()))
    End Function

    Public Function t_rfid_Galaxy_to_HJ_Insert(AuthToken As String, GlxyTrkToHiJmp As GalaxyTrackToHighjump) As CoreResponse Implements Svc.t_rfid_Galaxy_to_HJ_Insert, Emb.t_rfid_Galaxy_to_HJ_Insert
        Return Run(AuthToken, True, Function(stn)
            If GlxyTrkToHiJmp IsNot Nothing Then GlxyTrkToHiJmp.entry_id = NextId(S.ToHighJump, Function(x) x.entry_id)
            Return Put(S.ToHighJump, GlxyTrkToHiJmp, Function(g) False, True, "GalaxyTrack record")
        End Function)
    End Function

    Public Function t_rfid_Galaxy_to_HJ_Update(AuthToken As String, GlxyTrkToHiJmp As GalaxyTrackToHighjump) As CoreResponse Implements Svc.t_rfid_Galaxy_to_HJ_Update, Emb.t_rfid_Galaxy_to_HJ_Update
        Return Run(AuthToken, True, Function(stn) Put(S.ToHighJump, GlxyTrkToHiJmp, Function(g) g.entry_id = GlxyTrkToHiJmp.entry_id, False, "GalaxyTrack record"))
    End Function
#End Region

End Class
