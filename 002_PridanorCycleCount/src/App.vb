' Loads the shared AppConfig once, when App is first used, and only if the ClientCycleCount
' feature is licensed; otherwise Configuration stays Nothing.
Imports RenleTro.Logger
Public Class App
    Public Shared Property Configuration As AppConfig


    Shared Sub New()

        If LicenseManagerx.IsValid(LicenseManagerx.Features.ClientCycleCount) Then
            Configuration = New AppConfig()
            'Attempt To Load AppCOnfig
            Try
                Configuration.Initialize()

            Catch ex As Exception
                ' If the first load throws, the config file is renamed in its own folder to the
                ' assembly name plus a yyyyMMddHHmmss stamp and a .bad extension. A fresh
                ' configuration is then loaded and the original exception logged.
                Dim file = CType(Configuration.Provider, Westwind.Utilities.Configuration.ConfigurationFileConfigurationProvider(Of AppConfig)).ConfigurationFile
                Dim dnName = System.IO.Path.GetDirectoryName(file)
                Dim appName = IO.Path.Combine(dnName, $"{System.Reflection.Assembly.GetExecutingAssembly().GetName().Name}{Now.ToString("yyyyMMddHHmmss")}.bad")

                'Rename the config file
                System.IO.File.Move(file, appName)

                'Create A fresh Config file
                Configuration = New AppConfig()

                Configuration.Initialize()

                AppLogger.LogMsgUncond(LogLevel.Warning, "PridanorMasterConsole.New() : ", {ex})

            End Try

        End If

    End Sub

End Class
