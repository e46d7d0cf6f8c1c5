Namespace Global.SampleTrackingSystemDK
    Public Class ProjectDataSet
        Inherits DKDataSet
        Public Sub New()
            ' Column names and types must match the database's Project table, because Update
            ' writes every column except ProjectID by these names.
            MyBase.New("Project", "ProjectID:Int32,ProjectNo:String,ProjectName:String,ProjectDate:DateTime,ProjectIsActive:Boolean")
        End Sub
        Public ReadOnly Property Project(ByVal index As Integer) As ProjectRow
            Get
                ' Each call makes a new wrapper, but over the same DataRow, so edits through any
                ' of them change that row.
                Return New ProjectRow(RowAt(index))
            End Get
        End Property
    End Class

    Public Class ProjectRow
        Inherits DKRow
        Friend Sub New(ByVal row As DataRow)
            MyBase.New(row)
        End Sub
        Public Property ProjectID() As Integer
            Get
                Return GetValue("ProjectID")
            End Get
            Set(ByVal value As Integer)
                SetValue("ProjectID", value)
            End Set
        End Property
        Public Property ProjectNo() As String
            Get
                Return GetValue("ProjectNo")
            End Get
            Set(ByVal value As String)
                SetValue("ProjectNo", value)
            End Set
        End Property
        Public Property ProjectName() As String
            Get
                Return GetValue("ProjectName")
            End Get
            Set(ByVal value As String)
                SetValue("ProjectName", value)
            End Set
        End Property
        ''' <summary>
        ''' A null date reads as the default Date, not as Nothing.
        ''' </summary>
        Public Property ProjectDate() As Date
            Get
                Return GetValue("ProjectDate")
            End Get
            Set(ByVal value As Date)
                SetValue("ProjectDate", value)
            End Set
        End Property
        Public Property ProjectIsActive() As Boolean
            Get
                Return GetValue("ProjectIsActive")
            End Get
            Set(ByVal value As Boolean)
                SetValue("ProjectIsActive", value)
            End Set
        End Property
    End Class

    Public Class ProjectDataAdapter
        Inherits DKDataAdapter
        Public Sub New()
            MyBase.New("Project", "ProjectID")
        End Sub
        Public Overloads Sub Fill(ByVal ds As DataSet, ByVal projectID As Integer)
            FillByKey(ds, projectID)
        End Sub
    End Class

    ''' <summary>A project in a data set of its own: Update inserts it when new, else writes its changes.</summary>
    Public Class Project
        Inherits ProjectRow
        Public Sub New()
            ' A new project lives alone in a fresh ProjectDataSet as one Added row. Its first
            ' Update inserts it and fills ProjectID; later Updates write its changes.
            MyBase.New(AddRow(New ProjectDataSet))
        End Sub
        Friend Sub New(ByVal row As DataRow)
            MyBase.New(row)
        End Sub
        Public Sub Update()
            ' Writes the whole data set. For a project loaded by ProjectCollection.Fill, that set
            ' holds every project of that load, so their pending changes are written too.
            Call New ProjectDataAdapter().Update(Row.Table.DataSet)
        End Sub
        Public Sub Delete()
            ' The row is marked deleted, and Update sends the DELETE by its original key at once.
            Row.Delete()
            Update()
        End Sub
    End Class

    Public Class ProjectCollection
        Inherits List(Of Project)
        Public Sub Fill()
            Dim ds As New ProjectDataSet
            Call New ProjectDataAdapter().Fill(ds)
            ' The list is cleared only after the query succeeds, so a failure keeps the earlier
            ' contents.
            Clear()
            For Each row As DataRow In ds.Tables(0).Rows
                Add(New Project(row))
            Next
        End Sub
        Public Function FindByProjectID(ByVal projectID As Integer) As Project
            ' Searches only what Fill loaded and returns Nothing when no project matches.
            Return Find(Function(o) o.ProjectID = projectID)
        End Function
    End Class
End Namespace
