''' <summary>
''' A dialog that collects a first name, last name and e-mail address, whose properties read and
''' write the text boxes directly so a caller can preset values and read them back after closing.
''' Each field is cut to 200 characters as it changes, including text set through the properties. OK
''' closes the dialog only when all three fields are filled and the e-mail matches the pattern;
''' otherwise a message shows and it stays open.
''' </summary>
Public Class frmAddContact

    Public Property Email() As String
        Get
            Return TBXEmail.Text
        End Get
        Set(ByVal value As String)
            TBXEmail.Text = value
        End Set
    End Property

    Public Property FirstName() As String
        Get
            Return TBXFirstName.Text
        End Get
        Set(ByVal value As String)
            TBXFirstName.Text = value
        End Set
    End Property

    Public Property LastName() As String
        Get
            Return TBXLastName.Text
        End Get
        Set(ByVal value As String)
            TBXLastName.Text = value
        End Set
    End Property

    Private Sub BTNOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BTNOK.Click
        Dim myRegEx As New System.Text.RegularExpressions.Regex("\w+([-+.']\w+)*@\w+([-.]\w+)*\.\w+([-.]\w+)*")

        If TBXEmail.Text.Length = 0 Or TBXFirstName.Text.Length = 0 Or TBXLastName.Text.Length = 0 Then
            MessageBox.Show("You must enter a name and e-mail address", "Freeport VM", _
            MessageBoxButtons.OK, MessageBoxIcon.Information)

        ElseIf myRegEx.IsMatch(TBXEmail.Text) = False Then
            MessageBox.Show("Please enter a valid email address", "Freeport VM", MessageBoxButtons.OK)

        Else
            ' Setting DialogResult makes ShowDialog return OK to the caller.
            Me.DialogResult = Windows.Forms.DialogResult.OK
            Me.Close()
        End If
    End Sub

    Private Sub TBXFirstName_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TBXFirstName.TextChanged
        If TBXFirstName.Text.Length > 200 Then
            ' Assigning Text raises TextChanged again, but the length is then 200, so it stops; a
            ' 250-character paste keeps its first 200.
            TBXFirstName.Text = TBXFirstName.Text.Substring(0, 200)
        End If
    End Sub

    Private Sub TBXLastName_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TBXLastName.TextChanged
        If TBXLastName.Text.Length > 200 Then
            TBXLastName.Text = TBXLastName.Text.Substring(0, 200)
        End If
    End Sub

    Private Sub TBXEmail_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TBXEmail.TextChanged
        If TBXEmail.Text.Length > 200 Then
            TBXEmail.Text = TBXEmail.Text.Substring(0, 200)
        End If
    End Sub

    Private Sub frmAddContact_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

    End Sub
End Class
