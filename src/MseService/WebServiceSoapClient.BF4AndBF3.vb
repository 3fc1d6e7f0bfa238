Option Strict On
Option Explicit On


Namespace MseService
    
    Partial Public Class WebServiceSoapClient
        Inherits System.ServiceModel.ClientBase(Of DORMELIO.MseService.WebServiceSoap)
        Implements DORMELIO.MseService.WebServiceSoap
        
        ''' <summary>
        ''' Client-side proxy that turns calls about a user's game input settings into SOAP requests
        ''' on a WCF channel and hands back the service's replies. Every operation comes in two
        ''' shapes: a message form that takes a whole Request object and passes it straight to
        ''' ClientBase.Channel, and a convenience form that packs a user DTO (plus any payload or
        ''' filter) into a fresh Request and RequestBody, sends it through the interface cast, and
        ''' returns the single result field of the reply. Each of these also has a Task-returning
        ''' variant that returns the entire Response rather than its result. Reads ("get") send only
        ''' the user and return either an ArrayOf collection or a single DTO; "Update" writes return
        ''' a Boolean; "LiveUpdate" writes return a DTO of the same type that was sent. ClientBase
        ''' opens the channel on the first call, so a single instance serves all of these operations
        ''' in any order.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Function LiveUpdatemseBF4AutoSpotMacro(ByVal request As DORMELIO.MseService.LiveUpdatemseBF4AutoSpotMacroRequest) As DORMELIO.MseService.LiveUpdatemseBF4AutoSpotMacroResponse Implements DORMELIO.MseService.WebServiceSoap.LiveUpdatemseBF4AutoSpotMacro
            Return MyBase.Channel.LiveUpdatemseBF4AutoSpotMacro(request)
        End Function
        
        ''' <summary>
        ''' Sends the user and the BF4 auto-spot macro in one request and blocks until the reply
        ''' comes back. Unlike the plain Update operations, it returns an mseBF4AutoSpotMacroDto
        ''' taken from the response body rather than a success flag.
        ''' </summary>
        Public Function LiveUpdatemseBF4AutoSpotMacro(ByVal clientUserDto As DORMELIO.MseService.mseUserDto, ByVal clientBF4AutoSpotMacro As DORMELIO.MseService.mseBF4AutoSpotMacroDto) As DORMELIO.MseService.mseBF4AutoSpotMacroDto
            ' A new request is built on every call, so two calls never share a message object,
            ' even if the same DTOs are passed twice.
            Dim inValue As DORMELIO.MseService.LiveUpdatemseBF4AutoSpotMacroRequest = New DORMELIO.MseService.LiveUpdatemseBF4AutoSpotMacroRequest()
            ' The body has to exist before its fields are set; assigning clientUserDto on a
            ' request whose Body is still Nothing would throw NullReferenceException.
            inValue.Body = New DORMELIO.MseService.LiveUpdatemseBF4AutoSpotMacroRequestBody()
            inValue.Body.clientUserDto = clientUserDto
            inValue.Body.clientBF4AutoSpotMacro = clientBF4AutoSpotMacro
            ' The cast sends the call through the WebServiceSoap implementation above, which hands
            ' it to the channel. SOAP faults and transport failures surface here as exceptions,
            ' and no result is returned.
            Dim retVal As DORMELIO.MseService.LiveUpdatemseBF4AutoSpotMacroResponse = CType(Me,DORMELIO.MseService.WebServiceSoap).LiveUpdatemseBF4AutoSpotMacro(inValue)
            ' Body is read without a check, so a reply that has no body throws
            ' NullReferenceException here. A body that lacks the result element gives Nothing,
            ' which is passed on to the caller.
            Return retVal.Body.LiveUpdatemseBF4AutoSpotMacroResult
        End Function
        
        ''' <summary>
        ''' Message-level async form. It returns the channel's task unchanged and does no work of
        ''' its own before or after the call.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Function LiveUpdatemseBF4AutoSpotMacroAsync(ByVal request As DORMELIO.MseService.LiveUpdatemseBF4AutoSpotMacroRequest) As System.Threading.Tasks.Task(Of DORMELIO.MseService.LiveUpdatemseBF4AutoSpotMacroResponse) Implements DORMELIO.MseService.WebServiceSoap.LiveUpdatemseBF4AutoSpotMacroAsync
            Return MyBase.Channel.LiveUpdatemseBF4AutoSpotMacroAsync(request)
        End Function
        
        ''' <summary>
        ''' This version fills the request exactly as the synchronous one does, but it returns the
        ''' task of the full response. Callers must await it and read
        ''' Body.LiveUpdatemseBF4AutoSpotMacroResult themselves; the same Nothing cases apply at
        ''' that point.
        ''' </summary>
        Public Function LiveUpdatemseBF4AutoSpotMacroAsync(ByVal clientUserDto As DORMELIO.MseService.mseUserDto, ByVal clientBF4AutoSpotMacro As DORMELIO.MseService.mseBF4AutoSpotMacroDto) As System.Threading.Tasks.Task(Of DORMELIO.MseService.LiveUpdatemseBF4AutoSpotMacroResponse)
            Dim inValue As DORMELIO.MseService.LiveUpdatemseBF4AutoSpotMacroRequest = New DORMELIO.MseService.LiveUpdatemseBF4AutoSpotMacroRequest()
            inValue.Body = New DORMELIO.MseService.LiveUpdatemseBF4AutoSpotMacroRequestBody()
            inValue.Body.clientUserDto = clientUserDto
            inValue.Body.clientBF4AutoSpotMacro = clientBF4AutoSpotMacro
            ' No await happens here: the task comes straight from the channel, so continuations
            ' run wherever the caller awaits it.
            Return CType(Me,DORMELIO.MseService.WebServiceSoap).LiveUpdatemseBF4AutoSpotMacroAsync(inValue)
        End Function
        
        ''' <summary>
        ''' Message form of the BF4 turn-macro write. It forwards the request object unchanged.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Function UpdatemseBF4TurnMacro(ByVal request As DORMELIO.MseService.UpdatemseBF4TurnMacroRequest) As DORMELIO.MseService.UpdatemseBF4TurnMacroResponse Implements DORMELIO.MseService.WebServiceSoap.UpdatemseBF4TurnMacro
            Return MyBase.Channel.UpdatemseBF4TurnMacro(request)
        End Function
        
        ''' <summary>
        ''' Writes the user's BF4 turn macro and returns the Boolean the service puts in the reply.
        ''' A False comes back as a normal value, while communication errors throw instead of
        ''' returning False.
        ''' </summary>
        Public Function UpdatemseBF4TurnMacro(ByVal clientUserDto As DORMELIO.MseService.mseUserDto, ByVal clientBF4TurnMacro As DORMELIO.MseService.mseBF4TurnMacroDto) As Boolean
            Dim inValue As DORMELIO.MseService.UpdatemseBF4TurnMacroRequest = New DORMELIO.MseService.UpdatemseBF4TurnMacroRequest()
            inValue.Body = New DORMELIO.MseService.UpdatemseBF4TurnMacroRequestBody()
            inValue.Body.clientUserDto = clientUserDto
            inValue.Body.clientBF4TurnMacro = clientBF4TurnMacro
            ' The synchronous wait lasts until the reply arrives or the binding's timeout passes.
            ' Calling this from the UI thread freezes the window for that whole time.
            Dim retVal As DORMELIO.MseService.UpdatemseBF4TurnMacroResponse = CType(Me,DORMELIO.MseService.WebServiceSoap).UpdatemseBF4TurnMacro(inValue)
            ' Only the Boolean is read from the reply, so no updated turn macro comes back; use
            ' LiveUpdatemseBF4TurnMacro when the caller needs the DTO the service returns.
            Return retVal.Body.UpdatemseBF4TurnMacroResult
        End Function
        
        ''' <summary>
        ''' Async message form of the turn-macro write. It forwards the request object unchanged.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Function UpdatemseBF4TurnMacroAsync(ByVal request As DORMELIO.MseService.UpdatemseBF4TurnMacroRequest) As System.Threading.Tasks.Task(Of DORMELIO.MseService.UpdatemseBF4TurnMacroResponse) Implements DORMELIO.MseService.WebServiceSoap.UpdatemseBF4TurnMacroAsync
            Return MyBase.Channel.UpdatemseBF4TurnMacroAsync(request)
        End Function
        
        ''' <summary>
        ''' Same packing as UpdatemseBF4TurnMacro, but the Boolean stays wrapped in the response;
        ''' after awaiting, read Body.UpdatemseBF4TurnMacroResult.
        ''' </summary>
        Public Function UpdatemseBF4TurnMacroAsync(ByVal clientUserDto As DORMELIO.MseService.mseUserDto, ByVal clientBF4TurnMacro As DORMELIO.MseService.mseBF4TurnMacroDto) As System.Threading.Tasks.Task(Of DORMELIO.MseService.UpdatemseBF4TurnMacroResponse)
            Dim inValue As DORMELIO.MseService.UpdatemseBF4TurnMacroRequest = New DORMELIO.MseService.UpdatemseBF4TurnMacroRequest()
            inValue.Body = New DORMELIO.MseService.UpdatemseBF4TurnMacroRequestBody()
            inValue.Body.clientUserDto = clientUserDto
            inValue.Body.clientBF4TurnMacro = clientBF4TurnMacro
            Return CType(Me,DORMELIO.MseService.WebServiceSoap).UpdatemseBF4TurnMacroAsync(inValue)
        End Function
        
        ''' <summary>
        ''' Message form of the BF4 turn-macro live update. It passes through to the channel.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Function LiveUpdatemseBF4TurnMacro(ByVal request As DORMELIO.MseService.LiveUpdatemseBF4TurnMacroRequest) As DORMELIO.MseService.LiveUpdatemseBF4TurnMacroResponse Implements DORMELIO.MseService.WebServiceSoap.LiveUpdatemseBF4TurnMacro
            Return MyBase.Channel.LiveUpdatemseBF4TurnMacro(request)
        End Function
        
        ''' <summary>
        ''' Sends the turn macro and returns the mseBF4TurnMacroDto from the reply. The request body
        ''' uses the same field names as UpdatemseBF4TurnMacro; only the request, response and
        ''' result types differ.
        ''' </summary>
        Public Function LiveUpdatemseBF4TurnMacro(ByVal clientUserDto As DORMELIO.MseService.mseUserDto, ByVal clientBF4TurnMacro As DORMELIO.MseService.mseBF4TurnMacroDto) As DORMELIO.MseService.mseBF4TurnMacroDto
            Dim inValue As DORMELIO.MseService.LiveUpdatemseBF4TurnMacroRequest = New DORMELIO.MseService.LiveUpdatemseBF4TurnMacroRequest()
            inValue.Body = New DORMELIO.MseService.LiveUpdatemseBF4TurnMacroRequestBody()
            inValue.Body.clientUserDto = clientUserDto
            inValue.Body.clientBF4TurnMacro = clientBF4TurnMacro
            ' The response type is LiveUpdatemseBF4TurnMacroResponse, not the Update response, so
            ' the two turn-macro writes cannot be swapped without also changing how the result is
            ' read.
            Dim retVal As DORMELIO.MseService.LiveUpdatemseBF4TurnMacroResponse = CType(Me,DORMELIO.MseService.WebServiceSoap).LiveUpdatemseBF4TurnMacro(inValue)
            ' Returns the DTO from the reply. It is a separate object from the clientBF4TurnMacro
            ' argument, which this method does not change.
            Return retVal.Body.LiveUpdatemseBF4TurnMacroResult
        End Function
        
        ''' <summary>
        ''' Async message form of the turn-macro live update. It forwards to the channel.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Function LiveUpdatemseBF4TurnMacroAsync(ByVal request As DORMELIO.MseService.LiveUpdatemseBF4TurnMacroRequest) As System.Threading.Tasks.Task(Of DORMELIO.MseService.LiveUpdatemseBF4TurnMacroResponse) Implements DORMELIO.MseService.WebServiceSoap.LiveUpdatemseBF4TurnMacroAsync
            Return MyBase.Channel.LiveUpdatemseBF4TurnMacroAsync(request)
        End Function
        
        ''' <summary>
        ''' Returns the task of the whole response; the DTO is at
        ''' Body.LiveUpdatemseBF4TurnMacroResult after the await.
        ''' </summary>
        Public Function LiveUpdatemseBF4TurnMacroAsync(ByVal clientUserDto As DORMELIO.MseService.mseUserDto, ByVal clientBF4TurnMacro As DORMELIO.MseService.mseBF4TurnMacroDto) As System.Threading.Tasks.Task(Of DORMELIO.MseService.LiveUpdatemseBF4TurnMacroResponse)
            Dim inValue As DORMELIO.MseService.LiveUpdatemseBF4TurnMacroRequest = New DORMELIO.MseService.LiveUpdatemseBF4TurnMacroRequest()
            inValue.Body = New DORMELIO.MseService.LiveUpdatemseBF4TurnMacroRequestBody()
            inValue.Body.clientUserDto = clientUserDto
            inValue.Body.clientBF4TurnMacro = clientBF4TurnMacro
            Return CType(Me,DORMELIO.MseService.WebServiceSoap).LiveUpdatemseBF4TurnMacroAsync(inValue)
        End Function
        
        ''' <summary>
        ''' The interface member is implemented under a different name, so outside the interface the
        ''' plain name getmseBF3Macro refers only to the convenience overload that takes a
        ''' mseUserDto.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Function MseService_WebServiceSoap_getmseBF3Macro(ByVal request As DORMELIO.MseService.getmseBF3MacroRequest) As DORMELIO.MseService.getmseBF3MacroResponse Implements DORMELIO.MseService.WebServiceSoap.getmseBF3Macro
            Return MyBase.Channel.getmseBF3Macro(request)
        End Function
        
        ''' <summary>
        ''' Reads every BF3 macro stored for the user. Only the user DTO is sent, and the result is
        ''' the ArrayOfMseBF3MacroDto collection, which can be Nothing if the reply carries no
        ''' result element.
        ''' </summary>
        Public Function getmseBF3Macro(ByVal clientUserDto As DORMELIO.MseService.mseUserDto) As DORMELIO.MseService.ArrayOfMseBF3MacroDto
            Dim inValue As DORMELIO.MseService.getmseBF3MacroRequest = New DORMELIO.MseService.getmseBF3MacroRequest()
            inValue.Body = New DORMELIO.MseService.getmseBF3MacroRequestBody()
            inValue.Body.clientUserDto = clientUserDto
            ' The cast is required, not just a style choice: on the class itself, getmseBF3Macro
            ' accepts only a mseUserDto, so under Option Strict a request argument would not
            ' compile. Through the interface the name resolves to the message member.
            Dim retVal As DORMELIO.MseService.getmseBF3MacroResponse = CType(Me,DORMELIO.MseService.WebServiceSoap).getmseBF3Macro(inValue)
            Return retVal.Body.getmseBF3MacroResult
        End Function
        
        ''' <summary>
        ''' Async message member, also renamed, so getmseBF3MacroAsync on the class means only the
        ''' user-DTO overload.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Function MseService_WebServiceSoap_getmseBF3MacroAsync(ByVal request As DORMELIO.MseService.getmseBF3MacroRequest) As System.Threading.Tasks.Task(Of DORMELIO.MseService.getmseBF3MacroResponse) Implements DORMELIO.MseService.WebServiceSoap.getmseBF3MacroAsync
            Return MyBase.Channel.getmseBF3MacroAsync(request)
        End Function
        
        ''' <summary>
        ''' Returns the task of the full getmseBF3MacroResponse; the collection is at
        ''' Body.getmseBF3MacroResult once the task completes.
        ''' </summary>
        Public Function getmseBF3MacroAsync(ByVal clientUserDto As DORMELIO.MseService.mseUserDto) As System.Threading.Tasks.Task(Of DORMELIO.MseService.getmseBF3MacroResponse)
            Dim inValue As DORMELIO.MseService.getmseBF3MacroRequest = New DORMELIO.MseService.getmseBF3MacroRequest()
            inValue.Body = New DORMELIO.MseService.getmseBF3MacroRequestBody()
            inValue.Body.clientUserDto = clientUserDto
            ' The cast here picks the async interface member. Without it, a request argument would
            ' not match the getmseBF3MacroAsync overload on the class.
            Return CType(Me,DORMELIO.MseService.WebServiceSoap).getmseBF3MacroAsync(inValue)
        End Function
        
        ''' <summary>
        ''' Renamed message member for profile reads. It is reached only through the interface cast
        ''' in getmseBF3Profile.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Function MseService_WebServiceSoap_getmseBF3Profile(ByVal request As DORMELIO.MseService.getmseBF3ProfileRequest) As DORMELIO.MseService.getmseBF3ProfileResponse Implements DORMELIO.MseService.WebServiceSoap.getmseBF3Profile
            Return MyBase.Channel.getmseBF3Profile(request)
        End Function
        
        ''' <summary>
        ''' Reads all of the user's BF3 profiles as an ArrayOfMseBF3ProfileDto. The request holds
        ''' nothing except the user, so the service decides which profiles count as this user's.
        ''' </summary>
        Public Function getmseBF3Profile(ByVal clientUserDto As DORMELIO.MseService.mseUserDto) As DORMELIO.MseService.ArrayOfMseBF3ProfileDto
            Dim inValue As DORMELIO.MseService.getmseBF3ProfileRequest = New DORMELIO.MseService.getmseBF3ProfileRequest()
            inValue.Body = New DORMELIO.MseService.getmseBF3ProfileRequestBody()
            inValue.Body.clientUserDto = clientUserDto
            Dim retVal As DORMELIO.MseService.getmseBF3ProfileResponse = CType(Me,DORMELIO.MseService.WebServiceSoap).getmseBF3Profile(inValue)
            ' Result taken from the body with no check; see the Nothing rules on the auto-spot
            ' live update above.
            Return retVal.Body.getmseBF3ProfileResult
        End Function
        
        ''' <summary>
        ''' Async renamed message member for profile reads.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Function MseService_WebServiceSoap_getmseBF3ProfileAsync(ByVal request As DORMELIO.MseService.getmseBF3ProfileRequest) As System.Threading.Tasks.Task(Of DORMELIO.MseService.getmseBF3ProfileResponse) Implements DORMELIO.MseService.WebServiceSoap.getmseBF3ProfileAsync
            Return MyBase.Channel.getmseBF3ProfileAsync(request)
        End Function
        
        ''' <summary>
        ''' Task-based profile read. The profiles are at Body.getmseBF3ProfileResult after the
        ''' await.
        ''' </summary>
        Public Function getmseBF3ProfileAsync(ByVal clientUserDto As DORMELIO.MseService.mseUserDto) As System.Threading.Tasks.Task(Of DORMELIO.MseService.getmseBF3ProfileResponse)
            Dim inValue As DORMELIO.MseService.getmseBF3ProfileRequest = New DORMELIO.MseService.getmseBF3ProfileRequest()
            inValue.Body = New DORMELIO.MseService.getmseBF3ProfileRequestBody()
            inValue.Body.clientUserDto = clientUserDto
            Return CType(Me,DORMELIO.MseService.WebServiceSoap).getmseBF3ProfileAsync(inValue)
        End Function
        
        ''' <summary>
        ''' Renamed message member for class reads. It only forwards the request.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Function MseService_WebServiceSoap_getmseBF3Class(ByVal request As DORMELIO.MseService.getmseBF3ClassRequest) As DORMELIO.MseService.getmseBF3ClassResponse Implements DORMELIO.MseService.WebServiceSoap.getmseBF3Class
            Return MyBase.Channel.getmseBF3Class(request)
        End Function
        
        ''' <summary>
        ''' Reads the user's BF3 classes as an ArrayOfMseBF3ClassDto. The class ids in this
        ''' collection are the kind of value getmseBF3WeaponxClass takes as its _idClass filter.
        ''' </summary>
        Public Function getmseBF3Class(ByVal clientUserDto As DORMELIO.MseService.mseUserDto) As DORMELIO.MseService.ArrayOfMseBF3ClassDto
            Dim inValue As DORMELIO.MseService.getmseBF3ClassRequest = New DORMELIO.MseService.getmseBF3ClassRequest()
            inValue.Body = New DORMELIO.MseService.getmseBF3ClassRequestBody()
            inValue.Body.clientUserDto = clientUserDto
            Dim retVal As DORMELIO.MseService.getmseBF3ClassResponse = CType(Me,DORMELIO.MseService.WebServiceSoap).getmseBF3Class(inValue)
            Return retVal.Body.getmseBF3ClassResult
        End Function
        
        ''' <summary>
        ''' Async renamed message member for class reads.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Function MseService_WebServiceSoap_getmseBF3ClassAsync(ByVal request As DORMELIO.MseService.getmseBF3ClassRequest) As System.Threading.Tasks.Task(Of DORMELIO.MseService.getmseBF3ClassResponse) Implements DORMELIO.MseService.WebServiceSoap.getmseBF3ClassAsync
            Return MyBase.Channel.getmseBF3ClassAsync(request)
        End Function
        
        ''' <summary>
        ''' Task-based class read that returns the full getmseBF3ClassResponse.
        ''' </summary>
        Public Function getmseBF3ClassAsync(ByVal clientUserDto As DORMELIO.MseService.mseUserDto) As System.Threading.Tasks.Task(Of DORMELIO.MseService.getmseBF3ClassResponse)
            Dim inValue As DORMELIO.MseService.getmseBF3ClassRequest = New DORMELIO.MseService.getmseBF3ClassRequest()
            inValue.Body = New DORMELIO.MseService.getmseBF3ClassRequestBody()
            inValue.Body.clientUserDto = clientUserDto
            Return CType(Me,DORMELIO.MseService.WebServiceSoap).getmseBF3ClassAsync(inValue)
        End Function
        
        ''' <summary>
        ''' Renamed message member for the unfiltered weapon read.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Function MseService_WebServiceSoap_getmseBF3Weapon(ByVal request As DORMELIO.MseService.getmseBF3WeaponRequest) As DORMELIO.MseService.getmseBF3WeaponResponse Implements DORMELIO.MseService.WebServiceSoap.getmseBF3Weapon
            Return MyBase.Channel.getmseBF3Weapon(request)
        End Function
        
        ''' <summary>
        ''' Reads every BF3 weapon for the user with no filter. It returns the same
        ''' ArrayOfMseBF3WeaponDto type as getmseBF3WeaponxClass, so code that consumes weapon lists
        ''' can take either result.
        ''' </summary>
        Public Function getmseBF3Weapon(ByVal clientUserDto As DORMELIO.MseService.mseUserDto) As DORMELIO.MseService.ArrayOfMseBF3WeaponDto
            Dim inValue As DORMELIO.MseService.getmseBF3WeaponRequest = New DORMELIO.MseService.getmseBF3WeaponRequest()
            inValue.Body = New DORMELIO.MseService.getmseBF3WeaponRequestBody()
            inValue.Body.clientUserDto = clientUserDto
            Dim retVal As DORMELIO.MseService.getmseBF3WeaponResponse = CType(Me,DORMELIO.MseService.WebServiceSoap).getmseBF3Weapon(inValue)
            Return retVal.Body.getmseBF3WeaponResult
        End Function
        
        ''' <summary>
        ''' Async renamed message member for the unfiltered weapon read.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Function MseService_WebServiceSoap_getmseBF3WeaponAsync(ByVal request As DORMELIO.MseService.getmseBF3WeaponRequest) As System.Threading.Tasks.Task(Of DORMELIO.MseService.getmseBF3WeaponResponse) Implements DORMELIO.MseService.WebServiceSoap.getmseBF3WeaponAsync
            Return MyBase.Channel.getmseBF3WeaponAsync(request)
        End Function
        
        ''' <summary>
        ''' Task-based weapon read; the list is at Body.getmseBF3WeaponResult after the await.
        ''' </summary>
        Public Function getmseBF3WeaponAsync(ByVal clientUserDto As DORMELIO.MseService.mseUserDto) As System.Threading.Tasks.Task(Of DORMELIO.MseService.getmseBF3WeaponResponse)
            Dim inValue As DORMELIO.MseService.getmseBF3WeaponRequest = New DORMELIO.MseService.getmseBF3WeaponRequest()
            inValue.Body = New DORMELIO.MseService.getmseBF3WeaponRequestBody()
            inValue.Body.clientUserDto = clientUserDto
            Return CType(Me,DORMELIO.MseService.WebServiceSoap).getmseBF3WeaponAsync(inValue)
        End Function
        
        ''' <summary>
        ''' Renamed message member for the user-options read.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Function MseService_WebServiceSoap_getmseBF3UserOption(ByVal request As DORMELIO.MseService.getmseBF3UserOptionRequest) As DORMELIO.MseService.getmseBF3UserOptionResponse Implements DORMELIO.MseService.WebServiceSoap.getmseBF3UserOption
            Return MyBase.Channel.getmseBF3UserOption(request)
        End Function
        
        ''' <summary>
        ''' Unlike the profile, class and weapon reads, this returns one mseBF3UserOptionDto rather
        ''' than a collection: one options object per user.
        ''' </summary>
        Public Function getmseBF3UserOption(ByVal clientUserDto As DORMELIO.MseService.mseUserDto) As DORMELIO.MseService.mseBF3UserOptionDto
            Dim inValue As DORMELIO.MseService.getmseBF3UserOptionRequest = New DORMELIO.MseService.getmseBF3UserOptionRequest()
            inValue.Body = New DORMELIO.MseService.getmseBF3UserOptionRequestBody()
            inValue.Body.clientUserDto = clientUserDto
            Dim retVal As DORMELIO.MseService.getmseBF3UserOptionResponse = CType(Me,DORMELIO.MseService.WebServiceSoap).getmseBF3UserOption(inValue)
            ' Nothing here means the reply carried no options object. Callers that read its
            ' members need their own Nothing check.
            Return retVal.Body.getmseBF3UserOptionResult
        End Function
        
        ''' <summary>
        ''' Async renamed message member for user options.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Function MseService_WebServiceSoap_getmseBF3UserOptionAsync(ByVal request As DORMELIO.MseService.getmseBF3UserOptionRequest) As System.Threading.Tasks.Task(Of DORMELIO.MseService.getmseBF3UserOptionResponse) Implements DORMELIO.MseService.WebServiceSoap.getmseBF3UserOptionAsync
            Return MyBase.Channel.getmseBF3UserOptionAsync(request)
        End Function
        
        ''' <summary>
        ''' Task-based options read that returns the full getmseBF3UserOptionResponse.
        ''' </summary>
        Public Function getmseBF3UserOptionAsync(ByVal clientUserDto As DORMELIO.MseService.mseUserDto) As System.Threading.Tasks.Task(Of DORMELIO.MseService.getmseBF3UserOptionResponse)
            Dim inValue As DORMELIO.MseService.getmseBF3UserOptionRequest = New DORMELIO.MseService.getmseBF3UserOptionRequest()
            inValue.Body = New DORMELIO.MseService.getmseBF3UserOptionRequestBody()
            inValue.Body.clientUserDto = clientUserDto
            Return CType(Me,DORMELIO.MseService.WebServiceSoap).getmseBF3UserOptionAsync(inValue)
        End Function
        
        ''' <summary>
        ''' Renamed message member for the revive-macro read.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Function MseService_WebServiceSoap_getmseBF3ReviveMacro(ByVal request As DORMELIO.MseService.getmseBF3ReviveMacroRequest) As DORMELIO.MseService.getmseBF3ReviveMacroResponse Implements DORMELIO.MseService.WebServiceSoap.getmseBF3ReviveMacro
            Return MyBase.Channel.getmseBF3ReviveMacro(request)
        End Function
        
        ''' <summary>
        ''' Reads the user's single BF3 revive macro as one mseBF3ReviveMacroDto. There is no
        ''' matching revive write anywhere in this class, so the proxy treats this value as
        ''' read-only.
        ''' </summary>
        Public Function getmseBF3ReviveMacro(ByVal clientUserDto As DORMELIO.MseService.mseUserDto) As DORMELIO.MseService.mseBF3ReviveMacroDto
            Dim inValue As DORMELIO.MseService.getmseBF3ReviveMacroRequest = New DORMELIO.MseService.getmseBF3ReviveMacroRequest()
            inValue.Body = New DORMELIO.MseService.getmseBF3ReviveMacroRequestBody()
            inValue.Body.clientUserDto = clientUserDto
            Dim retVal As DORMELIO.MseService.getmseBF3ReviveMacroResponse = CType(Me,DORMELIO.MseService.WebServiceSoap).getmseBF3ReviveMacro(inValue)
            Return retVal.Body.getmseBF3ReviveMacroResult
        End Function
        
        ''' <summary>
        ''' Async renamed message member for the revive-macro read.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Function MseService_WebServiceSoap_getmseBF3ReviveMacroAsync(ByVal request As DORMELIO.MseService.getmseBF3ReviveMacroRequest) As System.Threading.Tasks.Task(Of DORMELIO.MseService.getmseBF3ReviveMacroResponse) Implements DORMELIO.MseService.WebServiceSoap.getmseBF3ReviveMacroAsync
            Return MyBase.Channel.getmseBF3ReviveMacroAsync(request)
        End Function
        
        ''' <summary>
        ''' Task-based revive-macro read; the DTO is at Body.getmseBF3ReviveMacroResult.
        ''' </summary>
        Public Function getmseBF3ReviveMacroAsync(ByVal clientUserDto As DORMELIO.MseService.mseUserDto) As System.Threading.Tasks.Task(Of DORMELIO.MseService.getmseBF3ReviveMacroResponse)
            Dim inValue As DORMELIO.MseService.getmseBF3ReviveMacroRequest = New DORMELIO.MseService.getmseBF3ReviveMacroRequest()
            inValue.Body = New DORMELIO.MseService.getmseBF3ReviveMacroRequestBody()
            inValue.Body.clientUserDto = clientUserDto
            Return CType(Me,DORMELIO.MseService.WebServiceSoap).getmseBF3ReviveMacroAsync(inValue)
        End Function
        
        ''' <summary>
        ''' Renamed message member for the BF3 auto-spot read.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Function MseService_WebServiceSoap_getmseBF3AutoSpotMacro(ByVal request As DORMELIO.MseService.getmseBF3AutoSpotMacroRequest) As DORMELIO.MseService.getmseBF3AutoSpotMacroResponse Implements DORMELIO.MseService.WebServiceSoap.getmseBF3AutoSpotMacro
            Return MyBase.Channel.getmseBF3AutoSpotMacro(request)
        End Function
        
        ''' <summary>
        ''' Reads the BF3 auto-spot macro as a single mseBF3AutoSpotMacroDto. This is a different
        ''' type from the mseBF4AutoSpotMacroDto that LiveUpdatemseBF4AutoSpotMacro sends, so the
        ''' two cannot be passed to each other's methods.
        ''' </summary>
        Public Function getmseBF3AutoSpotMacro(ByVal clientUserDto As DORMELIO.MseService.mseUserDto) As DORMELIO.MseService.mseBF3AutoSpotMacroDto
            Dim inValue As DORMELIO.MseService.getmseBF3AutoSpotMacroRequest = New DORMELIO.MseService.getmseBF3AutoSpotMacroRequest()
            inValue.Body = New DORMELIO.MseService.getmseBF3AutoSpotMacroRequestBody()
            inValue.Body.clientUserDto = clientUserDto
            Dim retVal As DORMELIO.MseService.getmseBF3AutoSpotMacroResponse = CType(Me,DORMELIO.MseService.WebServiceSoap).getmseBF3AutoSpotMacro(inValue)
            Return retVal.Body.getmseBF3AutoSpotMacroResult
        End Function
        
        ''' <summary>
        ''' Async renamed message member for the BF3 auto-spot read.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Function MseService_WebServiceSoap_getmseBF3AutoSpotMacroAsync(ByVal request As DORMELIO.MseService.getmseBF3AutoSpotMacroRequest) As System.Threading.Tasks.Task(Of DORMELIO.MseService.getmseBF3AutoSpotMacroResponse) Implements DORMELIO.MseService.WebServiceSoap.getmseBF3AutoSpotMacroAsync
            Return MyBase.Channel.getmseBF3AutoSpotMacroAsync(request)
        End Function
        
        ''' <summary>
        ''' Task-based BF3 auto-spot read that returns the full response.
        ''' </summary>
        Public Function getmseBF3AutoSpotMacroAsync(ByVal clientUserDto As DORMELIO.MseService.mseUserDto) As System.Threading.Tasks.Task(Of DORMELIO.MseService.getmseBF3AutoSpotMacroResponse)
            Dim inValue As DORMELIO.MseService.getmseBF3AutoSpotMacroRequest = New DORMELIO.MseService.getmseBF3AutoSpotMacroRequest()
            inValue.Body = New DORMELIO.MseService.getmseBF3AutoSpotMacroRequestBody()
            inValue.Body.clientUserDto = clientUserDto
            Return CType(Me,DORMELIO.MseService.WebServiceSoap).getmseBF3AutoSpotMacroAsync(inValue)
        End Function
        
        ''' <summary>
        ''' Renamed message member for the BF3 turn-macro read.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Function MseService_WebServiceSoap_getmseBF3TurnMacro(ByVal request As DORMELIO.MseService.getmseBF3TurnMacroRequest) As DORMELIO.MseService.getmseBF3TurnMacroResponse Implements DORMELIO.MseService.WebServiceSoap.getmseBF3TurnMacro
            Return MyBase.Channel.getmseBF3TurnMacro(request)
        End Function
        
        ''' <summary>
        ''' Reads the user's turn macro as an mseBF3TurnMacroDto. The turn-macro writes in this
        ''' class take mseBF4TurnMacroDto instead, so a value read here cannot be sent back through
        ''' them unchanged.
        ''' </summary>
        Public Function getmseBF3TurnMacro(ByVal clientUserDto As DORMELIO.MseService.mseUserDto) As DORMELIO.MseService.mseBF3TurnMacroDto
            Dim inValue As DORMELIO.MseService.getmseBF3TurnMacroRequest = New DORMELIO.MseService.getmseBF3TurnMacroRequest()
            inValue.Body = New DORMELIO.MseService.getmseBF3TurnMacroRequestBody()
            inValue.Body.clientUserDto = clientUserDto
            Dim retVal As DORMELIO.MseService.getmseBF3TurnMacroResponse = CType(Me,DORMELIO.MseService.WebServiceSoap).getmseBF3TurnMacro(inValue)
            Return retVal.Body.getmseBF3TurnMacroResult
        End Function
        
        ''' <summary>
        ''' Async renamed message member for the turn-macro read.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Function MseService_WebServiceSoap_getmseBF3TurnMacroAsync(ByVal request As DORMELIO.MseService.getmseBF3TurnMacroRequest) As System.Threading.Tasks.Task(Of DORMELIO.MseService.getmseBF3TurnMacroResponse) Implements DORMELIO.MseService.WebServiceSoap.getmseBF3TurnMacroAsync
            Return MyBase.Channel.getmseBF3TurnMacroAsync(request)
        End Function
        
        ''' <summary>
        ''' Task-based turn-macro read; the DTO is at Body.getmseBF3TurnMacroResult.
        ''' </summary>
        Public Function getmseBF3TurnMacroAsync(ByVal clientUserDto As DORMELIO.MseService.mseUserDto) As System.Threading.Tasks.Task(Of DORMELIO.MseService.getmseBF3TurnMacroResponse)
            Dim inValue As DORMELIO.MseService.getmseBF3TurnMacroRequest = New DORMELIO.MseService.getmseBF3TurnMacroRequest()
            inValue.Body = New DORMELIO.MseService.getmseBF3TurnMacroRequestBody()
            inValue.Body.clientUserDto = clientUserDto
            Return CType(Me,DORMELIO.MseService.WebServiceSoap).getmseBF3TurnMacroAsync(inValue)
        End Function
        
        ''' <summary>
        ''' Renamed message member for the key-binding read.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Function MseService_WebServiceSoap_getmseBF3KeyBinding(ByVal request As DORMELIO.MseService.getmseBF3KeyBindingRequest) As DORMELIO.MseService.getmseBF3KeyBindingResponse Implements DORMELIO.MseService.WebServiceSoap.getmseBF3KeyBinding
            Return MyBase.Channel.getmseBF3KeyBinding(request)
        End Function
        
        ''' <summary>
        ''' Reads the user's key bindings as one mseBF3KeyBindingDto. This is the same type that
        ''' UpdatemseBF3KeyBinding accepts, so a loaded value can be edited and sent back.
        ''' </summary>
        Public Function getmseBF3KeyBinding(ByVal clientUserDto As DORMELIO.MseService.mseUserDto) As DORMELIO.MseService.mseBF3KeyBindingDto
            Dim inValue As DORMELIO.MseService.getmseBF3KeyBindingRequest = New DORMELIO.MseService.getmseBF3KeyBindingRequest()
            inValue.Body = New DORMELIO.MseService.getmseBF3KeyBindingRequestBody()
            inValue.Body.clientUserDto = clientUserDto
            Dim retVal As DORMELIO.MseService.getmseBF3KeyBindingResponse = CType(Me,DORMELIO.MseService.WebServiceSoap).getmseBF3KeyBinding(inValue)
            Return retVal.Body.getmseBF3KeyBindingResult
        End Function
        
        ''' <summary>
        ''' Async renamed message member for the key-binding read.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Function MseService_WebServiceSoap_getmseBF3KeyBindingAsync(ByVal request As DORMELIO.MseService.getmseBF3KeyBindingRequest) As System.Threading.Tasks.Task(Of DORMELIO.MseService.getmseBF3KeyBindingResponse) Implements DORMELIO.MseService.WebServiceSoap.getmseBF3KeyBindingAsync
            Return MyBase.Channel.getmseBF3KeyBindingAsync(request)
        End Function
        
        ''' <summary>
        ''' Task-based key-binding read that returns the full getmseBF3KeyBindingResponse.
        ''' </summary>
        Public Function getmseBF3KeyBindingAsync(ByVal clientUserDto As DORMELIO.MseService.mseUserDto) As System.Threading.Tasks.Task(Of DORMELIO.MseService.getmseBF3KeyBindingResponse)
            Dim inValue As DORMELIO.MseService.getmseBF3KeyBindingRequest = New DORMELIO.MseService.getmseBF3KeyBindingRequest()
            inValue.Body = New DORMELIO.MseService.getmseBF3KeyBindingRequestBody()
            inValue.Body.clientUserDto = clientUserDto
            Return CType(Me,DORMELIO.MseService.WebServiceSoap).getmseBF3KeyBindingAsync(inValue)
        End Function
        
        ''' <summary>
        ''' Message form of the filtered weapon read. Unlike the other reads it keeps its plain
        ''' name, because its parameter list differs from the convenience overload.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Function getmseBF3WeaponxClass(ByVal request As DORMELIO.MseService.getmseBF3WeaponxClassRequest) As DORMELIO.MseService.getmseBF3WeaponxClassResponse Implements DORMELIO.MseService.WebServiceSoap.getmseBF3WeaponxClass
            Return MyBase.Channel.getmseBF3WeaponxClass(request)
        End Function
        
        ''' <summary>
        ''' Reads weapons narrowed by two extra values sent beside the user. For example, _idClass =
        ''' 2 with _isprimary = True puts 2 and True into the body, and the service picks the
        ''' matching weapons; the client does no filtering itself.
        ''' </summary>
        Public Function getmseBF3WeaponxClass(ByVal clientUserDto As DORMELIO.MseService.mseUserDto, ByVal _idClass As Integer, ByVal _isprimary As Boolean) As DORMELIO.MseService.ArrayOfMseBF3WeaponDto
            Dim inValue As DORMELIO.MseService.getmseBF3WeaponxClassRequest = New DORMELIO.MseService.getmseBF3WeaponxClassRequest()
            inValue.Body = New DORMELIO.MseService.getmseBF3WeaponxClassRequestBody()
            inValue.Body.clientUserDto = clientUserDto
            ' Both filter fields are always set, so there is no "any" option. _isprimary False
            ' requests the other group instead of dropping the filter.
            inValue.Body._idClass = _idClass
            inValue.Body._isprimary = _isprimary
            Dim retVal As DORMELIO.MseService.getmseBF3WeaponxClassResponse = CType(Me,DORMELIO.MseService.WebServiceSoap).getmseBF3WeaponxClass(inValue)
            ' Returns the filtered list as ArrayOfMseBF3WeaponDto, or Nothing if the reply lacks
            ' the result element.
            Return retVal.Body.getmseBF3WeaponxClassResult
        End Function
        
        ''' <summary>
        ''' Async message form of the filtered weapon read.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Function getmseBF3WeaponxClassAsync(ByVal request As DORMELIO.MseService.getmseBF3WeaponxClassRequest) As System.Threading.Tasks.Task(Of DORMELIO.MseService.getmseBF3WeaponxClassResponse) Implements DORMELIO.MseService.WebServiceSoap.getmseBF3WeaponxClassAsync
            Return MyBase.Channel.getmseBF3WeaponxClassAsync(request)
        End Function
        
        ''' <summary>
        ''' Task-based filtered read. It fills the same three body fields as the synchronous
        ''' version, and the list is at Body.getmseBF3WeaponxClassResult.
        ''' </summary>
        Public Function getmseBF3WeaponxClassAsync(ByVal clientUserDto As DORMELIO.MseService.mseUserDto, ByVal _idClass As Integer, ByVal _isprimary As Boolean) As System.Threading.Tasks.Task(Of DORMELIO.MseService.getmseBF3WeaponxClassResponse)
            Dim inValue As DORMELIO.MseService.getmseBF3WeaponxClassRequest = New DORMELIO.MseService.getmseBF3WeaponxClassRequest()
            inValue.Body = New DORMELIO.MseService.getmseBF3WeaponxClassRequestBody()
            inValue.Body.clientUserDto = clientUserDto
            inValue.Body._idClass = _idClass
            inValue.Body._isprimary = _isprimary
            Return CType(Me,DORMELIO.MseService.WebServiceSoap).getmseBF3WeaponxClassAsync(inValue)
        End Function
        
        ''' <summary>
        ''' Message form of the key-binding write. It keeps its plain name because its parameters
        ''' differ from the overload below.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Function UpdatemseBF3KeyBinding(ByVal request As DORMELIO.MseService.UpdatemseBF3KeyBindingRequest) As DORMELIO.MseService.UpdatemseBF3KeyBindingResponse Implements DORMELIO.MseService.WebServiceSoap.UpdatemseBF3KeyBinding
            Return MyBase.Channel.UpdatemseBF3KeyBinding(request)
        End Function
        
        ''' <summary>
        ''' Writes the user's key bindings and returns only the service's Boolean. Callers that keep
        ''' a local copy must rely on their own DTO, because nothing updated comes back.
        ''' </summary>
        Public Function UpdatemseBF3KeyBinding(ByVal clientUserDto As DORMELIO.MseService.mseUserDto, ByVal clientKeyBinding As DORMELIO.MseService.mseBF3KeyBindingDto) As Boolean
            Dim inValue As DORMELIO.MseService.UpdatemseBF3KeyBindingRequest = New DORMELIO.MseService.UpdatemseBF3KeyBindingRequest()
            inValue.Body = New DORMELIO.MseService.UpdatemseBF3KeyBindingRequestBody()
            inValue.Body.clientUserDto = clientUserDto
            ' The body field is clientKeyBinding, not clientBF3KeyBinding, so copying code from
            ' the macro writes needs that field name changed.
            inValue.Body.clientKeyBinding = clientKeyBinding
            Dim retVal As DORMELIO.MseService.UpdatemseBF3KeyBindingResponse = CType(Me,DORMELIO.MseService.WebServiceSoap).UpdatemseBF3KeyBinding(inValue)
            Return retVal.Body.UpdatemseBF3KeyBindingResult
        End Function
        
        ''' <summary>
        ''' Async message form of the key-binding write.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Function UpdatemseBF3KeyBindingAsync(ByVal request As DORMELIO.MseService.UpdatemseBF3KeyBindingRequest) As System.Threading.Tasks.Task(Of DORMELIO.MseService.UpdatemseBF3KeyBindingResponse) Implements DORMELIO.MseService.WebServiceSoap.UpdatemseBF3KeyBindingAsync
            Return MyBase.Channel.UpdatemseBF3KeyBindingAsync(request)
        End Function
        
        ''' <summary>
        ''' Task-based key-binding write; the flag is at Body.UpdatemseBF3KeyBindingResult after the
        ''' await.
        ''' </summary>
        Public Function UpdatemseBF3KeyBindingAsync(ByVal clientUserDto As DORMELIO.MseService.mseUserDto, ByVal clientKeyBinding As DORMELIO.MseService.mseBF3KeyBindingDto) As System.Threading.Tasks.Task(Of DORMELIO.MseService.UpdatemseBF3KeyBindingResponse)
            Dim inValue As DORMELIO.MseService.UpdatemseBF3KeyBindingRequest = New DORMELIO.MseService.UpdatemseBF3KeyBindingRequest()
            inValue.Body = New DORMELIO.MseService.UpdatemseBF3KeyBindingRequestBody()
            inValue.Body.clientUserDto = clientUserDto
            inValue.Body.clientKeyBinding = clientKeyBinding
            Return CType(Me,DORMELIO.MseService.WebServiceSoap).UpdatemseBF3KeyBindingAsync(inValue)
        End Function
        
        ''' <summary>
        ''' Message form of the BF3 macro write. It forwards to the channel.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Function UpdatemseBF3Macro(ByVal request As DORMELIO.MseService.UpdatemseBF3MacroRequest) As DORMELIO.MseService.UpdatemseBF3MacroResponse Implements DORMELIO.MseService.WebServiceSoap.UpdatemseBF3Macro
            Return MyBase.Channel.UpdatemseBF3Macro(request)
        End Function
        
        ''' <summary>
        ''' Saves one mseBF3MacroDto for the user and returns a Boolean. The macros are read as a
        ''' collection but written one at a time, so saving several means one call per DTO.
        ''' </summary>
        Public Function UpdatemseBF3Macro(ByVal clientUserDto As DORMELIO.MseService.mseUserDto, ByVal clientBF3Macro As DORMELIO.MseService.mseBF3MacroDto) As Boolean
            Dim inValue As DORMELIO.MseService.UpdatemseBF3MacroRequest = New DORMELIO.MseService.UpdatemseBF3MacroRequest()
            inValue.Body = New DORMELIO.MseService.UpdatemseBF3MacroRequestBody()
            inValue.Body.clientUserDto = clientUserDto
            inValue.Body.clientBF3Macro = clientBF3Macro
            ' The call blocks until the reply arrives. Calling it once per macro in a loop costs a
            ' full round trip for each DTO.
            Dim retVal As DORMELIO.MseService.UpdatemseBF3MacroResponse = CType(Me,DORMELIO.MseService.WebServiceSoap).UpdatemseBF3Macro(inValue)
            Return retVal.Body.UpdatemseBF3MacroResult
        End Function
        
        ''' <summary>
        ''' Async message form of the BF3 macro write.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Function UpdatemseBF3MacroAsync(ByVal request As DORMELIO.MseService.UpdatemseBF3MacroRequest) As System.Threading.Tasks.Task(Of DORMELIO.MseService.UpdatemseBF3MacroResponse) Implements DORMELIO.MseService.WebServiceSoap.UpdatemseBF3MacroAsync
            Return MyBase.Channel.UpdatemseBF3MacroAsync(request)
        End Function
        
        ''' <summary>
        ''' Task-based macro write. The Boolean stays wrapped in UpdatemseBF3MacroResponse until the
        ''' caller reads Body.UpdatemseBF3MacroResult.
        ''' </summary>
        Public Function UpdatemseBF3MacroAsync(ByVal clientUserDto As DORMELIO.MseService.mseUserDto, ByVal clientBF3Macro As DORMELIO.MseService.mseBF3MacroDto) As System.Threading.Tasks.Task(Of DORMELIO.MseService.UpdatemseBF3MacroResponse)
            Dim inValue As DORMELIO.MseService.UpdatemseBF3MacroRequest = New DORMELIO.MseService.UpdatemseBF3MacroRequest()
            inValue.Body = New DORMELIO.MseService.UpdatemseBF3MacroRequestBody()
            inValue.Body.clientUserDto = clientUserDto
            inValue.Body.clientBF3Macro = clientBF3Macro
            Return CType(Me,DORMELIO.MseService.WebServiceSoap).UpdatemseBF3MacroAsync(inValue)
        End Function
        
        ''' <summary>
        ''' Message form of the BF3 macro live update. It forwards the request unchanged.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Function LiveUpdatemseBF3Macro(ByVal request As DORMELIO.MseService.LiveUpdatemseBF3MacroRequest) As DORMELIO.MseService.LiveUpdatemseBF3MacroResponse Implements DORMELIO.MseService.WebServiceSoap.LiveUpdatemseBF3Macro
            Return MyBase.Channel.LiveUpdatemseBF3Macro(request)
        End Function
        
        ''' <summary>
        ''' Sends one macro and returns the mseBF3MacroDto from the reply instead of a flag, so the
        ''' caller can replace its local copy with what the service sends back.
        ''' </summary>
        Public Function LiveUpdatemseBF3Macro(ByVal clientUserDto As DORMELIO.MseService.mseUserDto, ByVal clientBF3Macro As DORMELIO.MseService.mseBF3MacroDto) As DORMELIO.MseService.mseBF3MacroDto
            Dim inValue As DORMELIO.MseService.LiveUpdatemseBF3MacroRequest = New DORMELIO.MseService.LiveUpdatemseBF3MacroRequest()
            inValue.Body = New DORMELIO.MseService.LiveUpdatemseBF3MacroRequestBody()
            inValue.Body.clientUserDto = clientUserDto
            inValue.Body.clientBF3Macro = clientBF3Macro
            Dim retVal As DORMELIO.MseService.LiveUpdatemseBF3MacroResponse = CType(Me,DORMELIO.MseService.WebServiceSoap).LiveUpdatemseBF3Macro(inValue)
            ' Nothing here means the reply had no macro in it. Callers that overwrite their local
            ' copy with this value should check for Nothing first.
            Return retVal.Body.LiveUpdatemseBF3MacroResult
        End Function
        
        ''' <summary>
        ''' Async message form of the macro live update. To use it, the caller builds a
        ''' LiveUpdatemseBF3MacroRequest, fills in its Body, and reads
        ''' Body.LiveUpdatemseBF3MacroResult from the awaited response.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Function LiveUpdatemseBF3MacroAsync(ByVal request As DORMELIO.MseService.LiveUpdatemseBF3MacroRequest) As System.Threading.Tasks.Task(Of DORMELIO.MseService.LiveUpdatemseBF3MacroResponse) Implements DORMELIO.MseService.WebServiceSoap.LiveUpdatemseBF3MacroAsync
            Return MyBase.Channel.LiveUpdatemseBF3MacroAsync(request)
        End Function
        
    End Class
    
End Namespace
