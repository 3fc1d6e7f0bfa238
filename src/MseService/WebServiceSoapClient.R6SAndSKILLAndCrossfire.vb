Namespace MseService
    
    Partial Public Class WebServiceSoapClient
        Inherits System.ServiceModel.ClientBase(Of DORMELIO.MseService.WebServiceSoap)
        Implements DORMELIO.MseService.WebServiceSoap
        
        ''' <summary>
        ''' Proxies a WCF SOAP service so a caller can read one user's stored macro data for the
        ''' SKILL and Crossfire games and send turn-macro changes for R6S, each offered as a
        ''' blocking call and a Task-returning call. Every operation takes the same path: a public
        ''' overload accepts plain DTOs, packs them into a new Request whose Body holds them, then
        ''' casts Me to WebServiceSoap so the call reaches the interface member, which passes the
        ''' message unchanged to MyBase.Channel. Blocking overloads pull the result out of the
        ''' response Body, while Async overloads hand back the Task of the whole response. The only
        ''' state shared between calls is the channel owned by ClientBase, so a call that faults it
        ''' leaves the client unusable until a new one is created. Here the R6S turn macro is sent
        ''' without blocking, and the caller receives the raw response task.
        ''' </summary>
        Public Function UpdatemseR6STurnMacroAsync(ByVal clientUserDto As DORMELIO.MseService.mseUserDto, ByVal clientR6STurnMacro As DORMELIO.MseService.mseR6STurnMacroDto) As System.Threading.Tasks.Task(Of DORMELIO.MseService.UpdatemseR6STurnMacroResponse)
            ' A new request is built on each call, so two Async calls in flight never share one
            ' message object.
            Dim inValue As DORMELIO.MseService.UpdatemseR6STurnMacroRequest = New DORMELIO.MseService.UpdatemseR6STurnMacroRequest()
            ' The parameters travel inside Body and not on the request itself, so the body object
            ' is created before any field is set.
            inValue.Body = New DORMELIO.MseService.UpdatemseR6STurnMacroRequestBody()
            ' No argument is checked here, so a Nothing user DTO is sent as it is and any
            ' rejection happens beyond this method.
            inValue.Body.clientUserDto = clientUserDto
            ' The turn macro goes into the same body as the user, so one message carries both who
            ' is changing the macro and the new settings.
            inValue.Body.clientR6STurnMacro = clientR6STurnMacro
            ' Casting Me to the interface selects the member that takes a request message, not
            ' this DTO overload of the same name, and that member hands the message to the
            ' channel; callers read the outcome from the completed task's Body.
            Return CType(Me,DORMELIO.MseService.WebServiceSoap).UpdatemseR6STurnMacroAsync(inValue)
        End Function
        
        ''' <summary>
        ''' Request-level live update: the caller's message goes to the channel untouched, so the
        ''' caller must build and fill Body. It is public but marked Advanced, which hides it from
        ''' IntelliSense by default while the DTO overload below stays visible.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Function LiveUpdatemseR6STurnMacro(ByVal request As DORMELIO.MseService.LiveUpdatemseR6STurnMacroRequest) As DORMELIO.MseService.LiveUpdatemseR6STurnMacroResponse Implements DORMELIO.MseService.WebServiceSoap.LiveUpdatemseR6STurnMacro
            ' Channel is the WebServiceSoap proxy that ClientBase creates, and this call blocks
            ' until the reply arrives or the binding's timeout runs out; SOAP faults and transport
            ' errors are raised here as exceptions.
            Return MyBase.Channel.LiveUpdatemseR6STurnMacro(request)
        End Function
        
        ''' <summary>
        ''' Blocking form of the live update: it takes the user and the turn macro and returns the
        ''' turn macro DTO carried in the reply, not the response wrapper.
        ''' </summary>
        Public Function LiveUpdatemseR6STurnMacro(ByVal clientUserDto As DORMELIO.MseService.mseUserDto, ByVal clientR6STurnMacro As DORMELIO.MseService.mseR6STurnMacroDto) As DORMELIO.MseService.mseR6STurnMacroDto
            ' The wrapper mirrors the SOAP message shape, which is why the two DTOs cannot be
            ' passed to the channel directly.
            Dim inValue As DORMELIO.MseService.LiveUpdatemseR6STurnMacroRequest = New DORMELIO.MseService.LiveUpdatemseR6STurnMacroRequest()
            inValue.Body = New DORMELIO.MseService.LiveUpdatemseR6STurnMacroRequestBody()
            ' The user DTO and the macro DTO share one body, matching the two parameters the
            ' operation declares.
            inValue.Body.clientUserDto = clientUserDto
            inValue.Body.clientR6STurnMacro = clientR6STurnMacro
            ' Dispatching through the interface reaches the Advanced request-level method above,
            ' so both overloads share one route to the channel and any change made there affects
            ' both.
            Dim retVal As DORMELIO.MseService.LiveUpdatemseR6STurnMacroResponse = CType(Me,DORMELIO.MseService.WebServiceSoap).LiveUpdatemseR6STurnMacro(inValue)
            ' Only the result is passed back; if the reply carried no Body, reading it here throws
            ' NullReferenceException rather than returning Nothing.
            Return retVal.Body.LiveUpdatemseR6STurnMacroResult
        End Function
        
        ''' <summary>
        ''' Task-based request-level update: it forwards the message to the channel's asynchronous
        ''' operation, so the calling thread is not held while the reply is pending.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Function LiveUpdatemseR6STurnMacroAsync(ByVal request As DORMELIO.MseService.LiveUpdatemseR6STurnMacroRequest) As System.Threading.Tasks.Task(Of DORMELIO.MseService.LiveUpdatemseR6STurnMacroResponse) Implements DORMELIO.MseService.WebServiceSoap.LiveUpdatemseR6STurnMacroAsync
            ' The task comes straight from the channel, so it completes, faults or is cancelled
            ' exactly as the WCF call does.
            Return MyBase.Channel.LiveUpdatemseR6STurnMacroAsync(request)
        End Function
        
        ''' <summary>
        ''' Unlike the blocking overload, this returns the response task itself, so callers get the
        ''' turn macro from Body.LiveUpdatemseR6STurnMacroResult after the task completes.
        ''' </summary>
        Public Function LiveUpdatemseR6STurnMacroAsync(ByVal clientUserDto As DORMELIO.MseService.mseUserDto, ByVal clientR6STurnMacro As DORMELIO.MseService.mseR6STurnMacroDto) As System.Threading.Tasks.Task(Of DORMELIO.MseService.LiveUpdatemseR6STurnMacroResponse)
            Dim inValue As DORMELIO.MseService.LiveUpdatemseR6STurnMacroRequest = New DORMELIO.MseService.LiveUpdatemseR6STurnMacroRequest()
            inValue.Body = New DORMELIO.MseService.LiveUpdatemseR6STurnMacroRequestBody()
            ' Body gets the same two fields as in the blocking overload, so a change to the
            ' message shape must be made in both places.
            inValue.Body.clientUserDto = clientUserDto
            inValue.Body.clientR6STurnMacro = clientR6STurnMacro
            ' The cast is needed because the Async name is overloaded; through the interface only
            ' the request-taking form can be chosen.
            Return CType(Me,DORMELIO.MseService.WebServiceSoap).LiveUpdatemseR6STurnMacroAsync(inValue)
        End Function
        
        ''' <summary>
        ''' The interface member is implemented under a different name, so on the client class
        ''' getmseSKILLMacro resolves only to the DTO overload and the request form is reached
        ''' through a WebServiceSoap reference, which is why the overloads cast Me.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Function MseService_WebServiceSoap_getmseSKILLMacro(ByVal request As DORMELIO.MseService.getmseSKILLMacroRequest) As DORMELIO.MseService.getmseSKILLMacroResponse Implements DORMELIO.MseService.WebServiceSoap.getmseSKILLMacro
            ' The message is relayed with no change, so this is the single point where every SKILL
            ' macro read, blocking or routed from the overload, meets the channel.
            Return MyBase.Channel.getmseSKILLMacro(request)
        End Function
        
        ''' <summary>
        ''' Reads the user's SKILL macros as the service's array DTO; only the user DTO is sent, so
        ''' the service chooses which macros come back from that user alone.
        ''' </summary>
        Public Function getmseSKILLMacro(ByVal clientUserDto As DORMELIO.MseService.mseUserDto) As DORMELIO.MseService.ArrayOfMseSKILLMacroDto
            Dim inValue As DORMELIO.MseService.getmseSKILLMacroRequest = New DORMELIO.MseService.getmseSKILLMacroRequest()
            inValue.Body = New DORMELIO.MseService.getmseSKILLMacroRequestBody()
            ' The user DTO is the only input, so every read in this class identifies its target
            ' only by what that DTO holds.
            inValue.Body.clientUserDto = clientUserDto
            ' The call blocks until the service replies; on a Windows Forms UI thread that freezes
            ' the window for the whole round trip, which the Async overload avoids.
            Dim retVal As DORMELIO.MseService.getmseSKILLMacroResponse = CType(Me,DORMELIO.MseService.WebServiceSoap).getmseSKILLMacro(inValue)
            ' The result property name is tied to the operation name, so renaming the operation on
            ' the service side changes which Body member holds the data.
            Return retVal.Body.getmseSKILLMacroResult
        End Function
        
        ''' <summary>
        ''' Async counterpart of the request-level SKILL macro read; like its blocking twin it
        ''' appears on the class only under the prefixed name.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Function MseService_WebServiceSoap_getmseSKILLMacroAsync(ByVal request As DORMELIO.MseService.getmseSKILLMacroRequest) As System.Threading.Tasks.Task(Of DORMELIO.MseService.getmseSKILLMacroResponse) Implements DORMELIO.MseService.WebServiceSoap.getmseSKILLMacroAsync
            Return MyBase.Channel.getmseSKILLMacroAsync(request)
        End Function
        
        ''' <summary>
        ''' Returns the response task rather than the array, so the caller reads
        ''' Body.getmseSKILLMacroResult once the task completes.
        ''' </summary>
        Public Function getmseSKILLMacroAsync(ByVal clientUserDto As DORMELIO.MseService.mseUserDto) As System.Threading.Tasks.Task(Of DORMELIO.MseService.getmseSKILLMacroResponse)
            Dim inValue As DORMELIO.MseService.getmseSKILLMacroRequest = New DORMELIO.MseService.getmseSKILLMacroRequest()
            inValue.Body = New DORMELIO.MseService.getmseSKILLMacroRequestBody()
            inValue.Body.clientUserDto = clientUserDto
            ' Casting picks the request-taking interface member and not this same-named overload,
            ' which would otherwise be chosen again and never reach the channel.
            Return CType(Me,DORMELIO.MseService.WebServiceSoap).getmseSKILLMacroAsync(inValue)
        End Function
        
        ''' <summary>
        ''' Request-level read of SKILL profiles, relayed to the channel as the caller built it.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Function MseService_WebServiceSoap_getmseSKILLProfile(ByVal request As DORMELIO.MseService.getmseSKILLProfileRequest) As DORMELIO.MseService.getmseSKILLProfileResponse Implements DORMELIO.MseService.WebServiceSoap.getmseSKILLProfile
            Return MyBase.Channel.getmseSKILLProfile(request)
        End Function
        
        ''' <summary>
        ''' Blocking read of the user's SKILL profiles as the service's array DTO, taken from the
        ''' reply body.
        ''' </summary>
        Public Function getmseSKILLProfile(ByVal clientUserDto As DORMELIO.MseService.mseUserDto) As DORMELIO.MseService.ArrayOfMseSKILLProfileDto
            Dim inValue As DORMELIO.MseService.getmseSKILLProfileRequest = New DORMELIO.MseService.getmseSKILLProfileRequest()
            inValue.Body = New DORMELIO.MseService.getmseSKILLProfileRequestBody()
            inValue.Body.clientUserDto = clientUserDto
            ' Faults from the service reach the caller here as exceptions, before any result is
            ' read.
            Dim retVal As DORMELIO.MseService.getmseSKILLProfileResponse = CType(Me,DORMELIO.MseService.WebServiceSoap).getmseSKILLProfile(inValue)
            ' The result is handed back as received, with no check for Nothing, so callers must
            ' handle an absent list themselves.
            Return retVal.Body.getmseSKILLProfileResult
        End Function
        
        ''' <summary>
        ''' Task-based request-level profile read, used by the Async overload below through the
        ''' interface cast.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Function MseService_WebServiceSoap_getmseSKILLProfileAsync(ByVal request As DORMELIO.MseService.getmseSKILLProfileRequest) As System.Threading.Tasks.Task(Of DORMELIO.MseService.getmseSKILLProfileResponse) Implements DORMELIO.MseService.WebServiceSoap.getmseSKILLProfileAsync
            Return MyBase.Channel.getmseSKILLProfileAsync(request)
        End Function
        
        ''' <summary>
        ''' The caller gets the full response task and reads Body.getmseSKILLProfileResult after it
        ''' completes.
        ''' </summary>
        Public Function getmseSKILLProfileAsync(ByVal clientUserDto As DORMELIO.MseService.mseUserDto) As System.Threading.Tasks.Task(Of DORMELIO.MseService.getmseSKILLProfileResponse)
            Dim inValue As DORMELIO.MseService.getmseSKILLProfileRequest = New DORMELIO.MseService.getmseSKILLProfileRequest()
            inValue.Body = New DORMELIO.MseService.getmseSKILLProfileRequestBody()
            inValue.Body.clientUserDto = clientUserDto
            Return CType(Me,DORMELIO.MseService.WebServiceSoap).getmseSKILLProfileAsync(inValue)
        End Function
        
        ''' <summary>
        ''' Request-level read of SKILL classes; public under its prefixed name, so it is also
        ''' callable on the class directly with a prepared request.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Function MseService_WebServiceSoap_getmseSKILLClass(ByVal request As DORMELIO.MseService.getmseSKILLClassRequest) As DORMELIO.MseService.getmseSKILLClassResponse Implements DORMELIO.MseService.WebServiceSoap.getmseSKILLClass
            Return MyBase.Channel.getmseSKILLClass(request)
        End Function
        
        ''' <summary>
        ''' Blocking read of the user's SKILL classes; the request carries nothing but the user, so
        ''' filtering, if any, happens on the service.
        ''' </summary>
        Public Function getmseSKILLClass(ByVal clientUserDto As DORMELIO.MseService.mseUserDto) As DORMELIO.MseService.ArrayOfMseSKILLClassDto
            Dim inValue As DORMELIO.MseService.getmseSKILLClassRequest = New DORMELIO.MseService.getmseSKILLClassRequest()
            inValue.Body = New DORMELIO.MseService.getmseSKILLClassRequestBody()
            inValue.Body.clientUserDto = clientUserDto
            ' Goes through the same interface route as every other read, so a custom channel
            ' behaviour applies to it too.
            Dim retVal As DORMELIO.MseService.getmseSKILLClassResponse = CType(Me,DORMELIO.MseService.WebServiceSoap).getmseSKILLClass(inValue)
            Return retVal.Body.getmseSKILLClassResult
        End Function
        
        ''' <summary>
        ''' Task-based request-level class read, passed straight to the channel.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Function MseService_WebServiceSoap_getmseSKILLClassAsync(ByVal request As DORMELIO.MseService.getmseSKILLClassRequest) As System.Threading.Tasks.Task(Of DORMELIO.MseService.getmseSKILLClassResponse) Implements DORMELIO.MseService.WebServiceSoap.getmseSKILLClassAsync
            Return MyBase.Channel.getmseSKILLClassAsync(request)
        End Function
        
        ''' <summary>
        ''' Returns the whole response task; the class list sits in Body.getmseSKILLClassResult.
        ''' </summary>
        Public Function getmseSKILLClassAsync(ByVal clientUserDto As DORMELIO.MseService.mseUserDto) As System.Threading.Tasks.Task(Of DORMELIO.MseService.getmseSKILLClassResponse)
            Dim inValue As DORMELIO.MseService.getmseSKILLClassRequest = New DORMELIO.MseService.getmseSKILLClassRequest()
            inValue.Body = New DORMELIO.MseService.getmseSKILLClassRequestBody()
            inValue.Body.clientUserDto = clientUserDto
            Return CType(Me,DORMELIO.MseService.WebServiceSoap).getmseSKILLClassAsync(inValue)
        End Function
        
        ''' <summary>
        ''' Request-level read of SKILL weapons, forwarded as it is to the channel.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Function MseService_WebServiceSoap_getmseSKILLWeapon(ByVal request As DORMELIO.MseService.getmseSKILLWeaponRequest) As DORMELIO.MseService.getmseSKILLWeaponResponse Implements DORMELIO.MseService.WebServiceSoap.getmseSKILLWeapon
            Return MyBase.Channel.getmseSKILLWeapon(request)
        End Function
        
        ''' <summary>
        ''' Blocking read of the user's SKILL weapons as the service's array DTO.
        ''' </summary>
        Public Function getmseSKILLWeapon(ByVal clientUserDto As DORMELIO.MseService.mseUserDto) As DORMELIO.MseService.ArrayOfMseSKILLWeaponDto
            Dim inValue As DORMELIO.MseService.getmseSKILLWeaponRequest = New DORMELIO.MseService.getmseSKILLWeaponRequest()
            inValue.Body = New DORMELIO.MseService.getmseSKILLWeaponRequestBody()
            inValue.Body.clientUserDto = clientUserDto
            ' The interface cast is what turns this overload into a real network call; without it
            ' the name resolves back to a local overload.
            Dim retVal As DORMELIO.MseService.getmseSKILLWeaponResponse = CType(Me,DORMELIO.MseService.WebServiceSoap).getmseSKILLWeapon(inValue)
            Return retVal.Body.getmseSKILLWeaponResult
        End Function
        
        ''' <summary>
        ''' Task-based request-level weapon read, relayed without change.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Function MseService_WebServiceSoap_getmseSKILLWeaponAsync(ByVal request As DORMELIO.MseService.getmseSKILLWeaponRequest) As System.Threading.Tasks.Task(Of DORMELIO.MseService.getmseSKILLWeaponResponse) Implements DORMELIO.MseService.WebServiceSoap.getmseSKILLWeaponAsync
            Return MyBase.Channel.getmseSKILLWeaponAsync(request)
        End Function
        
        ''' <summary>
        ''' Returns the response task; callers read Body.getmseSKILLWeaponResult when it is done.
        ''' </summary>
        Public Function getmseSKILLWeaponAsync(ByVal clientUserDto As DORMELIO.MseService.mseUserDto) As System.Threading.Tasks.Task(Of DORMELIO.MseService.getmseSKILLWeaponResponse)
            Dim inValue As DORMELIO.MseService.getmseSKILLWeaponRequest = New DORMELIO.MseService.getmseSKILLWeaponRequest()
            inValue.Body = New DORMELIO.MseService.getmseSKILLWeaponRequestBody()
            inValue.Body.clientUserDto = clientUserDto
            Return CType(Me,DORMELIO.MseService.WebServiceSoap).getmseSKILLWeaponAsync(inValue)
        End Function
        
        ''' <summary>
        ''' Request-level read of SKILL user options, relayed unchanged to the channel.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Function MseService_WebServiceSoap_getmseSKILLUserOption(ByVal request As DORMELIO.MseService.getmseSKILLUserOptionRequest) As DORMELIO.MseService.getmseSKILLUserOptionResponse Implements DORMELIO.MseService.WebServiceSoap.getmseSKILLUserOption
            Return MyBase.Channel.getmseSKILLUserOption(request)
        End Function
        
        ''' <summary>
        ''' Unlike the list reads above, this returns a single options DTO, not an array type.
        ''' </summary>
        Public Function getmseSKILLUserOption(ByVal clientUserDto As DORMELIO.MseService.mseUserDto) As DORMELIO.MseService.mseSKILLUserOptionDto
            Dim inValue As DORMELIO.MseService.getmseSKILLUserOptionRequest = New DORMELIO.MseService.getmseSKILLUserOptionRequest()
            inValue.Body = New DORMELIO.MseService.getmseSKILLUserOptionRequestBody()
            inValue.Body.clientUserDto = clientUserDto
            Dim retVal As DORMELIO.MseService.getmseSKILLUserOptionResponse = CType(Me,DORMELIO.MseService.WebServiceSoap).getmseSKILLUserOption(inValue)
            ' The one options object from the reply is returned as it is, with no default filled
            ' in when the service sends none.
            Return retVal.Body.getmseSKILLUserOptionResult
        End Function
        
        ''' <summary>
        ''' Task-based request-level read of the SKILL user options.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Function MseService_WebServiceSoap_getmseSKILLUserOptionAsync(ByVal request As DORMELIO.MseService.getmseSKILLUserOptionRequest) As System.Threading.Tasks.Task(Of DORMELIO.MseService.getmseSKILLUserOptionResponse) Implements DORMELIO.MseService.WebServiceSoap.getmseSKILLUserOptionAsync
            Return MyBase.Channel.getmseSKILLUserOptionAsync(request)
        End Function
        
        ''' <summary>
        ''' Returns the response task; the single options DTO is found in
        ''' Body.getmseSKILLUserOptionResult.
        ''' </summary>
        Public Function getmseSKILLUserOptionAsync(ByVal clientUserDto As DORMELIO.MseService.mseUserDto) As System.Threading.Tasks.Task(Of DORMELIO.MseService.getmseSKILLUserOptionResponse)
            Dim inValue As DORMELIO.MseService.getmseSKILLUserOptionRequest = New DORMELIO.MseService.getmseSKILLUserOptionRequest()
            inValue.Body = New DORMELIO.MseService.getmseSKILLUserOptionRequestBody()
            inValue.Body.clientUserDto = clientUserDto
            Return CType(Me,DORMELIO.MseService.WebServiceSoap).getmseSKILLUserOptionAsync(inValue)
        End Function
        
        ''' <summary>
        ''' Request-level read of the SKILL revive macro, passed through to the channel.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Function MseService_WebServiceSoap_getmseSKILLReviveMacro(ByVal request As DORMELIO.MseService.getmseSKILLReviveMacroRequest) As DORMELIO.MseService.getmseSKILLReviveMacroResponse Implements DORMELIO.MseService.WebServiceSoap.getmseSKILLReviveMacro
            Return MyBase.Channel.getmseSKILLReviveMacro(request)
        End Function
        
        ''' <summary>
        ''' Returns one revive macro DTO for the user, not a list, taken from the reply body.
        ''' </summary>
        Public Function getmseSKILLReviveMacro(ByVal clientUserDto As DORMELIO.MseService.mseUserDto) As DORMELIO.MseService.mseSKILLReviveMacroDto
            Dim inValue As DORMELIO.MseService.getmseSKILLReviveMacroRequest = New DORMELIO.MseService.getmseSKILLReviveMacroRequest()
            inValue.Body = New DORMELIO.MseService.getmseSKILLReviveMacroRequestBody()
            inValue.Body.clientUserDto = clientUserDto
            ' Blocks until the reply arrives, like every synchronous read here.
            Dim retVal As DORMELIO.MseService.getmseSKILLReviveMacroResponse = CType(Me,DORMELIO.MseService.WebServiceSoap).getmseSKILLReviveMacro(inValue)
            Return retVal.Body.getmseSKILLReviveMacroResult
        End Function
        
        ''' <summary>
        ''' Task-based request-level revive macro read.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Function MseService_WebServiceSoap_getmseSKILLReviveMacroAsync(ByVal request As DORMELIO.MseService.getmseSKILLReviveMacroRequest) As System.Threading.Tasks.Task(Of DORMELIO.MseService.getmseSKILLReviveMacroResponse) Implements DORMELIO.MseService.WebServiceSoap.getmseSKILLReviveMacroAsync
            Return MyBase.Channel.getmseSKILLReviveMacroAsync(request)
        End Function
        
        ''' <summary>
        ''' Returns the response task; the revive macro is in Body.getmseSKILLReviveMacroResult
        ''' after completion.
        ''' </summary>
        Public Function getmseSKILLReviveMacroAsync(ByVal clientUserDto As DORMELIO.MseService.mseUserDto) As System.Threading.Tasks.Task(Of DORMELIO.MseService.getmseSKILLReviveMacroResponse)
            Dim inValue As DORMELIO.MseService.getmseSKILLReviveMacroRequest = New DORMELIO.MseService.getmseSKILLReviveMacroRequest()
            inValue.Body = New DORMELIO.MseService.getmseSKILLReviveMacroRequestBody()
            inValue.Body.clientUserDto = clientUserDto
            Return CType(Me,DORMELIO.MseService.WebServiceSoap).getmseSKILLReviveMacroAsync(inValue)
        End Function
        
        ''' <summary>
        ''' Request-level read of Crossfire macros; the Crossfire operations below follow the same
        ''' pattern as the SKILL ones, with their own request and response types.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Function MseService_WebServiceSoap_getmseCrossfireMacro(ByVal request As DORMELIO.MseService.getmseCrossfireMacroRequest) As DORMELIO.MseService.getmseCrossfireMacroResponse Implements DORMELIO.MseService.WebServiceSoap.getmseCrossfireMacro
            Return MyBase.Channel.getmseCrossfireMacro(request)
        End Function
        
        ''' <summary>
        ''' Blocking read of the user's Crossfire macros as the service's array DTO.
        ''' </summary>
        Public Function getmseCrossfireMacro(ByVal clientUserDto As DORMELIO.MseService.mseUserDto) As DORMELIO.MseService.ArrayOfMseCrossfireMacroDto
            Dim inValue As DORMELIO.MseService.getmseCrossfireMacroRequest = New DORMELIO.MseService.getmseCrossfireMacroRequest()
            inValue.Body = New DORMELIO.MseService.getmseCrossfireMacroRequestBody()
            ' Each game has its own request type, so a SKILL request body cannot be reused for a
            ' Crossfire call even though both hold only the user DTO.
            inValue.Body.clientUserDto = clientUserDto
            Dim retVal As DORMELIO.MseService.getmseCrossfireMacroResponse = CType(Me,DORMELIO.MseService.WebServiceSoap).getmseCrossfireMacro(inValue)
            ' The result is returned as received from the Crossfire macro reply body.
            Return retVal.Body.getmseCrossfireMacroResult
        End Function
        
        ''' <summary>
        ''' Task-based request-level Crossfire macro read.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Function MseService_WebServiceSoap_getmseCrossfireMacroAsync(ByVal request As DORMELIO.MseService.getmseCrossfireMacroRequest) As System.Threading.Tasks.Task(Of DORMELIO.MseService.getmseCrossfireMacroResponse) Implements DORMELIO.MseService.WebServiceSoap.getmseCrossfireMacroAsync
            Return MyBase.Channel.getmseCrossfireMacroAsync(request)
        End Function
        
        ''' <summary>
        ''' Returns the response task; the macro array is in Body.getmseCrossfireMacroResult.
        ''' </summary>
        Public Function getmseCrossfireMacroAsync(ByVal clientUserDto As DORMELIO.MseService.mseUserDto) As System.Threading.Tasks.Task(Of DORMELIO.MseService.getmseCrossfireMacroResponse)
            Dim inValue As DORMELIO.MseService.getmseCrossfireMacroRequest = New DORMELIO.MseService.getmseCrossfireMacroRequest()
            inValue.Body = New DORMELIO.MseService.getmseCrossfireMacroRequestBody()
            inValue.Body.clientUserDto = clientUserDto
            Return CType(Me,DORMELIO.MseService.WebServiceSoap).getmseCrossfireMacroAsync(inValue)
        End Function
        
        ''' <summary>
        ''' Request-level read of Crossfire profiles, forwarded unchanged.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Function MseService_WebServiceSoap_getmseCrossfireProfile(ByVal request As DORMELIO.MseService.getmseCrossfireProfileRequest) As DORMELIO.MseService.getmseCrossfireProfileResponse Implements DORMELIO.MseService.WebServiceSoap.getmseCrossfireProfile
            Return MyBase.Channel.getmseCrossfireProfile(request)
        End Function
        
        ''' <summary>
        ''' Blocking read of the user's Crossfire profiles as the service's array DTO.
        ''' </summary>
        Public Function getmseCrossfireProfile(ByVal clientUserDto As DORMELIO.MseService.mseUserDto) As DORMELIO.MseService.ArrayOfMseCrossfireProfileDto
            Dim inValue As DORMELIO.MseService.getmseCrossfireProfileRequest = New DORMELIO.MseService.getmseCrossfireProfileRequest()
            inValue.Body = New DORMELIO.MseService.getmseCrossfireProfileRequestBody()
            inValue.Body.clientUserDto = clientUserDto
            Dim retVal As DORMELIO.MseService.getmseCrossfireProfileResponse = CType(Me,DORMELIO.MseService.WebServiceSoap).getmseCrossfireProfile(inValue)
            Return retVal.Body.getmseCrossfireProfileResult
        End Function
        
        ''' <summary>
        ''' Task-based request-level Crossfire profile read.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Function MseService_WebServiceSoap_getmseCrossfireProfileAsync(ByVal request As DORMELIO.MseService.getmseCrossfireProfileRequest) As System.Threading.Tasks.Task(Of DORMELIO.MseService.getmseCrossfireProfileResponse) Implements DORMELIO.MseService.WebServiceSoap.getmseCrossfireProfileAsync
            Return MyBase.Channel.getmseCrossfireProfileAsync(request)
        End Function
        
        ''' <summary>
        ''' Returns the response task; callers read Body.getmseCrossfireProfileResult.
        ''' </summary>
        Public Function getmseCrossfireProfileAsync(ByVal clientUserDto As DORMELIO.MseService.mseUserDto) As System.Threading.Tasks.Task(Of DORMELIO.MseService.getmseCrossfireProfileResponse)
            Dim inValue As DORMELIO.MseService.getmseCrossfireProfileRequest = New DORMELIO.MseService.getmseCrossfireProfileRequest()
            inValue.Body = New DORMELIO.MseService.getmseCrossfireProfileRequestBody()
            inValue.Body.clientUserDto = clientUserDto
            Return CType(Me,DORMELIO.MseService.WebServiceSoap).getmseCrossfireProfileAsync(inValue)
        End Function
        
        ''' <summary>
        ''' Request-level read of Crossfire classes, passed straight to the channel.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Function MseService_WebServiceSoap_getmseCrossfireClass(ByVal request As DORMELIO.MseService.getmseCrossfireClassRequest) As DORMELIO.MseService.getmseCrossfireClassResponse Implements DORMELIO.MseService.WebServiceSoap.getmseCrossfireClass
            Return MyBase.Channel.getmseCrossfireClass(request)
        End Function
        
        ''' <summary>
        ''' Blocking read of the user's Crossfire classes as the service's array DTO.
        ''' </summary>
        Public Function getmseCrossfireClass(ByVal clientUserDto As DORMELIO.MseService.mseUserDto) As DORMELIO.MseService.ArrayOfMseCrossfireClassDto
            Dim inValue As DORMELIO.MseService.getmseCrossfireClassRequest = New DORMELIO.MseService.getmseCrossfireClassRequest()
            inValue.Body = New DORMELIO.MseService.getmseCrossfireClassRequestBody()
            inValue.Body.clientUserDto = clientUserDto
            Dim retVal As DORMELIO.MseService.getmseCrossfireClassResponse = CType(Me,DORMELIO.MseService.WebServiceSoap).getmseCrossfireClass(inValue)
            Return retVal.Body.getmseCrossfireClassResult
        End Function
        
        ''' <summary>
        ''' Task-based request-level Crossfire class read.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Function MseService_WebServiceSoap_getmseCrossfireClassAsync(ByVal request As DORMELIO.MseService.getmseCrossfireClassRequest) As System.Threading.Tasks.Task(Of DORMELIO.MseService.getmseCrossfireClassResponse) Implements DORMELIO.MseService.WebServiceSoap.getmseCrossfireClassAsync
            Return MyBase.Channel.getmseCrossfireClassAsync(request)
        End Function
        
        ''' <summary>
        ''' Returns the response task; the class list sits in Body.getmseCrossfireClassResult.
        ''' </summary>
        Public Function getmseCrossfireClassAsync(ByVal clientUserDto As DORMELIO.MseService.mseUserDto) As System.Threading.Tasks.Task(Of DORMELIO.MseService.getmseCrossfireClassResponse)
            Dim inValue As DORMELIO.MseService.getmseCrossfireClassRequest = New DORMELIO.MseService.getmseCrossfireClassRequest()
            inValue.Body = New DORMELIO.MseService.getmseCrossfireClassRequestBody()
            inValue.Body.clientUserDto = clientUserDto
            Return CType(Me,DORMELIO.MseService.WebServiceSoap).getmseCrossfireClassAsync(inValue)
        End Function
        
        ''' <summary>
        ''' Request-level read of Crossfire weapons, relayed without change.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Function MseService_WebServiceSoap_getmseCrossfireWeapon(ByVal request As DORMELIO.MseService.getmseCrossfireWeaponRequest) As DORMELIO.MseService.getmseCrossfireWeaponResponse Implements DORMELIO.MseService.WebServiceSoap.getmseCrossfireWeapon
            Return MyBase.Channel.getmseCrossfireWeapon(request)
        End Function
        
        ''' <summary>
        ''' Blocking read of the user's Crossfire weapons as the service's array DTO.
        ''' </summary>
        Public Function getmseCrossfireWeapon(ByVal clientUserDto As DORMELIO.MseService.mseUserDto) As DORMELIO.MseService.ArrayOfMseCrossfireWeaponDto
            Dim inValue As DORMELIO.MseService.getmseCrossfireWeaponRequest = New DORMELIO.MseService.getmseCrossfireWeaponRequest()
            inValue.Body = New DORMELIO.MseService.getmseCrossfireWeaponRequestBody()
            inValue.Body.clientUserDto = clientUserDto
            Dim retVal As DORMELIO.MseService.getmseCrossfireWeaponResponse = CType(Me,DORMELIO.MseService.WebServiceSoap).getmseCrossfireWeapon(inValue)
            Return retVal.Body.getmseCrossfireWeaponResult
        End Function
        
        ''' <summary>
        ''' Task-based request-level Crossfire weapon read.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Function MseService_WebServiceSoap_getmseCrossfireWeaponAsync(ByVal request As DORMELIO.MseService.getmseCrossfireWeaponRequest) As System.Threading.Tasks.Task(Of DORMELIO.MseService.getmseCrossfireWeaponResponse) Implements DORMELIO.MseService.WebServiceSoap.getmseCrossfireWeaponAsync
            Return MyBase.Channel.getmseCrossfireWeaponAsync(request)
        End Function
        
        ''' <summary>
        ''' Returns the response task; callers read Body.getmseCrossfireWeaponResult once it
        ''' completes.
        ''' </summary>
        Public Function getmseCrossfireWeaponAsync(ByVal clientUserDto As DORMELIO.MseService.mseUserDto) As System.Threading.Tasks.Task(Of DORMELIO.MseService.getmseCrossfireWeaponResponse)
            Dim inValue As DORMELIO.MseService.getmseCrossfireWeaponRequest = New DORMELIO.MseService.getmseCrossfireWeaponRequest()
            inValue.Body = New DORMELIO.MseService.getmseCrossfireWeaponRequestBody()
            inValue.Body.clientUserDto = clientUserDto
            Return CType(Me,DORMELIO.MseService.WebServiceSoap).getmseCrossfireWeaponAsync(inValue)
        End Function
        
        ''' <summary>
        ''' Request-level read of Crossfire user options, forwarded to the channel.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Function MseService_WebServiceSoap_getmseCrossfireUserOption(ByVal request As DORMELIO.MseService.getmseCrossfireUserOptionRequest) As DORMELIO.MseService.getmseCrossfireUserOptionResponse Implements DORMELIO.MseService.WebServiceSoap.getmseCrossfireUserOption
            Return MyBase.Channel.getmseCrossfireUserOption(request)
        End Function
        
        ''' <summary>
        ''' Returns a single Crossfire options DTO rather than an array, like its SKILL counterpart.
        ''' </summary>
        Public Function getmseCrossfireUserOption(ByVal clientUserDto As DORMELIO.MseService.mseUserDto) As DORMELIO.MseService.mseCrossfireUserOptionDto
            Dim inValue As DORMELIO.MseService.getmseCrossfireUserOptionRequest = New DORMELIO.MseService.getmseCrossfireUserOptionRequest()
            inValue.Body = New DORMELIO.MseService.getmseCrossfireUserOptionRequestBody()
            inValue.Body.clientUserDto = clientUserDto
            Dim retVal As DORMELIO.MseService.getmseCrossfireUserOptionResponse = CType(Me,DORMELIO.MseService.WebServiceSoap).getmseCrossfireUserOption(inValue)
            Return retVal.Body.getmseCrossfireUserOptionResult
        End Function
        
        ''' <summary>
        ''' Task-based request-level Crossfire options read.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Function MseService_WebServiceSoap_getmseCrossfireUserOptionAsync(ByVal request As DORMELIO.MseService.getmseCrossfireUserOptionRequest) As System.Threading.Tasks.Task(Of DORMELIO.MseService.getmseCrossfireUserOptionResponse) Implements DORMELIO.MseService.WebServiceSoap.getmseCrossfireUserOptionAsync
            Return MyBase.Channel.getmseCrossfireUserOptionAsync(request)
        End Function
        
        ''' <summary>
        ''' Returns the response task; the options DTO is in Body.getmseCrossfireUserOptionResult.
        ''' </summary>
        Public Function getmseCrossfireUserOptionAsync(ByVal clientUserDto As DORMELIO.MseService.mseUserDto) As System.Threading.Tasks.Task(Of DORMELIO.MseService.getmseCrossfireUserOptionResponse)
            Dim inValue As DORMELIO.MseService.getmseCrossfireUserOptionRequest = New DORMELIO.MseService.getmseCrossfireUserOptionRequest()
            inValue.Body = New DORMELIO.MseService.getmseCrossfireUserOptionRequestBody()
            inValue.Body.clientUserDto = clientUserDto
            Return CType(Me,DORMELIO.MseService.WebServiceSoap).getmseCrossfireUserOptionAsync(inValue)
        End Function
        
        ''' <summary>
        ''' Request-level read of the Crossfire revive macro, relayed unchanged.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Function MseService_WebServiceSoap_getmseCrossfireReviveMacro(ByVal request As DORMELIO.MseService.getmseCrossfireReviveMacroRequest) As DORMELIO.MseService.getmseCrossfireReviveMacroResponse Implements DORMELIO.MseService.WebServiceSoap.getmseCrossfireReviveMacro
            Return MyBase.Channel.getmseCrossfireReviveMacro(request)
        End Function
        
        ''' <summary>
        ''' Returns one Crossfire revive macro DTO for the user, taken from the reply body.
        ''' </summary>
        Public Function getmseCrossfireReviveMacro(ByVal clientUserDto As DORMELIO.MseService.mseUserDto) As DORMELIO.MseService.mseCrossfireReviveMacroDto
            Dim inValue As DORMELIO.MseService.getmseCrossfireReviveMacroRequest = New DORMELIO.MseService.getmseCrossfireReviveMacroRequest()
            inValue.Body = New DORMELIO.MseService.getmseCrossfireReviveMacroRequestBody()
            inValue.Body.clientUserDto = clientUserDto
            Dim retVal As DORMELIO.MseService.getmseCrossfireReviveMacroResponse = CType(Me,DORMELIO.MseService.WebServiceSoap).getmseCrossfireReviveMacro(inValue)
            Return retVal.Body.getmseCrossfireReviveMacroResult
        End Function
        
        ''' <summary>
        ''' Task-based request-level Crossfire revive macro read.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Function MseService_WebServiceSoap_getmseCrossfireReviveMacroAsync(ByVal request As DORMELIO.MseService.getmseCrossfireReviveMacroRequest) As System.Threading.Tasks.Task(Of DORMELIO.MseService.getmseCrossfireReviveMacroResponse) Implements DORMELIO.MseService.WebServiceSoap.getmseCrossfireReviveMacroAsync
            Return MyBase.Channel.getmseCrossfireReviveMacroAsync(request)
        End Function
        
        ''' <summary>
        ''' Returns the response task; the revive macro is in Body.getmseCrossfireReviveMacroResult.
        ''' </summary>
        Public Function getmseCrossfireReviveMacroAsync(ByVal clientUserDto As DORMELIO.MseService.mseUserDto) As System.Threading.Tasks.Task(Of DORMELIO.MseService.getmseCrossfireReviveMacroResponse)
            Dim inValue As DORMELIO.MseService.getmseCrossfireReviveMacroRequest = New DORMELIO.MseService.getmseCrossfireReviveMacroRequest()
            inValue.Body = New DORMELIO.MseService.getmseCrossfireReviveMacroRequestBody()
            inValue.Body.clientUserDto = clientUserDto
            Return CType(Me,DORMELIO.MseService.WebServiceSoap).getmseCrossfireReviveMacroAsync(inValue)
        End Function
        
        ''' <summary>
        ''' Request-level read of the Crossfire auto-spot macro, a read with no SKILL counterpart in
        ''' this class.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Function MseService_WebServiceSoap_getmseCrossfireAutoSpotMacro(ByVal request As DORMELIO.MseService.getmseCrossfireAutoSpotMacroRequest) As DORMELIO.MseService.getmseCrossfireAutoSpotMacroResponse Implements DORMELIO.MseService.WebServiceSoap.getmseCrossfireAutoSpotMacro
            Return MyBase.Channel.getmseCrossfireAutoSpotMacro(request)
        End Function
        
        ''' <summary>
        ''' Returns one auto-spot macro DTO for the user from the reply body.
        ''' </summary>
        Public Function getmseCrossfireAutoSpotMacro(ByVal clientUserDto As DORMELIO.MseService.mseUserDto) As DORMELIO.MseService.mseCrossfireAutoSpotMacroDto
            Dim inValue As DORMELIO.MseService.getmseCrossfireAutoSpotMacroRequest = New DORMELIO.MseService.getmseCrossfireAutoSpotMacroRequest()
            inValue.Body = New DORMELIO.MseService.getmseCrossfireAutoSpotMacroRequestBody()
            inValue.Body.clientUserDto = clientUserDto
            Dim retVal As DORMELIO.MseService.getmseCrossfireAutoSpotMacroResponse = CType(Me,DORMELIO.MseService.WebServiceSoap).getmseCrossfireAutoSpotMacro(inValue)
            ' Returned with no check for Nothing, so callers handle a missing macro themselves.
            Return retVal.Body.getmseCrossfireAutoSpotMacroResult
        End Function
        
        ''' <summary>
        ''' Task-based request-level auto-spot macro read.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Function MseService_WebServiceSoap_getmseCrossfireAutoSpotMacroAsync(ByVal request As DORMELIO.MseService.getmseCrossfireAutoSpotMacroRequest) As System.Threading.Tasks.Task(Of DORMELIO.MseService.getmseCrossfireAutoSpotMacroResponse) Implements DORMELIO.MseService.WebServiceSoap.getmseCrossfireAutoSpotMacroAsync
            Return MyBase.Channel.getmseCrossfireAutoSpotMacroAsync(request)
        End Function
        
        ''' <summary>
        ''' Returns the response task; the auto-spot macro is in
        ''' Body.getmseCrossfireAutoSpotMacroResult.
        ''' </summary>
        Public Function getmseCrossfireAutoSpotMacroAsync(ByVal clientUserDto As DORMELIO.MseService.mseUserDto) As System.Threading.Tasks.Task(Of DORMELIO.MseService.getmseCrossfireAutoSpotMacroResponse)
            Dim inValue As DORMELIO.MseService.getmseCrossfireAutoSpotMacroRequest = New DORMELIO.MseService.getmseCrossfireAutoSpotMacroRequest()
            inValue.Body = New DORMELIO.MseService.getmseCrossfireAutoSpotMacroRequestBody()
            inValue.Body.clientUserDto = clientUserDto
            Return CType(Me,DORMELIO.MseService.WebServiceSoap).getmseCrossfireAutoSpotMacroAsync(inValue)
        End Function
        
        ''' <summary>
        ''' Request-level read of the Crossfire turn macro; only R6S turn macros are written by this
        ''' class, and Crossfire's is only read.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Function MseService_WebServiceSoap_getmseCrossfireTurnMacro(ByVal request As DORMELIO.MseService.getmseCrossfireTurnMacroRequest) As DORMELIO.MseService.getmseCrossfireTurnMacroResponse Implements DORMELIO.MseService.WebServiceSoap.getmseCrossfireTurnMacro
            Return MyBase.Channel.getmseCrossfireTurnMacro(request)
        End Function
        
        ''' <summary>
        ''' Blocking read of a single Crossfire turn macro DTO for the user.
        ''' </summary>
        Public Function getmseCrossfireTurnMacro(ByVal clientUserDto As DORMELIO.MseService.mseUserDto) As DORMELIO.MseService.mseCrossfireTurnMacroDto
            Dim inValue As DORMELIO.MseService.getmseCrossfireTurnMacroRequest = New DORMELIO.MseService.getmseCrossfireTurnMacroRequest()
            inValue.Body = New DORMELIO.MseService.getmseCrossfireTurnMacroRequestBody()
            inValue.Body.clientUserDto = clientUserDto
            ' Blocks until the reply arrives, so from the UI thread the form stops responding for
            ' the length of the call.
            Dim retVal As DORMELIO.MseService.getmseCrossfireTurnMacroResponse = CType(Me,DORMELIO.MseService.WebServiceSoap).getmseCrossfireTurnMacro(inValue)
            ' The turn macro from the reply body is returned as it is.
            Return retVal.Body.getmseCrossfireTurnMacroResult
        End Function
        
    End Class
    
End Namespace
