Option Strict On
Option Explicit On


Namespace MseService
    
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0")>  _
    Partial Public Class WebServiceSoapClient
        Inherits System.ServiceModel.ClientBase(Of DORMELIO.MseService.WebServiceSoap)
        Implements DORMELIO.MseService.WebServiceSoap
        
        ''' <summary>
        ''' Wraps a SOAP service channel so callers can fetch and save a user's key bindings,
        ''' macros, profiles and options, list weapons for a class, and list web products, each as a
        ''' blocking call or as a Task. Every operation has two layers: a request-level member that
        ''' implements the WebServiceSoap contract and passes the message straight to the channel
        ''' held by ClientBase, and an overload taking plain arguments that builds the request body,
        ''' calls the first layer through the interface and, when blocking, unwraps the one result
        ''' field. All calls on an instance share that channel, so a fault on it affects every later
        ''' call.
        ''' </summary>
        Public Sub New()
            MyBase.New
        End Sub
        
        ''' <summary>
        ''' Looks up the named endpoint element in the application's client configuration for the
        ''' binding and address; the name must match a configured endpoint for this contract or
        ''' construction fails.
        ''' </summary>
        Public Sub New(ByVal endpointConfigurationName As String)
            MyBase.New(endpointConfigurationName)
        End Sub
        
        ''' <summary>
        ''' Takes binding settings from the named configuration entry but replaces its address with
        ''' this URI string, so one configuration entry can serve several hosts.
        ''' </summary>
        Public Sub New(ByVal endpointConfigurationName As String, ByVal remoteAddress As String)
            MyBase.New(endpointConfigurationName, remoteAddress)
        End Sub
        
        ''' <summary>
        ''' Same as the string overload, except the caller supplies a full EndpointAddress, which
        ''' can also carry identity and headers, instead of a bare URI.
        ''' </summary>
        Public Sub New(ByVal endpointConfigurationName As String, ByVal remoteAddress As System.ServiceModel.EndpointAddress)
            MyBase.New(endpointConfigurationName, remoteAddress)
        End Sub
        
        ''' <summary>
        ''' Needs no configuration file at all: the binding and address given here fully define the
        ''' endpoint, so both must be non-Nothing and compatible with the service.
        ''' </summary>
        Public Sub New(ByVal binding As System.ServiceModel.Channels.Binding, ByVal remoteAddress As System.ServiceModel.EndpointAddress)
            MyBase.New(binding, remoteAddress)
        End Sub
        
        ''' <summary>
        ''' Request-level implementation of the contract's Admin_GetWebProducts, exposed under a
        ''' prefixed public name; hidden from IntelliSense by EditorBrowsable Advanced so callers
        ''' see the argument-based overload first.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Function MseService_WebServiceSoap_Admin_GetWebProducts(ByVal request As DORMELIO.MseService.Admin_GetWebProductsRequest) As DORMELIO.MseService.Admin_GetWebProductsResponse Implements DORMELIO.MseService.WebServiceSoap.Admin_GetWebProducts
            ' Channel is the proxy ClientBase builds for this instance; the request message is
            ' sent as-is, with no checks in this class.
            Return MyBase.Channel.Admin_GetWebProducts(request)
        End Function
        
        ''' <summary>
        ''' Sends the caller's user data as clientAdminDto and returns only the product array from
        ''' the response body, hiding the request and response message wrappers.
        ''' </summary>
        Public Function Admin_GetWebProducts(ByVal clientAdminDto As DORMELIO.MseService.mseUserDto) As DORMELIO.MseService.ArrayOfMseWebProductDto
            Dim inValue As DORMELIO.MseService.Admin_GetWebProductsRequest = New DORMELIO.MseService.Admin_GetWebProductsRequest()
            ' The body object has to exist before its field is set; a freshly constructed request
            ' has no body, so assigning clientAdminDto first would throw.
            inValue.Body = New DORMELIO.MseService.Admin_GetWebProductsRequestBody()
            ' The DTO goes into the message as given; nothing here checks it for Nothing or for
            ' admin rights, so any such rule lives on the service side.
            inValue.Body.clientAdminDto = clientAdminDto
            ' The cast to the interface is needed because the request-level member is published
            ' under a different name; the call therefore reaches the member at 37 and from there
            ' the channel.
            Dim retVal As DORMELIO.MseService.Admin_GetWebProductsResponse = CType(Me,DORMELIO.MseService.WebServiceSoap).Admin_GetWebProducts(inValue)
            ' Unwraps the single result field; Body is read without a Nothing check, so a response
            ' arriving with no body would raise an exception here rather than return Nothing.
            Return retVal.Body.Admin_GetWebProductsResult
        End Function
        
        ''' <summary>
        ''' Task-based counterpart of the member at 37, also published under a prefixed name and
        ''' forwarding the request straight to the channel's async operation.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Function MseService_WebServiceSoap_Admin_GetWebProductsAsync(ByVal request As DORMELIO.MseService.Admin_GetWebProductsRequest) As System.Threading.Tasks.Task(Of DORMELIO.MseService.Admin_GetWebProductsResponse) Implements DORMELIO.MseService.WebServiceSoap.Admin_GetWebProductsAsync
            Return MyBase.Channel.Admin_GetWebProductsAsync(request)
        End Function
        
        ''' <summary>
        ''' Builds the same request as the blocking overload but returns the task of the whole
        ''' response message, so the caller must read Body.Admin_GetWebProductsResult after
        ''' awaiting.
        ''' </summary>
        Public Function Admin_GetWebProductsAsync(ByVal clientAdminDto As DORMELIO.MseService.mseUserDto) As System.Threading.Tasks.Task(Of DORMELIO.MseService.Admin_GetWebProductsResponse)
            Dim inValue As DORMELIO.MseService.Admin_GetWebProductsRequest = New DORMELIO.MseService.Admin_GetWebProductsRequest()
            inValue.Body = New DORMELIO.MseService.Admin_GetWebProductsRequestBody()
            inValue.Body.clientAdminDto = clientAdminDto
            ' Nothing is awaited here; the task from the channel is handed back at once and any
            ' service error surfaces when the caller awaits it.
            Return CType(Me,DORMELIO.MseService.WebServiceSoap).Admin_GetWebProductsAsync(inValue)
        End Function
        
        ''' <summary>
        ''' Request-level implementation of getmseSKILLAutoSpotMacro; like the admin call it carries
        ''' a prefixed name, which is why the overload below reaches it through an interface cast.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Function MseService_WebServiceSoap_getmseSKILLAutoSpotMacro(ByVal request As DORMELIO.MseService.getmseSKILLAutoSpotMacroRequest) As DORMELIO.MseService.getmseSKILLAutoSpotMacroResponse Implements DORMELIO.MseService.WebServiceSoap.getmseSKILLAutoSpotMacro
            Return MyBase.Channel.getmseSKILLAutoSpotMacro(request)
        End Function
        
        ''' <summary>
        ''' Fetches the auto-spot macro for the given user: wraps clientUserDto in the request body
        ''' and returns the mseSKILLAutoSpotMacroDto taken from the response body.
        ''' </summary>
        Public Function getmseSKILLAutoSpotMacro(ByVal clientUserDto As DORMELIO.MseService.mseUserDto) As DORMELIO.MseService.mseSKILLAutoSpotMacroDto
            Dim inValue As DORMELIO.MseService.getmseSKILLAutoSpotMacroRequest = New DORMELIO.MseService.getmseSKILLAutoSpotMacroRequest()
            inValue.Body = New DORMELIO.MseService.getmseSKILLAutoSpotMacroRequestBody()
            inValue.Body.clientUserDto = clientUserDto
            ' Dispatching through WebServiceSoap routes this to the member at 62; a direct call by
            ' name would resolve to this overload instead.
            Dim retVal As DORMELIO.MseService.getmseSKILLAutoSpotMacroResponse = CType(Me,DORMELIO.MseService.WebServiceSoap).getmseSKILLAutoSpotMacro(inValue)
            Return retVal.Body.getmseSKILLAutoSpotMacroResult
        End Function
        
        ''' <summary>
        ''' Async request-level form of the auto-spot fetch, passed unchanged to the channel.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Function MseService_WebServiceSoap_getmseSKILLAutoSpotMacroAsync(ByVal request As DORMELIO.MseService.getmseSKILLAutoSpotMacroRequest) As System.Threading.Tasks.Task(Of DORMELIO.MseService.getmseSKILLAutoSpotMacroResponse) Implements DORMELIO.MseService.WebServiceSoap.getmseSKILLAutoSpotMacroAsync
            Return MyBase.Channel.getmseSKILLAutoSpotMacroAsync(request)
        End Function
        
        ''' <summary>
        ''' Returns the task of the full response; after awaiting, the macro is in
        ''' Body.getmseSKILLAutoSpotMacroResult.
        ''' </summary>
        Public Function getmseSKILLAutoSpotMacroAsync(ByVal clientUserDto As DORMELIO.MseService.mseUserDto) As System.Threading.Tasks.Task(Of DORMELIO.MseService.getmseSKILLAutoSpotMacroResponse)
            Dim inValue As DORMELIO.MseService.getmseSKILLAutoSpotMacroRequest = New DORMELIO.MseService.getmseSKILLAutoSpotMacroRequest()
            inValue.Body = New DORMELIO.MseService.getmseSKILLAutoSpotMacroRequestBody()
            inValue.Body.clientUserDto = clientUserDto
            Return CType(Me,DORMELIO.MseService.WebServiceSoap).getmseSKILLAutoSpotMacroAsync(inValue)
        End Function
        
        ''' <summary>
        ''' Request-level implementation for fetching the turn macro, published under a prefixed
        ''' name and forwarding straight to the channel.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Function MseService_WebServiceSoap_getmseSKILLTurnMacro(ByVal request As DORMELIO.MseService.getmseSKILLTurnMacroRequest) As DORMELIO.MseService.getmseSKILLTurnMacroResponse Implements DORMELIO.MseService.WebServiceSoap.getmseSKILLTurnMacro
            Return MyBase.Channel.getmseSKILLTurnMacro(request)
        End Function
        
        ''' <summary>
        ''' Fetches the user's turn macro, returning the mseSKILLTurnMacroDto found in the response
        ''' body; the user DTO is the only input sent.
        ''' </summary>
        Public Function getmseSKILLTurnMacro(ByVal clientUserDto As DORMELIO.MseService.mseUserDto) As DORMELIO.MseService.mseSKILLTurnMacroDto
            Dim inValue As DORMELIO.MseService.getmseSKILLTurnMacroRequest = New DORMELIO.MseService.getmseSKILLTurnMacroRequest()
            inValue.Body = New DORMELIO.MseService.getmseSKILLTurnMacroRequestBody()
            inValue.Body.clientUserDto = clientUserDto
            ' Interface dispatch again lands on the prefixed member at 87, so every blocking fetch
            ' shares one path to the channel.
            Dim retVal As DORMELIO.MseService.getmseSKILLTurnMacroResponse = CType(Me,DORMELIO.MseService.WebServiceSoap).getmseSKILLTurnMacro(inValue)
            Return retVal.Body.getmseSKILLTurnMacroResult
        End Function
        
        ''' <summary>
        ''' Async request-level form of the turn-macro fetch.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Function MseService_WebServiceSoap_getmseSKILLTurnMacroAsync(ByVal request As DORMELIO.MseService.getmseSKILLTurnMacroRequest) As System.Threading.Tasks.Task(Of DORMELIO.MseService.getmseSKILLTurnMacroResponse) Implements DORMELIO.MseService.WebServiceSoap.getmseSKILLTurnMacroAsync
            Return MyBase.Channel.getmseSKILLTurnMacroAsync(request)
        End Function
        
        ''' <summary>
        ''' The awaited response carries the turn macro in Body.getmseSKILLTurnMacroResult; this
        ''' method does not unwrap it.
        ''' </summary>
        Public Function getmseSKILLTurnMacroAsync(ByVal clientUserDto As DORMELIO.MseService.mseUserDto) As System.Threading.Tasks.Task(Of DORMELIO.MseService.getmseSKILLTurnMacroResponse)
            Dim inValue As DORMELIO.MseService.getmseSKILLTurnMacroRequest = New DORMELIO.MseService.getmseSKILLTurnMacroRequest()
            inValue.Body = New DORMELIO.MseService.getmseSKILLTurnMacroRequestBody()
            inValue.Body.clientUserDto = clientUserDto
            Return CType(Me,DORMELIO.MseService.WebServiceSoap).getmseSKILLTurnMacroAsync(inValue)
        End Function
        
        ''' <summary>
        ''' Request-level implementation for fetching the key binding, published with the same
        ''' prefix pattern as the other single-argument fetches.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Function MseService_WebServiceSoap_getmseSKILLKeyBinding(ByVal request As DORMELIO.MseService.getmseSKILLKeyBindingRequest) As DORMELIO.MseService.getmseSKILLKeyBindingResponse Implements DORMELIO.MseService.WebServiceSoap.getmseSKILLKeyBinding
            Return MyBase.Channel.getmseSKILLKeyBinding(request)
        End Function
        
        ''' <summary>
        ''' Fetches the user's key bindings as one mseSKILLKeyBindingDto, the same type that
        ''' UpdatemseSKILLKeyBinding sends back, so a loaded value can be edited and saved.
        ''' </summary>
        Public Function getmseSKILLKeyBinding(ByVal clientUserDto As DORMELIO.MseService.mseUserDto) As DORMELIO.MseService.mseSKILLKeyBindingDto
            Dim inValue As DORMELIO.MseService.getmseSKILLKeyBindingRequest = New DORMELIO.MseService.getmseSKILLKeyBindingRequest()
            inValue.Body = New DORMELIO.MseService.getmseSKILLKeyBindingRequestBody()
            inValue.Body.clientUserDto = clientUserDto
            ' Goes through the interface to the member at 112, then to the channel; the response
            ' body's single field is the returned DTO.
            Dim retVal As DORMELIO.MseService.getmseSKILLKeyBindingResponse = CType(Me,DORMELIO.MseService.WebServiceSoap).getmseSKILLKeyBinding(inValue)
            Return retVal.Body.getmseSKILLKeyBindingResult
        End Function
        
        ''' <summary>
        ''' Async request-level form of the key-binding fetch.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Function MseService_WebServiceSoap_getmseSKILLKeyBindingAsync(ByVal request As DORMELIO.MseService.getmseSKILLKeyBindingRequest) As System.Threading.Tasks.Task(Of DORMELIO.MseService.getmseSKILLKeyBindingResponse) Implements DORMELIO.MseService.WebServiceSoap.getmseSKILLKeyBindingAsync
            Return MyBase.Channel.getmseSKILLKeyBindingAsync(request)
        End Function
        
        ''' <summary>
        ''' Returns the pending response; read Body.getmseSKILLKeyBindingResult after awaiting to
        ''' get the bindings.
        ''' </summary>
        Public Function getmseSKILLKeyBindingAsync(ByVal clientUserDto As DORMELIO.MseService.mseUserDto) As System.Threading.Tasks.Task(Of DORMELIO.MseService.getmseSKILLKeyBindingResponse)
            Dim inValue As DORMELIO.MseService.getmseSKILLKeyBindingRequest = New DORMELIO.MseService.getmseSKILLKeyBindingRequest()
            inValue.Body = New DORMELIO.MseService.getmseSKILLKeyBindingRequestBody()
            inValue.Body.clientUserDto = clientUserDto
            Return CType(Me,DORMELIO.MseService.WebServiceSoap).getmseSKILLKeyBindingAsync(inValue)
        End Function
        
        ''' <summary>
        ''' Request-level weapon lookup; unlike the prefixed members it keeps the contract's name,
        ''' so it sits beside the three-argument overload and the two differ by parameter list.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Function getmseSKILLWeaponxClass(ByVal request As DORMELIO.MseService.getmseSKILLWeaponxClassRequest) As DORMELIO.MseService.getmseSKILLWeaponxClassResponse Implements DORMELIO.MseService.WebServiceSoap.getmseSKILLWeaponxClass
            Return MyBase.Channel.getmseSKILLWeaponxClass(request)
        End Function
        
        ''' <summary>
        ''' Asks for the weapons tied to one class, narrowed by _isprimary, and returns the
        ''' ArrayOfMseSKILLWeaponDto from the response body.
        ''' </summary>
        Public Function getmseSKILLWeaponxClass(ByVal clientUserDto As DORMELIO.MseService.mseUserDto, ByVal _idClass As Integer, ByVal _isprimary As Boolean) As DORMELIO.MseService.ArrayOfMseSKILLWeaponDto
            Dim inValue As DORMELIO.MseService.getmseSKILLWeaponxClassRequest = New DORMELIO.MseService.getmseSKILLWeaponxClassRequest()
            inValue.Body = New DORMELIO.MseService.getmseSKILLWeaponxClassRequestBody()
            inValue.Body.clientUserDto = clientUserDto
            ' _idClass and _isprimary go into the body unchanged; no range check happens here, so
            ' 0 or a negative id is sent as is and its meaning is left to the service.
            inValue.Body._idClass = _idClass
            inValue.Body._isprimary = _isprimary
            ' Casting to the interface is what selects the request-level overload; both forms
            ' share a name, and the cast makes that choice explicit.
            Dim retVal As DORMELIO.MseService.getmseSKILLWeaponxClassResponse = CType(Me,DORMELIO.MseService.WebServiceSoap).getmseSKILLWeaponxClass(inValue)
            Return retVal.Body.getmseSKILLWeaponxClassResult
        End Function
        
        ''' <summary>
        ''' Async request-level weapon lookup, forwarded to the channel.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Function getmseSKILLWeaponxClassAsync(ByVal request As DORMELIO.MseService.getmseSKILLWeaponxClassRequest) As System.Threading.Tasks.Task(Of DORMELIO.MseService.getmseSKILLWeaponxClassResponse) Implements DORMELIO.MseService.WebServiceSoap.getmseSKILLWeaponxClassAsync
            Return MyBase.Channel.getmseSKILLWeaponxClassAsync(request)
        End Function
        
        ''' <summary>
        ''' Builds the same three-field body as the blocking overload; the list is read from
        ''' Body.getmseSKILLWeaponxClassResult once the task completes.
        ''' </summary>
        Public Function getmseSKILLWeaponxClassAsync(ByVal clientUserDto As DORMELIO.MseService.mseUserDto, ByVal _idClass As Integer, ByVal _isprimary As Boolean) As System.Threading.Tasks.Task(Of DORMELIO.MseService.getmseSKILLWeaponxClassResponse)
            Dim inValue As DORMELIO.MseService.getmseSKILLWeaponxClassRequest = New DORMELIO.MseService.getmseSKILLWeaponxClassRequest()
            inValue.Body = New DORMELIO.MseService.getmseSKILLWeaponxClassRequestBody()
            inValue.Body.clientUserDto = clientUserDto
            inValue.Body._idClass = _idClass
            inValue.Body._isprimary = _isprimary
            Return CType(Me,DORMELIO.MseService.WebServiceSoap).getmseSKILLWeaponxClassAsync(inValue)
        End Function
        
        ''' <summary>
        ''' Request-level save of key bindings, sent unchanged to the channel.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Function UpdatemseSKILLKeyBinding(ByVal request As DORMELIO.MseService.UpdatemseSKILLKeyBindingRequest) As DORMELIO.MseService.UpdatemseSKILLKeyBindingResponse Implements DORMELIO.MseService.WebServiceSoap.UpdatemseSKILLKeyBinding
            Return MyBase.Channel.UpdatemseSKILLKeyBinding(request)
        End Function
        
        ''' <summary>
        ''' Saves the given bindings for the user and returns the service's Boolean result; a False
        ''' reply comes back as a value, not as an exception.
        ''' </summary>
        Public Function UpdatemseSKILLKeyBinding(ByVal clientUserDto As DORMELIO.MseService.mseUserDto, ByVal clientKeyBinding As DORMELIO.MseService.mseSKILLKeyBindingDto) As Boolean
            Dim inValue As DORMELIO.MseService.UpdatemseSKILLKeyBindingRequest = New DORMELIO.MseService.UpdatemseSKILLKeyBindingRequest()
            inValue.Body = New DORMELIO.MseService.UpdatemseSKILLKeyBindingRequestBody()
            inValue.Body.clientUserDto = clientUserDto
            ' Both the user and the bindings go in one body, so the service receives them together
            ' in a single message.
            inValue.Body.clientKeyBinding = clientKeyBinding
            Dim retVal As DORMELIO.MseService.UpdatemseSKILLKeyBindingResponse = CType(Me,DORMELIO.MseService.WebServiceSoap).UpdatemseSKILLKeyBinding(inValue)
            Return retVal.Body.UpdatemseSKILLKeyBindingResult
        End Function
        
        ''' <summary>
        ''' Async request-level form of the key-binding save.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Function UpdatemseSKILLKeyBindingAsync(ByVal request As DORMELIO.MseService.UpdatemseSKILLKeyBindingRequest) As System.Threading.Tasks.Task(Of DORMELIO.MseService.UpdatemseSKILLKeyBindingResponse) Implements DORMELIO.MseService.WebServiceSoap.UpdatemseSKILLKeyBindingAsync
            Return MyBase.Channel.UpdatemseSKILLKeyBindingAsync(request)
        End Function
        
        ''' <summary>
        ''' The task yields the response message; the Boolean outcome is in
        ''' Body.UpdatemseSKILLKeyBindingResult.
        ''' </summary>
        Public Function UpdatemseSKILLKeyBindingAsync(ByVal clientUserDto As DORMELIO.MseService.mseUserDto, ByVal clientKeyBinding As DORMELIO.MseService.mseSKILLKeyBindingDto) As System.Threading.Tasks.Task(Of DORMELIO.MseService.UpdatemseSKILLKeyBindingResponse)
            Dim inValue As DORMELIO.MseService.UpdatemseSKILLKeyBindingRequest = New DORMELIO.MseService.UpdatemseSKILLKeyBindingRequest()
            inValue.Body = New DORMELIO.MseService.UpdatemseSKILLKeyBindingRequestBody()
            inValue.Body.clientUserDto = clientUserDto
            inValue.Body.clientKeyBinding = clientKeyBinding
            Return CType(Me,DORMELIO.MseService.WebServiceSoap).UpdatemseSKILLKeyBindingAsync(inValue)
        End Function
        
        ''' <summary>
        ''' Request-level save of a general skill macro.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Function UpdatemseSKILLMacro(ByVal request As DORMELIO.MseService.UpdatemseSKILLMacroRequest) As DORMELIO.MseService.UpdatemseSKILLMacroResponse Implements DORMELIO.MseService.WebServiceSoap.UpdatemseSKILLMacro
            Return MyBase.Channel.UpdatemseSKILLMacro(request)
        End Function
        
        ''' <summary>
        ''' Sends one mseSKILLMacroDto for the user and returns only the Boolean outcome; compare
        ''' LiveUpdatemseSKILLMacro, which returns a macro DTO instead.
        ''' </summary>
        Public Function UpdatemseSKILLMacro(ByVal clientUserDto As DORMELIO.MseService.mseUserDto, ByVal clientSKILLMacro As DORMELIO.MseService.mseSKILLMacroDto) As Boolean
            Dim inValue As DORMELIO.MseService.UpdatemseSKILLMacroRequest = New DORMELIO.MseService.UpdatemseSKILLMacroRequest()
            inValue.Body = New DORMELIO.MseService.UpdatemseSKILLMacroRequestBody()
            inValue.Body.clientUserDto = clientUserDto
            ' The macro DTO is placed in the body as passed; a Nothing macro is not rejected here.
            inValue.Body.clientSKILLMacro = clientSKILLMacro
            Dim retVal As DORMELIO.MseService.UpdatemseSKILLMacroResponse = CType(Me,DORMELIO.MseService.WebServiceSoap).UpdatemseSKILLMacro(inValue)
            Return retVal.Body.UpdatemseSKILLMacroResult
        End Function
        
        ''' <summary>
        ''' Async request-level form of the macro save.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Function UpdatemseSKILLMacroAsync(ByVal request As DORMELIO.MseService.UpdatemseSKILLMacroRequest) As System.Threading.Tasks.Task(Of DORMELIO.MseService.UpdatemseSKILLMacroResponse) Implements DORMELIO.MseService.WebServiceSoap.UpdatemseSKILLMacroAsync
            Return MyBase.Channel.UpdatemseSKILLMacroAsync(request)
        End Function
        
        ''' <summary>
        ''' Returns the pending response; its Boolean result sits in Body.UpdatemseSKILLMacroResult.
        ''' </summary>
        Public Function UpdatemseSKILLMacroAsync(ByVal clientUserDto As DORMELIO.MseService.mseUserDto, ByVal clientSKILLMacro As DORMELIO.MseService.mseSKILLMacroDto) As System.Threading.Tasks.Task(Of DORMELIO.MseService.UpdatemseSKILLMacroResponse)
            Dim inValue As DORMELIO.MseService.UpdatemseSKILLMacroRequest = New DORMELIO.MseService.UpdatemseSKILLMacroRequest()
            inValue.Body = New DORMELIO.MseService.UpdatemseSKILLMacroRequestBody()
            inValue.Body.clientUserDto = clientUserDto
            inValue.Body.clientSKILLMacro = clientSKILLMacro
            Return CType(Me,DORMELIO.MseService.WebServiceSoap).UpdatemseSKILLMacroAsync(inValue)
        End Function
        
        ''' <summary>
        ''' Request-level live update of a macro, forwarded straight to the channel.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Function LiveUpdatemseSKILLMacro(ByVal request As DORMELIO.MseService.LiveUpdatemseSKILLMacroRequest) As DORMELIO.MseService.LiveUpdatemseSKILLMacroResponse Implements DORMELIO.MseService.WebServiceSoap.LiveUpdatemseSKILLMacro
            Return MyBase.Channel.LiveUpdatemseSKILLMacro(request)
        End Function
        
        ''' <summary>
        ''' Sends the same inputs as UpdatemseSKILLMacro but returns an mseSKILLMacroDto from the
        ''' response rather than a Boolean, so the caller gets the service's version of the macro
        ''' back.
        ''' </summary>
        Public Function LiveUpdatemseSKILLMacro(ByVal clientUserDto As DORMELIO.MseService.mseUserDto, ByVal clientSKILLMacro As DORMELIO.MseService.mseSKILLMacroDto) As DORMELIO.MseService.mseSKILLMacroDto
            Dim inValue As DORMELIO.MseService.LiveUpdatemseSKILLMacroRequest = New DORMELIO.MseService.LiveUpdatemseSKILLMacroRequest()
            inValue.Body = New DORMELIO.MseService.LiveUpdatemseSKILLMacroRequestBody()
            inValue.Body.clientUserDto = clientUserDto
            inValue.Body.clientSKILLMacro = clientSKILLMacro
            Dim retVal As DORMELIO.MseService.LiveUpdatemseSKILLMacroResponse = CType(Me,DORMELIO.MseService.WebServiceSoap).LiveUpdatemseSKILLMacro(inValue)
            ' The returned object is the one deserialized from the response, not the
            ' clientSKILLMacro argument, so later use should take this value.
            Return retVal.Body.LiveUpdatemseSKILLMacroResult
        End Function
        
        ''' <summary>
        ''' Async request-level form of the live macro update.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Function LiveUpdatemseSKILLMacroAsync(ByVal request As DORMELIO.MseService.LiveUpdatemseSKILLMacroRequest) As System.Threading.Tasks.Task(Of DORMELIO.MseService.LiveUpdatemseSKILLMacroResponse) Implements DORMELIO.MseService.WebServiceSoap.LiveUpdatemseSKILLMacroAsync
            Return MyBase.Channel.LiveUpdatemseSKILLMacroAsync(request)
        End Function
        
        ''' <summary>
        ''' After awaiting, the macro sent back is in Body.LiveUpdatemseSKILLMacroResult.
        ''' </summary>
        Public Function LiveUpdatemseSKILLMacroAsync(ByVal clientUserDto As DORMELIO.MseService.mseUserDto, ByVal clientSKILLMacro As DORMELIO.MseService.mseSKILLMacroDto) As System.Threading.Tasks.Task(Of DORMELIO.MseService.LiveUpdatemseSKILLMacroResponse)
            Dim inValue As DORMELIO.MseService.LiveUpdatemseSKILLMacroRequest = New DORMELIO.MseService.LiveUpdatemseSKILLMacroRequest()
            inValue.Body = New DORMELIO.MseService.LiveUpdatemseSKILLMacroRequestBody()
            inValue.Body.clientUserDto = clientUserDto
            inValue.Body.clientSKILLMacro = clientSKILLMacro
            Return CType(Me,DORMELIO.MseService.WebServiceSoap).LiveUpdatemseSKILLMacroAsync(inValue)
        End Function
        
        ''' <summary>
        ''' Request-level save of a skill profile.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Function UpdatemseSKILLProfile(ByVal request As DORMELIO.MseService.UpdatemseSKILLProfileRequest) As DORMELIO.MseService.UpdatemseSKILLProfileResponse Implements DORMELIO.MseService.WebServiceSoap.UpdatemseSKILLProfile
            Return MyBase.Channel.UpdatemseSKILLProfile(request)
        End Function
        
        ''' <summary>
        ''' Saves an mseSKILLProfileDto for the user and reports success as a Boolean taken from the
        ''' response body.
        ''' </summary>
        Public Function UpdatemseSKILLProfile(ByVal clientUserDto As DORMELIO.MseService.mseUserDto, ByVal clientSKILLProfile As DORMELIO.MseService.mseSKILLProfileDto) As Boolean
            Dim inValue As DORMELIO.MseService.UpdatemseSKILLProfileRequest = New DORMELIO.MseService.UpdatemseSKILLProfileRequest()
            inValue.Body = New DORMELIO.MseService.UpdatemseSKILLProfileRequestBody()
            inValue.Body.clientUserDto = clientUserDto
            ' Profile and user travel in the same body, mirroring the other save calls.
            inValue.Body.clientSKILLProfile = clientSKILLProfile
            Dim retVal As DORMELIO.MseService.UpdatemseSKILLProfileResponse = CType(Me,DORMELIO.MseService.WebServiceSoap).UpdatemseSKILLProfile(inValue)
            Return retVal.Body.UpdatemseSKILLProfileResult
        End Function
        
        ''' <summary>
        ''' Async request-level form of the profile save.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Function UpdatemseSKILLProfileAsync(ByVal request As DORMELIO.MseService.UpdatemseSKILLProfileRequest) As System.Threading.Tasks.Task(Of DORMELIO.MseService.UpdatemseSKILLProfileResponse) Implements DORMELIO.MseService.WebServiceSoap.UpdatemseSKILLProfileAsync
            Return MyBase.Channel.UpdatemseSKILLProfileAsync(request)
        End Function
        
        ''' <summary>
        ''' The Boolean outcome is read from Body.UpdatemseSKILLProfileResult once the task
        ''' finishes.
        ''' </summary>
        Public Function UpdatemseSKILLProfileAsync(ByVal clientUserDto As DORMELIO.MseService.mseUserDto, ByVal clientSKILLProfile As DORMELIO.MseService.mseSKILLProfileDto) As System.Threading.Tasks.Task(Of DORMELIO.MseService.UpdatemseSKILLProfileResponse)
            Dim inValue As DORMELIO.MseService.UpdatemseSKILLProfileRequest = New DORMELIO.MseService.UpdatemseSKILLProfileRequest()
            inValue.Body = New DORMELIO.MseService.UpdatemseSKILLProfileRequestBody()
            inValue.Body.clientUserDto = clientUserDto
            inValue.Body.clientSKILLProfile = clientSKILLProfile
            Return CType(Me,DORMELIO.MseService.WebServiceSoap).UpdatemseSKILLProfileAsync(inValue)
        End Function
        
        ''' <summary>
        ''' Request-level save of user options.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Function UpdatemseSKILLUserOption(ByVal request As DORMELIO.MseService.UpdatemseSKILLUserOptionRequest) As DORMELIO.MseService.UpdatemseSKILLUserOptionResponse Implements DORMELIO.MseService.WebServiceSoap.UpdatemseSKILLUserOption
            Return MyBase.Channel.UpdatemseSKILLUserOption(request)
        End Function
        
        ''' <summary>
        ''' Saves mseSKILLUserOptionDto for the user and returns only a Boolean; the live variant
        ''' below returns the options object instead.
        ''' </summary>
        Public Function UpdatemseSKILLUserOption(ByVal clientUserDto As DORMELIO.MseService.mseUserDto, ByVal clientSKILLUserOption As DORMELIO.MseService.mseSKILLUserOptionDto) As Boolean
            Dim inValue As DORMELIO.MseService.UpdatemseSKILLUserOptionRequest = New DORMELIO.MseService.UpdatemseSKILLUserOptionRequest()
            inValue.Body = New DORMELIO.MseService.UpdatemseSKILLUserOptionRequestBody()
            inValue.Body.clientUserDto = clientUserDto
            ' Options are passed through untouched; any validation of their values is outside this
            ' class.
            inValue.Body.clientSKILLUserOption = clientSKILLUserOption
            Dim retVal As DORMELIO.MseService.UpdatemseSKILLUserOptionResponse = CType(Me,DORMELIO.MseService.WebServiceSoap).UpdatemseSKILLUserOption(inValue)
            Return retVal.Body.UpdatemseSKILLUserOptionResult
        End Function
        
        ''' <summary>
        ''' Async request-level form of the user-option save.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Function UpdatemseSKILLUserOptionAsync(ByVal request As DORMELIO.MseService.UpdatemseSKILLUserOptionRequest) As System.Threading.Tasks.Task(Of DORMELIO.MseService.UpdatemseSKILLUserOptionResponse) Implements DORMELIO.MseService.WebServiceSoap.UpdatemseSKILLUserOptionAsync
            Return MyBase.Channel.UpdatemseSKILLUserOptionAsync(request)
        End Function
        
        ''' <summary>
        ''' The Boolean outcome arrives in Body.UpdatemseSKILLUserOptionResult of the awaited
        ''' response.
        ''' </summary>
        Public Function UpdatemseSKILLUserOptionAsync(ByVal clientUserDto As DORMELIO.MseService.mseUserDto, ByVal clientSKILLUserOption As DORMELIO.MseService.mseSKILLUserOptionDto) As System.Threading.Tasks.Task(Of DORMELIO.MseService.UpdatemseSKILLUserOptionResponse)
            Dim inValue As DORMELIO.MseService.UpdatemseSKILLUserOptionRequest = New DORMELIO.MseService.UpdatemseSKILLUserOptionRequest()
            inValue.Body = New DORMELIO.MseService.UpdatemseSKILLUserOptionRequestBody()
            inValue.Body.clientUserDto = clientUserDto
            inValue.Body.clientSKILLUserOption = clientSKILLUserOption
            Return CType(Me,DORMELIO.MseService.WebServiceSoap).UpdatemseSKILLUserOptionAsync(inValue)
        End Function
        
        ''' <summary>
        ''' Request-level live update of user options.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Function LiveUpdatemseSKILLUserOption(ByVal request As DORMELIO.MseService.LiveUpdatemseSKILLUserOptionRequest) As DORMELIO.MseService.LiveUpdatemseSKILLUserOptionResponse Implements DORMELIO.MseService.WebServiceSoap.LiveUpdatemseSKILLUserOption
            Return MyBase.Channel.LiveUpdatemseSKILLUserOption(request)
        End Function
        
        ''' <summary>
        ''' Same inputs as UpdatemseSKILLUserOption, but the response carries an
        ''' mseSKILLUserOptionDto, which is returned so the caller can adopt what the service sent
        ''' back.
        ''' </summary>
        Public Function LiveUpdatemseSKILLUserOption(ByVal clientUserDto As DORMELIO.MseService.mseUserDto, ByVal clientSKILLUserOption As DORMELIO.MseService.mseSKILLUserOptionDto) As DORMELIO.MseService.mseSKILLUserOptionDto
            Dim inValue As DORMELIO.MseService.LiveUpdatemseSKILLUserOptionRequest = New DORMELIO.MseService.LiveUpdatemseSKILLUserOptionRequest()
            inValue.Body = New DORMELIO.MseService.LiveUpdatemseSKILLUserOptionRequestBody()
            inValue.Body.clientUserDto = clientUserDto
            inValue.Body.clientSKILLUserOption = clientSKILLUserOption
            Dim retVal As DORMELIO.MseService.LiveUpdatemseSKILLUserOptionResponse = CType(Me,DORMELIO.MseService.WebServiceSoap).LiveUpdatemseSKILLUserOption(inValue)
            ' Returns the options from the response body rather than the clientSKILLUserOption
            ' argument.
            Return retVal.Body.LiveUpdatemseSKILLUserOptionResult
        End Function
        
        ''' <summary>
        ''' Async request-level form of the live user-option update.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Function LiveUpdatemseSKILLUserOptionAsync(ByVal request As DORMELIO.MseService.LiveUpdatemseSKILLUserOptionRequest) As System.Threading.Tasks.Task(Of DORMELIO.MseService.LiveUpdatemseSKILLUserOptionResponse) Implements DORMELIO.MseService.WebServiceSoap.LiveUpdatemseSKILLUserOptionAsync
            Return MyBase.Channel.LiveUpdatemseSKILLUserOptionAsync(request)
        End Function
        
        ''' <summary>
        ''' After awaiting, the options sent back are in Body.LiveUpdatemseSKILLUserOptionResult.
        ''' </summary>
        Public Function LiveUpdatemseSKILLUserOptionAsync(ByVal clientUserDto As DORMELIO.MseService.mseUserDto, ByVal clientSKILLUserOption As DORMELIO.MseService.mseSKILLUserOptionDto) As System.Threading.Tasks.Task(Of DORMELIO.MseService.LiveUpdatemseSKILLUserOptionResponse)
            Dim inValue As DORMELIO.MseService.LiveUpdatemseSKILLUserOptionRequest = New DORMELIO.MseService.LiveUpdatemseSKILLUserOptionRequest()
            inValue.Body = New DORMELIO.MseService.LiveUpdatemseSKILLUserOptionRequestBody()
            inValue.Body.clientUserDto = clientUserDto
            inValue.Body.clientSKILLUserOption = clientSKILLUserOption
            Return CType(Me,DORMELIO.MseService.WebServiceSoap).LiveUpdatemseSKILLUserOptionAsync(inValue)
        End Function
        
        ''' <summary>
        ''' Request-level save of the revive macro.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Function UpdatemseSKILLReviveMacro(ByVal request As DORMELIO.MseService.UpdatemseSKILLReviveMacroRequest) As DORMELIO.MseService.UpdatemseSKILLReviveMacroResponse Implements DORMELIO.MseService.WebServiceSoap.UpdatemseSKILLReviveMacro
            Return MyBase.Channel.UpdatemseSKILLReviveMacro(request)
        End Function
        
        ''' <summary>
        ''' Saves an mseSKILLReviveMacroDto for the user and returns the service's Boolean result.
        ''' </summary>
        Public Function UpdatemseSKILLReviveMacro(ByVal clientUserDto As DORMELIO.MseService.mseUserDto, ByVal clientSKILLReviveMacro As DORMELIO.MseService.mseSKILLReviveMacroDto) As Boolean
            Dim inValue As DORMELIO.MseService.UpdatemseSKILLReviveMacroRequest = New DORMELIO.MseService.UpdatemseSKILLReviveMacroRequest()
            inValue.Body = New DORMELIO.MseService.UpdatemseSKILLReviveMacroRequestBody()
            inValue.Body.clientUserDto = clientUserDto
            ' The revive macro is set in the body beside the user; both fields are needed to form
            ' the message, though neither is checked for Nothing here.
            inValue.Body.clientSKILLReviveMacro = clientSKILLReviveMacro
            Dim retVal As DORMELIO.MseService.UpdatemseSKILLReviveMacroResponse = CType(Me,DORMELIO.MseService.WebServiceSoap).UpdatemseSKILLReviveMacro(inValue)
            Return retVal.Body.UpdatemseSKILLReviveMacroResult
        End Function
        
        ''' <summary>
        ''' Async request-level form of the revive-macro save.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Function UpdatemseSKILLReviveMacroAsync(ByVal request As DORMELIO.MseService.UpdatemseSKILLReviveMacroRequest) As System.Threading.Tasks.Task(Of DORMELIO.MseService.UpdatemseSKILLReviveMacroResponse) Implements DORMELIO.MseService.WebServiceSoap.UpdatemseSKILLReviveMacroAsync
            Return MyBase.Channel.UpdatemseSKILLReviveMacroAsync(request)
        End Function
        
        ''' <summary>
        ''' The Boolean outcome is in Body.UpdatemseSKILLReviveMacroResult of the completed
        ''' response.
        ''' </summary>
        Public Function UpdatemseSKILLReviveMacroAsync(ByVal clientUserDto As DORMELIO.MseService.mseUserDto, ByVal clientSKILLReviveMacro As DORMELIO.MseService.mseSKILLReviveMacroDto) As System.Threading.Tasks.Task(Of DORMELIO.MseService.UpdatemseSKILLReviveMacroResponse)
            Dim inValue As DORMELIO.MseService.UpdatemseSKILLReviveMacroRequest = New DORMELIO.MseService.UpdatemseSKILLReviveMacroRequest()
            inValue.Body = New DORMELIO.MseService.UpdatemseSKILLReviveMacroRequestBody()
            inValue.Body.clientUserDto = clientUserDto
            inValue.Body.clientSKILLReviveMacro = clientSKILLReviveMacro
            Return CType(Me,DORMELIO.MseService.WebServiceSoap).UpdatemseSKILLReviveMacroAsync(inValue)
        End Function
        
        ''' <summary>
        ''' Request-level live update of the revive macro.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Function LiveUpdatemseSKILLReviveMacro(ByVal request As DORMELIO.MseService.LiveUpdatemseSKILLReviveMacroRequest) As DORMELIO.MseService.LiveUpdatemseSKILLReviveMacroResponse Implements DORMELIO.MseService.WebServiceSoap.LiveUpdatemseSKILLReviveMacro
            Return MyBase.Channel.LiveUpdatemseSKILLReviveMacro(request)
        End Function
        
        ''' <summary>
        ''' Sends the revive macro and returns the mseSKILLReviveMacroDto from the response instead
        ''' of a success flag.
        ''' </summary>
        Public Function LiveUpdatemseSKILLReviveMacro(ByVal clientUserDto As DORMELIO.MseService.mseUserDto, ByVal clientSKILLReviveMacro As DORMELIO.MseService.mseSKILLReviveMacroDto) As DORMELIO.MseService.mseSKILLReviveMacroDto
            Dim inValue As DORMELIO.MseService.LiveUpdatemseSKILLReviveMacroRequest = New DORMELIO.MseService.LiveUpdatemseSKILLReviveMacroRequest()
            inValue.Body = New DORMELIO.MseService.LiveUpdatemseSKILLReviveMacroRequestBody()
            inValue.Body.clientUserDto = clientUserDto
            inValue.Body.clientSKILLReviveMacro = clientSKILLReviveMacro
            Dim retVal As DORMELIO.MseService.LiveUpdatemseSKILLReviveMacroResponse = CType(Me,DORMELIO.MseService.WebServiceSoap).LiveUpdatemseSKILLReviveMacro(inValue)
            ' The value returned is the one from the response body, so callers that keep the macro
            ' should replace their copy with it.
            Return retVal.Body.LiveUpdatemseSKILLReviveMacroResult
        End Function
        
        ''' <summary>
        ''' Async request-level form of the live revive-macro update.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Function LiveUpdatemseSKILLReviveMacroAsync(ByVal request As DORMELIO.MseService.LiveUpdatemseSKILLReviveMacroRequest) As System.Threading.Tasks.Task(Of DORMELIO.MseService.LiveUpdatemseSKILLReviveMacroResponse) Implements DORMELIO.MseService.WebServiceSoap.LiveUpdatemseSKILLReviveMacroAsync
            Return MyBase.Channel.LiveUpdatemseSKILLReviveMacroAsync(request)
        End Function
        
        ''' <summary>
        ''' Once awaited, the revive macro sent back is in Body.LiveUpdatemseSKILLReviveMacroResult.
        ''' </summary>
        Public Function LiveUpdatemseSKILLReviveMacroAsync(ByVal clientUserDto As DORMELIO.MseService.mseUserDto, ByVal clientSKILLReviveMacro As DORMELIO.MseService.mseSKILLReviveMacroDto) As System.Threading.Tasks.Task(Of DORMELIO.MseService.LiveUpdatemseSKILLReviveMacroResponse)
            Dim inValue As DORMELIO.MseService.LiveUpdatemseSKILLReviveMacroRequest = New DORMELIO.MseService.LiveUpdatemseSKILLReviveMacroRequest()
            inValue.Body = New DORMELIO.MseService.LiveUpdatemseSKILLReviveMacroRequestBody()
            inValue.Body.clientUserDto = clientUserDto
            inValue.Body.clientSKILLReviveMacro = clientSKILLReviveMacro
            Return CType(Me,DORMELIO.MseService.WebServiceSoap).LiveUpdatemseSKILLReviveMacroAsync(inValue)
        End Function
        
        ''' <summary>
        ''' Request-level save of the auto-spot macro; pairs with the fetch at 67, which returns the
        ''' same DTO type.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Function UpdatemseSKILLAutoSpotMacro(ByVal request As DORMELIO.MseService.UpdatemseSKILLAutoSpotMacroRequest) As DORMELIO.MseService.UpdatemseSKILLAutoSpotMacroResponse Implements DORMELIO.MseService.WebServiceSoap.UpdatemseSKILLAutoSpotMacro
            Return MyBase.Channel.UpdatemseSKILLAutoSpotMacro(request)
        End Function
        
        ''' <summary>
        ''' Saves an mseSKILLAutoSpotMacroDto for the user and returns a Boolean from the response
        ''' body.
        ''' </summary>
        Public Function UpdatemseSKILLAutoSpotMacro(ByVal clientUserDto As DORMELIO.MseService.mseUserDto, ByVal clientSKILLAutoSpotMacro As DORMELIO.MseService.mseSKILLAutoSpotMacroDto) As Boolean
            Dim inValue As DORMELIO.MseService.UpdatemseSKILLAutoSpotMacroRequest = New DORMELIO.MseService.UpdatemseSKILLAutoSpotMacroRequest()
            inValue.Body = New DORMELIO.MseService.UpdatemseSKILLAutoSpotMacroRequestBody()
            inValue.Body.clientUserDto = clientUserDto
            ' The macro is assigned after the body exists, following the same order as every other
            ' overload in this class.
            inValue.Body.clientSKILLAutoSpotMacro = clientSKILLAutoSpotMacro
            Dim retVal As DORMELIO.MseService.UpdatemseSKILLAutoSpotMacroResponse = CType(Me,DORMELIO.MseService.WebServiceSoap).UpdatemseSKILLAutoSpotMacro(inValue)
            Return retVal.Body.UpdatemseSKILLAutoSpotMacroResult
        End Function
        
        ''' <summary>
        ''' Async request-level form of the auto-spot save.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Function UpdatemseSKILLAutoSpotMacroAsync(ByVal request As DORMELIO.MseService.UpdatemseSKILLAutoSpotMacroRequest) As System.Threading.Tasks.Task(Of DORMELIO.MseService.UpdatemseSKILLAutoSpotMacroResponse) Implements DORMELIO.MseService.WebServiceSoap.UpdatemseSKILLAutoSpotMacroAsync
            Return MyBase.Channel.UpdatemseSKILLAutoSpotMacroAsync(request)
        End Function
        
        ''' <summary>
        ''' The Boolean outcome is in Body.UpdatemseSKILLAutoSpotMacroResult of the awaited
        ''' response.
        ''' </summary>
        Public Function UpdatemseSKILLAutoSpotMacroAsync(ByVal clientUserDto As DORMELIO.MseService.mseUserDto, ByVal clientSKILLAutoSpotMacro As DORMELIO.MseService.mseSKILLAutoSpotMacroDto) As System.Threading.Tasks.Task(Of DORMELIO.MseService.UpdatemseSKILLAutoSpotMacroResponse)
            Dim inValue As DORMELIO.MseService.UpdatemseSKILLAutoSpotMacroRequest = New DORMELIO.MseService.UpdatemseSKILLAutoSpotMacroRequest()
            inValue.Body = New DORMELIO.MseService.UpdatemseSKILLAutoSpotMacroRequestBody()
            inValue.Body.clientUserDto = clientUserDto
            inValue.Body.clientSKILLAutoSpotMacro = clientSKILLAutoSpotMacro
            Return CType(Me,DORMELIO.MseService.WebServiceSoap).UpdatemseSKILLAutoSpotMacroAsync(inValue)
        End Function
        
        ''' <summary>
        ''' Request-level live update of the auto-spot macro.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Function LiveUpdatemseSKILLAutoSpotMacro(ByVal request As DORMELIO.MseService.LiveUpdatemseSKILLAutoSpotMacroRequest) As DORMELIO.MseService.LiveUpdatemseSKILLAutoSpotMacroResponse Implements DORMELIO.MseService.WebServiceSoap.LiveUpdatemseSKILLAutoSpotMacro
            Return MyBase.Channel.LiveUpdatemseSKILLAutoSpotMacro(request)
        End Function
        
        ''' <summary>
        ''' Sends the auto-spot macro and returns the mseSKILLAutoSpotMacroDto carried in the
        ''' response rather than a Boolean.
        ''' </summary>
        Public Function LiveUpdatemseSKILLAutoSpotMacro(ByVal clientUserDto As DORMELIO.MseService.mseUserDto, ByVal clientSKILLAutoSpotMacro As DORMELIO.MseService.mseSKILLAutoSpotMacroDto) As DORMELIO.MseService.mseSKILLAutoSpotMacroDto
            Dim inValue As DORMELIO.MseService.LiveUpdatemseSKILLAutoSpotMacroRequest = New DORMELIO.MseService.LiveUpdatemseSKILLAutoSpotMacroRequest()
            inValue.Body = New DORMELIO.MseService.LiveUpdatemseSKILLAutoSpotMacroRequestBody()
            inValue.Body.clientUserDto = clientUserDto
            inValue.Body.clientSKILLAutoSpotMacro = clientSKILLAutoSpotMacro
            Dim retVal As DORMELIO.MseService.LiveUpdatemseSKILLAutoSpotMacroResponse = CType(Me,DORMELIO.MseService.WebServiceSoap).LiveUpdatemseSKILLAutoSpotMacro(inValue)
            ' Hands back the response's macro, not the argument, so the service's copy reaches the
            ' caller.
            Return retVal.Body.LiveUpdatemseSKILLAutoSpotMacroResult
        End Function
        
        ''' <summary>
        ''' Async request-level live auto-spot update; callers build the request and body themselves
        ''' and read Body.LiveUpdatemseSKILLAutoSpotMacroResult from the awaited response.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Function LiveUpdatemseSKILLAutoSpotMacroAsync(ByVal request As DORMELIO.MseService.LiveUpdatemseSKILLAutoSpotMacroRequest) As System.Threading.Tasks.Task(Of DORMELIO.MseService.LiveUpdatemseSKILLAutoSpotMacroResponse) Implements DORMELIO.MseService.WebServiceSoap.LiveUpdatemseSKILLAutoSpotMacroAsync
            Return MyBase.Channel.LiveUpdatemseSKILLAutoSpotMacroAsync(request)
        End Function
        
    End Class
    
End Namespace
