''' <summary>
''' Reads the default Outlook contacts folder through COM interop and lists each contact with an
''' SMTP primary address as a pre-checked row in a grid, then passes the checked rows to the core's
''' svcAddContact when Import is clicked. The core reference comes from setup, and both the Shown
''' handler and the import read it, so setup has to run before the form is shown. While a loop runs,
''' both buttons are disabled. The grid handlers keep rows that lack a name or email unchecked, so
''' those rows are skipped on import.
''' </summary>
Public Class frmImportContacts

    Public Sub New()
        ' This call is required by the Windows Form Designer.
        InitializeComponent()
        ' Add any initialization after the InitializeComponent() call.
    End Sub


    Private Sub frmImportContacts_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
    End Sub



    Private Sub frmImportContacts_Shown(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Shown

        Dim objOutlook As Microsoft.Office.Interop.Outlook.Application

        Try
            ' This instance exists only as a probe: if Outlook cannot be created, the COMException
            ' closes the form before any further Outlook calls are made.
            Dim testOutlook As Microsoft.Office.Interop.Outlook.Application = New Microsoft.Office.Interop.Outlook.ApplicationClass
        Catch ex As System.Runtime.InteropServices.COMException
            MessageBox.Show("You do not appear to have a compatible version of Microsoft Outlook installed.  Freeport VM cannot import your outlook contacts.", core.appName)
            Me.Close()
            Exit Sub
        End Try

        objOutlook = New Microsoft.Office.Interop.Outlook.ApplicationClass

        Dim objNameSpace As Microsoft.Office.Interop.Outlook.NameSpace = objOutlook.GetNamespace("mapi")
        ' Logs on with the "Outlook" profile, no dialog (False) and a new session (True);
        ' Missing.Value stands in for the password.
        objNameSpace.Logon("Outlook", System.Reflection.Missing.Value, False, True)
        Dim fld As Microsoft.Office.Interop.Outlook.MAPIFolder = objNameSpace.GetDefaultFolder(Microsoft.Office.Interop.Outlook.OlDefaultFolders.olFolderContacts)

        Dim items As Microsoft.Office.Interop.Outlook.Items = fld.Items
        Dim item As Microsoft.Office.Interop.Outlook.ContactItem

        BTNCancel.Enabled = False
        BTNImport.Enabled = False

        Try

            ' Outlook collections are 1-based, so the bar and the loop both run from 1 to Count.
            PRBProgress.Minimum = 1
            PRBProgress.Maximum = items.Count

            For i As Integer = 1 To items.Count

                Try
                    ' Contacts folders can hold items that are not ContactItem, such as
                    ' distribution lists; the cast then throws InvalidCastException, which is
                    ' caught below and the item skipped.
                    item = items.Item(i)

                    ' Addresses of any other type are skipped, for example Exchange-style
                    ' addresses.
                    If item.Email1AddressType = "SMTP" Then
                        DGV.Rows.Add(True, item.FirstName, item.LastName, item.Email1Address)
                    End If

                Catch ex1 As System.Runtime.InteropServices.COMException

                Catch ex2 As System.InvalidCastException

                End Try

                PRBProgress.Value = i
                ' Lets the progress bar repaint during a long folder scan; the buttons were
                ' disabled above so they cannot be clicked while it runs.
                Application.DoEvents()

            Next

        Catch ex As Exception
            MessageBox.Show(ex.ToString, core.appName)
        Finally
            ' Runs after errors too, so the session is always logged off and the buttons come
            ' back.
            objNameSpace.Logoff()
            objOutlook = Nothing
            objNameSpace = Nothing
            items = Nothing
            item = Nothing
            BTNCancel.Enabled = True
            BTNImport.Enabled = True
        End Try

    End Sub


    Private core As FreeportCore

    ''' <summary>
    ''' Must be called before the form is shown.
    ''' </summary>
    Public Sub setup(ByRef core As FreeportCore)
        Me.core = core
    End Sub

    Private Sub BTNImport_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BTNImport.Click

        BTNCancel.Enabled = False
        BTNImport.Enabled = False

        PRBProgress.Minimum = 0
        ' Every row advances the bar, checked or not, so it ends at exactly Maximum.
        PRBProgress.Maximum = DGV.Rows.Count
        PRBProgress.Value = 0

        For Each row As DataGridViewRow In DGV.Rows
            If CBool(row.Cells("DGVColChecked").Value) = True Then
                core.svcAddContact(CStr(row.Cells("DGVColfirstName").Value), CStr(row.Cells("DGVColLastName").Value), CStr(row.Cells("DGVColEmail").Value))
            End If
            PRBProgress.Value += 1
        Next

        ' The caller reads OK here versus Cancel from BTNCancel.
        DialogResult = System.Windows.Forms.DialogResult.OK
        Me.Close()

    End Sub
    Private Sub BTNCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BTNCancel.Click
        DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.Close()
    End Sub

    Private Sub DGV_CellFormatting(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellFormattingEventArgs) Handles DGV.CellFormatting
        ' Only the three text columns are checked for missing values.
        If e.ColumnIndex <> DGVColEmail.Index And e.ColumnIndex <> DGVColFirstName.Index And e.ColumnIndex <> DGVColLastName.Index Then Exit Sub
        ' A missing value marks the cell red and unchecks the row so it will not be imported.
        If DGV.Rows(e.RowIndex).Cells(e.ColumnIndex).Value Is Nothing Then
            e.CellStyle.BackColor = Color.Red
            ' Under Mono, setting the value again repaints the row, which formats it again, without end.
            If False.Equals(DGV.Rows(e.RowIndex).Cells(DGVColChecked.Name).Value) Then Exit Sub
            ' If the checkbox cell's value type is not Boolean, it is set to Boolean before False
            ' is stored.
            If DGV.Rows(e.RowIndex).Cells(DGVColChecked.Name).ValueType Is GetType(Boolean) Then
                DGV.Rows(e.RowIndex).Cells(DGVColChecked.Name).Value = False
            Else
                DGV.Rows(e.RowIndex).Cells(DGVColChecked.Name).ValueType = GetType(Boolean)
                DGV.Rows(e.RowIndex).Cells(DGVColChecked.Name).Value = False
            End If
        End If
    End Sub

    Private Sub evtDGV_DataError(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewDataErrorEventArgs) Handles DGV.DataError
        ' Swallows grid data errors instead of letting them raise an exception.
        e.ThrowException = False
    End Sub

    Private Sub DGV_CellEndEdit(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DGV.CellEndEdit
        If e.ColumnIndex <> DGVColChecked.Index Then Exit Sub

        ' Checking a row that has an empty email, first name or last name is undone right after
        ' the edit ends.
        If CBool(DGV.Rows(e.RowIndex).Cells(DGVColChecked.Index).Value) = True AndAlso (DGV.Rows(e.RowIndex).Cells(DGVColEmail.Index).Value Is Nothing Or DGV.Rows(e.RowIndex).Cells(DGVColFirstName.Index).Value Is Nothing Or DGV.Rows(e.RowIndex).Cells(DGVColLastName.Index).Value Is Nothing) Then

            DGV.Rows(e.RowIndex).Cells(e.ColumnIndex).Value = False
        End If
    End Sub
End Class
