Option Strict On
Option Explicit On

Imports System
Imports System.ServiceModel

Namespace MseService
    
    Partial Public Class WebServiceSoapClient
        Inherits System.ServiceModel.ClientBase(Of DORMELIO.MseService.WebServiceSoap)
        Implements DORMELIO.MseService.WebServiceSoap
        
        ''' <summary>
        ''' Explicit implementation of the contract's UpdateOptions_display operation. It takes the
        ''' complete message-contract request and passes it unchanged to the typed channel that
        ''' ClientBase keeps for this endpoint. EditorBrowsable Advanced hides it from default
        ''' IntelliSense lists, so callers normally use the wrapper below, which takes only an
        ''' mseUserDto.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Function MseService_WebServiceSoap_UpdateOptions_display(ByVal request As DORMELIO.MseService.UpdateOptions_displayRequest) As DORMELIO.MseService.UpdateOptions_displayResponse Implements DORMELIO.MseService.WebServiceSoap.UpdateOptions_display
            ' Nothing here catches errors. A SOAP fault or communication failure raised by the
            ' channel call goes straight up through the public wrapper to its caller.
            Return MyBase.Channel.UpdateOptions_display(request)
        End Function
        
        ''' <summary>
        ''' Blocking wrapper for the display-options update. It packs the DTO into a request, sends
        ''' it, waits for the reply and returns the mseUserDto found in the response body rather
        ''' than the argument it was given.
        ''' </summary>
        Public Function UpdateOptions_display(ByVal clientUserDto As DORMELIO.MseService.mseUserDto) As DORMELIO.MseService.mseUserDto
            Dim inValue As DORMELIO.MseService.UpdateOptions_displayRequest = New DORMELIO.MseService.UpdateOptions_displayRequest()
            ' The request carries its parameters in a separate body object that mirrors the SOAP
            ' body. The DTO is not checked, so a Nothing argument is placed into the body as it
            ' is.
            inValue.Body = New DORMELIO.MseService.UpdateOptions_displayRequestBody()
            inValue.Body.clientUserDto = clientUserDto
            ' The cast to WebServiceSoap is what reaches the explicit implementation above. That
            ' method is bound to the interface member under a different name, and the only class
            ' member named UpdateOptions_display takes an mseUserDto, so under Option Strict a
            ' direct call with a request would not compile.
            Dim retVal As DORMELIO.MseService.UpdateOptions_displayResponse = CType(Me,DORMELIO.MseService.WebServiceSoap).UpdateOptions_display(inValue)
            ' Only the result field of the response body is handed back; the response wrapper
            ' itself is dropped.
            Return retVal.Body.UpdateOptions_displayResult
        End Function
        
        ''' <summary>
        ''' Task-based counterpart of the forwarding method above: it returns the channel's task for
        ''' the same request type without awaiting it.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Function MseService_WebServiceSoap_UpdateOptions_displayAsync(ByVal request As DORMELIO.MseService.UpdateOptions_displayRequest) As System.Threading.Tasks.Task(Of DORMELIO.MseService.UpdateOptions_displayResponse) Implements DORMELIO.MseService.WebServiceSoap.UpdateOptions_displayAsync
            Return MyBase.Channel.UpdateOptions_displayAsync(request)
        End Function
        
        ''' <summary>
        ''' Asynchronous wrapper. It builds the same request as the blocking form but returns the
        ''' task of the whole response wrapper, so awaiting code must read
        ''' Body.UpdateOptions_displayResult itself.
        ''' </summary>
        Public Function UpdateOptions_displayAsync(ByVal clientUserDto As DORMELIO.MseService.mseUserDto) As System.Threading.Tasks.Task(Of DORMELIO.MseService.UpdateOptions_displayResponse)
            Dim inValue As DORMELIO.MseService.UpdateOptions_displayRequest = New DORMELIO.MseService.UpdateOptions_displayRequest()
            inValue.Body = New DORMELIO.MseService.UpdateOptions_displayRequestBody()
            inValue.Body.clientUserDto = clientUserDto
            ' The channel's task is returned directly, with no await or continuation here, so the
            ' caller's own await decides where completion resumes.
            Return CType(Me,DORMELIO.MseService.WebServiceSoap).UpdateOptions_displayAsync(inValue)
        End Function
        
        ''' <summary>
        ''' Forwards the live-options request to the channel, in the same role the display pair
        ''' plays for display options.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Function MseService_WebServiceSoap_UpdateOptions_live(ByVal request As DORMELIO.MseService.UpdateOptions_liveRequest) As DORMELIO.MseService.UpdateOptions_liveResponse Implements DORMELIO.MseService.WebServiceSoap.UpdateOptions_live
            Return MyBase.Channel.UpdateOptions_live(request)
        End Function
        
        ''' <summary>
        ''' Sends the DTO as a live-options update and returns the mseUserDto from the response
        ''' body. No field of the DTO is validated before sending.
        ''' </summary>
        Public Function UpdateOptions_live(ByVal clientUserDto As DORMELIO.MseService.mseUserDto) As DORMELIO.MseService.mseUserDto
            Dim inValue As DORMELIO.MseService.UpdateOptions_liveRequest = New DORMELIO.MseService.UpdateOptions_liveRequest()
            inValue.Body = New DORMELIO.MseService.UpdateOptions_liveRequestBody()
            inValue.Body.clientUserDto = clientUserDto
            ' Goes through the interface cast for the same name-binding reason as the display
            ' update.
            Dim retVal As DORMELIO.MseService.UpdateOptions_liveResponse = CType(Me,DORMELIO.MseService.WebServiceSoap).UpdateOptions_live(inValue)
            ' The caller receives the user DTO taken from the response body, not the one it passed
            ' in.
            Return retVal.Body.UpdateOptions_liveResult
        End Function
        
        ''' <summary>
        ''' Task-based pass-through for the live-options request, hidden from normal IntelliSense
        ''' like the blocking one.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Function MseService_WebServiceSoap_UpdateOptions_liveAsync(ByVal request As DORMELIO.MseService.UpdateOptions_liveRequest) As System.Threading.Tasks.Task(Of DORMELIO.MseService.UpdateOptions_liveResponse) Implements DORMELIO.MseService.WebServiceSoap.UpdateOptions_liveAsync
            Return MyBase.Channel.UpdateOptions_liveAsync(request)
        End Function
        
        ''' <summary>
        ''' Returns the task of the live response wrapper, so the unwrapped mseUserDto is at
        ''' Body.UpdateOptions_liveResult once the task completes.
        ''' </summary>
        Public Function UpdateOptions_liveAsync(ByVal clientUserDto As DORMELIO.MseService.mseUserDto) As System.Threading.Tasks.Task(Of DORMELIO.MseService.UpdateOptions_liveResponse)
            Dim inValue As DORMELIO.MseService.UpdateOptions_liveRequest = New DORMELIO.MseService.UpdateOptions_liveRequest()
            inValue.Body = New DORMELIO.MseService.UpdateOptions_liveRequestBody()
            inValue.Body.clientUserDto = clientUserDto
            ' Nothing here waits on or inspects the task before handing it back.
            Return CType(Me,DORMELIO.MseService.WebServiceSoap).UpdateOptions_liveAsync(inValue)
        End Function
        
        ''' <summary>
        ''' Forwards the skin-options request to the channel unchanged.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Function MseService_WebServiceSoap_UpdateOptions_skins(ByVal request As DORMELIO.MseService.UpdateOptions_skinsRequest) As DORMELIO.MseService.UpdateOptions_skinsResponse Implements DORMELIO.MseService.WebServiceSoap.UpdateOptions_skins
            Return MyBase.Channel.UpdateOptions_skins(request)
        End Function
        
        ''' <summary>
        ''' Third options update, with the same shape as the display and live calls: one mseUserDto
        ''' goes in and the service's mseUserDto comes back from the response body.
        ''' </summary>
        Public Function UpdateOptions_skins(ByVal clientUserDto As DORMELIO.MseService.mseUserDto) As DORMELIO.MseService.mseUserDto
            Dim inValue As DORMELIO.MseService.UpdateOptions_skinsRequest = New DORMELIO.MseService.UpdateOptions_skinsRequest()
            inValue.Body = New DORMELIO.MseService.UpdateOptions_skinsRequestBody()
            inValue.Body.clientUserDto = clientUserDto
            ' The skins request and response types are distinct from the display and live ones, so
            ' each wrapper must build its own request class even though the bodies hold the same
            ' single field.
            Dim retVal As DORMELIO.MseService.UpdateOptions_skinsResponse = CType(Me,DORMELIO.MseService.WebServiceSoap).UpdateOptions_skins(inValue)
            Return retVal.Body.UpdateOptions_skinsResult
        End Function
        
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Function MseService_WebServiceSoap_UpdateOptions_skinsAsync(ByVal request As DORMELIO.MseService.UpdateOptions_skinsRequest) As System.Threading.Tasks.Task(Of DORMELIO.MseService.UpdateOptions_skinsResponse) Implements DORMELIO.MseService.WebServiceSoap.UpdateOptions_skinsAsync
            Return MyBase.Channel.UpdateOptions_skinsAsync(request)
        End Function
        
        ''' <summary>
        ''' Asynchronous skins update. The result has to be read from Body.UpdateOptions_skinsResult
        ''' on the completed task.
        ''' </summary>
        Public Function UpdateOptions_skinsAsync(ByVal clientUserDto As DORMELIO.MseService.mseUserDto) As System.Threading.Tasks.Task(Of DORMELIO.MseService.UpdateOptions_skinsResponse)
            Dim inValue As DORMELIO.MseService.UpdateOptions_skinsRequest = New DORMELIO.MseService.UpdateOptions_skinsRequest()
            inValue.Body = New DORMELIO.MseService.UpdateOptions_skinsRequestBody()
            inValue.Body.clientUserDto = clientUserDto
            Return CType(Me,DORMELIO.MseService.WebServiceSoap).UpdateOptions_skinsAsync(inValue)
        End Function
        
        ''' <summary>
        ''' Forwards the delete request for a user to the channel unchanged.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Function MseService_WebServiceSoap_DeletemseUser(ByVal request As DORMELIO.MseService.DeletemseUserRequest) As DORMELIO.MseService.DeletemseUserResponse Implements DORMELIO.MseService.WebServiceSoap.DeletemseUser
            Return MyBase.Channel.DeletemseUser(request)
        End Function
        
        ''' <summary>
        ''' Blocking delete. The user is identified only by the DTO passed in, and the Boolean
        ''' result is whatever the service returns in the response body; this method adds no meaning
        ''' to true or false.
        ''' </summary>
        Public Function DeletemseUser(ByVal clientUserDto As DORMELIO.MseService.mseUserDto) As Boolean
            Dim inValue As DORMELIO.MseService.DeletemseUserRequest = New DORMELIO.MseService.DeletemseUserRequest()
            inValue.Body = New DORMELIO.MseService.DeletemseUserRequestBody()
            inValue.Body.clientUserDto = clientUserDto
            ' Routed through the interface cast because the implementing method carries a
            ' different name.
            Dim retVal As DORMELIO.MseService.DeletemseUserResponse = CType(Me,DORMELIO.MseService.WebServiceSoap).DeletemseUser(inValue)
            ' A failed call raises an exception before this line is reached, so the Boolean
            ' reflects only calls that completed and returned a response.
            Return retVal.Body.DeletemseUserResult
        End Function
        
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Function MseService_WebServiceSoap_DeletemseUserAsync(ByVal request As DORMELIO.MseService.DeletemseUserRequest) As System.Threading.Tasks.Task(Of DORMELIO.MseService.DeletemseUserResponse) Implements DORMELIO.MseService.WebServiceSoap.DeletemseUserAsync
            Return MyBase.Channel.DeletemseUserAsync(request)
        End Function
        
        ''' <summary>
        ''' Asynchronous delete. The returned task carries the response wrapper, and the Boolean is
        ''' found at Body.DeletemseUserResult.
        ''' </summary>
        Public Function DeletemseUserAsync(ByVal clientUserDto As DORMELIO.MseService.mseUserDto) As System.Threading.Tasks.Task(Of DORMELIO.MseService.DeletemseUserResponse)
            Dim inValue As DORMELIO.MseService.DeletemseUserRequest = New DORMELIO.MseService.DeletemseUserRequest()
            inValue.Body = New DORMELIO.MseService.DeletemseUserRequestBody()
            inValue.Body.clientUserDto = clientUserDto
            Return CType(Me,DORMELIO.MseService.WebServiceSoap).DeletemseUserAsync(inValue)
        End Function
        
        ''' <summary>
        ''' Forwards the user-update request to the channel unchanged.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Function MseService_WebServiceSoap_UpdateUser(ByVal request As DORMELIO.MseService.UpdateUserRequest) As DORMELIO.MseService.UpdateUserResponse Implements DORMELIO.MseService.WebServiceSoap.UpdateUser
            Return MyBase.Channel.UpdateUser(request)
        End Function
        
        ''' <summary>
        ''' Blocking user update. Unlike the options updates, it returns only the Boolean from the
        ''' response body and not a user DTO, so any changed user state must be fetched again
        ''' through another call.
        ''' </summary>
        Public Function UpdateUser(ByVal clientUserDto As DORMELIO.MseService.mseUserDto) As Boolean
            Dim inValue As DORMELIO.MseService.UpdateUserRequest = New DORMELIO.MseService.UpdateUserRequest()
            inValue.Body = New DORMELIO.MseService.UpdateUserRequestBody()
            inValue.Body.clientUserDto = clientUserDto
            ' The request body holds just the user DTO, with no separate options object.
            Dim retVal As DORMELIO.MseService.UpdateUserResponse = CType(Me,DORMELIO.MseService.WebServiceSoap).UpdateUser(inValue)
            Return retVal.Body.UpdateUserResult
        End Function
        
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Function MseService_WebServiceSoap_UpdateUserAsync(ByVal request As DORMELIO.MseService.UpdateUserRequest) As System.Threading.Tasks.Task(Of DORMELIO.MseService.UpdateUserResponse) Implements DORMELIO.MseService.WebServiceSoap.UpdateUserAsync
            Return MyBase.Channel.UpdateUserAsync(request)
        End Function
        
        ''' <summary>
        ''' Asynchronous user update. Awaiting code reads Body.UpdateUserResult from the response
        ''' wrapper.
        ''' </summary>
        Public Function UpdateUserAsync(ByVal clientUserDto As DORMELIO.MseService.mseUserDto) As System.Threading.Tasks.Task(Of DORMELIO.MseService.UpdateUserResponse)
            Dim inValue As DORMELIO.MseService.UpdateUserRequest = New DORMELIO.MseService.UpdateUserRequest()
            inValue.Body = New DORMELIO.MseService.UpdateUserRequestBody()
            inValue.Body.clientUserDto = clientUserDto
            Return CType(Me,DORMELIO.MseService.WebServiceSoap).UpdateUserAsync(inValue)
        End Function
        
        ''' <summary>
        ''' Forwards the macro-list request to the channel unchanged.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Function MseService_WebServiceSoap_getmseArma3Macro(ByVal request As DORMELIO.MseService.getmseArma3MacroRequest) As DORMELIO.MseService.getmseArma3MacroResponse Implements DORMELIO.MseService.WebServiceSoap.getmseArma3Macro
            Return MyBase.Channel.getmseArma3Macro(request)
        End Function
        
        ''' <summary>
        ''' Blocking read of the macros for the user described by the DTO. It returns the
        ''' ArrayOfMseArma3MacroDto from the response body as it is, and no filtering or ordering
        ''' happens on this side.
        ''' </summary>
        Public Function getmseArma3Macro(ByVal clientUserDto As DORMELIO.MseService.mseUserDto) As DORMELIO.MseService.ArrayOfMseArma3MacroDto
            Dim inValue As DORMELIO.MseService.getmseArma3MacroRequest = New DORMELIO.MseService.getmseArma3MacroRequest()
            inValue.Body = New DORMELIO.MseService.getmseArma3MacroRequestBody()
            inValue.Body.clientUserDto = clientUserDto
            ' The DTO acts only as the query key here; nothing in this wrapper writes back to it.
            Dim retVal As DORMELIO.MseService.getmseArma3MacroResponse = CType(Me,DORMELIO.MseService.WebServiceSoap).getmseArma3Macro(inValue)
            Return retVal.Body.getmseArma3MacroResult
        End Function
        
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Function MseService_WebServiceSoap_getmseArma3MacroAsync(ByVal request As DORMELIO.MseService.getmseArma3MacroRequest) As System.Threading.Tasks.Task(Of DORMELIO.MseService.getmseArma3MacroResponse) Implements DORMELIO.MseService.WebServiceSoap.getmseArma3MacroAsync
            Return MyBase.Channel.getmseArma3MacroAsync(request)
        End Function
        
        ''' <summary>
        ''' Asynchronous macro read. The collection is at Body.getmseArma3MacroResult of the
        ''' completed response.
        ''' </summary>
        Public Function getmseArma3MacroAsync(ByVal clientUserDto As DORMELIO.MseService.mseUserDto) As System.Threading.Tasks.Task(Of DORMELIO.MseService.getmseArma3MacroResponse)
            Dim inValue As DORMELIO.MseService.getmseArma3MacroRequest = New DORMELIO.MseService.getmseArma3MacroRequest()
            inValue.Body = New DORMELIO.MseService.getmseArma3MacroRequestBody()
            inValue.Body.clientUserDto = clientUserDto
            Return CType(Me,DORMELIO.MseService.WebServiceSoap).getmseArma3MacroAsync(inValue)
        End Function
        
        ''' <summary>
        ''' Forwards the profile-list request to the channel unchanged.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Function MseService_WebServiceSoap_getmseArma3Profile(ByVal request As DORMELIO.MseService.getmseArma3ProfileRequest) As DORMELIO.MseService.getmseArma3ProfileResponse Implements DORMELIO.MseService.WebServiceSoap.getmseArma3Profile
            Return MyBase.Channel.getmseArma3Profile(request)
        End Function
        
        ''' <summary>
        ''' Blocking read of the user's profiles, returned as the ArrayOfMseArma3ProfileDto carried
        ''' in the response body.
        ''' </summary>
        Public Function getmseArma3Profile(ByVal clientUserDto As DORMELIO.MseService.mseUserDto) As DORMELIO.MseService.ArrayOfMseArma3ProfileDto
            Dim inValue As DORMELIO.MseService.getmseArma3ProfileRequest = New DORMELIO.MseService.getmseArma3ProfileRequest()
            inValue.Body = New DORMELIO.MseService.getmseArma3ProfileRequestBody()
            inValue.Body.clientUserDto = clientUserDto
            ' This call follows the same request-build, cast and unwrap steps as the other reads;
            ' only the request, response and result types change.
            Dim retVal As DORMELIO.MseService.getmseArma3ProfileResponse = CType(Me,DORMELIO.MseService.WebServiceSoap).getmseArma3Profile(inValue)
            Return retVal.Body.getmseArma3ProfileResult
        End Function
        
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Function MseService_WebServiceSoap_getmseArma3ProfileAsync(ByVal request As DORMELIO.MseService.getmseArma3ProfileRequest) As System.Threading.Tasks.Task(Of DORMELIO.MseService.getmseArma3ProfileResponse) Implements DORMELIO.MseService.WebServiceSoap.getmseArma3ProfileAsync
            Return MyBase.Channel.getmseArma3ProfileAsync(request)
        End Function
        
        ''' <summary>
        ''' Asynchronous profile read, returning the task of the whole response wrapper.
        ''' </summary>
        Public Function getmseArma3ProfileAsync(ByVal clientUserDto As DORMELIO.MseService.mseUserDto) As System.Threading.Tasks.Task(Of DORMELIO.MseService.getmseArma3ProfileResponse)
            Dim inValue As DORMELIO.MseService.getmseArma3ProfileRequest = New DORMELIO.MseService.getmseArma3ProfileRequest()
            inValue.Body = New DORMELIO.MseService.getmseArma3ProfileRequestBody()
            inValue.Body.clientUserDto = clientUserDto
            Return CType(Me,DORMELIO.MseService.WebServiceSoap).getmseArma3ProfileAsync(inValue)
        End Function
        
        ''' <summary>
        ''' Forwards the class-list request to the channel unchanged.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Function MseService_WebServiceSoap_getmseArma3Class(ByVal request As DORMELIO.MseService.getmseArma3ClassRequest) As DORMELIO.MseService.getmseArma3ClassResponse Implements DORMELIO.MseService.WebServiceSoap.getmseArma3Class
            Return MyBase.Channel.getmseArma3Class(request)
        End Function
        
        ''' <summary>
        ''' Blocking read of the user's classes as an ArrayOfMseArma3ClassDto. Its elements are a
        ''' separate list from the weapons that the per-class weapon query further down returns.
        ''' </summary>
        Public Function getmseArma3Class(ByVal clientUserDto As DORMELIO.MseService.mseUserDto) As DORMELIO.MseService.ArrayOfMseArma3ClassDto
            Dim inValue As DORMELIO.MseService.getmseArma3ClassRequest = New DORMELIO.MseService.getmseArma3ClassRequest()
            inValue.Body = New DORMELIO.MseService.getmseArma3ClassRequestBody()
            inValue.Body.clientUserDto = clientUserDto
            Dim retVal As DORMELIO.MseService.getmseArma3ClassResponse = CType(Me,DORMELIO.MseService.WebServiceSoap).getmseArma3Class(inValue)
            Return retVal.Body.getmseArma3ClassResult
        End Function
        
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Function MseService_WebServiceSoap_getmseArma3ClassAsync(ByVal request As DORMELIO.MseService.getmseArma3ClassRequest) As System.Threading.Tasks.Task(Of DORMELIO.MseService.getmseArma3ClassResponse) Implements DORMELIO.MseService.WebServiceSoap.getmseArma3ClassAsync
            Return MyBase.Channel.getmseArma3ClassAsync(request)
        End Function
        
        ''' <summary>
        ''' Asynchronous class read. The list is at Body.getmseArma3ClassResult once the task
        ''' completes.
        ''' </summary>
        Public Function getmseArma3ClassAsync(ByVal clientUserDto As DORMELIO.MseService.mseUserDto) As System.Threading.Tasks.Task(Of DORMELIO.MseService.getmseArma3ClassResponse)
            Dim inValue As DORMELIO.MseService.getmseArma3ClassRequest = New DORMELIO.MseService.getmseArma3ClassRequest()
            inValue.Body = New DORMELIO.MseService.getmseArma3ClassRequestBody()
            inValue.Body.clientUserDto = clientUserDto
            Return CType(Me,DORMELIO.MseService.WebServiceSoap).getmseArma3ClassAsync(inValue)
        End Function
        
        ''' <summary>
        ''' Forwards the weapon-list request to the channel unchanged.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Function MseService_WebServiceSoap_getmseArma3Weapon(ByVal request As DORMELIO.MseService.getmseArma3WeaponRequest) As DORMELIO.MseService.getmseArma3WeaponResponse Implements DORMELIO.MseService.WebServiceSoap.getmseArma3Weapon
            Return MyBase.Channel.getmseArma3Weapon(request)
        End Function
        
        ''' <summary>
        ''' Blocking read of every weapon for the user, with no class or primary filter. Compare it
        ''' with getmseArma3WeaponxClass, which returns the same array type but takes those two
        ''' extra arguments.
        ''' </summary>
        Public Function getmseArma3Weapon(ByVal clientUserDto As DORMELIO.MseService.mseUserDto) As DORMELIO.MseService.ArrayOfMseArma3WeaponDto
            Dim inValue As DORMELIO.MseService.getmseArma3WeaponRequest = New DORMELIO.MseService.getmseArma3WeaponRequest()
            inValue.Body = New DORMELIO.MseService.getmseArma3WeaponRequestBody()
            inValue.Body.clientUserDto = clientUserDto
            Dim retVal As DORMELIO.MseService.getmseArma3WeaponResponse = CType(Me,DORMELIO.MseService.WebServiceSoap).getmseArma3Weapon(inValue)
            Return retVal.Body.getmseArma3WeaponResult
        End Function
        
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Function MseService_WebServiceSoap_getmseArma3WeaponAsync(ByVal request As DORMELIO.MseService.getmseArma3WeaponRequest) As System.Threading.Tasks.Task(Of DORMELIO.MseService.getmseArma3WeaponResponse) Implements DORMELIO.MseService.WebServiceSoap.getmseArma3WeaponAsync
            Return MyBase.Channel.getmseArma3WeaponAsync(request)
        End Function
        
        ''' <summary>
        ''' Asynchronous weapon read, unwrapped by the caller from Body.getmseArma3WeaponResult.
        ''' </summary>
        Public Function getmseArma3WeaponAsync(ByVal clientUserDto As DORMELIO.MseService.mseUserDto) As System.Threading.Tasks.Task(Of DORMELIO.MseService.getmseArma3WeaponResponse)
            Dim inValue As DORMELIO.MseService.getmseArma3WeaponRequest = New DORMELIO.MseService.getmseArma3WeaponRequest()
            inValue.Body = New DORMELIO.MseService.getmseArma3WeaponRequestBody()
            inValue.Body.clientUserDto = clientUserDto
            Return CType(Me,DORMELIO.MseService.WebServiceSoap).getmseArma3WeaponAsync(inValue)
        End Function
        
        ''' <summary>
        ''' Forwards the user-option request to the channel unchanged.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Function MseService_WebServiceSoap_getmseArma3UserOption(ByVal request As DORMELIO.MseService.getmseArma3UserOptionRequest) As DORMELIO.MseService.getmseArma3UserOptionResponse Implements DORMELIO.MseService.WebServiceSoap.getmseArma3UserOption
            Return MyBase.Channel.getmseArma3UserOption(request)
        End Function
        
        ''' <summary>
        ''' Blocking read of the user's options. Unlike the list reads, it returns a single
        ''' mseArma3UserOptionDto from the response body.
        ''' </summary>
        Public Function getmseArma3UserOption(ByVal clientUserDto As DORMELIO.MseService.mseUserDto) As DORMELIO.MseService.mseArma3UserOptionDto
            Dim inValue As DORMELIO.MseService.getmseArma3UserOptionRequest = New DORMELIO.MseService.getmseArma3UserOptionRequest()
            inValue.Body = New DORMELIO.MseService.getmseArma3UserOptionRequestBody()
            inValue.Body.clientUserDto = clientUserDto
            Dim retVal As DORMELIO.MseService.getmseArma3UserOptionResponse = CType(Me,DORMELIO.MseService.WebServiceSoap).getmseArma3UserOption(inValue)
            Return retVal.Body.getmseArma3UserOptionResult
        End Function
        
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Function MseService_WebServiceSoap_getmseArma3UserOptionAsync(ByVal request As DORMELIO.MseService.getmseArma3UserOptionRequest) As System.Threading.Tasks.Task(Of DORMELIO.MseService.getmseArma3UserOptionResponse) Implements DORMELIO.MseService.WebServiceSoap.getmseArma3UserOptionAsync
            Return MyBase.Channel.getmseArma3UserOptionAsync(request)
        End Function
        
        ''' <summary>
        ''' Asynchronous user-option read, returning the response wrapper's task.
        ''' </summary>
        Public Function getmseArma3UserOptionAsync(ByVal clientUserDto As DORMELIO.MseService.mseUserDto) As System.Threading.Tasks.Task(Of DORMELIO.MseService.getmseArma3UserOptionResponse)
            Dim inValue As DORMELIO.MseService.getmseArma3UserOptionRequest = New DORMELIO.MseService.getmseArma3UserOptionRequest()
            inValue.Body = New DORMELIO.MseService.getmseArma3UserOptionRequestBody()
            inValue.Body.clientUserDto = clientUserDto
            Return CType(Me,DORMELIO.MseService.WebServiceSoap).getmseArma3UserOptionAsync(inValue)
        End Function
        
        ''' <summary>
        ''' Forwards the revive-macro request to the channel unchanged.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Function MseService_WebServiceSoap_getmseArma3ReviveMacro(ByVal request As DORMELIO.MseService.getmseArma3ReviveMacroRequest) As DORMELIO.MseService.getmseArma3ReviveMacroResponse Implements DORMELIO.MseService.WebServiceSoap.getmseArma3ReviveMacro
            Return MyBase.Channel.getmseArma3ReviveMacro(request)
        End Function
        
        ''' <summary>
        ''' Blocking read that returns one mseArma3ReviveMacroDto for the user instead of a
        ''' collection. It is a separate call from the general macro list.
        ''' </summary>
        Public Function getmseArma3ReviveMacro(ByVal clientUserDto As DORMELIO.MseService.mseUserDto) As DORMELIO.MseService.mseArma3ReviveMacroDto
            Dim inValue As DORMELIO.MseService.getmseArma3ReviveMacroRequest = New DORMELIO.MseService.getmseArma3ReviveMacroRequest()
            inValue.Body = New DORMELIO.MseService.getmseArma3ReviveMacroRequestBody()
            inValue.Body.clientUserDto = clientUserDto
            Dim retVal As DORMELIO.MseService.getmseArma3ReviveMacroResponse = CType(Me,DORMELIO.MseService.WebServiceSoap).getmseArma3ReviveMacro(inValue)
            Return retVal.Body.getmseArma3ReviveMacroResult
        End Function
        
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Function MseService_WebServiceSoap_getmseArma3ReviveMacroAsync(ByVal request As DORMELIO.MseService.getmseArma3ReviveMacroRequest) As System.Threading.Tasks.Task(Of DORMELIO.MseService.getmseArma3ReviveMacroResponse) Implements DORMELIO.MseService.WebServiceSoap.getmseArma3ReviveMacroAsync
            Return MyBase.Channel.getmseArma3ReviveMacroAsync(request)
        End Function
        
        ''' <summary>
        ''' Asynchronous revive-macro read. The DTO is found at Body.getmseArma3ReviveMacroResult.
        ''' </summary>
        Public Function getmseArma3ReviveMacroAsync(ByVal clientUserDto As DORMELIO.MseService.mseUserDto) As System.Threading.Tasks.Task(Of DORMELIO.MseService.getmseArma3ReviveMacroResponse)
            Dim inValue As DORMELIO.MseService.getmseArma3ReviveMacroRequest = New DORMELIO.MseService.getmseArma3ReviveMacroRequest()
            inValue.Body = New DORMELIO.MseService.getmseArma3ReviveMacroRequestBody()
            inValue.Body.clientUserDto = clientUserDto
            Return CType(Me,DORMELIO.MseService.WebServiceSoap).getmseArma3ReviveMacroAsync(inValue)
        End Function
        
        ''' <summary>
        ''' Forwards the auto-spot-macro request to the channel unchanged.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Function MseService_WebServiceSoap_getmseArma3AutoSpotMacro(ByVal request As DORMELIO.MseService.getmseArma3AutoSpotMacroRequest) As DORMELIO.MseService.getmseArma3AutoSpotMacroResponse Implements DORMELIO.MseService.WebServiceSoap.getmseArma3AutoSpotMacro
            Return MyBase.Channel.getmseArma3AutoSpotMacro(request)
        End Function
        
        ''' <summary>
        ''' Blocking read that returns a single mseArma3AutoSpotMacroDto taken from the response
        ''' body.
        ''' </summary>
        Public Function getmseArma3AutoSpotMacro(ByVal clientUserDto As DORMELIO.MseService.mseUserDto) As DORMELIO.MseService.mseArma3AutoSpotMacroDto
            Dim inValue As DORMELIO.MseService.getmseArma3AutoSpotMacroRequest = New DORMELIO.MseService.getmseArma3AutoSpotMacroRequest()
            inValue.Body = New DORMELIO.MseService.getmseArma3AutoSpotMacroRequestBody()
            inValue.Body.clientUserDto = clientUserDto
            Dim retVal As DORMELIO.MseService.getmseArma3AutoSpotMacroResponse = CType(Me,DORMELIO.MseService.WebServiceSoap).getmseArma3AutoSpotMacro(inValue)
            Return retVal.Body.getmseArma3AutoSpotMacroResult
        End Function
        
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Function MseService_WebServiceSoap_getmseArma3AutoSpotMacroAsync(ByVal request As DORMELIO.MseService.getmseArma3AutoSpotMacroRequest) As System.Threading.Tasks.Task(Of DORMELIO.MseService.getmseArma3AutoSpotMacroResponse) Implements DORMELIO.MseService.WebServiceSoap.getmseArma3AutoSpotMacroAsync
            Return MyBase.Channel.getmseArma3AutoSpotMacroAsync(request)
        End Function
        
        ''' <summary>
        ''' Asynchronous auto-spot-macro read, returning the task without awaiting it.
        ''' </summary>
        Public Function getmseArma3AutoSpotMacroAsync(ByVal clientUserDto As DORMELIO.MseService.mseUserDto) As System.Threading.Tasks.Task(Of DORMELIO.MseService.getmseArma3AutoSpotMacroResponse)
            Dim inValue As DORMELIO.MseService.getmseArma3AutoSpotMacroRequest = New DORMELIO.MseService.getmseArma3AutoSpotMacroRequest()
            inValue.Body = New DORMELIO.MseService.getmseArma3AutoSpotMacroRequestBody()
            inValue.Body.clientUserDto = clientUserDto
            Return CType(Me,DORMELIO.MseService.WebServiceSoap).getmseArma3AutoSpotMacroAsync(inValue)
        End Function
        
        ''' <summary>
        ''' Forwards the turn-macro request to the channel unchanged.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Function MseService_WebServiceSoap_getmseArma3TurnMacro(ByVal request As DORMELIO.MseService.getmseArma3TurnMacroRequest) As DORMELIO.MseService.getmseArma3TurnMacroResponse Implements DORMELIO.MseService.WebServiceSoap.getmseArma3TurnMacro
            Return MyBase.Channel.getmseArma3TurnMacro(request)
        End Function
        
        ''' <summary>
        ''' Blocking read that returns a single mseArma3TurnMacroDto for the user.
        ''' </summary>
        Public Function getmseArma3TurnMacro(ByVal clientUserDto As DORMELIO.MseService.mseUserDto) As DORMELIO.MseService.mseArma3TurnMacroDto
            Dim inValue As DORMELIO.MseService.getmseArma3TurnMacroRequest = New DORMELIO.MseService.getmseArma3TurnMacroRequest()
            inValue.Body = New DORMELIO.MseService.getmseArma3TurnMacroRequestBody()
            inValue.Body.clientUserDto = clientUserDto
            Dim retVal As DORMELIO.MseService.getmseArma3TurnMacroResponse = CType(Me,DORMELIO.MseService.WebServiceSoap).getmseArma3TurnMacro(inValue)
            Return retVal.Body.getmseArma3TurnMacroResult
        End Function
        
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Function MseService_WebServiceSoap_getmseArma3TurnMacroAsync(ByVal request As DORMELIO.MseService.getmseArma3TurnMacroRequest) As System.Threading.Tasks.Task(Of DORMELIO.MseService.getmseArma3TurnMacroResponse) Implements DORMELIO.MseService.WebServiceSoap.getmseArma3TurnMacroAsync
            Return MyBase.Channel.getmseArma3TurnMacroAsync(request)
        End Function
        
        ''' <summary>
        ''' Asynchronous turn-macro read. The caller unwraps Body.getmseArma3TurnMacroResult.
        ''' </summary>
        Public Function getmseArma3TurnMacroAsync(ByVal clientUserDto As DORMELIO.MseService.mseUserDto) As System.Threading.Tasks.Task(Of DORMELIO.MseService.getmseArma3TurnMacroResponse)
            Dim inValue As DORMELIO.MseService.getmseArma3TurnMacroRequest = New DORMELIO.MseService.getmseArma3TurnMacroRequest()
            inValue.Body = New DORMELIO.MseService.getmseArma3TurnMacroRequestBody()
            inValue.Body.clientUserDto = clientUserDto
            Return CType(Me,DORMELIO.MseService.WebServiceSoap).getmseArma3TurnMacroAsync(inValue)
        End Function
        
        ''' <summary>
        ''' Forwards the key-binding request to the channel unchanged.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Function MseService_WebServiceSoap_getmseArma3KeyBinding(ByVal request As DORMELIO.MseService.getmseArma3KeyBindingRequest) As DORMELIO.MseService.getmseArma3KeyBindingResponse Implements DORMELIO.MseService.WebServiceSoap.getmseArma3KeyBinding
            Return MyBase.Channel.getmseArma3KeyBinding(request)
        End Function
        
        ''' <summary>
        ''' Blocking read of the user's key binding as one mseArma3KeyBindingDto. The same DTO type
        ''' is what UpdatemseArma3KeyBinding sends back, so a read, edit and update sequence can
        ''' reuse the object this call returns.
        ''' </summary>
        Public Function getmseArma3KeyBinding(ByVal clientUserDto As DORMELIO.MseService.mseUserDto) As DORMELIO.MseService.mseArma3KeyBindingDto
            Dim inValue As DORMELIO.MseService.getmseArma3KeyBindingRequest = New DORMELIO.MseService.getmseArma3KeyBindingRequest()
            inValue.Body = New DORMELIO.MseService.getmseArma3KeyBindingRequestBody()
            inValue.Body.clientUserDto = clientUserDto
            Dim retVal As DORMELIO.MseService.getmseArma3KeyBindingResponse = CType(Me,DORMELIO.MseService.WebServiceSoap).getmseArma3KeyBinding(inValue)
            Return retVal.Body.getmseArma3KeyBindingResult
        End Function
        
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Function MseService_WebServiceSoap_getmseArma3KeyBindingAsync(ByVal request As DORMELIO.MseService.getmseArma3KeyBindingRequest) As System.Threading.Tasks.Task(Of DORMELIO.MseService.getmseArma3KeyBindingResponse) Implements DORMELIO.MseService.WebServiceSoap.getmseArma3KeyBindingAsync
            Return MyBase.Channel.getmseArma3KeyBindingAsync(request)
        End Function
        
        ''' <summary>
        ''' Asynchronous key-binding read, returning the response wrapper's task.
        ''' </summary>
        Public Function getmseArma3KeyBindingAsync(ByVal clientUserDto As DORMELIO.MseService.mseUserDto) As System.Threading.Tasks.Task(Of DORMELIO.MseService.getmseArma3KeyBindingResponse)
            Dim inValue As DORMELIO.MseService.getmseArma3KeyBindingRequest = New DORMELIO.MseService.getmseArma3KeyBindingRequest()
            inValue.Body = New DORMELIO.MseService.getmseArma3KeyBindingRequestBody()
            inValue.Body.clientUserDto = clientUserDto
            Return CType(Me,DORMELIO.MseService.WebServiceSoap).getmseArma3KeyBindingAsync(inValue)
        End Function
        
        ''' <summary>
        ''' Unlike the earlier pairs, this implementation is Public and shares its name with the
        ''' convenience overload below. Both are reachable as overloads told apart by parameter
        ''' types, and EditorBrowsable hides only this one from default IntelliSense.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Function getmseArma3WeaponxClass(ByVal request As DORMELIO.MseService.getmseArma3WeaponxClassRequest) As DORMELIO.MseService.getmseArma3WeaponxClassResponse Implements DORMELIO.MseService.WebServiceSoap.getmseArma3WeaponxClass
            ' Passes the request, with its class id and primary flag already in the body, straight
            ' to the channel.
            Return MyBase.Channel.getmseArma3WeaponxClass(request)
        End Function
        
        ''' <summary>
        ''' Blocking weapon query narrowed by a class id and a primary flag. It is the only read
        ''' that sends more than the user DTO.
        ''' </summary>
        Public Function getmseArma3WeaponxClass(ByVal clientUserDto As DORMELIO.MseService.mseUserDto, ByVal _idClass As Integer, ByVal _isprimary As Boolean) As DORMELIO.MseService.ArrayOfMseArma3WeaponDto
            Dim inValue As DORMELIO.MseService.getmseArma3WeaponxClassRequest = New DORMELIO.MseService.getmseArma3WeaponxClassRequest()
            inValue.Body = New DORMELIO.MseService.getmseArma3WeaponxClassRequestBody()
            inValue.Body.clientUserDto = clientUserDto
            ' _idClass and _isprimary are copied into the body unchanged. No range or existence
            ' check is made here, so any Integer value, including 0 or a negative one, is sent to
            ' the service.
            inValue.Body._idClass = _idClass
            inValue.Body._isprimary = _isprimary
            ' The cast is not needed for overload resolution here, because a request argument
            ' already selects the Public overload above, but it keeps the call on the interface
            ' path like every other wrapper.
            Dim retVal As DORMELIO.MseService.getmseArma3WeaponxClassResponse = CType(Me,DORMELIO.MseService.WebServiceSoap).getmseArma3WeaponxClass(inValue)
            ' Returns the same ArrayOfMseArma3WeaponDto type as the unfiltered weapon read.
            Return retVal.Body.getmseArma3WeaponxClassResult
        End Function
        
        ''' <summary>
        ''' Public task-based overload that takes a prepared request, sitting beside the convenience
        ''' overload that takes the separate arguments.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Function getmseArma3WeaponxClassAsync(ByVal request As DORMELIO.MseService.getmseArma3WeaponxClassRequest) As System.Threading.Tasks.Task(Of DORMELIO.MseService.getmseArma3WeaponxClassResponse) Implements DORMELIO.MseService.WebServiceSoap.getmseArma3WeaponxClassAsync
            Return MyBase.Channel.getmseArma3WeaponxClassAsync(request)
        End Function
        
        ''' <summary>
        ''' Asynchronous filtered weapon query. It fills all three body fields just as the blocking
        ''' form does and returns the response wrapper's task.
        ''' </summary>
        Public Function getmseArma3WeaponxClassAsync(ByVal clientUserDto As DORMELIO.MseService.mseUserDto, ByVal _idClass As Integer, ByVal _isprimary As Boolean) As System.Threading.Tasks.Task(Of DORMELIO.MseService.getmseArma3WeaponxClassResponse)
            Dim inValue As DORMELIO.MseService.getmseArma3WeaponxClassRequest = New DORMELIO.MseService.getmseArma3WeaponxClassRequest()
            inValue.Body = New DORMELIO.MseService.getmseArma3WeaponxClassRequestBody()
            inValue.Body.clientUserDto = clientUserDto
            inValue.Body._idClass = _idClass
            inValue.Body._isprimary = _isprimary
            Return CType(Me,DORMELIO.MseService.WebServiceSoap).getmseArma3WeaponxClassAsync(inValue)
        End Function
        
        ''' <summary>
        ''' Public implementation of the key-binding update, overloaded with the two-argument
        ''' wrapper below and forwarding the request unchanged.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Function UpdatemseArma3KeyBinding(ByVal request As DORMELIO.MseService.UpdatemseArma3KeyBindingRequest) As DORMELIO.MseService.UpdatemseArma3KeyBindingResponse Implements DORMELIO.MseService.WebServiceSoap.UpdatemseArma3KeyBinding
            Return MyBase.Channel.UpdatemseArma3KeyBinding(request)
        End Function
        
        ''' <summary>
        ''' Blocking update that sends both the user DTO and a key-binding DTO in one request. It
        ''' returns the Boolean from the response body; it does not return an updated binding.
        ''' </summary>
        Public Function UpdatemseArma3KeyBinding(ByVal clientUserDto As DORMELIO.MseService.mseUserDto, ByVal clientKeyBinding As DORMELIO.MseService.mseArma3KeyBindingDto) As Boolean
            Dim inValue As DORMELIO.MseService.UpdatemseArma3KeyBindingRequest = New DORMELIO.MseService.UpdatemseArma3KeyBindingRequest()
            inValue.Body = New DORMELIO.MseService.UpdatemseArma3KeyBindingRequestBody()
            inValue.Body.clientUserDto = clientUserDto
            ' The binding is a separate body field from the user DTO. Leaving it Nothing is not
            ' caught here, and it is sent as it is.
            inValue.Body.clientKeyBinding = clientKeyBinding
            Dim retVal As DORMELIO.MseService.UpdatemseArma3KeyBindingResponse = CType(Me,DORMELIO.MseService.WebServiceSoap).UpdatemseArma3KeyBinding(inValue)
            ' A failed call raises an exception before this point, so the Boolean reaches the
            ' caller only when the service actually answered.
            Return retVal.Body.UpdatemseArma3KeyBindingResult
        End Function
        
        ''' <summary>
        ''' Task-based overload that takes a fully built key-binding update request.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Function UpdatemseArma3KeyBindingAsync(ByVal request As DORMELIO.MseService.UpdatemseArma3KeyBindingRequest) As System.Threading.Tasks.Task(Of DORMELIO.MseService.UpdatemseArma3KeyBindingResponse) Implements DORMELIO.MseService.WebServiceSoap.UpdatemseArma3KeyBindingAsync
            Return MyBase.Channel.UpdatemseArma3KeyBindingAsync(request)
        End Function
        
        ''' <summary>
        ''' Asynchronous key-binding update. Both DTOs go into the body, and the Boolean is read
        ''' later from Body.UpdatemseArma3KeyBindingResult on the completed response.
        ''' </summary>
        Public Function UpdatemseArma3KeyBindingAsync(ByVal clientUserDto As DORMELIO.MseService.mseUserDto, ByVal clientKeyBinding As DORMELIO.MseService.mseArma3KeyBindingDto) As System.Threading.Tasks.Task(Of DORMELIO.MseService.UpdatemseArma3KeyBindingResponse)
            Dim inValue As DORMELIO.MseService.UpdatemseArma3KeyBindingRequest = New DORMELIO.MseService.UpdatemseArma3KeyBindingRequest()
            inValue.Body = New DORMELIO.MseService.UpdatemseArma3KeyBindingRequestBody()
            inValue.Body.clientUserDto = clientUserDto
            inValue.Body.clientKeyBinding = clientKeyBinding
            ' The channel's task is handed back as it is, like every other asynchronous wrapper in
            ' this class.
            Return CType(Me,DORMELIO.MseService.WebServiceSoap).UpdatemseArma3KeyBindingAsync(inValue)
        End Function
    End Class
End Namespace
