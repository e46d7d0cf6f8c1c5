''' <summary>
''' Drives frmMain through its menu items, with each dialog's reply queued through Answer before the
''' click, since the prompt or child form appears during the PerformClick call. Exit is tried twice
''' on one window: Cancel must leave it shown and undisposed, and OK must hide it, with Messages
''' holding the prompt text. The About test reads the box's fields inside the reply callback and
''' then presses OK. It compares them with the attributes of the entry assembly, which is the test
''' runner, and separately checks the title and description of the assembly that holds frmAbout. Log
''' Out is answered with a valid login for user 1, after which the window must be visible again,
''' g_intLogInResult must be 1 and g_objFormatArr must hold one entry from the single
''' LabelFormatList path; cancelling the next login and answering OK to the message that follows
''' must dispose the window.
''' </summary>
Public Class MainTests
    ''' <summary>Exit asks first; Cancel keeps the window open.</summary>
    Public Sub ExitAsksFirst()
        Dim main As New frmMain
        main.Show()
        Answer("Cancel")
        main.ExitToolStripMenuItem.PerformClick()
        Check(main.Visible AndAlso Not main.IsDisposed, "Cancel keeps it open")
        Check(Messages(0).Contains("Are you sure"), "asked: " & Messages(0))
        Answer("OK")
        main.ExitToolStripMenuItem.PerformClick()
        Check(Not main.Visible, "OK closes it")
    End Sub

    ''' <summary>The About box shows the values of the running program's assembly.</summary>
    Public Sub AboutShowsProgramValues()
        Dim main As New frmMain
        main.Show()
        Dim title = "", product = ""
        Answer(Sub(dialog)
                   Dim about = DirectCast(dialog, frmAbout)
                   title = about.Text
                   product = about.ulblProductName.Text & "|" & about.ulblVersion.Text & "|" & about.ulblCompanyName.Text & "|" & about.utxtDescription.Text
                   about.OKButton.PerformClick()
               End Sub)
        main.AboutToolStripMenuItem.PerformClick()
        ' My.Application.Info describes the entry assembly: this runner here, STS.exe when the program runs.
        Dim entry = Reflection.Assembly.GetEntryAssembly()
        Equal("About " & entry.GetCustomAttribute(Of Reflection.AssemblyTitleAttribute)().Title, title, "title")
        Check(product.StartsWith(entry.GetCustomAttribute(Of Reflection.AssemblyProductAttribute)().Product & "|Version " & entry.GetName().Version.ToString()), product)
        Dim program = GetType(frmAbout).Assembly
        Equal("Sample Tracking System", program.GetCustomAttribute(Of Reflection.AssemblyTitleAttribute)().Title, "program title")
        Check(program.GetCustomAttribute(Of Reflection.AssemblyDescriptionAttribute)().Description.StartsWith("Tracks lab samples"), "program description")
    End Sub

    ''' <summary>Log Out shows the login; a new login reloads the main window and its label formats once, Cancel ends it.</summary>
    Public Sub LogOutAndInAgain()
        clsAppconfigSettings.WriteSetting("LabelFormatList", "C:/Labels/Vial.btw")
        Dim main As New frmMain
        main.Show()
        Answer(Sub(dialog)
                   Dim login = DirectCast(dialog, frmLogIn)
                   login.utxtUserNo.Text = "1"
                   login.utxtPassword.Text = "admin"
                   login.ubtnLogIn.PerformClick()
               End Sub)
        main.LogOutToolStripMenuItem.PerformClick()
        Check(main.Visible, "main window shown again")
        Equal(1, g_intLogInResult, "login result")
        Equal(1, g_objFormatArr.Count, "label formats after a new login")
        Answer(Sub(dialog) DirectCast(dialog, frmLogIn).ubtnCancel.PerformClick())
        Answer("OK")
        main.LogOutToolStripMenuItem.PerformClick()
        Check(main.IsDisposed, "cancel ends the program")
    End Sub
End Class
