' Shows a Crystal report in an embedded viewer. The report file comes from
' clsGlobal.g_strReportFileName, and the data for each known report is built on load. The
' constructors only store either a project (ID and name) or a sample date range. The Load handler
' reads those fields to decide which rows to fetch and which report text objects to fill or hide.
' The first table of the resulting dataset becomes the report's data source.
Imports SampleTrackingSystemDK

Public Class frmReportViewer

    Private m_strSampleNo As String = ""
    Private m_strSampleParentNo As String = ""
    Private m_strLocation As String = ""
    ''' <summary>
    ''' Set only by the project constructor; the default of zero makes the project report list every
    ''' project's samples.
    ''' </summary>
    Private m_intProjectID As Integer
    Private m_strProjectName As String
    ''' <summary>
    ''' Set only by the date-range constructor; otherwise both dates stay at Date.MinValue.
    ''' </summary>
    Private m_dtSampleStartDate As Date
    Private m_dtSampleEndDate As Date

    Public Sub New()
        ' This call is required by the Windows Form Designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.

    End Sub
    ''' <summary>
    ''' Used for the project report; an intProjectID of zero gives the unfiltered listing.
    ''' </summary>
    Public Sub New(ByVal intProjectID As Integer, ByVal strProjectName As String)
        ' This call is required by the Windows Form Designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.
        m_intProjectID = intProjectID
        m_strProjectName = strProjectName
    End Sub

    ''' <summary>
    ''' Used for the location report; passing Date.MinValue and Date.MaxValue asks for all samples
    ''' with no period shown.
    ''' </summary>
    Public Sub New(ByVal dtSampleStartDate As Date, ByVal dtSampleEndDate As Date)
        ' This call is required by the Windows Form Designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.
        m_dtSampleStartDate = dtSampleStartDate
        m_dtSampleEndDate = dtSampleEndDate
    End Sub

    Private Sub frmReportViewer_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dim cryRpt As New CrystalDecisions.CrystalReports.Engine.ReportDocument
        Dim dsPrintList As DataSet = Nothing
        Dim strConn As String = clsGlobal.g_strConn
        Dim strFilePath As String = Application.StartupPath()

        Try
            ' The report names begin with a backslash, so appending one to the startup folder
            ' gives a path in a Reports subfolder.
            strFilePath = strFilePath & clsGlobal.g_strReportFileName
            clsUtility.WriteToLogFile("Load Report", strFilePath)
            cryRpt.Load(strFilePath)

            ' Only these exact names get data. Any other name leaves dsPrintList as Nothing.
            Select Case clsGlobal.g_strReportFileName
                Case "\Reports\rptProject.rpt"
                    If m_intProjectID <> 0 Then
                        Dim txtProjectName As CrystalDecisions.CrystalReports.Engine.TextObject
                        txtProjectName = cryRpt.ReportDefinition.ReportObjects("txtProjectName")

                        txtProjectName.Text = m_strProjectName
                        ' One project is already named in txtProjectName, so the per-group project
                        ' name is hidden.
                        cryRpt.ReportDefinition.Sections("GroupHeaderSection1").ReportObjects("GroupNameProjectName1").ObjectFormat.EnableSuppress = True

                        dsPrintList = New vwSampleByProjectIDDataSet
                        Dim datProjectID As New vwSampleByProjectIDDataAdapter
                        datProjectID.Fill(dsPrintList, m_intProjectID)
                        ' Renaming sets the table name to Sample, whatever the typed dataset calls
                        ' it.
                        dsPrintList.Tables(0).TableName = "Sample"
                        dsPrintList.DataSetName = "vwSampleByProjectID"
                    Else
                        ' Without a project there is no single name to print, so the header text
                        ' is hidden.
                        cryRpt.ReportDefinition.ReportObjects("txtProjectName").ObjectFormat.EnableSuppress = True
                        Dim SQL As String = "SELECT Sample.SampleID, Sample.SampleNo, Sample.SampleLocation, Sample.SampleName, Sample.ProjectID, Project.ProjectName FROM Sample INNER JOIN " & _
                                            "Project ON Sample.ProjectID = Project.ProjectID"
                        dsPrintList = SQLHelper.ExecuteDataSet(strConn, CommandType.Text, SQL, Nothing)
                    End If

                Case "\Reports\rptLocation.rpt"
                    Dim txtPeriodFrom As CrystalDecisions.CrystalReports.Engine.TextObject
                    Dim txtPeriodTo As CrystalDecisions.CrystalReports.Engine.TextObject
                    txtPeriodFrom = cryRpt.ReportDefinition.ReportObjects("txtPeriodFrom")
                    txtPeriodTo = cryRpt.ReportDefinition.ReportObjects("txtPeriodTo")

                    ' A Nothing Date equals Date.MinValue. This branch needs exactly MinValue and
                    ' MaxValue, so any other pair, including two MinValue defaults, goes to the
                    ' filtered branch.
                    If m_dtSampleStartDate = Nothing And m_dtSampleEndDate = Date.MaxValue Then
                        cryRpt.ReportDefinition.ReportObjects("txtPeriodFrom").ObjectFormat.EnableSuppress = True
                        cryRpt.ReportDefinition.ReportObjects("txtPeriodTo").ObjectFormat.EnableSuppress = True
                        cryRpt.ReportDefinition.ReportObjects("lblStartDate").ObjectFormat.EnableSuppress = True
                        cryRpt.ReportDefinition.ReportObjects("lblEndDate").ObjectFormat.EnableSuppress = True
                        dsPrintList = New SampleDataSet
                        Dim datLocation As New SampleDataAdapter
                        datLocation.Fill(dsPrintList)
                        dsPrintList.Tables(0).TableName = "Sample"
                        dsPrintList.DataSetName = "Sample"
                    Else
                        txtPeriodFrom.Text = Format(m_dtSampleStartDate, "dd-MMM-yyyy")
                        txtPeriodTo.Text = Format(m_dtSampleEndDate, "dd-MMM-yyyy")
                        dsPrintList = New vwSampleDataSet
                        Dim datLocation As New vwSampleDataAdapter
                        ' Formatting to day-level strings and converting back widens the range to
                        ' whole days, from midnight of the start day to 23:59:59 of the end day.
                        ' The four empty strings fill the adapter's other arguments.
                        datLocation.Fill(dsPrintList, "", "", "", "", CType(Format(m_dtSampleStartDate, "yyyy-MM-dd 00:00:00"), Date), CType(Format(m_dtSampleEndDate, "yyyy-MM-dd 23:59:59"), Date))
                        dsPrintList.Tables(0).TableName = "Sample"
                        dsPrintList.DataSetName = "vwSample"
                    End If

                Case "\Reports\rptTreeStructure.rpt"
                    Dim strSQL As String
                    strSQL = "SELECT dbo.Sample.SampleID, dbo.Sample.SampleNo, dbo.Sample.SampleName, dbo.Sample.SampleParentID, Sample_1.SampleNo AS SampleParentNo, " & _
                                "dbo.Sample.SampleDate, dbo.Sample.SampleLocation, dbo.Sample.SampleBarCode, dbo.Sample.ProjectID, dbo.Sample.UserID, dbo.Sample.SampleNotes, " & _
                                "dbo.Project.ProjectName,dbo.[User].UserName FROM dbo.Project INNER JOIN dbo.Sample ON dbo.Project.ProjectID = dbo.Sample.ProjectID INNER JOIN " & _
                                "dbo.[User] ON dbo.[User].UserID = dbo.Sample.UserID LEFT OUTER JOIN dbo.Sample AS Sample_1 ON dbo.Sample.SampleParentID = Sample_1.SampleID "

                    ' The self-join's LEFT OUTER JOIN keeps samples without a parent, and their
                    ' SampleParentNo is null.
                    dsPrintList = SQLHelper.ExecuteDataSet(strConn, CommandType.Text, strSQL, Nothing)


            End Select


            ' Only the first table is handed to the report. An unmatched report name leaves
            ' dsPrintList as Nothing, and the resulting exception is logged and shown.
            cryRpt.SetDataSource(dsPrintList.Tables(0))
            ' The data source must be set before the document is handed to the viewer and
            ' refreshed.
            Me.crystalRptVw.ReportSource = cryRpt
            Me.crystalRptVw.Refresh()
        Catch ex As Exception
            ' Failures are logged and shown; the form still opens with an empty viewer.
            clsUtility.WriteToLogFile("LoadReport", ex.Message)
            MessageBox.Show("Load Report - " & ex.Message)
        End Try
    End Sub
End Class
