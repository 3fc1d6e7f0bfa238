Imports System.Xml.Serialization
Imports System.ServiceModel
Imports System.ServiceModel.Description

Namespace MseService
    
    Partial Public Class WebServiceSoapClient
        Inherits System.ServiceModel.ClientBase(Of DORMELIO.MseService.WebServiceSoap)
        Implements DORMELIO.MseService.WebServiceSoap
        
        ''' <summary>
        ''' Gives the desktop app one pair of proxy methods for each remote settings operation of
        ''' the WebServiceSoap contract. These cover reading and saving a user's key bindings,
        ''' macros, profiles, options and per-class weapon lists. Each friendly method packs its
        ''' plain arguments into a new request wrapper's Body, then casts Me to the contract so the
        ''' call reaches the member that implements it. That member hands the wrapper unchanged to
        ''' MyBase.Channel, the WCF channel held by ClientBase, which performs the SOAP exchange.
        ''' Blocking forms, such as this auto-spot macro read, return the single result from the
        ''' response Body, while task-based forms return a Task of the whole response wrapper.
        ''' </summary>
        Public Function getmseBF1AutoSpotMacro(ByVal clientUserDto As DORMELIO.MseService.mseUserDto) As DORMELIO.MseService.mseBF1AutoSpotMacroDto
            ' A new request wrapper is built on every call, so this method never reuses a request
            ' object across calls or threads.
            Dim inValue As DORMELIO.MseService.getmseBF1AutoSpotMacroRequest = New DORMELIO.MseService.getmseBF1AutoSpotMacroRequest()
            ' Body is assigned before any field is written because every argument below is stored
            ' through inValue.Body.
            inValue.Body = New DORMELIO.MseService.getmseBF1AutoSpotMacroRequestBody()
            ' The user DTO is forwarded as given, with no check for Nothing here, so rejecting a
            ' missing or unknown user is left to the channel or the server.
            inValue.Body.clientUserDto = clientUserDto
            ' The cast to WebServiceSoap sends the call through the interface mapping to whichever
            ' member implements getmseBF1AutoSpotMacro. This line blocks until the reply arrives,
            ' and because nothing here catches exceptions, channel or fault errors reach the
            ' caller directly.
            Dim retVal As DORMELIO.MseService.getmseBF1AutoSpotMacroResponse = CType(Me,DORMELIO.MseService.WebServiceSoap).getmseBF1AutoSpotMacro(inValue)
            ' The result is read through retVal.Body, so a reply without a Body would raise
            ' NullReferenceException here rather than return Nothing.
            Return retVal.Body.getmseBF1AutoSpotMacroResult
        End Function
        
        ''' <summary>
        ''' This is the task-based contract member for the auto-spot read. Being marked Advanced, it
        ''' is hidden from IntelliSense unless advanced members are shown, and it passes the
        ''' finished request straight to the channel.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Function MseService_WebServiceSoap_getmseBF1AutoSpotMacroAsync(ByVal request As DORMELIO.MseService.getmseBF1AutoSpotMacroRequest) As System.Threading.Tasks.Task(Of DORMELIO.MseService.getmseBF1AutoSpotMacroResponse) Implements DORMELIO.MseService.WebServiceSoap.getmseBF1AutoSpotMacroAsync
            ' MyBase.Channel is the contract proxy that ClientBase creates for this client
            ' instance, so every call on the same client shares it. Once that channel faults, WCF
            ' refuses further calls on it, and a new client instance is needed.
            Return MyBase.Channel.getmseBF1AutoSpotMacroAsync(request)
        End Function
        
        ''' <summary>
        ''' This task-based friendly read differs from the blocking getmseBF1AutoSpotMacro: the Task
        ''' yields the response wrapper, so an awaiting caller takes
        ''' Body.getmseBF1AutoSpotMacroResult itself.
        ''' </summary>
        Public Function getmseBF1AutoSpotMacroAsync(ByVal clientUserDto As DORMELIO.MseService.mseUserDto) As System.Threading.Tasks.Task(Of DORMELIO.MseService.getmseBF1AutoSpotMacroResponse)
            ' The packing repeats the blocking form step for step; keeping the two in step
            ' matters, because a field set in one but not the other would make the forms send
            ' different requests.
            Dim inValue As DORMELIO.MseService.getmseBF1AutoSpotMacroRequest = New DORMELIO.MseService.getmseBF1AutoSpotMacroRequest()
            inValue.Body = New DORMELIO.MseService.getmseBF1AutoSpotMacroRequestBody()
            inValue.Body.clientUserDto = clientUserDto
            ' The Task is returned without being awaited, so this method returns as soon as the
            ' call is started and adds no continuation or error handling of its own.
            Return CType(Me,DORMELIO.MseService.WebServiceSoap).getmseBF1AutoSpotMacroAsync(inValue)
        End Function
        
        ''' <summary>
        ''' This blocking contract member for the turn-macro read has a prefixed name, which leaves
        ''' the plain name getmseBF1TurnMacro to the friendly overload. It is reached through the
        ''' WebServiceSoap interface or by its prefixed name.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Function MseService_WebServiceSoap_getmseBF1TurnMacro(ByVal request As DORMELIO.MseService.getmseBF1TurnMacroRequest) As DORMELIO.MseService.getmseBF1TurnMacroResponse Implements DORMELIO.MseService.WebServiceSoap.getmseBF1TurnMacro
            ' The channel's response wrapper is returned untouched; unwrapping happens in the
            ' caller, which for the friendly path is getmseBF1TurnMacro below.
            Return MyBase.Channel.getmseBF1TurnMacro(request)
        End Function
        
        ''' <summary>
        ''' Blocking read of the user's turn macro. The return type is the mseBF1TurnMacroDto that
        ''' UpdatemseBF1TurnMacro and LiveUpdatemseBF1TurnMacro accept, so a value read here can be
        ''' edited and sent back through either.
        ''' </summary>
        Public Function getmseBF1TurnMacro(ByVal clientUserDto As DORMELIO.MseService.mseUserDto) As DORMELIO.MseService.mseBF1TurnMacroDto
            Dim inValue As DORMELIO.MseService.getmseBF1TurnMacroRequest = New DORMELIO.MseService.getmseBF1TurnMacroRequest()
            inValue.Body = New DORMELIO.MseService.getmseBF1TurnMacroRequestBody()
            ' As in every read, the user DTO is the only request field; the server identifies
            ' whose macro to return from it.
            inValue.Body.clientUserDto = clientUserDto
            ' Dispatch goes through the interface cast, not a direct call, so it reaches
            ' MseService_WebServiceSoap_getmseBF1TurnMacro by its contract signature.
            Dim retVal As DORMELIO.MseService.getmseBF1TurnMacroResponse = CType(Me,DORMELIO.MseService.WebServiceSoap).getmseBF1TurnMacro(inValue)
            ' The DTO is passed on exactly as received, with no default substituted when the
            ' server sent no value.
            Return retVal.Body.getmseBF1TurnMacroResult
        End Function
        
        ''' <summary>
        ''' This task-based contract member for the turn-macro read, like its blocking partner, only
        ''' forwards the wrapper to the channel.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Function MseService_WebServiceSoap_getmseBF1TurnMacroAsync(ByVal request As DORMELIO.MseService.getmseBF1TurnMacroRequest) As System.Threading.Tasks.Task(Of DORMELIO.MseService.getmseBF1TurnMacroResponse) Implements DORMELIO.MseService.WebServiceSoap.getmseBF1TurnMacroAsync
            Return MyBase.Channel.getmseBF1TurnMacroAsync(request)
        End Function
        
        ''' <summary>
        ''' A caller awaiting this receives a getmseBF1TurnMacroResponse and must take the macro
        ''' from Body.getmseBF1TurnMacroResult, unlike the blocking form, which returns the DTO
        ''' directly.
        ''' </summary>
        Public Function getmseBF1TurnMacroAsync(ByVal clientUserDto As DORMELIO.MseService.mseUserDto) As System.Threading.Tasks.Task(Of DORMELIO.MseService.getmseBF1TurnMacroResponse)
            Dim inValue As DORMELIO.MseService.getmseBF1TurnMacroRequest = New DORMELIO.MseService.getmseBF1TurnMacroRequest()
            inValue.Body = New DORMELIO.MseService.getmseBF1TurnMacroRequestBody()
            inValue.Body.clientUserDto = clientUserDto
            ' Routing through the interface here matches the blocking form, so both forms reach
            ' the channel by the same path.
            Return CType(Me,DORMELIO.MseService.WebServiceSoap).getmseBF1TurnMacroAsync(inValue)
        End Function
        
        ''' <summary>
        ''' This blocking contract member for reading key bindings uses the prefixed naming of the
        ''' other read operations.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Function MseService_WebServiceSoap_getmseBF1KeyBinding(ByVal request As DORMELIO.MseService.getmseBF1KeyBindingRequest) As DORMELIO.MseService.getmseBF1KeyBindingResponse Implements DORMELIO.MseService.WebServiceSoap.getmseBF1KeyBinding
            ' The request reaches the channel unaltered, so anything set on it by a direct caller
            ' of this member is sent as is.
            Return MyBase.Channel.getmseBF1KeyBinding(request)
        End Function
        
        ''' <summary>
        ''' Blocking read of the user's key bindings as one mseBF1KeyBindingDto. That type is what
        ''' UpdatemseBF1KeyBinding takes, which allows a read, edit and save round trip between the
        ''' two methods.
        ''' </summary>
        Public Function getmseBF1KeyBinding(ByVal clientUserDto As DORMELIO.MseService.mseUserDto) As DORMELIO.MseService.mseBF1KeyBindingDto
            Dim inValue As DORMELIO.MseService.getmseBF1KeyBindingRequest = New DORMELIO.MseService.getmseBF1KeyBindingRequest()
            inValue.Body = New DORMELIO.MseService.getmseBF1KeyBindingRequestBody()
            inValue.Body.clientUserDto = clientUserDto
            ' The call blocks the calling thread for the whole round trip; on a Windows Forms UI
            ' thread the window stops responding until the reply comes, which the task-based form
            ' avoids.
            Dim retVal As DORMELIO.MseService.getmseBF1KeyBindingResponse = CType(Me,DORMELIO.MseService.WebServiceSoap).getmseBF1KeyBinding(inValue)
            ' The key binding DTO is taken from the reply body and returned without further
            ' processing.
            Return retVal.Body.getmseBF1KeyBindingResult
        End Function
        
        ''' <summary>
        ''' This task-based contract member for the key binding read is hidden as Advanced because
        ''' callers normally use the friendly overload below.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Function MseService_WebServiceSoap_getmseBF1KeyBindingAsync(ByVal request As DORMELIO.MseService.getmseBF1KeyBindingRequest) As System.Threading.Tasks.Task(Of DORMELIO.MseService.getmseBF1KeyBindingResponse) Implements DORMELIO.MseService.WebServiceSoap.getmseBF1KeyBindingAsync
            Return MyBase.Channel.getmseBF1KeyBindingAsync(request)
        End Function
        
        ''' <summary>
        ''' The task-based key binding read yields the full getmseBF1KeyBindingResponse; the
        ''' bindings sit in its Body.getmseBF1KeyBindingResult.
        ''' </summary>
        Public Function getmseBF1KeyBindingAsync(ByVal clientUserDto As DORMELIO.MseService.mseUserDto) As System.Threading.Tasks.Task(Of DORMELIO.MseService.getmseBF1KeyBindingResponse)
            Dim inValue As DORMELIO.MseService.getmseBF1KeyBindingRequest = New DORMELIO.MseService.getmseBF1KeyBindingRequest()
            inValue.Body = New DORMELIO.MseService.getmseBF1KeyBindingRequestBody()
            inValue.Body.clientUserDto = clientUserDto
            ' The unawaited Task goes back to the caller, so completion, result and any failure
            ' are all observed through that Task.
            Return CType(Me,DORMELIO.MseService.WebServiceSoap).getmseBF1KeyBindingAsync(inValue)
        End Function
        
        ''' <summary>
        ''' Unlike the other reads, this contract member keeps the plain operation name, so
        ''' getmseBF1WeaponxClass is overloaded. Passing a request wrapper selects this member,
        ''' while passing a user, a class number and a flag selects the friendly overload.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Function getmseBF1WeaponxClass(ByVal request As DORMELIO.MseService.getmseBF1WeaponxClassRequest) As DORMELIO.MseService.getmseBF1WeaponxClassResponse Implements DORMELIO.MseService.WebServiceSoap.getmseBF1WeaponxClass
            ' Whatever was already placed in the request body, including the class number and
            ' flag, goes to the channel without inspection.
            Return MyBase.Channel.getmseBF1WeaponxClass(request)
        End Function
        
        ''' <summary>
        ''' Blocking read of one weapon list, chosen on the server by the _idClass number and the
        ''' _isprimary flag, and returned as the contract type ArrayOfMseBF1WeaponDto.
        ''' </summary>
        Public Function getmseBF1WeaponxClass(ByVal clientUserDto As DORMELIO.MseService.mseUserDto, ByVal _idClass As Integer, ByVal _isprimary As Boolean) As DORMELIO.MseService.ArrayOfMseBF1WeaponDto
            Dim inValue As DORMELIO.MseService.getmseBF1WeaponxClassRequest = New DORMELIO.MseService.getmseBF1WeaponxClassRequest()
            inValue.Body = New DORMELIO.MseService.getmseBF1WeaponxClassRequestBody()
            inValue.Body.clientUserDto = clientUserDto
            ' Example: with _idClass 4 and _isprimary False, the body carries the user DTO, 4 and
            ' False. No range check is made here, so zero or negative class numbers are sent
            ' unchanged.
            inValue.Body._idClass = _idClass
            ' The flag is stored beside the class number, so a single request asks for exactly one
            ' combination of class and flag; both lists for a class take two calls.
            inValue.Body._isprimary = _isprimary
            ' The interface cast matters most here: the name is overloaded on this class, and
            ' going through WebServiceSoap selects the contract member by its interface signature.
            Dim retVal As DORMELIO.MseService.getmseBF1WeaponxClassResponse = CType(Me,DORMELIO.MseService.WebServiceSoap).getmseBF1WeaponxClass(inValue)
            ' The weapon list is returned exactly as the response body types it, with no
            ' conversion and no empty-list default applied.
            Return retVal.Body.getmseBF1WeaponxClassResult
        End Function
        
        ''' <summary>
        ''' This task-based contract member for the weapon query also keeps the plain name, so
        ''' getmseBF1WeaponxClassAsync is overloaded in the same way.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Function getmseBF1WeaponxClassAsync(ByVal request As DORMELIO.MseService.getmseBF1WeaponxClassRequest) As System.Threading.Tasks.Task(Of DORMELIO.MseService.getmseBF1WeaponxClassResponse) Implements DORMELIO.MseService.WebServiceSoap.getmseBF1WeaponxClassAsync
            ' The channel's Task is handed back directly, so any faulting of the Task comes from
            ' the channel unchanged.
            Return MyBase.Channel.getmseBF1WeaponxClassAsync(request)
        End Function
        
        ''' <summary>
        ''' This task-based weapon read takes the same three arguments as the blocking form and
        ''' yields the response wrapper holding the list in Body.getmseBF1WeaponxClassResult.
        ''' </summary>
        Public Function getmseBF1WeaponxClassAsync(ByVal clientUserDto As DORMELIO.MseService.mseUserDto, ByVal _idClass As Integer, ByVal _isprimary As Boolean) As System.Threading.Tasks.Task(Of DORMELIO.MseService.getmseBF1WeaponxClassResponse)
            Dim inValue As DORMELIO.MseService.getmseBF1WeaponxClassRequest = New DORMELIO.MseService.getmseBF1WeaponxClassRequest()
            inValue.Body = New DORMELIO.MseService.getmseBF1WeaponxClassRequestBody()
            inValue.Body.clientUserDto = clientUserDto
            ' The class number and flag are copied into the body before the call starts, so the
            ' request is complete when the Task is created.
            inValue.Body._idClass = _idClass
            inValue.Body._isprimary = _isprimary
            ' The overload is chosen by the interface signature, as in the blocking weapon read.
            Return CType(Me,DORMELIO.MseService.WebServiceSoap).getmseBF1WeaponxClassAsync(inValue)
        End Function
        
        ''' <summary>
        ''' This contract member for saving key bindings also keeps the plain operation name, so
        ''' UpdatemseBF1KeyBinding is overloaded on the argument list.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Function UpdatemseBF1KeyBinding(ByVal request As DORMELIO.MseService.UpdatemseBF1KeyBindingRequest) As DORMELIO.MseService.UpdatemseBF1KeyBindingResponse Implements DORMELIO.MseService.WebServiceSoap.UpdatemseBF1KeyBinding
            ' The call goes straight to the channel; any answer other than a normal reply arrives
            ' as an exception, not as a False value.
            Return MyBase.Channel.UpdatemseBF1KeyBinding(request)
        End Function
        
        ''' <summary>
        ''' Saves key bindings for the user and returns the server's Boolean answer. A False comes
        ''' back as a plain value, while transport or fault errors come as exceptions, so a caller
        ''' has to handle both.
        ''' </summary>
        Public Function UpdatemseBF1KeyBinding(ByVal clientUserDto As DORMELIO.MseService.mseUserDto, ByVal clientKeyBinding As DORMELIO.MseService.mseBF1KeyBindingDto) As Boolean
            Dim inValue As DORMELIO.MseService.UpdatemseBF1KeyBindingRequest = New DORMELIO.MseService.UpdatemseBF1KeyBindingRequest()
            inValue.Body = New DORMELIO.MseService.UpdatemseBF1KeyBindingRequestBody()
            inValue.Body.clientUserDto = clientUserDto
            ' The binding DTO travels in the same body as the user DTO, so the server receives
            ' both in a single message.
            inValue.Body.clientKeyBinding = clientKeyBinding
            Dim retVal As DORMELIO.MseService.UpdatemseBF1KeyBindingResponse = CType(Me,DORMELIO.MseService.WebServiceSoap).UpdatemseBF1KeyBinding(inValue)
            ' Only the Boolean is returned, so this path never yields the saved bindings; the get
            ' method is the way to read them back.
            Return retVal.Body.UpdatemseBF1KeyBindingResult
        End Function
        
        ''' <summary>
        ''' This task-based contract member for the key binding save is overloaded by argument list
        ''' like its blocking partner.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Function UpdatemseBF1KeyBindingAsync(ByVal request As DORMELIO.MseService.UpdatemseBF1KeyBindingRequest) As System.Threading.Tasks.Task(Of DORMELIO.MseService.UpdatemseBF1KeyBindingResponse) Implements DORMELIO.MseService.WebServiceSoap.UpdatemseBF1KeyBindingAsync
            Return MyBase.Channel.UpdatemseBF1KeyBindingAsync(request)
        End Function
        
        ''' <summary>
        ''' The task-based key binding save yields UpdatemseBF1KeyBindingResponse, not Boolean; the
        ''' answer is in Body.UpdatemseBF1KeyBindingResult once the Task completes.
        ''' </summary>
        Public Function UpdatemseBF1KeyBindingAsync(ByVal clientUserDto As DORMELIO.MseService.mseUserDto, ByVal clientKeyBinding As DORMELIO.MseService.mseBF1KeyBindingDto) As System.Threading.Tasks.Task(Of DORMELIO.MseService.UpdatemseBF1KeyBindingResponse)
            Dim inValue As DORMELIO.MseService.UpdatemseBF1KeyBindingRequest = New DORMELIO.MseService.UpdatemseBF1KeyBindingRequest()
            inValue.Body = New DORMELIO.MseService.UpdatemseBF1KeyBindingRequestBody()
            inValue.Body.clientUserDto = clientUserDto
            inValue.Body.clientKeyBinding = clientKeyBinding
            ' Both DTOs are set before dispatch, and the Task starts only after the wrapper is
            ' complete.
            Return CType(Me,DORMELIO.MseService.WebServiceSoap).UpdatemseBF1KeyBindingAsync(inValue)
        End Function
        
        ''' <summary>
        ''' This contract member saves the general macro DTO through the plain operation name.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Function UpdatemseBF1Macro(ByVal request As DORMELIO.MseService.UpdatemseBF1MacroRequest) As DORMELIO.MseService.UpdatemseBF1MacroResponse Implements DORMELIO.MseService.WebServiceSoap.UpdatemseBF1Macro
            Return MyBase.Channel.UpdatemseBF1Macro(request)
        End Function
        
        ''' <summary>
        ''' Saves an mseBF1MacroDto and returns only a Boolean. LiveUpdatemseBF1Macro takes the same
        ''' two arguments but returns an mseBF1MacroDto, so that is the form to use when a macro
        ''' object is wanted back.
        ''' </summary>
        Public Function UpdatemseBF1Macro(ByVal clientUserDto As DORMELIO.MseService.mseUserDto, ByVal clientBF1Macro As DORMELIO.MseService.mseBF1MacroDto) As Boolean
            Dim inValue As DORMELIO.MseService.UpdatemseBF1MacroRequest = New DORMELIO.MseService.UpdatemseBF1MacroRequest()
            inValue.Body = New DORMELIO.MseService.UpdatemseBF1MacroRequestBody()
            inValue.Body.clientUserDto = clientUserDto
            ' The macro DTO sits in the body field clientBF1Macro, which the Live form below also
            ' uses.
            inValue.Body.clientBF1Macro = clientBF1Macro
            Dim retVal As DORMELIO.MseService.UpdatemseBF1MacroResponse = CType(Me,DORMELIO.MseService.WebServiceSoap).UpdatemseBF1Macro(inValue)
            ' The Boolean is passed through as received; its meaning is set by the server, not by
            ' this method.
            Return retVal.Body.UpdatemseBF1MacroResult
        End Function
        
        ''' <summary>
        ''' This task-based contract member for the macro save only forwards to the channel.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Function UpdatemseBF1MacroAsync(ByVal request As DORMELIO.MseService.UpdatemseBF1MacroRequest) As System.Threading.Tasks.Task(Of DORMELIO.MseService.UpdatemseBF1MacroResponse) Implements DORMELIO.MseService.WebServiceSoap.UpdatemseBF1MacroAsync
            Return MyBase.Channel.UpdatemseBF1MacroAsync(request)
        End Function
        
        ''' <summary>
        ''' The task-based macro save yields the response wrapper; the Boolean sits in
        ''' Body.UpdatemseBF1MacroResult.
        ''' </summary>
        Public Function UpdatemseBF1MacroAsync(ByVal clientUserDto As DORMELIO.MseService.mseUserDto, ByVal clientBF1Macro As DORMELIO.MseService.mseBF1MacroDto) As System.Threading.Tasks.Task(Of DORMELIO.MseService.UpdatemseBF1MacroResponse)
            Dim inValue As DORMELIO.MseService.UpdatemseBF1MacroRequest = New DORMELIO.MseService.UpdatemseBF1MacroRequest()
            inValue.Body = New DORMELIO.MseService.UpdatemseBF1MacroRequestBody()
            inValue.Body.clientUserDto = clientUserDto
            inValue.Body.clientBF1Macro = clientBF1Macro
            ' The Task is returned as is, with no waiting or result extraction.
            Return CType(Me,DORMELIO.MseService.WebServiceSoap).UpdatemseBF1MacroAsync(inValue)
        End Function
        
        ''' <summary>
        ''' This blocking contract member for the Live macro operation keeps the plain name and is
        ''' overloaded with the friendly form.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Function LiveUpdatemseBF1Macro(ByVal request As DORMELIO.MseService.LiveUpdatemseBF1MacroRequest) As DORMELIO.MseService.LiveUpdatemseBF1MacroResponse Implements DORMELIO.MseService.WebServiceSoap.LiveUpdatemseBF1Macro
            Return MyBase.Channel.LiveUpdatemseBF1Macro(request)
        End Function
        
        ''' <summary>
        ''' It sends the user's macro and, unlike UpdatemseBF1Macro, returns an mseBF1MacroDto from
        ''' the reply.
        ''' </summary>
        Public Function LiveUpdatemseBF1Macro(ByVal clientUserDto As DORMELIO.MseService.mseUserDto, ByVal clientBF1Macro As DORMELIO.MseService.mseBF1MacroDto) As DORMELIO.MseService.mseBF1MacroDto
            Dim inValue As DORMELIO.MseService.LiveUpdatemseBF1MacroRequest = New DORMELIO.MseService.LiveUpdatemseBF1MacroRequest()
            inValue.Body = New DORMELIO.MseService.LiveUpdatemseBF1MacroRequestBody()
            inValue.Body.clientUserDto = clientUserDto
            ' The request body here is the same as the non-Live save; the two operations differ
            ' only in the wrapper types and what the reply carries.
            inValue.Body.clientBF1Macro = clientBF1Macro
            Dim retVal As DORMELIO.MseService.LiveUpdatemseBF1MacroResponse = CType(Me,DORMELIO.MseService.WebServiceSoap).LiveUpdatemseBF1Macro(inValue)
            ' The returned DTO is built by WCF when it deserializes the reply, so it is a separate
            ' object from clientBF1Macro, and later edits to the argument do not show in it.
            Return retVal.Body.LiveUpdatemseBF1MacroResult
        End Function
        
        ''' <summary>
        ''' This task-based contract member for the Live macro operation is hidden as Advanced, like
        ''' the others.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Function LiveUpdatemseBF1MacroAsync(ByVal request As DORMELIO.MseService.LiveUpdatemseBF1MacroRequest) As System.Threading.Tasks.Task(Of DORMELIO.MseService.LiveUpdatemseBF1MacroResponse) Implements DORMELIO.MseService.WebServiceSoap.LiveUpdatemseBF1MacroAsync
            Return MyBase.Channel.LiveUpdatemseBF1MacroAsync(request)
        End Function
        
        ''' <summary>
        ''' The task-based Live macro call yields LiveUpdatemseBF1MacroResponse; the returned macro
        ''' is in Body.LiveUpdatemseBF1MacroResult.
        ''' </summary>
        Public Function LiveUpdatemseBF1MacroAsync(ByVal clientUserDto As DORMELIO.MseService.mseUserDto, ByVal clientBF1Macro As DORMELIO.MseService.mseBF1MacroDto) As System.Threading.Tasks.Task(Of DORMELIO.MseService.LiveUpdatemseBF1MacroResponse)
            Dim inValue As DORMELIO.MseService.LiveUpdatemseBF1MacroRequest = New DORMELIO.MseService.LiveUpdatemseBF1MacroRequest()
            inValue.Body = New DORMELIO.MseService.LiveUpdatemseBF1MacroRequestBody()
            inValue.Body.clientUserDto = clientUserDto
            inValue.Body.clientBF1Macro = clientBF1Macro
            ' Dispatch goes through the interface, which selects the request-taking overload of
            ' the same name.
            Return CType(Me,DORMELIO.MseService.WebServiceSoap).LiveUpdatemseBF1MacroAsync(inValue)
        End Function
        
        ''' <summary>
        ''' This contract member saves a profile through the plain operation name.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Function UpdatemseBF1Profile(ByVal request As DORMELIO.MseService.UpdatemseBF1ProfileRequest) As DORMELIO.MseService.UpdatemseBF1ProfileResponse Implements DORMELIO.MseService.WebServiceSoap.UpdatemseBF1Profile
            Return MyBase.Channel.UpdatemseBF1Profile(request)
        End Function
        
        ''' <summary>
        ''' Saves an mseBF1ProfileDto for the user and returns the server's Boolean answer.
        ''' </summary>
        Public Function UpdatemseBF1Profile(ByVal clientUserDto As DORMELIO.MseService.mseUserDto, ByVal clientBF1Profile As DORMELIO.MseService.mseBF1ProfileDto) As Boolean
            Dim inValue As DORMELIO.MseService.UpdatemseBF1ProfileRequest = New DORMELIO.MseService.UpdatemseBF1ProfileRequest()
            inValue.Body = New DORMELIO.MseService.UpdatemseBF1ProfileRequestBody()
            inValue.Body.clientUserDto = clientUserDto
            ' Only the user and profile DTOs are sent; no profile identifier is added beyond what
            ' the DTO itself carries.
            inValue.Body.clientBF1Profile = clientBF1Profile
            Dim retVal As DORMELIO.MseService.UpdatemseBF1ProfileResponse = CType(Me,DORMELIO.MseService.WebServiceSoap).UpdatemseBF1Profile(inValue)
            ' A failed exchange never reaches this line, because the channel call above throws
            ' first.
            Return retVal.Body.UpdatemseBF1ProfileResult
        End Function
        
        ''' <summary>
        ''' This task-based contract member for the profile save simply forwards the wrapper.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Function UpdatemseBF1ProfileAsync(ByVal request As DORMELIO.MseService.UpdatemseBF1ProfileRequest) As System.Threading.Tasks.Task(Of DORMELIO.MseService.UpdatemseBF1ProfileResponse) Implements DORMELIO.MseService.WebServiceSoap.UpdatemseBF1ProfileAsync
            Return MyBase.Channel.UpdatemseBF1ProfileAsync(request)
        End Function
        
        ''' <summary>
        ''' The task-based profile save yields the response wrapper; read
        ''' Body.UpdatemseBF1ProfileResult after the Task completes.
        ''' </summary>
        Public Function UpdatemseBF1ProfileAsync(ByVal clientUserDto As DORMELIO.MseService.mseUserDto, ByVal clientBF1Profile As DORMELIO.MseService.mseBF1ProfileDto) As System.Threading.Tasks.Task(Of DORMELIO.MseService.UpdatemseBF1ProfileResponse)
            Dim inValue As DORMELIO.MseService.UpdatemseBF1ProfileRequest = New DORMELIO.MseService.UpdatemseBF1ProfileRequest()
            inValue.Body = New DORMELIO.MseService.UpdatemseBF1ProfileRequestBody()
            inValue.Body.clientUserDto = clientUserDto
            inValue.Body.clientBF1Profile = clientBF1Profile
            ' The unawaited Task is returned, so the caller decides whether to await it.
            Return CType(Me,DORMELIO.MseService.WebServiceSoap).UpdatemseBF1ProfileAsync(inValue)
        End Function
        
        ''' <summary>
        ''' This contract member saves user options through the plain operation name.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Function UpdatemseBF1UserOption(ByVal request As DORMELIO.MseService.UpdatemseBF1UserOptionRequest) As DORMELIO.MseService.UpdatemseBF1UserOptionResponse Implements DORMELIO.MseService.WebServiceSoap.UpdatemseBF1UserOption
            Return MyBase.Channel.UpdatemseBF1UserOption(request)
        End Function
        
        ''' <summary>
        ''' Saves an mseBF1UserOptionDto and returns a Boolean; LiveUpdatemseBF1UserOption is the
        ''' form that returns an options DTO instead.
        ''' </summary>
        Public Function UpdatemseBF1UserOption(ByVal clientUserDto As DORMELIO.MseService.mseUserDto, ByVal clientBF1UserOption As DORMELIO.MseService.mseBF1UserOptionDto) As Boolean
            Dim inValue As DORMELIO.MseService.UpdatemseBF1UserOptionRequest = New DORMELIO.MseService.UpdatemseBF1UserOptionRequest()
            inValue.Body = New DORMELIO.MseService.UpdatemseBF1UserOptionRequestBody()
            inValue.Body.clientUserDto = clientUserDto
            ' The options DTO field is named clientBF1UserOption in both the plain and the Live
            ' request bodies.
            inValue.Body.clientBF1UserOption = clientBF1UserOption
            Dim retVal As DORMELIO.MseService.UpdatemseBF1UserOptionResponse = CType(Me,DORMELIO.MseService.WebServiceSoap).UpdatemseBF1UserOption(inValue)
            ' The Boolean from the reply body is returned unchanged.
            Return retVal.Body.UpdatemseBF1UserOptionResult
        End Function
        
        ''' <summary>
        ''' This task-based contract member for the options save forwards to the channel.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Function UpdatemseBF1UserOptionAsync(ByVal request As DORMELIO.MseService.UpdatemseBF1UserOptionRequest) As System.Threading.Tasks.Task(Of DORMELIO.MseService.UpdatemseBF1UserOptionResponse) Implements DORMELIO.MseService.WebServiceSoap.UpdatemseBF1UserOptionAsync
            Return MyBase.Channel.UpdatemseBF1UserOptionAsync(request)
        End Function
        
        ''' <summary>
        ''' The task-based options save yields UpdatemseBF1UserOptionResponse, which holds the
        ''' Boolean in its Body.
        ''' </summary>
        Public Function UpdatemseBF1UserOptionAsync(ByVal clientUserDto As DORMELIO.MseService.mseUserDto, ByVal clientBF1UserOption As DORMELIO.MseService.mseBF1UserOptionDto) As System.Threading.Tasks.Task(Of DORMELIO.MseService.UpdatemseBF1UserOptionResponse)
            Dim inValue As DORMELIO.MseService.UpdatemseBF1UserOptionRequest = New DORMELIO.MseService.UpdatemseBF1UserOptionRequest()
            inValue.Body = New DORMELIO.MseService.UpdatemseBF1UserOptionRequestBody()
            inValue.Body.clientUserDto = clientUserDto
            inValue.Body.clientBF1UserOption = clientBF1UserOption
            ' The call is dispatched through the interface and the Task is returned at once.
            Return CType(Me,DORMELIO.MseService.WebServiceSoap).UpdatemseBF1UserOptionAsync(inValue)
        End Function
        
        ''' <summary>
        ''' This blocking contract member for the Live options operation keeps the plain name and is
        ''' overloaded.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Function LiveUpdatemseBF1UserOption(ByVal request As DORMELIO.MseService.LiveUpdatemseBF1UserOptionRequest) As DORMELIO.MseService.LiveUpdatemseBF1UserOptionResponse Implements DORMELIO.MseService.WebServiceSoap.LiveUpdatemseBF1UserOption
            Return MyBase.Channel.LiveUpdatemseBF1UserOption(request)
        End Function
        
        ''' <summary>
        ''' Sends the user's options and returns an mseBF1UserOptionDto from the reply, rather than
        ''' the Boolean returned by UpdatemseBF1UserOption.
        ''' </summary>
        Public Function LiveUpdatemseBF1UserOption(ByVal clientUserDto As DORMELIO.MseService.mseUserDto, ByVal clientBF1UserOption As DORMELIO.MseService.mseBF1UserOptionDto) As DORMELIO.MseService.mseBF1UserOptionDto
            Dim inValue As DORMELIO.MseService.LiveUpdatemseBF1UserOptionRequest = New DORMELIO.MseService.LiveUpdatemseBF1UserOptionRequest()
            inValue.Body = New DORMELIO.MseService.LiveUpdatemseBF1UserOptionRequestBody()
            inValue.Body.clientUserDto = clientUserDto
            ' The same DTO type goes out and comes back, so the reply can replace the caller's
            ' copy without conversion.
            inValue.Body.clientBF1UserOption = clientBF1UserOption
            Dim retVal As DORMELIO.MseService.LiveUpdatemseBF1UserOptionResponse = CType(Me,DORMELIO.MseService.WebServiceSoap).LiveUpdatemseBF1UserOption(inValue)
            ' The options DTO from the reply is a newly deserialized object, separate from the
            ' argument.
            Return retVal.Body.LiveUpdatemseBF1UserOptionResult
        End Function
        
        ''' <summary>
        ''' This task-based contract member for the Live options operation is hidden as Advanced.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Function LiveUpdatemseBF1UserOptionAsync(ByVal request As DORMELIO.MseService.LiveUpdatemseBF1UserOptionRequest) As System.Threading.Tasks.Task(Of DORMELIO.MseService.LiveUpdatemseBF1UserOptionResponse) Implements DORMELIO.MseService.WebServiceSoap.LiveUpdatemseBF1UserOptionAsync
            Return MyBase.Channel.LiveUpdatemseBF1UserOptionAsync(request)
        End Function
        
        ''' <summary>
        ''' The task-based Live options call yields the response wrapper; the options DTO is in
        ''' Body.LiveUpdatemseBF1UserOptionResult.
        ''' </summary>
        Public Function LiveUpdatemseBF1UserOptionAsync(ByVal clientUserDto As DORMELIO.MseService.mseUserDto, ByVal clientBF1UserOption As DORMELIO.MseService.mseBF1UserOptionDto) As System.Threading.Tasks.Task(Of DORMELIO.MseService.LiveUpdatemseBF1UserOptionResponse)
            Dim inValue As DORMELIO.MseService.LiveUpdatemseBF1UserOptionRequest = New DORMELIO.MseService.LiveUpdatemseBF1UserOptionRequest()
            inValue.Body = New DORMELIO.MseService.LiveUpdatemseBF1UserOptionRequestBody()
            inValue.Body.clientUserDto = clientUserDto
            inValue.Body.clientBF1UserOption = clientBF1UserOption
            ' The interface cast selects the request-taking overload, then the Task is returned.
            Return CType(Me,DORMELIO.MseService.WebServiceSoap).LiveUpdatemseBF1UserOptionAsync(inValue)
        End Function
        
        ''' <summary>
        ''' This contract member saves the revive macro through the plain operation name.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Function UpdatemseBF1ReviveMacro(ByVal request As DORMELIO.MseService.UpdatemseBF1ReviveMacroRequest) As DORMELIO.MseService.UpdatemseBF1ReviveMacroResponse Implements DORMELIO.MseService.WebServiceSoap.UpdatemseBF1ReviveMacro
            Return MyBase.Channel.UpdatemseBF1ReviveMacro(request)
        End Function
        
        ''' <summary>
        ''' Saves an mseBF1ReviveMacroDto and returns a Boolean; LiveUpdatemseBF1ReviveMacro is the
        ''' form that returns the DTO.
        ''' </summary>
        Public Function UpdatemseBF1ReviveMacro(ByVal clientUserDto As DORMELIO.MseService.mseUserDto, ByVal clientBF1ReviveMacro As DORMELIO.MseService.mseBF1ReviveMacroDto) As Boolean
            Dim inValue As DORMELIO.MseService.UpdatemseBF1ReviveMacroRequest = New DORMELIO.MseService.UpdatemseBF1ReviveMacroRequest()
            inValue.Body = New DORMELIO.MseService.UpdatemseBF1ReviveMacroRequestBody()
            inValue.Body.clientUserDto = clientUserDto
            ' The revive macro is stored in the clientBF1ReviveMacro body field next to the user
            ' DTO.
            inValue.Body.clientBF1ReviveMacro = clientBF1ReviveMacro
            Dim retVal As DORMELIO.MseService.UpdatemseBF1ReviveMacroResponse = CType(Me,DORMELIO.MseService.WebServiceSoap).UpdatemseBF1ReviveMacro(inValue)
            ' The server's Boolean is returned without interpretation.
            Return retVal.Body.UpdatemseBF1ReviveMacroResult
        End Function
        
        ''' <summary>
        ''' This task-based contract member for the revive macro save forwards the wrapper.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Function UpdatemseBF1ReviveMacroAsync(ByVal request As DORMELIO.MseService.UpdatemseBF1ReviveMacroRequest) As System.Threading.Tasks.Task(Of DORMELIO.MseService.UpdatemseBF1ReviveMacroResponse) Implements DORMELIO.MseService.WebServiceSoap.UpdatemseBF1ReviveMacroAsync
            Return MyBase.Channel.UpdatemseBF1ReviveMacroAsync(request)
        End Function
        
        ''' <summary>
        ''' The task-based revive macro save yields the response wrapper, with the Boolean in
        ''' Body.UpdatemseBF1ReviveMacroResult.
        ''' </summary>
        Public Function UpdatemseBF1ReviveMacroAsync(ByVal clientUserDto As DORMELIO.MseService.mseUserDto, ByVal clientBF1ReviveMacro As DORMELIO.MseService.mseBF1ReviveMacroDto) As System.Threading.Tasks.Task(Of DORMELIO.MseService.UpdatemseBF1ReviveMacroResponse)
            Dim inValue As DORMELIO.MseService.UpdatemseBF1ReviveMacroRequest = New DORMELIO.MseService.UpdatemseBF1ReviveMacroRequest()
            inValue.Body = New DORMELIO.MseService.UpdatemseBF1ReviveMacroRequestBody()
            inValue.Body.clientUserDto = clientUserDto
            inValue.Body.clientBF1ReviveMacro = clientBF1ReviveMacro
            ' The Task is handed back unawaited.
            Return CType(Me,DORMELIO.MseService.WebServiceSoap).UpdatemseBF1ReviveMacroAsync(inValue)
        End Function
        
        ''' <summary>
        ''' This blocking contract member for the Live revive macro operation is overloaded with the
        ''' friendly form.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Function LiveUpdatemseBF1ReviveMacro(ByVal request As DORMELIO.MseService.LiveUpdatemseBF1ReviveMacroRequest) As DORMELIO.MseService.LiveUpdatemseBF1ReviveMacroResponse Implements DORMELIO.MseService.WebServiceSoap.LiveUpdatemseBF1ReviveMacro
            Return MyBase.Channel.LiveUpdatemseBF1ReviveMacro(request)
        End Function
        
        ''' <summary>
        ''' Sends the revive macro and returns an mseBF1ReviveMacroDto taken from the reply body.
        ''' </summary>
        Public Function LiveUpdatemseBF1ReviveMacro(ByVal clientUserDto As DORMELIO.MseService.mseUserDto, ByVal clientBF1ReviveMacro As DORMELIO.MseService.mseBF1ReviveMacroDto) As DORMELIO.MseService.mseBF1ReviveMacroDto
            Dim inValue As DORMELIO.MseService.LiveUpdatemseBF1ReviveMacroRequest = New DORMELIO.MseService.LiveUpdatemseBF1ReviveMacroRequest()
            inValue.Body = New DORMELIO.MseService.LiveUpdatemseBF1ReviveMacroRequestBody()
            inValue.Body.clientUserDto = clientUserDto
            ' The body is packed exactly as for UpdatemseBF1ReviveMacro; only the wrapper types
            ' differ.
            inValue.Body.clientBF1ReviveMacro = clientBF1ReviveMacro
            Dim retVal As DORMELIO.MseService.LiveUpdatemseBF1ReviveMacroResponse = CType(Me,DORMELIO.MseService.WebServiceSoap).LiveUpdatemseBF1ReviveMacro(inValue)
            ' The returned DTO comes from the reply, not from the argument passed in.
            Return retVal.Body.LiveUpdatemseBF1ReviveMacroResult
        End Function
        
        ''' <summary>
        ''' This task-based contract member for the Live revive macro operation forwards to the
        ''' channel.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Function LiveUpdatemseBF1ReviveMacroAsync(ByVal request As DORMELIO.MseService.LiveUpdatemseBF1ReviveMacroRequest) As System.Threading.Tasks.Task(Of DORMELIO.MseService.LiveUpdatemseBF1ReviveMacroResponse) Implements DORMELIO.MseService.WebServiceSoap.LiveUpdatemseBF1ReviveMacroAsync
            Return MyBase.Channel.LiveUpdatemseBF1ReviveMacroAsync(request)
        End Function
        
        ''' <summary>
        ''' The task-based Live revive call yields the response wrapper; the macro is in
        ''' Body.LiveUpdatemseBF1ReviveMacroResult.
        ''' </summary>
        Public Function LiveUpdatemseBF1ReviveMacroAsync(ByVal clientUserDto As DORMELIO.MseService.mseUserDto, ByVal clientBF1ReviveMacro As DORMELIO.MseService.mseBF1ReviveMacroDto) As System.Threading.Tasks.Task(Of DORMELIO.MseService.LiveUpdatemseBF1ReviveMacroResponse)
            Dim inValue As DORMELIO.MseService.LiveUpdatemseBF1ReviveMacroRequest = New DORMELIO.MseService.LiveUpdatemseBF1ReviveMacroRequest()
            inValue.Body = New DORMELIO.MseService.LiveUpdatemseBF1ReviveMacroRequestBody()
            inValue.Body.clientUserDto = clientUserDto
            inValue.Body.clientBF1ReviveMacro = clientBF1ReviveMacro
            ' Dispatch goes through the interface, and the Task is returned as is.
            Return CType(Me,DORMELIO.MseService.WebServiceSoap).LiveUpdatemseBF1ReviveMacroAsync(inValue)
        End Function
        
        ''' <summary>
        ''' This contract member saves the auto-spot macro through the plain operation name.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Function UpdatemseBF1AutoSpotMacro(ByVal request As DORMELIO.MseService.UpdatemseBF1AutoSpotMacroRequest) As DORMELIO.MseService.UpdatemseBF1AutoSpotMacroResponse Implements DORMELIO.MseService.WebServiceSoap.UpdatemseBF1AutoSpotMacro
            Return MyBase.Channel.UpdatemseBF1AutoSpotMacro(request)
        End Function
        
        ''' <summary>
        ''' Saves an mseBF1AutoSpotMacroDto, the type that getmseBF1AutoSpotMacro returns, so a
        ''' value read there can be edited and saved here; the server answers with a Boolean.
        ''' </summary>
        Public Function UpdatemseBF1AutoSpotMacro(ByVal clientUserDto As DORMELIO.MseService.mseUserDto, ByVal clientBF1AutoSpotMacro As DORMELIO.MseService.mseBF1AutoSpotMacroDto) As Boolean
            Dim inValue As DORMELIO.MseService.UpdatemseBF1AutoSpotMacroRequest = New DORMELIO.MseService.UpdatemseBF1AutoSpotMacroRequest()
            inValue.Body = New DORMELIO.MseService.UpdatemseBF1AutoSpotMacroRequestBody()
            inValue.Body.clientUserDto = clientUserDto
            ' The auto-spot DTO travels in clientBF1AutoSpotMacro alongside the user DTO.
            inValue.Body.clientBF1AutoSpotMacro = clientBF1AutoSpotMacro
            Dim retVal As DORMELIO.MseService.UpdatemseBF1AutoSpotMacroResponse = CType(Me,DORMELIO.MseService.WebServiceSoap).UpdatemseBF1AutoSpotMacro(inValue)
            ' The Boolean is returned unchanged from the reply body.
            Return retVal.Body.UpdatemseBF1AutoSpotMacroResult
        End Function
        
        ''' <summary>
        ''' This task-based contract member for the auto-spot save forwards the wrapper.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Function UpdatemseBF1AutoSpotMacroAsync(ByVal request As DORMELIO.MseService.UpdatemseBF1AutoSpotMacroRequest) As System.Threading.Tasks.Task(Of DORMELIO.MseService.UpdatemseBF1AutoSpotMacroResponse) Implements DORMELIO.MseService.WebServiceSoap.UpdatemseBF1AutoSpotMacroAsync
            Return MyBase.Channel.UpdatemseBF1AutoSpotMacroAsync(request)
        End Function
        
        ''' <summary>
        ''' The task-based auto-spot save yields UpdatemseBF1AutoSpotMacroResponse; the Boolean is
        ''' in its Body.
        ''' </summary>
        Public Function UpdatemseBF1AutoSpotMacroAsync(ByVal clientUserDto As DORMELIO.MseService.mseUserDto, ByVal clientBF1AutoSpotMacro As DORMELIO.MseService.mseBF1AutoSpotMacroDto) As System.Threading.Tasks.Task(Of DORMELIO.MseService.UpdatemseBF1AutoSpotMacroResponse)
            Dim inValue As DORMELIO.MseService.UpdatemseBF1AutoSpotMacroRequest = New DORMELIO.MseService.UpdatemseBF1AutoSpotMacroRequest()
            inValue.Body = New DORMELIO.MseService.UpdatemseBF1AutoSpotMacroRequestBody()
            inValue.Body.clientUserDto = clientUserDto
            inValue.Body.clientBF1AutoSpotMacro = clientBF1AutoSpotMacro
            ' The Task is returned without waiting.
            Return CType(Me,DORMELIO.MseService.WebServiceSoap).UpdatemseBF1AutoSpotMacroAsync(inValue)
        End Function
        
        ''' <summary>
        ''' This blocking contract member for the Live auto-spot operation is overloaded by argument
        ''' list.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Function LiveUpdatemseBF1AutoSpotMacro(ByVal request As DORMELIO.MseService.LiveUpdatemseBF1AutoSpotMacroRequest) As DORMELIO.MseService.LiveUpdatemseBF1AutoSpotMacroResponse Implements DORMELIO.MseService.WebServiceSoap.LiveUpdatemseBF1AutoSpotMacro
            Return MyBase.Channel.LiveUpdatemseBF1AutoSpotMacro(request)
        End Function
        
        ''' <summary>
        ''' Sends the auto-spot macro and returns an mseBF1AutoSpotMacroDto from the reply, the same
        ''' type the auto-spot read returns.
        ''' </summary>
        Public Function LiveUpdatemseBF1AutoSpotMacro(ByVal clientUserDto As DORMELIO.MseService.mseUserDto, ByVal clientBF1AutoSpotMacro As DORMELIO.MseService.mseBF1AutoSpotMacroDto) As DORMELIO.MseService.mseBF1AutoSpotMacroDto
            Dim inValue As DORMELIO.MseService.LiveUpdatemseBF1AutoSpotMacroRequest = New DORMELIO.MseService.LiveUpdatemseBF1AutoSpotMacroRequest()
            inValue.Body = New DORMELIO.MseService.LiveUpdatemseBF1AutoSpotMacroRequestBody()
            inValue.Body.clientUserDto = clientUserDto
            ' The body fields match the non-Live auto-spot save exactly.
            inValue.Body.clientBF1AutoSpotMacro = clientBF1AutoSpotMacro
            Dim retVal As DORMELIO.MseService.LiveUpdatemseBF1AutoSpotMacroResponse = CType(Me,DORMELIO.MseService.WebServiceSoap).LiveUpdatemseBF1AutoSpotMacro(inValue)
            ' The DTO is a new object deserialized from the reply, separate from
            ' clientBF1AutoSpotMacro.
            Return retVal.Body.LiveUpdatemseBF1AutoSpotMacroResult
        End Function
        
        ''' <summary>
        ''' This task-based contract member for the Live auto-spot operation forwards to the
        ''' channel.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Function LiveUpdatemseBF1AutoSpotMacroAsync(ByVal request As DORMELIO.MseService.LiveUpdatemseBF1AutoSpotMacroRequest) As System.Threading.Tasks.Task(Of DORMELIO.MseService.LiveUpdatemseBF1AutoSpotMacroResponse) Implements DORMELIO.MseService.WebServiceSoap.LiveUpdatemseBF1AutoSpotMacroAsync
            Return MyBase.Channel.LiveUpdatemseBF1AutoSpotMacroAsync(request)
        End Function
        
        ''' <summary>
        ''' The task-based Live auto-spot call yields the response wrapper; the macro is in
        ''' Body.LiveUpdatemseBF1AutoSpotMacroResult.
        ''' </summary>
        Public Function LiveUpdatemseBF1AutoSpotMacroAsync(ByVal clientUserDto As DORMELIO.MseService.mseUserDto, ByVal clientBF1AutoSpotMacro As DORMELIO.MseService.mseBF1AutoSpotMacroDto) As System.Threading.Tasks.Task(Of DORMELIO.MseService.LiveUpdatemseBF1AutoSpotMacroResponse)
            Dim inValue As DORMELIO.MseService.LiveUpdatemseBF1AutoSpotMacroRequest = New DORMELIO.MseService.LiveUpdatemseBF1AutoSpotMacroRequest()
            inValue.Body = New DORMELIO.MseService.LiveUpdatemseBF1AutoSpotMacroRequestBody()
            inValue.Body.clientUserDto = clientUserDto
            inValue.Body.clientBF1AutoSpotMacro = clientBF1AutoSpotMacro
            ' The interface cast selects the request-taking overload, and the Task goes back
            ' unawaited.
            Return CType(Me,DORMELIO.MseService.WebServiceSoap).LiveUpdatemseBF1AutoSpotMacroAsync(inValue)
        End Function
        
        ''' <summary>
        ''' This contract member saves the turn macro through the plain operation name.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Function UpdatemseBF1TurnMacro(ByVal request As DORMELIO.MseService.UpdatemseBF1TurnMacroRequest) As DORMELIO.MseService.UpdatemseBF1TurnMacroResponse Implements DORMELIO.MseService.WebServiceSoap.UpdatemseBF1TurnMacro
            Return MyBase.Channel.UpdatemseBF1TurnMacro(request)
        End Function
        
        ''' <summary>
        ''' Saves an mseBF1TurnMacroDto, the type that getmseBF1TurnMacro returns, and returns the
        ''' server's Boolean answer.
        ''' </summary>
        Public Function UpdatemseBF1TurnMacro(ByVal clientUserDto As DORMELIO.MseService.mseUserDto, ByVal clientBF1TurnMacro As DORMELIO.MseService.mseBF1TurnMacroDto) As Boolean
            Dim inValue As DORMELIO.MseService.UpdatemseBF1TurnMacroRequest = New DORMELIO.MseService.UpdatemseBF1TurnMacroRequest()
            inValue.Body = New DORMELIO.MseService.UpdatemseBF1TurnMacroRequestBody()
            inValue.Body.clientUserDto = clientUserDto
            ' The turn macro is stored in the clientBF1TurnMacro body field next to the user DTO.
            inValue.Body.clientBF1TurnMacro = clientBF1TurnMacro
            Dim retVal As DORMELIO.MseService.UpdatemseBF1TurnMacroResponse = CType(Me,DORMELIO.MseService.WebServiceSoap).UpdatemseBF1TurnMacro(inValue)
            ' The Boolean from the reply is passed through.
            Return retVal.Body.UpdatemseBF1TurnMacroResult
        End Function
        
        ''' <summary>
        ''' This task-based contract member for the turn macro save forwards the wrapper.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Function UpdatemseBF1TurnMacroAsync(ByVal request As DORMELIO.MseService.UpdatemseBF1TurnMacroRequest) As System.Threading.Tasks.Task(Of DORMELIO.MseService.UpdatemseBF1TurnMacroResponse) Implements DORMELIO.MseService.WebServiceSoap.UpdatemseBF1TurnMacroAsync
            Return MyBase.Channel.UpdatemseBF1TurnMacroAsync(request)
        End Function
        
        ''' <summary>
        ''' The task-based turn macro save yields the response wrapper, with the Boolean in
        ''' Body.UpdatemseBF1TurnMacroResult.
        ''' </summary>
        Public Function UpdatemseBF1TurnMacroAsync(ByVal clientUserDto As DORMELIO.MseService.mseUserDto, ByVal clientBF1TurnMacro As DORMELIO.MseService.mseBF1TurnMacroDto) As System.Threading.Tasks.Task(Of DORMELIO.MseService.UpdatemseBF1TurnMacroResponse)
            Dim inValue As DORMELIO.MseService.UpdatemseBF1TurnMacroRequest = New DORMELIO.MseService.UpdatemseBF1TurnMacroRequest()
            inValue.Body = New DORMELIO.MseService.UpdatemseBF1TurnMacroRequestBody()
            inValue.Body.clientUserDto = clientUserDto
            inValue.Body.clientBF1TurnMacro = clientBF1TurnMacro
            ' Dispatch goes through the interface, and the Task is returned at once.
            Return CType(Me,DORMELIO.MseService.WebServiceSoap).UpdatemseBF1TurnMacroAsync(inValue)
        End Function
        
        ''' <summary>
        ''' This blocking contract member for the Live turn macro operation is overloaded with the
        ''' friendly form below.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Function LiveUpdatemseBF1TurnMacro(ByVal request As DORMELIO.MseService.LiveUpdatemseBF1TurnMacroRequest) As DORMELIO.MseService.LiveUpdatemseBF1TurnMacroResponse Implements DORMELIO.MseService.WebServiceSoap.LiveUpdatemseBF1TurnMacro
            Return MyBase.Channel.LiveUpdatemseBF1TurnMacro(request)
        End Function
        
        ''' <summary>
        ''' Sends the turn macro and returns an mseBF1TurnMacroDto from the reply instead of a
        ''' Boolean.
        ''' </summary>
        Public Function LiveUpdatemseBF1TurnMacro(ByVal clientUserDto As DORMELIO.MseService.mseUserDto, ByVal clientBF1TurnMacro As DORMELIO.MseService.mseBF1TurnMacroDto) As DORMELIO.MseService.mseBF1TurnMacroDto
            Dim inValue As DORMELIO.MseService.LiveUpdatemseBF1TurnMacroRequest = New DORMELIO.MseService.LiveUpdatemseBF1TurnMacroRequest()
            inValue.Body = New DORMELIO.MseService.LiveUpdatemseBF1TurnMacroRequestBody()
            inValue.Body.clientUserDto = clientUserDto
            ' The body fields match those of UpdatemseBF1TurnMacro.
            inValue.Body.clientBF1TurnMacro = clientBF1TurnMacro
            Dim retVal As DORMELIO.MseService.LiveUpdatemseBF1TurnMacroResponse = CType(Me,DORMELIO.MseService.WebServiceSoap).LiveUpdatemseBF1TurnMacro(inValue)
            ' The returned turn macro is deserialized from the reply and is separate from the
            ' argument.
            Return retVal.Body.LiveUpdatemseBF1TurnMacroResult
        End Function
        
        ''' <summary>
        ''' This task-based contract member for the Live turn macro operation is hidden as Advanced
        ''' and returns the channel's Task for the request wrapper.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Function LiveUpdatemseBF1TurnMacroAsync(ByVal request As DORMELIO.MseService.LiveUpdatemseBF1TurnMacroRequest) As System.Threading.Tasks.Task(Of DORMELIO.MseService.LiveUpdatemseBF1TurnMacroResponse) Implements DORMELIO.MseService.WebServiceSoap.LiveUpdatemseBF1TurnMacroAsync
            ' The Task comes straight from the channel, so a caller awaiting it gets
            ' LiveUpdatemseBF1TurnMacroResponse and reads the macro from its Body.
            Return MyBase.Channel.LiveUpdatemseBF1TurnMacroAsync(request)
        End Function
        
    End Class
    
End Namespace
