Option Strict On
Option Explicit On

Imports System
Imports System.Xml.Serialization
Imports System.ComponentModel
Imports System.ServiceModel

Namespace MseService
    
    Partial Public Class WebServiceSoapClient
        Inherits System.ServiceModel.ClientBase(Of DORMELIO.MseService.WebServiceSoap)
        Implements DORMELIO.MseService.WebServiceSoap
        
        ''' <summary>
        ''' Wraps each remote settings operation in two layers: a public method that takes plain
        ''' arguments and packs them into a request message with a body, and a request-level member
        ''' that implements the WebServiceSoap contract by handing that message to the channel
        ''' ClientBase keeps in MyBase.Channel. The blocking wrappers reach the request-level
        ''' members by casting Me to WebServiceSoap, then unwrap the result from the response body.
        ''' The Task-returning wrappers hand back the whole response message, so callers must read
        ''' Body themselves after awaiting. The only state is the channel held by the ClientBase
        ''' base class; every call sends the mseUserDto again and nothing is cached between calls.
        ''' Get operations load a user's macros, profiles, classes, weapons, options and bindings;
        ''' Update operations send one DTO and return the service's Boolean or, for the live macro
        ''' update, a macro DTO.
        ''' </summary>
        Public Function getmseCombatArmsMacro(ByVal clientUserDto As DORMELIO.MseService.mseUserDto) As DORMELIO.MseService.ArrayOfMseCombatArmsMacroDto
            ' A new request and body are created on every call, so these message objects belong to
            ' this call alone and are never reused by a later one.
            Dim inValue As DORMELIO.MseService.getmseCombatArmsMacroRequest = New DORMELIO.MseService.getmseCombatArmsMacroRequest()
            inValue.Body = New DORMELIO.MseService.getmseCombatArmsMacroRequestBody()
            inValue.Body.clientUserDto = clientUserDto
            ' Going through the WebServiceSoap interface reaches the member this class implements
            ' for that contract, which passes the message to the channel. The call blocks the
            ' calling thread, so calling it from a Windows Forms event handler freezes the form
            ' until the reply or a timeout arrives.
            Dim retVal As DORMELIO.MseService.getmseCombatArmsMacroResponse = CType(Me,DORMELIO.MseService.WebServiceSoap).getmseCombatArmsMacro(inValue)
            ' Body is dereferenced without a check, so a response whose Body is Nothing raises
            ' NullReferenceException here; otherwise the deserialized array is returned as is,
            ' Nothing included, for the caller to handle.
            Return retVal.Body.getmseCombatArmsMacroResult
        End Function
        
        ''' <summary>
        ''' Implements the async contract member by returning the channel's task unchanged;
        ''' EditorBrowsableState.Advanced keeps this request-level form out of the default
        ''' IntelliSense list, so callers normally see the overload that takes an mseUserDto.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Function MseService_WebServiceSoap_getmseCombatArmsMacroAsync(ByVal request As DORMELIO.MseService.getmseCombatArmsMacroRequest) As System.Threading.Tasks.Task(Of DORMELIO.MseService.getmseCombatArmsMacroResponse) Implements DORMELIO.MseService.WebServiceSoap.getmseCombatArmsMacroAsync
            Return MyBase.Channel.getmseCombatArmsMacroAsync(request)
        End Function
        
        ''' <summary>
        ''' Packs the user DTO exactly as the blocking getmseCombatArmsMacro does, but the task
        ''' yields the whole response message; after awaiting, the macro array is at
        ''' Body.getmseCombatArmsMacroResult.
        ''' </summary>
        Public Function getmseCombatArmsMacroAsync(ByVal clientUserDto As DORMELIO.MseService.mseUserDto) As System.Threading.Tasks.Task(Of DORMELIO.MseService.getmseCombatArmsMacroResponse)
            Dim inValue As DORMELIO.MseService.getmseCombatArmsMacroRequest = New DORMELIO.MseService.getmseCombatArmsMacroRequest()
            inValue.Body = New DORMELIO.MseService.getmseCombatArmsMacroRequestBody()
            inValue.Body.clientUserDto = clientUserDto
            ' The task is returned without being awaited, so no code runs here after the call and
            ' this method attaches no continuation to the Windows Forms thread.
            Return CType(Me,DORMELIO.MseService.WebServiceSoap).getmseCombatArmsMacroAsync(inValue)
        End Function
        
        ''' <summary>
        ''' Implements the blocking profile contract member; both the getmseCombatArmsProfile
        ''' wrapper and any caller holding this client as WebServiceSoap pass through here, so every
        ''' blocking profile request from this instance reaches the channel at this point.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Function MseService_WebServiceSoap_getmseCombatArmsProfile(ByVal request As DORMELIO.MseService.getmseCombatArmsProfileRequest) As DORMELIO.MseService.getmseCombatArmsProfileResponse Implements DORMELIO.MseService.WebServiceSoap.getmseCombatArmsProfile
            ' MyBase.Channel is the proxy ClientBase creates for the configured endpoint; if a
            ' communication error faults it, later calls on this client throw, and a new
            ' WebServiceSoapClient is needed to carry on.
            Return MyBase.Channel.getmseCombatArmsProfile(request)
        End Function
        
        ''' <summary>
        ''' Returns the profile array exactly as the service sends it; the method does no filtering,
        ''' sorting or replacement of a Nothing result.
        ''' </summary>
        Public Function getmseCombatArmsProfile(ByVal clientUserDto As DORMELIO.MseService.mseUserDto) As DORMELIO.MseService.ArrayOfMseCombatArmsProfileDto
            Dim inValue As DORMELIO.MseService.getmseCombatArmsProfileRequest = New DORMELIO.MseService.getmseCombatArmsProfileRequest()
            inValue.Body = New DORMELIO.MseService.getmseCombatArmsProfileRequestBody()
            inValue.Body.clientUserDto = clientUserDto
            Dim retVal As DORMELIO.MseService.getmseCombatArmsProfileResponse = CType(Me,DORMELIO.MseService.WebServiceSoap).getmseCombatArmsProfile(inValue)
            Return retVal.Body.getmseCombatArmsProfileResult
        End Function
        
        ''' <summary>
        ''' Task-based counterpart of the profile member; it is hidden from the default IntelliSense
        ''' list like the other request-level members and returns the channel's task without
        ''' wrapping it.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Function MseService_WebServiceSoap_getmseCombatArmsProfileAsync(ByVal request As DORMELIO.MseService.getmseCombatArmsProfileRequest) As System.Threading.Tasks.Task(Of DORMELIO.MseService.getmseCombatArmsProfileResponse) Implements DORMELIO.MseService.WebServiceSoap.getmseCombatArmsProfileAsync
            Return MyBase.Channel.getmseCombatArmsProfileAsync(request)
        End Function
        
        ''' <summary>
        ''' The task yields the response message, not the profile array; awaiting it and reading
        ''' Body.getmseCombatArmsProfileResult gives the same value the blocking overload returns.
        ''' </summary>
        Public Function getmseCombatArmsProfileAsync(ByVal clientUserDto As DORMELIO.MseService.mseUserDto) As System.Threading.Tasks.Task(Of DORMELIO.MseService.getmseCombatArmsProfileResponse)
            Dim inValue As DORMELIO.MseService.getmseCombatArmsProfileRequest = New DORMELIO.MseService.getmseCombatArmsProfileRequest()
            inValue.Body = New DORMELIO.MseService.getmseCombatArmsProfileRequestBody()
            inValue.Body.clientUserDto = clientUserDto
            Return CType(Me,DORMELIO.MseService.WebServiceSoap).getmseCombatArmsProfileAsync(inValue)
        End Function
        
        ''' <summary>
        ''' The MseService_WebServiceSoap_ prefix gives this request-level member a different public
        ''' name from the getmseCombatArmsClass wrapper; compare getmseCombatArmsWeaponxClass, where
        ''' both forms share one name and differ only by their parameters.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Function MseService_WebServiceSoap_getmseCombatArmsClass(ByVal request As DORMELIO.MseService.getmseCombatArmsClassRequest) As DORMELIO.MseService.getmseCombatArmsClassResponse Implements DORMELIO.MseService.WebServiceSoap.getmseCombatArmsClass
            Return MyBase.Channel.getmseCombatArmsClass(request)
        End Function
        
        ''' <summary>
        ''' Blocking fetch of the user's classes as an ArrayOfMseCombatArmsClassDto; the single user
        ''' DTO is the only input, and the only method here that sends a class id is
        ''' getmseCombatArmsWeaponxClass.
        ''' </summary>
        Public Function getmseCombatArmsClass(ByVal clientUserDto As DORMELIO.MseService.mseUserDto) As DORMELIO.MseService.ArrayOfMseCombatArmsClassDto
            Dim inValue As DORMELIO.MseService.getmseCombatArmsClassRequest = New DORMELIO.MseService.getmseCombatArmsClassRequest()
            inValue.Body = New DORMELIO.MseService.getmseCombatArmsClassRequestBody()
            inValue.Body.clientUserDto = clientUserDto
            Dim retVal As DORMELIO.MseService.getmseCombatArmsClassResponse = CType(Me,DORMELIO.MseService.WebServiceSoap).getmseCombatArmsClass(inValue)
            Return retVal.Body.getmseCombatArmsClassResult
        End Function
        
        ''' <summary>
        ''' Async class-list member; the task comes straight from the channel, so timeouts follow
        ''' the binding's settings and nothing in this class changes them.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Function MseService_WebServiceSoap_getmseCombatArmsClassAsync(ByVal request As DORMELIO.MseService.getmseCombatArmsClassRequest) As System.Threading.Tasks.Task(Of DORMELIO.MseService.getmseCombatArmsClassResponse) Implements DORMELIO.MseService.WebServiceSoap.getmseCombatArmsClassAsync
            Return MyBase.Channel.getmseCombatArmsClassAsync(request)
        End Function
        
        ''' <summary>
        ''' Returns the pending response message; read Body.getmseCombatArmsClassResult after
        ''' awaiting to get the class array.
        ''' </summary>
        Public Function getmseCombatArmsClassAsync(ByVal clientUserDto As DORMELIO.MseService.mseUserDto) As System.Threading.Tasks.Task(Of DORMELIO.MseService.getmseCombatArmsClassResponse)
            Dim inValue As DORMELIO.MseService.getmseCombatArmsClassRequest = New DORMELIO.MseService.getmseCombatArmsClassRequest()
            inValue.Body = New DORMELIO.MseService.getmseCombatArmsClassRequestBody()
            inValue.Body.clientUserDto = clientUserDto
            Return CType(Me,DORMELIO.MseService.WebServiceSoap).getmseCombatArmsClassAsync(inValue)
        End Function
        
        ''' <summary>
        ''' Sends a prepared weapon request to the channel; a caller that already holds a
        ''' getmseCombatArmsWeaponRequest can call this directly and skip the wrapper below.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Function MseService_WebServiceSoap_getmseCombatArmsWeapon(ByVal request As DORMELIO.MseService.getmseCombatArmsWeaponRequest) As DORMELIO.MseService.getmseCombatArmsWeaponResponse Implements DORMELIO.MseService.WebServiceSoap.getmseCombatArmsWeapon
            Return MyBase.Channel.getmseCombatArmsWeapon(request)
        End Function
        
        ''' <summary>
        ''' Sends only the user DTO, with no class selector, and returns an
        ''' ArrayOfMseCombatArmsWeaponDto, the same type getmseCombatArmsWeaponxClass returns, so
        ''' both results can be handled by the same list code.
        ''' </summary>
        Public Function getmseCombatArmsWeapon(ByVal clientUserDto As DORMELIO.MseService.mseUserDto) As DORMELIO.MseService.ArrayOfMseCombatArmsWeaponDto
            Dim inValue As DORMELIO.MseService.getmseCombatArmsWeaponRequest = New DORMELIO.MseService.getmseCombatArmsWeaponRequest()
            inValue.Body = New DORMELIO.MseService.getmseCombatArmsWeaponRequestBody()
            inValue.Body.clientUserDto = clientUserDto
            Dim retVal As DORMELIO.MseService.getmseCombatArmsWeaponResponse = CType(Me,DORMELIO.MseService.WebServiceSoap).getmseCombatArmsWeapon(inValue)
            Return retVal.Body.getmseCombatArmsWeaponResult
        End Function
        
        ''' <summary>
        ''' Async request-level weapon member; like every Async implementation here it returns the
        ''' channel's task directly, and failures reported by the channel arrive through that task.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Function MseService_WebServiceSoap_getmseCombatArmsWeaponAsync(ByVal request As DORMELIO.MseService.getmseCombatArmsWeaponRequest) As System.Threading.Tasks.Task(Of DORMELIO.MseService.getmseCombatArmsWeaponResponse) Implements DORMELIO.MseService.WebServiceSoap.getmseCombatArmsWeaponAsync
            Return MyBase.Channel.getmseCombatArmsWeaponAsync(request)
        End Function
        
        ''' <summary>
        ''' After awaiting, the weapon array is at Body.getmseCombatArmsWeaponResult; this wrapper
        ''' does not unwrap it.
        ''' </summary>
        Public Function getmseCombatArmsWeaponAsync(ByVal clientUserDto As DORMELIO.MseService.mseUserDto) As System.Threading.Tasks.Task(Of DORMELIO.MseService.getmseCombatArmsWeaponResponse)
            Dim inValue As DORMELIO.MseService.getmseCombatArmsWeaponRequest = New DORMELIO.MseService.getmseCombatArmsWeaponRequest()
            inValue.Body = New DORMELIO.MseService.getmseCombatArmsWeaponRequestBody()
            inValue.Body.clientUserDto = clientUserDto
            Return CType(Me,DORMELIO.MseService.WebServiceSoap).getmseCombatArmsWeaponAsync(inValue)
        End Function
        
        ''' <summary>
        ''' Forwards the user-option request to the channel without reading or changing its
        ''' contents.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Function MseService_WebServiceSoap_getmseCombatArmsUserOption(ByVal request As DORMELIO.MseService.getmseCombatArmsUserOptionRequest) As DORMELIO.MseService.getmseCombatArmsUserOptionResponse Implements DORMELIO.MseService.WebServiceSoap.getmseCombatArmsUserOption
            Return MyBase.Channel.getmseCombatArmsUserOption(request)
        End Function
        
        ''' <summary>
        ''' Unlike the list getters, this returns a single mseCombatArmsUserOptionDto;
        ''' UpdatemseCombatArmsUserOption takes a DTO of the same type, so options can be loaded,
        ''' edited and sent back as one object.
        ''' </summary>
        Public Function getmseCombatArmsUserOption(ByVal clientUserDto As DORMELIO.MseService.mseUserDto) As DORMELIO.MseService.mseCombatArmsUserOptionDto
            Dim inValue As DORMELIO.MseService.getmseCombatArmsUserOptionRequest = New DORMELIO.MseService.getmseCombatArmsUserOptionRequest()
            inValue.Body = New DORMELIO.MseService.getmseCombatArmsUserOptionRequestBody()
            inValue.Body.clientUserDto = clientUserDto
            Dim retVal As DORMELIO.MseService.getmseCombatArmsUserOptionResponse = CType(Me,DORMELIO.MseService.WebServiceSoap).getmseCombatArmsUserOption(inValue)
            ' If the body carries Nothing it is returned unchanged; this method supplies no
            ' default options.
            Return retVal.Body.getmseCombatArmsUserOptionResult
        End Function
        
        ''' <summary>
        ''' Async user-option member; the channel's task is returned as is.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Function MseService_WebServiceSoap_getmseCombatArmsUserOptionAsync(ByVal request As DORMELIO.MseService.getmseCombatArmsUserOptionRequest) As System.Threading.Tasks.Task(Of DORMELIO.MseService.getmseCombatArmsUserOptionResponse) Implements DORMELIO.MseService.WebServiceSoap.getmseCombatArmsUserOptionAsync
            Return MyBase.Channel.getmseCombatArmsUserOptionAsync(request)
        End Function
        
        ''' <summary>
        ''' Read Body.getmseCombatArmsUserOptionResult after awaiting to get the single options DTO.
        ''' </summary>
        Public Function getmseCombatArmsUserOptionAsync(ByVal clientUserDto As DORMELIO.MseService.mseUserDto) As System.Threading.Tasks.Task(Of DORMELIO.MseService.getmseCombatArmsUserOptionResponse)
            Dim inValue As DORMELIO.MseService.getmseCombatArmsUserOptionRequest = New DORMELIO.MseService.getmseCombatArmsUserOptionRequest()
            inValue.Body = New DORMELIO.MseService.getmseCombatArmsUserOptionRequestBody()
            inValue.Body.clientUserDto = clientUserDto
            Return CType(Me,DORMELIO.MseService.WebServiceSoap).getmseCombatArmsUserOptionAsync(inValue)
        End Function
        
        ''' <summary>
        ''' Passes the revive-macro request to the channel unchanged.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Function MseService_WebServiceSoap_getmseCombatArmsReviveMacro(ByVal request As DORMELIO.MseService.getmseCombatArmsReviveMacroRequest) As DORMELIO.MseService.getmseCombatArmsReviveMacroResponse Implements DORMELIO.MseService.WebServiceSoap.getmseCombatArmsReviveMacro
            Return MyBase.Channel.getmseCombatArmsReviveMacro(request)
        End Function
        
        ''' <summary>
        ''' Returns a single mseCombatArmsReviveMacroDto taken from
        ''' Body.getmseCombatArmsReviveMacroResult, built from the same one-argument request shape
        ''' as the other getters.
        ''' </summary>
        Public Function getmseCombatArmsReviveMacro(ByVal clientUserDto As DORMELIO.MseService.mseUserDto) As DORMELIO.MseService.mseCombatArmsReviveMacroDto
            Dim inValue As DORMELIO.MseService.getmseCombatArmsReviveMacroRequest = New DORMELIO.MseService.getmseCombatArmsReviveMacroRequest()
            inValue.Body = New DORMELIO.MseService.getmseCombatArmsReviveMacroRequestBody()
            inValue.Body.clientUserDto = clientUserDto
            Dim retVal As DORMELIO.MseService.getmseCombatArmsReviveMacroResponse = CType(Me,DORMELIO.MseService.WebServiceSoap).getmseCombatArmsReviveMacro(inValue)
            Return retVal.Body.getmseCombatArmsReviveMacroResult
        End Function
        
        ''' <summary>
        ''' Async revive-macro member returning the channel's task without wrapping.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Function MseService_WebServiceSoap_getmseCombatArmsReviveMacroAsync(ByVal request As DORMELIO.MseService.getmseCombatArmsReviveMacroRequest) As System.Threading.Tasks.Task(Of DORMELIO.MseService.getmseCombatArmsReviveMacroResponse) Implements DORMELIO.MseService.WebServiceSoap.getmseCombatArmsReviveMacroAsync
            Return MyBase.Channel.getmseCombatArmsReviveMacroAsync(request)
        End Function
        
        ''' <summary>
        ''' The task's result is the response message; the macro DTO is at
        ''' Body.getmseCombatArmsReviveMacroResult.
        ''' </summary>
        Public Function getmseCombatArmsReviveMacroAsync(ByVal clientUserDto As DORMELIO.MseService.mseUserDto) As System.Threading.Tasks.Task(Of DORMELIO.MseService.getmseCombatArmsReviveMacroResponse)
            Dim inValue As DORMELIO.MseService.getmseCombatArmsReviveMacroRequest = New DORMELIO.MseService.getmseCombatArmsReviveMacroRequest()
            inValue.Body = New DORMELIO.MseService.getmseCombatArmsReviveMacroRequestBody()
            inValue.Body.clientUserDto = clientUserDto
            Return CType(Me,DORMELIO.MseService.WebServiceSoap).getmseCombatArmsReviveMacroAsync(inValue)
        End Function
        
        ''' <summary>
        ''' Hands the auto-spot request to the channel as is.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Function MseService_WebServiceSoap_getmseCombatArmsAutoSpotMacro(ByVal request As DORMELIO.MseService.getmseCombatArmsAutoSpotMacroRequest) As DORMELIO.MseService.getmseCombatArmsAutoSpotMacroResponse Implements DORMELIO.MseService.WebServiceSoap.getmseCombatArmsAutoSpotMacro
            Return MyBase.Channel.getmseCombatArmsAutoSpotMacro(request)
        End Function
        
        ''' <summary>
        ''' Single-DTO getter: the mseCombatArmsAutoSpotMacroDto is returned straight from the
        ''' response body, Nothing included, with no client-side default.
        ''' </summary>
        Public Function getmseCombatArmsAutoSpotMacro(ByVal clientUserDto As DORMELIO.MseService.mseUserDto) As DORMELIO.MseService.mseCombatArmsAutoSpotMacroDto
            Dim inValue As DORMELIO.MseService.getmseCombatArmsAutoSpotMacroRequest = New DORMELIO.MseService.getmseCombatArmsAutoSpotMacroRequest()
            inValue.Body = New DORMELIO.MseService.getmseCombatArmsAutoSpotMacroRequestBody()
            inValue.Body.clientUserDto = clientUserDto
            Dim retVal As DORMELIO.MseService.getmseCombatArmsAutoSpotMacroResponse = CType(Me,DORMELIO.MseService.WebServiceSoap).getmseCombatArmsAutoSpotMacro(inValue)
            Return retVal.Body.getmseCombatArmsAutoSpotMacroResult
        End Function
        
        ''' <summary>
        ''' Async auto-spot member; failures reported by the channel arrive through the returned
        ''' task, not as a Nothing result.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Function MseService_WebServiceSoap_getmseCombatArmsAutoSpotMacroAsync(ByVal request As DORMELIO.MseService.getmseCombatArmsAutoSpotMacroRequest) As System.Threading.Tasks.Task(Of DORMELIO.MseService.getmseCombatArmsAutoSpotMacroResponse) Implements DORMELIO.MseService.WebServiceSoap.getmseCombatArmsAutoSpotMacroAsync
            Return MyBase.Channel.getmseCombatArmsAutoSpotMacroAsync(request)
        End Function
        
        ''' <summary>
        ''' After awaiting, the auto-spot DTO is at Body.getmseCombatArmsAutoSpotMacroResult.
        ''' </summary>
        Public Function getmseCombatArmsAutoSpotMacroAsync(ByVal clientUserDto As DORMELIO.MseService.mseUserDto) As System.Threading.Tasks.Task(Of DORMELIO.MseService.getmseCombatArmsAutoSpotMacroResponse)
            Dim inValue As DORMELIO.MseService.getmseCombatArmsAutoSpotMacroRequest = New DORMELIO.MseService.getmseCombatArmsAutoSpotMacroRequest()
            inValue.Body = New DORMELIO.MseService.getmseCombatArmsAutoSpotMacroRequestBody()
            inValue.Body.clientUserDto = clientUserDto
            Return CType(Me,DORMELIO.MseService.WebServiceSoap).getmseCombatArmsAutoSpotMacroAsync(inValue)
        End Function
        
        ''' <summary>
        ''' Passes the turn-macro request to the channel unchanged.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Function MseService_WebServiceSoap_getmseCombatArmsTurnMacro(ByVal request As DORMELIO.MseService.getmseCombatArmsTurnMacroRequest) As DORMELIO.MseService.getmseCombatArmsTurnMacroResponse Implements DORMELIO.MseService.WebServiceSoap.getmseCombatArmsTurnMacro
            Return MyBase.Channel.getmseCombatArmsTurnMacro(request)
        End Function
        
        ''' <summary>
        ''' Returns one mseCombatArmsTurnMacroDto from the response body, using the same
        ''' request-building steps as the other single-DTO getters.
        ''' </summary>
        Public Function getmseCombatArmsTurnMacro(ByVal clientUserDto As DORMELIO.MseService.mseUserDto) As DORMELIO.MseService.mseCombatArmsTurnMacroDto
            Dim inValue As DORMELIO.MseService.getmseCombatArmsTurnMacroRequest = New DORMELIO.MseService.getmseCombatArmsTurnMacroRequest()
            inValue.Body = New DORMELIO.MseService.getmseCombatArmsTurnMacroRequestBody()
            inValue.Body.clientUserDto = clientUserDto
            Dim retVal As DORMELIO.MseService.getmseCombatArmsTurnMacroResponse = CType(Me,DORMELIO.MseService.WebServiceSoap).getmseCombatArmsTurnMacro(inValue)
            Return retVal.Body.getmseCombatArmsTurnMacroResult
        End Function
        
        ''' <summary>
        ''' Async turn-macro member returning the channel's task directly.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Function MseService_WebServiceSoap_getmseCombatArmsTurnMacroAsync(ByVal request As DORMELIO.MseService.getmseCombatArmsTurnMacroRequest) As System.Threading.Tasks.Task(Of DORMELIO.MseService.getmseCombatArmsTurnMacroResponse) Implements DORMELIO.MseService.WebServiceSoap.getmseCombatArmsTurnMacroAsync
            Return MyBase.Channel.getmseCombatArmsTurnMacroAsync(request)
        End Function
        
        ''' <summary>
        ''' The awaited response holds the DTO at Body.getmseCombatArmsTurnMacroResult; this wrapper
        ''' does not unwrap it.
        ''' </summary>
        Public Function getmseCombatArmsTurnMacroAsync(ByVal clientUserDto As DORMELIO.MseService.mseUserDto) As System.Threading.Tasks.Task(Of DORMELIO.MseService.getmseCombatArmsTurnMacroResponse)
            Dim inValue As DORMELIO.MseService.getmseCombatArmsTurnMacroRequest = New DORMELIO.MseService.getmseCombatArmsTurnMacroRequest()
            inValue.Body = New DORMELIO.MseService.getmseCombatArmsTurnMacroRequestBody()
            inValue.Body.clientUserDto = clientUserDto
            Return CType(Me,DORMELIO.MseService.WebServiceSoap).getmseCombatArmsTurnMacroAsync(inValue)
        End Function
        
        ''' <summary>
        ''' Forwards the key-binding request to the channel.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Function MseService_WebServiceSoap_getmseCombatArmsKeyBinding(ByVal request As DORMELIO.MseService.getmseCombatArmsKeyBindingRequest) As DORMELIO.MseService.getmseCombatArmsKeyBindingResponse Implements DORMELIO.MseService.WebServiceSoap.getmseCombatArmsKeyBinding
            Return MyBase.Channel.getmseCombatArmsKeyBinding(request)
        End Function
        
        ''' <summary>
        ''' The binding DTO fetched here has the type UpdatemseCombatArmsKeyBinding takes, so a
        ''' load, edit and save cycle works on one object type.
        ''' </summary>
        Public Function getmseCombatArmsKeyBinding(ByVal clientUserDto As DORMELIO.MseService.mseUserDto) As DORMELIO.MseService.mseCombatArmsKeyBindingDto
            Dim inValue As DORMELIO.MseService.getmseCombatArmsKeyBindingRequest = New DORMELIO.MseService.getmseCombatArmsKeyBindingRequest()
            inValue.Body = New DORMELIO.MseService.getmseCombatArmsKeyBindingRequestBody()
            inValue.Body.clientUserDto = clientUserDto
            Dim retVal As DORMELIO.MseService.getmseCombatArmsKeyBindingResponse = CType(Me,DORMELIO.MseService.WebServiceSoap).getmseCombatArmsKeyBinding(inValue)
            Return retVal.Body.getmseCombatArmsKeyBindingResult
        End Function
        
        ''' <summary>
        ''' Async key-binding member; the channel's task is returned as is.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Function MseService_WebServiceSoap_getmseCombatArmsKeyBindingAsync(ByVal request As DORMELIO.MseService.getmseCombatArmsKeyBindingRequest) As System.Threading.Tasks.Task(Of DORMELIO.MseService.getmseCombatArmsKeyBindingResponse) Implements DORMELIO.MseService.WebServiceSoap.getmseCombatArmsKeyBindingAsync
            Return MyBase.Channel.getmseCombatArmsKeyBindingAsync(request)
        End Function
        
        ''' <summary>
        ''' After awaiting, the binding DTO is at Body.getmseCombatArmsKeyBindingResult.
        ''' </summary>
        Public Function getmseCombatArmsKeyBindingAsync(ByVal clientUserDto As DORMELIO.MseService.mseUserDto) As System.Threading.Tasks.Task(Of DORMELIO.MseService.getmseCombatArmsKeyBindingResponse)
            Dim inValue As DORMELIO.MseService.getmseCombatArmsKeyBindingRequest = New DORMELIO.MseService.getmseCombatArmsKeyBindingRequest()
            inValue.Body = New DORMELIO.MseService.getmseCombatArmsKeyBindingRequestBody()
            inValue.Body.clientUserDto = clientUserDto
            Return CType(Me,DORMELIO.MseService.WebServiceSoap).getmseCombatArmsKeyBindingAsync(inValue)
        End Function
        
        ''' <summary>
        ''' Request-level member for the class-specific weapon list; it shares the name
        ''' getmseCombatArmsWeaponxClass with the three-argument wrapper, and VB picks this overload
        ''' when it is called with a single request object.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Function getmseCombatArmsWeaponxClass(ByVal request As DORMELIO.MseService.getmseCombatArmsWeaponxClassRequest) As DORMELIO.MseService.getmseCombatArmsWeaponxClassResponse Implements DORMELIO.MseService.WebServiceSoap.getmseCombatArmsWeaponxClass
            Return MyBase.Channel.getmseCombatArmsWeaponxClass(request)
        End Function
        
        ''' <summary>
        ''' Sends the user plus a class id and a primary flag; for example, (user, 3, True) builds a
        ''' body with _idClass = 3 and _isprimary = True and returns
        ''' Body.getmseCombatArmsWeaponxClassResult. Neither value is checked here, so any Integer,
        ''' zero or negative included, is sent unchanged.
        ''' </summary>
        Public Function getmseCombatArmsWeaponxClass(ByVal clientUserDto As DORMELIO.MseService.mseUserDto, ByVal _idClass As Integer, ByVal _isprimary As Boolean) As DORMELIO.MseService.ArrayOfMseCombatArmsWeaponDto
            Dim inValue As DORMELIO.MseService.getmseCombatArmsWeaponxClassRequest = New DORMELIO.MseService.getmseCombatArmsWeaponxClassRequest()
            inValue.Body = New DORMELIO.MseService.getmseCombatArmsWeaponxClassRequestBody()
            inValue.Body.clientUserDto = clientUserDto
            ' Both selectors go into the same body as the user DTO, so the service receives all
            ' three values in one message.
            inValue.Body._idClass = _idClass
            inValue.Body._isprimary = _isprimary
            Dim retVal As DORMELIO.MseService.getmseCombatArmsWeaponxClassResponse = CType(Me,DORMELIO.MseService.WebServiceSoap).getmseCombatArmsWeaponxClass(inValue)
            Return retVal.Body.getmseCombatArmsWeaponxClassResult
        End Function
        
        ''' <summary>
        ''' Async request-level member, overloaded by name with the three-argument async wrapper
        ''' like its blocking sibling.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Function getmseCombatArmsWeaponxClassAsync(ByVal request As DORMELIO.MseService.getmseCombatArmsWeaponxClassRequest) As System.Threading.Tasks.Task(Of DORMELIO.MseService.getmseCombatArmsWeaponxClassResponse) Implements DORMELIO.MseService.WebServiceSoap.getmseCombatArmsWeaponxClassAsync
            Return MyBase.Channel.getmseCombatArmsWeaponxClassAsync(request)
        End Function
        
        ''' <summary>
        ''' Packs the same three values as the blocking overload; the task yields the response,
        ''' whose Body.getmseCombatArmsWeaponxClassResult holds the weapon array.
        ''' </summary>
        Public Function getmseCombatArmsWeaponxClassAsync(ByVal clientUserDto As DORMELIO.MseService.mseUserDto, ByVal _idClass As Integer, ByVal _isprimary As Boolean) As System.Threading.Tasks.Task(Of DORMELIO.MseService.getmseCombatArmsWeaponxClassResponse)
            Dim inValue As DORMELIO.MseService.getmseCombatArmsWeaponxClassRequest = New DORMELIO.MseService.getmseCombatArmsWeaponxClassRequest()
            inValue.Body = New DORMELIO.MseService.getmseCombatArmsWeaponxClassRequestBody()
            inValue.Body.clientUserDto = clientUserDto
            inValue.Body._idClass = _idClass
            inValue.Body._isprimary = _isprimary
            Return CType(Me,DORMELIO.MseService.WebServiceSoap).getmseCombatArmsWeaponxClassAsync(inValue)
        End Function
        
        ''' <summary>
        ''' Request-level save of key bindings; overloaded by name with the two-argument wrapper
        ''' below, which reaches the channel through this member.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Function UpdatemseCombatArmsKeyBinding(ByVal request As DORMELIO.MseService.UpdatemseCombatArmsKeyBindingRequest) As DORMELIO.MseService.UpdatemseCombatArmsKeyBindingResponse Implements DORMELIO.MseService.WebServiceSoap.UpdatemseCombatArmsKeyBinding
            Return MyBase.Channel.UpdatemseCombatArmsKeyBinding(request)
        End Function
        
        ''' <summary>
        ''' Sends the user and the edited binding DTO and returns the service's Boolean unchanged;
        ''' the wrapper never tests it, so a False result goes unnoticed unless the caller checks
        ''' it, while a transport failure throws instead of returning False.
        ''' </summary>
        Public Function UpdatemseCombatArmsKeyBinding(ByVal clientUserDto As DORMELIO.MseService.mseUserDto, ByVal clientKeyBinding As DORMELIO.MseService.mseCombatArmsKeyBindingDto) As Boolean
            Dim inValue As DORMELIO.MseService.UpdatemseCombatArmsKeyBindingRequest = New DORMELIO.MseService.UpdatemseCombatArmsKeyBindingRequest()
            inValue.Body = New DORMELIO.MseService.UpdatemseCombatArmsKeyBindingRequestBody()
            inValue.Body.clientUserDto = clientUserDto
            inValue.Body.clientKeyBinding = clientKeyBinding
            Dim retVal As DORMELIO.MseService.UpdatemseCombatArmsKeyBindingResponse = CType(Me,DORMELIO.MseService.WebServiceSoap).UpdatemseCombatArmsKeyBinding(inValue)
            Return retVal.Body.UpdatemseCombatArmsKeyBindingResult
        End Function
        
        ''' <summary>
        ''' Async request-level binding save; it returns the channel's task unchanged.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Function UpdatemseCombatArmsKeyBindingAsync(ByVal request As DORMELIO.MseService.UpdatemseCombatArmsKeyBindingRequest) As System.Threading.Tasks.Task(Of DORMELIO.MseService.UpdatemseCombatArmsKeyBindingResponse) Implements DORMELIO.MseService.WebServiceSoap.UpdatemseCombatArmsKeyBindingAsync
            Return MyBase.Channel.UpdatemseCombatArmsKeyBindingAsync(request)
        End Function
        
        ''' <summary>
        ''' After awaiting, Body.UpdatemseCombatArmsKeyBindingResult holds the Boolean; if the task
        ''' is never awaited, both the save result and any failure go unobserved.
        ''' </summary>
        Public Function UpdatemseCombatArmsKeyBindingAsync(ByVal clientUserDto As DORMELIO.MseService.mseUserDto, ByVal clientKeyBinding As DORMELIO.MseService.mseCombatArmsKeyBindingDto) As System.Threading.Tasks.Task(Of DORMELIO.MseService.UpdatemseCombatArmsKeyBindingResponse)
            Dim inValue As DORMELIO.MseService.UpdatemseCombatArmsKeyBindingRequest = New DORMELIO.MseService.UpdatemseCombatArmsKeyBindingRequest()
            inValue.Body = New DORMELIO.MseService.UpdatemseCombatArmsKeyBindingRequestBody()
            inValue.Body.clientUserDto = clientUserDto
            inValue.Body.clientKeyBinding = clientKeyBinding
            Return CType(Me,DORMELIO.MseService.WebServiceSoap).UpdatemseCombatArmsKeyBindingAsync(inValue)
        End Function
        
        ''' <summary>
        ''' Request-level macro save; the UpdatemseCombatArmsMacro wrapper reaches the channel
        ''' through this member via the interface cast.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Function UpdatemseCombatArmsMacro(ByVal request As DORMELIO.MseService.UpdatemseCombatArmsMacroRequest) As DORMELIO.MseService.UpdatemseCombatArmsMacroResponse Implements DORMELIO.MseService.WebServiceSoap.UpdatemseCombatArmsMacro
            Return MyBase.Channel.UpdatemseCombatArmsMacro(request)
        End Function
        
        ''' <summary>
        ''' Saves one macro and reports the outcome as the service's Boolean; compare
        ''' LiveUpdatemseCombatArmsMacro, which takes the same two arguments but returns a macro
        ''' DTO.
        ''' </summary>
        Public Function UpdatemseCombatArmsMacro(ByVal clientUserDto As DORMELIO.MseService.mseUserDto, ByVal clientCombatArmsMacro As DORMELIO.MseService.mseCombatArmsMacroDto) As Boolean
            Dim inValue As DORMELIO.MseService.UpdatemseCombatArmsMacroRequest = New DORMELIO.MseService.UpdatemseCombatArmsMacroRequest()
            inValue.Body = New DORMELIO.MseService.UpdatemseCombatArmsMacroRequestBody()
            inValue.Body.clientUserDto = clientUserDto
            inValue.Body.clientCombatArmsMacro = clientCombatArmsMacro
            Dim retVal As DORMELIO.MseService.UpdatemseCombatArmsMacroResponse = CType(Me,DORMELIO.MseService.WebServiceSoap).UpdatemseCombatArmsMacro(inValue)
            Return retVal.Body.UpdatemseCombatArmsMacroResult
        End Function
        
        ''' <summary>
        ''' Async request-level macro save returning the channel's task.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Function UpdatemseCombatArmsMacroAsync(ByVal request As DORMELIO.MseService.UpdatemseCombatArmsMacroRequest) As System.Threading.Tasks.Task(Of DORMELIO.MseService.UpdatemseCombatArmsMacroResponse) Implements DORMELIO.MseService.WebServiceSoap.UpdatemseCombatArmsMacroAsync
            Return MyBase.Channel.UpdatemseCombatArmsMacroAsync(request)
        End Function
        
        ''' <summary>
        ''' The awaited response carries the Boolean at Body.UpdatemseCombatArmsMacroResult; this
        ''' wrapper does not check it.
        ''' </summary>
        Public Function UpdatemseCombatArmsMacroAsync(ByVal clientUserDto As DORMELIO.MseService.mseUserDto, ByVal clientCombatArmsMacro As DORMELIO.MseService.mseCombatArmsMacroDto) As System.Threading.Tasks.Task(Of DORMELIO.MseService.UpdatemseCombatArmsMacroResponse)
            Dim inValue As DORMELIO.MseService.UpdatemseCombatArmsMacroRequest = New DORMELIO.MseService.UpdatemseCombatArmsMacroRequest()
            inValue.Body = New DORMELIO.MseService.UpdatemseCombatArmsMacroRequestBody()
            inValue.Body.clientUserDto = clientUserDto
            inValue.Body.clientCombatArmsMacro = clientCombatArmsMacro
            Return CType(Me,DORMELIO.MseService.WebServiceSoap).UpdatemseCombatArmsMacroAsync(inValue)
        End Function
        
        ''' <summary>
        ''' Request-level live macro update; overloaded by name with the two-argument wrapper, which
        ''' reaches it through the interface cast.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Function LiveUpdatemseCombatArmsMacro(ByVal request As DORMELIO.MseService.LiveUpdatemseCombatArmsMacroRequest) As DORMELIO.MseService.LiveUpdatemseCombatArmsMacroResponse Implements DORMELIO.MseService.WebServiceSoap.LiveUpdatemseCombatArmsMacro
            Return MyBase.Channel.LiveUpdatemseCombatArmsMacro(request)
        End Function
        
        ''' <summary>
        ''' Takes the same user and macro DTOs as UpdatemseCombatArmsMacro but returns an
        ''' mseCombatArmsMacroDto from the response instead of a Boolean; that object is
        ''' deserialized from the reply, so it is separate from the macro passed in.
        ''' </summary>
        Public Function LiveUpdatemseCombatArmsMacro(ByVal clientUserDto As DORMELIO.MseService.mseUserDto, ByVal clientCombatArmsMacro As DORMELIO.MseService.mseCombatArmsMacroDto) As DORMELIO.MseService.mseCombatArmsMacroDto
            Dim inValue As DORMELIO.MseService.LiveUpdatemseCombatArmsMacroRequest = New DORMELIO.MseService.LiveUpdatemseCombatArmsMacroRequest()
            inValue.Body = New DORMELIO.MseService.LiveUpdatemseCombatArmsMacroRequestBody()
            inValue.Body.clientUserDto = clientUserDto
            inValue.Body.clientCombatArmsMacro = clientCombatArmsMacro
            Dim retVal As DORMELIO.MseService.LiveUpdatemseCombatArmsMacroResponse = CType(Me,DORMELIO.MseService.WebServiceSoap).LiveUpdatemseCombatArmsMacro(inValue)
            Return retVal.Body.LiveUpdatemseCombatArmsMacroResult
        End Function
        
        ''' <summary>
        ''' Async request-level live update; the channel's task is returned without wrapping.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Function LiveUpdatemseCombatArmsMacroAsync(ByVal request As DORMELIO.MseService.LiveUpdatemseCombatArmsMacroRequest) As System.Threading.Tasks.Task(Of DORMELIO.MseService.LiveUpdatemseCombatArmsMacroResponse) Implements DORMELIO.MseService.WebServiceSoap.LiveUpdatemseCombatArmsMacroAsync
            Return MyBase.Channel.LiveUpdatemseCombatArmsMacroAsync(request)
        End Function
        
        ''' <summary>
        ''' After awaiting, the returned macro DTO is at Body.LiveUpdatemseCombatArmsMacroResult.
        ''' </summary>
        Public Function LiveUpdatemseCombatArmsMacroAsync(ByVal clientUserDto As DORMELIO.MseService.mseUserDto, ByVal clientCombatArmsMacro As DORMELIO.MseService.mseCombatArmsMacroDto) As System.Threading.Tasks.Task(Of DORMELIO.MseService.LiveUpdatemseCombatArmsMacroResponse)
            Dim inValue As DORMELIO.MseService.LiveUpdatemseCombatArmsMacroRequest = New DORMELIO.MseService.LiveUpdatemseCombatArmsMacroRequest()
            inValue.Body = New DORMELIO.MseService.LiveUpdatemseCombatArmsMacroRequestBody()
            inValue.Body.clientUserDto = clientUserDto
            inValue.Body.clientCombatArmsMacro = clientCombatArmsMacro
            Return CType(Me,DORMELIO.MseService.WebServiceSoap).LiveUpdatemseCombatArmsMacroAsync(inValue)
        End Function
        
        ''' <summary>
        ''' Request-level profile save, reached by the UpdatemseCombatArmsProfile wrapper through
        ''' the interface cast.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Function UpdatemseCombatArmsProfile(ByVal request As DORMELIO.MseService.UpdatemseCombatArmsProfileRequest) As DORMELIO.MseService.UpdatemseCombatArmsProfileResponse Implements DORMELIO.MseService.WebServiceSoap.UpdatemseCombatArmsProfile
            Return MyBase.Channel.UpdatemseCombatArmsProfile(request)
        End Function
        
        ''' <summary>
        ''' Sends one mseCombatArmsProfileDto, the element type of the array getmseCombatArmsProfile
        ''' loads, and returns the service's Boolean without checking it.
        ''' </summary>
        Public Function UpdatemseCombatArmsProfile(ByVal clientUserDto As DORMELIO.MseService.mseUserDto, ByVal clientCombatArmsProfile As DORMELIO.MseService.mseCombatArmsProfileDto) As Boolean
            Dim inValue As DORMELIO.MseService.UpdatemseCombatArmsProfileRequest = New DORMELIO.MseService.UpdatemseCombatArmsProfileRequest()
            inValue.Body = New DORMELIO.MseService.UpdatemseCombatArmsProfileRequestBody()
            inValue.Body.clientUserDto = clientUserDto
            inValue.Body.clientCombatArmsProfile = clientCombatArmsProfile
            Dim retVal As DORMELIO.MseService.UpdatemseCombatArmsProfileResponse = CType(Me,DORMELIO.MseService.WebServiceSoap).UpdatemseCombatArmsProfile(inValue)
            Return retVal.Body.UpdatemseCombatArmsProfileResult
        End Function
        
        ''' <summary>
        ''' Async request-level profile save returning the channel's task unchanged.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Function UpdatemseCombatArmsProfileAsync(ByVal request As DORMELIO.MseService.UpdatemseCombatArmsProfileRequest) As System.Threading.Tasks.Task(Of DORMELIO.MseService.UpdatemseCombatArmsProfileResponse) Implements DORMELIO.MseService.WebServiceSoap.UpdatemseCombatArmsProfileAsync
            Return MyBase.Channel.UpdatemseCombatArmsProfileAsync(request)
        End Function
        
        ''' <summary>
        ''' Read Body.UpdatemseCombatArmsProfileResult after awaiting to learn whether the service
        ''' reported the save as successful.
        ''' </summary>
        Public Function UpdatemseCombatArmsProfileAsync(ByVal clientUserDto As DORMELIO.MseService.mseUserDto, ByVal clientCombatArmsProfile As DORMELIO.MseService.mseCombatArmsProfileDto) As System.Threading.Tasks.Task(Of DORMELIO.MseService.UpdatemseCombatArmsProfileResponse)
            Dim inValue As DORMELIO.MseService.UpdatemseCombatArmsProfileRequest = New DORMELIO.MseService.UpdatemseCombatArmsProfileRequest()
            inValue.Body = New DORMELIO.MseService.UpdatemseCombatArmsProfileRequestBody()
            inValue.Body.clientUserDto = clientUserDto
            inValue.Body.clientCombatArmsProfile = clientCombatArmsProfile
            Return CType(Me,DORMELIO.MseService.WebServiceSoap).UpdatemseCombatArmsProfileAsync(inValue)
        End Function
        
        ''' <summary>
        ''' Request-level options save, reached by the UpdatemseCombatArmsUserOption wrapper through
        ''' the interface cast.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Function UpdatemseCombatArmsUserOption(ByVal request As DORMELIO.MseService.UpdatemseCombatArmsUserOptionRequest) As DORMELIO.MseService.UpdatemseCombatArmsUserOptionResponse Implements DORMELIO.MseService.WebServiceSoap.UpdatemseCombatArmsUserOption
            Return MyBase.Channel.UpdatemseCombatArmsUserOption(request)
        End Function
        
        ''' <summary>
        ''' Sends back an options DTO of the type getmseCombatArmsUserOption loads and returns the
        ''' service's Boolean; a transport failure throws rather than returning False.
        ''' </summary>
        Public Function UpdatemseCombatArmsUserOption(ByVal clientUserDto As DORMELIO.MseService.mseUserDto, ByVal clientCombatArmsUserOption As DORMELIO.MseService.mseCombatArmsUserOptionDto) As Boolean
            Dim inValue As DORMELIO.MseService.UpdatemseCombatArmsUserOptionRequest = New DORMELIO.MseService.UpdatemseCombatArmsUserOptionRequest()
            inValue.Body = New DORMELIO.MseService.UpdatemseCombatArmsUserOptionRequestBody()
            inValue.Body.clientUserDto = clientUserDto
            inValue.Body.clientCombatArmsUserOption = clientCombatArmsUserOption
            Dim retVal As DORMELIO.MseService.UpdatemseCombatArmsUserOptionResponse = CType(Me,DORMELIO.MseService.WebServiceSoap).UpdatemseCombatArmsUserOption(inValue)
            Return retVal.Body.UpdatemseCombatArmsUserOptionResult
        End Function
        
        ''' <summary>
        ''' Async request-level options save; the channel's task is returned as is, and the Boolean
        ''' is at Body.UpdatemseCombatArmsUserOptionResult once it completes.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Function UpdatemseCombatArmsUserOptionAsync(ByVal request As DORMELIO.MseService.UpdatemseCombatArmsUserOptionRequest) As System.Threading.Tasks.Task(Of DORMELIO.MseService.UpdatemseCombatArmsUserOptionResponse) Implements DORMELIO.MseService.WebServiceSoap.UpdatemseCombatArmsUserOptionAsync
            Return MyBase.Channel.UpdatemseCombatArmsUserOptionAsync(request)
        End Function
        
    End Class
    
End Namespace
