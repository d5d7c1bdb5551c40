' Wraps a remote SOAP service in a client class whose operations each send company credentials
' plus their own arguments and get back a DataSet. Every operation has three entry points. A
' blocking function calls Invoke and casts the first result. Two async overloads lazily cache a
' completion delegate, call InvokeAsync, and route completion through a private handler that
' raises a typed event. Each typed event-args class keeps the raw result array and rethrows any
' stored error or cancellation when Result is read. The constructor and the shadowed Url and
' UseDefaultCredentials properties share one flag that decides whether default credentials stay on
' when the endpoint changes.
Option Compare Text
Option Strict Off
Option Explicit On

Imports System
Imports System.ComponentModel
Imports System.Data
Imports System.Diagnostics
Imports System.Web.Services
Imports System.Web.Services.Protocols
Imports System.Xml.Serialization

Namespace edocservice
    
    ''' <summary>
    ''' Proxy for the priroRoSoap binding. Every operation takes the company reference and password as
    ''' plain arguments on each call, and each has a blocking form that returns a DataSet and an
    ''' event-based asynchronous form.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.0.30319.1"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Web.Services.WebServiceBindingAttribute(Name:="priroRoSoap", [Namespace]:="http://lanlavia.example/")>  _
    Public Class priroRo
        Inherits System.Web.Services.Protocols.SoapHttpClientProtocol
        
        ''' <summary>
        ''' Completion callbacks, one per operation, each left Nothing until the first call to that
        ''' operation's Async overload and then reused by every later call. Each points at the
        ''' matching private On...OperationCompleted handler, which turns the base class's
        ''' InvokeCompletedEventArgs into the typed event.
        ''' </summary>
        Private CreateUserOperationCompleted As System.Threading.SendOrPostCallback
        
        Private CreateDocumentOperationCompleted As System.Threading.SendOrPostCallback
        
        Private FinishDocumentOperationCompleted As System.Threading.SendOrPostCallback
        
        Private SaveDocChunkOperationCompleted As System.Threading.SendOrPostCallback
        
        Private GetUsersOperationCompleted As System.Threading.SendOrPostCallback
        
        Private GetCompanyDocListOperationCompleted As System.Threading.SendOrPostCallback
        
        Private GetCompanyUserDocListOperationCompleted As System.Threading.SendOrPostCallback
        
        Private GetCompanyDetailsOperationCompleted As System.Threading.SendOrPostCallback
        
        Private CompanyGetLastDocsUploadedOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Records whether UseDefaultCredentials counts as chosen by the caller. False means it was
        ''' switched on only because the endpoint is local, so the Url setter may switch it off
        ''' again when the endpoint moves. True means the Url setter leaves it alone.
        ''' </summary>
        Private useDefaultCredentialsSetExplicitly As Boolean
        
        ''' <summary>
        ''' Reads the endpoint from application settings. When that endpoint is a local service, it
        ''' turns on default credentials but marks the choice as automatic, so a later move to a
        ''' remote URL drops them.
        ''' </summary>
        Public Sub New()
            MyBase.New
            ' Goes through the shadowing Url setter rather than MyBase.Url, so the local-to-remote
            ' credential check runs on this first assignment too.
            Me.Url = My.MySettings.Default.braleRo_com_lanlavia_edocservice_priroRo
            If (Me.IsLocalFileSystemWebService(Me.Url) = true) Then
                ' Assigns through the shadowed property, whose setter marks the flag true as a
                ' side effect.
                Me.UseDefaultCredentials = true
                ' Must stay after the previous line: it undoes the true that the
                ' UseDefaultCredentials setter just stored, which keeps this choice automatic and
                ' reversible by the Url setter.
                Me.useDefaultCredentialsSetExplicitly = false
            Else
                ' A remote endpoint at construction counts as an explicit choice. The credential
                ' setting then stays at the base class value no matter how Url changes later.
                Me.useDefaultCredentialsSetExplicitly = true
            End If
        End Sub
        
        ''' <summary>
        ''' Shadows the base Url so that changing the endpoint can also drop credentials that were
        ''' turned on only because the old endpoint was local.
        ''' </summary>
        Public Shadows Property Url() As String
            Get
                Return MyBase.Url
            End Get
            Set
                If (((Me.IsLocalFileSystemWebService(MyBase.Url) = true)  _
                            AndAlso (Me.useDefaultCredentialsSetExplicitly = false))  _
                            AndAlso (Me.IsLocalFileSystemWebService(value) = false)) Then
                    ' Writes to MyBase rather than Me so that clearing the credentials does not
                    ' set the explicit flag. The choice stays automatic.
                    MyBase.UseDefaultCredentials = false
                End If
                ' Stored after the check, because the check must read the old URL through
                ' MyBase.Url before this line replaces it.
                MyBase.Url = value
            End Set
        End Property
        
        ''' <summary>
        ''' Shadows the base property only to record that the caller chose a value. Any assignment
        ''' here, true or false, stops the Url setter from changing the setting later.
        ''' </summary>
        Public Shadows Property UseDefaultCredentials() As Boolean
            Get
                Return MyBase.UseDefaultCredentials
            End Get
            Set
                MyBase.UseDefaultCredentials = value
                ' Set on every write, even when the value is unchanged.
                Me.useDefaultCredentialsSetExplicitly = true
            End Set
        End Property
        
        ''' <summary>
        ''' Raised from the matching private completion handler. InvokeAsync delivers completion
        ''' through the synchronization context captured when the call started, so on a UI thread
        ''' these handlers run on that thread.
        ''' </summary>
        Public Event CreateUserCompleted As CreateUserCompletedEventHandler
        
        Public Event CreateDocumentCompleted As CreateDocumentCompletedEventHandler
        
        Public Event FinishDocumentCompleted As FinishDocumentCompletedEventHandler
        
        Public Event SaveDocChunkCompleted As SaveDocChunkCompletedEventHandler
        
        Public Event GetUsersCompleted As GetUsersCompletedEventHandler
        
        Public Event GetCompanyDocListCompleted As GetCompanyDocListCompletedEventHandler
        
        Public Event GetCompanyUserDocListCompleted As GetCompanyUserDocListCompletedEventHandler
        
        Public Event GetCompanyDetailsCompleted As GetCompanyDetailsCompletedEventHandler
        
        Public Event CompanyGetLastDocsUploadedCompleted As CompanyGetLastDocsUploadedCompletedEventHandler
        
        ''' <summary>
        ''' Blocking call. It serializes the arguments into a SOAP request, waits for the response,
        ''' and throws on a SOAP fault or transport failure instead of returning Nothing.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://lanlavia.example/CreateUser", RequestNamespace:="http://lanlavia.example/", ResponseNamespace:="http://lanlavia.example/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function CreateUser(ByVal CompanyRef As String, ByVal CompanyPassword As String, ByVal UserRef As String, ByVal FirstName As String, ByVal LastName As String, ByVal CompanyName As String) As System.Data.DataSet
            ' The array order must match the parameter order declared on this method, because
            ' Invoke maps array entries onto the method's parameters by position.
            Dim results() As Object = Me.Invoke("CreateUser", New Object() {CompanyRef, CompanyPassword, UserRef, FirstName, LastName, CompanyName})
            ' Element 0 is the operation's only return value. The other blocking functions read
            ' their results the same way.
            Return CType(results(0),System.Data.DataSet)
        End Function
        
        ''' <summary>
        ''' Convenience overload that starts the call with no user state. The state passed to the
        ''' completed event is then Nothing, so concurrent calls cannot be told apart by UserState.
        ''' </summary>
        Public Overloads Sub CreateUserAsync(ByVal CompanyRef As String, ByVal CompanyPassword As String, ByVal UserRef As String, ByVal FirstName As String, ByVal LastName As String, ByVal CompanyName As String)
            Me.CreateUserAsync(CompanyRef, CompanyPassword, UserRef, FirstName, LastName, CompanyName, Nothing)
        End Sub
        
        ''' <summary>
        ''' Starts the call and returns at once. The result arrives later through the
        ''' CreateUserCompleted event, together with the userState passed here.
        ''' </summary>
        Public Overloads Sub CreateUserAsync(ByVal CompanyRef As String, ByVal CompanyPassword As String, ByVal UserRef As String, ByVal FirstName As String, ByVal LastName As String, ByVal CompanyName As String, ByVal userState As Object)
            ' Lazy creation keeps one delegate per operation for the lifetime of the proxy. A race
            ' between two threads would at worst create the delegate twice, with identical
            ' behaviour.
            If (Me.CreateUserOperationCompleted Is Nothing) Then
                Me.CreateUserOperationCompleted = AddressOf Me.OnCreateUserOperationCompleted
            End If
            ' The userState given here is also the key that CancelAsync uses to find and cancel
            ' this call.
            Me.InvokeAsync("CreateUser", New Object() {CompanyRef, CompanyPassword, UserRef, FirstName, LastName, CompanyName}, Me.CreateUserOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Runs when the base class finishes the async call, whether it succeeded, failed or was
        ''' cancelled. In every case it passes Results, Error and Cancelled on unchanged.
        ''' </summary>
        Private Sub OnCreateUserOperationCompleted(ByVal arg As Object)
            ' CreateUserCompletedEvent is the hidden backing field Visual Basic declares for the
            ' CreateUserCompleted event. When no handler is subscribed, the cast and allocation
            ' are skipped and the completion is silently dropped.
            If (Not (Me.CreateUserCompletedEvent) Is Nothing) Then
                ' The base class always passes an InvokeCompletedEventArgs to this callback, so
                ' the cast does not fail.
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' The raw Results array goes to the event args unread. Any error surfaces only
                ' when a handler reads Result.
                RaiseEvent CreateUserCompleted(Me, New CreateUserCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Same blocking pattern as CreateUser, with a document type and name in place of the
        ''' user's personal fields.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://lanlavia.example/CreateDocument", RequestNamespace:="http://lanlavia.example/", ResponseNamespace:="http://lanlavia.example/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function CreateDocument(ByVal CompanyRef As String, ByVal CompanyPassword As String, ByVal UserRef As String, ByVal DocType As String, ByVal DocName As String) As System.Data.DataSet
            ' Positional order CompanyRef, CompanyPassword, UserRef, DocType, DocName must match
            ' the declared parameters.
            Dim results() As Object = Me.Invoke("CreateDocument", New Object() {CompanyRef, CompanyPassword, UserRef, DocType, DocName})
            Return CType(results(0),System.Data.DataSet)
        End Function
        
        ''' <summary>
        ''' Starts the call with Nothing as user state.
        ''' </summary>
        Public Overloads Sub CreateDocumentAsync(ByVal CompanyRef As String, ByVal CompanyPassword As String, ByVal UserRef As String, ByVal DocType As String, ByVal DocName As String)
            Me.CreateDocumentAsync(CompanyRef, CompanyPassword, UserRef, DocType, DocName, Nothing)
        End Sub
        
        ''' <summary>
        ''' Async form of CreateDocument, reporting through CreateDocumentCompleted.
        ''' </summary>
        Public Overloads Sub CreateDocumentAsync(ByVal CompanyRef As String, ByVal CompanyPassword As String, ByVal UserRef As String, ByVal DocType As String, ByVal DocName As String, ByVal userState As Object)
            If (Me.CreateDocumentOperationCompleted Is Nothing) Then
                Me.CreateDocumentOperationCompleted = AddressOf Me.OnCreateDocumentOperationCompleted
            End If
            Me.InvokeAsync("CreateDocument", New Object() {CompanyRef, CompanyPassword, UserRef, DocType, DocName}, Me.CreateDocumentOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Skips raising the event when no handler is attached, as the CreateUser handler does.
        ''' </summary>
        Private Sub OnCreateDocumentOperationCompleted(ByVal arg As Object)
            If (Not (Me.CreateDocumentCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent CreateDocumentCompleted(Me, New CreateDocumentCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Takes only the document identifier besides the credentials and user, unlike
        ''' CreateDocument and SaveDocChunk, which also take type and name.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://lanlavia.example/FinishDocument", RequestNamespace:="http://lanlavia.example/", ResponseNamespace:="http://lanlavia.example/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function FinishDocument(ByVal CompanyRef As String, ByVal CompanyPassword As String, ByVal UserRef As String, ByVal DocID As String) As System.Data.DataSet
            ' Four arguments in declared order.
            Dim results() As Object = Me.Invoke("FinishDocument", New Object() {CompanyRef, CompanyPassword, UserRef, DocID})
            Return CType(results(0),System.Data.DataSet)
        End Function
        
        ''' <summary>
        ''' Starts the call with Nothing as user state.
        ''' </summary>
        Public Overloads Sub FinishDocumentAsync(ByVal CompanyRef As String, ByVal CompanyPassword As String, ByVal UserRef As String, ByVal DocID As String)
            Me.FinishDocumentAsync(CompanyRef, CompanyPassword, UserRef, DocID, Nothing)
        End Sub
        
        ''' <summary>
        ''' The cached callback is created on first use and then shared by all later FinishDocument
        ''' async calls.
        ''' </summary>
        Public Overloads Sub FinishDocumentAsync(ByVal CompanyRef As String, ByVal CompanyPassword As String, ByVal UserRef As String, ByVal DocID As String, ByVal userState As Object)
            If (Me.FinishDocumentOperationCompleted Is Nothing) Then
                Me.FinishDocumentOperationCompleted = AddressOf Me.OnFinishDocumentOperationCompleted
            End If
            Me.InvokeAsync("FinishDocument", New Object() {CompanyRef, CompanyPassword, UserRef, DocID}, Me.FinishDocumentOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Passes results, error, cancellation flag and user state unchanged into the typed args.
        ''' </summary>
        Private Sub OnFinishDocumentOperationCompleted(ByVal arg As Object)
            If (Not (Me.FinishDocumentCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent FinishDocumentCompleted(Me, New FinishDocumentCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Contents is sent as base64 text inside the SOAP body, so the request grows by about a
        ''' third. Example: a 3000-byte chunk becomes 4000 encoded characters, before any envelope
        ''' overhead.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://lanlavia.example/SaveDocChunk", RequestNamespace:="http://lanlavia.example/", ResponseNamespace:="http://lanlavia.example/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function SaveDocChunk(ByVal CompanyRef As String, ByVal CompanyPassword As String, ByVal UserRef As String, ByVal DocType As String, ByVal DocName As String, ByVal DocID As String, <System.Xml.Serialization.XmlElementAttribute(DataType:="base64Binary")> ByVal Contents() As Byte) As System.Data.DataSet
            ' The byte array goes in seventh position, after DocID, matching the declared
            ' parameter order.
            Dim results() As Object = Me.Invoke("SaveDocChunk", New Object() {CompanyRef, CompanyPassword, UserRef, DocType, DocName, DocID, Contents})
            Return CType(results(0),System.Data.DataSet)
        End Function
        
        ''' <summary>
        ''' Starts the chunk upload with Nothing as user state.
        ''' </summary>
        Public Overloads Sub SaveDocChunkAsync(ByVal CompanyRef As String, ByVal CompanyPassword As String, ByVal UserRef As String, ByVal DocType As String, ByVal DocName As String, ByVal DocID As String, ByVal Contents() As Byte)
            Me.SaveDocChunkAsync(CompanyRef, CompanyPassword, UserRef, DocType, DocName, DocID, Contents, Nothing)
        End Sub
        
        ''' <summary>
        ''' When several chunks are uploaded concurrently, passing a distinct userState for each
        ''' lets the completed handler and CancelAsync tell them apart.
        ''' </summary>
        Public Overloads Sub SaveDocChunkAsync(ByVal CompanyRef As String, ByVal CompanyPassword As String, ByVal UserRef As String, ByVal DocType As String, ByVal DocName As String, ByVal DocID As String, ByVal Contents() As Byte, ByVal userState As Object)
            If (Me.SaveDocChunkOperationCompleted Is Nothing) Then
                Me.SaveDocChunkOperationCompleted = AddressOf Me.OnSaveDocChunkOperationCompleted
            End If
            ' The array keeps a reference to Contents, so changing the caller's buffer before the
            ' request is serialized can change what is sent.
            Me.InvokeAsync("SaveDocChunk", New Object() {CompanyRef, CompanyPassword, UserRef, DocType, DocName, DocID, Contents}, Me.SaveDocChunkOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Raises SaveDocChunkCompleted only when a handler is subscribed.
        ''' </summary>
        Private Sub OnSaveDocChunkOperationCompleted(ByVal arg As Object)
            If (Not (Me.SaveDocChunkCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent SaveDocChunkCompleted(Me, New SaveDocChunkCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Takes only the company credentials and returns the server's DataSet as is.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://lanlavia.example/GetUsers", RequestNamespace:="http://lanlavia.example/", ResponseNamespace:="http://lanlavia.example/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetUsers(ByVal CompanyRef As String, ByVal CompanyPassword As String) As System.Data.DataSet
            ' Two-element argument array, in declared order.
            Dim results() As Object = Me.Invoke("GetUsers", New Object() {CompanyRef, CompanyPassword})
            Return CType(results(0),System.Data.DataSet)
        End Function
        
        ''' <summary>
        ''' Starts the call with Nothing as user state.
        ''' </summary>
        Public Overloads Sub GetUsersAsync(ByVal CompanyRef As String, ByVal CompanyPassword As String)
            Me.GetUsersAsync(CompanyRef, CompanyPassword, Nothing)
        End Sub
        
        ''' <summary>
        ''' Async form of GetUsers, reporting through GetUsersCompleted.
        ''' </summary>
        Public Overloads Sub GetUsersAsync(ByVal CompanyRef As String, ByVal CompanyPassword As String, ByVal userState As Object)
            If (Me.GetUsersOperationCompleted Is Nothing) Then
                Me.GetUsersOperationCompleted = AddressOf Me.OnGetUsersOperationCompleted
            End If
            Me.InvokeAsync("GetUsers", New Object() {CompanyRef, CompanyPassword}, Me.GetUsersOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Same dispatch as the other completion handlers, for GetUsers.
        ''' </summary>
        Private Sub OnGetUsersOperationCompleted(ByVal arg As Object)
            If (Not (Me.GetUsersCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent GetUsersCompleted(Me, New GetUsersCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Credential-only query, like GetUsers and GetCompanyDetails.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://lanlavia.example/GetCompanyDocList", RequestNamespace:="http://lanlavia.example/", ResponseNamespace:="http://lanlavia.example/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetCompanyDocList(ByVal CompanyRef As String, ByVal CompanyPassword As String) As System.Data.DataSet
            ' Two arguments in declared order.
            Dim results() As Object = Me.Invoke("GetCompanyDocList", New Object() {CompanyRef, CompanyPassword})
            Return CType(results(0),System.Data.DataSet)
        End Function
        
        ''' <summary>
        ''' Starts the call with Nothing as user state.
        ''' </summary>
        Public Overloads Sub GetCompanyDocListAsync(ByVal CompanyRef As String, ByVal CompanyPassword As String)
            Me.GetCompanyDocListAsync(CompanyRef, CompanyPassword, Nothing)
        End Sub
        
        ''' <summary>
        ''' Async form of GetCompanyDocList.
        ''' </summary>
        Public Overloads Sub GetCompanyDocListAsync(ByVal CompanyRef As String, ByVal CompanyPassword As String, ByVal userState As Object)
            If (Me.GetCompanyDocListOperationCompleted Is Nothing) Then
                Me.GetCompanyDocListOperationCompleted = AddressOf Me.OnGetCompanyDocListOperationCompleted
            End If
            Me.InvokeAsync("GetCompanyDocList", New Object() {CompanyRef, CompanyPassword}, Me.GetCompanyDocListOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Raises GetCompanyDocListCompleted only when a handler is subscribed.
        ''' </summary>
        Private Sub OnGetCompanyDocListOperationCompleted(ByVal arg As Object)
            If (Not (Me.GetCompanyDocListCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent GetCompanyDocListCompleted(Me, New GetCompanyDocListCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Unlike GetCompanyDocList, it also sends a user reference and a user key.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://lanlavia.example/GetCompanyUserDocList", RequestNamespace:="http://lanlavia.example/", ResponseNamespace:="http://lanlavia.example/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetCompanyUserDocList(ByVal CompanyRef As String, ByVal CompanyPassword As String, ByVal UserRef As String, ByVal UserKey As String) As System.Data.DataSet
            ' Order CompanyRef, CompanyPassword, UserRef, UserKey must match the declared
            ' parameters.
            Dim results() As Object = Me.Invoke("GetCompanyUserDocList", New Object() {CompanyRef, CompanyPassword, UserRef, UserKey})
            Return CType(results(0),System.Data.DataSet)
        End Function
        
        ''' <summary>
        ''' Starts the call with Nothing as user state.
        ''' </summary>
        Public Overloads Sub GetCompanyUserDocListAsync(ByVal CompanyRef As String, ByVal CompanyPassword As String, ByVal UserRef As String, ByVal UserKey As String)
            Me.GetCompanyUserDocListAsync(CompanyRef, CompanyPassword, UserRef, UserKey, Nothing)
        End Sub
        
        ''' <summary>
        ''' Async form of GetCompanyUserDocList.
        ''' </summary>
        Public Overloads Sub GetCompanyUserDocListAsync(ByVal CompanyRef As String, ByVal CompanyPassword As String, ByVal UserRef As String, ByVal UserKey As String, ByVal userState As Object)
            If (Me.GetCompanyUserDocListOperationCompleted Is Nothing) Then
                Me.GetCompanyUserDocListOperationCompleted = AddressOf Me.OnGetCompanyUserDocListOperationCompleted
            End If
            Me.InvokeAsync("GetCompanyUserDocList", New Object() {CompanyRef, CompanyPassword, UserRef, UserKey}, Me.GetCompanyUserDocListOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Passes the completion into the typed GetCompanyUserDocList event args.
        ''' </summary>
        Private Sub OnGetCompanyUserDocListOperationCompleted(ByVal arg As Object)
            If (Not (Me.GetCompanyUserDocListCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent GetCompanyUserDocListCompleted(Me, New GetCompanyUserDocListCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Credential-only query returning a DataSet.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://lanlavia.example/GetCompanyDetails", RequestNamespace:="http://lanlavia.example/", ResponseNamespace:="http://lanlavia.example/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetCompanyDetails(ByVal CompanyRef As String, ByVal CompanyPassword As String) As System.Data.DataSet
            ' Two arguments in declared order.
            Dim results() As Object = Me.Invoke("GetCompanyDetails", New Object() {CompanyRef, CompanyPassword})
            Return CType(results(0),System.Data.DataSet)
        End Function
        
        ''' <summary>
        ''' Starts the call with Nothing as user state.
        ''' </summary>
        Public Overloads Sub GetCompanyDetailsAsync(ByVal CompanyRef As String, ByVal CompanyPassword As String)
            Me.GetCompanyDetailsAsync(CompanyRef, CompanyPassword, Nothing)
        End Sub
        
        ''' <summary>
        ''' Async form of GetCompanyDetails.
        ''' </summary>
        Public Overloads Sub GetCompanyDetailsAsync(ByVal CompanyRef As String, ByVal CompanyPassword As String, ByVal userState As Object)
            If (Me.GetCompanyDetailsOperationCompleted Is Nothing) Then
                Me.GetCompanyDetailsOperationCompleted = AddressOf Me.OnGetCompanyDetailsOperationCompleted
            End If
            Me.InvokeAsync("GetCompanyDetails", New Object() {CompanyRef, CompanyPassword}, Me.GetCompanyDetailsOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Same no-subscriber short cut as the other handlers.
        ''' </summary>
        Private Sub OnGetCompanyDetailsOperationCompleted(ByVal arg As Object)
            If (Not (Me.GetCompanyDetailsCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent GetCompanyDetailsCompleted(Me, New GetCompanyDetailsCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' The only operation with a non-string argument. nDocs travels as an XML integer, and the
        ''' client does no range check, so zero or negative values reach the server unchanged.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://lanlavia.example/CompanyGetLastDocsUploaded", RequestNamespace:="http://lanlavia.example/", ResponseNamespace:="http://lanlavia.example/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function CompanyGetLastDocsUploaded(ByVal CompanyRef As String, ByVal CompanyPassword As String, ByVal nDocs As Integer) As System.Data.DataSet
            ' nDocs is boxed into the object array in third position.
            Dim results() As Object = Me.Invoke("CompanyGetLastDocsUploaded", New Object() {CompanyRef, CompanyPassword, nDocs})
            Return CType(results(0),System.Data.DataSet)
        End Function
        
        ''' <summary>
        ''' Starts the call with Nothing as user state.
        ''' </summary>
        Public Overloads Sub CompanyGetLastDocsUploadedAsync(ByVal CompanyRef As String, ByVal CompanyPassword As String, ByVal nDocs As Integer)
            Me.CompanyGetLastDocsUploadedAsync(CompanyRef, CompanyPassword, nDocs, Nothing)
        End Sub
        
        ''' <summary>
        ''' Async form of CompanyGetLastDocsUploaded.
        ''' </summary>
        Public Overloads Sub CompanyGetLastDocsUploadedAsync(ByVal CompanyRef As String, ByVal CompanyPassword As String, ByVal nDocs As Integer, ByVal userState As Object)
            If (Me.CompanyGetLastDocsUploadedOperationCompleted Is Nothing) Then
                Me.CompanyGetLastDocsUploadedOperationCompleted = AddressOf Me.OnCompanyGetLastDocsUploadedOperationCompleted
            End If
            Me.InvokeAsync("CompanyGetLastDocsUploaded", New Object() {CompanyRef, CompanyPassword, nDocs}, Me.CompanyGetLastDocsUploadedOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Raises CompanyGetLastDocsUploadedCompleted only when a handler is subscribed.
        ''' </summary>
        Private Sub OnCompanyGetLastDocsUploadedOperationCompleted(ByVal arg As Object)
            If (Not (Me.CompanyGetLastDocsUploadedCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent CompanyGetLastDocsUploadedCompleted(Me, New CompanyGetLastDocsUploadedCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Cancels the pending async call started with this userState. That call's completed event
        ''' then fires with Cancelled set, and reading its Result throws.
        ''' </summary>
        Public Shadows Sub CancelAsync(ByVal userState As Object)
            MyBase.CancelAsync(userState)
        End Sub
        
        ''' <summary>
        ''' Treats a URL as a local service only if its host is localhost, compared
        ''' case-insensitively, and its port is 1024 or higher. Both the constructor and the Url
        ''' setter use it to decide about default credentials.
        ''' </summary>
        Private Function IsLocalFileSystemWebService(ByVal url As String) As Boolean
            ' Nothing or the empty string counts as not local and returns before parsing. This
            ' check comes first because the Uri constructor cannot parse either value.
            If ((url Is Nothing)  _
                        OrElse (url Is String.Empty)) Then
                Return false
            End If
            ' A relative or malformed URL makes the Uri constructor throw, so setting Url to such
            ' a value fails here before the base URL changes.
            Dim wsUri As System.Uri = New System.Uri(url)
            If ((wsUri.Port >= 1024)  _
                        AndAlso (String.Compare(wsUri.Host, "localHost", System.StringComparison.OrdinalIgnoreCase) = 0)) Then
                Return true
            End If
            Return false
        End Function
    End Class
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.0.30319.1"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class CreateUserCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        Private results() As Object
        
        ''' <summary>
        ''' Keeps the results array by reference and passes error, cancellation and state to
        ''' AsyncCompletedEventArgs, which exposes them as Error, Cancelled and UserState.
        ''' </summary>
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        Public ReadOnly Property Result() As System.Data.DataSet
            Get
                ' Throws if the call failed or was cancelled, with the stored error wrapped as the
                ' inner exception, so a failed call never returns a DataSet here. Handlers should
                ' check Error or Cancelled before reading Result.
                Me.RaiseExceptionIfNecessary
                ' Element 0 is the returned DataSet, matching what the blocking CreateUser
                ' function reads.
                Return CType(Me.results(0),System.Data.DataSet)
            End Get
        End Property
    End Class
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.0.30319.1"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class CreateDocumentCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        Private results() As Object
        
        ''' <summary>
        ''' Stores the array untouched. Nothing is cast until Result is read.
        ''' </summary>
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        Public ReadOnly Property Result() As System.Data.DataSet
            Get
                ' Throws for failed or cancelled calls before any cast is tried.
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(0),System.Data.DataSet)
            End Get
        End Property
    End Class
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.0.30319.1"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class FinishDocumentCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        Private results() As Object
        
        ''' <summary>
        ''' Same storage as the other typed args. Only the class name differs, so each operation's
        ''' event can have its own delegate type.
        ''' </summary>
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        Public ReadOnly Property Result() As System.Data.DataSet
            Get
                ' Rethrows the stored error or the cancellation before returning.
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(0),System.Data.DataSet)
            End Get
        End Property
    End Class
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.0.30319.1"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class SaveDocChunkCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        Private results() As Object
        
        ''' <summary>
        ''' Holds the SaveDocChunk outcome. A handler can read UserState even after a failure to
        ''' find out which chunk it belongs to.
        ''' </summary>
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        Public ReadOnly Property Result() As System.Data.DataSet
            Get
                ' Reading Result after a failed chunk upload throws here, so the handler must
                ' check Error first to retry or skip that chunk.
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(0),System.Data.DataSet)
            End Get
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.0.30319.1"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class GetUsersCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        Private results() As Object
        
        ''' <summary>
        ''' Stores the results for the GetUsers completion.
        ''' </summary>
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        '''<remarks/>
        Public ReadOnly Property Result() As System.Data.DataSet
            Get
                ' Throws when the call failed or was cancelled.
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(0),System.Data.DataSet)
            End Get
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.0.30319.1"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class GetCompanyDocListCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        Private results() As Object
        
        ''' <summary>
        ''' Stores the results for the GetCompanyDocList completion.
        ''' </summary>
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        '''<remarks/>
        Public ReadOnly Property Result() As System.Data.DataSet
            Get
                ' Throws when the call failed or was cancelled.
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(0),System.Data.DataSet)
            End Get
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.0.30319.1"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class GetCompanyUserDocListCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        Private results() As Object
        
        ''' <summary>
        ''' Stores the results for the GetCompanyUserDocList completion.
        ''' </summary>
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        '''<remarks/>
        Public ReadOnly Property Result() As System.Data.DataSet
            Get
                ' Throws when the call failed or was cancelled.
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(0),System.Data.DataSet)
            End Get
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.0.30319.1"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class GetCompanyDetailsCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        Private results() As Object
        
        ''' <summary>
        ''' Stores the results for the GetCompanyDetails completion.
        ''' </summary>
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        '''<remarks/>
        Public ReadOnly Property Result() As System.Data.DataSet
            Get
                ' Throws when the call failed or was cancelled.
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(0),System.Data.DataSet)
            End Get
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.0.30319.1"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class CompanyGetLastDocsUploadedCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        Private results() As Object
        
        ''' <summary>
        ''' Stores the results for the CompanyGetLastDocsUploaded completion.
        ''' </summary>
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        '''<remarks/>
        Public ReadOnly Property Result() As System.Data.DataSet
            Get
                ' Throws when the call failed or was cancelled. Otherwise the cast on the next
                ' line returns the server's DataSet.
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(0),System.Data.DataSet)
            End Get
        End Property
    End Class
    
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.0.30319.1")>  _
    Public Delegate Sub CreateUserCompletedEventHandler(ByVal sender As Object, ByVal e As CreateUserCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.0.30319.1")>  _
    Public Delegate Sub CreateDocumentCompletedEventHandler(ByVal sender As Object, ByVal e As CreateDocumentCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.0.30319.1")>  _
    Public Delegate Sub FinishDocumentCompletedEventHandler(ByVal sender As Object, ByVal e As FinishDocumentCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.0.30319.1")>  _
    Public Delegate Sub SaveDocChunkCompletedEventHandler(ByVal sender As Object, ByVal e As SaveDocChunkCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.0.30319.1")>  _
    Public Delegate Sub GetUsersCompletedEventHandler(ByVal sender As Object, ByVal e As GetUsersCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.0.30319.1")>  _
    Public Delegate Sub GetCompanyDocListCompletedEventHandler(ByVal sender As Object, ByVal e As GetCompanyDocListCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.0.30319.1")>  _
    Public Delegate Sub GetCompanyUserDocListCompletedEventHandler(ByVal sender As Object, ByVal e As GetCompanyUserDocListCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.0.30319.1")>  _
    Public Delegate Sub GetCompanyDetailsCompletedEventHandler(ByVal sender As Object, ByVal e As GetCompanyDetailsCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.0.30319.1")>  _
    Public Delegate Sub CompanyGetLastDocsUploadedCompletedEventHandler(ByVal sender As Object, ByVal e As CompanyGetLastDocsUploadedCompletedEventArgs)
    
End Namespace
