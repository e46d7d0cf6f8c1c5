' A navigation bar for an attached UltraGrid: four buttons move the active row to the first,
' previous, next or last row, and a text box shows the position as "n of m". Setting MyGrid,
' directly or through the constructor, and every button click call InitNavBox. InitNavBox makes a
' row active if none is, enables or disables the buttons for the row's position, and updates the
' text.
Imports Infragistics.Win.UltraWinGrid
Public Class ucGridNavigation
    Dim grid As Infragistics.Win.UltraWinGrid.UltraGrid
    Public Property MyGrid() As UltraGrid
        Get
            MyGrid = grid
        End Get
        Set(ByVal Value As UltraGrid)
            grid = Value
            If IsNothing(grid) = False Then
                InitNavBox()
            End If
        End Set
    End Property

    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

        'Add any initialization after the InitializeComponent() call.
    End Sub
    Public Sub New(ByRef grid As Infragistics.Win.UltraWinGrid.UltraGrid)
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

        'Add any initialization after the InitializeComponent() call.
        Me.MyGrid = grid
    End Sub

    Private Sub btnGridStart_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnGridStart.Click
        Try
            ' With a single row there is nowhere to move, so no action runs. Any exception, for
            ' example before a grid is attached, is swallowed.
            If grid.Rows.Count > 1 Then
                grid.PerformAction(UltraGridAction.FirstRowInGrid)
                InitNavBox()
            End If
        Catch ex As Exception

        End Try

    End Sub

    Private Sub btnGridPrevious_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnGridPrevious.Click
        Try
            If grid.Rows.Count > 1 Then
                grid.PerformAction(UltraGridAction.AboveRow)
                InitNavBox()
            End If
        Catch ex As Exception

        End Try

    End Sub

    Private Sub btnGridNext_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnGridNext.Click
        Try
            If grid.Rows.Count > 1 Then
                grid.PerformAction(UltraGridAction.BelowRow)
                InitNavBox()
            End If
        Catch ex As Exception

        End Try

    End Sub

    Private Sub btnGridFinalRecord_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnGridFinalRecord.Click
        Try
            If grid.Rows.Count > 1 Then
                grid.PerformAction(UltraGridAction.LastRowInGrid)
                InitNavBox()
            End If
        Catch ex As Exception

        End Try

    End Sub

    ''' <summary>
    ''' Example: with 5 rows and the active row at index 4, Next and Last are disabled and the text
    ''' reads "5 of 5". With one row, all four buttons are disabled.
    ''' </summary>
    Private Sub InitNavBox()
        btnGridPrevious.Enabled = True
        btnGridNext.Enabled = True
        btnGridStart.Enabled = True
        btnGridFinalRecord.Enabled = True
        If IsNothing(grid) = False And IsNothing(grid.ActiveRow) Then
            If grid.Rows.Count > 0 Then
                ' Making the first row active gives the position text and button states a row to
                ' refer to.
                grid.ActiveRow = grid.Rows(0)
            End If
        End If
        If IsNothing(grid.ActiveRow) = False Then
            If grid.ActiveRow.Index = 0 Then
                btnGridPrevious.Enabled = False
                btnGridStart.Enabled = False
            End If
            If grid.ActiveRow.Index + 1 >= grid.Rows.Count Then
                btnGridNext.Enabled = False
                btnGridFinalRecord.Enabled = False
            End If
            txtGridLocation.Text = grid.ActiveRow.Index + 1 & " of " & grid.Rows.Count()
        End If
    End Sub
End Class
