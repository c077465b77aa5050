''' <summary>
''' The recipients window: contacts from the service, Add, Edit, Remove and Import from Outlook.
''' </summary>
Public Class RecipientsTests
    Inherits UI

    ''' <summary>
    ''' Used as a queued answer, so the next dialog must be an add-contact window or the cast
    ''' throws; clicking OK hands the three values back to the window that opened it.
    ''' </summary>
    Private Shared Sub Fill(ByVal f As Form, ByVal firstName As String, ByVal lastName As String, ByVal email As String)
        Dim dialog As frmAddContact = CType(f, frmAddContact)
        dialog.FirstName = firstName
        dialog.LastName = lastName
        dialog.Email = email
        Click(f, "OK")
    End Sub

    <Fact>
    Public Sub ContactsAreSortedAndNextHandsTheTickedOnesToTheUploadWindow()
        Dim core As FreeportCore = SignIn(StartLogin())
        Record(core)
        ' ShowRecipients first removes every contact at the service and then adds these in the
        ' order given, so the grid's order comes from sorting by name and not from insertion: Zoe
        ' is added first but listed last.
        Dim recipients As frmRecipients = ShowRecipients(core, "Zoe,Adams,zoe@example.com", "Ann,Lee,ann@example.com", "Bob,King,bob@example.com")
        Assert.Equal({"Ann Lee", "Bob King", "Zoe Adams"}, Names(recipients))

        ' This OK answers the message box that Next shows while no row is ticked; Said records its
        ' text, and the upload window must stay hidden.
        Answer("OK")
        recipients.BTNNext.PerformClick()
        Assert.Equal({"Please select at least one recipient"}, Said)
        Assert.False(core.fUpload.Visible)

        ' After sorting, row 0 is Ann and row 2 is Zoe; the upload window receives their addresses
        ' in grid order, ann before zoe.
        recipients.DGVAddresses.Rows(0).Cells(recipients.DGVColChecked.Name).Value = True
        recipients.DGVAddresses.Rows(2).Cells(recipients.DGVColChecked.Name).Value = True
        recipients.BTNNext.PerformClick()
        Assert.Equal({"ann@example.com", "zoe@example.com"}, core.fUpload.recipients)
        Assert.True(core.fUpload.Visible AndAlso Not recipients.Visible)
    End Sub

    <Fact>
    Public Sub AddRefusesEmptyFieldsMalformedAddressesAndThePastMaximumThenEditAndRemove()
        Dim core As FreeportCore = SignIn(StartLogin())
        Record(core)
        Dim recipients As frmRecipients = ShowRecipients(core)
        ' Answers are used in the order dialogs open, so one Add click consumes all five: an empty
        ' last name, OK on its error, a malformed address, OK on its error, and finally a valid
        ' contact. The add dialog is therefore expected to reopen after each refusal.
        Answer(Sub(f) Fill(f, "Ann", "", "ann@example.com"))
        Answer("OK")
        Answer(Sub(f) Fill(f, "Ann", "Lee", "ann.example.com"))
        Answer("OK")
        Answer(Sub(f) Fill(f, "Ann", "Lee", "ann@example.com"))
        recipients.BTNAdd.PerformClick()
        Assert.Equal({"You must enter a name and e-mail address", "Please enter a valid email address"}, Said)
        Assert.Equal({"Ann Lee"}, Names(recipients))

        ' The service now allows one contact and Ann is already stored, so Add shows only the
        ' limit message, answered by the queued OK. The service still holds exactly one contact.
        ' UI.Dispose writes the original settings file back.
        SetServiceSetting("maxContacts", "1")
        Answer("OK")
        recipients.BTNAdd.PerformClick()
        Assert.Equal("You have already reached your maximum allowable number of contacts!", Said.Last)
        Assert.Single(core.svcGetContacts())

        ' Edit acts on the selected row; the new last name and address must reach both the grid
        ' and the service.
        recipients.DGVAddresses.Rows(0).Selected = True
        Answer(Sub(f) Fill(f, "Ann", "Long", "ann@example.org"))
        recipients.BTNEdit.PerformClick()
        Assert.Equal({"Ann Long"}, Names(recipients))
        Assert.Equal("ann@example.org", core.svcGetContacts().Single().email)

        recipients.DGVAddresses.Rows(0).Selected = True
        recipients.BTNRemove.PerformClick()
        Assert.Empty(Names(recipients))
        Assert.Empty(core.svcGetContacts())
    End Sub

    <Fact>
    Public Sub ImportListsTheSmtpContactsUnticksIncompleteRowsAndAddsTheTickedOnes()
        Dim core As FreeportCore = SignIn(StartLogin())
        Record(core)
        Dim recipients As frmRecipients = ShowRecipients(core)
        ' GetTempFileName creates an empty file. The variable first points at a path that does not
        ' exist, so the import fails with the Outlook message.
        Dim contacts As String = Path.GetTempFileName()
        Environment.SetEnvironmentVariable("FREEPORT_OUTLOOK_CONTACTS", contacts & ".missing")
        Answer("OK")
        recipients.BTNImportFromOutlook.PerformClick()
        Assert.Contains("compatible version of Microsoft Outlook", Said.Single())

        ' Fields are tab-separated as first name, last name, address and address type. Only the
        ' Ann, Cy and Dee lines are expected in the grid: the EX line and the two-field line do
        ' not appear.
        File.WriteAllLines(contacts, {"Ann" & vbTab & "Lee" & vbTab & "ann@example.com" & vbTab & "SMTP", "Bob" & vbTab & "King" & vbTab & "/o=Org/cn=bob" & vbTab & "EX", "Cy" & vbTab & "Noe" & vbTab & vbTab & "SMTP", "DistList" & vbTab & "Friends", "Dee" & vbTab & vbTab & "dee@example.com" & vbTab & "SMTP"})
        Environment.SetEnvironmentVariable("FREEPORT_OUTLOOK_CONTACTS", contacts)
        Dim rows As String() = Nothing
        Answer(Sub(f)
                   ' Cells are reversed, so each row reads address, last name, first name, tick.
                   ' An empty field leaves a doubled or leading space. The rows are read before
                   ' Import closes the dialog.
                   rows = CType(f, frmImportContacts).DGV.Rows.Cast(Of DataGridViewRow).Select(Function(r) String.Join(" ", r.Cells.Cast(Of DataGridViewCell).Reverse().Select(Function(c) c.FormattedValue))).ToArray()
                   Click(f, "Import")
               End Sub)
        recipients.BTNImportFromOutlook.PerformClick()
        ' Only Ann's row, which is complete, is ticked; Cy lacks an address and Dee lacks a last
        ' name.
        Assert.Equal({"ann@example.com Lee Ann True", " Noe Cy False", "dee@example.com  Dee False"}, rows)
        ' Only ticked rows are added, so Ann alone reaches the grid.
        Assert.Equal({"Ann Lee"}, Names(recipients))
        File.Delete(contacts)
    End Sub
End Class
