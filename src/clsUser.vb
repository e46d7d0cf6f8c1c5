''' <summary>
''' Holds one user's ID, number, name, password and active flag. The only constructor takes all
''' five, so every construction must supply each of them. Each property can then be changed freely
''' with no validation, and the password is kept as the plain string passed in and returned by its
''' getter like any other field.
''' </summary>
Public Class clsUser
    Private m_intUserID As Integer
    Private m_strUserNo As String
    Private m_strUserName As String
    Private m_strUserPassword As String
    Private m_blnUserIsActive As Boolean

    Public Sub New(ByVal intID As Integer, ByVal strNo As String, ByVal strName As String, ByVal strPass As String, ByVal blnIsActive As Boolean)
        m_intUserID = intID
        m_strUserNo = strNo
        m_strUserName = strName
        m_strUserPassword = strPass
        m_blnUserIsActive = blnIsActive
    End Sub
    Public Property ID() As Integer
        Get
            Return m_intUserID
        End Get
        Set(ByVal Value As Integer)
            m_intUserID = Value
        End Set
    End Property
    Public Property Number() As String
        Get
            Return m_strUserNo
        End Get
        Set(ByVal Value As String)
            m_strUserNo = Value
        End Set
    End Property
    Public Property Name() As String
        Get
            Return m_strUserName
        End Get
        Set(ByVal Value As String)
            m_strUserName = Value
        End Set
    End Property
    Public Property Password() As String
        Get
            Return m_strUserPassword
        End Get
        Set(ByVal Value As String)
            m_strUserPassword = Value
        End Set
    End Property
    Public Property IsActive() As Boolean
        Get
            Return m_blnUserIsActive
        End Get
        Set(ByVal Value As Boolean)
            m_blnUserIsActive = Value
        End Set
    End Property


End Class
