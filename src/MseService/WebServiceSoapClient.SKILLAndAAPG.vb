Option Strict On
Option Explicit On


Namespace MseService
    
    Partial Public Class WebServiceSoapClient
        Inherits System.ServiceModel.ClientBase(Of DORMELIO.MseService.WebServiceSoap)
        Implements DORMELIO.MseService.WebServiceSoap
        
        ''' <summary>
        ''' Wraps a WCF SOAP channel so that callers can fetch and save per-user macro settings by
        ''' passing plain arguments instead of building message objects. Each operation has up to
        ''' four members. A hidden interface implementation hands a request message straight to
        ''' MyBase.Channel. A public overload builds that request from its arguments, casts Me to
        ''' WebServiceSoap to reach the implementation, and unwraps the result. A matching pair does
        ''' the same and returns a Task. Every request carries the user DTO, and updates also carry
        ''' the settings DTO. All calls share the one channel that ClientBase manages, and this
        ''' first member starts a live auto-spot macro update and returns the pending response for
        ''' the caller to unwrap after awaiting.
        ''' </summary>
        Public Function LiveUpdatemseSKILLAutoSpotMacroAsync(ByVal clientUserDto As mseUserDto, ByVal clientSKILLAutoSpotMacro As mseSKILLAutoSpotMacroDto) As System.Threading.Tasks.Task(Of DORMELIO.MseService.LiveUpdatemseSKILLAutoSpotMacroResponse)
            Dim inValue As DORMELIO.MseService.LiveUpdatemseSKILLAutoSpotMacroRequest = New DORMELIO.MseService.LiveUpdatemseSKILLAutoSpotMacroRequest()
            inValue.Body = New DORMELIO.MseService.LiveUpdatemseSKILLAutoSpotMacroRequestBody()
            inValue.Body.clientUserDto = clientUserDto
            inValue.Body.clientSKILLAutoSpotMacro = clientSKILLAutoSpotMacro
            Return CType(Me,DORMELIO.MseService.WebServiceSoap).LiveUpdatemseSKILLAutoSpotMacroAsync(inValue)
        End Function
        
        ''' <summary>
        ''' Hidden from IntelliSense by the Advanced editor state, so callers normally use the
        ''' argument-taking overload below. This is still the member every turn-macro update passes
        ''' through, because of its Implements clause.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Function UpdatemseSKILLTurnMacro(ByVal request As DORMELIO.MseService.UpdatemseSKILLTurnMacroRequest) As DORMELIO.MseService.UpdatemseSKILLTurnMacroResponse Implements DORMELIO.MseService.WebServiceSoap.UpdatemseSKILLTurnMacro
            ' Sends the request message over the channel that ClientBase supplies, and blocks
            ' until the reply arrives. A transport error or SOAP fault is raised here as an
            ' exception; it is never turned into a False result.
            Return MyBase.Channel.UpdatemseSKILLTurnMacro(request)
        End Function
        
        ''' <summary>
        ''' Blocking convenience overload. It takes the user and the turn macro, packs them into a
        ''' request message, and returns only the Boolean result from the reply body.
        ''' </summary>
        Public Function UpdatemseSKILLTurnMacro(ByVal clientUserDto As mseUserDto, ByVal clientSKILLTurnMacro As mseSKILLTurnMacroDto) As Boolean
            ' Every call builds a new request and body, so two calls never share or overwrite a
            ' message object.
            Dim inValue As DORMELIO.MseService.UpdatemseSKILLTurnMacroRequest = New DORMELIO.MseService.UpdatemseSKILLTurnMacroRequest()
            inValue.Body = New DORMELIO.MseService.UpdatemseSKILLTurnMacroRequestBody()
            inValue.Body.clientUserDto = clientUserDto
            inValue.Body.clientSKILLTurnMacro = clientSKILLTurnMacro
            ' The cast to WebServiceSoap sends the call through the interface implementation
            ' above. On a Windows Forms UI thread, the form stops responding until the round trip
            ' finishes.
            Dim retVal As DORMELIO.MseService.UpdatemseSKILLTurnMacroResponse = CType(Me,DORMELIO.MseService.WebServiceSoap).UpdatemseSKILLTurnMacro(inValue)
            ' The Boolean is the service's own answer from the reply body. Any communication
            ' failure has already been thrown by the call above.
            Return retVal.Body.UpdatemseSKILLTurnMacroResult
        End Function
        
        ''' <summary>
        ''' Task-based counterpart of the hidden message-level member. It is the target of the
        ''' interface's UpdatemseSKILLTurnMacroAsync.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Function UpdatemseSKILLTurnMacroAsync(ByVal request As DORMELIO.MseService.UpdatemseSKILLTurnMacroRequest) As System.Threading.Tasks.Task(Of DORMELIO.MseService.UpdatemseSKILLTurnMacroResponse) Implements DORMELIO.MseService.WebServiceSoap.UpdatemseSKILLTurnMacroAsync
            Return MyBase.Channel.UpdatemseSKILLTurnMacroAsync(request)
        End Function
        
        ''' <summary>
        ''' Starts the same turn-macro update without blocking. The Task yields the whole response
        ''' message, not the Boolean.
        ''' </summary>
        Public Function UpdatemseSKILLTurnMacroAsync(ByVal clientUserDto As mseUserDto, ByVal clientSKILLTurnMacro As mseSKILLTurnMacroDto) As System.Threading.Tasks.Task(Of DORMELIO.MseService.UpdatemseSKILLTurnMacroResponse)
            Dim inValue As DORMELIO.MseService.UpdatemseSKILLTurnMacroRequest = New DORMELIO.MseService.UpdatemseSKILLTurnMacroRequest()
            inValue.Body = New DORMELIO.MseService.UpdatemseSKILLTurnMacroRequestBody()
            inValue.Body.clientUserDto = clientUserDto
            inValue.Body.clientSKILLTurnMacro = clientSKILLTurnMacro
            ' No unwrapping happens here. After awaiting, read Body.UpdatemseSKILLTurnMacroResult
            ' for the same value the blocking overload returns.
            Return CType(Me,DORMELIO.MseService.WebServiceSoap).UpdatemseSKILLTurnMacroAsync(inValue)
        End Function
        
        ''' <summary>
        ''' Message-level member for the live turn-macro update. It is reached only through the
        ''' interface cast in the overloads below.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Function LiveUpdatemseSKILLTurnMacro(ByVal request As DORMELIO.MseService.LiveUpdatemseSKILLTurnMacroRequest) As DORMELIO.MseService.LiveUpdatemseSKILLTurnMacroResponse Implements DORMELIO.MseService.WebServiceSoap.LiveUpdatemseSKILLTurnMacro
            Return MyBase.Channel.LiveUpdatemseSKILLTurnMacro(request)
        End Function
        
        ''' <summary>
        ''' Unlike UpdatemseSKILLTurnMacro, which yields a Boolean, this sends the same two DTOs and
        ''' returns a turn-macro DTO read from the reply.
        ''' </summary>
        Public Function LiveUpdatemseSKILLTurnMacro(ByVal clientUserDto As mseUserDto, ByVal clientSKILLTurnMacro As mseSKILLTurnMacroDto) As mseSKILLTurnMacroDto
            Dim inValue As DORMELIO.MseService.LiveUpdatemseSKILLTurnMacroRequest = New DORMELIO.MseService.LiveUpdatemseSKILLTurnMacroRequest()
            inValue.Body = New DORMELIO.MseService.LiveUpdatemseSKILLTurnMacroRequestBody()
            inValue.Body.clientUserDto = clientUserDto
            inValue.Body.clientSKILLTurnMacro = clientSKILLTurnMacro
            ' Blocks on the channel round trip. A fault or connection failure throws here, before
            ' the result is read.
            Dim retVal As DORMELIO.MseService.LiveUpdatemseSKILLTurnMacroResponse = CType(Me,DORMELIO.MseService.WebServiceSoap).LiveUpdatemseSKILLTurnMacro(inValue)
            ' Returns the DTO from the reply body as it was received. Callers should be ready for
            ' whatever the service puts in that slot, including nothing.
            Return retVal.Body.LiveUpdatemseSKILLTurnMacroResult
        End Function
        
        ''' <summary>
        ''' Task-based form of the message-level live turn-macro call. It forwards to the channel's
        ''' asynchronous operation.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Function LiveUpdatemseSKILLTurnMacroAsync(ByVal request As DORMELIO.MseService.LiveUpdatemseSKILLTurnMacroRequest) As System.Threading.Tasks.Task(Of DORMELIO.MseService.LiveUpdatemseSKILLTurnMacroResponse) Implements DORMELIO.MseService.WebServiceSoap.LiveUpdatemseSKILLTurnMacroAsync
            Return MyBase.Channel.LiveUpdatemseSKILLTurnMacroAsync(request)
        End Function
        
        ''' <summary>
        ''' Builds the same request as LiveUpdatemseSKILLTurnMacro. The Task resolves to the full
        ''' response, so the macro DTO is at Body.LiveUpdatemseSKILLTurnMacroResult after awaiting.
        ''' </summary>
        Public Function LiveUpdatemseSKILLTurnMacroAsync(ByVal clientUserDto As mseUserDto, ByVal clientSKILLTurnMacro As mseSKILLTurnMacroDto) As System.Threading.Tasks.Task(Of DORMELIO.MseService.LiveUpdatemseSKILLTurnMacroResponse)
            Dim inValue As DORMELIO.MseService.LiveUpdatemseSKILLTurnMacroRequest = New DORMELIO.MseService.LiveUpdatemseSKILLTurnMacroRequest()
            inValue.Body = New DORMELIO.MseService.LiveUpdatemseSKILLTurnMacroRequestBody()
            inValue.Body.clientUserDto = clientUserDto
            inValue.Body.clientSKILLTurnMacro = clientSKILLTurnMacro
            ' Returning the channel's Task directly keeps this method synchronous. Exceptions from
            ' the send therefore appear when the Task is awaited, not when it is created.
            Return CType(Me,DORMELIO.MseService.WebServiceSoap).LiveUpdatemseSKILLTurnMacroAsync(inValue)
        End Function
        
        ''' <summary>
        ''' Its own name differs from the interface member it implements. The Implements clause
        ''' still binds it to getmseAAPGMacro, so calls made through the interface cast land here.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Function MseService_WebServiceSoap_getmseAAPGMacro(ByVal request As DORMELIO.MseService.getmseAAPGMacroRequest) As DORMELIO.MseService.getmseAAPGMacroResponse Implements DORMELIO.MseService.WebServiceSoap.getmseAAPGMacro
            ' Passes the request through unchanged. The request carries only the user DTO.
            Return MyBase.Channel.getmseAAPGMacro(request)
        End Function
        
        ''' <summary>
        ''' Read-only call that sends just the user DTO and returns the array type of macro DTOs
        ''' from the reply.
        ''' </summary>
        Public Function getmseAAPGMacro(ByVal clientUserDto As mseUserDto) As ArrayOfMseAAPGMacroDto
            Dim inValue As DORMELIO.MseService.getmseAAPGMacroRequest = New DORMELIO.MseService.getmseAAPGMacroRequest()
            inValue.Body = New DORMELIO.MseService.getmseAAPGMacroRequestBody()
            inValue.Body.clientUserDto = clientUserDto
            Dim retVal As DORMELIO.MseService.getmseAAPGMacroResponse = CType(Me,DORMELIO.MseService.WebServiceSoap).getmseAAPGMacro(inValue)
            ' Returns the array wrapper exactly as deserialized. Checking for an empty or missing
            ' list is left to the caller.
            Return retVal.Body.getmseAAPGMacroResult
        End Function
        
        ''' <summary>
        ''' Asynchronous message-level member behind getmseAAPGMacroAsync. It is reached only
        ''' through the interface.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Function MseService_WebServiceSoap_getmseAAPGMacroAsync(ByVal request As DORMELIO.MseService.getmseAAPGMacroRequest) As System.Threading.Tasks.Task(Of DORMELIO.MseService.getmseAAPGMacroResponse) Implements DORMELIO.MseService.WebServiceSoap.getmseAAPGMacroAsync
            Return MyBase.Channel.getmseAAPGMacroAsync(request)
        End Function
        
        ''' <summary>
        ''' Non-blocking macro fetch. After awaiting, the array is at Body.getmseAAPGMacroResult.
        ''' </summary>
        Public Function getmseAAPGMacroAsync(ByVal clientUserDto As mseUserDto) As System.Threading.Tasks.Task(Of DORMELIO.MseService.getmseAAPGMacroResponse)
            Dim inValue As DORMELIO.MseService.getmseAAPGMacroRequest = New DORMELIO.MseService.getmseAAPGMacroRequest()
            inValue.Body = New DORMELIO.MseService.getmseAAPGMacroRequestBody()
            inValue.Body.clientUserDto = clientUserDto
            ' The Task comes straight from the channel, so a fault is raised when it is awaited.
            Return CType(Me,DORMELIO.MseService.WebServiceSoap).getmseAAPGMacroAsync(inValue)
        End Function
        
        ''' <summary>
        ''' Message-level profile fetch, bound by its Implements clause to the interface's
        ''' getmseAAPGProfile.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Function MseService_WebServiceSoap_getmseAAPGProfile(ByVal request As DORMELIO.MseService.getmseAAPGProfileRequest) As DORMELIO.MseService.getmseAAPGProfileResponse Implements DORMELIO.MseService.WebServiceSoap.getmseAAPGProfile
            Return MyBase.Channel.getmseAAPGProfile(request)
        End Function
        
        ''' <summary>
        ''' Sends the user DTO and returns the array of profile DTOs. It follows the same build,
        ''' cast and unwrap steps as the macro fetch.
        ''' </summary>
        Public Function getmseAAPGProfile(ByVal clientUserDto As mseUserDto) As ArrayOfMseAAPGProfileDto
            Dim inValue As DORMELIO.MseService.getmseAAPGProfileRequest = New DORMELIO.MseService.getmseAAPGProfileRequest()
            inValue.Body = New DORMELIO.MseService.getmseAAPGProfileRequestBody()
            inValue.Body.clientUserDto = clientUserDto
            Dim retVal As DORMELIO.MseService.getmseAAPGProfileResponse = CType(Me,DORMELIO.MseService.WebServiceSoap).getmseAAPGProfile(inValue)
            ' Reads the result field from the reply body. A reply without a body would fail here
            ' rather than return an empty array.
            Return retVal.Body.getmseAAPGProfileResult
        End Function
        
        ''' <summary>
        ''' Task-based message-level profile fetch, forwarding to the channel.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Function MseService_WebServiceSoap_getmseAAPGProfileAsync(ByVal request As DORMELIO.MseService.getmseAAPGProfileRequest) As System.Threading.Tasks.Task(Of DORMELIO.MseService.getmseAAPGProfileResponse) Implements DORMELIO.MseService.WebServiceSoap.getmseAAPGProfileAsync
            Return MyBase.Channel.getmseAAPGProfileAsync(request)
        End Function
        
        ''' <summary>
        ''' Non-blocking profile fetch. The awaited response holds the array at
        ''' Body.getmseAAPGProfileResult.
        ''' </summary>
        Public Function getmseAAPGProfileAsync(ByVal clientUserDto As mseUserDto) As System.Threading.Tasks.Task(Of DORMELIO.MseService.getmseAAPGProfileResponse)
            Dim inValue As DORMELIO.MseService.getmseAAPGProfileRequest = New DORMELIO.MseService.getmseAAPGProfileRequest()
            inValue.Body = New DORMELIO.MseService.getmseAAPGProfileRequestBody()
            inValue.Body.clientUserDto = clientUserDto
            Return CType(Me,DORMELIO.MseService.WebServiceSoap).getmseAAPGProfileAsync(inValue)
        End Function
        
        ''' <summary>
        ''' Message-level class fetch, bound to the interface member getmseAAPGClass.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Function MseService_WebServiceSoap_getmseAAPGClass(ByVal request As DORMELIO.MseService.getmseAAPGClassRequest) As DORMELIO.MseService.getmseAAPGClassResponse Implements DORMELIO.MseService.WebServiceSoap.getmseAAPGClass
            Return MyBase.Channel.getmseAAPGClass(request)
        End Function
        
        ''' <summary>
        ''' Sends the user DTO and returns the array of class DTOs. Its Id values can feed the
        ''' _idClass argument of getmseAAPGWeaponxClass.
        ''' </summary>
        Public Function getmseAAPGClass(ByVal clientUserDto As mseUserDto) As ArrayOfMseAAPGClassDto
            Dim inValue As DORMELIO.MseService.getmseAAPGClassRequest = New DORMELIO.MseService.getmseAAPGClassRequest()
            inValue.Body = New DORMELIO.MseService.getmseAAPGClassRequestBody()
            inValue.Body.clientUserDto = clientUserDto
            Dim retVal As DORMELIO.MseService.getmseAAPGClassResponse = CType(Me,DORMELIO.MseService.WebServiceSoap).getmseAAPGClass(inValue)
            Return retVal.Body.getmseAAPGClassResult
        End Function
        
        ''' <summary>
        ''' Task-based message-level class fetch, forwarding to the channel.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Function MseService_WebServiceSoap_getmseAAPGClassAsync(ByVal request As DORMELIO.MseService.getmseAAPGClassRequest) As System.Threading.Tasks.Task(Of DORMELIO.MseService.getmseAAPGClassResponse) Implements DORMELIO.MseService.WebServiceSoap.getmseAAPGClassAsync
            Return MyBase.Channel.getmseAAPGClassAsync(request)
        End Function
        
        ''' <summary>
        ''' Non-blocking class fetch. After awaiting, read Body.getmseAAPGClassResult.
        ''' </summary>
        Public Function getmseAAPGClassAsync(ByVal clientUserDto As mseUserDto) As System.Threading.Tasks.Task(Of DORMELIO.MseService.getmseAAPGClassResponse)
            Dim inValue As DORMELIO.MseService.getmseAAPGClassRequest = New DORMELIO.MseService.getmseAAPGClassRequest()
            inValue.Body = New DORMELIO.MseService.getmseAAPGClassRequestBody()
            inValue.Body.clientUserDto = clientUserDto
            Return CType(Me,DORMELIO.MseService.WebServiceSoap).getmseAAPGClassAsync(inValue)
        End Function
        
        ''' <summary>
        ''' Message-level weapon fetch, bound to the interface member getmseAAPGWeapon.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Function MseService_WebServiceSoap_getmseAAPGWeapon(ByVal request As DORMELIO.MseService.getmseAAPGWeaponRequest) As DORMELIO.MseService.getmseAAPGWeaponResponse Implements DORMELIO.MseService.WebServiceSoap.getmseAAPGWeapon
            Return MyBase.Channel.getmseAAPGWeapon(request)
        End Function
        
        ''' <summary>
        ''' Fetches the user's full weapon array with no filter. getmseAAPGWeaponxClass returns the
        ''' same DTO type narrowed by class and primary flag.
        ''' </summary>
        Public Function getmseAAPGWeapon(ByVal clientUserDto As mseUserDto) As ArrayOfMseAAPGWeaponDto
            Dim inValue As DORMELIO.MseService.getmseAAPGWeaponRequest = New DORMELIO.MseService.getmseAAPGWeaponRequest()
            inValue.Body = New DORMELIO.MseService.getmseAAPGWeaponRequestBody()
            inValue.Body.clientUserDto = clientUserDto
            Dim retVal As DORMELIO.MseService.getmseAAPGWeaponResponse = CType(Me,DORMELIO.MseService.WebServiceSoap).getmseAAPGWeapon(inValue)
            Return retVal.Body.getmseAAPGWeaponResult
        End Function
        
        ''' <summary>
        ''' Task-based message-level weapon fetch, forwarding to the channel.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Function MseService_WebServiceSoap_getmseAAPGWeaponAsync(ByVal request As DORMELIO.MseService.getmseAAPGWeaponRequest) As System.Threading.Tasks.Task(Of DORMELIO.MseService.getmseAAPGWeaponResponse) Implements DORMELIO.MseService.WebServiceSoap.getmseAAPGWeaponAsync
            Return MyBase.Channel.getmseAAPGWeaponAsync(request)
        End Function
        
        ''' <summary>
        ''' Non-blocking weapon fetch. The array is at Body.getmseAAPGWeaponResult once awaited.
        ''' </summary>
        Public Function getmseAAPGWeaponAsync(ByVal clientUserDto As mseUserDto) As System.Threading.Tasks.Task(Of DORMELIO.MseService.getmseAAPGWeaponResponse)
            Dim inValue As DORMELIO.MseService.getmseAAPGWeaponRequest = New DORMELIO.MseService.getmseAAPGWeaponRequest()
            inValue.Body = New DORMELIO.MseService.getmseAAPGWeaponRequestBody()
            inValue.Body.clientUserDto = clientUserDto
            Return CType(Me,DORMELIO.MseService.WebServiceSoap).getmseAAPGWeaponAsync(inValue)
        End Function
        
        ''' <summary>
        ''' Message-level user-option fetch, bound to the interface member getmseAAPGUserOption.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Function MseService_WebServiceSoap_getmseAAPGUserOption(ByVal request As DORMELIO.MseService.getmseAAPGUserOptionRequest) As DORMELIO.MseService.getmseAAPGUserOptionResponse Implements DORMELIO.MseService.WebServiceSoap.getmseAAPGUserOption
            Return MyBase.Channel.getmseAAPGUserOption(request)
        End Function
        
        ''' <summary>
        ''' Unlike the array fetches, this returns a single user-option DTO for the user.
        ''' </summary>
        Public Function getmseAAPGUserOption(ByVal clientUserDto As mseUserDto) As mseAAPGUserOptionDto
            Dim inValue As DORMELIO.MseService.getmseAAPGUserOptionRequest = New DORMELIO.MseService.getmseAAPGUserOptionRequest()
            inValue.Body = New DORMELIO.MseService.getmseAAPGUserOptionRequestBody()
            inValue.Body.clientUserDto = clientUserDto
            Dim retVal As DORMELIO.MseService.getmseAAPGUserOptionResponse = CType(Me,DORMELIO.MseService.WebServiceSoap).getmseAAPGUserOption(inValue)
            ' Returns the reply's single DTO unchanged. A user with no stored options gets
            ' whatever the service sends in that slot.
            Return retVal.Body.getmseAAPGUserOptionResult
        End Function
        
        ''' <summary>
        ''' Task-based message-level user-option fetch, forwarding to the channel.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Function MseService_WebServiceSoap_getmseAAPGUserOptionAsync(ByVal request As DORMELIO.MseService.getmseAAPGUserOptionRequest) As System.Threading.Tasks.Task(Of DORMELIO.MseService.getmseAAPGUserOptionResponse) Implements DORMELIO.MseService.WebServiceSoap.getmseAAPGUserOptionAsync
            Return MyBase.Channel.getmseAAPGUserOptionAsync(request)
        End Function
        
        ''' <summary>
        ''' Non-blocking user-option fetch. Read Body.getmseAAPGUserOptionResult after awaiting.
        ''' </summary>
        Public Function getmseAAPGUserOptionAsync(ByVal clientUserDto As mseUserDto) As System.Threading.Tasks.Task(Of DORMELIO.MseService.getmseAAPGUserOptionResponse)
            Dim inValue As DORMELIO.MseService.getmseAAPGUserOptionRequest = New DORMELIO.MseService.getmseAAPGUserOptionRequest()
            inValue.Body = New DORMELIO.MseService.getmseAAPGUserOptionRequestBody()
            inValue.Body.clientUserDto = clientUserDto
            Return CType(Me,DORMELIO.MseService.WebServiceSoap).getmseAAPGUserOptionAsync(inValue)
        End Function
        
        ''' <summary>
        ''' Message-level revive-macro fetch, bound to the interface member getmseAAPGReviveMacro.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Function MseService_WebServiceSoap_getmseAAPGReviveMacro(ByVal request As DORMELIO.MseService.getmseAAPGReviveMacroRequest) As DORMELIO.MseService.getmseAAPGReviveMacroResponse Implements DORMELIO.MseService.WebServiceSoap.getmseAAPGReviveMacro
            Return MyBase.Channel.getmseAAPGReviveMacro(request)
        End Function
        
        ''' <summary>
        ''' Sends the user DTO and returns one revive-macro DTO taken from the reply body.
        ''' </summary>
        Public Function getmseAAPGReviveMacro(ByVal clientUserDto As mseUserDto) As mseAAPGReviveMacroDto
            Dim inValue As DORMELIO.MseService.getmseAAPGReviveMacroRequest = New DORMELIO.MseService.getmseAAPGReviveMacroRequest()
            inValue.Body = New DORMELIO.MseService.getmseAAPGReviveMacroRequestBody()
            inValue.Body.clientUserDto = clientUserDto
            Dim retVal As DORMELIO.MseService.getmseAAPGReviveMacroResponse = CType(Me,DORMELIO.MseService.WebServiceSoap).getmseAAPGReviveMacro(inValue)
            Return retVal.Body.getmseAAPGReviveMacroResult
        End Function
        
        ''' <summary>
        ''' Task-based message-level revive-macro fetch, forwarding to the channel.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Function MseService_WebServiceSoap_getmseAAPGReviveMacroAsync(ByVal request As DORMELIO.MseService.getmseAAPGReviveMacroRequest) As System.Threading.Tasks.Task(Of DORMELIO.MseService.getmseAAPGReviveMacroResponse) Implements DORMELIO.MseService.WebServiceSoap.getmseAAPGReviveMacroAsync
            Return MyBase.Channel.getmseAAPGReviveMacroAsync(request)
        End Function
        
        ''' <summary>
        ''' Non-blocking revive-macro fetch. The DTO is at Body.getmseAAPGReviveMacroResult after
        ''' awaiting.
        ''' </summary>
        Public Function getmseAAPGReviveMacroAsync(ByVal clientUserDto As mseUserDto) As System.Threading.Tasks.Task(Of DORMELIO.MseService.getmseAAPGReviveMacroResponse)
            Dim inValue As DORMELIO.MseService.getmseAAPGReviveMacroRequest = New DORMELIO.MseService.getmseAAPGReviveMacroRequest()
            inValue.Body = New DORMELIO.MseService.getmseAAPGReviveMacroRequestBody()
            inValue.Body.clientUserDto = clientUserDto
            Return CType(Me,DORMELIO.MseService.WebServiceSoap).getmseAAPGReviveMacroAsync(inValue)
        End Function
        
        ''' <summary>
        ''' Message-level auto-spot fetch, bound to the interface member getmseAAPGAutoSpotMacro.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Function MseService_WebServiceSoap_getmseAAPGAutoSpotMacro(ByVal request As DORMELIO.MseService.getmseAAPGAutoSpotMacroRequest) As DORMELIO.MseService.getmseAAPGAutoSpotMacroResponse Implements DORMELIO.MseService.WebServiceSoap.getmseAAPGAutoSpotMacro
            Return MyBase.Channel.getmseAAPGAutoSpotMacro(request)
        End Function
        
        ''' <summary>
        ''' Returns the single auto-spot macro DTO stored for the user. It is read through the same
        ''' wrap, cast and unwrap steps as the other fetches.
        ''' </summary>
        Public Function getmseAAPGAutoSpotMacro(ByVal clientUserDto As mseUserDto) As mseAAPGAutoSpotMacroDto
            Dim inValue As DORMELIO.MseService.getmseAAPGAutoSpotMacroRequest = New DORMELIO.MseService.getmseAAPGAutoSpotMacroRequest()
            inValue.Body = New DORMELIO.MseService.getmseAAPGAutoSpotMacroRequestBody()
            inValue.Body.clientUserDto = clientUserDto
            Dim retVal As DORMELIO.MseService.getmseAAPGAutoSpotMacroResponse = CType(Me,DORMELIO.MseService.WebServiceSoap).getmseAAPGAutoSpotMacro(inValue)
            Return retVal.Body.getmseAAPGAutoSpotMacroResult
        End Function
        
        ''' <summary>
        ''' Task-based message-level auto-spot fetch, forwarding to the channel.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Function MseService_WebServiceSoap_getmseAAPGAutoSpotMacroAsync(ByVal request As DORMELIO.MseService.getmseAAPGAutoSpotMacroRequest) As System.Threading.Tasks.Task(Of DORMELIO.MseService.getmseAAPGAutoSpotMacroResponse) Implements DORMELIO.MseService.WebServiceSoap.getmseAAPGAutoSpotMacroAsync
            Return MyBase.Channel.getmseAAPGAutoSpotMacroAsync(request)
        End Function
        
        ''' <summary>
        ''' Non-blocking auto-spot fetch. After awaiting, read Body.getmseAAPGAutoSpotMacroResult.
        ''' </summary>
        Public Function getmseAAPGAutoSpotMacroAsync(ByVal clientUserDto As mseUserDto) As System.Threading.Tasks.Task(Of DORMELIO.MseService.getmseAAPGAutoSpotMacroResponse)
            Dim inValue As DORMELIO.MseService.getmseAAPGAutoSpotMacroRequest = New DORMELIO.MseService.getmseAAPGAutoSpotMacroRequest()
            inValue.Body = New DORMELIO.MseService.getmseAAPGAutoSpotMacroRequestBody()
            inValue.Body.clientUserDto = clientUserDto
            Return CType(Me,DORMELIO.MseService.WebServiceSoap).getmseAAPGAutoSpotMacroAsync(inValue)
        End Function
        
        ''' <summary>
        ''' Message-level turn-macro fetch, bound to the interface member getmseAAPGTurnMacro.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Function MseService_WebServiceSoap_getmseAAPGTurnMacro(ByVal request As DORMELIO.MseService.getmseAAPGTurnMacroRequest) As DORMELIO.MseService.getmseAAPGTurnMacroResponse Implements DORMELIO.MseService.WebServiceSoap.getmseAAPGTurnMacro
            Return MyBase.Channel.getmseAAPGTurnMacro(request)
        End Function
        
        ''' <summary>
        ''' Reads the user's turn macro as a single DTO. The UpdatemseSKILLTurnMacro pair above
        ''' writes with a different DTO type, so values must be mapped between the two.
        ''' </summary>
        Public Function getmseAAPGTurnMacro(ByVal clientUserDto As mseUserDto) As mseAAPGTurnMacroDto
            Dim inValue As DORMELIO.MseService.getmseAAPGTurnMacroRequest = New DORMELIO.MseService.getmseAAPGTurnMacroRequest()
            inValue.Body = New DORMELIO.MseService.getmseAAPGTurnMacroRequestBody()
            inValue.Body.clientUserDto = clientUserDto
            Dim retVal As DORMELIO.MseService.getmseAAPGTurnMacroResponse = CType(Me,DORMELIO.MseService.WebServiceSoap).getmseAAPGTurnMacro(inValue)
            Return retVal.Body.getmseAAPGTurnMacroResult
        End Function
        
        ''' <summary>
        ''' Task-based message-level turn-macro fetch, forwarding to the channel.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Function MseService_WebServiceSoap_getmseAAPGTurnMacroAsync(ByVal request As DORMELIO.MseService.getmseAAPGTurnMacroRequest) As System.Threading.Tasks.Task(Of DORMELIO.MseService.getmseAAPGTurnMacroResponse) Implements DORMELIO.MseService.WebServiceSoap.getmseAAPGTurnMacroAsync
            Return MyBase.Channel.getmseAAPGTurnMacroAsync(request)
        End Function
        
        ''' <summary>
        ''' Non-blocking turn-macro fetch. The DTO is at Body.getmseAAPGTurnMacroResult once
        ''' awaited.
        ''' </summary>
        Public Function getmseAAPGTurnMacroAsync(ByVal clientUserDto As mseUserDto) As System.Threading.Tasks.Task(Of DORMELIO.MseService.getmseAAPGTurnMacroResponse)
            Dim inValue As DORMELIO.MseService.getmseAAPGTurnMacroRequest = New DORMELIO.MseService.getmseAAPGTurnMacroRequest()
            inValue.Body = New DORMELIO.MseService.getmseAAPGTurnMacroRequestBody()
            inValue.Body.clientUserDto = clientUserDto
            Return CType(Me,DORMELIO.MseService.WebServiceSoap).getmseAAPGTurnMacroAsync(inValue)
        End Function
        
        ''' <summary>
        ''' Message-level key-binding fetch, bound to the interface member getmseAAPGKeyBinding.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Function MseService_WebServiceSoap_getmseAAPGKeyBinding(ByVal request As DORMELIO.MseService.getmseAAPGKeyBindingRequest) As DORMELIO.MseService.getmseAAPGKeyBindingResponse Implements DORMELIO.MseService.WebServiceSoap.getmseAAPGKeyBinding
            Return MyBase.Channel.getmseAAPGKeyBinding(request)
        End Function
        
        ''' <summary>
        ''' Returns the user's single key-binding DTO. UpdatemseAAPGKeyBinding sends the same DTO
        ''' type back, so a fetched object can be edited and saved.
        ''' </summary>
        Public Function getmseAAPGKeyBinding(ByVal clientUserDto As mseUserDto) As mseAAPGKeyBindingDto
            Dim inValue As DORMELIO.MseService.getmseAAPGKeyBindingRequest = New DORMELIO.MseService.getmseAAPGKeyBindingRequest()
            inValue.Body = New DORMELIO.MseService.getmseAAPGKeyBindingRequestBody()
            inValue.Body.clientUserDto = clientUserDto
            Dim retVal As DORMELIO.MseService.getmseAAPGKeyBindingResponse = CType(Me,DORMELIO.MseService.WebServiceSoap).getmseAAPGKeyBinding(inValue)
            Return retVal.Body.getmseAAPGKeyBindingResult
        End Function
        
        ''' <summary>
        ''' Task-based message-level key-binding fetch, forwarding to the channel.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Function MseService_WebServiceSoap_getmseAAPGKeyBindingAsync(ByVal request As DORMELIO.MseService.getmseAAPGKeyBindingRequest) As System.Threading.Tasks.Task(Of DORMELIO.MseService.getmseAAPGKeyBindingResponse) Implements DORMELIO.MseService.WebServiceSoap.getmseAAPGKeyBindingAsync
            Return MyBase.Channel.getmseAAPGKeyBindingAsync(request)
        End Function
        
        ''' <summary>
        ''' Non-blocking key-binding fetch. Read Body.getmseAAPGKeyBindingResult after awaiting.
        ''' </summary>
        Public Function getmseAAPGKeyBindingAsync(ByVal clientUserDto As mseUserDto) As System.Threading.Tasks.Task(Of DORMELIO.MseService.getmseAAPGKeyBindingResponse)
            Dim inValue As DORMELIO.MseService.getmseAAPGKeyBindingRequest = New DORMELIO.MseService.getmseAAPGKeyBindingRequest()
            inValue.Body = New DORMELIO.MseService.getmseAAPGKeyBindingRequestBody()
            inValue.Body.clientUserDto = clientUserDto
            Return CType(Me,DORMELIO.MseService.WebServiceSoap).getmseAAPGKeyBindingAsync(inValue)
        End Function
        
        ''' <summary>
        ''' Message-level filtered weapon fetch. Its name matches the interface member, and it is
        ''' told apart from the public overload by its single request parameter.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Function getmseAAPGWeaponxClass(ByVal request As DORMELIO.MseService.getmseAAPGWeaponxClassRequest) As DORMELIO.MseService.getmseAAPGWeaponxClassResponse Implements DORMELIO.MseService.WebServiceSoap.getmseAAPGWeaponxClass
            Return MyBase.Channel.getmseAAPGWeaponxClass(request)
        End Function
        
        ''' <summary>
        ''' Sends the user DTO, a class id and a primary flag, and returns the matching weapon
        ''' array. For example, _idClass 3 and _isprimary True put 3 and True in the body next to
        ''' the user.
        ''' </summary>
        Public Function getmseAAPGWeaponxClass(ByVal clientUserDto As mseUserDto, ByVal _idClass As Integer, ByVal _isprimary As Boolean) As ArrayOfMseAAPGWeaponDto
            Dim inValue As DORMELIO.MseService.getmseAAPGWeaponxClassRequest = New DORMELIO.MseService.getmseAAPGWeaponxClassRequest()
            inValue.Body = New DORMELIO.MseService.getmseAAPGWeaponxClassRequestBody()
            inValue.Body.clientUserDto = clientUserDto
            ' Both filter values are copied unchanged. No check on the id's range or sign happens
            ' on this side, so the service alone decides what an unknown id returns.
            inValue.Body._idClass = _idClass
            inValue.Body._isprimary = _isprimary
            ' Blocks for the round trip, like the other synchronous overloads. A fault is thrown
            ' here.
            Dim retVal As DORMELIO.MseService.getmseAAPGWeaponxClassResponse = CType(Me,DORMELIO.MseService.WebServiceSoap).getmseAAPGWeaponxClass(inValue)
            Return retVal.Body.getmseAAPGWeaponxClassResult
        End Function
        
        ''' <summary>
        ''' Task-based message-level filtered weapon fetch, forwarding to the channel.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Function getmseAAPGWeaponxClassAsync(ByVal request As DORMELIO.MseService.getmseAAPGWeaponxClassRequest) As System.Threading.Tasks.Task(Of DORMELIO.MseService.getmseAAPGWeaponxClassResponse) Implements DORMELIO.MseService.WebServiceSoap.getmseAAPGWeaponxClassAsync
            Return MyBase.Channel.getmseAAPGWeaponxClassAsync(request)
        End Function
        
        ''' <summary>
        ''' Non-blocking filtered weapon fetch. It fills the same three body fields as the blocking
        ''' overload, in the same way.
        ''' </summary>
        Public Function getmseAAPGWeaponxClassAsync(ByVal clientUserDto As mseUserDto, ByVal _idClass As Integer, ByVal _isprimary As Boolean) As System.Threading.Tasks.Task(Of DORMELIO.MseService.getmseAAPGWeaponxClassResponse)
            Dim inValue As DORMELIO.MseService.getmseAAPGWeaponxClassRequest = New DORMELIO.MseService.getmseAAPGWeaponxClassRequest()
            inValue.Body = New DORMELIO.MseService.getmseAAPGWeaponxClassRequestBody()
            inValue.Body.clientUserDto = clientUserDto
            inValue.Body._idClass = _idClass
            inValue.Body._isprimary = _isprimary
            ' Awaiting yields the full response. The filtered array is at
            ' Body.getmseAAPGWeaponxClassResult.
            Return CType(Me,DORMELIO.MseService.WebServiceSoap).getmseAAPGWeaponxClassAsync(inValue)
        End Function
        
        ''' <summary>
        ''' Message-level key-binding save, bound to the interface member UpdatemseAAPGKeyBinding.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Function UpdatemseAAPGKeyBinding(ByVal request As DORMELIO.MseService.UpdatemseAAPGKeyBindingRequest) As DORMELIO.MseService.UpdatemseAAPGKeyBindingResponse Implements DORMELIO.MseService.WebServiceSoap.UpdatemseAAPGKeyBinding
            Return MyBase.Channel.UpdatemseAAPGKeyBinding(request)
        End Function
        
        ''' <summary>
        ''' Saves the key-binding DTO for the user. The request pairs the user with the bindings in
        ''' one body.
        ''' </summary>
        Public Function UpdatemseAAPGKeyBinding(ByVal clientUserDto As mseUserDto, ByVal clientKeyBinding As mseAAPGKeyBindingDto) As Boolean
            Dim inValue As DORMELIO.MseService.UpdatemseAAPGKeyBindingRequest = New DORMELIO.MseService.UpdatemseAAPGKeyBindingRequest()
            inValue.Body = New DORMELIO.MseService.UpdatemseAAPGKeyBindingRequestBody()
            inValue.Body.clientUserDto = clientUserDto
            inValue.Body.clientKeyBinding = clientKeyBinding
            Dim retVal As DORMELIO.MseService.UpdatemseAAPGKeyBindingResponse = CType(Me,DORMELIO.MseService.WebServiceSoap).UpdatemseAAPGKeyBinding(inValue)
            ' Returns the service's Boolean verdict. A network failure or fault is thrown instead
            ' of returning False.
            Return retVal.Body.UpdatemseAAPGKeyBindingResult
        End Function
        
        ''' <summary>
        ''' Task-based message-level key-binding save, forwarding to the channel.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Function UpdatemseAAPGKeyBindingAsync(ByVal request As DORMELIO.MseService.UpdatemseAAPGKeyBindingRequest) As System.Threading.Tasks.Task(Of DORMELIO.MseService.UpdatemseAAPGKeyBindingResponse) Implements DORMELIO.MseService.WebServiceSoap.UpdatemseAAPGKeyBindingAsync
            Return MyBase.Channel.UpdatemseAAPGKeyBindingAsync(request)
        End Function
        
        ''' <summary>
        ''' Non-blocking key-binding save. The Boolean is at Body.UpdatemseAAPGKeyBindingResult
        ''' after awaiting.
        ''' </summary>
        Public Function UpdatemseAAPGKeyBindingAsync(ByVal clientUserDto As mseUserDto, ByVal clientKeyBinding As mseAAPGKeyBindingDto) As System.Threading.Tasks.Task(Of DORMELIO.MseService.UpdatemseAAPGKeyBindingResponse)
            Dim inValue As DORMELIO.MseService.UpdatemseAAPGKeyBindingRequest = New DORMELIO.MseService.UpdatemseAAPGKeyBindingRequest()
            inValue.Body = New DORMELIO.MseService.UpdatemseAAPGKeyBindingRequestBody()
            inValue.Body.clientUserDto = clientUserDto
            inValue.Body.clientKeyBinding = clientKeyBinding
            Return CType(Me,DORMELIO.MseService.WebServiceSoap).UpdatemseAAPGKeyBindingAsync(inValue)
        End Function
        
        ''' <summary>
        ''' Message-level macro save, bound to the interface member UpdatemseAAPGMacro.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Function UpdatemseAAPGMacro(ByVal request As DORMELIO.MseService.UpdatemseAAPGMacroRequest) As DORMELIO.MseService.UpdatemseAAPGMacroResponse Implements DORMELIO.MseService.WebServiceSoap.UpdatemseAAPGMacro
            Return MyBase.Channel.UpdatemseAAPGMacro(request)
        End Function
        
        ''' <summary>
        ''' Saves one macro DTO for the user and reports success as a Boolean. Only a single macro
        ''' is sent per call, even though getmseAAPGMacro returns an array.
        ''' </summary>
        Public Function UpdatemseAAPGMacro(ByVal clientUserDto As mseUserDto, ByVal clientAAPGMacro As mseAAPGMacroDto) As Boolean
            Dim inValue As DORMELIO.MseService.UpdatemseAAPGMacroRequest = New DORMELIO.MseService.UpdatemseAAPGMacroRequest()
            inValue.Body = New DORMELIO.MseService.UpdatemseAAPGMacroRequestBody()
            inValue.Body.clientUserDto = clientUserDto
            inValue.Body.clientAAPGMacro = clientAAPGMacro
            Dim retVal As DORMELIO.MseService.UpdatemseAAPGMacroResponse = CType(Me,DORMELIO.MseService.WebServiceSoap).UpdatemseAAPGMacro(inValue)
            ' The result is read from the reply body after the blocking call above has returned
            ' without throwing.
            Return retVal.Body.UpdatemseAAPGMacroResult
        End Function
        
        ''' <summary>
        ''' Task-based message-level macro save, forwarding to the channel.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Function UpdatemseAAPGMacroAsync(ByVal request As DORMELIO.MseService.UpdatemseAAPGMacroRequest) As System.Threading.Tasks.Task(Of DORMELIO.MseService.UpdatemseAAPGMacroResponse) Implements DORMELIO.MseService.WebServiceSoap.UpdatemseAAPGMacroAsync
            Return MyBase.Channel.UpdatemseAAPGMacroAsync(request)
        End Function
        
        ''' <summary>
        ''' Non-blocking macro save. After awaiting, read Body.UpdatemseAAPGMacroResult.
        ''' </summary>
        Public Function UpdatemseAAPGMacroAsync(ByVal clientUserDto As mseUserDto, ByVal clientAAPGMacro As mseAAPGMacroDto) As System.Threading.Tasks.Task(Of DORMELIO.MseService.UpdatemseAAPGMacroResponse)
            Dim inValue As DORMELIO.MseService.UpdatemseAAPGMacroRequest = New DORMELIO.MseService.UpdatemseAAPGMacroRequest()
            inValue.Body = New DORMELIO.MseService.UpdatemseAAPGMacroRequestBody()
            inValue.Body.clientUserDto = clientUserDto
            inValue.Body.clientAAPGMacro = clientAAPGMacro
            Return CType(Me,DORMELIO.MseService.WebServiceSoap).UpdatemseAAPGMacroAsync(inValue)
        End Function
        
        ''' <summary>
        ''' Message-level live macro update, bound to the interface member LiveUpdatemseAAPGMacro.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Function LiveUpdatemseAAPGMacro(ByVal request As DORMELIO.MseService.LiveUpdatemseAAPGMacroRequest) As DORMELIO.MseService.LiveUpdatemseAAPGMacroResponse Implements DORMELIO.MseService.WebServiceSoap.LiveUpdatemseAAPGMacro
            Return MyBase.Channel.LiveUpdatemseAAPGMacro(request)
        End Function
        
        ''' <summary>
        ''' Sends the same pair as UpdatemseAAPGMacro, but returns a macro DTO from the reply
        ''' instead of a Boolean.
        ''' </summary>
        Public Function LiveUpdatemseAAPGMacro(ByVal clientUserDto As mseUserDto, ByVal clientAAPGMacro As mseAAPGMacroDto) As mseAAPGMacroDto
            Dim inValue As DORMELIO.MseService.LiveUpdatemseAAPGMacroRequest = New DORMELIO.MseService.LiveUpdatemseAAPGMacroRequest()
            inValue.Body = New DORMELIO.MseService.LiveUpdatemseAAPGMacroRequestBody()
            inValue.Body.clientUserDto = clientUserDto
            inValue.Body.clientAAPGMacro = clientAAPGMacro
            Dim retVal As DORMELIO.MseService.LiveUpdatemseAAPGMacroResponse = CType(Me,DORMELIO.MseService.WebServiceSoap).LiveUpdatemseAAPGMacro(inValue)
            ' The returned DTO is a new object deserialized from the reply, separate from the
            ' clientAAPGMacro passed in.
            Return retVal.Body.LiveUpdatemseAAPGMacroResult
        End Function
        
        ''' <summary>
        ''' Task-based message-level live macro update, forwarding to the channel.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Function LiveUpdatemseAAPGMacroAsync(ByVal request As DORMELIO.MseService.LiveUpdatemseAAPGMacroRequest) As System.Threading.Tasks.Task(Of DORMELIO.MseService.LiveUpdatemseAAPGMacroResponse) Implements DORMELIO.MseService.WebServiceSoap.LiveUpdatemseAAPGMacroAsync
            Return MyBase.Channel.LiveUpdatemseAAPGMacroAsync(request)
        End Function
        
        ''' <summary>
        ''' Non-blocking live macro update. It builds the same request as the blocking form.
        ''' </summary>
        Public Function LiveUpdatemseAAPGMacroAsync(ByVal clientUserDto As mseUserDto, ByVal clientAAPGMacro As mseAAPGMacroDto) As System.Threading.Tasks.Task(Of DORMELIO.MseService.LiveUpdatemseAAPGMacroResponse)
            Dim inValue As DORMELIO.MseService.LiveUpdatemseAAPGMacroRequest = New DORMELIO.MseService.LiveUpdatemseAAPGMacroRequest()
            inValue.Body = New DORMELIO.MseService.LiveUpdatemseAAPGMacroRequestBody()
            inValue.Body.clientUserDto = clientUserDto
            inValue.Body.clientAAPGMacro = clientAAPGMacro
            ' The macro DTO is at Body.LiveUpdatemseAAPGMacroResult once the Task completes.
            ' Awaiting the Task rethrows any fault.
            Return CType(Me,DORMELIO.MseService.WebServiceSoap).LiveUpdatemseAAPGMacroAsync(inValue)
        End Function
        
    End Class
    
End Namespace
