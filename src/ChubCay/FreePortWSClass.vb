' Defines the data types and completion plumbing used by asynchronous web service calls. Contact,
' LoginAttempt and Profile are plain property bags that XmlSerializer reads and writes through
' their public properties, and two enums carry login and update outcomes. Each CompletedEventArgs
' class wraps the object array left when a call finishes, together with its error, cancellation
' flag and caller state, and exposes element 0 of that array as a typed Result. The matching
' delegates let handlers receive those arguments. Whoever raises a completion must put the call's
' return value at index 0, and handlers must go through Result so that errors and cancellation
' surface as exceptions before any value is read.
Imports System.Web.Services.Protocols
Imports System.Xml
Imports System.Xml.Serialization
Imports System.Diagnostics
Imports System.ComponentModel
Imports System

Namespace ChubCay

    ''' <summary>
    ''' XmlSerializer works through the public read/write properties, not the private fields, so
    ''' each property name (email, ID, firstName, lastName, selected) is the XML element name
    ''' exchanged with the service. Renaming one still compiles but breaks that exchange. A new
    ''' Contact starts with ID 0, selected False and Nothing for the three strings, and a receiver
    ''' keeps those defaults for any element missing from the incoming XML.
    ''' </summary>
    <System.Serializable(), _
     System.Xml.Serialization.XmlType([Namespace]:="http://tempuri.org/"), _
     DebuggerStepThrough, _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.312"), _
     System.ComponentModel.DesignerCategoryAttribute("code")> _
    Public Class Contact
        Inherits Object

        ''' <summary>
        ''' Set accepts any string, Nothing included, without checks; a Nothing email is left out of
        ''' the serialized XML rather than sent as an empty element.
        ''' </summary>
        Private emailField As String

        ''' <summary>
        ''' ID is 0 until assigned, and this class enforces neither uniqueness nor sign, so two
        ''' contacts with the same ID can coexist here.
        ''' </summary>
        Private idField As Integer

        Private firstNameField As String

        Private lastNameField As String

        ''' <summary>
        ''' As a Boolean with no companion flag, selected is written on every serialization, so an
        ''' unset value travels as false rather than being omitted.
        ''' </summary>
        Private selectedField As Boolean

        '<remarks/>
        Public Property email() As String
            Get
                Return Me.emailField
            End Get
            Set(ByVal value As String)
                Me.emailField = value
            End Set
        End Property

        '<remarks/>
        Public Property ID() As Integer
            Get
                ' ID is the one property spelled in capitals, and that exact casing is the element
                ' name on the wire.
                Return Me.idField
            End Get
            Set(ByVal value As Integer)
                Me.idField = value
            End Set
        End Property

        '<remarks/>
        Public Property firstName() As String
            Get
                Return Me.firstNameField
            End Get
            Set(ByVal value As String)
                Me.firstNameField = value
            End Set
        End Property

        '<remarks/>
        Public Property lastName() As String
            Get
                Return Me.lastNameField
            End Get
            Set(ByVal value As String)
                Me.lastNameField = value
            End Set
        End Property

        '<remarks/>
        Public Property selected() As Boolean
            Get
                Return Me.selectedField
            End Get
            Set(ByVal value As Boolean)
                Me.selectedField = value
            End Set
        End Property
    End Class

    '<remarks/>
    <System.Serializable(), _
     System.Xml.Serialization.XmlType([Namespace]:="http://tempuri.org/"), _
     DebuggerStepThrough, _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.312"), _
     System.ComponentModel.DesignerCategoryAttribute("code")> _
    Public Class LoginAttempt
        Inherits Object

        ''' <summary>
        ''' Result defaults to InternalError, the enum's first member with value 0. A LoginAttempt
        ''' whose Result was never set therefore reads as an internal error, not OK, which is value
        ''' 3.
        ''' </summary>
        Private resultField As loginResult

        ''' <summary>
        ''' Token starts at 0, and nothing in this class couples it to Result, so a zero token can
        ''' sit beside OK and a nonzero one beside a failure.
        ''' </summary>
        Private tokenField As Integer

        '<remarks/>
        Public Property Result() As loginResult
            Get
                Return Me.resultField
            End Get
            Set(ByVal value As loginResult)
                ' XmlSerializer writes the enum by member name, for example OK, not by number, so
                ' the member names form the contract while their order only fixes the in-process
                ' numeric values.
                Me.resultField = value
            End Set
        End Property

        '<remarks/>
        Public Property Token() As Integer
            Get
                Return Me.tokenField
            End Get
            Set(ByVal value As Integer)
                Me.tokenField = value
            End Set
        End Property
    End Class

    '<remarks/>
    <System.Serializable(), _
     System.Xml.Serialization.XmlType([Namespace]:="http://tempuri.org/"), _
     DebuggerStepThrough, _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.312"), _
     System.ComponentModel.DesignerCategoryAttribute("code")> _
    Public Class Profile
        Inherits Object

        ''' <summary>
        ''' Data is sent as base64 text because of the base64Binary data type on its property, so
        ''' every 3 bytes become 4 characters in the XML. A Nothing array leaves the element out.
        ''' </summary>
        Private dataField() As Byte

        ''' <summary>
        ''' Name is an independent string, and nothing here requires it or Data to be set or ties
        ''' one to the other.
        ''' </summary>
        Private nameField As String

        '<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(DataType:="base64Binary")> _
        Public Property Data() As Byte()
            Get
                ' The getter returns the stored array itself, so a caller that changes its bytes
                ' changes this Profile as well.
                Return Me.dataField
            End Get
            Set(ByVal value() As Byte)
                Me.dataField = value
            End Set
        End Property

        '<remarks/>
        Public Property Name() As String
            Get
                Return Me.nameField
            End Get
            Set(ByVal value As String)
                Me.nameField = value
            End Set
        End Property
    End Class

    '<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.312"), _
     System.ComponentModel.DesignerCategoryAttribute("code"), _
     DebuggerStepThrough> _
    Public Class HelloWorldCompletedEventArgs
        Inherits AsyncCompletedEventArgs

        ''' <summary>
        ''' Holds the raw return array of the finished call. Only element 0 is ever read, so extra
        ''' elements are ignored, and an empty array raises IndexOutOfRangeException when Result is
        ''' read.
        ''' </summary>
        Private results() As Object

        ''' <summary>
        ''' Friend limits construction to this assembly. The arguments are the results array, any
        ''' Exception the call produced, the cancel flag, and the state object supplied when the
        ''' call was started.
        ''' </summary>
        Friend Sub New(ByVal results() As Object, ByVal exception As Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            ' The base constructor stores exception, cancelled and userState, which back the
            ' Error, Cancelled and UserState properties that RaiseExceptionIfNecessary consults.
            MyBase.New(exception, cancelled, userState)
            ' The array is kept by reference, not copied, so later writes to it by its creator
            ' change what Result returns.
            Me.results = results
        End Sub

        '<remarks/>
        Public ReadOnly Property Result() As String
            Get
                ' Throws before the array is indexed. A non-null Error is rethrown wrapped in
                ' TargetInvocationException, and Cancelled True throws InvalidOperationException,
                ' so a failed call whose results is Nothing never reaches results(0).
                Me.RaiseExceptionIfNecessary()
                ' A Nothing at index 0 comes back as Nothing rather than an empty string.
                Return CType(results(0), String)
            End Get
        End Property
    End Class

    '<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.312"), _
     System.ComponentModel.DesignerCategoryAttribute("code"), _
     DebuggerStepThrough> _
    Public Class addContactCompletedEventArgs
        Inherits AsyncCompletedEventArgs

        Private results() As Object

        Friend Sub New(ByVal results() As Object, ByVal exception As Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub

        '<remarks/>
        Public ReadOnly Property Result() As Boolean
            Get
                Me.RaiseExceptionIfNecessary()
                ' VB converts a Nothing element to False here, so a missing value cannot be told
                ' apart from a reported False.
                Return CType(results(0), Boolean)
            End Get
        End Property
    End Class

    '<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.312"), _
     System.ComponentModel.DesignerCategoryAttribute("code"), _
     DebuggerStepThrough> _
    Public Class editContactCompletedEventArgs
        Inherits AsyncCompletedEventArgs

        Private results() As Object

        Friend Sub New(ByVal results() As Object, ByVal exception As Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub

        '<remarks/>
        Public ReadOnly Property Result() As Boolean
            Get
                Me.RaiseExceptionIfNecessary()
                ' Same unboxing as addContact: the result is True only when element 0 holds
                ' something VB converts to True.
                Return CType(results(0), Boolean)
            End Get
        End Property
    End Class

    '<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.312"), _
     System.ComponentModel.DesignerCategoryAttribute("code"), _
     DebuggerStepThrough> _
    Public Class getContactsCompletedEventArgs
        Inherits AsyncCompletedEventArgs

        Private results() As Object

        Friend Sub New(ByVal results() As Object, ByVal exception As Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub

        '<remarks/>
        Public ReadOnly Property Result() As Contact()
            Get
                Me.RaiseExceptionIfNecessary()
                ' Element 0 must already be a Contact array, or the cast throws
                ' InvalidCastException. Nothing comes back as Nothing, not an empty array, so
                ' callers that loop over it need their own check.
                Return CType(results(0), Contact())
            End Get
        End Property
    End Class

    '<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.312"), _
     System.ComponentModel.DesignerCategoryAttribute("code"), _
     DebuggerStepThrough> _
    Public Class getMaxContactsCompletedEventArgs
        Inherits AsyncCompletedEventArgs

        Private results() As Object

        Friend Sub New(ByVal results() As Object, ByVal exception As Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub

        '<remarks/>
        Public ReadOnly Property Result() As Integer
            Get
                Me.RaiseExceptionIfNecessary()
                ' An Integer conversion turns a Nothing element into 0, so a call that yields no
                ' value reads as a maximum of 0.
                Return CType(results(0), Integer)
            End Get
        End Property
    End Class

    '<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.312"), _
     System.ComponentModel.DesignerCategoryAttribute("code"), _
     DebuggerStepThrough> _
    Public Class getProfilesCompletedEventArgs
        Inherits AsyncCompletedEventArgs

        Private results() As Object

        Friend Sub New(ByVal results() As Object, ByVal exception As Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub

        '<remarks/>
        Public ReadOnly Property Result() As Profile()
            Get
                Me.RaiseExceptionIfNecessary()
                ' As with getContacts, element 0 must be a Profile array, and Nothing passes
                ' through unchanged.
                Return CType(results(0), Profile())
            End Get
        End Property
    End Class

    '<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.312"), _
     System.ComponentModel.DesignerCategoryAttribute("code"), _
     DebuggerStepThrough> _
    Public Class getUploadedBytesCompletedEventArgs
        Inherits AsyncCompletedEventArgs

        Private results() As Object

        Friend Sub New(ByVal results() As Object, ByVal exception As Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub

        '<remarks/>
        Public ReadOnly Property Result() As Integer
            Get
                Me.RaiseExceptionIfNecessary()
                ' Same Integer unboxing as getMaxContacts: Nothing becomes 0, and a boxed Integer
                ' is returned as is.
                Return CType(results(0), Integer)
            End Get
        End Property
    End Class

    '<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.312"), _
     System.ComponentModel.DesignerCategoryAttribute("code"), _
     DebuggerStepThrough> _
    Public Class greetCompletedEventArgs
        Inherits AsyncCompletedEventArgs

        Private results() As Object

        Friend Sub New(ByVal results() As Object, ByVal exception As Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub

        '<remarks/>
        Public ReadOnly Property Result() As updateStatus
            Get
                Me.RaiseExceptionIfNecessary()
                ' A Nothing element converts to value 0, which is UnableToConnect, the first
                ' updateStatus member, not UpToDate.
                Return CType(results(0), updateStatus)
            End Get
        End Property
    End Class

    '<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.312"), _
     System.ComponentModel.DesignerCategoryAttribute("code"), _
     DebuggerStepThrough> _
    Public Class loginCompletedEventArgs
        Inherits AsyncCompletedEventArgs

        Private results() As Object

        Friend Sub New(ByVal results() As Object, ByVal exception As Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub

        '<remarks/>
        Public ReadOnly Property Result() As Integer
            Get
                Me.RaiseExceptionIfNecessary()
                ' This result is a bare Integer with no loginResult beside it, unlike login070717
                ' below, and Nothing reads as 0.
                Return CType(results(0), Integer)
            End Get
        End Property
    End Class

    '<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.312"), _
     System.ComponentModel.DesignerCategoryAttribute("code"), _
     DebuggerStepThrough> _
    Public Class login070717CompletedEventArgs
        Inherits AsyncCompletedEventArgs

        Private results() As Object

        Friend Sub New(ByVal results() As Object, ByVal exception As Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub

        '<remarks/>
        Public ReadOnly Property Result() As LoginAttempt
            Get
                Me.RaiseExceptionIfNecessary()
                ' Returns the whole LoginAttempt, so Result and Token arrive together. A Nothing
                ' element yields Nothing, not an attempt defaulting to InternalError, so check for
                ' Nothing before reading its properties.
                Return CType(results(0), LoginAttempt)
            End Get
        End Property
    End Class

    '<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.312"), _
     System.ComponentModel.DesignerCategoryAttribute("code"), _
     DebuggerStepThrough> _
    Public Class removeContactCompletedEventArgs
        Inherits AsyncCompletedEventArgs

        Private results() As Object

        Friend Sub New(ByVal results() As Object, ByVal exception As Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub

        '<remarks/>
        Public ReadOnly Property Result() As Boolean
            Get
                Me.RaiseExceptionIfNecessary()
                ' Same Boolean unboxing as addContact and editContact, with Nothing reading as
                ' False.
                Return CType(results(0), Boolean)
            End Get
        End Property
    End Class

    ''' <summary>
    ''' The upload classes that follow repeat the pattern above and differ only in the type element
    ''' 0 is cast to. uploadBegin returns a String, read the same way as HelloWorld's result.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.312"), _
     System.ComponentModel.DesignerCategoryAttribute("code"), _
     DebuggerStepThrough> _
    Public Class uploadBeginCompletedEventArgs
        Inherits AsyncCompletedEventArgs

        Private results() As Object

        Friend Sub New(ByVal results() As Object, ByVal exception As Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub

        '<remarks/>
        Public ReadOnly Property Result() As String
            Get
                Me.RaiseExceptionIfNecessary()
                ' Nothing at index 0 is returned as Nothing, so a caller that needs a value must
                ' test for it.
                Return CType(results(0), String)
            End Get
        End Property
    End Class


    '<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.312"), _
     System.ComponentModel.DesignerCategoryAttribute("code"), _
     DebuggerStepThrough> _
    Public Class uploadedBytesCompletedEventArgs
        Inherits AsyncCompletedEventArgs

        Private results() As Object

        Friend Sub New(ByVal results() As Object, ByVal exception As Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub

        '<remarks/>
        Public ReadOnly Property Result() As Integer
            Get
                Me.RaiseExceptionIfNecessary()
                ' Integer conversion again: a Nothing element reads as 0 bytes.
                Return CType(results(0), Integer)
            End Get
        End Property
    End Class

    '<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.312"), _
     System.ComponentModel.DesignerCategoryAttribute("code"), _
     DebuggerStepThrough> _
    Public Class uploadEndCompletedEventArgs
        Inherits AsyncCompletedEventArgs

        Private results() As Object

        Friend Sub New(ByVal results() As Object, ByVal exception As Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub

        '<remarks/>
        Public ReadOnly Property Result() As Boolean
            Get
                Me.RaiseExceptionIfNecessary()
                ' False here may mean either a reported False or a missing value, since Nothing
                ' also converts to False.
                Return CType(results(0), Boolean)
            End Get
        End Property
    End Class

    '<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.312"), _
     System.ComponentModel.DesignerCategoryAttribute("code"), _
     DebuggerStepThrough> _
    Public Class uploadPartCompletedEventArgs
        Inherits AsyncCompletedEventArgs

        Private results() As Object

        Friend Sub New(ByVal results() As Object, ByVal exception As Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub

        '<remarks/>
        Public ReadOnly Property Result() As Boolean
            Get
                Me.RaiseExceptionIfNecessary()
                ' Like uploadEnd, a Boolean result where Nothing and a returned False look the
                ' same to the handler.
                Return CType(results(0), Boolean)
            End Get
        End Property
    End Class

    '<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.312")> _
     Public Delegate Sub HelloWorldCompletedEventHandler(ByVal sender As Object, ByVal e As HelloWorldCompletedEventArgs)

    '<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.312")> _
     Public Delegate Sub addContactCompletedEventHandler(ByVal sender As Object, ByVal e As addContactCompletedEventArgs)

    '<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.312")> _
     Public Delegate Sub editContactCompletedEventHandler(ByVal sender As Object, ByVal e As editContactCompletedEventArgs)

    '<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.312")> _
     Public Delegate Sub getContactsCompletedEventHandler(ByVal sender As Object, ByVal e As getContactsCompletedEventArgs)

    '<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.312")> _
     Public Delegate Sub getMaxContactsCompletedEventHandler(ByVal sender As Object, ByVal e As getMaxContactsCompletedEventArgs)

    '<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.312")> _
     Public Delegate Sub getProfilesCompletedEventHandler(ByVal sender As Object, ByVal e As getProfilesCompletedEventArgs)

    '<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.312")> _
     Public Delegate Sub getUploadedBytesCompletedEventHandler(ByVal sender As Object, ByVal e As getUploadedBytesCompletedEventArgs)

    '<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.312")> _
     Public Delegate Sub greetCompletedEventHandler(ByVal sender As Object, ByVal e As greetCompletedEventArgs)

    '<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.312")> _
     Public Delegate Sub loginCompletedEventHandler(ByVal sender As Object, ByVal e As loginCompletedEventArgs)

    '<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.312")> _
     Public Delegate Sub login070717CompletedEventHandler(ByVal sender As Object, ByVal e As login070717CompletedEventArgs)

    '<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.312")> _
     Public Delegate Sub removeContactCompletedEventHandler(ByVal sender As Object, ByVal e As removeContactCompletedEventArgs)

    '<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.312")> _
     Public Delegate Sub uploadBeginCompletedEventHandler(ByVal sender As Object, ByVal e As uploadBeginCompletedEventArgs)

    '<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.312")> _
     Public Delegate Sub uploadedBytesCompletedEventHandler(ByVal sender As Object, ByVal e As uploadedBytesCompletedEventArgs)

    '<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.312")> _
     Public Delegate Sub uploadEndCompletedEventHandler(ByVal sender As Object, ByVal e As uploadEndCompletedEventArgs)

    '<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.312")> _
     Public Delegate Sub uploadPartCompletedEventHandler(ByVal sender As Object, ByVal e As uploadPartCompletedEventArgs)

    '<remarks/>
    <System.Serializable(), _
     System.Xml.Serialization.XmlType([Namespace]:="http://tempuri.org/"), _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.312")> _
    Public Enum loginResult
        '<remarks/>
        InternalError

        '<remarks/>
        NamePasswordMismatch

        '<remarks/>
        NotActive

        '<remarks/>
        OK

        '<remarks/>
        AccountCanceled
    End Enum

    '<remarks/>
    <System.Serializable(), _
     System.Xml.Serialization.XmlType([Namespace]:="http://tempuri.org/"), _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.312")> _
    Public Enum updateStatus
        '<remarks/>
        UnableToConnect

        '<remarks/>
        UpToDate

        '<remarks/>
        UpdateAvailable

        '<remarks/>
        UpdateRequired
    End Enum

End Namespace
