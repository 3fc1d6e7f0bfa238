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
    ''' Wraps the settings service's WebServiceSoap contract in a WCF ClientBase proxy and gives
    ''' each operation up to four entry points. For every operation, an interface member takes the
    ''' message-contract Request and passes it straight to MyBase.Channel. A public overload takes
    ''' plain arguments, wraps them in a new Request with a new RequestBody, and calls back through
    ''' the WebServiceSoap interface. The synchronous overloads then unwrap the single Result field
    ''' from the response body, while the asynchronous ones return the Task of the whole response.
    ''' The only shared state is the channel that ClientBase owns, which every call on one instance
    ''' uses; get operations send the user DTO, Update operations return a Boolean, and LiveUpdate
    ''' operations return a DTO of the kind they sent.
    ''' </summary>
    <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
    Function MseService_WebServiceSoap_getmseR6SReviveMacro(ByVal request As DORMELIO.MseService.getmseR6SReviveMacroRequest) As DORMELIO.MseService.getmseR6SReviveMacroResponse Implements DORMELIO.MseService.WebServiceSoap.getmseR6SReviveMacro
        ' MyBase.Channel is the proxy ClientBase builds for WebServiceSoap, so the request goes
        ' out unchanged and the reply comes back still wrapped in its response message; transport
        ' errors and service faults reach the caller as exceptions thrown from this call.
        Return MyBase.Channel.getmseR6SReviveMacro(request)
    End Function
    
    ''' <summary>
    ''' Synchronous read of one user's revive macro settings. It blocks the calling thread for the
    ''' whole round trip, so calling it from a Windows Forms event handler freezes the form until
    ''' the reply arrives or the binding times out.
    ''' </summary>
    Public Function getmseR6SReviveMacro(ByVal clientUserDto As DORMELIO.MseService.mseUserDto) As DORMELIO.MseService.mseR6SReviveMacroDto
        Dim inValue As DORMELIO.MseService.getmseR6SReviveMacroRequest = New DORMELIO.MseService.getmseR6SReviveMacroRequest()
        ' A fresh body is created for every call before its field is written, so no request data
        ' carries over between calls on the same client.
        inValue.Body = New DORMELIO.MseService.getmseR6SReviveMacroRequestBody()
        inValue.Body.clientUserDto = clientUserDto
        ' Casting Me to WebServiceSoap sends the call through the interface mapping to
        ' MseService_WebServiceSoap_getmseR6SReviveMacro, so the plain-argument path and the
        ' message path both end in the same Channel call.
        Dim retVal As DORMELIO.MseService.getmseR6SReviveMacroResponse = CType(Me,DORMELIO.MseService.WebServiceSoap).getmseR6SReviveMacro(inValue)
        ' Only the result field is returned and the outer response object is dropped, so callers
        ' get a mseR6SReviveMacroDto directly, or whatever value the reply carried in that field.
        Return retVal.Body.getmseR6SReviveMacroResult
    End Function
    
    ''' <summary>
    ''' Task-returning twin of the interface member above; the Task comes straight from the channel
    ''' and completes when the reply is received.
    ''' </summary>
    <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
    Function MseService_WebServiceSoap_getmseR6SReviveMacroAsync(ByVal request As DORMELIO.MseService.getmseR6SReviveMacroRequest) As System.Threading.Tasks.Task(Of DORMELIO.MseService.getmseR6SReviveMacroResponse) Implements DORMELIO.MseService.WebServiceSoap.getmseR6SReviveMacroAsync
        Return MyBase.Channel.getmseR6SReviveMacroAsync(request)
    End Function
    
    ''' <summary>
    ''' Unlike the synchronous overload, this returns the Task of the whole
    ''' getmseR6SReviveMacroResponse, so after awaiting it the caller must read
    ''' Body.getmseR6SReviveMacroResult itself.
    ''' </summary>
    Public Function getmseR6SReviveMacroAsync(ByVal clientUserDto As DORMELIO.MseService.mseUserDto) As System.Threading.Tasks.Task(Of DORMELIO.MseService.getmseR6SReviveMacroResponse)
        Dim inValue As DORMELIO.MseService.getmseR6SReviveMacroRequest = New DORMELIO.MseService.getmseR6SReviveMacroRequest()
        inValue.Body = New DORMELIO.MseService.getmseR6SReviveMacroRequestBody()
        inValue.Body.clientUserDto = clientUserDto
        ' Nothing is awaited here; the channel's Task is returned untouched, so when a form
        ' handler awaits it, execution resumes on the UI thread by the normal Await rules.
        Return CType(Me,DORMELIO.MseService.WebServiceSoap).getmseR6SReviveMacroAsync(inValue)
    End Function
    
    ''' <summary>
    ''' Interface form of the auto-spot read. EditorBrowsableState.Advanced hides it from
    ''' IntelliSense by default, so callers normally see only the overload that takes a mseUserDto.
    ''' </summary>
    <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
    Function MseService_WebServiceSoap_getmseR6SAutoSpotMacro(ByVal request As DORMELIO.MseService.getmseR6SAutoSpotMacroRequest) As DORMELIO.MseService.getmseR6SAutoSpotMacroResponse Implements DORMELIO.MseService.WebServiceSoap.getmseR6SAutoSpotMacro
        Return MyBase.Channel.getmseR6SAutoSpotMacro(request)
    End Function
    
    ''' <summary>
    ''' Follows the same build, send and unwrap sequence as getmseR6SReviveMacro; only the request,
    ''' body and result types differ, and the result here is a mseR6SAutoSpotMacroDto.
    ''' </summary>
    Public Function getmseR6SAutoSpotMacro(ByVal clientUserDto As DORMELIO.MseService.mseUserDto) As DORMELIO.MseService.mseR6SAutoSpotMacroDto
        Dim inValue As DORMELIO.MseService.getmseR6SAutoSpotMacroRequest = New DORMELIO.MseService.getmseR6SAutoSpotMacroRequest()
        inValue.Body = New DORMELIO.MseService.getmseR6SAutoSpotMacroRequestBody()
        inValue.Body.clientUserDto = clientUserDto
        ' Routing through the interface cast instead of calling MyBase.Channel directly leaves one
        ' forwarding member per operation, which the synchronous and asynchronous message paths
        ' each use.
        Dim retVal As DORMELIO.MseService.getmseR6SAutoSpotMacroResponse = CType(Me,DORMELIO.MseService.WebServiceSoap).getmseR6SAutoSpotMacro(inValue)
        Return retVal.Body.getmseR6SAutoSpotMacroResult
    End Function
    
    ''' <summary>
    ''' Passes the wrapped auto-spot request to the channel's asynchronous operation and returns its
    ''' Task without inspecting the response.
    ''' </summary>
    <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
    Function MseService_WebServiceSoap_getmseR6SAutoSpotMacroAsync(ByVal request As DORMELIO.MseService.getmseR6SAutoSpotMacroRequest) As System.Threading.Tasks.Task(Of DORMELIO.MseService.getmseR6SAutoSpotMacroResponse) Implements DORMELIO.MseService.WebServiceSoap.getmseR6SAutoSpotMacroAsync
        Return MyBase.Channel.getmseR6SAutoSpotMacroAsync(request)
    End Function
    
    ''' <summary>
    ''' Returns Task(Of getmseR6SAutoSpotMacroResponse) rather than the DTO, so the awaited value
    ''' must still be opened through Body.getmseR6SAutoSpotMacroResult.
    ''' </summary>
    Public Function getmseR6SAutoSpotMacroAsync(ByVal clientUserDto As DORMELIO.MseService.mseUserDto) As System.Threading.Tasks.Task(Of DORMELIO.MseService.getmseR6SAutoSpotMacroResponse)
        Dim inValue As DORMELIO.MseService.getmseR6SAutoSpotMacroRequest = New DORMELIO.MseService.getmseR6SAutoSpotMacroRequest()
        inValue.Body = New DORMELIO.MseService.getmseR6SAutoSpotMacroRequestBody()
        inValue.Body.clientUserDto = clientUserDto
        ' The same request shape as the synchronous overload is sent, so switching a caller
        ' between the two forms changes only how the result is reached, not what the service
        ' receives.
        Return CType(Me,DORMELIO.MseService.WebServiceSoap).getmseR6SAutoSpotMacroAsync(inValue)
    End Function
    
    ''' <summary>
    ''' Message-level entry for reading the turn macro; it is the target of the interface cast in
    ''' both turn-macro convenience overloads below.
    ''' </summary>
    <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
    Function MseService_WebServiceSoap_getmseR6STurnMacro(ByVal request As DORMELIO.MseService.getmseR6STurnMacroRequest) As DORMELIO.MseService.getmseR6STurnMacroResponse Implements DORMELIO.MseService.WebServiceSoap.getmseR6STurnMacro
        Return MyBase.Channel.getmseR6STurnMacro(request)
    End Function
    
    ''' <summary>
    ''' Blocking read of the user's turn macro settings. The single mseUserDto argument is the only
    ''' input, so the service decides which record to return from that DTO alone.
    ''' </summary>
    Public Function getmseR6STurnMacro(ByVal clientUserDto As DORMELIO.MseService.mseUserDto) As DORMELIO.MseService.mseR6STurnMacroDto
        Dim inValue As DORMELIO.MseService.getmseR6STurnMacroRequest = New DORMELIO.MseService.getmseR6STurnMacroRequest()
        inValue.Body = New DORMELIO.MseService.getmseR6STurnMacroRequestBody()
        inValue.Body.clientUserDto = clientUserDto
        Dim retVal As DORMELIO.MseService.getmseR6STurnMacroResponse = CType(Me,DORMELIO.MseService.WebServiceSoap).getmseR6STurnMacro(inValue)
        ' Unwraps getmseR6STurnMacroResult from the response body; the sync form's return type is
        ' this DTO rather than the response wrapper.
        Return retVal.Body.getmseR6STurnMacroResult
    End Function
    
    ''' <summary>
    ''' Asynchronous message-level turn-macro read; the returned Task comes straight from the
    ''' channel with no wrapping.
    ''' </summary>
    <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
    Function MseService_WebServiceSoap_getmseR6STurnMacroAsync(ByVal request As DORMELIO.MseService.getmseR6STurnMacroRequest) As System.Threading.Tasks.Task(Of DORMELIO.MseService.getmseR6STurnMacroResponse) Implements DORMELIO.MseService.WebServiceSoap.getmseR6STurnMacroAsync
        Return MyBase.Channel.getmseR6STurnMacroAsync(request)
    End Function
    
    ''' <summary>
    ''' Builds the same one-field request as the blocking version but leaves unwrapping to the
    ''' caller, who reads Body.getmseR6STurnMacroResult after awaiting.
    ''' </summary>
    Public Function getmseR6STurnMacroAsync(ByVal clientUserDto As DORMELIO.MseService.mseUserDto) As System.Threading.Tasks.Task(Of DORMELIO.MseService.getmseR6STurnMacroResponse)
        Dim inValue As DORMELIO.MseService.getmseR6STurnMacroRequest = New DORMELIO.MseService.getmseR6STurnMacroRequest()
        inValue.Body = New DORMELIO.MseService.getmseR6STurnMacroRequestBody()
        inValue.Body.clientUserDto = clientUserDto
        ' Returns immediately with the pending Task, so the calling thread is free while the
        ' service replies.
        Return CType(Me,DORMELIO.MseService.WebServiceSoap).getmseR6STurnMacroAsync(inValue)
    End Function
    
    ''' <summary>
    ''' Interface member for the key-binding read, forwarding a ready-made
    ''' getmseR6SKeyBindingRequest to the channel.
    ''' </summary>
    <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
    Function MseService_WebServiceSoap_getmseR6SKeyBinding(ByVal request As DORMELIO.MseService.getmseR6SKeyBindingRequest) As DORMELIO.MseService.getmseR6SKeyBindingResponse Implements DORMELIO.MseService.WebServiceSoap.getmseR6SKeyBinding
        Return MyBase.Channel.getmseR6SKeyBinding(request)
    End Function
    
    ''' <summary>
    ''' Reads the user's key bindings as a mseR6SKeyBindingDto; this is the same DTO type that
    ''' UpdatemseR6SKeyBinding sends back, so a read, edit and save cycle can reuse the returned
    ''' object.
    ''' </summary>
    Public Function getmseR6SKeyBinding(ByVal clientUserDto As DORMELIO.MseService.mseUserDto) As DORMELIO.MseService.mseR6SKeyBindingDto
        Dim inValue As DORMELIO.MseService.getmseR6SKeyBindingRequest = New DORMELIO.MseService.getmseR6SKeyBindingRequest()
        inValue.Body = New DORMELIO.MseService.getmseR6SKeyBindingRequestBody()
        inValue.Body.clientUserDto = clientUserDto
        Dim retVal As DORMELIO.MseService.getmseR6SKeyBindingResponse = CType(Me,DORMELIO.MseService.WebServiceSoap).getmseR6SKeyBinding(inValue)
        ' The result field is the only part of the reply surfaced to callers of this overload.
        Return retVal.Body.getmseR6SKeyBindingResult
    End Function
    
    ''' <summary>
    ''' Task form of the key-binding message call, used by the asynchronous overload through the
    ''' interface cast.
    ''' </summary>
    <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
    Function MseService_WebServiceSoap_getmseR6SKeyBindingAsync(ByVal request As DORMELIO.MseService.getmseR6SKeyBindingRequest) As System.Threading.Tasks.Task(Of DORMELIO.MseService.getmseR6SKeyBindingResponse) Implements DORMELIO.MseService.WebServiceSoap.getmseR6SKeyBindingAsync
        Return MyBase.Channel.getmseR6SKeyBindingAsync(request)
    End Function
    
    ''' <summary>
    ''' Yields the full getmseR6SKeyBindingResponse when awaited; the bindings themselves are in
    ''' Body.getmseR6SKeyBindingResult.
    ''' </summary>
    Public Function getmseR6SKeyBindingAsync(ByVal clientUserDto As DORMELIO.MseService.mseUserDto) As System.Threading.Tasks.Task(Of DORMELIO.MseService.getmseR6SKeyBindingResponse)
        Dim inValue As DORMELIO.MseService.getmseR6SKeyBindingRequest = New DORMELIO.MseService.getmseR6SKeyBindingRequest()
        inValue.Body = New DORMELIO.MseService.getmseR6SKeyBindingRequestBody()
        inValue.Body.clientUserDto = clientUserDto
        ' Dispatches through WebServiceSoap exactly as the synchronous overload does, so both
        ' reach the channel by the same route.
        Return CType(Me,DORMELIO.MseService.WebServiceSoap).getmseR6SKeyBindingAsync(inValue)
    End Function
    
    ''' <summary>
    ''' This interface member has the same name as the public overload below; VB tells them apart by
    ''' parameter list, with this one taking the whole getmseR6SWeaponxClassRequest.
    ''' </summary>
    <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
    Function getmseR6SWeaponxClass(ByVal request As DORMELIO.MseService.getmseR6SWeaponxClassRequest) As DORMELIO.MseService.getmseR6SWeaponxClassResponse Implements DORMELIO.MseService.WebServiceSoap.getmseR6SWeaponxClass
        Return MyBase.Channel.getmseR6SWeaponxClass(request)
    End Function
    
    ''' <summary>
    ''' Reads the weapon list for one class, returned as an ArrayOfMseR6SWeaponDto. This is the only
    ''' read that sends more than the user DTO: a class id and a primary flag select which list
    ''' comes back.
    ''' </summary>
    Public Function getmseR6SWeaponxClass(ByVal clientUserDto As DORMELIO.MseService.mseUserDto, ByVal _idClass As Integer, ByVal _isprimary As Boolean) As DORMELIO.MseService.ArrayOfMseR6SWeaponDto
        Dim inValue As DORMELIO.MseService.getmseR6SWeaponxClassRequest = New DORMELIO.MseService.getmseR6SWeaponxClassRequest()
        inValue.Body = New DORMELIO.MseService.getmseR6SWeaponxClassRequestBody()
        inValue.Body.clientUserDto = clientUserDto
        ' _idClass is sent as given, with no range check on the client, so any Integer, including
        ' zero or a negative value, reaches the service.
        inValue.Body._idClass = _idClass
        ' _isprimary chooses between the two weapon lists of the class; True and False produce
        ' separate requests, so callers wanting both lists must call twice.
        inValue.Body._isprimary = _isprimary
        Dim retVal As DORMELIO.MseService.getmseR6SWeaponxClassResponse = CType(Me,DORMELIO.MseService.WebServiceSoap).getmseR6SWeaponxClass(inValue)
        ' Unwrapped the same way as the other reads; the array type comes from the service
        ' contract, not from a .NET list.
        Return retVal.Body.getmseR6SWeaponxClassResult
    End Function
    
    ''' <summary>
    ''' Asynchronous message form of the weapon-by-class read, again sharing its name with the
    ''' plain-argument overload and separated from it by signature.
    ''' </summary>
    <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
    Function getmseR6SWeaponxClassAsync(ByVal request As DORMELIO.MseService.getmseR6SWeaponxClassRequest) As System.Threading.Tasks.Task(Of DORMELIO.MseService.getmseR6SWeaponxClassResponse) Implements DORMELIO.MseService.WebServiceSoap.getmseR6SWeaponxClassAsync
        Return MyBase.Channel.getmseR6SWeaponxClassAsync(request)
    End Function
    
    ''' <summary>
    ''' Fills the same three body fields as the blocking overload, so a given class id and flag
    ''' produce the same request on either path.
    ''' </summary>
    Public Function getmseR6SWeaponxClassAsync(ByVal clientUserDto As DORMELIO.MseService.mseUserDto, ByVal _idClass As Integer, ByVal _isprimary As Boolean) As System.Threading.Tasks.Task(Of DORMELIO.MseService.getmseR6SWeaponxClassResponse)
        Dim inValue As DORMELIO.MseService.getmseR6SWeaponxClassRequest = New DORMELIO.MseService.getmseR6SWeaponxClassRequest()
        inValue.Body = New DORMELIO.MseService.getmseR6SWeaponxClassRequestBody()
        inValue.Body.clientUserDto = clientUserDto
        inValue.Body._idClass = _idClass
        inValue.Body._isprimary = _isprimary
        ' The awaited response holds the weapon array in Body.getmseR6SWeaponxClassResult.
        Return CType(Me,DORMELIO.MseService.WebServiceSoap).getmseR6SWeaponxClassAsync(inValue)
    End Function
    
    ''' <summary>
    ''' Message-level save of key bindings, named like its plain-argument overload and told apart
    ''' from it by the single request parameter.
    ''' </summary>
    <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
    Function UpdatemseR6SKeyBinding(ByVal request As DORMELIO.MseService.UpdatemseR6SKeyBindingRequest) As DORMELIO.MseService.UpdatemseR6SKeyBindingResponse Implements DORMELIO.MseService.WebServiceSoap.UpdatemseR6SKeyBinding
        Return MyBase.Channel.UpdatemseR6SKeyBinding(request)
    End Function
    
    ''' <summary>
    ''' Saves a mseR6SKeyBindingDto for the given user and reports the service's Boolean answer. The
    ''' body carries both the user DTO and the bindings, so the service receives the owner and the
    ''' data in one message.
    ''' </summary>
    Public Function UpdatemseR6SKeyBinding(ByVal clientUserDto As DORMELIO.MseService.mseUserDto, ByVal clientKeyBinding As DORMELIO.MseService.mseR6SKeyBindingDto) As Boolean
        Dim inValue As DORMELIO.MseService.UpdatemseR6SKeyBindingRequest = New DORMELIO.MseService.UpdatemseR6SKeyBindingRequest()
        inValue.Body = New DORMELIO.MseService.UpdatemseR6SKeyBindingRequestBody()
        inValue.Body.clientUserDto = clientUserDto
        ' Both body fields are set before sending; a request built with only the user DTO would
        ' still be sent, carrying whatever default the bindings field holds.
        inValue.Body.clientKeyBinding = clientKeyBinding
        Dim retVal As DORMELIO.MseService.UpdatemseR6SKeyBindingResponse = CType(Me,DORMELIO.MseService.WebServiceSoap).UpdatemseR6SKeyBinding(inValue)
        ' The Boolean comes straight from UpdatemseR6SKeyBindingResult. Transport failures throw
        ' instead of returning False, so a False here is the service's own answer.
        Return retVal.Body.UpdatemseR6SKeyBindingResult
    End Function
    
    ''' <summary>
    ''' Asynchronous message-level save of key bindings, handed directly to the channel.
    ''' </summary>
    <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
    Function UpdatemseR6SKeyBindingAsync(ByVal request As DORMELIO.MseService.UpdatemseR6SKeyBindingRequest) As System.Threading.Tasks.Task(Of DORMELIO.MseService.UpdatemseR6SKeyBindingResponse) Implements DORMELIO.MseService.WebServiceSoap.UpdatemseR6SKeyBindingAsync
        Return MyBase.Channel.UpdatemseR6SKeyBindingAsync(request)
    End Function
    
    ''' <summary>
    ''' Returns the Task of the response wrapper, so the success flag is read from
    ''' Body.UpdatemseR6SKeyBindingResult after awaiting.
    ''' </summary>
    Public Function UpdatemseR6SKeyBindingAsync(ByVal clientUserDto As DORMELIO.MseService.mseUserDto, ByVal clientKeyBinding As DORMELIO.MseService.mseR6SKeyBindingDto) As System.Threading.Tasks.Task(Of DORMELIO.MseService.UpdatemseR6SKeyBindingResponse)
        Dim inValue As DORMELIO.MseService.UpdatemseR6SKeyBindingRequest = New DORMELIO.MseService.UpdatemseR6SKeyBindingRequest()
        inValue.Body = New DORMELIO.MseService.UpdatemseR6SKeyBindingRequestBody()
        inValue.Body.clientUserDto = clientUserDto
        inValue.Body.clientKeyBinding = clientKeyBinding
        ' Passes through the interface cast to the asynchronous forwarding member just above.
        Return CType(Me,DORMELIO.MseService.WebServiceSoap).UpdatemseR6SKeyBindingAsync(inValue)
    End Function
    
    ''' <summary>
    ''' Interface member for saving the general macro record, forwarding an UpdatemseR6SMacroRequest
    ''' to the channel.
    ''' </summary>
    <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
    Function UpdatemseR6SMacro(ByVal request As DORMELIO.MseService.UpdatemseR6SMacroRequest) As DORMELIO.MseService.UpdatemseR6SMacroResponse Implements DORMELIO.MseService.WebServiceSoap.UpdatemseR6SMacro
        Return MyBase.Channel.UpdatemseR6SMacro(request)
    End Function
    
    ''' <summary>
    ''' Saves a mseR6SMacroDto for the user and returns only a success flag. LiveUpdatemseR6SMacro
    ''' sends the same two arguments but gets a DTO back instead.
    ''' </summary>
    Public Function UpdatemseR6SMacro(ByVal clientUserDto As DORMELIO.MseService.mseUserDto, ByVal clientR6SMacro As DORMELIO.MseService.mseR6SMacroDto) As Boolean
        Dim inValue As DORMELIO.MseService.UpdatemseR6SMacroRequest = New DORMELIO.MseService.UpdatemseR6SMacroRequest()
        inValue.Body = New DORMELIO.MseService.UpdatemseR6SMacroRequestBody()
        inValue.Body.clientUserDto = clientUserDto
        inValue.Body.clientR6SMacro = clientR6SMacro
        Dim retVal As DORMELIO.MseService.UpdatemseR6SMacroResponse = CType(Me,DORMELIO.MseService.WebServiceSoap).UpdatemseR6SMacro(inValue)
        ' The Boolean is taken from UpdatemseR6SMacroResult; nothing else in the reply reaches the
        ' caller.
        Return retVal.Body.UpdatemseR6SMacroResult
    End Function
    
    ''' <summary>
    ''' Task form of the macro save at message level.
    ''' </summary>
    <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
    Function UpdatemseR6SMacroAsync(ByVal request As DORMELIO.MseService.UpdatemseR6SMacroRequest) As System.Threading.Tasks.Task(Of DORMELIO.MseService.UpdatemseR6SMacroResponse) Implements DORMELIO.MseService.WebServiceSoap.UpdatemseR6SMacroAsync
        Return MyBase.Channel.UpdatemseR6SMacroAsync(request)
    End Function
    
    ''' <summary>
    ''' Same two-field body as the synchronous save, with the flag left inside the awaited
    ''' response's Body.
    ''' </summary>
    Public Function UpdatemseR6SMacroAsync(ByVal clientUserDto As DORMELIO.MseService.mseUserDto, ByVal clientR6SMacro As DORMELIO.MseService.mseR6SMacroDto) As System.Threading.Tasks.Task(Of DORMELIO.MseService.UpdatemseR6SMacroResponse)
        Dim inValue As DORMELIO.MseService.UpdatemseR6SMacroRequest = New DORMELIO.MseService.UpdatemseR6SMacroRequest()
        inValue.Body = New DORMELIO.MseService.UpdatemseR6SMacroRequestBody()
        inValue.Body.clientUserDto = clientUserDto
        inValue.Body.clientR6SMacro = clientR6SMacro
        Return CType(Me,DORMELIO.MseService.WebServiceSoap).UpdatemseR6SMacroAsync(inValue)
    End Function
    
    ''' <summary>
    ''' Message-level live update of the macro record, separate from UpdatemseR6SMacro in the
    ''' service contract.
    ''' </summary>
    <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
    Function LiveUpdatemseR6SMacro(ByVal request As DORMELIO.MseService.LiveUpdatemseR6SMacroRequest) As DORMELIO.MseService.LiveUpdatemseR6SMacroResponse Implements DORMELIO.MseService.WebServiceSoap.LiveUpdatemseR6SMacro
        Return MyBase.Channel.LiveUpdatemseR6SMacro(request)
    End Function
    
    ''' <summary>
    ''' Sends the same user and mseR6SMacroDto pair as UpdatemseR6SMacro but returns a
    ''' mseR6SMacroDto. The returned object is deserialized from the reply, so it is a different
    ''' instance from clientR6SMacro even when the values match.
    ''' </summary>
    Public Function LiveUpdatemseR6SMacro(ByVal clientUserDto As DORMELIO.MseService.mseUserDto, ByVal clientR6SMacro As DORMELIO.MseService.mseR6SMacroDto) As DORMELIO.MseService.mseR6SMacroDto
        Dim inValue As DORMELIO.MseService.LiveUpdatemseR6SMacroRequest = New DORMELIO.MseService.LiveUpdatemseR6SMacroRequest()
        inValue.Body = New DORMELIO.MseService.LiveUpdatemseR6SMacroRequestBody()
        inValue.Body.clientUserDto = clientUserDto
        inValue.Body.clientR6SMacro = clientR6SMacro
        Dim retVal As DORMELIO.MseService.LiveUpdatemseR6SMacroResponse = CType(Me,DORMELIO.MseService.WebServiceSoap).LiveUpdatemseR6SMacro(inValue)
        ' Returns LiveUpdatemseR6SMacroResult, the macro DTO as sent back by the service, rather
        ' than a Boolean.
        Return retVal.Body.LiveUpdatemseR6SMacroResult
    End Function
    
    ''' <summary>
    ''' Asynchronous live update at message level, returning the channel's Task directly.
    ''' </summary>
    <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
    Function LiveUpdatemseR6SMacroAsync(ByVal request As DORMELIO.MseService.LiveUpdatemseR6SMacroRequest) As System.Threading.Tasks.Task(Of DORMELIO.MseService.LiveUpdatemseR6SMacroResponse) Implements DORMELIO.MseService.WebServiceSoap.LiveUpdatemseR6SMacroAsync
        Return MyBase.Channel.LiveUpdatemseR6SMacroAsync(request)
    End Function
    
    ''' <summary>
    ''' Awaiting this gives a LiveUpdatemseR6SMacroResponse, and the echoed macro DTO sits in
    ''' Body.LiveUpdatemseR6SMacroResult.
    ''' </summary>
    Public Function LiveUpdatemseR6SMacroAsync(ByVal clientUserDto As DORMELIO.MseService.mseUserDto, ByVal clientR6SMacro As DORMELIO.MseService.mseR6SMacroDto) As System.Threading.Tasks.Task(Of DORMELIO.MseService.LiveUpdatemseR6SMacroResponse)
        Dim inValue As DORMELIO.MseService.LiveUpdatemseR6SMacroRequest = New DORMELIO.MseService.LiveUpdatemseR6SMacroRequest()
        inValue.Body = New DORMELIO.MseService.LiveUpdatemseR6SMacroRequestBody()
        inValue.Body.clientUserDto = clientUserDto
        inValue.Body.clientR6SMacro = clientR6SMacro
        ' Goes through the interface cast like every other convenience overload, so this Task is
        ' the one created by the channel call above.
        Return CType(Me,DORMELIO.MseService.WebServiceSoap).LiveUpdatemseR6SMacroAsync(inValue)
    End Function
    
    ''' <summary>
    ''' Interface member for saving the user's profile record.
    ''' </summary>
    <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
    Function UpdatemseR6SProfile(ByVal request As DORMELIO.MseService.UpdatemseR6SProfileRequest) As DORMELIO.MseService.UpdatemseR6SProfileResponse Implements DORMELIO.MseService.WebServiceSoap.UpdatemseR6SProfile
        Return MyBase.Channel.UpdatemseR6SProfile(request)
    End Function
    
    ''' <summary>
    ''' Saves a mseR6SProfileDto together with the user DTO and returns the service's Boolean. No
    ''' profile read or live-update operation appears in this client, so this call only sends.
    ''' </summary>
    Public Function UpdatemseR6SProfile(ByVal clientUserDto As DORMELIO.MseService.mseUserDto, ByVal clientR6SProfile As DORMELIO.MseService.mseR6SProfileDto) As Boolean
        Dim inValue As DORMELIO.MseService.UpdatemseR6SProfileRequest = New DORMELIO.MseService.UpdatemseR6SProfileRequest()
        inValue.Body = New DORMELIO.MseService.UpdatemseR6SProfileRequestBody()
        inValue.Body.clientUserDto = clientUserDto
        inValue.Body.clientR6SProfile = clientR6SProfile
        Dim retVal As DORMELIO.MseService.UpdatemseR6SProfileResponse = CType(Me,DORMELIO.MseService.WebServiceSoap).UpdatemseR6SProfile(inValue)
        ' The success flag is the only value unwrapped from UpdatemseR6SProfileResponse.
        Return retVal.Body.UpdatemseR6SProfileResult
    End Function
    
    ''' <summary>
    ''' Asynchronous message-level profile save, forwarded unchanged to the channel.
    ''' </summary>
    <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
    Function UpdatemseR6SProfileAsync(ByVal request As DORMELIO.MseService.UpdatemseR6SProfileRequest) As System.Threading.Tasks.Task(Of DORMELIO.MseService.UpdatemseR6SProfileResponse) Implements DORMELIO.MseService.WebServiceSoap.UpdatemseR6SProfileAsync
        Return MyBase.Channel.UpdatemseR6SProfileAsync(request)
    End Function
    
    ''' <summary>
    ''' Builds the profile request as the synchronous form does; callers read
    ''' Body.UpdatemseR6SProfileResult from the awaited response.
    ''' </summary>
    Public Function UpdatemseR6SProfileAsync(ByVal clientUserDto As DORMELIO.MseService.mseUserDto, ByVal clientR6SProfile As DORMELIO.MseService.mseR6SProfileDto) As System.Threading.Tasks.Task(Of DORMELIO.MseService.UpdatemseR6SProfileResponse)
        Dim inValue As DORMELIO.MseService.UpdatemseR6SProfileRequest = New DORMELIO.MseService.UpdatemseR6SProfileRequest()
        inValue.Body = New DORMELIO.MseService.UpdatemseR6SProfileRequestBody()
        inValue.Body.clientUserDto = clientUserDto
        inValue.Body.clientR6SProfile = clientR6SProfile
        Return CType(Me,DORMELIO.MseService.WebServiceSoap).UpdatemseR6SProfileAsync(inValue)
    End Function
    
    ''' <summary>
    ''' Interface member for saving user options, forwarding an UpdatemseR6SUserOptionRequest.
    ''' </summary>
    <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
    Function UpdatemseR6SUserOption(ByVal request As DORMELIO.MseService.UpdatemseR6SUserOptionRequest) As DORMELIO.MseService.UpdatemseR6SUserOptionResponse Implements DORMELIO.MseService.WebServiceSoap.UpdatemseR6SUserOption
        Return MyBase.Channel.UpdatemseR6SUserOption(request)
    End Function
    
    ''' <summary>
    ''' Saves a mseR6SUserOptionDto and returns the service's success flag;
    ''' LiveUpdatemseR6SUserOption takes the same arguments and returns a DTO instead.
    ''' </summary>
    Public Function UpdatemseR6SUserOption(ByVal clientUserDto As DORMELIO.MseService.mseUserDto, ByVal clientR6SUserOption As DORMELIO.MseService.mseR6SUserOptionDto) As Boolean
        Dim inValue As DORMELIO.MseService.UpdatemseR6SUserOptionRequest = New DORMELIO.MseService.UpdatemseR6SUserOptionRequest()
        inValue.Body = New DORMELIO.MseService.UpdatemseR6SUserOptionRequestBody()
        inValue.Body.clientUserDto = clientUserDto
        inValue.Body.clientR6SUserOption = clientR6SUserOption
        Dim retVal As DORMELIO.MseService.UpdatemseR6SUserOptionResponse = CType(Me,DORMELIO.MseService.WebServiceSoap).UpdatemseR6SUserOption(inValue)
        ' Returns UpdatemseR6SUserOptionResult from the reply body, discarding the rest of the
        ' response.
        Return retVal.Body.UpdatemseR6SUserOptionResult
    End Function
    
    ''' <summary>
    ''' Task-returning message form of the user-option save.
    ''' </summary>
    <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
    Function UpdatemseR6SUserOptionAsync(ByVal request As DORMELIO.MseService.UpdatemseR6SUserOptionRequest) As System.Threading.Tasks.Task(Of DORMELIO.MseService.UpdatemseR6SUserOptionResponse) Implements DORMELIO.MseService.WebServiceSoap.UpdatemseR6SUserOptionAsync
        Return MyBase.Channel.UpdatemseR6SUserOptionAsync(request)
    End Function
    
    ''' <summary>
    ''' Leaves the Boolean inside the response wrapper; after awaiting, read
    ''' Body.UpdatemseR6SUserOptionResult.
    ''' </summary>
    Public Function UpdatemseR6SUserOptionAsync(ByVal clientUserDto As DORMELIO.MseService.mseUserDto, ByVal clientR6SUserOption As DORMELIO.MseService.mseR6SUserOptionDto) As System.Threading.Tasks.Task(Of DORMELIO.MseService.UpdatemseR6SUserOptionResponse)
        Dim inValue As DORMELIO.MseService.UpdatemseR6SUserOptionRequest = New DORMELIO.MseService.UpdatemseR6SUserOptionRequest()
        inValue.Body = New DORMELIO.MseService.UpdatemseR6SUserOptionRequestBody()
        inValue.Body.clientUserDto = clientUserDto
        inValue.Body.clientR6SUserOption = clientR6SUserOption
        Return CType(Me,DORMELIO.MseService.WebServiceSoap).UpdatemseR6SUserOptionAsync(inValue)
    End Function
    
    ''' <summary>
    ''' Message-level live update of user options, forwarded straight to the channel.
    ''' </summary>
    <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
    Function LiveUpdatemseR6SUserOption(ByVal request As DORMELIO.MseService.LiveUpdatemseR6SUserOptionRequest) As DORMELIO.MseService.LiveUpdatemseR6SUserOptionResponse Implements DORMELIO.MseService.WebServiceSoap.LiveUpdatemseR6SUserOption
        Return MyBase.Channel.LiveUpdatemseR6SUserOption(request)
    End Function
    
    ''' <summary>
    ''' Sends the user options and returns the mseR6SUserOptionDto deserialized from the service's
    ''' reply, a separate object from the one passed in.
    ''' </summary>
    Public Function LiveUpdatemseR6SUserOption(ByVal clientUserDto As DORMELIO.MseService.mseUserDto, ByVal clientR6SUserOption As DORMELIO.MseService.mseR6SUserOptionDto) As DORMELIO.MseService.mseR6SUserOptionDto
        Dim inValue As DORMELIO.MseService.LiveUpdatemseR6SUserOptionRequest = New DORMELIO.MseService.LiveUpdatemseR6SUserOptionRequest()
        inValue.Body = New DORMELIO.MseService.LiveUpdatemseR6SUserOptionRequestBody()
        inValue.Body.clientUserDto = clientUserDto
        inValue.Body.clientR6SUserOption = clientR6SUserOption
        Dim retVal As DORMELIO.MseService.LiveUpdatemseR6SUserOptionResponse = CType(Me,DORMELIO.MseService.WebServiceSoap).LiveUpdatemseR6SUserOption(inValue)
        ' The returned DTO is LiveUpdatemseR6SUserOptionResult, so callers that keep the argument
        ' instead will not see any values the service changed in its reply.
        Return retVal.Body.LiveUpdatemseR6SUserOptionResult
    End Function
    
    ''' <summary>
    ''' Asynchronous message form of the user-option live update.
    ''' </summary>
    <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
    Function LiveUpdatemseR6SUserOptionAsync(ByVal request As DORMELIO.MseService.LiveUpdatemseR6SUserOptionRequest) As System.Threading.Tasks.Task(Of DORMELIO.MseService.LiveUpdatemseR6SUserOptionResponse) Implements DORMELIO.MseService.WebServiceSoap.LiveUpdatemseR6SUserOptionAsync
        Return MyBase.Channel.LiveUpdatemseR6SUserOptionAsync(request)
    End Function
    
    ''' <summary>
    ''' Awaiting yields a LiveUpdatemseR6SUserOptionResponse whose
    ''' Body.LiveUpdatemseR6SUserOptionResult holds the echoed options.
    ''' </summary>
    Public Function LiveUpdatemseR6SUserOptionAsync(ByVal clientUserDto As DORMELIO.MseService.mseUserDto, ByVal clientR6SUserOption As DORMELIO.MseService.mseR6SUserOptionDto) As System.Threading.Tasks.Task(Of DORMELIO.MseService.LiveUpdatemseR6SUserOptionResponse)
        Dim inValue As DORMELIO.MseService.LiveUpdatemseR6SUserOptionRequest = New DORMELIO.MseService.LiveUpdatemseR6SUserOptionRequest()
        inValue.Body = New DORMELIO.MseService.LiveUpdatemseR6SUserOptionRequestBody()
        inValue.Body.clientUserDto = clientUserDto
        inValue.Body.clientR6SUserOption = clientR6SUserOption
        Return CType(Me,DORMELIO.MseService.WebServiceSoap).LiveUpdatemseR6SUserOptionAsync(inValue)
    End Function
    
    ''' <summary>
    ''' Interface member for saving revive macro settings, the write counterpart of the revive read
    ''' at the top of the class.
    ''' </summary>
    <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
    Function UpdatemseR6SReviveMacro(ByVal request As DORMELIO.MseService.UpdatemseR6SReviveMacroRequest) As DORMELIO.MseService.UpdatemseR6SReviveMacroResponse Implements DORMELIO.MseService.WebServiceSoap.UpdatemseR6SReviveMacro
        Return MyBase.Channel.UpdatemseR6SReviveMacro(request)
    End Function
    
    ''' <summary>
    ''' Saves a mseR6SReviveMacroDto, the same type getmseR6SReviveMacro returns, and reports
    ''' success as a Boolean.
    ''' </summary>
    Public Function UpdatemseR6SReviveMacro(ByVal clientUserDto As DORMELIO.MseService.mseUserDto, ByVal clientR6SReviveMacro As DORMELIO.MseService.mseR6SReviveMacroDto) As Boolean
        Dim inValue As DORMELIO.MseService.UpdatemseR6SReviveMacroRequest = New DORMELIO.MseService.UpdatemseR6SReviveMacroRequest()
        inValue.Body = New DORMELIO.MseService.UpdatemseR6SReviveMacroRequestBody()
        inValue.Body.clientUserDto = clientUserDto
        inValue.Body.clientR6SReviveMacro = clientR6SReviveMacro
        Dim retVal As DORMELIO.MseService.UpdatemseR6SReviveMacroResponse = CType(Me,DORMELIO.MseService.WebServiceSoap).UpdatemseR6SReviveMacro(inValue)
        ' Only UpdatemseR6SReviveMacroResult is passed back to the caller.
        Return retVal.Body.UpdatemseR6SReviveMacroResult
    End Function
    
    ''' <summary>
    ''' Asynchronous message-level save of revive macro settings.
    ''' </summary>
    <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
    Function UpdatemseR6SReviveMacroAsync(ByVal request As DORMELIO.MseService.UpdatemseR6SReviveMacroRequest) As System.Threading.Tasks.Task(Of DORMELIO.MseService.UpdatemseR6SReviveMacroResponse) Implements DORMELIO.MseService.WebServiceSoap.UpdatemseR6SReviveMacroAsync
        Return MyBase.Channel.UpdatemseR6SReviveMacroAsync(request)
    End Function
    
    ''' <summary>
    ''' Same two-field body as the blocking save; the flag is read from the awaited response's Body.
    ''' </summary>
    Public Function UpdatemseR6SReviveMacroAsync(ByVal clientUserDto As DORMELIO.MseService.mseUserDto, ByVal clientR6SReviveMacro As DORMELIO.MseService.mseR6SReviveMacroDto) As System.Threading.Tasks.Task(Of DORMELIO.MseService.UpdatemseR6SReviveMacroResponse)
        Dim inValue As DORMELIO.MseService.UpdatemseR6SReviveMacroRequest = New DORMELIO.MseService.UpdatemseR6SReviveMacroRequest()
        inValue.Body = New DORMELIO.MseService.UpdatemseR6SReviveMacroRequestBody()
        inValue.Body.clientUserDto = clientUserDto
        inValue.Body.clientR6SReviveMacro = clientR6SReviveMacro
        Return CType(Me,DORMELIO.MseService.WebServiceSoap).UpdatemseR6SReviveMacroAsync(inValue)
    End Function
    
    ''' <summary>
    ''' Message-level live update for revive macro settings.
    ''' </summary>
    <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
    Function LiveUpdatemseR6SReviveMacro(ByVal request As DORMELIO.MseService.LiveUpdatemseR6SReviveMacroRequest) As DORMELIO.MseService.LiveUpdatemseR6SReviveMacroResponse Implements DORMELIO.MseService.WebServiceSoap.LiveUpdatemseR6SReviveMacro
        Return MyBase.Channel.LiveUpdatemseR6SReviveMacro(request)
    End Function
    
    ''' <summary>
    ''' Returns a mseR6SReviveMacroDto built from the reply rather than a Boolean, in the same way
    ''' as the other LiveUpdate operations.
    ''' </summary>
    Public Function LiveUpdatemseR6SReviveMacro(ByVal clientUserDto As DORMELIO.MseService.mseUserDto, ByVal clientR6SReviveMacro As DORMELIO.MseService.mseR6SReviveMacroDto) As DORMELIO.MseService.mseR6SReviveMacroDto
        Dim inValue As DORMELIO.MseService.LiveUpdatemseR6SReviveMacroRequest = New DORMELIO.MseService.LiveUpdatemseR6SReviveMacroRequest()
        inValue.Body = New DORMELIO.MseService.LiveUpdatemseR6SReviveMacroRequestBody()
        inValue.Body.clientUserDto = clientUserDto
        inValue.Body.clientR6SReviveMacro = clientR6SReviveMacro
        Dim retVal As DORMELIO.MseService.LiveUpdatemseR6SReviveMacroResponse = CType(Me,DORMELIO.MseService.WebServiceSoap).LiveUpdatemseR6SReviveMacro(inValue)
        ' LiveUpdatemseR6SReviveMacroResult is the revive DTO as returned by the service.
        Return retVal.Body.LiveUpdatemseR6SReviveMacroResult
    End Function
    
    ''' <summary>
    ''' Task form of the revive live update, returned straight from the channel.
    ''' </summary>
    <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
    Function LiveUpdatemseR6SReviveMacroAsync(ByVal request As DORMELIO.MseService.LiveUpdatemseR6SReviveMacroRequest) As System.Threading.Tasks.Task(Of DORMELIO.MseService.LiveUpdatemseR6SReviveMacroResponse) Implements DORMELIO.MseService.WebServiceSoap.LiveUpdatemseR6SReviveMacroAsync
        Return MyBase.Channel.LiveUpdatemseR6SReviveMacroAsync(request)
    End Function
    
    ''' <summary>
    ''' The echoed DTO is in Body.LiveUpdatemseR6SReviveMacroResult once the returned Task
    ''' completes.
    ''' </summary>
    Public Function LiveUpdatemseR6SReviveMacroAsync(ByVal clientUserDto As DORMELIO.MseService.mseUserDto, ByVal clientR6SReviveMacro As DORMELIO.MseService.mseR6SReviveMacroDto) As System.Threading.Tasks.Task(Of DORMELIO.MseService.LiveUpdatemseR6SReviveMacroResponse)
        Dim inValue As DORMELIO.MseService.LiveUpdatemseR6SReviveMacroRequest = New DORMELIO.MseService.LiveUpdatemseR6SReviveMacroRequest()
        inValue.Body = New DORMELIO.MseService.LiveUpdatemseR6SReviveMacroRequestBody()
        inValue.Body.clientUserDto = clientUserDto
        inValue.Body.clientR6SReviveMacro = clientR6SReviveMacro
        Return CType(Me,DORMELIO.MseService.WebServiceSoap).LiveUpdatemseR6SReviveMacroAsync(inValue)
    End Function
    
    ''' <summary>
    ''' Interface member for saving auto-spot macro settings.
    ''' </summary>
    <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
    Function UpdatemseR6SAutoSpotMacro(ByVal request As DORMELIO.MseService.UpdatemseR6SAutoSpotMacroRequest) As DORMELIO.MseService.UpdatemseR6SAutoSpotMacroResponse Implements DORMELIO.MseService.WebServiceSoap.UpdatemseR6SAutoSpotMacro
        Return MyBase.Channel.UpdatemseR6SAutoSpotMacro(request)
    End Function
    
    ''' <summary>
    ''' Saves a mseR6SAutoSpotMacroDto, the type getmseR6SAutoSpotMacro returns, and returns the
    ''' service's Boolean.
    ''' </summary>
    Public Function UpdatemseR6SAutoSpotMacro(ByVal clientUserDto As DORMELIO.MseService.mseUserDto, ByVal clientR6SAutoSpotMacro As DORMELIO.MseService.mseR6SAutoSpotMacroDto) As Boolean
        Dim inValue As DORMELIO.MseService.UpdatemseR6SAutoSpotMacroRequest = New DORMELIO.MseService.UpdatemseR6SAutoSpotMacroRequest()
        inValue.Body = New DORMELIO.MseService.UpdatemseR6SAutoSpotMacroRequestBody()
        inValue.Body.clientUserDto = clientUserDto
        inValue.Body.clientR6SAutoSpotMacro = clientR6SAutoSpotMacro
        Dim retVal As DORMELIO.MseService.UpdatemseR6SAutoSpotMacroResponse = CType(Me,DORMELIO.MseService.WebServiceSoap).UpdatemseR6SAutoSpotMacro(inValue)
        ' The Boolean is read from UpdatemseR6SAutoSpotMacroResult; failures in transport surface
        ' as exceptions, not as False.
        Return retVal.Body.UpdatemseR6SAutoSpotMacroResult
    End Function
    
    ''' <summary>
    ''' Asynchronous message-level auto-spot save.
    ''' </summary>
    <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
    Function UpdatemseR6SAutoSpotMacroAsync(ByVal request As DORMELIO.MseService.UpdatemseR6SAutoSpotMacroRequest) As System.Threading.Tasks.Task(Of DORMELIO.MseService.UpdatemseR6SAutoSpotMacroResponse) Implements DORMELIO.MseService.WebServiceSoap.UpdatemseR6SAutoSpotMacroAsync
        Return MyBase.Channel.UpdatemseR6SAutoSpotMacroAsync(request)
    End Function
    
    ''' <summary>
    ''' Returns the whole UpdatemseR6SAutoSpotMacroResponse Task, so the flag stays in its Body
    ''' until the caller reads it.
    ''' </summary>
    Public Function UpdatemseR6SAutoSpotMacroAsync(ByVal clientUserDto As DORMELIO.MseService.mseUserDto, ByVal clientR6SAutoSpotMacro As DORMELIO.MseService.mseR6SAutoSpotMacroDto) As System.Threading.Tasks.Task(Of DORMELIO.MseService.UpdatemseR6SAutoSpotMacroResponse)
        Dim inValue As DORMELIO.MseService.UpdatemseR6SAutoSpotMacroRequest = New DORMELIO.MseService.UpdatemseR6SAutoSpotMacroRequest()
        inValue.Body = New DORMELIO.MseService.UpdatemseR6SAutoSpotMacroRequestBody()
        inValue.Body.clientUserDto = clientUserDto
        inValue.Body.clientR6SAutoSpotMacro = clientR6SAutoSpotMacro
        Return CType(Me,DORMELIO.MseService.WebServiceSoap).UpdatemseR6SAutoSpotMacroAsync(inValue)
    End Function
    
    ''' <summary>
    ''' Message-level live update of auto-spot settings.
    ''' </summary>
    <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
    Function LiveUpdatemseR6SAutoSpotMacro(ByVal request As DORMELIO.MseService.LiveUpdatemseR6SAutoSpotMacroRequest) As DORMELIO.MseService.LiveUpdatemseR6SAutoSpotMacroResponse Implements DORMELIO.MseService.WebServiceSoap.LiveUpdatemseR6SAutoSpotMacro
        Return MyBase.Channel.LiveUpdatemseR6SAutoSpotMacro(request)
    End Function
    
    ''' <summary>
    ''' Sends the user and auto-spot DTOs and returns the auto-spot DTO from the reply, a different
    ''' instance from clientR6SAutoSpotMacro.
    ''' </summary>
    Public Function LiveUpdatemseR6SAutoSpotMacro(ByVal clientUserDto As DORMELIO.MseService.mseUserDto, ByVal clientR6SAutoSpotMacro As DORMELIO.MseService.mseR6SAutoSpotMacroDto) As DORMELIO.MseService.mseR6SAutoSpotMacroDto
        Dim inValue As DORMELIO.MseService.LiveUpdatemseR6SAutoSpotMacroRequest = New DORMELIO.MseService.LiveUpdatemseR6SAutoSpotMacroRequest()
        inValue.Body = New DORMELIO.MseService.LiveUpdatemseR6SAutoSpotMacroRequestBody()
        inValue.Body.clientUserDto = clientUserDto
        inValue.Body.clientR6SAutoSpotMacro = clientR6SAutoSpotMacro
        Dim retVal As DORMELIO.MseService.LiveUpdatemseR6SAutoSpotMacroResponse = CType(Me,DORMELIO.MseService.WebServiceSoap).LiveUpdatemseR6SAutoSpotMacro(inValue)
        ' LiveUpdatemseR6SAutoSpotMacroResult carries the service's copy of the settings.
        Return retVal.Body.LiveUpdatemseR6SAutoSpotMacroResult
    End Function
    
    ''' <summary>
    ''' Asynchronous message form of the auto-spot live update, with the channel's Task returned
    ''' directly.
    ''' </summary>
    <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
    Function LiveUpdatemseR6SAutoSpotMacroAsync(ByVal request As DORMELIO.MseService.LiveUpdatemseR6SAutoSpotMacroRequest) As System.Threading.Tasks.Task(Of DORMELIO.MseService.LiveUpdatemseR6SAutoSpotMacroResponse) Implements DORMELIO.MseService.WebServiceSoap.LiveUpdatemseR6SAutoSpotMacroAsync
        Return MyBase.Channel.LiveUpdatemseR6SAutoSpotMacroAsync(request)
    End Function
    
    ''' <summary>
    ''' After awaiting, the returned auto-spot DTO is found in
    ''' Body.LiveUpdatemseR6SAutoSpotMacroResult.
    ''' </summary>
    Public Function LiveUpdatemseR6SAutoSpotMacroAsync(ByVal clientUserDto As DORMELIO.MseService.mseUserDto, ByVal clientR6SAutoSpotMacro As DORMELIO.MseService.mseR6SAutoSpotMacroDto) As System.Threading.Tasks.Task(Of DORMELIO.MseService.LiveUpdatemseR6SAutoSpotMacroResponse)
        Dim inValue As DORMELIO.MseService.LiveUpdatemseR6SAutoSpotMacroRequest = New DORMELIO.MseService.LiveUpdatemseR6SAutoSpotMacroRequest()
        inValue.Body = New DORMELIO.MseService.LiveUpdatemseR6SAutoSpotMacroRequestBody()
        inValue.Body.clientUserDto = clientUserDto
        inValue.Body.clientR6SAutoSpotMacro = clientR6SAutoSpotMacro
        Return CType(Me,DORMELIO.MseService.WebServiceSoap).LiveUpdatemseR6SAutoSpotMacroAsync(inValue)
    End Function
    
    ''' <summary>
    ''' Interface member for saving turn macro settings, forwarding an UpdatemseR6STurnMacroRequest.
    ''' </summary>
    <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
    Function UpdatemseR6STurnMacro(ByVal request As DORMELIO.MseService.UpdatemseR6STurnMacroRequest) As DORMELIO.MseService.UpdatemseR6STurnMacroResponse Implements DORMELIO.MseService.WebServiceSoap.UpdatemseR6STurnMacro
        Return MyBase.Channel.UpdatemseR6STurnMacro(request)
    End Function
    
    ''' <summary>
    ''' Saves a mseR6STurnMacroDto, the type getmseR6STurnMacro returns, and reports the service's
    ''' Boolean.
    ''' </summary>
    Public Function UpdatemseR6STurnMacro(ByVal clientUserDto As DORMELIO.MseService.mseUserDto, ByVal clientR6STurnMacro As DORMELIO.MseService.mseR6STurnMacroDto) As Boolean
        Dim inValue As DORMELIO.MseService.UpdatemseR6STurnMacroRequest = New DORMELIO.MseService.UpdatemseR6STurnMacroRequest()
        inValue.Body = New DORMELIO.MseService.UpdatemseR6STurnMacroRequestBody()
        inValue.Body.clientUserDto = clientUserDto
        inValue.Body.clientR6STurnMacro = clientR6STurnMacro
        Dim retVal As DORMELIO.MseService.UpdatemseR6STurnMacroResponse = CType(Me,DORMELIO.MseService.WebServiceSoap).UpdatemseR6STurnMacro(inValue)
        ' UpdatemseR6STurnMacroResult is the only value unwrapped from the turn-macro save reply.
        Return retVal.Body.UpdatemseR6STurnMacroResult
    End Function
    
    ''' <summary>
    ''' Asynchronous message-level save of turn macro settings; callers pass a fully built
    ''' UpdatemseR6STurnMacroRequest, body included, and receive the Task of the wrapped response.
    ''' </summary>
    <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
    Function UpdatemseR6STurnMacroAsync(ByVal request As DORMELIO.MseService.UpdatemseR6STurnMacroRequest) As System.Threading.Tasks.Task(Of DORMELIO.MseService.UpdatemseR6STurnMacroResponse) Implements DORMELIO.MseService.WebServiceSoap.UpdatemseR6STurnMacroAsync
        ' The request goes to the channel as given, so its Body and both fields must already be
        ' filled in by the caller.
        Return MyBase.Channel.UpdatemseR6STurnMacroAsync(request)
    End Function
    
End Class
End Namespace
