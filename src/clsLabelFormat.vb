''' <summary>
''' Holds a label format's path and name, both set by the constructor and freely changeable through
''' their properties; nothing here checks that the path exists.
''' </summary>
Public Class clsLabelFormat
    Private m_strPath As String
    Private m_strName As String

    Public Sub New(ByVal strPath As String, ByVal strName As String)
        m_strPath = strPath
        m_strName = strName
    End Sub
    Public Property Path() As String
        Get
            Return m_strPath
        End Get
        Set(ByVal Value As String)
            m_strPath = Value
        End Set
    End Property
    Public Property Name() As String
        Get
            Return m_strName
        End Get
        Set(ByVal Value As String)
            m_strName = Value
        End Set
    End Property
End Class
