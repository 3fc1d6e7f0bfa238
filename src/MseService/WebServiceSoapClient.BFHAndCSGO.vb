Option Strict On
Option Explicit On

Imports System
Imports System.ComponentModel
Imports System.Xml.Serialization


Namespace MseService
    
    Partial Public Class WebServiceSoapClient
        Inherits System.ServiceModel.ClientBase(Of DORMELIO.MseService.WebServiceSoap)
        Implements DORMELIO.MseService.WebServiceSoap
        
        ''' <summary>
        ''' Synchronous save of the user's option DTO. It packs both arguments into a request
        ''' message, sends it through the interface member and unwraps the Boolean from the reply.
        ''' The call blocks its thread until the service answers or the binding times out, so if it
        ''' runs from a Windows Forms event handler, the form stops responding for that time.
        ''' </summary>
        Public Function UpdatemseBFHUserOption(ByVal clientUserDto As DORMELIO.MseService.mseUserDto, ByVal clientBFHUserOption As DORMELIO.MseService.mseBFHUserOptionDto) As Boolean
            ' The two assignments below write into this Body, so it has to be created first.
            Dim inValue As DORMELIO.MseService.UpdatemseBFHUserOptionRequest = New DORMELIO.MseService.UpdatemseBFHUserOptionRequest()
            inValue.Body = New DORMELIO.MseService.UpdatemseBFHUserOptionRequestBody()
            ' Neither DTO is checked for Nothing here. Whatever the caller passes goes to the
            ' serializer, and any validation is left to the service.
            inValue.Body.clientUserDto = clientUserDto
            inValue.Body.clientBFHUserOption = clientBFHUserOption
            ' The cast to WebServiceSoap sends the call to the interface member, which is the
            ' request-taking overload, instead of back to this two-argument overload. Faults and
            ' communication errors from the channel propagate out of this method, because nothing
            ' in this class catches them. Once the client's channel has faulted, later calls on
            ' the same client object throw, so a faulted client has to be replaced.
            Dim retVal As DORMELIO.MseService.UpdatemseBFHUserOptionResponse = CType(Me,DORMELIO.MseService.WebServiceSoap).UpdatemseBFHUserOption(inValue)
            ' Only the Boolean is kept from the response wrapper. Body is read without a check, so
            ' the reply must carry a body for this to return.
            Return retVal.Body.UpdatemseBFHUserOptionResult
        End Function
        
        ''' <summary>
        ''' EditorBrowsable Advanced hides this request-level overload from IntelliSense by default.
        ''' It is still callable, and it is the member that the interface cast in the two-argument
        ''' overloads reaches.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Function UpdatemseBFHUserOptionAsync(ByVal request As DORMELIO.MseService.UpdatemseBFHUserOptionRequest) As System.Threading.Tasks.Task(Of DORMELIO.MseService.UpdatemseBFHUserOptionResponse) Implements DORMELIO.MseService.WebServiceSoap.UpdatemseBFHUserOptionAsync
            ' The channel supplied by ClientBase serializes the request, sends it and returns a
            ' task for the deserialized response. A fault or transport error shows up when that
            ' task is awaited or its Result is read, not when this line runs.
            Return MyBase.Channel.UpdatemseBFHUserOptionAsync(request)
        End Function
        
        ''' <summary>
        ''' Async form of the save. It builds the same request but returns the task of the whole
        ''' response wrapper. After awaiting, the caller must read Body.UpdatemseBFHUserOptionResult
        ''' itself; it does not receive the Boolean directly as in the synchronous overload.
        ''' </summary>
        Public Function UpdatemseBFHUserOptionAsync(ByVal clientUserDto As DORMELIO.MseService.mseUserDto, ByVal clientBFHUserOption As DORMELIO.MseService.mseBFHUserOptionDto) As System.Threading.Tasks.Task(Of DORMELIO.MseService.UpdatemseBFHUserOptionResponse)
            Dim inValue As DORMELIO.MseService.UpdatemseBFHUserOptionRequest = New DORMELIO.MseService.UpdatemseBFHUserOptionRequest()
            inValue.Body = New DORMELIO.MseService.UpdatemseBFHUserOptionRequestBody()
            inValue.Body.clientUserDto = clientUserDto
            inValue.Body.clientBFHUserOption = clientBFHUserOption
            ' The task is returned without being awaited, so this method returns once the channel
            ' has taken the request, and the result is left wrapped.
            Return CType(Me,DORMELIO.MseService.WebServiceSoap).UpdatemseBFHUserOptionAsync(inValue)
        End Function
        
        ''' <summary>
        ''' Request-level live update. It is reached through the interface cast in the
        ''' argument-taking overload below, or directly by a caller that builds the request itself.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Function LiveUpdatemseBFHUserOption(ByVal request As DORMELIO.MseService.LiveUpdatemseBFHUserOptionRequest) As DORMELIO.MseService.LiveUpdatemseBFHUserOptionResponse Implements DORMELIO.MseService.WebServiceSoap.LiveUpdatemseBFHUserOption
            ' Plain forwarding with no retry or translation, so the response returned is exactly
            ' what the channel deserialized.
            Return MyBase.Channel.LiveUpdatemseBFHUserOption(request)
        End Function
        
        ''' <summary>
        ''' Sends the same user and option pair as the save, but returns the option DTO found in the
        ''' reply instead of a success flag. Nothing here writes the reply's values into
        ''' clientBFHUserOption. A caller that wants what the service sent back must use the
        ''' returned object, not the one it passed in.
        ''' </summary>
        Public Function LiveUpdatemseBFHUserOption(ByVal clientUserDto As DORMELIO.MseService.mseUserDto, ByVal clientBFHUserOption As DORMELIO.MseService.mseBFHUserOptionDto) As DORMELIO.MseService.mseBFHUserOptionDto
            Dim inValue As DORMELIO.MseService.LiveUpdatemseBFHUserOptionRequest = New DORMELIO.MseService.LiveUpdatemseBFHUserOptionRequest()
            inValue.Body = New DORMELIO.MseService.LiveUpdatemseBFHUserOptionRequestBody()
            inValue.Body.clientUserDto = clientUserDto
            inValue.Body.clientBFHUserOption = clientBFHUserOption
            ' Same interface routing as the save. A service fault arrives here as an exception,
            ' not as a Nothing result.
            Dim retVal As DORMELIO.MseService.LiveUpdatemseBFHUserOptionResponse = CType(Me,DORMELIO.MseService.WebServiceSoap).LiveUpdatemseBFHUserOption(inValue)
            Return retVal.Body.LiveUpdatemseBFHUserOptionResult
        End Function
        
        ''' <summary>
        ''' Async request-level live update. Like the other request-level overloads, it is hidden
        ''' from IntelliSense.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Function LiveUpdatemseBFHUserOptionAsync(ByVal request As DORMELIO.MseService.LiveUpdatemseBFHUserOptionRequest) As System.Threading.Tasks.Task(Of DORMELIO.MseService.LiveUpdatemseBFHUserOptionResponse) Implements DORMELIO.MseService.WebServiceSoap.LiveUpdatemseBFHUserOptionAsync
            ' Returns the channel's task unchanged. Errors are observed by whoever awaits it.
            Return MyBase.Channel.LiveUpdatemseBFHUserOptionAsync(request)
        End Function
        
        ''' <summary>
        ''' Async live update that returns the response wrapper task. After awaiting, the updated
        ''' option DTO is at Body.LiveUpdatemseBFHUserOptionResult.
        ''' </summary>
        Public Function LiveUpdatemseBFHUserOptionAsync(ByVal clientUserDto As DORMELIO.MseService.mseUserDto, ByVal clientBFHUserOption As DORMELIO.MseService.mseBFHUserOptionDto) As System.Threading.Tasks.Task(Of DORMELIO.MseService.LiveUpdatemseBFHUserOptionResponse)
            Dim inValue As DORMELIO.MseService.LiveUpdatemseBFHUserOptionRequest = New DORMELIO.MseService.LiveUpdatemseBFHUserOptionRequest()
            inValue.Body = New DORMELIO.MseService.LiveUpdatemseBFHUserOptionRequestBody()
            inValue.Body.clientUserDto = clientUserDto
            inValue.Body.clientBFHUserOption = clientBFHUserOption
            Return CType(Me,DORMELIO.MseService.WebServiceSoap).LiveUpdatemseBFHUserOptionAsync(inValue)
        End Function
        
        ''' <summary>
        ''' The revive-macro operations follow the same shape as the user-option ones: a save and a
        ''' live update, each in synchronous and Task form. Each also comes as a request-level
        ''' interface member plus an argument-level overload that builds the request.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Function UpdatemseBFHReviveMacro(ByVal request As DORMELIO.MseService.UpdatemseBFHReviveMacroRequest) As DORMELIO.MseService.UpdatemseBFHReviveMacroResponse Implements DORMELIO.MseService.WebServiceSoap.UpdatemseBFHReviveMacro
            ' Forwards the revive-macro save request to the channel and blocks until its response
            ' is deserialized.
            Return MyBase.Channel.UpdatemseBFHReviveMacro(request)
        End Function
        
        ''' <summary>
        ''' Saves one mseBFHReviveMacroDto for the user. Trace: user U and macro M go into
        ''' Body.clientUserDto and Body.clientBFHReviveMacro, the cast reaches the request-level
        ''' member above, the channel sends, and retVal.Body.UpdatemseBFHReviveMacroResult comes
        ''' back as the Boolean.
        ''' </summary>
        Public Function UpdatemseBFHReviveMacro(ByVal clientUserDto As DORMELIO.MseService.mseUserDto, ByVal clientBFHReviveMacro As DORMELIO.MseService.mseBFHReviveMacroDto) As Boolean
            Dim inValue As DORMELIO.MseService.UpdatemseBFHReviveMacroRequest = New DORMELIO.MseService.UpdatemseBFHReviveMacroRequest()
            inValue.Body = New DORMELIO.MseService.UpdatemseBFHReviveMacroRequestBody()
            inValue.Body.clientUserDto = clientUserDto
            inValue.Body.clientBFHReviveMacro = clientBFHReviveMacro
            Dim retVal As DORMELIO.MseService.UpdatemseBFHReviveMacroResponse = CType(Me,DORMELIO.MseService.WebServiceSoap).UpdatemseBFHReviveMacro(inValue)
            ' The Boolean is passed on as received; this code gives it no further meaning.
            Return retVal.Body.UpdatemseBFHReviveMacroResult
        End Function
        
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Function UpdatemseBFHReviveMacroAsync(ByVal request As DORMELIO.MseService.UpdatemseBFHReviveMacroRequest) As System.Threading.Tasks.Task(Of DORMELIO.MseService.UpdatemseBFHReviveMacroResponse) Implements DORMELIO.MseService.WebServiceSoap.UpdatemseBFHReviveMacroAsync
            Return MyBase.Channel.UpdatemseBFHReviveMacroAsync(request)
        End Function
        
        ''' <summary>
        ''' Task form of the revive-macro save. The Boolean stays inside the response wrapper for
        ''' the caller to read after awaiting.
        ''' </summary>
        Public Function UpdatemseBFHReviveMacroAsync(ByVal clientUserDto As DORMELIO.MseService.mseUserDto, ByVal clientBFHReviveMacro As DORMELIO.MseService.mseBFHReviveMacroDto) As System.Threading.Tasks.Task(Of DORMELIO.MseService.UpdatemseBFHReviveMacroResponse)
            Dim inValue As DORMELIO.MseService.UpdatemseBFHReviveMacroRequest = New DORMELIO.MseService.UpdatemseBFHReviveMacroRequest()
            inValue.Body = New DORMELIO.MseService.UpdatemseBFHReviveMacroRequestBody()
            inValue.Body.clientUserDto = clientUserDto
            inValue.Body.clientBFHReviveMacro = clientBFHReviveMacro
            Return CType(Me,DORMELIO.MseService.WebServiceSoap).UpdatemseBFHReviveMacroAsync(inValue)
        End Function
        
        ''' <summary>
        ''' Request-level live update of the revive macro. Like the others, it only hands the
        ''' request to the channel.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Function LiveUpdatemseBFHReviveMacro(ByVal request As DORMELIO.MseService.LiveUpdatemseBFHReviveMacroRequest) As DORMELIO.MseService.LiveUpdatemseBFHReviveMacroResponse Implements DORMELIO.MseService.WebServiceSoap.LiveUpdatemseBFHReviveMacro
            Return MyBase.Channel.LiveUpdatemseBFHReviveMacro(request)
        End Function
        
        ''' <summary>
        ''' Live update of the revive macro. It returns the macro DTO taken from the reply rather
        ''' than a success flag, so callers that want the service's version must use the returned
        ''' object.
        ''' </summary>
        Public Function LiveUpdatemseBFHReviveMacro(ByVal clientUserDto As DORMELIO.MseService.mseUserDto, ByVal clientBFHReviveMacro As DORMELIO.MseService.mseBFHReviveMacroDto) As DORMELIO.MseService.mseBFHReviveMacroDto
            Dim inValue As DORMELIO.MseService.LiveUpdatemseBFHReviveMacroRequest = New DORMELIO.MseService.LiveUpdatemseBFHReviveMacroRequest()
            inValue.Body = New DORMELIO.MseService.LiveUpdatemseBFHReviveMacroRequestBody()
            inValue.Body.clientUserDto = clientUserDto
            inValue.Body.clientBFHReviveMacro = clientBFHReviveMacro
            Dim retVal As DORMELIO.MseService.LiveUpdatemseBFHReviveMacroResponse = CType(Me,DORMELIO.MseService.WebServiceSoap).LiveUpdatemseBFHReviveMacro(inValue)
            ' Body is read without a check here, as in every synchronous unwrapping in this class.
            Return retVal.Body.LiveUpdatemseBFHReviveMacroResult
        End Function
        
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Function LiveUpdatemseBFHReviveMacroAsync(ByVal request As DORMELIO.MseService.LiveUpdatemseBFHReviveMacroRequest) As System.Threading.Tasks.Task(Of DORMELIO.MseService.LiveUpdatemseBFHReviveMacroResponse) Implements DORMELIO.MseService.WebServiceSoap.LiveUpdatemseBFHReviveMacroAsync
            Return MyBase.Channel.LiveUpdatemseBFHReviveMacroAsync(request)
        End Function
        
        ''' <summary>
        ''' Task form of the revive-macro live update. Once the task completes, the macro DTO is at
        ''' Body.LiveUpdatemseBFHReviveMacroResult.
        ''' </summary>
        Public Function LiveUpdatemseBFHReviveMacroAsync(ByVal clientUserDto As DORMELIO.MseService.mseUserDto, ByVal clientBFHReviveMacro As DORMELIO.MseService.mseBFHReviveMacroDto) As System.Threading.Tasks.Task(Of DORMELIO.MseService.LiveUpdatemseBFHReviveMacroResponse)
            Dim inValue As DORMELIO.MseService.LiveUpdatemseBFHReviveMacroRequest = New DORMELIO.MseService.LiveUpdatemseBFHReviveMacroRequest()
            inValue.Body = New DORMELIO.MseService.LiveUpdatemseBFHReviveMacroRequestBody()
            inValue.Body.clientUserDto = clientUserDto
            inValue.Body.clientBFHReviveMacro = clientBFHReviveMacro
            Return CType(Me,DORMELIO.MseService.WebServiceSoap).LiveUpdatemseBFHReviveMacroAsync(inValue)
        End Function
        
        ''' <summary>
        ''' The auto-spot macro operations repeat the same shape with mseBFHAutoSpotMacroDto in the
        ''' clientBFHAutoSpotMacro field. Each operation has its own request and body types, so a
        ''' macro DTO can only be sent through its matching operation.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Function UpdatemseBFHAutoSpotMacro(ByVal request As DORMELIO.MseService.UpdatemseBFHAutoSpotMacroRequest) As DORMELIO.MseService.UpdatemseBFHAutoSpotMacroResponse Implements DORMELIO.MseService.WebServiceSoap.UpdatemseBFHAutoSpotMacro
            Return MyBase.Channel.UpdatemseBFHAutoSpotMacro(request)
        End Function
        
        ''' <summary>
        ''' Synchronous auto-spot save. It blocks until the Boolean result arrives.
        ''' </summary>
        Public Function UpdatemseBFHAutoSpotMacro(ByVal clientUserDto As DORMELIO.MseService.mseUserDto, ByVal clientBFHAutoSpotMacro As DORMELIO.MseService.mseBFHAutoSpotMacroDto) As Boolean
            Dim inValue As DORMELIO.MseService.UpdatemseBFHAutoSpotMacroRequest = New DORMELIO.MseService.UpdatemseBFHAutoSpotMacroRequest()
            inValue.Body = New DORMELIO.MseService.UpdatemseBFHAutoSpotMacroRequestBody()
            inValue.Body.clientUserDto = clientUserDto
            inValue.Body.clientBFHAutoSpotMacro = clientBFHAutoSpotMacro
            Dim retVal As DORMELIO.MseService.UpdatemseBFHAutoSpotMacroResponse = CType(Me,DORMELIO.MseService.WebServiceSoap).UpdatemseBFHAutoSpotMacro(inValue)
            ' Returns only the Boolean result of the auto-spot save and discards the rest of the
            ' response.
            Return retVal.Body.UpdatemseBFHAutoSpotMacroResult
        End Function
        
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Function UpdatemseBFHAutoSpotMacroAsync(ByVal request As DORMELIO.MseService.UpdatemseBFHAutoSpotMacroRequest) As System.Threading.Tasks.Task(Of DORMELIO.MseService.UpdatemseBFHAutoSpotMacroResponse) Implements DORMELIO.MseService.WebServiceSoap.UpdatemseBFHAutoSpotMacroAsync
            Return MyBase.Channel.UpdatemseBFHAutoSpotMacroAsync(request)
        End Function
        
        ''' <summary>
        ''' Task form of the auto-spot save. The caller unwraps Body.UpdatemseBFHAutoSpotMacroResult
        ''' after awaiting.
        ''' </summary>
        Public Function UpdatemseBFHAutoSpotMacroAsync(ByVal clientUserDto As DORMELIO.MseService.mseUserDto, ByVal clientBFHAutoSpotMacro As DORMELIO.MseService.mseBFHAutoSpotMacroDto) As System.Threading.Tasks.Task(Of DORMELIO.MseService.UpdatemseBFHAutoSpotMacroResponse)
            Dim inValue As DORMELIO.MseService.UpdatemseBFHAutoSpotMacroRequest = New DORMELIO.MseService.UpdatemseBFHAutoSpotMacroRequest()
            inValue.Body = New DORMELIO.MseService.UpdatemseBFHAutoSpotMacroRequestBody()
            inValue.Body.clientUserDto = clientUserDto
            inValue.Body.clientBFHAutoSpotMacro = clientBFHAutoSpotMacro
            Return CType(Me,DORMELIO.MseService.WebServiceSoap).UpdatemseBFHAutoSpotMacroAsync(inValue)
        End Function
        
        ''' <summary>
        ''' Request-level live update for the auto-spot macro, reached through the interface cast in
        ''' the overload below.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Function LiveUpdatemseBFHAutoSpotMacro(ByVal request As DORMELIO.MseService.LiveUpdatemseBFHAutoSpotMacroRequest) As DORMELIO.MseService.LiveUpdatemseBFHAutoSpotMacroResponse Implements DORMELIO.MseService.WebServiceSoap.LiveUpdatemseBFHAutoSpotMacro
            Return MyBase.Channel.LiveUpdatemseBFHAutoSpotMacro(request)
        End Function
        
        ''' <summary>
        ''' Live update of the auto-spot macro. It returns the mseBFHAutoSpotMacroDto from the
        ''' reply, which is the only way this method hands the service's version back to the caller.
        ''' </summary>
        Public Function LiveUpdatemseBFHAutoSpotMacro(ByVal clientUserDto As DORMELIO.MseService.mseUserDto, ByVal clientBFHAutoSpotMacro As DORMELIO.MseService.mseBFHAutoSpotMacroDto) As DORMELIO.MseService.mseBFHAutoSpotMacroDto
            Dim inValue As DORMELIO.MseService.LiveUpdatemseBFHAutoSpotMacroRequest = New DORMELIO.MseService.LiveUpdatemseBFHAutoSpotMacroRequest()
            inValue.Body = New DORMELIO.MseService.LiveUpdatemseBFHAutoSpotMacroRequestBody()
            inValue.Body.clientUserDto = clientUserDto
            inValue.Body.clientBFHAutoSpotMacro = clientBFHAutoSpotMacro
            Dim retVal As DORMELIO.MseService.LiveUpdatemseBFHAutoSpotMacroResponse = CType(Me,DORMELIO.MseService.WebServiceSoap).LiveUpdatemseBFHAutoSpotMacro(inValue)
            Return retVal.Body.LiveUpdatemseBFHAutoSpotMacroResult
        End Function
        
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Function LiveUpdatemseBFHAutoSpotMacroAsync(ByVal request As DORMELIO.MseService.LiveUpdatemseBFHAutoSpotMacroRequest) As System.Threading.Tasks.Task(Of DORMELIO.MseService.LiveUpdatemseBFHAutoSpotMacroResponse) Implements DORMELIO.MseService.WebServiceSoap.LiveUpdatemseBFHAutoSpotMacroAsync
            Return MyBase.Channel.LiveUpdatemseBFHAutoSpotMacroAsync(request)
        End Function
        
        ''' <summary>
        ''' Task form that returns the wrapper. Awaiting it yields the response whose Body carries
        ''' the auto-spot DTO.
        ''' </summary>
        Public Function LiveUpdatemseBFHAutoSpotMacroAsync(ByVal clientUserDto As DORMELIO.MseService.mseUserDto, ByVal clientBFHAutoSpotMacro As DORMELIO.MseService.mseBFHAutoSpotMacroDto) As System.Threading.Tasks.Task(Of DORMELIO.MseService.LiveUpdatemseBFHAutoSpotMacroResponse)
            Dim inValue As DORMELIO.MseService.LiveUpdatemseBFHAutoSpotMacroRequest = New DORMELIO.MseService.LiveUpdatemseBFHAutoSpotMacroRequest()
            inValue.Body = New DORMELIO.MseService.LiveUpdatemseBFHAutoSpotMacroRequestBody()
            inValue.Body.clientUserDto = clientUserDto
            inValue.Body.clientBFHAutoSpotMacro = clientBFHAutoSpotMacro
            Return CType(Me,DORMELIO.MseService.WebServiceSoap).LiveUpdatemseBFHAutoSpotMacroAsync(inValue)
        End Function
        
        ''' <summary>
        ''' The turn-macro operations complete the save and live-update set, carrying
        ''' mseBFHTurnMacroDto in the clientBFHTurnMacro field.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Function UpdatemseBFHTurnMacro(ByVal request As DORMELIO.MseService.UpdatemseBFHTurnMacroRequest) As DORMELIO.MseService.UpdatemseBFHTurnMacroResponse Implements DORMELIO.MseService.WebServiceSoap.UpdatemseBFHTurnMacro
            Return MyBase.Channel.UpdatemseBFHTurnMacro(request)
        End Function
        
        ''' <summary>
        ''' Synchronous turn-macro save. Trace: user U and turn macro T fill the body, the cast
        ''' reaches UpdatemseBFHTurnMacro(request), its channel call blocks until the response
        ''' arrives, and the Boolean result is returned.
        ''' </summary>
        Public Function UpdatemseBFHTurnMacro(ByVal clientUserDto As DORMELIO.MseService.mseUserDto, ByVal clientBFHTurnMacro As DORMELIO.MseService.mseBFHTurnMacroDto) As Boolean
            Dim inValue As DORMELIO.MseService.UpdatemseBFHTurnMacroRequest = New DORMELIO.MseService.UpdatemseBFHTurnMacroRequest()
            inValue.Body = New DORMELIO.MseService.UpdatemseBFHTurnMacroRequestBody()
            inValue.Body.clientUserDto = clientUserDto
            inValue.Body.clientBFHTurnMacro = clientBFHTurnMacro
            Dim retVal As DORMELIO.MseService.UpdatemseBFHTurnMacroResponse = CType(Me,DORMELIO.MseService.WebServiceSoap).UpdatemseBFHTurnMacro(inValue)
            Return retVal.Body.UpdatemseBFHTurnMacroResult
        End Function
        
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Function UpdatemseBFHTurnMacroAsync(ByVal request As DORMELIO.MseService.UpdatemseBFHTurnMacroRequest) As System.Threading.Tasks.Task(Of DORMELIO.MseService.UpdatemseBFHTurnMacroResponse) Implements DORMELIO.MseService.WebServiceSoap.UpdatemseBFHTurnMacroAsync
            Return MyBase.Channel.UpdatemseBFHTurnMacroAsync(request)
        End Function
        
        ''' <summary>
        ''' Task form of the turn-macro save. It returns as soon as the channel has the request.
        ''' </summary>
        Public Function UpdatemseBFHTurnMacroAsync(ByVal clientUserDto As DORMELIO.MseService.mseUserDto, ByVal clientBFHTurnMacro As DORMELIO.MseService.mseBFHTurnMacroDto) As System.Threading.Tasks.Task(Of DORMELIO.MseService.UpdatemseBFHTurnMacroResponse)
            Dim inValue As DORMELIO.MseService.UpdatemseBFHTurnMacroRequest = New DORMELIO.MseService.UpdatemseBFHTurnMacroRequest()
            inValue.Body = New DORMELIO.MseService.UpdatemseBFHTurnMacroRequestBody()
            inValue.Body.clientUserDto = clientUserDto
            inValue.Body.clientBFHTurnMacro = clientBFHTurnMacro
            Return CType(Me,DORMELIO.MseService.WebServiceSoap).UpdatemseBFHTurnMacroAsync(inValue)
        End Function
        
        ''' <summary>
        ''' Request-level live update of the turn macro. It forwards to the channel with no other
        ''' work.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Function LiveUpdatemseBFHTurnMacro(ByVal request As DORMELIO.MseService.LiveUpdatemseBFHTurnMacroRequest) As DORMELIO.MseService.LiveUpdatemseBFHTurnMacroResponse Implements DORMELIO.MseService.WebServiceSoap.LiveUpdatemseBFHTurnMacro
            Return MyBase.Channel.LiveUpdatemseBFHTurnMacro(request)
        End Function
        
        ''' <summary>
        ''' Returns the turn-macro DTO from the reply rather than a flag. The object passed in is
        ''' not updated here.
        ''' </summary>
        Public Function LiveUpdatemseBFHTurnMacro(ByVal clientUserDto As DORMELIO.MseService.mseUserDto, ByVal clientBFHTurnMacro As DORMELIO.MseService.mseBFHTurnMacroDto) As DORMELIO.MseService.mseBFHTurnMacroDto
            Dim inValue As DORMELIO.MseService.LiveUpdatemseBFHTurnMacroRequest = New DORMELIO.MseService.LiveUpdatemseBFHTurnMacroRequest()
            inValue.Body = New DORMELIO.MseService.LiveUpdatemseBFHTurnMacroRequestBody()
            inValue.Body.clientUserDto = clientUserDto
            inValue.Body.clientBFHTurnMacro = clientBFHTurnMacro
            Dim retVal As DORMELIO.MseService.LiveUpdatemseBFHTurnMacroResponse = CType(Me,DORMELIO.MseService.WebServiceSoap).LiveUpdatemseBFHTurnMacro(inValue)
            Return retVal.Body.LiveUpdatemseBFHTurnMacroResult
        End Function
        
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Function LiveUpdatemseBFHTurnMacroAsync(ByVal request As DORMELIO.MseService.LiveUpdatemseBFHTurnMacroRequest) As System.Threading.Tasks.Task(Of DORMELIO.MseService.LiveUpdatemseBFHTurnMacroResponse) Implements DORMELIO.MseService.WebServiceSoap.LiveUpdatemseBFHTurnMacroAsync
            Return MyBase.Channel.LiveUpdatemseBFHTurnMacroAsync(request)
        End Function
        
        ''' <summary>
        ''' Task form of the turn-macro live update. Awaiting it yields the wrapper with the turn
        ''' macro at Body.LiveUpdatemseBFHTurnMacroResult.
        ''' </summary>
        Public Function LiveUpdatemseBFHTurnMacroAsync(ByVal clientUserDto As DORMELIO.MseService.mseUserDto, ByVal clientBFHTurnMacro As DORMELIO.MseService.mseBFHTurnMacroDto) As System.Threading.Tasks.Task(Of DORMELIO.MseService.LiveUpdatemseBFHTurnMacroResponse)
            Dim inValue As DORMELIO.MseService.LiveUpdatemseBFHTurnMacroRequest = New DORMELIO.MseService.LiveUpdatemseBFHTurnMacroRequest()
            inValue.Body = New DORMELIO.MseService.LiveUpdatemseBFHTurnMacroRequestBody()
            inValue.Body.clientUserDto = clientUserDto
            inValue.Body.clientBFHTurnMacro = clientBFHTurnMacro
            Return CType(Me,DORMELIO.MseService.WebServiceSoap).LiveUpdatemseBFHTurnMacroAsync(inValue)
        End Function
        
        ''' <summary>
        ''' From here the operations only read data for the CSGO side: each request carries just the
        ''' user DTO, and they come only in get forms. This implementation is named differently from
        ''' its interface member, so it is reachable as getmseCSGOMacro only through a
        ''' WebServiceSoap reference. Calling Me.getmseCSGOMacro with a request object would not
        ''' bind to it, which is why the overload below casts Me.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Function MseService_WebServiceSoap_getmseCSGOMacro(ByVal request As DORMELIO.MseService.getmseCSGOMacroRequest) As DORMELIO.MseService.getmseCSGOMacroResponse Implements DORMELIO.MseService.WebServiceSoap.getmseCSGOMacro
            Return MyBase.Channel.getmseCSGOMacro(request)
        End Function
        
        ''' <summary>
        ''' Returns the ArrayOfMseCSGOMacroDto collection from the reply as is. Nothing here
        ''' converts it or checks whether it is empty or Nothing.
        ''' </summary>
        Public Function getmseCSGOMacro(ByVal clientUserDto As DORMELIO.MseService.mseUserDto) As DORMELIO.MseService.ArrayOfMseCSGOMacroDto
            Dim inValue As DORMELIO.MseService.getmseCSGOMacroRequest = New DORMELIO.MseService.getmseCSGOMacroRequest()
            inValue.Body = New DORMELIO.MseService.getmseCSGOMacroRequestBody()
            inValue.Body.clientUserDto = clientUserDto
            ' The cast selects the interface member getmseCSGOMacro, which maps to
            ' MseService_WebServiceSoap_getmseCSGOMacro above.
            Dim retVal As DORMELIO.MseService.getmseCSGOMacroResponse = CType(Me,DORMELIO.MseService.WebServiceSoap).getmseCSGOMacro(inValue)
            Return retVal.Body.getmseCSGOMacroResult
        End Function
        
        ''' <summary>
        ''' Async implementation. It is also renamed, so it is reached only through the interface.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Function MseService_WebServiceSoap_getmseCSGOMacroAsync(ByVal request As DORMELIO.MseService.getmseCSGOMacroRequest) As System.Threading.Tasks.Task(Of DORMELIO.MseService.getmseCSGOMacroResponse) Implements DORMELIO.MseService.WebServiceSoap.getmseCSGOMacroAsync
            Return MyBase.Channel.getmseCSGOMacroAsync(request)
        End Function
        
        ''' <summary>
        ''' Returns the response wrapper task. After awaiting, the macro collection is at
        ''' Body.getmseCSGOMacroResult.
        ''' </summary>
        Public Function getmseCSGOMacroAsync(ByVal clientUserDto As DORMELIO.MseService.mseUserDto) As System.Threading.Tasks.Task(Of DORMELIO.MseService.getmseCSGOMacroResponse)
            Dim inValue As DORMELIO.MseService.getmseCSGOMacroRequest = New DORMELIO.MseService.getmseCSGOMacroRequest()
            inValue.Body = New DORMELIO.MseService.getmseCSGOMacroRequestBody()
            inValue.Body.clientUserDto = clientUserDto
            Return CType(Me,DORMELIO.MseService.WebServiceSoap).getmseCSGOMacroAsync(inValue)
        End Function
        
        ''' <summary>
        ''' The profile read uses the same renamed-implementation pattern. Only the user DTO selects
        ''' what comes back.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Function MseService_WebServiceSoap_getmseCSGOProfile(ByVal request As DORMELIO.MseService.getmseCSGOProfileRequest) As DORMELIO.MseService.getmseCSGOProfileResponse Implements DORMELIO.MseService.WebServiceSoap.getmseCSGOProfile
            Return MyBase.Channel.getmseCSGOProfile(request)
        End Function
        
        ''' <summary>
        ''' Returns the ArrayOfMseCSGOProfileDto. Trace: user U goes into Body.clientUserDto, then
        ''' through interface getmseCSGOProfile, then MseService_WebServiceSoap_getmseCSGOProfile,
        ''' then the channel, and finally retVal.Body.getmseCSGOProfileResult is returned.
        ''' </summary>
        Public Function getmseCSGOProfile(ByVal clientUserDto As DORMELIO.MseService.mseUserDto) As DORMELIO.MseService.ArrayOfMseCSGOProfileDto
            Dim inValue As DORMELIO.MseService.getmseCSGOProfileRequest = New DORMELIO.MseService.getmseCSGOProfileRequest()
            inValue.Body = New DORMELIO.MseService.getmseCSGOProfileRequestBody()
            inValue.Body.clientUserDto = clientUserDto
            Dim retVal As DORMELIO.MseService.getmseCSGOProfileResponse = CType(Me,DORMELIO.MseService.WebServiceSoap).getmseCSGOProfile(inValue)
            Return retVal.Body.getmseCSGOProfileResult
        End Function
        
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Function MseService_WebServiceSoap_getmseCSGOProfileAsync(ByVal request As DORMELIO.MseService.getmseCSGOProfileRequest) As System.Threading.Tasks.Task(Of DORMELIO.MseService.getmseCSGOProfileResponse) Implements DORMELIO.MseService.WebServiceSoap.getmseCSGOProfileAsync
            Return MyBase.Channel.getmseCSGOProfileAsync(request)
        End Function
        
        ''' <summary>
        ''' Task form of the profile read. The caller unwraps Body.getmseCSGOProfileResult after
        ''' awaiting.
        ''' </summary>
        Public Function getmseCSGOProfileAsync(ByVal clientUserDto As DORMELIO.MseService.mseUserDto) As System.Threading.Tasks.Task(Of DORMELIO.MseService.getmseCSGOProfileResponse)
            Dim inValue As DORMELIO.MseService.getmseCSGOProfileRequest = New DORMELIO.MseService.getmseCSGOProfileRequest()
            inValue.Body = New DORMELIO.MseService.getmseCSGOProfileRequestBody()
            inValue.Body.clientUserDto = clientUserDto
            Return CType(Me,DORMELIO.MseService.WebServiceSoap).getmseCSGOProfileAsync(inValue)
        End Function
        
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Function MseService_WebServiceSoap_getmseCSGOClass(ByVal request As DORMELIO.MseService.getmseCSGOClassRequest) As DORMELIO.MseService.getmseCSGOClassResponse Implements DORMELIO.MseService.WebServiceSoap.getmseCSGOClass
            Return MyBase.Channel.getmseCSGOClass(request)
        End Function
        
        ''' <summary>
        ''' Class read. It has the same shape as the profile read and returns
        ''' ArrayOfMseCSGOClassDto.
        ''' </summary>
        Public Function getmseCSGOClass(ByVal clientUserDto As DORMELIO.MseService.mseUserDto) As DORMELIO.MseService.ArrayOfMseCSGOClassDto
            Dim inValue As DORMELIO.MseService.getmseCSGOClassRequest = New DORMELIO.MseService.getmseCSGOClassRequest()
            inValue.Body = New DORMELIO.MseService.getmseCSGOClassRequestBody()
            inValue.Body.clientUserDto = clientUserDto
            Dim retVal As DORMELIO.MseService.getmseCSGOClassResponse = CType(Me,DORMELIO.MseService.WebServiceSoap).getmseCSGOClass(inValue)
            Return retVal.Body.getmseCSGOClassResult
        End Function
        
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Function MseService_WebServiceSoap_getmseCSGOClassAsync(ByVal request As DORMELIO.MseService.getmseCSGOClassRequest) As System.Threading.Tasks.Task(Of DORMELIO.MseService.getmseCSGOClassResponse) Implements DORMELIO.MseService.WebServiceSoap.getmseCSGOClassAsync
            Return MyBase.Channel.getmseCSGOClassAsync(request)
        End Function
        
        ''' <summary>
        ''' Task form of the class read. The collection is at Body.getmseCSGOClassResult once the
        ''' task completes.
        ''' </summary>
        Public Function getmseCSGOClassAsync(ByVal clientUserDto As DORMELIO.MseService.mseUserDto) As System.Threading.Tasks.Task(Of DORMELIO.MseService.getmseCSGOClassResponse)
            Dim inValue As DORMELIO.MseService.getmseCSGOClassRequest = New DORMELIO.MseService.getmseCSGOClassRequest()
            inValue.Body = New DORMELIO.MseService.getmseCSGOClassRequestBody()
            inValue.Body.clientUserDto = clientUserDto
            Return CType(Me,DORMELIO.MseService.WebServiceSoap).getmseCSGOClassAsync(inValue)
        End Function
        
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Function MseService_WebServiceSoap_getmseCSGOWeapon(ByVal request As DORMELIO.MseService.getmseCSGOWeaponRequest) As DORMELIO.MseService.getmseCSGOWeaponResponse Implements DORMELIO.MseService.WebServiceSoap.getmseCSGOWeapon
            Return MyBase.Channel.getmseCSGOWeapon(request)
        End Function
        
        ''' <summary>
        ''' Weapon read that returns ArrayOfMseCSGOWeaponDto. Like the other getters, it blocks and
        ''' lets channel exceptions propagate.
        ''' </summary>
        Public Function getmseCSGOWeapon(ByVal clientUserDto As DORMELIO.MseService.mseUserDto) As DORMELIO.MseService.ArrayOfMseCSGOWeaponDto
            Dim inValue As DORMELIO.MseService.getmseCSGOWeaponRequest = New DORMELIO.MseService.getmseCSGOWeaponRequest()
            inValue.Body = New DORMELIO.MseService.getmseCSGOWeaponRequestBody()
            inValue.Body.clientUserDto = clientUserDto
            Dim retVal As DORMELIO.MseService.getmseCSGOWeaponResponse = CType(Me,DORMELIO.MseService.WebServiceSoap).getmseCSGOWeapon(inValue)
            Return retVal.Body.getmseCSGOWeaponResult
        End Function
        
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Function MseService_WebServiceSoap_getmseCSGOWeaponAsync(ByVal request As DORMELIO.MseService.getmseCSGOWeaponRequest) As System.Threading.Tasks.Task(Of DORMELIO.MseService.getmseCSGOWeaponResponse) Implements DORMELIO.MseService.WebServiceSoap.getmseCSGOWeaponAsync
            Return MyBase.Channel.getmseCSGOWeaponAsync(request)
        End Function
        
        ''' <summary>
        ''' Task form of the weapon read. It returns the unawaited channel task.
        ''' </summary>
        Public Function getmseCSGOWeaponAsync(ByVal clientUserDto As DORMELIO.MseService.mseUserDto) As System.Threading.Tasks.Task(Of DORMELIO.MseService.getmseCSGOWeaponResponse)
            Dim inValue As DORMELIO.MseService.getmseCSGOWeaponRequest = New DORMELIO.MseService.getmseCSGOWeaponRequest()
            inValue.Body = New DORMELIO.MseService.getmseCSGOWeaponRequestBody()
            inValue.Body.clientUserDto = clientUserDto
            Return CType(Me,DORMELIO.MseService.WebServiceSoap).getmseCSGOWeaponAsync(inValue)
        End Function
        
        ''' <summary>
        ''' The option, bunny-hop and turn-macro reads differ from the reads above because each
        ''' returns a single DTO rather than an ArrayOf collection.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Function MseService_WebServiceSoap_getmseCSGOUserOption(ByVal request As DORMELIO.MseService.getmseCSGOUserOptionRequest) As DORMELIO.MseService.getmseCSGOUserOptionResponse Implements DORMELIO.MseService.WebServiceSoap.getmseCSGOUserOption
            Return MyBase.Channel.getmseCSGOUserOption(request)
        End Function
        
        ''' <summary>
        ''' Returns one mseCSGOUserOptionDto for the given user.
        ''' </summary>
        Public Function getmseCSGOUserOption(ByVal clientUserDto As DORMELIO.MseService.mseUserDto) As DORMELIO.MseService.mseCSGOUserOptionDto
            Dim inValue As DORMELIO.MseService.getmseCSGOUserOptionRequest = New DORMELIO.MseService.getmseCSGOUserOptionRequest()
            inValue.Body = New DORMELIO.MseService.getmseCSGOUserOptionRequestBody()
            inValue.Body.clientUserDto = clientUserDto
            Dim retVal As DORMELIO.MseService.getmseCSGOUserOptionResponse = CType(Me,DORMELIO.MseService.WebServiceSoap).getmseCSGOUserOption(inValue)
            ' Unwraps getmseCSGOUserOptionResult with no check on Body, as the other synchronous
            ' getters do.
            Return retVal.Body.getmseCSGOUserOptionResult
        End Function
        
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Function MseService_WebServiceSoap_getmseCSGOUserOptionAsync(ByVal request As DORMELIO.MseService.getmseCSGOUserOptionRequest) As System.Threading.Tasks.Task(Of DORMELIO.MseService.getmseCSGOUserOptionResponse) Implements DORMELIO.MseService.WebServiceSoap.getmseCSGOUserOptionAsync
            Return MyBase.Channel.getmseCSGOUserOptionAsync(request)
        End Function
        
        ''' <summary>
        ''' Task form of the option read. The DTO stays inside the response wrapper.
        ''' </summary>
        Public Function getmseCSGOUserOptionAsync(ByVal clientUserDto As DORMELIO.MseService.mseUserDto) As System.Threading.Tasks.Task(Of DORMELIO.MseService.getmseCSGOUserOptionResponse)
            Dim inValue As DORMELIO.MseService.getmseCSGOUserOptionRequest = New DORMELIO.MseService.getmseCSGOUserOptionRequest()
            inValue.Body = New DORMELIO.MseService.getmseCSGOUserOptionRequestBody()
            inValue.Body.clientUserDto = clientUserDto
            Return CType(Me,DORMELIO.MseService.WebServiceSoap).getmseCSGOUserOptionAsync(inValue)
        End Function
        
        ''' <summary>
        ''' Bunny-hop macro read. Its request and response types carry the Macro suffix, while its
        ''' result type is mseCSGOBunnyHopDto.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Function MseService_WebServiceSoap_getmseCSGOBunnyHopMacro(ByVal request As DORMELIO.MseService.getmseCSGOBunnyHopMacroRequest) As DORMELIO.MseService.getmseCSGOBunnyHopMacroResponse Implements DORMELIO.MseService.WebServiceSoap.getmseCSGOBunnyHopMacro
            Return MyBase.Channel.getmseCSGOBunnyHopMacro(request)
        End Function
        
        ''' <summary>
        ''' Returns the single mseCSGOBunnyHopDto taken from getmseCSGOBunnyHopMacroResult.
        ''' </summary>
        Public Function getmseCSGOBunnyHopMacro(ByVal clientUserDto As DORMELIO.MseService.mseUserDto) As DORMELIO.MseService.mseCSGOBunnyHopDto
            Dim inValue As DORMELIO.MseService.getmseCSGOBunnyHopMacroRequest = New DORMELIO.MseService.getmseCSGOBunnyHopMacroRequest()
            inValue.Body = New DORMELIO.MseService.getmseCSGOBunnyHopMacroRequestBody()
            inValue.Body.clientUserDto = clientUserDto
            Dim retVal As DORMELIO.MseService.getmseCSGOBunnyHopMacroResponse = CType(Me,DORMELIO.MseService.WebServiceSoap).getmseCSGOBunnyHopMacro(inValue)
            Return retVal.Body.getmseCSGOBunnyHopMacroResult
        End Function
        
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Function MseService_WebServiceSoap_getmseCSGOBunnyHopMacroAsync(ByVal request As DORMELIO.MseService.getmseCSGOBunnyHopMacroRequest) As System.Threading.Tasks.Task(Of DORMELIO.MseService.getmseCSGOBunnyHopMacroResponse) Implements DORMELIO.MseService.WebServiceSoap.getmseCSGOBunnyHopMacroAsync
            Return MyBase.Channel.getmseCSGOBunnyHopMacroAsync(request)
        End Function
        
        ''' <summary>
        ''' Task form of the bunny-hop read. Awaiting it yields the response wrapper.
        ''' </summary>
        Public Function getmseCSGOBunnyHopMacroAsync(ByVal clientUserDto As DORMELIO.MseService.mseUserDto) As System.Threading.Tasks.Task(Of DORMELIO.MseService.getmseCSGOBunnyHopMacroResponse)
            Dim inValue As DORMELIO.MseService.getmseCSGOBunnyHopMacroRequest = New DORMELIO.MseService.getmseCSGOBunnyHopMacroRequest()
            inValue.Body = New DORMELIO.MseService.getmseCSGOBunnyHopMacroRequestBody()
            inValue.Body.clientUserDto = clientUserDto
            Return CType(Me,DORMELIO.MseService.WebServiceSoap).getmseCSGOBunnyHopMacroAsync(inValue)
        End Function
        
        ''' <summary>
        ''' Turn-macro read for the CSGO side. Its mseCSGOTurnMacroDto is a different type from the
        ''' mseBFHTurnMacroDto saved above, so a value read here cannot be passed to those save
        ''' operations without mapping.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Function MseService_WebServiceSoap_getmseCSGOTurnMacro(ByVal request As DORMELIO.MseService.getmseCSGOTurnMacroRequest) As DORMELIO.MseService.getmseCSGOTurnMacroResponse Implements DORMELIO.MseService.WebServiceSoap.getmseCSGOTurnMacro
            Return MyBase.Channel.getmseCSGOTurnMacro(request)
        End Function
        
        ''' <summary>
        ''' Returns a single turn-macro DTO from getmseCSGOTurnMacroResult.
        ''' </summary>
        Public Function getmseCSGOTurnMacro(ByVal clientUserDto As DORMELIO.MseService.mseUserDto) As DORMELIO.MseService.mseCSGOTurnMacroDto
            Dim inValue As DORMELIO.MseService.getmseCSGOTurnMacroRequest = New DORMELIO.MseService.getmseCSGOTurnMacroRequest()
            inValue.Body = New DORMELIO.MseService.getmseCSGOTurnMacroRequestBody()
            inValue.Body.clientUserDto = clientUserDto
            Dim retVal As DORMELIO.MseService.getmseCSGOTurnMacroResponse = CType(Me,DORMELIO.MseService.WebServiceSoap).getmseCSGOTurnMacro(inValue)
            Return retVal.Body.getmseCSGOTurnMacroResult
        End Function
        
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Function MseService_WebServiceSoap_getmseCSGOTurnMacroAsync(ByVal request As DORMELIO.MseService.getmseCSGOTurnMacroRequest) As System.Threading.Tasks.Task(Of DORMELIO.MseService.getmseCSGOTurnMacroResponse) Implements DORMELIO.MseService.WebServiceSoap.getmseCSGOTurnMacroAsync
            Return MyBase.Channel.getmseCSGOTurnMacroAsync(request)
        End Function
        
        ''' <summary>
        ''' Task form of the turn-macro read. The caller unwraps Body.getmseCSGOTurnMacroResult
        ''' after awaiting.
        ''' </summary>
        Public Function getmseCSGOTurnMacroAsync(ByVal clientUserDto As DORMELIO.MseService.mseUserDto) As System.Threading.Tasks.Task(Of DORMELIO.MseService.getmseCSGOTurnMacroResponse)
            Dim inValue As DORMELIO.MseService.getmseCSGOTurnMacroRequest = New DORMELIO.MseService.getmseCSGOTurnMacroRequest()
            inValue.Body = New DORMELIO.MseService.getmseCSGOTurnMacroRequestBody()
            inValue.Body.clientUserDto = clientUserDto
            Return CType(Me,DORMELIO.MseService.WebServiceSoap).getmseCSGOTurnMacroAsync(inValue)
        End Function
        
        ''' <summary>
        ''' The key-binding read follows the same renamed-implementation pattern. It is reached as
        ''' getmseCSGOKeyBinding only through a WebServiceSoap reference.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Function MseService_WebServiceSoap_getmseCSGOKeyBinding(ByVal request As DORMELIO.MseService.getmseCSGOKeyBindingRequest) As DORMELIO.MseService.getmseCSGOKeyBindingResponse Implements DORMELIO.MseService.WebServiceSoap.getmseCSGOKeyBinding
            ' Forwards the key-binding request to the channel and returns its deserialized
            ' response unchanged, blocking until it arrives.
            Return MyBase.Channel.getmseCSGOKeyBinding(request)
        End Function
        
    End Class
    
End Namespace
