''' <summary>
''' Seeds a small data set, runs each report screen through the main window's menu or directly, and
''' checks the text shown by the newest report viewer. Every Run is expected to open another viewer,
''' so Shown always reads the last one opened. The location test also counts viewers to show that a
''' refused run opens none.
''' </summary>
Public Class ReportTests
    Private main As frmMain

    ''' <summary>
    ''' Projects are read in ProjectNo order, so ids(0) is P1 "Alpha" and ids(1) is P2 "Beta". S-2
    ''' belongs to Beta, sits at 09-02-03-04-05 and is dated ten days back. Its parent argument is
    ''' the SampleID of S-1, the only sample at that point.
    ''' </summary>
    Private Sub Seed()
        clsDatabaseFunctions.ProjectInsert("P1", "Alpha", True)
        clsDatabaseFunctions.ProjectInsert("P2", "Beta", True)
        Dim ids = Sql("SELECT ProjectID FROM Project ORDER BY ProjectNo").Rows
        clsDatabaseFunctions.SampleInsert("S-1", "Blood", New clsLocation("01", "02", "03", "04", "05"), ids(0)(0), -1, "B1", "N", Today, 1, True)
        clsDatabaseFunctions.SampleInsert("S-2", "Serum", New clsLocation("09", "02", "03", "04", "05"), ids(1)(0), CInt(Sql("SELECT SampleID FROM Sample").Rows(0)(0)), "B2", "N", Today.AddDays(-10), 1, True)
    End Sub

    ''' <summary>The text the newest report viewer shows.</summary>
    Private Function Shown() As String
        ' The predicate accepts any text box, so Find returns the first one it reaches inside the
        ' viewer.
        Dim viewer = Application.OpenForms.OfType(Of frmReportViewer).Last()
        Return Find(Of TextBox)(viewer.crystalRptVw, Function(t) True).Text
    End Function

    Private Function OpenMain() As frmMain
        main = New frmMain
        main.Show()
        ' The report items are taken from the last explorer group that has exactly three items.
        main.uxplerMenu.Groups.Cast(Of Infragistics.Win.UltraWinExplorerBar.UltraExplorerBarGroup).Last(Function(g) g.Items.Count = 3).Selected = True
        Return main
    End Function

    ''' <summary>One project, or all, in the viewer with its rows.</summary>
    Public Sub ProjectReport()
        Seed()
        ClickItem(OpenMain().uxplerMenu, "Project Report")
        Dim frm = Application.OpenForms.OfType(Of frmReportProject).Single()
        frm.cbxProject.Text = "Beta"
        frm.ubtnRun.PerformClick()
        Dim text = Shown()
        ' Beta holds only S-2, so S-1 must not appear.
        Check(text.Contains("S-2") AndAlso Not text.Contains("S-1"), "one project: " & text)
        frm.uchkSelectAll.Checked = True
        frm.ubtnRun.PerformClick()
        text = Shown()
        Check(text.Contains("S-1") AndAlso text.Contains("S-2") AndAlso text.Contains("Alpha"), "all projects: " & text)
        ' This handler is passed to Answer before the click that opens the project list. It
        ' selects the Alpha row and clicks Select.
        Answer(Sub(dialog)
                   Dim list = DirectCast(dialog, frmProject)
                   list.gridUserNav.ActiveRow = list.gridUserNav.Rows.Cast(Of Infragistics.Win.UltraWinGrid.UltraGridRow).First(Function(r) r.Cells("ProjectName").Value.ToString() = "Alpha")
                   list.SelectMnuItem.PerformClick()
               End Sub)
        frm.btnSearchProject.PerformClick()
        Equal("Alpha", frm.cbxProject.Text, "project picked from the list")
    End Sub

    ''' <summary>All dates, or a range; a start after the end is refused.</summary>
    Public Sub LocationReport()
        Seed()
        ClickItem(OpenMain().uxplerMenu, "Location Report")
        Dim frm = Application.OpenForms.OfType(Of frmReportLocation).Single()
        frm.ubtnRun.PerformClick()
        Dim text = Shown()
        Check(text.Contains("01-02-03-04-05") AndAlso text.Contains("09-02-03-04-05"), "all dates: " & text)
        frm.uchkEnableDate.Checked = True
        ' A range from yesterday to today keeps S-1, dated today, and drops S-2, dated ten days
        ' back.
        frm.udtpkSampleStartDate.Value = Today.AddDays(-1)
        frm.udtpkSampleEndDate.Value = Today
        frm.ubtnRun.PerformClick()
        text = Shown()
        Check(text.Contains("S-1") AndAlso Not text.Contains("S-2"), "range: " & text)
        ' The viewers are counted before a start date is set after the end date. A refused run
        ' must leave this count unchanged.
        Dim viewers = Application.OpenForms.OfType(Of frmReportViewer).Count()
        frm.udtpkSampleStartDate.Value = Today.AddDays(1)
        frm.ubtnRun.PerformClick()
        Equal(viewers, Application.OpenForms.OfType(Of frmReportViewer).Count(), "viewers after an invalid range")
    End Sub

    ''' <summary>Samples with their parent numbers.</summary>
    Public Sub TreeStructureReport()
        Seed()
        ClickItem(OpenMain().uxplerMenu, "Tree Structure Report")
        ' In the tree output, the S-2 line is expected to begin with its parent S-1, then a tab,
        ' then S-2.
        Dim line = Shown().Split({vbCrLf}, StringSplitOptions.None).First(Function(l) l.Contains("S-2"))
        Check(line.StartsWith("S-1" & vbTab & "S-2"), "child row: " & line)
    End Sub

    ''' <summary>A missing report file leaves an empty viewer and a line in Log_dd-MM-yy.txt in the program folder.</summary>
    Public Sub MissingReportFileIsLogged()
        ' The report file name points at a file that does not exist, and the viewer is opened
        ' directly rather than through the menu.
        g_strReportFileName = "\Reports\missing.rpt"
        Dim viewer As New frmReportViewer
        viewer.Show()
        Equal("", Find(Of TextBox)(viewer.crystalRptVw, Function(t) True).Text, "viewer text")
        ' The log name takes today's date as day-month-two-digit year, for example
        ' Log_05-03-24.txt.
        Dim log = IO.Path.Combine(Application.StartupPath, "Log_" & Format(Today, "dd-MM-yy") & ".txt")
        Check(IO.File.ReadAllLines(log).Any(Function(l) l.StartsWith("LoadReport") AndAlso l.Contains("missing.rpt")), "logged")
    End Sub
End Class
