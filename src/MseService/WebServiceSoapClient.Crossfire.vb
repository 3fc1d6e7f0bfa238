Option Strict On
Option Explicit On


Namespace MseService
    
    Partial Public Class WebServiceSoapClient
        Inherits System.ServiceModel.ClientBase(Of DORMELIO.MseService.WebServiceSoap)
        Implements DORMELIO.MseService.WebServiceSoap
        
        ''' <summary>
        ''' Provides typed calls to a SOAP web service for reading and saving Crossfire key
        ''' bindings, per-class weapon lists, macros, profiles and user options, plus one CombatArms
        ''' macro read. Each operation has two layers. The first is a method that takes a whole
        ''' request message and implements the WebServiceSoap contract by passing that message
        ''' straight to the ClientBase channel. The second is a public overload that takes plain
        ''' arguments, builds the message and its Body, and routes it back through the contract.
        ''' Blocking overloads pull the single result out of the response Body, while Task-returning
        ''' overloads hand back the whole response message for the caller to unwrap. Every call
        ''' shares the one channel owned by the ClientBase instance, so once that channel faults,
        ''' none of these methods can succeed until a new client is created.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Function MseService_WebServiceSoap_getmseCrossfireTurnMacroAsync(ByVal request As DORMELIO.MseService.getmseCrossfireTurnMacroRequest) As System.Threading.Tasks.Task(Of DORMELIO.MseService.getmseCrossfireTurnMacroResponse) Implements DORMELIO.MseService.WebServiceSoap.getmseCrossfireTurnMacroAsync
            ' The channel's Task is returned as is, with no continuation attached, so its result
            ' is the raw response message and channel faults surface to whoever awaits it.
            Return MyBase.Channel.getmseCrossfireTurnMacroAsync(request)
        End Function
        
        ''' <summary>
        ''' Reads the turn macro without blocking: the user DTO is wrapped in a fresh request, and
        ''' the caller reads Body.getmseCrossfireTurnMacroResult from the awaited response.
        ''' </summary>
        Public Function getmseCrossfireTurnMacroAsync(ByVal clientUserDto As DORMELIO.MseService.mseUserDto) As System.Threading.Tasks.Task(Of DORMELIO.MseService.getmseCrossfireTurnMacroResponse)
            Dim inValue As DORMELIO.MseService.getmseCrossfireTurnMacroRequest = New DORMELIO.MseService.getmseCrossfireTurnMacroRequest
            ' The Body is created before its field is written, because assigning clientUserDto
            ' through inValue.Body would raise NullReferenceException if Body were still Nothing.
            inValue.Body = New DORMELIO.MseService.getmseCrossfireTurnMacroRequestBody
            inValue.Body.clientUserDto = clientUserDto
            ' Casting Me to the contract interface makes VB dispatch to whichever member
            ' implements getmseCrossfireTurnMacroAsync, here the prefixed method above, so the
            ' overload does not need to know that method's public name.
            Return CType(Me,DORMELIO.MseService.WebServiceSoap).getmseCrossfireTurnMacroAsync(inValue)
        End Function
        
        ''' <summary>
        ''' Implements the blocking key-binding read under a prefixed name, and
        ''' EditorBrowsableState.Advanced hides it from the default IntelliSense list. The request
        ''' message goes to the channel unchanged, and the call blocks until the reply arrives or
        ''' the binding's timeout expires.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Function MseService_WebServiceSoap_getmseCrossfireKeyBinding(ByVal request As DORMELIO.MseService.getmseCrossfireKeyBindingRequest) As DORMELIO.MseService.getmseCrossfireKeyBindingResponse Implements DORMELIO.MseService.WebServiceSoap.getmseCrossfireKeyBinding
            Return MyBase.Channel.getmseCrossfireKeyBinding(request)
        End Function
        
        ''' <summary>
        ''' Blocking key-binding read that spares the caller the message types: clientUserDto goes
        ''' in, and the mseCrossfireKeyBindingDto taken from the response Body comes out.
        ''' </summary>
        Public Function getmseCrossfireKeyBinding(ByVal clientUserDto As DORMELIO.MseService.mseUserDto) As DORMELIO.MseService.mseCrossfireKeyBindingDto
            Dim inValue As DORMELIO.MseService.getmseCrossfireKeyBindingRequest = New DORMELIO.MseService.getmseCrossfireKeyBindingRequest
            inValue.Body = New DORMELIO.MseService.getmseCrossfireKeyBindingRequestBody
            inValue.Body.clientUserDto = clientUserDto
            ' This call holds the calling thread for the full round trip, so calling it on a
            ' Windows Forms UI thread stalls the form until the reply or the timeout.
            Dim retVal As DORMELIO.MseService.getmseCrossfireKeyBindingResponse = CType(Me,DORMELIO.MseService.WebServiceSoap).getmseCrossfireKeyBinding(inValue)
            ' If retVal or its Body is Nothing, this line raises NullReferenceException. Otherwise
            ' the result field is returned as it stands, including Nothing.
            Return retVal.Body.getmseCrossfireKeyBindingResult
        End Function
        
        ''' <summary>
        ''' Task-based twin of the prefixed blocking key-binding member. It forwards the same
        ''' request type to the channel's async operation instead.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Function MseService_WebServiceSoap_getmseCrossfireKeyBindingAsync(ByVal request As DORMELIO.MseService.getmseCrossfireKeyBindingRequest) As System.Threading.Tasks.Task(Of DORMELIO.MseService.getmseCrossfireKeyBindingResponse) Implements DORMELIO.MseService.WebServiceSoap.getmseCrossfireKeyBindingAsync
            Return MyBase.Channel.getmseCrossfireKeyBindingAsync(request)
        End Function
        
        ''' <summary>
        ''' Non-blocking key-binding read. Unlike the blocking overload, the Task yields the whole
        ''' getmseCrossfireKeyBindingResponse, so the DTO is at
        ''' Body.getmseCrossfireKeyBindingResult.
        ''' </summary>
        Public Function getmseCrossfireKeyBindingAsync(ByVal clientUserDto As DORMELIO.MseService.mseUserDto) As System.Threading.Tasks.Task(Of DORMELIO.MseService.getmseCrossfireKeyBindingResponse)
            Dim inValue As DORMELIO.MseService.getmseCrossfireKeyBindingRequest = New DORMELIO.MseService.getmseCrossfireKeyBindingRequest
            inValue.Body = New DORMELIO.MseService.getmseCrossfireKeyBindingRequestBody
            inValue.Body.clientUserDto = clientUserDto
            ' Routed through the interface cast, as the other overloads are, so a change to the
            ' channel call in the contract member also applies to this path.
            Return CType(Me,DORMELIO.MseService.WebServiceSoap).getmseCrossfireKeyBindingAsync(inValue)
        End Function
        
        ''' <summary>
        ''' This contract member keeps the plain operation name, so the request-taking and
        ''' argument-taking versions below are overloads of one name, told apart by their parameter
        ''' lists.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Function getmseCrossfireWeaponxClass(ByVal request As DORMELIO.MseService.getmseCrossfireWeaponxClassRequest) As DORMELIO.MseService.getmseCrossfireWeaponxClassResponse Implements DORMELIO.MseService.WebServiceSoap.getmseCrossfireWeaponxClass
            Return MyBase.Channel.getmseCrossfireWeaponxClass(request)
        End Function
        
        ''' <summary>
        ''' Fetches the weapon list for one class. For example, calling with (user, 3, True) sets
        ''' Body._idClass = 3 and Body._isprimary = True, sends them, and returns the
        ''' ArrayOfMseCrossfireWeaponDto found in the response Body.
        ''' </summary>
        Public Function getmseCrossfireWeaponxClass(ByVal clientUserDto As DORMELIO.MseService.mseUserDto, ByVal _idClass As Integer, ByVal _isprimary As Boolean) As DORMELIO.MseService.ArrayOfMseCrossfireWeaponDto
            Dim inValue As DORMELIO.MseService.getmseCrossfireWeaponxClassRequest = New DORMELIO.MseService.getmseCrossfireWeaponxClassRequest
            inValue.Body = New DORMELIO.MseService.getmseCrossfireWeaponxClassRequestBody
            inValue.Body.clientUserDto = clientUserDto
            ' _idClass is copied without a range check, so zero, negative or unknown class ids
            ' reach the service exactly as passed.
            inValue.Body._idClass = _idClass
            ' The Boolean flag selects which weapon list of the class is requested. It travels as
            ' its own body field beside the class id.
            inValue.Body._isprimary = _isprimary
            Dim retVal As DORMELIO.MseService.getmseCrossfireWeaponxClassResponse = CType(Me,DORMELIO.MseService.WebServiceSoap).getmseCrossfireWeaponxClass(inValue)
            ' The array is returned as the service sent it. No null or empty check is made here,
            ' so callers must handle an empty or missing list themselves.
            Return retVal.Body.getmseCrossfireWeaponxClassResult
        End Function
        
        ''' <summary>
        ''' Async contract member for the weapon-list read. It forwards the complete request,
        ''' including class id and flag, to the channel's Task-based operation.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Function getmseCrossfireWeaponxClassAsync(ByVal request As DORMELIO.MseService.getmseCrossfireWeaponxClassRequest) As System.Threading.Tasks.Task(Of DORMELIO.MseService.getmseCrossfireWeaponxClassResponse) Implements DORMELIO.MseService.WebServiceSoap.getmseCrossfireWeaponxClassAsync
            Return MyBase.Channel.getmseCrossfireWeaponxClassAsync(request)
        End Function
        
        ''' <summary>
        ''' Non-blocking weapon-list read. It builds the same three body fields as the blocking
        ''' overload, and the array is read later from Body.getmseCrossfireWeaponxClassResult.
        ''' </summary>
        Public Function getmseCrossfireWeaponxClassAsync(ByVal clientUserDto As DORMELIO.MseService.mseUserDto, ByVal _idClass As Integer, ByVal _isprimary As Boolean) As System.Threading.Tasks.Task(Of DORMELIO.MseService.getmseCrossfireWeaponxClassResponse)
            Dim inValue As DORMELIO.MseService.getmseCrossfireWeaponxClassRequest = New DORMELIO.MseService.getmseCrossfireWeaponxClassRequest
            inValue.Body = New DORMELIO.MseService.getmseCrossfireWeaponxClassRequestBody
            inValue.Body.clientUserDto = clientUserDto
            inValue.Body._idClass = _idClass
            inValue.Body._isprimary = _isprimary
            Return CType(Me,DORMELIO.MseService.WebServiceSoap).getmseCrossfireWeaponxClassAsync(inValue)
        End Function
        
        ''' <summary>
        ''' Contract member that sends a key-binding save request through the channel and returns
        ''' its response message unchanged.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Function UpdatemseCrossfireKeyBinding(ByVal request As DORMELIO.MseService.UpdatemseCrossfireKeyBindingRequest) As DORMELIO.MseService.UpdatemseCrossfireKeyBindingResponse Implements DORMELIO.MseService.WebServiceSoap.UpdatemseCrossfireKeyBinding
            Return MyBase.Channel.UpdatemseCrossfireKeyBinding(request)
        End Function
        
        ''' <summary>
        ''' Saves key bindings and returns the Boolean that the service put in
        ''' UpdatemseCrossfireKeyBindingResult. Transport or fault errors are thrown rather than
        ''' turned into False.
        ''' </summary>
        Public Function UpdatemseCrossfireKeyBinding(ByVal clientUserDto As DORMELIO.MseService.mseUserDto, ByVal clientKeyBinding As DORMELIO.MseService.mseCrossfireKeyBindingDto) As Boolean
            Dim inValue As DORMELIO.MseService.UpdatemseCrossfireKeyBindingRequest = New DORMELIO.MseService.UpdatemseCrossfireKeyBindingRequest
            inValue.Body = New DORMELIO.MseService.UpdatemseCrossfireKeyBindingRequestBody
            inValue.Body.clientUserDto = clientUserDto
            ' The user DTO and the binding DTO share one body, so the service receives both the
            ' identity and the new bindings in a single message.
            inValue.Body.clientKeyBinding = clientKeyBinding
            Dim retVal As DORMELIO.MseService.UpdatemseCrossfireKeyBindingResponse = CType(Me,DORMELIO.MseService.WebServiceSoap).UpdatemseCrossfireKeyBinding(inValue)
            ' A response body missing here raises NullReferenceException instead of returning
            ' False.
            Return retVal.Body.UpdatemseCrossfireKeyBindingResult
        End Function
        
        ''' <summary>
        ''' Async contract member for the key-binding save. The channel's Task is handed back
        ''' untouched.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Function UpdatemseCrossfireKeyBindingAsync(ByVal request As DORMELIO.MseService.UpdatemseCrossfireKeyBindingRequest) As System.Threading.Tasks.Task(Of DORMELIO.MseService.UpdatemseCrossfireKeyBindingResponse) Implements DORMELIO.MseService.WebServiceSoap.UpdatemseCrossfireKeyBindingAsync
            Return MyBase.Channel.UpdatemseCrossfireKeyBindingAsync(request)
        End Function
        
        ''' <summary>
        ''' Non-blocking save. Awaiting the Task gives the response message, whose
        ''' Body.UpdatemseCrossfireKeyBindingResult holds the success flag.
        ''' </summary>
        Public Function UpdatemseCrossfireKeyBindingAsync(ByVal clientUserDto As DORMELIO.MseService.mseUserDto, ByVal clientKeyBinding As DORMELIO.MseService.mseCrossfireKeyBindingDto) As System.Threading.Tasks.Task(Of DORMELIO.MseService.UpdatemseCrossfireKeyBindingResponse)
            Dim inValue As DORMELIO.MseService.UpdatemseCrossfireKeyBindingRequest = New DORMELIO.MseService.UpdatemseCrossfireKeyBindingRequest
            inValue.Body = New DORMELIO.MseService.UpdatemseCrossfireKeyBindingRequestBody
            inValue.Body.clientUserDto = clientUserDto
            inValue.Body.clientKeyBinding = clientKeyBinding
            Return CType(Me,DORMELIO.MseService.WebServiceSoap).UpdatemseCrossfireKeyBindingAsync(inValue)
        End Function
        
        ''' <summary>
        ''' Contract member for saving a general Crossfire macro. It forwards the request to the
        ''' channel.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Function UpdatemseCrossfireMacro(ByVal request As DORMELIO.MseService.UpdatemseCrossfireMacroRequest) As DORMELIO.MseService.UpdatemseCrossfireMacroResponse Implements DORMELIO.MseService.WebServiceSoap.UpdatemseCrossfireMacro
            Return MyBase.Channel.UpdatemseCrossfireMacro(request)
        End Function
        
        ''' <summary>
        ''' Saves a macro and reports the service's Boolean result. The macro DTO and user DTO are
        ''' placed in a fresh request body each call, so nothing is kept between calls.
        ''' </summary>
        Public Function UpdatemseCrossfireMacro(ByVal clientUserDto As DORMELIO.MseService.mseUserDto, ByVal clientCrossfireMacro As DORMELIO.MseService.mseCrossfireMacroDto) As Boolean
            Dim inValue As DORMELIO.MseService.UpdatemseCrossfireMacroRequest = New DORMELIO.MseService.UpdatemseCrossfireMacroRequest
            inValue.Body = New DORMELIO.MseService.UpdatemseCrossfireMacroRequestBody
            inValue.Body.clientUserDto = clientUserDto
            inValue.Body.clientCrossfireMacro = clientCrossfireMacro
            Dim retVal As DORMELIO.MseService.UpdatemseCrossfireMacroResponse = CType(Me,DORMELIO.MseService.WebServiceSoap).UpdatemseCrossfireMacro(inValue)
            ' The flag comes straight from the response Body, with no further checks.
            Return retVal.Body.UpdatemseCrossfireMacroResult
        End Function
        
        ''' <summary>
        ''' Async contract member for the macro save.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Function UpdatemseCrossfireMacroAsync(ByVal request As DORMELIO.MseService.UpdatemseCrossfireMacroRequest) As System.Threading.Tasks.Task(Of DORMELIO.MseService.UpdatemseCrossfireMacroResponse) Implements DORMELIO.MseService.WebServiceSoap.UpdatemseCrossfireMacroAsync
            Return MyBase.Channel.UpdatemseCrossfireMacroAsync(request)
        End Function
        
        ''' <summary>
        ''' Non-blocking macro save. The caller unwraps Body.UpdatemseCrossfireMacroResult after
        ''' awaiting.
        ''' </summary>
        Public Function UpdatemseCrossfireMacroAsync(ByVal clientUserDto As DORMELIO.MseService.mseUserDto, ByVal clientCrossfireMacro As DORMELIO.MseService.mseCrossfireMacroDto) As System.Threading.Tasks.Task(Of DORMELIO.MseService.UpdatemseCrossfireMacroResponse)
            Dim inValue As DORMELIO.MseService.UpdatemseCrossfireMacroRequest = New DORMELIO.MseService.UpdatemseCrossfireMacroRequest
            inValue.Body = New DORMELIO.MseService.UpdatemseCrossfireMacroRequestBody
            inValue.Body.clientUserDto = clientUserDto
            inValue.Body.clientCrossfireMacro = clientCrossfireMacro
            Return CType(Me,DORMELIO.MseService.WebServiceSoap).UpdatemseCrossfireMacroAsync(inValue)
        End Function
        
        ''' <summary>
        ''' Contract member for the live macro update. Its response carries a macro DTO rather than
        ''' a flag.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Function LiveUpdatemseCrossfireMacro(ByVal request As DORMELIO.MseService.LiveUpdatemseCrossfireMacroRequest) As DORMELIO.MseService.LiveUpdatemseCrossfireMacroResponse Implements DORMELIO.MseService.WebServiceSoap.LiveUpdatemseCrossfireMacro
            Return MyBase.Channel.LiveUpdatemseCrossfireMacro(request)
        End Function
        
        ''' <summary>
        ''' Sends a macro and returns an mseCrossfireMacroDto read from the response instead of a
        ''' success flag. This method writes nothing back into clientCrossfireMacro, so the returned
        ''' object is the only place the reply's data appears.
        ''' </summary>
        Public Function LiveUpdatemseCrossfireMacro(ByVal clientUserDto As DORMELIO.MseService.mseUserDto, ByVal clientCrossfireMacro As DORMELIO.MseService.mseCrossfireMacroDto) As DORMELIO.MseService.mseCrossfireMacroDto
            Dim inValue As DORMELIO.MseService.LiveUpdatemseCrossfireMacroRequest = New DORMELIO.MseService.LiveUpdatemseCrossfireMacroRequest
            inValue.Body = New DORMELIO.MseService.LiveUpdatemseCrossfireMacroRequestBody
            inValue.Body.clientUserDto = clientUserDto
            inValue.Body.clientCrossfireMacro = clientCrossfireMacro
            Dim retVal As DORMELIO.MseService.LiveUpdatemseCrossfireMacroResponse = CType(Me,DORMELIO.MseService.WebServiceSoap).LiveUpdatemseCrossfireMacro(inValue)
            ' A reply with no Body raises NullReferenceException here, and a Body with no result
            ' yields Nothing to the caller.
            Return retVal.Body.LiveUpdatemseCrossfireMacroResult
        End Function
        
        ''' <summary>
        ''' Async contract member for the live macro update, forwarded to the channel.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Function LiveUpdatemseCrossfireMacroAsync(ByVal request As DORMELIO.MseService.LiveUpdatemseCrossfireMacroRequest) As System.Threading.Tasks.Task(Of DORMELIO.MseService.LiveUpdatemseCrossfireMacroResponse) Implements DORMELIO.MseService.WebServiceSoap.LiveUpdatemseCrossfireMacroAsync
            Return MyBase.Channel.LiveUpdatemseCrossfireMacroAsync(request)
        End Function
        
        ''' <summary>
        ''' Non-blocking live macro update. The returned DTO sits at
        ''' Body.LiveUpdatemseCrossfireMacroResult of the awaited response.
        ''' </summary>
        Public Function LiveUpdatemseCrossfireMacroAsync(ByVal clientUserDto As DORMELIO.MseService.mseUserDto, ByVal clientCrossfireMacro As DORMELIO.MseService.mseCrossfireMacroDto) As System.Threading.Tasks.Task(Of DORMELIO.MseService.LiveUpdatemseCrossfireMacroResponse)
            Dim inValue As DORMELIO.MseService.LiveUpdatemseCrossfireMacroRequest = New DORMELIO.MseService.LiveUpdatemseCrossfireMacroRequest
            inValue.Body = New DORMELIO.MseService.LiveUpdatemseCrossfireMacroRequestBody
            inValue.Body.clientUserDto = clientUserDto
            inValue.Body.clientCrossfireMacro = clientCrossfireMacro
            Return CType(Me,DORMELIO.MseService.WebServiceSoap).LiveUpdatemseCrossfireMacroAsync(inValue)
        End Function
        
        ''' <summary>
        ''' Contract member for the profile save.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Function UpdatemseCrossfireProfile(ByVal request As DORMELIO.MseService.UpdatemseCrossfireProfileRequest) As DORMELIO.MseService.UpdatemseCrossfireProfileResponse Implements DORMELIO.MseService.WebServiceSoap.UpdatemseCrossfireProfile
            Return MyBase.Channel.UpdatemseCrossfireProfile(request)
        End Function
        
        ''' <summary>
        ''' Saves a profile and returns the Boolean from UpdatemseCrossfireProfileResult. It follows
        ''' the same wrap, send and unwrap sequence as the other Update calls.
        ''' </summary>
        Public Function UpdatemseCrossfireProfile(ByVal clientUserDto As DORMELIO.MseService.mseUserDto, ByVal clientCrossfireProfile As DORMELIO.MseService.mseCrossfireProfileDto) As Boolean
            Dim inValue As DORMELIO.MseService.UpdatemseCrossfireProfileRequest = New DORMELIO.MseService.UpdatemseCrossfireProfileRequest
            inValue.Body = New DORMELIO.MseService.UpdatemseCrossfireProfileRequestBody
            inValue.Body.clientUserDto = clientUserDto
            inValue.Body.clientCrossfireProfile = clientCrossfireProfile
            Dim retVal As DORMELIO.MseService.UpdatemseCrossfireProfileResponse = CType(Me,DORMELIO.MseService.WebServiceSoap).UpdatemseCrossfireProfile(inValue)
            ' Reading the flag needs both retVal and its Body to be present.
            Return retVal.Body.UpdatemseCrossfireProfileResult
        End Function
        
        ''' <summary>
        ''' Async contract member for the profile save.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Function UpdatemseCrossfireProfileAsync(ByVal request As DORMELIO.MseService.UpdatemseCrossfireProfileRequest) As System.Threading.Tasks.Task(Of DORMELIO.MseService.UpdatemseCrossfireProfileResponse) Implements DORMELIO.MseService.WebServiceSoap.UpdatemseCrossfireProfileAsync
            Return MyBase.Channel.UpdatemseCrossfireProfileAsync(request)
        End Function
        
        ''' <summary>
        ''' Non-blocking profile save. Callers read Body.UpdatemseCrossfireProfileResult once the
        ''' Task completes.
        ''' </summary>
        Public Function UpdatemseCrossfireProfileAsync(ByVal clientUserDto As DORMELIO.MseService.mseUserDto, ByVal clientCrossfireProfile As DORMELIO.MseService.mseCrossfireProfileDto) As System.Threading.Tasks.Task(Of DORMELIO.MseService.UpdatemseCrossfireProfileResponse)
            Dim inValue As DORMELIO.MseService.UpdatemseCrossfireProfileRequest = New DORMELIO.MseService.UpdatemseCrossfireProfileRequest
            inValue.Body = New DORMELIO.MseService.UpdatemseCrossfireProfileRequestBody
            inValue.Body.clientUserDto = clientUserDto
            inValue.Body.clientCrossfireProfile = clientCrossfireProfile
            Return CType(Me,DORMELIO.MseService.WebServiceSoap).UpdatemseCrossfireProfileAsync(inValue)
        End Function
        
        ''' <summary>
        ''' Contract member for the user-option save.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Function UpdatemseCrossfireUserOption(ByVal request As DORMELIO.MseService.UpdatemseCrossfireUserOptionRequest) As DORMELIO.MseService.UpdatemseCrossfireUserOptionResponse Implements DORMELIO.MseService.WebServiceSoap.UpdatemseCrossfireUserOption
            Return MyBase.Channel.UpdatemseCrossfireUserOption(request)
        End Function
        
        ''' <summary>
        ''' Saves Crossfire user options and returns the service's Boolean. Options and user
        ''' identity travel together in one request body.
        ''' </summary>
        Public Function UpdatemseCrossfireUserOption(ByVal clientUserDto As DORMELIO.MseService.mseUserDto, ByVal clientCrossfireUserOption As DORMELIO.MseService.mseCrossfireUserOptionDto) As Boolean
            Dim inValue As DORMELIO.MseService.UpdatemseCrossfireUserOptionRequest = New DORMELIO.MseService.UpdatemseCrossfireUserOptionRequest
            inValue.Body = New DORMELIO.MseService.UpdatemseCrossfireUserOptionRequestBody
            inValue.Body.clientUserDto = clientUserDto
            inValue.Body.clientCrossfireUserOption = clientCrossfireUserOption
            Dim retVal As DORMELIO.MseService.UpdatemseCrossfireUserOptionResponse = CType(Me,DORMELIO.MseService.WebServiceSoap).UpdatemseCrossfireUserOption(inValue)
            Return retVal.Body.UpdatemseCrossfireUserOptionResult
        End Function
        
        ''' <summary>
        ''' Async contract member for the user-option save.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Function UpdatemseCrossfireUserOptionAsync(ByVal request As DORMELIO.MseService.UpdatemseCrossfireUserOptionRequest) As System.Threading.Tasks.Task(Of DORMELIO.MseService.UpdatemseCrossfireUserOptionResponse) Implements DORMELIO.MseService.WebServiceSoap.UpdatemseCrossfireUserOptionAsync
            Return MyBase.Channel.UpdatemseCrossfireUserOptionAsync(request)
        End Function
        
        ''' <summary>
        ''' Non-blocking user-option save. It returns the full response message, not the Boolean.
        ''' </summary>
        Public Function UpdatemseCrossfireUserOptionAsync(ByVal clientUserDto As DORMELIO.MseService.mseUserDto, ByVal clientCrossfireUserOption As DORMELIO.MseService.mseCrossfireUserOptionDto) As System.Threading.Tasks.Task(Of DORMELIO.MseService.UpdatemseCrossfireUserOptionResponse)
            Dim inValue As DORMELIO.MseService.UpdatemseCrossfireUserOptionRequest = New DORMELIO.MseService.UpdatemseCrossfireUserOptionRequest
            inValue.Body = New DORMELIO.MseService.UpdatemseCrossfireUserOptionRequestBody
            inValue.Body.clientUserDto = clientUserDto
            inValue.Body.clientCrossfireUserOption = clientCrossfireUserOption
            Return CType(Me,DORMELIO.MseService.WebServiceSoap).UpdatemseCrossfireUserOptionAsync(inValue)
        End Function
        
        ''' <summary>
        ''' Contract member for the live user-option update, whose reply carries an options DTO.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Function LiveUpdatemseCrossfireUserOption(ByVal request As DORMELIO.MseService.LiveUpdatemseCrossfireUserOptionRequest) As DORMELIO.MseService.LiveUpdatemseCrossfireUserOptionResponse Implements DORMELIO.MseService.WebServiceSoap.LiveUpdatemseCrossfireUserOption
            Return MyBase.Channel.LiveUpdatemseCrossfireUserOption(request)
        End Function
        
        ''' <summary>
        ''' Sends user options and returns the mseCrossfireUserOptionDto that the response holds.
        ''' The argument object is left untouched, so callers use the returned value to see the
        ''' reply.
        ''' </summary>
        Public Function LiveUpdatemseCrossfireUserOption(ByVal clientUserDto As DORMELIO.MseService.mseUserDto, ByVal clientCrossfireUserOption As DORMELIO.MseService.mseCrossfireUserOptionDto) As DORMELIO.MseService.mseCrossfireUserOptionDto
            Dim inValue As DORMELIO.MseService.LiveUpdatemseCrossfireUserOptionRequest = New DORMELIO.MseService.LiveUpdatemseCrossfireUserOptionRequest
            inValue.Body = New DORMELIO.MseService.LiveUpdatemseCrossfireUserOptionRequestBody
            inValue.Body.clientUserDto = clientUserDto
            inValue.Body.clientCrossfireUserOption = clientCrossfireUserOption
            Dim retVal As DORMELIO.MseService.LiveUpdatemseCrossfireUserOptionResponse = CType(Me,DORMELIO.MseService.WebServiceSoap).LiveUpdatemseCrossfireUserOption(inValue)
            ' The result is taken from LiveUpdatemseCrossfireUserOptionResult without a null check
            ' on the body.
            Return retVal.Body.LiveUpdatemseCrossfireUserOptionResult
        End Function
        
        ''' <summary>
        ''' Async contract member for the live user-option update.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Function LiveUpdatemseCrossfireUserOptionAsync(ByVal request As DORMELIO.MseService.LiveUpdatemseCrossfireUserOptionRequest) As System.Threading.Tasks.Task(Of DORMELIO.MseService.LiveUpdatemseCrossfireUserOptionResponse) Implements DORMELIO.MseService.WebServiceSoap.LiveUpdatemseCrossfireUserOptionAsync
            Return MyBase.Channel.LiveUpdatemseCrossfireUserOptionAsync(request)
        End Function
        
        ''' <summary>
        ''' Non-blocking live user-option update. The options DTO is at
        ''' Body.LiveUpdatemseCrossfireUserOptionResult after awaiting.
        ''' </summary>
        Public Function LiveUpdatemseCrossfireUserOptionAsync(ByVal clientUserDto As DORMELIO.MseService.mseUserDto, ByVal clientCrossfireUserOption As DORMELIO.MseService.mseCrossfireUserOptionDto) As System.Threading.Tasks.Task(Of DORMELIO.MseService.LiveUpdatemseCrossfireUserOptionResponse)
            Dim inValue As DORMELIO.MseService.LiveUpdatemseCrossfireUserOptionRequest = New DORMELIO.MseService.LiveUpdatemseCrossfireUserOptionRequest
            inValue.Body = New DORMELIO.MseService.LiveUpdatemseCrossfireUserOptionRequestBody
            inValue.Body.clientUserDto = clientUserDto
            inValue.Body.clientCrossfireUserOption = clientCrossfireUserOption
            Return CType(Me,DORMELIO.MseService.WebServiceSoap).LiveUpdatemseCrossfireUserOptionAsync(inValue)
        End Function
        
        ''' <summary>
        ''' Contract member for the revive-macro save.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Function UpdatemseCrossfireReviveMacro(ByVal request As DORMELIO.MseService.UpdatemseCrossfireReviveMacroRequest) As DORMELIO.MseService.UpdatemseCrossfireReviveMacroResponse Implements DORMELIO.MseService.WebServiceSoap.UpdatemseCrossfireReviveMacro
            Return MyBase.Channel.UpdatemseCrossfireReviveMacro(request)
        End Function
        
        ''' <summary>
        ''' Saves the revive macro and returns the Boolean from UpdatemseCrossfireReviveMacroResult.
        ''' </summary>
        Public Function UpdatemseCrossfireReviveMacro(ByVal clientUserDto As DORMELIO.MseService.mseUserDto, ByVal clientCrossfireReviveMacro As DORMELIO.MseService.mseCrossfireReviveMacroDto) As Boolean
            Dim inValue As DORMELIO.MseService.UpdatemseCrossfireReviveMacroRequest = New DORMELIO.MseService.UpdatemseCrossfireReviveMacroRequest
            inValue.Body = New DORMELIO.MseService.UpdatemseCrossfireReviveMacroRequestBody
            inValue.Body.clientUserDto = clientUserDto
            inValue.Body.clientCrossfireReviveMacro = clientCrossfireReviveMacro
            Dim retVal As DORMELIO.MseService.UpdatemseCrossfireReviveMacroResponse = CType(Me,DORMELIO.MseService.WebServiceSoap).UpdatemseCrossfireReviveMacro(inValue)
            Return retVal.Body.UpdatemseCrossfireReviveMacroResult
        End Function
        
        ''' <summary>
        ''' Async contract member for the revive-macro save.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Function UpdatemseCrossfireReviveMacroAsync(ByVal request As DORMELIO.MseService.UpdatemseCrossfireReviveMacroRequest) As System.Threading.Tasks.Task(Of DORMELIO.MseService.UpdatemseCrossfireReviveMacroResponse) Implements DORMELIO.MseService.WebServiceSoap.UpdatemseCrossfireReviveMacroAsync
            Return MyBase.Channel.UpdatemseCrossfireReviveMacroAsync(request)
        End Function
        
        ''' <summary>
        ''' Non-blocking revive-macro save that yields the response message.
        ''' </summary>
        Public Function UpdatemseCrossfireReviveMacroAsync(ByVal clientUserDto As DORMELIO.MseService.mseUserDto, ByVal clientCrossfireReviveMacro As DORMELIO.MseService.mseCrossfireReviveMacroDto) As System.Threading.Tasks.Task(Of DORMELIO.MseService.UpdatemseCrossfireReviveMacroResponse)
            Dim inValue As DORMELIO.MseService.UpdatemseCrossfireReviveMacroRequest = New DORMELIO.MseService.UpdatemseCrossfireReviveMacroRequest
            inValue.Body = New DORMELIO.MseService.UpdatemseCrossfireReviveMacroRequestBody
            inValue.Body.clientUserDto = clientUserDto
            inValue.Body.clientCrossfireReviveMacro = clientCrossfireReviveMacro
            Return CType(Me,DORMELIO.MseService.WebServiceSoap).UpdatemseCrossfireReviveMacroAsync(inValue)
        End Function
        
        ''' <summary>
        ''' Contract member for the live revive-macro update.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Function LiveUpdatemseCrossfireReviveMacro(ByVal request As DORMELIO.MseService.LiveUpdatemseCrossfireReviveMacroRequest) As DORMELIO.MseService.LiveUpdatemseCrossfireReviveMacroResponse Implements DORMELIO.MseService.WebServiceSoap.LiveUpdatemseCrossfireReviveMacro
            Return MyBase.Channel.LiveUpdatemseCrossfireReviveMacro(request)
        End Function
        
        ''' <summary>
        ''' Sends a revive macro and returns the mseCrossfireReviveMacroDto in the reply, not a
        ''' flag.
        ''' </summary>
        Public Function LiveUpdatemseCrossfireReviveMacro(ByVal clientUserDto As DORMELIO.MseService.mseUserDto, ByVal clientCrossfireReviveMacro As DORMELIO.MseService.mseCrossfireReviveMacroDto) As DORMELIO.MseService.mseCrossfireReviveMacroDto
            Dim inValue As DORMELIO.MseService.LiveUpdatemseCrossfireReviveMacroRequest = New DORMELIO.MseService.LiveUpdatemseCrossfireReviveMacroRequest
            inValue.Body = New DORMELIO.MseService.LiveUpdatemseCrossfireReviveMacroRequestBody
            inValue.Body.clientUserDto = clientUserDto
            inValue.Body.clientCrossfireReviveMacro = clientCrossfireReviveMacro
            Dim retVal As DORMELIO.MseService.LiveUpdatemseCrossfireReviveMacroResponse = CType(Me,DORMELIO.MseService.WebServiceSoap).LiveUpdatemseCrossfireReviveMacro(inValue)
            Return retVal.Body.LiveUpdatemseCrossfireReviveMacroResult
        End Function
        
        ''' <summary>
        ''' Async contract member for the live revive-macro update.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Function LiveUpdatemseCrossfireReviveMacroAsync(ByVal request As DORMELIO.MseService.LiveUpdatemseCrossfireReviveMacroRequest) As System.Threading.Tasks.Task(Of DORMELIO.MseService.LiveUpdatemseCrossfireReviveMacroResponse) Implements DORMELIO.MseService.WebServiceSoap.LiveUpdatemseCrossfireReviveMacroAsync
            Return MyBase.Channel.LiveUpdatemseCrossfireReviveMacroAsync(request)
        End Function
        
        ''' <summary>
        ''' Non-blocking live revive-macro update. The DTO is unwrapped by the caller.
        ''' </summary>
        Public Function LiveUpdatemseCrossfireReviveMacroAsync(ByVal clientUserDto As DORMELIO.MseService.mseUserDto, ByVal clientCrossfireReviveMacro As DORMELIO.MseService.mseCrossfireReviveMacroDto) As System.Threading.Tasks.Task(Of DORMELIO.MseService.LiveUpdatemseCrossfireReviveMacroResponse)
            Dim inValue As DORMELIO.MseService.LiveUpdatemseCrossfireReviveMacroRequest = New DORMELIO.MseService.LiveUpdatemseCrossfireReviveMacroRequest
            inValue.Body = New DORMELIO.MseService.LiveUpdatemseCrossfireReviveMacroRequestBody
            inValue.Body.clientUserDto = clientUserDto
            inValue.Body.clientCrossfireReviveMacro = clientCrossfireReviveMacro
            Return CType(Me,DORMELIO.MseService.WebServiceSoap).LiveUpdatemseCrossfireReviveMacroAsync(inValue)
        End Function
        
        ''' <summary>
        ''' Contract member for the auto-spot macro save.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Function UpdatemseCrossfireAutoSpotMacro(ByVal request As DORMELIO.MseService.UpdatemseCrossfireAutoSpotMacroRequest) As DORMELIO.MseService.UpdatemseCrossfireAutoSpotMacroResponse Implements DORMELIO.MseService.WebServiceSoap.UpdatemseCrossfireAutoSpotMacro
            Return MyBase.Channel.UpdatemseCrossfireAutoSpotMacro(request)
        End Function
        
        ''' <summary>
        ''' Saves the auto-spot macro and passes back the service's Boolean from
        ''' UpdatemseCrossfireAutoSpotMacroResult.
        ''' </summary>
        Public Function UpdatemseCrossfireAutoSpotMacro(ByVal clientUserDto As DORMELIO.MseService.mseUserDto, ByVal clientCrossfireAutoSpotMacro As DORMELIO.MseService.mseCrossfireAutoSpotMacroDto) As Boolean
            Dim inValue As DORMELIO.MseService.UpdatemseCrossfireAutoSpotMacroRequest = New DORMELIO.MseService.UpdatemseCrossfireAutoSpotMacroRequest
            inValue.Body = New DORMELIO.MseService.UpdatemseCrossfireAutoSpotMacroRequestBody
            inValue.Body.clientUserDto = clientUserDto
            inValue.Body.clientCrossfireAutoSpotMacro = clientCrossfireAutoSpotMacro
            Dim retVal As DORMELIO.MseService.UpdatemseCrossfireAutoSpotMacroResponse = CType(Me,DORMELIO.MseService.WebServiceSoap).UpdatemseCrossfireAutoSpotMacro(inValue)
            Return retVal.Body.UpdatemseCrossfireAutoSpotMacroResult
        End Function
        
        ''' <summary>
        ''' Async contract member for the auto-spot macro save.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Function UpdatemseCrossfireAutoSpotMacroAsync(ByVal request As DORMELIO.MseService.UpdatemseCrossfireAutoSpotMacroRequest) As System.Threading.Tasks.Task(Of DORMELIO.MseService.UpdatemseCrossfireAutoSpotMacroResponse) Implements DORMELIO.MseService.WebServiceSoap.UpdatemseCrossfireAutoSpotMacroAsync
            Return MyBase.Channel.UpdatemseCrossfireAutoSpotMacroAsync(request)
        End Function
        
        ''' <summary>
        ''' Non-blocking auto-spot save. The flag is inside the awaited response Body.
        ''' </summary>
        Public Function UpdatemseCrossfireAutoSpotMacroAsync(ByVal clientUserDto As DORMELIO.MseService.mseUserDto, ByVal clientCrossfireAutoSpotMacro As DORMELIO.MseService.mseCrossfireAutoSpotMacroDto) As System.Threading.Tasks.Task(Of DORMELIO.MseService.UpdatemseCrossfireAutoSpotMacroResponse)
            Dim inValue As DORMELIO.MseService.UpdatemseCrossfireAutoSpotMacroRequest = New DORMELIO.MseService.UpdatemseCrossfireAutoSpotMacroRequest
            inValue.Body = New DORMELIO.MseService.UpdatemseCrossfireAutoSpotMacroRequestBody
            inValue.Body.clientUserDto = clientUserDto
            inValue.Body.clientCrossfireAutoSpotMacro = clientCrossfireAutoSpotMacro
            Return CType(Me,DORMELIO.MseService.WebServiceSoap).UpdatemseCrossfireAutoSpotMacroAsync(inValue)
        End Function
        
        ''' <summary>
        ''' Contract member for the live auto-spot update.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Function LiveUpdatemseCrossfireAutoSpotMacro(ByVal request As DORMELIO.MseService.LiveUpdatemseCrossfireAutoSpotMacroRequest) As DORMELIO.MseService.LiveUpdatemseCrossfireAutoSpotMacroResponse Implements DORMELIO.MseService.WebServiceSoap.LiveUpdatemseCrossfireAutoSpotMacro
            Return MyBase.Channel.LiveUpdatemseCrossfireAutoSpotMacro(request)
        End Function
        
        ''' <summary>
        ''' Sends an auto-spot macro and returns the mseCrossfireAutoSpotMacroDto taken from the
        ''' reply.
        ''' </summary>
        Public Function LiveUpdatemseCrossfireAutoSpotMacro(ByVal clientUserDto As DORMELIO.MseService.mseUserDto, ByVal clientCrossfireAutoSpotMacro As DORMELIO.MseService.mseCrossfireAutoSpotMacroDto) As DORMELIO.MseService.mseCrossfireAutoSpotMacroDto
            Dim inValue As DORMELIO.MseService.LiveUpdatemseCrossfireAutoSpotMacroRequest = New DORMELIO.MseService.LiveUpdatemseCrossfireAutoSpotMacroRequest
            inValue.Body = New DORMELIO.MseService.LiveUpdatemseCrossfireAutoSpotMacroRequestBody
            inValue.Body.clientUserDto = clientUserDto
            inValue.Body.clientCrossfireAutoSpotMacro = clientCrossfireAutoSpotMacro
            Dim retVal As DORMELIO.MseService.LiveUpdatemseCrossfireAutoSpotMacroResponse = CType(Me,DORMELIO.MseService.WebServiceSoap).LiveUpdatemseCrossfireAutoSpotMacro(inValue)
            Return retVal.Body.LiveUpdatemseCrossfireAutoSpotMacroResult
        End Function
        
        ''' <summary>
        ''' Async contract member for the live auto-spot update.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Function LiveUpdatemseCrossfireAutoSpotMacroAsync(ByVal request As DORMELIO.MseService.LiveUpdatemseCrossfireAutoSpotMacroRequest) As System.Threading.Tasks.Task(Of DORMELIO.MseService.LiveUpdatemseCrossfireAutoSpotMacroResponse) Implements DORMELIO.MseService.WebServiceSoap.LiveUpdatemseCrossfireAutoSpotMacroAsync
            Return MyBase.Channel.LiveUpdatemseCrossfireAutoSpotMacroAsync(request)
        End Function
        
        ''' <summary>
        ''' Non-blocking live auto-spot update that returns the full response message.
        ''' </summary>
        Public Function LiveUpdatemseCrossfireAutoSpotMacroAsync(ByVal clientUserDto As DORMELIO.MseService.mseUserDto, ByVal clientCrossfireAutoSpotMacro As DORMELIO.MseService.mseCrossfireAutoSpotMacroDto) As System.Threading.Tasks.Task(Of DORMELIO.MseService.LiveUpdatemseCrossfireAutoSpotMacroResponse)
            Dim inValue As DORMELIO.MseService.LiveUpdatemseCrossfireAutoSpotMacroRequest = New DORMELIO.MseService.LiveUpdatemseCrossfireAutoSpotMacroRequest
            inValue.Body = New DORMELIO.MseService.LiveUpdatemseCrossfireAutoSpotMacroRequestBody
            inValue.Body.clientUserDto = clientUserDto
            inValue.Body.clientCrossfireAutoSpotMacro = clientCrossfireAutoSpotMacro
            Return CType(Me,DORMELIO.MseService.WebServiceSoap).LiveUpdatemseCrossfireAutoSpotMacroAsync(inValue)
        End Function
        
        ''' <summary>
        ''' Contract member for the turn-macro save.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Function UpdatemseCrossfireTurnMacro(ByVal request As DORMELIO.MseService.UpdatemseCrossfireTurnMacroRequest) As DORMELIO.MseService.UpdatemseCrossfireTurnMacroResponse Implements DORMELIO.MseService.WebServiceSoap.UpdatemseCrossfireTurnMacro
            Return MyBase.Channel.UpdatemseCrossfireTurnMacro(request)
        End Function
        
        ''' <summary>
        ''' Saves the turn macro and returns the Boolean from UpdatemseCrossfireTurnMacroResult. Its
        ''' read counterpart is the async getmseCrossfireTurnMacroAsync near the top of the class.
        ''' </summary>
        Public Function UpdatemseCrossfireTurnMacro(ByVal clientUserDto As DORMELIO.MseService.mseUserDto, ByVal clientCrossfireTurnMacro As DORMELIO.MseService.mseCrossfireTurnMacroDto) As Boolean
            Dim inValue As DORMELIO.MseService.UpdatemseCrossfireTurnMacroRequest = New DORMELIO.MseService.UpdatemseCrossfireTurnMacroRequest
            inValue.Body = New DORMELIO.MseService.UpdatemseCrossfireTurnMacroRequestBody
            inValue.Body.clientUserDto = clientUserDto
            inValue.Body.clientCrossfireTurnMacro = clientCrossfireTurnMacro
            Dim retVal As DORMELIO.MseService.UpdatemseCrossfireTurnMacroResponse = CType(Me,DORMELIO.MseService.WebServiceSoap).UpdatemseCrossfireTurnMacro(inValue)
            Return retVal.Body.UpdatemseCrossfireTurnMacroResult
        End Function
        
        ''' <summary>
        ''' Async contract member for the turn-macro save.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Function UpdatemseCrossfireTurnMacroAsync(ByVal request As DORMELIO.MseService.UpdatemseCrossfireTurnMacroRequest) As System.Threading.Tasks.Task(Of DORMELIO.MseService.UpdatemseCrossfireTurnMacroResponse) Implements DORMELIO.MseService.WebServiceSoap.UpdatemseCrossfireTurnMacroAsync
            Return MyBase.Channel.UpdatemseCrossfireTurnMacroAsync(request)
        End Function
        
        ''' <summary>
        ''' Non-blocking turn-macro save. The success flag is read from the awaited response Body.
        ''' </summary>
        Public Function UpdatemseCrossfireTurnMacroAsync(ByVal clientUserDto As DORMELIO.MseService.mseUserDto, ByVal clientCrossfireTurnMacro As DORMELIO.MseService.mseCrossfireTurnMacroDto) As System.Threading.Tasks.Task(Of DORMELIO.MseService.UpdatemseCrossfireTurnMacroResponse)
            Dim inValue As DORMELIO.MseService.UpdatemseCrossfireTurnMacroRequest = New DORMELIO.MseService.UpdatemseCrossfireTurnMacroRequest
            inValue.Body = New DORMELIO.MseService.UpdatemseCrossfireTurnMacroRequestBody
            inValue.Body.clientUserDto = clientUserDto
            inValue.Body.clientCrossfireTurnMacro = clientCrossfireTurnMacro
            Return CType(Me,DORMELIO.MseService.WebServiceSoap).UpdatemseCrossfireTurnMacroAsync(inValue)
        End Function
        
        ''' <summary>
        ''' Contract member for the live turn-macro update.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Function LiveUpdatemseCrossfireTurnMacro(ByVal request As DORMELIO.MseService.LiveUpdatemseCrossfireTurnMacroRequest) As DORMELIO.MseService.LiveUpdatemseCrossfireTurnMacroResponse Implements DORMELIO.MseService.WebServiceSoap.LiveUpdatemseCrossfireTurnMacro
            Return MyBase.Channel.LiveUpdatemseCrossfireTurnMacro(request)
        End Function
        
        ''' <summary>
        ''' Sends a turn macro and returns the mseCrossfireTurnMacroDto from the reply.
        ''' clientCrossfireTurnMacro itself is not modified by this method.
        ''' </summary>
        Public Function LiveUpdatemseCrossfireTurnMacro(ByVal clientUserDto As DORMELIO.MseService.mseUserDto, ByVal clientCrossfireTurnMacro As DORMELIO.MseService.mseCrossfireTurnMacroDto) As DORMELIO.MseService.mseCrossfireTurnMacroDto
            Dim inValue As DORMELIO.MseService.LiveUpdatemseCrossfireTurnMacroRequest = New DORMELIO.MseService.LiveUpdatemseCrossfireTurnMacroRequest
            inValue.Body = New DORMELIO.MseService.LiveUpdatemseCrossfireTurnMacroRequestBody
            inValue.Body.clientUserDto = clientUserDto
            inValue.Body.clientCrossfireTurnMacro = clientCrossfireTurnMacro
            Dim retVal As DORMELIO.MseService.LiveUpdatemseCrossfireTurnMacroResponse = CType(Me,DORMELIO.MseService.WebServiceSoap).LiveUpdatemseCrossfireTurnMacro(inValue)
            Return retVal.Body.LiveUpdatemseCrossfireTurnMacroResult
        End Function
        
        ''' <summary>
        ''' Async contract member for the live turn-macro update.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Function LiveUpdatemseCrossfireTurnMacroAsync(ByVal request As DORMELIO.MseService.LiveUpdatemseCrossfireTurnMacroRequest) As System.Threading.Tasks.Task(Of DORMELIO.MseService.LiveUpdatemseCrossfireTurnMacroResponse) Implements DORMELIO.MseService.WebServiceSoap.LiveUpdatemseCrossfireTurnMacroAsync
            Return MyBase.Channel.LiveUpdatemseCrossfireTurnMacroAsync(request)
        End Function
        
        ''' <summary>
        ''' Non-blocking live turn-macro update. The DTO is at
        ''' Body.LiveUpdatemseCrossfireTurnMacroResult.
        ''' </summary>
        Public Function LiveUpdatemseCrossfireTurnMacroAsync(ByVal clientUserDto As DORMELIO.MseService.mseUserDto, ByVal clientCrossfireTurnMacro As DORMELIO.MseService.mseCrossfireTurnMacroDto) As System.Threading.Tasks.Task(Of DORMELIO.MseService.LiveUpdatemseCrossfireTurnMacroResponse)
            Dim inValue As DORMELIO.MseService.LiveUpdatemseCrossfireTurnMacroRequest = New DORMELIO.MseService.LiveUpdatemseCrossfireTurnMacroRequest
            inValue.Body = New DORMELIO.MseService.LiveUpdatemseCrossfireTurnMacroRequestBody
            inValue.Body.clientUserDto = clientUserDto
            inValue.Body.clientCrossfireTurnMacro = clientCrossfireTurnMacro
            Return CType(Me,DORMELIO.MseService.WebServiceSoap).LiveUpdatemseCrossfireTurnMacroAsync(inValue)
        End Function
        
        ''' <summary>
        ''' Implements the blocking CombatArms macro read under a prefixed name. It hands the
        ''' request message to the same shared channel as the Crossfire calls, so it fails alongside
        ''' them if that channel faults.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Function MseService_WebServiceSoap_getmseCombatArmsMacro(ByVal request As DORMELIO.MseService.getmseCombatArmsMacroRequest) As DORMELIO.MseService.getmseCombatArmsMacroResponse Implements DORMELIO.MseService.WebServiceSoap.getmseCombatArmsMacro
            Return MyBase.Channel.getmseCombatArmsMacro(request)
        End Function
        
    End Class
    
End Namespace
