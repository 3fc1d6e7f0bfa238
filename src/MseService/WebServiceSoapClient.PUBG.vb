Option Strict On
Option Explicit On


Namespace MseService
    
    Partial Public Class WebServiceSoapClient
        Inherits System.ServiceModel.ClientBase(Of DORMELIO.MseService.WebServiceSoap)
        Implements DORMELIO.MseService.WebServiceSoap
        
        ''' <summary>
        ''' Builds a request envelope whose Body carries both the user DTO and the turn-macro DTO,
        ''' then sends it through the service interface. The returned task completes with the whole
        ''' response object rather than an unwrapped result, so callers read its Body themselves
        ''' after awaiting.
        ''' </summary>
        Public Function LiveUpdatemseBF1TurnMacroAsync(ByVal clientUserDto As mseUserDto, ByVal clientBF1TurnMacro As mseBF1TurnMacroDto) As System.Threading.Tasks.Task(Of LiveUpdatemseBF1TurnMacroResponse)
            Dim inValue As LiveUpdatemseBF1TurnMacroRequest = New LiveUpdatemseBF1TurnMacroRequest()
            inValue.Body = New LiveUpdatemseBF1TurnMacroRequestBody()
            inValue.Body.clientUserDto = clientUserDto
            inValue.Body.clientBF1TurnMacro = clientBF1TurnMacro
            ' The cast to WebServiceSoap selects the interface member, which this class implements
            ' under a different method name. Going through it routes the call to the channel
            ' instead of back into this two-argument overload.
            Return CType(Me,MseService.WebServiceSoap).LiveUpdatemseBF1TurnMacroAsync(inValue)
        End Function
        
        ''' <summary>
        ''' Implements the interface's blocking call by handing the request straight to the
        ''' ClientBase channel, which does the network round trip and blocks until a reply or fault
        ''' arrives. The Advanced browsable state hides it from ordinary IntelliSense, so callers
        ''' see the simpler overload instead.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Function MseService_WebServiceSoap_getmsePUBGMacro(ByVal request As getmsePUBGMacroRequest) As getmsePUBGMacroResponse Implements MseService.WebServiceSoap.getmsePUBGMacro
            Return MyBase.Channel.getmsePUBGMacro(request)
        End Function
        
        ''' <summary>
        ''' Builds a request that holds only the user DTO, calls through the interface, and unwraps
        ''' Body.getmsePUBGMacroResult, so the caller gets the macro array type directly. Channel
        ''' faults surface here as exceptions.
        ''' </summary>
        Public Function getmsePUBGMacro(ByVal clientUserDto As mseUserDto) As DORMELIO.MseService.ArrayOfMsePUBGMacroDto
            Dim inValue As DORMELIO.MseService.getmsePUBGMacroRequest = New DORMELIO.MseService.getmsePUBGMacroRequest()
            inValue.Body = New DORMELIO.MseService.getmsePUBGMacroRequestBody()
            inValue.Body.clientUserDto = clientUserDto
            ' Blocks the calling thread until the service replies. On a Windows Forms UI thread
            ' the form stops responding for that time.
            Dim retVal As DORMELIO.MseService.getmsePUBGMacroResponse = CType(Me,DORMELIO.MseService.WebServiceSoap).getmsePUBGMacro(inValue)
            Return retVal.Body.getmsePUBGMacroResult
        End Function
        
        ''' <summary>
        ''' Task-returning counterpart of the interface member. The channel starts the call and the
        ''' task completes when the reply arrives or faults.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Function MseService_WebServiceSoap_getmsePUBGMacroAsync(ByVal request As getmsePUBGMacroRequest) As System.Threading.Tasks.Task(Of getmsePUBGMacroResponse) Implements MseService.WebServiceSoap.getmsePUBGMacroAsync
            Return MyBase.Channel.getmsePUBGMacroAsync(request)
        End Function
        
        ''' <summary>
        ''' Wraps the user DTO the same way as the blocking overload, but returns the task of the
        ''' full response. Awaiting code must take Body.getmsePUBGMacroResult itself.
        ''' </summary>
        Public Function getmsePUBGMacroAsync(ByVal clientUserDto As mseUserDto) As System.Threading.Tasks.Task(Of getmsePUBGMacroResponse)
            Dim inValue As getmsePUBGMacroRequest = New getmsePUBGMacroRequest()
            inValue.Body = New getmsePUBGMacroRequestBody()
            inValue.Body.clientUserDto = clientUserDto
            Return CType(Me,MseService.WebServiceSoap).getmsePUBGMacroAsync(inValue)
        End Function
        
        ''' <summary>
        ''' Forwards the profile request to the channel unchanged and blocks for the reply.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Function MseService_WebServiceSoap_getmsePUBGProfile(ByVal request As getmsePUBGProfileRequest) As getmsePUBGProfileResponse Implements MseService.WebServiceSoap.getmsePUBGProfile
            Return MyBase.Channel.getmsePUBGProfile(request)
        End Function
        
        ''' <summary>
        ''' Same wrap, call and unwrap sequence as the macro overload, but yields
        ''' Body.getmsePUBGProfileResult as the profile array type.
        ''' </summary>
        Public Function getmsePUBGProfile(ByVal clientUserDto As mseUserDto) As DORMELIO.MseService.ArrayOfMsePUBGProfileDto
            Dim inValue As DORMELIO.MseService.getmsePUBGProfileRequest = New DORMELIO.MseService.getmsePUBGProfileRequest()
            inValue.Body = New DORMELIO.MseService.getmsePUBGProfileRequestBody()
            inValue.Body.clientUserDto = clientUserDto
            Dim retVal As DORMELIO.MseService.getmsePUBGProfileResponse = CType(Me,DORMELIO.MseService.WebServiceSoap).getmsePUBGProfile(inValue)
            Return retVal.Body.getmsePUBGProfileResult
        End Function
        
        ''' <summary>
        ''' Asynchronous profile call on the channel; the task's result is the full response
        ''' envelope.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Function MseService_WebServiceSoap_getmsePUBGProfileAsync(ByVal request As getmsePUBGProfileRequest) As System.Threading.Tasks.Task(Of getmsePUBGProfileResponse) Implements MseService.WebServiceSoap.getmsePUBGProfileAsync
            Return MyBase.Channel.getmsePUBGProfileAsync(request)
        End Function
        
        ''' <summary>
        ''' Only the user DTO goes into the body. The caller unwraps the profile array from the
        ''' completed task's response.
        ''' </summary>
        Public Function getmsePUBGProfileAsync(ByVal clientUserDto As mseUserDto) As System.Threading.Tasks.Task(Of getmsePUBGProfileResponse)
            Dim inValue As getmsePUBGProfileRequest = New getmsePUBGProfileRequest()
            inValue.Body = New getmsePUBGProfileRequestBody()
            inValue.Body.clientUserDto = clientUserDto
            Return CType(Me,MseService.WebServiceSoap).getmsePUBGProfileAsync(inValue)
        End Function
        
        ''' <summary>
        ''' Forwards the class request to the channel unchanged and blocks until the service
        ''' replies.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Function MseService_WebServiceSoap_getmsePUBGClass(ByVal request As getmsePUBGClassRequest) As getmsePUBGClassResponse Implements MseService.WebServiceSoap.getmsePUBGClass
            Return MyBase.Channel.getmsePUBGClass(request)
        End Function
        
        ''' <summary>
        ''' Follows the same pattern as the macro and profile overloads and returns
        ''' Body.getmsePUBGClassResult, the class array for that user.
        ''' </summary>
        Public Function getmsePUBGClass(ByVal clientUserDto As mseUserDto) As DORMELIO.MseService.ArrayOfMsePUBGClassDto
            Dim inValue As DORMELIO.MseService.getmsePUBGClassRequest = New DORMELIO.MseService.getmsePUBGClassRequest()
            inValue.Body = New DORMELIO.MseService.getmsePUBGClassRequestBody()
            inValue.Body.clientUserDto = clientUserDto
            Dim retVal As DORMELIO.MseService.getmsePUBGClassResponse = CType(Me,DORMELIO.MseService.WebServiceSoap).getmsePUBGClass(inValue)
            Return retVal.Body.getmsePUBGClassResult
        End Function
        
        ''' <summary>
        ''' Asynchronous class call on the channel, returning the full response envelope.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Function MseService_WebServiceSoap_getmsePUBGClassAsync(ByVal request As getmsePUBGClassRequest) As System.Threading.Tasks.Task(Of getmsePUBGClassResponse) Implements MseService.WebServiceSoap.getmsePUBGClassAsync
            Return MyBase.Channel.getmsePUBGClassAsync(request)
        End Function
        
        ''' <summary>
        ''' Wraps the user DTO and returns the task of the full response. The class array is read
        ''' from its Body after completion.
        ''' </summary>
        Public Function getmsePUBGClassAsync(ByVal clientUserDto As mseUserDto) As System.Threading.Tasks.Task(Of getmsePUBGClassResponse)
            Dim inValue As getmsePUBGClassRequest = New getmsePUBGClassRequest()
            inValue.Body = New getmsePUBGClassRequestBody()
            inValue.Body.clientUserDto = clientUserDto
            Return CType(Me,MseService.WebServiceSoap).getmsePUBGClassAsync(inValue)
        End Function
        
    End Class
    
End Namespace
