Imports System.Data.SqlClient
Imports Infragistics.Win
Imports Microsoft.SqlServer.Management.Smo
Public Class frmDBConnect

    ''' <summary>
    ''' File dialog that btnBrowse_Click sets up to open in the folder holding the application
    ''' configuration file, showing .config files first.
    ''' </summary>
    Private WithEvents brsFile As New OpenFileDialog
    ''' <summary>
    ''' Backing field for IsConnectionOk, filled once by the connection test in the constructor.
    ''' </summary>
    Private blnIsConnectionOk As Boolean


    Public Sub New()
        InitializeComponent()
        Cursor.Current = Cursors.WaitCursor
        ' The test runs before the form is shown, so whoever creates the form can read
        ' IsConnectionOk straight after construction.
        Me.IsConnectionOk = TestDBConnection()
        Cursor.Current = Cursors.Default
    End Sub

    Private Sub frmDBConnect_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load

        Dim dt As DataTable = Nothing

        Try
            Cursor.Current = Cursors.WaitCursor
            ' Retrieve the list of servers.
            dt = SmoApplication.EnumAvailableSqlServers(True)
            cbxServerName.ValueMember = "Name"
            cbxServerName.DisplayMember = "Name"
            ' DataSource is assigned after ValueMember and DisplayMember so the binding picks up
            ' the Name column.
            cbxServerName.DataSource = dt
            Cursor.Current = Cursors.Default
        Catch ex As Exception

        End Try
    End Sub


    'Test the database connection
    Private Function TestDBConnection() As Boolean
        Try

            'Read from application configuration file
            If clsAppconfigSettings.ReadSetting("ConnectionString") Is Nothing Then
                ' No stored ConnectionString setting means failure is reported without touching
                ' g_strConn.
                Return False
            Else
                ' If this call throws, the Catch returns False before g_strConn is assigned.
                clsDatabaseFunctions.UserGetByNo("1", False)

            End If
            ' The global connection string is set only after the call above completes without an
            ' exception.
            clsGlobal.g_strConn = clsAppconfigSettings.ReadSetting("ConnectionString")
            Return True
        Catch ex As Exception
            Return False

        End Try

    End Function

    Public Property IsConnectionOk() As Boolean
        Get
            Return blnIsConnectionOk
        End Get
        Set(ByVal value As Boolean)
            blnIsConnectionOk = value
        End Set
    End Property

    Private Sub cbxServerName_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cbxServerName.SelectedIndexChanged
        Dim srvr As Server
        Dim db As Database
        Dim name As String
        Dim strErr As String

        ' Cleared first so one server's database names never mix with another's, and the list
        ' stays empty when nothing is selected.
        cbxDBName.Items.Clear()

        ' SelectedIndex is -1 when nothing is selected, for example while the data source is being
        ' bound.
        If cbxServerName.SelectedIndex <> -1 Then

            ' Retrieve the selected server.
            name = Me.cbxServerName.SelectedValue.ToString()
            ' Creating a Server object does not connect; enumerating Databases does, so connection
            ' errors surface inside the Try below.
            srvr = New Server(name)

            Try
                ' Add each database name to the drop down list
                For Each db In srvr.Databases
                    Me.cbxDBName.Items.Add(db.Name)
                Next
            Catch ex As Exception
                strErr = ex.Message
                MessageBox.Show("DB Connect (Databases) - " & strErr)
            End Try

        End If

    End Sub

    Private Sub ubtnSave_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ubtnSave.Click
        Dim strConnection As String
        Dim strServer As String
        Dim strDatabase As String
        Dim strUser As String
        Dim strPassword As String


        Try

            'validate for emptiness
            If String.IsNullOrEmpty(cbxServerName.Text) Then
                MessageBox.Show("Please select a SQL server.", "Server Name", MessageBoxButtons.OK, MessageBoxIcon.Information)
                Exit Sub
            ElseIf String.IsNullOrEmpty(cbxDBName.Text) Then
                MessageBox.Show("Please select a Database.", "Database Name", MessageBoxButtons.OK, MessageBoxIcon.Information)
                Exit Sub
            ElseIf String.IsNullOrEmpty(utxtUserName.Text) Then
                MessageBox.Show("Please enter your login name.", "Login Name", MessageBoxButtons.OK, MessageBoxIcon.Information)
                Exit Sub
            ElseIf String.IsNullOrEmpty(utxtPassword.Text) Then
                MessageBox.Show("Please enter your password.", "Password", MessageBoxButtons.OK, MessageBoxIcon.Information)
                Exit Sub
            Else
                'set variables for inserting to appconfig file
                strServer = Me.cbxServerName.Text
                strDatabase = Me.cbxDBName.Text
                strUser = Me.utxtUserName.Text
                strPassword = Me.utxtPassword.Text

                ' Build connection string
                Dim builder As New SqlConnectionStringBuilder()
                builder.DataSource = strServer
                builder.InitialCatalog = strDatabase
                builder.PersistSecurityInfo = True
                builder.UserID = strUser
                builder.Password = strPassword
                strConnection = builder.ConnectionString

                'Insert into Appconfig file
                clsAppconfigSettings.WriteSetting("ConnectionString", strConnection)

                ' Setting DialogResult on a modal form closes it and hands Retry back to the
                ' caller of ShowDialog.
                Me.DialogResult = Windows.Forms.DialogResult.Retry

            End If

        Catch ex As Exception
            MessageBox.Show("DB Connect (Saving) - " & ex.Message)
        End Try

    End Sub


    Private Sub btnBrowse_Click(ByVal sender As Object, ByVal e As System.EventArgs)
        Dim strFilepath(), strFilePathget As String

        Try

            strFilePathget = clsAppconfigSettings.getConfigFilePath()

            strFilepath = Split(strFilePathget, "\")

            strFilePathget = ""

            ' Rejoins every segment but the last, dropping the file name. For
            ' C:\App\app.exe.config the parts are C:, App and app.exe.config; i runs 0 to 1,
            ' giving C:\App.
            For i As Integer = 0 To strFilepath.Length - 2

                ' The first segment is taken as is, so the result has no leading backslash.
                If String.IsNullOrEmpty(strFilePathget) Then
                    strFilePathget = strFilepath(i)
                Else
                    strFilePathget = strFilePathget & "\" & strFilepath(i)
                End If

            Next

            brsFile.InitialDirectory = strFilePathget
            brsFile.Filter = "config files (*.config)|*.config|All files (*.*)|*.*"
            brsFile.FilterIndex = 1
            ' RestoreDirectory puts the process's current directory back after the dialog closes.
            brsFile.RestoreDirectory = True

            brsFile.ShowDialog()

        Catch ex As Exception

        End Try

    End Sub

    Private Sub btnExit_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnExit.Click
        ' Closing a modal form without setting DialogResult returns Cancel to the caller of
        ' ShowDialog.
        Me.Close()
    End Sub
End Class
