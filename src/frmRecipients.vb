' Shows the user's contacts in a grid as one step of a chain of forms, and lets the user add,
' edit, remove and import contacts before passing the checked e-mail addresses to the upload form.
' Each change goes through a core service call, and the grid is then rebuilt by buildContactList
' from the Contact array the service returns. setup must run before the form loads, because Load
' and every handler use core. Navigation hides this form and shows a sibling form held by core,
' and a close request is turned into a prompt about deleting the recorded video.
Imports LucayaCS

Public Class frmRecipients
    '--stores a reference to the core library
    Dim core As FreeportCore

    ''' <summary>
    ''' Keeps the shared core object that supplies service calls, settings and the sibling forms. It
    ''' must be set before Load, which reads the contacts through it.
    ''' </summary>
    Public Sub setup(ByRef c As FreeportCore)
        core = c
    End Sub

    Private Sub evhBTNPrevious_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BTNPrevious.Click
        ' Disabling the button blocks a second click during the switch. It is re-enabled after
        ' hiding so it works when this form is shown again.
        BTNPrevious.Enabled = False
        core.fCapture.Show()
        Me.Hide()
        BTNPrevious.Enabled = True
    End Sub

    Private Sub evhBTNNext_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BTNNext.Click
        '--collect the selected contacts
        Dim selectedContacts As New List(Of String)
        ' A row counts only when its checkbox cell converts to True, and then its e-mail cell is
        ' taken. For example, three rows with the first and third checked give two addresses.
        For Each c As DataGridViewRow In DGVAddresses.Rows
            If CBool(c.Cells(DGVColChecked.Name).Value) Then
                selectedContacts.Add(CStr(c.Cells(DGVColEmail.Name).Value))
            End If
        Next
        If selectedContacts.Count = 0 Then
            MessageBox.Show("Please select at least one recipient", core.appName)
            Exit Sub
        End If

        ' The recipients are handed over before the upload form is shown, so that form has them
        ' when it appears.
        BTNNext.Enabled = False
        '--stores the contacts in the appropriate object
        core.fUpload.recipients = selectedContacts.ToArray
        core.fUpload.Show()
        Me.Hide()
        BTNNext.Enabled = True
    End Sub

    Private Sub frmRecipients_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
    End Sub

    ''' <summary>
    ''' The limit is checked against the current row count, so with maxContacts at 50 and 50 rows
    ''' the dialog never opens.
    ''' </summary>
    Private Sub evhBTNAdd_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BTNAdd.Click
        '--verify maximum contacts has not been reached yet (arbitray contact limit to limit table space)
        If DGVAddresses.Rows.Count >= core.maxContacts Then
            MessageBox.Show("You have already reached your maximum allowable number of contacts!", core.appName)
            Exit Sub
        End If

        '--disable buttons
        Call disableButtons()
        Dim newItem As New frmAddContact()

        ' A contact is saved only on OK. On success the whole list is reloaded from the service
        ' instead of adding one row, so the grid holds the stored IDs.
        If newItem.ShowDialog() = Windows.Forms.DialogResult.OK Then
            If core.svcAddContact(newItem.TBXFirstName.Text, newItem.TBXLastName.Text, newItem.TBXEmail.Text) Then
                buildContactList(core.svcGetContacts())
            Else
                MessageBox.Show("Could not add contact", core.appName)
            End If
        End If


        '--re-enable buttons
        Call enableButtons()
    End Sub

    Private Sub evhBTNRemove_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BTNRemove.Click
        '--disable buttons
        Call disableButtons()

        ' The buttons were disabled above, so they must be re-enabled before this early exit.
        If DGVAddresses.SelectedRows.Count = 0 Then
            enableButtons()
            Exit Sub
        End If

        '--get the contact's email
        Dim cntEmail As String = DGVAddresses.SelectedRows(0).Cells(DGVColEmail.Name).Value
        ' Removal is keyed on the combined display name and the e-mail rather than the ID. The
        ' returned array rebuilds the grid directly.
        Dim cntName As String = DGVAddresses.SelectedRows(0).Cells(DGVColName.Name).Value

        '--request deletion
        buildContactList(core.svcRemoveContact(cntName, cntEmail))

        '--re-enable buttons
        Call enableButtons()
    End Sub

    Private Sub evhBTNEdit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BTNEdit.Click
        '--disable buttons
        Call disableButtons()

        If DGVAddresses.SelectedRows.Count = 0 Then
            enableButtons()
            Exit Sub
        End If

        '--get the contact's email
        Dim cntEmail As String = DGVAddresses.SelectedRows(0).Cells(DGVColEmail.Name).Value
        Dim cntFirstName As String = DGVAddresses.SelectedRows(0).Cells(DGVColFirstName.Name).Value
        Dim cntLastName As String = DGVAddresses.SelectedRows(0).Cells(DGVColLastName.Name).Value
        Dim ID As Integer = DGVAddresses.SelectedRows(0).Cells(DGVColID.Name).Value

        Dim dlgEdit As New frmAddContact()
        dlgEdit.Email = cntEmail
        dlgEdit.FirstName = cntFirstName
        dlgEdit.LastName = cntLastName

        '--request edit, if an edit really happened
        If dlgEdit.ShowDialog() = Windows.Forms.DialogResult.OK Then
            ' With Or, any single changed field triggers the edit, while OK with all three fields
            ' unchanged skips the service call.
            If dlgEdit.Email <> cntEmail Or dlgEdit.FirstName <> cntFirstName Or dlgEdit.LastName <> cntLastName Then
                If core.svcEditContact(ID, dlgEdit.FirstName, dlgEdit.LastName, dlgEdit.Email) Then
                    buildContactList(core.svcGetContacts())
                Else
                    MessageBox.Show("Could not edit contact", core.appName)
                End If
            End If
        End If
        '--re-enable buttons
        Call enableButtons()
    End Sub

    ''' <summary>
    ''' Clears and refills the grid. curItem is filled by each column's Index, so values land in the
    ''' right column whatever the column order, and it is reused for every row. Nothing entries are
    ''' skipped.
    ''' </summary>
    Private Function buildContactList(ByVal contacts() As Freeport2.ChubCay.Contact) As Boolean
        Dim curItem(6) As Object
        Dim ret As Boolean

        '--erase existing list
        DGVAddresses.Rows.Clear()

        '--enumerate each contact in the array and add them to the grid
        For Each curContact As Freeport2.ChubCay.Contact In contacts
            If Not curContact Is Nothing Then
                With curContact
                    curItem(DGVColID.Index) = .ID
                    curItem(DGVColChecked.Index) = .selected
                    ' The name column is the first name, a space and the last name, so "Ann" and
                    ' "Lee" give "Ann Lee". This value is the sort key and is also sent on
                    ' removal.
                    curItem(DGVColName.Index) = .firstName + " " + .lastName
                    curItem(DGVColEmail.Index) = .email
                    curItem(DGVColFirstName.Index) = .firstName
                    curItem(DGVColLastName.Index) = .lastName
                    DGVAddresses.Rows.Add(curItem)
                    ' Sorting after each add keeps the grid ascending by full name.
                    DGVAddresses.Sort(DGVColName, System.ComponentModel.ListSortDirection.Ascending)
                End With
            End If
        Next

        Return ret
    End Function

    Private Sub frmRecipients_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load
        '--builds the contact list
        buildContactList(core.svcGetContacts())
    End Sub

    ''' <summary>
    ''' Locks the four buttons while a dialog or service call runs, so no second action starts.
    ''' enableButtons reverses it.
    ''' </summary>
    Private Sub disableButtons()
        BTNAdd.Enabled = False
        BTNNext.Enabled = False
        BTNPrevious.Enabled = False
        BTNRemove.Enabled = False
    End Sub

    Private Sub enableButtons()
        BTNAdd.Enabled = True
        BTNNext.Enabled = True
        BTNPrevious.Enabled = True
        BTNRemove.Enabled = True
    End Sub

    Private Sub frmRecipients_Shown(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Shown
        DGVAddresses.Focus()
    End Sub

    Private Sub frmRecipients_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        ' Once core has confirmed the close, the form closes normally.
        If core.closeConfirmed Then Exit Sub

        ' Any answer other than No deletes the recorded video and returns to the login form.
        If MessageBox.Show(My.Resources.strDelRecordedVidConfirm, "Freeport VM", MessageBoxButtons.YesNo, MessageBoxIcon.Question) <> Windows.Forms.DialogResult.No Then
            core.deleteVideo()
            Me.Hide()
            core.fLogin.Show()
        End If
        ' The close is cancelled in every case, so this form is only ever hidden.
        e.Cancel = True
    End Sub


    Private Sub BTNImportFromOutlook_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BTNImportFromOutlook.Click
        Dim dlgImportFromOutlook As frmImportContacts
        dlgImportFromOutlook = New frmImportContacts
        dlgImportFromOutlook.setup(core)
        dlgImportFromOutlook.ShowDialog()
        If dlgImportFromOutlook.DialogResult = Windows.Forms.DialogResult.OK Then
            '--refresh the contact list
            buildContactList(core.svcGetContacts)
        End If
        ' Forms shown with ShowDialog are not disposed on close, so this is done here.
        dlgImportFromOutlook.Dispose()
    End Sub

    Private Sub DGVAddresses_DoubleClick(ByVal sender As System.Object, ByVal e As System.EventArgs)
        If DGVAddresses.SelectedRows.Count = 0 Then Exit Sub

        ' Toggles the first selected row's checkbox. CBool of an empty cell gives False, so a
        ' blank cell becomes checked.
        DGVAddresses.SelectedRows(0).Cells(DGVColChecked.Name).Value = Not CBool(DGVAddresses.SelectedRows(0).Cells(DGVColChecked.Name).Value)
    End Sub
End Class
