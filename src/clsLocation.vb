''' <summary>
''' Holds five strings passed to the constructor in the order AA, TN, RN, CN, VN. Each is kept in
''' its own field and read or replaced through the property of the same name; no value is checked or
''' combined.
''' </summary>
Public Class clsLocation
    Private m_strAA As String
    Private m_strTN As String
    Private m_strRN As String
    Private m_strCN As String
    Private m_strVN As String

    ''' <summary>
    ''' The arguments are positional and all strings, so swapping two of them still compiles but
    ''' stores each value under the wrong property.
    ''' </summary>
    Public Sub New(ByVal strAA As String, ByVal strTN As String, ByVal strRN As String, ByVal strCN As String, ByVal strVN As String)
        m_strAA = strAA
        m_strTN = strTN
        m_strRN = strRN
        m_strCN = strCN
        m_strVN = strVN
    End Sub
    Public Property AA() As String
        Get
            Return m_strAA
        End Get
        Set(ByVal Value As String)
            m_strAA = Value
        End Set
    End Property
    Public Property TN() As String
        Get
            Return m_strTN
        End Get
        Set(ByVal Value As String)
            m_strTN = Value
        End Set
    End Property
    Public Property RN() As String
        Get
            Return m_strRN
        End Get
        Set(ByVal Value As String)
            m_strRN = Value
        End Set
    End Property
    Public Property CN() As String
        Get
            Return m_strCN
        End Get
        Set(ByVal Value As String)
            m_strCN = Value
        End Set
    End Property
    Public Property VN() As String
        Get
            Return m_strVN
        End Get
        Set(ByVal Value As String)
            m_strVN = Value
        End Set
    End Property
End Class
