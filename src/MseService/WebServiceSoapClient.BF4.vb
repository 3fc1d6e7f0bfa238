Option Strict On
Option Explicit On


Namespace MseService
    
    Partial Public Class WebServiceSoapClient
        Inherits System.ServiceModel.ClientBase(Of DORMELIO.MseService.WebServiceSoap)
        Implements DORMELIO.MseService.WebServiceSoap
        
        ''' <summary>
        ''' Returns the user's full weapon list. It wraps the single user DTO in a request message,
        ''' sends it through the service interface and unwraps the result field from the response
        ''' body. The call blocks until the service replies or WCF raises a communication or fault
        ''' exception.
        ''' </summary>
        Public Function getmseBF4Weapon(ByVal clientUserDto As DORMELIO.MseService.mseUserDto) As DORMELIO.MseService.ArrayOfMseBF4WeaponDto
            ' A new request and body are built on every call, so nothing is shared between calls
            ' at this level. The caller's user DTO is placed in the body unchecked, so a null user
            ' is sent as it is.
            Dim inValue As DORMELIO.MseService.getmseBF4WeaponRequest = New DORMELIO.MseService.getmseBF4WeaponRequest()
            ' The body has to exist before the user is assigned to it, otherwise the next line
            ' would dereference Nothing.
            inValue.Body = New DORMELIO.MseService.getmseBF4WeaponRequestBody()
            inValue.Body.clientUserDto = clientUserDto
            ' Casting Me to the service interface dispatches to the member that implements the
            ' contract, not to this public wrapper with its different parameter type. That member
            ' forwards the message to the channel that ClientBase manages.
            Dim retVal As DORMELIO.MseService.getmseBF4WeaponResponse = CType(Me,DORMELIO.MseService.WebServiceSoap).getmseBF4Weapon(inValue)
            ' Only the result field is handed back. Any other part of the response message is
            ' dropped here, so callers needing the whole message use the async form, which returns
            ' it.
            Return retVal.Body.getmseBF4WeaponResult
        End Function
        
        ''' <summary>
        ''' Hidden from default code completion so that callers normally use the wrapper taking a
        ''' user DTO. This member receives the finished request message and passes it straight on.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Function MseService_WebServiceSoap_getmseBF4WeaponAsync(ByVal request As DORMELIO.MseService.getmseBF4WeaponRequest) As System.Threading.Tasks.Task(Of DORMELIO.MseService.getmseBF4WeaponResponse) Implements DORMELIO.MseService.WebServiceSoap.getmseBF4WeaponAsync
            ' MyBase.Channel is the typed proxy that ClientBase keeps for the configured endpoint.
            ' The channel's task is returned unchanged, with no continuation or error handling
            ' added here.
            Return MyBase.Channel.getmseBF4WeaponAsync(request)
        End Function
        
        ''' <summary>
        ''' Asynchronous counterpart of getmseBF4Weapon. Unlike the blocking form it returns a task
        ''' of the whole response message, so the caller must await it and read
        ''' Body.getmseBF4WeaponResult to get the weapon array.
        ''' </summary>
        Public Function getmseBF4WeaponAsync(ByVal clientUserDto As DORMELIO.MseService.mseUserDto) As System.Threading.Tasks.Task(Of DORMELIO.MseService.getmseBF4WeaponResponse)
            ' The request is built synchronously on the calling thread. Only the exchange with the
            ' service is carried by the returned task.
            Dim inValue As DORMELIO.MseService.getmseBF4WeaponRequest = New DORMELIO.MseService.getmseBF4WeaponRequest()
            inValue.Body = New DORMELIO.MseService.getmseBF4WeaponRequestBody()
            inValue.Body.clientUserDto = clientUserDto
            ' Going through the interface routes the message to
            ' MseService_WebServiceSoap_getmseBF4WeaponAsync. This wrapper does not await, so it
            ' returns as soon as that member hands back its task.
            Return CType(Me,DORMELIO.MseService.WebServiceSoap).getmseBF4WeaponAsync(inValue)
        End Function
        
        ''' <summary>
        ''' Contract member for the blocking options fetch. It takes the raw request message and
        ''' returns the raw response, so no unwrapping happens here.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Function MseService_WebServiceSoap_getmseBF4UserOption(ByVal request As DORMELIO.MseService.getmseBF4UserOptionRequest) As DORMELIO.MseService.getmseBF4UserOptionResponse Implements DORMELIO.MseService.WebServiceSoap.getmseBF4UserOption
            ' Any fault or transport exception from the channel passes straight through to the
            ' wrapper below and from there to its caller.
            Return MyBase.Channel.getmseBF4UserOption(request)
        End Function
        
        ''' <summary>
        ''' Fetches the user's options. The user DTO is packed into getmseBF4UserOptionRequestBody,
        ''' the contract member above is called through the interface, and only
        ''' getmseBF4UserOptionResult is returned.
        ''' </summary>
        Public Function getmseBF4UserOption(ByVal clientUserDto As DORMELIO.MseService.mseUserDto) As DORMELIO.MseService.mseBF4UserOptionDto
            Dim inValue As DORMELIO.MseService.getmseBF4UserOptionRequest = New DORMELIO.MseService.getmseBF4UserOptionRequest()
            inValue.Body = New DORMELIO.MseService.getmseBF4UserOptionRequestBody()
            inValue.Body.clientUserDto = clientUserDto
            ' If the service answers with a SOAP fault or the connection fails, the exception from
            ' the channel propagates out of this call. No retry or fallback exists at this level.
            Dim retVal As DORMELIO.MseService.getmseBF4UserOptionResponse = CType(Me,DORMELIO.MseService.WebServiceSoap).getmseBF4UserOption(inValue)
            Return retVal.Body.getmseBF4UserOptionResult
        End Function
        
        ''' <summary>
        ''' Async contract member for the options fetch. Like the other hidden members, it only
        ''' forwards to the channel.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Function MseService_WebServiceSoap_getmseBF4UserOptionAsync(ByVal request As DORMELIO.MseService.getmseBF4UserOptionRequest) As System.Threading.Tasks.Task(Of DORMELIO.MseService.getmseBF4UserOptionResponse) Implements DORMELIO.MseService.WebServiceSoap.getmseBF4UserOptionAsync
            Return MyBase.Channel.getmseBF4UserOptionAsync(request)
        End Function
        
        ''' <summary>
        ''' Returns the whole response task. To reach the options DTO, the caller reads
        ''' Body.getmseBF4UserOptionResult after completion, the same field the blocking wrapper
        ''' reads for it.
        ''' </summary>
        Public Function getmseBF4UserOptionAsync(ByVal clientUserDto As DORMELIO.MseService.mseUserDto) As System.Threading.Tasks.Task(Of DORMELIO.MseService.getmseBF4UserOptionResponse)
            Dim inValue As DORMELIO.MseService.getmseBF4UserOptionRequest = New DORMELIO.MseService.getmseBF4UserOptionRequest()
            inValue.Body = New DORMELIO.MseService.getmseBF4UserOptionRequestBody()
            inValue.Body.clientUserDto = clientUserDto
            ' The cast selects getmseBF4UserOptionAsync as declared on the interface, which maps
            ' to the hidden member above, so the request goes out on the shared channel.
            Return CType(Me,DORMELIO.MseService.WebServiceSoap).getmseBF4UserOptionAsync(inValue)
        End Function
        
        ''' <summary>
        ''' Forwarding member for the revive macro fetch. The wrappers below reach it through the
        ''' interface cast.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Function MseService_WebServiceSoap_getmseBF4ReviveMacro(ByVal request As DORMELIO.MseService.getmseBF4ReviveMacroRequest) As DORMELIO.MseService.getmseBF4ReviveMacroResponse Implements DORMELIO.MseService.WebServiceSoap.getmseBF4ReviveMacro
            Return MyBase.Channel.getmseBF4ReviveMacro(request)
        End Function
        
        ''' <summary>
        ''' Blocking fetch of the revive macro settings. One request carries only the user, and the
        ''' single mseBF4ReviveMacroDto in the response body is returned.
        ''' </summary>
        Public Function getmseBF4ReviveMacro(ByVal clientUserDto As DORMELIO.MseService.mseUserDto) As DORMELIO.MseService.mseBF4ReviveMacroDto
            Dim inValue As DORMELIO.MseService.getmseBF4ReviveMacroRequest = New DORMELIO.MseService.getmseBF4ReviveMacroRequest()
            inValue.Body = New DORMELIO.MseService.getmseBF4ReviveMacroRequestBody()
            inValue.Body.clientUserDto = clientUserDto
            ' Calling through the interface, instead of by the member's own name, ties dispatch to
            ' the Implements mapping. Renaming MseService_WebServiceSoap_getmseBF4ReviveMacro
            ' would therefore not affect this line.
            Dim retVal As DORMELIO.MseService.getmseBF4ReviveMacroResponse = CType(Me,DORMELIO.MseService.WebServiceSoap).getmseBF4ReviveMacro(inValue)
            Return retVal.Body.getmseBF4ReviveMacroResult
        End Function
        
        ''' <summary>
        ''' Async forwarding member for the revive macro. It hands the request message to the
        ''' channel without inspecting it.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Function MseService_WebServiceSoap_getmseBF4ReviveMacroAsync(ByVal request As DORMELIO.MseService.getmseBF4ReviveMacroRequest) As System.Threading.Tasks.Task(Of DORMELIO.MseService.getmseBF4ReviveMacroResponse) Implements DORMELIO.MseService.WebServiceSoap.getmseBF4ReviveMacroAsync
            Return MyBase.Channel.getmseBF4ReviveMacroAsync(request)
        End Function
        
        ''' <summary>
        ''' Async revive fetch. The task yields getmseBF4ReviveMacroResponse, and the revive DTO
        ''' sits in Body.getmseBF4ReviveMacroResult.
        ''' </summary>
        Public Function getmseBF4ReviveMacroAsync(ByVal clientUserDto As DORMELIO.MseService.mseUserDto) As System.Threading.Tasks.Task(Of DORMELIO.MseService.getmseBF4ReviveMacroResponse)
            Dim inValue As DORMELIO.MseService.getmseBF4ReviveMacroRequest = New DORMELIO.MseService.getmseBF4ReviveMacroRequest()
            inValue.Body = New DORMELIO.MseService.getmseBF4ReviveMacroRequestBody()
            inValue.Body.clientUserDto = clientUserDto
            Return CType(Me,DORMELIO.MseService.WebServiceSoap).getmseBF4ReviveMacroAsync(inValue)
        End Function
        
        ''' <summary>
        ''' Forwarding member for the auto-spot macro fetch. It has the same shape as the revive
        ''' member above, only with the auto-spot request and response types.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Function MseService_WebServiceSoap_getmseBF4AutoSpotMacro(ByVal request As DORMELIO.MseService.getmseBF4AutoSpotMacroRequest) As DORMELIO.MseService.getmseBF4AutoSpotMacroResponse Implements DORMELIO.MseService.WebServiceSoap.getmseBF4AutoSpotMacro
            Return MyBase.Channel.getmseBF4AutoSpotMacro(request)
        End Function
        
        ''' <summary>
        ''' Blocking fetch of the user's auto-spot macro. The user is the only input, and the
        ''' mseBF4AutoSpotMacroDto from the response body is the result.
        ''' </summary>
        Public Function getmseBF4AutoSpotMacro(ByVal clientUserDto As DORMELIO.MseService.mseUserDto) As DORMELIO.MseService.mseBF4AutoSpotMacroDto
            Dim inValue As DORMELIO.MseService.getmseBF4AutoSpotMacroRequest = New DORMELIO.MseService.getmseBF4AutoSpotMacroRequest()
            inValue.Body = New DORMELIO.MseService.getmseBF4AutoSpotMacroRequestBody()
            inValue.Body.clientUserDto = clientUserDto
            Dim retVal As DORMELIO.MseService.getmseBF4AutoSpotMacroResponse = CType(Me,DORMELIO.MseService.WebServiceSoap).getmseBF4AutoSpotMacro(inValue)
            ' The result is whatever DTO the response body carries. Nothing here substitutes a
            ' default value when that field is empty.
            Return retVal.Body.getmseBF4AutoSpotMacroResult
        End Function
        
        ''' <summary>
        ''' Async forwarding member for the auto-spot fetch. It is a direct pass-through to the
        ''' channel.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Function MseService_WebServiceSoap_getmseBF4AutoSpotMacroAsync(ByVal request As DORMELIO.MseService.getmseBF4AutoSpotMacroRequest) As System.Threading.Tasks.Task(Of DORMELIO.MseService.getmseBF4AutoSpotMacroResponse) Implements DORMELIO.MseService.WebServiceSoap.getmseBF4AutoSpotMacroAsync
            Return MyBase.Channel.getmseBF4AutoSpotMacroAsync(request)
        End Function
        
        ''' <summary>
        ''' Async auto-spot fetch. After awaiting, the DTO is found in
        ''' Body.getmseBF4AutoSpotMacroResult of the response.
        ''' </summary>
        Public Function getmseBF4AutoSpotMacroAsync(ByVal clientUserDto As DORMELIO.MseService.mseUserDto) As System.Threading.Tasks.Task(Of DORMELIO.MseService.getmseBF4AutoSpotMacroResponse)
            Dim inValue As DORMELIO.MseService.getmseBF4AutoSpotMacroRequest = New DORMELIO.MseService.getmseBF4AutoSpotMacroRequest()
            inValue.Body = New DORMELIO.MseService.getmseBF4AutoSpotMacroRequestBody()
            inValue.Body.clientUserDto = clientUserDto
            Return CType(Me,DORMELIO.MseService.WebServiceSoap).getmseBF4AutoSpotMacroAsync(inValue)
        End Function
        
        ''' <summary>
        ''' Forwarding member for the turn macro fetch. The blocking and async wrappers below reach
        ''' the channel through it and its async sibling.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Function MseService_WebServiceSoap_getmseBF4TurnMacro(ByVal request As DORMELIO.MseService.getmseBF4TurnMacroRequest) As DORMELIO.MseService.getmseBF4TurnMacroResponse Implements DORMELIO.MseService.WebServiceSoap.getmseBF4TurnMacro
            Return MyBase.Channel.getmseBF4TurnMacro(request)
        End Function
        
        ''' <summary>
        ''' Blocking fetch of the turn macro. The sequence is the same as the other fetches: build
        ''' the request and body, set the user, call through the interface, return the body's result
        ''' field.
        ''' </summary>
        Public Function getmseBF4TurnMacro(ByVal clientUserDto As DORMELIO.MseService.mseUserDto) As DORMELIO.MseService.mseBF4TurnMacroDto
            Dim inValue As DORMELIO.MseService.getmseBF4TurnMacroRequest = New DORMELIO.MseService.getmseBF4TurnMacroRequest()
            inValue.Body = New DORMELIO.MseService.getmseBF4TurnMacroRequestBody()
            inValue.Body.clientUserDto = clientUserDto
            ' The call waits for the reply on the calling thread. Invoking it from a UI thread
            ' holds that thread for the whole exchange, and the async wrapper below avoids that.
            Dim retVal As DORMELIO.MseService.getmseBF4TurnMacroResponse = CType(Me,DORMELIO.MseService.WebServiceSoap).getmseBF4TurnMacro(inValue)
            Return retVal.Body.getmseBF4TurnMacroResult
        End Function
        
        ''' <summary>
        ''' Async forwarding member for the turn macro fetch.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Function MseService_WebServiceSoap_getmseBF4TurnMacroAsync(ByVal request As DORMELIO.MseService.getmseBF4TurnMacroRequest) As System.Threading.Tasks.Task(Of DORMELIO.MseService.getmseBF4TurnMacroResponse) Implements DORMELIO.MseService.WebServiceSoap.getmseBF4TurnMacroAsync
            Return MyBase.Channel.getmseBF4TurnMacroAsync(request)
        End Function
        
        ''' <summary>
        ''' Async turn fetch. The awaited response exposes the turn DTO through
        ''' Body.getmseBF4TurnMacroResult.
        ''' </summary>
        Public Function getmseBF4TurnMacroAsync(ByVal clientUserDto As DORMELIO.MseService.mseUserDto) As System.Threading.Tasks.Task(Of DORMELIO.MseService.getmseBF4TurnMacroResponse)
            Dim inValue As DORMELIO.MseService.getmseBF4TurnMacroRequest = New DORMELIO.MseService.getmseBF4TurnMacroRequest()
            inValue.Body = New DORMELIO.MseService.getmseBF4TurnMacroRequestBody()
            inValue.Body.clientUserDto = clientUserDto
            Return CType(Me,DORMELIO.MseService.WebServiceSoap).getmseBF4TurnMacroAsync(inValue)
        End Function
        
        ''' <summary>
        ''' Forwarding member for the key binding fetch. It pairs with UpdatemseBF4KeyBinding, which
        ''' writes the same DTO type.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Function MseService_WebServiceSoap_getmseBF4KeyBinding(ByVal request As DORMELIO.MseService.getmseBF4KeyBindingRequest) As DORMELIO.MseService.getmseBF4KeyBindingResponse Implements DORMELIO.MseService.WebServiceSoap.getmseBF4KeyBinding
            Return MyBase.Channel.getmseBF4KeyBinding(request)
        End Function
        
        ''' <summary>
        ''' Blocking fetch of the user's key bindings. The returned mseBF4KeyBindingDto is the same
        ''' type that UpdatemseBF4KeyBinding accepts, so a caller can read, edit and send it back.
        ''' </summary>
        Public Function getmseBF4KeyBinding(ByVal clientUserDto As DORMELIO.MseService.mseUserDto) As DORMELIO.MseService.mseBF4KeyBindingDto
            Dim inValue As DORMELIO.MseService.getmseBF4KeyBindingRequest = New DORMELIO.MseService.getmseBF4KeyBindingRequest()
            inValue.Body = New DORMELIO.MseService.getmseBF4KeyBindingRequestBody()
            inValue.Body.clientUserDto = clientUserDto
            Dim retVal As DORMELIO.MseService.getmseBF4KeyBindingResponse = CType(Me,DORMELIO.MseService.WebServiceSoap).getmseBF4KeyBinding(inValue)
            Return retVal.Body.getmseBF4KeyBindingResult
        End Function
        
        ''' <summary>
        ''' Async forwarding member for the key binding fetch.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Function MseService_WebServiceSoap_getmseBF4KeyBindingAsync(ByVal request As DORMELIO.MseService.getmseBF4KeyBindingRequest) As System.Threading.Tasks.Task(Of DORMELIO.MseService.getmseBF4KeyBindingResponse) Implements DORMELIO.MseService.WebServiceSoap.getmseBF4KeyBindingAsync
            Return MyBase.Channel.getmseBF4KeyBindingAsync(request)
        End Function
        
        ''' <summary>
        ''' Async key binding fetch. The awaited response holds the bindings in
        ''' Body.getmseBF4KeyBindingResult.
        ''' </summary>
        Public Function getmseBF4KeyBindingAsync(ByVal clientUserDto As DORMELIO.MseService.mseUserDto) As System.Threading.Tasks.Task(Of DORMELIO.MseService.getmseBF4KeyBindingResponse)
            Dim inValue As DORMELIO.MseService.getmseBF4KeyBindingRequest = New DORMELIO.MseService.getmseBF4KeyBindingRequest()
            inValue.Body = New DORMELIO.MseService.getmseBF4KeyBindingRequestBody()
            inValue.Body.clientUserDto = clientUserDto
            Return CType(Me,DORMELIO.MseService.WebServiceSoap).getmseBF4KeyBindingAsync(inValue)
        End Function
        
        ''' <summary>
        ''' Unlike the members above, this contract member has the same name as the public wrapper
        ''' below. The two overloads are told apart by parameter list: one request message here, a
        ''' user DTO plus two filters there.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Function getmseBF4WeaponxClass(ByVal request As DORMELIO.MseService.getmseBF4WeaponxClassRequest) As DORMELIO.MseService.getmseBF4WeaponxClassResponse Implements DORMELIO.MseService.WebServiceSoap.getmseBF4WeaponxClass
            ' Overload resolution against the channel's interface type sees only the
            ' request-message signature, so this forwards to the channel and does not loop back
            ' into the wrapper.
            Return MyBase.Channel.getmseBF4WeaponxClass(request)
        End Function
        
        ''' <summary>
        ''' Fetches a filtered weapon list. The class id and primary flag are copied into the body
        ''' next to the user. For example, calling with (user, 2, True) sends _idClass = 2 and
        ''' _isprimary = True, and returns the ArrayOfMseBF4WeaponDto the service sends back for
        ''' those values.
        ''' </summary>
        Public Function getmseBF4WeaponxClass(ByVal clientUserDto As DORMELIO.MseService.mseUserDto, ByVal _idClass As Integer, ByVal _isprimary As Boolean) As DORMELIO.MseService.ArrayOfMseBF4WeaponDto
            Dim inValue As DORMELIO.MseService.getmseBF4WeaponxClassRequest = New DORMELIO.MseService.getmseBF4WeaponxClassRequest()
            inValue.Body = New DORMELIO.MseService.getmseBF4WeaponxClassRequestBody()
            inValue.Body.clientUserDto = clientUserDto
            ' The id is passed through unchanged. No range check is applied here, so any Integer,
            ' including zero or a negative value, reaches the service.
            inValue.Body._idClass = _idClass
            inValue.Body._isprimary = _isprimary
            ' Because the cast leaves only the interface's single-parameter signature in view,
            ' this call cannot resolve to the three-argument wrapper it sits in.
            Dim retVal As DORMELIO.MseService.getmseBF4WeaponxClassResponse = CType(Me,DORMELIO.MseService.WebServiceSoap).getmseBF4WeaponxClass(inValue)
            Return retVal.Body.getmseBF4WeaponxClassResult
        End Function
        
        ''' <summary>
        ''' Async contract member for the filtered weapon fetch. It shares its name with the wrapper
        ''' below and differs only by parameter list.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Function getmseBF4WeaponxClassAsync(ByVal request As DORMELIO.MseService.getmseBF4WeaponxClassRequest) As System.Threading.Tasks.Task(Of DORMELIO.MseService.getmseBF4WeaponxClassResponse) Implements DORMELIO.MseService.WebServiceSoap.getmseBF4WeaponxClassAsync
            Return MyBase.Channel.getmseBF4WeaponxClassAsync(request)
        End Function
        
        ''' <summary>
        ''' Async filtered weapon fetch. It returns the response task, so for (user, 2, True) the
        ''' awaited result's Body.getmseBF4WeaponxClassResult holds the array the service chose for
        ''' _idClass 2 and _isprimary True.
        ''' </summary>
        Public Function getmseBF4WeaponxClassAsync(ByVal clientUserDto As DORMELIO.MseService.mseUserDto, ByVal _idClass As Integer, ByVal _isprimary As Boolean) As System.Threading.Tasks.Task(Of DORMELIO.MseService.getmseBF4WeaponxClassResponse)
            Dim inValue As DORMELIO.MseService.getmseBF4WeaponxClassRequest = New DORMELIO.MseService.getmseBF4WeaponxClassRequest()
            inValue.Body = New DORMELIO.MseService.getmseBF4WeaponxClassRequestBody()
            inValue.Body.clientUserDto = clientUserDto
            inValue.Body._idClass = _idClass
            inValue.Body._isprimary = _isprimary
            ' Both filter values are already in the body when the task is created, so changing the
            ' caller's variables afterwards does not alter this request.
            Return CType(Me,DORMELIO.MseService.WebServiceSoap).getmseBF4WeaponxClassAsync(inValue)
        End Function
        
        ''' <summary>
        ''' Contract member for saving key bindings. It shares its name with the two-argument
        ''' wrapper below and is distinguished by its single request-message parameter.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Function UpdatemseBF4KeyBinding(ByVal request As DORMELIO.MseService.UpdatemseBF4KeyBindingRequest) As DORMELIO.MseService.UpdatemseBF4KeyBindingResponse Implements DORMELIO.MseService.WebServiceSoap.UpdatemseBF4KeyBinding
            Return MyBase.Channel.UpdatemseBF4KeyBinding(request)
        End Function
        
        ''' <summary>
        ''' Saves the user's key bindings. Both DTOs go into one request body, and the service's
        ''' Boolean answer is returned as it is. The caller decides what False means, because
        ''' nothing here retries or raises on it.
        ''' </summary>
        Public Function UpdatemseBF4KeyBinding(ByVal clientUserDto As DORMELIO.MseService.mseUserDto, ByVal clientKeyBinding As DORMELIO.MseService.mseBF4KeyBindingDto) As Boolean
            Dim inValue As DORMELIO.MseService.UpdatemseBF4KeyBindingRequest = New DORMELIO.MseService.UpdatemseBF4KeyBindingRequest()
            inValue.Body = New DORMELIO.MseService.UpdatemseBF4KeyBindingRequestBody()
            inValue.Body.clientUserDto = clientUserDto
            inValue.Body.clientKeyBinding = clientKeyBinding
            Dim retVal As DORMELIO.MseService.UpdatemseBF4KeyBindingResponse = CType(Me,DORMELIO.MseService.WebServiceSoap).UpdatemseBF4KeyBinding(inValue)
            ' Only the success flag comes back, not the stored bindings. To confirm what was
            ' saved, a caller must call getmseBF4KeyBinding afterwards.
            Return retVal.Body.UpdatemseBF4KeyBindingResult
        End Function
        
        ''' <summary>
        ''' Async contract member for the key binding save.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Function UpdatemseBF4KeyBindingAsync(ByVal request As DORMELIO.MseService.UpdatemseBF4KeyBindingRequest) As System.Threading.Tasks.Task(Of DORMELIO.MseService.UpdatemseBF4KeyBindingResponse) Implements DORMELIO.MseService.WebServiceSoap.UpdatemseBF4KeyBindingAsync
            Return MyBase.Channel.UpdatemseBF4KeyBindingAsync(request)
        End Function
        
        ''' <summary>
        ''' Async key binding save. The task yields the full response, and the caller must read the
        ''' success flag from Body.UpdatemseBF4KeyBindingResult after awaiting.
        ''' </summary>
        Public Function UpdatemseBF4KeyBindingAsync(ByVal clientUserDto As DORMELIO.MseService.mseUserDto, ByVal clientKeyBinding As DORMELIO.MseService.mseBF4KeyBindingDto) As System.Threading.Tasks.Task(Of DORMELIO.MseService.UpdatemseBF4KeyBindingResponse)
            Dim inValue As DORMELIO.MseService.UpdatemseBF4KeyBindingRequest = New DORMELIO.MseService.UpdatemseBF4KeyBindingRequest()
            inValue.Body = New DORMELIO.MseService.UpdatemseBF4KeyBindingRequestBody()
            inValue.Body.clientUserDto = clientUserDto
            inValue.Body.clientKeyBinding = clientKeyBinding
            Return CType(Me,DORMELIO.MseService.WebServiceSoap).UpdatemseBF4KeyBindingAsync(inValue)
        End Function
        
        ''' <summary>
        ''' Contract member for saving a general mseBF4MacroDto, as opposed to the revive, auto-spot
        ''' and turn macro types.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Function UpdatemseBF4Macro(ByVal request As DORMELIO.MseService.UpdatemseBF4MacroRequest) As DORMELIO.MseService.UpdatemseBF4MacroResponse Implements DORMELIO.MseService.WebServiceSoap.UpdatemseBF4Macro
            Return MyBase.Channel.UpdatemseBF4Macro(request)
        End Function
        
        ''' <summary>
        ''' Saves a general macro DTO for the user. The result is only the service's Boolean flag.
        ''' </summary>
        Public Function UpdatemseBF4Macro(ByVal clientUserDto As DORMELIO.MseService.mseUserDto, ByVal clientBF4Macro As DORMELIO.MseService.mseBF4MacroDto) As Boolean
            Dim inValue As DORMELIO.MseService.UpdatemseBF4MacroRequest = New DORMELIO.MseService.UpdatemseBF4MacroRequest()
            inValue.Body = New DORMELIO.MseService.UpdatemseBF4MacroRequestBody()
            inValue.Body.clientUserDto = clientUserDto
            inValue.Body.clientBF4Macro = clientBF4Macro
            Dim retVal As DORMELIO.MseService.UpdatemseBF4MacroResponse = CType(Me,DORMELIO.MseService.WebServiceSoap).UpdatemseBF4Macro(inValue)
            Return retVal.Body.UpdatemseBF4MacroResult
        End Function
        
        ''' <summary>
        ''' Async contract member for the general macro save.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Function UpdatemseBF4MacroAsync(ByVal request As DORMELIO.MseService.UpdatemseBF4MacroRequest) As System.Threading.Tasks.Task(Of DORMELIO.MseService.UpdatemseBF4MacroResponse) Implements DORMELIO.MseService.WebServiceSoap.UpdatemseBF4MacroAsync
            Return MyBase.Channel.UpdatemseBF4MacroAsync(request)
        End Function
        
        ''' <summary>
        ''' Async general macro save. After awaiting, the flag is in Body.UpdatemseBF4MacroResult.
        ''' </summary>
        Public Function UpdatemseBF4MacroAsync(ByVal clientUserDto As DORMELIO.MseService.mseUserDto, ByVal clientBF4Macro As DORMELIO.MseService.mseBF4MacroDto) As System.Threading.Tasks.Task(Of DORMELIO.MseService.UpdatemseBF4MacroResponse)
            Dim inValue As DORMELIO.MseService.UpdatemseBF4MacroRequest = New DORMELIO.MseService.UpdatemseBF4MacroRequest()
            inValue.Body = New DORMELIO.MseService.UpdatemseBF4MacroRequestBody()
            inValue.Body.clientUserDto = clientUserDto
            inValue.Body.clientBF4Macro = clientBF4Macro
            Return CType(Me,DORMELIO.MseService.WebServiceSoap).UpdatemseBF4MacroAsync(inValue)
        End Function
        
        ''' <summary>
        ''' Contract member for the live macro update. Its response carries a macro DTO rather than
        ''' a flag, which is what separates it from UpdatemseBF4Macro.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Function LiveUpdatemseBF4Macro(ByVal request As DORMELIO.MseService.LiveUpdatemseBF4MacroRequest) As DORMELIO.MseService.LiveUpdatemseBF4MacroResponse Implements DORMELIO.MseService.WebServiceSoap.LiveUpdatemseBF4Macro
            Return MyBase.Channel.LiveUpdatemseBF4Macro(request)
        End Function
        
        ''' <summary>
        ''' Sends the user and macro and returns the mseBF4MacroDto from the response body instead
        ''' of a success flag. A caller gets the macro object the service sends back and can replace
        ''' its local copy with it.
        ''' </summary>
        Public Function LiveUpdatemseBF4Macro(ByVal clientUserDto As DORMELIO.MseService.mseUserDto, ByVal clientBF4Macro As DORMELIO.MseService.mseBF4MacroDto) As DORMELIO.MseService.mseBF4MacroDto
            Dim inValue As DORMELIO.MseService.LiveUpdatemseBF4MacroRequest = New DORMELIO.MseService.LiveUpdatemseBF4MacroRequest()
            inValue.Body = New DORMELIO.MseService.LiveUpdatemseBF4MacroRequestBody()
            inValue.Body.clientUserDto = clientUserDto
            inValue.Body.clientBF4Macro = clientBF4Macro
            Dim retVal As DORMELIO.MseService.LiveUpdatemseBF4MacroResponse = CType(Me,DORMELIO.MseService.WebServiceSoap).LiveUpdatemseBF4Macro(inValue)
            ' The returned DTO is a new object that WCF deserializes from the response, not the
            ' clientBF4Macro argument. Any values the service set appear only in this return
            ' value.
            Return retVal.Body.LiveUpdatemseBF4MacroResult
        End Function
        
        ''' <summary>
        ''' Async contract member for the live macro update.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Function LiveUpdatemseBF4MacroAsync(ByVal request As DORMELIO.MseService.LiveUpdatemseBF4MacroRequest) As System.Threading.Tasks.Task(Of DORMELIO.MseService.LiveUpdatemseBF4MacroResponse) Implements DORMELIO.MseService.WebServiceSoap.LiveUpdatemseBF4MacroAsync
            Return MyBase.Channel.LiveUpdatemseBF4MacroAsync(request)
        End Function
        
        ''' <summary>
        ''' Async live macro update. Awaiting yields the response message, whose
        ''' Body.LiveUpdatemseBF4MacroResult holds the macro returned by the service.
        ''' </summary>
        Public Function LiveUpdatemseBF4MacroAsync(ByVal clientUserDto As DORMELIO.MseService.mseUserDto, ByVal clientBF4Macro As DORMELIO.MseService.mseBF4MacroDto) As System.Threading.Tasks.Task(Of DORMELIO.MseService.LiveUpdatemseBF4MacroResponse)
            Dim inValue As DORMELIO.MseService.LiveUpdatemseBF4MacroRequest = New DORMELIO.MseService.LiveUpdatemseBF4MacroRequest()
            inValue.Body = New DORMELIO.MseService.LiveUpdatemseBF4MacroRequestBody()
            inValue.Body.clientUserDto = clientUserDto
            inValue.Body.clientBF4Macro = clientBF4Macro
            Return CType(Me,DORMELIO.MseService.WebServiceSoap).LiveUpdatemseBF4MacroAsync(inValue)
        End Function
        
        ''' <summary>
        ''' Contract member for the profile save, forwarding the request message unchanged.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Function UpdatemseBF4Profile(ByVal request As DORMELIO.MseService.UpdatemseBF4ProfileRequest) As DORMELIO.MseService.UpdatemseBF4ProfileResponse Implements DORMELIO.MseService.WebServiceSoap.UpdatemseBF4Profile
            Return MyBase.Channel.UpdatemseBF4Profile(request)
        End Function
        
        ''' <summary>
        ''' Saves a profile DTO for the user and returns the service's Boolean flag unchanged. No
        ''' fetch for profiles is present in this class, so the flag is the only feedback a caller
        ''' gets here.
        ''' </summary>
        Public Function UpdatemseBF4Profile(ByVal clientUserDto As DORMELIO.MseService.mseUserDto, ByVal clientBF4Profile As DORMELIO.MseService.mseBF4ProfileDto) As Boolean
            Dim inValue As DORMELIO.MseService.UpdatemseBF4ProfileRequest = New DORMELIO.MseService.UpdatemseBF4ProfileRequest()
            inValue.Body = New DORMELIO.MseService.UpdatemseBF4ProfileRequestBody()
            inValue.Body.clientUserDto = clientUserDto
            inValue.Body.clientBF4Profile = clientBF4Profile
            Dim retVal As DORMELIO.MseService.UpdatemseBF4ProfileResponse = CType(Me,DORMELIO.MseService.WebServiceSoap).UpdatemseBF4Profile(inValue)
            Return retVal.Body.UpdatemseBF4ProfileResult
        End Function
        
        ''' <summary>
        ''' Async contract member for the profile save.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Function UpdatemseBF4ProfileAsync(ByVal request As DORMELIO.MseService.UpdatemseBF4ProfileRequest) As System.Threading.Tasks.Task(Of DORMELIO.MseService.UpdatemseBF4ProfileResponse) Implements DORMELIO.MseService.WebServiceSoap.UpdatemseBF4ProfileAsync
            Return MyBase.Channel.UpdatemseBF4ProfileAsync(request)
        End Function
        
        ''' <summary>
        ''' Async profile save. The success flag is read from Body.UpdatemseBF4ProfileResult once
        ''' the task completes.
        ''' </summary>
        Public Function UpdatemseBF4ProfileAsync(ByVal clientUserDto As DORMELIO.MseService.mseUserDto, ByVal clientBF4Profile As DORMELIO.MseService.mseBF4ProfileDto) As System.Threading.Tasks.Task(Of DORMELIO.MseService.UpdatemseBF4ProfileResponse)
            Dim inValue As DORMELIO.MseService.UpdatemseBF4ProfileRequest = New DORMELIO.MseService.UpdatemseBF4ProfileRequest()
            inValue.Body = New DORMELIO.MseService.UpdatemseBF4ProfileRequestBody()
            inValue.Body.clientUserDto = clientUserDto
            inValue.Body.clientBF4Profile = clientBF4Profile
            Return CType(Me,DORMELIO.MseService.WebServiceSoap).UpdatemseBF4ProfileAsync(inValue)
        End Function
        
        ''' <summary>
        ''' Contract member for the plain options save.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Function UpdatemseBF4UserOption(ByVal request As DORMELIO.MseService.UpdatemseBF4UserOptionRequest) As DORMELIO.MseService.UpdatemseBF4UserOptionResponse Implements DORMELIO.MseService.WebServiceSoap.UpdatemseBF4UserOption
            Return MyBase.Channel.UpdatemseBF4UserOption(request)
        End Function
        
        ''' <summary>
        ''' Saves the user's options and returns only a flag. LiveUpdatemseBF4UserOption below takes
        ''' the same arguments but returns an options DTO instead.
        ''' </summary>
        Public Function UpdatemseBF4UserOption(ByVal clientUserDto As DORMELIO.MseService.mseUserDto, ByVal clientBF4UserOption As DORMELIO.MseService.mseBF4UserOptionDto) As Boolean
            Dim inValue As DORMELIO.MseService.UpdatemseBF4UserOptionRequest = New DORMELIO.MseService.UpdatemseBF4UserOptionRequest()
            inValue.Body = New DORMELIO.MseService.UpdatemseBF4UserOptionRequestBody()
            inValue.Body.clientUserDto = clientUserDto
            inValue.Body.clientBF4UserOption = clientBF4UserOption
            Dim retVal As DORMELIO.MseService.UpdatemseBF4UserOptionResponse = CType(Me,DORMELIO.MseService.WebServiceSoap).UpdatemseBF4UserOption(inValue)
            Return retVal.Body.UpdatemseBF4UserOptionResult
        End Function
        
        ''' <summary>
        ''' Async contract member for the plain options save.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Function UpdatemseBF4UserOptionAsync(ByVal request As DORMELIO.MseService.UpdatemseBF4UserOptionRequest) As System.Threading.Tasks.Task(Of DORMELIO.MseService.UpdatemseBF4UserOptionResponse) Implements DORMELIO.MseService.WebServiceSoap.UpdatemseBF4UserOptionAsync
            Return MyBase.Channel.UpdatemseBF4UserOptionAsync(request)
        End Function
        
        ''' <summary>
        ''' Async options save. The awaited response carries the flag in
        ''' Body.UpdatemseBF4UserOptionResult.
        ''' </summary>
        Public Function UpdatemseBF4UserOptionAsync(ByVal clientUserDto As DORMELIO.MseService.mseUserDto, ByVal clientBF4UserOption As DORMELIO.MseService.mseBF4UserOptionDto) As System.Threading.Tasks.Task(Of DORMELIO.MseService.UpdatemseBF4UserOptionResponse)
            Dim inValue As DORMELIO.MseService.UpdatemseBF4UserOptionRequest = New DORMELIO.MseService.UpdatemseBF4UserOptionRequest()
            inValue.Body = New DORMELIO.MseService.UpdatemseBF4UserOptionRequestBody()
            inValue.Body.clientUserDto = clientUserDto
            inValue.Body.clientBF4UserOption = clientBF4UserOption
            Return CType(Me,DORMELIO.MseService.WebServiceSoap).UpdatemseBF4UserOptionAsync(inValue)
        End Function
        
        ''' <summary>
        ''' Contract member for the live options update. It returns a response whose body holds an
        ''' options DTO.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Function LiveUpdatemseBF4UserOption(ByVal request As DORMELIO.MseService.LiveUpdatemseBF4UserOptionRequest) As DORMELIO.MseService.LiveUpdatemseBF4UserOptionResponse Implements DORMELIO.MseService.WebServiceSoap.LiveUpdatemseBF4UserOption
            Return MyBase.Channel.LiveUpdatemseBF4UserOption(request)
        End Function
        
        ''' <summary>
        ''' Sends the options and returns the options DTO from the response, so a caller can keep
        ''' the service's version without a separate getmseBF4UserOption call.
        ''' </summary>
        Public Function LiveUpdatemseBF4UserOption(ByVal clientUserDto As DORMELIO.MseService.mseUserDto, ByVal clientBF4UserOption As DORMELIO.MseService.mseBF4UserOptionDto) As DORMELIO.MseService.mseBF4UserOptionDto
            Dim inValue As DORMELIO.MseService.LiveUpdatemseBF4UserOptionRequest = New DORMELIO.MseService.LiveUpdatemseBF4UserOptionRequest()
            inValue.Body = New DORMELIO.MseService.LiveUpdatemseBF4UserOptionRequestBody()
            inValue.Body.clientUserDto = clientUserDto
            inValue.Body.clientBF4UserOption = clientBF4UserOption
            Dim retVal As DORMELIO.MseService.LiveUpdatemseBF4UserOptionResponse = CType(Me,DORMELIO.MseService.WebServiceSoap).LiveUpdatemseBF4UserOption(inValue)
            Return retVal.Body.LiveUpdatemseBF4UserOptionResult
        End Function
        
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Function LiveUpdatemseBF4UserOptionAsync(ByVal request As DORMELIO.MseService.LiveUpdatemseBF4UserOptionRequest) As System.Threading.Tasks.Task(Of DORMELIO.MseService.LiveUpdatemseBF4UserOptionResponse) Implements DORMELIO.MseService.WebServiceSoap.LiveUpdatemseBF4UserOptionAsync
            Return MyBase.Channel.LiveUpdatemseBF4UserOptionAsync(request)
        End Function
        
        ''' <summary>
        ''' Async live options update. The returned options are in
        ''' Body.LiveUpdatemseBF4UserOptionResult of the awaited response.
        ''' </summary>
        Public Function LiveUpdatemseBF4UserOptionAsync(ByVal clientUserDto As DORMELIO.MseService.mseUserDto, ByVal clientBF4UserOption As DORMELIO.MseService.mseBF4UserOptionDto) As System.Threading.Tasks.Task(Of DORMELIO.MseService.LiveUpdatemseBF4UserOptionResponse)
            Dim inValue As DORMELIO.MseService.LiveUpdatemseBF4UserOptionRequest = New DORMELIO.MseService.LiveUpdatemseBF4UserOptionRequest()
            inValue.Body = New DORMELIO.MseService.LiveUpdatemseBF4UserOptionRequestBody()
            inValue.Body.clientUserDto = clientUserDto
            inValue.Body.clientBF4UserOption = clientBF4UserOption
            Return CType(Me,DORMELIO.MseService.WebServiceSoap).LiveUpdatemseBF4UserOptionAsync(inValue)
        End Function
        
        ''' <summary>
        ''' Contract member for the revive macro save.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Function UpdatemseBF4ReviveMacro(ByVal request As DORMELIO.MseService.UpdatemseBF4ReviveMacroRequest) As DORMELIO.MseService.UpdatemseBF4ReviveMacroResponse Implements DORMELIO.MseService.WebServiceSoap.UpdatemseBF4ReviveMacro
            Return MyBase.Channel.UpdatemseBF4ReviveMacro(request)
        End Function
        
        ''' <summary>
        ''' Saves the revive macro and returns the flag. Together with getmseBF4ReviveMacro and
        ''' LiveUpdatemseBF4ReviveMacro, it reads and writes the same mseBF4ReviveMacroDto type.
        ''' </summary>
        Public Function UpdatemseBF4ReviveMacro(ByVal clientUserDto As DORMELIO.MseService.mseUserDto, ByVal clientBF4ReviveMacro As DORMELIO.MseService.mseBF4ReviveMacroDto) As Boolean
            Dim inValue As DORMELIO.MseService.UpdatemseBF4ReviveMacroRequest = New DORMELIO.MseService.UpdatemseBF4ReviveMacroRequest()
            inValue.Body = New DORMELIO.MseService.UpdatemseBF4ReviveMacroRequestBody()
            inValue.Body.clientUserDto = clientUserDto
            inValue.Body.clientBF4ReviveMacro = clientBF4ReviveMacro
            Dim retVal As DORMELIO.MseService.UpdatemseBF4ReviveMacroResponse = CType(Me,DORMELIO.MseService.WebServiceSoap).UpdatemseBF4ReviveMacro(inValue)
            Return retVal.Body.UpdatemseBF4ReviveMacroResult
        End Function
        
        ''' <summary>
        ''' Async contract member for the revive macro save.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Function UpdatemseBF4ReviveMacroAsync(ByVal request As DORMELIO.MseService.UpdatemseBF4ReviveMacroRequest) As System.Threading.Tasks.Task(Of DORMELIO.MseService.UpdatemseBF4ReviveMacroResponse) Implements DORMELIO.MseService.WebServiceSoap.UpdatemseBF4ReviveMacroAsync
            Return MyBase.Channel.UpdatemseBF4ReviveMacroAsync(request)
        End Function
        
        ''' <summary>
        ''' Async revive macro save. The flag is in Body.UpdatemseBF4ReviveMacroResult once the task
        ''' finishes.
        ''' </summary>
        Public Function UpdatemseBF4ReviveMacroAsync(ByVal clientUserDto As DORMELIO.MseService.mseUserDto, ByVal clientBF4ReviveMacro As DORMELIO.MseService.mseBF4ReviveMacroDto) As System.Threading.Tasks.Task(Of DORMELIO.MseService.UpdatemseBF4ReviveMacroResponse)
            Dim inValue As DORMELIO.MseService.UpdatemseBF4ReviveMacroRequest = New DORMELIO.MseService.UpdatemseBF4ReviveMacroRequest()
            inValue.Body = New DORMELIO.MseService.UpdatemseBF4ReviveMacroRequestBody()
            inValue.Body.clientUserDto = clientUserDto
            inValue.Body.clientBF4ReviveMacro = clientBF4ReviveMacro
            Return CType(Me,DORMELIO.MseService.WebServiceSoap).UpdatemseBF4ReviveMacroAsync(inValue)
        End Function
        
        ''' <summary>
        ''' Contract member for the live revive macro update. Its response body carries a revive DTO
        ''' rather than a flag.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Function LiveUpdatemseBF4ReviveMacro(ByVal request As DORMELIO.MseService.LiveUpdatemseBF4ReviveMacroRequest) As DORMELIO.MseService.LiveUpdatemseBF4ReviveMacroResponse Implements DORMELIO.MseService.WebServiceSoap.LiveUpdatemseBF4ReviveMacro
            Return MyBase.Channel.LiveUpdatemseBF4ReviveMacro(request)
        End Function
        
        ''' <summary>
        ''' Sends the revive macro and returns the revive DTO from the response. Callers that need
        ''' the service's copy after saving use this instead of UpdatemseBF4ReviveMacro.
        ''' </summary>
        Public Function LiveUpdatemseBF4ReviveMacro(ByVal clientUserDto As DORMELIO.MseService.mseUserDto, ByVal clientBF4ReviveMacro As DORMELIO.MseService.mseBF4ReviveMacroDto) As DORMELIO.MseService.mseBF4ReviveMacroDto
            Dim inValue As DORMELIO.MseService.LiveUpdatemseBF4ReviveMacroRequest = New DORMELIO.MseService.LiveUpdatemseBF4ReviveMacroRequest()
            inValue.Body = New DORMELIO.MseService.LiveUpdatemseBF4ReviveMacroRequestBody()
            inValue.Body.clientUserDto = clientUserDto
            inValue.Body.clientBF4ReviveMacro = clientBF4ReviveMacro
            Dim retVal As DORMELIO.MseService.LiveUpdatemseBF4ReviveMacroResponse = CType(Me,DORMELIO.MseService.WebServiceSoap).LiveUpdatemseBF4ReviveMacro(inValue)
            ' As with the other live updates, the returned object comes from the response, not
            ' from the argument passed in.
            Return retVal.Body.LiveUpdatemseBF4ReviveMacroResult
        End Function
        
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Function LiveUpdatemseBF4ReviveMacroAsync(ByVal request As DORMELIO.MseService.LiveUpdatemseBF4ReviveMacroRequest) As System.Threading.Tasks.Task(Of DORMELIO.MseService.LiveUpdatemseBF4ReviveMacroResponse) Implements DORMELIO.MseService.WebServiceSoap.LiveUpdatemseBF4ReviveMacroAsync
            Return MyBase.Channel.LiveUpdatemseBF4ReviveMacroAsync(request)
        End Function
        
        ''' <summary>
        ''' Async live revive update. Awaiting gives the response whose
        ''' Body.LiveUpdatemseBF4ReviveMacroResult holds the returned revive macro.
        ''' </summary>
        Public Function LiveUpdatemseBF4ReviveMacroAsync(ByVal clientUserDto As DORMELIO.MseService.mseUserDto, ByVal clientBF4ReviveMacro As DORMELIO.MseService.mseBF4ReviveMacroDto) As System.Threading.Tasks.Task(Of DORMELIO.MseService.LiveUpdatemseBF4ReviveMacroResponse)
            Dim inValue As DORMELIO.MseService.LiveUpdatemseBF4ReviveMacroRequest = New DORMELIO.MseService.LiveUpdatemseBF4ReviveMacroRequest()
            inValue.Body = New DORMELIO.MseService.LiveUpdatemseBF4ReviveMacroRequestBody()
            inValue.Body.clientUserDto = clientUserDto
            inValue.Body.clientBF4ReviveMacro = clientBF4ReviveMacro
            Return CType(Me,DORMELIO.MseService.WebServiceSoap).LiveUpdatemseBF4ReviveMacroAsync(inValue)
        End Function
        
        ''' <summary>
        ''' Contract member for the auto-spot macro save.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Function UpdatemseBF4AutoSpotMacro(ByVal request As DORMELIO.MseService.UpdatemseBF4AutoSpotMacroRequest) As DORMELIO.MseService.UpdatemseBF4AutoSpotMacroResponse Implements DORMELIO.MseService.WebServiceSoap.UpdatemseBF4AutoSpotMacro
            Return MyBase.Channel.UpdatemseBF4AutoSpotMacro(request)
        End Function
        
        ''' <summary>
        ''' Saves the auto-spot macro and returns only the service's flag. To read the stored value
        ''' back, a caller calls getmseBF4AutoSpotMacro afterwards.
        ''' </summary>
        Public Function UpdatemseBF4AutoSpotMacro(ByVal clientUserDto As DORMELIO.MseService.mseUserDto, ByVal clientBF4AutoSpotMacro As DORMELIO.MseService.mseBF4AutoSpotMacroDto) As Boolean
            Dim inValue As DORMELIO.MseService.UpdatemseBF4AutoSpotMacroRequest = New DORMELIO.MseService.UpdatemseBF4AutoSpotMacroRequest()
            inValue.Body = New DORMELIO.MseService.UpdatemseBF4AutoSpotMacroRequestBody()
            inValue.Body.clientUserDto = clientUserDto
            inValue.Body.clientBF4AutoSpotMacro = clientBF4AutoSpotMacro
            Dim retVal As DORMELIO.MseService.UpdatemseBF4AutoSpotMacroResponse = CType(Me,DORMELIO.MseService.WebServiceSoap).UpdatemseBF4AutoSpotMacro(inValue)
            Return retVal.Body.UpdatemseBF4AutoSpotMacroResult
        End Function
        
        ''' <summary>
        ''' Async contract member for the auto-spot save, forwarding straight to the channel.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Function UpdatemseBF4AutoSpotMacroAsync(ByVal request As DORMELIO.MseService.UpdatemseBF4AutoSpotMacroRequest) As System.Threading.Tasks.Task(Of DORMELIO.MseService.UpdatemseBF4AutoSpotMacroResponse) Implements DORMELIO.MseService.WebServiceSoap.UpdatemseBF4AutoSpotMacroAsync
            Return MyBase.Channel.UpdatemseBF4AutoSpotMacroAsync(request)
        End Function
        
        ''' <summary>
        ''' Async auto-spot save. Like the other async wrappers it returns the response task, and
        ''' the success flag is Body.UpdatemseBF4AutoSpotMacroResult.
        ''' </summary>
        Public Function UpdatemseBF4AutoSpotMacroAsync(ByVal clientUserDto As DORMELIO.MseService.mseUserDto, ByVal clientBF4AutoSpotMacro As DORMELIO.MseService.mseBF4AutoSpotMacroDto) As System.Threading.Tasks.Task(Of DORMELIO.MseService.UpdatemseBF4AutoSpotMacroResponse)
            Dim inValue As DORMELIO.MseService.UpdatemseBF4AutoSpotMacroRequest = New DORMELIO.MseService.UpdatemseBF4AutoSpotMacroRequest()
            inValue.Body = New DORMELIO.MseService.UpdatemseBF4AutoSpotMacroRequestBody()
            inValue.Body.clientUserDto = clientUserDto
            inValue.Body.clientBF4AutoSpotMacro = clientBF4AutoSpotMacro
            Return CType(Me,DORMELIO.MseService.WebServiceSoap).UpdatemseBF4AutoSpotMacroAsync(inValue)
        End Function
        
    End Class
    
End Namespace
