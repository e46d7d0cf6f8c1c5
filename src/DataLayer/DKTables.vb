Namespace Global.SampleTrackingSystemDK
    ''' <summary>A data set whose first table mirrors one database table, columns given as Name:Type.</summary>
    Public MustInherit Class DKDataSet
        Inherits DataSet
        ''' <summary>
        ''' Each comma-separated spec is Name:Type, with Type the name of a System type:
        ''' "ProjectID:Int32" makes an Int32 column named ProjectID, and "ProjectNo" alone makes a
        ''' String column.
        ''' </summary>
        Protected Sub New(ByVal tableName As String, ByVal columns As String)
            Dim table = Tables.Add(tableName)
            For Each spec In columns.Split(","c)
                Dim part = spec.Split(":"c)
                table.Columns.Add(part(0), Type.GetType("System." & If(part.Length > 1, part(1), "String")))
            Next
        End Sub
        Protected Function RowAt(ByVal index As Integer) As DataRow
            Return Tables(0).Rows(index)
        End Function
    End Class

    ''' <summary>Reads one database table into a DKDataSet and writes its changed rows back.</summary>
    Public MustInherit Class DKDataAdapter
        ''' <summary>
        ''' The table and key names are pasted into the SQL text, the table in brackets and the key
        ''' bare.
        ''' </summary>
        Private ReadOnly m_strTable As String
        Private ReadOnly m_strKey As String
        Protected Sub New(ByVal table As String, ByVal key As String)
            m_strTable = table
            m_strKey = key
        End Sub
        Public Sub Fill(ByVal ds As DataSet)
            ' Loads every row of the table into the data set's first table.
            DKConnection.Fill(ds, "SELECT * FROM [" & m_strTable & "]")
        End Sub
        Protected Sub FillByKey(ByVal ds As DataSet, ByVal id As Object)
            DKConnection.Fill(ds, "SELECT * FROM [" & m_strTable & "] WHERE " & m_strKey & " = @ID", "@ID", id)
        End Sub

        ''' <summary>Inserts the added rows, updates the modified and deletes the deleted ones.</summary>
        Public Sub Update(ByVal ds As DataSet)
            Dim table = ds.Tables(0)
            For Each row As DataRow In table.Rows.Cast(Of DataRow).ToList()
                ' Every column except the key, compared without regard to case, is written. The
                ' key is therefore never inserted or set, and the database assigns it.
                Dim cols = table.Columns.Cast(Of DataColumn).Select(Function(c) c.ColumnName).Where(Function(c) Not c.Equals(m_strKey, StringComparison.OrdinalIgnoreCase)).ToList()
                Dim params As New List(Of Object)
                For Each c In cols
                    ' A deleted row's current values can't be read, so its parameters are skipped;
                    ' its DELETE needs only the key.
                    If row.RowState <> DataRowState.Deleted Then params.AddRange({"@" & c, row(c)})
                Next
                Select Case row.RowState
                    Case DataRowState.Added
                        ' The batch ends with SELECT SCOPE_IDENTITY(), whose value ExecuteScalar
                        ' returns. That value is stored in the key column, so a new row gets the
                        ' ID the database gave it, say 42.
                        row(m_strKey) = DKConnection.Execute("INSERT INTO [" & m_strTable & "] (" & String.Join(", ", cols) & ") VALUES (" &
                            String.Join(", ", cols.Select(Function(c) "@" & c)) & "); SELECT SCOPE_IDENTITY()", params.ToArray())
                    Case DataRowState.Modified
                        params.AddRange({"@ID", row(m_strKey)})
                        DKConnection.Execute("UPDATE [" & m_strTable & "] SET " & String.Join(", ", cols.Select(Function(c) c & " = @" & c)) &
                            " WHERE " & m_strKey & " = @ID", params.ToArray())
                    Case DataRowState.Deleted
                        ' The original version is read because a deleted row has no current one.
                        DKConnection.Execute("DELETE FROM [" & m_strTable & "] WHERE " & m_strKey & " = @ID", "@ID", row(m_strKey, DataRowVersion.Original))
                End Select
            Next
            ' Marks every row unchanged and drops the deleted ones, so the next Update sends
            ' nothing for them. When a statement throws, this step is skipped and the rows keep
            ' their states.
            table.AcceptChanges()
        End Sub
    End Class

    ''' <summary>One row of a DKDataSet, its columns as properties; DBNull reads as Nothing.</summary>
    Public MustInherit Class DKRow
        Friend ReadOnly Row As DataRow
        Protected Sub New(ByVal row As DataRow)
            Me.Row = row
        End Sub
        ''' <summary>
        ''' DBNull reads as Nothing, which the typed properties turn into 0, False or the default
        ''' Date.
        ''' </summary>
        Protected Function GetValue(ByVal column As String) As Object
            Return If(IsDBNull(Row(column)), Nothing, Row(column))
        End Function
        ''' <summary>
        ''' The new row is in the Added state, so the next Update inserts it.
        ''' </summary>
        Protected Shared Function AddRow(ByVal ds As DataSet) As DataRow
            Dim row = ds.Tables(0).NewRow()
            ds.Tables(0).Rows.Add(row)
            Return row
        End Function
        Protected Sub SetValue(ByVal column As String, ByVal value As Object)
            ' Nothing is stored as DBNull. Value-typed properties always pass a value, so only
            ' String properties can write a null.
            Row(column) = If(value, DBNull.Value)
        End Sub
    End Class

End Namespace
