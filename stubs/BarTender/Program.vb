' Stand-in for the BarTender label program and its label printer. Command line:
'   BarTender.exe /F=<format.btw> /P /X
' A format is plain text: "data=<label data file>", then "layout:" and the label's lines with
' the data file's column names in braces ({SampleNo}); the data file is CSV, a field with a comma
' in double quotes. /P prints one label for each data row by appending the filled layout to
' printer-output.txt beside the format; /X exits when done.
Imports System.IO

Module Program
    Function Main(ByVal args As String()) As Integer
        Dim format = args.FirstOrDefault(Function(a) a.StartsWith("/F=", StringComparison.OrdinalIgnoreCase))
        If format Is Nothing Then
            Console.Error.WriteLine("Usage: BarTender /F=<format> /P /X")
            Return 2
        End If
        format = format.Substring(3).Trim(""""c)
        If Not args.Any(Function(a) a.Equals("/P", StringComparison.OrdinalIgnoreCase)) Then Return 0

        Dim lines = File.ReadAllLines(format)
        Dim dataFile = lines.First(Function(l) l.StartsWith("data=")).Substring(5)
        Dim layout = lines.SkipWhile(Function(l) l.Trim() <> "layout:").Skip(1).ToList()
        Dim data As New List(Of String())
        Using parser As New FileIO.TextFieldParser(dataFile)
            parser.SetDelimiters(",")
            parser.HasFieldsEnclosedInQuotes = True
            While Not parser.EndOfData
                data.Add(parser.ReadFields())
            End While
        End Using
        Dim columns = data(0)
        Using printer As New StreamWriter(Path.Combine(Path.GetDirectoryName(Path.GetFullPath(format)), "printer-output.txt"), True)
            For Each values In data.Skip(1)
                For Each line In layout
                    For i As Integer = 0 To Math.Min(columns.Length, values.Length) - 1
                        line = line.Replace("{" & columns(i) & "}", values(i))
                    Next
                    printer.WriteLine(line)
                Next
                printer.WriteLine(New String("-"c, 32))
            Next
        End Using
        Return 0
    End Function
End Module
