Namespace MseService
Partial Public Class WebServiceSoapClient
    Inherits System.ServiceModel.ClientBase(Of DORMELIO.MseService.WebServiceSoap)
    Implements DORMELIO.MseService.WebServiceSoap
    
    ''' <summary>
    ''' Blocking save of a BF3 turn macro for one user. It packs both arguments into a new request,
    ''' sends it through the WebServiceSoap interface, and hands back only the Boolean from the
    ''' response body, so callers never handle the request or response wrappers. The calling thread
    ''' waits for the whole round trip. On a Windows Forms UI thread, the form stops repainting
    ''' until the reply arrives or the binding's send timeout expires.
    ''' </summary>
    Public Function UpdatemseBF3TurnMacro(ByVal clientUserDto As mseUserDto, ByVal clientBF3TurnMacro As mseBF3TurnMacroDto) As Boolean
        Dim inValue As UpdatemseBF3TurnMacroRequest = New UpdatemseBF3TurnMacroRequest()
        ' The body is created before its two fields are filled. Both arguments are forwarded
        ' exactly as given: a Nothing user or macro is not rejected here, and the service receives
        ' whatever was passed.
        inValue.Body = New UpdatemseBF3TurnMacroRequestBody()
        inValue.Body.clientUserDto = clientUserDto
        inValue.Body.clientBF3TurnMacro = clientBF3TurnMacro
        ' Casting Me to WebServiceSoap sends the call to the interface member that takes the whole
        ' request object, rather than back into this two-argument overload. Nothing here catches
        ' exceptions, so WCF communication errors, timeouts and service faults propagate to the
        ' caller unchanged.
        Dim retVal As UpdatemseBF3TurnMacroResponse = CType(Me,DORMELIO.MseService.WebServiceSoap).UpdatemseBF3TurnMacro(inValue)
        ' Only the Boolean result is passed on. Reading it assumes the response carries a Body; if
        ' Body is Nothing, this access throws a NullReferenceException instead of returning False.
        Return retVal.Body.UpdatemseBF3TurnMacroResult
    End Function
    
    ''' <summary>
    ''' EditorBrowsable Advanced hides this request-object overload from IntelliSense by default,
    ''' which steers callers toward the overload that takes the user and macro directly. It stays
    ''' public, and it is the method that WebServiceSoap.UpdatemseBF3TurnMacroAsync maps to.
    ''' </summary>
    <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
    Public Function UpdatemseBF3TurnMacroAsync(ByVal request As DORMELIO.MseService.UpdatemseBF3TurnMacroRequest) As System.Threading.Tasks.Task(Of DORMELIO.MseService.UpdatemseBF3TurnMacroResponse) Implements DORMELIO.MseService.WebServiceSoap.UpdatemseBF3TurnMacroAsync
        ' Passes the prebuilt request straight to the channel that ClientBase owns. ClientBase
        ' opens that channel on the first call if the client was not opened explicitly. The Task
        ' completes with the full response, or faults with the communication error.
        Return MyBase.Channel.UpdatemseBF3TurnMacroAsync(request)
    End Function
    
    ''' <summary>
    ''' Non-blocking counterpart of the BF3 turn macro save. It builds the same request as the
    ''' blocking overload, but it returns a Task of the whole response. After awaiting, callers must
    ''' read Body.UpdatemseBF3TurnMacroResult themselves to learn the Boolean outcome.
    ''' </summary>
    Public Function UpdatemseBF3TurnMacroAsync(ByVal clientUserDto As mseUserDto, ByVal clientBF3TurnMacro As mseBF3TurnMacroDto) As System.Threading.Tasks.Task(Of UpdatemseBF3TurnMacroResponse)
        Dim inValue As UpdatemseBF3TurnMacroRequest = New UpdatemseBF3TurnMacroRequest()
        inValue.Body = New UpdatemseBF3TurnMacroRequestBody()
        inValue.Body.clientUserDto = clientUserDto
        inValue.Body.clientBF3TurnMacro = clientBF3TurnMacro
        ' The interface cast routes this call into the request-object overload above. That
        ' overload is the only step that touches MyBase.Channel, so every async save of this kind
        ' goes through it.
        Return CType(Me,DORMELIO.MseService.WebServiceSoap).UpdatemseBF3TurnMacroAsync(inValue)
    End Function
    
    ''' <summary>
    ''' Request-object form of the BF3 live update, hidden from IntelliSense like the other
    ''' request-object overloads. The two-argument convenience overload reaches it through the
    ''' interface cast.
    ''' </summary>
    <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
    Public Function LiveUpdatemseBF3TurnMacro(ByVal request As DORMELIO.MseService.LiveUpdatemseBF3TurnMacroRequest) As DORMELIO.MseService.LiveUpdatemseBF3TurnMacroResponse Implements DORMELIO.MseService.WebServiceSoap.LiveUpdatemseBF3TurnMacro
        ' The blocking channel call. The thread stays here until the service replies or WCF raises
        ' a timeout or communication exception.
        Return MyBase.Channel.LiveUpdatemseBF3TurnMacro(request)
    End Function
    
    ''' <summary>
    ''' Live variant of the BF3 turn macro save. UpdatemseBF3TurnMacro yields only a Boolean, but
    ''' this method returns the mseBF3TurnMacroDto found in the response body, so the caller
    ''' receives macro data from the service rather than a success flag. The argument object passed
    ''' in is not modified by this method.
    ''' </summary>
    Public Function LiveUpdatemseBF3TurnMacro(ByVal clientUserDto As mseUserDto, ByVal clientBF3TurnMacro As mseBF3TurnMacroDto) As mseBF3TurnMacroDto
        Dim inValue As LiveUpdatemseBF3TurnMacroRequest = New LiveUpdatemseBF3TurnMacroRequest()
        inValue.Body = New LiveUpdatemseBF3TurnMacroRequestBody()
        inValue.Body.clientUserDto = clientUserDto
        inValue.Body.clientBF3TurnMacro = clientBF3TurnMacro
        ' Goes through the interface so that the request-object overload, and through it the
        ' channel, carries the call; the thread blocks for the whole round trip.
        Dim retVal As LiveUpdatemseBF3TurnMacroResponse = CType(Me,DORMELIO.MseService.WebServiceSoap).LiveUpdatemseBF3TurnMacro(inValue)
        ' The DTO is taken straight from the response body. If the service sends no result
        ' element, this returns Nothing rather than an empty macro, so callers should check before
        ' using it.
        Return retVal.Body.LiveUpdatemseBF3TurnMacroResult
    End Function
    
    ''' <summary>
    ''' Async request-object form of the BF3 live update; it forwards to the channel and does
    ''' nothing else.
    ''' </summary>
    <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
    Public Function LiveUpdatemseBF3TurnMacroAsync(ByVal request As DORMELIO.MseService.LiveUpdatemseBF3TurnMacroRequest) As System.Threading.Tasks.Task(Of DORMELIO.MseService.LiveUpdatemseBF3TurnMacroResponse) Implements DORMELIO.MseService.WebServiceSoap.LiveUpdatemseBF3TurnMacroAsync
        Return MyBase.Channel.LiveUpdatemseBF3TurnMacroAsync(request)
    End Function
    
    ''' <summary>
    ''' Async BF3 live update. The caller awaits a LiveUpdatemseBF3TurnMacroResponse and reads
    ''' Body.LiveUpdatemseBF3TurnMacroResult for the returned macro. When awaited from a Windows
    ''' Forms handler, the code after the await resumes on the UI thread, so controls can be updated
    ''' there.
    ''' </summary>
    Public Function LiveUpdatemseBF3TurnMacroAsync(ByVal clientUserDto As mseUserDto, ByVal clientBF3TurnMacro As mseBF3TurnMacroDto) As System.Threading.Tasks.Task(Of LiveUpdatemseBF3TurnMacroResponse)
        Dim inValue As LiveUpdatemseBF3TurnMacroRequest = New LiveUpdatemseBF3TurnMacroRequest()
        inValue.Body = New LiveUpdatemseBF3TurnMacroRequestBody()
        inValue.Body.clientUserDto = clientUserDto
        inValue.Body.clientBF3TurnMacro = clientBF3TurnMacro
        Return CType(Me,DORMELIO.MseService.WebServiceSoap).LiveUpdatemseBF3TurnMacroAsync(inValue)
    End Function
    
    ''' <summary>
    ''' In the BFH read operations, the interface member is implemented under the prefixed name
    ''' MseService_WebServiceSoap_getmseBFHMacro, so on this class the plain name getmseBFHMacro
    ''' belongs only to the convenience overload. Code holding a WebServiceSoap reference still
    ''' calls this method under the plain interface name.
    ''' </summary>
    <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
    Public Function MseService_WebServiceSoap_getmseBFHMacro(ByVal request As DORMELIO.MseService.getmseBFHMacroRequest) As DORMELIO.MseService.getmseBFHMacroResponse Implements DORMELIO.MseService.WebServiceSoap.getmseBFHMacro
        Return MyBase.Channel.getmseBFHMacro(request)
    End Function
    
    ''' <summary>
    ''' Blocking fetch of the signed-in user's BFH macros. The user DTO is the only input, and the
    ''' ArrayOfMseBFHMacroDto comes straight from the response body. Nothing here turns a missing
    ''' list into an empty one, so callers may receive Nothing.
    ''' </summary>
    Public Function getmseBFHMacro(ByVal clientUserDto As mseUserDto) As ArrayOfMseBFHMacroDto
        Dim inValue As getmseBFHMacroRequest = New getmseBFHMacroRequest()
        inValue.Body = New getmseBFHMacroRequestBody()
        inValue.Body.clientUserDto = clientUserDto
        ' The class offers no getmseBFHMacro that accepts a request object; the cast to
        ' WebServiceSoap is how this overload reaches the prefixed implementation above.
        Dim retVal As getmseBFHMacroResponse = CType(Me,DORMELIO.MseService.WebServiceSoap).getmseBFHMacro(inValue)
        Return retVal.Body.getmseBFHMacroResult
    End Function
    
    <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
    Public Function MseService_WebServiceSoap_getmseBFHMacroAsync(ByVal request As DORMELIO.MseService.getmseBFHMacroRequest) As System.Threading.Tasks.Task(Of DORMELIO.MseService.getmseBFHMacroResponse) Implements DORMELIO.MseService.WebServiceSoap.getmseBFHMacroAsync
        ' Async request-object form, reached by the interface name getmseBFHMacroAsync. It only
        ' forwards to the channel.
        Return MyBase.Channel.getmseBFHMacroAsync(request)
    End Function
    
    ''' <summary>
    ''' Non-blocking macro fetch. The returned Task yields the full response, and the macro array
    ''' sits in Body.getmseBFHMacroResult after the await.
    ''' </summary>
    Public Function getmseBFHMacroAsync(ByVal clientUserDto As mseUserDto) As System.Threading.Tasks.Task(Of getmseBFHMacroResponse)
        Dim inValue As getmseBFHMacroRequest = New getmseBFHMacroRequest()
        inValue.Body = New getmseBFHMacroRequestBody()
        inValue.Body.clientUserDto = clientUserDto
        Return CType(Me,DORMELIO.MseService.WebServiceSoap).getmseBFHMacroAsync(inValue)
    End Function
    
    ''' <summary>
    ''' Prefixed interface implementation for the profile read; it follows the same naming and
    ''' routing pattern as the macro read.
    ''' </summary>
    <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
    Public Function MseService_WebServiceSoap_getmseBFHProfile(ByVal request As DORMELIO.MseService.getmseBFHProfileRequest) As DORMELIO.MseService.getmseBFHProfileResponse Implements DORMELIO.MseService.WebServiceSoap.getmseBFHProfile
        Return MyBase.Channel.getmseBFHProfile(request)
    End Function
    
    ''' <summary>
    ''' Blocking fetch of all BFH profiles for the user. The result is the array exactly as the
    ''' response body holds it, which may be Nothing if the service returns no element.
    ''' </summary>
    Public Function getmseBFHProfile(ByVal clientUserDto As mseUserDto) As ArrayOfMseBFHProfileDto
        Dim inValue As getmseBFHProfileRequest = New getmseBFHProfileRequest()
        inValue.Body = New getmseBFHProfileRequestBody()
        inValue.Body.clientUserDto = clientUserDto
        ' Reaches MseService_WebServiceSoap_getmseBFHProfile through the interface; the class has
        ' no plain-named overload that takes the request.
        Dim retVal As getmseBFHProfileResponse = CType(Me,DORMELIO.MseService.WebServiceSoap).getmseBFHProfile(inValue)
        Return retVal.Body.getmseBFHProfileResult
    End Function
    
    <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
    Public Function MseService_WebServiceSoap_getmseBFHProfileAsync(ByVal request As DORMELIO.MseService.getmseBFHProfileRequest) As System.Threading.Tasks.Task(Of DORMELIO.MseService.getmseBFHProfileResponse) Implements DORMELIO.MseService.WebServiceSoap.getmseBFHProfileAsync
        Return MyBase.Channel.getmseBFHProfileAsync(request)
    End Function
    
    ''' <summary>
    ''' Async profile fetch. Callers unwrap Body.getmseBFHProfileResult from the awaited response.
    ''' </summary>
    Public Function getmseBFHProfileAsync(ByVal clientUserDto As mseUserDto) As System.Threading.Tasks.Task(Of getmseBFHProfileResponse)
        Dim inValue As getmseBFHProfileRequest = New getmseBFHProfileRequest()
        inValue.Body = New getmseBFHProfileRequestBody()
        inValue.Body.clientUserDto = clientUserDto
        Return CType(Me,DORMELIO.MseService.WebServiceSoap).getmseBFHProfileAsync(inValue)
    End Function
    
    ''' <summary>
    ''' Prefixed interface implementation for the class list read; it forwards the request to the
    ''' channel unchanged.
    ''' </summary>
    <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
    Public Function MseService_WebServiceSoap_getmseBFHClass(ByVal request As DORMELIO.MseService.getmseBFHClassRequest) As DORMELIO.MseService.getmseBFHClassResponse Implements DORMELIO.MseService.WebServiceSoap.getmseBFHClass
        Return MyBase.Channel.getmseBFHClass(request)
    End Function
    
    ''' <summary>
    ''' Blocking fetch of the BFH class list, keyed only by the user DTO. It returns the
    ''' ArrayOfMseBFHClassDto from the response body.
    ''' </summary>
    Public Function getmseBFHClass(ByVal clientUserDto As mseUserDto) As ArrayOfMseBFHClassDto
        Dim inValue As getmseBFHClassRequest = New getmseBFHClassRequest()
        inValue.Body = New getmseBFHClassRequestBody()
        inValue.Body.clientUserDto = clientUserDto
        Dim retVal As getmseBFHClassResponse = CType(Me,DORMELIO.MseService.WebServiceSoap).getmseBFHClass(inValue)
        Return retVal.Body.getmseBFHClassResult
    End Function
    
    ''' <summary>
    ''' Async request-object form for the class list, exposed under the prefixed name and mapped to
    ''' getmseBFHClassAsync on the interface.
    ''' </summary>
    <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
    Public Function MseService_WebServiceSoap_getmseBFHClassAsync(ByVal request As DORMELIO.MseService.getmseBFHClassRequest) As System.Threading.Tasks.Task(Of DORMELIO.MseService.getmseBFHClassResponse) Implements DORMELIO.MseService.WebServiceSoap.getmseBFHClassAsync
        Return MyBase.Channel.getmseBFHClassAsync(request)
    End Function
    
    ''' <summary>
    ''' Non-blocking class list fetch. It returns the full response Task, and the array is in
    ''' Body.getmseBFHClassResult.
    ''' </summary>
    Public Function getmseBFHClassAsync(ByVal clientUserDto As mseUserDto) As System.Threading.Tasks.Task(Of getmseBFHClassResponse)
        Dim inValue As getmseBFHClassRequest = New getmseBFHClassRequest()
        inValue.Body = New getmseBFHClassRequestBody()
        inValue.Body.clientUserDto = clientUserDto
        Return CType(Me,DORMELIO.MseService.WebServiceSoap).getmseBFHClassAsync(inValue)
    End Function
    
    ''' <summary>
    ''' Prefixed interface implementation for the unfiltered weapon read.
    ''' </summary>
    <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
    Public Function MseService_WebServiceSoap_getmseBFHWeapon(ByVal request As DORMELIO.MseService.getmseBFHWeaponRequest) As DORMELIO.MseService.getmseBFHWeaponResponse Implements DORMELIO.MseService.WebServiceSoap.getmseBFHWeapon
        Return MyBase.Channel.getmseBFHWeapon(request)
    End Function
    
    ''' <summary>
    ''' Blocking fetch of BFH weapons with only the user as input. Compare getmseBFHWeaponxClass,
    ''' which sends a class id and a primary flag as well and returns the same array type.
    ''' </summary>
    Public Function getmseBFHWeapon(ByVal clientUserDto As mseUserDto) As ArrayOfMseBFHWeaponDto
        Dim inValue As getmseBFHWeaponRequest = New getmseBFHWeaponRequest()
        inValue.Body = New getmseBFHWeaponRequestBody()
        inValue.Body.clientUserDto = clientUserDto
        Dim retVal As getmseBFHWeaponResponse = CType(Me,DORMELIO.MseService.WebServiceSoap).getmseBFHWeapon(inValue)
        Return retVal.Body.getmseBFHWeaponResult
    End Function
    
    <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
    Public Function MseService_WebServiceSoap_getmseBFHWeaponAsync(ByVal request As DORMELIO.MseService.getmseBFHWeaponRequest) As System.Threading.Tasks.Task(Of DORMELIO.MseService.getmseBFHWeaponResponse) Implements DORMELIO.MseService.WebServiceSoap.getmseBFHWeaponAsync
        Return MyBase.Channel.getmseBFHWeaponAsync(request)
    End Function
    
    ''' <summary>
    ''' Async form of the unfiltered weapon fetch. The weapon array is read from
    ''' Body.getmseBFHWeaponResult after the await.
    ''' </summary>
    Public Function getmseBFHWeaponAsync(ByVal clientUserDto As mseUserDto) As System.Threading.Tasks.Task(Of getmseBFHWeaponResponse)
        Dim inValue As getmseBFHWeaponRequest = New getmseBFHWeaponRequest()
        inValue.Body = New getmseBFHWeaponRequestBody()
        inValue.Body.clientUserDto = clientUserDto
        Return CType(Me,DORMELIO.MseService.WebServiceSoap).getmseBFHWeaponAsync(inValue)
    End Function
    
    ''' <summary>
    ''' Prefixed interface implementation for the user option read.
    ''' </summary>
    <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
    Public Function MseService_WebServiceSoap_getmseBFHUserOption(ByVal request As DORMELIO.MseService.getmseBFHUserOptionRequest) As DORMELIO.MseService.getmseBFHUserOptionResponse Implements DORMELIO.MseService.WebServiceSoap.getmseBFHUserOption
        Return MyBase.Channel.getmseBFHUserOption(request)
    End Function
    
    ''' <summary>
    ''' Blocking fetch of the user's BFH options. It returns a single mseBFHUserOptionDto rather
    ''' than an array, so there is exactly one options object per call, or Nothing if the body
    ''' carries none.
    ''' </summary>
    Public Function getmseBFHUserOption(ByVal clientUserDto As mseUserDto) As mseBFHUserOptionDto
        Dim inValue As getmseBFHUserOptionRequest = New getmseBFHUserOptionRequest()
        inValue.Body = New getmseBFHUserOptionRequestBody()
        inValue.Body.clientUserDto = clientUserDto
        ' The interface cast reaches the prefixed implementation, which sends the request over the
        ' channel and blocks until the reply arrives.
        Dim retVal As getmseBFHUserOptionResponse = CType(Me,DORMELIO.MseService.WebServiceSoap).getmseBFHUserOption(inValue)
        Return retVal.Body.getmseBFHUserOptionResult
    End Function
    
    <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
    Public Function MseService_WebServiceSoap_getmseBFHUserOptionAsync(ByVal request As DORMELIO.MseService.getmseBFHUserOptionRequest) As System.Threading.Tasks.Task(Of DORMELIO.MseService.getmseBFHUserOptionResponse) Implements DORMELIO.MseService.WebServiceSoap.getmseBFHUserOptionAsync
        Return MyBase.Channel.getmseBFHUserOptionAsync(request)
    End Function
    
    ''' <summary>
    ''' Async options fetch. The DTO is in Body.getmseBFHUserOptionResult of the awaited response.
    ''' </summary>
    Public Function getmseBFHUserOptionAsync(ByVal clientUserDto As mseUserDto) As System.Threading.Tasks.Task(Of getmseBFHUserOptionResponse)
        Dim inValue As getmseBFHUserOptionRequest = New getmseBFHUserOptionRequest()
        inValue.Body = New getmseBFHUserOptionRequestBody()
        inValue.Body.clientUserDto = clientUserDto
        Return CType(Me,DORMELIO.MseService.WebServiceSoap).getmseBFHUserOptionAsync(inValue)
    End Function
    
    ''' <summary>
    ''' Prefixed interface implementation for the revive macro read.
    ''' </summary>
    <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
    Public Function MseService_WebServiceSoap_getmseBFHReviveMacro(ByVal request As DORMELIO.MseService.getmseBFHReviveMacroRequest) As DORMELIO.MseService.getmseBFHReviveMacroResponse Implements DORMELIO.MseService.WebServiceSoap.getmseBFHReviveMacro
        Return MyBase.Channel.getmseBFHReviveMacro(request)
    End Function
    
    ''' <summary>
    ''' Blocking fetch of the user's BFH revive macro, returned as a single DTO taken from the
    ''' response body.
    ''' </summary>
    Public Function getmseBFHReviveMacro(ByVal clientUserDto As mseUserDto) As mseBFHReviveMacroDto
        Dim inValue As getmseBFHReviveMacroRequest = New getmseBFHReviveMacroRequest()
        inValue.Body = New getmseBFHReviveMacroRequestBody()
        inValue.Body.clientUserDto = clientUserDto
        Dim retVal As getmseBFHReviveMacroResponse = CType(Me,DORMELIO.MseService.WebServiceSoap).getmseBFHReviveMacro(inValue)
        Return retVal.Body.getmseBFHReviveMacroResult
    End Function
    
    <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
    Public Function MseService_WebServiceSoap_getmseBFHReviveMacroAsync(ByVal request As DORMELIO.MseService.getmseBFHReviveMacroRequest) As System.Threading.Tasks.Task(Of DORMELIO.MseService.getmseBFHReviveMacroResponse) Implements DORMELIO.MseService.WebServiceSoap.getmseBFHReviveMacroAsync
        Return MyBase.Channel.getmseBFHReviveMacroAsync(request)
    End Function
    
    ''' <summary>
    ''' Async revive macro fetch. Callers read Body.getmseBFHReviveMacroResult after awaiting.
    ''' </summary>
    Public Function getmseBFHReviveMacroAsync(ByVal clientUserDto As mseUserDto) As System.Threading.Tasks.Task(Of getmseBFHReviveMacroResponse)
        Dim inValue As getmseBFHReviveMacroRequest = New getmseBFHReviveMacroRequest()
        inValue.Body = New getmseBFHReviveMacroRequestBody()
        inValue.Body.clientUserDto = clientUserDto
        Return CType(Me,DORMELIO.MseService.WebServiceSoap).getmseBFHReviveMacroAsync(inValue)
    End Function
    
    ''' <summary>
    ''' Prefixed interface implementation for the auto-spot macro read.
    ''' </summary>
    <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
    Public Function MseService_WebServiceSoap_getmseBFHAutoSpotMacro(ByVal request As DORMELIO.MseService.getmseBFHAutoSpotMacroRequest) As DORMELIO.MseService.getmseBFHAutoSpotMacroResponse Implements DORMELIO.MseService.WebServiceSoap.getmseBFHAutoSpotMacro
        Return MyBase.Channel.getmseBFHAutoSpotMacro(request)
    End Function
    
    ''' <summary>
    ''' Blocking fetch of the user's BFH auto-spot macro. Like the other single-macro reads, it
    ''' returns one DTO or Nothing, straight from the response body.
    ''' </summary>
    Public Function getmseBFHAutoSpotMacro(ByVal clientUserDto As mseUserDto) As mseBFHAutoSpotMacroDto
        Dim inValue As getmseBFHAutoSpotMacroRequest = New getmseBFHAutoSpotMacroRequest()
        inValue.Body = New getmseBFHAutoSpotMacroRequestBody()
        inValue.Body.clientUserDto = clientUserDto
        Dim retVal As getmseBFHAutoSpotMacroResponse = CType(Me,DORMELIO.MseService.WebServiceSoap).getmseBFHAutoSpotMacro(inValue)
        Return retVal.Body.getmseBFHAutoSpotMacroResult
    End Function
    
    <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
    Public Function MseService_WebServiceSoap_getmseBFHAutoSpotMacroAsync(ByVal request As DORMELIO.MseService.getmseBFHAutoSpotMacroRequest) As System.Threading.Tasks.Task(Of DORMELIO.MseService.getmseBFHAutoSpotMacroResponse) Implements DORMELIO.MseService.WebServiceSoap.getmseBFHAutoSpotMacroAsync
        Return MyBase.Channel.getmseBFHAutoSpotMacroAsync(request)
    End Function
    
    ''' <summary>
    ''' Async auto-spot macro fetch. It returns the response Task without unwrapping the body.
    ''' </summary>
    Public Function getmseBFHAutoSpotMacroAsync(ByVal clientUserDto As mseUserDto) As System.Threading.Tasks.Task(Of getmseBFHAutoSpotMacroResponse)
        Dim inValue As getmseBFHAutoSpotMacroRequest = New getmseBFHAutoSpotMacroRequest()
        inValue.Body = New getmseBFHAutoSpotMacroRequestBody()
        inValue.Body.clientUserDto = clientUserDto
        Return CType(Me,DORMELIO.MseService.WebServiceSoap).getmseBFHAutoSpotMacroAsync(inValue)
    End Function
    
    ''' <summary>
    ''' Prefixed interface implementation for the BFH turn macro read.
    ''' </summary>
    <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
    Public Function MseService_WebServiceSoap_getmseBFHTurnMacro(ByVal request As DORMELIO.MseService.getmseBFHTurnMacroRequest) As DORMELIO.MseService.getmseBFHTurnMacroResponse Implements DORMELIO.MseService.WebServiceSoap.getmseBFHTurnMacro
        Return MyBase.Channel.getmseBFHTurnMacro(request)
    End Function
    
    ''' <summary>
    ''' Blocking fetch of the BFH turn macro. It returns mseBFHTurnMacroDto, a different type from
    ''' the mseBF3TurnMacroDto used by the BF3 methods above, so the two cannot be swapped.
    ''' </summary>
    Public Function getmseBFHTurnMacro(ByVal clientUserDto As mseUserDto) As mseBFHTurnMacroDto
        Dim inValue As getmseBFHTurnMacroRequest = New getmseBFHTurnMacroRequest()
        inValue.Body = New getmseBFHTurnMacroRequestBody()
        inValue.Body.clientUserDto = clientUserDto
        Dim retVal As getmseBFHTurnMacroResponse = CType(Me,DORMELIO.MseService.WebServiceSoap).getmseBFHTurnMacro(inValue)
        Return retVal.Body.getmseBFHTurnMacroResult
    End Function
    
    <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
    Public Function MseService_WebServiceSoap_getmseBFHTurnMacroAsync(ByVal request As DORMELIO.MseService.getmseBFHTurnMacroRequest) As System.Threading.Tasks.Task(Of DORMELIO.MseService.getmseBFHTurnMacroResponse) Implements DORMELIO.MseService.WebServiceSoap.getmseBFHTurnMacroAsync
        Return MyBase.Channel.getmseBFHTurnMacroAsync(request)
    End Function
    
    ''' <summary>
    ''' Async BFH turn macro fetch. The macro is in Body.getmseBFHTurnMacroResult.
    ''' </summary>
    Public Function getmseBFHTurnMacroAsync(ByVal clientUserDto As mseUserDto) As System.Threading.Tasks.Task(Of getmseBFHTurnMacroResponse)
        Dim inValue As getmseBFHTurnMacroRequest = New getmseBFHTurnMacroRequest()
        inValue.Body = New getmseBFHTurnMacroRequestBody()
        inValue.Body.clientUserDto = clientUserDto
        Return CType(Me,DORMELIO.MseService.WebServiceSoap).getmseBFHTurnMacroAsync(inValue)
    End Function
    
    ''' <summary>
    ''' Prefixed interface implementation for the key binding read.
    ''' </summary>
    <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
    Public Function MseService_WebServiceSoap_getmseBFHKeyBinding(ByVal request As DORMELIO.MseService.getmseBFHKeyBindingRequest) As DORMELIO.MseService.getmseBFHKeyBindingResponse Implements DORMELIO.MseService.WebServiceSoap.getmseBFHKeyBinding
        Return MyBase.Channel.getmseBFHKeyBinding(request)
    End Function
    
    ''' <summary>
    ''' Blocking fetch of the user's BFH key bindings as one mseBFHKeyBindingDto.
    ''' UpdatemseBFHKeyBinding below accepts the same type, so a fetched object can be edited and
    ''' sent back.
    ''' </summary>
    Public Function getmseBFHKeyBinding(ByVal clientUserDto As mseUserDto) As mseBFHKeyBindingDto
        Dim inValue As getmseBFHKeyBindingRequest = New getmseBFHKeyBindingRequest()
        inValue.Body = New getmseBFHKeyBindingRequestBody()
        inValue.Body.clientUserDto = clientUserDto
        Dim retVal As getmseBFHKeyBindingResponse = CType(Me,DORMELIO.MseService.WebServiceSoap).getmseBFHKeyBinding(inValue)
        Return retVal.Body.getmseBFHKeyBindingResult
    End Function
    
    <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
    Public Function MseService_WebServiceSoap_getmseBFHKeyBindingAsync(ByVal request As DORMELIO.MseService.getmseBFHKeyBindingRequest) As System.Threading.Tasks.Task(Of DORMELIO.MseService.getmseBFHKeyBindingResponse) Implements DORMELIO.MseService.WebServiceSoap.getmseBFHKeyBindingAsync
        Return MyBase.Channel.getmseBFHKeyBindingAsync(request)
    End Function
    
    ''' <summary>
    ''' Async key binding fetch. Callers unwrap Body.getmseBFHKeyBindingResult after the await.
    ''' </summary>
    Public Function getmseBFHKeyBindingAsync(ByVal clientUserDto As mseUserDto) As System.Threading.Tasks.Task(Of getmseBFHKeyBindingResponse)
        Dim inValue As getmseBFHKeyBindingRequest = New getmseBFHKeyBindingRequest()
        inValue.Body = New getmseBFHKeyBindingRequestBody()
        inValue.Body.clientUserDto = clientUserDto
        Return CType(Me,DORMELIO.MseService.WebServiceSoap).getmseBFHKeyBindingAsync(inValue)
    End Function
    
    ''' <summary>
    ''' Unlike the other BFH reads, this request-object implementation keeps the plain name
    ''' getmseBFHWeaponxClass. It sits beside the three-argument overload as an ordinary overload,
    ''' and the two are told apart by their parameter lists.
    ''' </summary>
    <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
    Public Function getmseBFHWeaponxClass(ByVal request As DORMELIO.MseService.getmseBFHWeaponxClassRequest) As DORMELIO.MseService.getmseBFHWeaponxClassResponse Implements DORMELIO.MseService.WebServiceSoap.getmseBFHWeaponxClass
        Return MyBase.Channel.getmseBFHWeaponxClass(request)
    End Function
    
    ''' <summary>
    ''' Blocking weapon fetch that sends a class id and a primary flag alongside the user. For
    ''' example, getmseBFHWeaponxClass(user, 2, True) puts 2 into Body._idClass and True into
    ''' Body._isprimary. Which weapons come back for those values is decided by the service; this
    ''' method only returns the array from the response body.
    ''' </summary>
    Public Function getmseBFHWeaponxClass(ByVal clientUserDto As mseUserDto, ByVal _idClass As Integer, ByVal _isprimary As Boolean) As ArrayOfMseBFHWeaponDto
        Dim inValue As getmseBFHWeaponxClassRequest = New getmseBFHWeaponxClassRequest()
        inValue.Body = New getmseBFHWeaponxClassRequestBody()
        inValue.Body.clientUserDto = clientUserDto
        ' Both extra values are copied into the body field for field, with no range check on
        ' _idClass. A zero or negative id is sent as is.
        inValue.Body._idClass = _idClass
        inValue.Body._isprimary = _isprimary
        ' With a request-object argument, the interface call resolves to the overload above, not
        ' back to this three-argument one, so there is no recursion.
        Dim retVal As getmseBFHWeaponxClassResponse = CType(Me,DORMELIO.MseService.WebServiceSoap).getmseBFHWeaponxClass(inValue)
        Return retVal.Body.getmseBFHWeaponxClassResult
    End Function
    
    <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
    Public Function getmseBFHWeaponxClassAsync(ByVal request As DORMELIO.MseService.getmseBFHWeaponxClassRequest) As System.Threading.Tasks.Task(Of DORMELIO.MseService.getmseBFHWeaponxClassResponse) Implements DORMELIO.MseService.WebServiceSoap.getmseBFHWeaponxClassAsync
        Return MyBase.Channel.getmseBFHWeaponxClassAsync(request)
    End Function
    
    ''' <summary>
    ''' Async class-filtered weapon fetch. It builds the same three-field body as the blocking
    ''' version and returns the response Task for the caller to unwrap.
    ''' </summary>
    Public Function getmseBFHWeaponxClassAsync(ByVal clientUserDto As mseUserDto, ByVal _idClass As Integer, ByVal _isprimary As Boolean) As System.Threading.Tasks.Task(Of getmseBFHWeaponxClassResponse)
        Dim inValue As getmseBFHWeaponxClassRequest = New getmseBFHWeaponxClassRequest()
        inValue.Body = New getmseBFHWeaponxClassRequestBody()
        inValue.Body.clientUserDto = clientUserDto
        inValue.Body._idClass = _idClass
        inValue.Body._isprimary = _isprimary
        Return CType(Me,DORMELIO.MseService.WebServiceSoap).getmseBFHWeaponxClassAsync(inValue)
    End Function
    
    ''' <summary>
    ''' Request-object implementation of the key binding save, hidden from IntelliSense; it forwards
    ''' to the channel.
    ''' </summary>
    <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
    Public Function UpdatemseBFHKeyBinding(ByVal request As DORMELIO.MseService.UpdatemseBFHKeyBindingRequest) As DORMELIO.MseService.UpdatemseBFHKeyBindingResponse Implements DORMELIO.MseService.WebServiceSoap.UpdatemseBFHKeyBinding
        Return MyBase.Channel.UpdatemseBFHKeyBinding(request)
    End Function
    
    ''' <summary>
    ''' Blocking save of the user's BFH key bindings. The whole mseBFHKeyBindingDto is sent in one
    ''' request, and only the Boolean result from the response body is returned.
    ''' </summary>
    Public Function UpdatemseBFHKeyBinding(ByVal clientUserDto As mseUserDto, ByVal clientKeyBinding As mseBFHKeyBindingDto) As Boolean
        Dim inValue As UpdatemseBFHKeyBindingRequest = New UpdatemseBFHKeyBindingRequest()
        inValue.Body = New UpdatemseBFHKeyBindingRequestBody()
        inValue.Body.clientUserDto = clientUserDto
        ' The binding object goes into the body exactly as given. Any field left unset on it is
        ' sent in that state, because this method merges nothing with the values stored on the
        ' service.
        inValue.Body.clientKeyBinding = clientKeyBinding
        Dim retVal As UpdatemseBFHKeyBindingResponse = CType(Me,DORMELIO.MseService.WebServiceSoap).UpdatemseBFHKeyBinding(inValue)
        Return retVal.Body.UpdatemseBFHKeyBindingResult
    End Function
    
    <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
    Public Function UpdatemseBFHKeyBindingAsync(ByVal request As DORMELIO.MseService.UpdatemseBFHKeyBindingRequest) As System.Threading.Tasks.Task(Of DORMELIO.MseService.UpdatemseBFHKeyBindingResponse) Implements DORMELIO.MseService.WebServiceSoap.UpdatemseBFHKeyBindingAsync
        Return MyBase.Channel.UpdatemseBFHKeyBindingAsync(request)
    End Function
    
    ''' <summary>
    ''' Async key binding save. The caller awaits the response and reads
    ''' Body.UpdatemseBFHKeyBindingResult for the Boolean outcome.
    ''' </summary>
    Public Function UpdatemseBFHKeyBindingAsync(ByVal clientUserDto As mseUserDto, ByVal clientKeyBinding As mseBFHKeyBindingDto) As System.Threading.Tasks.Task(Of UpdatemseBFHKeyBindingResponse)
        Dim inValue As UpdatemseBFHKeyBindingRequest = New UpdatemseBFHKeyBindingRequest()
        inValue.Body = New UpdatemseBFHKeyBindingRequestBody()
        inValue.Body.clientUserDto = clientUserDto
        inValue.Body.clientKeyBinding = clientKeyBinding
        Return CType(Me,DORMELIO.MseService.WebServiceSoap).UpdatemseBFHKeyBindingAsync(inValue)
    End Function
    
    ''' <summary>
    ''' Request-object implementation of the BFH macro save, reached from both convenience overloads
    ''' through the interface.
    ''' </summary>
    <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
    Public Function UpdatemseBFHMacro(ByVal request As DORMELIO.MseService.UpdatemseBFHMacroRequest) As DORMELIO.MseService.UpdatemseBFHMacroResponse Implements DORMELIO.MseService.WebServiceSoap.UpdatemseBFHMacro
        Return MyBase.Channel.UpdatemseBFHMacro(request)
    End Function
    
    ''' <summary>
    ''' Blocking save of one BFH macro for the user. It returns only the service's Boolean, so
    ''' nothing about the stored macro comes back; use LiveUpdatemseBFHMacro when the stored macro
    ''' is needed.
    ''' </summary>
    Public Function UpdatemseBFHMacro(ByVal clientUserDto As mseUserDto, ByVal clientBFHMacro As mseBFHMacroDto) As Boolean
        Dim inValue As UpdatemseBFHMacroRequest = New UpdatemseBFHMacroRequest()
        inValue.Body = New UpdatemseBFHMacroRequestBody()
        inValue.Body.clientUserDto = clientUserDto
        inValue.Body.clientBFHMacro = clientBFHMacro
        Dim retVal As UpdatemseBFHMacroResponse = CType(Me,DORMELIO.MseService.WebServiceSoap).UpdatemseBFHMacro(inValue)
        Return retVal.Body.UpdatemseBFHMacroResult
    End Function
    
    <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
    Public Function UpdatemseBFHMacroAsync(ByVal request As DORMELIO.MseService.UpdatemseBFHMacroRequest) As System.Threading.Tasks.Task(Of DORMELIO.MseService.UpdatemseBFHMacroResponse) Implements DORMELIO.MseService.WebServiceSoap.UpdatemseBFHMacroAsync
        Return MyBase.Channel.UpdatemseBFHMacroAsync(request)
    End Function
    
    ''' <summary>
    ''' Async BFH macro save. It returns the full response Task, and the Boolean is in
    ''' Body.UpdatemseBFHMacroResult.
    ''' </summary>
    Public Function UpdatemseBFHMacroAsync(ByVal clientUserDto As mseUserDto, ByVal clientBFHMacro As mseBFHMacroDto) As System.Threading.Tasks.Task(Of UpdatemseBFHMacroResponse)
        Dim inValue As UpdatemseBFHMacroRequest = New UpdatemseBFHMacroRequest()
        inValue.Body = New UpdatemseBFHMacroRequestBody()
        inValue.Body.clientUserDto = clientUserDto
        inValue.Body.clientBFHMacro = clientBFHMacro
        Return CType(Me,DORMELIO.MseService.WebServiceSoap).UpdatemseBFHMacroAsync(inValue)
    End Function
    
    ''' <summary>
    ''' Request-object implementation of the BFH live macro update; it forwards to the channel
    ''' unchanged.
    ''' </summary>
    <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
    Public Function LiveUpdatemseBFHMacro(ByVal request As DORMELIO.MseService.LiveUpdatemseBFHMacroRequest) As DORMELIO.MseService.LiveUpdatemseBFHMacroResponse Implements DORMELIO.MseService.WebServiceSoap.LiveUpdatemseBFHMacro
        Return MyBase.Channel.LiveUpdatemseBFHMacro(request)
    End Function
    
    ''' <summary>
    ''' Live variant of the BFH macro save. It returns the mseBFHMacroDto from the response body
    ''' instead of a Boolean, and that result may be Nothing if the service sends no element.
    ''' </summary>
    Public Function LiveUpdatemseBFHMacro(ByVal clientUserDto As mseUserDto, ByVal clientBFHMacro As mseBFHMacroDto) As mseBFHMacroDto
        Dim inValue As LiveUpdatemseBFHMacroRequest = New LiveUpdatemseBFHMacroRequest()
        inValue.Body = New LiveUpdatemseBFHMacroRequestBody()
        inValue.Body.clientUserDto = clientUserDto
        inValue.Body.clientBFHMacro = clientBFHMacro
        ' Blocks for the full round trip through the interface and channel. Errors from the
        ' channel propagate, because nothing here catches them.
        Dim retVal As LiveUpdatemseBFHMacroResponse = CType(Me,DORMELIO.MseService.WebServiceSoap).LiveUpdatemseBFHMacro(inValue)
        Return retVal.Body.LiveUpdatemseBFHMacroResult
    End Function
    
    <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
    Public Function LiveUpdatemseBFHMacroAsync(ByVal request As DORMELIO.MseService.LiveUpdatemseBFHMacroRequest) As System.Threading.Tasks.Task(Of DORMELIO.MseService.LiveUpdatemseBFHMacroResponse) Implements DORMELIO.MseService.WebServiceSoap.LiveUpdatemseBFHMacroAsync
        Return MyBase.Channel.LiveUpdatemseBFHMacroAsync(request)
    End Function
    
    ''' <summary>
    ''' Async BFH live macro update. Callers read Body.LiveUpdatemseBFHMacroResult from the awaited
    ''' response to get the returned macro.
    ''' </summary>
    Public Function LiveUpdatemseBFHMacroAsync(ByVal clientUserDto As mseUserDto, ByVal clientBFHMacro As mseBFHMacroDto) As System.Threading.Tasks.Task(Of LiveUpdatemseBFHMacroResponse)
        Dim inValue As LiveUpdatemseBFHMacroRequest = New LiveUpdatemseBFHMacroRequest()
        inValue.Body = New LiveUpdatemseBFHMacroRequestBody()
        inValue.Body.clientUserDto = clientUserDto
        inValue.Body.clientBFHMacro = clientBFHMacro
        Return CType(Me,DORMELIO.MseService.WebServiceSoap).LiveUpdatemseBFHMacroAsync(inValue)
    End Function
    
    ''' <summary>
    ''' Request-object implementation of the BFH profile save, hidden from IntelliSense.
    ''' </summary>
    <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
    Public Function UpdatemseBFHProfile(ByVal request As DORMELIO.MseService.UpdatemseBFHProfileRequest) As DORMELIO.MseService.UpdatemseBFHProfileResponse Implements DORMELIO.MseService.WebServiceSoap.UpdatemseBFHProfile
        Return MyBase.Channel.UpdatemseBFHProfile(request)
    End Function
    
    ''' <summary>
    ''' Blocking save of one BFH profile. The whole mseBFHProfileDto is sent with the user DTO, and
    ''' only the Boolean from the response body is returned.
    ''' </summary>
    Public Function UpdatemseBFHProfile(ByVal clientUserDto As mseUserDto, ByVal clientBFHProfile As mseBFHProfileDto) As Boolean
        Dim inValue As UpdatemseBFHProfileRequest = New UpdatemseBFHProfileRequest()
        inValue.Body = New UpdatemseBFHProfileRequestBody()
        inValue.Body.clientUserDto = clientUserDto
        inValue.Body.clientBFHProfile = clientBFHProfile
        Dim retVal As UpdatemseBFHProfileResponse = CType(Me,DORMELIO.MseService.WebServiceSoap).UpdatemseBFHProfile(inValue)
        Return retVal.Body.UpdatemseBFHProfileResult
    End Function
    
    <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
    Public Function UpdatemseBFHProfileAsync(ByVal request As DORMELIO.MseService.UpdatemseBFHProfileRequest) As System.Threading.Tasks.Task(Of DORMELIO.MseService.UpdatemseBFHProfileResponse) Implements DORMELIO.MseService.WebServiceSoap.UpdatemseBFHProfileAsync
        Return MyBase.Channel.UpdatemseBFHProfileAsync(request)
    End Function
    
    ''' <summary>
    ''' Async BFH profile save. The Boolean is in Body.UpdatemseBFHProfileResult once the Task
    ''' completes.
    ''' </summary>
    Public Function UpdatemseBFHProfileAsync(ByVal clientUserDto As mseUserDto, ByVal clientBFHProfile As mseBFHProfileDto) As System.Threading.Tasks.Task(Of UpdatemseBFHProfileResponse)
        Dim inValue As UpdatemseBFHProfileRequest = New UpdatemseBFHProfileRequest()
        inValue.Body = New UpdatemseBFHProfileRequestBody()
        inValue.Body.clientUserDto = clientUserDto
        inValue.Body.clientBFHProfile = clientBFHProfile
        Return CType(Me,DORMELIO.MseService.WebServiceSoap).UpdatemseBFHProfileAsync(inValue)
    End Function
    
    ''' <summary>
    ''' Request-object implementation of the BFH user option save. As with the other request-object
    ''' members, it hands the prebuilt request to the channel and returns the whole response, so the
    ''' caller must fill the body and read the result itself.
    ''' </summary>
    <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
    Public Function UpdatemseBFHUserOption(ByVal request As DORMELIO.MseService.UpdatemseBFHUserOptionRequest) As DORMELIO.MseService.UpdatemseBFHUserOptionResponse Implements DORMELIO.MseService.WebServiceSoap.UpdatemseBFHUserOption
        Return MyBase.Channel.UpdatemseBFHUserOption(request)
    End Function
    
End Class
End Namespace
