''' <summary>
''' Collects an optional sample date range for the location report and opens a report viewer with
''' it. Loading stores the report path in shared global state and starts with date filtering turned
''' off. The checkbox enables or disables both date pickers together. Run checks the range only when
''' filtering is on; otherwise it passes the widest possible date range. The viewer is shown unless
''' that check fails.
''' </summary>
Public Class frmReportLocation

    Private Sub frmReportLocation_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.uchkEnableDate.Checked = False
        ' The path goes into shared state rather than into the viewer's constructor, so it is set
        ' here, before Run can create the viewer.
        clsGlobal.g_strReportFileName = "\Reports\rptLocation.rpt"
    End Sub

    'Validate the user input on the the start and end dates
    Private Function ValidateInput() As Boolean

        Dim bReturn As Boolean = True
        Dim ts As New TimeSpan

        'Check that the start date is not greater than the end date
        ts = Me.udtpkSampleStartDate.Value.Subtract(Me.udtpkSampleEndDate.Value)

        ' The end date is subtracted from the start date, e.g. start 10:00 and end 09:00 give +1
        ' hour, which is rejected, while equal values give zero and pass.
        If (ts.TotalHours > 0) Then
            bReturn = False
            MsgBox("Start Date can not be greater than End Date!", MsgBoxStyle.Critical, "Invalid Date")
            ' On failure both pickers are reset to today, discarding the user's entries.
            Me.udtpkSampleStartDate.Value = Today()
            Me.udtpkSampleEndDate.Value = Today()
        End If

        Return bReturn
    End Function

    Private Sub ubtnClear_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ubtnClear.Click

        Me.udtpkSampleStartDate.Value = Today()
        Me.udtpkSampleEndDate.Value = Today()

        Me.udtpkSampleStartDate.Enabled = False
        Me.udtpkSampleEndDate.Enabled = False

        ' Unchecking raises CheckedChanged, which disables the pickers again as well.
        Me.uchkEnableDate.Checked = False

    End Sub

    Private Sub uchkEnableDate_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles uchkEnableDate.CheckedChanged
        If (Me.uchkEnableDate.Checked() = True) Then
            Me.udtpkSampleStartDate.Enabled = True
            Me.udtpkSampleEndDate.Enabled = True
        Else
            Me.udtpkSampleStartDate.Enabled = False
            Me.udtpkSampleEndDate.Enabled = False
        End If
    End Sub

    Private Sub ubtnRun_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ubtnRun.Click
        Dim bRunReport As Boolean = True
        Dim dialog As frmReportViewer = Nothing

        If (Me.uchkEnableDate.Checked) Then
            If (ValidateInput()) Then
                dialog = New frmReportViewer(Me.udtpkSampleStartDate.Value, Me.udtpkSampleEndDate.Value)
            Else
                bRunReport = False
            End If

        Else
            ' With filtering off, the full representable date range is passed instead of the
            ' pickers' values.
            dialog = New frmReportViewer(Date.MinValue, Date.MaxValue)
        End If

        ' The dialog is left as Nothing only when validation failed, and this flag skips Show in
        ' that case.
        If (bRunReport = True) Then
            dialog.Show()
        End If

    End Sub
End Class
