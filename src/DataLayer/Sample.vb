Namespace Global.SampleTrackingSystemDK
    Public Class SampleDataSet
        Inherits DKDataSet
        Public Sub New()
            ' Names and types must match the Sample table, because Update writes every column
            ' except SampleID by these names. SampleID and SampleParentID are Int64, so their
            ' properties are Long.
            MyBase.New("Sample", "SampleID:Int64,SampleNo:String,SampleName:String,SampleParentID:Int64,SampleDate:DateTime,SampleLocation:String,SampleBarCode:String,ProjectID:Int32,UserID:Int32,SampleNotes:String,IsActive:Boolean")
        End Sub
        Public ReadOnly Property Sample(ByVal index As Integer) As SampleRow
            Get
                ' Each call makes a new wrapper over the same DataRow.
                Return New SampleRow(RowAt(index))
            End Get
        End Property
    End Class

    Public Class SampleRow
        Inherits DKRow
        Friend Sub New(ByVal row As DataRow)
            MyBase.New(row)
        End Sub
        ''' <summary>
        ''' Update fills this from SCOPE_IDENTITY after the insert; until then the column is null
        ''' and reads as 0.
        ''' </summary>
        Public Property SampleID() As Long
            Get
                Return GetValue("SampleID")
            End Get
            Set(ByVal value As Long)
                SetValue("SampleID", value)
            End Set
        End Property
        Public Property SampleNo() As String
            Get
                Return GetValue("SampleNo")
            End Get
            Set(ByVal value As String)
                SetValue("SampleNo", value)
            End Set
        End Property
        Public Property SampleName() As String
            Get
                Return GetValue("SampleName")
            End Get
            Set(ByVal value As String)
                SetValue("SampleName", value)
            End Set
        End Property
        Public Property SampleParentID() As Long
            Get
                ' A null parent reads as 0, the same as a parent ID of 0.
                Return GetValue("SampleParentID")
            End Get
            Set(ByVal value As Long)
                SetValue("SampleParentID", value)
            End Set
        End Property
        Public Property SampleDate() As Date
            Get
                ' A null date reads as the default Date.
                Return GetValue("SampleDate")
            End Get
            Set(ByVal value As Date)
                SetValue("SampleDate", value)
            End Set
        End Property
        Public Property SampleLocation() As String
            Get
                Return GetValue("SampleLocation")
            End Get
            Set(ByVal value As String)
                SetValue("SampleLocation", value)
            End Set
        End Property
        Public Property SampleBarCode() As String
            Get
                Return GetValue("SampleBarCode")
            End Get
            Set(ByVal value As String)
                SetValue("SampleBarCode", value)
            End Set
        End Property
        ''' <summary>
        ''' Only the project's ID is stored here; rows from vwSampleDataAdapter also carry the
        ''' project's name.
        ''' </summary>
        Public Property ProjectID() As Integer
            Get
                Return GetValue("ProjectID")
            End Get
            Set(ByVal value As Integer)
                SetValue("ProjectID", value)
            End Set
        End Property
        Public Property UserID() As Integer
            Get
                Return GetValue("UserID")
            End Get
            Set(ByVal value As Integer)
                SetValue("UserID", value)
            End Set
        End Property
        Public Property SampleNotes() As String
            Get
                Return GetValue("SampleNotes")
            End Get
            Set(ByVal value As String)
                SetValue("SampleNotes", value)
            End Set
        End Property
        ''' <summary>
        ''' The column is named IsActive, unlike ProjectIsActive and UserIsActive in the other
        ''' tables; Update uses the name as given.
        ''' </summary>
        Public Property IsActive() As Boolean
            Get
                Return GetValue("IsActive")
            End Get
            Set(ByVal value As Boolean)
                SetValue("IsActive", value)
            End Set
        End Property
    End Class

    Public Class SampleDataAdapter
        Inherits DKDataAdapter
        Public Sub New()
            MyBase.New("Sample", "SampleID")
        End Sub
        Public Overloads Sub Fill(ByVal ds As DataSet, ByVal sampleID As Long)
            ' Adds the matching row, if any, to the rows already in the data set's first table.
            FillByKey(ds, sampleID)
        End Sub
    End Class

    ''' <summary>A sample in a data set of its own: Update inserts it when new, else writes its changes.</summary>
    Public Class Sample
        Inherits SampleRow
        Public Sub New()
            ' A new sample is one Added row in its own SampleDataSet. Its first Update inserts it
            ' and stores the new SampleID.
            MyBase.New(AddRow(New SampleDataSet))
        End Sub
        Friend Sub New(ByVal row As DataRow)
            MyBase.New(row)
        End Sub
        Public Sub Update()
            ' Writes every pending change in the row's data set. For SampleCollection rows, that
            ' includes all samples of that Fill.
            Call New SampleDataAdapter().Update(Row.Table.DataSet)
        End Sub
        Public Sub Delete()
            ' Marks the row deleted and sends the DELETE at once by its original key.
            Row.Delete()
            Update()
        End Sub
    End Class

    Public Class SampleCollection
        Inherits List(Of Sample)
        Public Sub Fill()
            Dim ds As New SampleDataSet
            Call New SampleDataAdapter().Fill(ds)
            ' The list is cleared only after the query has succeeded.
            Clear()
            For Each row As DataRow In ds.Tables(0).Rows
                ' All these samples share the single SampleDataSet made above.
                Add(New Sample(row))
            Next
        End Sub
        Public Function FindBySampleID(ByVal sampleID As Long) As Sample
            ' Searches only the loaded samples and returns Nothing when none matches.
            Return Find(Function(o) o.SampleID = sampleID)
        End Function
    End Class
End Namespace
