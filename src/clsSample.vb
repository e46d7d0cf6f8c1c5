''' <summary>
''' Carries one sample's fields as plain get/set properties, with no validation or change tracking.
''' The location is held as five separate parts, AA, TN, RN, CN and VN, and Location joins them with
''' hyphens in that order, the same layout SampleInsert and SampleUpdate build from a clsLocation,
''' so parts B, 2, 5, 1, 7 give "B-2-5-1-7". Parts never assigned are Nothing and concatenate as
''' empty text, so a fresh object yields "----". Project and parent are kept both as IDs and as
''' display values, which are set independently and are not kept in step.
''' </summary>
Public Class clsSample
    Private m_lngID As Long
    Private m_strNo As String
    Private m_strName As String
    Private m_intProjectID As Integer
    Private m_strProjName As String
    Private m_strParentNo As String
    Private m_lngParentID As Long
    Private m_strBarcode As String
    Private m_strNotes As String
    Private m_strLocAA As String
    Private m_strLocTN As String
    Private m_strLocRN As String
    Private m_strLocCN As String
    Private m_strLocVN As String
    Private m_strLocation As String
    Private m_dtDate As Date
    Private m_strUserName As String
    Private m_blnIsActive As Boolean

    Public Property ID() As Long
        Get
            Return m_lngID
        End Get
        Set(ByVal Value As Long)
            m_lngID = Value
        End Set
    End Property
    Public Property No() As String
        Get
            Return m_strNo
        End Get
        Set(ByVal Value As String)
            m_strNo = Value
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
    Public Property ProjID() As Integer
        Get
            Return m_intProjectID
        End Get
        Set(ByVal Value As Integer)
            m_intProjectID = Value
        End Set
    End Property
    Public Property ProjName() As String
        Get
            Return m_strProjName
        End Get
        Set(ByVal Value As String)
            m_strProjName = Value
        End Set
    End Property
    Public Property ParentNo() As String
        Get
            Return m_strParentNo
        End Get
        Set(ByVal Value As String)
            m_strParentNo = Value
        End Set
    End Property
    Public Property ParentID() As Long
        Get
            Return m_lngParentID
        End Get
        Set(ByVal Value As Long)
            m_lngParentID = Value
        End Set
    End Property
    Public Property Barcode() As String
        Get
            Return m_strBarcode
        End Get
        Set(ByVal Value As String)
            m_strBarcode = Value
        End Set
    End Property
    Public Property Notes() As String
        Get
            Return m_strNotes
        End Get
        Set(ByVal Value As String)
            m_strNotes = Value
        End Set
    End Property

    Public Property AA() As String
        Get
            Return m_strLocAA
        End Get
        Set(ByVal Value As String)
            m_strLocAA = Value
        End Set
    End Property
    Public Property TN() As String
        Get
            Return m_strLocTN
        End Get
        Set(ByVal Value As String)
            m_strLocTN = Value
        End Set
    End Property
    Public Property RN() As String
        Get
            Return m_strLocRN
        End Get
        Set(ByVal Value As String)
            m_strLocRN = Value
        End Set
    End Property
    Public Property CN() As String
        Get
            Return m_strLocCN
        End Get
        Set(ByVal Value As String)
            m_strLocCN = Value
        End Set
    End Property
    Public Property VN() As String
        Get
            Return m_strLocVN
        End Get
        Set(ByVal Value As String)
            m_strLocVN = Value
        End Set
    End Property
    Public Function Location() As String
        Return (m_strLocAA & "-" & m_strLocTN & "-" & m_strLocRN & "-" & m_strLocCN & "-" & m_strLocVN)
    End Function

    Public Property SampleDate() As Date
        Get
            Return m_dtDate
        End Get
        Set(ByVal Value As Date)
            m_dtDate = Value
        End Set
    End Property
    Public Property UserName() As String
        Get
            Return m_strUserName
        End Get
        Set(ByVal Value As String)
            m_strUserName = Value
        End Set
    End Property
    Public Property IsActive() As Boolean
        Get
            Return m_blnIsActive
        End Get
        Set(ByVal Value As Boolean)
            m_blnIsActive = Value
        End Set
    End Property
End Class
