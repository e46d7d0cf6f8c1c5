Imports SampleTrackingSystemDK
Imports System.Data.SqlClient

''' <summary>
''' Every method is Shared and builds its own dataset, adapter, entity or transaction, so calls keep
''' no state between them. The writes return a Boolean, the lookups return data, and failures inside
''' the guarded parts are written to the log file under the method's name instead of being thrown.
''' </summary>
Public Class clsDatabaseFunctions

#Region " User operations "

    ''' <summary>
    ''' Calls the generated adapter's Fill with no filter arguments and hands back the typed
    ''' UserDataSet as a plain DataSet.
    ''' </summary>
    Public Shared Function UserGetDataSet() As System.Data.DataSet
        Dim userDataSet As New UserDataSet
        Dim userDataAdapter As New UserDataAdapter
        userDataAdapter.Fill(userDataSet)
        Return userDataSet
    End Function
    ''' <summary>
    ''' The view adapter takes name first and number second, so an empty name goes in the first slot
    ''' and strNo in the second.
    ''' </summary>
    Public Shared Function UserGetByNo(ByVal strNo As String, ByVal blnIsActive As Boolean) As System.Data.DataSet
        Dim vwUserDataSet As New vwUserDataSet
        Dim vwUserDataAdapter As New vwUserDataAdapter
        vwUserDataAdapter.Fill(vwUserDataSet, "", strNo, blnIsActive)
        Return vwUserDataSet
    End Function
    ''' <summary>
    ''' Goes through a separate check view whose adapter takes only the number and the active flag,
    ''' with no name slot.
    ''' </summary>
    Public Shared Function UserGetByNoExact(ByVal strNo As String, ByVal blnIsActive As Boolean) As System.Data.DataSet
        Dim vwUserDataSet As New vwUserCheckDataSet
        Dim vwUserDataAdapter As New vwUserCheckDataAdapter
        vwUserDataAdapter.Fill(vwUserDataSet, strNo, blnIsActive)
        Return vwUserDataSet
    End Function
    ''' <summary>
    ''' Mirror of UserGetByNo: strName fills the adapter's first (name) slot and the number slot is
    ''' left empty.
    ''' </summary>
    Public Shared Function UserGetByName(ByVal strName As String, ByVal blnIsActive As Boolean) As System.Data.DataSet
        Dim vwUserDataSet As New vwUserDataSet
        Dim vwUserDataAdapter As New vwUserDataAdapter
        vwUserDataAdapter.Fill(vwUserDataSet, strName, "", blnIsActive)
        Return vwUserDataSet
    End Function
    ''' <summary>
    ''' Unlike the other user lookups, no active flag is passed, so activity is not one of this
    ''' adapter's arguments.
    ''' </summary>
    Public Shared Function UserGetByNameExact(ByVal strName As String) As System.Data.DataSet
        Dim vwUserDataSet As New vwUserGetByNameExactDataSet
        Dim vwUserDataAdapter As New vwUserGetByNameExactDataAdapter
        vwUserDataAdapter.Fill(vwUserDataSet, strName)
        Return vwUserDataSet
    End Function
    ''' <summary>
    ''' Loads the single row for the ID, changes only its active flag and writes it back between
    ''' creating and committing a transaction; True is returned only once Commit has succeeded.
    ''' </summary>
    Public Shared Function UserSetStatus(ByVal intUserID As Integer, ByVal blnStatus As Boolean) As Boolean
        Dim result As Boolean = False
        Dim tx As DeklaritTransaction = New DeklaritTransaction
        Dim ds As UserDataSet = New UserDataSet
        Dim adapter As UserDataAdapter = New UserDataAdapter
        Try
            adapter.Fill(ds, intUserID)
            ' If no row has that ID, User(0) throws, which lands in the Catch, rolls back and
            ' yields False.
            ds.User(0).UserIsActive = blnStatus
            adapter.Update(ds)
            tx.Commit()
            result = True
        Catch expt As Exception
            result = False
            tx.Rollback()
            ' The exception is logged and swallowed, so callers see only the Boolean.
            clsUtility.WriteToLogFile("UserSetStatus", expt.Message)
        Finally
            ' Runs on both paths, after either Commit or Rollback.
            tx.Dispose()
        End Try
        Return result
    End Function
    ''' <summary>
    ''' Deletes without a transaction: loads the user collection, finds the ID in memory and calls
    ''' Delete on that entity. Result starts True and is cleared only by the Catch.
    ''' </summary>
    Public Shared Function UserDelete(ByVal intUserID As Integer) As Boolean
        Dim result As Boolean = True
        Dim userCollection As UserCollection = New UserCollection
        ' The load and the lookup run outside the Try, so a failure while loading reaches the
        ' caller as an exception instead of a False result.
        userCollection.Fill()
        Dim o As User = userCollection.FindByUserID(intUserID)
        Try
            ' If the lookup yields Nothing, this call throws NullReferenceException inside the
            ' Try, so the method logs and returns False.
            o.Delete()
        Catch expt As Exception
            result = False
            clsUtility.WriteToLogFile("UserDelete", expt.Message)
        Finally
        End Try
        Return result
    End Function

    Public Shared Function UserGetDataSetByNoName(ByVal strNo As String, ByVal strName As String, ByVal blnIsActive As Boolean) As System.Data.DataSet
        Dim vwUserDataSet As New vwUserDataSet
        Dim vwUserDataAdapter As New vwUserDataAdapter
        ' The adapter's order is name then number, the reverse of this method's parameter order;
        ' swapping them here would search names with the number text.
        vwUserDataAdapter.Fill(vwUserDataSet, strName, strNo, blnIsActive)
        Return vwUserDataSet
    End Function
    ''' <summary>
    ''' Builds a new User, assigns all four fields and saves it through Update inside a transaction.
    ''' The password string is assigned as received, with no change made here.
    ''' </summary>
    Public Shared Function UserInsert(ByVal strNo As String, ByVal strName As String, ByVal strPass As String, ByVal blnIsActive As Boolean) As Boolean
        Dim result As Boolean = False
        Dim tx As DeklaritTransaction = New DeklaritTransaction
        Try
            Dim o As User = New User
            o.UserName = strName
            o.UserNo = strNo
            o.UserPassword = strPass
            o.UserIsActive = blnIsActive
            o.Update()
            tx.Commit()
            result = True
        Catch expt As Exception
            result = False
            tx.Rollback()
            clsUtility.WriteToLogFile("UserInsert", expt.Message)
        Finally
            tx.Dispose()
        End Try
        Return result
    End Function
    ''' <summary>
    ''' Same load-modify-save pattern as UserSetStatus, but number, name, password and active flag
    ''' are all overwritten, so callers must pass the current values of fields they do not mean to
    ''' change.
    ''' </summary>
    Public Shared Function UserUpdate(ByVal intID As Integer, ByVal strNo As String, ByVal strName As String, ByVal strPass As String, ByVal blnIsActive As Boolean) As Boolean
        Dim result As Boolean = False
        Dim tx As DeklaritTransaction = New DeklaritTransaction
        Dim ds As UserDataSet = New UserDataSet
        Dim adapter As UserDataAdapter = New UserDataAdapter
        Try
            adapter.Fill(ds, intID)
            ds.User(0).UserNo = strNo
            ds.User(0).UserName = strName
            ds.User(0).UserPassword = strPass
            ds.User(0).UserIsActive = blnIsActive
            adapter.Update(ds)
            tx.Commit()
            result = True
        Catch expt As Exception
            result = False
            tx.Rollback()
            clsUtility.WriteToLogFile("UserUpdate", expt.Message)
        Finally
            tx.Dispose()
        End Try
        Return result
    End Function

#End Region

#Region " Project Operations "

    ''' <summary>
    ''' Exact-match counterpart of ProjectGetDataSetByNoName, using a separate check view adapter
    ''' that takes only the number and the active flag.
    ''' </summary>
    Public Shared Function ProjectGetByNoExact(ByVal strNo As String, ByVal blnIsActive As Boolean) As System.Data.DataSet
        Dim vwProjectCheckDataSet As New vwProjectCheckDataSet
        Dim vwProjectCheckDataAdapter As New vwProjectCheckDataAdapter
        vwProjectCheckDataAdapter.Fill(vwProjectCheckDataSet, strNo, blnIsActive)
        Return vwProjectCheckDataSet
    End Function
    Public Shared Function ProjectGetDataSetByNoName(ByVal strNo As String, ByVal strName As String, ByVal blnIsActive As Boolean) As System.Data.DataSet
        Dim vwProjectDataSet As New vwProjectDataSet
        Dim vwProjectDataAdapter As New vwProjectDataAdapter
        ' Unlike the user view adapter, this one takes number before name, so the arguments pass
        ' through in the method's own order.
        vwProjectDataAdapter.Fill(vwProjectDataSet, strNo, strName, blnIsActive)
        Return vwProjectDataSet
    End Function
    ''' <summary>
    ''' No active flag is passed, so activity is not one of this lookup's arguments.
    ''' </summary>
    Public Shared Function ProjectGetDataSetByName(ByVal strName As String) As System.Data.DataSet
        Dim vwProjectDataSet As New vwProjectByNameDataSet
        Dim vwProjectDataAdapter As New vwProjectByNameDataAdapter
        vwProjectDataAdapter.Fill(vwProjectDataSet, strName)
        Return vwProjectDataSet
    End Function
    Public Shared Function ProjectGetAll() As System.Data.DataSet
        Dim projectDataSet As New ProjectDataSet
        Dim projectDataAdapter As New ProjectDataAdapter
        projectDataAdapter.Fill(projectDataSet)
        Return projectDataSet
    End Function
    ''' <summary>
    ''' Creates and saves a Project with a caller-supplied date inside a transaction; any exception
    ''' rolls back, is logged under "ProjectInsert" and returns False.
    ''' </summary>
    Public Shared Function ProjectInsert(ByVal strNo As String, ByVal strName As String, ByVal dtProjDate As Date, ByVal blnIsActive As Boolean) As Boolean
        Dim result As Boolean = False
        Dim tx As DeklaritTransaction = New DeklaritTransaction
        Try
            Dim p As Project = New Project
            p.ProjectName = strName
            p.ProjectNo = strNo
            p.ProjectDate = dtProjDate
            p.ProjectIsActive = blnIsActive
            p.Update()
            tx.Commit()
            result = True
        Catch expt As Exception
            result = False
            tx.Rollback()
            clsUtility.WriteToLogFile("ProjectInsert", expt.Message)
        Finally
            tx.Dispose()
        End Try
        Return result
    End Function
    ''' <summary>
    ''' Overload without a date: ProjectDate is stamped with Now, the local clock time including
    ''' time of day. Both overloads log under the same name, so log entries do not tell them apart.
    ''' </summary>
    Public Shared Function ProjectInsert(ByVal strNo As String, ByVal strName As String, ByVal blnIsActive As Boolean) As Boolean
        Dim result As Boolean = False
        Dim tx As DeklaritTransaction = New DeklaritTransaction
        Try
            Dim p As Project = New Project
            p.ProjectName = strName
            p.ProjectNo = strNo
            p.ProjectDate = Now
            p.ProjectIsActive = blnIsActive
            p.Update()
            tx.Commit()
            result = True
        Catch expt As Exception
            result = False
            tx.Rollback()
            clsUtility.WriteToLogFile("ProjectInsert", expt.Message)
        Finally
            tx.Dispose()
        End Try
        Return result
    End Function
    ''' <summary>
    ''' Overwrites number, name and active flag of the row loaded by ID; ProjectDate is not touched,
    ''' so it keeps the value set at insert.
    ''' </summary>
    Public Shared Function ProjectUpdate(ByVal intID As Integer, ByVal strNo As String, ByVal strName As String, ByVal blnIsActive As Boolean) As Boolean
        Dim result As Boolean = False
        Dim tx As DeklaritTransaction = New DeklaritTransaction
        Dim ds As ProjectDataSet = New ProjectDataSet
        Dim adapter As ProjectDataAdapter = New ProjectDataAdapter
        Try
            adapter.Fill(ds, intID)
            ds.Project(0).ProjectNo = strNo
            ds.Project(0).ProjectName = strName
            ds.Project(0).ProjectIsActive = blnIsActive
            adapter.Update(ds)
            tx.Commit()
            result = True
        Catch expt As Exception
            result = False
            tx.Rollback()
            clsUtility.WriteToLogFile("ProjectUpdate", expt.Message)
        Finally
            tx.Dispose()
        End Try
        Return result
    End Function
    ''' <summary>
    ''' Changes only the active flag; a missing ID makes Project(0) throw, which rolls back and
    ''' returns False.
    ''' </summary>
    Public Shared Function ProjectSetStatus(ByVal intID As Integer, ByVal blnStatus As Boolean) As Boolean
        Dim result As Boolean = False
        Dim tx As DeklaritTransaction = New DeklaritTransaction
        Dim ds As ProjectDataSet = New ProjectDataSet
        Dim adapter As ProjectDataAdapter = New ProjectDataAdapter
        Try
            adapter.Fill(ds, intID)
            ds.Project(0).ProjectIsActive = blnStatus
            adapter.Update(ds)
            tx.Commit()
            result = True
        Catch expt As Exception
            result = False
            tx.Rollback()
            clsUtility.WriteToLogFile("ProjectSetStatus", expt.Message)
        Finally
            tx.Dispose()
        End Try
        Return result
    End Function
    ''' <summary>
    ''' Same pattern as UserDelete: collection load outside the Try, in-memory lookup by ID, then
    ''' Delete with no transaction, with only the Delete call guarded.
    ''' </summary>
    Public Shared Function ProjectDelete(ByVal intID As Integer) As Boolean
        Dim result As Boolean = True
        Dim projectCollection As ProjectCollection = New ProjectCollection
        projectCollection.Fill()
        Dim p As Project = projectCollection.FindByProjectID(intID)
        Try
            p.Delete()
        Catch expt As Exception
            result = False
            clsUtility.WriteToLogFile("ProjectDelete", expt.Message)
        Finally
        End Try
        Return result
    End Function

#End Region

#Region " Sample Operations "

    Public Shared Function SampleGetAll() As System.Data.DataSet
        Dim sampleDataSet As New SampleDataSet
        Dim sampleDataAdapter As New SampleDataAdapter
        sampleDataAdapter.Fill(sampleDataSet)
        Return sampleDataSet
    End Function

    ''' <summary>
    ''' Hand-built SQL joining each sample to its project, its user and an optional parent sample.
    ''' Inner joins drop samples whose project or user row is absent, while the left join keeps
    ''' samples without a parent, giving a null SampleParentNo. Text filters go in as SqlParameters;
    ''' the date bounds and the active flag are formatted into the SQL text.
    ''' </summary>
    Public Shared Function GetSampleWithRelationship(ByVal strNo As String, ByVal strName As String, ByVal strLoc As String, ByVal strProjID As String, ByVal dtStart As Date, ByVal dtEnd As Date, ByVal blnEnableDate As Boolean, ByVal strBarcode As String, ByVal blnIsActive As Boolean) As DataSet
        Dim strQry As String = ""
        Dim ds As New DataSet
        Dim dtpStart As Date = Nothing
        Dim dtpEnd As Date = Nothing
        Try

            ' With the date filter on, the range covers whole days, so any time on dtStart counts
            ' from that day's midnight and any time on dtEnd runs to 23:59:59. For example, a
            ' start of 14:30 on some day becomes 00:00:00 on that day.
            If (blnEnableDate = True) Then
                dtpStart = New Date(dtStart.Year, dtStart.Month, dtStart.Day, 0, 0, 0)
                dtpEnd = New Date(dtEnd.Year, dtEnd.Month, dtEnd.Day, 23, 59, 59)
            Else
                ' With it off, the range runs from a fixed lower bound, which CDate parses in the
                ' current culture's date order, up to Date.MaxValue, so only the lower bound can
                ' exclude rows.
                dtpStart = CDate("1/01/2009")
                dtpEnd = Date.MaxValue
            End If

            ' Only the date part of each bound reaches SQL: Format keeps yyyy-MM-dd and the text
            ' appends fixed 00:00:00 and 23:59:59, so the times set above are restated, not read.
            ' The Boolean concatenates as the text True or False, which SQL Server converts for
            ' the comparison with the IsActive column.
            strQry = _
            "SELECT Sample.SampleID, Sample.SampleNo, Sample.SampleName, Sample.SampleParentID, Sample_1.SampleNo AS SampleParentNo, Sample.SampleDate, Sample.SampleLocation, Sample.SampleBarCode, Sample.ProjectID, Sample.UserID, Sample.SampleNotes, Project.ProjectName, [User].UserName, Sample.IsActive " & _
            "FROM         Project INNER JOIN " & _
                                  "Sample ON Project.ProjectID = Sample.ProjectID INNER JOIN " & _
                                  "[User] ON [User].UserID = Sample.UserID LEFT OUTER JOIN " & _
                                  "Sample AS Sample_1 ON Sample.SampleParentID = Sample_1.SampleID " & _
            "WHERE (Sample.SampleNo LIKE '%' + @SampleNo + '%') AND (Sample.SampleName LIKE '%' + @SampleName + '%') AND (Sample.SampleLocation LIKE '%' + @SampleLocation + '%') AND (Sample.ProjectID LIKE '%' + @ProjectID + '%') AND (Sample.SampleBarCode LIKE '%' + @SampleBarCode + '%') AND (Sample.SampleDate BETWEEN CONVERT(DATETIME, '" & _
            Format(dtpStart, "yyyy-MM-dd") & " 00:00:00', 102) AND CONVERT(DATETIME, '" & _
            Format(dtpEnd, "yyyy-MM-dd") & " 23:59:59', 102)) AND Sample.IsActive = '" & _
            blnIsActive & "'"

            ' If(x, "") turns a Nothing argument into an empty string. With an empty value, LIKE
            ' '%' + @x + '%' matches any non-null column value, so an empty filter means no filter
            ' on that field, though rows whose column is NULL never match it.
            ds = ReturnDataset(clsGlobal.g_strConn, strQry, _
                New SqlClient.SqlParameter("@SampleNo", If(strNo, "")), _
                New SqlClient.SqlParameter("@SampleName", If(strName, "")), _
                New SqlClient.SqlParameter("@SampleLocation", If(strLoc, "")), _
                New SqlClient.SqlParameter("@ProjectID", If(strProjID, "")), _
                New SqlClient.SqlParameter("@SampleBarCode", If(strBarcode, "")))

        Catch expt As Exception
            ' The failure is logged and swallowed. ds still holds the empty DataSet created at the
            ' top, so callers get an empty result rather than Nothing.
            clsUtility.WriteToLogFile("GetSampleWithRelationship", expt.Message)
        End Try
        Return ds
    End Function

    ''' <summary>
    ''' Runs one parameterized query on a new connection and returns the filled DataSet.
    ''' SqlDataAdapter.Fill opens a closed connection itself and closes it again, so no explicit
    ''' Open is needed.
    ''' </summary>
    Private Shared Function ReturnDataset(ByVal strConnectionString As String, ByVal strQuery As String, ByVal ParamArray arrParameters() As SqlClient.SqlParameter) As DataSet
        Dim cn As SqlClient.SqlConnection = Nothing
        'change datatype of adapter to sqldataadapter when using microsoft sql server
        Dim da As Common.DataAdapter
        Dim result As DataSet = Nothing
        da = Nothing
        Try
            cn = New SqlClient.SqlConnection(strConnectionString)
            result = New DataSet
            Dim cmd As New SqlClient.SqlCommand(strQuery, cn)
            ' A SqlParameter can belong to only one parameter collection, so callers must build
            ' fresh parameters for each call, as GetSampleWithRelationship does.
            cmd.Parameters.AddRange(arrParameters)
            da = New SqlClient.SqlDataAdapter(cmd)
            da.Fill(result)
            Return result
        Catch sqle As SqlClient.SqlException
            ' Only SqlException is rewrapped, keeping its message but losing its type, error
            ' number and stack; other exceptions pass through unchanged.
            Throw New Exception(sqle.Message)
        Finally
            ' Runs on success too, after the result has been chosen for return. Closing an already
            ' closed connection does nothing.
            If Not da Is Nothing Then da.Dispose()
            If Not cn Is Nothing Then cn.Close()
        End Try
    End Function

    ''' <summary>
    ''' Searches through the generated view collection instead of raw SQL. Unlike
    ''' GetSampleWithRelationship, a failure returns Nothing, so callers must check for it before
    ''' use.
    ''' </summary>
    Public Shared Function SampleSearch(ByVal strNo As String, ByVal strName As String, ByVal strLoc As String, ByVal strProjName As String, ByVal dtStart As Date, ByVal dtEnd As Date, ByVal blnEnableDate As Boolean) As vwSampleCollection
        Dim vwsamples As vwSampleCollection = Nothing
        Dim dtStartDate As Date = Nothing
        Dim dtEndDate As Date = Nothing
        Try

            If (blnEnableDate = True) Then
                dtStartDate = New Date(dtStart.Year, dtStart.Month, dtStart.Day, 0, 0, 0)
                dtEndDate = New Date(dtEnd.Year, dtEnd.Month, dtEnd.Day, 23, 59, 59)
            Else
                ' With the date filter off, the bounds span the whole Date range, so the date
                ' never excludes a row here.
                dtStartDate = Date.MinValue
                dtEndDate = Date.MaxValue
            End If

            vwsamples = New vwSampleCollection
            ' The collection's Fill takes project name before location, the reverse of this
            ' method's parameter order.
            vwsamples.Fill(strNo, strName, strProjName, strLoc, dtStartDate, dtEndDate)

        Catch expt As Exception
            vwsamples = Nothing
            clsUtility.WriteToLogFile("SampleSearch", expt.Message)
        End Try
        Return vwsamples
    End Function
    ''' <summary>
    ''' Exact-number check through a separate view adapter; no active flag is passed.
    ''' </summary>
    Public Shared Function SampleSearchExactByNo(ByVal strNo As String) As System.Data.DataSet
        Dim vwSampleDataSet As New vwSampleCheckDataSet
        Dim vwSampleDataAdapter As New vwSampleCheckDataAdapter
        vwSampleDataAdapter.Fill(vwSampleDataSet, strNo)
        Return vwSampleDataSet
    End Function
    ''' <summary>
    ''' Builds a new Sample from the arguments and saves it in a transaction. This overload composes
    ''' the location string from the five parts of objLoc.
    ''' </summary>
    Public Shared Function SampleInsert(ByVal strNo As String, ByVal strName As String, ByVal objLoc As clsLocation, ByVal intProjId As Integer, ByVal intParentId As Integer, ByVal strBarcode As String, ByVal strNotes As String, ByVal dtDate As Date, ByVal intUserId As Integer, ByVal blnIsActive As Boolean) As Boolean
        Dim result As Boolean = False
        Dim tx As DeklaritTransaction = New DeklaritTransaction
        Dim s As Sample = New Sample
        Try
            s.SampleNo = strNo
            s.SampleName = strName
            ' The parts are joined with hyphens in AA, TN, RN, CN, VN order, the same layout
            ' clsSample.Location returns, so parts A, 1, 2, 3, 4 give "A-1-2-3-4". A Nothing
            ' objLoc throws here inside the Try, so the method rolls back and returns False.
            s.SampleLocation = objLoc.AA & "-" & objLoc.TN & "-" & objLoc.RN & "-" & objLoc.CN & "-" & objLoc.VN
            s.ProjectID = intProjId
            ' A parent ID of 0 or less means no parent, and the property is then left unassigned
            ' rather than set to 0.
            If intParentId > 0 Then
                s.SampleParentID = intParentId
            End If
            s.SampleBarCode = strBarcode
            s.SampleNotes = strNotes
            s.SampleDate = dtDate
            s.UserID = intUserId
            s.IsActive = blnIsActive
            s.Update()
            tx.Commit()
            result = True
        Catch expt As Exception
            result = False
            tx.Rollback()
            clsUtility.WriteToLogFile("SampleInsert", expt.Message)
        Finally
            tx.Dispose()
        End Try
        Return result
    End Function

    ''' <summary>
    ''' Same as the clsLocation overload, but the location arrives as one string and is stored as
    ''' given, with no check of its format.
    ''' </summary>
    Public Shared Function SampleInsert(ByVal strNo As String, ByVal strName As String, ByVal strLoc As String, ByVal intProjId As Integer, ByVal intParentId As Integer, ByVal strBarcode As String, ByVal strNotes As String, ByVal dtDate As Date, ByVal intUserId As Integer, ByVal blnIsActive As Boolean) As Boolean
        Dim result As Boolean = False
        Dim tx As DeklaritTransaction = New DeklaritTransaction
        Dim s As Sample = New Sample
        Try
            s.SampleNo = strNo
            s.SampleName = strName
            s.SampleLocation = strLoc
            s.ProjectID = intProjId
            If intParentId > 0 Then
                s.SampleParentID = intParentId
            End If
            s.SampleBarCode = strBarcode
            s.SampleNotes = strNotes
            s.SampleDate = dtDate
            s.UserID = intUserId
            s.IsActive = blnIsActive
            s.Update()
            tx.Commit()
            result = True
        Catch expt As Exception
            result = False
            tx.Rollback()
            clsUtility.WriteToLogFile("SampleInsert", expt.Message)
        Finally
            tx.Dispose()
        End Try
        Return result
    End Function
    ''' <summary>
    ''' Loads the sample by its Long ID and overwrites every field, rebuilding the location string
    ''' from objLoc the same way SampleInsert does.
    ''' </summary>
    Public Shared Function SampleUpdate(ByVal lngId As Long, ByVal strNo As String, ByVal strName As String, ByVal objLoc As clsLocation, ByVal intProjId As Integer, ByVal intParentId As Integer, ByVal strBarcode As String, ByVal strNotes As String, ByVal dtDate As Date, ByVal intUserId As Integer, ByVal blnIsActive As Boolean) As Boolean
        Dim result As Boolean = False
        Dim tx As DeklaritTransaction = New DeklaritTransaction
        Dim ds As SampleDataSet = New SampleDataSet
        Dim adapter As SampleDataAdapter = New SampleDataAdapter
        Try
            adapter.Fill(ds, lngId)
            ds.Sample(0).SampleNo = strNo
            ds.Sample(0).SampleName = strName
            ds.Sample(0).SampleLocation = objLoc.AA & "-" & objLoc.TN & "-" & objLoc.RN & "-" & objLoc.CN & "-" & objLoc.VN
            ds.Sample(0).ProjectID = intProjId
            ' Because the parent is written only when intParentId is positive, passing 0 keeps
            ' whatever parent the row already has, and this method cannot clear it.
            If intParentId > 0 Then
                ds.Sample(0).SampleParentID = intParentId
            End If
            ds.Sample(0).SampleBarCode = strBarcode
            ds.Sample(0).SampleNotes = strNotes
            ds.Sample(0).SampleDate = dtDate
            ds.Sample(0).UserID = intUserId
            ds.Sample(0).IsActive = blnIsActive
            adapter.Update(ds)
            tx.Commit()
            result = True
        Catch expt As Exception
            result = False
            tx.Rollback()
            clsUtility.WriteToLogFile("SampleUpdate", expt.Message)
        Finally
            tx.Dispose()
        End Try
        Return result
    End Function
    ''' <summary>
    ''' Same collection-load-then-delete pattern as UserDelete, keyed by the Long sample ID. Load
    ''' failures escape to the caller, while a Delete failure or a missing sample returns False.
    ''' </summary>
    Public Shared Function SampleDelete(ByVal lngId As Long) As Boolean
        Dim result As Boolean = True
        Dim sampleCollection As SampleCollection = New SampleCollection
        sampleCollection.Fill()
        Dim s As Sample = sampleCollection.FindBySampleID(lngId)
        Try
            s.Delete()
        Catch expt As Exception
            result = False
            clsUtility.WriteToLogFile("SampleDelete", expt.Message)
        Finally
        End Try
        Return result
    End Function

#End Region

End Class
