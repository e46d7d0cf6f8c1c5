Imports System.Configuration

''' <summary>
''' Reads and writes the appSettings of the program's own config file. Each write is saved to
''' disk and the section reloaded, so the next read sees it.
''' </summary>
Public Class clsAppconfigSettings
    Public Shared Function ReadSetting(ByVal strKey As String) As String
        ConfigurationManager.RefreshSection("appSettings")
        Return ConfigurationManager.AppSettings(strKey)
    End Function

    Public Shared Sub WriteSetting(ByVal strKey As String, ByVal strValue As String)
        Dim config As Configuration = ConfigurationManager.OpenExeConfiguration(ConfigurationUserLevel.None)
        config.AppSettings.Settings.Remove(strKey)
        config.AppSettings.Settings.Add(strKey, strValue)
        config.Save(ConfigurationSaveMode.Modified)
        ConfigurationManager.RefreshSection("appSettings")
    End Sub

    Public Shared Sub RemoveSetting(ByVal strKey As String)
        Dim config As Configuration = ConfigurationManager.OpenExeConfiguration(ConfigurationUserLevel.None)
        config.AppSettings.Settings.Remove(strKey)
        config.Save(ConfigurationSaveMode.Modified)
        ConfigurationManager.RefreshSection("appSettings")
    End Sub

    Public Shared Function getConfigFilePath() As String
        Return AppDomain.CurrentDomain.SetupInformation.ConfigurationFile
    End Function
End Class
