' Stand-in for Outlook and its interop assembly, which are not to be had here. Its contacts come
' from the text file named by the environment variable FREEPORT_OUTLOOK_CONTACTS, one entry a line:
' first name, last name, e-mail and address type, separated by tabs (an empty field is missing).
' A line "DistList<TAB>name" is a distribution list, which is no contact. Where the file does not
' exist, creating ApplicationClass throws COMException, as where Outlook is not installed.

Public Enum OlDefaultFolders
    olFolderContacts = 10
End Enum

Public Class Application
    Public Function GetNamespace(ByVal type As String) As [NameSpace]
        Return New [NameSpace]
    End Function
End Class

Public Class ApplicationClass
    Inherits Application

    Public Sub New()
        If Not IO.File.Exists(Environment.GetEnvironmentVariable("FREEPORT_OUTLOOK_CONTACTS") & "") Then
            Throw New System.Runtime.InteropServices.COMException("Outlook is not installed")
        End If
    End Sub
End Class

Public Class [NameSpace]
    Public Sub Logon(ByVal profile As Object, ByVal password As Object, ByVal showDialog As Object, ByVal newSession As Object)
    End Sub

    Public Sub Logoff()
    End Sub

    Public Function GetDefaultFolder(ByVal folder As OlDefaultFolders) As MAPIFolder
        Return New MAPIFolder
    End Function
End Class

Public Class MAPIFolder
    Public ReadOnly Property Items As Items = New Items(Environment.GetEnvironmentVariable("FREEPORT_OUTLOOK_CONTACTS"))
End Class

''' <summary>
''' The folder's entries; Item is 1-based.
''' </summary>
Public Class Items
    Private entries As New List(Of Object)

    Public Sub New(ByVal path As String)
        For Each line As String In IO.File.ReadAllLines(path)
            Dim f As String() = (line & vbTab & vbTab & vbTab).Split(ControlChars.Tab)
            If f(0) = "DistList" Then
                entries.Add(New DistListItem)
            ElseIf line.Length > 0 Then
                entries.Add(New ContactItem With {.FirstName = field(f(0)), .LastName = field(f(1)), .Email1Address = field(f(2)), .Email1AddressType = field(f(3))})
            End If
        Next
    End Sub

    Private Shared Function field(ByVal text As String) As String
        Return If(text.Length = 0, Nothing, text)
    End Function

    Public ReadOnly Property Count As Integer
        Get
            Return entries.Count
        End Get
    End Property

    Public Function Item(ByVal index As Object) As Object
        Return entries(CInt(index) - 1)
    End Function
End Class

Public Class ContactItem
    Public Property FirstName As String
    Public Property LastName As String
    Public Property Email1Address As String
    Public Property Email1AddressType As String
End Class

Public Class DistListItem
End Class
