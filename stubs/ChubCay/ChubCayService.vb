' Stand-in for the ChubCay web service (binding ChubCaySoap, namespace http://tempuri.org/), with
' the operations that the program calls. Accounts are read from App_Data/accounts.txt, versions and
' the contact limit from App_Data/service.txt, profiles from App_Data/profiles; address books and
' sessions are kept while the service runs, and uploads are written under App_Data/uploads.
Imports System.Web
Imports System.Web.Services

<WebService([Namespace]:="http://tempuri.org/"), WebServiceBinding(Name:="ChubCaySoap", [Namespace]:="http://tempuri.org/")>
Public Class ChubCayService
    Inherits WebService

    Private Shared ReadOnly store As New Object
    Private Shared ReadOnly sessions As New Dictionary(Of Integer, String)
    Private Shared ReadOnly addressBooks As New Dictionary(Of String, List(Of Contact))
    Private Shared ReadOnly uploads As New Dictionary(Of String, Integer)
    Private Shared ReadOnly tokens As New Random()
    Private Shared lastContactID As Integer

    Private Shared Function dataPath(ByVal ParamArray parts As String()) As String
        Return Path.Combine({HttpRuntime.AppDomainAppPath, "App_Data"}.Concat(parts).ToArray())
    End Function

    ''' <summary>
    ''' A "name=value" line of App_Data/service.txt, read on each call.
    ''' </summary>
    Private Shared Function setting(ByVal name As String) As String
        Return File.ReadAllLines(dataPath("service.txt")).First(Function(l) l.StartsWith(name & "=")).Substring(name.Length + 1)
    End Function

    <WebMethod()>
    Public Function greet(ByVal version As String) As updateStatus
        Dim v As New Version(version)
        If v < New Version(setting("minimumVersion")) Then Return updateStatus.UpdateRequired
        If v < New Version(setting("currentVersion")) Then Return updateStatus.UpdateAvailable
        Return updateStatus.UpToDate
    End Function

    ''' <summary>
    ''' The password arrives as the bytes of its UTF-8 text.
    ''' </summary>
    <WebMethod()>
    Public Function login070717(ByVal name As String, ByVal password As Byte()) As LoginAttempt
        Dim attempt As New LoginAttempt With {.Result = loginResult.NamePasswordMismatch}
        For Each line As String In File.ReadAllLines(dataPath("accounts.txt"))
            Dim f As String() = line.Split(ControlChars.Tab)
            If f.Length = 3 AndAlso f(0) = name AndAlso f(1) = Text.Encoding.UTF8.GetString(password) Then
                If f(2) = "canceled" Then
                    attempt.Result = loginResult.AccountCanceled
                ElseIf f(2) <> "active" Then
                    attempt.Result = loginResult.NotActive
                Else
                    SyncLock store
                        attempt.Token = tokens.Next(1, Integer.MaxValue)
                        sessions(attempt.Token) = name
                    End SyncLock
                    attempt.Result = loginResult.OK
                End If
            End If
        Next
        Return attempt
    End Function

    <WebMethod()>
    Public Function getProfiles() As Profile()
        Return Directory.GetFiles(dataPath("profiles")).OrderBy(Function(f) f).Select(Function(f) New Profile With {.Name = Path.GetFileNameWithoutExtension(f), .Data = File.ReadAllBytes(f)}).ToArray()
    End Function

    <WebMethod()>
    Public Function getMaxContacts() As Integer
        Return CInt(setting("maxContacts"))
    End Function

    ''' <summary>
    ''' The address book of the token's account; Nothing for an unknown token.
    ''' </summary>
    Private Shared Function addressBook(ByVal token As Integer) As List(Of Contact)
        If Not sessions.ContainsKey(token) Then Return Nothing
        If Not addressBooks.ContainsKey(sessions(token)) Then addressBooks(sessions(token)) = New List(Of Contact)
        Return addressBooks(sessions(token))
    End Function

    <WebMethod()>
    Public Function getContacts(ByVal token As Integer) As Contact()
        SyncLock store
            Dim book As List(Of Contact) = addressBook(token)
            Return If(book Is Nothing, Nothing, book.ToArray())
        End SyncLock
    End Function

    <WebMethod()>
    Public Function addContact(ByVal token As Integer, ByVal firstName As String, ByVal lastName As String, ByVal email As String) As Boolean
        SyncLock store
            Dim book As List(Of Contact) = addressBook(token)
            If book Is Nothing OrElse book.Count >= getMaxContacts() Then Return False
            lastContactID += 1
            book.Add(New Contact With {.ID = lastContactID, .firstName = firstName, .lastName = lastName, .email = email})
            Return True
        End SyncLock
    End Function

    <WebMethod()>
    Public Function editContact(ByVal token As Integer, ByVal ID As Integer, ByVal firstName As String, ByVal lastName As String, ByVal email As String) As Boolean
        SyncLock store
            Dim book As List(Of Contact) = addressBook(token)
            Dim c As Contact = If(book Is Nothing, Nothing, book.Find(Function(x) x.ID = ID))
            If c Is Nothing Then Return False
            c.firstName = firstName
            c.lastName = lastName
            c.email = email
            Return True
        End SyncLock
    End Function

    ''' <summary>
    ''' Removes the contact whose display name ("first last") and e-mail are these.
    ''' </summary>
    <WebMethod()>
    Public Function removeContact(ByVal token As Integer, ByVal name As String, ByVal email As String) As Boolean
        SyncLock store
            Dim book As List(Of Contact) = addressBook(token)
            Return book IsNot Nothing AndAlso book.RemoveAll(Function(x) x.firstName & " " & x.lastName = name AndAlso x.email = email) > 0
        End SyncLock
    End Function

    ''' <summary>
    ''' Starts an upload in App_Data/uploads/ID: the file, and note.txt with what goes with it.
    ''' </summary>
    <WebMethod()>
    Public Function uploadBegin(ByVal _token As Integer, ByVal fileName As String, ByVal sendTime As Date, ByVal subject As String, ByVal message As String, ByVal addrs As String()) As String
        SyncLock store
            If Not sessions.ContainsKey(_token) Then Return Nothing
            Dim ID As String = Guid.NewGuid().ToString("N")
            Directory.CreateDirectory(dataPath("uploads", ID))
            File.WriteAllBytes(dataPath("uploads", ID, Path.GetFileName(fileName)), New Byte() {})
            File.WriteAllLines(dataPath("uploads", ID, "note.txt"), {"From: " & sessions(_token), "File: " & Path.GetFileName(fileName), "Send time: " & sendTime.ToString("s"), "Subject: " & subject, "Message: " & message, "To: " & String.Join(", ", addrs)})
            uploads(ID) = _token
            Return ID
        End SyncLock
    End Function

    ''' <summary>
    ''' The upload's file, or Nothing when the ID is unknown or not the token's.
    ''' </summary>
    Private Shared Function uploadFile(ByVal _token As Integer, ByVal ID As String) As String
        If ID Is Nothing OrElse Not uploads.ContainsKey(ID) OrElse uploads(ID) <> _token Then Return Nothing
        Return Directory.GetFiles(dataPath("uploads", ID)).First(Function(f) Path.GetFileName(f) <> "note.txt")
    End Function

    <WebMethod()>
    Public Function uploadPart(ByVal _token As Integer, ByVal ID As String, ByVal data As Byte()) As Boolean
        SyncLock store
            Dim target As String = uploadFile(_token, ID)
            If target Is Nothing Then Return False
            Using fs As New FileStream(target, FileMode.Append)
                fs.Write(data, 0, data.Length)
            End Using
            Return True
        End SyncLock
    End Function

    <WebMethod()>
    Public Function uploadedBytes(ByVal _token As Integer, ByVal ID As String) As Integer
        SyncLock store
            Dim target As String = uploadFile(_token, ID)
            Return If(target Is Nothing, 0, CInt(New FileInfo(target).Length))
        End SyncLock
    End Function

    <WebMethod()>
    Public Function uploadEnd(ByVal _token As Integer, ByVal ID As String) As Boolean
        SyncLock store
            If uploadFile(_token, ID) Is Nothing Then Return False
            File.AppendAllText(dataPath("uploads", ID, "note.txt"), "Complete: yes" & Environment.NewLine)
            uploads.Remove(ID)
            Return True
        End SyncLock
    End Function
End Class

Public Enum updateStatus
    UnableToConnect
    UpToDate
    UpdateAvailable
    UpdateRequired
End Enum

Public Enum loginResult
    InternalError
    NamePasswordMismatch
    NotActive
    OK
    AccountCanceled
End Enum

Public Class LoginAttempt
    Public Result As loginResult
    Public Token As Integer
End Class

Public Class Contact
    Public email As String
    Public ID As Integer
    Public firstName As String
    Public lastName As String
    Public selected As Boolean
End Class

Public Class Profile
    Public Data As Byte()
    Public Name As String
End Class
