' Wraps a remote SOAP service's operations as typed methods that each send MasterPassword first
' and return the one DataSet the server replies with. Each call packs its arguments, in signature
' order, into an Object array for the inherited Invoke or InvokeAsync, which use the named
' method's SOAP attributes to build the message. Async replies pass through a cached per-operation
' callback into a private handler that rewraps the completion arguments and raises the public
' event. The constructor reads the endpoint from application settings, and the shadowed Url and
' UseDefaultCredentials properties share one flag governing credentials when the endpoint changes.
Option Compare Text

Imports System.ComponentModel
Imports System.Web.Services
Imports System.Web.Services.Protocols
Imports System.Xml.Serialization

Namespace edocmasterservice
    
    ''' <summary>
    ''' SOAP client for the priroRoMaster service. Every operation exists in three forms: a blocking
    ''' call, a fire-and-forget async call, and an async call that takes a caller-supplied
    ''' userState. Async results come back only through the matching *Completed event.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.0.30319.1"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Web.Services.WebServiceBindingAttribute(Name:="priroRoMasterSoap", [Namespace]:="http://lanlavia.com/")>  _
    Public Class priroRoMaster
        Inherits System.Web.Services.Protocols.SoapHttpClientProtocol
        
        ''' <summary>
        ''' Cached completion delegate for CreateCompany. It stays Nothing until the first
        ''' CreateCompanyAsync call creates it, and that one delegate is then reused for every later
        ''' async call on this instance. The nine fields below follow the same pattern, one for each
        ''' remaining operation.
        ''' </summary>
        Private CreateCompanyOperationCompleted As System.Threading.SendOrPostCallback
        
        Private AlterCompanyOperationCompleted As System.Threading.SendOrPostCallback
        
        Private PriroroAddUserLinkOperationCompleted As System.Threading.SendOrPostCallback
        
        Private PriroroAddSiteUserOperationCompleted As System.Threading.SendOrPostCallback
        
        Private CreateDocumentTypeOperationCompleted As System.Threading.SendOrPostCallback
        
        Private GetPriroRoGuestDocListOperationCompleted As System.Threading.SendOrPostCallback
        
        Private GetPriroRoUserDocListOperationCompleted As System.Threading.SendOrPostCallback
        
        Private GetDocTypeListOperationCompleted As System.Threading.SendOrPostCallback
        
        Private GetPartnerInfoOperationCompleted As System.Threading.SendOrPostCallback
        
        Private GetCompanyFromDNNOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Records whether the current UseDefaultCredentials value counts as a caller's choice. It
        ''' is true once a caller sets the property through this class, or when the constructor's
        ''' endpoint was not local. While it is false, moving Url from a local endpoint to a remote
        ''' one switches default credentials back off.
        ''' </summary>
        Private useDefaultCredentialsSetExplicitly As Boolean
        
        Public Sub New()
            MyBase.New
            ' The endpoint comes from application settings rather than from a constructor
            ' argument. Callers aim the client elsewhere by setting Url afterwards, which runs the
            ' shadowed setter below.
            Me.Url = Global.BraleRo.My.MySettings.Default.braleRo_com_lanlavia_edocservicemaster_priroRoMaster
            ' Local-endpoint test from IsLocalFileSystemWebService: only a localhost endpoint on
            ' port 1024 or above gets default credentials turned on automatically.
            If (Me.IsLocalFileSystemWebService(Me.Url) = true) Then
                Me.UseDefaultCredentials = true
                ' Must come after the previous line, because the shadowed UseDefaultCredentials
                ' setter marks the flag true. Clearing it here records that this choice was
                ' automatic, so a later switch to a remote Url can undo it.
                Me.useDefaultCredentialsSetExplicitly = false
            Else
                ' A non-local starting endpoint sets the flag as if the caller had chosen. The Url
                ' setter's reset then never fires for this instance, since nothing in this class
                ' clears the flag again.
                Me.useDefaultCredentialsSetExplicitly = true
            End If
        End Sub
        
        ''' <summary>
        ''' Shadows the base Url so that endpoint changes can withdraw automatically granted default
        ''' credentials. Because this is Shadows rather than Overrides, code holding the object
        ''' typed as SoapHttpClientProtocol reaches the base property and bypasses this check.
        ''' </summary>
        Public Shadows Property Url() As String
            Get
                Return MyBase.Url
            End Get
            Set
                ' Worked case: an instance built on localhost at port 8080 has default credentials
                ' switched on automatically. Setting Url to another host then turns them off.
                ' Moving to another localhost port of 1024 or more leaves them on. If the caller
                ' ever set UseDefaultCredentials, nothing changes here.
                If (((Me.IsLocalFileSystemWebService(MyBase.Url) = true)  _
                            AndAlso (Me.useDefaultCredentialsSetExplicitly = false))  _
                            AndAlso (Me.IsLocalFileSystemWebService(value) = false)) Then
                    ' Writes MyBase directly so that the flag stays false. Going through
                    ' Me.UseDefaultCredentials would mark this automatic reset as a caller's
                    ' choice.
                    MyBase.UseDefaultCredentials = false
                End If
                ' Stored only after the test, because the test has to read the old endpoint from
                ' MyBase.Url.
                MyBase.Url = value
            End Set
        End Property
        
        ''' <summary>
        ''' Shadowed so that any assignment, even one repeating the current value, counts as an
        ''' explicit caller choice that later Url changes must respect.
        ''' </summary>
        Public Shadows Property UseDefaultCredentials() As Boolean
            Get
                Return MyBase.UseDefaultCredentials
            End Get
            Set
                MyBase.UseDefaultCredentials = value
                ' Once set, this flag is never cleared outside the constructor, so every later Url
                ' change leaves credentials alone.
                Me.useDefaultCredentialsSetExplicitly = true
            End Set
        End Property
        
        ''' <summary>
        ''' Raised only for calls started through CreateCompanyAsync. The handler receives a
        ''' CreateCompanyCompletedEventArgs built from the base class's results, error, cancellation
        ''' flag and userState.
        ''' </summary>
        Public Event CreateCompanyCompleted As CreateCompanyCompletedEventHandler
        
        Public Event AlterCompanyCompleted As AlterCompanyCompletedEventHandler
        
        Public Event PriroroAddUserLinkCompleted As PriroroAddUserLinkCompletedEventHandler
        
        Public Event PriroroAddSiteUserCompleted As PriroroAddSiteUserCompletedEventHandler
        
        Public Event CreateDocumentTypeCompleted As CreateDocumentTypeCompletedEventHandler
        
        Public Event GetPriroRoGuestDocListCompleted As GetPriroRoGuestDocListCompletedEventHandler
        
        Public Event GetPriroRoUserDocListCompleted As GetPriroRoUserDocListCompletedEventHandler
        
        Public Event GetDocTypeListCompleted As GetDocTypeListCompletedEventHandler
        
        Public Event GetPartnerInfoCompleted As GetPartnerInfoCompletedEventHandler
        
        Public Event GetCompanyFromDNNCompleted As GetCompanyFromDNNCompletedEventHandler
        
        ''' <summary>
        ''' Wrapped literal style: the request body is one element named after the operation,
        ''' holding the thirteen arguments as child elements in this order. Element names come from
        ''' the parameter names, so renaming a parameter changes the message the server receives.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://lanlavia.com/CreateCompany", RequestNamespace:="http://lanlavia.com/", ResponseNamespace:="http://lanlavia.com/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function CreateCompany(ByVal MasterPassword As String, ByVal CompanyRef As String, ByVal CompanyPassword As String, ByVal CompanyName As String, ByVal CompanyEmail As String, ByVal PartnerID As String, ByVal ContactName As String, ByVal Addr1 As String, ByVal Addr2 As String, ByVal County As String, ByVal Postcode As String, ByVal Telephone As String, ByVal DNNUser As String) As System.Data.DataSet
            ' Blocks until the reply arrives. The string must match this method's name, because
            ' Invoke finds the SOAP attributes through it. The array must follow the signature's
            ' order. A server fault surfaces here as a SoapException.
            Dim results() As Object = Me.Invoke("CreateCompany", New Object() {MasterPassword, CompanyRef, CompanyPassword, CompanyName, CompanyEmail, PartnerID, ContactName, Addr1, Addr2, County, Postcode, Telephone, DNNUser})
            ' The wrapped response carries one return value, so it sits at index 0. If the server
            ' returns a null result, this returns Nothing rather than an empty DataSet.
            Return CType(results(0),System.Data.DataSet)
        End Function
        
        Public Overloads Sub CreateCompanyAsync(ByVal MasterPassword As String, ByVal CompanyRef As String, ByVal CompanyPassword As String, ByVal CompanyName As String, ByVal CompanyEmail As String, ByVal PartnerID As String, ByVal ContactName As String, ByVal Addr1 As String, ByVal Addr2 As String, ByVal County As String, ByVal Postcode As String, ByVal Telephone As String, ByVal DNNUser As String)
            ' Passes Nothing as userState, so a completion handler cannot tell concurrent
            ' CreateCompany calls apart by their state.
            Me.CreateCompanyAsync(MasterPassword, CompanyRef, CompanyPassword, CompanyName, CompanyEmail, PartnerID, ContactName, Addr1, Addr2, County, Postcode, Telephone, DNNUser, Nothing)
        End Sub
        
        Public Overloads Sub CreateCompanyAsync(ByVal MasterPassword As String, ByVal CompanyRef As String, ByVal CompanyPassword As String, ByVal CompanyName As String, ByVal CompanyEmail As String, ByVal PartnerID As String, ByVal ContactName As String, ByVal Addr1 As String, ByVal Addr2 As String, ByVal County As String, ByVal Postcode As String, ByVal Telephone As String, ByVal DNNUser As String, ByVal userState As Object)
            If (Me.CreateCompanyOperationCompleted Is Nothing) Then
                Me.CreateCompanyOperationCompleted = AddressOf Me.OnCreateCompanyOperationCompleted
            End If
            ' Returns at once. The base class later calls the cached delegate with an
            ' InvokeCompletedEventArgs, posted through the synchronization context captured when
            ' this call started; from a UI thread, that means back on the UI thread.
            Me.InvokeAsync("CreateCompany", New Object() {MasterPassword, CompanyRef, CompanyPassword, CompanyName, CompanyEmail, PartnerID, ContactName, Addr1, Addr2, County, Postcode, Telephone, DNNUser}, Me.CreateCompanyOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' If no handler is attached when the reply arrives, the result is dropped without notice,
        ''' including any error. A handler attached later never sees it.
        ''' </summary>
        Private Sub OnCreateCompanyOperationCompleted(ByVal arg As Object)
            ' CreateCompanyCompletedEvent is the hidden delegate field that VB creates for the
            ' event. Testing it skips building event arguments that nobody would read.
            If (Not (Me.CreateCompanyCompletedEvent) Is Nothing) Then
                ' The base class hands its completion arguments over as a plain Object, hence this
                ' cast.
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Results is the same object array that Invoke returns in the blocking form,
                ' passed on whole together with Error, Cancelled and the caller's userState.
                RaiseEvent CreateCompanyCompleted(Me, New CreateCompanyCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Also thirteen parameters, like CreateCompany, but with NewPassword inserted after
        ''' CompanyPassword and no DNNUser. Since every argument is a positional string, reusing
        ''' CreateCompany's argument list here would shift each field after CompanyPassword by one.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://lanlavia.com/AlterCompany", RequestNamespace:="http://lanlavia.com/", ResponseNamespace:="http://lanlavia.com/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function AlterCompany(ByVal MasterPassword As String, ByVal CompanyRef As String, ByVal CompanyPassword As String, ByVal NewPassword As String, ByVal CompanyName As String, ByVal CompanyEmail As String, ByVal PartnerID As String, ByVal ContactName As String, ByVal Addr1 As String, ByVal Addr2 As String, ByVal County As String, ByVal Postcode As String, ByVal Telephone As String) As System.Data.DataSet
            ' NewPassword travels fourth. The array mirrors the signature exactly, as the wrapped
            ' element order requires.
            Dim results() As Object = Me.Invoke("AlterCompany", New Object() {MasterPassword, CompanyRef, CompanyPassword, NewPassword, CompanyName, CompanyEmail, PartnerID, ContactName, Addr1, Addr2, County, Postcode, Telephone})
            Return CType(results(0),System.Data.DataSet)
        End Function
        
        Public Overloads Sub AlterCompanyAsync(ByVal MasterPassword As String, ByVal CompanyRef As String, ByVal CompanyPassword As String, ByVal NewPassword As String, ByVal CompanyName As String, ByVal CompanyEmail As String, ByVal PartnerID As String, ByVal ContactName As String, ByVal Addr1 As String, ByVal Addr2 As String, ByVal County As String, ByVal Postcode As String, ByVal Telephone As String)
            Me.AlterCompanyAsync(MasterPassword, CompanyRef, CompanyPassword, NewPassword, CompanyName, CompanyEmail, PartnerID, ContactName, Addr1, Addr2, County, Postcode, Telephone, Nothing)
        End Sub
        
        Public Overloads Sub AlterCompanyAsync(ByVal MasterPassword As String, ByVal CompanyRef As String, ByVal CompanyPassword As String, ByVal NewPassword As String, ByVal CompanyName As String, ByVal CompanyEmail As String, ByVal PartnerID As String, ByVal ContactName As String, ByVal Addr1 As String, ByVal Addr2 As String, ByVal County As String, ByVal Postcode As String, ByVal Telephone As String, ByVal userState As Object)
            If (Me.AlterCompanyOperationCompleted Is Nothing) Then
                Me.AlterCompanyOperationCompleted = AddressOf Me.OnAlterCompanyOperationCompleted
            End If
            ' Uses its own cached delegate, so AlterCompany replies raise only
            ' AlterCompanyCompleted, never CreateCompanyCompleted.
            Me.InvokeAsync("AlterCompany", New Object() {MasterPassword, CompanyRef, CompanyPassword, NewPassword, CompanyName, CompanyEmail, PartnerID, ContactName, Addr1, Addr2, County, Postcode, Telephone}, Me.AlterCompanyOperationCompleted, userState)
        End Sub
        
        Private Sub OnAlterCompanyOperationCompleted(ByVal arg As Object)
            If (Not (Me.AlterCompanyCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent AlterCompanyCompleted(Me, New AlterCompanyCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' PriroroAddUserLink and PriroroAddSiteUser take identical parameters in identical order. Only
        ''' the operation name decides which one the server runs.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://lanlavia.com/PriroroAddUserLink", RequestNamespace:="http://lanlavia.com/", ResponseNamespace:="http://lanlavia.com/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function PriroroAddUserLink(ByVal MasterPassword As String, ByVal PriroRoUser As String, ByVal CompanyRef As String, ByVal UserRef As String, ByVal UserKey As String) As System.Data.DataSet
            ' Five arguments. PriroRoUser goes second, before CompanyRef, and UserKey goes last.
            Dim results() As Object = Me.Invoke("PriroroAddUserLink", New Object() {MasterPassword, PriroRoUser, CompanyRef, UserRef, UserKey})
            Return CType(results(0),System.Data.DataSet)
        End Function
        
        Public Overloads Sub PriroroAddUserLinkAsync(ByVal MasterPassword As String, ByVal PriroRoUser As String, ByVal CompanyRef As String, ByVal UserRef As String, ByVal UserKey As String)
            Me.PriroroAddUserLinkAsync(MasterPassword, PriroRoUser, CompanyRef, UserRef, UserKey, Nothing)
        End Sub
        
        Public Overloads Sub PriroroAddUserLinkAsync(ByVal MasterPassword As String, ByVal PriroRoUser As String, ByVal CompanyRef As String, ByVal UserRef As String, ByVal UserKey As String, ByVal userState As Object)
            If (Me.PriroroAddUserLinkOperationCompleted Is Nothing) Then
                Me.PriroroAddUserLinkOperationCompleted = AddressOf Me.OnPriroroAddUserLinkOperationCompleted
            End If
            Me.InvokeAsync("PriroroAddUserLink", New Object() {MasterPassword, PriroRoUser, CompanyRef, UserRef, UserKey}, Me.PriroroAddUserLinkOperationCompleted, userState)
        End Sub
        
        Private Sub OnPriroroAddUserLinkOperationCompleted(ByVal arg As Object)
            If (Not (Me.PriroroAddUserLinkCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent PriroroAddUserLinkCompleted(Me, New PriroroAddUserLinkCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Same parameters as PriroroAddUserLink, sent to a different server operation.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://lanlavia.com/PriroroAddSiteUser", RequestNamespace:="http://lanlavia.com/", ResponseNamespace:="http://lanlavia.com/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function PriroroAddSiteUser(ByVal MasterPassword As String, ByVal PriroRoUser As String, ByVal CompanyRef As String, ByVal UserRef As String, ByVal UserKey As String) As System.Data.DataSet
            ' The operation-name string here, together with the attribute's action above, is what
            ' routes the request.
            Dim results() As Object = Me.Invoke("PriroroAddSiteUser", New Object() {MasterPassword, PriroRoUser, CompanyRef, UserRef, UserKey})
            Return CType(results(0),System.Data.DataSet)
        End Function
        
        Public Overloads Sub PriroroAddSiteUserAsync(ByVal MasterPassword As String, ByVal PriroRoUser As String, ByVal CompanyRef As String, ByVal UserRef As String, ByVal UserKey As String)
            Me.PriroroAddSiteUserAsync(MasterPassword, PriroRoUser, CompanyRef, UserRef, UserKey, Nothing)
        End Sub
        
        Public Overloads Sub PriroroAddSiteUserAsync(ByVal MasterPassword As String, ByVal PriroRoUser As String, ByVal CompanyRef As String, ByVal UserRef As String, ByVal UserKey As String, ByVal userState As Object)
            If (Me.PriroroAddSiteUserOperationCompleted Is Nothing) Then
                Me.PriroroAddSiteUserOperationCompleted = AddressOf Me.OnPriroroAddSiteUserOperationCompleted
            End If
            Me.InvokeAsync("PriroroAddSiteUser", New Object() {MasterPassword, PriroRoUser, CompanyRef, UserRef, UserKey}, Me.PriroroAddSiteUserOperationCompleted, userState)
        End Sub
        
        Private Sub OnPriroroAddSiteUserOperationCompleted(ByVal arg As Object)
            If (Not (Me.PriroroAddSiteUserCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent PriroroAddSiteUserCompleted(Me, New PriroroAddSiteUserCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://lanlavia.com/CreateDocumentType", RequestNamespace:="http://lanlavia.com/", ResponseNamespace:="http://lanlavia.com/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function CreateDocumentType(ByVal MasterPassword As String, ByVal DocType As String, ByVal DocDescription As String) As System.Data.DataSet
            ' Only DocType and DocDescription follow MasterPassword; no company or user reference
            ' is sent with this request.
            Dim results() As Object = Me.Invoke("CreateDocumentType", New Object() {MasterPassword, DocType, DocDescription})
            Return CType(results(0),System.Data.DataSet)
        End Function
        
        Public Overloads Sub CreateDocumentTypeAsync(ByVal MasterPassword As String, ByVal DocType As String, ByVal DocDescription As String)
            Me.CreateDocumentTypeAsync(MasterPassword, DocType, DocDescription, Nothing)
        End Sub
        
        Public Overloads Sub CreateDocumentTypeAsync(ByVal MasterPassword As String, ByVal DocType As String, ByVal DocDescription As String, ByVal userState As Object)
            If (Me.CreateDocumentTypeOperationCompleted Is Nothing) Then
                Me.CreateDocumentTypeOperationCompleted = AddressOf Me.OnCreateDocumentTypeOperationCompleted
            End If
            Me.InvokeAsync("CreateDocumentType", New Object() {MasterPassword, DocType, DocDescription}, Me.CreateDocumentTypeOperationCompleted, userState)
        End Sub
        
        Private Sub OnCreateDocumentTypeOperationCompleted(ByVal arg As Object)
            If (Not (Me.CreateDocumentTypeCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent CreateDocumentTypeCompleted(Me, New CreateDocumentTypeCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Takes CompanyRef, UserRef and UserKey. It does not take the PriroRoUser that
        ''' GetPriroRoUserDocList uses.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://lanlavia.com/GetPriroRoGuestDocList", RequestNamespace:="http://lanlavia.com/", ResponseNamespace:="http://lanlavia.com/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetPriroRoGuestDocList(ByVal MasterPassword As String, ByVal CompanyRef As String, ByVal UserRef As String, ByVal UserKey As String) As System.Data.DataSet
            ' Four arguments: CompanyRef, UserRef and UserKey follow MasterPassword in the same
            ' relative order the link operations use.
            Dim results() As Object = Me.Invoke("GetPriroRoGuestDocList", New Object() {MasterPassword, CompanyRef, UserRef, UserKey})
            Return CType(results(0),System.Data.DataSet)
        End Function
        
        Public Overloads Sub GetPriroRoGuestDocListAsync(ByVal MasterPassword As String, ByVal CompanyRef As String, ByVal UserRef As String, ByVal UserKey As String)
            Me.GetPriroRoGuestDocListAsync(MasterPassword, CompanyRef, UserRef, UserKey, Nothing)
        End Sub
        
        Public Overloads Sub GetPriroRoGuestDocListAsync(ByVal MasterPassword As String, ByVal CompanyRef As String, ByVal UserRef As String, ByVal UserKey As String, ByVal userState As Object)
            If (Me.GetPriroRoGuestDocListOperationCompleted Is Nothing) Then
                Me.GetPriroRoGuestDocListOperationCompleted = AddressOf Me.OnGetPriroRoGuestDocListOperationCompleted
            End If
            Me.InvokeAsync("GetPriroRoGuestDocList", New Object() {MasterPassword, CompanyRef, UserRef, UserKey}, Me.GetPriroRoGuestDocListOperationCompleted, userState)
        End Sub
        
        Private Sub OnGetPriroRoGuestDocListOperationCompleted(ByVal arg As Object)
            If (Not (Me.GetPriroRoGuestDocListCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent GetPriroRoGuestDocListCompleted(Me, New GetPriroRoGuestDocListCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Takes only the PriroroUser and no company or user keys.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://lanlavia.com/GetPriroRoUserDocList", RequestNamespace:="http://lanlavia.com/", ResponseNamespace:="http://lanlavia.com/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetPriroRoUserDocList(ByVal MasterPassword As String, ByVal PriroroUser As String) As System.Data.DataSet
            ' The parameter is spelled PriroroUser here but PriroRoUser in the link operations.
            ' Under wrapped literal style the child element takes the parameter's name, and XML
            ' names are case-sensitive, so the two requests carry differently named elements.
            Dim results() As Object = Me.Invoke("GetPriroRoUserDocList", New Object() {MasterPassword, PriroroUser})
            Return CType(results(0),System.Data.DataSet)
        End Function
        
        Public Overloads Sub GetPriroRoUserDocListAsync(ByVal MasterPassword As String, ByVal PriroroUser As String)
            Me.GetPriroRoUserDocListAsync(MasterPassword, PriroroUser, Nothing)
        End Sub
        
        Public Overloads Sub GetPriroRoUserDocListAsync(ByVal MasterPassword As String, ByVal PriroroUser As String, ByVal userState As Object)
            If (Me.GetPriroRoUserDocListOperationCompleted Is Nothing) Then
                Me.GetPriroRoUserDocListOperationCompleted = AddressOf Me.OnGetPriroRoUserDocListOperationCompleted
            End If
            Me.InvokeAsync("GetPriroRoUserDocList", New Object() {MasterPassword, PriroroUser}, Me.GetPriroRoUserDocListOperationCompleted, userState)
        End Sub
        
        Private Sub OnGetPriroRoUserDocListOperationCompleted(ByVal arg As Object)
            If (Not (Me.GetPriroRoUserDocListCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent GetPriroRoUserDocListCompleted(Me, New GetPriroRoUserDocListCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://lanlavia.com/GetDocTypeList", RequestNamespace:="http://lanlavia.com/", ResponseNamespace:="http://lanlavia.com/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetDocTypeList(ByVal MasterPassword As String) As System.Data.DataSet
            ' The only operation that sends nothing beyond MasterPassword.
            Dim results() As Object = Me.Invoke("GetDocTypeList", New Object() {MasterPassword})
            Return CType(results(0),System.Data.DataSet)
        End Function
        
        Public Overloads Sub GetDocTypeListAsync(ByVal MasterPassword As String)
            Me.GetDocTypeListAsync(MasterPassword, Nothing)
        End Sub
        
        Public Overloads Sub GetDocTypeListAsync(ByVal MasterPassword As String, ByVal userState As Object)
            If (Me.GetDocTypeListOperationCompleted Is Nothing) Then
                Me.GetDocTypeListOperationCompleted = AddressOf Me.OnGetDocTypeListOperationCompleted
            End If
            Me.InvokeAsync("GetDocTypeList", New Object() {MasterPassword}, Me.GetDocTypeListOperationCompleted, userState)
        End Sub
        
        Private Sub OnGetDocTypeListOperationCompleted(ByVal arg As Object)
            If (Not (Me.GetDocTypeListCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent GetDocTypeListCompleted(Me, New GetDocTypeListCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://lanlavia.com/GetPartnerInfo", RequestNamespace:="http://lanlavia.com/", ResponseNamespace:="http://lanlavia.com/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetPartnerInfo(ByVal MasterPassword As String, ByVal PID As String) As System.Data.DataSet
            ' PID is sent as a string, under an element named PID.
            Dim results() As Object = Me.Invoke("GetPartnerInfo", New Object() {MasterPassword, PID})
            Return CType(results(0),System.Data.DataSet)
        End Function
        
        Public Overloads Sub GetPartnerInfoAsync(ByVal MasterPassword As String, ByVal PID As String)
            Me.GetPartnerInfoAsync(MasterPassword, PID, Nothing)
        End Sub
        
        Public Overloads Sub GetPartnerInfoAsync(ByVal MasterPassword As String, ByVal PID As String, ByVal userState As Object)
            If (Me.GetPartnerInfoOperationCompleted Is Nothing) Then
                Me.GetPartnerInfoOperationCompleted = AddressOf Me.OnGetPartnerInfoOperationCompleted
            End If
            Me.InvokeAsync("GetPartnerInfo", New Object() {MasterPassword, PID}, Me.GetPartnerInfoOperationCompleted, userState)
        End Sub
        
        Private Sub OnGetPartnerInfoOperationCompleted(ByVal arg As Object)
            If (Not (Me.GetPartnerInfoCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent GetPartnerInfoCompleted(Me, New GetPartnerInfoCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://lanlavia.com/GetCompanyFromDNN", RequestNamespace:="http://lanlavia.com/", ResponseNamespace:="http://lanlavia.com/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetCompanyFromDNN(ByVal MasterPassword As String, ByVal DNNUser As String) As System.Data.DataSet
            ' Sends a DNNUser element under the same name that CreateCompany uses for its last
            ' argument.
            Dim results() As Object = Me.Invoke("GetCompanyFromDNN", New Object() {MasterPassword, DNNUser})
            Return CType(results(0),System.Data.DataSet)
        End Function
        
        Public Overloads Sub GetCompanyFromDNNAsync(ByVal MasterPassword As String, ByVal DNNUser As String)
            Me.GetCompanyFromDNNAsync(MasterPassword, DNNUser, Nothing)
        End Sub
        
        Public Overloads Sub GetCompanyFromDNNAsync(ByVal MasterPassword As String, ByVal DNNUser As String, ByVal userState As Object)
            If (Me.GetCompanyFromDNNOperationCompleted Is Nothing) Then
                Me.GetCompanyFromDNNOperationCompleted = AddressOf Me.OnGetCompanyFromDNNOperationCompleted
            End If
            Me.InvokeAsync("GetCompanyFromDNN", New Object() {MasterPassword, DNNUser}, Me.GetCompanyFromDNNOperationCompleted, userState)
        End Sub
        
        Private Sub OnGetCompanyFromDNNOperationCompleted(ByVal arg As Object)
            ' Same dispatch as the other handlers: with no handler attached, the reply and any
            ' error are discarded.
            If (Not (Me.GetCompanyFromDNNCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent GetCompanyFromDNNCompleted(Me, New GetCompanyFromDNNCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Forwards to the base class, which finds the pending call by the userState given to the
        ''' Async overload that started it.
        ''' </summary>
        Public Shadows Sub CancelAsync(ByVal userState As Object)
            MyBase.CancelAsync(userState)
        End Sub
        
        ''' <summary>
        ''' Returns true only for a URL whose host is localhost, in any letter case, and whose port
        ''' is 1024 or above.
        ''' </summary>
        Private Function IsLocalFileSystemWebService(ByVal url As String) As Boolean
            ' Nothing or an empty string means no endpoint, which is treated as not local.
            If ((url Is Nothing)  _
                        OrElse (url Is String.Empty)) Then
                Return false
            End If
            ' A relative or malformed string makes the Uri constructor throw UriFormatException.
            ' That exception reaches whoever set Url, including the constructor.
            Dim wsUri As System.Uri = New System.Uri(url)
            If ((wsUri.Port >= 1024)  _
                        AndAlso (String.Compare(wsUri.Host, "localHost", System.StringComparison.OrdinalIgnoreCase) = 0)) Then
                Return true
            End If
            Return false
        End Function
    End Class
    
End Namespace
