''' <summary>
''' Holds application-wide shared state: form modes (ShowOnly has the same value as Select, 2), the
''' logged-in user and login result, the connection string GetSampleWithRelationship uses, and label
''' and report paths, two of them read from app settings when the class is first used.
''' </summary>
Public Class clsGlobal
    Public Enum FormMode
        Create = 0
        Edit
        [Select]
        View
        ShowOnly = [Select]
    End Enum
    Public Shared g_CurrentUser As STS.clsUser
    Public Shared g_intLogInResult As Integer
    'Database Connection
    Public Shared g_strConn As String = "Data Source=dbserver.example\SQLEXPRESS;Initial Catalog=SampleTrackingSystem;User ID=sa;Password=YOUR_PASSWORD"
    'Format Array
    Public Shared g_objFormatArr As ArrayList = New ArrayList(5)

    'Report File Name
    Public Shared g_strReportFileName As String = ""

    'BarTender Path
    Public Shared g_strBarTenderPath As String = clsAppconfigSettings.ReadSetting("BarTenderPath")
    'Barcode lable names
    Public Shared g_strLabelDataPath As String = "C:\LabelData.txt"
    Public Shared g_strLabelFormatPath As String = clsAppconfigSettings.ReadSetting("CurrentLabelFormat")
End Class
