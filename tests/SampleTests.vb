Imports Infragistics.Win.UltraWinGrid

Public Class SampleTests
    ''' <summary>
    ''' The sample view each test opens through OpenSamples.
    ''' </summary>
    Private view As frmSampleView


    ''' <summary>
    ''' Inserts an active project and reads back its generated ProjectID by number, so callers can
    ''' attach samples without knowing the key in advance.
    ''' </summary>
    Private Function SeedProject(ByVal no As String, ByVal name As String) As Integer
        clsDatabaseFunctions.ProjectInsert(no, name, True)
        Return CInt(Sql("SELECT ProjectID FROM Project WHERE ProjectNo = @p0", no).Rows(0)(0))
    End Function

    ''' <summary>
    ''' Every seeded sample gets location 01-02-03-04-05, the note "note" and today's date, and a
    ''' parent of -1 means none. An empty barcode becomes "B" plus the number, so S-1 gets "BS-1".
    ''' Check fails the test when SampleInsert returns False, so a failed seed is not mistaken for a
    ''' later refusal.
    ''' </summary>
    Private Sub SeedSample(ByVal no As String, ByVal name As String, ByVal projectID As Integer, Optional ByVal parentID As Integer = -1, Optional ByVal barcode As String = "")
        Check(clsDatabaseFunctions.SampleInsert(no, name, New clsLocation("01", "02", "03", "04", "05"), projectID, parentID, If(barcode = "", "B" & no, barcode), "note", Today, 1, True), "seed sample " & no)
    End Sub

    ''' <summary>
    ''' Application.OpenForms keeps the order in which forms opened, so the last edit form is the
    ''' one opened most recently.
    ''' </summary>
    Private Function EditForm() As frmSampleEdit
        Return Application.OpenForms.OfType(Of frmSampleEdit).Last()
    End Function

    ''' <summary>Search by number, name and date range fills the grid; the bar reads "n of m".</summary>
    Public Sub SearchSamplesFillsGridAndNavigation()
        ' X-200 shares the name Blood but not the S-10 prefix, so it tells a number search apart
        ' from a name search.
        Dim p = SeedProject("P1", "Alpha")
        SeedSample("S-100", "Blood", p)
        SeedSample("S-101", "Serum", p)
        SeedSample("X-200", "Blood", p)
        view = OpenSamples()
        view.utxtSearchSampleNo.Text = "S-10"
        view.ubtnSearch.PerformClick()
        ' "S-10" must match S-100 and S-101 but not X-200.
        Equal(2, view.gridUserNav.Rows.Count, "rows for S-10")
        ' Moving to the final record of the two rows must set the bar to "2 of 2".
        view.ugridNav.btnGridFinalRecord.PerformClick()
        Equal("2 of 2", view.ugridNav.txtGridLocation.Text, "navigation text")
        ' The number filter is cleared so only name and date apply; lowercase "blood" must still
        ' match both Blood samples, S-100 and X-200.
        view.utxtSearchSampleNo.Text = ""
        view.utxtSearchSampleName.Text = "blood"
        view.uchkEnableDate.Checked = True
        view.udtpkSampleStartDate.Value = Today.AddDays(-1)
        view.udtpkSampleEndDate.Value = Today
        view.ubtnSearch.PerformClick()
        Equal(2, view.gridUserNav.Rows.Count, "rows named blood today")
        ' Every sample is dated today, so a range from tomorrow to three days ahead must return
        ' none.
        view.udtpkSampleStartDate.Value = Today.AddDays(1)
        view.udtpkSampleEndDate.Value = Today.AddDays(3)
        view.ubtnSearch.PerformClick()
        Equal(0, view.gridUserNav.Rows.Count, "rows in a later range")
    End Sub

    ''' <summary>A start date after the end date is refused.</summary>
    Public Sub SearchRefusesInvalidDateRange()
        view = OpenSamples()
        view.uchkEnableDate.Checked = True
        ' The end is two days before the start; joining all messages checks that this is the only
        ' message shown.
        view.udtpkSampleStartDate.Value = Today
        view.udtpkSampleEndDate.Value = Today.AddDays(-2)
        view.ubtnSearch.PerformClick()
        Equal("Invalid Date: Start Date can not be greater than End Date!", String.Join(";", Messages), "message")
    End Sub

    ''' <summary>A scanned barcode that is found is listed, and a typed search after it opens nothing; one not found opens a new sample with it.</summary>
    Public Sub ScanBarcode()
        ' barcode:= overrides the default "B" plus number, giving a known barcode to scan.
        SeedSample("S-1", "Blood", SeedProject("P1", "Alpha"), barcode:="BC-1")
        view = OpenSamples()
        view.utxtBarcode.Text = "BC-1"
        ' Enter in the barcode box runs the lookup; a known barcode lists its sample instead of
        ' opening an edit form.
        PressKey(view.utxtBarcode, Keys.Enter)
        Equal(1, view.gridUserNav.Rows.Count, "rows for a known barcode")
        ' A typed search with no hits, right after a scan, must not open a new-sample form the way
        ' an unknown barcode does.
        view.utxtSearchSampleNo.Text = "none"
        view.ubtnSearch.PerformClick()
        Equal(0, Application.OpenForms.OfType(Of frmSampleEdit).Count(), "sample entries after a typed search")
        view.utxtSearchSampleNo.Text = ""
        view.utxtBarcode.Text = "BC-NEW"
        ' An unknown barcode opens a new-sample form with that barcode filled in.
        PressKey(view.utxtBarcode, Keys.Enter)
        Equal("BC-NEW", EditForm().utxtSampleBarcode.Text, "barcode of the new sample")
    End Sub

    ''' <summary>Insert a sample: saved, listed, label data written, Print Label enabled.</summary>
    Public Sub AddSample()
        SeedProject("P1", "Alpha")
        view = OpenSamples()
        view.InsertMnuItm.PerformClick()
        Dim edit = EditForm()
        edit.utxtSampleNo.Text = "S-500"
        edit.utxtSampleName.Text = "Plasma"
        ' The five location boxes are joined in order with hyphens, so 01, 02, 03, 04, 05 are
        ' stored as "01-02-03-04-05", as checked below.
        edit.utxtSampleLocAA.Text = "01"
        edit.utxtSampleLocTN.Text = "02"
        edit.utxtSampleLocRN.Text = "03"
        edit.utxtSampleLocCN.Text = "04"
        edit.utxtSampleLocVN.Text = "05"
        edit.cbxProjectName.Text = "Alpha"
        edit.utxtSampleBarcode.Text = "BC-500"
        edit.utxtSampleNotes.Text = "frozen"
        edit.ubtnSave.PerformClick()
        Dim row = Sql("SELECT SampleName, SampleLocation, SampleBarCode FROM Sample WHERE SampleNo = 'S-500'")
        Equal(1, row.Rows.Count, "stored samples")
        Equal("01-02-03-04-05", row.Rows(0)("SampleLocation"), "location")
        ' The edit form's own grid must list the saved sample.
        Equal(1, edit.gridUserNav.Rows.Count, "listed")
        Check(edit.ubtnPrintLabel.Enabled, "Print Label enabled")
        Dim label = IO.File.ReadAllLines(clsGlobal.g_strLabelDataPath)
        Check(label(1).StartsWith("BC-500,S-500,Plasma,,"), "label data: " & label(1))
    End Sub

    ''' <summary>Required fields turn red; a duplicate number is refused.</summary>
    Public Sub AddSampleRules()
        SeedSample("S-1", "Blood", SeedProject("P1", "Alpha"))
        view = OpenSamples()
        view.InsertMnuItm.PerformClick()
        Dim edit = EditForm()
        ' Saving a blank form must mark at least the number and the project red.
        edit.ubtnSave.PerformClick()
        Equal(Color.Red, edit.utxtSampleNo.Appearance.BackColor, "empty number")
        Equal(Color.Red, edit.cbxProjectName.Appearance.BackColor, "no project")
        edit.utxtSampleNo.Text = "S-1"
        edit.utxtSampleName.Text = "Copy"
        ' Every location box gets 09 and every other field is filled, so the duplicate number S-1
        ' is the only reason left for a refusal.
        For Each box In {edit.utxtSampleLocAA, edit.utxtSampleLocTN, edit.utxtSampleLocRN, edit.utxtSampleLocCN, edit.utxtSampleLocVN}
            box.Text = "09"
        Next
        edit.cbxProjectName.Text = "Alpha"
        edit.utxtSampleBarcode.Text = "B"
        edit.utxtSampleNotes.Text = "N"
        edit.ubtnSave.PerformClick()
        ' Still only the seeded S-1.
        Equal(1, Sql("SELECT * FROM Sample").Rows.Count, "samples after a duplicate")
        Equal(Color.Red, edit.utxtSampleNo.Appearance.BackColor, "duplicate number")
    End Sub

    ''' <summary>Update on a row fills the fields; saving writes it; a number of another sample is refused.</summary>
    Public Sub EditSample()
        Dim p = SeedProject("P1", "Alpha")
        SeedSample("S-1", "Blood", p)
        SeedSample("S-2", "Serum", p)
        view = OpenSamples()
        view.ubtnSearch.PerformClick()
        view.gridUserNav.ActiveRow = view.gridUserNav.Rows(0)
        ' Enter on the active row opens it for editing; the second edit below uses the Update menu
        ' item instead.
        PressKey(view.gridUserNav, Keys.Enter)
        Dim edit = EditForm()
        Equal("S-1", edit.utxtSampleNo.Text, "number filled")
        Equal("Alpha", edit.cbxProjectName.Text, "project filled")
        edit.utxtSampleName.Text = "Whole blood"
        edit.ubtnSave.PerformClick()
        Equal("Whole blood", Sql("SELECT SampleName FROM Sample WHERE SampleNo = 'S-1'").Rows(0)(0), "updated name")
        view.gridUserNav.ActiveRow = view.gridUserNav.Rows(0)
        view.UpdateMnuItm.PerformClick()
        edit = EditForm()
        ' S-2 already belongs to another sample, so the save must leave a single S-2.
        edit.utxtSampleNo.Text = "S-2"
        edit.ubtnSave.PerformClick()
        Equal(1, Sql("SELECT * FROM Sample WHERE SampleNo = 'S-2'").Rows.Count, "number taken by another")
    End Sub

    ''' <summary>Delete asks first; a sample with children is refused.</summary>
    Public Sub DeleteSample()
        Dim p = SeedProject("P1", "Alpha")
        SeedSample("S-1", "Parent", p)
        ' S-2's parent is S-1, so S-1 has a child and must not be deletable.
        SeedSample("S-2", "Child", p, CInt(Sql("SELECT SampleID FROM Sample WHERE SampleNo = 'S-1'").Rows(0)(0)))
        view = OpenSamples()
        view.ubtnSearch.PerformClick()
        ' The checks below rely on the grid listing S-1 first and S-2 second.
        view.gridUserNav.ActiveRow = view.gridUserNav.Rows(0)
        Answer("No")
        view.DeleteMnuItem.PerformClick()
        Equal(2, Sql("SELECT * FROM Sample").Rows.Count, "kept after No")
        Answer("Yes")
        ' Yes confirms, yet S-1 is still kept because S-2 refers to it.
        view.DeleteMnuItem.PerformClick()
        Equal(2, Sql("SELECT * FROM Sample").Rows.Count, "a parent is kept")
        view.gridUserNav.ActiveRow = view.gridUserNav.Rows(1)
        Answer("Yes")
        ' The Delete key removes the row like the menu item, after the same confirmation.
        PressKey(view.gridUserNav, Keys.Delete)
        Equal(1, Sql("SELECT * FROM Sample").Rows.Count, "child deleted")
    End Sub

    ''' <summary>The parent search lists samples in Select mode; Select puts the number into the parent box, or with no row only closes.</summary>
    Public Sub PickParentSample()
        SeedSample("S-1", "Parent", SeedProject("P1", "Alpha"))
        view = OpenSamples()
        view.InsertMnuItm.PerformClick()
        Dim edit = EditForm()
        ' The first reply searches for a number that matches nothing and presses Select with no
        ' active row; the view must close without filling the parent box or showing any message.
        Answer(Sub(dialog)
                   Dim list = DirectCast(dialog, frmSampleView)
                   list.utxtSearchSampleNo.Text = "none"
                   list.ubtnSearch.PerformClick()
                   list.SelectMnuItem.PerformClick()
               End Sub)
        edit.ubtnSearchParent.PerformClick()
        ' Joining the box text with all messages gives an empty string only when both are empty.
        Equal("", edit.cbxSampleParentNo.Text & String.Join(";", Messages), "parent number and messages with no row")
        Answer(Sub(dialog)
                   Dim list = DirectCast(dialog, frmSampleView)
                   ' An unfiltered search lists S-1, the only sample, as row 0.
                   list.ubtnSearch.PerformClick()
                   list.gridUserNav.ActiveRow = list.gridUserNav.Rows(0)
                   list.SelectMnuItem.PerformClick()
               End Sub)
        edit.ubtnSearchParent.PerformClick()
        Equal("S-1", edit.cbxSampleParentNo.Text, "parent number")
    End Sub

    ''' <summary>The project search button opens the project list in Select mode and sets the project box.</summary>
    Public Sub PickProject()
        SeedProject("P1", "Alpha")
        view = OpenSamples()
        ' After an unfiltered search, the first row of the project list is Alpha, the only
        ' project.
        Answer(Sub(dialog)
                   Dim list = DirectCast(dialog, frmProject)
                   list.ubtnSearch.PerformClick()
                   list.gridUserNav.ActiveRow = list.gridUserNav.Rows(0)
                   list.SelectMnuItem.PerformClick()
               End Sub)
        view.btnSearchProject.PerformClick()
        Equal("Alpha", view.cbxSearchProjectName.Text, "project picked")
    End Sub

    ''' <summary>Export writes a real .xls with the grid's rows.</summary>
    Public Sub ExportSamplesToExcel()
        SeedSample("S-1", "Blood", SeedProject("P1", "Alpha"))
        view = OpenSamples()
        view.ubtnSearch.PerformClick()
        ' File.Delete does not throw for a missing file, and it clears any earlier export so that
        ' a stale file cannot pass the checks; Answer supplies this path to the save prompt.
        Dim file = IO.Path.GetFullPath("samples.xls")
        IO.File.Delete(file)
        Answer(file)
        ClickItem(view.uexplerRightMenu, "Export Excel")
        Using stream = IO.File.OpenRead(file)
            ' HSSFWorkbook reads the binary .xls format, so opening fails if the export wrote some
            ' other format.
            Dim sheet = New NPOI.HSSF.UserModel.HSSFWorkbook(stream).GetSheetAt(0)
            ' LastRowNum counts from 0, so 1 means rows 0 and 1, with the sample read from row 1.
            Equal(1, sheet.LastRowNum, "data rows")
            ' Any cell of row 1 may hold S-1, so the test does not fix the column order.
            Check(Enumerable.Range(0, sheet.GetRow(1).LastCellNum).Any(Function(i) sheet.GetRow(1).GetCell(i).ToString() = "S-1"), "sample number exported")
        End Using
    End Sub
End Class
