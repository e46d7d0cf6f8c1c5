Imports System.Configuration

''' <summary>
''' Reads and writes the appSettings of the program's own config file. Each write is saved to
''' disk and each read opens the file afresh, so a read sees the last write.
''' </summary>
Public Class clsAppconfigSettings
    Public Shared Function ReadSetting(ByVal strKey As String) As String
        Dim setting As KeyValueConfigurationElement = ConfigurationManager.OpenExeConfiguration(ConfigurationUserLevel.None).AppSettings.Settings(strKey)
        Return If(setting Is Nothing, Nothing, setting.Value)
    End Function

    Public Shared Sub WriteSetting(ByVal strKey As String, ByVal strValue As String)
        Dim config As Configuration = ConfigurationManager.OpenExeConfiguration(ConfigurationUserLevel.None)
        config.AppSettings.Settings.Remove(strKey)
        config.AppSettings.Settings.Add(strKey, strValue)
        config.Save(ConfigurationSaveMode.Modified)
    End Sub

    Public Shared Sub RemoveSetting(ByVal strKey As String)
        Dim config As Configuration = ConfigurationManager.OpenExeConfiguration(ConfigurationUserLevel.None)
        config.AppSettings.Settings.Remove(strKey)
        config.Save(ConfigurationSaveMode.Modified)
    End Sub

    Public Shared Function getConfigFilePath() As String
        Return AppDomain.CurrentDomain.SetupInformation.ConfigurationFile
    End Function
End Class
