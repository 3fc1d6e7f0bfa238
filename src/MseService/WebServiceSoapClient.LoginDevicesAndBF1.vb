Namespace MseService
    
    Partial Public Class WebServiceSoapClient
        Inherits System.ServiceModel.ClientBase(Of DORMELIO.MseService.WebServiceSoap)
        Implements DORMELIO.MseService.WebServiceSoap
        
        ''' <summary>
        ''' Wraps each service operation in two layers so that callers pass a user DTO instead of
        ''' building SOAP message objects. A convenience method creates a fresh request, puts the
        ''' DTO (plus a reason string for the lock reset) into its Body, and calls the matching
        ''' interface member through CType(Me, WebServiceSoap). That call lands on a member marked
        ''' Implements, which hands the request to the channel held by ClientBase, so every
        ''' operation on one instance shares that channel. Blocking variants unwrap the typed result
        ''' from the response Body. Task variants return the whole response for the caller to
        ''' unwrap. No call order is enforced, and each method sends whatever DTO it is given.
        ''' </summary>
        Public Function LiveUpdatemseBF3MacroAsync(ByVal clientUserDto As mseUserDto, ByVal clientBF3Macro As mseBF3MacroDto) As System.Threading.Tasks.Task(Of LiveUpdatemseBF3MacroResponse)
            Dim inValue As LiveUpdatemseBF3MacroRequest = New LiveUpdatemseBF3MacroRequest()
            inValue.Body = New LiveUpdatemseBF3MacroRequestBody()
            inValue.Body.clientUserDto = clientUserDto
            inValue.Body.clientBF3Macro = clientBF3Macro
            Return CType(Me,WebServiceSoap).LiveUpdatemseBF3MacroAsync(inValue)
        End Function
        
        ''' <summary>
        ''' This member implements the interface operation explicitly. Its long prefixed name keeps
        ''' it apart from the short overload below, and EditorBrowsable Advanced hides it from
        ''' IntelliSense under default settings. It adds no wrapping of its own, so the request it
        ''' receives must already have its Body filled in.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Function MseService_WebServiceSoap_mse_OpenSession(ByVal request As mse_OpenSessionRequest) As mse_OpenSessionResponse Implements WebServiceSoap.mse_OpenSession
            ' Channel is the contract proxy that ClientBase creates. Nothing in this class catches
            ' a fault or communication error raised here, so it reaches the caller unchanged.
            Return MyBase.Channel.mse_OpenSession(request)
        End Function
        
        ''' <summary>
        ''' Returns the mseUserDto from the server's reply, not the object passed in. Any fields the
        ''' server sets are visible only on the returned object, and the argument is never written
        ''' back to.
        ''' </summary>
        Public Function mse_OpenSession(ByVal clientUserDto As mseUserDto) As mseUserDto
            Dim inValue As mse_OpenSessionRequest = New mse_OpenSessionRequest()
            inValue.Body = New mse_OpenSessionRequestBody()
            inValue.Body.clientUserDto = clientUserDto
            ' The implementing member has a different public name, so casting Me to WebServiceSoap
            ' is the short way to reach it. The call blocks until the channel returns a response
            ' or throws.
            Dim retVal As mse_OpenSessionResponse = CType(Me,WebServiceSoap).mse_OpenSession(inValue)
            ' Reading Body assumes the response carries one. If Body were Nothing, this line would
            ' throw NullReferenceException instead of returning Nothing.
            Return retVal.Body.mse_OpenSessionResult
        End Function
        
        ''' <summary>
        ''' This is the Task-returning counterpart of the member above. It returns the channel's
        ''' task as is, without awaiting it, so nothing in this class observes when it completes or
        ''' whether it fails.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Function MseService_WebServiceSoap_mse_OpenSessionAsync(ByVal request As mse_OpenSessionRequest) As System.Threading.Tasks.Task(Of mse_OpenSessionResponse) Implements WebServiceSoap.mse_OpenSessionAsync
            Return MyBase.Channel.mse_OpenSessionAsync(request)
        End Function
        
        ''' <summary>
        ''' Unlike the blocking overload, this returns the whole mse_OpenSessionResponse task. After
        ''' awaiting it, the caller must read Body.mse_OpenSessionResult to get the server's DTO.
        ''' </summary>
        Public Function mse_OpenSessionAsync(ByVal clientUserDto As mseUserDto) As System.Threading.Tasks.Task(Of mse_OpenSessionResponse)
            Dim inValue As mse_OpenSessionRequest = New mse_OpenSessionRequest()
            inValue.Body = New mse_OpenSessionRequestBody()
            inValue.Body.clientUserDto = clientUserDto
            ' The request object is built in the same way as in the blocking path, so both
            ' variants send identical messages and differ only in how the reply is handed back.
            Return CType(Me,WebServiceSoap).mse_OpenSessionAsync(inValue)
        End Function
        
        ''' <summary>
        ''' This member forwards in the same way as the session member: the request goes in and the
        ''' response comes out, straight through the shared channel.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Function MseService_WebServiceSoap_Login(ByVal request As LoginRequest) As LoginResponse Implements WebServiceSoap.Login
            Return MyBase.Channel.Login(request)
        End Function
        
        ''' <summary>
        ''' Sends the given user DTO for login and returns the DTO found in the reply. As with
        ''' opening a session, the code never writes the result back into the argument.
        ''' </summary>
        Public Function Login(ByVal clientUserDto As mseUserDto) As mseUserDto
            Dim inValue As LoginRequest = New LoginRequest()
            inValue.Body = New LoginRequestBody()
            inValue.Body.clientUserDto = clientUserDto
            ' The interface call dispatches to MseService_WebServiceSoap_Login, which is the only
            ' place the login message actually reaches the channel.
            Dim retVal As LoginResponse = CType(Me,WebServiceSoap).Login(inValue)
            ' Example: Login(user) builds a LoginRequest with Body.clientUserDto = user. The
            ' interface call reaches MseService_WebServiceSoap_Login, Channel.Login returns a
            ' LoginResponse, and this line returns its Body.LoginResult.
            Return retVal.Body.LoginResult
        End Function
        
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Function MseService_WebServiceSoap_LoginAsync(ByVal request As LoginRequest) As System.Threading.Tasks.Task(Of LoginResponse) Implements WebServiceSoap.LoginAsync
            Return MyBase.Channel.LoginAsync(request)
        End Function
        
        ''' <summary>
        ''' The caller gets a Task(Of LoginResponse). Awaiting it and reading Body.LoginResult
        ''' yields the same DTO that the blocking Login returns.
        ''' </summary>
        Public Function LoginAsync(ByVal clientUserDto As mseUserDto) As System.Threading.Tasks.Task(Of LoginResponse)
            Dim inValue As LoginRequest = New LoginRequest()
            inValue.Body = New LoginRequestBody()
            inValue.Body.clientUserDto = clientUserDto
            Return CType(Me,WebServiceSoap).LoginAsync(inValue)
        End Function
        
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Function MseService_WebServiceSoap_Logout(ByVal request As LogoutRequest) As LogoutResponse Implements WebServiceSoap.Logout
            Return MyBase.Channel.Logout(request)
        End Function
        
        ''' <summary>
        ''' Returns nothing to the caller, but it still blocks until the channel call finishes. A
        ''' failed logout therefore surfaces as an exception from this method.
        ''' </summary>
        Public Sub Logout(ByVal clientUserDto As mseUserDto)
            Dim inValue As LogoutRequest = New LogoutRequest()
            inValue.Body = New LogoutRequestBody()
            inValue.Body.clientUserDto = clientUserDto
            Dim retVal As LogoutResponse = CType(Me,WebServiceSoap).Logout(inValue)
        End Sub
        
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Function MseService_WebServiceSoap_LogoutAsync(ByVal request As LogoutRequest) As System.Threading.Tasks.Task(Of LogoutResponse) Implements WebServiceSoap.LogoutAsync
            Return MyBase.Channel.LogoutAsync(request)
        End Function
        
        ''' <summary>
        ''' The task resolves to a LogoutResponse whose contents this class never reads. Awaiting
        ''' the task is the caller's only way to learn whether the logout finished or failed.
        ''' </summary>
        Public Function LogoutAsync(ByVal clientUserDto As mseUserDto) As System.Threading.Tasks.Task(Of LogoutResponse)
            Dim inValue As LogoutRequest = New LogoutRequest()
            inValue.Body = New LogoutRequestBody()
            inValue.Body.clientUserDto = clientUserDto
            Return CType(Me,WebServiceSoap).LogoutAsync(inValue)
        End Function
        
        ''' <summary>
        ''' Unlike the other operations, this implementing member keeps the plain public name, so
        ''' ResetHardwareLocked has two public overloads. Passing a ResetHardwareLockedRequest
        ''' selects this one, and passing a DTO and a string selects the one below.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Function ResetHardwareLocked(ByVal request As ResetHardwareLockedRequest) As ResetHardwareLockedResponse Implements WebServiceSoap.ResetHardwareLocked
            Return MyBase.Channel.ResetHardwareLocked(request)
        End Function
        
        ''' <summary>
        ''' Example: ResetHardwareLocked(user, "reason text") matches this overload by its two
        ''' parameters. It copies both values into a new request body and returns the mseUserDto
        ''' from the server's response body.
        ''' </summary>
        Public Function ResetHardwareLocked(ByVal clientUserDto As mseUserDto, ByVal _userReason As String) As mseUserDto
            Dim inValue As ResetHardwareLockedRequest = New ResetHardwareLockedRequest()
            inValue.Body = New ResetHardwareLockedRequestBody()
            inValue.Body.clientUserDto = clientUserDto
            ' The reason string is copied into the body unchanged. No length, empty or Nothing
            ' check happens on this side before sending.
            inValue.Body._userReason = _userReason
            ' Going through the interface reaches the Request overload above, because that member
            ' implements WebServiceSoap.ResetHardwareLocked.
            Dim retVal As ResetHardwareLockedResponse = CType(Me,WebServiceSoap).ResetHardwareLocked(inValue)
            ' As with login, the result is a fresh DTO from the reply. A caller that keeps using
            ' the old DTO will not see changes the server made during the reset.
            Return retVal.Body.ResetHardwareLockedResult
        End Function
        
        ''' <summary>
        ''' This member is public under its plain name for the same reason as the blocking member,
        ''' which gives ResetHardwareLockedAsync both a Request overload and a DTO-plus-reason
        ''' overload.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Function ResetHardwareLockedAsync(ByVal request As ResetHardwareLockedRequest) As System.Threading.Tasks.Task(Of ResetHardwareLockedResponse) Implements WebServiceSoap.ResetHardwareLockedAsync
            Return MyBase.Channel.ResetHardwareLockedAsync(request)
        End Function
        
        ''' <summary>
        ''' Builds the same request as the blocking overload, reason included, but returns the
        ''' pending response task. Once the task completes, the caller reads
        ''' Body.ResetHardwareLockedResult.
        ''' </summary>
        Public Function ResetHardwareLockedAsync(ByVal clientUserDto As mseUserDto, ByVal _userReason As String) As System.Threading.Tasks.Task(Of ResetHardwareLockedResponse)
            Dim inValue As ResetHardwareLockedRequest = New ResetHardwareLockedRequest()
            inValue.Body = New ResetHardwareLockedRequestBody()
            inValue.Body.clientUserDto = clientUserDto
            inValue.Body._userReason = _userReason
            Return CType(Me,WebServiceSoap).ResetHardwareLockedAsync(inValue)
        End Function
        
        ''' <summary>
        ''' This implementing member and every later one forward the request to Channel unchanged.
        ''' The operations differ only in their request and response types, not in how they are
        ''' sent.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Function MseService_WebServiceSoap_getMseGames(ByVal request As getMseGamesRequest) As getMseGamesResponse Implements WebServiceSoap.getMseGames
            Return MyBase.Channel.getMseGames(request)
        End Function
        
        ''' <summary>
        ''' From here on, each operation takes only the user DTO and follows the same four steps:
        ''' create the request, create the body, set clientUserDto, and call through the interface.
        ''' This one returns the ArrayOfMseGameDto from the reply without filtering or copying.
        ''' </summary>
        Public Function getMseGames(ByVal clientUserDto As mseUserDto) As ArrayOfMseGameDto
            Dim inValue As getMseGamesRequest = New getMseGamesRequest()
            ' A new request and body are built on every call, so concurrent calls on one client
            ' never share message objects. Only the underlying channel is shared.
            inValue.Body = New getMseGamesRequestBody()
            inValue.Body.clientUserDto = clientUserDto
            Dim retVal As getMseGamesResponse = CType(Me,WebServiceSoap).getMseGames(inValue)
            ' The games collection is taken straight from the response body. What the caller gets
            ' for an empty or missing list depends only on what the response carries.
            Return retVal.Body.getMseGamesResult
        End Function
        
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Function MseService_WebServiceSoap_getMseGamesAsync(ByVal request As getMseGamesRequest) As System.Threading.Tasks.Task(Of getMseGamesResponse) Implements WebServiceSoap.getMseGamesAsync
            Return MyBase.Channel.getMseGamesAsync(request)
        End Function
        
        ''' <summary>
        ''' In the async form, the games array is reached through Body.getMseGamesResult of the
        ''' completed response, as with the other Task methods.
        ''' </summary>
        Public Function getMseGamesAsync(ByVal clientUserDto As mseUserDto) As System.Threading.Tasks.Task(Of getMseGamesResponse)
            Dim inValue As getMseGamesRequest = New getMseGamesRequest()
            inValue.Body = New getMseGamesRequestBody()
            inValue.Body.clientUserDto = clientUserDto
            Return CType(Me,WebServiceSoap).getMseGamesAsync(inValue)
        End Function
        
        ''' <summary>
        ''' Forwards the keyboard query unchanged. A caller that already holds a built request can
        ''' call it directly through the interface.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Function MseService_WebServiceSoap_getMseSupportedKeyboards(ByVal request As getMseSupportedKeyboardsRequest) As getMseSupportedKeyboardsResponse Implements WebServiceSoap.getMseSupportedKeyboards
            Return MyBase.Channel.getMseSupportedKeyboards(request)
        End Function
        
        ''' <summary>
        ''' Same shape as getMseGames, but it returns the ArrayOfMseSupportedKeyboardDto straight
        ''' from the response body. Only the user DTO goes out, so the server decides which
        ''' keyboards are listed.
        ''' </summary>
        Public Function getMseSupportedKeyboards(ByVal clientUserDto As mseUserDto) As ArrayOfMseSupportedKeyboardDto
            Dim inValue As getMseSupportedKeyboardsRequest = New getMseSupportedKeyboardsRequest()
            inValue.Body = New getMseSupportedKeyboardsRequestBody()
            inValue.Body.clientUserDto = clientUserDto
            Dim retVal As getMseSupportedKeyboardsResponse = CType(Me,WebServiceSoap).getMseSupportedKeyboards(inValue)
            Return retVal.Body.getMseSupportedKeyboardsResult
        End Function
        
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Function MseService_WebServiceSoap_getMseSupportedKeyboardsAsync(ByVal request As getMseSupportedKeyboardsRequest) As System.Threading.Tasks.Task(Of getMseSupportedKeyboardsResponse) Implements WebServiceSoap.getMseSupportedKeyboardsAsync
            Return MyBase.Channel.getMseSupportedKeyboardsAsync(request)
        End Function
        
        ''' <summary>
        ''' Sends the same message as the blocking keyboard query. The caller unwraps
        ''' Body.getMseSupportedKeyboardsResult after the task completes.
        ''' </summary>
        Public Function getMseSupportedKeyboardsAsync(ByVal clientUserDto As mseUserDto) As System.Threading.Tasks.Task(Of getMseSupportedKeyboardsResponse)
            Dim inValue As getMseSupportedKeyboardsRequest = New getMseSupportedKeyboardsRequest()
            inValue.Body = New getMseSupportedKeyboardsRequestBody()
            inValue.Body.clientUserDto = clientUserDto
            Return CType(Me,WebServiceSoap).getMseSupportedKeyboardsAsync(inValue)
        End Function
        
        ''' <summary>
        ''' Forwards the mouse query through the shared channel, in the same way as the keyboard
        ''' member.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Function MseService_WebServiceSoap_getMseSupportedMice(ByVal request As getMseSupportedMiceRequest) As getMseSupportedMiceResponse Implements WebServiceSoap.getMseSupportedMice
            Return MyBase.Channel.getMseSupportedMice(request)
        End Function
        
        ''' <summary>
        ''' Returns the ArrayOfMseSupportedMouseDto from the reply. The method sends nothing but the
        ''' user DTO, so no filter reaches the server from this side.
        ''' </summary>
        Public Function getMseSupportedMice(ByVal clientUserDto As mseUserDto) As ArrayOfMseSupportedMouseDto
            Dim inValue As getMseSupportedMiceRequest = New getMseSupportedMiceRequest()
            inValue.Body = New getMseSupportedMiceRequestBody()
            inValue.Body.clientUserDto = clientUserDto
            Dim retVal As getMseSupportedMiceResponse = CType(Me,WebServiceSoap).getMseSupportedMice(inValue)
            Return retVal.Body.getMseSupportedMiceResult
        End Function
        
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Function MseService_WebServiceSoap_getMseSupportedMiceAsync(ByVal request As getMseSupportedMiceRequest) As System.Threading.Tasks.Task(Of getMseSupportedMiceResponse) Implements WebServiceSoap.getMseSupportedMiceAsync
            Return MyBase.Channel.getMseSupportedMiceAsync(request)
        End Function
        
        ''' <summary>
        ''' Task variant of the mouse query. The result array sits in Body.getMseSupportedMiceResult
        ''' of the awaited response.
        ''' </summary>
        Public Function getMseSupportedMiceAsync(ByVal clientUserDto As mseUserDto) As System.Threading.Tasks.Task(Of getMseSupportedMiceResponse)
            Dim inValue As getMseSupportedMiceRequest = New getMseSupportedMiceRequest()
            inValue.Body = New getMseSupportedMiceRequestBody()
            inValue.Body.clientUserDto = clientUserDto
            Return CType(Me,WebServiceSoap).getMseSupportedMiceAsync(inValue)
        End Function
        
        ''' <summary>
        ''' Forwards the pad query unchanged.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Function MseService_WebServiceSoap_getMseSupportedPads(ByVal request As getMseSupportedPadsRequest) As getMseSupportedPadsResponse Implements WebServiceSoap.getMseSupportedPads
            Return MyBase.Channel.getMseSupportedPads(request)
        End Function
        
        ''' <summary>
        ''' Returns the ArrayOfMseSupportedPadDto from the reply body, built by the same request
        ''' steps as the other device lists.
        ''' </summary>
        Public Function getMseSupportedPads(ByVal clientUserDto As mseUserDto) As ArrayOfMseSupportedPadDto
            Dim inValue As getMseSupportedPadsRequest = New getMseSupportedPadsRequest()
            inValue.Body = New getMseSupportedPadsRequestBody()
            inValue.Body.clientUserDto = clientUserDto
            Dim retVal As getMseSupportedPadsResponse = CType(Me,WebServiceSoap).getMseSupportedPads(inValue)
            Return retVal.Body.getMseSupportedPadsResult
        End Function
        
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Function MseService_WebServiceSoap_getMseSupportedPadsAsync(ByVal request As getMseSupportedPadsRequest) As System.Threading.Tasks.Task(Of getMseSupportedPadsResponse) Implements WebServiceSoap.getMseSupportedPadsAsync
            Return MyBase.Channel.getMseSupportedPadsAsync(request)
        End Function
        
        ''' <summary>
        ''' Task variant of the pad query. As elsewhere, the caller unwraps
        ''' Body.getMseSupportedPadsResult.
        ''' </summary>
        Public Function getMseSupportedPadsAsync(ByVal clientUserDto As mseUserDto) As System.Threading.Tasks.Task(Of getMseSupportedPadsResponse)
            Dim inValue As getMseSupportedPadsRequest = New getMseSupportedPadsRequest()
            inValue.Body = New getMseSupportedPadsRequestBody()
            inValue.Body.clientUserDto = clientUserDto
            Return CType(Me,WebServiceSoap).getMseSupportedPadsAsync(inValue)
        End Function
        
        ''' <summary>
        ''' Forwards the controller query unchanged through the shared channel.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Function MseService_WebServiceSoap_getMseSupportedControllers(ByVal request As getMseSupportedControllersRequest) As getMseSupportedControllersResponse Implements WebServiceSoap.getMseSupportedControllers
            Return MyBase.Channel.getMseSupportedControllers(request)
        End Function
        
        ''' <summary>
        ''' Returns the ArrayOfMseSupportedControllerDto from the reply. Together with the keyboard,
        ''' mouse and pad queries, this makes four independent calls; none of
        ''' them depends on another.
        ''' </summary>
        Public Function getMseSupportedControllers(ByVal clientUserDto As mseUserDto) As ArrayOfMseSupportedControllerDto
            Dim inValue As getMseSupportedControllersRequest = New getMseSupportedControllersRequest()
            inValue.Body = New getMseSupportedControllersRequestBody()
            inValue.Body.clientUserDto = clientUserDto
            Dim retVal As getMseSupportedControllersResponse = CType(Me,WebServiceSoap).getMseSupportedControllers(inValue)
            Return retVal.Body.getMseSupportedControllersResult
        End Function
        
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Function MseService_WebServiceSoap_getMseSupportedControllersAsync(ByVal request As getMseSupportedControllersRequest) As System.Threading.Tasks.Task(Of getMseSupportedControllersResponse) Implements WebServiceSoap.getMseSupportedControllersAsync
            Return MyBase.Channel.getMseSupportedControllersAsync(request)
        End Function
        
        ''' <summary>
        ''' Task variant of the controller query. It returns the whole response, so the array must
        ''' be read from its Body.
        ''' </summary>
        Public Function getMseSupportedControllersAsync(ByVal clientUserDto As mseUserDto) As System.Threading.Tasks.Task(Of getMseSupportedControllersResponse)
            Dim inValue As getMseSupportedControllersRequest = New getMseSupportedControllersRequest()
            inValue.Body = New getMseSupportedControllersRequestBody()
            inValue.Body.clientUserDto = clientUserDto
            Return CType(Me,WebServiceSoap).getMseSupportedControllersAsync(inValue)
        End Function
        
        ''' <summary>
        ''' Forwards the keyboard layout query unchanged.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Function MseService_WebServiceSoap_getMseKeyboardLayout(ByVal request As getMseKeyboardLayoutRequest) As getMseKeyboardLayoutResponse Implements WebServiceSoap.getMseKeyboardLayout
            Return MyBase.Channel.getMseKeyboardLayout(request)
        End Function
        
        ''' <summary>
        ''' Despite the singular name, the result is an ArrayOfMseKeyboardLayoutDto, so the caller
        ''' receives a collection of layouts rather than a single one.
        ''' </summary>
        Public Function getMseKeyboardLayout(ByVal clientUserDto As mseUserDto) As ArrayOfMseKeyboardLayoutDto
            Dim inValue As getMseKeyboardLayoutRequest = New getMseKeyboardLayoutRequest()
            inValue.Body = New getMseKeyboardLayoutRequestBody()
            inValue.Body.clientUserDto = clientUserDto
            Dim retVal As getMseKeyboardLayoutResponse = CType(Me,WebServiceSoap).getMseKeyboardLayout(inValue)
            Return retVal.Body.getMseKeyboardLayoutResult
        End Function
        
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Function MseService_WebServiceSoap_getMseKeyboardLayoutAsync(ByVal request As getMseKeyboardLayoutRequest) As System.Threading.Tasks.Task(Of getMseKeyboardLayoutResponse) Implements WebServiceSoap.getMseKeyboardLayoutAsync
            Return MyBase.Channel.getMseKeyboardLayoutAsync(request)
        End Function
        
        ''' <summary>
        ''' Task variant of the layout query. Awaiting it gives a response whose
        ''' Body.getMseKeyboardLayoutResult holds the layout array.
        ''' </summary>
        Public Function getMseKeyboardLayoutAsync(ByVal clientUserDto As mseUserDto) As System.Threading.Tasks.Task(Of getMseKeyboardLayoutResponse)
            Dim inValue As getMseKeyboardLayoutRequest = New getMseKeyboardLayoutRequest()
            inValue.Body = New getMseKeyboardLayoutRequestBody()
            inValue.Body.clientUserDto = clientUserDto
            Return CType(Me,WebServiceSoap).getMseKeyboardLayoutAsync(inValue)
        End Function
        
        ''' <summary>
        ''' Forwards the BF1 macro query unchanged. This is the first of the game-specific
        ''' operations, all of which send only the user DTO.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Function MseService_WebServiceSoap_getmseBF1Macro(ByVal request As getmseBF1MacroRequest) As getmseBF1MacroResponse Implements WebServiceSoap.getmseBF1Macro
            Return MyBase.Channel.getmseBF1Macro(request)
        End Function
        
        ''' <summary>
        ''' Returns the collection of BF1 macro DTOs that the server sends for this user. Only the
        ''' user DTO goes out, so any selection of macros is made on the server.
        ''' </summary>
        Public Function getmseBF1Macro(ByVal clientUserDto As mseUserDto) As ArrayOfMseBF1MacroDto
            Dim inValue As getmseBF1MacroRequest = New getmseBF1MacroRequest()
            inValue.Body = New getmseBF1MacroRequestBody()
            inValue.Body.clientUserDto = clientUserDto
            Dim retVal As getmseBF1MacroResponse = CType(Me,WebServiceSoap).getmseBF1Macro(inValue)
            Return retVal.Body.getmseBF1MacroResult
        End Function
        
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Function MseService_WebServiceSoap_getmseBF1MacroAsync(ByVal request As getmseBF1MacroRequest) As System.Threading.Tasks.Task(Of getmseBF1MacroResponse) Implements WebServiceSoap.getmseBF1MacroAsync
            Return MyBase.Channel.getmseBF1MacroAsync(request)
        End Function
        
        ''' <summary>
        ''' Task variant of the macro query. The macro array is read from Body.getmseBF1MacroResult
        ''' after the task completes.
        ''' </summary>
        Public Function getmseBF1MacroAsync(ByVal clientUserDto As mseUserDto) As System.Threading.Tasks.Task(Of getmseBF1MacroResponse)
            Dim inValue As getmseBF1MacroRequest = New getmseBF1MacroRequest()
            inValue.Body = New getmseBF1MacroRequestBody()
            inValue.Body.clientUserDto = clientUserDto
            Return CType(Me,WebServiceSoap).getmseBF1MacroAsync(inValue)
        End Function
        
        ''' <summary>
        ''' Forwards the BF1 profile query unchanged.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Function MseService_WebServiceSoap_getmseBF1Profile(ByVal request As getmseBF1ProfileRequest) As getmseBF1ProfileResponse Implements WebServiceSoap.getmseBF1Profile
            Return MyBase.Channel.getmseBF1Profile(request)
        End Function
        
        ''' <summary>
        ''' Returns an ArrayOfMseBF1ProfileDto taken straight from the reply body, with no merging
        ''' against the macro list fetched separately.
        ''' </summary>
        Public Function getmseBF1Profile(ByVal clientUserDto As mseUserDto) As ArrayOfMseBF1ProfileDto
            Dim inValue As getmseBF1ProfileRequest = New getmseBF1ProfileRequest()
            inValue.Body = New getmseBF1ProfileRequestBody()
            inValue.Body.clientUserDto = clientUserDto
            Dim retVal As getmseBF1ProfileResponse = CType(Me,WebServiceSoap).getmseBF1Profile(inValue)
            Return retVal.Body.getmseBF1ProfileResult
        End Function
        
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Function MseService_WebServiceSoap_getmseBF1ProfileAsync(ByVal request As getmseBF1ProfileRequest) As System.Threading.Tasks.Task(Of getmseBF1ProfileResponse) Implements WebServiceSoap.getmseBF1ProfileAsync
            Return MyBase.Channel.getmseBF1ProfileAsync(request)
        End Function
        
        Public Function getmseBF1ProfileAsync(ByVal clientUserDto As mseUserDto) As System.Threading.Tasks.Task(Of getmseBF1ProfileResponse)
            Dim inValue As getmseBF1ProfileRequest = New getmseBF1ProfileRequest()
            inValue.Body = New getmseBF1ProfileRequestBody()
            inValue.Body.clientUserDto = clientUserDto
            Return CType(Me,WebServiceSoap).getmseBF1ProfileAsync(inValue)
        End Function
        
        ''' <summary>
        ''' Forwards the BF1 class query unchanged.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Function MseService_WebServiceSoap_getmseBF1Class(ByVal request As getmseBF1ClassRequest) As getmseBF1ClassResponse Implements WebServiceSoap.getmseBF1Class
            Return MyBase.Channel.getmseBF1Class(request)
        End Function
        
        ''' <summary>
        ''' Returns an ArrayOfMseBF1ClassDto from the reply. Each of these game lists is a separate
        ''' round trip, so a caller that needs several must make several calls.
        ''' </summary>
        Public Function getmseBF1Class(ByVal clientUserDto As mseUserDto) As ArrayOfMseBF1ClassDto
            Dim inValue As getmseBF1ClassRequest = New getmseBF1ClassRequest()
            inValue.Body = New getmseBF1ClassRequestBody()
            inValue.Body.clientUserDto = clientUserDto
            Dim retVal As getmseBF1ClassResponse = CType(Me,WebServiceSoap).getmseBF1Class(inValue)
            Return retVal.Body.getmseBF1ClassResult
        End Function
        
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Function MseService_WebServiceSoap_getmseBF1ClassAsync(ByVal request As getmseBF1ClassRequest) As System.Threading.Tasks.Task(Of getmseBF1ClassResponse) Implements WebServiceSoap.getmseBF1ClassAsync
            Return MyBase.Channel.getmseBF1ClassAsync(request)
        End Function
        
        Public Function getmseBF1ClassAsync(ByVal clientUserDto As mseUserDto) As System.Threading.Tasks.Task(Of getmseBF1ClassResponse)
            Dim inValue As getmseBF1ClassRequest = New getmseBF1ClassRequest()
            inValue.Body = New getmseBF1ClassRequestBody()
            inValue.Body.clientUserDto = clientUserDto
            Return CType(Me,WebServiceSoap).getmseBF1ClassAsync(inValue)
        End Function
        
        ''' <summary>
        ''' Forwards the BF1 weapon query unchanged.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Function MseService_WebServiceSoap_getmseBF1Weapon(ByVal request As getmseBF1WeaponRequest) As getmseBF1WeaponResponse Implements WebServiceSoap.getmseBF1Weapon
            Return MyBase.Channel.getmseBF1Weapon(request)
        End Function
        
        ''' <summary>
        ''' Returns an ArrayOfMseBF1WeaponDto from the reply body, built and sent in the same way as
        ''' the class and profile queries.
        ''' </summary>
        Public Function getmseBF1Weapon(ByVal clientUserDto As mseUserDto) As ArrayOfMseBF1WeaponDto
            Dim inValue As getmseBF1WeaponRequest = New getmseBF1WeaponRequest()
            inValue.Body = New getmseBF1WeaponRequestBody()
            inValue.Body.clientUserDto = clientUserDto
            Dim retVal As getmseBF1WeaponResponse = CType(Me,WebServiceSoap).getmseBF1Weapon(inValue)
            Return retVal.Body.getmseBF1WeaponResult
        End Function
        
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Function MseService_WebServiceSoap_getmseBF1WeaponAsync(ByVal request As getmseBF1WeaponRequest) As System.Threading.Tasks.Task(Of getmseBF1WeaponResponse) Implements WebServiceSoap.getmseBF1WeaponAsync
            Return MyBase.Channel.getmseBF1WeaponAsync(request)
        End Function
        
        Public Function getmseBF1WeaponAsync(ByVal clientUserDto As mseUserDto) As System.Threading.Tasks.Task(Of getmseBF1WeaponResponse)
            Dim inValue As getmseBF1WeaponRequest = New getmseBF1WeaponRequest()
            inValue.Body = New getmseBF1WeaponRequestBody()
            inValue.Body.clientUserDto = clientUserDto
            Return CType(Me,WebServiceSoap).getmseBF1WeaponAsync(inValue)
        End Function
        
        ''' <summary>
        ''' Forwards the BF1 user option query unchanged.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Function MseService_WebServiceSoap_getmseBF1UserOption(ByVal request As getmseBF1UserOptionRequest) As getmseBF1UserOptionResponse Implements WebServiceSoap.getmseBF1UserOption
            Return MyBase.Channel.getmseBF1UserOption(request)
        End Function
        
        ''' <summary>
        ''' Unlike the list operations above, this returns a single mseBF1UserOptionDto rather than
        ''' an array, so the caller receives one options object per call.
        ''' </summary>
        Public Function getmseBF1UserOption(ByVal clientUserDto As mseUserDto) As mseBF1UserOptionDto
            Dim inValue As getmseBF1UserOptionRequest = New getmseBF1UserOptionRequest()
            inValue.Body = New getmseBF1UserOptionRequestBody()
            inValue.Body.clientUserDto = clientUserDto
            Dim retVal As getmseBF1UserOptionResponse = CType(Me,WebServiceSoap).getmseBF1UserOption(inValue)
            Return retVal.Body.getmseBF1UserOptionResult
        End Function
        
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Function MseService_WebServiceSoap_getmseBF1UserOptionAsync(ByVal request As getmseBF1UserOptionRequest) As System.Threading.Tasks.Task(Of getmseBF1UserOptionResponse) Implements WebServiceSoap.getmseBF1UserOptionAsync
            Return MyBase.Channel.getmseBF1UserOptionAsync(request)
        End Function
        
        ''' <summary>
        ''' Task variant of the options query. The single options DTO is found in
        ''' Body.getmseBF1UserOptionResult of the awaited response.
        ''' </summary>
        Public Function getmseBF1UserOptionAsync(ByVal clientUserDto As mseUserDto) As System.Threading.Tasks.Task(Of getmseBF1UserOptionResponse)
            Dim inValue As getmseBF1UserOptionRequest = New getmseBF1UserOptionRequest()
            inValue.Body = New getmseBF1UserOptionRequestBody()
            inValue.Body.clientUserDto = clientUserDto
            Return CType(Me,WebServiceSoap).getmseBF1UserOptionAsync(inValue)
        End Function
        
        ''' <summary>
        ''' Forwards the BF1 revive macro query unchanged.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Function MseService_WebServiceSoap_getmseBF1ReviveMacro(ByVal request As getmseBF1ReviveMacroRequest) As getmseBF1ReviveMacroResponse Implements WebServiceSoap.getmseBF1ReviveMacro
            Return MyBase.Channel.getmseBF1ReviveMacro(request)
        End Function
        
        ''' <summary>
        ''' Also returns a single DTO, mseBF1ReviveMacroDto, rather than a collection, taken from
        ''' the reply body.
        ''' </summary>
        Public Function getmseBF1ReviveMacro(ByVal clientUserDto As mseUserDto) As mseBF1ReviveMacroDto
            Dim inValue As getmseBF1ReviveMacroRequest = New getmseBF1ReviveMacroRequest()
            inValue.Body = New getmseBF1ReviveMacroRequestBody()
            inValue.Body.clientUserDto = clientUserDto
            Dim retVal As getmseBF1ReviveMacroResponse = CType(Me,WebServiceSoap).getmseBF1ReviveMacro(inValue)
            Return retVal.Body.getmseBF1ReviveMacroResult
        End Function
        
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Function MseService_WebServiceSoap_getmseBF1ReviveMacroAsync(ByVal request As getmseBF1ReviveMacroRequest) As System.Threading.Tasks.Task(Of getmseBF1ReviveMacroResponse) Implements WebServiceSoap.getmseBF1ReviveMacroAsync
            Return MyBase.Channel.getmseBF1ReviveMacroAsync(request)
        End Function
        
        ''' <summary>
        ''' Task variant of the revive macro query. The caller reads Body.getmseBF1ReviveMacroResult
        ''' once the task completes.
        ''' </summary>
        Public Function getmseBF1ReviveMacroAsync(ByVal clientUserDto As mseUserDto) As System.Threading.Tasks.Task(Of getmseBF1ReviveMacroResponse)
            Dim inValue As getmseBF1ReviveMacroRequest = New getmseBF1ReviveMacroRequest()
            inValue.Body = New getmseBF1ReviveMacroRequestBody()
            inValue.Body.clientUserDto = clientUserDto
            Return CType(Me,WebServiceSoap).getmseBF1ReviveMacroAsync(inValue)
        End Function
        
        ''' <summary>
        ''' Takes a fully built getmseBF1AutoSpotMacroRequest, so its Body with clientUserDto must
        ''' be set before the call, in the same way the convenience methods above set theirs.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Function MseService_WebServiceSoap_getmseBF1AutoSpotMacro(ByVal request As getmseBF1AutoSpotMacroRequest) As getmseBF1AutoSpotMacroResponse Implements WebServiceSoap.getmseBF1AutoSpotMacro
            ' Returns the raw response from the channel. The auto-spot result stays inside its
            ' Body and is not unwrapped here.
            Return MyBase.Channel.getmseBF1AutoSpotMacro(request)
        End Function
        
    End Class
    
End Namespace
