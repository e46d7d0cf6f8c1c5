Imports System.Reflection

''' <summary>Runs every public Sub of the *Tests classes on a UI thread and prints "N passed, N failed".</summary>
Public Module TestRunner
    ''' <summary>
    ''' Windows Forms needs a single-threaded apartment for its forms and dialogs on the thread that
    ''' runs the tests.
    ''' </summary>
    <STAThread>
    Public Function Main(ByVal args As String()) As Integer
        Application.EnableVisualStyles()
        Dim passed = 0, failed = 0
        ' Classes run in name order and methods in declaration order by MetadataToken, so the
        ' output order is stable.
        For Each type In GetType(TestRunner).Assembly.GetTypes().Where(Function(t) t.Name.EndsWith("Tests")).OrderBy(Function(t) t.Name)
            For Each method In type.GetMethods(BindingFlags.Public Or BindingFlags.Instance Or BindingFlags.DeclaredOnly).OrderBy(Function(m) m.MetadataToken)
                ' An optional first argument filters on "Class.Method" as a substring; for
                ' example, "Login" runs only LoginTests.
                If args.Length > 0 AndAlso Not (type.Name & "." & method.Name).Contains(args(0)) Then Continue For
                Try
                    Helpers.Reset()
                    ' A new instance for each test means fields such as main and view are never
                    ' shared.
                    method.Invoke(Activator.CreateInstance(type), Nothing)
                    passed += 1
                    Console.WriteLine("PASS " & type.Name & "." & method.Name)
                Catch ex As TargetInvocationException
                    failed += 1
                    Console.WriteLine("FAIL " & type.Name & "." & method.Name & ": " & ex.InnerException.ToString())
                Finally
                    ' Runs after every test, passed or failed, before the next one starts.
                    Helpers.CloseForms()
                End Try
            Next
        Next
        Console.WriteLine(passed & " passed, " & failed & " failed")
        ' Exit code 1 when any test failed.
        Return If(failed = 0, 0, 1)
    End Function
End Module
