''' <summary>Start, log in, the main window.</summary>
Public Module LoginTests
    ''' <summary>
    ''' "replace into" overwrites any earlier tester row, so every test may call this again. The
    ''' stored hash covers the user name followed by the password, testerpa'ss, so logging in as
    ''' tester with pa'ss passes only if the form hashes that same concatenation. The doubled quote
    ''' in the SQL literal is a single quote in the password.
    ''' </summary>
    Private Sub AddUser()
        Mysql("replace into Users (UserName, Password) values ('tester', SHA2(CONCAT('tester', 'pa''ss'), 256))")
    End Sub

    ''' <summary>
    ''' Harness calls this once, after every test has run, so the tester row stays in place between
    ''' tests.
    ''' </summary>
    Friend Sub CleanUp()
        Mysql("delete from Users where UserName = 'tester'")
    End Sub

    ''' <summary>
    ''' PerformClick runs the login handler synchronously, so any message box opens inside this
    ''' call, which is why callers wrap it in WithDialogs.
    ''' </summary>
    Private Sub LoginAs(user As String, password As String)
        Forms.frmLogin.Show()
        Forms.frmLogin.txtUserName.Text = user
        Forms.frmLogin.txtPassword.Text = password
        Forms.frmLogin.cmdLogin.PerformClick()
    End Sub

    ''' <summary>
    ''' Program.Main blocks in Application.Run, so the steps and checks run from a Timer on the same
    ''' UI thread. Escape must end that loop, or Main never returns.
    ''' </summary>
    Public Sub StartShowsLoginWhereEnterMovesOnAndEscapeQuits()
        Dim seen As New List(Of String)
        Dim ticks As Integer
        Dim timer As New Timer With {.Interval = 100}
        AddHandler timer.Tick, Sub()
                                   ticks += 1
                                   ' Until the login is active, or for 30 ticks (3 seconds at 100
                                   ' ms), nothing happens; after that the first entry is recorded
                                   ' even if the form never became active, so the Same check
                                   ' reports the failure.
                                   If seen.Count = 0 And ticks < 30 And Form.ActiveForm IsNot Forms.frmLogin Then Return
                                   If seen.Count = 0 Then
                                       seen.Add(Forms.frmLogin.Visible & " " & (Form.ActiveForm Is Forms.frmLogin))
                                       Forms.frmLogin.txtUserName.Focus()
                                       SendKeys.Send("{ENTER}")
                                   ElseIf Forms.frmLogin.ActiveControl Is Forms.frmLogin.txtPassword Or ticks > 40 Then
                                       timer.Stop()
                                       seen.Add(Forms.frmLogin.ActiveControl.Name)
                                       Press(Forms.frmLogin, Keys.Escape)
                                   End If
                               End Sub
        timer.Start()
        online.Program.Main()
        ' The expected text is the visibility and activity pair, then the focused control's name,
        ' joined by "|".
        Same("True True|txtPassword", String.Join("|", seen), "login shown and active | focus after Enter")
        Check(Forms.frmLogin.Visible = False, "a new login window should not be shown")
    End Sub

    Public Sub ClosingTheMainWindowEndsTheProgram()
        AddUser()
        Dim stuck As Boolean
        Dim timer As New Timer With {.Interval = 200}
        ' The first tick logs in and closes the main window, and MDI_FormClosed must then end Run.
        ' A later tick that finds the login hidden means the loop is still going, so it records
        ' stuck and disposes the login to make Run return.
        AddHandler timer.Tick, Sub()
                                   If Forms.frmLogin.Visible Then
                                       LoginAs("tester", "pa'ss")
                                       Forms.MDI.Close()
                                   Else
                                       stuck = True
                                       Forms.frmLogin.Dispose()
                                   End If
                               End Sub
        timer.Start()
        online.Program.Main()
        ' Disposed so that the timer does not fire inside the message loops of later tests.
        timer.Dispose()
        Check(Not stuck, "the program went on after its main window closed")
    End Sub

    Public Sub BlankUserNameIsRefused()
        AddUser()
        Dim messages As New List(Of String)
        WithDialogs(Sub() LoginAs("  ", "pa'ss"), Ok(messages))
        Same("User name cannot be blank !", messages.Single(), "message")
        Check(Not Forms.MDI.Visible, "MDI shown")
    End Sub

    ''' <summary>
    ''' No AddUser here: the tests run in declaration order, so the tester row from the previous
    ''' test is still present.
    ''' </summary>
    Public Sub WrongPasswordIsRefused()
        Dim messages As New List(Of String)
        WithDialogs(Sub() LoginAs("tester", "wrong"), Ok(messages))
        Same("Invalid user name and password", messages.Single(), "message")
        Check(Not Forms.MDI.Visible, "MDI shown")
    End Sub

    Public Sub UserLogsInAndMainWindowOpensPatchPanel()
        AddUser()
        LoginAs("tester", "pa'ss")
        Check(Forms.MDI.Visible And Not Forms.frmLogin.Visible, "MDI should replace the login")
        ' The text colour must differ from the background in both boxes, or typed text cannot be
        ' seen.
        Check(Forms.frmLogin.txtUserName.ForeColor <> Forms.frmLogin.txtUserName.BackColor And Forms.frmLogin.txtPassword.ForeColor <> Forms.frmLogin.txtPassword.BackColor, "typed text is invisible")
        Same("Ready", Forms.MDI.lblStatus.Text, "status")
        Forms.MDI.mnuPatchPanel.PerformClick()
        Check(Forms.frmPanelPatch.Visible And Forms.frmPanelPatch.MdiParent Is Forms.MDI, "patch panel is an MDI child")
    End Sub
End Module
