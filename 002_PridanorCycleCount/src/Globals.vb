' Shared helpers: a data folder under the common application data path, cached per process,
' file-name cleaning, and a SQL Server connection string built from App.Configuration. Every
' connection-string accessor funnels into GetGT_CnxString, which rebuilds the string on each call,
' so it always reflects the current configuration values.
Imports RenleTro
Imports RenleTro.Logger
Imports System.IO
Imports System.Data.SqlClient

Module Globals

    'Encapsultates Company
    Public Function PridanorInstallFolder() As String
        'Store The App Install Directory. This is where user modified data is stored
        Static AppInstallFolder As String = Nothing
        ' The Static local keeps the result, so the path is built once per process, e.g.
        ' CommonApplicationData\Company\Product, with each name cleaned into a single valid folder
        ' name.
        If AppInstallFolder Is Nothing Then
            AppInstallFolder = Environment.GetFolderPath(Environment.SpecialFolder.CommonApplicationData)
            AppInstallFolder = Path.Combine(AppInstallFolder, CleanFileName(My.Application.Info.CompanyName))
            AppInstallFolder = Path.Combine(AppInstallFolder, CleanFileName(My.Application.Info.ProductName))
        End If
        Return AppInstallFolder
    End Function

    Public Function CleanFileName(fileName As String) As String
        Return CleanFileName(fileName, String.Empty)
    End Function
    ''' <summary>
    ''' The replacement is a String, so an empty one removes the invalid characters.
    ''' </summary>
    Public Function CleanFileName(fileName As String, replace As String) As String
        ' Aggregate starts from fileName and applies one Replace per invalid character; with an
        ' empty replacement "A/B" becomes "AB". A Nothing fileName throws on the first Replace.
        Return Path.GetInvalidFileNameChars().Aggregate(fileName, Function(current, c) current.Replace(c.ToString(), replace))
    End Function

    ''' <summary>
    ''' Return The Connection String That Is Currently Configured
    ''' </summary>
    ''' <returns></returns>
    Friend Function GetGT_CnxString() As String
        ' Reading App.Configuration runs App's shared constructor on first use, so that
        ' constructor must have loaded a configuration by then.
        Return AssembleSqlConnectionString(App.Configuration.SQLGalaxyTRACKLocalDataSource, App.Configuration.SQLGalaxyTRACKLocalInitialCatalog, App.Configuration.SQLGalaxyTRACKLocalIntegratedSecurity, App.Configuration.SQLGalaxyTRACKLocalUser, App.Configuration.SQLGalaxyTRACKLocalPassword)
    End Function


    ''' <summary>The local GalaxyTRACK connection string, under the names its callers use.</summary>
    Friend Function GetConnectionString() As String
        Return GetGT_CnxString()
    End Function
    Friend Function GetConnString() As String
        Return GetGT_CnxString()
    End Function
    Friend ReadOnly Property GalaxyTrackConn As String
        Get
            Return GetGT_CnxString()
        End Get
    End Property

    Private Function AssembleSqlConnectionString(ByVal sTargetDataSource As String, ByVal sTargetInitialCatalog As String, ByVal bIntegratedSecurity As Boolean, ByVal sUserID As String, ByVal sPassword As String) As String

        Dim sSqlBuilder As New SqlConnectionStringBuilder

        With sSqlBuilder
            .ApplicationName = My.Application.Info.ProductName
            ' ConnectTimeout is in seconds, so opening against an unreachable server fails after
            ' about five seconds.
            .ConnectTimeout = 5
            .DataSource = sTargetDataSource
            .InitialCatalog = sTargetInitialCatalog
            ' With integrated security the Windows identity is used, and the user and password
            ' arguments are ignored.
            If bIntegratedSecurity Then
                .IntegratedSecurity = True
            Else
                .IntegratedSecurity = False
                .UserID = sUserID
                .Password = sPassword
            End If
        End With

        Return sSqlBuilder.ConnectionString

    End Function

End Module
