Namespace Global.SampleTrackingSystemDK
    Public Class UserDataSet
        Inherits DKDataSet
        Public Sub New()
            ' Names and types must match the User table, because Update writes every column except
            ' UserID by these names.
            MyBase.New("User", "UserID:Int32,UserNo:String,UserName:String,UserPassword:String,UserIsActive:Boolean")
        End Sub
        Public ReadOnly Property User(ByVal index As Integer) As UserRow
            Get
                Return New UserRow(RowAt(index))
            End Get
        End Property
    End Class

    Public Class UserRow
        Inherits DKRow
        Friend Sub New(ByVal row As DataRow)
            MyBase.New(row)
        End Sub
        Public Property UserID() As Integer
            Get
                ' Reads 0 until a new user has been inserted, because the column stays null until
                ' Update fills it.
                Return GetValue("UserID")
            End Get
            Set(ByVal value As Integer)
                SetValue("UserID", value)
            End Set
        End Property
        Public Property UserNo() As String
            Get
                Return GetValue("UserNo")
            End Get
            Set(ByVal value As String)
                SetValue("UserNo", value)
            End Set
        End Property
        Public Property UserName() As String
            Get
                Return GetValue("UserName")
            End Get
            Set(ByVal value As String)
                SetValue("UserName", value)
            End Set
        End Property
        Public Property UserPassword() As String
            Get
                ' This is the same UserPassword column that frmLogIn compares with the typed text.
                Return GetValue("UserPassword")
            End Get
            Set(ByVal value As String)
                SetValue("UserPassword", value)
            End Set
        End Property
        Public Property UserIsActive() As Boolean
            Get
                ' A null state reads as False.
                Return GetValue("UserIsActive")
            End Get
            Set(ByVal value As Boolean)
                SetValue("UserIsActive", value)
            End Set
        End Property
    End Class

    Public Class UserDataAdapter
        Inherits DKDataAdapter
        Public Sub New()
            ' The table is User and the key is UserID; DKDataAdapter brackets the table name in
            ' its SQL.
            MyBase.New("User", "UserID")
        End Sub
        Public Overloads Sub Fill(ByVal ds As DataSet, ByVal userID As Integer)
            FillByKey(ds, userID)
        End Sub
    End Class

    ''' <summary>A user in a data set of its own: Update inserts it when new, else writes its changes.</summary>
    Public Class User
        Inherits UserRow
        Public Sub New()
            ' A new user is one Added row in its own UserDataSet, and its first Update inserts it.
            MyBase.New(AddRow(New UserDataSet))
        End Sub
        Friend Sub New(ByVal row As DataRow)
            MyBase.New(row)
        End Sub
        Public Sub Update()
            ' Writes all pending changes of the row's data set. For users from UserCollection,
            ' those are the changes of every user of that Fill.
            Call New UserDataAdapter().Update(Row.Table.DataSet)
        End Sub
        Public Sub Delete()
            ' Marks the row deleted and sends the DELETE at once by its original UserID.
            Row.Delete()
            Update()
        End Sub
    End Class

    Public Class UserCollection
        Inherits List(Of User)
        Public Sub Fill()
            Dim ds As New UserDataSet
            Call New UserDataAdapter().Fill(ds)
            ' The list is cleared only after the query succeeds.
            Clear()
            For Each row As DataRow In ds.Tables(0).Rows
                Add(New User(row))
            Next
        End Sub
        Public Function FindByUserID(ByVal userID As Integer) As User
            ' Searches only what Fill loaded and returns Nothing when no user matches.
            Return Find(Function(o) o.UserID = userID)
        End Function
    End Class
End Namespace
