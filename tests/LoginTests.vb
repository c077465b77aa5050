''' <summary>
''' The login window: start, version check, Advanced dialog, login, links and Exit.
''' </summary>
Public Class LoginTests
    Inherits UI

    <Fact>
    Public Sub StartShowsReadyAndVersionAndOpensTheWelcomePageOnTheFirstRunOnly()
        Dim login As frmLogin = NewLogin()
        login.Show()
        ' Right after Show, Connect and Advanced are still off; they come on only once the status
        ' reads Ready.
        Assert.False(login.BTNConnect.Enabled OrElse login.BTNAdvanced.Enabled)
        Pump(Function() login.STBStatus01.Text = Ready AndAlso login.BTNConnect.Enabled)
        Dim core As FreeportCore = CoreOf(login)
        Assert.Equal(core.versionNumber, login.SBPVersionNum.Text)
        Assert.True(login.BTNAdvanced.Enabled AndAlso login.BTNCancel.Enabled AndAlso login.BTNCreateAccount.Enabled)
        ' The welcome page is opened after start, so the test waits for the browser log to exist
        ' before reading it.
        Pump(Function() File.Exists(BrowserLog))
        Assert.Equal({Global.Freeport2.My.Resources.strWelcomeURL}, File.ReadAllLines(BrowserLog))
        Assert.False(login.CHKSaveInfo.Checked)
        ' This writes to the registry, which the second login window reads at start to fill its
        ' fields and tick the checkbox.
        core.saveLoginAndPass("demo", "secret")
        login.Dispose()

        Dim again As frmLogin = StartLogin()
        Assert.Equal("demo", again.TBXUsername.Text)
        Assert.Equal("secret", again.TBXPassword.Text)
        Assert.True(again.CHKSaveInfo.Checked)
        ' The half second gives the second run time to open the welcome page, but the log must
        ' still hold only the first run's line.
        Wait(500)
        Assert.Equal(1, File.ReadAllLines(BrowserLog).Length)
    End Sub

    ''' <summary>
    ''' greet's answers: UpToDate goes on; UpdateAvailable offers the download and goes on unless
    ''' it is taken; UpdateRequired offers it and exits; no service says so and exits.
    ''' </summary>
    <Theory>
    <InlineData("1.0.0.0", "1.0.0.0", "", "", True, False)>
    <InlineData("9.0.0.0", "1.0.0.0", "No", "may still be used", True, False)>
    <InlineData("9.0.0.0", "1.0.0.0", "Yes", "may still be used", False, True)>
    <InlineData("9.0.0.0", "9.0.0.0", "No", "cannot be used", False, False)>
    <InlineData("9.0.0.0", "9.0.0.0", "Yes", "cannot be used", False, True)>
    <InlineData("", "", "OK", "Could not connect to remote host", False, False)>
    Public Sub VersionCheck(ByVal current As String, ByVal minimum As String, ByVal answer As String, ByVal message As String, ByVal goesOn As Boolean, ByVal downloads As Boolean)
        ' With no versions given, the service URL points at port 1 on localhost, where nothing
        ' listens, so setupWebService catches the WebException and returns UnableToConnect.
        If current = "" Then
            Global.Freeport2.My.MySettings.Default.Item("Freeport2_ChubCay_ChubCay") = "http://localhost:1/ChubCay.asmx"
        Else
            SetServiceSetting("currentVersion", current)
            SetServiceSetting("minimumVersion", minimum)
        End If
        Microsoft.Win32.Registry.CurrentUser.CreateSubKey("Software\Freeport VM").SetValue("seenOpen", "1")
        If answer <> "" Then Me.Answer(answer)
        Dim login As frmLogin = NewLogin()
        ' True once the login window is no longer among the open forms, that is, once the program
        ' has closed it.
        Dim exited As Func(Of Boolean) = Function() Not Application.OpenForms.Cast(Of Form).Contains(login)
        login.Show()
        If goesOn Then
            Pump(Function() login.STBStatus01.Text = Ready AndAlso login.BTNConnect.Enabled)
        Else
            ' After the window is gone, a further half second must pass with Connect still off.
            Pump(exited)
            Wait(500)
            Assert.False(login.BTNConnect.Enabled)
        End If
        Assert.Equal(goesOn, Not exited())
        ' Exactly one message box is expected when a message is given, and none on UpToDate.
        Assert.Equal(If(message = "", 0, 1), Said.Count)
        If message <> "" Then Assert.Contains(message, Said(0))
        If downloads Then Pump(Function() File.Exists(BrowserLog) AndAlso File.ReadAllText(BrowserLog).Contains(Global.Freeport2.My.Resources.strDownloadURL))
    End Sub

    <Fact>
    Public Sub LoginNeedsAProfileChosenInTheAdvancedDialogWhichLasts()
        Dim login As frmLogin = StartLogin()
        Dim core As FreeportCore = CoreOf(login)
        Answer("OK")
        login.BTNConnect.PerformClick()
        ' No profile is saved yet, so isProfileValid finds no profile of that name and Connect
        ' stops at this message.
        Assert.Equal({"Please select a profile from the Advanced dialog"}, Said)
        Assert.False(core.isProfileValid)

        login.BTNAdvanced.PerformClick()
        Assert.True(core.fAdvanced.Visible AndAlso Not login.Visible)
        Assert.Equal({"High quality", "Low quality"}, core.fAdvanced.LSTProfiles.Items.Cast(Of String))
        core.fAdvanced.LSTProfiles.SelectedItem = "Low quality"
        core.fAdvanced.BTNOK.PerformClick()
        Assert.True(login.Visible AndAlso Not core.fAdvanced.Visible)
        Assert.True(core.isProfileValid)

        ' Cancel leaves the registry unchanged, so the next run still finds Low quality chosen.
        login.BTNAdvanced.PerformClick()
        core.fAdvanced.LSTProfiles.SelectedItem = "High quality"
        core.fAdvanced.BTNCancel.PerformClick()
        login.Dispose()

        Dim again As frmLogin = StartLogin()
        Assert.True(CoreOf(again).isProfileValid)
        again.BTNAdvanced.PerformClick()
        Assert.Equal("Low quality", CoreOf(again).fAdvanced.LSTProfiles.SelectedItem)
        ' The close is cancelled by the dialog's FormClosing, because closeConfirmed is false, and
        ' the login window is shown instead.
        CoreOf(again).fAdvanced.Close()
        Assert.True(again.Visible)
    End Sub

    ''' <summary>
    ''' Each answer of the service but OK keeps the login window with its message; a failed call
    ''' reads as an internal error.
    ''' </summary>
    <Theory>
    <InlineData("demo", "wrong", "Verify your user name and password")>
    <InlineData("newuser", "newuser", "Your account is not active yet!")>
    <InlineData("former", "former", "Your account has been canceled!")>
    <InlineData("demo", "demo", "The system could not log you in!")>
    Public Sub LoginRefused(ByVal user As String, ByVal password As String, ByVal message As String)
        Using relay As New Relay
            ' Only in the last row does Refuse hold for login070717 calls; svcLogin catches the
            ' failed call and returns InternalError.
            relay.Refuse = Function(action, count) action.Contains("login070717") AndAlso message = "The system could not log you in!"
            Global.Freeport2.My.MySettings.Default.Item("Freeport2_ChubCay_ChubCay") = Relay.Url
            Dim login As frmLogin = StartLogin()
            ' The profile is written straight to the registry so the profile check passes and the
            ' login reaches the service.
            CoreOf(login).regWrite("profile", "Low quality")
            login.TBXUsername.Text = user
            login.TBXPassword.Text = password
            Answer("OK")
            login.BTNConnect.PerformClick()
            Assert.Single(Said)
            Assert.Contains(message, Said(0))
            Assert.True(login.Visible AndAlso login.BTNConnect.Enabled)
            Assert.False(CoreOf(login).fCapture.Visible)
        End Using
    End Sub

    <Fact>
    Public Sub LoginOpensTheCaptureWindowAndSavesTheNameAndPasswordAfterASuccessOnly()
        Dim login As frmLogin = StartLogin()
        Dim core As FreeportCore = CoreOf(login)
        login.CHKSaveInfo.Checked = True
        core.regWrite("profile", "Low quality")
        login.TBXUsername.Text = "demo"
        login.TBXPassword.Text = "wrong"
        Answer("OK")
        login.BTNConnect.PerformClick()
        ' After a failed login nothing is saved, so both registry values read back as Nothing.
        Assert.Equal({Nothing, Nothing}, core.loadLoginAndPass())

        SignIn(login)
        Assert.False(login.Visible)
        Assert.Equal({"demo", "demo"}, core.loadLoginAndPass())

        Dim again As frmLogin = StartLogin()
        Assert.True(again.CHKSaveInfo.Checked)
        ' With the box unticked, a login attempt, even a failed one, overwrites the saved values
        ' with empty strings; the first core reads the same registry key.
        again.CHKSaveInfo.Checked = False
        again.TBXPassword.Text = "wrong"
        Answer("OK")
        again.BTNConnect.PerformClick()
        Assert.Equal({"", ""}, core.loadLoginAndPass())
    End Sub

    <Fact>
    Public Sub LinksOpenTheirPagesInTheBrowser()
        Dim login As frmLogin = StartLogin()
        ' The welcome page is awaited first so it is the log's first line, which Skip(1) drops
        ' below.
        Pump(Function() File.Exists(BrowserLog))
        login.BTNCreateAccount.PerformClick()
        For Each link As LinkLabel In {login.LNKForgotPWD, login.LNKAdmin}
            ' LinkLabel has no PerformClick, so its protected OnLinkClicked is called by
            ' reflection with the label's first link.
            GetType(LinkLabel).GetMethod("OnLinkClicked", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(link, {New LinkLabelLinkClickedEventArgs(link.Links(0))})
        Next
        ' Three pages plus the welcome page make four lines; they are compared sorted, so their
        ' order does not matter.
        Pump(Function() File.ReadAllLines(BrowserLog).Length = 4)
        Dim pages As String() = {Global.Freeport2.My.Resources.strSignupURL, Global.Freeport2.My.Resources.strRecoverPasswordURL, Global.Freeport2.My.Resources.strAdminPage}
        Assert.Equal(pages.OrderBy(Function(p) p), File.ReadAllLines(BrowserLog).Skip(1).OrderBy(Function(p) p))
    End Sub

    <Fact>
    Public Sub ExitEndsTheProgram()
        Dim login As frmLogin = StartLogin()
        ' Exit goes through CloseApp, which sets closeConfirmed, so every window's FormClosing
        ' lets it close.
        login.BTNCancel.PerformClick()
        Assert.True(CoreOf(login).closeConfirmed)
        Pump(Function() Application.OpenForms.Count = 0)
    End Sub
End Class
