Imports System.Reflection

''' <summary>
''' Drives the program's windows from a test: pumps their events and answers their dialogs, the
''' message boxes of worker threads included, as a user would.
''' </summary>
Public Class UI
    Implements IDisposable

    Public Const Ready As String = "FreePort VM: Ready"
    ''' <summary>
    ''' The stand-in service's folder, where its settings, accounts and uploads are.
    ''' </summary>
    Public Shared ReadOnly ServiceData As String = Path.GetFullPath(Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "../../../../stubs/ChubCay/App_Data"))
    ''' <summary>
    ''' The pages that the program opened in the browser (xdg-open hands them to $BROWSER).
    ''' </summary>
    Public Shared ReadOnly BrowserLog As String = Path.Combine(Path.GetTempPath(), "freeport-browser.log")

    ''' <summary>
    ''' The texts of the message boxes shown, in order.
    ''' </summary>
    Public ReadOnly Said As New List(Of String)
    Private ReadOnly answers As New Queue(Of Action(Of Form))
    Private ReadOnly seen As New HashSet(Of Form)
    Private WithEvents robot As New Timer With {.Interval = 50}
    Private lastAnswer As DateTime
    Private ReadOnly logins As New List(Of frmLogin)
    Private ReadOnly serviceSettings As String = File.ReadAllText(Path.Combine(ServiceData, "service.txt"))

    Public Sub New()
        Microsoft.Win32.Registry.CurrentUser.DeleteSubKeyTree("Software\Freeport VM", False)
        Dim browser As String = Path.Combine(Path.GetTempPath(), "freeport-browser.sh")
        File.WriteAllText(browser, "#!/bin/sh" & vbLf & "echo ""$1"" >> " & BrowserLog & vbLf)
        Process.Start("chmod", "+x " & browser).WaitForExit()
        Environment.SetEnvironmentVariable("BROWSER", browser)
        File.Delete(BrowserLog)
        robot.Start()
    End Sub

    ''' <summary>
    ''' Closes every window left open and puts back the service's settings.
    ''' </summary>
    Public Sub Dispose() Implements IDisposable.Dispose
        robot.Stop()
        For Each login As frmLogin In logins
            Dim core As FreeportCore = CoreOf(login)
            If core IsNot Nothing Then
                For Each f As Form In New Form() {core.fAdvanced, core.fCapture, core.fPlay, core.fRecipients, core.fUpload}
                    f.Dispose()
                Next
            End If
            login.Dispose()
        Next
        For Each f As Form In Application.OpenForms.Cast(Of Form).ToArray()
            f.Dispose()
        Next
        File.WriteAllText(Path.Combine(ServiceData, "service.txt"), serviceSettings)
        Global.Freeport2.My.MySettings.Default.Item("Freeport2_ChubCay_ChubCay") = "http://localhost:8087/ChubCay.asmx"
    End Sub

    ''' <summary>
    ''' Sets a "name=value" line of the stand-in service's settings.
    ''' </summary>
    Public Sub SetServiceSetting(ByVal name As String, ByVal value As String)
        Dim file As String = Path.Combine(ServiceData, "service.txt")
        IO.File.WriteAllLines(file, IO.File.ReadAllLines(file).Select(Function(l) If(l.StartsWith(name & "="), name & "=" & value, l)))
    End Sub

    ''' <summary>
    ''' Handles events until the condition holds; fails after the given seconds.
    ''' </summary>
    Public Sub Pump(ByVal condition As Func(Of Boolean), Optional ByVal seconds As Integer = 20)
        Dim deadline As DateTime = DateTime.Now.AddSeconds(seconds)
        While Not condition()
            Assert.True(DateTime.Now < deadline, "timed out; said: " & String.Join(" | ", Said) & "; forms: " & String.Join(",", Application.OpenForms.Cast(Of Form).Select(Function(f) f.Name & f.Visible & f.Modal)))
            ' While a worker thread's dialog is up, it is answered from here and this thread does not
            ' paint: Mono's drawing is not safe on two threads at once.
            Dim dialog As Form = answerDialog()
            If dialog Is Nothing OrElse Not dialog.InvokeRequired Then Application.DoEvents()
            Threading.Thread.Sleep(20)
        End While
    End Sub

    Public Sub Wait(ByVal milliseconds As Integer)
        Dim until As DateTime = DateTime.Now.AddMilliseconds(milliseconds)
        Pump(Function() DateTime.Now > until)
    End Sub

    ''' <summary>
    ''' The next dialog that opens is answered by this action.
    ''' </summary>
    Public Sub Answer(ByVal action As Action(Of Form))
        answers.Enqueue(action)
    End Sub

    ''' <summary>
    ''' The next dialog that opens is answered by clicking its button with this text.
    ''' </summary>
    Public Sub Answer(ByVal button As String)
        Answer(Sub(f) Click(f, button))
    End Sub

    Public Shared Sub Click(ByVal f As Control, ByVal button As String)
        For Each c As Control In f.Controls
            If TypeOf c Is Button AndAlso c.Text.Replace("&", "") = button Then
                CType(c, Button).PerformClick()
                Return
            End If
            Click(c, button)
        Next
    End Sub

    Private Sub robot_Tick(ByVal sender As Object, ByVal e As EventArgs) Handles robot.Tick
        answerDialog()
    End Sub

    ''' <summary>
    ''' Notes the text of the dialog on top, answers it when an answer waits, and returns it.
    ''' </summary>
    Private Function answerDialog() As Form
        Dim dialog As Form = Application.OpenForms.Cast(Of Form).LastOrDefault(Function(f) f.Modal AndAlso f.Visible AndAlso Not f.IsDisposed)
        If dialog Is Nothing Then Return Nothing
        Dim text As FieldInfo = dialog.GetType().GetField("msgbox_text", BindingFlags.NonPublic Or BindingFlags.Instance)
        If seen.Add(dialog) AndAlso text IsNot Nothing Then Said.Add(CStr(text.GetValue(dialog)))
        ' A dialog with a disabled button is still busy.
        If answers.Count > 0 AndAlso (DateTime.Now - lastAnswer).TotalMilliseconds > 300 AndAlso dialog.Controls.OfType(Of Button).All(Function(b) b.Enabled) Then
            lastAnswer = DateTime.Now
            dialog.BeginInvoke(answers.Dequeue(), dialog)
        End If
        Return dialog
    End Function

    ''' <summary>
    ''' Opens the login window as the program does and waits until it is ready.
    ''' </summary>
    Public Function StartLogin() As frmLogin
        Dim login As frmLogin = NewLogin()
        login.Show()
        Pump(Function() login.STBStatus01.Text = Ready AndAlso login.BTNConnect.Enabled)
        Return login
    End Function

    ''' <summary>
    ''' A login window, as the program creates it, that the test closes with all its windows.
    ''' </summary>
    Public Function NewLogin() As frmLogin
        logins.Add(New frmLogin)
        Return logins.Last
    End Function

    Public Shared Function CoreOf(ByVal login As frmLogin) As FreeportCore
        Return CType(GetType(frmLogin).GetField("core", BindingFlags.NonPublic Or BindingFlags.Instance).GetValue(login), FreeportCore)
    End Function

    ''' <summary>
    ''' Chooses a profile, logs in and waits for the capture window.
    ''' </summary>
    Public Function SignIn(ByVal window As frmLogin, Optional ByVal user As String = "demo") As FreeportCore
        Dim core As FreeportCore = CoreOf(window)
        core.regWrite("profile", "Low quality")
        window.TBXUsername.Text = user
        window.TBXPassword.Text = user
        window.BTNConnect.PerformClick()
        Pump(Function() core.fCapture.Visible)
        Return core
    End Function

    ''' <summary>
    ''' Records a few blocks in the capture window and goes on to the play window.
    ''' </summary>
    Public Sub Record(ByVal core As FreeportCore)
        core.fCapture.BTNRecord.PerformClick()
        Wait(1000)
        core.fCapture.BTNStop.PerformClick()
        core.fCapture.BTNNext.PerformClick()
    End Sub

    ''' <summary>
    ''' From the play window to the recipients window, with only these contacts at the service.
    ''' </summary>
    Public Function ShowRecipients(ByVal core As FreeportCore, ByVal ParamArray contacts As String()) As frmRecipients
        For Each c As ChubCay.Contact In core.svcGetContacts()
            core.svcRemoveContact(c.firstName & " " & c.lastName, c.email)
        Next
        For Each c As String In contacts
            Dim f As String() = c.Split(","c)
            core.svcAddContact(f(0), f(1), f(2))
        Next
        core.fPlay.BTNNext.PerformClick()
        Return core.fRecipients
    End Function

    Public Shared Function Names(ByVal recipients As frmRecipients) As String()
        Return recipients.DGVAddresses.Rows.Cast(Of DataGridViewRow).Select(Function(r) CStr(r.Cells(recipients.DGVColName.Name).Value)).ToArray()
    End Function
End Class
