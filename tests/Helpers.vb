Imports System.Data.SqlClient
Imports System.Reflection

''' <summary>What the tests share: a clean database, modal dialogs answered, keys pressed, asserts.</summary>
Public Module Helpers
    ''' <summary>Title and text of each message box the program showed, oldest first.</summary>
    Public ReadOnly Messages As New List(Of String)
    ''' <summary>
    ''' Handlers for the next modal dialogs, taken in order, one for each new dialog
    ''' DialogTimer_Tick finds.
    ''' </summary>
    Private ReadOnly Answers As New Queue(Of Action(Of Form))
    ''' <summary>
    ''' Dialogs already handled, so one still open on a later tick is not answered twice; CloseForms
    ''' empties it.
    ''' </summary>
    Private ReadOnly Seen As New HashSet(Of Form)
    ''' <summary>
    ''' A Windows Forms timer also ticks inside a modal dialog's message loop, so a dialog opened by
    ''' a blocked click still gets answered.
    ''' </summary>
    Private WithEvents DialogTimer As New Timer With {.Interval = 50}

    Public ReadOnly Property ConnectionString As String
        Get
            Return STS.clsAppconfigSettings.ReadSetting("ConnectionString")
        End Get
    End Property

    ''' <summary>An empty database but for the first user, logged in; no label formats.</summary>
    Public Sub Reset()
        Sql("DELETE FROM Sample; DELETE FROM Project; DELETE FROM [User] WHERE UserID > 1")
        STS.clsGlobal.g_strConn = ConnectionString
        STS.clsGlobal.g_CurrentUser = New STS.clsUser(1, "1", "Administrator", "admin", True)
        STS.clsGlobal.g_intLogInResult = 1
        STS.clsGlobal.g_objFormatArr.Clear()
        STS.clsAppconfigSettings.RemoveSetting("LabelFormatList")
        Messages.Clear()
        Answers.Clear()
        ' Until this runs no dialog is answered, and a modal one would block the test.
        DialogTimer.Start()
    End Sub

    Public Function Sql(ByVal text As String, ParamArray parameters As Object()) As DataTable
        Dim table As New DataTable
        Using cn As New SqlConnection(ConnectionString), cmd As New SqlCommand(text, cn), da As New SqlDataAdapter(cmd)
            For i As Integer = 0 To parameters.Length - 1
                ' Arguments are named by position, so the first is @p0 in the SQL text.
                cmd.Parameters.AddWithValue("@p" & i, parameters(i))
            Next
            da.Fill(table)
        End Using
        Return table
    End Function

    Public Sub CloseForms()
        For Each f In Application.OpenForms.Cast(Of Form).ToList()
            f.Dispose()
        Next
        Seen.Clear()
    End Sub

    ''' <summary>The next modal dialog gets this answer: a message box's button, or a file name for a file dialog.</summary>
    Public Sub Answer(ByVal buttonOrFile As String)
        Answers.Enqueue(Sub(dialog)
                            ' A file dialog is told apart by its Open or Save button, with &
                            ' mnemonics dropped, and takes the file name in its editable combo
                            ' box.
                            Dim fileButton = Find(Of Button)(dialog, Function(b) b.Text.Replace("&", "") = "Open" OrElse b.Text.Replace("&", "") = "Save")
                            If fileButton IsNot Nothing Then
                                Find(Of ComboBox)(dialog, Function(c) c.DropDownStyle = ComboBoxStyle.DropDown).Text = buttonOrFile
                                fileButton.PerformClick()
                            Else
                                ' If no button has this text, Find gives Nothing, and the failed
                                ' click is caught and logged by DialogTimer_Tick.
                                Find(Of Button)(dialog, Function(b) b.Text.Replace("&", "") = buttonOrFile).PerformClick()
                            End If
                        End Sub)
    End Sub

    Public Sub Answer(ByVal handler As Action(Of Form))
        Answers.Enqueue(handler)
    End Sub

    Private Sub DialogTimer_Tick(ByVal sender As Object, ByVal e As EventArgs) Handles DialogTimer.Tick
        For Each f In Application.OpenForms.Cast(Of Form).ToList()
            If f.Modal AndAlso f.Visible AndAlso Not Seen.Contains(f) Then
                Seen.Add(f)
                Dim text = f.GetType().GetField("msgbox_text", BindingFlags.NonPublic Or BindingFlags.Instance)?.GetValue(f)
                ' Only message boxes are recorded, as title, colon and text.
                If f.GetType().Name = "MessageBoxForm" Then Messages.Add(f.Text & ": " & CStr(text))
                Try
                    If Answers.Count > 0 Then
                        ' An answer goes to whichever new modal dialog comes next, whatever its
                        ' kind, so answers must be queued in the order the dialogs open.
                        Answers.Dequeue()(f)
                    Else
                        Find(Of Button)(f, Function(b) True).PerformClick()
                    End If
                Catch ex As Exception
                    ' The dialog is closed so the blocked click returns and the test goes on.
                    Messages.Add("Dialog not answered: " & ex.Message)
                    f.Close()
                End Try
            End If
        Next
    End Sub

    ''' <summary>
    ''' Depth first in Controls order, testing a control before its children; the first match wins,
    ''' and Nothing comes back when none matches.
    ''' </summary>
    Public Function Find(Of T As Control)(ByVal root As Control, ByVal match As Func(Of T, Boolean)) As T
        For Each c As Control In root.Controls
            If TypeOf c Is T AndAlso match(DirectCast(c, T)) Then Return DirectCast(c, T)
            Dim inner = Find(Of T)(c, match)
            If inner IsNot Nothing Then Return inner
        Next
        Return Nothing
    End Function

    ''' <summary>The main window with View Samples open, as after a login.</summary>
    Public Function OpenSamples() As STS.frmSampleView
        Dim main As New STS.frmMain
        main.Show()
        ClickItem(main.uxplerMenu, "View Samples (Vials)")
        Return Application.OpenForms.OfType(Of STS.frmSampleView).Single()
    End Function

    ''' <summary>Clicks the explorer bar item showing this text.</summary>
    Public Sub ClickItem(ByVal bar As Control, ByVal text As String)
        Find(Of Button)(bar, Function(b) b.Text = text).PerformClick()
        Application.DoEvents()
    End Sub

    Public Sub PressKey(ByVal target As Control, ByVal key As Keys)
        ' Invokes the protected OnKeyDown, so KeyDown handlers run as for a real key press, but no
        ' KeyPress or KeyUp follows.
        GetType(Control).GetMethod("OnKeyDown", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(target, {New KeyEventArgs(key)})
        Application.DoEvents()
    End Sub

    Public Sub Check(ByVal condition As Boolean, ByVal message As String)
        If Not condition Then Throw New Exception(message)
    End Sub

    Public Sub Equal(ByVal expected As Object, ByVal actual As Object, ByVal what As String)
        ' Object.Equals compares boxed types too, so Equal(2, 2L, ...) fails although both are
        ' two.
        If Not Object.Equals(expected, actual) Then Throw New Exception(String.Format("{0}: expected <{1}> but was <{2}>", what, expected, actual))
    End Sub
End Module
