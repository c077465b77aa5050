Imports System.Threading
Public Class frmLogin
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' core is created in frmLogin_Load before any background work starts, and setup can replace it
    ''' later; every handler below uses it without a null check.
    ''' </summary>
    Private core As FreeportCore
    ''' <summary>
    ''' These delegate types and the instances below let loadCore, which runs on a thread-pool
    ''' thread, hand control updates to the UI thread through Me.Invoke. Each signature must match
    ''' the argument array passed to Invoke.
    ''' </summary>
    Delegate Sub delEnableButtons()
    Delegate Sub delSetControlChecked(ByVal ctrl As CheckBox, ByVal checked As Boolean)
    Delegate Sub delSetControlText(ByVal ctrl As Control, ByVal str As String)
    Delegate Sub delSetStatusText(ByVal str As String)
    Delegate Sub delSetVersionText(ByVal str As String)
    Private diEnableButtons As delEnableButtons
    Private diSetControlChecked As delSetControlChecked
    Private diSetControlText As delSetControlText
    Private diSetStatusText As delSetStatusText
    Private diSetVersionText As delSetVersionText
    ' Comment: Only used on the login form, so no need to move it to the main core class, could use a couple of custom delegates to set these on the host or core.

    Private Sub evhBTNCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BTNCancel.Click
        ' Cancel leaves shutdown to core instead of just closing this form.
        core.CloseApp()
    End Sub
    ''' <summary>
    ''' Connect checks the profile, clears or saves credentials around a blocking svcLogin call, and
    ''' on success swaps this form for the capture form.
    ''' </summary>
    Private Sub evhBTNConnect_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BTNConnect.Click
        Dim lrLoginResult As ChubCay.loginResult
        ' Nothing has been disabled yet, so returning here leaves Connect usable.
        If (Not core.isProfileValid) Then
            MessageBox.Show("Please select a profile from the Advanced dialog", core.appName, MessageBoxButtons.OK, MessageBoxIcon.Information)
            Exit Sub
        End If

        ' The button is disabled to stop a second click while svcLogin runs. It is re-enabled at
        ' the end for every result, including success after the form is hidden.
        BTNConnect.Enabled = False
        ' Unticking the box wipes stored credentials before the attempt, so they are forgotten
        ' even when the login fails.
        If (Not CHKSaveInfo.Checked) Then
            core.saveLoginAndPass("", "")
        End If

        lrLoginResult = core.svcLogin(TBXUsername.Text, TBXPassword.Text)

        ' Credentials are saved only after an OK result, so a rejected password is never stored. A
        ' result value not listed in these branches shows no message and only re-enables the
        ' button.
        If lrLoginResult = ChubCay.loginResult.OK Then
            core.frmResetForms()
            core.fCapture.Show()
            Me.Hide()
            If (CHKSaveInfo.Checked) Then
                core.saveLoginAndPass(TBXUsername.Text, TBXPassword.Text)
            End If
        ElseIf lrLoginResult = ChubCay.loginResult.InternalError Then
            MessageBox.Show("The system could not log you in!", core.appName, MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
        ElseIf lrLoginResult = ChubCay.loginResult.NamePasswordMismatch Then
            MessageBox.Show("The system could not log you in!  Verify your user name and password", core.appName, MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
        ElseIf lrLoginResult = ChubCay.loginResult.NotActive Then
            MessageBox.Show("Your account is not active yet!", core.appName, MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
        ElseIf lrLoginResult = ChubCay.loginResult.AccountCanceled Then
            MessageBox.Show("Your account has been canceled!", core.appName, MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
        End If

        BTNConnect.Enabled = True
    End Sub

    ''' <summary>
    ''' Only the reference is kept, replacing the core built in frmLogin_Load.
    ''' </summary>
    Public Sub setup(ByRef c As FreeportCore)
        core = c
    End Sub

    Private Sub BTNCreateAccount_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BTNCreateAccount.Click
        core.openURL(My.Resources.strSignupURL)
    End Sub

    ''' <summary>
    ''' This runs off the UI thread, queued from frmLogin_Load. Me.Invoke blocks until the UI thread
    ''' has run the delegate, so aryParams (one argument) and aryParams2 (two arguments) can be
    ''' refilled and reused safely between calls.
    ''' </summary>
    Private Sub loadCore(ByVal state As Object)
        Dim aryParams(0) As Object
        Dim aryParams2(1) As Object
        Dim uStatus As Freeport2.ChubCay.updateStatus

        aryParams(0) = "FreePort VM: Initializing..."
        Me.Invoke(diSetStatusText, aryParams)
        aryParams(0) = core.versionNumber
        Me.Invoke(diSetVersionText, aryParams)

        ' On first run no "seenOpen" value exists, so the welcome page opens once and the marker
        ' is written to stop it reopening.
        If (core.regRead("seenOpen") Is Nothing) Then
            core.openURL(My.Resources.strWelcomeURL)
            core.regWrite("seenOpen", "1")
        End If

        Dim savedLoginInfo As String() = core.loadLoginAndPass()

        ' The box is ticked only when both saved values exist and are non-empty. For example, a
        ' saved name with an empty password fills the name box below but leaves the box unticked.
        If (Not savedLoginInfo(0) Is Nothing) And (Not savedLoginInfo(1) Is Nothing) Then
            If (savedLoginInfo(0).Length > 0) And (savedLoginInfo(1).Length > 0) Then
                aryParams2(0) = Me.CHKSaveInfo
                aryParams2(1) = True
                Me.Invoke(diSetControlChecked, aryParams2)
            End If
        End If

        ' Both text boxes are filled whether or not the saved values were empty or Nothing.
        aryParams2(0) = Me.TBXUsername
        aryParams2(1) = savedLoginInfo(0)
        Me.Invoke(diSetControlText, aryParams2)

        aryParams2(0) = Me.TBXPassword
        aryParams2(1) = savedLoginInfo(1)
        Me.Invoke(diSetControlText, aryParams2)

        aryParams(0) = "FreePort VM: Searching for server..."
        Me.Invoke(diSetStatusText, aryParams)

        ' The service status decides whether loading goes on. UnableToConnect always exits.
        ' UpdateAvailable exits only if the user accepts the download. UpdateRequired exits
        ' whatever the answer. Any other status falls through to Ready.
        uStatus = core.setupWebService()
        If (uStatus = ChubCay.updateStatus.UnableToConnect) Then
            TopMostMessageBox.Show("Could not connect to remote host!  " & core.appName & " will now exit", core.appName, MessageBoxButtons.OK)
            ' Exit Sub follows Application.Exit so the buttons are never re-enabled on a path that
            ' is shutting down.
            Application.Exit()
            Exit Sub
        ElseIf (uStatus = ChubCay.updateStatus.UpdateAvailable) Then
            If (TopMostMessageBox.Show("Your copy of Freeport VM is out of date, but may still be used for now.  Would you like to download an update now?", core.appName, MessageBoxButtons.YesNo) = Windows.Forms.DialogResult.Yes) Then
                core.openURL(My.Resources.strDownloadURL)
                Application.Exit()
                Exit Sub
            End If
        ElseIf (uStatus = ChubCay.updateStatus.UpdateRequired) Then
            If (TopMostMessageBox.Show("Your copy of Freeport VM is out of date and cannot be used.  Would you like to download an update now?", core.appName, MessageBoxButtons.YesNo) = Windows.Forms.DialogResult.Yes) Then
                core.openURL(My.Resources.strDownloadURL)
            End If
            Application.Exit()
            Exit Sub
        End If

        aryParams(0) = "FreePort VM: Ready"
        ' Profiles are refreshed before the buttons are enabled, so Connect and Advanced become
        ' usable only after this finishes.
        core.updateProfiles()
        Me.Invoke(diSetStatusText, aryParams)
        Me.Invoke(diEnableButtons)
    End Sub

    ''' <summary>
    ''' Load order matters. The delegates must exist, and core must be constructed with this form,
    ''' before loadCore is queued, because loadCore uses both at once.
    ''' </summary>
    Private Sub frmLogin_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' This is called directly rather than through Invoke because Load already runs on the UI
        ' thread.
        setStatusText("FreePort VM: Initializing...")

        diEnableButtons = New delEnableButtons(AddressOf enableButtons)
        diSetControlChecked = New delSetControlChecked(AddressOf setControlChecked)
        diSetControlText = New delSetControlText(AddressOf setControlText)
        diSetStatusText = New delSetStatusText(AddressOf setStatusText)
        diSetVersionText = New delSetVersionText(AddressOf setVersionText)

        disableButtons()
        core = New FreeportCore(Me)

        Threading.ThreadPool.QueueUserWorkItem(AddressOf loadCore)
    End Sub
    ''' <summary>
    ''' This is reached only through diEnableButtons at the end of a successful loadCore. It also
    ''' moves focus to Connect and raises the form.
    ''' </summary>
    Private Sub enableButtons()
        BTNAdvanced.Enabled = True
        BTNCancel.Enabled = True
        BTNConnect.Enabled = True
        BTNCreateAccount.Enabled = True
        BTNConnect.Focus()
        Me.BringToFront()
    End Sub
    ''' <summary>
    ''' BTNUseFile and the link labels are not included here, so they stay clickable while loadCore
    ''' is still running.
    ''' </summary>
    Private Sub disableButtons()
        BTNAdvanced.Enabled = False
        BTNCancel.Enabled = False
        BTNConnect.Enabled = False
        BTNCreateAccount.Enabled = False
    End Sub

    Private Sub setControlChecked(ByVal ctrl As CheckBox, ByVal chk As Boolean)
        ctrl.Checked = chk
    End Sub
    Private Sub setControlText(ByVal ctrl As Control, ByVal str As String)
        ctrl.Text = str
    End Sub
    Private Sub setStatusText(ByVal str As String)
        STBStatus01.Text = str
    End Sub
    Private Sub setVersionText(ByVal str As String)
        SBPVersionNum.Text = str
    End Sub

    ''' <summary>
    ''' The login form is hidden, not closed, so it and its field values remain for when it is shown
    ''' again.
    ''' </summary>
    Private Sub BTNAdvanced_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BTNAdvanced.Click
        core.fAdvanced.Show()
        Me.Hide()
    End Sub

    Private Sub LNKForgotPWD_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles LNKForgotPWD.LinkClicked
        core.openURL(My.Resources.strRecoverPasswordURL)
    End Sub

    Private Sub LNKAdmin_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles LNKAdmin.LinkClicked
        core.openURL(My.Resources.strAdminPage)
    End Sub

    ''' <summary>
    ''' This follows the same login flow as Connect, but it first copies a chosen .wmv file to
    ''' core.writeFile and opens the recipients form instead of the capture form.
    ''' </summary>
    Private Sub BTNUseFile_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BTNUseFile.Click
        Dim lrLoginResult As ChubCay.loginResult
        If (Not core.isProfileValid) Then
            MessageBox.Show("Please select a profile from the Advanced dialog", core.appName, MessageBoxButtons.OK, MessageBoxIcon.Information)
            Exit Sub
        End If

        Using ofdVideo As OpenFileDialog = New OpenFileDialog
            ofdVideo.CheckFileExists = True
            ofdVideo.DefaultExt = "wmv"
            ofdVideo.Filter = "Windows Media (*.wmv)|*.wmv"

            ' Cancelling the dialog returns before the copy and before any login attempt.
            If ofdVideo.ShowDialog = DialogResult.Cancel Then Exit Sub

            ' The copy replaces a core.writeFile left by an earlier attempt. It is made before the
            ' login, so it stays even if the login fails.
            IO.File.Copy(ofdVideo.FileName, core.writeFile, True)
        End Using

        ' BTNConnect is toggled here rather than BTNUseFile, so this button stays enabled while
        ' svcLogin runs.
        BTNConnect.Enabled = False
        If (Not CHKSaveInfo.Checked) Then
            core.saveLoginAndPass("", "")
        End If

        lrLoginResult = core.svcLogin(TBXUsername.Text, TBXPassword.Text)

        ' The branches match the Connect handler; only the form shown on success differs.
        If lrLoginResult = ChubCay.loginResult.OK Then
            core.frmResetForms()
            core.fRecipients.Show()
            Me.Hide()
            If (CHKSaveInfo.Checked) Then
                core.saveLoginAndPass(TBXUsername.Text, TBXPassword.Text)
            End If
        ElseIf lrLoginResult = ChubCay.loginResult.InternalError Then
            MessageBox.Show("The system could not log you in!", core.appName, MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
        ElseIf lrLoginResult = ChubCay.loginResult.NamePasswordMismatch Then
            MessageBox.Show("The system could not log you in!  Verify your user name and password", core.appName, MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
        ElseIf lrLoginResult = ChubCay.loginResult.NotActive Then
            MessageBox.Show("Your account is not active yet!", core.appName, MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
        ElseIf lrLoginResult = ChubCay.loginResult.AccountCanceled Then
            MessageBox.Show("Your account has been canceled!", core.appName, MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
        End If

        BTNConnect.Enabled = True
    End Sub
End Class
