Imports System.Xml

''' <summary>
''' Reads and writes the appSettings of the program's own config file. Each write is saved to
''' disk and each read opens the file afresh, so a read sees the last write.
''' </summary>
Public Class clsAppconfigSettings
    ''' <summary>
    ''' Loads the running program's config file and returns it, handing back appSettings through
    ''' objSettings. A missing appSettings is added in memory and reaches disk only when a write or
    ''' remove saves the file.
    ''' </summary>
    Private Shared Function LoadConfig(ByRef objSettings As XmlElement) As XmlDocument
        Dim objDoc As New XmlDocument
        objDoc.Load(getConfigFilePath())
        objSettings = objDoc.DocumentElement.SelectSingleNode("appSettings")
        If objSettings Is Nothing Then objSettings = objDoc.DocumentElement.AppendChild(objDoc.CreateElement("appSettings"))
        Return objDoc
    End Function

    Public Shared Function ReadSetting(ByVal strKey As String) As String
        Dim objSettings As XmlElement = Nothing
        LoadConfig(objSettings)
        ' Returns Nothing when no add element has this key.
        Dim objNode As XmlElement = objSettings.SelectSingleNode("add[@key='" & strKey & "']")
        Return If(objNode Is Nothing, Nothing, objNode.GetAttribute("value"))
    End Function

    Public Shared Sub WriteSetting(ByVal strKey As String, ByVal strValue As String)
        Dim objSettings As XmlElement = Nothing
        Dim objDoc As XmlDocument = LoadConfig(objSettings)
        ' An existing entry keeps its place and gets the new value; a missing one is appended. The
        ' whole file is then saved.
        Dim objNode As XmlElement = objSettings.SelectSingleNode("add[@key='" & strKey & "']")
        If objNode Is Nothing Then
            objNode = objSettings.AppendChild(objDoc.CreateElement("add"))
            objNode.SetAttribute("key", strKey)
        End If
        objNode.SetAttribute("value", strValue)
        objDoc.Save(getConfigFilePath())
    End Sub

    Public Shared Sub RemoveSetting(ByVal strKey As String)
        Dim objSettings As XmlElement = Nothing
        Dim objDoc As XmlDocument = LoadConfig(objSettings)
        Dim objNode As XmlNode = objSettings.SelectSingleNode("add[@key='" & strKey & "']")
        If objNode IsNot Nothing Then objSettings.RemoveChild(objNode)
        ' Saves the file even when the key was absent.
        objDoc.Save(getConfigFilePath())
    End Sub

    Public Shared Function getConfigFilePath() As String
        ' This is the config file the current application domain was set up with, the same file
        ' that each read loads.
        Return AppDomain.CurrentDomain.SetupInformation.ConfigurationFile
    End Function
End Class
