Imports System
Imports System.ComponentModel
Imports System.Data
Imports System.Diagnostics
Imports System.Web.Services
Imports System.Web.Services.Protocols
Imports System.Xml.Serialization

Namespace ChubCay
    
    ''' <summary>
    ''' This proxy is tied to the ChubCaySoap binding in the tempuri.org namespace.
    ''' DebuggerStepThrough makes the debugger step over its members.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.312"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Web.Services.WebServiceBindingAttribute(Name:="ChubCaySoap", [Namespace]:="http://tempuri.org/")>  _
    Public Class ChubCay
        Inherits System.Web.Services.Protocols.SoapHttpClientProtocol
        
        ''' <summary>
        ''' Each operation has one completion callback field, left as Nothing until that operation's
        ''' first async call.
        ''' </summary>
        Private HelloWorldOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Only addContactAsync assigns this field, and OnaddContactOperationCompleted is its only
        ''' target, so every addContact completion on this instance goes through that one method.
        ''' </summary>
        Private addContactOperationCompleted As System.Threading.SendOrPostCallback
        
        Private editContactOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' getContactsAsync sets this once and passes it to every later InvokeAsync call, so all
        ''' pending getContacts calls report through the same handler and are told apart only by
        ''' userState.
        ''' </summary>
        Private getContactsOperationCompleted As System.Threading.SendOrPostCallback
        
        Private getMaxContactsOperationCompleted As System.Threading.SendOrPostCallback
        
        Private getProfilesOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' getUploadedBytes and uploadedBytes have separate fields. A completion of one never runs
        ''' the other's handler, even though the two take the same arguments.
        ''' </summary>
        Private getUploadedBytesOperationCompleted As System.Threading.SendOrPostCallback
        
        Private greetOperationCompleted As System.Threading.SendOrPostCallback
        
        Private loginOperationCompleted As System.Threading.SendOrPostCallback
        
        Private login070717OperationCompleted As System.Threading.SendOrPostCallback
        
        Private removeContactOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Each upload operation has its own field and handler. An uploadPart completion never
        ''' reaches the uploadBegin or uploadEnd handlers, even when their calls overlap.
        ''' </summary>
        Private uploadBeginOperationCompleted As System.Threading.SendOrPostCallback
        
        Private uploadedBytesOperationCompleted As System.Threading.SendOrPostCallback
        
        Private uploadEndOperationCompleted As System.Threading.SendOrPostCallback
        
        Private uploadPartOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' This is True once a caller sets UseDefaultCredentials, or when the starting URL was not
        ''' local. While it is False, the Url setter is allowed to change the credential setting.
        ''' </summary>
        Private useDefaultCredentialsSetExplicitly As Boolean
        
        ''' <summary>
        ''' Builds the proxy and picks the starting credential mode from the configured address.
        ''' Creating an instance sends no request; the first network traffic comes from Invoke or
        ''' InvokeAsync.
        ''' </summary>
        Public Sub New()
            MyBase.New
            ' The endpoint comes from application settings, so changing the server address needs
            ' no rebuild. The Url setter runs here, but the base URL is still empty at this point,
            ' so no credential reset can happen yet.
            Me.Url = My.Settings.Freeport2_ChubCay_ChubCay
            ' A local endpoint starts with the current Windows credentials. The explicit flag
            ' stays False so the Url setter may withdraw those credentials if the address later
            ' moves off the local machine.
            If (Me.IsLocalFileSystemWebService(Me.Url) = true) Then
                ' Writing through Me.UseDefaultCredentials runs the shadowing setter, which sets
                ' the explicit flag to True. The next line must come after this one to put the
                ' flag back to False.
                Me.UseDefaultCredentials = true
                ' Without this reset the flag would stay True from the line above. A later move of
                ' Url from a host named localhost on port 8080 to another host would then keep
                ' sending the current Windows credentials.
                Me.useDefaultCredentialsSetExplicitly = false
            Else
                ' For a non-local starting URL the flag is set to True, which keeps the Url setter
                ' from ever changing UseDefaultCredentials on this instance.
                Me.useDefaultCredentialsSetExplicitly = true
            End If
        End Sub
        
        ''' <summary>
        ''' Shadows hides the base property instead of overriding it. Code that holds this object
        ''' through a SoapHttpClientProtocol reference sets the base Url directly and skips the
        ''' credential logic above.
        ''' </summary>
        Public Shadows Property Url() As String
            Get
                ' Reads the base value directly, so the result is the same whether the caller
                ' holds this object as ChubCay or as SoapHttpClientProtocol.
                Return MyBase.Url
            End Get
            Set
                ' The old URL is tested before the assignment below, so this reads the address
                ' being replaced. Credentials are turned off only when moving from a local address
                ' to a non-local one, and only if nobody chose a credential setting. Moving the
                ' assignment above this test would compare the new URL with itself and the reset
                ' would never fire.
                If (((Me.IsLocalFileSystemWebService(MyBase.Url) = true)  _
                            AndAlso (Me.useDefaultCredentialsSetExplicitly = false))  _
                            AndAlso (Me.IsLocalFileSystemWebService(value) = false)) Then
                    ' Writes the base property rather than Me.UseDefaultCredentials, so this
                    ' automatic reset does not mark the choice as explicit. Trace: the old host is
                    ' localhost on port 8080, credentials are on and the flag is False. The new
                    ' URL names another host, so all three tests pass and credentials turn off.
                    MyBase.UseDefaultCredentials = false
                End If
                ' The address is stored in every case. Only the credential reset above depends on
                ' the old and new addresses.
                MyBase.Url = value
            End Set
        End Property
        
        ''' <summary>
        ''' Like Url, this is shadowed rather than overridden. Setting it through a base-class
        ''' reference does not mark the choice as explicit.
        ''' </summary>
        Public Shadows Property UseDefaultCredentials() As Boolean
            Get
                ' The Url setter can change the base value without going through this property.
                ' The getter therefore reads the base value and keeps no copy of its own.
                Return MyBase.UseDefaultCredentials
            End Get
            Set
                ' The base value changes before the flag is set, and both happen on every
                ' assignment. No check compares the new value with the old one.
                MyBase.UseDefaultCredentials = value
                ' Any assignment marks the choice as explicit, even one that sets the default
                ' value again. After that, changing Url never overrides it.
                Me.useDefaultCredentialsSetExplicitly = true
            End Set
        End Property
        
        ''' <summary>
        ''' Each event fires on the completion path of its Async method. Handlers attached after a
        ''' call completes do not see that call's result.
        ''' </summary>
        Public Event HelloWorldCompleted As HelloWorldCompletedEventHandler
        
        ''' <summary>
        ''' Raised from OnaddContactOperationCompleted through the synchronization context that was
        ''' current when addContactAsync was called. When that call is made on a Windows Forms or
        ''' WPF UI thread, handlers run on that UI thread.
        ''' </summary>
        Public Event addContactCompleted As addContactCompletedEventHandler
        
        Public Event editContactCompleted As editContactCompletedEventHandler
        
        ''' <summary>
        ''' Handlers get the completion of getContactsAsync only. The synchronous getContacts
        ''' returns its array directly and never raises this event.
        ''' </summary>
        Public Event getContactsCompleted As getContactsCompletedEventHandler
        
        Public Event getMaxContactsCompleted As getMaxContactsCompletedEventHandler
        
        Public Event getProfilesCompleted As getProfilesCompletedEventHandler
        
        Public Event getUploadedBytesCompleted As getUploadedBytesCompletedEventHandler
        
        ''' <summary>
        ''' greetCompleted follows the same rule as the other events. A handler attached after
        ''' greetAsync starts still runs, as long as it is attached before the response arrives.
        ''' </summary>
        Public Event greetCompleted As greetCompletedEventHandler
        
        Public Event loginCompleted As loginCompletedEventHandler
        
        Public Event login070717Completed As login070717CompletedEventHandler
        
        Public Event removeContactCompleted As removeContactCompletedEventHandler
        
        ''' <summary>
        ''' The upload events are independent of one another. A caller that needs uploadBegin, then
        ''' uploadPart, then uploadEnd in that order must start each call from the previous call's
        ''' handler or use the synchronous methods.
        ''' </summary>
        Public Event uploadBeginCompleted As uploadBeginCompletedEventHandler
        
        Public Event uploadedBytesCompleted As uploadedBytesCompletedEventHandler
        
        Public Event uploadEndCompleted As uploadEndCompletedEventHandler
        
        Public Event uploadPartCompleted As uploadPartCompletedEventHandler
        
        ''' <summary>
        ''' The SOAP action and namespace must match the server exactly. With the Wrapped style, the
        ''' request body is one element named after the operation, holding one child element for
        ''' each parameter.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/HelloWorld", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function HelloWorld() As String
            ' New Object(-1) {} is a zero-length array, which means the operation takes no
            ' parameters.
            Dim results() As Object = Me.Invoke("HelloWorld", New Object(-1) {})
            ' The wrapped response carries one return value, which is at index 0.
            Return CType(results(0),String)
        End Function
        
        ''' <summary>
        ''' Passes Nothing as userState. The completion event then reports Nothing in UserState, so
        ''' the handler cannot tell this call from another HelloWorld call started the same way.
        ''' </summary>
        Public Overloads Sub HelloWorldAsync()
            Me.HelloWorldAsync(Nothing)
        End Sub
        
        Public Overloads Sub HelloWorldAsync(ByVal userState As Object)
            ' The callback delegate is created on the first async call and reused after that, so
            ' each later call allocates no new delegate.
            If (Me.HelloWorldOperationCompleted Is Nothing) Then
                Me.HelloWorldOperationCompleted = AddressOf Me.OnHelloWorldOperationCompleted
            End If
            ' userState travels with the call and comes back in the completion event. Pass a
            ' distinct value for each call in flight so that the handler and CancelAsync can tell
            ' the calls apart.
            Me.InvokeAsync("HelloWorld", New Object(-1) {}, Me.HelloWorldOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Runs as the SendOrPostCallback given to InvokeAsync. The parameter is typed Object only
        ''' because that delegate type requires it.
        ''' </summary>
        Private Sub OnHelloWorldOperationCompleted(ByVal arg As Object)
            ' The result is delivered only if a handler is attached when the call completes. With
            ' no handler, the result and any error are dropped without notice.
            If (Not (Me.HelloWorldCompletedEvent) Is Nothing) Then
                ' InvokeAsync passes an InvokeCompletedEventArgs here. Its Error and Cancelled
                ' flags are handed on unchanged, so the handler must check them before it reads
                ' the result.
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' The whole Results array is handed on unchanged. Any unpacking of the return
                ' value happens in the event args object, not here.
                RaiseEvent HelloWorldCompleted(Me, New HelloWorldCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' The SOAP action differs from HelloWorld's only in its last segment. The request and
        ''' response namespaces are the same for every operation in this class.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/addContact", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function addContact(ByVal token As Integer, ByVal firstName As String, ByVal lastName As String, ByVal email As String) As Boolean
            ' Invoke maps this array to the method's parameters by position. The order must match
            ' the signature and the server's element order, or values are sent under the wrong
            ' names.
            Dim results() As Object = Me.Invoke("addContact", New Object() {token, firstName, lastName, email})
            ' A SOAP fault or a transport failure makes Invoke throw before this line is reached.
            ' A False here is therefore the server's own answer, not a sign of failure.
            Return CType(results(0),Boolean)
        End Function
        
        ''' <summary>
        ''' Forwards to the overload below with Nothing as userState. Both overloads share one
        ''' callback field and one event.
        ''' </summary>
        Public Overloads Sub addContactAsync(ByVal token As Integer, ByVal firstName As String, ByVal lastName As String, ByVal email As String)
            Me.addContactAsync(token, firstName, lastName, email, Nothing)
        End Sub
        
        Public Overloads Sub addContactAsync(ByVal token As Integer, ByVal firstName As String, ByVal lastName As String, ByVal email As String, ByVal userState As Object)
            If (Me.addContactOperationCompleted Is Nothing) Then
                Me.addContactOperationCompleted = AddressOf Me.OnaddContactOperationCompleted
            End If
            ' The argument array is built in the same order as in the synchronous addContact. The
            ' two arrays must change together, or the async call sends values under the wrong
            ' element names.
            Me.InvokeAsync("addContact", New Object() {token, firstName, lastName, email}, Me.addContactOperationCompleted, userState)
        End Sub
        
        Private Sub OnaddContactOperationCompleted(ByVal arg As Object)
            ' addContactCompletedEvent is the delegate field that Visual Basic creates behind the
            ' addContactCompleted event. It is Nothing while no handler is attached, and the
            ' response is then dropped.
            If (Not (Me.addContactCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent addContactCompleted(Me, New addContactCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' editContact takes five values in the order token, ID, firstName, lastName, email. token
        ''' comes first in every contact operation in this class.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/editContact", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function editContact(ByVal token As Integer, ByVal ID As Integer, ByVal firstName As String, ByVal lastName As String, ByVal email As String) As Boolean
            ' ID is an Integer here, while the upload operations take a String ID.
            Dim results() As Object = Me.Invoke("editContact", New Object() {token, ID, firstName, lastName, email})
            Return CType(results(0),Boolean)
        End Function
        
        Public Overloads Sub editContactAsync(ByVal token As Integer, ByVal ID As Integer, ByVal firstName As String, ByVal lastName As String, ByVal email As String)
            Me.editContactAsync(token, ID, firstName, lastName, email, Nothing)
        End Sub
        
        ''' <summary>
        ''' Keep the parameter list identical to editContact's apart from userState, because the
        ''' argument array below mirrors the synchronous call.
        ''' </summary>
        Public Overloads Sub editContactAsync(ByVal token As Integer, ByVal ID As Integer, ByVal firstName As String, ByVal lastName As String, ByVal email As String, ByVal userState As Object)
            If (Me.editContactOperationCompleted Is Nothing) Then
                Me.editContactOperationCompleted = AddressOf Me.OneditContactOperationCompleted
            End If
            Me.InvokeAsync("editContact", New Object() {token, ID, firstName, lastName, email}, Me.editContactOperationCompleted, userState)
        End Sub
        
        Private Sub OneditContactOperationCompleted(ByVal arg As Object)
            If (Not (Me.editContactCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent editContactCompleted(Me, New editContactCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Only a token is sent. Any filtering of which contacts come back is decided by the server
        ''' from that one value.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/getContacts", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function getContacts(ByVal token As Integer) As Contact()
            Dim results() As Object = Me.Invoke("getContacts", New Object() {token})
            ' The cast requires the result to already be a Contact array. Changing the returned
            ' array changes nothing on the server until a call such as editContact sends new
            ' values.
            Return CType(results(0),Contact())
        End Function
        
        Public Overloads Sub getContactsAsync(ByVal token As Integer)
            Me.getContactsAsync(token, Nothing)
        End Sub
        
        ''' <summary>
        ''' Concurrent getContactsAsync calls on one instance share the event. Give each call its
        ''' own userState to match responses to requests.
        ''' </summary>
        Public Overloads Sub getContactsAsync(ByVal token As Integer, ByVal userState As Object)
            If (Me.getContactsOperationCompleted Is Nothing) Then
                Me.getContactsOperationCompleted = AddressOf Me.OngetContactsOperationCompleted
            End If
            Me.InvokeAsync("getContacts", New Object() {token}, Me.getContactsOperationCompleted, userState)
        End Sub
        
        Private Sub OngetContactsOperationCompleted(ByVal arg As Object)
            If (Not (Me.getContactsCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent getContactsCompleted(Me, New getContactsCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' getMaxContacts takes no parameters. addContact in this class does not consult this value
        ''' before it sends a request.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/getMaxContacts", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function getMaxContacts() As Integer
            Dim results() As Object = Me.Invoke("getMaxContacts", New Object(-1) {})
            ' Zero is an ordinary possible return value here. Failures arrive as exceptions from
            ' Invoke, not as special numbers.
            Return CType(results(0),Integer)
        End Function
        
        Public Overloads Sub getMaxContactsAsync()
            Me.getMaxContactsAsync(Nothing)
        End Sub
        
        Public Overloads Sub getMaxContactsAsync(ByVal userState As Object)
            If (Me.getMaxContactsOperationCompleted Is Nothing) Then
                Me.getMaxContactsOperationCompleted = AddressOf Me.OngetMaxContactsOperationCompleted
            End If
            Me.InvokeAsync("getMaxContacts", New Object(-1) {}, Me.getMaxContactsOperationCompleted, userState)
        End Sub
        
        Private Sub OngetMaxContactsOperationCompleted(ByVal arg As Object)
            If (Not (Me.getMaxContactsCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent getMaxContactsCompleted(Me, New getMaxContactsCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' getProfiles takes no token, unlike the contact operations, so it can be called before
        ''' login.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/getProfiles", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function getProfiles() As Profile()
            Dim results() As Object = Me.Invoke("getProfiles", New Object(-1) {})
            ' The cast to Profile() requires the deserialized result to be an array of that exact
            ' type.
            Return CType(results(0),Profile())
        End Function
        
        Public Overloads Sub getProfilesAsync()
            Me.getProfilesAsync(Nothing)
        End Sub
        
        Public Overloads Sub getProfilesAsync(ByVal userState As Object)
            If (Me.getProfilesOperationCompleted Is Nothing) Then
                Me.getProfilesOperationCompleted = AddressOf Me.OngetProfilesOperationCompleted
            End If
            Me.InvokeAsync("getProfiles", New Object(-1) {}, Me.getProfilesOperationCompleted, userState)
        End Sub
        
        Private Sub OngetProfilesOperationCompleted(ByVal arg As Object)
            If (Not (Me.getProfilesCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent getProfilesCompleted(Me, New getProfilesCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' getUploadedBytes and uploadedBytes take the same parameters and return the same type.
        ''' They are still separate server operations with separate SOAP actions, callback fields
        ''' and events.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/getUploadedBytes", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function getUploadedBytes(ByVal _token As Integer, ByVal ID As String) As Integer
            ' The request element is named after the parameter, so the server sees an element
            ' called _token here but one called token in the contact operations.
            Dim results() As Object = Me.Invoke("getUploadedBytes", New Object() {_token, ID})
            Return CType(results(0),Integer)
        End Function
        
        Public Overloads Sub getUploadedBytesAsync(ByVal _token As Integer, ByVal ID As String)
            Me.getUploadedBytesAsync(_token, ID, Nothing)
        End Sub
        
        Public Overloads Sub getUploadedBytesAsync(ByVal _token As Integer, ByVal ID As String, ByVal userState As Object)
            If (Me.getUploadedBytesOperationCompleted Is Nothing) Then
                Me.getUploadedBytesOperationCompleted = AddressOf Me.OngetUploadedBytesOperationCompleted
            End If
            Me.InvokeAsync("getUploadedBytes", New Object() {_token, ID}, Me.getUploadedBytesOperationCompleted, userState)
        End Sub
        
        Private Sub OngetUploadedBytesOperationCompleted(ByVal arg As Object)
            If (Not (Me.getUploadedBytesCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent getUploadedBytesCompleted(Me, New getUploadedBytesCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' greet sends one version string and returns an updateStatus. No formatting or checking is
        ''' done on the version text before it is sent.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/greet", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function greet(ByVal version As String) As updateStatus
            Dim results() As Object = Me.Invoke("greet", New Object() {version})
            ' A response of any other type fails this cast, and the error surfaces in the caller
            ' of greet.
            Return CType(results(0),updateStatus)
        End Function
        
        Public Overloads Sub greetAsync(ByVal version As String)
            Me.greetAsync(version, Nothing)
        End Sub
        
        Public Overloads Sub greetAsync(ByVal version As String, ByVal userState As Object)
            If (Me.greetOperationCompleted Is Nothing) Then
                Me.greetOperationCompleted = AddressOf Me.OngreetOperationCompleted
            End If
            Me.InvokeAsync("greet", New Object() {version}, Me.greetOperationCompleted, userState)
        End Sub
        
        Private Sub OngreetOperationCompleted(ByVal arg As Object)
            If (Not (Me.greetCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent greetCompleted(Me, New greetCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Because of the XmlElement attribute, the password bytes travel as base64 text. A 16-byte
        ''' array becomes 24 characters: 16 bytes round up to six 3-byte groups, and each group
        ''' becomes 4 characters.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/login", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function login(ByVal name As String, <System.Xml.Serialization.XmlElementAttribute(DataType:="base64Binary")> ByVal password() As Byte) As Integer
            Dim results() As Object = Me.Invoke("login", New Object() {name, password})
            ' The result is an Integer, the same type as the token that the contact and upload
            ' methods take. Nothing in this class stores it, so the caller must keep it and pass
            ' it on.
            Return CType(results(0),Integer)
        End Function
        
        Public Overloads Sub loginAsync(ByVal name As String, ByVal password() As Byte)
            Me.loginAsync(name, password, Nothing)
        End Sub
        
        Public Overloads Sub loginAsync(ByVal name As String, ByVal password() As Byte, ByVal userState As Object)
            If (Me.loginOperationCompleted Is Nothing) Then
                Me.loginOperationCompleted = AddressOf Me.OnloginOperationCompleted
            End If
            Me.InvokeAsync("login", New Object() {name, password}, Me.loginOperationCompleted, userState)
        End Sub
        
        Private Sub OnloginOperationCompleted(ByVal arg As Object)
            If (Not (Me.loginCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent loginCompleted(Me, New loginCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Takes the same inputs with the same encoding as login. It uses a different SOAP action
        ''' and returns a LoginAttempt instead of an Integer, so the two are separate server
        ''' operations.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/login070717", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function login070717(ByVal name As String, <System.Xml.Serialization.XmlElementAttribute(DataType:="base64Binary")> ByVal password() As Byte) As LoginAttempt
            Dim results() As Object = Me.Invoke("login070717", New Object() {name, password})
            Return CType(results(0),LoginAttempt)
        End Function
        
        Public Overloads Sub login070717Async(ByVal name As String, ByVal password() As Byte)
            Me.login070717Async(name, password, Nothing)
        End Sub
        
        ''' <summary>
        ''' Results arrive only through login070717Completed, not through loginCompleted. Attaching
        ''' a handler to the wrong event means the result is never seen.
        ''' </summary>
        Public Overloads Sub login070717Async(ByVal name As String, ByVal password() As Byte, ByVal userState As Object)
            If (Me.login070717OperationCompleted Is Nothing) Then
                Me.login070717OperationCompleted = AddressOf Me.Onlogin070717OperationCompleted
            End If
            Me.InvokeAsync("login070717", New Object() {name, password}, Me.login070717OperationCompleted, userState)
        End Sub
        
        Private Sub Onlogin070717OperationCompleted(ByVal arg As Object)
            If (Not (Me.login070717CompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent login070717Completed(Me, New login070717CompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' removeContact takes a name and an email rather than the Integer ID that editContact
        ''' takes. The name travels as one string, not as first and last name.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/removeContact", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function removeContact(ByVal token As Integer, ByVal name As String, ByVal email As String) As Boolean
            Dim results() As Object = Me.Invoke("removeContact", New Object() {token, name, email})
            Return CType(results(0),Boolean)
        End Function
        
        Public Overloads Sub removeContactAsync(ByVal token As Integer, ByVal name As String, ByVal email As String)
            Me.removeContactAsync(token, name, email, Nothing)
        End Sub
        
        Public Overloads Sub removeContactAsync(ByVal token As Integer, ByVal name As String, ByVal email As String, ByVal userState As Object)
            If (Me.removeContactOperationCompleted Is Nothing) Then
                Me.removeContactOperationCompleted = AddressOf Me.OnremoveContactOperationCompleted
            End If
            Me.InvokeAsync("removeContact", New Object() {token, name, email}, Me.removeContactOperationCompleted, userState)
        End Sub
        
        Private Sub OnremoveContactOperationCompleted(ByVal arg As Object)
            If (Not (Me.removeContactCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent removeContactCompleted(Me, New removeContactCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' sendTime is written as an xs:dateTime. Its Kind decides whether a time-zone offset is
        ''' written, so a Local value and a Utc value for the same instant serialize differently.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/uploadBegin", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function uploadBegin(ByVal _token As Integer, ByVal fileName As String, ByVal sendTime As Date, ByVal subject As String, ByVal message As String, ByVal addrs() As String) As String
            ' addrs is serialized as one element holding a child element for each address, in
            ' array order.
            Dim results() As Object = Me.Invoke("uploadBegin", New Object() {_token, fileName, sendTime, subject, message, addrs})
            ' The result is a String, the same type as the ID that uploadPart, uploadedBytes,
            ' getUploadedBytes and uploadEnd take. Nothing in this class keeps it between calls.
            Return CType(results(0),String)
        End Function
        
        Public Overloads Sub uploadBeginAsync(ByVal _token As Integer, ByVal fileName As String, ByVal sendTime As Date, ByVal subject As String, ByVal message As String, ByVal addrs() As String)
            Me.uploadBeginAsync(_token, fileName, sendTime, subject, message, addrs, Nothing)
        End Sub
        
        Public Overloads Sub uploadBeginAsync(ByVal _token As Integer, ByVal fileName As String, ByVal sendTime As Date, ByVal subject As String, ByVal message As String, ByVal addrs() As String, ByVal userState As Object)
            If (Me.uploadBeginOperationCompleted Is Nothing) Then
                Me.uploadBeginOperationCompleted = AddressOf Me.OnuploadBeginOperationCompleted
            End If
            Me.InvokeAsync("uploadBegin", New Object() {_token, fileName, sendTime, subject, message, addrs}, Me.uploadBeginOperationCompleted, userState)
        End Sub
        
        Private Sub OnuploadBeginOperationCompleted(ByVal arg As Object)
            If (Not (Me.uploadBeginCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent uploadBeginCompleted(Me, New uploadBeginCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' uploadedBytes has the same signature as getUploadedBytes but a different SOAP action.
        ''' Calling one in place of the other reaches a different server operation.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/uploadedBytes", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function uploadedBytes(ByVal _token As Integer, ByVal ID As String) As Integer
            Dim results() As Object = Me.Invoke("uploadedBytes", New Object() {_token, ID})
            Return CType(results(0),Integer)
        End Function
        
        Public Overloads Sub uploadedBytesAsync(ByVal _token As Integer, ByVal ID As String)
            Me.uploadedBytesAsync(_token, ID, Nothing)
        End Sub
        
        Public Overloads Sub uploadedBytesAsync(ByVal _token As Integer, ByVal ID As String, ByVal userState As Object)
            If (Me.uploadedBytesOperationCompleted Is Nothing) Then
                Me.uploadedBytesOperationCompleted = AddressOf Me.OnuploadedBytesOperationCompleted
            End If
            Me.InvokeAsync("uploadedBytes", New Object() {_token, ID}, Me.uploadedBytesOperationCompleted, userState)
        End Sub
        
        Private Sub OnuploadedBytesOperationCompleted(ByVal arg As Object)
            If (Not (Me.uploadedBytesCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent uploadedBytesCompleted(Me, New uploadedBytesCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' uploadEnd returns only a Boolean. Faults still arrive as exceptions from Invoke, so
        ''' False is a reply from the server.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/uploadEnd", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function uploadEnd(ByVal _token As Integer, ByVal ID As String) As Boolean
            Dim results() As Object = Me.Invoke("uploadEnd", New Object() {_token, ID})
            Return CType(results(0),Boolean)
        End Function
        
        Public Overloads Sub uploadEndAsync(ByVal _token As Integer, ByVal ID As String)
            Me.uploadEndAsync(_token, ID, Nothing)
        End Sub
        
        Public Overloads Sub uploadEndAsync(ByVal _token As Integer, ByVal ID As String, ByVal userState As Object)
            If (Me.uploadEndOperationCompleted Is Nothing) Then
                Me.uploadEndOperationCompleted = AddressOf Me.OnuploadEndOperationCompleted
            End If
            Me.InvokeAsync("uploadEnd", New Object() {_token, ID}, Me.uploadEndOperationCompleted, userState)
        End Sub
        
        Private Sub OnuploadEndOperationCompleted(ByVal arg As Object)
            If (Not (Me.uploadEndCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent uploadEndCompleted(Me, New uploadEndCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' data is base64 encoded like the login password. A 3000-byte part travels as 4000
        ''' characters, since each 3 bytes become 4 characters.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/uploadPart", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function uploadPart(ByVal _token As Integer, ByVal ID As String, <System.Xml.Serialization.XmlElementAttribute(DataType:="base64Binary")> ByVal data() As Byte) As Boolean
            ' Arguments are sent in the order token, ID, data. The bytes are not split, so one
            ' call sends the whole array in a single request.
            Dim results() As Object = Me.Invoke("uploadPart", New Object() {_token, ID, data})
            Return CType(results(0),Boolean)
        End Function
        
        Public Overloads Sub uploadPartAsync(ByVal _token As Integer, ByVal ID As String, ByVal data() As Byte)
            Me.uploadPartAsync(_token, ID, data, Nothing)
        End Sub
        
        Public Overloads Sub uploadPartAsync(ByVal _token As Integer, ByVal ID As String, ByVal data() As Byte, ByVal userState As Object)
            If (Me.uploadPartOperationCompleted Is Nothing) Then
                Me.uploadPartOperationCompleted = AddressOf Me.OnuploadPartOperationCompleted
            End If
            ' Parts sent through uploadPartAsync may complete in any order. The request carries
            ' only token, ID and data, with no part number, so anything that depends on order must
            ' be handled by the caller.
            Me.InvokeAsync("uploadPart", New Object() {_token, ID, data}, Me.uploadPartOperationCompleted, userState)
        End Sub
        
        Private Sub OnuploadPartOperationCompleted(ByVal arg As Object)
            If (Not (Me.uploadPartCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent uploadPartCompleted(Me, New uploadPartCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' This cancels only the pending call started with the same userState. Its completion
        ''' handler still runs, with Cancelled set to True.
        ''' </summary>
        Public Shadows Sub CancelAsync(ByVal userState As Object)
            ' Shadows here only hides the base method. The cancel behavior is the base class's,
            ' unchanged.
            MyBase.CancelAsync(userState)
        End Sub
        
        ''' <summary>
        ''' This decides whether the endpoint is a local development server, which affects only the
        ''' credential handling above.
        ''' </summary>
        Private Function IsLocalFileSystemWebService(ByVal url As String) As Boolean
            ' A missing URL is treated as non-local, so it never reaches the Uri constructor.
            If ((url Is Nothing)  _
                        OrElse (url Is String.Empty)) Then
                ' The Url setter passes the current base URL, which is empty before the first
                ' assignment. This branch covers that first call and returns False without
                ' parsing.
                Return false
            End If
            ' The Uri constructor throws on a relative or malformed address. Because the
            ' constructor calls this method, a bad configured URL makes New fail.
            Dim wsUri As System.Uri = New System.Uri(url)
            If ((wsUri.Port >= 1024)  _
                        AndAlso (String.Compare(wsUri.Host, "localHost", System.StringComparison.OrdinalIgnoreCase) = 0)) Then
                Return true
            End If
            ' Any other host falls through to False, including the machine's own name or its
            ' address written as numbers.
            Return false
        End Function
    End Class
    
End Namespace
