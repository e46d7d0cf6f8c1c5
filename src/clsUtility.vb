' Shared helpers for a Windows Forms app built on Infragistics grids: hiding grid columns, parsing
' and escaping text, reading an Excel 97-2003 sheet into a DataSet, exporting a grid to a workbook
' the user saves, and starting the label printing program. Every helper that can fail catches its
' own exception and passes the message to WriteToLogFile, which appends to a daily text file
' beside the executable. The label helpers share clsGlobal.g_strBarTenderPath:
' GetLabelSoftwarePath or SelectLabelSoftwarePath fill it and persist it through
' clsAppconfigSettings, and CreateLabel reads it with the label format path to build its command
' line.
Imports Infragistics.Win.UltraWinGrid
Imports System.IO
Imports Infragistics.Excel
Imports Infragistics.Win.UltraWinGrid.ExcelExport

Public Class clsUtility
    ''' <summary>
    ''' Hides every column of every band passed in, so a caller can then unhide only the columns it
    ''' wants shown.
    ''' </summary>
    Public Shared Sub HideAllColumnInBands(ByVal bands As BandsCollection)
        For Each band As UltraGridBand In bands
            For Each column As UltraGridColumn In band.Columns
                column.Hidden = True
            Next
        Next
    End Sub

    ''' <summary>
    ''' Returns -1 instead of throwing when the text is not a valid integer, e.g. "12a" or Nothing;
    ''' "42" gives 42.
    ''' </summary>
    Public Shared Function ConvertToInteger(ByVal str As String) As Integer
        Dim intValue As Integer = 0
        Try
            intValue = Integer.Parse(str)
        Catch ex As Exception
            intValue = -1
        End Try
        Return intValue
    End Function

    ''' <summary>
    ''' Doubles each single quote so the text can sit inside a single-quoted SQL literal: "it's"
    ''' becomes "it''s". Passing Nothing raises NullReferenceException.
    ''' </summary>
    Public Shared Function ValidateTextForDatabase(ByVal strText As String) As String
        Dim strTempText As String = ""
        strTempText = strText.Replace("'", "''")
        Return strTempText
    End Function

    ' A field of the label data file: in double quotes, with inner quotes doubled, when it holds
    ' a comma, a quote or a line break, so the label program reads it as one column.
    Public Shared Function CsvField(ByVal strText As String) As String
        ' Text with none of the special characters is returned as is. Otherwise a"b,c becomes
        ' "a""b,c" with outer quotes.
        If strText.IndexOfAny({","c, """"c, ControlChars.Cr, ControlChars.Lf}) < 0 Then Return strText
        Return """" & strText.Replace("""", """""") & """"
    End Function

    ''' <summary>
    ''' Returns Nothing when anything fails, such as a missing file, a missing Sheet1, an empty
    ''' sheet or two identical header names. The error is logged, so callers must check for Nothing.
    ''' </summary>
    Public Shared Function ReadFromExcel(ByVal strTextFileName As String) As DataSet
        Dim dsTemp As DataSet = Nothing
        Try
            Using fsExcel As New FileStream(strTextFileName, FileMode.Open, FileAccess.Read)
                ' Only the worksheet named Sheet1 is read, from an Excel 97-2003 workbook; its first
                ' row holds the column names and every cell is read as the text it shows.
                Dim objSheet As NPOI.SS.UserModel.ISheet = New NPOI.HSSF.UserModel.HSSFWorkbook(fsExcel).GetSheet("Sheet1")
                Dim objFormatter As New NPOI.SS.UserModel.DataFormatter()
                ' The table is named "Table", so callers find the rows in the table of that name.
                Dim dtTable As New DataTable("Table")
                ' The header row fixes the column count. Cells to the right of the last header
                ' cell are never read in data rows.
                For Each cell As NPOI.SS.UserModel.ICell In objSheet.GetRow(0)
                    dtTable.Columns.Add(objFormatter.FormatCellValue(cell))
                Next
                ' LastRowNum is the zero-based index of the last row, so a header plus three data
                ' rows gives 3 and loops over rows 1 to 3.
                For i As Integer = 1 To objSheet.LastRowNum
                    ' Sheet rows that hold no cells come back as Nothing and are skipped, so they
                    ' give no blank DataRow.
                    If objSheet.GetRow(i) Is Nothing Then Continue For
                    Dim drRow As DataRow = dtTable.NewRow()
                    For c As Integer = 0 To dtTable.Columns.Count - 1
                        drRow(c) = objFormatter.FormatCellValue(objSheet.GetRow(i).GetCell(c))
                    Next
                    dtTable.Rows.Add(drRow)
                Next
                dsTemp = New DataSet()
                dsTemp.Tables.Add(dtTable)
            End Using
        Catch ex As Exception
            WriteToLogFile("ReadFromExcel", ex.Message)
        End Try
        Return dsTemp
    End Function

    ''' <summary>
    ''' Fills a new one-sheet workbook with the grid through the given exporter, then asks the user
    ''' where to save it. Cancelling the dialog discards the workbook without a message.
    ''' </summary>
    Public Shared Sub ExportExcel(ByVal strWorkSheetName As String, ByVal uDG As UltraGrid, ByRef exporter As UltraGridExcelExporter)
        Try
            Dim workbook As New Workbook

            workbook.Worksheets.Add(strWorkSheetName)

            ' The worksheet is looked up by the same name it was added under, so the grid goes
            ' onto that sheet.
            exporter.Export(uDG, workbook.Worksheets(strWorkSheetName))

            Dim saveFileDlg As New SaveFileDialog
            saveFileDlg.Filter = "Excel files (*.xls)|*.xls|All files (*.*)|*.*"
            saveFileDlg.FilterIndex = 1
            saveFileDlg.RestoreDirectory = True
            If saveFileDlg.ShowDialog() = Windows.Forms.DialogResult.OK Then
                workbook.Save(saveFileDlg.FileName)
                MsgBox("Export completed", MsgBoxStyle.Information, "Export Data To Excel")
            End If
        Catch ex As Exception
            ' Errors go to the log, and the user only gets a pointer to it.
            WriteToLogFile("ExportExcel", ex.Message)
            MsgBox("Export Error! Please see log file.", MsgBoxStyle.Information, "Export Data To Excel")
        End Try
    End Sub

    ''' <summary>
    ''' Appends a block to Log_&lt;day&gt;-&lt;month&gt;-&lt;two-digit year&gt;.txt in the startup
    ''' folder, one file per day. The block holds a blank line, the current time, a dashed rule, the
    ''' location and message, and a closing rule.
    ''' </summary>
    Public Shared Sub WriteToLogFile(ByVal location As String, ByVal err As String)
        Dim fs_raw As FileStream = Nothing
        Dim fs As FileStream = Nothing

        Dim strFileName As String

        Dim lw As StreamWriter = Nothing
        Try
            strFileName = Application.StartupPath & "\Log_" & Format(Today, "dd-MM-yy").ToString() & ".txt"
            ' Opening with OpenOrCreate and closing straight away creates the day's file if it is
            ' absent, before the append stream is opened.
            fs_raw = New FileStream(strFileName, FileMode.OpenOrCreate, FileAccess.ReadWrite)
            fs_raw.Close()

            fs = New FileStream(strFileName, FileMode.Append, FileAccess.Write)
            lw = New StreamWriter(fs)

            lw.WriteLine("")
            lw.WriteLine(Now)
            lw.WriteLine("--------------------------------------------")
            lw.WriteLine(location & ", " & err)
            lw.WriteLine("--------------------------------------------")
            lw.Close()
            fs.Close()
        Catch ex As Exception

        End Try

    End Sub

    ''' <summary>
    ''' Same block as the two-argument overload, with the stack trace on its own line before the
    ''' closing rule.
    ''' </summary>
    Public Shared Sub WriteToLogFile(ByVal location As String, ByVal err As String, ByVal stacktrace As String)
        Dim fs_raw As FileStream = Nothing
        Dim fs As FileStream = Nothing

        Dim strFileName As String

        Dim lw As StreamWriter = Nothing
        Try
            strFileName = Application.StartupPath & "\Log_" & Format(Today, "dd-MM-yy").ToString() & ".txt"
            fs_raw = New FileStream(strFileName, FileMode.OpenOrCreate, FileAccess.ReadWrite)
            fs_raw.Close()

            fs = New FileStream(strFileName, FileMode.Append, FileAccess.Write)
            lw = New StreamWriter(fs)

            lw.WriteLine("")
            lw.WriteLine(Now)
            lw.WriteLine("--------------------------------------------")
            lw.WriteLine(location & ", " & err)
            lw.WriteLine(stacktrace)
            lw.WriteLine("--------------------------------------------")
            lw.Close()
            fs.Close()
        Catch ex As Exception

        End Try

    End Sub

    ''' <summary>
    ''' Size of the primary screen only, in pixels, formatted like "1920 X 1080".
    ''' </summary>
    Public Shared Function ScreenResolution() As String
        Dim width As Integer = Screen.PrimaryScreen.Bounds.Width
        Dim height As Integer = Screen.PrimaryScreen.Bounds.Height
        Return width & " X " & height
    End Function

    ''' <summary>
    ''' Starts the label program through WScript.Shell, minimized and without focus. The shared
    ''' program path and the label format path are each wrapped in quotes so paths with spaces stay
    ''' whole.
    ''' </summary>
    Public Shared Sub CreateLabel()
        Dim strCommand As String
        Dim wsh
        Try
            wsh = CreateObject("WScript.Shell")

            strCommand = """" & clsGlobal.g_strBarTenderPath & """/F=""" & clsGlobal.g_strLabelFormatPath & """ /P /X"
            ' Run is called without its wait argument, so this returns without waiting for the
            ' label program to finish.
            wsh.Run(strCommand, AppWinStyle.MinimizedNoFocus)
        Catch ex As Exception
            WriteToLogFile("Create Label", ex.Message)
        End Try


    End Sub

    ''' <summary>
    ''' Lets the user pick the label program at any time. The chosen file is opened only to confirm
    ''' it can be read, and its path is then written to the config setting "BarTenderPath" and to
    ''' the shared global.
    ''' </summary>
    Public Shared Sub SelectLabelSoftwarePath()
        Dim stream As Stream = Nothing
        Try
            Dim openFileDialog As New OpenFileDialog()
            openFileDialog.Filter = "Exe files (*.exe)|*.exe|All files (*.*)|*.*"
            openFileDialog.FilterIndex = 1
            openFileDialog.RestoreDirectory = False
            If (openFileDialog.ShowDialog() = System.Windows.Forms.DialogResult.OK) Then
                stream = openFileDialog.OpenFile()
                If (Not (stream) Is Nothing) Then
                    clsAppconfigSettings.WriteSetting("BarTenderPath", openFileDialog.FileName)
                    clsGlobal.g_strBarTenderPath = openFileDialog.FileName
                End If
            End If
        Catch ex As Exception
            WriteToLogFile("SelectLabelSoftwarePath", ex.Message)
        Finally
            ' Check this again, since we need to make sure we didn't throw an exception on open.
            If (Not (stream) Is Nothing) Then
                stream.Close()
            End If
        End Try

    End Sub


    ''' <summary>
    ''' Prompts only when the shared path is Nothing, empty or names a file that does not exist. A
    ''' valid stored path leaves everything unchanged, and cancelling the prompt leaves the path as
    ''' it was.
    ''' </summary>
    Public Shared Sub GetLabelSoftwarePath()
        Dim stream As Stream = Nothing
        Dim bCheckBarTenderPath As Boolean = True
        Try
            If clsGlobal.g_strBarTenderPath Is Nothing Then
                bCheckBarTenderPath = False
            Else
                If clsGlobal.g_strBarTenderPath.Length = 0 Then
                    bCheckBarTenderPath = False
                Else
                    If Not File.Exists(clsGlobal.g_strBarTenderPath) Then
                        bCheckBarTenderPath = False
                    End If
                End If
            End If

            If Not bCheckBarTenderPath Then
                Dim openFileDialog As New OpenFileDialog()
                openFileDialog.Filter = "Exe files (*.exe)|*.exe|All files (*.*)|*.*"
                openFileDialog.FilterIndex = 1
                openFileDialog.RestoreDirectory = False
                openFileDialog.Title = "Select Label Printing Application"
                If (openFileDialog.ShowDialog() = System.Windows.Forms.DialogResult.OK) Then
                    stream = openFileDialog.OpenFile()
                    If (Not (stream) Is Nothing) Then
                        clsAppconfigSettings.WriteSetting("BarTenderPath", openFileDialog.FileName)
                        clsGlobal.g_strBarTenderPath = openFileDialog.FileName
                    End If
                End If
            End If

        Catch ex As Exception
            WriteToLogFile("GetLabelSoftwarePath", ex.Message)
        Finally
            ' Check this again, since we need to make sure we didn't throw an exception on open.
            If (Not (stream) Is Nothing) Then
                stream.Close()
            End If
        End Try

    End Sub

End Class
