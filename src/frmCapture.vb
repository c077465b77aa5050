Imports LucayaCS
Public Class frmCapture

    Private core As FreeportCore

    ''' <summary>
    ''' Must run before the window handles any event, as every handler reads core; frmResetForms
    ''' calls it right after creating the window.
    ''' </summary>
    Public Sub setup(ByRef c As FreeportCore)
        core = c
    End Sub

    ''' <summary>
    ''' Records to core.writeFile with the profile chosen in the Advanced dialog.
    ''' </summary>
    Private Sub BTNRecord_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BTNRecord.Click
        ' Record and Next stay off while recording, so the window cannot be left for the play
        ' window while the file is still being written; Stop turns them back on.
        BTNRecord.Enabled = False
        BTNNext.Enabled = False
        ' Filename and Profile are set before State, so the capture starts with this run's file
        ' and the profile last saved by the Advanced dialog.
        Lucaya1.Filename = core.writeFile
        Lucaya1.Profile = core.regRead("profile")
        Lucaya1.Mode = OutputMode.CAPTURE
        Lucaya1.State = OutputState.PLAYING
        BTNStop.Enabled = True
    End Sub

    Private Sub BTNStop_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BTNStop.Click
        BTNStop.Enabled = False
        Lucaya1.State = OutputState.CLOSED
        BTNRecord.Enabled = True
        BTNNext.Enabled = True
    End Sub

    Private Sub BTNNext_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BTNNext.Click
        BTNNext.Enabled = False
        Lucaya1.Mode = OutputMode.NOTHING
        core.fPlay.Show()
        Me.Hide()
        BTNNext.Enabled = True
    End Sub

    Private Sub frmCapture_FormClosing(ByVal sender As Object, ByVal e As FormClosingEventArgs) Handles Me.FormClosing
        If core.closeConfirmed Then
            Return
        End If

        ' Only a close by the user asks: the close is cancelled first, so No keeps the recording
        ' and the window, while Yes deletes the recording, hides the window and shows the login.
        If (e.CloseReason = CloseReason.UserClosing) Then
            e.Cancel = True
            If MessageBox.Show(My.Resources.strDelRecordedVidConfirm, "Freeport VM", MessageBoxButtons.YesNo, MessageBoxIcon.Question) <> Windows.Forms.DialogResult.No Then
                Lucaya1.Mode = OutputMode.NOTHING
                core.deleteVideo()
                Me.Hide()
                core.fLogin.Show()
            End If
        End If
    End Sub
End Class
