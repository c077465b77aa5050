''' <summary>
''' The core of the program: it holds the windows, the settings kept in the registry, the
''' recording and the calls to the ChubCay web service that the windows make.
''' </summary>
Public Class FreeportCore

    Public ReadOnly appName As String = "Freeport VM"
    ''' <summary>
    ''' The program's own version, sent to greet and shown in the login window's status bar.
    ''' </summary>
    Public ReadOnly versionNumber As String = My.Application.Info.Version.ToString

    Public fLogin As frmLogin
    Public fAdvanced As frmAdvanced
    Public fCapture As frmCapture
    Public fPlay As frmPlay
    Public fRecipients As frmRecipients
    Public fUpload As frmUpload

    ''' <summary>
    ''' Set by CloseApp, so that the windows' FormClosing handlers let the program end.
    ''' </summary>
    Public closeConfirmed As Boolean = False

    ''' <summary>
    ''' The recording, kept in the user's temporary folder, and the name it is uploaded under.
    ''' </summary>
    Public ReadOnly writeFile As String = IO.Path.Combine(IO.Path.GetTempPath(), "FreeportVM.wmv")
    Public ReadOnly writeFileName As String = IO.Path.GetFileName(writeFile)

    ''' <summary>
    ''' The encoding profiles that the service offers, read by updateProfiles.
    ''' </summary>
    Public profiles As ChubCay.Profile() = {}

    Private Const regKey As String = "HKEY_CURRENT_USER\Software\Freeport VM"
    Private ws As ChubCay.ChubCay
    Private token As Integer
    Private uploadID As String

    Public Sub New(ByVal login As frmLogin)
        fLogin = login
        fAdvanced = New frmAdvanced
        fAdvanced.setup(Me)
        frmResetForms()
    End Sub

    ''' <summary>
    ''' Gives each login fresh capture, play, recipients and upload windows.
    ''' </summary>
    Public Sub frmResetForms()
        For Each f As Form In New Form() {fCapture, fPlay, fRecipients, fUpload}
            If f IsNot Nothing Then f.Dispose()
        Next
        fCapture = New frmCapture
        fCapture.setup(Me)
        fPlay = New frmPlay
        fPlay.setup(Me)
        fRecipients = New frmRecipients
        fRecipients.setup(Me)
        fUpload = New frmUpload
        fUpload.setup(Me)
    End Sub

    Public Sub CloseApp()
        closeConfirmed = True
        Application.Exit()
    End Sub

    ''' <summary>
    ''' Opens a page in the browser; where the shell cannot open it (as under Mono), xdg-open does.
    ''' </summary>
    Public Sub openURL(ByVal url As String)
        Try
            Process.Start(url)
        Catch ex As ComponentModel.Win32Exception
            Process.Start("xdg-open", url)
        End Try
    End Sub

    Public Function regRead(ByVal name As String) As String
        Return My.Computer.Registry.GetValue(regKey, name, Nothing)
    End Function

    Public Sub regWrite(ByVal name As String, ByVal value As String)
        My.Computer.Registry.SetValue(regKey, name, value)
    End Sub

    Public Sub saveLoginAndPass(ByVal login As String, ByVal password As String)
        regWrite("login", login)
        regWrite("password", password)
    End Sub

    Public Function loadLoginAndPass() As String()
        Return New String() {regRead("login"), regRead("password")}
    End Function

    ''' <summary>
    ''' Connects to the service named in the settings and tells it this program's version.
    ''' </summary>
    Public Function setupWebService() As ChubCay.updateStatus
        Try
            ws = New ChubCay.ChubCay
            Return ws.greet(versionNumber)
        Catch ex As Net.WebException
            Return ChubCay.updateStatus.UnableToConnect
        End Try
    End Function

    Public Sub updateProfiles()
        profiles = ws.getProfiles()
    End Sub

    ''' <summary>
    ''' True when the profile chosen in the Advanced dialog is one the service offers.
    ''' </summary>
    Public ReadOnly Property isProfileValid() As Boolean
        Get
            Dim chosen As String = regRead("profile")
            Return Array.Exists(profiles, Function(p) p.Name = chosen)
        End Get
    End Property

    ''' <summary>
    ''' The password goes to the service as its UTF-8 bytes; the token kept is used by the later
    ''' calls.
    ''' </summary>
    Public Function svcLogin(ByVal login As String, ByVal password As String) As ChubCay.loginResult
        Try
            Dim attempt As ChubCay.LoginAttempt = ws.login070717(login, Text.Encoding.UTF8.GetBytes(password))
            token = attempt.Token
            Return attempt.Result
        Catch ex As Exception
            Return ChubCay.loginResult.InternalError
        End Try
    End Function

    Public ReadOnly Property maxContacts() As Integer
        Get
            Return ws.getMaxContacts()
        End Get
    End Property

    Public Function svcGetContacts() As ChubCay.Contact()
        Return ws.getContacts(token)
    End Function

    Public Function svcAddContact(ByVal firstName As String, ByVal lastName As String, ByVal email As String) As Boolean
        Return ws.addContact(token, firstName, lastName, email)
    End Function

    Public Function svcEditContact(ByVal ID As Integer, ByVal firstName As String, ByVal lastName As String, ByVal email As String) As Boolean
        Return ws.editContact(token, ID, firstName, lastName, email)
    End Function

    ''' <summary>
    ''' Removes the contact with this display name and e-mail, and returns the new list.
    ''' </summary>
    Public Function svcRemoveContact(ByVal name As String, ByVal email As String) As ChubCay.Contact()
        ws.removeContact(token, name, email)
        Return svcGetContacts()
    End Function

    Public Sub deleteVideo()
        If IO.File.Exists(writeFile) Then IO.File.Delete(writeFile)
    End Sub

    ''' <summary>
    ''' Begins an upload and keeps its ID for the parts; True when the service gave one.
    ''' </summary>
    Public Function svcFileUploadStart(ByVal fileName As String, ByVal sendTime As Date, ByVal subject As String, ByVal message As String, ByVal addrs As String()) As Boolean
        Try
            uploadID = ws.uploadBegin(token, fileName, sendTime, subject, message, addrs)
            Return Not String.IsNullOrEmpty(uploadID)
        Catch ex As Exception
            Return False
        End Try
    End Function

    Public Function svcFileUploadPiece(ByVal data As Byte()) As Boolean
        Try
            Return ws.uploadPart(token, uploadID, data)
        Catch ex As Exception
            Return False
        End Try
    End Function

    ''' <summary>
    ''' The bytes of the upload that the service holds, 0 when it cannot be asked.
    ''' </summary>
    Public Function svcFileUploadedBytes() As Integer
        Try
            Return ws.uploadedBytes(token, uploadID)
        Catch ex As Exception
            Return 0
        End Try
    End Function

    Public Function svcFileUploadStop() As Boolean
        Try
            Return ws.uploadEnd(token, uploadID)
        Catch ex As Exception
            Return False
        End Try
    End Function
End Class
