' Stand-in for the outside library Westwind.Utilities (its Configuration part; not available here):
' an AppConfiguration base whose public read/write properties are kept in an XML settings file
' (<configuration><appSettings><add key=".." value=".."/>), read by Initialize and written by Write.
Imports System.Globalization
Imports System.IO
Imports System.Reflection
Imports System.Xml

Namespace Westwind.Utilities.Configuration

    Public Interface IConfigurationProvider
        Function Read(config As AppConfiguration) As Boolean
        Function Write(config As AppConfiguration) As Boolean
    End Interface

    Public MustInherit Class AppConfiguration

        ''' <summary>Where the settings are read from and written to; set by Initialize.</summary>
        Public Property Provider As IConfigurationProvider

        ''' <summary>Loads the settings through the provider (the default one when none is given).
        ''' A file that cannot be read or a value that does not convert throws.</summary>
        Public Sub Initialize(Optional provider As IConfigurationProvider = Nothing, Optional sectionName As String = Nothing, Optional configData As Object = Nothing)
            Me.Provider = If(provider, OnCreateDefaultProvider(sectionName, configData))
            Me.Provider.Read(Me)
        End Sub

        Protected MustOverride Function OnCreateDefaultProvider(sectionName As String, configData As Object) As IConfigurationProvider

        Public Function Write() As Boolean
            Return Provider.Write(Me)
        End Function

        ''' <summary>The settings: public instance properties of simple types that can be read and written.</summary>
        Friend Function SettingProperties() As IEnumerable(Of PropertyInfo)
            Return Me.GetType().GetProperties(BindingFlags.Public Or BindingFlags.Instance).Where(
                Function(p) p.CanRead AndAlso p.CanWrite AndAlso p.GetIndexParameters().Length = 0 AndAlso
                    (p.PropertyType.IsPrimitive OrElse p.PropertyType.IsEnum OrElse p.PropertyType Is GetType(String) OrElse p.PropertyType Is GetType(Decimal)))
        End Function

    End Class

    Public Class ConfigurationFileConfigurationProvider(Of TAppConfiguration As AppConfiguration)
        Implements IConfigurationProvider

        ''' <summary>Full path of the settings file.</summary>
        Public Property ConfigurationFile As String
        Public Property ConfigurationSection As String = "appSettings"

        ''' <summary>A missing file, or one that lacks some settings, is (re)written with the current values.</summary>
        Public Function Read(config As AppConfiguration) As Boolean Implements IConfigurationProvider.Read
            If Not File.Exists(ConfigurationFile) Then Return Write(config)
            Dim doc As New XmlDocument()
            doc.Load(ConfigurationFile)
            Dim missing As Boolean = False
            For Each p In config.SettingProperties()
                Dim node = TryCast(doc.SelectSingleNode($"/configuration/{ConfigurationSection}/add[@key='{p.Name}']"), XmlElement)
                If node Is Nothing Then
                    missing = True
                ElseIf p.PropertyType.IsEnum Then
                    p.SetValue(config, [Enum].Parse(p.PropertyType, node.GetAttribute("value")))
                Else
                    p.SetValue(config, Convert.ChangeType(node.GetAttribute("value"), p.PropertyType, CultureInfo.InvariantCulture))
                End If
            Next
            If missing Then Write(config)
            Return True
        End Function

        ''' <summary>Writes every setting; a failure (folder or file not writable) throws.</summary>
        Public Function Write(config As AppConfiguration) As Boolean Implements IConfigurationProvider.Write
            Dim doc As New XmlDocument()
            doc.AppendChild(doc.CreateXmlDeclaration("1.0", "utf-8", Nothing))
            Dim section = doc.AppendChild(doc.CreateElement("configuration")).AppendChild(doc.CreateElement(ConfigurationSection))
            For Each p In config.SettingProperties()
                Dim add = doc.CreateElement("add")
                add.SetAttribute("key", p.Name)
                add.SetAttribute("value", Convert.ToString(p.GetValue(config), CultureInfo.InvariantCulture))
                section.AppendChild(add)
            Next
            Directory.CreateDirectory(Path.GetDirectoryName(Path.GetFullPath(ConfigurationFile)))
            doc.Save(ConfigurationFile)
            Return True
        End Function

    End Class

End Namespace
