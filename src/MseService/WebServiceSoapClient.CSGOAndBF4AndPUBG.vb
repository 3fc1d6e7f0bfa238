Option Strict On
Option Explicit On


Namespace MseService
    
    Partial Public Class WebServiceSoapClient
        Inherits System.ServiceModel.ClientBase(Of DORMELIO.MseService.WebServiceSoap)
        Implements DORMELIO.MseService.WebServiceSoap
        
        Public Function getmseCSGOKeyBinding(ByVal clientUserDto As mseUserDto) As mseCSGOKeyBindingDto
            Dim inValue As getmseCSGOKeyBindingRequest = New getmseCSGOKeyBindingRequest()
            inValue.Body = New getmseCSGOKeyBindingRequestBody()
            inValue.Body.clientUserDto = clientUserDto
            Dim retVal As getmseCSGOKeyBindingResponse = CType(Me,WebServiceSoap).getmseCSGOKeyBinding(inValue)
            Return retVal.Body.getmseCSGOKeyBindingResult
        End Function
        
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Function MseService_WebServiceSoap_getmseCSGOKeyBindingAsync(ByVal request As getmseCSGOKeyBindingRequest) As System.Threading.Tasks.Task(Of getmseCSGOKeyBindingResponse) Implements WebServiceSoap.getmseCSGOKeyBindingAsync
            Return MyBase.Channel.getmseCSGOKeyBindingAsync(request)
        End Function
        
        Public Function getmseCSGOKeyBindingAsync(ByVal clientUserDto As mseUserDto) As System.Threading.Tasks.Task(Of getmseCSGOKeyBindingResponse)
            Dim inValue As getmseCSGOKeyBindingRequest = New getmseCSGOKeyBindingRequest()
            inValue.Body = New getmseCSGOKeyBindingRequestBody()
            inValue.Body.clientUserDto = clientUserDto
            Return CType(Me,WebServiceSoap).getmseCSGOKeyBindingAsync(inValue)
        End Function
        
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Function UpdatemseCSGOUserOption(ByVal request As UpdatemseCSGOUserOptionRequest) As UpdatemseCSGOUserOptionResponse Implements WebServiceSoap.UpdatemseCSGOUserOption
            Return MyBase.Channel.UpdatemseCSGOUserOption(request)
        End Function
        
        Public Function UpdatemseCSGOUserOption(ByVal clientUserDto As mseUserDto, ByVal clientCSGOUserOption As mseCSGOUserOptionDto) As Boolean
            Dim inValue As UpdatemseCSGOUserOptionRequest = New UpdatemseCSGOUserOptionRequest()
            inValue.Body = New UpdatemseCSGOUserOptionRequestBody()
            inValue.Body.clientUserDto = clientUserDto
            inValue.Body.clientCSGOUserOption = clientCSGOUserOption
            Dim retVal As UpdatemseCSGOUserOptionResponse = CType(Me,WebServiceSoap).UpdatemseCSGOUserOption(inValue)
            Return retVal.Body.UpdatemseCSGOUserOptionResult
        End Function
        
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Function UpdatemseCSGOUserOptionAsync(ByVal request As UpdatemseCSGOUserOptionRequest) As System.Threading.Tasks.Task(Of UpdatemseCSGOUserOptionResponse) Implements WebServiceSoap.UpdatemseCSGOUserOptionAsync
            Return MyBase.Channel.UpdatemseCSGOUserOptionAsync(request)
        End Function
        
        Public Function UpdatemseCSGOUserOptionAsync(ByVal clientUserDto As mseUserDto, ByVal clientCSGOUserOption As mseCSGOUserOptionDto) As System.Threading.Tasks.Task(Of UpdatemseCSGOUserOptionResponse)
            Dim inValue As UpdatemseCSGOUserOptionRequest = New UpdatemseCSGOUserOptionRequest()
            inValue.Body = New UpdatemseCSGOUserOptionRequestBody()
            inValue.Body.clientUserDto = clientUserDto
            inValue.Body.clientCSGOUserOption = clientCSGOUserOption
            Return CType(Me,WebServiceSoap).UpdatemseCSGOUserOptionAsync(inValue)
        End Function
        
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Function UpdatemseCSGOBunnyHop(ByVal request As UpdatemseCSGOBunnyHopRequest) As UpdatemseCSGOBunnyHopResponse Implements WebServiceSoap.UpdatemseCSGOBunnyHop
            Return MyBase.Channel.UpdatemseCSGOBunnyHop(request)
        End Function
        
        Public Function UpdatemseCSGOBunnyHop(ByVal clientUserDto As mseUserDto, ByVal clientCSGOBunnyHop As mseCSGOBunnyHopDto) As Boolean
            Dim inValue As UpdatemseCSGOBunnyHopRequest = New UpdatemseCSGOBunnyHopRequest()
            inValue.Body = New UpdatemseCSGOBunnyHopRequestBody()
            inValue.Body.clientUserDto = clientUserDto
            inValue.Body.clientCSGOBunnyHop = clientCSGOBunnyHop
            Dim retVal As UpdatemseCSGOBunnyHopResponse = CType(Me,WebServiceSoap).UpdatemseCSGOBunnyHop(inValue)
            Return retVal.Body.UpdatemseCSGOBunnyHopResult
        End Function
        
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Function UpdatemseCSGOBunnyHopAsync(ByVal request As UpdatemseCSGOBunnyHopRequest) As System.Threading.Tasks.Task(Of UpdatemseCSGOBunnyHopResponse) Implements WebServiceSoap.UpdatemseCSGOBunnyHopAsync
            Return MyBase.Channel.UpdatemseCSGOBunnyHopAsync(request)
        End Function
        
        Public Function UpdatemseCSGOBunnyHopAsync(ByVal clientUserDto As mseUserDto, ByVal clientCSGOBunnyHop As mseCSGOBunnyHopDto) As System.Threading.Tasks.Task(Of UpdatemseCSGOBunnyHopResponse)
            Dim inValue As UpdatemseCSGOBunnyHopRequest = New UpdatemseCSGOBunnyHopRequest()
            inValue.Body = New UpdatemseCSGOBunnyHopRequestBody()
            inValue.Body.clientUserDto = clientUserDto
            inValue.Body.clientCSGOBunnyHop = clientCSGOBunnyHop
            Return CType(Me,WebServiceSoap).UpdatemseCSGOBunnyHopAsync(inValue)
        End Function
        
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Function UpdatemseCSGOTurnMacro(ByVal request As UpdatemseCSGOTurnMacroRequest) As UpdatemseCSGOTurnMacroResponse Implements WebServiceSoap.UpdatemseCSGOTurnMacro
            Return MyBase.Channel.UpdatemseCSGOTurnMacro(request)
        End Function
        
        Public Function UpdatemseCSGOTurnMacro(ByVal clientUserDto As mseUserDto, ByVal clientCSGOTurnMacro As mseCSGOTurnMacroDto) As Boolean
            Dim inValue As UpdatemseCSGOTurnMacroRequest = New UpdatemseCSGOTurnMacroRequest()
            inValue.Body = New UpdatemseCSGOTurnMacroRequestBody()
            inValue.Body.clientUserDto = clientUserDto
            inValue.Body.clientCSGOTurnMacro = clientCSGOTurnMacro
            Dim retVal As UpdatemseCSGOTurnMacroResponse = CType(Me,WebServiceSoap).UpdatemseCSGOTurnMacro(inValue)
            Return retVal.Body.UpdatemseCSGOTurnMacroResult
        End Function
        
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Function UpdatemseCSGOTurnMacroAsync(ByVal request As UpdatemseCSGOTurnMacroRequest) As System.Threading.Tasks.Task(Of UpdatemseCSGOTurnMacroResponse) Implements WebServiceSoap.UpdatemseCSGOTurnMacroAsync
            Return MyBase.Channel.UpdatemseCSGOTurnMacroAsync(request)
        End Function
        
        Public Function UpdatemseCSGOTurnMacroAsync(ByVal clientUserDto As mseUserDto, ByVal clientCSGOTurnMacro As mseCSGOTurnMacroDto) As System.Threading.Tasks.Task(Of UpdatemseCSGOTurnMacroResponse)
            Dim inValue As UpdatemseCSGOTurnMacroRequest = New UpdatemseCSGOTurnMacroRequest()
            inValue.Body = New UpdatemseCSGOTurnMacroRequestBody()
            inValue.Body.clientUserDto = clientUserDto
            inValue.Body.clientCSGOTurnMacro = clientCSGOTurnMacro
            Return CType(Me,WebServiceSoap).UpdatemseCSGOTurnMacroAsync(inValue)
        End Function
        
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Function UpdatemseCSGOKeyBinding(ByVal request As UpdatemseCSGOKeyBindingRequest) As UpdatemseCSGOKeyBindingResponse Implements WebServiceSoap.UpdatemseCSGOKeyBinding
            Return MyBase.Channel.UpdatemseCSGOKeyBinding(request)
        End Function
        
        Public Function UpdatemseCSGOKeyBinding(ByVal clientUserDto As mseUserDto, ByVal clientKeyBinding As mseCSGOKeyBindingDto) As Boolean
            Dim inValue As UpdatemseCSGOKeyBindingRequest = New UpdatemseCSGOKeyBindingRequest()
            inValue.Body = New UpdatemseCSGOKeyBindingRequestBody()
            inValue.Body.clientUserDto = clientUserDto
            inValue.Body.clientKeyBinding = clientKeyBinding
            Dim retVal As UpdatemseCSGOKeyBindingResponse = CType(Me,WebServiceSoap).UpdatemseCSGOKeyBinding(inValue)
            Return retVal.Body.UpdatemseCSGOKeyBindingResult
        End Function
        
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Function UpdatemseCSGOKeyBindingAsync(ByVal request As UpdatemseCSGOKeyBindingRequest) As System.Threading.Tasks.Task(Of UpdatemseCSGOKeyBindingResponse) Implements WebServiceSoap.UpdatemseCSGOKeyBindingAsync
            Return MyBase.Channel.UpdatemseCSGOKeyBindingAsync(request)
        End Function
        
        Public Function UpdatemseCSGOKeyBindingAsync(ByVal clientUserDto As mseUserDto, ByVal clientKeyBinding As mseCSGOKeyBindingDto) As System.Threading.Tasks.Task(Of UpdatemseCSGOKeyBindingResponse)
            Dim inValue As UpdatemseCSGOKeyBindingRequest = New UpdatemseCSGOKeyBindingRequest()
            inValue.Body = New UpdatemseCSGOKeyBindingRequestBody()
            inValue.Body.clientUserDto = clientUserDto
            inValue.Body.clientKeyBinding = clientKeyBinding
            Return CType(Me,WebServiceSoap).UpdatemseCSGOKeyBindingAsync(inValue)
        End Function
        
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Function UpdatemseCSGOMacro(ByVal request As UpdatemseCSGOMacroRequest) As UpdatemseCSGOMacroResponse Implements WebServiceSoap.UpdatemseCSGOMacro
            Return MyBase.Channel.UpdatemseCSGOMacro(request)
        End Function
        
        Public Function UpdatemseCSGOMacro(ByVal clientUserDto As mseUserDto, ByVal clientCSGOMacro As mseCSGOMacroDto) As Boolean
            Dim inValue As UpdatemseCSGOMacroRequest = New UpdatemseCSGOMacroRequest()
            inValue.Body = New UpdatemseCSGOMacroRequestBody()
            inValue.Body.clientUserDto = clientUserDto
            inValue.Body.clientCSGOMacro = clientCSGOMacro
            Dim retVal As UpdatemseCSGOMacroResponse = CType(Me,WebServiceSoap).UpdatemseCSGOMacro(inValue)
            Return retVal.Body.UpdatemseCSGOMacroResult
        End Function
        
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Function UpdatemseCSGOMacroAsync(ByVal request As UpdatemseCSGOMacroRequest) As System.Threading.Tasks.Task(Of UpdatemseCSGOMacroResponse) Implements WebServiceSoap.UpdatemseCSGOMacroAsync
            Return MyBase.Channel.UpdatemseCSGOMacroAsync(request)
        End Function
        
        Public Function UpdatemseCSGOMacroAsync(ByVal clientUserDto As mseUserDto, ByVal clientCSGOMacro As mseCSGOMacroDto) As System.Threading.Tasks.Task(Of UpdatemseCSGOMacroResponse)
            Dim inValue As UpdatemseCSGOMacroRequest = New UpdatemseCSGOMacroRequest()
            inValue.Body = New UpdatemseCSGOMacroRequestBody()
            inValue.Body.clientUserDto = clientUserDto
            inValue.Body.clientCSGOMacro = clientCSGOMacro
            Return CType(Me,WebServiceSoap).UpdatemseCSGOMacroAsync(inValue)
        End Function
        
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Function UpdatemseCSGOProfile(ByVal request As UpdatemseCSGOProfileRequest) As UpdatemseCSGOProfileResponse Implements WebServiceSoap.UpdatemseCSGOProfile
            Return MyBase.Channel.UpdatemseCSGOProfile(request)
        End Function
        
        Public Function UpdatemseCSGOProfile(ByVal clientUserDto As mseUserDto, ByVal clientCSGOProfile As mseCSGOProfileDto) As Boolean
            Dim inValue As UpdatemseCSGOProfileRequest = New UpdatemseCSGOProfileRequest()
            inValue.Body = New UpdatemseCSGOProfileRequestBody()
            inValue.Body.clientUserDto = clientUserDto
            inValue.Body.clientCSGOProfile = clientCSGOProfile
            Dim retVal As UpdatemseCSGOProfileResponse = CType(Me,WebServiceSoap).UpdatemseCSGOProfile(inValue)
            Return retVal.Body.UpdatemseCSGOProfileResult
        End Function
        
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Function UpdatemseCSGOProfileAsync(ByVal request As UpdatemseCSGOProfileRequest) As System.Threading.Tasks.Task(Of UpdatemseCSGOProfileResponse) Implements WebServiceSoap.UpdatemseCSGOProfileAsync
            Return MyBase.Channel.UpdatemseCSGOProfileAsync(request)
        End Function
        
        Public Function UpdatemseCSGOProfileAsync(ByVal clientUserDto As mseUserDto, ByVal clientCSGOProfile As mseCSGOProfileDto) As System.Threading.Tasks.Task(Of UpdatemseCSGOProfileResponse)
            Dim inValue As UpdatemseCSGOProfileRequest = New UpdatemseCSGOProfileRequest()
            inValue.Body = New UpdatemseCSGOProfileRequestBody()
            inValue.Body.clientUserDto = clientUserDto
            inValue.Body.clientCSGOProfile = clientCSGOProfile
            Return CType(Me,WebServiceSoap).UpdatemseCSGOProfileAsync(inValue)
        End Function
        
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Function LiveUpdatemseCSGOUserOption(ByVal request As LiveUpdatemseCSGOUserOptionRequest) As LiveUpdatemseCSGOUserOptionResponse Implements WebServiceSoap.LiveUpdatemseCSGOUserOption
            Return MyBase.Channel.LiveUpdatemseCSGOUserOption(request)
        End Function
        
        Public Function LiveUpdatemseCSGOUserOption(ByVal clientUserDto As mseUserDto, ByVal clientCSGOUserOption As mseCSGOUserOptionDto) As mseCSGOUserOptionDto
            Dim inValue As LiveUpdatemseCSGOUserOptionRequest = New LiveUpdatemseCSGOUserOptionRequest()
            inValue.Body = New LiveUpdatemseCSGOUserOptionRequestBody()
            inValue.Body.clientUserDto = clientUserDto
            inValue.Body.clientCSGOUserOption = clientCSGOUserOption
            Dim retVal As LiveUpdatemseCSGOUserOptionResponse = CType(Me,WebServiceSoap).LiveUpdatemseCSGOUserOption(inValue)
            Return retVal.Body.LiveUpdatemseCSGOUserOptionResult
        End Function
        
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Function LiveUpdatemseCSGOUserOptionAsync(ByVal request As LiveUpdatemseCSGOUserOptionRequest) As System.Threading.Tasks.Task(Of LiveUpdatemseCSGOUserOptionResponse) Implements WebServiceSoap.LiveUpdatemseCSGOUserOptionAsync
            Return MyBase.Channel.LiveUpdatemseCSGOUserOptionAsync(request)
        End Function
        
        Public Function LiveUpdatemseCSGOUserOptionAsync(ByVal clientUserDto As mseUserDto, ByVal clientCSGOUserOption As mseCSGOUserOptionDto) As System.Threading.Tasks.Task(Of LiveUpdatemseCSGOUserOptionResponse)
            Dim inValue As LiveUpdatemseCSGOUserOptionRequest = New LiveUpdatemseCSGOUserOptionRequest()
            inValue.Body = New LiveUpdatemseCSGOUserOptionRequestBody()
            inValue.Body.clientUserDto = clientUserDto
            inValue.Body.clientCSGOUserOption = clientCSGOUserOption
            Return CType(Me,WebServiceSoap).LiveUpdatemseCSGOUserOptionAsync(inValue)
        End Function
        
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Function LiveUpdatemseCSGOBunnyHop(ByVal request As LiveUpdatemseCSGOBunnyHopRequest) As LiveUpdatemseCSGOBunnyHopResponse Implements WebServiceSoap.LiveUpdatemseCSGOBunnyHop
            Return MyBase.Channel.LiveUpdatemseCSGOBunnyHop(request)
        End Function
        
        Public Function LiveUpdatemseCSGOBunnyHop(ByVal clientUserDto As mseUserDto, ByVal clientCSGOBunnyHop As mseCSGOBunnyHopDto) As mseCSGOBunnyHopDto
            Dim inValue As LiveUpdatemseCSGOBunnyHopRequest = New LiveUpdatemseCSGOBunnyHopRequest()
            inValue.Body = New LiveUpdatemseCSGOBunnyHopRequestBody()
            inValue.Body.clientUserDto = clientUserDto
            inValue.Body.clientCSGOBunnyHop = clientCSGOBunnyHop
            Dim retVal As LiveUpdatemseCSGOBunnyHopResponse = CType(Me,WebServiceSoap).LiveUpdatemseCSGOBunnyHop(inValue)
            Return retVal.Body.LiveUpdatemseCSGOBunnyHopResult
        End Function
        
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Function LiveUpdatemseCSGOBunnyHopAsync(ByVal request As LiveUpdatemseCSGOBunnyHopRequest) As System.Threading.Tasks.Task(Of LiveUpdatemseCSGOBunnyHopResponse) Implements WebServiceSoap.LiveUpdatemseCSGOBunnyHopAsync
            Return MyBase.Channel.LiveUpdatemseCSGOBunnyHopAsync(request)
        End Function
        
        Public Function LiveUpdatemseCSGOBunnyHopAsync(ByVal clientUserDto As mseUserDto, ByVal clientCSGOBunnyHop As mseCSGOBunnyHopDto) As System.Threading.Tasks.Task(Of LiveUpdatemseCSGOBunnyHopResponse)
            Dim inValue As LiveUpdatemseCSGOBunnyHopRequest = New LiveUpdatemseCSGOBunnyHopRequest()
            inValue.Body = New LiveUpdatemseCSGOBunnyHopRequestBody()
            inValue.Body.clientUserDto = clientUserDto
            inValue.Body.clientCSGOBunnyHop = clientCSGOBunnyHop
            Return CType(Me,WebServiceSoap).LiveUpdatemseCSGOBunnyHopAsync(inValue)
        End Function
        
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Function LiveUpdatemseCSGOTurnMacro(ByVal request As LiveUpdatemseCSGOTurnMacroRequest) As LiveUpdatemseCSGOTurnMacroResponse Implements WebServiceSoap.LiveUpdatemseCSGOTurnMacro
            Return MyBase.Channel.LiveUpdatemseCSGOTurnMacro(request)
        End Function
        
        Public Function LiveUpdatemseCSGOTurnMacro(ByVal clientUserDto As mseUserDto, ByVal clientCSGOTurnMacro As mseCSGOTurnMacroDto) As mseCSGOTurnMacroDto
            Dim inValue As LiveUpdatemseCSGOTurnMacroRequest = New LiveUpdatemseCSGOTurnMacroRequest()
            inValue.Body = New LiveUpdatemseCSGOTurnMacroRequestBody()
            inValue.Body.clientUserDto = clientUserDto
            inValue.Body.clientCSGOTurnMacro = clientCSGOTurnMacro
            Dim retVal As LiveUpdatemseCSGOTurnMacroResponse = CType(Me,WebServiceSoap).LiveUpdatemseCSGOTurnMacro(inValue)
            Return retVal.Body.LiveUpdatemseCSGOTurnMacroResult
        End Function
        
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Function LiveUpdatemseCSGOTurnMacroAsync(ByVal request As LiveUpdatemseCSGOTurnMacroRequest) As System.Threading.Tasks.Task(Of LiveUpdatemseCSGOTurnMacroResponse) Implements WebServiceSoap.LiveUpdatemseCSGOTurnMacroAsync
            Return MyBase.Channel.LiveUpdatemseCSGOTurnMacroAsync(request)
        End Function
        
        Public Function LiveUpdatemseCSGOTurnMacroAsync(ByVal clientUserDto As mseUserDto, ByVal clientCSGOTurnMacro As mseCSGOTurnMacroDto) As System.Threading.Tasks.Task(Of LiveUpdatemseCSGOTurnMacroResponse)
            Dim inValue As LiveUpdatemseCSGOTurnMacroRequest = New LiveUpdatemseCSGOTurnMacroRequest()
            inValue.Body = New LiveUpdatemseCSGOTurnMacroRequestBody()
            inValue.Body.clientUserDto = clientUserDto
            inValue.Body.clientCSGOTurnMacro = clientCSGOTurnMacro
            Return CType(Me,WebServiceSoap).LiveUpdatemseCSGOTurnMacroAsync(inValue)
        End Function
        
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Function MseService_WebServiceSoap_getmseBF4Macro(ByVal request As getmseBF4MacroRequest) As getmseBF4MacroResponse Implements WebServiceSoap.getmseBF4Macro
            Return MyBase.Channel.getmseBF4Macro(request)
        End Function
        
        Public Function getmseBF4Macro(ByVal clientUserDto As mseUserDto) As ArrayOfMseBF4MacroDto
            Dim inValue As getmseBF4MacroRequest = New getmseBF4MacroRequest()
            inValue.Body = New getmseBF4MacroRequestBody()
            inValue.Body.clientUserDto = clientUserDto
            Dim retVal As getmseBF4MacroResponse = CType(Me,WebServiceSoap).getmseBF4Macro(inValue)
            Return retVal.Body.getmseBF4MacroResult
        End Function
        
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Function MseService_WebServiceSoap_getmseBF4MacroAsync(ByVal request As getmseBF4MacroRequest) As System.Threading.Tasks.Task(Of getmseBF4MacroResponse) Implements WebServiceSoap.getmseBF4MacroAsync
            Return MyBase.Channel.getmseBF4MacroAsync(request)
        End Function
        
        Public Function getmseBF4MacroAsync(ByVal clientUserDto As mseUserDto) As System.Threading.Tasks.Task(Of getmseBF4MacroResponse)
            Dim inValue As getmseBF4MacroRequest = New getmseBF4MacroRequest()
            inValue.Body = New getmseBF4MacroRequestBody()
            inValue.Body.clientUserDto = clientUserDto
            Return CType(Me,WebServiceSoap).getmseBF4MacroAsync(inValue)
        End Function
        
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Function MseService_WebServiceSoap_getmseBF4Profile(ByVal request As getmseBF4ProfileRequest) As getmseBF4ProfileResponse Implements WebServiceSoap.getmseBF4Profile
            Return MyBase.Channel.getmseBF4Profile(request)
        End Function
        
        Public Function getmseBF4Profile(ByVal clientUserDto As mseUserDto) As ArrayOfMseBF4ProfileDto
            Dim inValue As getmseBF4ProfileRequest = New getmseBF4ProfileRequest()
            inValue.Body = New getmseBF4ProfileRequestBody()
            inValue.Body.clientUserDto = clientUserDto
            Dim retVal As getmseBF4ProfileResponse = CType(Me,WebServiceSoap).getmseBF4Profile(inValue)
            Return retVal.Body.getmseBF4ProfileResult
        End Function
        
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Function MseService_WebServiceSoap_getmseBF4ProfileAsync(ByVal request As getmseBF4ProfileRequest) As System.Threading.Tasks.Task(Of getmseBF4ProfileResponse) Implements WebServiceSoap.getmseBF4ProfileAsync
            Return MyBase.Channel.getmseBF4ProfileAsync(request)
        End Function
        
        Public Function getmseBF4ProfileAsync(ByVal clientUserDto As mseUserDto) As System.Threading.Tasks.Task(Of getmseBF4ProfileResponse)
            Dim inValue As getmseBF4ProfileRequest = New getmseBF4ProfileRequest()
            inValue.Body = New getmseBF4ProfileRequestBody()
            inValue.Body.clientUserDto = clientUserDto
            Return CType(Me,WebServiceSoap).getmseBF4ProfileAsync(inValue)
        End Function
        
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Function MseService_WebServiceSoap_getmseBF4Class(ByVal request As getmseBF4ClassRequest) As getmseBF4ClassResponse Implements WebServiceSoap.getmseBF4Class
            Return MyBase.Channel.getmseBF4Class(request)
        End Function
        
        Public Function getmseBF4Class(ByVal clientUserDto As mseUserDto) As ArrayOfMseBF4ClassDto
            Dim inValue As getmseBF4ClassRequest = New getmseBF4ClassRequest()
            inValue.Body = New getmseBF4ClassRequestBody()
            inValue.Body.clientUserDto = clientUserDto
            Dim retVal As getmseBF4ClassResponse = CType(Me,WebServiceSoap).getmseBF4Class(inValue)
            Return retVal.Body.getmseBF4ClassResult
        End Function
        
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Function MseService_WebServiceSoap_getmseBF4ClassAsync(ByVal request As getmseBF4ClassRequest) As System.Threading.Tasks.Task(Of getmseBF4ClassResponse) Implements WebServiceSoap.getmseBF4ClassAsync
            Return MyBase.Channel.getmseBF4ClassAsync(request)
        End Function
        
        Public Function getmseBF4ClassAsync(ByVal clientUserDto As mseUserDto) As System.Threading.Tasks.Task(Of getmseBF4ClassResponse)
            Dim inValue As getmseBF4ClassRequest = New getmseBF4ClassRequest()
            inValue.Body = New getmseBF4ClassRequestBody()
            inValue.Body.clientUserDto = clientUserDto
            Return CType(Me,WebServiceSoap).getmseBF4ClassAsync(inValue)
        End Function
        
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Function MseService_WebServiceSoap_getmseBF4Weapon(ByVal request As getmseBF4WeaponRequest) As getmseBF4WeaponResponse Implements WebServiceSoap.getmseBF4Weapon
            Return MyBase.Channel.getmseBF4Weapon(request)
        End Function
        
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Function MseService_WebServiceSoap_getmsePUBGUserOption(ByVal request As getmsePUBGUserOptionRequest) As getmsePUBGUserOptionResponse Implements WebServiceSoap.getmsePUBGUserOption
            Return MyBase.Channel.getmsePUBGUserOption(request)
        End Function
        
        Public Function getmsePUBGUserOption(ByVal clientUserDto As mseUserDto) As msePUBGUserOptionDto
            Dim inValue As getmsePUBGUserOptionRequest = New getmsePUBGUserOptionRequest()
            inValue.Body = New getmsePUBGUserOptionRequestBody()
            inValue.Body.clientUserDto = clientUserDto
            Dim retVal As getmsePUBGUserOptionResponse = CType(Me,WebServiceSoap).getmsePUBGUserOption(inValue)
            Return retVal.Body.getmsePUBGUserOptionResult
        End Function
        
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Function MseService_WebServiceSoap_getmsePUBGUserOptionAsync(ByVal request As getmsePUBGUserOptionRequest) As System.Threading.Tasks.Task(Of getmsePUBGUserOptionResponse) Implements WebServiceSoap.getmsePUBGUserOptionAsync
            Return MyBase.Channel.getmsePUBGUserOptionAsync(request)
        End Function
        
        Public Function getmsePUBGUserOptionAsync(ByVal clientUserDto As mseUserDto) As System.Threading.Tasks.Task(Of getmsePUBGUserOptionResponse)
            Dim inValue As getmsePUBGUserOptionRequest = New getmsePUBGUserOptionRequest()
            inValue.Body = New getmsePUBGUserOptionRequestBody()
            inValue.Body.clientUserDto = clientUserDto
            Return CType(Me,WebServiceSoap).getmsePUBGUserOptionAsync(inValue)
        End Function
        
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Function MseService_WebServiceSoap_getmsePUBGBunnyHopMacro(ByVal request As getmsePUBGBunnyHopMacroRequest) As getmsePUBGBunnyHopMacroResponse Implements WebServiceSoap.getmsePUBGBunnyHopMacro
            Return MyBase.Channel.getmsePUBGBunnyHopMacro(request)
        End Function
        
        Public Function getmsePUBGBunnyHopMacro(ByVal clientUserDto As mseUserDto) As msePUBGBunnyHopDto
            Dim inValue As getmsePUBGBunnyHopMacroRequest = New getmsePUBGBunnyHopMacroRequest()
            inValue.Body = New getmsePUBGBunnyHopMacroRequestBody()
            inValue.Body.clientUserDto = clientUserDto
            Dim retVal As getmsePUBGBunnyHopMacroResponse = CType(Me,WebServiceSoap).getmsePUBGBunnyHopMacro(inValue)
            Return retVal.Body.getmsePUBGBunnyHopMacroResult
        End Function
        
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Function MseService_WebServiceSoap_getmsePUBGBunnyHopMacroAsync(ByVal request As getmsePUBGBunnyHopMacroRequest) As System.Threading.Tasks.Task(Of getmsePUBGBunnyHopMacroResponse) Implements WebServiceSoap.getmsePUBGBunnyHopMacroAsync
            Return MyBase.Channel.getmsePUBGBunnyHopMacroAsync(request)
        End Function
        
        Public Function getmsePUBGBunnyHopMacroAsync(ByVal clientUserDto As mseUserDto) As System.Threading.Tasks.Task(Of getmsePUBGBunnyHopMacroResponse)
            Dim inValue As getmsePUBGBunnyHopMacroRequest = New getmsePUBGBunnyHopMacroRequest()
            inValue.Body = New getmsePUBGBunnyHopMacroRequestBody()
            inValue.Body.clientUserDto = clientUserDto
            Return CType(Me,WebServiceSoap).getmsePUBGBunnyHopMacroAsync(inValue)
        End Function
        
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Function MseService_WebServiceSoap_getmsePUBGTurnMacro(ByVal request As getmsePUBGTurnMacroRequest) As getmsePUBGTurnMacroResponse Implements WebServiceSoap.getmsePUBGTurnMacro
            Return MyBase.Channel.getmsePUBGTurnMacro(request)
        End Function
        
        Public Function getmsePUBGTurnMacro(ByVal clientUserDto As mseUserDto) As msePUBGTurnMacroDto
            Dim inValue As getmsePUBGTurnMacroRequest = New getmsePUBGTurnMacroRequest()
            inValue.Body = New getmsePUBGTurnMacroRequestBody()
            inValue.Body.clientUserDto = clientUserDto
            Dim retVal As getmsePUBGTurnMacroResponse = CType(Me,WebServiceSoap).getmsePUBGTurnMacro(inValue)
            Return retVal.Body.getmsePUBGTurnMacroResult
        End Function
        
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Function MseService_WebServiceSoap_getmsePUBGTurnMacroAsync(ByVal request As getmsePUBGTurnMacroRequest) As System.Threading.Tasks.Task(Of getmsePUBGTurnMacroResponse) Implements WebServiceSoap.getmsePUBGTurnMacroAsync
            Return MyBase.Channel.getmsePUBGTurnMacroAsync(request)
        End Function
        
        Public Function getmsePUBGTurnMacroAsync(ByVal clientUserDto As mseUserDto) As System.Threading.Tasks.Task(Of getmsePUBGTurnMacroResponse)
            Dim inValue As getmsePUBGTurnMacroRequest = New getmsePUBGTurnMacroRequest()
            inValue.Body = New getmsePUBGTurnMacroRequestBody()
            inValue.Body.clientUserDto = clientUserDto
            Return CType(Me,WebServiceSoap).getmsePUBGTurnMacroAsync(inValue)
        End Function
        
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Function MseService_WebServiceSoap_getmsePUBGKeyBinding(ByVal request As getmsePUBGKeyBindingRequest) As getmsePUBGKeyBindingResponse Implements WebServiceSoap.getmsePUBGKeyBinding
            Return MyBase.Channel.getmsePUBGKeyBinding(request)
        End Function
        
        Public Function getmsePUBGKeyBinding(ByVal clientUserDto As mseUserDto) As msePUBGKeyBindingDto
            Dim inValue As getmsePUBGKeyBindingRequest = New getmsePUBGKeyBindingRequest()
            inValue.Body = New getmsePUBGKeyBindingRequestBody()
            inValue.Body.clientUserDto = clientUserDto
            Dim retVal As getmsePUBGKeyBindingResponse = CType(Me,WebServiceSoap).getmsePUBGKeyBinding(inValue)
            Return retVal.Body.getmsePUBGKeyBindingResult
        End Function
        
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Function MseService_WebServiceSoap_getmsePUBGKeyBindingAsync(ByVal request As getmsePUBGKeyBindingRequest) As System.Threading.Tasks.Task(Of getmsePUBGKeyBindingResponse) Implements WebServiceSoap.getmsePUBGKeyBindingAsync
            Return MyBase.Channel.getmsePUBGKeyBindingAsync(request)
        End Function
        
        Public Function getmsePUBGKeyBindingAsync(ByVal clientUserDto As mseUserDto) As System.Threading.Tasks.Task(Of getmsePUBGKeyBindingResponse)
            Dim inValue As getmsePUBGKeyBindingRequest = New getmsePUBGKeyBindingRequest()
            inValue.Body = New getmsePUBGKeyBindingRequestBody()
            inValue.Body.clientUserDto = clientUserDto
            Return CType(Me,WebServiceSoap).getmsePUBGKeyBindingAsync(inValue)
        End Function
        
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Function MseService_WebServiceSoap_getmsePUBGWeapon(ByVal request As getmsePUBGWeaponRequest) As getmsePUBGWeaponResponse Implements WebServiceSoap.getmsePUBGWeapon
            Return MyBase.Channel.getmsePUBGWeapon(request)
        End Function
        
        Public Function getmsePUBGWeapon(ByVal clientUserDto As mseUserDto) As ArrayOfMsePUBGWeaponDto
            Dim inValue As getmsePUBGWeaponRequest = New getmsePUBGWeaponRequest()
            inValue.Body = New getmsePUBGWeaponRequestBody()
            inValue.Body.clientUserDto = clientUserDto
            Dim retVal As getmsePUBGWeaponResponse = CType(Me,WebServiceSoap).getmsePUBGWeapon(inValue)
            Return retVal.Body.getmsePUBGWeaponResult
        End Function
        
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Function MseService_WebServiceSoap_getmsePUBGWeaponAsync(ByVal request As getmsePUBGWeaponRequest) As System.Threading.Tasks.Task(Of getmsePUBGWeaponResponse) Implements WebServiceSoap.getmsePUBGWeaponAsync
            Return MyBase.Channel.getmsePUBGWeaponAsync(request)
        End Function
        
        Public Function getmsePUBGWeaponAsync(ByVal clientUserDto As mseUserDto) As System.Threading.Tasks.Task(Of getmsePUBGWeaponResponse)
            Dim inValue As getmsePUBGWeaponRequest = New getmsePUBGWeaponRequest()
            inValue.Body = New getmsePUBGWeaponRequestBody()
            inValue.Body.clientUserDto = clientUserDto
            Return CType(Me,WebServiceSoap).getmsePUBGWeaponAsync(inValue)
        End Function
        
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Function UpdatemsePUBGUserOption(ByVal request As UpdatemsePUBGUserOptionRequest) As UpdatemsePUBGUserOptionResponse Implements WebServiceSoap.UpdatemsePUBGUserOption
            Return MyBase.Channel.UpdatemsePUBGUserOption(request)
        End Function
        
        Public Function UpdatemsePUBGUserOption(ByVal clientUserDto As mseUserDto, ByVal clientPUBGUserOption As msePUBGUserOptionDto) As Boolean
            Dim inValue As UpdatemsePUBGUserOptionRequest = New UpdatemsePUBGUserOptionRequest()
            inValue.Body = New UpdatemsePUBGUserOptionRequestBody()
            inValue.Body.clientUserDto = clientUserDto
            inValue.Body.clientPUBGUserOption = clientPUBGUserOption
            Dim retVal As UpdatemsePUBGUserOptionResponse = CType(Me,WebServiceSoap).UpdatemsePUBGUserOption(inValue)
            Return retVal.Body.UpdatemsePUBGUserOptionResult
        End Function
        
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Function UpdatemsePUBGUserOptionAsync(ByVal request As UpdatemsePUBGUserOptionRequest) As System.Threading.Tasks.Task(Of UpdatemsePUBGUserOptionResponse) Implements WebServiceSoap.UpdatemsePUBGUserOptionAsync
            Return MyBase.Channel.UpdatemsePUBGUserOptionAsync(request)
        End Function
        
        Public Function UpdatemsePUBGUserOptionAsync(ByVal clientUserDto As mseUserDto, ByVal clientPUBGUserOption As msePUBGUserOptionDto) As System.Threading.Tasks.Task(Of UpdatemsePUBGUserOptionResponse)
            Dim inValue As UpdatemsePUBGUserOptionRequest = New UpdatemsePUBGUserOptionRequest()
            inValue.Body = New UpdatemsePUBGUserOptionRequestBody()
            inValue.Body.clientUserDto = clientUserDto
            inValue.Body.clientPUBGUserOption = clientPUBGUserOption
            Return CType(Me,WebServiceSoap).UpdatemsePUBGUserOptionAsync(inValue)
        End Function
        
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Function UpdatemsePUBGBunnyHop(ByVal request As UpdatemsePUBGBunnyHopRequest) As UpdatemsePUBGBunnyHopResponse Implements WebServiceSoap.UpdatemsePUBGBunnyHop
            Return MyBase.Channel.UpdatemsePUBGBunnyHop(request)
        End Function
        
        Public Function UpdatemsePUBGBunnyHop(ByVal clientUserDto As mseUserDto, ByVal clientPUBGBunnyHop As msePUBGBunnyHopDto) As Boolean
            Dim inValue As UpdatemsePUBGBunnyHopRequest = New UpdatemsePUBGBunnyHopRequest()
            inValue.Body = New UpdatemsePUBGBunnyHopRequestBody()
            inValue.Body.clientUserDto = clientUserDto
            inValue.Body.clientPUBGBunnyHop = clientPUBGBunnyHop
            Dim retVal As UpdatemsePUBGBunnyHopResponse = CType(Me,WebServiceSoap).UpdatemsePUBGBunnyHop(inValue)
            Return retVal.Body.UpdatemsePUBGBunnyHopResult
        End Function
        
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Function UpdatemsePUBGBunnyHopAsync(ByVal request As UpdatemsePUBGBunnyHopRequest) As System.Threading.Tasks.Task(Of UpdatemsePUBGBunnyHopResponse) Implements WebServiceSoap.UpdatemsePUBGBunnyHopAsync
            Return MyBase.Channel.UpdatemsePUBGBunnyHopAsync(request)
        End Function
        
        Public Function UpdatemsePUBGBunnyHopAsync(ByVal clientUserDto As mseUserDto, ByVal clientPUBGBunnyHop As msePUBGBunnyHopDto) As System.Threading.Tasks.Task(Of UpdatemsePUBGBunnyHopResponse)
            Dim inValue As UpdatemsePUBGBunnyHopRequest = New UpdatemsePUBGBunnyHopRequest()
            inValue.Body = New UpdatemsePUBGBunnyHopRequestBody()
            inValue.Body.clientUserDto = clientUserDto
            inValue.Body.clientPUBGBunnyHop = clientPUBGBunnyHop
            Return CType(Me,WebServiceSoap).UpdatemsePUBGBunnyHopAsync(inValue)
        End Function
        
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Function UpdatemsePUBGTurnMacro(ByVal request As UpdatemsePUBGTurnMacroRequest) As UpdatemsePUBGTurnMacroResponse Implements WebServiceSoap.UpdatemsePUBGTurnMacro
            Return MyBase.Channel.UpdatemsePUBGTurnMacro(request)
        End Function
        
        Public Function UpdatemsePUBGTurnMacro(ByVal clientUserDto As mseUserDto, ByVal clientPUBGTurnMacro As msePUBGTurnMacroDto) As Boolean
            Dim inValue As UpdatemsePUBGTurnMacroRequest = New UpdatemsePUBGTurnMacroRequest()
            inValue.Body = New UpdatemsePUBGTurnMacroRequestBody()
            inValue.Body.clientUserDto = clientUserDto
            inValue.Body.clientPUBGTurnMacro = clientPUBGTurnMacro
            Dim retVal As UpdatemsePUBGTurnMacroResponse = CType(Me,WebServiceSoap).UpdatemsePUBGTurnMacro(inValue)
            Return retVal.Body.UpdatemsePUBGTurnMacroResult
        End Function
        
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Function UpdatemsePUBGTurnMacroAsync(ByVal request As UpdatemsePUBGTurnMacroRequest) As System.Threading.Tasks.Task(Of UpdatemsePUBGTurnMacroResponse) Implements WebServiceSoap.UpdatemsePUBGTurnMacroAsync
            Return MyBase.Channel.UpdatemsePUBGTurnMacroAsync(request)
        End Function
        
        Public Function UpdatemsePUBGTurnMacroAsync(ByVal clientUserDto As mseUserDto, ByVal clientPUBGTurnMacro As msePUBGTurnMacroDto) As System.Threading.Tasks.Task(Of UpdatemsePUBGTurnMacroResponse)
            Dim inValue As UpdatemsePUBGTurnMacroRequest = New UpdatemsePUBGTurnMacroRequest()
            inValue.Body = New UpdatemsePUBGTurnMacroRequestBody()
            inValue.Body.clientUserDto = clientUserDto
            inValue.Body.clientPUBGTurnMacro = clientPUBGTurnMacro
            Return CType(Me,WebServiceSoap).UpdatemsePUBGTurnMacroAsync(inValue)
        End Function
        
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Function UpdatemsePUBGKeyBinding(ByVal request As UpdatemsePUBGKeyBindingRequest) As UpdatemsePUBGKeyBindingResponse Implements WebServiceSoap.UpdatemsePUBGKeyBinding
            Return MyBase.Channel.UpdatemsePUBGKeyBinding(request)
        End Function
        
        Public Function UpdatemsePUBGKeyBinding(ByVal clientUserDto As mseUserDto, ByVal clientKeyBinding As msePUBGKeyBindingDto) As Boolean
            Dim inValue As UpdatemsePUBGKeyBindingRequest = New UpdatemsePUBGKeyBindingRequest()
            inValue.Body = New UpdatemsePUBGKeyBindingRequestBody()
            inValue.Body.clientUserDto = clientUserDto
            inValue.Body.clientKeyBinding = clientKeyBinding
            Dim retVal As UpdatemsePUBGKeyBindingResponse = CType(Me,WebServiceSoap).UpdatemsePUBGKeyBinding(inValue)
            Return retVal.Body.UpdatemsePUBGKeyBindingResult
        End Function
        
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Function UpdatemsePUBGKeyBindingAsync(ByVal request As UpdatemsePUBGKeyBindingRequest) As System.Threading.Tasks.Task(Of UpdatemsePUBGKeyBindingResponse) Implements WebServiceSoap.UpdatemsePUBGKeyBindingAsync
            Return MyBase.Channel.UpdatemsePUBGKeyBindingAsync(request)
        End Function
        
        Public Function UpdatemsePUBGKeyBindingAsync(ByVal clientUserDto As mseUserDto, ByVal clientKeyBinding As msePUBGKeyBindingDto) As System.Threading.Tasks.Task(Of UpdatemsePUBGKeyBindingResponse)
            Dim inValue As UpdatemsePUBGKeyBindingRequest = New UpdatemsePUBGKeyBindingRequest()
            inValue.Body = New UpdatemsePUBGKeyBindingRequestBody()
            inValue.Body.clientUserDto = clientUserDto
            inValue.Body.clientKeyBinding = clientKeyBinding
            Return CType(Me,WebServiceSoap).UpdatemsePUBGKeyBindingAsync(inValue)
        End Function
        
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Function UpdatemsePUBGMacro(ByVal request As UpdatemsePUBGMacroRequest) As UpdatemsePUBGMacroResponse Implements WebServiceSoap.UpdatemsePUBGMacro
            Return MyBase.Channel.UpdatemsePUBGMacro(request)
        End Function
        
        Public Function UpdatemsePUBGMacro(ByVal clientUserDto As mseUserDto, ByVal clientPUBGMacro As msePUBGMacroDto) As Boolean
            Dim inValue As UpdatemsePUBGMacroRequest = New UpdatemsePUBGMacroRequest()
            inValue.Body = New UpdatemsePUBGMacroRequestBody()
            inValue.Body.clientUserDto = clientUserDto
            inValue.Body.clientPUBGMacro = clientPUBGMacro
            Dim retVal As UpdatemsePUBGMacroResponse = CType(Me,WebServiceSoap).UpdatemsePUBGMacro(inValue)
            Return retVal.Body.UpdatemsePUBGMacroResult
        End Function
        
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Function UpdatemsePUBGMacroAsync(ByVal request As UpdatemsePUBGMacroRequest) As System.Threading.Tasks.Task(Of UpdatemsePUBGMacroResponse) Implements WebServiceSoap.UpdatemsePUBGMacroAsync
            Return MyBase.Channel.UpdatemsePUBGMacroAsync(request)
        End Function
        
        Public Function UpdatemsePUBGMacroAsync(ByVal clientUserDto As mseUserDto, ByVal clientPUBGMacro As msePUBGMacroDto) As System.Threading.Tasks.Task(Of UpdatemsePUBGMacroResponse)
            Dim inValue As UpdatemsePUBGMacroRequest = New UpdatemsePUBGMacroRequest()
            inValue.Body = New UpdatemsePUBGMacroRequestBody()
            inValue.Body.clientUserDto = clientUserDto
            inValue.Body.clientPUBGMacro = clientPUBGMacro
            Return CType(Me,WebServiceSoap).UpdatemsePUBGMacroAsync(inValue)
        End Function
        
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Function UpdatemsePUBGProfile(ByVal request As UpdatemsePUBGProfileRequest) As UpdatemsePUBGProfileResponse Implements WebServiceSoap.UpdatemsePUBGProfile
            Return MyBase.Channel.UpdatemsePUBGProfile(request)
        End Function
        
        Public Function UpdatemsePUBGProfile(ByVal clientUserDto As mseUserDto, ByVal clientPUBGProfile As msePUBGProfileDto) As Boolean
            Dim inValue As UpdatemsePUBGProfileRequest = New UpdatemsePUBGProfileRequest()
            inValue.Body = New UpdatemsePUBGProfileRequestBody()
            inValue.Body.clientUserDto = clientUserDto
            inValue.Body.clientPUBGProfile = clientPUBGProfile
            Dim retVal As UpdatemsePUBGProfileResponse = CType(Me,WebServiceSoap).UpdatemsePUBGProfile(inValue)
            Return retVal.Body.UpdatemsePUBGProfileResult
        End Function
        
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Function UpdatemsePUBGProfileAsync(ByVal request As UpdatemsePUBGProfileRequest) As System.Threading.Tasks.Task(Of UpdatemsePUBGProfileResponse) Implements WebServiceSoap.UpdatemsePUBGProfileAsync
            Return MyBase.Channel.UpdatemsePUBGProfileAsync(request)
        End Function
        
        Public Function UpdatemsePUBGProfileAsync(ByVal clientUserDto As mseUserDto, ByVal clientPUBGProfile As msePUBGProfileDto) As System.Threading.Tasks.Task(Of UpdatemsePUBGProfileResponse)
            Dim inValue As UpdatemsePUBGProfileRequest = New UpdatemsePUBGProfileRequest()
            inValue.Body = New UpdatemsePUBGProfileRequestBody()
            inValue.Body.clientUserDto = clientUserDto
            inValue.Body.clientPUBGProfile = clientPUBGProfile
            Return CType(Me,WebServiceSoap).UpdatemsePUBGProfileAsync(inValue)
        End Function
        
    End Class
    
End Namespace
