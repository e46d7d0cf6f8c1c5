' Stand-in for the Infragistics NetAdvantage grid and combo (Infragistics.Win.UltraWinGrid),
' built on a WinForms DataGridView and ComboBox. Rows, cells and columns read the bound
' DataView, so the forms see the data whether or not the grid has been drawn yet.
Imports System.ComponentModel

Namespace Infragistics.Win.UltraWinGrid
    Public Enum AllowAddNew
        [Default]
        No
        Yes
    End Enum
    Public Enum AutoFitStyle
        None
        ResizeAllColumns
    End Enum
    Public Enum CellClickAction
        [Default]
        Edit
        RowSelect
        CellSelect
        EditAndSelectText
    End Enum
    Public Enum HeaderClickAction
        [Default]
        [Select]
        SortSingle
        SortMulti
    End Enum
    Public Enum RowSelectorHeaderStyle
        [Default]
        SeparateElement
    End Enum
    Public Enum ScrollBounds
        ScrollToLastItem
        ScrollToFill
    End Enum
    Public Enum ScrollStyle
        Deferred
        Immediate
    End Enum
    Public Enum ViewStyleBand
        Vertical
        Horizontal
        OutlookGroupBy
    End Enum
    Public Enum UltraGridAction
        FirstRowInGrid
        LastRowInGrid
        AboveRow
        BelowRow
    End Enum

    Public Class ColumnHeader
        Friend Column As UltraGridColumn
        Private m_caption As String
        Public Property Caption() As String
            Get
                Return m_caption
            End Get
            Set(ByVal value As String)
                m_caption = value
                Column.Apply()
            End Set
        End Property
    End Class

    Public Class UltraGridColumn
        Private m_hidden As Boolean
        Private m_width As Integer = 100
        Private m_format As String
        Friend ViewColumn As DataGridViewColumn
        Public ReadOnly Property Key As String
        Public ReadOnly Property Header As New ColumnHeader
        Friend Sub New(ByVal key As String)
            Me.Key = key
            Header.Column = Me
            Header.Caption = key
        End Sub
        Public Property Hidden() As Boolean
            Get
                Return m_hidden
            End Get
            Set(ByVal value As Boolean)
                m_hidden = value
                Apply()
            End Set
        End Property
        Public Property Width() As Integer
            Get
                Return m_width
            End Get
            Set(ByVal value As Integer)
                m_width = value
                Apply()
            End Set
        End Property
        Public Property Format() As String
            Get
                Return m_format
            End Get
            Set(ByVal value As String)
                m_format = value
                Apply()
            End Set
        End Property
        ''' <summary>Text of a cell value as the column shows it.</summary>
        Friend Function FormatValue(ByVal value As Object) As String
            If value Is Nothing OrElse IsDBNull(value) Then Return ""
            If m_format <> "" AndAlso TypeOf value Is IFormattable Then Return DirectCast(value, IFormattable).ToString(m_format, Nothing)
            Return value.ToString()
        End Function
        Friend Sub Apply()
            If ViewColumn Is Nothing Then Exit Sub
            ViewColumn.Visible = Not m_hidden
            ViewColumn.Width = m_width
            ViewColumn.HeaderText = Header.Caption
            ViewColumn.DefaultCellStyle.Format = m_format
        End Sub
    End Class

    Public Class ColumnsCollection
        Inherits ObjectModel.KeyedCollection(Of String, UltraGridColumn)
        Public Sub New()
            MyBase.New(StringComparer.OrdinalIgnoreCase)
        End Sub
        Protected Overrides Function GetKeyForItem(ByVal item As UltraGridColumn) As String
            Return item.Key
        End Function
    End Class

    Public Class UltraGridBand
        Public ReadOnly Property Columns As New ColumnsCollection
    End Class

    Public Class BandsCollection
        Inherits ObjectModel.Collection(Of UltraGridBand)
    End Class

    ''' <summary>
    ''' Of these settings only AllowUpdate is read, in DataBind; the appearances, borders, padding,
    ''' click actions, AllowAddNew, AllowDelete and row selectors change nothing here, unlike the
    ''' Infragistics grid, where each alters its look or behaviour.
    ''' </summary>
    Public Class UltraGridOverride
        Public Property ActiveCellAppearance As Appearance
        Public Property ActiveRowAppearance As Appearance
        Public Property CardAreaAppearance As Appearance
        Public Property CellAppearance As Appearance
        Public Property GroupByRowAppearance As Appearance
        Public Property HeaderAppearance As Appearance
        Public Property RowAppearance As Appearance
        Public Property TemplateAddRowAppearance As Appearance
        Public Property AllowAddNew As AllowAddNew
        Public Property AllowDelete As DefaultableBoolean
        Public Property AllowUpdate As DefaultableBoolean
        Public Property BorderStyleCell As UIElementBorderStyle
        Public Property BorderStyleRow As UIElementBorderStyle
        Public Property CellClickAction As CellClickAction
        Public Property CellPadding As Integer
        Public Property HeaderClickAction As HeaderClickAction
        Public Property HeaderStyle As HeaderStyle
        Public Property RowSelectorHeaderStyle As RowSelectorHeaderStyle
        Public Property RowSelectors As DefaultableBoolean
    End Class

    Public Class GroupByBox
        Public Property Appearance As Appearance
        Public Property BandLabelAppearance As Appearance
        Public Property PromptAppearance As Appearance
        Public Property BorderStyle As UIElementBorderStyle
    End Class

    Public Class UltraGridLayout
        Public ReadOnly Property Bands As New BandsCollection
        Public ReadOnly Property Override As New UltraGridOverride
        Public ReadOnly Property GroupByBox As New GroupByBox
        Public Property Appearance As Appearance
        ''' <summary>
        ''' AutoFitStyle and the other layout settings are stored only: columns keep their own Width
        ''' even under ResizeAllColumns, and OutlookGroupBy makes no group rows, unlike
        ''' Infragistics, which stretches columns to fill the grid and groups rows as set.
        ''' </summary>
        Public Property AutoFitStyle As AutoFitStyle
        Public Property BorderStyle As UIElementBorderStyle
        Public Property CaptionVisible As DefaultableBoolean
        Public Property MaxColScrollRegions As Integer
        Public Property MaxRowScrollRegions As Integer
        Public Property ScrollBounds As ScrollBounds
        Public Property ScrollStyle As ScrollStyle
        Public Property ViewStyleBand As ViewStyleBand

        ''' <summary>Makes band 0 hold one column for each column of the table.</summary>
        Friend Sub Build(ByVal table As DataTable)
            Bands.Clear()
            Dim band As New UltraGridBand
            For Each col As DataColumn In table.Columns
                band.Columns.Add(New UltraGridColumn(col.ColumnName))
            Next
            Bands.Add(band)
        End Sub
    End Class

    Public Class UltraGridCell
        Private ReadOnly m_row As UltraGridRow
        Private ReadOnly m_column As UltraGridColumn
        Friend Sub New(ByVal row As UltraGridRow, ByVal column As UltraGridColumn)
            m_row = row
            m_column = column
        End Sub
        ''' <summary>
        ''' Value has no setter in this stub, unlike the Infragistics cell, whose Value can be
        ''' assigned to change the bound data.
        ''' </summary>
        Public ReadOnly Property Value() As Object
            Get
                Return m_row.DataRow(m_column.Key)
            End Get
        End Property
        ''' <summary>
        ''' The mode argument is ignored and the column's formatted text is always returned, whereas
        ''' Infragistics uses the mask mode to decide whether literals and prompt characters are
        ''' included.
        ''' </summary>
        Public Function GetText(ByVal mode As UltraWinMaskedEdit.MaskMode) As String
            Return m_column.FormatValue(Value)
        End Function
    End Class

    Public Class CellsCollection
        Private ReadOnly m_row As UltraGridRow
        Friend Sub New(ByVal row As UltraGridRow)
            m_row = row
        End Sub
        Default Public ReadOnly Property Item(ByVal key As String) As UltraGridCell
            Get
                Return New UltraGridCell(m_row, m_row.Grid.Columns(key))
            End Get
        End Property
        Default Public ReadOnly Property Item(ByVal index As Integer) As UltraGridCell
            Get
                Return New UltraGridCell(m_row, m_row.Grid.Columns(index))
            End Get
        End Property
    End Class

    Public Class UltraGridRow
        Friend ReadOnly Grid As UltraGrid
        ''' <summary>
        ''' A row is only a position in the bound DataView, read anew on each access, so after a
        ''' re-sort or rebind the same object refers to whatever row now stands at that position,
        ''' unlike Infragistics, where a row object stays tied to its list item.
        ''' </summary>
        Public ReadOnly Property Index As Integer
        Friend Sub New(ByVal grid As UltraGrid, ByVal index As Integer)
            Me.Grid = grid
            Me.Index = index
        End Sub
        Friend ReadOnly Property DataRow As DataRowView
            Get
                Return Grid.View(Index)
            End Get
        End Property
        Public ReadOnly Property Cells As CellsCollection
            Get
                Return New CellsCollection(Me)
            End Get
        End Property
        Public Property Selected() As Boolean
            Get
                Return Grid.SelectedIndexes.Contains(Index)
            End Get
            Set(ByVal value As Boolean)
                Grid.SetSelected(Index, value)
            End Set
        End Property
    End Class

    Public Class RowEnumerator
        Implements IEnumerator
        Private ReadOnly m_rows As List(Of UltraGridRow)
        Private m_pos As Integer = -1
        Friend Sub New(ByVal rows As List(Of UltraGridRow))
            m_rows = rows
        End Sub
        Public ReadOnly Property Current As UltraGridRow
            Get
                Return m_rows(m_pos)
            End Get
        End Property
        Private ReadOnly Property CurrentObject As Object Implements IEnumerator.Current
            Get
                Return Current
            End Get
        End Property
        Public Function MoveNext() As Boolean Implements IEnumerator.MoveNext
            m_pos += 1
            Return m_pos < m_rows.Count
        End Function
        Public Sub Reset() Implements IEnumerator.Reset
            m_pos = -1
        End Sub
    End Class

    Public Class RowsCollection
        Implements IEnumerable
        Private ReadOnly m_rows As List(Of UltraGridRow)
        Friend Sub New(ByVal rows As List(Of UltraGridRow))
            m_rows = rows
        End Sub
        Public ReadOnly Property Count As Integer
            Get
                Return m_rows.Count
            End Get
        End Property
        Default Public ReadOnly Property Item(ByVal index As Integer) As UltraGridRow
            Get
                Return m_rows(index)
            End Get
        End Property
        Public Function GetEnumerator() As RowEnumerator
            Return New RowEnumerator(m_rows)
        End Function
        Private Function GetEnumeratorObject() As IEnumerator Implements IEnumerable.GetEnumerator
            Return GetEnumerator()
        End Function
    End Class

    Public Class SelectedRows
        Private ReadOnly m_grid As UltraGrid
        Friend Sub New(ByVal grid As UltraGrid)
            m_grid = grid
        End Sub
        Public ReadOnly Property Rows As RowsCollection
            Get
                Dim list As New List(Of UltraGridRow)
                For Each i In m_grid.SelectedIndexes.OrderBy(Function(x) x)
                    list.Add(New UltraGridRow(m_grid, i))
                Next
                Return New RowsCollection(list)
            End Get
        End Property
    End Class

    ''' <summary>
    ''' Carries no Layout property, unlike the Infragistics event arguments, which hand the handler
    ''' the grid's layout; handlers here have to use the grid's DisplayLayout.
    ''' </summary>
    Public Class InitializeLayoutEventArgs
        Inherits EventArgs
    End Class

    Public Class DoubleClickRowEventArgs
        Inherits EventArgs
        Public ReadOnly Property Row As UltraGridRow
        Friend Sub New(ByVal row As UltraGridRow)
            Me.Row = row
        End Sub
    End Class

    ''' <summary>Resolves a DataSet (first table, or the DataMember table), DataTable or DataView.</summary>
    Friend Module DataSourceHelper
        Friend Function ToView(ByVal source As Object, ByVal member As String) As DataView
            If TypeOf source Is DataView Then Return DirectCast(source, DataView)
            If TypeOf source Is DataTable Then Return DirectCast(source, DataTable).DefaultView
            Dim ds = TryCast(source, DataSet)
            If ds Is Nothing OrElse ds.Tables.Count = 0 Then Return Nothing
            If member <> "" AndAlso ds.Tables.Contains(member) Then Return ds.Tables(member).DefaultView
            Return ds.Tables(0).DefaultView
        End Function
    End Module

    Public Class UltraGrid
        Inherits UserControl
        Implements ISupportInitialize
        Private ReadOnly m_view As New DataGridView
        Private m_dataSource As Object
        Private m_dataMember As String = ""
        Private m_activeIndex As Integer = -1
        Private m_updating As Boolean
        Private m_userSelecting As Boolean
        Friend View As DataView
        Friend ReadOnly SelectedIndexes As New HashSet(Of Integer)
        Public ReadOnly Property DisplayLayout As New UltraGridLayout
        Public ReadOnly Property Selected As SelectedRows
        Public Event InitializeLayout As EventHandler(Of InitializeLayoutEventArgs)
        Public Event DoubleClickRow As EventHandler(Of DoubleClickRowEventArgs)
        Public Event AfterCellActivate As EventHandler
        Public Event AfterRowActivate As EventHandler

        Public Sub New()
            Selected = New SelectedRows(Me)
            m_view.Dock = DockStyle.Fill
            m_view.AutoGenerateColumns = False
            m_view.AllowUserToAddRows = False
            m_view.AllowUserToDeleteRows = False
            m_view.SelectionMode = DataGridViewSelectionMode.FullRowSelect
            m_view.MultiSelect = True
            m_view.ReadOnly = True
            Controls.Add(m_view)
            ' Rows are selected by the user's mouse and keys only, not by the view's own binding.
            AddHandler m_view.MouseDown, Sub(s, e) m_userSelecting = True
            AddHandler m_view.KeyDown, Sub(s, e)
                                           m_userSelecting = True
                                           OnKeyDown(e)
                                       End Sub
            AddHandler m_view.DoubleClick, Sub(s, e) OnDoubleClick(e)
            AddHandler m_view.CellDoubleClick, Sub(s, e)
                                                  If e.RowIndex >= 0 AndAlso e.RowIndex < Rows.Count Then RaiseEvent DoubleClickRow(Me, New DoubleClickRowEventArgs(Rows(e.RowIndex)))
                                              End Sub
            AddHandler m_view.CurrentCellChanged, Sub(s, e)
                                                      If m_updating OrElse m_view.CurrentCell Is Nothing Then Exit Sub
                                                      SetActive(m_view.CurrentCell.RowIndex, False)
                                                  End Sub
            AddHandler m_view.SelectionChanged, Sub(s, e)
                                                    If m_updating OrElse Not m_userSelecting OrElse View Is Nothing OrElse m_view.Rows.Count <> View.Count Then Exit Sub
                                                    SelectedIndexes.Clear()
                                                    For Each r As DataGridViewRow In m_view.SelectedRows
                                                        SelectedIndexes.Add(r.Index)
                                                    Next
                                                End Sub
            AddHandler m_view.DataBindingComplete, Sub(s, e) SyncView()
        End Sub

        Public Sub BeginInit() Implements ISupportInitialize.BeginInit
        End Sub
        Public Sub EndInit() Implements ISupportInitialize.EndInit
        End Sub

        Protected Overrides Sub OnContextMenuStripChanged(ByVal e As EventArgs)
            m_view.ContextMenuStrip = ContextMenuStrip
            MyBase.OnContextMenuStripChanged(e)
        End Sub

        Public Property DataSource() As Object
            Get
                Return m_dataSource
            End Get
            Set(ByVal value As Object)
                m_dataSource = value
                DataBind()
            End Set
        End Property

        Public Property DataMember() As String
            Get
                Return m_dataMember
            End Get
            Set(ByVal value As String)
                m_dataMember = value
                If m_dataSource IsNot Nothing Then DataBind()
            End Set
        End Property

        ''' <summary>Binds the data source: builds the columns, raises InitializeLayout and shows the rows.</summary>
        Public Sub DataBind()
            m_updating = True
            Try
                View = ToView(m_dataSource, m_dataMember)
                SelectedIndexes.Clear()
                m_activeIndex = -1
                m_view.DataSource = Nothing
                m_view.Columns.Clear()
                If View Is Nothing Then
                    DisplayLayout.Bands.Clear()
                    Exit Sub
                End If
                DisplayLayout.Build(View.Table)
                For Each col In DisplayLayout.Bands(0).Columns
                    Dim viewCol As DataGridViewColumn
                    If View.Table.Columns(col.Key).DataType Is GetType(Boolean) Then
                        viewCol = New DataGridViewCheckBoxColumn
                    Else
                        viewCol = New DataGridViewTextBoxColumn
                    End If
                    viewCol.Name = col.Key
                    viewCol.DataPropertyName = col.Key
                    ' Every column sorts when its header is clicked, whatever
                    ' Override.HeaderClickAction is set to, whereas in Infragistics that setting
                    ' decides whether a click sorts or selects.
                    viewCol.SortMode = DataGridViewColumnSortMode.Automatic
                    m_view.Columns.Add(viewCol)
                    col.ViewColumn = viewCol
                Next
                RaiseEvent InitializeLayout(Me, New InitializeLayoutEventArgs())
                For Each col In DisplayLayout.Bands(0).Columns
                    col.Apply()
                Next
                ' Only an explicit True makes the grid editable, so Default leaves it read-only,
                ' unlike Infragistics, where Default allows updates.
                m_view.ReadOnly = DisplayLayout.Override.AllowUpdate <> DefaultableBoolean.True
                m_view.DataSource = View
            Finally
                m_updating = False
            End Try
            SyncView()
        End Sub

        ''' <summary>Shows the grid's own selection and active row on the DataGridView. The active row goes
        ''' first, since the DataGridView selects the row of its current cell, and the selection is then set anew.</summary>
        Private Sub SyncView()
            If View Is Nothing OrElse m_view.Rows.Count <> View.Count Then Exit Sub
            Dim wasUpdating = m_updating
            m_updating = True
            Try
                If m_activeIndex >= 0 Then
                    Dim col = m_view.Columns.Cast(Of DataGridViewColumn).FirstOrDefault(Function(c) c.Visible)
                    If col IsNot Nothing Then m_view.CurrentCell = m_view.Rows(m_activeIndex).Cells(col.Index)
                End If
                m_view.ClearSelection()
                For Each i In SelectedIndexes
                    m_view.Rows(i).Selected = True
                Next
            Catch
            Finally
                m_updating = wasUpdating
            End Try
        End Sub

        Friend ReadOnly Property Columns As ColumnsCollection
            Get
                Return DisplayLayout.Bands(0).Columns
            End Get
        End Property

        Public ReadOnly Property Rows As RowsCollection
            Get
                Dim list As New List(Of UltraGridRow)
                If View IsNot Nothing Then
                    For i As Integer = 0 To View.Count - 1
                        list.Add(New UltraGridRow(Me, i))
                    Next
                End If
                Return New RowsCollection(list)
            End Get
        End Property

        Friend Sub SetSelected(ByVal index As Integer, ByVal value As Boolean)
            If value Then SelectedIndexes.Add(index) Else SelectedIndexes.Remove(index)
            SyncView()
        End Sub

        Private Sub SetActive(ByVal index As Integer, ByVal sync As Boolean)
            If View Is Nothing OrElse index >= View.Count Then index = -1
            Dim changed = index <> m_activeIndex
            m_activeIndex = index
            If sync Then SyncView()
            If changed AndAlso index >= 0 Then RaiseEvent AfterRowActivate(Me, EventArgs.Empty)
            If index >= 0 Then RaiseEvent AfterCellActivate(Me, EventArgs.Empty)
        End Sub

        Public Property ActiveRow() As UltraGridRow
            Get
                If View Is Nothing OrElse m_activeIndex < 0 OrElse m_activeIndex >= View.Count Then Return Nothing
                Return New UltraGridRow(Me, m_activeIndex)
            End Get
            Set(ByVal value As UltraGridRow)
                SetActive(If(value Is Nothing, -1, value.Index), True)
            End Set
        End Property

        Public ReadOnly Property ActiveCell As UltraGridCell
            Get
                Dim row = ActiveRow
                If row Is Nothing Then Return Nothing
                Dim key As String = Nothing
                If m_view.CurrentCell IsNot Nothing Then key = m_view.Columns(m_view.CurrentCell.ColumnIndex).Name
                If key Is Nothing Then key = Columns.FirstOrDefault(Function(c) Not c.Hidden)?.Key
                If key Is Nothing Then Return Nothing
                Return row.Cells(key)
            End Get
        End Property

        Public Sub PerformAction(ByVal action As UltraGridAction)
            If View Is Nothing OrElse View.Count = 0 Then Exit Sub
            Select Case action
                Case UltraGridAction.FirstRowInGrid
                    SetActive(0, True)
                Case UltraGridAction.LastRowInGrid
                    SetActive(View.Count - 1, True)
                Case UltraGridAction.AboveRow
                    SetActive(Math.Max(0, m_activeIndex - 1), True)
                Case UltraGridAction.BelowRow
                    SetActive(Math.Min(View.Count - 1, m_activeIndex + 1), True)
            End Select
        End Sub
    End Class

    ''' <summary>A drop-down list of a table's rows: Text shows DisplayMember, Value is ValueMember.</summary>
    Public Class UltraCombo
        Inherits ComboBox
        Implements ISupportInitialize
        Private m_dataSource As Object
        Private m_table As DataTable
        Private m_pendingValue As Object
        Private m_lastValue As Object
        Private m_appearance As Appearance
        ''' <summary>
        ''' The columns built into this layout are never shown: the drop-down lists only the
        ''' DisplayMember text, unlike the Infragistics combo, whose drop-down is a grid of the
        ''' bound columns.
        ''' </summary>
        Public ReadOnly Property DisplayLayout As New UltraGridLayout
        ''' <summary>
        ''' CharacterCasing and DisplayStyle are stored only; typed text keeps its case, unlike the
        ''' Infragistics combo, which converts it as CharacterCasing says.
        ''' </summary>
        Public Property CharacterCasing As CharacterCasing
        Public Property DisplayStyle As EmbeddableElementDisplayStyle
        Public Event ValueChanged As EventHandler

        Public Sub BeginInit() Implements ISupportInitialize.BeginInit
        End Sub
        Public Sub EndInit() Implements ISupportInitialize.EndInit
        End Sub

        Public Property Appearance() As Appearance
            Get
                If m_appearance Is Nothing Then Me.Appearance = New Appearance
                Return m_appearance
            End Get
            Set(ByVal value As Appearance)
                m_appearance = value
                value.Attach(Me)
            End Set
        End Property

        Public Shadows Property DataSource() As Object
            Get
                Return m_dataSource
            End Get
            Set(ByVal value As Object)
                ' Setting the source fills no list and builds no columns here; rows appear only
                ' after DataBind is called, unlike Infragistics, where assigning DataSource binds
                ' the combo.
                m_dataSource = value
            End Set
        End Property

        Public Sub DataBind()
            Dim view = ToView(m_dataSource, "")
            m_table = If(view Is Nothing, Nothing, view.Table)
            Items.Clear()
            If m_table Is Nothing Then Exit Sub
            DisplayLayout.Build(m_table)
            For Each row As DataRow In m_table.Rows
                Items.Add(DisplayText(row))
            Next
            If m_pendingValue IsNot Nothing Then Value = m_pendingValue
        End Sub

        Private Function DisplayText(ByVal row As DataRow) As String
            Return If(IsDBNull(row(DisplayMember)), "", row(DisplayMember).ToString())
        End Function

        ''' <summary>The ValueMember of the row whose display text is the combo's text; Nothing when none is.</summary>
        Public Property Value() As Object
            Get
                If m_table Is Nothing Then Return m_pendingValue
                If SelectedIndex >= 0 AndAlso SelectedIndex < m_table.Rows.Count AndAlso DisplayText(m_table.Rows(SelectedIndex)) = Text Then
                    Return m_table.Rows(SelectedIndex)(ValueMember)
                End If
                For Each row As DataRow In m_table.Rows
                    If String.Equals(DisplayText(row), Text, StringComparison.OrdinalIgnoreCase) Then Return row(ValueMember)
                Next
                Return Nothing
            End Get
            Set(ByVal value As Object)
                If m_table Is Nothing Then
                    m_pendingValue = value
                    Exit Property
                End If
                m_pendingValue = Nothing
                For i As Integer = 0 To m_table.Rows.Count - 1
                    If value IsNot Nothing AndAlso m_table.Rows(i)(ValueMember).ToString() = value.ToString() Then
                        SelectedIndex = i
                        Text = DisplayText(m_table.Rows(i))
                        Exit Property
                    End If
                Next
                SelectedIndex = -1
                Text = ""
            End Set
        End Property

        Private Sub CheckValueChanged()
            Dim v = Value
            If Not Object.Equals(v, m_lastValue) Then
                m_lastValue = v
                RaiseEvent ValueChanged(Me, EventArgs.Empty)
            End If
        End Sub
        Protected Overrides Sub OnTextChanged(ByVal e As EventArgs)
            MyBase.OnTextChanged(e)
            CheckValueChanged()
        End Sub
        Protected Overrides Sub OnSelectedIndexChanged(ByVal e As EventArgs)
            MyBase.OnSelectedIndexChanged(e)
            CheckValueChanged()
        End Sub
    End Class
End Namespace

Namespace Infragistics.Win.UltraWinGrid.ExcelExport
    ''' <summary>Writes a grid's visible columns, headed by their captions, and its rows into a worksheet.</summary>
    Public Class UltraGridExcelExporter
        Inherits Component
        Public Sub New(ByVal container As IContainer)
            container.Add(Me)
        End Sub
        Public Sub Export(ByVal grid As UltraGrid, ByVal sheet As Infragistics.Excel.Worksheet)
            Dim cols = grid.DisplayLayout.Bands(0).Columns.Where(Function(c) Not c.Hidden).ToList()
            Dim header = sheet.Sheet.CreateRow(0)
            For c As Integer = 0 To cols.Count - 1
                header.CreateCell(c).SetCellValue(cols(c).Header.Caption)
            Next
            For r As Integer = 0 To grid.Rows.Count - 1
                Dim xlsRow = sheet.Sheet.CreateRow(r + 1)
                For c As Integer = 0 To cols.Count - 1
                    Dim value = grid.Rows(r).Cells(cols(c).Key).Value
                    ' Only Integer, Long and Double values go into the sheet as numbers; Decimal,
                    ' Date, Boolean and all other values are written as the column's formatted
                    ' text, whereas the Infragistics exporter writes dates and decimals as typed
                    ' cell values.
                    If TypeOf value Is Integer OrElse TypeOf value Is Long OrElse TypeOf value Is Double Then
                        xlsRow.CreateCell(c).SetCellValue(CDbl(value))
                    Else
                        xlsRow.CreateCell(c).SetCellValue(cols(c).FormatValue(value))
                    End If
                Next
            Next
        End Sub
    End Class
End Namespace

Namespace Infragistics.Excel
    Public Class Worksheet
        Friend ReadOnly Sheet As NPOI.SS.UserModel.ISheet
        Friend Sub New(ByVal sheet As NPOI.SS.UserModel.ISheet)
            Me.Sheet = sheet
        End Sub
    End Class

    Public Class WorksheetCollection
        Private ReadOnly m_book As NPOI.HSSF.UserModel.HSSFWorkbook
        Friend Sub New(ByVal book As NPOI.HSSF.UserModel.HSSFWorkbook)
            m_book = book
        End Sub
        Public Function Add(ByVal name As String) As Worksheet
            Return New Worksheet(m_book.CreateSheet(name))
        End Function
        Default Public ReadOnly Property Item(ByVal name As String) As Worksheet
            Get
                Dim sheet = m_book.GetSheet(name)
                If sheet Is Nothing Then Throw New KeyNotFoundException("No worksheet named " & name)
                Return New Worksheet(sheet)
            End Get
        End Property
    End Class

    ''' <summary>An Excel 97-2003 (.xls) workbook, written with NPOI.</summary>
    Public Class Workbook
        Private ReadOnly m_book As New NPOI.HSSF.UserModel.HSSFWorkbook
        Public ReadOnly Property Worksheets As WorksheetCollection
        Public Sub New()
            Worksheets = New WorksheetCollection(m_book)
        End Sub
        Public Sub Save(ByVal fileName As String)
            Using fs As New IO.FileStream(fileName, IO.FileMode.Create, IO.FileAccess.Write)
                m_book.Write(fs)
            End Using
        End Sub
    End Class
End Namespace
