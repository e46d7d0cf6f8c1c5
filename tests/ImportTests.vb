Imports NPOI.HSSF.UserModel

Public Class ImportTests
    ''' <summary>An .xls file whose Sheet1 holds these rows, the first being the column names.</summary>
    Private Function Workbook(ByVal name As String, ByVal ParamArray rows As String()()) As String
        Dim book As New HSSFWorkbook
        Dim sheet = book.CreateSheet("Sheet1")
        For r As Integer = 0 To rows.Length - 1
            Dim row = sheet.CreateRow(r)
            For c As Integer = 0 To rows(r).Length - 1
                ' Every cell is a string cell, so numbers, dates and flags reach the import as
                ' text.
                row.CreateCell(c).SetCellValue(rows(r)(c))
            Next
        Next
        ' Resolved against the current directory; File.Create replaces an earlier file of the same
        ' name.
        Dim file = IO.Path.GetFullPath(name)
        Using stream = IO.File.Create(file)
            book.Write(stream)
        End Using
        Return file
    End Function

    ''' <summary>Imports from Excel opened from a shown main window.</summary>
    Private Function OpenImport() As frmImport
        Dim main As New frmMain
        main.Show()
        main.uxplerMenu.Groups.Cast(Of Infragistics.Win.UltraWinExplorerBar.UltraExplorerBarGroup).Last().Selected = True
        ClickItem(main.uxplerMenu, "Imports from Excel")
        Return Application.OpenForms.OfType(Of frmImport).Single()
    End Function

    ''' <summary>Users, projects and samples are previewed, confirmed and stored.</summary>
    Public Sub ImportFromExcel()
        Dim frm = OpenImport()

        frm.chkUser.Checked = True
        ' The answer is queued before the click because the file dialog is modal and the click
        ' only returns once DialogTimer_Tick has answered it.
        Answer(Workbook("users.xls", {"User No", "User Name", "Password", "IsActive"}, {"20", "Ann", "a", "True"}, {"21", "Bob", "b", "False"}))
        frm.ubtnBrowseUsers.PerformClick()
        ' The header row names the columns, so two data rows give two preview rows.
        Equal(2, frm.gridImportUsers.Rows.Count, "users previewed")
        ' Queued for the confirmation message box the import then shows.
        Answer("Yes")
        ClickItem(frm.uexplerRightMenu, "Import Users")
        ' The sheet's text False must be stored as a False flag.
        Equal(False, Sql("SELECT UserIsActive FROM [User] WHERE UserName = 'Bob'").Rows(0)(0), "Bob imported inactive")

        frm.chkProject.Checked = True
        Answer(Workbook("projects.xls", {"Project No", "Project Name", "Project Date", "IsActive"}, {"P1", "Alpha", "2026-01-02", "True"}, {"P2", "Beta", "2026-02-03", "True"}))
        frm.ubtnBrowseProjects.PerformClick()
        Answer("Yes")
        ClickItem(frm.uexplerRightMenu, "Import Projects")
        ' Counting all rows holds only if Project was empty before this import.
        Equal(2, Sql("SELECT * FROM Project").Rows.Count, "projects imported")

        frm.chkSample.Checked = True
        Answer(Workbook("samples.xls", {"Sample No", "Sample Name", "Location", "Project Name", "User Name", "Parent No", "Barcode", "Notes", "Date", "Sample IsActive"},
                        {"S-1", "Blood", "01-02-03-04-05", "Alpha", "Ann", "", "B1", "n", "2026-03-04", "True"},
                        {"S-2", "Serum", "01-02-03-04-06", "Beta", "Ann", "S-1", "B2", "n", "2026-03-05", "True"}))
        frm.ubtnBrowseSamples.PerformClick()
        Answer("Yes")
        ClickItem(frm.uexplerRightMenu, "Import Samples")
        ' The inner join keeps only samples with a parent, so S-2, whose parent number is S-1, is
        ' the one row.
        Dim child = Sql("SELECT Sample.SampleDate, Parent.SampleNo FROM Sample INNER JOIN Sample AS Parent ON Sample.SampleParentID = Parent.SampleID")
        Equal(1, child.Rows.Count, "sample with its parent")
        Equal("S-1", child.Rows(0)(1), "parent")
        ' The Date text of S-2 must come back as a date at midnight.
        Equal(New Date(2026, 3, 5), child.Rows(0)(0), "date")
    End Sub

    ''' <summary>A sample row that fails makes the import report an error; the good row is still stored.</summary>
    Public Sub FailedSampleRowIsReported()
        ' Only Alpha exists, so S-1 with project Unknown fails while S-2 is stored.
        clsDatabaseFunctions.ProjectInsert("P1", "Alpha", True)
        Dim frm = OpenImport()
        frm.chkSample.Checked = True
        Answer(Workbook("samples.xls", {"Sample No", "Sample Name", "Location", "Project Name", "User Name", "Parent No", "Barcode", "Notes", "Date", "Sample IsActive"},
                        {"S-1", "Blood", "01-02-03-04-05", "Unknown", "Administrator", "", "B1", "n", "2026-03-04", "True"},
                        {"S-2", "Serum", "01-02-03-04-06", "Alpha", "Administrator", "", "B2", "n", "2026-03-05", "True"}))
        frm.ubtnBrowseSamples.PerformClick()
        Answer("Yes")
        ClickItem(frm.uexplerRightMenu, "Import Samples")
        Equal("Error Importing Samples", frm.ulblResult.Text, "result")
        ' Single throws unless exactly one sample was stored.
        Equal("S-2", Sql("SELECT SampleNo FROM Sample").Rows.Cast(Of DataRow).Single()(0), "stored sample")
    End Sub

    ''' <summary>A file that is not a workbook leaves the preview empty and a line in the log.</summary>
    Public Sub NotAWorkbookIsLogged()
        ' Plain text under an .xls name, so reading it as a workbook fails.
        IO.File.WriteAllText("notes.xls", "plain text")
        Dim frm = OpenImport()
        frm.chkSample.Checked = True
        ' A full path, so the file dialog finds the file whatever folder it shows.
        Answer(IO.Path.GetFullPath("notes.xls"))
        frm.ubtnBrowseSamples.PerformClick()
        Equal(0, frm.gridImportSamples.Rows.Count, "rows previewed")
        ' The log is per day, named with today's date as day, month and two-digit year.
        Dim log = IO.Path.Combine(Application.StartupPath, "Log_" & Format(Today, "dd-MM-yy") & ".txt")
        ' Only checks that ReadFromExcel appears anywhere in the day's log, which can still hold
        ' lines from earlier runs.
        Check(IO.File.ReadAllText(log).Contains("ReadFromExcel"), "logged")
    End Sub
End Class
