Imports System.Xml

''' <summary>
''' Reads and writes the appSettings of the program's own config file. Each write is saved to
''' disk and each read opens the file afresh, so a read sees the last write.
''' </summary>
Public Class clsAppconfigSettings
    Private Shared Function LoadConfig(ByRef settings As XmlElement) As XmlDocument
        Dim doc As New XmlDocument
        doc.Load(getConfigFilePath())
        settings = doc.DocumentElement.SelectSingleNode("appSettings")
        If settings Is Nothing Then settings = doc.DocumentElement.AppendChild(doc.CreateElement("appSettings"))
        Return doc
    End Function

    Public Shared Function ReadSetting(ByVal strKey As String) As String
        Dim settings As XmlElement = Nothing
        LoadConfig(settings)
        Dim node As XmlElement = settings.SelectSingleNode("add[@key='" & strKey & "']")
        Return If(node Is Nothing, Nothing, node.GetAttribute("value"))
    End Function

    Public Shared Sub WriteSetting(ByVal strKey As String, ByVal strValue As String)
        Dim settings As XmlElement = Nothing
        Dim doc As XmlDocument = LoadConfig(settings)
        Dim node As XmlElement = settings.SelectSingleNode("add[@key='" & strKey & "']")
        If node Is Nothing Then
            node = settings.AppendChild(doc.CreateElement("add"))
            node.SetAttribute("key", strKey)
        End If
        node.SetAttribute("value", strValue)
        doc.Save(getConfigFilePath())
    End Sub

    Public Shared Sub RemoveSetting(ByVal strKey As String)
        Dim settings As XmlElement = Nothing
        Dim doc As XmlDocument = LoadConfig(settings)
        Dim node As XmlNode = settings.SelectSingleNode("add[@key='" & strKey & "']")
        If node IsNot Nothing Then settings.RemoveChild(node)
        doc.Save(getConfigFilePath())
    End Sub

    Public Shared Function getConfigFilePath() As String
        Return AppDomain.CurrentDomain.SetupInformation.ConfigurationFile
    End Function
End Class
