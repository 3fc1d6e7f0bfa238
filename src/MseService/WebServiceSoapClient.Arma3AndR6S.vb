Namespace MseService
    
    Partial Public Class WebServiceSoapClient
        Inherits System.ServiceModel.ClientBase(Of DORMELIO.MseService.WebServiceSoap)
        Implements DORMELIO.MseService.WebServiceSoap
        
        ''' <summary>
        ''' Sends each kind of saved user data for the two games to the remote SOAP service through
        ''' one WCF channel, and offers every operation in a blocking form and a Task-returning
        ''' form. Each operation has two layers. The first is an interface member that takes a whole
        ''' request message and passes it straight to MyBase.Channel. The second is a public
        ''' overload that takes the plain arguments, wraps them in a new request and its Body, and
        ''' reaches the first layer through a cast to WebServiceSoap. Blocking overloads unwrap the
        ''' result from the response body, while the Task overloads hand back the whole response
        ''' message. Every call shares this client's single channel, so a failure that faults the
        ''' channel makes later calls on the same instance fail too.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Function UpdatemseArma3Macro(ByVal request As DORMELIO.MseService.UpdatemseArma3MacroRequest) As DORMELIO.MseService.UpdatemseArma3MacroResponse Implements DORMELIO.MseService.WebServiceSoap.UpdatemseArma3Macro
            ' MyBase.Channel is the proxy that ClientBase builds for the configured endpoint. The
            ' request is sent as a SOAP message, and this call blocks until the reply arrives or
            ' the channel throws, for example on a timeout, a communication failure or a service
            ' fault.
            Return MyBase.Channel.UpdatemseArma3Macro(request)
        End Function
        
        ''' <summary>
        ''' Blocking form for callers that hold the user and one macro record. It returns the
        ''' service's Boolean outcome, so False is the service's answer. Transport and fault errors
        ''' reach the caller as exceptions, not as False.
        ''' </summary>
        Public Function UpdatemseArma3Macro(ByVal clientUserDto As DORMELIO.MseService.mseUserDto, ByVal clientArma3Macro As DORMELIO.MseService.mseArma3MacroDto) As Boolean
            Dim inValue As DORMELIO.MseService.UpdatemseArma3MacroRequest = New DORMELIO.MseService.UpdatemseArma3MacroRequest()
            ' The arguments travel on the Body object rather than on the request itself. A fresh
            ' Body is therefore assigned before either field is set.
            inValue.Body = New DORMELIO.MseService.UpdatemseArma3MacroRequestBody()
            inValue.Body.clientUserDto = clientUserDto
            ' Both DTOs are stored by reference and are not checked for Nothing here. How an
            ' absent user or macro is treated is left entirely to the service.
            inValue.Body.clientArma3Macro = clientArma3Macro
            ' Casting Me to WebServiceSoap sends the call through the interface member above, the
            ' one that forwards to the channel. That keeps this overload independent of how the
            ' implementing member is named.
            Dim retVal As DORMELIO.MseService.UpdatemseArma3MacroResponse = CType(Me,DORMELIO.MseService.WebServiceSoap).UpdatemseArma3Macro(inValue)
            ' The result is read back from the response's Body, which mirrors how the request was
            ' packed. The caller never sees the message wrappers.
            Return retVal.Body.UpdatemseArma3MacroResult
        End Function
        
        ''' <summary>
        ''' EditorBrowsable Advanced hides these request-message members from IntelliSense by
        ''' default, so callers are steered to the argument overloads. The members are still public
        ''' and can be called with a prebuilt request.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Function UpdatemseArma3MacroAsync(ByVal request As DORMELIO.MseService.UpdatemseArma3MacroRequest) As System.Threading.Tasks.Task(Of DORMELIO.MseService.UpdatemseArma3MacroResponse) Implements DORMELIO.MseService.WebServiceSoap.UpdatemseArma3MacroAsync
            ' Returns the channel's Task unchanged. A fault or timeout is therefore observed only
            ' when the Task is awaited or its Result is read, not when this method returns.
            Return MyBase.Channel.UpdatemseArma3MacroAsync(request)
        End Function
        
        ''' <summary>
        ''' Unlike the blocking form, this returns the whole UpdatemseArma3MacroResponse rather than
        ''' the Boolean. After completion the caller reads Body.UpdatemseArma3MacroResult from the
        ''' Task's result to get the same value.
        ''' </summary>
        Public Function UpdatemseArma3MacroAsync(ByVal clientUserDto As DORMELIO.MseService.mseUserDto, ByVal clientArma3Macro As DORMELIO.MseService.mseArma3MacroDto) As System.Threading.Tasks.Task(Of DORMELIO.MseService.UpdatemseArma3MacroResponse)
            Dim inValue As DORMELIO.MseService.UpdatemseArma3MacroRequest = New DORMELIO.MseService.UpdatemseArma3MacroRequest()
            inValue.Body = New DORMELIO.MseService.UpdatemseArma3MacroRequestBody()
            inValue.Body.clientUserDto = clientUserDto
            inValue.Body.clientArma3Macro = clientArma3Macro
            ' The request is built on the calling thread before the Task is handed back. Only the
            ' exchange with the service runs asynchronously.
            Return CType(Me,DORMELIO.MseService.WebServiceSoap).UpdatemseArma3MacroAsync(inValue)
        End Function
        
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Function LiveUpdatemseArma3Macro(ByVal request As DORMELIO.MseService.LiveUpdatemseArma3MacroRequest) As DORMELIO.MseService.LiveUpdatemseArma3MacroResponse Implements DORMELIO.MseService.WebServiceSoap.LiveUpdatemseArma3Macro
            ' Same pass-through as the Update member, but it carries the LiveUpdate request type.
            ' The service tells the two operations apart by message, not by argument shape, since
            ' both send a user and an mseArma3MacroDto.
            Return MyBase.Channel.LiveUpdatemseArma3Macro(request)
        End Function
        
        ''' <summary>
        ''' Takes the same arguments as UpdatemseArma3Macro but returns an mseArma3MacroDto instead
        ''' of a Boolean. A caller that needs the record as the service returns it uses this form
        ''' rather than the Update one.
        ''' </summary>
        Public Function LiveUpdatemseArma3Macro(ByVal clientUserDto As DORMELIO.MseService.mseUserDto, ByVal clientArma3Macro As DORMELIO.MseService.mseArma3MacroDto) As DORMELIO.MseService.mseArma3MacroDto
            Dim inValue As DORMELIO.MseService.LiveUpdatemseArma3MacroRequest = New DORMELIO.MseService.LiveUpdatemseArma3MacroRequest()
            inValue.Body = New DORMELIO.MseService.LiveUpdatemseArma3MacroRequestBody()
            inValue.Body.clientUserDto = clientUserDto
            inValue.Body.clientArma3Macro = clientArma3Macro
            Dim retVal As DORMELIO.MseService.LiveUpdatemseArma3MacroResponse = CType(Me,DORMELIO.MseService.WebServiceSoap).LiveUpdatemseArma3Macro(inValue)
            ' The returned DTO is deserialized from the response, so it is a separate object from
            ' clientArma3Macro. Changes the service made are visible only through this return
            ' value, never through the argument.
            Return retVal.Body.LiveUpdatemseArma3MacroResult
        End Function
        
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Function LiveUpdatemseArma3MacroAsync(ByVal request As DORMELIO.MseService.LiveUpdatemseArma3MacroRequest) As System.Threading.Tasks.Task(Of DORMELIO.MseService.LiveUpdatemseArma3MacroResponse) Implements DORMELIO.MseService.WebServiceSoap.LiveUpdatemseArma3MacroAsync
            ' Forwards the prebuilt LiveUpdate request to the channel's asynchronous operation.
            ' Errors surface through the returned Task.
            Return MyBase.Channel.LiveUpdatemseArma3MacroAsync(request)
        End Function
        
        ''' <summary>
        ''' Returns the response message, not the DTO. The updated macro is at
        ''' Body.LiveUpdatemseArma3MacroResult once the Task completes.
        ''' </summary>
        Public Function LiveUpdatemseArma3MacroAsync(ByVal clientUserDto As DORMELIO.MseService.mseUserDto, ByVal clientArma3Macro As DORMELIO.MseService.mseArma3MacroDto) As System.Threading.Tasks.Task(Of DORMELIO.MseService.LiveUpdatemseArma3MacroResponse)
            Dim inValue As DORMELIO.MseService.LiveUpdatemseArma3MacroRequest = New DORMELIO.MseService.LiveUpdatemseArma3MacroRequest()
            inValue.Body = New DORMELIO.MseService.LiveUpdatemseArma3MacroRequestBody()
            inValue.Body.clientUserDto = clientUserDto
            inValue.Body.clientArma3Macro = clientArma3Macro
            Return CType(Me,DORMELIO.MseService.WebServiceSoap).LiveUpdatemseArma3MacroAsync(inValue)
        End Function
        
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Function UpdatemseArma3Profile(ByVal request As DORMELIO.MseService.UpdatemseArma3ProfileRequest) As DORMELIO.MseService.UpdatemseArma3ProfileResponse Implements DORMELIO.MseService.WebServiceSoap.UpdatemseArma3Profile
            ' Request-message pass-through for saving a profile. The payload type,
            ' mseArma3ProfileDto, is fixed by the UpdatemseArma3ProfileRequestBody it travels in.
            Return MyBase.Channel.UpdatemseArma3Profile(request)
        End Function
        
        ''' <summary>
        ''' Sends the user together with one profile record and returns the service's Boolean
        ''' answer. There is no LiveUpdate counterpart for profiles among these members, so this
        ''' Boolean is the only result a caller gets for a profile.
        ''' </summary>
        Public Function UpdatemseArma3Profile(ByVal clientUserDto As DORMELIO.MseService.mseUserDto, ByVal clientArma3Profile As DORMELIO.MseService.mseArma3ProfileDto) As Boolean
            Dim inValue As DORMELIO.MseService.UpdatemseArma3ProfileRequest = New DORMELIO.MseService.UpdatemseArma3ProfileRequest()
            inValue.Body = New DORMELIO.MseService.UpdatemseArma3ProfileRequestBody()
            inValue.Body.clientUserDto = clientUserDto
            ' The field is clientArma3Profile, not clientArma3Macro. Each request body has its own
            ' field name matching its payload type.
            inValue.Body.clientArma3Profile = clientArma3Profile
            ' The result name UpdatemseArma3ProfileResult follows the operation name. Each
            ' response type exposes only its own result field.
            Dim retVal As DORMELIO.MseService.UpdatemseArma3ProfileResponse = CType(Me,DORMELIO.MseService.WebServiceSoap).UpdatemseArma3Profile(inValue)
            Return retVal.Body.UpdatemseArma3ProfileResult
        End Function
        
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Function UpdatemseArma3ProfileAsync(ByVal request As DORMELIO.MseService.UpdatemseArma3ProfileRequest) As System.Threading.Tasks.Task(Of DORMELIO.MseService.UpdatemseArma3ProfileResponse) Implements DORMELIO.MseService.WebServiceSoap.UpdatemseArma3ProfileAsync
            ' Asynchronous pass-through for the profile save. The Task completes when the channel
            ' receives the response or fails.
            Return MyBase.Channel.UpdatemseArma3ProfileAsync(request)
        End Function
        
        ''' <summary>
        ''' The Task's result is the response message. The Boolean is read from its
        ''' Body.UpdatemseArma3ProfileResult after completion.
        ''' </summary>
        Public Function UpdatemseArma3ProfileAsync(ByVal clientUserDto As DORMELIO.MseService.mseUserDto, ByVal clientArma3Profile As DORMELIO.MseService.mseArma3ProfileDto) As System.Threading.Tasks.Task(Of DORMELIO.MseService.UpdatemseArma3ProfileResponse)
            Dim inValue As DORMELIO.MseService.UpdatemseArma3ProfileRequest = New DORMELIO.MseService.UpdatemseArma3ProfileRequest()
            inValue.Body = New DORMELIO.MseService.UpdatemseArma3ProfileRequestBody()
            inValue.Body.clientUserDto = clientUserDto
            inValue.Body.clientArma3Profile = clientArma3Profile
            Return CType(Me,DORMELIO.MseService.WebServiceSoap).UpdatemseArma3ProfileAsync(inValue)
        End Function
        
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Function UpdatemseArma3UserOption(ByVal request As DORMELIO.MseService.UpdatemseArma3UserOptionRequest) As DORMELIO.MseService.UpdatemseArma3UserOptionResponse Implements DORMELIO.MseService.WebServiceSoap.UpdatemseArma3UserOption
            ' Pass-through for the option-saving request. It runs on the same shared channel as
            ' the macro and profile calls, so it is affected by any fault left there by an earlier
            ' call.
            Return MyBase.Channel.UpdatemseArma3UserOption(request)
        End Function
        
        ''' <summary>
        ''' Saves one mseArma3UserOptionDto for the given user and returns the Boolean outcome. The
        ''' shape is the same as the macro and profile saves, with only the payload type changed.
        ''' </summary>
        Public Function UpdatemseArma3UserOption(ByVal clientUserDto As DORMELIO.MseService.mseUserDto, ByVal clientArma3UserOption As DORMELIO.MseService.mseArma3UserOptionDto) As Boolean
            Dim inValue As DORMELIO.MseService.UpdatemseArma3UserOptionRequest = New DORMELIO.MseService.UpdatemseArma3UserOptionRequest()
            inValue.Body = New DORMELIO.MseService.UpdatemseArma3UserOptionRequestBody()
            inValue.Body.clientUserDto = clientUserDto
            inValue.Body.clientArma3UserOption = clientArma3UserOption
            Dim retVal As DORMELIO.MseService.UpdatemseArma3UserOptionResponse = CType(Me,DORMELIO.MseService.WebServiceSoap).UpdatemseArma3UserOption(inValue)
            ' If the call throws, this line is never reached and no Boolean is produced. A caller
            ' has to handle exceptions separately from a False result.
            Return retVal.Body.UpdatemseArma3UserOptionResult
        End Function
        
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Function UpdatemseArma3UserOptionAsync(ByVal request As DORMELIO.MseService.UpdatemseArma3UserOptionRequest) As System.Threading.Tasks.Task(Of DORMELIO.MseService.UpdatemseArma3UserOptionResponse) Implements DORMELIO.MseService.WebServiceSoap.UpdatemseArma3UserOptionAsync
            ' Sends the option request over the channel without blocking the caller.
            Return MyBase.Channel.UpdatemseArma3UserOptionAsync(request)
        End Function
        
        ''' <summary>
        ''' The argument form of the asynchronous option save. It returns the whole response, and
        ''' the caller unwraps Body.UpdatemseArma3UserOptionResult.
        ''' </summary>
        Public Function UpdatemseArma3UserOptionAsync(ByVal clientUserDto As DORMELIO.MseService.mseUserDto, ByVal clientArma3UserOption As DORMELIO.MseService.mseArma3UserOptionDto) As System.Threading.Tasks.Task(Of DORMELIO.MseService.UpdatemseArma3UserOptionResponse)
            Dim inValue As DORMELIO.MseService.UpdatemseArma3UserOptionRequest = New DORMELIO.MseService.UpdatemseArma3UserOptionRequest()
            inValue.Body = New DORMELIO.MseService.UpdatemseArma3UserOptionRequestBody()
            inValue.Body.clientUserDto = clientUserDto
            inValue.Body.clientArma3UserOption = clientArma3UserOption
            Return CType(Me,DORMELIO.MseService.WebServiceSoap).UpdatemseArma3UserOptionAsync(inValue)
        End Function
        
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Function LiveUpdatemseArma3UserOption(ByVal request As DORMELIO.MseService.LiveUpdatemseArma3UserOptionRequest) As DORMELIO.MseService.LiveUpdatemseArma3UserOptionResponse Implements DORMELIO.MseService.WebServiceSoap.LiveUpdatemseArma3UserOption
            ' Pass-through for the LiveUpdate variant of the option save. It uses its own request
            ' and response types even though the arguments match the Update variant.
            Return MyBase.Channel.LiveUpdatemseArma3UserOption(request)
        End Function
        
        ''' <summary>
        ''' Returns an mseArma3UserOptionDto read from the response instead of a Boolean. The caller
        ''' gets the option record back in place of a success flag.
        ''' </summary>
        Public Function LiveUpdatemseArma3UserOption(ByVal clientUserDto As DORMELIO.MseService.mseUserDto, ByVal clientArma3UserOption As DORMELIO.MseService.mseArma3UserOptionDto) As DORMELIO.MseService.mseArma3UserOptionDto
            Dim inValue As DORMELIO.MseService.LiveUpdatemseArma3UserOptionRequest = New DORMELIO.MseService.LiveUpdatemseArma3UserOptionRequest()
            inValue.Body = New DORMELIO.MseService.LiveUpdatemseArma3UserOptionRequestBody()
            inValue.Body.clientUserDto = clientUserDto
            inValue.Body.clientArma3UserOption = clientArma3UserOption
            Dim retVal As DORMELIO.MseService.LiveUpdatemseArma3UserOptionResponse = CType(Me,DORMELIO.MseService.WebServiceSoap).LiveUpdatemseArma3UserOption(inValue)
            ' The returned options are a new deserialized object, and the clientArma3UserOption
            ' argument is not modified.
            Return retVal.Body.LiveUpdatemseArma3UserOptionResult
        End Function
        
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Function LiveUpdatemseArma3UserOptionAsync(ByVal request As DORMELIO.MseService.LiveUpdatemseArma3UserOptionRequest) As System.Threading.Tasks.Task(Of DORMELIO.MseService.LiveUpdatemseArma3UserOptionResponse) Implements DORMELIO.MseService.WebServiceSoap.LiveUpdatemseArma3UserOptionAsync
            ' Asynchronous pass-through for the option LiveUpdate request.
            Return MyBase.Channel.LiveUpdatemseArma3UserOptionAsync(request)
        End Function
        
        ''' <summary>
        ''' The response is left wrapped, so Body.LiveUpdatemseArma3UserOptionResult gives the
        ''' option DTO once the Task completes.
        ''' </summary>
        Public Function LiveUpdatemseArma3UserOptionAsync(ByVal clientUserDto As DORMELIO.MseService.mseUserDto, ByVal clientArma3UserOption As DORMELIO.MseService.mseArma3UserOptionDto) As System.Threading.Tasks.Task(Of DORMELIO.MseService.LiveUpdatemseArma3UserOptionResponse)
            Dim inValue As DORMELIO.MseService.LiveUpdatemseArma3UserOptionRequest = New DORMELIO.MseService.LiveUpdatemseArma3UserOptionRequest()
            inValue.Body = New DORMELIO.MseService.LiveUpdatemseArma3UserOptionRequestBody()
            inValue.Body.clientUserDto = clientUserDto
            inValue.Body.clientArma3UserOption = clientArma3UserOption
            Return CType(Me,DORMELIO.MseService.WebServiceSoap).LiveUpdatemseArma3UserOptionAsync(inValue)
        End Function
        
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Function UpdatemseArma3ReviveMacro(ByVal request As DORMELIO.MseService.UpdatemseArma3ReviveMacroRequest) As DORMELIO.MseService.UpdatemseArma3ReviveMacroResponse Implements DORMELIO.MseService.WebServiceSoap.UpdatemseArma3ReviveMacro
            ' Pass-through for saving a revive macro, which has its own DTO type,
            ' mseArma3ReviveMacroDto, separate from the general macro type.
            Return MyBase.Channel.UpdatemseArma3ReviveMacro(request)
        End Function
        
        ''' <summary>
        ''' Sends the user and one revive macro and returns the Boolean from the response body. An
        ''' mseArma3MacroDto cannot be passed here, because the parameter is typed to the revive
        ''' DTO.
        ''' </summary>
        Public Function UpdatemseArma3ReviveMacro(ByVal clientUserDto As DORMELIO.MseService.mseUserDto, ByVal clientArma3ReviveMacro As DORMELIO.MseService.mseArma3ReviveMacroDto) As Boolean
            Dim inValue As DORMELIO.MseService.UpdatemseArma3ReviveMacroRequest = New DORMELIO.MseService.UpdatemseArma3ReviveMacroRequest()
            inValue.Body = New DORMELIO.MseService.UpdatemseArma3ReviveMacroRequestBody()
            inValue.Body.clientUserDto = clientUserDto
            inValue.Body.clientArma3ReviveMacro = clientArma3ReviveMacro
            Dim retVal As DORMELIO.MseService.UpdatemseArma3ReviveMacroResponse = CType(Me,DORMELIO.MseService.WebServiceSoap).UpdatemseArma3ReviveMacro(inValue)
            ' The value is read from the UpdatemseArma3ReviveMacroResult field of the response
            ' Body.
            Return retVal.Body.UpdatemseArma3ReviveMacroResult
        End Function
        
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Function UpdatemseArma3ReviveMacroAsync(ByVal request As DORMELIO.MseService.UpdatemseArma3ReviveMacroRequest) As System.Threading.Tasks.Task(Of DORMELIO.MseService.UpdatemseArma3ReviveMacroResponse) Implements DORMELIO.MseService.WebServiceSoap.UpdatemseArma3ReviveMacroAsync
            ' Asynchronous form of the revive-macro save, forwarded unchanged.
            Return MyBase.Channel.UpdatemseArma3ReviveMacroAsync(request)
        End Function
        
        ''' <summary>
        ''' The argument overload builds the revive request the same way as the blocking one and
        ''' then returns the pending response Task.
        ''' </summary>
        Public Function UpdatemseArma3ReviveMacroAsync(ByVal clientUserDto As DORMELIO.MseService.mseUserDto, ByVal clientArma3ReviveMacro As DORMELIO.MseService.mseArma3ReviveMacroDto) As System.Threading.Tasks.Task(Of DORMELIO.MseService.UpdatemseArma3ReviveMacroResponse)
            Dim inValue As DORMELIO.MseService.UpdatemseArma3ReviveMacroRequest = New DORMELIO.MseService.UpdatemseArma3ReviveMacroRequest()
            inValue.Body = New DORMELIO.MseService.UpdatemseArma3ReviveMacroRequestBody()
            inValue.Body.clientUserDto = clientUserDto
            inValue.Body.clientArma3ReviveMacro = clientArma3ReviveMacro
            Return CType(Me,DORMELIO.MseService.WebServiceSoap).UpdatemseArma3ReviveMacroAsync(inValue)
        End Function
        
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Function LiveUpdatemseArma3ReviveMacro(ByVal request As DORMELIO.MseService.LiveUpdatemseArma3ReviveMacroRequest) As DORMELIO.MseService.LiveUpdatemseArma3ReviveMacroResponse Implements DORMELIO.MseService.WebServiceSoap.LiveUpdatemseArma3ReviveMacro
            ' Pass-through for the revive-macro LiveUpdate request.
            Return MyBase.Channel.LiveUpdatemseArma3ReviveMacro(request)
        End Function
        
        ''' <summary>
        ''' Returns an mseArma3ReviveMacroDto read from the response rather than a Boolean, matching
        ''' the pattern of the other LiveUpdate operations.
        ''' </summary>
        Public Function LiveUpdatemseArma3ReviveMacro(ByVal clientUserDto As DORMELIO.MseService.mseUserDto, ByVal clientArma3ReviveMacro As DORMELIO.MseService.mseArma3ReviveMacroDto) As DORMELIO.MseService.mseArma3ReviveMacroDto
            Dim inValue As DORMELIO.MseService.LiveUpdatemseArma3ReviveMacroRequest = New DORMELIO.MseService.LiveUpdatemseArma3ReviveMacroRequest()
            inValue.Body = New DORMELIO.MseService.LiveUpdatemseArma3ReviveMacroRequestBody()
            inValue.Body.clientUserDto = clientUserDto
            inValue.Body.clientArma3ReviveMacro = clientArma3ReviveMacro
            Dim retVal As DORMELIO.MseService.LiveUpdatemseArma3ReviveMacroResponse = CType(Me,DORMELIO.MseService.WebServiceSoap).LiveUpdatemseArma3ReviveMacro(inValue)
            Return retVal.Body.LiveUpdatemseArma3ReviveMacroResult
        End Function
        
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Function LiveUpdatemseArma3ReviveMacroAsync(ByVal request As DORMELIO.MseService.LiveUpdatemseArma3ReviveMacroRequest) As System.Threading.Tasks.Task(Of DORMELIO.MseService.LiveUpdatemseArma3ReviveMacroResponse) Implements DORMELIO.MseService.WebServiceSoap.LiveUpdatemseArma3ReviveMacroAsync
            ' Asynchronous LiveUpdate for the revive macro. Exceptions arrive through the Task.
            Return MyBase.Channel.LiveUpdatemseArma3ReviveMacroAsync(request)
        End Function
        
        ''' <summary>
        ''' The caller unwraps Body.LiveUpdatemseArma3ReviveMacroResult from the completed Task's
        ''' response.
        ''' </summary>
        Public Function LiveUpdatemseArma3ReviveMacroAsync(ByVal clientUserDto As DORMELIO.MseService.mseUserDto, ByVal clientArma3ReviveMacro As DORMELIO.MseService.mseArma3ReviveMacroDto) As System.Threading.Tasks.Task(Of DORMELIO.MseService.LiveUpdatemseArma3ReviveMacroResponse)
            Dim inValue As DORMELIO.MseService.LiveUpdatemseArma3ReviveMacroRequest = New DORMELIO.MseService.LiveUpdatemseArma3ReviveMacroRequest()
            inValue.Body = New DORMELIO.MseService.LiveUpdatemseArma3ReviveMacroRequestBody()
            inValue.Body.clientUserDto = clientUserDto
            inValue.Body.clientArma3ReviveMacro = clientArma3ReviveMacro
            Return CType(Me,DORMELIO.MseService.WebServiceSoap).LiveUpdatemseArma3ReviveMacroAsync(inValue)
        End Function
        
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Function UpdatemseArma3AutoSpotMacro(ByVal request As DORMELIO.MseService.UpdatemseArma3AutoSpotMacroRequest) As DORMELIO.MseService.UpdatemseArma3AutoSpotMacroResponse Implements DORMELIO.MseService.WebServiceSoap.UpdatemseArma3AutoSpotMacro
            ' Pass-through for saving an auto-spot macro, carried in
            ' UpdatemseArma3AutoSpotMacroRequest with its own DTO type.
            Return MyBase.Channel.UpdatemseArma3AutoSpotMacro(request)
        End Function
        
        ''' <summary>
        ''' Sends the user and one mseArma3AutoSpotMacroDto and returns the service's Boolean.
        ''' </summary>
        Public Function UpdatemseArma3AutoSpotMacro(ByVal clientUserDto As DORMELIO.MseService.mseUserDto, ByVal clientArma3AutoSpotMacro As DORMELIO.MseService.mseArma3AutoSpotMacroDto) As Boolean
            Dim inValue As DORMELIO.MseService.UpdatemseArma3AutoSpotMacroRequest = New DORMELIO.MseService.UpdatemseArma3AutoSpotMacroRequest()
            inValue.Body = New DORMELIO.MseService.UpdatemseArma3AutoSpotMacroRequestBody()
            inValue.Body.clientUserDto = clientUserDto
            inValue.Body.clientArma3AutoSpotMacro = clientArma3AutoSpotMacro
            Dim retVal As DORMELIO.MseService.UpdatemseArma3AutoSpotMacroResponse = CType(Me,DORMELIO.MseService.WebServiceSoap).UpdatemseArma3AutoSpotMacro(inValue)
            Return retVal.Body.UpdatemseArma3AutoSpotMacroResult
        End Function
        
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Function UpdatemseArma3AutoSpotMacroAsync(ByVal request As DORMELIO.MseService.UpdatemseArma3AutoSpotMacroRequest) As System.Threading.Tasks.Task(Of DORMELIO.MseService.UpdatemseArma3AutoSpotMacroResponse) Implements DORMELIO.MseService.WebServiceSoap.UpdatemseArma3AutoSpotMacroAsync
            ' Asynchronous auto-spot save, returning the channel's Task as is.
            Return MyBase.Channel.UpdatemseArma3AutoSpotMacroAsync(request)
        End Function
        
        ''' <summary>
        ''' The Task resolves to the response message, so the Boolean sits at
        ''' Body.UpdatemseArma3AutoSpotMacroResult.
        ''' </summary>
        Public Function UpdatemseArma3AutoSpotMacroAsync(ByVal clientUserDto As DORMELIO.MseService.mseUserDto, ByVal clientArma3AutoSpotMacro As DORMELIO.MseService.mseArma3AutoSpotMacroDto) As System.Threading.Tasks.Task(Of DORMELIO.MseService.UpdatemseArma3AutoSpotMacroResponse)
            Dim inValue As DORMELIO.MseService.UpdatemseArma3AutoSpotMacroRequest = New DORMELIO.MseService.UpdatemseArma3AutoSpotMacroRequest()
            inValue.Body = New DORMELIO.MseService.UpdatemseArma3AutoSpotMacroRequestBody()
            inValue.Body.clientUserDto = clientUserDto
            inValue.Body.clientArma3AutoSpotMacro = clientArma3AutoSpotMacro
            Return CType(Me,DORMELIO.MseService.WebServiceSoap).UpdatemseArma3AutoSpotMacroAsync(inValue)
        End Function
        
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Function LiveUpdatemseArma3AutoSpotMacro(ByVal request As DORMELIO.MseService.LiveUpdatemseArma3AutoSpotMacroRequest) As DORMELIO.MseService.LiveUpdatemseArma3AutoSpotMacroResponse Implements DORMELIO.MseService.WebServiceSoap.LiveUpdatemseArma3AutoSpotMacro
            ' Pass-through for the auto-spot LiveUpdate request.
            Return MyBase.Channel.LiveUpdatemseArma3AutoSpotMacro(request)
        End Function
        
        ''' <summary>
        ''' Returns the auto-spot macro DTO read from the response in place of a success flag.
        ''' </summary>
        Public Function LiveUpdatemseArma3AutoSpotMacro(ByVal clientUserDto As DORMELIO.MseService.mseUserDto, ByVal clientArma3AutoSpotMacro As DORMELIO.MseService.mseArma3AutoSpotMacroDto) As DORMELIO.MseService.mseArma3AutoSpotMacroDto
            Dim inValue As DORMELIO.MseService.LiveUpdatemseArma3AutoSpotMacroRequest = New DORMELIO.MseService.LiveUpdatemseArma3AutoSpotMacroRequest()
            inValue.Body = New DORMELIO.MseService.LiveUpdatemseArma3AutoSpotMacroRequestBody()
            inValue.Body.clientUserDto = clientUserDto
            inValue.Body.clientArma3AutoSpotMacro = clientArma3AutoSpotMacro
            Dim retVal As DORMELIO.MseService.LiveUpdatemseArma3AutoSpotMacroResponse = CType(Me,DORMELIO.MseService.WebServiceSoap).LiveUpdatemseArma3AutoSpotMacro(inValue)
            Return retVal.Body.LiveUpdatemseArma3AutoSpotMacroResult
        End Function
        
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Function LiveUpdatemseArma3AutoSpotMacroAsync(ByVal request As DORMELIO.MseService.LiveUpdatemseArma3AutoSpotMacroRequest) As System.Threading.Tasks.Task(Of DORMELIO.MseService.LiveUpdatemseArma3AutoSpotMacroResponse) Implements DORMELIO.MseService.WebServiceSoap.LiveUpdatemseArma3AutoSpotMacroAsync
            ' Asynchronous auto-spot LiveUpdate, forwarded to the channel.
            Return MyBase.Channel.LiveUpdatemseArma3AutoSpotMacroAsync(request)
        End Function
        
        ''' <summary>
        ''' The argument form builds the request on the caller's thread and returns the pending Task
        ''' of the wrapped response.
        ''' </summary>
        Public Function LiveUpdatemseArma3AutoSpotMacroAsync(ByVal clientUserDto As DORMELIO.MseService.mseUserDto, ByVal clientArma3AutoSpotMacro As DORMELIO.MseService.mseArma3AutoSpotMacroDto) As System.Threading.Tasks.Task(Of DORMELIO.MseService.LiveUpdatemseArma3AutoSpotMacroResponse)
            Dim inValue As DORMELIO.MseService.LiveUpdatemseArma3AutoSpotMacroRequest = New DORMELIO.MseService.LiveUpdatemseArma3AutoSpotMacroRequest()
            inValue.Body = New DORMELIO.MseService.LiveUpdatemseArma3AutoSpotMacroRequestBody()
            inValue.Body.clientUserDto = clientUserDto
            inValue.Body.clientArma3AutoSpotMacro = clientArma3AutoSpotMacro
            Return CType(Me,DORMELIO.MseService.WebServiceSoap).LiveUpdatemseArma3AutoSpotMacroAsync(inValue)
        End Function
        
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Function UpdatemseArma3TurnMacro(ByVal request As DORMELIO.MseService.UpdatemseArma3TurnMacroRequest) As DORMELIO.MseService.UpdatemseArma3TurnMacroResponse Implements DORMELIO.MseService.WebServiceSoap.UpdatemseArma3TurnMacro
            ' Pass-through for saving a turn macro, the last of the Arma3 payload types handled
            ' here.
            Return MyBase.Channel.UpdatemseArma3TurnMacro(request)
        End Function
        
        ''' <summary>
        ''' Sends the user and one mseArma3TurnMacroDto and returns the Boolean from the response
        ''' body.
        ''' </summary>
        Public Function UpdatemseArma3TurnMacro(ByVal clientUserDto As DORMELIO.MseService.mseUserDto, ByVal clientArma3TurnMacro As DORMELIO.MseService.mseArma3TurnMacroDto) As Boolean
            Dim inValue As DORMELIO.MseService.UpdatemseArma3TurnMacroRequest = New DORMELIO.MseService.UpdatemseArma3TurnMacroRequest()
            inValue.Body = New DORMELIO.MseService.UpdatemseArma3TurnMacroRequestBody()
            inValue.Body.clientUserDto = clientUserDto
            inValue.Body.clientArma3TurnMacro = clientArma3TurnMacro
            Dim retVal As DORMELIO.MseService.UpdatemseArma3TurnMacroResponse = CType(Me,DORMELIO.MseService.WebServiceSoap).UpdatemseArma3TurnMacro(inValue)
            Return retVal.Body.UpdatemseArma3TurnMacroResult
        End Function
        
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Function UpdatemseArma3TurnMacroAsync(ByVal request As DORMELIO.MseService.UpdatemseArma3TurnMacroRequest) As System.Threading.Tasks.Task(Of DORMELIO.MseService.UpdatemseArma3TurnMacroResponse) Implements DORMELIO.MseService.WebServiceSoap.UpdatemseArma3TurnMacroAsync
            ' Asynchronous turn-macro save, forwarded unchanged.
            Return MyBase.Channel.UpdatemseArma3TurnMacroAsync(request)
        End Function
        
        ''' <summary>
        ''' The caller reads Body.UpdatemseArma3TurnMacroResult from the completed response.
        ''' </summary>
        Public Function UpdatemseArma3TurnMacroAsync(ByVal clientUserDto As DORMELIO.MseService.mseUserDto, ByVal clientArma3TurnMacro As DORMELIO.MseService.mseArma3TurnMacroDto) As System.Threading.Tasks.Task(Of DORMELIO.MseService.UpdatemseArma3TurnMacroResponse)
            Dim inValue As DORMELIO.MseService.UpdatemseArma3TurnMacroRequest = New DORMELIO.MseService.UpdatemseArma3TurnMacroRequest()
            inValue.Body = New DORMELIO.MseService.UpdatemseArma3TurnMacroRequestBody()
            inValue.Body.clientUserDto = clientUserDto
            inValue.Body.clientArma3TurnMacro = clientArma3TurnMacro
            Return CType(Me,DORMELIO.MseService.WebServiceSoap).UpdatemseArma3TurnMacroAsync(inValue)
        End Function
        
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Function LiveUpdatemseArma3TurnMacro(ByVal request As DORMELIO.MseService.LiveUpdatemseArma3TurnMacroRequest) As DORMELIO.MseService.LiveUpdatemseArma3TurnMacroResponse Implements DORMELIO.MseService.WebServiceSoap.LiveUpdatemseArma3TurnMacro
            ' Pass-through for the turn-macro LiveUpdate request.
            Return MyBase.Channel.LiveUpdatemseArma3TurnMacro(request)
        End Function
        
        ''' <summary>
        ''' Returns the turn macro DTO read from the response rather than a Boolean.
        ''' </summary>
        Public Function LiveUpdatemseArma3TurnMacro(ByVal clientUserDto As DORMELIO.MseService.mseUserDto, ByVal clientArma3TurnMacro As DORMELIO.MseService.mseArma3TurnMacroDto) As DORMELIO.MseService.mseArma3TurnMacroDto
            Dim inValue As DORMELIO.MseService.LiveUpdatemseArma3TurnMacroRequest = New DORMELIO.MseService.LiveUpdatemseArma3TurnMacroRequest()
            inValue.Body = New DORMELIO.MseService.LiveUpdatemseArma3TurnMacroRequestBody()
            inValue.Body.clientUserDto = clientUserDto
            inValue.Body.clientArma3TurnMacro = clientArma3TurnMacro
            Dim retVal As DORMELIO.MseService.LiveUpdatemseArma3TurnMacroResponse = CType(Me,DORMELIO.MseService.WebServiceSoap).LiveUpdatemseArma3TurnMacro(inValue)
            Return retVal.Body.LiveUpdatemseArma3TurnMacroResult
        End Function
        
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Function LiveUpdatemseArma3TurnMacroAsync(ByVal request As DORMELIO.MseService.LiveUpdatemseArma3TurnMacroRequest) As System.Threading.Tasks.Task(Of DORMELIO.MseService.LiveUpdatemseArma3TurnMacroResponse) Implements DORMELIO.MseService.WebServiceSoap.LiveUpdatemseArma3TurnMacroAsync
            ' Asynchronous turn-macro LiveUpdate on the shared channel.
            Return MyBase.Channel.LiveUpdatemseArma3TurnMacroAsync(request)
        End Function
        
        ''' <summary>
        ''' Returns the Task of the wrapped response, and the DTO is at
        ''' Body.LiveUpdatemseArma3TurnMacroResult.
        ''' </summary>
        Public Function LiveUpdatemseArma3TurnMacroAsync(ByVal clientUserDto As DORMELIO.MseService.mseUserDto, ByVal clientArma3TurnMacro As DORMELIO.MseService.mseArma3TurnMacroDto) As System.Threading.Tasks.Task(Of DORMELIO.MseService.LiveUpdatemseArma3TurnMacroResponse)
            Dim inValue As DORMELIO.MseService.LiveUpdatemseArma3TurnMacroRequest = New DORMELIO.MseService.LiveUpdatemseArma3TurnMacroRequest()
            inValue.Body = New DORMELIO.MseService.LiveUpdatemseArma3TurnMacroRequestBody()
            inValue.Body.clientUserDto = clientUserDto
            inValue.Body.clientArma3TurnMacro = clientArma3TurnMacro
            Return CType(Me,DORMELIO.MseService.WebServiceSoap).LiveUpdatemseArma3TurnMacroAsync(inValue)
        End Function
        
        ''' <summary>
        ''' This member has the prefixed name MseService_WebServiceSoap_getmseR6SMacro, yet
        ''' Implements still binds it to the interface's getmseR6SMacro. That leaves the plain name
        ''' free for the public overload, which reaches this member only through its cast to
        ''' WebServiceSoap.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Function MseService_WebServiceSoap_getmseR6SMacro(ByVal request As DORMELIO.MseService.getmseR6SMacroRequest) As DORMELIO.MseService.getmseR6SMacroResponse Implements DORMELIO.MseService.WebServiceSoap.getmseR6SMacro
            ' The request carries only the user, and the channel returns the matching response
            ' message.
            Return MyBase.Channel.getmseR6SMacro(request)
        End Function
        
        ''' <summary>
        ''' Unlike the Arma3 operations above, the R6S calls send no record, only the user, and
        ''' return data from the service. Here the result is an ArrayOfMseR6SMacroDto taken from the
        ''' response body.
        ''' </summary>
        Public Function getmseR6SMacro(ByVal clientUserDto As DORMELIO.MseService.mseUserDto) As DORMELIO.MseService.ArrayOfMseR6SMacroDto
            Dim inValue As DORMELIO.MseService.getmseR6SMacroRequest = New DORMELIO.MseService.getmseR6SMacroRequest()
            inValue.Body = New DORMELIO.MseService.getmseR6SMacroRequestBody()
            inValue.Body.clientUserDto = clientUserDto
            ' The cast is needed because this class has no member named getmseR6SMacro that takes
            ' a request. Calling through WebServiceSoap dispatches to the prefixed member above.
            Dim retVal As DORMELIO.MseService.getmseR6SMacroResponse = CType(Me,DORMELIO.MseService.WebServiceSoap).getmseR6SMacro(inValue)
            Return retVal.Body.getmseR6SMacroResult
        End Function
        
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Function MseService_WebServiceSoap_getmseR6SMacroAsync(ByVal request As DORMELIO.MseService.getmseR6SMacroRequest) As System.Threading.Tasks.Task(Of DORMELIO.MseService.getmseR6SMacroResponse) Implements DORMELIO.MseService.WebServiceSoap.getmseR6SMacroAsync
            ' Asynchronous pass-through for the R6S macro query, bound to getmseR6SMacroAsync
            ' through Implements despite its prefixed name.
            Return MyBase.Channel.getmseR6SMacroAsync(request)
        End Function
        
        ''' <summary>
        ''' Returns the Task of the response message. The macro array is at
        ''' Body.getmseR6SMacroResult after completion.
        ''' </summary>
        Public Function getmseR6SMacroAsync(ByVal clientUserDto As DORMELIO.MseService.mseUserDto) As System.Threading.Tasks.Task(Of DORMELIO.MseService.getmseR6SMacroResponse)
            Dim inValue As DORMELIO.MseService.getmseR6SMacroRequest = New DORMELIO.MseService.getmseR6SMacroRequest()
            inValue.Body = New DORMELIO.MseService.getmseR6SMacroRequestBody()
            inValue.Body.clientUserDto = clientUserDto
            Return CType(Me,DORMELIO.MseService.WebServiceSoap).getmseR6SMacroAsync(inValue)
        End Function
        
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Function MseService_WebServiceSoap_getmseR6SProfile(ByVal request As DORMELIO.MseService.getmseR6SProfileRequest) As DORMELIO.MseService.getmseR6SProfileResponse Implements DORMELIO.MseService.WebServiceSoap.getmseR6SProfile
            ' Pass-through for the R6S profile query, with the same prefixed-name arrangement as
            ' the macro query.
            Return MyBase.Channel.getmseR6SProfile(request)
        End Function
        
        ''' <summary>
        ''' Sends the user and returns an ArrayOfMseR6SProfileDto, a collection type rather than a
        ''' single profile.
        ''' </summary>
        Public Function getmseR6SProfile(ByVal clientUserDto As DORMELIO.MseService.mseUserDto) As DORMELIO.MseService.ArrayOfMseR6SProfileDto
            Dim inValue As DORMELIO.MseService.getmseR6SProfileRequest = New DORMELIO.MseService.getmseR6SProfileRequest()
            inValue.Body = New DORMELIO.MseService.getmseR6SProfileRequestBody()
            inValue.Body.clientUserDto = clientUserDto
            Dim retVal As DORMELIO.MseService.getmseR6SProfileResponse = CType(Me,DORMELIO.MseService.WebServiceSoap).getmseR6SProfile(inValue)
            Return retVal.Body.getmseR6SProfileResult
        End Function
        
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Function MseService_WebServiceSoap_getmseR6SProfileAsync(ByVal request As DORMELIO.MseService.getmseR6SProfileRequest) As System.Threading.Tasks.Task(Of DORMELIO.MseService.getmseR6SProfileResponse) Implements DORMELIO.MseService.WebServiceSoap.getmseR6SProfileAsync
            ' Asynchronous profile query, forwarded to the channel.
            Return MyBase.Channel.getmseR6SProfileAsync(request)
        End Function
        
        ''' <summary>
        ''' The caller unwraps Body.getmseR6SProfileResult from the completed response.
        ''' </summary>
        Public Function getmseR6SProfileAsync(ByVal clientUserDto As DORMELIO.MseService.mseUserDto) As System.Threading.Tasks.Task(Of DORMELIO.MseService.getmseR6SProfileResponse)
            Dim inValue As DORMELIO.MseService.getmseR6SProfileRequest = New DORMELIO.MseService.getmseR6SProfileRequest()
            inValue.Body = New DORMELIO.MseService.getmseR6SProfileRequestBody()
            inValue.Body.clientUserDto = clientUserDto
            Return CType(Me,DORMELIO.MseService.WebServiceSoap).getmseR6SProfileAsync(inValue)
        End Function
        
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Function MseService_WebServiceSoap_getmseR6SClass(ByVal request As DORMELIO.MseService.getmseR6SClassRequest) As DORMELIO.MseService.getmseR6SClassResponse Implements DORMELIO.MseService.WebServiceSoap.getmseR6SClass
            ' Pass-through for the R6S class query.
            Return MyBase.Channel.getmseR6SClass(request)
        End Function
        
        ''' <summary>
        ''' Returns an ArrayOfMseR6SClassDto for the user. The only input is clientUserDto.
        ''' </summary>
        Public Function getmseR6SClass(ByVal clientUserDto As DORMELIO.MseService.mseUserDto) As DORMELIO.MseService.ArrayOfMseR6SClassDto
            Dim inValue As DORMELIO.MseService.getmseR6SClassRequest = New DORMELIO.MseService.getmseR6SClassRequest()
            inValue.Body = New DORMELIO.MseService.getmseR6SClassRequestBody()
            inValue.Body.clientUserDto = clientUserDto
            Dim retVal As DORMELIO.MseService.getmseR6SClassResponse = CType(Me,DORMELIO.MseService.WebServiceSoap).getmseR6SClass(inValue)
            Return retVal.Body.getmseR6SClassResult
        End Function
        
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Function MseService_WebServiceSoap_getmseR6SClassAsync(ByVal request As DORMELIO.MseService.getmseR6SClassRequest) As System.Threading.Tasks.Task(Of DORMELIO.MseService.getmseR6SClassResponse) Implements DORMELIO.MseService.WebServiceSoap.getmseR6SClassAsync
            ' Asynchronous class query. Failures appear when the Task is awaited.
            Return MyBase.Channel.getmseR6SClassAsync(request)
        End Function
        
        ''' <summary>
        ''' Returns the pending response, and the classes are at Body.getmseR6SClassResult.
        ''' </summary>
        Public Function getmseR6SClassAsync(ByVal clientUserDto As DORMELIO.MseService.mseUserDto) As System.Threading.Tasks.Task(Of DORMELIO.MseService.getmseR6SClassResponse)
            Dim inValue As DORMELIO.MseService.getmseR6SClassRequest = New DORMELIO.MseService.getmseR6SClassRequest()
            inValue.Body = New DORMELIO.MseService.getmseR6SClassRequestBody()
            inValue.Body.clientUserDto = clientUserDto
            Return CType(Me,DORMELIO.MseService.WebServiceSoap).getmseR6SClassAsync(inValue)
        End Function
        
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Function MseService_WebServiceSoap_getmseR6SWeapon(ByVal request As DORMELIO.MseService.getmseR6SWeaponRequest) As DORMELIO.MseService.getmseR6SWeaponResponse Implements DORMELIO.MseService.WebServiceSoap.getmseR6SWeapon
            ' Pass-through for the R6S weapon query.
            Return MyBase.Channel.getmseR6SWeapon(request)
        End Function
        
        ''' <summary>
        ''' Sends the user and returns an ArrayOfMseR6SWeaponDto from the response body.
        ''' </summary>
        Public Function getmseR6SWeapon(ByVal clientUserDto As DORMELIO.MseService.mseUserDto) As DORMELIO.MseService.ArrayOfMseR6SWeaponDto
            Dim inValue As DORMELIO.MseService.getmseR6SWeaponRequest = New DORMELIO.MseService.getmseR6SWeaponRequest()
            inValue.Body = New DORMELIO.MseService.getmseR6SWeaponRequestBody()
            inValue.Body.clientUserDto = clientUserDto
            Dim retVal As DORMELIO.MseService.getmseR6SWeaponResponse = CType(Me,DORMELIO.MseService.WebServiceSoap).getmseR6SWeapon(inValue)
            Return retVal.Body.getmseR6SWeaponResult
        End Function
        
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Function MseService_WebServiceSoap_getmseR6SWeaponAsync(ByVal request As DORMELIO.MseService.getmseR6SWeaponRequest) As System.Threading.Tasks.Task(Of DORMELIO.MseService.getmseR6SWeaponResponse) Implements DORMELIO.MseService.WebServiceSoap.getmseR6SWeaponAsync
            ' Asynchronous weapon query, forwarded unchanged.
            Return MyBase.Channel.getmseR6SWeaponAsync(request)
        End Function
        
        ''' <summary>
        ''' The Task resolves to the response message, and the weapon array is at
        ''' Body.getmseR6SWeaponResult.
        ''' </summary>
        Public Function getmseR6SWeaponAsync(ByVal clientUserDto As DORMELIO.MseService.mseUserDto) As System.Threading.Tasks.Task(Of DORMELIO.MseService.getmseR6SWeaponResponse)
            Dim inValue As DORMELIO.MseService.getmseR6SWeaponRequest = New DORMELIO.MseService.getmseR6SWeaponRequest()
            inValue.Body = New DORMELIO.MseService.getmseR6SWeaponRequestBody()
            inValue.Body.clientUserDto = clientUserDto
            Return CType(Me,DORMELIO.MseService.WebServiceSoap).getmseR6SWeaponAsync(inValue)
        End Function
        
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Function MseService_WebServiceSoap_getmseR6SUserOption(ByVal request As DORMELIO.MseService.getmseR6SUserOptionRequest) As DORMELIO.MseService.getmseR6SUserOptionResponse Implements DORMELIO.MseService.WebServiceSoap.getmseR6SUserOption
            ' Pass-through for the R6S user-option query.
            Return MyBase.Channel.getmseR6SUserOption(request)
        End Function
        
        ''' <summary>
        ''' Unlike the other R6S queries, this returns a single mseR6SUserOptionDto rather than an
        ''' array type.
        ''' </summary>
        Public Function getmseR6SUserOption(ByVal clientUserDto As DORMELIO.MseService.mseUserDto) As DORMELIO.MseService.mseR6SUserOptionDto
            Dim inValue As DORMELIO.MseService.getmseR6SUserOptionRequest = New DORMELIO.MseService.getmseR6SUserOptionRequest()
            inValue.Body = New DORMELIO.MseService.getmseR6SUserOptionRequestBody()
            inValue.Body.clientUserDto = clientUserDto
            Dim retVal As DORMELIO.MseService.getmseR6SUserOptionResponse = CType(Me,DORMELIO.MseService.WebServiceSoap).getmseR6SUserOption(inValue)
            ' The option record is taken directly from the response Body.
            Return retVal.Body.getmseR6SUserOptionResult
        End Function
        
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Function MseService_WebServiceSoap_getmseR6SUserOptionAsync(ByVal request As DORMELIO.MseService.getmseR6SUserOptionRequest) As System.Threading.Tasks.Task(Of DORMELIO.MseService.getmseR6SUserOptionResponse) Implements DORMELIO.MseService.WebServiceSoap.getmseR6SUserOptionAsync
            ' Asynchronous user-option query on the shared channel.
            Return MyBase.Channel.getmseR6SUserOptionAsync(request)
        End Function
        
        ''' <summary>
        ''' Returns the Task of the wrapped response, and the option DTO is at
        ''' Body.getmseR6SUserOptionResult once it completes.
        ''' </summary>
        Public Function getmseR6SUserOptionAsync(ByVal clientUserDto As DORMELIO.MseService.mseUserDto) As System.Threading.Tasks.Task(Of DORMELIO.MseService.getmseR6SUserOptionResponse)
            Dim inValue As DORMELIO.MseService.getmseR6SUserOptionRequest = New DORMELIO.MseService.getmseR6SUserOptionRequest()
            inValue.Body = New DORMELIO.MseService.getmseR6SUserOptionRequestBody()
            inValue.Body.clientUserDto = clientUserDto
            Return CType(Me,DORMELIO.MseService.WebServiceSoap).getmseR6SUserOptionAsync(inValue)
        End Function
        
    End Class
    
End Namespace
