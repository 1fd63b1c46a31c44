Imports System.IO
Imports Westwind.Utilities.Configuration

''' <summary>
''' The station's settings (App.Configuration), kept in PridanorCycleCount.settings.config beside the
''' program. The defaults point every address at this machine and the stand-ins' ports. Values the
''' forms edit must stay in their ranges: ProductPresent_Seconds 15-300, MessageTimeOut_Seconds 2-20;
''' DuplicateTagRead and DuplicateTagRead_Loc must be at least 1.
''' </summary>
Public Class AppConfig
    Inherits AppConfiguration

    Public Const SettingsFileName As String = "PridanorCycleCount.settings.config"

    ' Core service
    Public Property CoreEndPointName As String = "CoreService"
    Public Property CoreActivationKey As String = "PRIDANOR-STATION-01"
    Public Property Warehouse As String = "PRI1"
    Public Property PacketsToSend As Integer = 50

    ' Options password: the hash (Security.EncryptStringHMACSHA256 with Security.PasswordHashKey) of the initial password.
    Public Property InstalledResourceCode As String = "7vIn49mZivDR7omeyyP7i143+DSfyxvLuS84tfa9mYU="

    ' Screen and logging
    Public Property MessageTimeOut_Seconds As Integer = 5
    Public Property ProductPresent_Seconds As Double = 15
    Public Property VerboseLoggingEnabled As Boolean = False

    ' Digital I/O
    Public Property G400IPAddress As String = "127.0.0.1"
    Public Property G400IPPort As Integer = 5090
    Public Property UseSensors As Boolean = False

    ' RFID readers (each reader's own spelling of AutoSet / single target / session 1)
    Public Property Impinj_Reader_Address1 As String = "127.0.0.1"
    Public Property Impinj_Reader_Address2 As String = "127.0.0.2"
    Public Property Impinj_Reader_Address3 As String = "127.0.0.3"
    Public Property DisableSysProcRFID As Boolean = False
    Public Property VirtualRFID_Enabled As Boolean = False
    Public Property Reader1_Ant1TxPower_dBm As Double = 30
    Public Property Reader1_RFID_ReaderMode As String = "AutoSet"
    Public Property Reader1_RFID_SearchMode As String = "Single_Target"
    Public Property Reader1_RFID_Session As String = "Session1"
    Public Property Reader2_RFID_ReaderMode As String = "AutoSet"
    Public Property Reader2_RFID_SearchMode As String = "SingleTarget"
    Public Property Reader2_RFID_Session As String = "Session1"
    Public Property Reader3_RFID_ReaderMode As String = "Auto Set"
    Public Property Reader3_RFID_SearchMode As String = "Single_Target"
    Public Property Reader3_RFID_Session As String = "S1"

    ' Tag lists (seconds): pallet tags, then bay (location) tags
    Public Property TagRemoveFromList As Integer = 30
    Public Property DuplicateTagRead As Integer = 2
    Public Property TagRemoveFromList_Loc As Integer = 30
    Public Property DuplicateTagRead_Loc As Integer = 2

    ' Local database
    Public Property SQLGalaxyTRACKLocalDataSource As String = "127.0.0.1,1433"
    Public Property SQLGalaxyTRACKLocalInitialCatalog As String = "GalaxyTRACK"
    Public Property SQLGalaxyTRACKLocalUser As String = "galaxytrack"
    Public Property SQLGalaxyTRACKLocalPassword As String = "galaxytrack"
    Public Property SQLGalaxyTRACKLocalIntegratedSecurity As Boolean = False

    Protected Overrides Function OnCreateDefaultProvider(sectionName As String, configData As Object) As IConfigurationProvider
        Return New ConfigurationFileConfigurationProvider(Of AppConfig) With {
            .ConfigurationFile = Path.Combine(AppDomain.CurrentDomain.BaseDirectory, SettingsFileName)}
    End Function

End Class
