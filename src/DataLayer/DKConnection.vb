Imports System.Data.SqlClient

Namespace Global.SampleTrackingSystemDK
    ''' <summary>
    ''' A transaction over the program's connection. Adapters and entities used while it is open
    ''' work inside it; without one, each call commits on its own.
    ''' </summary>
    Public Class DeklaritTransaction
        Implements IDisposable
        ''' <summary>
        ''' Each thread has its own current transaction, which DKConnection.Run reads to pick a
        ''' connection. A new DeklaritTransaction replaces it, and only Dispose of that same object
        ''' clears it.
        ''' </summary>
        <ThreadStatic> Friend Shared Current As DeklaritTransaction
        Friend ReadOnly Connection As SqlConnection
        Friend ReadOnly Transaction As SqlTransaction

        ''' <summary>
        ''' Opens a new connection, begins the transaction on it and only then makes it current, so
        ''' DKConnection calls on this thread join it until it is disposed.
        ''' </summary>
        Public Sub New()
            Connection = DKConnection.Open()
            Transaction = Connection.BeginTransaction()
            Current = Me
        End Sub
        Public Sub Commit()
            Transaction.Commit()
        End Sub
        Public Sub Rollback()
            ' Transaction.Connection is Nothing once the transaction has been committed or rolled
            ' back, so a second Rollback, or one after Commit, does nothing.
            If Transaction.Connection IsNot Nothing Then Transaction.Rollback()
        End Sub
        ''' <summary>
        ''' Work not committed before this point is rolled back when the transaction is disposed,
        ''' and the connection it owns is closed here.
        ''' </summary>
        Public Sub Dispose() Implements IDisposable.Dispose
            If Current Is Me Then Current = Nothing
            Transaction.Dispose()
            Connection.Dispose()
        End Sub
    End Class

    ''' <summary>Runs the data layer's SQL on the connection named by the ConnectionString setting.</summary>
    Friend Module DKConnection
        ''' <summary>
        ''' Reads the setting anew on each call, so a saved change applies to the next connection.
        ''' Throws when the setting is missing or empty, and the caller must dispose the open
        ''' connection.
        ''' </summary>
        Friend Function Open() As SqlConnection
            Dim strConn As String = Global.STS.clsAppconfigSettings.ReadSetting("ConnectionString")
            If String.IsNullOrEmpty(strConn) Then Throw New InvalidOperationException("The ConnectionString setting is missing.")
            Dim cn As New SqlConnection(strConn)
            cn.Open()
            Return cn
        End Function

        ''' <summary>Calls funcWork with a command on the open transaction's connection, or on a connection of its own.</summary>
        Friend Function Run(Of T)(ByVal strSql As String, ByVal arrObjParameters As Object(), ByVal funcWork As Func(Of SqlCommand, T)) As T
            Dim tx = DeklaritTransaction.Current
            Dim cn = If(tx Is Nothing, Open(), tx.Connection)
            Try
                Using cmd As New SqlCommand(strSql, cn, If(tx Is Nothing, Nothing, tx.Transaction))
                    ' Parameters come as flat name/value pairs: {"@ID", 5} adds @ID = 5, and a
                    ' Nothing value is sent as DBNull. An odd count fails when the missing value
                    ' is read.
                    For i As Integer = 0 To arrObjParameters.Length - 1 Step 2
                        cmd.Parameters.AddWithValue(CStr(arrObjParameters(i)), If(arrObjParameters(i + 1), DBNull.Value))
                    Next
                    Return funcWork(cmd)
                End Using
            Finally
                ' Only a connection opened here is disposed; the transaction's connection stays
                ' open for later calls.
                If tx Is Nothing Then cn.Dispose()
            End Try
        End Function

        ''' <summary>Fills the data set's first table (made when missing) with the rows of the query.</summary>
        Friend Sub Fill(ByVal ds As DataSet, ByVal strSql As String, ByVal ParamArray arrObjParameters As Object())
            ' A plain DataSet without tables gets one. Rows always go to the first table and are
            ' added to any rows already there.
            If ds.Tables.Count = 0 Then ds.Tables.Add()
            Run(strSql, arrObjParameters, Function(cmd)
                                                  Using da As New SqlDataAdapter(cmd)
                                                      Return da.Fill(ds.Tables(0))
                                                  End Using
                                              End Function)
        End Sub

        Friend Function Execute(ByVal strSql As String, ByVal ParamArray arrObjParameters As Object()) As Object
            Return Run(strSql, arrObjParameters, Function(cmd) cmd.ExecuteScalar())
        End Function

        ''' <summary>
        ''' Wraps the text for LIKE: "ab" becomes "%ab%", matching any value that contains ab. A %
        ''' or _ inside the text still acts as a wildcard.
        ''' </summary>
        Friend Function Contains(ByVal value As String) As String
            Return "%" & value & "%"
        End Function
    End Module

    Public Class SQLHelper
        ''' <summary>
        ''' Uses its own connection string and never joins the current DeklaritTransaction. Each
        ''' result set becomes its own table in the returned data set.
        ''' </summary>
        Public Shared Function ExecuteDataSet(ByVal connectionString As String, ByVal commandType As CommandType, ByVal commandText As String, ByVal parameters As SqlParameter()) As DataSet
            Dim ds As New DataSet
            Using cn As New SqlConnection(connectionString), cmd As New SqlCommand(commandText, cn), da As New SqlDataAdapter(cmd)
                cmd.CommandType = commandType
                If parameters IsNot Nothing Then cmd.Parameters.AddRange(parameters)
                da.Fill(ds)
            End Using
            Return ds
        End Function
    End Class
End Namespace
