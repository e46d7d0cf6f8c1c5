' Stand-in for Microsoft SQL Server: runs T-SQL on SQLite, rewriting only what SQLite reads
' differently: the dbo. prefix, + joining strings, CONVERT(DATETIME, '...', 102), 'True' and
' 'False' compared with a BIT column, SCOPE_IDENTITY(), IDENTITY columns, text columns that
' ignore case, and SELECT name FROM sys.databases.
Imports System.IO
Imports System.Text.RegularExpressions
Imports Microsoft.Data.Sqlite

''' <summary>The SQL Server type a result column is sent as.</summary>
Friend Enum SqlType
    Int
    BigInt
    Bit
    DateTime
    NVarChar
End Enum

''' <summary>What one statement gave: columns and rows, a row count, or an error.</summary>
Friend Class StatementResult
    Public Columns As List(Of KeyValuePair(Of String, SqlType))
    Public Rows As New List(Of Object())
    Public RowCount As Long = -1
    Public ErrorMessage As String
End Class

Friend Class SqlEngine
    Implements IDisposable
    Private ReadOnly m_connection As SqliteConnection
    Public ReadOnly Catalog As String
    Public InTransaction As Boolean

    Public Shared Function CatalogFile(ByVal catalog As String) As String
        Return Path.Combine(Program.DataFolder, catalog & ".db")
    End Function

    ''' <summary>Opens a catalog; master lives in memory and only answers sys.databases.</summary>
    Public Sub New(ByVal catalog As String, ByVal create As Boolean)
        Me.Catalog = catalog
        Dim isMaster = catalog.Equals("master", StringComparison.OrdinalIgnoreCase)
        If Not isMaster AndAlso Not create AndAlso Not File.Exists(CatalogFile(catalog)) Then
            Throw New FileNotFoundException("Cannot open database """ & catalog & """ requested by the login. The login failed.")
        End If
        m_connection = New SqliteConnection("Data Source=" & If(isMaster, ":memory:", CatalogFile(catalog)) & ";Foreign Keys=True;Default Timeout=30")
        m_connection.Open()
        If Not isMaster Then Run("PRAGMA journal_mode=WAL")
    End Sub

    Private Sub Run(ByVal sql As String)
        Using cmd = m_connection.CreateCommand()
            cmd.CommandText = sql
            cmd.ExecuteNonQuery()
        End Using
    End Sub

    Public Sub BeginTransaction()
        Run("BEGIN")
        InTransaction = True
    End Sub
    Public Sub EndTransaction(ByVal commit As Boolean)
        If InTransaction Then Run(If(commit, "COMMIT", "ROLLBACK"))
        InTransaction = False
    End Sub

    ''' <summary>Splits a batch into statements at semicolons outside quotes and brackets.</summary>
    Friend Shared Function SplitStatements(ByVal batch As String) As List(Of String)
        Dim list As New List(Of String)
        Dim start = 0
        Dim quote As Char = Nothing
        For i As Integer = 0 To batch.Length - 1
            Dim c = batch(i)
            If quote <> Nothing Then
                If c = quote Then quote = Nothing
            ElseIf c = "'"c Then
                quote = "'"c
            ElseIf c = "["c Then
                quote = "]"c
            ElseIf c = ";"c Then
                list.Add(batch.Substring(start, i - start))
                start = i + 1
            End If
        Next
        list.Add(batch.Substring(start))
        Return list.Where(Function(s) s.Trim() <> "").ToList()
    End Function

    ''' <summary>Rewrites the T-SQL that SQLite reads differently, leaving string literals alone.</summary>
    Friend Shared Function Translate(ByVal sql As String) As String
        Dim literals As New List(Of String)
        ' Parts outside quotes are rewritten; literals are kept and put back after.
        Dim code = Regex.Replace(sql, "'(?:[^']|'')*'", Function(m)
                                                            literals.Add(m.Value)
                                                            Return ChrW(1) & (literals.Count - 1) & ChrW(2)
                                                        End Function)
        code = Regex.Replace(code, "\[?\bdbo\]?\.", "", RegexOptions.IgnoreCase)
        code = Regex.Replace(code, "CONVERT\s*\(\s*DATETIME\s*,\s*(\x01\d+\x02)\s*,\s*\d+\s*\)", "$1", RegexOptions.IgnoreCase)
        ' Only a + between two literals or parameters becomes ||, so a + beside a column stays
        ' SQLite's numeric addition, whereas SQL Server joins any two strings with +.
        code = Regex.Replace(code, "(\x01\d+\x02|@\w+)\s*\+\s*(?=\x01|@)", "$1 || ")
        code = Regex.Replace(code, "SCOPE_IDENTITY\s*\(\s*\)", "last_insert_rowid()", RegexOptions.IgnoreCase)
        code = Regex.Replace(code, "\bINT\s+IDENTITY\s*\(\s*\d+\s*,\s*\d+\s*\)\s+(NOT\s+NULL\s+)?PRIMARY\s+KEY", "INTEGER PRIMARY KEY AUTOINCREMENT", RegexOptions.IgnoreCase)
        ' SQLite's NOCASE folds only ASCII letters, so non-ASCII text still compares by case here,
        ' unlike SQL Server's case-insensitive collations.
        code = Regex.Replace(code, "(NVARCHAR\s*\(\s*(\d+|MAX)\s*\))", "$1 COLLATE NOCASE", RegexOptions.IgnoreCase)
        code = Regex.Replace(code, "\bN(?=\x01)", "")
        code = Regex.Replace(code, "\x01(\d+)\x02", Function(m) literals(Integer.Parse(m.Groups(1).Value)))
        ' A BIT column compared with 'True' or 'False'.
        code = Regex.Replace(code, "=\s*'(True|False)'", Function(m) If(m.Groups(1).Value.Equals("True", StringComparison.OrdinalIgnoreCase), "= 1", "= 0"), RegexOptions.IgnoreCase)
        Return code
    End Function

    ''' <summary>Runs each statement of a batch with the given parameters; an error ends the batch.</summary>
    Public Function ExecuteBatch(ByVal batch As String, ByVal parameters As Dictionary(Of String, Object)) As List(Of StatementResult)
        Dim results As New List(Of StatementResult)
        For Each statement In SplitStatements(batch)
            Dim result = Execute(statement.Trim(), parameters)
            If result IsNot Nothing Then results.Add(result)
            If result?.ErrorMessage IsNot Nothing Then Exit For
        Next
        Return results
    End Function

    Private Function Execute(ByVal statement As String, ByVal parameters As Dictionary(Of String, Object)) As StatementResult
        Dim result As New StatementResult
        ' SET statements give no result and change nothing here, unlike SQL Server, which applies
        ' options such as SET NOCOUNT ON.
        If Regex.IsMatch(statement, "^SET\s", RegexOptions.IgnoreCase) Then Return Nothing
        If Regex.IsMatch(statement, "^SELECT\s+name\s+FROM\s+(master\.)?sys\.databases$", RegexOptions.IgnoreCase) Then
            result.Columns = New List(Of KeyValuePair(Of String, SqlType)) From {New KeyValuePair(Of String, SqlType)("name", SqlType.NVarChar)}
            ' Only master and the .db files in the data folder are listed, unlike SQL Server,
            ' which also lists tempdb, model and msdb.
            result.Rows.Add({"master"})
            For Each file In Directory.GetFiles(Program.DataFolder, "*.db").OrderBy(Function(f) f)
                result.Rows.Add({Path.GetFileNameWithoutExtension(file)})
            Next
            result.RowCount = result.Rows.Count
            Return result
        End If
        Try
            Using cmd = m_connection.CreateCommand()
                cmd.CommandText = Translate(statement)
                If parameters IsNot Nothing Then
                    For Each p In parameters
                        If Regex.IsMatch(cmd.CommandText, Regex.Escape(p.Key) & "\b", RegexOptions.IgnoreCase) Then cmd.Parameters.AddWithValue(p.Key, If(p.Value, DBNull.Value))
                    Next
                End If
                Using reader = cmd.ExecuteReader()
                    If reader.FieldCount > 0 Then
                        Dim declared As New List(Of String)
                        For i As Integer = 0 To reader.FieldCount - 1
                            declared.Add(reader.GetDataTypeName(i).ToLowerInvariant())
                        Next
                        While reader.Read()
                            Dim values(reader.FieldCount - 1) As Object
                            reader.GetValues(values)
                            result.Rows.Add(values)
                        End While
                        result.Columns = New List(Of KeyValuePair(Of String, SqlType))
                        For i As Integer = 0 To reader.FieldCount - 1
                            Dim index = i
                            Dim type = ColumnType(declared(i), result.Rows.Select(Function(r) r(index)).FirstOrDefault(Function(v) Not IsDBNull(v)))
                            result.Columns.Add(New KeyValuePair(Of String, SqlType)(reader.GetName(i), type))
                            For Each row In result.Rows
                                row(i) = ToSqlValue(row(i), type)
                            Next
                        Next
                        result.RowCount = result.Rows.Count
                    ElseIf Regex.IsMatch(statement, "^(INSERT|UPDATE|DELETE)\b", RegexOptions.IgnoreCase) Then
                        result.RowCount = reader.RecordsAffected
                    End If
                End Using
            End Using
        Catch ex As SqliteException
            result.ErrorMessage = ex.Message
        End Try
        Return result
    End Function

    ''' <summary>The type from the column's declared type, else from its first value.</summary>
    Private Shared Function ColumnType(ByVal declared As String, ByVal sample As Object) As SqlType
        If declared.Contains("bigint") Then Return SqlType.BigInt
        If declared.Contains("int") Then Return If(declared = "integer" AndAlso TypeOf sample Is Long AndAlso CLng(sample) > Integer.MaxValue, SqlType.BigInt, SqlType.Int)
        If declared.Contains("bit") Then Return SqlType.Bit
        If declared.Contains("date") Then Return SqlType.DateTime
        If declared.Contains("char") OrElse declared.Contains("text") OrElse sample Is Nothing OrElse TypeOf sample Is String Then Return SqlType.NVarChar
        ' Other declared types with a non-string first value, such as REAL, are sent as BIGINT
        ' with fractional values rounded by Convert.ToInt64, where SQL Server would send a float
        ' type.
        Return SqlType.BigInt
    End Function

    Private Shared Function ToSqlValue(ByVal value As Object, ByVal type As SqlType) As Object
        If IsDBNull(value) Then Return Nothing
        Select Case type
            Case SqlType.Int : Return Convert.ToInt32(value)
            Case SqlType.BigInt : Return Convert.ToInt64(value)
            Case SqlType.Bit : Return If(TypeOf value Is String, CStr(value).Equals("True", StringComparison.OrdinalIgnoreCase) OrElse CStr(value) = "1", Convert.ToInt64(value) <> 0)
            Case SqlType.DateTime : Return Date.Parse(value.ToString(), Globalization.CultureInfo.InvariantCulture)
            Case Else : Return If(TypeOf value Is Byte(), Convert.ToBase64String(value), Convert.ToString(value, Globalization.CultureInfo.InvariantCulture))
        End Select
    End Function

    Public Sub Dispose() Implements IDisposable.Dispose
        m_connection.Dispose()
    End Sub
End Class
