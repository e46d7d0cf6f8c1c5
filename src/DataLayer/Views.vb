Namespace Global.SampleTrackingSystemDK
    ''' <summary>
    ''' Adds nothing to DataSet; DKConnection.Fill gives it its single table when it is filled.
    ''' </summary>
    Public Class vwUserDataSet
        Inherits DataSet
    End Class
    Public Class vwUserDataAdapter
        ''' <summary>Users whose name and number contain the texts, with that active state.</summary>
        Public Sub Fill(ByVal ds As DataSet, ByVal userName As String, ByVal userNo As String, ByVal userIsActive As Boolean)
            ' User is a reserved word in SQL Server, so the table name is bracketed. Name and
            ' number match when they contain the given text ("b" matches "abc"), but the active
            ' state must equal userIsActive, so False lists only inactive users.
            DKConnection.Fill(ds, "SELECT UserID, UserNo, UserName, UserIsActive, UserPassword FROM [User] WHERE UserName LIKE @UserName AND UserNo LIKE @UserNo AND UserIsActive = @UserIsActive",
                "@UserName", Contains(userName), "@UserNo", Contains(userNo), "@UserIsActive", userIsActive)
        End Sub
    End Class

    Public Class vwUserCheckDataSet
        Inherits DataSet
    End Class
    Public Class vwUserCheckDataAdapter
        Public Sub Fill(ByVal ds As DataSet, ByVal userNo As String, ByVal userIsActive As Boolean)
            ' The number must match exactly, so "A1" does not return a user numbered "A10". Only
            ' users in the given active state are returned.
            DKConnection.Fill(ds, "SELECT UserID, UserNo, UserName, UserPassword, UserIsActive FROM [User] WHERE UserNo = @UserNo AND UserIsActive = @UserIsActive",
                "@UserNo", userNo, "@UserIsActive", userIsActive)
        End Sub
    End Class

    Public Class vwUserGetByNameExactDataSet
        Inherits DataSet
    End Class
    Public Class vwUserGetByNameExactDataAdapter
        Public Sub Fill(ByVal ds As DataSet, ByVal userName As String)
            ' Matches the exact name with no active-state filter, so inactive users are returned
            ' too.
            DKConnection.Fill(ds, "SELECT UserID, UserNo, UserName, UserPassword, UserIsActive FROM [User] WHERE UserName = @UserName", "@UserName", userName)
        End Sub
    End Class

    Public Class vwProjectDataSet
        Inherits DataSet
    End Class
    Public Class vwProjectDataAdapter
        Public Sub Fill(ByVal ds As DataSet, ByVal projectNo As String, ByVal projectName As String, ByVal projectIsActive As Boolean)
            ' Uses the same contains-matching as vwUserDataAdapter for project number and name,
            ' and requires the exact active state.
            DKConnection.Fill(ds, "SELECT ProjectID, ProjectNo, ProjectName, ProjectDate, ProjectIsActive FROM Project WHERE ProjectNo LIKE @ProjectNo AND ProjectName LIKE @ProjectName AND ProjectIsActive = @ProjectIsActive",
                "@ProjectNo", Contains(projectNo), "@ProjectName", Contains(projectName), "@ProjectIsActive", projectIsActive)
        End Sub
    End Class

    Public Class vwProjectCheckDataSet
        Inherits DataSet
    End Class
    Public Class vwProjectCheckDataAdapter
        Public Sub Fill(ByVal ds As DataSet, ByVal projectNo As String, ByVal projectIsActive As Boolean)
            ' Matches the exact project number and active state.
            DKConnection.Fill(ds, "SELECT ProjectID, ProjectNo, ProjectName, ProjectDate, ProjectIsActive FROM Project WHERE ProjectNo = @ProjectNo AND ProjectIsActive = @ProjectIsActive",
                "@ProjectNo", projectNo, "@ProjectIsActive", projectIsActive)
        End Sub
    End Class

    Public Class vwProjectByNameDataSet
        Inherits DataSet
    End Class
    Public Class vwProjectByNameDataAdapter
        Public Sub Fill(ByVal ds As DataSet, ByVal projectName As String)
            ' Matches the exact name, whether the project is active or not.
            DKConnection.Fill(ds, "SELECT ProjectID, ProjectNo, ProjectName, ProjectDate, ProjectIsActive FROM Project WHERE ProjectName = @ProjectName", "@ProjectName", projectName)
        End Sub
    End Class

    Public Class vwSampleCheckDataSet
        Inherits DataSet
    End Class
    Public Class vwSampleCheckDataAdapter
        Public Sub Fill(ByVal ds As DataSet, ByVal sampleNo As String)
            ' Returns every column of each sample with exactly this number, active or not.
            DKConnection.Fill(ds, "SELECT * FROM Sample WHERE SampleNo = @SampleNo", "@SampleNo", sampleNo)
        End Sub
    End Class

    Friend Module vwSampleQuery
        ''' <summary>
        ''' Shared by both sample views. The inner join drops samples whose ProjectID has no project
        ''' and adds ProjectName, and the trailing space lets a WHERE clause be appended.
        ''' </summary>
        Friend Const SelectSample As String = "SELECT Sample.SampleID, Sample.SampleNo, Sample.SampleName, Sample.SampleParentID, Sample.SampleDate, Sample.SampleLocation, Sample.SampleBarCode, " &
            "Sample.ProjectID, Project.ProjectName, Sample.UserID, Sample.SampleNotes, Sample.IsActive FROM Sample INNER JOIN Project ON Sample.ProjectID = Project.ProjectID "
    End Module

    Public Class vwSampleDataSet
        Inherits DataSet
    End Class
    Public Class vwSampleDataAdapter
        ''' <summary>Samples whose fields contain the texts and whose date lies in the range, with their project's name.</summary>
        Public Sub Fill(ByVal ds As DataSet, ByVal sampleNo As String, ByVal sampleName As String, ByVal projectName As String, ByVal sampleLocation As String, ByVal startDate As Date, ByVal endDate As Date)
            ' BETWEEN includes both ends, and the dates are compared with their times. With
            ' endDate at midnight, a sample dated later that day is left out.
            DKConnection.Fill(ds, SelectSample & "WHERE Sample.SampleNo LIKE @SampleNo AND Sample.SampleName LIKE @SampleName AND Project.ProjectName LIKE @ProjectName " &
                "AND Sample.SampleLocation LIKE @SampleLocation AND Sample.SampleDate BETWEEN @StartDate AND @EndDate",
                "@SampleNo", Contains(sampleNo), "@SampleName", Contains(sampleName), "@ProjectName", Contains(projectName),
                "@SampleLocation", Contains(sampleLocation), "@StartDate", startDate, "@EndDate", endDate)
        End Sub
    End Class

    Public Class vwSampleCollection
        Inherits List(Of DataRow)
        ''' <summary>
        ''' The rows carry the join's ProjectName column and stay in the table of the data set made
        ''' here.
        ''' </summary>
        Public Sub Fill(ByVal sampleNo As String, ByVal sampleName As String, ByVal projectName As String, ByVal sampleLocation As String, ByVal startDate As Date, ByVal endDate As Date)
            Dim ds As New vwSampleDataSet
            Call New vwSampleDataAdapter().Fill(ds, sampleNo, sampleName, projectName, sampleLocation, startDate, endDate)
            ' The list is cleared only after the query succeeds.
            Clear()
            AddRange(ds.Tables(0).Rows.Cast(Of DataRow))
        End Sub
    End Class

    Public Class vwSampleByProjectIDDataSet
        Inherits DataSet
    End Class
    Public Class vwSampleByProjectIDDataAdapter
        Public Sub Fill(ByVal ds As DataSet, ByVal projectID As Integer)
            ' Returns every sample of the project, active or not, with its project name from the
            ' join.
            DKConnection.Fill(ds, SelectSample & "WHERE Sample.ProjectID = @ProjectID", "@ProjectID", projectID)
        End Sub
    End Class
End Namespace
