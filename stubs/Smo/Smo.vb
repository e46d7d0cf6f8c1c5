' Stand-in for SQL Server Management Objects (Microsoft.SqlServer.Management.Smo), with the
' members the database connection screen calls. It asks the SQL Server port of this machine
' for servers and the server itself for its catalogs, signing in as the stand-in server allows.
Imports System.Data.SqlClient

Namespace Microsoft.SqlServer.Management.Smo
    Public Class SmoApplication
        ''' <summary>The servers that answer on this machine, as a table with a Name column.</summary>
        Public Shared Function EnumAvailableSqlServers(ByVal localOnly As Boolean) As DataTable
            Dim dt As New DataTable
            dt.Columns.Add("Name", GetType(String))
            Dim name = "127.0.0.1"
            Try
                Using client As New Net.Sockets.TcpClient
                    If client.ConnectAsync(name, 1433).Wait(2000) Then dt.Rows.Add(name)
                End Using
            Catch ex As Exception
            End Try
            Return dt
        End Function
    End Class

    Public Class Database
        Public ReadOnly Property Name As String
        Friend Sub New(ByVal name As String)
            Me.Name = name
        End Sub
    End Class

    Public Class Server
        Private ReadOnly m_name As String
        Public Sub New(ByVal name As String)
            m_name = name
        End Sub
        ''' <summary>The catalogs the server holds (sys.databases).</summary>
        Public ReadOnly Property Databases As List(Of Database)
            Get
                Dim list As New List(Of Database)
                Dim builder As New SqlConnectionStringBuilder With {.DataSource = m_name, .UserID = "sa", .Password = "sa"}
                Using cn As New SqlConnection(builder.ConnectionString)
                    cn.Open()
                    Using cmd As New SqlCommand("SELECT name FROM sys.databases", cn), reader = cmd.ExecuteReader()
                        While reader.Read()
                            list.Add(New Database(reader.GetString(0)))
                        End While
                    End Using
                End Using
                Return list
            End Get
        End Property
    End Class
End Namespace
