' Plays back the recording named by the shared core object through the Lucaya1 control, keeping
' the Play, Pause and Stop buttons in step with the control's state. The Prev and Next buttons
' switch the control to NOTHING and hand over to the capture or recipients form held by core. A
' system session handler stops playback when the console disconnects, and a user close offers to
' delete the recording and return to login. Every handler reads core, so setup must run before the
' form is used.
Imports Microsoft.Win32
Imports LucayaCS
Public Class frmPlay

    Private core As FreeportCore

    Public Property Mode As OutputMode
        Get
            Return Lucaya1.Mode
        End Get
        Set(value As OutputMode)
            Lucaya1.Mode = value
        End Set
    End Property

    Public Property State As OutputState
        Get
            Return Lucaya1.State
        End Get
        Set(value As OutputState)
            Lucaya1.State = value
        End Set
    End Property

    ''' <summary>
    ''' Until this runs, core is Nothing and any button handler that uses it fails.
    ''' </summary>
    Public Sub setup(ByRef c As FreeportCore)
        core = c
    End Sub

    Private Sub BTNPrev_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BTNPrev.Click
        BTNPrev.Enabled = False
        ' Mode is set to NOTHING before the form switch, so the control is not left playing behind
        ' a hidden form.
        Lucaya1.Mode = OutputMode.NOTHING
        core.fCapture.Show()
        Me.Hide()
        BTNPrev.Enabled = True
    End Sub

    Private Sub BTNNext_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BTNNext.Click
        BTNNext.Enabled = False
        Lucaya1.Mode = OutputMode.NOTHING
        core.fRecipients.Show()
        Me.Hide()
        ' Focus is set after this form hides, so it lands on the recipients grid of the form now
        ' showing.
        core.fRecipients.DGVAddresses.Focus()
        BTNNext.Enabled = True

    End Sub

    Private Sub frmPlay_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed

    End Sub

    Private Sub BTNPlay_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BTNPlay.Click
        ' The file name is read from core on every click, so the current recording is played.
        ' Filename and Mode are set before State changes to PLAYING.
        Lucaya1.Filename = core.writeFile
        Lucaya1.Mode = OutputMode.PLAY
        Lucaya1.State = OutputState.PLAYING
        BTNPause.Enabled = True
        BTNStop.Enabled = True
    End Sub

    Private Sub BTNPause_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BTNPause.Click

        BTNPause.Enabled = False
        ' Stop stays enabled while paused. Play resumes by resetting the file and mode.
        Lucaya1.State = OutputState.PAUSED
        BTNPlay.Enabled = True
    End Sub

    Private Sub BTNStop_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BTNStop.Click
        BTNPause.Enabled = False
        BTNStop.Enabled = False
        Lucaya1.State = OutputState.CLOSED
        BTNPlay.Enabled = True
    End Sub

    Private Sub frmPlay_Load(sender As Object, e As EventArgs) Handles Me.Load
        ' This is paired with the RemoveHandler in Disposed.
        AddHandler SystemEvents.SessionSwitch, AddressOf Me.evhSysSessionSwitch

    End Sub

    Private Sub frmPlay_Disposed(sender As Object, e As EventArgs) Handles Me.Disposed
        ' The event is static, so it would keep this form alive and call it after disposal.
        RemoveHandler SystemEvents.SessionSwitch, AddressOf Me.evhSysSessionSwitch
    End Sub

    ''' <summary>
    ''' If the video player is playing or paused, then stop it, then close it.
    ''' </summary>
    ''' <remarks></remarks>
    Public Sub stopLucaya()
        ' The guard limits the button changes to an active player. Setting CLOSED on an idle
        ' player is skipped.
        If (Lucaya1.State = OutputState.PLAYING) Or (Lucaya1.State = OutputState.PAUSED) Then
            BTNPause.Enabled = False
            BTNStop.Enabled = False
            Lucaya1.State = OutputState.CLOSED
            BTNPlay.Enabled = True
        End If
    End Sub

    Private Sub evhSysSessionSwitch(ByVal sender As Object, ByVal e As SessionSwitchEventArgs)
        ' Only a console disconnect stops playback. Other session reasons, such as a lock, are
        ' ignored.
        If e.Reason = SessionSwitchReason.ConsoleDisconnect Then
            stopLucaya()
        End If
    End Sub

    Private Sub evhLucaya_StateChanged(sender As Lucaya, state As OutputState) Handles Lucaya1.StateChangedEvent
        ' Resetting the buttons here covers a CLOSED state from any source, not just the Stop
        ' button.
        If state = OutputState.CLOSED Then
            BTNPlay.Enabled = True
            BTNPause.Enabled = False
            BTNStop.Enabled = False
        End If
    End Sub

    Private Sub frmPlay_FormClosing(sender As Object, e As FormClosingEventArgs) Handles Me.FormClosing
        'If the user clicks the close button, hide this form, and go to login. Only confirm the close operation once.

        If core.closeConfirmed Then
            ' Once core.closeConfirmed is set, closing goes ahead without any prompt.
            Return
        End If

        ' Other close reasons, such as system shutdown, are not intercepted.
        If (e.CloseReason = CloseReason.UserClosing) Then

            ' Cancel is set before the prompt, so the form stays open even when the user answers
            ' No.
            e.Cancel = True 'abort closing

            ' Any answer other than No counts as consent to delete.
            If MessageBox.Show(My.Resources.strDelRecordedVidConfirm, "Freeport VM", MessageBoxButtons.YesNo, MessageBoxIcon.Question) <> Windows.Forms.DialogResult.No Then
                Lucaya1.Mode = OutputMode.NOTHING
                core.deleteVideo() 'Delete recorded video
                Me.Hide() 'hide this form
                core.fLogin.Show() 'display login instead
            End If

        End If
    End Sub
End Class
