''' <summary>
''' Drives label printing end to end: Seed points the program at a BarTender.exe in the startup
''' folder, saves Vial.btw as the one label format and stores three samples, then each test clicks
''' through the forms, queuing an answer for every modal dialog before the click that opens it.
''' Printed polls printer-output.txt, waiting for the label program to write the expected labels
''' there. ChooseFirstFormat answers the format dialog by picking the first listed format.
''' </summary>
Public Class LabelTests
    ''' <summary>
    ''' Seed deletes this file, so it holds only the current test's labels.
    ''' </summary>
    Private ReadOnly Output As String = IO.Path.Combine(Application.StartupPath, "printer-output.txt")
    Private ReadOnly Format As String = IO.Path.Combine(Application.StartupPath, "Vial.btw")

    ''' <summary>The printed labels, once the label program has written them.</summary>
    Private Function Printed(ByVal labels As Integer) As String
        For i As Integer = 1 To 100
            ' Waits for at least 31 empty pieces per label when the text is split on '-', 62 for
            ' two labels; empty pieces come from adjacent dashes or a dash at either end.
            If IO.File.Exists(Output) AndAlso IO.File.ReadAllText(Output).Split("-"c).Count(Function(p) p = "") >= labels * 31 Then Exit For
            Threading.Thread.Sleep(100)
        Next
        ' After about ten seconds (100 tries, 100 ms apart) it returns whatever is there, or an
        ' empty text when no file appeared.
        Return If(IO.File.Exists(Output), IO.File.ReadAllText(Output), "")
    End Function

    Private Sub ChooseFirstFormat(ByVal dialog As Form)
        Dim frm = DirectCast(dialog, frmLabelFormat)
        frm.lstBxLabelFormat.SelectedIndex = 0
        frm.ubtnSelect.PerformClick()
    End Sub

    Private Sub Seed()
        IO.File.Delete(Output)
        g_strBarTenderPath = IO.Path.Combine(Application.StartupPath, "BarTender.exe")
        clsAppconfigSettings.WriteSetting("LabelFormatList", Format)
        clsDatabaseFunctions.ProjectInsert("P1", "Alpha", True)
        Dim id = CInt(Sql("SELECT ProjectID FROM Project").Rows(0)(0))
        For Each no In {"S-1", "S-2", "S-3"}
            ' Names hold a comma, such as Name, S-3, which the printed label must keep whole.
            clsDatabaseFunctions.SampleInsert(no, "Name, " & no, New clsLocation("01", "02", "03", "04", "05"), id, -1, "BC" & no, "n", Today, 1, True)
        Next
    End Sub

    ''' <summary>Jobs 23 and 22: the label program's path and the format list are saved in the settings and loaded at start.</summary>
    Public Sub ChooseLabelProgramAndFormats()
        Dim main As New frmMain
        main.Show()
        Dim program = IO.Path.Combine(Application.StartupPath, "BarTender.exe")
        Answer(program)
        main.SelectLabelSoftwareMnuItem.PerformClick()
        Equal(program, clsAppconfigSettings.ReadSetting("BarTenderPath"), "saved path")
        Answer(Sub(dialog)
                   Dim frm = DirectCast(dialog, frmLabelFormat)
                   ' Queued only now, so this path goes to the file dialog that Add opens rather
                   ' than to the format dialog being answered.
                   Answer(Format)
                   ' The file dialog opens once this answer has returned.
                   frm.BeginInvoke(Sub()
                                       frm.ubtnAdd.PerformClick()
                                       frm.ubtnExit.PerformClick()
                                   End Sub)
               End Sub)
        main.LabelConfigMnuItem.PerformClick()
        Equal(Format, clsAppconfigSettings.ReadSetting("LabelFormatList"), "saved formats")
        ' Emptied so the next main window can only get the format from the saved setting.
        g_objFormatArr.Clear()
        Call New frmMain().Show()
        Equal("Vial.btw", CType(g_objFormatArr(0), clsLabelFormat).Name, "loaded at start")
        Answer(Sub(dialog)
                   Dim frm = DirectCast(dialog, frmLabelFormat)
                   frm.lstBxLabelFormat.SelectedIndex = 0
                   frm.ubtnRemove.PerformClick()
                   frm.ubtnExit.PerformClick()
               End Sub)
        main.LabelConfigMnuItem.PerformClick()
        ' Removing the only format removes the setting altogether.
        Check(clsAppconfigSettings.ReadSetting("LabelFormatList") Is Nothing, "removed")
    End Sub

    ''' <summary>A saved sample's Print Label prints its label with the chosen format.</summary>
    Public Sub PrintLabelOfSavedSample()
        Seed()
        Dim view = OpenSamples()
        view.InsertMnuItm.PerformClick()
        Dim edit = Application.OpenForms.OfType(Of frmSampleEdit).Single()
        edit.utxtSampleNo.Text = "S-9"
        edit.utxtSampleName.Text = "Plasma, 2 ml"
        For Each box In {edit.utxtSampleLocAA, edit.utxtSampleLocTN, edit.utxtSampleLocRN, edit.utxtSampleLocCN, edit.utxtSampleLocVN}
            box.Text = "07"
        Next
        edit.cbxProjectName.Text = "Alpha"
        edit.utxtSampleBarcode.Text = "BC-9"
        edit.utxtSampleNotes.Text = "frozen"
        edit.ubtnSave.PerformClick()
        ' No label program chosen yet: Print Label asks for it first.
        Dim program = g_strBarTenderPath
        g_strBarTenderPath = ""
        Answer(program)
        ' Print Label then opens two dialogs in this order: the program's file dialog and the
        ' format dialog.
        Answer(AddressOf ChooseFirstFormat)
        edit.ubtnPrintLabel.PerformClick()
        Equal(program, g_strBarTenderPath, "label program asked for")
        Equal(Format, clsAppconfigSettings.ReadSetting("CurrentLabelFormat"), "chosen format")
        Dim text = Printed(1)
        Check(text.Contains("*BC-9*") AndAlso text.Contains("Sample S-9  Plasma, 2 ml") AndAlso text.Contains("Location 07-07-07-07-07") AndAlso text.Contains("Project Alpha  User Administrator"), "label: " & text)
    End Sub

    ''' <summary>The selected rows are printed; with none selected a message and no label.</summary>
    Public Sub PrintLabelsForSelectedSamples()
        Seed()
        Dim view = OpenSamples()
        view.ubtnSearch.PerformClick()
        Answer(AddressOf ChooseFirstFormat)
        ClickItem(view.uexplerRightMenu, "Print Labels")
        ' Messages start with the dialog title, so this finds the Label Printing message box.
        Check(Messages.Any(Function(m) m.StartsWith("Label Printing")), "no row selected: " & String.Join(";", Messages))
        Equal(1, IO.File.ReadAllLines(g_strLabelDataPath).Length, "label data lines with no row selected")
        view.gridUserNav.Rows(0).Selected = True
        ' Rows 0 and 2 are expected to be S-1 and S-3 and S-2 left out, which assumes the search
        ' lists them in that order.
        view.gridUserNav.Rows(2).Selected = True
        Answer(AddressOf ChooseFirstFormat)
        ClickItem(view.uexplerRightMenu, "Print Labels")
        Dim text = Printed(2)
        Check(text.Contains("*BCS-1*") AndAlso text.Contains("*BCS-3*") AndAlso Not text.Contains("*BCS-2*") AndAlso text.Contains("Sample S-3  Name, S-3") AndAlso text.Contains("Project Alpha  User Administrator"), "labels: " & text)
    End Sub
End Class
