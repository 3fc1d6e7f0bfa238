Option Strict On
Option Explicit On


Namespace MseService
    
    Partial Public Class WebServiceSoapClient
        Inherits System.ServiceModel.ClientBase(Of DORMELIO.MseService.WebServiceSoap)
        Implements DORMELIO.MseService.WebServiceSoap
        
        ''' <summary>
        ''' Sends per-user settings to a SOAP service and returns what the server replies, with
        ''' WCF's ClientBase handling the channel. Each operation has four members. A request-level
        ''' pair passes a prebuilt Request message straight to MyBase.Channel. A convenience pair
        ''' builds that Request and its Body from plain arguments. The convenience members call back
        ''' through this object cast to WebServiceSoap, so a call goes from convenience overload to
        ''' interface implementation to channel; the blocking forms unwrap one result from the
        ''' response Body, while the asynchronous forms return the whole response Task for the
        ''' caller to unwrap.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Overloads Function UpdatemseAAPGProfile(ByVal request As DORMELIO.MseService.UpdatemseAAPGProfileRequest) As DORMELIO.MseService.UpdatemseAAPGProfileResponse Implements DORMELIO.MseService.WebServiceSoap.UpdatemseAAPGProfile
            ' Hands the caller's message to the ClientBase channel unchanged. Nothing here creates
            ' or inspects the Body, so everything sent comes from the Request object the caller
            ' built.
            Return MyBase.Channel.UpdatemseAAPGProfile(request)
        End Function
        
        ''' <summary>
        ''' Convenience save for a profile. It puts the user DTO and the profile DTO in one message
        ''' and reduces the reply to the Boolean result the server sends back.
        ''' </summary>
        Public Overloads Function UpdatemseAAPGProfile(ByVal clientUserDto As DORMELIO.MseService.mseUserDto, ByVal clientAAPGProfile As DORMELIO.MseService.mseAAPGProfileDto) As Boolean
            Dim inValue As DORMELIO.MseService.UpdatemseAAPGProfileRequest = New DORMELIO.MseService.UpdatemseAAPGProfileRequest()
            ' Both arguments travel inside this Body object, so it is created before the two
            ' fields below are assigned to it.
            inValue.Body = New DORMELIO.MseService.UpdatemseAAPGProfileRequestBody()
            inValue.Body.clientUserDto = clientUserDto
            inValue.Body.clientAAPGProfile = clientAAPGProfile
            ' Goes through the WebServiceSoap interface rather than the channel directly. The
            ' request therefore passes through the Implements method above, and any change made
            ' there also covers this overload.
            Dim retVal As DORMELIO.MseService.UpdatemseAAPGProfileResponse = CType(Me,DORMELIO.MseService.WebServiceSoap).UpdatemseAAPGProfile(inValue)
            ' Body is read without a check, so a reply with no body raises NullReferenceException
            ' here instead of producing a False result.
            Return retVal.Body.UpdatemseAAPGProfileResult
        End Function
        
        ''' <summary>
        ''' Asynchronous request-level form. It returns the channel's Task as is, so completion,
        ''' faults and cancellation are exactly what the channel reports.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Overloads Function UpdatemseAAPGProfileAsync(ByVal request As DORMELIO.MseService.UpdatemseAAPGProfileRequest) As System.Threading.Tasks.Task(Of DORMELIO.MseService.UpdatemseAAPGProfileResponse) Implements DORMELIO.MseService.WebServiceSoap.UpdatemseAAPGProfileAsync
            Return MyBase.Channel.UpdatemseAAPGProfileAsync(request)
        End Function
        
        ''' <summary>
        ''' Builds the same message as the blocking profile overload but does not unwrap the reply.
        ''' The caller awaits the Task and reads Body.UpdatemseAAPGProfileResult from the completed
        ''' response.
        ''' </summary>
        Public Overloads Function UpdatemseAAPGProfileAsync(ByVal clientUserDto As DORMELIO.MseService.mseUserDto, ByVal clientAAPGProfile As DORMELIO.MseService.mseAAPGProfileDto) As System.Threading.Tasks.Task(Of DORMELIO.MseService.UpdatemseAAPGProfileResponse)
            Dim inValue As DORMELIO.MseService.UpdatemseAAPGProfileRequest = New DORMELIO.MseService.UpdatemseAAPGProfileRequest()
            inValue.Body = New DORMELIO.MseService.UpdatemseAAPGProfileRequestBody()
            inValue.Body.clientUserDto = clientUserDto
            inValue.Body.clientAAPGProfile = clientAAPGProfile
            ' The message is fully built before this line runs, so the returned Task covers only
            ' the exchange with the server and not the assembly of the Request.
            Return CType(Me,DORMELIO.MseService.WebServiceSoap).UpdatemseAAPGProfileAsync(inValue)
        End Function
        
        ''' <summary>
        ''' Request-level save of user options. The caller supplies the whole
        ''' UpdatemseAAPGUserOptionRequest and gets back the raw response, Body included.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Overloads Function UpdatemseAAPGUserOption(ByVal request As DORMELIO.MseService.UpdatemseAAPGUserOptionRequest) As DORMELIO.MseService.UpdatemseAAPGUserOptionResponse Implements DORMELIO.MseService.WebServiceSoap.UpdatemseAAPGUserOption
            Return MyBase.Channel.UpdatemseAAPGUserOption(request)
        End Function
        
        ''' <summary>
        ''' Saves an options DTO for the given user and reports success as a Boolean.
        ''' LiveUpdatemseAAPGUserOption sends the same two arguments but returns an options DTO
        ''' instead.
        ''' </summary>
        Public Overloads Function UpdatemseAAPGUserOption(ByVal clientUserDto As DORMELIO.MseService.mseUserDto, ByVal clientAAPGUserOption As DORMELIO.MseService.mseAAPGUserOptionDto) As Boolean
            Dim inValue As DORMELIO.MseService.UpdatemseAAPGUserOptionRequest = New DORMELIO.MseService.UpdatemseAAPGUserOptionRequest()
            inValue.Body = New DORMELIO.MseService.UpdatemseAAPGUserOptionRequestBody()
            inValue.Body.clientUserDto = clientUserDto
            inValue.Body.clientAAPGUserOption = clientAAPGUserOption
            ' Routed through the interface so that the Implements member above is the one place
            ' where the blocking user-option request reaches the channel.
            Dim retVal As DORMELIO.MseService.UpdatemseAAPGUserOptionResponse = CType(Me,DORMELIO.MseService.WebServiceSoap).UpdatemseAAPGUserOption(inValue)
            Return retVal.Body.UpdatemseAAPGUserOptionResult
        End Function
        
        ''' <summary>
        ''' Asynchronous request-level options save. It forwards to
        ''' Channel.UpdatemseAAPGUserOptionAsync and adds no continuation, so the caller awaits the
        ''' channel's own Task.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Overloads Function UpdatemseAAPGUserOptionAsync(ByVal request As DORMELIO.MseService.UpdatemseAAPGUserOptionRequest) As System.Threading.Tasks.Task(Of DORMELIO.MseService.UpdatemseAAPGUserOptionResponse) Implements DORMELIO.MseService.WebServiceSoap.UpdatemseAAPGUserOptionAsync
            Return MyBase.Channel.UpdatemseAAPGUserOptionAsync(request)
        End Function
        
        ''' <summary>
        ''' Asynchronous options save. The Boolean is not unwrapped here; after completion it sits
        ''' in Result.Body.UpdatemseAAPGUserOptionResult.
        ''' </summary>
        Public Overloads Function UpdatemseAAPGUserOptionAsync(ByVal clientUserDto As DORMELIO.MseService.mseUserDto, ByVal clientAAPGUserOption As DORMELIO.MseService.mseAAPGUserOptionDto) As System.Threading.Tasks.Task(Of DORMELIO.MseService.UpdatemseAAPGUserOptionResponse)
            Dim inValue As DORMELIO.MseService.UpdatemseAAPGUserOptionRequest = New DORMELIO.MseService.UpdatemseAAPGUserOptionRequest()
            inValue.Body = New DORMELIO.MseService.UpdatemseAAPGUserOptionRequestBody()
            inValue.Body.clientUserDto = clientUserDto
            inValue.Body.clientAAPGUserOption = clientAAPGUserOption
            Return CType(Me,DORMELIO.MseService.WebServiceSoap).UpdatemseAAPGUserOptionAsync(inValue)
        End Function
        
        ''' <summary>
        ''' Request-level live options update. Its Request and Response types are separate from
        ''' those of UpdatemseAAPGUserOption, although its Body carries the same two fields.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Overloads Function LiveUpdatemseAAPGUserOption(ByVal request As DORMELIO.MseService.LiveUpdatemseAAPGUserOptionRequest) As DORMELIO.MseService.LiveUpdatemseAAPGUserOptionResponse Implements DORMELIO.MseService.WebServiceSoap.LiveUpdatemseAAPGUserOption
            Return MyBase.Channel.LiveUpdatemseAAPGUserOption(request)
        End Function
        
        ''' <summary>
        ''' Differs from UpdatemseAAPGUserOption only in its reply. Instead of a Boolean it returns
        ''' the mseAAPGUserOptionDto deserialized from the server's answer, which is a different
        ''' object from clientAAPGUserOption.
        ''' </summary>
        Public Overloads Function LiveUpdatemseAAPGUserOption(ByVal clientUserDto As DORMELIO.MseService.mseUserDto, ByVal clientAAPGUserOption As DORMELIO.MseService.mseAAPGUserOptionDto) As DORMELIO.MseService.mseAAPGUserOptionDto
            Dim inValue As DORMELIO.MseService.LiveUpdatemseAAPGUserOptionRequest = New DORMELIO.MseService.LiveUpdatemseAAPGUserOptionRequest()
            inValue.Body = New DORMELIO.MseService.LiveUpdatemseAAPGUserOptionRequestBody()
            inValue.Body.clientUserDto = clientUserDto
            inValue.Body.clientAAPGUserOption = clientAAPGUserOption
            ' Calling through the interface keeps the blocking and asynchronous live updates on
            ' the same dispatch path: convenience overload, then Implements member, then channel.
            Dim retVal As DORMELIO.MseService.LiveUpdatemseAAPGUserOptionResponse = CType(Me,DORMELIO.MseService.WebServiceSoap).LiveUpdatemseAAPGUserOption(inValue)
            ' The returned DTO is taken from the response Body, and Body itself is not tested for
            ' Nothing before it is read.
            Return retVal.Body.LiveUpdatemseAAPGUserOptionResult
        End Function
        
        ''' <summary>
        ''' Asynchronous request-level live options update. The returned Task yields the full
        ''' LiveUpdatemseAAPGUserOptionResponse rather than the DTO.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Overloads Function LiveUpdatemseAAPGUserOptionAsync(ByVal request As DORMELIO.MseService.LiveUpdatemseAAPGUserOptionRequest) As System.Threading.Tasks.Task(Of DORMELIO.MseService.LiveUpdatemseAAPGUserOptionResponse) Implements DORMELIO.MseService.WebServiceSoap.LiveUpdatemseAAPGUserOptionAsync
            Return MyBase.Channel.LiveUpdatemseAAPGUserOptionAsync(request)
        End Function
        
        ''' <summary>
        ''' Asynchronous live options update. The server's DTO is reached through the completed
        ''' Task's Body.LiveUpdatemseAAPGUserOptionResult.
        ''' </summary>
        Public Overloads Function LiveUpdatemseAAPGUserOptionAsync(ByVal clientUserDto As DORMELIO.MseService.mseUserDto, ByVal clientAAPGUserOption As DORMELIO.MseService.mseAAPGUserOptionDto) As System.Threading.Tasks.Task(Of DORMELIO.MseService.LiveUpdatemseAAPGUserOptionResponse)
            Dim inValue As DORMELIO.MseService.LiveUpdatemseAAPGUserOptionRequest = New DORMELIO.MseService.LiveUpdatemseAAPGUserOptionRequest()
            inValue.Body = New DORMELIO.MseService.LiveUpdatemseAAPGUserOptionRequestBody()
            inValue.Body.clientUserDto = clientUserDto
            inValue.Body.clientAAPGUserOption = clientAAPGUserOption
            Return CType(Me,DORMELIO.MseService.WebServiceSoap).LiveUpdatemseAAPGUserOptionAsync(inValue)
        End Function
        
        ''' <summary>
        ''' Request-level save of a revive macro. It passes the message straight to the channel,
        ''' mirroring the profile and user-option members above.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Overloads Function UpdatemseAAPGReviveMacro(ByVal request As DORMELIO.MseService.UpdatemseAAPGReviveMacroRequest) As DORMELIO.MseService.UpdatemseAAPGReviveMacroResponse Implements DORMELIO.MseService.WebServiceSoap.UpdatemseAAPGReviveMacro
            Return MyBase.Channel.UpdatemseAAPGReviveMacro(request)
        End Function
        
        ''' <summary>
        ''' Saves a revive macro for the user. The user DTO goes alongside the macro in the same
        ''' Body, and the reply is reduced to a Boolean.
        ''' </summary>
        Public Overloads Function UpdatemseAAPGReviveMacro(ByVal clientUserDto As DORMELIO.MseService.mseUserDto, ByVal clientAAPGReviveMacro As DORMELIO.MseService.mseAAPGReviveMacroDto) As Boolean
            Dim inValue As DORMELIO.MseService.UpdatemseAAPGReviveMacroRequest = New DORMELIO.MseService.UpdatemseAAPGReviveMacroRequest()
            inValue.Body = New DORMELIO.MseService.UpdatemseAAPGReviveMacroRequestBody()
            inValue.Body.clientUserDto = clientUserDto
            inValue.Body.clientAAPGReviveMacro = clientAAPGReviveMacro
            ' The interface cast sends the request through UpdatemseAAPGReviveMacro(request)
            ' above, which is the member that actually touches MyBase.Channel.
            Dim retVal As DORMELIO.MseService.UpdatemseAAPGReviveMacroResponse = CType(Me,DORMELIO.MseService.WebServiceSoap).UpdatemseAAPGReviveMacro(inValue)
            Return retVal.Body.UpdatemseAAPGReviveMacroResult
        End Function
        
        ''' <summary>
        ''' Asynchronous request-level revive macro save. It returns the channel's Task without
        ''' wrapping or awaiting it.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Overloads Function UpdatemseAAPGReviveMacroAsync(ByVal request As DORMELIO.MseService.UpdatemseAAPGReviveMacroRequest) As System.Threading.Tasks.Task(Of DORMELIO.MseService.UpdatemseAAPGReviveMacroResponse) Implements DORMELIO.MseService.WebServiceSoap.UpdatemseAAPGReviveMacroAsync
            Return MyBase.Channel.UpdatemseAAPGReviveMacroAsync(request)
        End Function
        
        ''' <summary>
        ''' Asynchronous revive macro save. The Boolean is read by the caller from the response Body
        ''' once the Task completes.
        ''' </summary>
        Public Overloads Function UpdatemseAAPGReviveMacroAsync(ByVal clientUserDto As DORMELIO.MseService.mseUserDto, ByVal clientAAPGReviveMacro As DORMELIO.MseService.mseAAPGReviveMacroDto) As System.Threading.Tasks.Task(Of DORMELIO.MseService.UpdatemseAAPGReviveMacroResponse)
            Dim inValue As DORMELIO.MseService.UpdatemseAAPGReviveMacroRequest = New DORMELIO.MseService.UpdatemseAAPGReviveMacroRequest()
            inValue.Body = New DORMELIO.MseService.UpdatemseAAPGReviveMacroRequestBody()
            inValue.Body.clientUserDto = clientUserDto
            inValue.Body.clientAAPGReviveMacro = clientAAPGReviveMacro
            Return CType(Me,DORMELIO.MseService.WebServiceSoap).UpdatemseAAPGReviveMacroAsync(inValue)
        End Function
        
        ''' <summary>
        ''' Request-level live revive macro update. Its response carries a mseAAPGReviveMacroDto
        ''' rather than a Boolean.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Overloads Function LiveUpdatemseAAPGReviveMacro(ByVal request As DORMELIO.MseService.LiveUpdatemseAAPGReviveMacroRequest) As DORMELIO.MseService.LiveUpdatemseAAPGReviveMacroResponse Implements DORMELIO.MseService.WebServiceSoap.LiveUpdatemseAAPGReviveMacro
            Return MyBase.Channel.LiveUpdatemseAAPGReviveMacro(request)
        End Function
        
        ''' <summary>
        ''' Sends the user and macro like UpdatemseAAPGReviveMacro but returns the macro DTO from
        ''' the reply. That DTO is a freshly deserialized object, not the argument passed in.
        ''' </summary>
        Public Overloads Function LiveUpdatemseAAPGReviveMacro(ByVal clientUserDto As DORMELIO.MseService.mseUserDto, ByVal clientAAPGReviveMacro As DORMELIO.MseService.mseAAPGReviveMacroDto) As DORMELIO.MseService.mseAAPGReviveMacroDto
            Dim inValue As DORMELIO.MseService.LiveUpdatemseAAPGReviveMacroRequest = New DORMELIO.MseService.LiveUpdatemseAAPGReviveMacroRequest()
            inValue.Body = New DORMELIO.MseService.LiveUpdatemseAAPGReviveMacroRequestBody()
            inValue.Body.clientUserDto = clientUserDto
            inValue.Body.clientAAPGReviveMacro = clientAAPGReviveMacro
            Dim retVal As DORMELIO.MseService.LiveUpdatemseAAPGReviveMacroResponse = CType(Me,DORMELIO.MseService.WebServiceSoap).LiveUpdatemseAAPGReviveMacro(inValue)
            ' As with the other blocking members, an exception from the channel or a missing Body
            ' stops the call before any DTO is returned.
            Return retVal.Body.LiveUpdatemseAAPGReviveMacroResult
        End Function
        
        ''' <summary>
        ''' Asynchronous request-level live revive update. The channel's Task is returned directly
        ''' to the caller.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Overloads Function LiveUpdatemseAAPGReviveMacroAsync(ByVal request As DORMELIO.MseService.LiveUpdatemseAAPGReviveMacroRequest) As System.Threading.Tasks.Task(Of DORMELIO.MseService.LiveUpdatemseAAPGReviveMacroResponse) Implements DORMELIO.MseService.WebServiceSoap.LiveUpdatemseAAPGReviveMacroAsync
            Return MyBase.Channel.LiveUpdatemseAAPGReviveMacroAsync(request)
        End Function
        
        ''' <summary>
        ''' Asynchronous live revive update. The macro DTO is read from
        ''' Body.LiveUpdatemseAAPGReviveMacroResult after the Task finishes.
        ''' </summary>
        Public Overloads Function LiveUpdatemseAAPGReviveMacroAsync(ByVal clientUserDto As DORMELIO.MseService.mseUserDto, ByVal clientAAPGReviveMacro As DORMELIO.MseService.mseAAPGReviveMacroDto) As System.Threading.Tasks.Task(Of DORMELIO.MseService.LiveUpdatemseAAPGReviveMacroResponse)
            Dim inValue As DORMELIO.MseService.LiveUpdatemseAAPGReviveMacroRequest = New DORMELIO.MseService.LiveUpdatemseAAPGReviveMacroRequest()
            inValue.Body = New DORMELIO.MseService.LiveUpdatemseAAPGReviveMacroRequestBody()
            inValue.Body.clientUserDto = clientUserDto
            inValue.Body.clientAAPGReviveMacro = clientAAPGReviveMacro
            Return CType(Me,DORMELIO.MseService.WebServiceSoap).LiveUpdatemseAAPGReviveMacroAsync(inValue)
        End Function
        
        ''' <summary>
        ''' Request-level save of an auto-spot macro. It forwards the caller's Request unchanged to
        ''' MyBase.Channel.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Overloads Function UpdatemseAAPGAutoSpotMacro(ByVal request As DORMELIO.MseService.UpdatemseAAPGAutoSpotMacroRequest) As DORMELIO.MseService.UpdatemseAAPGAutoSpotMacroResponse Implements DORMELIO.MseService.WebServiceSoap.UpdatemseAAPGAutoSpotMacro
            Return MyBase.Channel.UpdatemseAAPGAutoSpotMacro(request)
        End Function
        
        ''' <summary>
        ''' Saves an auto-spot macro for the user and returns the server's Boolean. The same user
        ''' DTO is sent with every macro kind in this class.
        ''' </summary>
        Public Overloads Function UpdatemseAAPGAutoSpotMacro(ByVal clientUserDto As DORMELIO.MseService.mseUserDto, ByVal clientAAPGAutoSpotMacro As DORMELIO.MseService.mseAAPGAutoSpotMacroDto) As Boolean
            Dim inValue As DORMELIO.MseService.UpdatemseAAPGAutoSpotMacroRequest = New DORMELIO.MseService.UpdatemseAAPGAutoSpotMacroRequest()
            inValue.Body = New DORMELIO.MseService.UpdatemseAAPGAutoSpotMacroRequestBody()
            inValue.Body.clientUserDto = clientUserDto
            inValue.Body.clientAAPGAutoSpotMacro = clientAAPGAutoSpotMacro
            ' Dispatches through WebServiceSoap so that the Implements member above stays the
            ' single route to the channel for this operation.
            Dim retVal As DORMELIO.MseService.UpdatemseAAPGAutoSpotMacroResponse = CType(Me,DORMELIO.MseService.WebServiceSoap).UpdatemseAAPGAutoSpotMacro(inValue)
            Return retVal.Body.UpdatemseAAPGAutoSpotMacroResult
        End Function
        
        ''' <summary>
        ''' Asynchronous request-level auto-spot save. It returns whatever Task the channel
        ''' produces.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Overloads Function UpdatemseAAPGAutoSpotMacroAsync(ByVal request As DORMELIO.MseService.UpdatemseAAPGAutoSpotMacroRequest) As System.Threading.Tasks.Task(Of DORMELIO.MseService.UpdatemseAAPGAutoSpotMacroResponse) Implements DORMELIO.MseService.WebServiceSoap.UpdatemseAAPGAutoSpotMacroAsync
            Return MyBase.Channel.UpdatemseAAPGAutoSpotMacroAsync(request)
        End Function
        
        ''' <summary>
        ''' Asynchronous auto-spot save. It returns the full response Task, so the caller unwraps
        ''' Body.UpdatemseAAPGAutoSpotMacroResult itself.
        ''' </summary>
        Public Overloads Function UpdatemseAAPGAutoSpotMacroAsync(ByVal clientUserDto As DORMELIO.MseService.mseUserDto, ByVal clientAAPGAutoSpotMacro As DORMELIO.MseService.mseAAPGAutoSpotMacroDto) As System.Threading.Tasks.Task(Of DORMELIO.MseService.UpdatemseAAPGAutoSpotMacroResponse)
            Dim inValue As DORMELIO.MseService.UpdatemseAAPGAutoSpotMacroRequest = New DORMELIO.MseService.UpdatemseAAPGAutoSpotMacroRequest()
            inValue.Body = New DORMELIO.MseService.UpdatemseAAPGAutoSpotMacroRequestBody()
            inValue.Body.clientUserDto = clientUserDto
            inValue.Body.clientAAPGAutoSpotMacro = clientAAPGAutoSpotMacro
            Return CType(Me,DORMELIO.MseService.WebServiceSoap).UpdatemseAAPGAutoSpotMacroAsync(inValue)
        End Function
        
        ''' <summary>
        ''' Request-level live auto-spot update. The response type carries a mseAAPGAutoSpotMacroDto
        ''' result.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Overloads Function LiveUpdatemseAAPGAutoSpotMacro(ByVal request As DORMELIO.MseService.LiveUpdatemseAAPGAutoSpotMacroRequest) As DORMELIO.MseService.LiveUpdatemseAAPGAutoSpotMacroResponse Implements DORMELIO.MseService.WebServiceSoap.LiveUpdatemseAAPGAutoSpotMacro
            Return MyBase.Channel.LiveUpdatemseAAPGAutoSpotMacro(request)
        End Function
        
        ''' <summary>
        ''' Live auto-spot update. It sends user and macro together and returns the macro DTO
        ''' deserialized from the server's reply.
        ''' </summary>
        Public Overloads Function LiveUpdatemseAAPGAutoSpotMacro(ByVal clientUserDto As DORMELIO.MseService.mseUserDto, ByVal clientAAPGAutoSpotMacro As DORMELIO.MseService.mseAAPGAutoSpotMacroDto) As DORMELIO.MseService.mseAAPGAutoSpotMacroDto
            Dim inValue As DORMELIO.MseService.LiveUpdatemseAAPGAutoSpotMacroRequest = New DORMELIO.MseService.LiveUpdatemseAAPGAutoSpotMacroRequest()
            inValue.Body = New DORMELIO.MseService.LiveUpdatemseAAPGAutoSpotMacroRequestBody()
            inValue.Body.clientUserDto = clientUserDto
            inValue.Body.clientAAPGAutoSpotMacro = clientAAPGAutoSpotMacro
            Dim retVal As DORMELIO.MseService.LiveUpdatemseAAPGAutoSpotMacroResponse = CType(Me,DORMELIO.MseService.WebServiceSoap).LiveUpdatemseAAPGAutoSpotMacro(inValue)
            ' Unwraps the macro DTO from the response Body; the response itself is discarded once
            ' the result is taken.
            Return retVal.Body.LiveUpdatemseAAPGAutoSpotMacroResult
        End Function
        
        ''' <summary>
        ''' Asynchronous request-level live auto-spot update. The channel's Task passes through
        ''' unchanged.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Overloads Function LiveUpdatemseAAPGAutoSpotMacroAsync(ByVal request As DORMELIO.MseService.LiveUpdatemseAAPGAutoSpotMacroRequest) As System.Threading.Tasks.Task(Of DORMELIO.MseService.LiveUpdatemseAAPGAutoSpotMacroResponse) Implements DORMELIO.MseService.WebServiceSoap.LiveUpdatemseAAPGAutoSpotMacroAsync
            Return MyBase.Channel.LiveUpdatemseAAPGAutoSpotMacroAsync(request)
        End Function
        
        ''' <summary>
        ''' Asynchronous live auto-spot update. The DTO is available from the completed response's
        ''' Body, not as the Task's own result.
        ''' </summary>
        Public Overloads Function LiveUpdatemseAAPGAutoSpotMacroAsync(ByVal clientUserDto As DORMELIO.MseService.mseUserDto, ByVal clientAAPGAutoSpotMacro As DORMELIO.MseService.mseAAPGAutoSpotMacroDto) As System.Threading.Tasks.Task(Of DORMELIO.MseService.LiveUpdatemseAAPGAutoSpotMacroResponse)
            Dim inValue As DORMELIO.MseService.LiveUpdatemseAAPGAutoSpotMacroRequest = New DORMELIO.MseService.LiveUpdatemseAAPGAutoSpotMacroRequest()
            inValue.Body = New DORMELIO.MseService.LiveUpdatemseAAPGAutoSpotMacroRequestBody()
            inValue.Body.clientUserDto = clientUserDto
            inValue.Body.clientAAPGAutoSpotMacro = clientAAPGAutoSpotMacro
            Return CType(Me,DORMELIO.MseService.WebServiceSoap).LiveUpdatemseAAPGAutoSpotMacroAsync(inValue)
        End Function
        
        ''' <summary>
        ''' Request-level save of a turn macro. It is the same shape as the other macro saves and
        ''' forwards straight to the channel.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Overloads Function UpdatemseAAPGTurnMacro(ByVal request As DORMELIO.MseService.UpdatemseAAPGTurnMacroRequest) As DORMELIO.MseService.UpdatemseAAPGTurnMacroResponse Implements DORMELIO.MseService.WebServiceSoap.UpdatemseAAPGTurnMacro
            Return MyBase.Channel.UpdatemseAAPGTurnMacro(request)
        End Function
        
        ''' <summary>
        ''' Saves a turn macro for the user and reduces the reply to the Boolean in
        ''' Body.UpdatemseAAPGTurnMacroResult.
        ''' </summary>
        Public Overloads Function UpdatemseAAPGTurnMacro(ByVal clientUserDto As DORMELIO.MseService.mseUserDto, ByVal clientAAPGTurnMacro As DORMELIO.MseService.mseAAPGTurnMacroDto) As Boolean
            Dim inValue As DORMELIO.MseService.UpdatemseAAPGTurnMacroRequest = New DORMELIO.MseService.UpdatemseAAPGTurnMacroRequest()
            inValue.Body = New DORMELIO.MseService.UpdatemseAAPGTurnMacroRequestBody()
            inValue.Body.clientUserDto = clientUserDto
            inValue.Body.clientAAPGTurnMacro = clientAAPGTurnMacro
            ' Interface dispatch sends this request through the Implements member above and not
            ' directly to the channel.
            Dim retVal As DORMELIO.MseService.UpdatemseAAPGTurnMacroResponse = CType(Me,DORMELIO.MseService.WebServiceSoap).UpdatemseAAPGTurnMacro(inValue)
            Return retVal.Body.UpdatemseAAPGTurnMacroResult
        End Function
        
        ''' <summary>
        ''' Asynchronous request-level turn macro save. It returns the channel's Task directly.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Overloads Function UpdatemseAAPGTurnMacroAsync(ByVal request As DORMELIO.MseService.UpdatemseAAPGTurnMacroRequest) As System.Threading.Tasks.Task(Of DORMELIO.MseService.UpdatemseAAPGTurnMacroResponse) Implements DORMELIO.MseService.WebServiceSoap.UpdatemseAAPGTurnMacroAsync
            Return MyBase.Channel.UpdatemseAAPGTurnMacroAsync(request)
        End Function
        
        ''' <summary>
        ''' Asynchronous turn macro save. Callers await the response and read the Boolean from its
        ''' Body.
        ''' </summary>
        Public Overloads Function UpdatemseAAPGTurnMacroAsync(ByVal clientUserDto As DORMELIO.MseService.mseUserDto, ByVal clientAAPGTurnMacro As DORMELIO.MseService.mseAAPGTurnMacroDto) As System.Threading.Tasks.Task(Of DORMELIO.MseService.UpdatemseAAPGTurnMacroResponse)
            Dim inValue As DORMELIO.MseService.UpdatemseAAPGTurnMacroRequest = New DORMELIO.MseService.UpdatemseAAPGTurnMacroRequest()
            inValue.Body = New DORMELIO.MseService.UpdatemseAAPGTurnMacroRequestBody()
            inValue.Body.clientUserDto = clientUserDto
            inValue.Body.clientAAPGTurnMacro = clientAAPGTurnMacro
            Return CType(Me,DORMELIO.MseService.WebServiceSoap).UpdatemseAAPGTurnMacroAsync(inValue)
        End Function
        
        ''' <summary>
        ''' Request-level live turn macro update. It replies with a response whose Body holds a
        ''' mseAAPGTurnMacroDto.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Overloads Function LiveUpdatemseAAPGTurnMacro(ByVal request As DORMELIO.MseService.LiveUpdatemseAAPGTurnMacroRequest) As DORMELIO.MseService.LiveUpdatemseAAPGTurnMacroResponse Implements DORMELIO.MseService.WebServiceSoap.LiveUpdatemseAAPGTurnMacro
            Return MyBase.Channel.LiveUpdatemseAAPGTurnMacro(request)
        End Function
        
        ''' <summary>
        ''' Live turn macro update. It returns the server's turn macro DTO instead of the save
        ''' overload's Boolean.
        ''' </summary>
        Public Overloads Function LiveUpdatemseAAPGTurnMacro(ByVal clientUserDto As DORMELIO.MseService.mseUserDto, ByVal clientAAPGTurnMacro As DORMELIO.MseService.mseAAPGTurnMacroDto) As DORMELIO.MseService.mseAAPGTurnMacroDto
            Dim inValue As DORMELIO.MseService.LiveUpdatemseAAPGTurnMacroRequest = New DORMELIO.MseService.LiveUpdatemseAAPGTurnMacroRequest()
            inValue.Body = New DORMELIO.MseService.LiveUpdatemseAAPGTurnMacroRequestBody()
            inValue.Body.clientUserDto = clientUserDto
            inValue.Body.clientAAPGTurnMacro = clientAAPGTurnMacro
            Dim retVal As DORMELIO.MseService.LiveUpdatemseAAPGTurnMacroResponse = CType(Me,DORMELIO.MseService.WebServiceSoap).LiveUpdatemseAAPGTurnMacro(inValue)
            ' The result comes from retVal.Body alone; no other part of the response is examined.
            Return retVal.Body.LiveUpdatemseAAPGTurnMacroResult
        End Function
        
        ''' <summary>
        ''' Asynchronous request-level live turn update. The channel's Task is handed back
        ''' unchanged.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Overloads Function LiveUpdatemseAAPGTurnMacroAsync(ByVal request As DORMELIO.MseService.LiveUpdatemseAAPGTurnMacroRequest) As System.Threading.Tasks.Task(Of DORMELIO.MseService.LiveUpdatemseAAPGTurnMacroResponse) Implements DORMELIO.MseService.WebServiceSoap.LiveUpdatemseAAPGTurnMacroAsync
            Return MyBase.Channel.LiveUpdatemseAAPGTurnMacroAsync(request)
        End Function
        
        ''' <summary>
        ''' Asynchronous live turn update. The DTO is reached through
        ''' Body.LiveUpdatemseAAPGTurnMacroResult on the completed response.
        ''' </summary>
        Public Overloads Function LiveUpdatemseAAPGTurnMacroAsync(ByVal clientUserDto As DORMELIO.MseService.mseUserDto, ByVal clientAAPGTurnMacro As DORMELIO.MseService.mseAAPGTurnMacroDto) As System.Threading.Tasks.Task(Of DORMELIO.MseService.LiveUpdatemseAAPGTurnMacroResponse)
            Dim inValue As DORMELIO.MseService.LiveUpdatemseAAPGTurnMacroRequest = New DORMELIO.MseService.LiveUpdatemseAAPGTurnMacroRequest()
            inValue.Body = New DORMELIO.MseService.LiveUpdatemseAAPGTurnMacroRequestBody()
            inValue.Body.clientUserDto = clientUserDto
            inValue.Body.clientAAPGTurnMacro = clientAAPGTurnMacro
            Return CType(Me,DORMELIO.MseService.WebServiceSoap).LiveUpdatemseAAPGTurnMacroAsync(inValue)
        End Function
        
        ''' <summary>
        ''' This request-level member is named MseService_WebServiceSoap_UpdateLiveGame, so on this
        ''' class the name UpdateLiveGame means the mseUserDto overload below. Code that holds a
        ''' WebServiceSoap reference still reaches this member as UpdateLiveGame.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Function MseService_WebServiceSoap_UpdateLiveGame(ByVal request As DORMELIO.MseService.UpdateLiveGameRequest) As DORMELIO.MseService.UpdateLiveGameResponse Implements DORMELIO.MseService.WebServiceSoap.UpdateLiveGame
            Return MyBase.Channel.UpdateLiveGame(request)
        End Function
        
        ''' <summary>
        ''' Sends only the user DTO and returns the mseUserDto from the reply, which is a
        ''' deserialized object separate from the argument. No second DTO is involved, unlike the
        ''' macro and option members.
        ''' </summary>
        Public Overloads Function UpdateLiveGame(ByVal clientUserDto As DORMELIO.MseService.mseUserDto) As DORMELIO.MseService.mseUserDto
            Dim inValue As DORMELIO.MseService.UpdateLiveGameRequest = New DORMELIO.MseService.UpdateLiveGameRequest()
            inValue.Body = New DORMELIO.MseService.UpdateLiveGameRequestBody()
            inValue.Body.clientUserDto = clientUserDto
            ' The cast is required here. Without it, UpdateLiveGame(inValue) would look for a
            ' class member named UpdateLiveGame that takes an UpdateLiveGameRequest, and the
            ' member that takes one has a different name.
            Dim retVal As DORMELIO.MseService.UpdateLiveGameResponse = CType(Me,DORMELIO.MseService.WebServiceSoap).UpdateLiveGame(inValue)
            Return retVal.Body.UpdateLiveGameResult
        End Function
        
        ''' <summary>
        ''' Asynchronous request-level live game update. It is reachable under its interface name
        ''' UpdateLiveGameAsync only through a WebServiceSoap reference.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Function MseService_WebServiceSoap_UpdateLiveGameAsync(ByVal request As DORMELIO.MseService.UpdateLiveGameRequest) As System.Threading.Tasks.Task(Of DORMELIO.MseService.UpdateLiveGameResponse) Implements DORMELIO.MseService.WebServiceSoap.UpdateLiveGameAsync
            Return MyBase.Channel.UpdateLiveGameAsync(request)
        End Function
        
        ''' <summary>
        ''' Asynchronous live game update. The user DTO is read by the caller from
        ''' Body.UpdateLiveGameResult after completion.
        ''' </summary>
        Public Overloads Function UpdateLiveGameAsync(ByVal clientUserDto As DORMELIO.MseService.mseUserDto) As System.Threading.Tasks.Task(Of DORMELIO.MseService.UpdateLiveGameResponse)
            Dim inValue As DORMELIO.MseService.UpdateLiveGameRequest = New DORMELIO.MseService.UpdateLiveGameRequest()
            inValue.Body = New DORMELIO.MseService.UpdateLiveGameRequestBody()
            inValue.Body.clientUserDto = clientUserDto
            Return CType(Me,DORMELIO.MseService.WebServiceSoap).UpdateLiveGameAsync(inValue)
        End Function
        
        ''' <summary>
        ''' Request-level keyboard update. Like the live game member, it is renamed on the class and
        ''' bound to UpdateKeyboard only through the interface.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Function MseService_WebServiceSoap_UpdateKeyboard(ByVal request As DORMELIO.MseService.UpdateKeyboardRequest) As DORMELIO.MseService.UpdateKeyboardResponse Implements DORMELIO.MseService.WebServiceSoap.UpdateKeyboard
            Return MyBase.Channel.UpdateKeyboard(request)
        End Function
        
        ''' <summary>
        ''' Sends the whole user DTO and returns the one the server sends back. The keyboard, mouse,
        ''' pad, controller, password and main-option updates all share this single-DTO shape.
        ''' </summary>
        Public Overloads Function UpdateKeyboard(ByVal clientUserDto As DORMELIO.MseService.mseUserDto) As DORMELIO.MseService.mseUserDto
            Dim inValue As DORMELIO.MseService.UpdateKeyboardRequest = New DORMELIO.MseService.UpdateKeyboardRequest()
            inValue.Body = New DORMELIO.MseService.UpdateKeyboardRequestBody()
            inValue.Body.clientUserDto = clientUserDto
            ' The interface cast resolves to MseService_WebServiceSoap_UpdateKeyboard, because the
            ' class's own UpdateKeyboard takes a mseUserDto, not a request.
            Dim retVal As DORMELIO.MseService.UpdateKeyboardResponse = CType(Me,DORMELIO.MseService.WebServiceSoap).UpdateKeyboard(inValue)
            Return retVal.Body.UpdateKeyboardResult
        End Function
        
        ''' <summary>
        ''' Asynchronous request-level keyboard update. It forwards to Channel.UpdateKeyboardAsync
        ''' and returns that Task.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Function MseService_WebServiceSoap_UpdateKeyboardAsync(ByVal request As DORMELIO.MseService.UpdateKeyboardRequest) As System.Threading.Tasks.Task(Of DORMELIO.MseService.UpdateKeyboardResponse) Implements DORMELIO.MseService.WebServiceSoap.UpdateKeyboardAsync
            Return MyBase.Channel.UpdateKeyboardAsync(request)
        End Function
        
        ''' <summary>
        ''' Asynchronous keyboard update. It returns the response Task; the user DTO is in
        ''' Body.UpdateKeyboardResult.
        ''' </summary>
        Public Overloads Function UpdateKeyboardAsync(ByVal clientUserDto As DORMELIO.MseService.mseUserDto) As System.Threading.Tasks.Task(Of DORMELIO.MseService.UpdateKeyboardResponse)
            Dim inValue As DORMELIO.MseService.UpdateKeyboardRequest = New DORMELIO.MseService.UpdateKeyboardRequest()
            inValue.Body = New DORMELIO.MseService.UpdateKeyboardRequestBody()
            inValue.Body.clientUserDto = clientUserDto
            Return CType(Me,DORMELIO.MseService.WebServiceSoap).UpdateKeyboardAsync(inValue)
        End Function
        
        ''' <summary>
        ''' Request-level mouse update. It is renamed on the class and exposed as UpdateMouse
        ''' through WebServiceSoap.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Function MseService_WebServiceSoap_UpdateMouse(ByVal request As DORMELIO.MseService.UpdateMouseRequest) As DORMELIO.MseService.UpdateMouseResponse Implements DORMELIO.MseService.WebServiceSoap.UpdateMouse
            Return MyBase.Channel.UpdateMouse(request)
        End Function
        
        ''' <summary>
        ''' Mouse update. It sends the user DTO and returns the server's user DTO from the reply
        ''' Body.
        ''' </summary>
        Public Overloads Function UpdateMouse(ByVal clientUserDto As DORMELIO.MseService.mseUserDto) As DORMELIO.MseService.mseUserDto
            Dim inValue As DORMELIO.MseService.UpdateMouseRequest = New DORMELIO.MseService.UpdateMouseRequest()
            inValue.Body = New DORMELIO.MseService.UpdateMouseRequestBody()
            inValue.Body.clientUserDto = clientUserDto
            ' Without the cast, this call would bind to the mseUserDto overload's name and fail to
            ' compile with a request argument.
            Dim retVal As DORMELIO.MseService.UpdateMouseResponse = CType(Me,DORMELIO.MseService.WebServiceSoap).UpdateMouse(inValue)
            Return retVal.Body.UpdateMouseResult
        End Function
        
        ''' <summary>
        ''' Asynchronous request-level mouse update. The channel's Task is returned unchanged.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Function MseService_WebServiceSoap_UpdateMouseAsync(ByVal request As DORMELIO.MseService.UpdateMouseRequest) As System.Threading.Tasks.Task(Of DORMELIO.MseService.UpdateMouseResponse) Implements DORMELIO.MseService.WebServiceSoap.UpdateMouseAsync
            Return MyBase.Channel.UpdateMouseAsync(request)
        End Function
        
        ''' <summary>
        ''' Asynchronous mouse update. The caller reads Body.UpdateMouseResult once the Task
        ''' completes.
        ''' </summary>
        Public Overloads Function UpdateMouseAsync(ByVal clientUserDto As DORMELIO.MseService.mseUserDto) As System.Threading.Tasks.Task(Of DORMELIO.MseService.UpdateMouseResponse)
            Dim inValue As DORMELIO.MseService.UpdateMouseRequest = New DORMELIO.MseService.UpdateMouseRequest()
            inValue.Body = New DORMELIO.MseService.UpdateMouseRequestBody()
            inValue.Body.clientUserDto = clientUserDto
            Return CType(Me,DORMELIO.MseService.WebServiceSoap).UpdateMouseAsync(inValue)
        End Function
        
        ''' <summary>
        ''' Request-level pad update. It is reached as UpdatePad only through the interface.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Function MseService_WebServiceSoap_UpdatePad(ByVal request As DORMELIO.MseService.UpdatePadRequest) As DORMELIO.MseService.UpdatePadResponse Implements DORMELIO.MseService.WebServiceSoap.UpdatePad
            Return MyBase.Channel.UpdatePad(request)
        End Function
        
        ''' <summary>
        ''' Pad update. The full user DTO goes out and a user DTO comes back from the server.
        ''' </summary>
        Public Overloads Function UpdatePad(ByVal clientUserDto As DORMELIO.MseService.mseUserDto) As DORMELIO.MseService.mseUserDto
            Dim inValue As DORMELIO.MseService.UpdatePadRequest = New DORMELIO.MseService.UpdatePadRequest()
            inValue.Body = New DORMELIO.MseService.UpdatePadRequestBody()
            inValue.Body.clientUserDto = clientUserDto
            ' Dispatches to MseService_WebServiceSoap_UpdatePad by way of the WebServiceSoap
            ' interface mapping.
            Dim retVal As DORMELIO.MseService.UpdatePadResponse = CType(Me,DORMELIO.MseService.WebServiceSoap).UpdatePad(inValue)
            Return retVal.Body.UpdatePadResult
        End Function
        
        ''' <summary>
        ''' Asynchronous request-level pad update. It returns the channel's Task directly.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Function MseService_WebServiceSoap_UpdatePadAsync(ByVal request As DORMELIO.MseService.UpdatePadRequest) As System.Threading.Tasks.Task(Of DORMELIO.MseService.UpdatePadResponse) Implements DORMELIO.MseService.WebServiceSoap.UpdatePadAsync
            Return MyBase.Channel.UpdatePadAsync(request)
        End Function
        
        ''' <summary>
        ''' Asynchronous pad update. The result is read from the response Body after the Task
        ''' completes.
        ''' </summary>
        Public Overloads Function UpdatePadAsync(ByVal clientUserDto As DORMELIO.MseService.mseUserDto) As System.Threading.Tasks.Task(Of DORMELIO.MseService.UpdatePadResponse)
            Dim inValue As DORMELIO.MseService.UpdatePadRequest = New DORMELIO.MseService.UpdatePadRequest()
            inValue.Body = New DORMELIO.MseService.UpdatePadRequestBody()
            inValue.Body.clientUserDto = clientUserDto
            Return CType(Me,DORMELIO.MseService.WebServiceSoap).UpdatePadAsync(inValue)
        End Function
        
        ''' <summary>
        ''' Request-level controller update. It is named apart from the UpdateController convenience
        ''' overload and bound through Implements.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Function MseService_WebServiceSoap_UpdateController(ByVal request As DORMELIO.MseService.UpdateControllerRequest) As DORMELIO.MseService.UpdateControllerResponse Implements DORMELIO.MseService.WebServiceSoap.UpdateController
            Return MyBase.Channel.UpdateController(request)
        End Function
        
        ''' <summary>
        ''' Controller update. It sends the user DTO and returns the user DTO carried in the reply.
        ''' </summary>
        Public Overloads Function UpdateController(ByVal clientUserDto As DORMELIO.MseService.mseUserDto) As DORMELIO.MseService.mseUserDto
            Dim inValue As DORMELIO.MseService.UpdateControllerRequest = New DORMELIO.MseService.UpdateControllerRequest()
            inValue.Body = New DORMELIO.MseService.UpdateControllerRequestBody()
            inValue.Body.clientUserDto = clientUserDto
            ' The interface cast picks the request-level member, since UpdateController on the
            ' class takes a mseUserDto.
            Dim retVal As DORMELIO.MseService.UpdateControllerResponse = CType(Me,DORMELIO.MseService.WebServiceSoap).UpdateController(inValue)
            Return retVal.Body.UpdateControllerResult
        End Function
        
        ''' <summary>
        ''' Asynchronous request-level controller update. The channel's Task passes through
        ''' unchanged.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Function MseService_WebServiceSoap_UpdateControllerAsync(ByVal request As DORMELIO.MseService.UpdateControllerRequest) As System.Threading.Tasks.Task(Of DORMELIO.MseService.UpdateControllerResponse) Implements DORMELIO.MseService.WebServiceSoap.UpdateControllerAsync
            Return MyBase.Channel.UpdateControllerAsync(request)
        End Function
        
        ''' <summary>
        ''' Asynchronous controller update. The caller reads Body.UpdateControllerResult after
        ''' completion.
        ''' </summary>
        Public Overloads Function UpdateControllerAsync(ByVal clientUserDto As DORMELIO.MseService.mseUserDto) As System.Threading.Tasks.Task(Of DORMELIO.MseService.UpdateControllerResponse)
            Dim inValue As DORMELIO.MseService.UpdateControllerRequest = New DORMELIO.MseService.UpdateControllerRequest()
            inValue.Body = New DORMELIO.MseService.UpdateControllerRequestBody()
            inValue.Body.clientUserDto = clientUserDto
            Return CType(Me,DORMELIO.MseService.WebServiceSoap).UpdateControllerAsync(inValue)
        End Function
        
        ''' <summary>
        ''' Request-level password update. It is reachable as UpdatePassword through WebServiceSoap
        ''' and passes the message unchanged to the channel.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Function MseService_WebServiceSoap_UpdatePassword(ByVal request As DORMELIO.MseService.UpdatePasswordRequest) As DORMELIO.MseService.UpdatePasswordResponse Implements DORMELIO.MseService.WebServiceSoap.UpdatePassword
            Return MyBase.Channel.UpdatePassword(request)
        End Function
        
        ''' <summary>
        ''' Password update. Like the other single-DTO members, it sends the whole user DTO and
        ''' returns the user DTO from the reply Body.
        ''' </summary>
        Public Overloads Function UpdatePassword(ByVal clientUserDto As DORMELIO.MseService.mseUserDto) As DORMELIO.MseService.mseUserDto
            Dim inValue As DORMELIO.MseService.UpdatePasswordRequest = New DORMELIO.MseService.UpdatePasswordRequest()
            inValue.Body = New DORMELIO.MseService.UpdatePasswordRequestBody()
            inValue.Body.clientUserDto = clientUserDto
            ' Goes through the interface so the renamed Implements member above performs the
            ' channel call.
            Dim retVal As DORMELIO.MseService.UpdatePasswordResponse = CType(Me,DORMELIO.MseService.WebServiceSoap).UpdatePassword(inValue)
            Return retVal.Body.UpdatePasswordResult
        End Function
        
        ''' <summary>
        ''' Asynchronous request-level password update. It returns the channel's Task without
        ''' awaiting it.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Function MseService_WebServiceSoap_UpdatePasswordAsync(ByVal request As DORMELIO.MseService.UpdatePasswordRequest) As System.Threading.Tasks.Task(Of DORMELIO.MseService.UpdatePasswordResponse) Implements DORMELIO.MseService.WebServiceSoap.UpdatePasswordAsync
            Return MyBase.Channel.UpdatePasswordAsync(request)
        End Function
        
        ''' <summary>
        ''' Asynchronous password update. The caller unwraps Body.UpdatePasswordResult from the
        ''' completed response.
        ''' </summary>
        Public Overloads Function UpdatePasswordAsync(ByVal clientUserDto As DORMELIO.MseService.mseUserDto) As System.Threading.Tasks.Task(Of DORMELIO.MseService.UpdatePasswordResponse)
            Dim inValue As DORMELIO.MseService.UpdatePasswordRequest = New DORMELIO.MseService.UpdatePasswordRequest()
            inValue.Body = New DORMELIO.MseService.UpdatePasswordRequestBody()
            inValue.Body.clientUserDto = clientUserDto
            Return CType(Me,DORMELIO.MseService.WebServiceSoap).UpdatePasswordAsync(inValue)
        End Function
        
        ''' <summary>
        ''' Request-level main-options update. It is bound to UpdateOptions_main through the
        ''' interface rather than by its own name.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Function MseService_WebServiceSoap_UpdateOptions_main(ByVal request As DORMELIO.MseService.UpdateOptions_mainRequest) As DORMELIO.MseService.UpdateOptions_mainResponse Implements DORMELIO.MseService.WebServiceSoap.UpdateOptions_main
            Return MyBase.Channel.UpdateOptions_main(request)
        End Function
        
        ''' <summary>
        ''' Main-options update. It sends the user DTO and returns the user DTO that the server's
        ''' reply carries.
        ''' </summary>
        Public Overloads Function UpdateOptions_main(ByVal clientUserDto As DORMELIO.MseService.mseUserDto) As DORMELIO.MseService.mseUserDto
            Dim inValue As DORMELIO.MseService.UpdateOptions_mainRequest = New DORMELIO.MseService.UpdateOptions_mainRequest()
            inValue.Body = New DORMELIO.MseService.UpdateOptions_mainRequestBody()
            inValue.Body.clientUserDto = clientUserDto
            ' The cast resolves to MseService_WebServiceSoap_UpdateOptions_main, which forwards to
            ' MyBase.Channel.
            Dim retVal As DORMELIO.MseService.UpdateOptions_mainResponse = CType(Me,DORMELIO.MseService.WebServiceSoap).UpdateOptions_main(inValue)
            Return retVal.Body.UpdateOptions_mainResult
        End Function
        
        ''' <summary>
        ''' Asynchronous request-level main-options update. The channel's Task is returned
        ''' unchanged.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Function MseService_WebServiceSoap_UpdateOptions_mainAsync(ByVal request As DORMELIO.MseService.UpdateOptions_mainRequest) As System.Threading.Tasks.Task(Of DORMELIO.MseService.UpdateOptions_mainResponse) Implements DORMELIO.MseService.WebServiceSoap.UpdateOptions_mainAsync
            Return MyBase.Channel.UpdateOptions_mainAsync(request)
        End Function
        
        ''' <summary>
        ''' Asynchronous main-options update. The user DTO is read from
        ''' Body.UpdateOptions_mainResult once the Task completes.
        ''' </summary>
        Public Overloads Function UpdateOptions_mainAsync(ByVal clientUserDto As DORMELIO.MseService.mseUserDto) As System.Threading.Tasks.Task(Of DORMELIO.MseService.UpdateOptions_mainResponse)
            Dim inValue As DORMELIO.MseService.UpdateOptions_mainRequest = New DORMELIO.MseService.UpdateOptions_mainRequest()
            inValue.Body = New DORMELIO.MseService.UpdateOptions_mainRequestBody()
            inValue.Body.clientUserDto = clientUserDto
            Return CType(Me,DORMELIO.MseService.WebServiceSoap).UpdateOptions_mainAsync(inValue)
        End Function
        
    End Class
    
End Namespace
