' Stand-in for the Crystal Reports engine and viewer (CrystalDecisions). A report file is plain
' text of this stand-in's own, one entry a line:
'   title <report title>
'   text <name>=<text>             a text object
'   section <section> <name>=<text> an object inside a named section
'   group <column>                  rows are grouped by this column
'   field <column>=<heading>        a column printed for each row
' The viewer shows the title, the objects that are not suppressed and the rows, as text.
Namespace CrystalDecisions.CrystalReports.Engine
    Public Class ObjectFormat
        Public Property EnableSuppress As Boolean
    End Class

    Public Class ReportObject
        Public ReadOnly Property Name As String
        Public ReadOnly Property ObjectFormat As New ObjectFormat
        Friend Sub New(ByVal name As String)
            Me.Name = name
        End Sub
    End Class

    Public Class TextObject
        Inherits ReportObject
        Public Property Text As String
        Friend Sub New(ByVal name As String, ByVal text As String)
            MyBase.New(name)
            Me.Text = text
        End Sub
    End Class

    ''' <summary>Objects by name; a name the report does not hold throws.</summary>
    Public Class ReportObjects
        Inherits ObjectModel.KeyedCollection(Of String, ReportObject)
        Protected Overrides Function GetKeyForItem(ByVal item As ReportObject) As String
            Return item.Name
        End Function
    End Class

    Public Class Section
        Public ReadOnly Property Name As String
        Public ReadOnly Property ReportObjects As New ReportObjects
        Friend Sub New(ByVal name As String)
            Me.Name = name
        End Sub
    End Class

    Public Class Sections
        Inherits ObjectModel.KeyedCollection(Of String, Section)
        Protected Overrides Function GetKeyForItem(ByVal item As Section) As String
            Return item.Name
        End Function
    End Class

    Public Class ReportDefinition
        Public ReadOnly Property ReportObjects As New ReportObjects
        Public ReadOnly Property Sections As New Sections
    End Class

    Public Class ReportDocument
        Friend Title As String = ""
        Friend GroupBy As String
        Friend ReadOnly Fields As New List(Of KeyValuePair(Of String, String))
        Friend Data As DataTable
        Public ReadOnly Property ReportDefinition As New ReportDefinition

        ''' <summary>Reads the report file; a missing or unreadable file throws.</summary>
        Public Sub Load(ByVal fileName As String)
            For Each line In IO.File.ReadAllLines(fileName)
                line = line.Trim()
                If line = "" OrElse line.StartsWith("#") Then Continue For
                Dim word = line.Split(" "c)(0)
                Dim rest = line.Substring(word.Length).Trim()
                Select Case word
                    Case "title"
                        Title = rest
                    Case "text"
                        ReportDefinition.ReportObjects.Add(NewObject(rest))
                    Case "section"
                        Dim name = rest.Split(" "c)(0)
                        If Not ReportDefinition.Sections.Contains(name) Then ReportDefinition.Sections.Add(New Section(name))
                        ReportDefinition.Sections(name).ReportObjects.Add(NewObject(rest.Substring(name.Length).Trim()))
                    Case "group"
                        GroupBy = rest
                    Case "field"
                        Dim pair = NewObject(rest)
                        Fields.Add(New KeyValuePair(Of String, String)(pair.Name, pair.Text))
                    Case Else
                        Throw New IO.InvalidDataException("Not a report file: " & fileName)
                End Select
            Next
        End Sub

        Private Shared Function NewObject(ByVal entry As String) As TextObject
            Dim eq = entry.IndexOf("="c)
            If eq < 0 Then Return New TextObject(entry, "")
            Return New TextObject(entry.Substring(0, eq).Trim(), entry.Substring(eq + 1).Trim())
        End Function

        Public Sub SetDataSource(ByVal table As DataTable)
            Data = table
        End Sub

        ''' <summary>The report as text: title, objects not suppressed, then the rows under their headings.</summary>
        Friend Function Render() As String
            Dim sb As New Text.StringBuilder
            sb.AppendLine(Title).AppendLine()
            For Each obj In ReportDefinition.ReportObjects.OfType(Of TextObject)()
                If Not obj.ObjectFormat.EnableSuppress Then sb.AppendLine(obj.Text)
            Next
            sb.AppendLine()
            If Data Is Nothing Then Return sb.ToString()
            Dim rows = Data.Rows.Cast(Of DataRow)()
            Dim groups = If(GroupBy Is Nothing, {rows.ToList()}.ToList(), rows.GroupBy(Function(r) r(GroupBy).ToString()).Select(Function(g) g.ToList()).ToList())
            For Each group In groups
                If GroupBy IsNot Nothing AndAlso group.Count > 0 Then
                    For Each section In ReportDefinition.Sections
                        For Each obj In section.ReportObjects
                            If Not obj.ObjectFormat.EnableSuppress Then sb.AppendLine(group(0)(GroupBy).ToString())
                        Next
                    Next
                End If
                sb.AppendLine(String.Join(vbTab, Fields.Select(Function(f) f.Value)))
                For Each row In group
                    sb.AppendLine(String.Join(vbTab, Fields.Select(Function(f) FormatField(row(f.Key)))))
                Next
                sb.AppendLine()
            Next
            Return sb.ToString()
        End Function

        Private Shared Function FormatField(ByVal value As Object) As String
            If TypeOf value Is Date Then Return CDate(value).ToString("dd-MMM-yyyy")
            Return If(IsDBNull(value), "", value.ToString())
        End Function
    End Class
End Namespace

Namespace CrystalDecisions.Windows.Forms
    ''' <summary>Shows the report source as text.</summary>
    Public Class CrystalReportViewer
        Inherits UserControl
        Private ReadOnly m_text As New TextBox
        Public Property ActiveViewIndex As Integer
        ''' <summary>
        ''' SelectionFormula and ViewTimeSelectionFormula are only stored, since Render never reads
        ''' them, so every row of the data source is shown, unlike the Crystal viewer, where a
        ''' selection formula limits the records printed.
        ''' </summary>
        Public Property SelectionFormula As String
        Public Property ViewTimeSelectionFormula As String
        ''' <summary>
        ''' Setting ReportSource shows nothing by itself in this stub; the text appears only when
        ''' Refresh is called, unlike the Crystal viewer, which displays the report once its source
        ''' is set.
        ''' </summary>
        Public Property ReportSource As Object
        Public Sub New()
            m_text.Multiline = True
            m_text.ReadOnly = True
            m_text.ScrollBars = ScrollBars.Both
            m_text.WordWrap = False
            m_text.Font = New Font(FontFamily.GenericMonospace, 9)
            m_text.Dock = DockStyle.Fill
            Controls.Add(m_text)
        End Sub
        Public Overrides Sub Refresh()
            Dim report = TryCast(ReportSource, CrystalReports.Engine.ReportDocument)
            m_text.Text = If(report Is Nothing, "", report.Render().Replace(vbLf, vbCrLf).Replace(vbCr & vbCrLf, vbCrLf))
            MyBase.Refresh()
        End Sub
    End Class
End Namespace
