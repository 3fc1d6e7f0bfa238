Option Strict On
Option Explicit On

Imports System
Imports System.ComponentModel
Imports System.ServiceModel

Namespace MseService
    
    Partial Public Class WebServiceSoapClient
        Inherits System.ServiceModel.ClientBase(Of DORMELIO.MseService.WebServiceSoap)
        Implements DORMELIO.MseService.WebServiceSoap
        
        ''' <summary>
        ''' Wraps the user and the option into a new request envelope and hands back the channel's
        ''' task without awaiting it. The caller therefore gets the whole
        ''' UpdatemseCombatArmsUserOptionResponse rather than an unwrapped result, and must read its
        ''' Body after the task completes. A service fault or a transport error surfaces when that
        ''' task is awaited, not when this method returns.
        ''' </summary>
        Public Function UpdatemseCombatArmsUserOptionAsync(ByVal clientUserDto As DORMELIO.MseService.mseUserDto, ByVal clientCombatArmsUserOption As DORMELIO.MseService.mseCombatArmsUserOptionDto) As System.Threading.Tasks.Task(Of DORMELIO.MseService.UpdatemseCombatArmsUserOptionResponse)
            Dim inValue As DORMELIO.MseService.UpdatemseCombatArmsUserOptionRequest = New DORMELIO.MseService.UpdatemseCombatArmsUserOptionRequest()
            ' Body is assigned before its fields are filled, because the next two lines write
            ' through it.
            inValue.Body = New DORMELIO.MseService.UpdatemseCombatArmsUserOptionRequestBody()
            inValue.Body.clientUserDto = clientUserDto
            inValue.Body.clientCombatArmsUserOption = clientCombatArmsUserOption
            ' The cast sends the call through the WebServiceSoap contract member of the same name.
            ' Code that holds this client only as the interface therefore reaches the same channel
            ' operation as this convenience overload.
            Return CType(Me,DORMELIO.MseService.WebServiceSoap).UpdatemseCombatArmsUserOptionAsync(inValue)
        End Function
        
        ''' <summary>
        ''' This request-level overload is the one that implements the contract. It passes a
        ''' caller-built envelope unchanged to MyBase.Channel, which serializes it, sends it and
        ''' blocks until a reply or a fault arrives. The Advanced browsable state hides it from
        ''' default completion lists, so editors offer the flattened overload below first.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Function LiveUpdatemseCombatArmsUserOption(ByVal request As DORMELIO.MseService.LiveUpdatemseCombatArmsUserOptionRequest) As DORMELIO.MseService.LiveUpdatemseCombatArmsUserOptionResponse Implements DORMELIO.MseService.WebServiceSoap.LiveUpdatemseCombatArmsUserOption
            Return MyBase.Channel.LiveUpdatemseCombatArmsUserOption(request)
        End Function
        
        ''' <summary>
        ''' Performs the live update and gives back the option DTO from the reply, not a Boolean as
        ''' the Update methods do. Callers that keep the returned object hold the service's version
        ''' of the settings, which may differ from what they sent.
        ''' </summary>
        Public Function LiveUpdatemseCombatArmsUserOption(ByVal clientUserDto As DORMELIO.MseService.mseUserDto, ByVal clientCombatArmsUserOption As DORMELIO.MseService.mseCombatArmsUserOptionDto) As DORMELIO.MseService.mseCombatArmsUserOptionDto
            Dim inValue As DORMELIO.MseService.LiveUpdatemseCombatArmsUserOptionRequest = New DORMELIO.MseService.LiveUpdatemseCombatArmsUserOptionRequest()
            inValue.Body = New DORMELIO.MseService.LiveUpdatemseCombatArmsUserOptionRequestBody()
            inValue.Body.clientUserDto = clientUserDto
            inValue.Body.clientCombatArmsUserOption = clientCombatArmsUserOption
            ' This call blocks the calling thread until the service answers or the binding times
            ' out. On a Windows Forms UI thread the window stops repainting for that whole time.
            Dim retVal As DORMELIO.MseService.LiveUpdatemseCombatArmsUserOptionResponse = CType(Me,DORMELIO.MseService.WebServiceSoap).LiveUpdatemseCombatArmsUserOption(inValue)
            ' Assumes the reply carried a body. Reading the result from a response whose Body is
            ' Nothing throws here, after the round trip has already finished.
            Return retVal.Body.LiveUpdatemseCombatArmsUserOptionResult
        End Function
        
        ''' <summary>
        ''' Returns the channel's task directly, with no continuation or awaiting in between.
        ''' Cancellation and timeout are therefore governed only by the binding settings of this
        ''' client.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Function LiveUpdatemseCombatArmsUserOptionAsync(ByVal request As DORMELIO.MseService.LiveUpdatemseCombatArmsUserOptionRequest) As System.Threading.Tasks.Task(Of DORMELIO.MseService.LiveUpdatemseCombatArmsUserOptionResponse) Implements DORMELIO.MseService.WebServiceSoap.LiveUpdatemseCombatArmsUserOptionAsync
            Return MyBase.Channel.LiveUpdatemseCombatArmsUserOptionAsync(request)
        End Function
        
        ''' <summary>
        ''' Builds the same envelope as the synchronous live update, but returns Task(Of
        ''' LiveUpdatemseCombatArmsUserOptionResponse). To get the DTO the caller must await it and
        ''' read Body.LiveUpdatemseCombatArmsUserOptionResult. For example, a caller doing Await
        ''' client.LiveUpdatemseCombatArmsUserOptionAsync(u, o) receives the response wrapper, not
        ''' the option.
        ''' </summary>
        Public Function LiveUpdatemseCombatArmsUserOptionAsync(ByVal clientUserDto As DORMELIO.MseService.mseUserDto, ByVal clientCombatArmsUserOption As DORMELIO.MseService.mseCombatArmsUserOptionDto) As System.Threading.Tasks.Task(Of DORMELIO.MseService.LiveUpdatemseCombatArmsUserOptionResponse)
            Dim inValue As DORMELIO.MseService.LiveUpdatemseCombatArmsUserOptionRequest = New DORMELIO.MseService.LiveUpdatemseCombatArmsUserOptionRequest()
            inValue.Body = New DORMELIO.MseService.LiveUpdatemseCombatArmsUserOptionRequestBody()
            inValue.Body.clientUserDto = clientUserDto
            inValue.Body.clientCombatArmsUserOption = clientCombatArmsUserOption
            Return CType(Me,DORMELIO.MseService.WebServiceSoap).LiveUpdatemseCombatArmsUserOptionAsync(inValue)
        End Function
        
        ''' <summary>
        ''' Contract implementation for saving the revive macro. The caller supplies a complete
        ''' UpdatemseCombatArmsReviveMacroRequest, and its Body must already hold both the user and
        ''' the macro, since nothing here fills or checks them.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Function UpdatemseCombatArmsReviveMacro(ByVal request As DORMELIO.MseService.UpdatemseCombatArmsReviveMacroRequest) As DORMELIO.MseService.UpdatemseCombatArmsReviveMacroResponse Implements DORMELIO.MseService.WebServiceSoap.UpdatemseCombatArmsReviveMacro
            Return MyBase.Channel.UpdatemseCombatArmsReviveMacro(request)
        End Function
        
        ''' <summary>
        ''' Saves the revive macro and returns the Boolean the service put in the reply body. Which
        ''' outcomes the service maps to True or False is decided on the server, and this code
        ''' passes the flag through unchanged.
        ''' </summary>
        Public Function UpdatemseCombatArmsReviveMacro(ByVal clientUserDto As DORMELIO.MseService.mseUserDto, ByVal clientCombatArmsReviveMacro As DORMELIO.MseService.mseCombatArmsReviveMacroDto) As Boolean
            Dim inValue As DORMELIO.MseService.UpdatemseCombatArmsReviveMacroRequest = New DORMELIO.MseService.UpdatemseCombatArmsReviveMacroRequest()
            inValue.Body = New DORMELIO.MseService.UpdatemseCombatArmsReviveMacroRequestBody()
            inValue.Body.clientUserDto = clientUserDto
            inValue.Body.clientCombatArmsReviveMacro = clientCombatArmsReviveMacro
            ' A fault from the service is raised from this line as an exception. When that happens
            ' the Boolean result is never read, so callers cannot treat False as the only failure
            ' signal.
            Dim retVal As DORMELIO.MseService.UpdatemseCombatArmsReviveMacroResponse = CType(Me,DORMELIO.MseService.WebServiceSoap).UpdatemseCombatArmsReviveMacro(inValue)
            Return retVal.Body.UpdatemseCombatArmsReviveMacroResult
        End Function
        
        ''' <summary>
        ''' Task-returning twin of the request-level revive update. It shares the same envelope
        ''' type, so one prebuilt request can be sent either way.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Function UpdatemseCombatArmsReviveMacroAsync(ByVal request As DORMELIO.MseService.UpdatemseCombatArmsReviveMacroRequest) As System.Threading.Tasks.Task(Of DORMELIO.MseService.UpdatemseCombatArmsReviveMacroResponse) Implements DORMELIO.MseService.WebServiceSoap.UpdatemseCombatArmsReviveMacroAsync
            Return MyBase.Channel.UpdatemseCombatArmsReviveMacroAsync(request)
        End Function
        
        ''' <summary>
        ''' Fills a fresh revive request and returns the pending task of the full response. The
        ''' Boolean lies at Body.UpdatemseCombatArmsReviveMacroResult once the task completes.
        ''' </summary>
        Public Function UpdatemseCombatArmsReviveMacroAsync(ByVal clientUserDto As DORMELIO.MseService.mseUserDto, ByVal clientCombatArmsReviveMacro As DORMELIO.MseService.mseCombatArmsReviveMacroDto) As System.Threading.Tasks.Task(Of DORMELIO.MseService.UpdatemseCombatArmsReviveMacroResponse)
            Dim inValue As DORMELIO.MseService.UpdatemseCombatArmsReviveMacroRequest = New DORMELIO.MseService.UpdatemseCombatArmsReviveMacroRequest()
            inValue.Body = New DORMELIO.MseService.UpdatemseCombatArmsReviveMacroRequestBody()
            inValue.Body.clientUserDto = clientUserDto
            inValue.Body.clientCombatArmsReviveMacro = clientCombatArmsReviveMacro
            Return CType(Me,DORMELIO.MseService.WebServiceSoap).UpdatemseCombatArmsReviveMacroAsync(inValue)
        End Function
        
        ''' <summary>
        ''' Live revive update over the channel, taking a prebuilt envelope. The response type
        ''' differs from the plain Update response, so the two cannot be swapped.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Function LiveUpdatemseCombatArmsReviveMacro(ByVal request As DORMELIO.MseService.LiveUpdatemseCombatArmsReviveMacroRequest) As DORMELIO.MseService.LiveUpdatemseCombatArmsReviveMacroResponse Implements DORMELIO.MseService.WebServiceSoap.LiveUpdatemseCombatArmsReviveMacro
            Return MyBase.Channel.LiveUpdatemseCombatArmsReviveMacro(request)
        End Function
        
        ''' <summary>
        ''' Sends the revive macro for a live update and returns the mseCombatArmsReviveMacroDto
        ''' read from the reply body. The object returned is the one deserialized from the reply,
        ''' not the argument that was passed in.
        ''' </summary>
        Public Function LiveUpdatemseCombatArmsReviveMacro(ByVal clientUserDto As DORMELIO.MseService.mseUserDto, ByVal clientCombatArmsReviveMacro As DORMELIO.MseService.mseCombatArmsReviveMacroDto) As DORMELIO.MseService.mseCombatArmsReviveMacroDto
            Dim inValue As DORMELIO.MseService.LiveUpdatemseCombatArmsReviveMacroRequest = New DORMELIO.MseService.LiveUpdatemseCombatArmsReviveMacroRequest()
            inValue.Body = New DORMELIO.MseService.LiveUpdatemseCombatArmsReviveMacroRequestBody()
            inValue.Body.clientUserDto = clientUserDto
            inValue.Body.clientCombatArmsReviveMacro = clientCombatArmsReviveMacro
            ' The round trip happens here and blocks. The DTO is only taken from the response
            ' after the channel call returns.
            Dim retVal As DORMELIO.MseService.LiveUpdatemseCombatArmsReviveMacroResponse = CType(Me,DORMELIO.MseService.WebServiceSoap).LiveUpdatemseCombatArmsReviveMacro(inValue)
            Return retVal.Body.LiveUpdatemseCombatArmsReviveMacroResult
        End Function
        
        ''' <summary>
        ''' Hidden from default completion like the other request overloads. It forwards the
        ''' envelope to the channel's async operation and returns that task as is.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Function LiveUpdatemseCombatArmsReviveMacroAsync(ByVal request As DORMELIO.MseService.LiveUpdatemseCombatArmsReviveMacroRequest) As System.Threading.Tasks.Task(Of DORMELIO.MseService.LiveUpdatemseCombatArmsReviveMacroResponse) Implements DORMELIO.MseService.WebServiceSoap.LiveUpdatemseCombatArmsReviveMacroAsync
            Return MyBase.Channel.LiveUpdatemseCombatArmsReviveMacroAsync(request)
        End Function
        
        ''' <summary>
        ''' Async flattened live revive update. The task yields
        ''' LiveUpdatemseCombatArmsReviveMacroResponse, and the macro DTO sits in its Body under
        ''' LiveUpdatemseCombatArmsReviveMacroResult.
        ''' </summary>
        Public Function LiveUpdatemseCombatArmsReviveMacroAsync(ByVal clientUserDto As DORMELIO.MseService.mseUserDto, ByVal clientCombatArmsReviveMacro As DORMELIO.MseService.mseCombatArmsReviveMacroDto) As System.Threading.Tasks.Task(Of DORMELIO.MseService.LiveUpdatemseCombatArmsReviveMacroResponse)
            Dim inValue As DORMELIO.MseService.LiveUpdatemseCombatArmsReviveMacroRequest = New DORMELIO.MseService.LiveUpdatemseCombatArmsReviveMacroRequest()
            inValue.Body = New DORMELIO.MseService.LiveUpdatemseCombatArmsReviveMacroRequestBody()
            inValue.Body.clientUserDto = clientUserDto
            inValue.Body.clientCombatArmsReviveMacro = clientCombatArmsReviveMacro
            Return CType(Me,DORMELIO.MseService.WebServiceSoap).LiveUpdatemseCombatArmsReviveMacroAsync(inValue)
        End Function
        
        ''' <summary>
        ''' Contract member for the auto-spot save. It does no work of its own beyond handing the
        ''' request to the channel, so any validation happens on the service.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Function UpdatemseCombatArmsAutoSpotMacro(ByVal request As DORMELIO.MseService.UpdatemseCombatArmsAutoSpotMacroRequest) As DORMELIO.MseService.UpdatemseCombatArmsAutoSpotMacroResponse Implements DORMELIO.MseService.WebServiceSoap.UpdatemseCombatArmsAutoSpotMacro
            Return MyBase.Channel.UpdatemseCombatArmsAutoSpotMacro(request)
        End Function
        
        ''' <summary>
        ''' Puts the user and the auto-spot settings into one request body and returns the service's
        ''' Boolean reply. The pattern is identical to the revive save, differing only in the DTO
        ''' type and the result field.
        ''' </summary>
        Public Function UpdatemseCombatArmsAutoSpotMacro(ByVal clientUserDto As DORMELIO.MseService.mseUserDto, ByVal clientCombatArmsAutoSpotMacro As DORMELIO.MseService.mseCombatArmsAutoSpotMacroDto) As Boolean
            Dim inValue As DORMELIO.MseService.UpdatemseCombatArmsAutoSpotMacroRequest = New DORMELIO.MseService.UpdatemseCombatArmsAutoSpotMacroRequest()
            inValue.Body = New DORMELIO.MseService.UpdatemseCombatArmsAutoSpotMacroRequestBody()
            inValue.Body.clientUserDto = clientUserDto
            inValue.Body.clientCombatArmsAutoSpotMacro = clientCombatArmsAutoSpotMacro
            ' Dispatch goes through the interface, so this overload and the request-level one send
            ' exactly the same message for the same inputs.
            Dim retVal As DORMELIO.MseService.UpdatemseCombatArmsAutoSpotMacroResponse = CType(Me,DORMELIO.MseService.WebServiceSoap).UpdatemseCombatArmsAutoSpotMacro(inValue)
            Return retVal.Body.UpdatemseCombatArmsAutoSpotMacroResult
        End Function
        
        ''' <summary>
        ''' Async request-level auto-spot save. Exceptions from the channel are carried by the
        ''' returned task rather than thrown synchronously, so a caller that never observes the task
        ''' never sees the fault.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Function UpdatemseCombatArmsAutoSpotMacroAsync(ByVal request As DORMELIO.MseService.UpdatemseCombatArmsAutoSpotMacroRequest) As System.Threading.Tasks.Task(Of DORMELIO.MseService.UpdatemseCombatArmsAutoSpotMacroResponse) Implements DORMELIO.MseService.WebServiceSoap.UpdatemseCombatArmsAutoSpotMacroAsync
            Return MyBase.Channel.UpdatemseCombatArmsAutoSpotMacroAsync(request)
        End Function
        
        ''' <summary>
        ''' Returns the task of UpdatemseCombatArmsAutoSpotMacroResponse. After completion,
        ''' Body.UpdatemseCombatArmsAutoSpotMacroResult holds the flag that the synchronous overload
        ''' would have returned.
        ''' </summary>
        Public Function UpdatemseCombatArmsAutoSpotMacroAsync(ByVal clientUserDto As DORMELIO.MseService.mseUserDto, ByVal clientCombatArmsAutoSpotMacro As DORMELIO.MseService.mseCombatArmsAutoSpotMacroDto) As System.Threading.Tasks.Task(Of DORMELIO.MseService.UpdatemseCombatArmsAutoSpotMacroResponse)
            Dim inValue As DORMELIO.MseService.UpdatemseCombatArmsAutoSpotMacroRequest = New DORMELIO.MseService.UpdatemseCombatArmsAutoSpotMacroRequest()
            inValue.Body = New DORMELIO.MseService.UpdatemseCombatArmsAutoSpotMacroRequestBody()
            inValue.Body.clientUserDto = clientUserDto
            inValue.Body.clientCombatArmsAutoSpotMacro = clientCombatArmsAutoSpotMacro
            Return CType(Me,DORMELIO.MseService.WebServiceSoap).UpdatemseCombatArmsAutoSpotMacroAsync(inValue)
        End Function
        
        ''' <summary>
        ''' Live auto-spot update with a ready-made request, sent straight to the channel.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Function LiveUpdatemseCombatArmsAutoSpotMacro(ByVal request As DORMELIO.MseService.LiveUpdatemseCombatArmsAutoSpotMacroRequest) As DORMELIO.MseService.LiveUpdatemseCombatArmsAutoSpotMacroResponse Implements DORMELIO.MseService.WebServiceSoap.LiveUpdatemseCombatArmsAutoSpotMacro
            Return MyBase.Channel.LiveUpdatemseCombatArmsAutoSpotMacro(request)
        End Function
        
        ''' <summary>
        ''' Live auto-spot update that returns the mseCombatArmsAutoSpotMacroDto from the reply. The
        ''' sequence is: build the envelope, set Body, copy both arguments in, call through the
        ''' contract, then unwrap the result field.
        ''' </summary>
        Public Function LiveUpdatemseCombatArmsAutoSpotMacro(ByVal clientUserDto As DORMELIO.MseService.mseUserDto, ByVal clientCombatArmsAutoSpotMacro As DORMELIO.MseService.mseCombatArmsAutoSpotMacroDto) As DORMELIO.MseService.mseCombatArmsAutoSpotMacroDto
            Dim inValue As DORMELIO.MseService.LiveUpdatemseCombatArmsAutoSpotMacroRequest = New DORMELIO.MseService.LiveUpdatemseCombatArmsAutoSpotMacroRequest()
            inValue.Body = New DORMELIO.MseService.LiveUpdatemseCombatArmsAutoSpotMacroRequestBody()
            inValue.Body.clientUserDto = clientUserDto
            inValue.Body.clientCombatArmsAutoSpotMacro = clientCombatArmsAutoSpotMacro
            Dim retVal As DORMELIO.MseService.LiveUpdatemseCombatArmsAutoSpotMacroResponse = CType(Me,DORMELIO.MseService.WebServiceSoap).LiveUpdatemseCombatArmsAutoSpotMacro(inValue)
            Return retVal.Body.LiveUpdatemseCombatArmsAutoSpotMacroResult
        End Function
        
        ''' <summary>
        ''' Task form of the live auto-spot call. It is forwarded to the channel unchanged, with no
        ''' state kept on this client between the call and its completion.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Function LiveUpdatemseCombatArmsAutoSpotMacroAsync(ByVal request As DORMELIO.MseService.LiveUpdatemseCombatArmsAutoSpotMacroRequest) As System.Threading.Tasks.Task(Of DORMELIO.MseService.LiveUpdatemseCombatArmsAutoSpotMacroResponse) Implements DORMELIO.MseService.WebServiceSoap.LiveUpdatemseCombatArmsAutoSpotMacroAsync
            Return MyBase.Channel.LiveUpdatemseCombatArmsAutoSpotMacroAsync(request)
        End Function
        
        ''' <summary>
        ''' Same envelope building as the synchronous live auto-spot call, but the unwrapping is
        ''' left to the caller, who reads Body.LiveUpdatemseCombatArmsAutoSpotMacroResult after
        ''' awaiting.
        ''' </summary>
        Public Function LiveUpdatemseCombatArmsAutoSpotMacroAsync(ByVal clientUserDto As DORMELIO.MseService.mseUserDto, ByVal clientCombatArmsAutoSpotMacro As DORMELIO.MseService.mseCombatArmsAutoSpotMacroDto) As System.Threading.Tasks.Task(Of DORMELIO.MseService.LiveUpdatemseCombatArmsAutoSpotMacroResponse)
            Dim inValue As DORMELIO.MseService.LiveUpdatemseCombatArmsAutoSpotMacroRequest = New DORMELIO.MseService.LiveUpdatemseCombatArmsAutoSpotMacroRequest()
            inValue.Body = New DORMELIO.MseService.LiveUpdatemseCombatArmsAutoSpotMacroRequestBody()
            inValue.Body.clientUserDto = clientUserDto
            inValue.Body.clientCombatArmsAutoSpotMacro = clientCombatArmsAutoSpotMacro
            Return CType(Me,DORMELIO.MseService.WebServiceSoap).LiveUpdatemseCombatArmsAutoSpotMacroAsync(inValue)
        End Function
        
        ''' <summary>
        ''' Contract member for saving the turn macro. Like the other request overloads, it gives an
        ''' empty or partial Body to the service exactly as received.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Function UpdatemseCombatArmsTurnMacro(ByVal request As DORMELIO.MseService.UpdatemseCombatArmsTurnMacroRequest) As DORMELIO.MseService.UpdatemseCombatArmsTurnMacroResponse Implements DORMELIO.MseService.WebServiceSoap.UpdatemseCombatArmsTurnMacro
            Return MyBase.Channel.UpdatemseCombatArmsTurnMacro(request)
        End Function
        
        ''' <summary>
        ''' Saves the turn macro and returns the Boolean from
        ''' Body.UpdatemseCombatArmsTurnMacroResult. A True or False result only arrives when the
        ''' call completes without a fault; otherwise an exception propagates to the caller.
        ''' </summary>
        Public Function UpdatemseCombatArmsTurnMacro(ByVal clientUserDto As DORMELIO.MseService.mseUserDto, ByVal clientCombatArmsTurnMacro As DORMELIO.MseService.mseCombatArmsTurnMacroDto) As Boolean
            Dim inValue As DORMELIO.MseService.UpdatemseCombatArmsTurnMacroRequest = New DORMELIO.MseService.UpdatemseCombatArmsTurnMacroRequest()
            inValue.Body = New DORMELIO.MseService.UpdatemseCombatArmsTurnMacroRequestBody()
            inValue.Body.clientUserDto = clientUserDto
            inValue.Body.clientCombatArmsTurnMacro = clientCombatArmsTurnMacro
            Dim retVal As DORMELIO.MseService.UpdatemseCombatArmsTurnMacroResponse = CType(Me,DORMELIO.MseService.WebServiceSoap).UpdatemseCombatArmsTurnMacro(inValue)
            Return retVal.Body.UpdatemseCombatArmsTurnMacroResult
        End Function
        
        ''' <summary>
        ''' Async request-level turn macro save, returning the channel task directly.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Function UpdatemseCombatArmsTurnMacroAsync(ByVal request As DORMELIO.MseService.UpdatemseCombatArmsTurnMacroRequest) As System.Threading.Tasks.Task(Of DORMELIO.MseService.UpdatemseCombatArmsTurnMacroResponse) Implements DORMELIO.MseService.WebServiceSoap.UpdatemseCombatArmsTurnMacroAsync
            Return MyBase.Channel.UpdatemseCombatArmsTurnMacroAsync(request)
        End Function
        
        ''' <summary>
        ''' Builds the turn macro request and returns the unawaited task. A Windows Forms caller
        ''' that awaits it on the UI thread resumes there, so it can update controls with the
        ''' response.
        ''' </summary>
        Public Function UpdatemseCombatArmsTurnMacroAsync(ByVal clientUserDto As DORMELIO.MseService.mseUserDto, ByVal clientCombatArmsTurnMacro As DORMELIO.MseService.mseCombatArmsTurnMacroDto) As System.Threading.Tasks.Task(Of DORMELIO.MseService.UpdatemseCombatArmsTurnMacroResponse)
            Dim inValue As DORMELIO.MseService.UpdatemseCombatArmsTurnMacroRequest = New DORMELIO.MseService.UpdatemseCombatArmsTurnMacroRequest()
            inValue.Body = New DORMELIO.MseService.UpdatemseCombatArmsTurnMacroRequestBody()
            inValue.Body.clientUserDto = clientUserDto
            inValue.Body.clientCombatArmsTurnMacro = clientCombatArmsTurnMacro
            Return CType(Me,DORMELIO.MseService.WebServiceSoap).UpdatemseCombatArmsTurnMacroAsync(inValue)
        End Function
        
        ''' <summary>
        ''' Live turn macro update taking the whole envelope. The reply type is
        ''' LiveUpdatemseCombatArmsTurnMacroResponse, which carries a DTO rather than a flag.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Function LiveUpdatemseCombatArmsTurnMacro(ByVal request As DORMELIO.MseService.LiveUpdatemseCombatArmsTurnMacroRequest) As DORMELIO.MseService.LiveUpdatemseCombatArmsTurnMacroResponse Implements DORMELIO.MseService.WebServiceSoap.LiveUpdatemseCombatArmsTurnMacro
            Return MyBase.Channel.LiveUpdatemseCombatArmsTurnMacro(request)
        End Function
        
        ''' <summary>
        ''' Sends the turn macro for a live update and returns the mseCombatArmsTurnMacroDto that
        ''' the service sent back.
        ''' </summary>
        Public Function LiveUpdatemseCombatArmsTurnMacro(ByVal clientUserDto As DORMELIO.MseService.mseUserDto, ByVal clientCombatArmsTurnMacro As DORMELIO.MseService.mseCombatArmsTurnMacroDto) As DORMELIO.MseService.mseCombatArmsTurnMacroDto
            Dim inValue As DORMELIO.MseService.LiveUpdatemseCombatArmsTurnMacroRequest = New DORMELIO.MseService.LiveUpdatemseCombatArmsTurnMacroRequest()
            inValue.Body = New DORMELIO.MseService.LiveUpdatemseCombatArmsTurnMacroRequestBody()
            inValue.Body.clientUserDto = clientUserDto
            inValue.Body.clientCombatArmsTurnMacro = clientCombatArmsTurnMacro
            ' This is the blocking round trip. Everything before it only builds local objects, so
            ' a failure before this point cannot have reached the service.
            Dim retVal As DORMELIO.MseService.LiveUpdatemseCombatArmsTurnMacroResponse = CType(Me,DORMELIO.MseService.WebServiceSoap).LiveUpdatemseCombatArmsTurnMacro(inValue)
            Return retVal.Body.LiveUpdatemseCombatArmsTurnMacroResult
        End Function
        
        ''' <summary>
        ''' Async twin of the request-level live turn update. It shares its request type with the
        ''' synchronous form.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Function LiveUpdatemseCombatArmsTurnMacroAsync(ByVal request As DORMELIO.MseService.LiveUpdatemseCombatArmsTurnMacroRequest) As System.Threading.Tasks.Task(Of DORMELIO.MseService.LiveUpdatemseCombatArmsTurnMacroResponse) Implements DORMELIO.MseService.WebServiceSoap.LiveUpdatemseCombatArmsTurnMacroAsync
            Return MyBase.Channel.LiveUpdatemseCombatArmsTurnMacroAsync(request)
        End Function
        
        ''' <summary>
        ''' Returns the task of the full live turn response. The turn DTO is in
        ''' Body.LiveUpdatemseCombatArmsTurnMacroResult, the same field the synchronous overload
        ''' unwraps.
        ''' </summary>
        Public Function LiveUpdatemseCombatArmsTurnMacroAsync(ByVal clientUserDto As DORMELIO.MseService.mseUserDto, ByVal clientCombatArmsTurnMacro As DORMELIO.MseService.mseCombatArmsTurnMacroDto) As System.Threading.Tasks.Task(Of DORMELIO.MseService.LiveUpdatemseCombatArmsTurnMacroResponse)
            Dim inValue As DORMELIO.MseService.LiveUpdatemseCombatArmsTurnMacroRequest = New DORMELIO.MseService.LiveUpdatemseCombatArmsTurnMacroRequest()
            inValue.Body = New DORMELIO.MseService.LiveUpdatemseCombatArmsTurnMacroRequestBody()
            inValue.Body.clientUserDto = clientUserDto
            inValue.Body.clientCombatArmsTurnMacro = clientCombatArmsTurnMacro
            Return CType(Me,DORMELIO.MseService.WebServiceSoap).LiveUpdatemseCombatArmsTurnMacroAsync(inValue)
        End Function
        
        ''' <summary>
        ''' Contract member for saving a BF3 profile, forwarding a prebuilt
        ''' UpdatemseBF3ProfileRequest to the channel.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Function UpdatemseBF3Profile(ByVal request As DORMELIO.MseService.UpdatemseBF3ProfileRequest) As DORMELIO.MseService.UpdatemseBF3ProfileResponse Implements DORMELIO.MseService.WebServiceSoap.UpdatemseBF3Profile
            Return MyBase.Channel.UpdatemseBF3Profile(request)
        End Function
        
        ''' <summary>
        ''' Saves an mseBF3ProfileDto for the given user and returns the service's Boolean. Profile
        ''' saves have only this Update form here and no Live variant, so no DTO is ever echoed back
        ''' for profiles.
        ''' </summary>
        Public Function UpdatemseBF3Profile(ByVal clientUserDto As DORMELIO.MseService.mseUserDto, ByVal clientBF3Profile As DORMELIO.MseService.mseBF3ProfileDto) As Boolean
            Dim inValue As DORMELIO.MseService.UpdatemseBF3ProfileRequest = New DORMELIO.MseService.UpdatemseBF3ProfileRequest()
            inValue.Body = New DORMELIO.MseService.UpdatemseBF3ProfileRequestBody()
            inValue.Body.clientUserDto = clientUserDto
            inValue.Body.clientBF3Profile = clientBF3Profile
            ' Routed through the interface like every flattened overload, which keeps the wire
            ' call in a single place: the request-level method above.
            Dim retVal As DORMELIO.MseService.UpdatemseBF3ProfileResponse = CType(Me,DORMELIO.MseService.WebServiceSoap).UpdatemseBF3Profile(inValue)
            Return retVal.Body.UpdatemseBF3ProfileResult
        End Function
        
        ''' <summary>
        ''' Async request-level BF3 profile save, returning Task(Of UpdatemseBF3ProfileResponse) as
        ''' produced by the channel.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Function UpdatemseBF3ProfileAsync(ByVal request As DORMELIO.MseService.UpdatemseBF3ProfileRequest) As System.Threading.Tasks.Task(Of DORMELIO.MseService.UpdatemseBF3ProfileResponse) Implements DORMELIO.MseService.WebServiceSoap.UpdatemseBF3ProfileAsync
            Return MyBase.Channel.UpdatemseBF3ProfileAsync(request)
        End Function
        
        ''' <summary>
        ''' Fills a profile request and returns the pending response task. Await it and read
        ''' Body.UpdatemseBF3ProfileResult to get the flag.
        ''' </summary>
        Public Function UpdatemseBF3ProfileAsync(ByVal clientUserDto As DORMELIO.MseService.mseUserDto, ByVal clientBF3Profile As DORMELIO.MseService.mseBF3ProfileDto) As System.Threading.Tasks.Task(Of DORMELIO.MseService.UpdatemseBF3ProfileResponse)
            Dim inValue As DORMELIO.MseService.UpdatemseBF3ProfileRequest = New DORMELIO.MseService.UpdatemseBF3ProfileRequest()
            inValue.Body = New DORMELIO.MseService.UpdatemseBF3ProfileRequestBody()
            inValue.Body.clientUserDto = clientUserDto
            inValue.Body.clientBF3Profile = clientBF3Profile
            Return CType(Me,DORMELIO.MseService.WebServiceSoap).UpdatemseBF3ProfileAsync(inValue)
        End Function
        
        ''' <summary>
        ''' Contract member for saving BF3 user options, handing the request to the channel with
        ''' nothing added.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Function UpdatemseBF3UserOption(ByVal request As DORMELIO.MseService.UpdatemseBF3UserOptionRequest) As DORMELIO.MseService.UpdatemseBF3UserOptionResponse Implements DORMELIO.MseService.WebServiceSoap.UpdatemseBF3UserOption
            Return MyBase.Channel.UpdatemseBF3UserOption(request)
        End Function
        
        ''' <summary>
        ''' Saves BF3 user options and returns the Boolean result. It mirrors the user option save
        ''' of the other game, but it uses its own request, body and DTO types, so one cannot be
        ''' passed to the other.
        ''' </summary>
        Public Function UpdatemseBF3UserOption(ByVal clientUserDto As DORMELIO.MseService.mseUserDto, ByVal clientBF3UserOption As DORMELIO.MseService.mseBF3UserOptionDto) As Boolean
            Dim inValue As DORMELIO.MseService.UpdatemseBF3UserOptionRequest = New DORMELIO.MseService.UpdatemseBF3UserOptionRequest()
            inValue.Body = New DORMELIO.MseService.UpdatemseBF3UserOptionRequestBody()
            inValue.Body.clientUserDto = clientUserDto
            inValue.Body.clientBF3UserOption = clientBF3UserOption
            ' Blocks until the service replies. The flag is only read once a response object
            ' exists.
            Dim retVal As DORMELIO.MseService.UpdatemseBF3UserOptionResponse = CType(Me,DORMELIO.MseService.WebServiceSoap).UpdatemseBF3UserOption(inValue)
            Return retVal.Body.UpdatemseBF3UserOptionResult
        End Function
        
        ''' <summary>
        ''' Async request-level BF3 user option save, forwarded directly.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Function UpdatemseBF3UserOptionAsync(ByVal request As DORMELIO.MseService.UpdatemseBF3UserOptionRequest) As System.Threading.Tasks.Task(Of DORMELIO.MseService.UpdatemseBF3UserOptionResponse) Implements DORMELIO.MseService.WebServiceSoap.UpdatemseBF3UserOptionAsync
            Return MyBase.Channel.UpdatemseBF3UserOptionAsync(request)
        End Function
        
        ''' <summary>
        ''' Returns the task of UpdatemseBF3UserOptionResponse. Any channel fault is raised when the
        ''' caller awaits it or reads its result.
        ''' </summary>
        Public Function UpdatemseBF3UserOptionAsync(ByVal clientUserDto As DORMELIO.MseService.mseUserDto, ByVal clientBF3UserOption As DORMELIO.MseService.mseBF3UserOptionDto) As System.Threading.Tasks.Task(Of DORMELIO.MseService.UpdatemseBF3UserOptionResponse)
            Dim inValue As DORMELIO.MseService.UpdatemseBF3UserOptionRequest = New DORMELIO.MseService.UpdatemseBF3UserOptionRequest()
            inValue.Body = New DORMELIO.MseService.UpdatemseBF3UserOptionRequestBody()
            inValue.Body.clientUserDto = clientUserDto
            inValue.Body.clientBF3UserOption = clientBF3UserOption
            Return CType(Me,DORMELIO.MseService.WebServiceSoap).UpdatemseBF3UserOptionAsync(inValue)
        End Function
        
        ''' <summary>
        ''' Live update of BF3 user options with a caller-built envelope. The response carries an
        ''' mseBF3UserOptionDto.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Function LiveUpdatemseBF3UserOption(ByVal request As DORMELIO.MseService.LiveUpdatemseBF3UserOptionRequest) As DORMELIO.MseService.LiveUpdatemseBF3UserOptionResponse Implements DORMELIO.MseService.WebServiceSoap.LiveUpdatemseBF3UserOption
            Return MyBase.Channel.LiveUpdatemseBF3UserOption(request)
        End Function
        
        ''' <summary>
        ''' Performs the live update of BF3 user options and returns the DTO deserialized from the
        ''' reply. Callers that want to show what the service holds can bind to this object rather
        ''' than to the one they sent.
        ''' </summary>
        Public Function LiveUpdatemseBF3UserOption(ByVal clientUserDto As DORMELIO.MseService.mseUserDto, ByVal clientBF3UserOption As DORMELIO.MseService.mseBF3UserOptionDto) As DORMELIO.MseService.mseBF3UserOptionDto
            Dim inValue As DORMELIO.MseService.LiveUpdatemseBF3UserOptionRequest = New DORMELIO.MseService.LiveUpdatemseBF3UserOptionRequest()
            inValue.Body = New DORMELIO.MseService.LiveUpdatemseBF3UserOptionRequestBody()
            inValue.Body.clientUserDto = clientUserDto
            inValue.Body.clientBF3UserOption = clientBF3UserOption
            Dim retVal As DORMELIO.MseService.LiveUpdatemseBF3UserOptionResponse = CType(Me,DORMELIO.MseService.WebServiceSoap).LiveUpdatemseBF3UserOption(inValue)
            Return retVal.Body.LiveUpdatemseBF3UserOptionResult
        End Function
        
        ''' <summary>
        ''' Task form of the live BF3 user option update, returning the channel's task unchanged.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Function LiveUpdatemseBF3UserOptionAsync(ByVal request As DORMELIO.MseService.LiveUpdatemseBF3UserOptionRequest) As System.Threading.Tasks.Task(Of DORMELIO.MseService.LiveUpdatemseBF3UserOptionResponse) Implements DORMELIO.MseService.WebServiceSoap.LiveUpdatemseBF3UserOptionAsync
            Return MyBase.Channel.LiveUpdatemseBF3UserOptionAsync(request)
        End Function
        
        ''' <summary>
        ''' Builds the live BF3 user option request and returns its task. Unlike the synchronous
        ''' overload, the result field is not unwrapped here.
        ''' </summary>
        Public Function LiveUpdatemseBF3UserOptionAsync(ByVal clientUserDto As DORMELIO.MseService.mseUserDto, ByVal clientBF3UserOption As DORMELIO.MseService.mseBF3UserOptionDto) As System.Threading.Tasks.Task(Of DORMELIO.MseService.LiveUpdatemseBF3UserOptionResponse)
            Dim inValue As DORMELIO.MseService.LiveUpdatemseBF3UserOptionRequest = New DORMELIO.MseService.LiveUpdatemseBF3UserOptionRequest()
            inValue.Body = New DORMELIO.MseService.LiveUpdatemseBF3UserOptionRequestBody()
            inValue.Body.clientUserDto = clientUserDto
            inValue.Body.clientBF3UserOption = clientBF3UserOption
            Return CType(Me,DORMELIO.MseService.WebServiceSoap).LiveUpdatemseBF3UserOptionAsync(inValue)
        End Function
        
        ''' <summary>
        ''' Contract member for saving the BF3 revive macro. The Body must already contain the user
        ''' and the macro.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Function UpdatemseBF3ReviveMacro(ByVal request As DORMELIO.MseService.UpdatemseBF3ReviveMacroRequest) As DORMELIO.MseService.UpdatemseBF3ReviveMacroResponse Implements DORMELIO.MseService.WebServiceSoap.UpdatemseBF3ReviveMacro
            Return MyBase.Channel.UpdatemseBF3ReviveMacro(request)
        End Function
        
        ''' <summary>
        ''' Saves the BF3 revive macro and returns the Boolean from the reply body. Its steps match
        ''' the revive save for the other game, with the BF3 request and DTO types.
        ''' </summary>
        Public Function UpdatemseBF3ReviveMacro(ByVal clientUserDto As DORMELIO.MseService.mseUserDto, ByVal clientBF3ReviveMacro As DORMELIO.MseService.mseBF3ReviveMacroDto) As Boolean
            Dim inValue As DORMELIO.MseService.UpdatemseBF3ReviveMacroRequest = New DORMELIO.MseService.UpdatemseBF3ReviveMacroRequest()
            inValue.Body = New DORMELIO.MseService.UpdatemseBF3ReviveMacroRequestBody()
            inValue.Body.clientUserDto = clientUserDto
            inValue.Body.clientBF3ReviveMacro = clientBF3ReviveMacro
            Dim retVal As DORMELIO.MseService.UpdatemseBF3ReviveMacroResponse = CType(Me,DORMELIO.MseService.WebServiceSoap).UpdatemseBF3ReviveMacro(inValue)
            Return retVal.Body.UpdatemseBF3ReviveMacroResult
        End Function
        
        ''' <summary>
        ''' Async request-level BF3 revive save, handing back the channel's task.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Function UpdatemseBF3ReviveMacroAsync(ByVal request As DORMELIO.MseService.UpdatemseBF3ReviveMacroRequest) As System.Threading.Tasks.Task(Of DORMELIO.MseService.UpdatemseBF3ReviveMacroResponse) Implements DORMELIO.MseService.WebServiceSoap.UpdatemseBF3ReviveMacroAsync
            Return MyBase.Channel.UpdatemseBF3ReviveMacroAsync(request)
        End Function
        
        ''' <summary>
        ''' Wraps the user and the BF3 revive macro and returns Task(Of
        ''' UpdatemseBF3ReviveMacroResponse). The result is at Body.UpdatemseBF3ReviveMacroResult
        ''' after completion.
        ''' </summary>
        Public Function UpdatemseBF3ReviveMacroAsync(ByVal clientUserDto As DORMELIO.MseService.mseUserDto, ByVal clientBF3ReviveMacro As DORMELIO.MseService.mseBF3ReviveMacroDto) As System.Threading.Tasks.Task(Of DORMELIO.MseService.UpdatemseBF3ReviveMacroResponse)
            Dim inValue As DORMELIO.MseService.UpdatemseBF3ReviveMacroRequest = New DORMELIO.MseService.UpdatemseBF3ReviveMacroRequest()
            inValue.Body = New DORMELIO.MseService.UpdatemseBF3ReviveMacroRequestBody()
            inValue.Body.clientUserDto = clientUserDto
            inValue.Body.clientBF3ReviveMacro = clientBF3ReviveMacro
            Return CType(Me,DORMELIO.MseService.WebServiceSoap).UpdatemseBF3ReviveMacroAsync(inValue)
        End Function
        
        ''' <summary>
        ''' Live BF3 revive update taking the full envelope, whose reply holds a revive DTO instead
        ''' of a flag.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Function LiveUpdatemseBF3ReviveMacro(ByVal request As DORMELIO.MseService.LiveUpdatemseBF3ReviveMacroRequest) As DORMELIO.MseService.LiveUpdatemseBF3ReviveMacroResponse Implements DORMELIO.MseService.WebServiceSoap.LiveUpdatemseBF3ReviveMacro
            Return MyBase.Channel.LiveUpdatemseBF3ReviveMacro(request)
        End Function
        
        ''' <summary>
        ''' Live BF3 revive update returning the mseBF3ReviveMacroDto from the reply. Like all
        ''' synchronous calls in this class, it blocks the caller for the whole round trip.
        ''' </summary>
        Public Function LiveUpdatemseBF3ReviveMacro(ByVal clientUserDto As DORMELIO.MseService.mseUserDto, ByVal clientBF3ReviveMacro As DORMELIO.MseService.mseBF3ReviveMacroDto) As DORMELIO.MseService.mseBF3ReviveMacroDto
            Dim inValue As DORMELIO.MseService.LiveUpdatemseBF3ReviveMacroRequest = New DORMELIO.MseService.LiveUpdatemseBF3ReviveMacroRequest()
            inValue.Body = New DORMELIO.MseService.LiveUpdatemseBF3ReviveMacroRequestBody()
            inValue.Body.clientUserDto = clientUserDto
            inValue.Body.clientBF3ReviveMacro = clientBF3ReviveMacro
            Dim retVal As DORMELIO.MseService.LiveUpdatemseBF3ReviveMacroResponse = CType(Me,DORMELIO.MseService.WebServiceSoap).LiveUpdatemseBF3ReviveMacro(inValue)
            Return retVal.Body.LiveUpdatemseBF3ReviveMacroResult
        End Function
        
        ''' <summary>
        ''' Async form of the request-level live BF3 revive update, forwarded without awaiting.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Function LiveUpdatemseBF3ReviveMacroAsync(ByVal request As DORMELIO.MseService.LiveUpdatemseBF3ReviveMacroRequest) As System.Threading.Tasks.Task(Of DORMELIO.MseService.LiveUpdatemseBF3ReviveMacroResponse) Implements DORMELIO.MseService.WebServiceSoap.LiveUpdatemseBF3ReviveMacroAsync
            Return MyBase.Channel.LiveUpdatemseBF3ReviveMacroAsync(request)
        End Function
        
        ''' <summary>
        ''' Fills the live BF3 revive request and returns the response task. The caller unwraps
        ''' LiveUpdatemseBF3ReviveMacroResult.
        ''' </summary>
        Public Function LiveUpdatemseBF3ReviveMacroAsync(ByVal clientUserDto As DORMELIO.MseService.mseUserDto, ByVal clientBF3ReviveMacro As DORMELIO.MseService.mseBF3ReviveMacroDto) As System.Threading.Tasks.Task(Of DORMELIO.MseService.LiveUpdatemseBF3ReviveMacroResponse)
            Dim inValue As DORMELIO.MseService.LiveUpdatemseBF3ReviveMacroRequest = New DORMELIO.MseService.LiveUpdatemseBF3ReviveMacroRequest()
            inValue.Body = New DORMELIO.MseService.LiveUpdatemseBF3ReviveMacroRequestBody()
            inValue.Body.clientUserDto = clientUserDto
            inValue.Body.clientBF3ReviveMacro = clientBF3ReviveMacro
            Return CType(Me,DORMELIO.MseService.WebServiceSoap).LiveUpdatemseBF3ReviveMacroAsync(inValue)
        End Function
        
        ''' <summary>
        ''' Contract member for the BF3 auto-spot save, sent straight to the channel.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Function UpdatemseBF3AutoSpotMacro(ByVal request As DORMELIO.MseService.UpdatemseBF3AutoSpotMacroRequest) As DORMELIO.MseService.UpdatemseBF3AutoSpotMacroResponse Implements DORMELIO.MseService.WebServiceSoap.UpdatemseBF3AutoSpotMacro
            Return MyBase.Channel.UpdatemseBF3AutoSpotMacro(request)
        End Function
        
        ''' <summary>
        ''' Saves BF3 auto-spot settings and returns the service's Boolean, read from
        ''' Body.UpdatemseBF3AutoSpotMacroResult once the blocking call returns.
        ''' </summary>
        Public Function UpdatemseBF3AutoSpotMacro(ByVal clientUserDto As DORMELIO.MseService.mseUserDto, ByVal clientBF3AutoSpotMacro As DORMELIO.MseService.mseBF3AutoSpotMacroDto) As Boolean
            Dim inValue As DORMELIO.MseService.UpdatemseBF3AutoSpotMacroRequest = New DORMELIO.MseService.UpdatemseBF3AutoSpotMacroRequest()
            inValue.Body = New DORMELIO.MseService.UpdatemseBF3AutoSpotMacroRequestBody()
            inValue.Body.clientUserDto = clientUserDto
            inValue.Body.clientBF3AutoSpotMacro = clientBF3AutoSpotMacro
            Dim retVal As DORMELIO.MseService.UpdatemseBF3AutoSpotMacroResponse = CType(Me,DORMELIO.MseService.WebServiceSoap).UpdatemseBF3AutoSpotMacro(inValue)
            Return retVal.Body.UpdatemseBF3AutoSpotMacroResult
        End Function
        
        ''' <summary>
        ''' Async request-level BF3 auto-spot save. Any fault travels inside the returned task.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Function UpdatemseBF3AutoSpotMacroAsync(ByVal request As DORMELIO.MseService.UpdatemseBF3AutoSpotMacroRequest) As System.Threading.Tasks.Task(Of DORMELIO.MseService.UpdatemseBF3AutoSpotMacroResponse) Implements DORMELIO.MseService.WebServiceSoap.UpdatemseBF3AutoSpotMacroAsync
            Return MyBase.Channel.UpdatemseBF3AutoSpotMacroAsync(request)
        End Function
        
        ''' <summary>
        ''' Builds the BF3 auto-spot request and returns the unawaited task of the full response.
        ''' </summary>
        Public Function UpdatemseBF3AutoSpotMacroAsync(ByVal clientUserDto As DORMELIO.MseService.mseUserDto, ByVal clientBF3AutoSpotMacro As DORMELIO.MseService.mseBF3AutoSpotMacroDto) As System.Threading.Tasks.Task(Of DORMELIO.MseService.UpdatemseBF3AutoSpotMacroResponse)
            Dim inValue As DORMELIO.MseService.UpdatemseBF3AutoSpotMacroRequest = New DORMELIO.MseService.UpdatemseBF3AutoSpotMacroRequest()
            inValue.Body = New DORMELIO.MseService.UpdatemseBF3AutoSpotMacroRequestBody()
            inValue.Body.clientUserDto = clientUserDto
            inValue.Body.clientBF3AutoSpotMacro = clientBF3AutoSpotMacro
            Return CType(Me,DORMELIO.MseService.WebServiceSoap).UpdatemseBF3AutoSpotMacroAsync(inValue)
        End Function
        
        ''' <summary>
        ''' Live BF3 auto-spot update with a prebuilt envelope. Its reply carries an
        ''' mseBF3AutoSpotMacroDto.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Function LiveUpdatemseBF3AutoSpotMacro(ByVal request As DORMELIO.MseService.LiveUpdatemseBF3AutoSpotMacroRequest) As DORMELIO.MseService.LiveUpdatemseBF3AutoSpotMacroResponse Implements DORMELIO.MseService.WebServiceSoap.LiveUpdatemseBF3AutoSpotMacro
            Return MyBase.Channel.LiveUpdatemseBF3AutoSpotMacro(request)
        End Function
        
        ''' <summary>
        ''' Live BF3 auto-spot update that unwraps and returns the DTO from the reply body, blocking
        ''' until the service answers.
        ''' </summary>
        Public Function LiveUpdatemseBF3AutoSpotMacro(ByVal clientUserDto As DORMELIO.MseService.mseUserDto, ByVal clientBF3AutoSpotMacro As DORMELIO.MseService.mseBF3AutoSpotMacroDto) As DORMELIO.MseService.mseBF3AutoSpotMacroDto
            Dim inValue As DORMELIO.MseService.LiveUpdatemseBF3AutoSpotMacroRequest = New DORMELIO.MseService.LiveUpdatemseBF3AutoSpotMacroRequest()
            inValue.Body = New DORMELIO.MseService.LiveUpdatemseBF3AutoSpotMacroRequestBody()
            inValue.Body.clientUserDto = clientUserDto
            inValue.Body.clientBF3AutoSpotMacro = clientBF3AutoSpotMacro
            Dim retVal As DORMELIO.MseService.LiveUpdatemseBF3AutoSpotMacroResponse = CType(Me,DORMELIO.MseService.WebServiceSoap).LiveUpdatemseBF3AutoSpotMacro(inValue)
            Return retVal.Body.LiveUpdatemseBF3AutoSpotMacroResult
        End Function
        
        ''' <summary>
        ''' Task form of the live BF3 auto-spot update, returning the channel's task as is.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Function LiveUpdatemseBF3AutoSpotMacroAsync(ByVal request As DORMELIO.MseService.LiveUpdatemseBF3AutoSpotMacroRequest) As System.Threading.Tasks.Task(Of DORMELIO.MseService.LiveUpdatemseBF3AutoSpotMacroResponse) Implements DORMELIO.MseService.WebServiceSoap.LiveUpdatemseBF3AutoSpotMacroAsync
            Return MyBase.Channel.LiveUpdatemseBF3AutoSpotMacroAsync(request)
        End Function
        
        ''' <summary>
        ''' Fills the live BF3 auto-spot request and returns its task. After awaiting, the DTO is at
        ''' Body.LiveUpdatemseBF3AutoSpotMacroResult.
        ''' </summary>
        Public Function LiveUpdatemseBF3AutoSpotMacroAsync(ByVal clientUserDto As DORMELIO.MseService.mseUserDto, ByVal clientBF3AutoSpotMacro As DORMELIO.MseService.mseBF3AutoSpotMacroDto) As System.Threading.Tasks.Task(Of DORMELIO.MseService.LiveUpdatemseBF3AutoSpotMacroResponse)
            Dim inValue As DORMELIO.MseService.LiveUpdatemseBF3AutoSpotMacroRequest = New DORMELIO.MseService.LiveUpdatemseBF3AutoSpotMacroRequest()
            inValue.Body = New DORMELIO.MseService.LiveUpdatemseBF3AutoSpotMacroRequestBody()
            inValue.Body.clientUserDto = clientUserDto
            inValue.Body.clientBF3AutoSpotMacro = clientBF3AutoSpotMacro
            Return CType(Me,DORMELIO.MseService.WebServiceSoap).LiveUpdatemseBF3AutoSpotMacroAsync(inValue)
        End Function
        
        ''' <summary>
        ''' Contract member for saving the BF3 turn macro. It passes a complete
        ''' UpdatemseBF3TurnMacroRequest to MyBase.Channel and returns the whole response, so the
        ''' caller reads Body.UpdatemseBF3TurnMacroResult for the Boolean. The call blocks until a
        ''' reply or a fault arrives, and because it is hidden as Advanced, editors do not list it
        ''' by default.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Function UpdatemseBF3TurnMacro(ByVal request As DORMELIO.MseService.UpdatemseBF3TurnMacroRequest) As DORMELIO.MseService.UpdatemseBF3TurnMacroResponse Implements DORMELIO.MseService.WebServiceSoap.UpdatemseBF3TurnMacro
            Return MyBase.Channel.UpdatemseBF3TurnMacro(request)
        End Function
        
    End Class
    
End Namespace
