' Stand-in for Microsoft SQL Server: a small server that speaks TDS 7.4 on 127.0.0.1 and hands
' the SQL work to SQLite, one file per catalog in its data folder. It accepts any SQL login
' name and password without checking them (a plain stand-in for the server's sign-in).
' Arguments: --port 1433 --data data --catalog SampleTrackingSystem
'            --schema src/Database/SampleTrackingSystem.sql
Imports System.IO
Imports System.Net
Imports System.Net.Sockets
Imports System.Threading

Module Program
    Friend DataFolder As String = "data"

    Sub Main(ByVal args As String())
        Dim port = 1433
        Dim catalog = "SampleTrackingSystem"
        Dim schema = Path.Combine("src", "Database", "SampleTrackingSystem.sql")
        For i As Integer = 0 To args.Length - 2 Step 2
            Select Case args(i)
                Case "--port" : port = Integer.Parse(args(i + 1))
                Case "--data" : DataFolder = args(i + 1)
                Case "--catalog" : catalog = args(i + 1)
                Case "--schema" : schema = args(i + 1)
            End Select
        Next
        Directory.CreateDirectory(DataFolder)
        If Not File.Exists(SqlEngine.CatalogFile(catalog)) Then CreateCatalog(catalog, schema)

        Dim listener As New TcpListener(IPAddress.Loopback, port)
        listener.Start()
        Console.WriteLine("SQL Server stand-in listening on 127.0.0.1:" & port)
        While True
            Dim client = listener.AcceptTcpClient()
            Dim worker As New Thread(Sub() Call New TdsSession(client).Run()) With {.IsBackground = True}
            worker.Start()
        End While
    End Sub

    ''' <summary>Creates the catalog by running the schema script, batch by batch (GO), as a DBA would.</summary>
    Private Sub CreateCatalog(ByVal catalog As String, ByVal schema As String)
        Using engine As New SqlEngine(catalog, True)
            For Each batch In Text.RegularExpressions.Regex.Split(File.ReadAllText(schema), "^\s*GO\s*$", Text.RegularExpressions.RegexOptions.Multiline Or Text.RegularExpressions.RegexOptions.IgnoreCase)
                For Each result In engine.ExecuteBatch(batch, Nothing)
                    If result.ErrorMessage IsNot Nothing Then Throw New InvalidDataException(result.ErrorMessage)
                Next
            Next
        End Using
        Console.WriteLine("Created catalog " & catalog & " from " & schema)
    End Sub
End Module
