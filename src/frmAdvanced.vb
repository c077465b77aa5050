Public Class frmAdvanced

    Private core As FreeportCore

    Public Sub setup(ByRef c As FreeportCore)
        core = c
    End Sub

    ''' <summary>
    ''' Lists the service's profiles each time the dialog is shown, with the chosen one selected.
    ''' </summary>
    Private Sub frmAdvanced_VisibleChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.VisibleChanged
        If Not Me.Visible Then Exit Sub
        LSTProfiles.Items.Clear()
        For Each p As ChubCay.Profile In core.profiles
            LSTProfiles.Items.Add(p.Name)
        Next
        LSTProfiles.SelectedItem = core.regRead("profile")
    End Sub

    ''' <summary>
    ''' The chosen profile is kept in the registry, so that it lasts from one run to the next.
    ''' </summary>
    Private Sub BTNOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BTNOK.Click
        If LSTProfiles.SelectedItem IsNot Nothing Then
            core.regWrite("profile", LSTProfiles.SelectedItem)
        End If
        returnToLogin()
    End Sub

    Private Sub BTNCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BTNCancel.Click
        returnToLogin()
    End Sub

    Private Sub frmAdvanced_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        If core.closeConfirmed Then Exit Sub
        e.Cancel = True
        returnToLogin()
    End Sub

    Private Sub returnToLogin()
        Me.Hide()
        core.fLogin.Show()
    End Sub
End Class
