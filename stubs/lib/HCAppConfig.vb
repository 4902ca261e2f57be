' Stand-in for the HCAppConfig library, which no registry serves here. AppConfig keeps the
' settings in the program's own configuration file (appSettings of the exe's .config).
Imports System.Configuration

Namespace HCAppConfig

    Public Class AppConfig

        Private config As Configuration

        Public Sub New()
            Dim map As New ExeConfigurationFileMap
            map.ExeConfigFilename = AppDomain.CurrentDomain.SetupInformation.ConfigurationFile
            config = ConfigurationManager.OpenMappedExeConfiguration(map, ConfigurationUserLevel.None)
        End Sub

        Public Function GetValue(ByVal key As String) As String
            Dim setting As KeyValueConfigurationElement = config.AppSettings.Settings(key)
            If setting Is Nothing Then Return Nothing
            Return setting.Value
        End Function

        ''' <summary>Writes key; with save True the file is written at once.</summary>
        Public Sub SetValue(ByVal key As String, ByVal value As String, ByVal save As Boolean)
            config.AppSettings.Settings.Remove(key)
            config.AppSettings.Settings.Add(key, value)
            If save Then config.Save(ConfigurationSaveMode.Modified)
        End Sub

    End Class

End Namespace
