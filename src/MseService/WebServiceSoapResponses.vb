Option Strict On
Option Explicit On


Namespace MseService
    
    <System.ServiceModel.MessageContractAttribute(IsWrapped:=false)> Public Class Admin_GetWebProductsResponse
        <System.ServiceModel.MessageBodyMemberAttribute(Name:="Admin_GetWebProductsResponse", [Namespace]:="http://tempuri.org/", Order:=0)> Public Body As Admin_GetWebProductsResponseBody
    End Class
    
    <System.Runtime.Serialization.DataContractAttribute([Namespace]:="http://tempuri.org/")> Public Class Admin_GetWebProductsResponseBody
        <System.Runtime.Serialization.DataMemberAttribute(Order:=0)> Public Admin_GetWebProductsResult As ArrayOfMseWebProductDto
    End Class
    
    <System.ServiceModel.MessageContractAttribute(IsWrapped:=false)> Public Class getmseSKILLAutoSpotMacroResponse
        <System.ServiceModel.MessageBodyMemberAttribute(Name:="getmseSKILLAutoSpotMacroResponse", [Namespace]:="http://tempuri.org/", Order:=0)> Public Body As getmseSKILLAutoSpotMacroResponseBody
    End Class
    
    <System.Runtime.Serialization.DataContractAttribute([Namespace]:="http://tempuri.org/")> Public Class getmseSKILLAutoSpotMacroResponseBody
        <System.Runtime.Serialization.DataMemberAttribute(Order:=0)> Public getmseSKILLAutoSpotMacroResult As mseSKILLAutoSpotMacroDto
    End Class
    
    <System.ServiceModel.MessageContractAttribute(IsWrapped:=false)> Public Class getmseSKILLTurnMacroResponse
        <System.ServiceModel.MessageBodyMemberAttribute(Name:="getmseSKILLTurnMacroResponse", [Namespace]:="http://tempuri.org/", Order:=0)> Public Body As getmseSKILLTurnMacroResponseBody
    End Class
    
    <System.Runtime.Serialization.DataContractAttribute([Namespace]:="http://tempuri.org/")> Public Class getmseSKILLTurnMacroResponseBody
        <System.Runtime.Serialization.DataMemberAttribute(Order:=0)> Public getmseSKILLTurnMacroResult As mseSKILLTurnMacroDto
    End Class
    
    <System.ServiceModel.MessageContractAttribute(IsWrapped:=false)> Public Class getmseSKILLKeyBindingResponse
        <System.ServiceModel.MessageBodyMemberAttribute(Name:="getmseSKILLKeyBindingResponse", [Namespace]:="http://tempuri.org/", Order:=0)> Public Body As getmseSKILLKeyBindingResponseBody
    End Class
    
    <System.Runtime.Serialization.DataContractAttribute([Namespace]:="http://tempuri.org/")> Public Class getmseSKILLKeyBindingResponseBody
        <System.Runtime.Serialization.DataMemberAttribute(Order:=0)> Public getmseSKILLKeyBindingResult As mseSKILLKeyBindingDto
    End Class
    
    <System.ServiceModel.MessageContractAttribute(IsWrapped:=false)> Public Class getmseSKILLWeaponxClassResponse
        <System.ServiceModel.MessageBodyMemberAttribute(Name:="getmseSKILLWeaponxClassResponse", [Namespace]:="http://tempuri.org/", Order:=0)> Public Body As getmseSKILLWeaponxClassResponseBody
    End Class
    
    <System.Runtime.Serialization.DataContractAttribute([Namespace]:="http://tempuri.org/")> Public Class getmseSKILLWeaponxClassResponseBody
        <System.Runtime.Serialization.DataMemberAttribute(Order:=0)> Public getmseSKILLWeaponxClassResult As ArrayOfMseSKILLWeaponDto
    End Class
    
    <System.ServiceModel.MessageContractAttribute(IsWrapped:=false)> Public Class UpdatemseSKILLKeyBindingResponse
        <System.ServiceModel.MessageBodyMemberAttribute(Name:="UpdatemseSKILLKeyBindingResponse", [Namespace]:="http://tempuri.org/", Order:=0)> Public Body As UpdatemseSKILLKeyBindingResponseBody
    End Class
    
    <System.Runtime.Serialization.DataContractAttribute([Namespace]:="http://tempuri.org/")> Public Class UpdatemseSKILLKeyBindingResponseBody
        <System.Runtime.Serialization.DataMemberAttribute(Order:=0)> Public UpdatemseSKILLKeyBindingResult As Boolean
    End Class
    
    <System.ServiceModel.MessageContractAttribute(IsWrapped:=false)> Public Class UpdatemseSKILLMacroResponse
        <System.ServiceModel.MessageBodyMemberAttribute(Name:="UpdatemseSKILLMacroResponse", [Namespace]:="http://tempuri.org/", Order:=0)> Public Body As UpdatemseSKILLMacroResponseBody
    End Class
    
    <System.Runtime.Serialization.DataContractAttribute([Namespace]:="http://tempuri.org/")> Public Class UpdatemseSKILLMacroResponseBody
        <System.Runtime.Serialization.DataMemberAttribute(Order:=0)> Public UpdatemseSKILLMacroResult As Boolean
    End Class
    
    <System.ServiceModel.MessageContractAttribute(IsWrapped:=false)> Public Class LiveUpdatemseSKILLMacroResponse
        <System.ServiceModel.MessageBodyMemberAttribute(Name:="LiveUpdatemseSKILLMacroResponse", [Namespace]:="http://tempuri.org/", Order:=0)> Public Body As LiveUpdatemseSKILLMacroResponseBody
    End Class
    
    <System.Runtime.Serialization.DataContractAttribute([Namespace]:="http://tempuri.org/")> Public Class LiveUpdatemseSKILLMacroResponseBody
        <System.Runtime.Serialization.DataMemberAttribute(Order:=0)> Public LiveUpdatemseSKILLMacroResult As mseSKILLMacroDto
    End Class
    
    <System.ServiceModel.MessageContractAttribute(IsWrapped:=false)> Public Class UpdatemseSKILLProfileResponse
        <System.ServiceModel.MessageBodyMemberAttribute(Name:="UpdatemseSKILLProfileResponse", [Namespace]:="http://tempuri.org/", Order:=0)> Public Body As UpdatemseSKILLProfileResponseBody
    End Class
    
    <System.Runtime.Serialization.DataContractAttribute([Namespace]:="http://tempuri.org/")> Public Class UpdatemseSKILLProfileResponseBody
        <System.Runtime.Serialization.DataMemberAttribute(Order:=0)> Public UpdatemseSKILLProfileResult As Boolean
    End Class
    
    <System.ServiceModel.MessageContractAttribute(IsWrapped:=false)> Public Class UpdatemseSKILLUserOptionResponse
        <System.ServiceModel.MessageBodyMemberAttribute(Name:="UpdatemseSKILLUserOptionResponse", [Namespace]:="http://tempuri.org/", Order:=0)> Public Body As UpdatemseSKILLUserOptionResponseBody
    End Class
    
    <System.Runtime.Serialization.DataContractAttribute([Namespace]:="http://tempuri.org/")> Public Class UpdatemseSKILLUserOptionResponseBody
        <System.Runtime.Serialization.DataMemberAttribute(Order:=0)> Public UpdatemseSKILLUserOptionResult As Boolean
    End Class
    
    <System.ServiceModel.MessageContractAttribute(IsWrapped:=false)> Public Class LiveUpdatemseSKILLUserOptionResponse
        <System.ServiceModel.MessageBodyMemberAttribute(Name:="LiveUpdatemseSKILLUserOptionResponse", [Namespace]:="http://tempuri.org/", Order:=0)> Public Body As LiveUpdatemseSKILLUserOptionResponseBody
    End Class
    
    <System.Runtime.Serialization.DataContractAttribute([Namespace]:="http://tempuri.org/")> Public Class LiveUpdatemseSKILLUserOptionResponseBody
        <System.Runtime.Serialization.DataMemberAttribute(Order:=0)> Public LiveUpdatemseSKILLUserOptionResult As mseSKILLUserOptionDto
    End Class
    
    <System.ServiceModel.MessageContractAttribute(IsWrapped:=false)> Public Class UpdatemseSKILLReviveMacroResponse
        <System.ServiceModel.MessageBodyMemberAttribute(Name:="UpdatemseSKILLReviveMacroResponse", [Namespace]:="http://tempuri.org/", Order:=0)> Public Body As UpdatemseSKILLReviveMacroResponseBody
    End Class
    
    <System.Runtime.Serialization.DataContractAttribute([Namespace]:="http://tempuri.org/")> Public Class UpdatemseSKILLReviveMacroResponseBody
        <System.Runtime.Serialization.DataMemberAttribute(Order:=0)> Public UpdatemseSKILLReviveMacroResult As Boolean
    End Class
    
    <System.ServiceModel.MessageContractAttribute(IsWrapped:=false)> Public Class LiveUpdatemseSKILLReviveMacroResponse
        <System.ServiceModel.MessageBodyMemberAttribute(Name:="LiveUpdatemseSKILLReviveMacroResponse", [Namespace]:="http://tempuri.org/", Order:=0)> Public Body As LiveUpdatemseSKILLReviveMacroResponseBody
    End Class
    
    <System.Runtime.Serialization.DataContractAttribute([Namespace]:="http://tempuri.org/")> Public Class LiveUpdatemseSKILLReviveMacroResponseBody
        <System.Runtime.Serialization.DataMemberAttribute(Order:=0)> Public LiveUpdatemseSKILLReviveMacroResult As mseSKILLReviveMacroDto
    End Class
    
    <System.ServiceModel.MessageContractAttribute(IsWrapped:=false)> Public Class UpdatemseSKILLAutoSpotMacroResponse
        <System.ServiceModel.MessageBodyMemberAttribute(Name:="UpdatemseSKILLAutoSpotMacroResponse", [Namespace]:="http://tempuri.org/", Order:=0)> Public Body As UpdatemseSKILLAutoSpotMacroResponseBody
    End Class
    
    <System.Runtime.Serialization.DataContractAttribute([Namespace]:="http://tempuri.org/")> Public Class UpdatemseSKILLAutoSpotMacroResponseBody
        <System.Runtime.Serialization.DataMemberAttribute(Order:=0)> Public UpdatemseSKILLAutoSpotMacroResult As Boolean
    End Class
    
    <System.ServiceModel.MessageContractAttribute(IsWrapped:=false)> Public Class LiveUpdatemseSKILLAutoSpotMacroResponse
        <System.ServiceModel.MessageBodyMemberAttribute(Name:="LiveUpdatemseSKILLAutoSpotMacroResponse", [Namespace]:="http://tempuri.org/", Order:=0)> Public Body As LiveUpdatemseSKILLAutoSpotMacroResponseBody
    End Class
    
    <System.Runtime.Serialization.DataContractAttribute([Namespace]:="http://tempuri.org/")> Public Class LiveUpdatemseSKILLAutoSpotMacroResponseBody
        <System.Runtime.Serialization.DataMemberAttribute(Order:=0)> Public LiveUpdatemseSKILLAutoSpotMacroResult As mseSKILLAutoSpotMacroDto
    End Class
    
    <System.ServiceModel.MessageContractAttribute(IsWrapped:=false)> Public Class UpdatemseSKILLTurnMacroResponse
        <System.ServiceModel.MessageBodyMemberAttribute(Name:="UpdatemseSKILLTurnMacroResponse", [Namespace]:="http://tempuri.org/", Order:=0)> Public Body As UpdatemseSKILLTurnMacroResponseBody
    End Class
    
    <System.Runtime.Serialization.DataContractAttribute([Namespace]:="http://tempuri.org/")> Public Class UpdatemseSKILLTurnMacroResponseBody
        <System.Runtime.Serialization.DataMemberAttribute(Order:=0)> Public UpdatemseSKILLTurnMacroResult As Boolean
    End Class
    
    <System.ServiceModel.MessageContractAttribute(IsWrapped:=false)> Public Class LiveUpdatemseSKILLTurnMacroResponse
        <System.ServiceModel.MessageBodyMemberAttribute(Name:="LiveUpdatemseSKILLTurnMacroResponse", [Namespace]:="http://tempuri.org/", Order:=0)> Public Body As LiveUpdatemseSKILLTurnMacroResponseBody
    End Class
    
    <System.Runtime.Serialization.DataContractAttribute([Namespace]:="http://tempuri.org/")> Public Class LiveUpdatemseSKILLTurnMacroResponseBody
        <System.Runtime.Serialization.DataMemberAttribute(Order:=0)> Public LiveUpdatemseSKILLTurnMacroResult As mseSKILLTurnMacroDto
    End Class
    
    <System.ServiceModel.MessageContractAttribute(IsWrapped:=false)> Public Class getmseAAPGMacroResponse
        <System.ServiceModel.MessageBodyMemberAttribute(Name:="getmseAAPGMacroResponse", [Namespace]:="http://tempuri.org/", Order:=0)> Public Body As getmseAAPGMacroResponseBody
    End Class
    
    <System.Runtime.Serialization.DataContractAttribute([Namespace]:="http://tempuri.org/")> Public Class getmseAAPGMacroResponseBody
        <System.Runtime.Serialization.DataMemberAttribute(Order:=0)> Public getmseAAPGMacroResult As ArrayOfMseAAPGMacroDto
    End Class
    
    <System.ServiceModel.MessageContractAttribute(IsWrapped:=false)> Public Class getmseAAPGProfileResponse
        <System.ServiceModel.MessageBodyMemberAttribute(Name:="getmseAAPGProfileResponse", [Namespace]:="http://tempuri.org/", Order:=0)> Public Body As getmseAAPGProfileResponseBody
    End Class
    
    <System.Runtime.Serialization.DataContractAttribute([Namespace]:="http://tempuri.org/")> Public Class getmseAAPGProfileResponseBody
        <System.Runtime.Serialization.DataMemberAttribute(Order:=0)> Public getmseAAPGProfileResult As ArrayOfMseAAPGProfileDto
    End Class
    
    <System.ServiceModel.MessageContractAttribute(IsWrapped:=false)> Public Class getmseAAPGClassResponse
        <System.ServiceModel.MessageBodyMemberAttribute(Name:="getmseAAPGClassResponse", [Namespace]:="http://tempuri.org/", Order:=0)> Public Body As getmseAAPGClassResponseBody
    End Class
    
    <System.Runtime.Serialization.DataContractAttribute([Namespace]:="http://tempuri.org/")> Public Class getmseAAPGClassResponseBody
        <System.Runtime.Serialization.DataMemberAttribute(Order:=0)> Public getmseAAPGClassResult As ArrayOfMseAAPGClassDto
    End Class
    
    <System.ServiceModel.MessageContractAttribute(IsWrapped:=false)> Public Class getmseAAPGWeaponResponse
        <System.ServiceModel.MessageBodyMemberAttribute(Name:="getmseAAPGWeaponResponse", [Namespace]:="http://tempuri.org/", Order:=0)> Public Body As getmseAAPGWeaponResponseBody
    End Class
    
    <System.Runtime.Serialization.DataContractAttribute([Namespace]:="http://tempuri.org/")> Public Class getmseAAPGWeaponResponseBody
        <System.Runtime.Serialization.DataMemberAttribute(Order:=0)> Public getmseAAPGWeaponResult As ArrayOfMseAAPGWeaponDto
    End Class
    
    <System.ServiceModel.MessageContractAttribute(IsWrapped:=false)> Public Class getmseAAPGUserOptionResponse
        <System.ServiceModel.MessageBodyMemberAttribute(Name:="getmseAAPGUserOptionResponse", [Namespace]:="http://tempuri.org/", Order:=0)> Public Body As getmseAAPGUserOptionResponseBody
    End Class
    
    <System.Runtime.Serialization.DataContractAttribute([Namespace]:="http://tempuri.org/")> Public Class getmseAAPGUserOptionResponseBody
        <System.Runtime.Serialization.DataMemberAttribute(Order:=0)> Public getmseAAPGUserOptionResult As mseAAPGUserOptionDto
    End Class
    
    <System.ServiceModel.MessageContractAttribute(IsWrapped:=false)> Public Class getmseAAPGReviveMacroResponse
        <System.ServiceModel.MessageBodyMemberAttribute(Name:="getmseAAPGReviveMacroResponse", [Namespace]:="http://tempuri.org/", Order:=0)> Public Body As getmseAAPGReviveMacroResponseBody
    End Class
    
    <System.Runtime.Serialization.DataContractAttribute([Namespace]:="http://tempuri.org/")> Public Class getmseAAPGReviveMacroResponseBody
        <System.Runtime.Serialization.DataMemberAttribute(Order:=0)> Public getmseAAPGReviveMacroResult As mseAAPGReviveMacroDto
    End Class
    
    <System.ServiceModel.MessageContractAttribute(IsWrapped:=false)> Public Class getmseAAPGAutoSpotMacroResponse
        <System.ServiceModel.MessageBodyMemberAttribute(Name:="getmseAAPGAutoSpotMacroResponse", [Namespace]:="http://tempuri.org/", Order:=0)> Public Body As getmseAAPGAutoSpotMacroResponseBody
    End Class
    
    <System.Runtime.Serialization.DataContractAttribute([Namespace]:="http://tempuri.org/")> Public Class getmseAAPGAutoSpotMacroResponseBody
        <System.Runtime.Serialization.DataMemberAttribute(Order:=0)> Public getmseAAPGAutoSpotMacroResult As mseAAPGAutoSpotMacroDto
    End Class
    
    <System.ServiceModel.MessageContractAttribute(IsWrapped:=false)> Public Class getmseAAPGTurnMacroResponse
        <System.ServiceModel.MessageBodyMemberAttribute(Name:="getmseAAPGTurnMacroResponse", [Namespace]:="http://tempuri.org/", Order:=0)> Public Body As getmseAAPGTurnMacroResponseBody
    End Class
    
    <System.Runtime.Serialization.DataContractAttribute([Namespace]:="http://tempuri.org/")> Public Class getmseAAPGTurnMacroResponseBody
        <System.Runtime.Serialization.DataMemberAttribute(Order:=0)> Public getmseAAPGTurnMacroResult As mseAAPGTurnMacroDto
    End Class
    
    <System.ServiceModel.MessageContractAttribute(IsWrapped:=false)> Public Class getmseAAPGKeyBindingResponse
        <System.ServiceModel.MessageBodyMemberAttribute(Name:="getmseAAPGKeyBindingResponse", [Namespace]:="http://tempuri.org/", Order:=0)> Public Body As getmseAAPGKeyBindingResponseBody
    End Class
    
    <System.Runtime.Serialization.DataContractAttribute([Namespace]:="http://tempuri.org/")> Public Class getmseAAPGKeyBindingResponseBody
        <System.Runtime.Serialization.DataMemberAttribute(Order:=0)> Public getmseAAPGKeyBindingResult As mseAAPGKeyBindingDto
    End Class
    
    <System.ServiceModel.MessageContractAttribute(IsWrapped:=false)> Public Class getmseAAPGWeaponxClassResponse
        <System.ServiceModel.MessageBodyMemberAttribute(Name:="getmseAAPGWeaponxClassResponse", [Namespace]:="http://tempuri.org/", Order:=0)> Public Body As getmseAAPGWeaponxClassResponseBody
    End Class
    
    <System.Runtime.Serialization.DataContractAttribute([Namespace]:="http://tempuri.org/")> Public Class getmseAAPGWeaponxClassResponseBody
        <System.Runtime.Serialization.DataMemberAttribute(Order:=0)> Public getmseAAPGWeaponxClassResult As ArrayOfMseAAPGWeaponDto
    End Class
    
    <System.ServiceModel.MessageContractAttribute(IsWrapped:=false)> Public Class UpdatemseAAPGKeyBindingResponse
        <System.ServiceModel.MessageBodyMemberAttribute(Name:="UpdatemseAAPGKeyBindingResponse", [Namespace]:="http://tempuri.org/", Order:=0)> Public Body As UpdatemseAAPGKeyBindingResponseBody
    End Class
    
    <System.Runtime.Serialization.DataContractAttribute([Namespace]:="http://tempuri.org/")> Public Class UpdatemseAAPGKeyBindingResponseBody
        <System.Runtime.Serialization.DataMemberAttribute(Order:=0)> Public UpdatemseAAPGKeyBindingResult As Boolean
    End Class
    
    <System.ServiceModel.MessageContractAttribute(IsWrapped:=false)> Public Class UpdatemseAAPGMacroResponse
        <System.ServiceModel.MessageBodyMemberAttribute(Name:="UpdatemseAAPGMacroResponse", [Namespace]:="http://tempuri.org/", Order:=0)> Public Body As UpdatemseAAPGMacroResponseBody
    End Class
    
    <System.Runtime.Serialization.DataContractAttribute([Namespace]:="http://tempuri.org/")> Public Class UpdatemseAAPGMacroResponseBody
        <System.Runtime.Serialization.DataMemberAttribute(Order:=0)> Public UpdatemseAAPGMacroResult As Boolean
    End Class
    
    <System.ServiceModel.MessageContractAttribute(IsWrapped:=false)> Public Class LiveUpdatemseAAPGMacroResponse
        <System.ServiceModel.MessageBodyMemberAttribute(Name:="LiveUpdatemseAAPGMacroResponse", [Namespace]:="http://tempuri.org/", Order:=0)> Public Body As LiveUpdatemseAAPGMacroResponseBody
    End Class
    
    <System.Runtime.Serialization.DataContractAttribute([Namespace]:="http://tempuri.org/")> Public Class LiveUpdatemseAAPGMacroResponseBody
        <System.Runtime.Serialization.DataMemberAttribute(Order:=0)> Public LiveUpdatemseAAPGMacroResult As mseAAPGMacroDto
    End Class
    
    <System.ServiceModel.MessageContractAttribute(IsWrapped:=false)> Public Class UpdatemseAAPGProfileResponse
        <System.ServiceModel.MessageBodyMemberAttribute(Name:="UpdatemseAAPGProfileResponse", [Namespace]:="http://tempuri.org/", Order:=0)> Public Body As UpdatemseAAPGProfileResponseBody
    End Class
    
    <System.Runtime.Serialization.DataContractAttribute([Namespace]:="http://tempuri.org/")> Public Class UpdatemseAAPGProfileResponseBody
        <System.Runtime.Serialization.DataMemberAttribute(Order:=0)> Public UpdatemseAAPGProfileResult As Boolean
    End Class
    
    <System.ServiceModel.MessageContractAttribute(IsWrapped:=false)> Public Class UpdatemseAAPGUserOptionResponse
        <System.ServiceModel.MessageBodyMemberAttribute(Name:="UpdatemseAAPGUserOptionResponse", [Namespace]:="http://tempuri.org/", Order:=0)> Public Body As UpdatemseAAPGUserOptionResponseBody
    End Class
    
    <System.Runtime.Serialization.DataContractAttribute([Namespace]:="http://tempuri.org/")> Public Class UpdatemseAAPGUserOptionResponseBody
        <System.Runtime.Serialization.DataMemberAttribute(Order:=0)> Public UpdatemseAAPGUserOptionResult As Boolean
    End Class
    
    <System.ServiceModel.MessageContractAttribute(IsWrapped:=false)> Public Class LiveUpdatemseAAPGUserOptionResponse
        <System.ServiceModel.MessageBodyMemberAttribute(Name:="LiveUpdatemseAAPGUserOptionResponse", [Namespace]:="http://tempuri.org/", Order:=0)> Public Body As LiveUpdatemseAAPGUserOptionResponseBody
    End Class
    
    <System.Runtime.Serialization.DataContractAttribute([Namespace]:="http://tempuri.org/")> Public Class LiveUpdatemseAAPGUserOptionResponseBody
        <System.Runtime.Serialization.DataMemberAttribute(Order:=0)> Public LiveUpdatemseAAPGUserOptionResult As mseAAPGUserOptionDto
    End Class
    
    <System.ServiceModel.MessageContractAttribute(IsWrapped:=false)> Public Class UpdatemseAAPGReviveMacroResponse
        <System.ServiceModel.MessageBodyMemberAttribute(Name:="UpdatemseAAPGReviveMacroResponse", [Namespace]:="http://tempuri.org/", Order:=0)> Public Body As UpdatemseAAPGReviveMacroResponseBody
    End Class
    
    <System.Runtime.Serialization.DataContractAttribute([Namespace]:="http://tempuri.org/")> Public Class UpdatemseAAPGReviveMacroResponseBody
        <System.Runtime.Serialization.DataMemberAttribute(Order:=0)> Public UpdatemseAAPGReviveMacroResult As Boolean
    End Class
    
    <System.ServiceModel.MessageContractAttribute(IsWrapped:=false)> Public Class LiveUpdatemseAAPGReviveMacroResponse
        <System.ServiceModel.MessageBodyMemberAttribute(Name:="LiveUpdatemseAAPGReviveMacroResponse", [Namespace]:="http://tempuri.org/", Order:=0)> Public Body As LiveUpdatemseAAPGReviveMacroResponseBody
    End Class
    
    <System.Runtime.Serialization.DataContractAttribute([Namespace]:="http://tempuri.org/")> Public Class LiveUpdatemseAAPGReviveMacroResponseBody
        <System.Runtime.Serialization.DataMemberAttribute(Order:=0)> Public LiveUpdatemseAAPGReviveMacroResult As mseAAPGReviveMacroDto
    End Class
    
    <System.ServiceModel.MessageContractAttribute(IsWrapped:=false)> Public Class UpdatemseAAPGAutoSpotMacroResponse
        <System.ServiceModel.MessageBodyMemberAttribute(Name:="UpdatemseAAPGAutoSpotMacroResponse", [Namespace]:="http://tempuri.org/", Order:=0)> Public Body As UpdatemseAAPGAutoSpotMacroResponseBody
    End Class
    
    <System.Runtime.Serialization.DataContractAttribute([Namespace]:="http://tempuri.org/")> Public Class UpdatemseAAPGAutoSpotMacroResponseBody
        <System.Runtime.Serialization.DataMemberAttribute(Order:=0)> Public UpdatemseAAPGAutoSpotMacroResult As Boolean
    End Class
    
    <System.ServiceModel.MessageContractAttribute(IsWrapped:=false)> Public Class LiveUpdatemseAAPGAutoSpotMacroResponse
        <System.ServiceModel.MessageBodyMemberAttribute(Name:="LiveUpdatemseAAPGAutoSpotMacroResponse", [Namespace]:="http://tempuri.org/", Order:=0)> Public Body As LiveUpdatemseAAPGAutoSpotMacroResponseBody
    End Class
    
    <System.Runtime.Serialization.DataContractAttribute([Namespace]:="http://tempuri.org/")> Public Class LiveUpdatemseAAPGAutoSpotMacroResponseBody
        <System.Runtime.Serialization.DataMemberAttribute(Order:=0)> Public LiveUpdatemseAAPGAutoSpotMacroResult As mseAAPGAutoSpotMacroDto
    End Class
    
    <System.ServiceModel.MessageContractAttribute(IsWrapped:=false)> Public Class UpdatemseAAPGTurnMacroResponse
        <System.ServiceModel.MessageBodyMemberAttribute(Name:="UpdatemseAAPGTurnMacroResponse", [Namespace]:="http://tempuri.org/", Order:=0)> Public Body As UpdatemseAAPGTurnMacroResponseBody
    End Class
    
    <System.Runtime.Serialization.DataContractAttribute([Namespace]:="http://tempuri.org/")> Public Class UpdatemseAAPGTurnMacroResponseBody
        <System.Runtime.Serialization.DataMemberAttribute(Order:=0)> Public UpdatemseAAPGTurnMacroResult As Boolean
    End Class
    
    <System.ServiceModel.MessageContractAttribute(IsWrapped:=false)> Public Class LiveUpdatemseAAPGTurnMacroResponse
        <System.ServiceModel.MessageBodyMemberAttribute(Name:="LiveUpdatemseAAPGTurnMacroResponse", [Namespace]:="http://tempuri.org/", Order:=0)> Public Body As LiveUpdatemseAAPGTurnMacroResponseBody
    End Class
    
    <System.Runtime.Serialization.DataContractAttribute([Namespace]:="http://tempuri.org/")> Public Class LiveUpdatemseAAPGTurnMacroResponseBody
        <System.Runtime.Serialization.DataMemberAttribute(Order:=0)> Public LiveUpdatemseAAPGTurnMacroResult As mseAAPGTurnMacroDto
    End Class
    
    <System.ServiceModel.MessageContractAttribute(IsWrapped:=false)> Public Class UpdateLiveGameResponse
        <System.ServiceModel.MessageBodyMemberAttribute(Name:="UpdateLiveGameResponse", [Namespace]:="http://tempuri.org/", Order:=0)> Public Body As UpdateLiveGameResponseBody
    End Class
    
    <System.Runtime.Serialization.DataContractAttribute([Namespace]:="http://tempuri.org/")> Public Class UpdateLiveGameResponseBody
        <System.Runtime.Serialization.DataMemberAttribute(Order:=0)> Public UpdateLiveGameResult As mseUserDto
    End Class
    
    <System.ServiceModel.MessageContractAttribute(IsWrapped:=false)> Public Class UpdateKeyboardResponse
        <System.ServiceModel.MessageBodyMemberAttribute(Name:="UpdateKeyboardResponse", [Namespace]:="http://tempuri.org/", Order:=0)> Public Body As UpdateKeyboardResponseBody
    End Class
    
    <System.Runtime.Serialization.DataContractAttribute([Namespace]:="http://tempuri.org/")> Public Class UpdateKeyboardResponseBody
        <System.Runtime.Serialization.DataMemberAttribute(Order:=0)> Public UpdateKeyboardResult As mseUserDto
    End Class
    
    <System.ServiceModel.MessageContractAttribute(IsWrapped:=false)> Public Class UpdateMouseResponse
        <System.ServiceModel.MessageBodyMemberAttribute(Name:="UpdateMouseResponse", [Namespace]:="http://tempuri.org/", Order:=0)> Public Body As UpdateMouseResponseBody
    End Class
    
    <System.Runtime.Serialization.DataContractAttribute([Namespace]:="http://tempuri.org/")> Public Class UpdateMouseResponseBody
        <System.Runtime.Serialization.DataMemberAttribute(Order:=0)> Public UpdateMouseResult As mseUserDto
    End Class
    
    <System.ServiceModel.MessageContractAttribute(IsWrapped:=false)> Public Class UpdatePadResponse
        <System.ServiceModel.MessageBodyMemberAttribute(Name:="UpdatePadResponse", [Namespace]:="http://tempuri.org/", Order:=0)> Public Body As UpdatePadResponseBody
    End Class
    
    <System.Runtime.Serialization.DataContractAttribute([Namespace]:="http://tempuri.org/")> Public Class UpdatePadResponseBody
        <System.Runtime.Serialization.DataMemberAttribute(Order:=0)> Public UpdatePadResult As mseUserDto
    End Class
    
    <System.ServiceModel.MessageContractAttribute(IsWrapped:=false)> Public Class UpdateControllerResponse
        <System.ServiceModel.MessageBodyMemberAttribute(Name:="UpdateControllerResponse", [Namespace]:="http://tempuri.org/", Order:=0)> Public Body As UpdateControllerResponseBody
    End Class
    
    <System.Runtime.Serialization.DataContractAttribute([Namespace]:="http://tempuri.org/")> Public Class UpdateControllerResponseBody
        <System.Runtime.Serialization.DataMemberAttribute(Order:=0)> Public UpdateControllerResult As mseUserDto
    End Class
    
    <System.ServiceModel.MessageContractAttribute(IsWrapped:=false)> Public Class UpdatePasswordResponse
        <System.ServiceModel.MessageBodyMemberAttribute(Name:="UpdatePasswordResponse", [Namespace]:="http://tempuri.org/", Order:=0)> Public Body As UpdatePasswordResponseBody
    End Class
    
    <System.Runtime.Serialization.DataContractAttribute([Namespace]:="http://tempuri.org/")> Public Class UpdatePasswordResponseBody
        <System.Runtime.Serialization.DataMemberAttribute(Order:=0)> Public UpdatePasswordResult As mseUserDto
    End Class
    
    <System.ServiceModel.MessageContractAttribute(IsWrapped:=false)> Public Class UpdateOptions_mainResponse
        <System.ServiceModel.MessageBodyMemberAttribute(Name:="UpdateOptions_mainResponse", [Namespace]:="http://tempuri.org/", Order:=0)> Public Body As UpdateOptions_mainResponseBody
    End Class
    
    <System.Runtime.Serialization.DataContractAttribute([Namespace]:="http://tempuri.org/")> Public Class UpdateOptions_mainResponseBody
        <System.Runtime.Serialization.DataMemberAttribute(Order:=0)> Public UpdateOptions_mainResult As mseUserDto
    End Class
    
    <System.ServiceModel.MessageContractAttribute(IsWrapped:=false)> Public Class UpdateOptions_displayResponse
        <System.ServiceModel.MessageBodyMemberAttribute(Name:="UpdateOptions_displayResponse", [Namespace]:="http://tempuri.org/", Order:=0)> Public Body As UpdateOptions_displayResponseBody
    End Class
    
    <System.Runtime.Serialization.DataContractAttribute([Namespace]:="http://tempuri.org/")> Public Class UpdateOptions_displayResponseBody
        <System.Runtime.Serialization.DataMemberAttribute(Order:=0)> Public UpdateOptions_displayResult As mseUserDto
    End Class
    
    <System.ServiceModel.MessageContractAttribute(IsWrapped:=false)> Public Class UpdateOptions_liveResponse
        <System.ServiceModel.MessageBodyMemberAttribute(Name:="UpdateOptions_liveResponse", [Namespace]:="http://tempuri.org/", Order:=0)> Public Body As UpdateOptions_liveResponseBody
    End Class
    
    <System.Runtime.Serialization.DataContractAttribute([Namespace]:="http://tempuri.org/")> Public Class UpdateOptions_liveResponseBody
        <System.Runtime.Serialization.DataMemberAttribute(Order:=0)> Public UpdateOptions_liveResult As mseUserDto
    End Class
    
    <System.ServiceModel.MessageContractAttribute(IsWrapped:=false)> Public Class UpdateOptions_skinsResponse
        <System.ServiceModel.MessageBodyMemberAttribute(Name:="UpdateOptions_skinsResponse", [Namespace]:="http://tempuri.org/", Order:=0)> Public Body As UpdateOptions_skinsResponseBody
    End Class
    
    <System.Runtime.Serialization.DataContractAttribute([Namespace]:="http://tempuri.org/")> Public Class UpdateOptions_skinsResponseBody
        <System.Runtime.Serialization.DataMemberAttribute(Order:=0)> Public UpdateOptions_skinsResult As mseUserDto
    End Class
    
    <System.ServiceModel.MessageContractAttribute(IsWrapped:=false)> Public Class DeletemseUserResponse
        <System.ServiceModel.MessageBodyMemberAttribute(Name:="DeletemseUserResponse", [Namespace]:="http://tempuri.org/", Order:=0)> Public Body As DeletemseUserResponseBody
    End Class
    
    <System.Runtime.Serialization.DataContractAttribute([Namespace]:="http://tempuri.org/")> Public Class DeletemseUserResponseBody
        <System.Runtime.Serialization.DataMemberAttribute(Order:=0)> Public DeletemseUserResult As Boolean
    End Class
    
    <System.ServiceModel.MessageContractAttribute(IsWrapped:=false)> Public Class UpdateUserResponse
        <System.ServiceModel.MessageBodyMemberAttribute(Name:="UpdateUserResponse", [Namespace]:="http://tempuri.org/", Order:=0)> Public Body As UpdateUserResponseBody
    End Class
    
    <System.Runtime.Serialization.DataContractAttribute([Namespace]:="http://tempuri.org/")> Public Class UpdateUserResponseBody
        <System.Runtime.Serialization.DataMemberAttribute(Order:=0)> Public UpdateUserResult As Boolean
    End Class
    
    <System.ServiceModel.MessageContractAttribute(IsWrapped:=false)> Public Class getmseArma3MacroResponse
        <System.ServiceModel.MessageBodyMemberAttribute(Name:="getmseArma3MacroResponse", [Namespace]:="http://tempuri.org/", Order:=0)> Public Body As getmseArma3MacroResponseBody
    End Class
    
    <System.Runtime.Serialization.DataContractAttribute([Namespace]:="http://tempuri.org/")> Public Class getmseArma3MacroResponseBody
        <System.Runtime.Serialization.DataMemberAttribute(Order:=0)> Public getmseArma3MacroResult As ArrayOfMseArma3MacroDto
    End Class
    
    <System.ServiceModel.MessageContractAttribute(IsWrapped:=false)> Public Class getmseArma3ProfileResponse
        <System.ServiceModel.MessageBodyMemberAttribute(Name:="getmseArma3ProfileResponse", [Namespace]:="http://tempuri.org/", Order:=0)> Public Body As getmseArma3ProfileResponseBody
    End Class
    
    <System.Runtime.Serialization.DataContractAttribute([Namespace]:="http://tempuri.org/")> Public Class getmseArma3ProfileResponseBody
        <System.Runtime.Serialization.DataMemberAttribute(Order:=0)> Public getmseArma3ProfileResult As ArrayOfMseArma3ProfileDto
    End Class
    
    <System.ServiceModel.MessageContractAttribute(IsWrapped:=false)> Public Class getmseArma3ClassResponse
        <System.ServiceModel.MessageBodyMemberAttribute(Name:="getmseArma3ClassResponse", [Namespace]:="http://tempuri.org/", Order:=0)> Public Body As getmseArma3ClassResponseBody
    End Class
    
    <System.Runtime.Serialization.DataContractAttribute([Namespace]:="http://tempuri.org/")> Public Class getmseArma3ClassResponseBody
        <System.Runtime.Serialization.DataMemberAttribute(Order:=0)> Public getmseArma3ClassResult As ArrayOfMseArma3ClassDto
    End Class
    
    <System.ServiceModel.MessageContractAttribute(IsWrapped:=false)> Public Class getmseArma3WeaponResponse
        <System.ServiceModel.MessageBodyMemberAttribute(Name:="getmseArma3WeaponResponse", [Namespace]:="http://tempuri.org/", Order:=0)> Public Body As getmseArma3WeaponResponseBody
    End Class
    
    <System.Runtime.Serialization.DataContractAttribute([Namespace]:="http://tempuri.org/")> Public Class getmseArma3WeaponResponseBody
        <System.Runtime.Serialization.DataMemberAttribute(Order:=0)> Public getmseArma3WeaponResult As ArrayOfMseArma3WeaponDto
    End Class
    
    <System.ServiceModel.MessageContractAttribute(IsWrapped:=false)> Public Class getmseArma3UserOptionResponse
        <System.ServiceModel.MessageBodyMemberAttribute(Name:="getmseArma3UserOptionResponse", [Namespace]:="http://tempuri.org/", Order:=0)> Public Body As getmseArma3UserOptionResponseBody
    End Class
    
    <System.Runtime.Serialization.DataContractAttribute([Namespace]:="http://tempuri.org/")> Public Class getmseArma3UserOptionResponseBody
        <System.Runtime.Serialization.DataMemberAttribute(Order:=0)> Public getmseArma3UserOptionResult As mseArma3UserOptionDto
    End Class
    
    <System.ServiceModel.MessageContractAttribute(IsWrapped:=false)> Public Class getmseArma3ReviveMacroResponse
        <System.ServiceModel.MessageBodyMemberAttribute(Name:="getmseArma3ReviveMacroResponse", [Namespace]:="http://tempuri.org/", Order:=0)> Public Body As getmseArma3ReviveMacroResponseBody
    End Class
    
    <System.Runtime.Serialization.DataContractAttribute([Namespace]:="http://tempuri.org/")> Public Class getmseArma3ReviveMacroResponseBody
        <System.Runtime.Serialization.DataMemberAttribute(Order:=0)> Public getmseArma3ReviveMacroResult As mseArma3ReviveMacroDto
    End Class
    
    <System.ServiceModel.MessageContractAttribute(IsWrapped:=false)> Public Class getmseArma3AutoSpotMacroResponse
        <System.ServiceModel.MessageBodyMemberAttribute(Name:="getmseArma3AutoSpotMacroResponse", [Namespace]:="http://tempuri.org/", Order:=0)> Public Body As getmseArma3AutoSpotMacroResponseBody
    End Class
    
    <System.Runtime.Serialization.DataContractAttribute([Namespace]:="http://tempuri.org/")> Public Class getmseArma3AutoSpotMacroResponseBody
        <System.Runtime.Serialization.DataMemberAttribute(Order:=0)> Public getmseArma3AutoSpotMacroResult As mseArma3AutoSpotMacroDto
    End Class
    
    <System.ServiceModel.MessageContractAttribute(IsWrapped:=false)> Public Class getmseArma3TurnMacroResponse
        <System.ServiceModel.MessageBodyMemberAttribute(Name:="getmseArma3TurnMacroResponse", [Namespace]:="http://tempuri.org/", Order:=0)> Public Body As getmseArma3TurnMacroResponseBody
    End Class
    
    <System.Runtime.Serialization.DataContractAttribute([Namespace]:="http://tempuri.org/")> Public Class getmseArma3TurnMacroResponseBody
        <System.Runtime.Serialization.DataMemberAttribute(Order:=0)> Public getmseArma3TurnMacroResult As mseArma3TurnMacroDto
    End Class
    
    <System.ServiceModel.MessageContractAttribute(IsWrapped:=false)> Public Class getmseArma3KeyBindingResponse
        <System.ServiceModel.MessageBodyMemberAttribute(Name:="getmseArma3KeyBindingResponse", [Namespace]:="http://tempuri.org/", Order:=0)> Public Body As getmseArma3KeyBindingResponseBody
    End Class
    
    <System.Runtime.Serialization.DataContractAttribute([Namespace]:="http://tempuri.org/")> Public Class getmseArma3KeyBindingResponseBody
        <System.Runtime.Serialization.DataMemberAttribute(Order:=0)> Public getmseArma3KeyBindingResult As mseArma3KeyBindingDto
    End Class
    
    <System.ServiceModel.MessageContractAttribute(IsWrapped:=false)> Public Class getmseArma3WeaponxClassResponse
        <System.ServiceModel.MessageBodyMemberAttribute(Name:="getmseArma3WeaponxClassResponse", [Namespace]:="http://tempuri.org/", Order:=0)> Public Body As getmseArma3WeaponxClassResponseBody
    End Class
    
    <System.Runtime.Serialization.DataContractAttribute([Namespace]:="http://tempuri.org/")> Public Class getmseArma3WeaponxClassResponseBody
        <System.Runtime.Serialization.DataMemberAttribute(Order:=0)> Public getmseArma3WeaponxClassResult As ArrayOfMseArma3WeaponDto
    End Class
    
    <System.ServiceModel.MessageContractAttribute(IsWrapped:=false)> Public Class UpdatemseArma3KeyBindingResponse
        <System.ServiceModel.MessageBodyMemberAttribute(Name:="UpdatemseArma3KeyBindingResponse", [Namespace]:="http://tempuri.org/", Order:=0)> Public Body As UpdatemseArma3KeyBindingResponseBody
    End Class
    
    <System.Runtime.Serialization.DataContractAttribute([Namespace]:="http://tempuri.org/")> Public Class UpdatemseArma3KeyBindingResponseBody
        <System.Runtime.Serialization.DataMemberAttribute(Order:=0)> Public UpdatemseArma3KeyBindingResult As Boolean
    End Class
    
    <System.ServiceModel.MessageContractAttribute(IsWrapped:=false)> Public Class UpdatemseArma3MacroResponse
        <System.ServiceModel.MessageBodyMemberAttribute(Name:="UpdatemseArma3MacroResponse", [Namespace]:="http://tempuri.org/", Order:=0)> Public Body As UpdatemseArma3MacroResponseBody
    End Class
    
    <System.Runtime.Serialization.DataContractAttribute([Namespace]:="http://tempuri.org/")> Public Class UpdatemseArma3MacroResponseBody
        <System.Runtime.Serialization.DataMemberAttribute(Order:=0)> Public UpdatemseArma3MacroResult As Boolean
    End Class
    
    <System.ServiceModel.MessageContractAttribute(IsWrapped:=false)> Public Class LiveUpdatemseArma3MacroResponse
        <System.ServiceModel.MessageBodyMemberAttribute(Name:="LiveUpdatemseArma3MacroResponse", [Namespace]:="http://tempuri.org/", Order:=0)> Public Body As LiveUpdatemseArma3MacroResponseBody
    End Class
    
    <System.Runtime.Serialization.DataContractAttribute([Namespace]:="http://tempuri.org/")> Public Class LiveUpdatemseArma3MacroResponseBody
        <System.Runtime.Serialization.DataMemberAttribute(Order:=0)> Public LiveUpdatemseArma3MacroResult As mseArma3MacroDto
    End Class
    
    <System.ServiceModel.MessageContractAttribute(IsWrapped:=false)> Public Class UpdatemseArma3ProfileResponse
        <System.ServiceModel.MessageBodyMemberAttribute(Name:="UpdatemseArma3ProfileResponse", [Namespace]:="http://tempuri.org/", Order:=0)> Public Body As UpdatemseArma3ProfileResponseBody
    End Class
    
    <System.Runtime.Serialization.DataContractAttribute([Namespace]:="http://tempuri.org/")> Public Class UpdatemseArma3ProfileResponseBody
        <System.Runtime.Serialization.DataMemberAttribute(Order:=0)> Public UpdatemseArma3ProfileResult As Boolean
    End Class
    
    <System.ServiceModel.MessageContractAttribute(IsWrapped:=false)> Public Class UpdatemseArma3UserOptionResponse
        <System.ServiceModel.MessageBodyMemberAttribute(Name:="UpdatemseArma3UserOptionResponse", [Namespace]:="http://tempuri.org/", Order:=0)> Public Body As UpdatemseArma3UserOptionResponseBody
    End Class
    
    <System.Runtime.Serialization.DataContractAttribute([Namespace]:="http://tempuri.org/")> Public Class UpdatemseArma3UserOptionResponseBody
        <System.Runtime.Serialization.DataMemberAttribute(Order:=0)> Public UpdatemseArma3UserOptionResult As Boolean
    End Class
    
    <System.ServiceModel.MessageContractAttribute(IsWrapped:=false)> Public Class LiveUpdatemseArma3UserOptionResponse
        <System.ServiceModel.MessageBodyMemberAttribute(Name:="LiveUpdatemseArma3UserOptionResponse", [Namespace]:="http://tempuri.org/", Order:=0)> Public Body As LiveUpdatemseArma3UserOptionResponseBody
    End Class
    
    <System.Runtime.Serialization.DataContractAttribute([Namespace]:="http://tempuri.org/")> Public Class LiveUpdatemseArma3UserOptionResponseBody
        <System.Runtime.Serialization.DataMemberAttribute(Order:=0)> Public LiveUpdatemseArma3UserOptionResult As mseArma3UserOptionDto
    End Class
    
    <System.ServiceModel.MessageContractAttribute(IsWrapped:=false)> Public Class UpdatemseArma3ReviveMacroResponse
        <System.ServiceModel.MessageBodyMemberAttribute(Name:="UpdatemseArma3ReviveMacroResponse", [Namespace]:="http://tempuri.org/", Order:=0)> Public Body As UpdatemseArma3ReviveMacroResponseBody
    End Class
    
    <System.Runtime.Serialization.DataContractAttribute([Namespace]:="http://tempuri.org/")> Public Class UpdatemseArma3ReviveMacroResponseBody
        <System.Runtime.Serialization.DataMemberAttribute(Order:=0)> Public UpdatemseArma3ReviveMacroResult As Boolean
    End Class
    
    <System.ServiceModel.MessageContractAttribute(IsWrapped:=false)> Public Class LiveUpdatemseArma3ReviveMacroResponse
        <System.ServiceModel.MessageBodyMemberAttribute(Name:="LiveUpdatemseArma3ReviveMacroResponse", [Namespace]:="http://tempuri.org/", Order:=0)> Public Body As LiveUpdatemseArma3ReviveMacroResponseBody
    End Class
    
    <System.Runtime.Serialization.DataContractAttribute([Namespace]:="http://tempuri.org/")> Public Class LiveUpdatemseArma3ReviveMacroResponseBody
        <System.Runtime.Serialization.DataMemberAttribute(Order:=0)> Public LiveUpdatemseArma3ReviveMacroResult As mseArma3ReviveMacroDto
    End Class
    
    <System.ServiceModel.MessageContractAttribute(IsWrapped:=false)> Public Class UpdatemseArma3AutoSpotMacroResponse
        <System.ServiceModel.MessageBodyMemberAttribute(Name:="UpdatemseArma3AutoSpotMacroResponse", [Namespace]:="http://tempuri.org/", Order:=0)> Public Body As UpdatemseArma3AutoSpotMacroResponseBody
    End Class
    
    <System.Runtime.Serialization.DataContractAttribute([Namespace]:="http://tempuri.org/")> Public Class UpdatemseArma3AutoSpotMacroResponseBody
        <System.Runtime.Serialization.DataMemberAttribute(Order:=0)> Public UpdatemseArma3AutoSpotMacroResult As Boolean
    End Class
    
    <System.ServiceModel.MessageContractAttribute(IsWrapped:=false)> Public Class LiveUpdatemseArma3AutoSpotMacroResponse
        <System.ServiceModel.MessageBodyMemberAttribute(Name:="LiveUpdatemseArma3AutoSpotMacroResponse", [Namespace]:="http://tempuri.org/", Order:=0)> Public Body As LiveUpdatemseArma3AutoSpotMacroResponseBody
    End Class
    
    <System.Runtime.Serialization.DataContractAttribute([Namespace]:="http://tempuri.org/")> Public Class LiveUpdatemseArma3AutoSpotMacroResponseBody
        <System.Runtime.Serialization.DataMemberAttribute(Order:=0)> Public LiveUpdatemseArma3AutoSpotMacroResult As mseArma3AutoSpotMacroDto
    End Class
    
    <System.ServiceModel.MessageContractAttribute(IsWrapped:=false)> Public Class UpdatemseArma3TurnMacroResponse
        <System.ServiceModel.MessageBodyMemberAttribute(Name:="UpdatemseArma3TurnMacroResponse", [Namespace]:="http://tempuri.org/", Order:=0)> Public Body As UpdatemseArma3TurnMacroResponseBody
    End Class
    
    <System.Runtime.Serialization.DataContractAttribute([Namespace]:="http://tempuri.org/")> Public Class UpdatemseArma3TurnMacroResponseBody
        <System.Runtime.Serialization.DataMemberAttribute(Order:=0)> Public UpdatemseArma3TurnMacroResult As Boolean
    End Class
    
    <System.ServiceModel.MessageContractAttribute(IsWrapped:=false)> Public Class LiveUpdatemseArma3TurnMacroResponse
        <System.ServiceModel.MessageBodyMemberAttribute(Name:="LiveUpdatemseArma3TurnMacroResponse", [Namespace]:="http://tempuri.org/", Order:=0)> Public Body As LiveUpdatemseArma3TurnMacroResponseBody
    End Class
    
    <System.Runtime.Serialization.DataContractAttribute([Namespace]:="http://tempuri.org/")> Public Class LiveUpdatemseArma3TurnMacroResponseBody
        <System.Runtime.Serialization.DataMemberAttribute(Order:=0)> Public LiveUpdatemseArma3TurnMacroResult As mseArma3TurnMacroDto
    End Class
    
    <System.ServiceModel.MessageContractAttribute(IsWrapped:=false)> Public Class getmseR6SMacroResponse
        <System.ServiceModel.MessageBodyMemberAttribute(Name:="getmseR6SMacroResponse", [Namespace]:="http://tempuri.org/", Order:=0)> Public Body As getmseR6SMacroResponseBody
    End Class
    
    <System.Runtime.Serialization.DataContractAttribute([Namespace]:="http://tempuri.org/")> Public Class getmseR6SMacroResponseBody
        <System.Runtime.Serialization.DataMemberAttribute(Order:=0)> Public getmseR6SMacroResult As ArrayOfMseR6SMacroDto
    End Class
    
    <System.ServiceModel.MessageContractAttribute(IsWrapped:=false)> Public Class getmseR6SProfileResponse
        <System.ServiceModel.MessageBodyMemberAttribute(Name:="getmseR6SProfileResponse", [Namespace]:="http://tempuri.org/", Order:=0)> Public Body As getmseR6SProfileResponseBody
    End Class
    
    <System.Runtime.Serialization.DataContractAttribute([Namespace]:="http://tempuri.org/")> Public Class getmseR6SProfileResponseBody
        <System.Runtime.Serialization.DataMemberAttribute(Order:=0)> Public getmseR6SProfileResult As ArrayOfMseR6SProfileDto
    End Class
    
    <System.ServiceModel.MessageContractAttribute(IsWrapped:=false)> Public Class getmseR6SClassResponse
        <System.ServiceModel.MessageBodyMemberAttribute(Name:="getmseR6SClassResponse", [Namespace]:="http://tempuri.org/", Order:=0)> Public Body As getmseR6SClassResponseBody
    End Class
    
    <System.Runtime.Serialization.DataContractAttribute([Namespace]:="http://tempuri.org/")> Public Class getmseR6SClassResponseBody
        <System.Runtime.Serialization.DataMemberAttribute(Order:=0)> Public getmseR6SClassResult As ArrayOfMseR6SClassDto
    End Class
    
    <System.ServiceModel.MessageContractAttribute(IsWrapped:=false)> Public Class getmseR6SWeaponResponse
        <System.ServiceModel.MessageBodyMemberAttribute(Name:="getmseR6SWeaponResponse", [Namespace]:="http://tempuri.org/", Order:=0)> Public Body As getmseR6SWeaponResponseBody
    End Class
    
    <System.Runtime.Serialization.DataContractAttribute([Namespace]:="http://tempuri.org/")> Public Class getmseR6SWeaponResponseBody
        <System.Runtime.Serialization.DataMemberAttribute(Order:=0)> Public getmseR6SWeaponResult As ArrayOfMseR6SWeaponDto
    End Class
    
    <System.ServiceModel.MessageContractAttribute(IsWrapped:=false)> Public Class getmseR6SUserOptionResponse
        <System.ServiceModel.MessageBodyMemberAttribute(Name:="getmseR6SUserOptionResponse", [Namespace]:="http://tempuri.org/", Order:=0)> Public Body As getmseR6SUserOptionResponseBody
    End Class
    
    <System.Runtime.Serialization.DataContractAttribute([Namespace]:="http://tempuri.org/")> Public Class getmseR6SUserOptionResponseBody
        <System.Runtime.Serialization.DataMemberAttribute(Order:=0)> Public getmseR6SUserOptionResult As mseR6SUserOptionDto
    End Class
    
    <System.ServiceModel.MessageContractAttribute(IsWrapped:=false)> Public Class getmseR6SReviveMacroResponse
        <System.ServiceModel.MessageBodyMemberAttribute(Name:="getmseR6SReviveMacroResponse", [Namespace]:="http://tempuri.org/", Order:=0)> Public Body As getmseR6SReviveMacroResponseBody
    End Class
    
    <System.Runtime.Serialization.DataContractAttribute([Namespace]:="http://tempuri.org/")> Public Class getmseR6SReviveMacroResponseBody
        <System.Runtime.Serialization.DataMemberAttribute(Order:=0)> Public getmseR6SReviveMacroResult As mseR6SReviveMacroDto
    End Class
    
    <System.ServiceModel.MessageContractAttribute(IsWrapped:=false)> Public Class getmseR6SAutoSpotMacroResponse
        <System.ServiceModel.MessageBodyMemberAttribute(Name:="getmseR6SAutoSpotMacroResponse", [Namespace]:="http://tempuri.org/", Order:=0)> Public Body As getmseR6SAutoSpotMacroResponseBody
    End Class
    
    <System.Runtime.Serialization.DataContractAttribute([Namespace]:="http://tempuri.org/")> Public Class getmseR6SAutoSpotMacroResponseBody
        <System.Runtime.Serialization.DataMemberAttribute(Order:=0)> Public getmseR6SAutoSpotMacroResult As mseR6SAutoSpotMacroDto
    End Class
    
    <System.ServiceModel.MessageContractAttribute(IsWrapped:=false)> Public Class getmseR6STurnMacroResponse
        <System.ServiceModel.MessageBodyMemberAttribute(Name:="getmseR6STurnMacroResponse", [Namespace]:="http://tempuri.org/", Order:=0)> Public Body As getmseR6STurnMacroResponseBody
    End Class
    
    <System.Runtime.Serialization.DataContractAttribute([Namespace]:="http://tempuri.org/")> Public Class getmseR6STurnMacroResponseBody
        <System.Runtime.Serialization.DataMemberAttribute(Order:=0)> Public getmseR6STurnMacroResult As mseR6STurnMacroDto
    End Class
    
    <System.ServiceModel.MessageContractAttribute(IsWrapped:=false)> Public Class getmseR6SKeyBindingResponse
        <System.ServiceModel.MessageBodyMemberAttribute(Name:="getmseR6SKeyBindingResponse", [Namespace]:="http://tempuri.org/", Order:=0)> Public Body As getmseR6SKeyBindingResponseBody
    End Class
    
    <System.Runtime.Serialization.DataContractAttribute([Namespace]:="http://tempuri.org/")> Public Class getmseR6SKeyBindingResponseBody
        <System.Runtime.Serialization.DataMemberAttribute(Order:=0)> Public getmseR6SKeyBindingResult As mseR6SKeyBindingDto
    End Class
    
    <System.ServiceModel.MessageContractAttribute(IsWrapped:=false)> Public Class getmseR6SWeaponxClassResponse
        <System.ServiceModel.MessageBodyMemberAttribute(Name:="getmseR6SWeaponxClassResponse", [Namespace]:="http://tempuri.org/", Order:=0)> Public Body As getmseR6SWeaponxClassResponseBody
    End Class
    
    <System.Runtime.Serialization.DataContractAttribute([Namespace]:="http://tempuri.org/")> Public Class getmseR6SWeaponxClassResponseBody
        <System.Runtime.Serialization.DataMemberAttribute(Order:=0)> Public getmseR6SWeaponxClassResult As ArrayOfMseR6SWeaponDto
    End Class
    
    <System.ServiceModel.MessageContractAttribute(IsWrapped:=false)> Public Class UpdatemseR6SKeyBindingResponse
        <System.ServiceModel.MessageBodyMemberAttribute(Name:="UpdatemseR6SKeyBindingResponse", [Namespace]:="http://tempuri.org/", Order:=0)> Public Body As UpdatemseR6SKeyBindingResponseBody
    End Class
    
    <System.Runtime.Serialization.DataContractAttribute([Namespace]:="http://tempuri.org/")> Public Class UpdatemseR6SKeyBindingResponseBody
        <System.Runtime.Serialization.DataMemberAttribute(Order:=0)> Public UpdatemseR6SKeyBindingResult As Boolean
    End Class
    
    <System.ServiceModel.MessageContractAttribute(IsWrapped:=false)> Public Class UpdatemseR6SMacroResponse
        <System.ServiceModel.MessageBodyMemberAttribute(Name:="UpdatemseR6SMacroResponse", [Namespace]:="http://tempuri.org/", Order:=0)> Public Body As UpdatemseR6SMacroResponseBody
    End Class
    
    <System.Runtime.Serialization.DataContractAttribute([Namespace]:="http://tempuri.org/")> Public Class UpdatemseR6SMacroResponseBody
        <System.Runtime.Serialization.DataMemberAttribute(Order:=0)> Public UpdatemseR6SMacroResult As Boolean
    End Class
    
    <System.ServiceModel.MessageContractAttribute(IsWrapped:=false)> Public Class LiveUpdatemseR6SMacroResponse
        <System.ServiceModel.MessageBodyMemberAttribute(Name:="LiveUpdatemseR6SMacroResponse", [Namespace]:="http://tempuri.org/", Order:=0)> Public Body As LiveUpdatemseR6SMacroResponseBody
    End Class
    
    <System.Runtime.Serialization.DataContractAttribute([Namespace]:="http://tempuri.org/")> Public Class LiveUpdatemseR6SMacroResponseBody
        <System.Runtime.Serialization.DataMemberAttribute(Order:=0)> Public LiveUpdatemseR6SMacroResult As mseR6SMacroDto
    End Class
    
    <System.ServiceModel.MessageContractAttribute(IsWrapped:=false)> Public Class UpdatemseR6SProfileResponse
        <System.ServiceModel.MessageBodyMemberAttribute(Name:="UpdatemseR6SProfileResponse", [Namespace]:="http://tempuri.org/", Order:=0)> Public Body As UpdatemseR6SProfileResponseBody
    End Class
    
    <System.Runtime.Serialization.DataContractAttribute([Namespace]:="http://tempuri.org/")> Public Class UpdatemseR6SProfileResponseBody
        <System.Runtime.Serialization.DataMemberAttribute(Order:=0)> Public UpdatemseR6SProfileResult As Boolean
    End Class
    
    <System.ServiceModel.MessageContractAttribute(IsWrapped:=false)> Public Class UpdatemseR6SUserOptionResponse
        <System.ServiceModel.MessageBodyMemberAttribute(Name:="UpdatemseR6SUserOptionResponse", [Namespace]:="http://tempuri.org/", Order:=0)> Public Body As UpdatemseR6SUserOptionResponseBody
    End Class
    
    <System.Runtime.Serialization.DataContractAttribute([Namespace]:="http://tempuri.org/")> Public Class UpdatemseR6SUserOptionResponseBody
        <System.Runtime.Serialization.DataMemberAttribute(Order:=0)> Public UpdatemseR6SUserOptionResult As Boolean
    End Class
    
    <System.ServiceModel.MessageContractAttribute(IsWrapped:=false)> Public Class LiveUpdatemseR6SUserOptionResponse
        <System.ServiceModel.MessageBodyMemberAttribute(Name:="LiveUpdatemseR6SUserOptionResponse", [Namespace]:="http://tempuri.org/", Order:=0)> Public Body As LiveUpdatemseR6SUserOptionResponseBody
    End Class
    
    <System.Runtime.Serialization.DataContractAttribute([Namespace]:="http://tempuri.org/")> Public Class LiveUpdatemseR6SUserOptionResponseBody
        <System.Runtime.Serialization.DataMemberAttribute(Order:=0)> Public LiveUpdatemseR6SUserOptionResult As mseR6SUserOptionDto
    End Class
    
    <System.ServiceModel.MessageContractAttribute(IsWrapped:=false)> Public Class UpdatemseR6SReviveMacroResponse
        <System.ServiceModel.MessageBodyMemberAttribute(Name:="UpdatemseR6SReviveMacroResponse", [Namespace]:="http://tempuri.org/", Order:=0)> Public Body As UpdatemseR6SReviveMacroResponseBody
    End Class
    
    <System.Runtime.Serialization.DataContractAttribute([Namespace]:="http://tempuri.org/")> Public Class UpdatemseR6SReviveMacroResponseBody
        <System.Runtime.Serialization.DataMemberAttribute(Order:=0)> Public UpdatemseR6SReviveMacroResult As Boolean
    End Class
    
    <System.ServiceModel.MessageContractAttribute(IsWrapped:=false)> Public Class LiveUpdatemseR6SReviveMacroResponse
        <System.ServiceModel.MessageBodyMemberAttribute(Name:="LiveUpdatemseR6SReviveMacroResponse", [Namespace]:="http://tempuri.org/", Order:=0)> Public Body As LiveUpdatemseR6SReviveMacroResponseBody
    End Class
    
    <System.Runtime.Serialization.DataContractAttribute([Namespace]:="http://tempuri.org/")> Public Class LiveUpdatemseR6SReviveMacroResponseBody
        <System.Runtime.Serialization.DataMemberAttribute(Order:=0)> Public LiveUpdatemseR6SReviveMacroResult As mseR6SReviveMacroDto
    End Class
    
    <System.ServiceModel.MessageContractAttribute(IsWrapped:=false)> Public Class UpdatemseR6SAutoSpotMacroResponse
        <System.ServiceModel.MessageBodyMemberAttribute(Name:="UpdatemseR6SAutoSpotMacroResponse", [Namespace]:="http://tempuri.org/", Order:=0)> Public Body As UpdatemseR6SAutoSpotMacroResponseBody
    End Class
    
    <System.Runtime.Serialization.DataContractAttribute([Namespace]:="http://tempuri.org/")> Public Class UpdatemseR6SAutoSpotMacroResponseBody
        <System.Runtime.Serialization.DataMemberAttribute(Order:=0)> Public UpdatemseR6SAutoSpotMacroResult As Boolean
    End Class
    
    <System.ServiceModel.MessageContractAttribute(IsWrapped:=false)> Public Class LiveUpdatemseR6SAutoSpotMacroResponse
        <System.ServiceModel.MessageBodyMemberAttribute(Name:="LiveUpdatemseR6SAutoSpotMacroResponse", [Namespace]:="http://tempuri.org/", Order:=0)> Public Body As LiveUpdatemseR6SAutoSpotMacroResponseBody
    End Class
    
    <System.Runtime.Serialization.DataContractAttribute([Namespace]:="http://tempuri.org/")> Public Class LiveUpdatemseR6SAutoSpotMacroResponseBody
        <System.Runtime.Serialization.DataMemberAttribute(Order:=0)> Public LiveUpdatemseR6SAutoSpotMacroResult As mseR6SAutoSpotMacroDto
    End Class
    
    <System.ServiceModel.MessageContractAttribute(IsWrapped:=false)> Public Class UpdatemseR6STurnMacroResponse
        <System.ServiceModel.MessageBodyMemberAttribute(Name:="UpdatemseR6STurnMacroResponse", [Namespace]:="http://tempuri.org/", Order:=0)> Public Body As UpdatemseR6STurnMacroResponseBody
    End Class
    
    <System.Runtime.Serialization.DataContractAttribute([Namespace]:="http://tempuri.org/")> Public Class UpdatemseR6STurnMacroResponseBody
        <System.Runtime.Serialization.DataMemberAttribute(Order:=0)> Public UpdatemseR6STurnMacroResult As Boolean
    End Class
    
    <System.ServiceModel.MessageContractAttribute(IsWrapped:=false)> Public Class LiveUpdatemseR6STurnMacroResponse
        <System.ServiceModel.MessageBodyMemberAttribute(Name:="LiveUpdatemseR6STurnMacroResponse", [Namespace]:="http://tempuri.org/", Order:=0)> Public Body As LiveUpdatemseR6STurnMacroResponseBody
    End Class
    
    <System.Runtime.Serialization.DataContractAttribute([Namespace]:="http://tempuri.org/")> Public Class LiveUpdatemseR6STurnMacroResponseBody
        <System.Runtime.Serialization.DataMemberAttribute(Order:=0)> Public LiveUpdatemseR6STurnMacroResult As mseR6STurnMacroDto
    End Class
    
    <System.ServiceModel.MessageContractAttribute(IsWrapped:=false)> Public Class getmseSKILLMacroResponse
        <System.ServiceModel.MessageBodyMemberAttribute(Name:="getmseSKILLMacroResponse", [Namespace]:="http://tempuri.org/", Order:=0)> Public Body As getmseSKILLMacroResponseBody
    End Class
    
    <System.Runtime.Serialization.DataContractAttribute([Namespace]:="http://tempuri.org/")> Public Class getmseSKILLMacroResponseBody
        <System.Runtime.Serialization.DataMemberAttribute(Order:=0)> Public getmseSKILLMacroResult As ArrayOfMseSKILLMacroDto
    End Class
    
    <System.ServiceModel.MessageContractAttribute(IsWrapped:=false)> Public Class getmseSKILLProfileResponse
        <System.ServiceModel.MessageBodyMemberAttribute(Name:="getmseSKILLProfileResponse", [Namespace]:="http://tempuri.org/", Order:=0)> Public Body As getmseSKILLProfileResponseBody
    End Class
    
    <System.Runtime.Serialization.DataContractAttribute([Namespace]:="http://tempuri.org/")> Public Class getmseSKILLProfileResponseBody
        <System.Runtime.Serialization.DataMemberAttribute(Order:=0)> Public getmseSKILLProfileResult As ArrayOfMseSKILLProfileDto
    End Class
    
    <System.ServiceModel.MessageContractAttribute(IsWrapped:=false)> Public Class getmseSKILLClassResponse
        <System.ServiceModel.MessageBodyMemberAttribute(Name:="getmseSKILLClassResponse", [Namespace]:="http://tempuri.org/", Order:=0)> Public Body As getmseSKILLClassResponseBody
    End Class
    
    <System.Runtime.Serialization.DataContractAttribute([Namespace]:="http://tempuri.org/")> Public Class getmseSKILLClassResponseBody
        <System.Runtime.Serialization.DataMemberAttribute(Order:=0)> Public getmseSKILLClassResult As ArrayOfMseSKILLClassDto
    End Class
    
    <System.ServiceModel.MessageContractAttribute(IsWrapped:=false)> Public Class getmseSKILLWeaponResponse
        <System.ServiceModel.MessageBodyMemberAttribute(Name:="getmseSKILLWeaponResponse", [Namespace]:="http://tempuri.org/", Order:=0)> Public Body As getmseSKILLWeaponResponseBody
    End Class
    
    <System.Runtime.Serialization.DataContractAttribute([Namespace]:="http://tempuri.org/")> Public Class getmseSKILLWeaponResponseBody
        <System.Runtime.Serialization.DataMemberAttribute(Order:=0)> Public getmseSKILLWeaponResult As ArrayOfMseSKILLWeaponDto
    End Class
    
    <System.ServiceModel.MessageContractAttribute(IsWrapped:=false)> Public Class getmseSKILLUserOptionResponse
        <System.ServiceModel.MessageBodyMemberAttribute(Name:="getmseSKILLUserOptionResponse", [Namespace]:="http://tempuri.org/", Order:=0)> Public Body As getmseSKILLUserOptionResponseBody
    End Class
    
    <System.Runtime.Serialization.DataContractAttribute([Namespace]:="http://tempuri.org/")> Public Class getmseSKILLUserOptionResponseBody
        <System.Runtime.Serialization.DataMemberAttribute(Order:=0)> Public getmseSKILLUserOptionResult As mseSKILLUserOptionDto
    End Class
    
    <System.ServiceModel.MessageContractAttribute(IsWrapped:=false)> Public Class getmseSKILLReviveMacroResponse
        <System.ServiceModel.MessageBodyMemberAttribute(Name:="getmseSKILLReviveMacroResponse", [Namespace]:="http://tempuri.org/", Order:=0)> Public Body As getmseSKILLReviveMacroResponseBody
    End Class
    
    <System.Runtime.Serialization.DataContractAttribute([Namespace]:="http://tempuri.org/")> Public Class getmseSKILLReviveMacroResponseBody
        <System.Runtime.Serialization.DataMemberAttribute(Order:=0)> Public getmseSKILLReviveMacroResult As mseSKILLReviveMacroDto
    End Class
    
    <System.ServiceModel.MessageContractAttribute(IsWrapped:=false)> Public Class getmseCrossfireMacroResponse
        <System.ServiceModel.MessageBodyMemberAttribute(Name:="getmseCrossfireMacroResponse", [Namespace]:="http://tempuri.org/", Order:=0)> Public Body As getmseCrossfireMacroResponseBody
    End Class
    
    <System.Runtime.Serialization.DataContractAttribute([Namespace]:="http://tempuri.org/")> Public Class getmseCrossfireMacroResponseBody
        <System.Runtime.Serialization.DataMemberAttribute(Order:=0)> Public getmseCrossfireMacroResult As ArrayOfMseCrossfireMacroDto
    End Class
    
    <System.ServiceModel.MessageContractAttribute(IsWrapped:=false)> Public Class getmseCrossfireProfileResponse
        <System.ServiceModel.MessageBodyMemberAttribute(Name:="getmseCrossfireProfileResponse", [Namespace]:="http://tempuri.org/", Order:=0)> Public Body As getmseCrossfireProfileResponseBody
    End Class
    
    <System.Runtime.Serialization.DataContractAttribute([Namespace]:="http://tempuri.org/")> Public Class getmseCrossfireProfileResponseBody
        <System.Runtime.Serialization.DataMemberAttribute(Order:=0)> Public getmseCrossfireProfileResult As ArrayOfMseCrossfireProfileDto
    End Class
    
    <System.ServiceModel.MessageContractAttribute(IsWrapped:=false)> Public Class getmseCrossfireClassResponse
        <System.ServiceModel.MessageBodyMemberAttribute(Name:="getmseCrossfireClassResponse", [Namespace]:="http://tempuri.org/", Order:=0)> Public Body As getmseCrossfireClassResponseBody
    End Class
    
    <System.Runtime.Serialization.DataContractAttribute([Namespace]:="http://tempuri.org/")> Public Class getmseCrossfireClassResponseBody
        <System.Runtime.Serialization.DataMemberAttribute(Order:=0)> Public getmseCrossfireClassResult As ArrayOfMseCrossfireClassDto
    End Class
    
    <System.ServiceModel.MessageContractAttribute(IsWrapped:=false)> Public Class getmseCrossfireWeaponResponse
        <System.ServiceModel.MessageBodyMemberAttribute(Name:="getmseCrossfireWeaponResponse", [Namespace]:="http://tempuri.org/", Order:=0)> Public Body As getmseCrossfireWeaponResponseBody
    End Class
    
    <System.Runtime.Serialization.DataContractAttribute([Namespace]:="http://tempuri.org/")> Public Class getmseCrossfireWeaponResponseBody
        <System.Runtime.Serialization.DataMemberAttribute(Order:=0)> Public getmseCrossfireWeaponResult As ArrayOfMseCrossfireWeaponDto
    End Class
    
    <System.ServiceModel.MessageContractAttribute(IsWrapped:=false)> Public Class getmseCrossfireUserOptionResponse
        <System.ServiceModel.MessageBodyMemberAttribute(Name:="getmseCrossfireUserOptionResponse", [Namespace]:="http://tempuri.org/", Order:=0)> Public Body As getmseCrossfireUserOptionResponseBody
    End Class
    
    <System.Runtime.Serialization.DataContractAttribute([Namespace]:="http://tempuri.org/")> Public Class getmseCrossfireUserOptionResponseBody
        <System.Runtime.Serialization.DataMemberAttribute(Order:=0)> Public getmseCrossfireUserOptionResult As mseCrossfireUserOptionDto
    End Class
    
    <System.ServiceModel.MessageContractAttribute(IsWrapped:=false)> Public Class getmseCrossfireReviveMacroResponse
        <System.ServiceModel.MessageBodyMemberAttribute(Name:="getmseCrossfireReviveMacroResponse", [Namespace]:="http://tempuri.org/", Order:=0)> Public Body As getmseCrossfireReviveMacroResponseBody
    End Class
    
    <System.Runtime.Serialization.DataContractAttribute([Namespace]:="http://tempuri.org/")> Public Class getmseCrossfireReviveMacroResponseBody
        <System.Runtime.Serialization.DataMemberAttribute(Order:=0)> Public getmseCrossfireReviveMacroResult As mseCrossfireReviveMacroDto
    End Class
    
    <System.ServiceModel.MessageContractAttribute(IsWrapped:=false)> Public Class getmseCrossfireAutoSpotMacroResponse
        <System.ServiceModel.MessageBodyMemberAttribute(Name:="getmseCrossfireAutoSpotMacroResponse", [Namespace]:="http://tempuri.org/", Order:=0)> Public Body As getmseCrossfireAutoSpotMacroResponseBody
    End Class
    
    <System.Runtime.Serialization.DataContractAttribute([Namespace]:="http://tempuri.org/")> Public Class getmseCrossfireAutoSpotMacroResponseBody
        <System.Runtime.Serialization.DataMemberAttribute(Order:=0)> Public getmseCrossfireAutoSpotMacroResult As mseCrossfireAutoSpotMacroDto
    End Class
    
    <System.ServiceModel.MessageContractAttribute(IsWrapped:=false)> Public Class getmseCrossfireTurnMacroResponse
        <System.ServiceModel.MessageBodyMemberAttribute(Name:="getmseCrossfireTurnMacroResponse", [Namespace]:="http://tempuri.org/", Order:=0)> Public Body As getmseCrossfireTurnMacroResponseBody
    End Class
    
    <System.Runtime.Serialization.DataContractAttribute([Namespace]:="http://tempuri.org/")> Public Class getmseCrossfireTurnMacroResponseBody
        <System.Runtime.Serialization.DataMemberAttribute(Order:=0)> Public getmseCrossfireTurnMacroResult As mseCrossfireTurnMacroDto
    End Class
    
    <System.ServiceModel.MessageContractAttribute(IsWrapped:=false)> Public Class getmseCrossfireKeyBindingResponse
        <System.ServiceModel.MessageBodyMemberAttribute(Name:="getmseCrossfireKeyBindingResponse", [Namespace]:="http://tempuri.org/", Order:=0)> Public Body As getmseCrossfireKeyBindingResponseBody
    End Class
    
    <System.Runtime.Serialization.DataContractAttribute([Namespace]:="http://tempuri.org/")> Public Class getmseCrossfireKeyBindingResponseBody
        <System.Runtime.Serialization.DataMemberAttribute(Order:=0)> Public getmseCrossfireKeyBindingResult As mseCrossfireKeyBindingDto
    End Class
    
    <System.ServiceModel.MessageContractAttribute(IsWrapped:=false)> Public Class getmseCrossfireWeaponxClassResponse
        <System.ServiceModel.MessageBodyMemberAttribute(Name:="getmseCrossfireWeaponxClassResponse", [Namespace]:="http://tempuri.org/", Order:=0)> Public Body As getmseCrossfireWeaponxClassResponseBody
    End Class
    
    <System.Runtime.Serialization.DataContractAttribute([Namespace]:="http://tempuri.org/")> Public Class getmseCrossfireWeaponxClassResponseBody
        <System.Runtime.Serialization.DataMemberAttribute(Order:=0)> Public getmseCrossfireWeaponxClassResult As ArrayOfMseCrossfireWeaponDto
    End Class
    
    <System.ServiceModel.MessageContractAttribute(IsWrapped:=false)> Public Class UpdatemseCrossfireKeyBindingResponse
        <System.ServiceModel.MessageBodyMemberAttribute(Name:="UpdatemseCrossfireKeyBindingResponse", [Namespace]:="http://tempuri.org/", Order:=0)> Public Body As UpdatemseCrossfireKeyBindingResponseBody
    End Class
    
    <System.Runtime.Serialization.DataContractAttribute([Namespace]:="http://tempuri.org/")> Public Class UpdatemseCrossfireKeyBindingResponseBody
        <System.Runtime.Serialization.DataMemberAttribute(Order:=0)> Public UpdatemseCrossfireKeyBindingResult As Boolean
    End Class
    
    <System.ServiceModel.MessageContractAttribute(IsWrapped:=false)> Public Class UpdatemseCrossfireMacroResponse
        <System.ServiceModel.MessageBodyMemberAttribute(Name:="UpdatemseCrossfireMacroResponse", [Namespace]:="http://tempuri.org/", Order:=0)> Public Body As UpdatemseCrossfireMacroResponseBody
    End Class
    
    <System.Runtime.Serialization.DataContractAttribute([Namespace]:="http://tempuri.org/")> Public Class UpdatemseCrossfireMacroResponseBody
        <System.Runtime.Serialization.DataMemberAttribute(Order:=0)> Public UpdatemseCrossfireMacroResult As Boolean
    End Class
    
    <System.ServiceModel.MessageContractAttribute(IsWrapped:=false)> Public Class LiveUpdatemseCrossfireMacroResponse
        <System.ServiceModel.MessageBodyMemberAttribute(Name:="LiveUpdatemseCrossfireMacroResponse", [Namespace]:="http://tempuri.org/", Order:=0)> Public Body As LiveUpdatemseCrossfireMacroResponseBody
    End Class
    
    <System.Runtime.Serialization.DataContractAttribute([Namespace]:="http://tempuri.org/")> Public Class LiveUpdatemseCrossfireMacroResponseBody
        <System.Runtime.Serialization.DataMemberAttribute(Order:=0)> Public LiveUpdatemseCrossfireMacroResult As mseCrossfireMacroDto
    End Class
    
    <System.ServiceModel.MessageContractAttribute(IsWrapped:=false)> Public Class UpdatemseCrossfireProfileResponse
        <System.ServiceModel.MessageBodyMemberAttribute(Name:="UpdatemseCrossfireProfileResponse", [Namespace]:="http://tempuri.org/", Order:=0)> Public Body As UpdatemseCrossfireProfileResponseBody
    End Class
    
    <System.Runtime.Serialization.DataContractAttribute([Namespace]:="http://tempuri.org/")> Public Class UpdatemseCrossfireProfileResponseBody
        <System.Runtime.Serialization.DataMemberAttribute(Order:=0)> Public UpdatemseCrossfireProfileResult As Boolean
    End Class
    
    <System.ServiceModel.MessageContractAttribute(IsWrapped:=false)> Public Class UpdatemseCrossfireUserOptionResponse
        <System.ServiceModel.MessageBodyMemberAttribute(Name:="UpdatemseCrossfireUserOptionResponse", [Namespace]:="http://tempuri.org/", Order:=0)> Public Body As UpdatemseCrossfireUserOptionResponseBody
    End Class
    
    <System.Runtime.Serialization.DataContractAttribute([Namespace]:="http://tempuri.org/")> Public Class UpdatemseCrossfireUserOptionResponseBody
        <System.Runtime.Serialization.DataMemberAttribute(Order:=0)> Public UpdatemseCrossfireUserOptionResult As Boolean
    End Class
    
    <System.ServiceModel.MessageContractAttribute(IsWrapped:=false)> Public Class LiveUpdatemseCrossfireUserOptionResponse
        <System.ServiceModel.MessageBodyMemberAttribute(Name:="LiveUpdatemseCrossfireUserOptionResponse", [Namespace]:="http://tempuri.org/", Order:=0)> Public Body As LiveUpdatemseCrossfireUserOptionResponseBody
    End Class
    
    <System.Runtime.Serialization.DataContractAttribute([Namespace]:="http://tempuri.org/")> Public Class LiveUpdatemseCrossfireUserOptionResponseBody
        <System.Runtime.Serialization.DataMemberAttribute(Order:=0)> Public LiveUpdatemseCrossfireUserOptionResult As mseCrossfireUserOptionDto
    End Class
    
    <System.ServiceModel.MessageContractAttribute(IsWrapped:=false)> Public Class UpdatemseCrossfireReviveMacroResponse
        <System.ServiceModel.MessageBodyMemberAttribute(Name:="UpdatemseCrossfireReviveMacroResponse", [Namespace]:="http://tempuri.org/", Order:=0)> Public Body As UpdatemseCrossfireReviveMacroResponseBody
    End Class
    
    <System.Runtime.Serialization.DataContractAttribute([Namespace]:="http://tempuri.org/")> Public Class UpdatemseCrossfireReviveMacroResponseBody
        <System.Runtime.Serialization.DataMemberAttribute(Order:=0)> Public UpdatemseCrossfireReviveMacroResult As Boolean
    End Class
    
    <System.ServiceModel.MessageContractAttribute(IsWrapped:=false)> Public Class LiveUpdatemseCrossfireReviveMacroResponse
        <System.ServiceModel.MessageBodyMemberAttribute(Name:="LiveUpdatemseCrossfireReviveMacroResponse", [Namespace]:="http://tempuri.org/", Order:=0)> Public Body As LiveUpdatemseCrossfireReviveMacroResponseBody
    End Class
    
    <System.Runtime.Serialization.DataContractAttribute([Namespace]:="http://tempuri.org/")> Public Class LiveUpdatemseCrossfireReviveMacroResponseBody
        <System.Runtime.Serialization.DataMemberAttribute(Order:=0)> Public LiveUpdatemseCrossfireReviveMacroResult As mseCrossfireReviveMacroDto
    End Class
    
    <System.ServiceModel.MessageContractAttribute(IsWrapped:=false)> Public Class UpdatemseCrossfireAutoSpotMacroResponse
        <System.ServiceModel.MessageBodyMemberAttribute(Name:="UpdatemseCrossfireAutoSpotMacroResponse", [Namespace]:="http://tempuri.org/", Order:=0)> Public Body As UpdatemseCrossfireAutoSpotMacroResponseBody
    End Class
    
    <System.Runtime.Serialization.DataContractAttribute([Namespace]:="http://tempuri.org/")> Public Class UpdatemseCrossfireAutoSpotMacroResponseBody
        <System.Runtime.Serialization.DataMemberAttribute(Order:=0)> Public UpdatemseCrossfireAutoSpotMacroResult As Boolean
    End Class
    
    <System.ServiceModel.MessageContractAttribute(IsWrapped:=false)> Public Class LiveUpdatemseCrossfireAutoSpotMacroResponse
        <System.ServiceModel.MessageBodyMemberAttribute(Name:="LiveUpdatemseCrossfireAutoSpotMacroResponse", [Namespace]:="http://tempuri.org/", Order:=0)> Public Body As LiveUpdatemseCrossfireAutoSpotMacroResponseBody
    End Class
    
    <System.Runtime.Serialization.DataContractAttribute([Namespace]:="http://tempuri.org/")> Public Class LiveUpdatemseCrossfireAutoSpotMacroResponseBody
        <System.Runtime.Serialization.DataMemberAttribute(Order:=0)> Public LiveUpdatemseCrossfireAutoSpotMacroResult As mseCrossfireAutoSpotMacroDto
    End Class
    
    <System.ServiceModel.MessageContractAttribute(IsWrapped:=false)> Public Class UpdatemseCrossfireTurnMacroResponse
        <System.ServiceModel.MessageBodyMemberAttribute(Name:="UpdatemseCrossfireTurnMacroResponse", [Namespace]:="http://tempuri.org/", Order:=0)> Public Body As UpdatemseCrossfireTurnMacroResponseBody
    End Class
    
    <System.Runtime.Serialization.DataContractAttribute([Namespace]:="http://tempuri.org/")> Public Class UpdatemseCrossfireTurnMacroResponseBody
        <System.Runtime.Serialization.DataMemberAttribute(Order:=0)> Public UpdatemseCrossfireTurnMacroResult As Boolean
    End Class
    
    <System.ServiceModel.MessageContractAttribute(IsWrapped:=false)> Public Class LiveUpdatemseCrossfireTurnMacroResponse
        <System.ServiceModel.MessageBodyMemberAttribute(Name:="LiveUpdatemseCrossfireTurnMacroResponse", [Namespace]:="http://tempuri.org/", Order:=0)> Public Body As LiveUpdatemseCrossfireTurnMacroResponseBody
    End Class
    
    <System.Runtime.Serialization.DataContractAttribute([Namespace]:="http://tempuri.org/")> Public Class LiveUpdatemseCrossfireTurnMacroResponseBody
        <System.Runtime.Serialization.DataMemberAttribute(Order:=0)> Public LiveUpdatemseCrossfireTurnMacroResult As mseCrossfireTurnMacroDto
    End Class
    
    <System.ServiceModel.MessageContractAttribute(IsWrapped:=false)> Public Class getmseCombatArmsMacroResponse
        <System.ServiceModel.MessageBodyMemberAttribute(Name:="getmseCombatArmsMacroResponse", [Namespace]:="http://tempuri.org/", Order:=0)> Public Body As getmseCombatArmsMacroResponseBody
    End Class
    
    <System.Runtime.Serialization.DataContractAttribute([Namespace]:="http://tempuri.org/")> Public Class getmseCombatArmsMacroResponseBody
        <System.Runtime.Serialization.DataMemberAttribute(Order:=0)> Public getmseCombatArmsMacroResult As ArrayOfMseCombatArmsMacroDto
    End Class
    
    <System.ServiceModel.MessageContractAttribute(IsWrapped:=false)> Public Class getmseCombatArmsProfileResponse
        <System.ServiceModel.MessageBodyMemberAttribute(Name:="getmseCombatArmsProfileResponse", [Namespace]:="http://tempuri.org/", Order:=0)> Public Body As getmseCombatArmsProfileResponseBody
    End Class
    
    <System.Runtime.Serialization.DataContractAttribute([Namespace]:="http://tempuri.org/")> Public Class getmseCombatArmsProfileResponseBody
        <System.Runtime.Serialization.DataMemberAttribute(Order:=0)> Public getmseCombatArmsProfileResult As ArrayOfMseCombatArmsProfileDto
    End Class
    
    <System.ServiceModel.MessageContractAttribute(IsWrapped:=false)> Public Class getmseCombatArmsClassResponse
        <System.ServiceModel.MessageBodyMemberAttribute(Name:="getmseCombatArmsClassResponse", [Namespace]:="http://tempuri.org/", Order:=0)> Public Body As getmseCombatArmsClassResponseBody
    End Class
    
    <System.Runtime.Serialization.DataContractAttribute([Namespace]:="http://tempuri.org/")> Public Class getmseCombatArmsClassResponseBody
        <System.Runtime.Serialization.DataMemberAttribute(Order:=0)> Public getmseCombatArmsClassResult As ArrayOfMseCombatArmsClassDto
    End Class
    
    <System.ServiceModel.MessageContractAttribute(IsWrapped:=false)> Public Class getmseCombatArmsWeaponResponse
        <System.ServiceModel.MessageBodyMemberAttribute(Name:="getmseCombatArmsWeaponResponse", [Namespace]:="http://tempuri.org/", Order:=0)> Public Body As getmseCombatArmsWeaponResponseBody
    End Class
    
    <System.Runtime.Serialization.DataContractAttribute([Namespace]:="http://tempuri.org/")> Public Class getmseCombatArmsWeaponResponseBody
        <System.Runtime.Serialization.DataMemberAttribute(Order:=0)> Public getmseCombatArmsWeaponResult As ArrayOfMseCombatArmsWeaponDto
    End Class
    
    <System.ServiceModel.MessageContractAttribute(IsWrapped:=false)> Public Class getmseCombatArmsUserOptionResponse
        <System.ServiceModel.MessageBodyMemberAttribute(Name:="getmseCombatArmsUserOptionResponse", [Namespace]:="http://tempuri.org/", Order:=0)> Public Body As getmseCombatArmsUserOptionResponseBody
    End Class
    
    <System.Runtime.Serialization.DataContractAttribute([Namespace]:="http://tempuri.org/")> Public Class getmseCombatArmsUserOptionResponseBody
        <System.Runtime.Serialization.DataMemberAttribute(Order:=0)> Public getmseCombatArmsUserOptionResult As mseCombatArmsUserOptionDto
    End Class
    
    <System.ServiceModel.MessageContractAttribute(IsWrapped:=false)> Public Class getmseCombatArmsReviveMacroResponse
        <System.ServiceModel.MessageBodyMemberAttribute(Name:="getmseCombatArmsReviveMacroResponse", [Namespace]:="http://tempuri.org/", Order:=0)> Public Body As getmseCombatArmsReviveMacroResponseBody
    End Class
    
    <System.Runtime.Serialization.DataContractAttribute([Namespace]:="http://tempuri.org/")> Public Class getmseCombatArmsReviveMacroResponseBody
        <System.Runtime.Serialization.DataMemberAttribute(Order:=0)> Public getmseCombatArmsReviveMacroResult As mseCombatArmsReviveMacroDto
    End Class
    
    <System.ServiceModel.MessageContractAttribute(IsWrapped:=false)> Public Class getmseCombatArmsAutoSpotMacroResponse
        <System.ServiceModel.MessageBodyMemberAttribute(Name:="getmseCombatArmsAutoSpotMacroResponse", [Namespace]:="http://tempuri.org/", Order:=0)> Public Body As getmseCombatArmsAutoSpotMacroResponseBody
    End Class
    
    <System.Runtime.Serialization.DataContractAttribute([Namespace]:="http://tempuri.org/")> Public Class getmseCombatArmsAutoSpotMacroResponseBody
        <System.Runtime.Serialization.DataMemberAttribute(Order:=0)> Public getmseCombatArmsAutoSpotMacroResult As mseCombatArmsAutoSpotMacroDto
    End Class
    
    <System.ServiceModel.MessageContractAttribute(IsWrapped:=false)> Public Class getmseCombatArmsTurnMacroResponse
        <System.ServiceModel.MessageBodyMemberAttribute(Name:="getmseCombatArmsTurnMacroResponse", [Namespace]:="http://tempuri.org/", Order:=0)> Public Body As getmseCombatArmsTurnMacroResponseBody
    End Class
    
    <System.Runtime.Serialization.DataContractAttribute([Namespace]:="http://tempuri.org/")> Public Class getmseCombatArmsTurnMacroResponseBody
        <System.Runtime.Serialization.DataMemberAttribute(Order:=0)> Public getmseCombatArmsTurnMacroResult As mseCombatArmsTurnMacroDto
    End Class
    
    <System.ServiceModel.MessageContractAttribute(IsWrapped:=false)> Public Class getmseCombatArmsKeyBindingResponse
        <System.ServiceModel.MessageBodyMemberAttribute(Name:="getmseCombatArmsKeyBindingResponse", [Namespace]:="http://tempuri.org/", Order:=0)> Public Body As getmseCombatArmsKeyBindingResponseBody
    End Class
    
    <System.Runtime.Serialization.DataContractAttribute([Namespace]:="http://tempuri.org/")> Public Class getmseCombatArmsKeyBindingResponseBody
        <System.Runtime.Serialization.DataMemberAttribute(Order:=0)> Public getmseCombatArmsKeyBindingResult As mseCombatArmsKeyBindingDto
    End Class
    
    <System.ServiceModel.MessageContractAttribute(IsWrapped:=false)> Public Class getmseCombatArmsWeaponxClassResponse
        <System.ServiceModel.MessageBodyMemberAttribute(Name:="getmseCombatArmsWeaponxClassResponse", [Namespace]:="http://tempuri.org/", Order:=0)> Public Body As getmseCombatArmsWeaponxClassResponseBody
    End Class
    
    <System.Runtime.Serialization.DataContractAttribute([Namespace]:="http://tempuri.org/")> Public Class getmseCombatArmsWeaponxClassResponseBody
        <System.Runtime.Serialization.DataMemberAttribute(Order:=0)> Public getmseCombatArmsWeaponxClassResult As ArrayOfMseCombatArmsWeaponDto
    End Class
    
    <System.ServiceModel.MessageContractAttribute(IsWrapped:=false)> Public Class UpdatemseCombatArmsKeyBindingResponse
        <System.ServiceModel.MessageBodyMemberAttribute(Name:="UpdatemseCombatArmsKeyBindingResponse", [Namespace]:="http://tempuri.org/", Order:=0)> Public Body As UpdatemseCombatArmsKeyBindingResponseBody
    End Class
    
    <System.Runtime.Serialization.DataContractAttribute([Namespace]:="http://tempuri.org/")> Public Class UpdatemseCombatArmsKeyBindingResponseBody
        <System.Runtime.Serialization.DataMemberAttribute(Order:=0)> Public UpdatemseCombatArmsKeyBindingResult As Boolean
    End Class
    
    <System.ServiceModel.MessageContractAttribute(IsWrapped:=false)> Public Class UpdatemseCombatArmsMacroResponse
        <System.ServiceModel.MessageBodyMemberAttribute(Name:="UpdatemseCombatArmsMacroResponse", [Namespace]:="http://tempuri.org/", Order:=0)> Public Body As UpdatemseCombatArmsMacroResponseBody
    End Class
    
    <System.Runtime.Serialization.DataContractAttribute([Namespace]:="http://tempuri.org/")> Public Class UpdatemseCombatArmsMacroResponseBody
        <System.Runtime.Serialization.DataMemberAttribute(Order:=0)> Public UpdatemseCombatArmsMacroResult As Boolean
    End Class
    
    <System.ServiceModel.MessageContractAttribute(IsWrapped:=false)> Public Class LiveUpdatemseCombatArmsMacroResponse
        <System.ServiceModel.MessageBodyMemberAttribute(Name:="LiveUpdatemseCombatArmsMacroResponse", [Namespace]:="http://tempuri.org/", Order:=0)> Public Body As LiveUpdatemseCombatArmsMacroResponseBody
    End Class
    
    <System.Runtime.Serialization.DataContractAttribute([Namespace]:="http://tempuri.org/")> Public Class LiveUpdatemseCombatArmsMacroResponseBody
        <System.Runtime.Serialization.DataMemberAttribute(Order:=0)> Public LiveUpdatemseCombatArmsMacroResult As mseCombatArmsMacroDto
    End Class
    
    <System.ServiceModel.MessageContractAttribute(IsWrapped:=false)> Public Class UpdatemseCombatArmsProfileResponse
        <System.ServiceModel.MessageBodyMemberAttribute(Name:="UpdatemseCombatArmsProfileResponse", [Namespace]:="http://tempuri.org/", Order:=0)> Public Body As UpdatemseCombatArmsProfileResponseBody
    End Class
    
    <System.Runtime.Serialization.DataContractAttribute([Namespace]:="http://tempuri.org/")> Public Class UpdatemseCombatArmsProfileResponseBody
        <System.Runtime.Serialization.DataMemberAttribute(Order:=0)> Public UpdatemseCombatArmsProfileResult As Boolean
    End Class
    
    <System.ServiceModel.MessageContractAttribute(IsWrapped:=false)> Public Class UpdatemseCombatArmsUserOptionResponse
        <System.ServiceModel.MessageBodyMemberAttribute(Name:="UpdatemseCombatArmsUserOptionResponse", [Namespace]:="http://tempuri.org/", Order:=0)> Public Body As UpdatemseCombatArmsUserOptionResponseBody
    End Class
    
    <System.Runtime.Serialization.DataContractAttribute([Namespace]:="http://tempuri.org/")> Public Class UpdatemseCombatArmsUserOptionResponseBody
        <System.Runtime.Serialization.DataMemberAttribute(Order:=0)> Public UpdatemseCombatArmsUserOptionResult As Boolean
    End Class
    
    <System.ServiceModel.MessageContractAttribute(IsWrapped:=false)> Public Class LiveUpdatemseCombatArmsUserOptionResponse
        <System.ServiceModel.MessageBodyMemberAttribute(Name:="LiveUpdatemseCombatArmsUserOptionResponse", [Namespace]:="http://tempuri.org/", Order:=0)> Public Body As LiveUpdatemseCombatArmsUserOptionResponseBody
    End Class
    
    <System.Runtime.Serialization.DataContractAttribute([Namespace]:="http://tempuri.org/")> Public Class LiveUpdatemseCombatArmsUserOptionResponseBody
        <System.Runtime.Serialization.DataMemberAttribute(Order:=0)> Public LiveUpdatemseCombatArmsUserOptionResult As mseCombatArmsUserOptionDto
    End Class
    
    <System.ServiceModel.MessageContractAttribute(IsWrapped:=false)> Public Class UpdatemseCombatArmsReviveMacroResponse
        <System.ServiceModel.MessageBodyMemberAttribute(Name:="UpdatemseCombatArmsReviveMacroResponse", [Namespace]:="http://tempuri.org/", Order:=0)> Public Body As UpdatemseCombatArmsReviveMacroResponseBody
    End Class
    
    <System.Runtime.Serialization.DataContractAttribute([Namespace]:="http://tempuri.org/")> Public Class UpdatemseCombatArmsReviveMacroResponseBody
        <System.Runtime.Serialization.DataMemberAttribute(Order:=0)> Public UpdatemseCombatArmsReviveMacroResult As Boolean
    End Class
    
    <System.ServiceModel.MessageContractAttribute(IsWrapped:=false)> Public Class LiveUpdatemseCombatArmsReviveMacroResponse
        <System.ServiceModel.MessageBodyMemberAttribute(Name:="LiveUpdatemseCombatArmsReviveMacroResponse", [Namespace]:="http://tempuri.org/", Order:=0)> Public Body As LiveUpdatemseCombatArmsReviveMacroResponseBody
    End Class
    
    <System.Runtime.Serialization.DataContractAttribute([Namespace]:="http://tempuri.org/")> Public Class LiveUpdatemseCombatArmsReviveMacroResponseBody
        <System.Runtime.Serialization.DataMemberAttribute(Order:=0)> Public LiveUpdatemseCombatArmsReviveMacroResult As mseCombatArmsReviveMacroDto
    End Class
    
    <System.ServiceModel.MessageContractAttribute(IsWrapped:=false)> Public Class UpdatemseCombatArmsAutoSpotMacroResponse
        <System.ServiceModel.MessageBodyMemberAttribute(Name:="UpdatemseCombatArmsAutoSpotMacroResponse", [Namespace]:="http://tempuri.org/", Order:=0)> Public Body As UpdatemseCombatArmsAutoSpotMacroResponseBody
    End Class
    
    <System.Runtime.Serialization.DataContractAttribute([Namespace]:="http://tempuri.org/")> Public Class UpdatemseCombatArmsAutoSpotMacroResponseBody
        <System.Runtime.Serialization.DataMemberAttribute(Order:=0)> Public UpdatemseCombatArmsAutoSpotMacroResult As Boolean
    End Class
    
    <System.ServiceModel.MessageContractAttribute(IsWrapped:=false)> Public Class LiveUpdatemseCombatArmsAutoSpotMacroResponse
        <System.ServiceModel.MessageBodyMemberAttribute(Name:="LiveUpdatemseCombatArmsAutoSpotMacroResponse", [Namespace]:="http://tempuri.org/", Order:=0)> Public Body As LiveUpdatemseCombatArmsAutoSpotMacroResponseBody
    End Class
    
    <System.Runtime.Serialization.DataContractAttribute([Namespace]:="http://tempuri.org/")> Public Class LiveUpdatemseCombatArmsAutoSpotMacroResponseBody
        <System.Runtime.Serialization.DataMemberAttribute(Order:=0)> Public LiveUpdatemseCombatArmsAutoSpotMacroResult As mseCombatArmsAutoSpotMacroDto
    End Class
    
    <System.ServiceModel.MessageContractAttribute(IsWrapped:=false)> Public Class UpdatemseCombatArmsTurnMacroResponse
        <System.ServiceModel.MessageBodyMemberAttribute(Name:="UpdatemseCombatArmsTurnMacroResponse", [Namespace]:="http://tempuri.org/", Order:=0)> Public Body As UpdatemseCombatArmsTurnMacroResponseBody
    End Class
    
    <System.Runtime.Serialization.DataContractAttribute([Namespace]:="http://tempuri.org/")> Public Class UpdatemseCombatArmsTurnMacroResponseBody
        <System.Runtime.Serialization.DataMemberAttribute(Order:=0)> Public UpdatemseCombatArmsTurnMacroResult As Boolean
    End Class
    
    <System.ServiceModel.MessageContractAttribute(IsWrapped:=false)> Public Class LiveUpdatemseCombatArmsTurnMacroResponse
        <System.ServiceModel.MessageBodyMemberAttribute(Name:="LiveUpdatemseCombatArmsTurnMacroResponse", [Namespace]:="http://tempuri.org/", Order:=0)> Public Body As LiveUpdatemseCombatArmsTurnMacroResponseBody
    End Class
    
    <System.Runtime.Serialization.DataContractAttribute([Namespace]:="http://tempuri.org/")> Public Class LiveUpdatemseCombatArmsTurnMacroResponseBody
        <System.Runtime.Serialization.DataMemberAttribute(Order:=0)> Public LiveUpdatemseCombatArmsTurnMacroResult As mseCombatArmsTurnMacroDto
    End Class
    
    <System.ServiceModel.MessageContractAttribute(IsWrapped:=false)> Public Class UpdatemseBF3ProfileResponse
        <System.ServiceModel.MessageBodyMemberAttribute(Name:="UpdatemseBF3ProfileResponse", [Namespace]:="http://tempuri.org/", Order:=0)> Public Body As UpdatemseBF3ProfileResponseBody
    End Class
    
    <System.Runtime.Serialization.DataContractAttribute([Namespace]:="http://tempuri.org/")> Public Class UpdatemseBF3ProfileResponseBody
        <System.Runtime.Serialization.DataMemberAttribute(Order:=0)> Public UpdatemseBF3ProfileResult As Boolean
    End Class
    
    <System.ServiceModel.MessageContractAttribute(IsWrapped:=false)> Public Class UpdatemseBF3UserOptionResponse
        <System.ServiceModel.MessageBodyMemberAttribute(Name:="UpdatemseBF3UserOptionResponse", [Namespace]:="http://tempuri.org/", Order:=0)> Public Body As UpdatemseBF3UserOptionResponseBody
    End Class
    
    <System.Runtime.Serialization.DataContractAttribute([Namespace]:="http://tempuri.org/")> Public Class UpdatemseBF3UserOptionResponseBody
        <System.Runtime.Serialization.DataMemberAttribute(Order:=0)> Public UpdatemseBF3UserOptionResult As Boolean
    End Class
    
    <System.ServiceModel.MessageContractAttribute(IsWrapped:=false)> Public Class LiveUpdatemseBF3UserOptionResponse
        <System.ServiceModel.MessageBodyMemberAttribute(Name:="LiveUpdatemseBF3UserOptionResponse", [Namespace]:="http://tempuri.org/", Order:=0)> Public Body As LiveUpdatemseBF3UserOptionResponseBody
    End Class
    
    <System.Runtime.Serialization.DataContractAttribute([Namespace]:="http://tempuri.org/")> Public Class LiveUpdatemseBF3UserOptionResponseBody
        <System.Runtime.Serialization.DataMemberAttribute(Order:=0)> Public LiveUpdatemseBF3UserOptionResult As mseBF3UserOptionDto
    End Class
    
    <System.ServiceModel.MessageContractAttribute(IsWrapped:=false)> Public Class UpdatemseBF3ReviveMacroResponse
        <System.ServiceModel.MessageBodyMemberAttribute(Name:="UpdatemseBF3ReviveMacroResponse", [Namespace]:="http://tempuri.org/", Order:=0)> Public Body As UpdatemseBF3ReviveMacroResponseBody
    End Class
    
    <System.Runtime.Serialization.DataContractAttribute([Namespace]:="http://tempuri.org/")> Public Class UpdatemseBF3ReviveMacroResponseBody
        <System.Runtime.Serialization.DataMemberAttribute(Order:=0)> Public UpdatemseBF3ReviveMacroResult As Boolean
    End Class
    
    <System.ServiceModel.MessageContractAttribute(IsWrapped:=false)> Public Class LiveUpdatemseBF3ReviveMacroResponse
        <System.ServiceModel.MessageBodyMemberAttribute(Name:="LiveUpdatemseBF3ReviveMacroResponse", [Namespace]:="http://tempuri.org/", Order:=0)> Public Body As LiveUpdatemseBF3ReviveMacroResponseBody
    End Class
    
    <System.Runtime.Serialization.DataContractAttribute([Namespace]:="http://tempuri.org/")> Public Class LiveUpdatemseBF3ReviveMacroResponseBody
        <System.Runtime.Serialization.DataMemberAttribute(Order:=0)> Public LiveUpdatemseBF3ReviveMacroResult As mseBF3ReviveMacroDto
    End Class
    
    <System.ServiceModel.MessageContractAttribute(IsWrapped:=false)> Public Class UpdatemseBF3AutoSpotMacroResponse
        <System.ServiceModel.MessageBodyMemberAttribute(Name:="UpdatemseBF3AutoSpotMacroResponse", [Namespace]:="http://tempuri.org/", Order:=0)> Public Body As UpdatemseBF3AutoSpotMacroResponseBody
    End Class
    
    <System.Runtime.Serialization.DataContractAttribute([Namespace]:="http://tempuri.org/")> Public Class UpdatemseBF3AutoSpotMacroResponseBody
        <System.Runtime.Serialization.DataMemberAttribute(Order:=0)> Public UpdatemseBF3AutoSpotMacroResult As Boolean
    End Class
    
    <System.ServiceModel.MessageContractAttribute(IsWrapped:=false)> Public Class LiveUpdatemseBF3AutoSpotMacroResponse
        <System.ServiceModel.MessageBodyMemberAttribute(Name:="LiveUpdatemseBF3AutoSpotMacroResponse", [Namespace]:="http://tempuri.org/", Order:=0)> Public Body As LiveUpdatemseBF3AutoSpotMacroResponseBody
    End Class
    
    <System.Runtime.Serialization.DataContractAttribute([Namespace]:="http://tempuri.org/")> Public Class LiveUpdatemseBF3AutoSpotMacroResponseBody
        <System.Runtime.Serialization.DataMemberAttribute(Order:=0)> Public LiveUpdatemseBF3AutoSpotMacroResult As mseBF3AutoSpotMacroDto
    End Class
    
    <System.ServiceModel.MessageContractAttribute(IsWrapped:=false)> Public Class UpdatemseBF3TurnMacroResponse
        <System.ServiceModel.MessageBodyMemberAttribute(Name:="UpdatemseBF3TurnMacroResponse", [Namespace]:="http://tempuri.org/", Order:=0)> Public Body As UpdatemseBF3TurnMacroResponseBody
    End Class
    
    <System.Runtime.Serialization.DataContractAttribute([Namespace]:="http://tempuri.org/")> Public Class UpdatemseBF3TurnMacroResponseBody
        <System.Runtime.Serialization.DataMemberAttribute(Order:=0)> Public UpdatemseBF3TurnMacroResult As Boolean
    End Class
    
    <System.ServiceModel.MessageContractAttribute(IsWrapped:=false)> Public Class LiveUpdatemseBF3TurnMacroResponse
        <System.ServiceModel.MessageBodyMemberAttribute(Name:="LiveUpdatemseBF3TurnMacroResponse", [Namespace]:="http://tempuri.org/", Order:=0)> Public Body As LiveUpdatemseBF3TurnMacroResponseBody
    End Class
    
    <System.Runtime.Serialization.DataContractAttribute([Namespace]:="http://tempuri.org/")> Public Class LiveUpdatemseBF3TurnMacroResponseBody
        <System.Runtime.Serialization.DataMemberAttribute(Order:=0)> Public LiveUpdatemseBF3TurnMacroResult As mseBF3TurnMacroDto
    End Class
    
    <System.ServiceModel.MessageContractAttribute(IsWrapped:=false)> Public Class getmseBFHMacroResponse
        <System.ServiceModel.MessageBodyMemberAttribute(Name:="getmseBFHMacroResponse", [Namespace]:="http://tempuri.org/", Order:=0)> Public Body As getmseBFHMacroResponseBody
    End Class
    
    <System.Runtime.Serialization.DataContractAttribute([Namespace]:="http://tempuri.org/")> Public Class getmseBFHMacroResponseBody
        <System.Runtime.Serialization.DataMemberAttribute(Order:=0)> Public getmseBFHMacroResult As ArrayOfMseBFHMacroDto
    End Class
    
    <System.ServiceModel.MessageContractAttribute(IsWrapped:=false)> Public Class getmseBFHProfileResponse
        <System.ServiceModel.MessageBodyMemberAttribute(Name:="getmseBFHProfileResponse", [Namespace]:="http://tempuri.org/", Order:=0)> Public Body As getmseBFHProfileResponseBody
    End Class
    
    <System.Runtime.Serialization.DataContractAttribute([Namespace]:="http://tempuri.org/")> Public Class getmseBFHProfileResponseBody
        <System.Runtime.Serialization.DataMemberAttribute(Order:=0)> Public getmseBFHProfileResult As ArrayOfMseBFHProfileDto
    End Class
    
    <System.ServiceModel.MessageContractAttribute(IsWrapped:=false)> Public Class getmseBFHClassResponse
        <System.ServiceModel.MessageBodyMemberAttribute(Name:="getmseBFHClassResponse", [Namespace]:="http://tempuri.org/", Order:=0)> Public Body As getmseBFHClassResponseBody
    End Class
    
    <System.Runtime.Serialization.DataContractAttribute([Namespace]:="http://tempuri.org/")> Public Class getmseBFHClassResponseBody
        <System.Runtime.Serialization.DataMemberAttribute(Order:=0)> Public getmseBFHClassResult As ArrayOfMseBFHClassDto
    End Class
    
    <System.ServiceModel.MessageContractAttribute(IsWrapped:=false)> Public Class getmseBFHWeaponResponse
        <System.ServiceModel.MessageBodyMemberAttribute(Name:="getmseBFHWeaponResponse", [Namespace]:="http://tempuri.org/", Order:=0)> Public Body As getmseBFHWeaponResponseBody
    End Class
    
    <System.Runtime.Serialization.DataContractAttribute([Namespace]:="http://tempuri.org/")> Public Class getmseBFHWeaponResponseBody
        <System.Runtime.Serialization.DataMemberAttribute(Order:=0)> Public getmseBFHWeaponResult As ArrayOfMseBFHWeaponDto
    End Class
    
    <System.ServiceModel.MessageContractAttribute(IsWrapped:=false)> Public Class getmseBFHUserOptionResponse
        <System.ServiceModel.MessageBodyMemberAttribute(Name:="getmseBFHUserOptionResponse", [Namespace]:="http://tempuri.org/", Order:=0)> Public Body As getmseBFHUserOptionResponseBody
    End Class
    
    <System.Runtime.Serialization.DataContractAttribute([Namespace]:="http://tempuri.org/")> Public Class getmseBFHUserOptionResponseBody
        <System.Runtime.Serialization.DataMemberAttribute(Order:=0)> Public getmseBFHUserOptionResult As mseBFHUserOptionDto
    End Class
    
    <System.ServiceModel.MessageContractAttribute(IsWrapped:=false)> Public Class getmseBFHReviveMacroResponse
        <System.ServiceModel.MessageBodyMemberAttribute(Name:="getmseBFHReviveMacroResponse", [Namespace]:="http://tempuri.org/", Order:=0)> Public Body As getmseBFHReviveMacroResponseBody
    End Class
    
    <System.Runtime.Serialization.DataContractAttribute([Namespace]:="http://tempuri.org/")> Public Class getmseBFHReviveMacroResponseBody
        <System.Runtime.Serialization.DataMemberAttribute(Order:=0)> Public getmseBFHReviveMacroResult As mseBFHReviveMacroDto
    End Class
    
    <System.ServiceModel.MessageContractAttribute(IsWrapped:=false)> Public Class getmseBFHAutoSpotMacroResponse
        <System.ServiceModel.MessageBodyMemberAttribute(Name:="getmseBFHAutoSpotMacroResponse", [Namespace]:="http://tempuri.org/", Order:=0)> Public Body As getmseBFHAutoSpotMacroResponseBody
    End Class
    
    <System.Runtime.Serialization.DataContractAttribute([Namespace]:="http://tempuri.org/")> Public Class getmseBFHAutoSpotMacroResponseBody
        <System.Runtime.Serialization.DataMemberAttribute(Order:=0)> Public getmseBFHAutoSpotMacroResult As mseBFHAutoSpotMacroDto
    End Class
    
    <System.ServiceModel.MessageContractAttribute(IsWrapped:=false)> Public Class getmseBFHTurnMacroResponse
        <System.ServiceModel.MessageBodyMemberAttribute(Name:="getmseBFHTurnMacroResponse", [Namespace]:="http://tempuri.org/", Order:=0)> Public Body As getmseBFHTurnMacroResponseBody
    End Class
    
    <System.Runtime.Serialization.DataContractAttribute([Namespace]:="http://tempuri.org/")> Public Class getmseBFHTurnMacroResponseBody
        <System.Runtime.Serialization.DataMemberAttribute(Order:=0)> Public getmseBFHTurnMacroResult As mseBFHTurnMacroDto
    End Class
    
    <System.ServiceModel.MessageContractAttribute(IsWrapped:=false)> Public Class getmseBFHKeyBindingResponse
        <System.ServiceModel.MessageBodyMemberAttribute(Name:="getmseBFHKeyBindingResponse", [Namespace]:="http://tempuri.org/", Order:=0)> Public Body As getmseBFHKeyBindingResponseBody
    End Class
    
    <System.Runtime.Serialization.DataContractAttribute([Namespace]:="http://tempuri.org/")> Public Class getmseBFHKeyBindingResponseBody
        <System.Runtime.Serialization.DataMemberAttribute(Order:=0)> Public getmseBFHKeyBindingResult As mseBFHKeyBindingDto
    End Class
    
    <System.ServiceModel.MessageContractAttribute(IsWrapped:=false)> Public Class getmseBFHWeaponxClassResponse
        <System.ServiceModel.MessageBodyMemberAttribute(Name:="getmseBFHWeaponxClassResponse", [Namespace]:="http://tempuri.org/", Order:=0)> Public Body As getmseBFHWeaponxClassResponseBody
    End Class
    
    <System.Runtime.Serialization.DataContractAttribute([Namespace]:="http://tempuri.org/")> Public Class getmseBFHWeaponxClassResponseBody
        <System.Runtime.Serialization.DataMemberAttribute(Order:=0)> Public getmseBFHWeaponxClassResult As ArrayOfMseBFHWeaponDto
    End Class
    
    <System.ServiceModel.MessageContractAttribute(IsWrapped:=false)> Public Class UpdatemseBFHKeyBindingResponse
        <System.ServiceModel.MessageBodyMemberAttribute(Name:="UpdatemseBFHKeyBindingResponse", [Namespace]:="http://tempuri.org/", Order:=0)> Public Body As UpdatemseBFHKeyBindingResponseBody
    End Class
    
    <System.Runtime.Serialization.DataContractAttribute([Namespace]:="http://tempuri.org/")> Public Class UpdatemseBFHKeyBindingResponseBody
        <System.Runtime.Serialization.DataMemberAttribute(Order:=0)> Public UpdatemseBFHKeyBindingResult As Boolean
    End Class
    
    <System.ServiceModel.MessageContractAttribute(IsWrapped:=false)> Public Class UpdatemseBFHMacroResponse
        <System.ServiceModel.MessageBodyMemberAttribute(Name:="UpdatemseBFHMacroResponse", [Namespace]:="http://tempuri.org/", Order:=0)> Public Body As UpdatemseBFHMacroResponseBody
    End Class
    
    <System.Runtime.Serialization.DataContractAttribute([Namespace]:="http://tempuri.org/")> Public Class UpdatemseBFHMacroResponseBody
        <System.Runtime.Serialization.DataMemberAttribute(Order:=0)> Public UpdatemseBFHMacroResult As Boolean
    End Class
    
    <System.ServiceModel.MessageContractAttribute(IsWrapped:=false)> Public Class LiveUpdatemseBFHMacroResponse
        <System.ServiceModel.MessageBodyMemberAttribute(Name:="LiveUpdatemseBFHMacroResponse", [Namespace]:="http://tempuri.org/", Order:=0)> Public Body As LiveUpdatemseBFHMacroResponseBody
    End Class
    
    <System.Runtime.Serialization.DataContractAttribute([Namespace]:="http://tempuri.org/")> Public Class LiveUpdatemseBFHMacroResponseBody
        <System.Runtime.Serialization.DataMemberAttribute(Order:=0)> Public LiveUpdatemseBFHMacroResult As mseBFHMacroDto
    End Class
    
    <System.ServiceModel.MessageContractAttribute(IsWrapped:=false)> Public Class UpdatemseBFHProfileResponse
        <System.ServiceModel.MessageBodyMemberAttribute(Name:="UpdatemseBFHProfileResponse", [Namespace]:="http://tempuri.org/", Order:=0)> Public Body As UpdatemseBFHProfileResponseBody
    End Class
    
    <System.Runtime.Serialization.DataContractAttribute([Namespace]:="http://tempuri.org/")> Public Class UpdatemseBFHProfileResponseBody
        <System.Runtime.Serialization.DataMemberAttribute(Order:=0)> Public UpdatemseBFHProfileResult As Boolean
    End Class
    
    <System.ServiceModel.MessageContractAttribute(IsWrapped:=false)> Public Class UpdatemseBFHUserOptionResponse
        <System.ServiceModel.MessageBodyMemberAttribute(Name:="UpdatemseBFHUserOptionResponse", [Namespace]:="http://tempuri.org/", Order:=0)> Public Body As UpdatemseBFHUserOptionResponseBody
    End Class
    
    <System.Runtime.Serialization.DataContractAttribute([Namespace]:="http://tempuri.org/")> Public Class UpdatemseBFHUserOptionResponseBody
        <System.Runtime.Serialization.DataMemberAttribute(Order:=0)> Public UpdatemseBFHUserOptionResult As Boolean
    End Class
    
    <System.ServiceModel.MessageContractAttribute(IsWrapped:=false)> Public Class LiveUpdatemseBFHUserOptionResponse
        <System.ServiceModel.MessageBodyMemberAttribute(Name:="LiveUpdatemseBFHUserOptionResponse", [Namespace]:="http://tempuri.org/", Order:=0)> Public Body As LiveUpdatemseBFHUserOptionResponseBody
    End Class
    
    <System.Runtime.Serialization.DataContractAttribute([Namespace]:="http://tempuri.org/")> Public Class LiveUpdatemseBFHUserOptionResponseBody
        <System.Runtime.Serialization.DataMemberAttribute(Order:=0)> Public LiveUpdatemseBFHUserOptionResult As mseBFHUserOptionDto
    End Class
    
    <System.ServiceModel.MessageContractAttribute(IsWrapped:=false)> Public Class UpdatemseBFHReviveMacroResponse
        <System.ServiceModel.MessageBodyMemberAttribute(Name:="UpdatemseBFHReviveMacroResponse", [Namespace]:="http://tempuri.org/", Order:=0)> Public Body As UpdatemseBFHReviveMacroResponseBody
    End Class
    
    <System.Runtime.Serialization.DataContractAttribute([Namespace]:="http://tempuri.org/")> Public Class UpdatemseBFHReviveMacroResponseBody
        <System.Runtime.Serialization.DataMemberAttribute(Order:=0)> Public UpdatemseBFHReviveMacroResult As Boolean
    End Class
    
    <System.ServiceModel.MessageContractAttribute(IsWrapped:=false)> Public Class LiveUpdatemseBFHReviveMacroResponse
        <System.ServiceModel.MessageBodyMemberAttribute(Name:="LiveUpdatemseBFHReviveMacroResponse", [Namespace]:="http://tempuri.org/", Order:=0)> Public Body As LiveUpdatemseBFHReviveMacroResponseBody
    End Class
    
    <System.Runtime.Serialization.DataContractAttribute([Namespace]:="http://tempuri.org/")> Public Class LiveUpdatemseBFHReviveMacroResponseBody
        <System.Runtime.Serialization.DataMemberAttribute(Order:=0)> Public LiveUpdatemseBFHReviveMacroResult As mseBFHReviveMacroDto
    End Class
    
    <System.ServiceModel.MessageContractAttribute(IsWrapped:=false)> Public Class UpdatemseBFHAutoSpotMacroResponse
        <System.ServiceModel.MessageBodyMemberAttribute(Name:="UpdatemseBFHAutoSpotMacroResponse", [Namespace]:="http://tempuri.org/", Order:=0)> Public Body As UpdatemseBFHAutoSpotMacroResponseBody
    End Class
    
    <System.Runtime.Serialization.DataContractAttribute([Namespace]:="http://tempuri.org/")> Public Class UpdatemseBFHAutoSpotMacroResponseBody
        <System.Runtime.Serialization.DataMemberAttribute(Order:=0)> Public UpdatemseBFHAutoSpotMacroResult As Boolean
    End Class
    
    <System.ServiceModel.MessageContractAttribute(IsWrapped:=false)> Public Class LiveUpdatemseBFHAutoSpotMacroResponse
        <System.ServiceModel.MessageBodyMemberAttribute(Name:="LiveUpdatemseBFHAutoSpotMacroResponse", [Namespace]:="http://tempuri.org/", Order:=0)> Public Body As LiveUpdatemseBFHAutoSpotMacroResponseBody
    End Class
    
    <System.Runtime.Serialization.DataContractAttribute([Namespace]:="http://tempuri.org/")> Public Class LiveUpdatemseBFHAutoSpotMacroResponseBody
        <System.Runtime.Serialization.DataMemberAttribute(Order:=0)> Public LiveUpdatemseBFHAutoSpotMacroResult As mseBFHAutoSpotMacroDto
    End Class
    
    <System.ServiceModel.MessageContractAttribute(IsWrapped:=false)> Public Class UpdatemseBFHTurnMacroResponse
        <System.ServiceModel.MessageBodyMemberAttribute(Name:="UpdatemseBFHTurnMacroResponse", [Namespace]:="http://tempuri.org/", Order:=0)> Public Body As UpdatemseBFHTurnMacroResponseBody
    End Class
    
    <System.Runtime.Serialization.DataContractAttribute([Namespace]:="http://tempuri.org/")> Public Class UpdatemseBFHTurnMacroResponseBody
        <System.Runtime.Serialization.DataMemberAttribute(Order:=0)> Public UpdatemseBFHTurnMacroResult As Boolean
    End Class
    
    <System.ServiceModel.MessageContractAttribute(IsWrapped:=false)> Public Class LiveUpdatemseBFHTurnMacroResponse
        <System.ServiceModel.MessageBodyMemberAttribute(Name:="LiveUpdatemseBFHTurnMacroResponse", [Namespace]:="http://tempuri.org/", Order:=0)> Public Body As LiveUpdatemseBFHTurnMacroResponseBody
    End Class
    
    <System.Runtime.Serialization.DataContractAttribute([Namespace]:="http://tempuri.org/")> Public Class LiveUpdatemseBFHTurnMacroResponseBody
        <System.Runtime.Serialization.DataMemberAttribute(Order:=0)> Public LiveUpdatemseBFHTurnMacroResult As mseBFHTurnMacroDto
    End Class
    
    <System.ServiceModel.MessageContractAttribute(IsWrapped:=false)> Public Class getmseCSGOMacroResponse
        <System.ServiceModel.MessageBodyMemberAttribute(Name:="getmseCSGOMacroResponse", [Namespace]:="http://tempuri.org/", Order:=0)> Public Body As getmseCSGOMacroResponseBody
    End Class
    
    <System.Runtime.Serialization.DataContractAttribute([Namespace]:="http://tempuri.org/")> Public Class getmseCSGOMacroResponseBody
        <System.Runtime.Serialization.DataMemberAttribute(Order:=0)> Public getmseCSGOMacroResult As ArrayOfMseCSGOMacroDto
    End Class
    
    <System.ServiceModel.MessageContractAttribute(IsWrapped:=false)> Public Class getmseCSGOProfileResponse
        <System.ServiceModel.MessageBodyMemberAttribute(Name:="getmseCSGOProfileResponse", [Namespace]:="http://tempuri.org/", Order:=0)> Public Body As getmseCSGOProfileResponseBody
    End Class
    
    <System.Runtime.Serialization.DataContractAttribute([Namespace]:="http://tempuri.org/")> Public Class getmseCSGOProfileResponseBody
        <System.Runtime.Serialization.DataMemberAttribute(Order:=0)> Public getmseCSGOProfileResult As ArrayOfMseCSGOProfileDto
    End Class
    
    <System.ServiceModel.MessageContractAttribute(IsWrapped:=false)> Public Class getmseCSGOClassResponse
        <System.ServiceModel.MessageBodyMemberAttribute(Name:="getmseCSGOClassResponse", [Namespace]:="http://tempuri.org/", Order:=0)> Public Body As getmseCSGOClassResponseBody
    End Class
    
    <System.Runtime.Serialization.DataContractAttribute([Namespace]:="http://tempuri.org/")> Public Class getmseCSGOClassResponseBody
        <System.Runtime.Serialization.DataMemberAttribute(Order:=0)> Public getmseCSGOClassResult As ArrayOfMseCSGOClassDto
    End Class
    
    <System.ServiceModel.MessageContractAttribute(IsWrapped:=false)> Public Class getmseCSGOWeaponResponse
        <System.ServiceModel.MessageBodyMemberAttribute(Name:="getmseCSGOWeaponResponse", [Namespace]:="http://tempuri.org/", Order:=0)> Public Body As getmseCSGOWeaponResponseBody
    End Class
    
    <System.Runtime.Serialization.DataContractAttribute([Namespace]:="http://tempuri.org/")> Public Class getmseCSGOWeaponResponseBody
        <System.Runtime.Serialization.DataMemberAttribute(Order:=0)> Public getmseCSGOWeaponResult As ArrayOfMseCSGOWeaponDto
    End Class
    
    <System.ServiceModel.MessageContractAttribute(IsWrapped:=false)> Public Class getmseCSGOUserOptionResponse
        <System.ServiceModel.MessageBodyMemberAttribute(Name:="getmseCSGOUserOptionResponse", [Namespace]:="http://tempuri.org/", Order:=0)> Public Body As getmseCSGOUserOptionResponseBody
    End Class
    
    <System.Runtime.Serialization.DataContractAttribute([Namespace]:="http://tempuri.org/")> Public Class getmseCSGOUserOptionResponseBody
        <System.Runtime.Serialization.DataMemberAttribute(Order:=0)> Public getmseCSGOUserOptionResult As mseCSGOUserOptionDto
    End Class
    
    <System.ServiceModel.MessageContractAttribute(IsWrapped:=false)> Public Class getmseCSGOBunnyHopMacroResponse
        <System.ServiceModel.MessageBodyMemberAttribute(Name:="getmseCSGOBunnyHopMacroResponse", [Namespace]:="http://tempuri.org/", Order:=0)> Public Body As getmseCSGOBunnyHopMacroResponseBody
    End Class
    
    <System.Runtime.Serialization.DataContractAttribute([Namespace]:="http://tempuri.org/")> Public Class getmseCSGOBunnyHopMacroResponseBody
        <System.Runtime.Serialization.DataMemberAttribute(Order:=0)> Public getmseCSGOBunnyHopMacroResult As mseCSGOBunnyHopDto
    End Class
    
    <System.ServiceModel.MessageContractAttribute(IsWrapped:=false)> Public Class getmseCSGOTurnMacroResponse
        <System.ServiceModel.MessageBodyMemberAttribute(Name:="getmseCSGOTurnMacroResponse", [Namespace]:="http://tempuri.org/", Order:=0)> Public Body As getmseCSGOTurnMacroResponseBody
    End Class
    
    <System.Runtime.Serialization.DataContractAttribute([Namespace]:="http://tempuri.org/")> Public Class getmseCSGOTurnMacroResponseBody
        <System.Runtime.Serialization.DataMemberAttribute(Order:=0)> Public getmseCSGOTurnMacroResult As mseCSGOTurnMacroDto
    End Class
    
    <System.ServiceModel.MessageContractAttribute(IsWrapped:=false)> Public Class getmseCSGOKeyBindingResponse
        <System.ServiceModel.MessageBodyMemberAttribute(Name:="getmseCSGOKeyBindingResponse", [Namespace]:="http://tempuri.org/", Order:=0)> Public Body As getmseCSGOKeyBindingResponseBody
    End Class
    
    <System.Runtime.Serialization.DataContractAttribute([Namespace]:="http://tempuri.org/")> Public Class getmseCSGOKeyBindingResponseBody
        <System.Runtime.Serialization.DataMemberAttribute(Order:=0)> Public getmseCSGOKeyBindingResult As mseCSGOKeyBindingDto
    End Class
    
    <System.ServiceModel.MessageContractAttribute(IsWrapped:=false)> Public Class getmseBF4WeaponResponse
        <System.ServiceModel.MessageBodyMemberAttribute(Name:="getmseBF4WeaponResponse", [Namespace]:="http://tempuri.org/", Order:=0)> Public Body As getmseBF4WeaponResponseBody
    End Class
    
    <System.Runtime.Serialization.DataContractAttribute([Namespace]:="http://tempuri.org/")> Public Class getmseBF4WeaponResponseBody
        <System.Runtime.Serialization.DataMemberAttribute(Order:=0)> Public getmseBF4WeaponResult As ArrayOfMseBF4WeaponDto
    End Class
    
    <System.ServiceModel.MessageContractAttribute(IsWrapped:=false)> Public Class getmseBF4UserOptionResponse
        <System.ServiceModel.MessageBodyMemberAttribute(Name:="getmseBF4UserOptionResponse", [Namespace]:="http://tempuri.org/", Order:=0)> Public Body As getmseBF4UserOptionResponseBody
    End Class
    
    <System.Runtime.Serialization.DataContractAttribute([Namespace]:="http://tempuri.org/")> Public Class getmseBF4UserOptionResponseBody
        <System.Runtime.Serialization.DataMemberAttribute(Order:=0)> Public getmseBF4UserOptionResult As mseBF4UserOptionDto
    End Class
    
    <System.ServiceModel.MessageContractAttribute(IsWrapped:=false)> Public Class getmseBF4ReviveMacroResponse
        <System.ServiceModel.MessageBodyMemberAttribute(Name:="getmseBF4ReviveMacroResponse", [Namespace]:="http://tempuri.org/", Order:=0)> Public Body As getmseBF4ReviveMacroResponseBody
    End Class
    
    <System.Runtime.Serialization.DataContractAttribute([Namespace]:="http://tempuri.org/")> Public Class getmseBF4ReviveMacroResponseBody
        <System.Runtime.Serialization.DataMemberAttribute(Order:=0)> Public getmseBF4ReviveMacroResult As mseBF4ReviveMacroDto
    End Class
    
    <System.ServiceModel.MessageContractAttribute(IsWrapped:=false)> Public Class getmseBF4AutoSpotMacroResponse
        <System.ServiceModel.MessageBodyMemberAttribute(Name:="getmseBF4AutoSpotMacroResponse", [Namespace]:="http://tempuri.org/", Order:=0)> Public Body As getmseBF4AutoSpotMacroResponseBody
    End Class
    
    <System.Runtime.Serialization.DataContractAttribute([Namespace]:="http://tempuri.org/")> Public Class getmseBF4AutoSpotMacroResponseBody
        <System.Runtime.Serialization.DataMemberAttribute(Order:=0)> Public getmseBF4AutoSpotMacroResult As mseBF4AutoSpotMacroDto
    End Class
    
    <System.ServiceModel.MessageContractAttribute(IsWrapped:=false)> Public Class getmseBF4TurnMacroResponse
        <System.ServiceModel.MessageBodyMemberAttribute(Name:="getmseBF4TurnMacroResponse", [Namespace]:="http://tempuri.org/", Order:=0)> Public Body As getmseBF4TurnMacroResponseBody
    End Class
    
    <System.Runtime.Serialization.DataContractAttribute([Namespace]:="http://tempuri.org/")> Public Class getmseBF4TurnMacroResponseBody
        <System.Runtime.Serialization.DataMemberAttribute(Order:=0)> Public getmseBF4TurnMacroResult As mseBF4TurnMacroDto
    End Class
    
    <System.ServiceModel.MessageContractAttribute(IsWrapped:=false)> Public Class getmseBF4KeyBindingResponse
        <System.ServiceModel.MessageBodyMemberAttribute(Name:="getmseBF4KeyBindingResponse", [Namespace]:="http://tempuri.org/", Order:=0)> Public Body As getmseBF4KeyBindingResponseBody
    End Class
    
    <System.Runtime.Serialization.DataContractAttribute([Namespace]:="http://tempuri.org/")> Public Class getmseBF4KeyBindingResponseBody
        <System.Runtime.Serialization.DataMemberAttribute(Order:=0)> Public getmseBF4KeyBindingResult As mseBF4KeyBindingDto
    End Class
    
    <System.ServiceModel.MessageContractAttribute(IsWrapped:=false)> Public Class getmseBF4WeaponxClassResponse
        <System.ServiceModel.MessageBodyMemberAttribute(Name:="getmseBF4WeaponxClassResponse", [Namespace]:="http://tempuri.org/", Order:=0)> Public Body As getmseBF4WeaponxClassResponseBody
    End Class
    
    <System.Runtime.Serialization.DataContractAttribute([Namespace]:="http://tempuri.org/")> Public Class getmseBF4WeaponxClassResponseBody
        <System.Runtime.Serialization.DataMemberAttribute(Order:=0)> Public getmseBF4WeaponxClassResult As ArrayOfMseBF4WeaponDto
    End Class
    
    <System.ServiceModel.MessageContractAttribute(IsWrapped:=false)> Public Class UpdatemseBF4KeyBindingResponse
        <System.ServiceModel.MessageBodyMemberAttribute(Name:="UpdatemseBF4KeyBindingResponse", [Namespace]:="http://tempuri.org/", Order:=0)> Public Body As UpdatemseBF4KeyBindingResponseBody
    End Class
    
    <System.Runtime.Serialization.DataContractAttribute([Namespace]:="http://tempuri.org/")> Public Class UpdatemseBF4KeyBindingResponseBody
        <System.Runtime.Serialization.DataMemberAttribute(Order:=0)> Public UpdatemseBF4KeyBindingResult As Boolean
    End Class
    
    <System.ServiceModel.MessageContractAttribute(IsWrapped:=false)> Public Class UpdatemseBF4MacroResponse
        <System.ServiceModel.MessageBodyMemberAttribute(Name:="UpdatemseBF4MacroResponse", [Namespace]:="http://tempuri.org/", Order:=0)> Public Body As UpdatemseBF4MacroResponseBody
    End Class
    
    <System.Runtime.Serialization.DataContractAttribute([Namespace]:="http://tempuri.org/")> Public Class UpdatemseBF4MacroResponseBody
        <System.Runtime.Serialization.DataMemberAttribute(Order:=0)> Public UpdatemseBF4MacroResult As Boolean
    End Class
    
    <System.ServiceModel.MessageContractAttribute(IsWrapped:=false)> Public Class LiveUpdatemseBF4MacroResponse
        <System.ServiceModel.MessageBodyMemberAttribute(Name:="LiveUpdatemseBF4MacroResponse", [Namespace]:="http://tempuri.org/", Order:=0)> Public Body As LiveUpdatemseBF4MacroResponseBody
    End Class
    
    <System.Runtime.Serialization.DataContractAttribute([Namespace]:="http://tempuri.org/")> Public Class LiveUpdatemseBF4MacroResponseBody
        <System.Runtime.Serialization.DataMemberAttribute(Order:=0)> Public LiveUpdatemseBF4MacroResult As mseBF4MacroDto
    End Class
    
    <System.ServiceModel.MessageContractAttribute(IsWrapped:=false)> Public Class UpdatemseBF4ProfileResponse
        <System.ServiceModel.MessageBodyMemberAttribute(Name:="UpdatemseBF4ProfileResponse", [Namespace]:="http://tempuri.org/", Order:=0)> Public Body As UpdatemseBF4ProfileResponseBody
    End Class
    
    <System.Runtime.Serialization.DataContractAttribute([Namespace]:="http://tempuri.org/")> Public Class UpdatemseBF4ProfileResponseBody
        <System.Runtime.Serialization.DataMemberAttribute(Order:=0)> Public UpdatemseBF4ProfileResult As Boolean
    End Class
    
    <System.ServiceModel.MessageContractAttribute(IsWrapped:=false)> Public Class UpdatemseBF4UserOptionResponse
        <System.ServiceModel.MessageBodyMemberAttribute(Name:="UpdatemseBF4UserOptionResponse", [Namespace]:="http://tempuri.org/", Order:=0)> Public Body As UpdatemseBF4UserOptionResponseBody
    End Class
    
    <System.Runtime.Serialization.DataContractAttribute([Namespace]:="http://tempuri.org/")> Public Class UpdatemseBF4UserOptionResponseBody
        <System.Runtime.Serialization.DataMemberAttribute(Order:=0)> Public UpdatemseBF4UserOptionResult As Boolean
    End Class
    
    <System.ServiceModel.MessageContractAttribute(IsWrapped:=false)> Public Class LiveUpdatemseBF4UserOptionResponse
        <System.ServiceModel.MessageBodyMemberAttribute(Name:="LiveUpdatemseBF4UserOptionResponse", [Namespace]:="http://tempuri.org/", Order:=0)> Public Body As LiveUpdatemseBF4UserOptionResponseBody
    End Class
    
    <System.Runtime.Serialization.DataContractAttribute([Namespace]:="http://tempuri.org/")> Public Class LiveUpdatemseBF4UserOptionResponseBody
        <System.Runtime.Serialization.DataMemberAttribute(Order:=0)> Public LiveUpdatemseBF4UserOptionResult As mseBF4UserOptionDto
    End Class
    
    <System.ServiceModel.MessageContractAttribute(IsWrapped:=false)> Public Class UpdatemseBF4ReviveMacroResponse
        <System.ServiceModel.MessageBodyMemberAttribute(Name:="UpdatemseBF4ReviveMacroResponse", [Namespace]:="http://tempuri.org/", Order:=0)> Public Body As UpdatemseBF4ReviveMacroResponseBody
    End Class
    
    <System.Runtime.Serialization.DataContractAttribute([Namespace]:="http://tempuri.org/")> Public Class UpdatemseBF4ReviveMacroResponseBody
        <System.Runtime.Serialization.DataMemberAttribute(Order:=0)> Public UpdatemseBF4ReviveMacroResult As Boolean
    End Class
    
    <System.ServiceModel.MessageContractAttribute(IsWrapped:=false)> Public Class LiveUpdatemseBF4ReviveMacroResponse
        <System.ServiceModel.MessageBodyMemberAttribute(Name:="LiveUpdatemseBF4ReviveMacroResponse", [Namespace]:="http://tempuri.org/", Order:=0)> Public Body As LiveUpdatemseBF4ReviveMacroResponseBody
    End Class
    
    <System.Runtime.Serialization.DataContractAttribute([Namespace]:="http://tempuri.org/")> Public Class LiveUpdatemseBF4ReviveMacroResponseBody
        <System.Runtime.Serialization.DataMemberAttribute(Order:=0)> Public LiveUpdatemseBF4ReviveMacroResult As mseBF4ReviveMacroDto
    End Class
    
    <System.ServiceModel.MessageContractAttribute(IsWrapped:=false)> Public Class UpdatemseBF4AutoSpotMacroResponse
        <System.ServiceModel.MessageBodyMemberAttribute(Name:="UpdatemseBF4AutoSpotMacroResponse", [Namespace]:="http://tempuri.org/", Order:=0)> Public Body As UpdatemseBF4AutoSpotMacroResponseBody
    End Class
    
    <System.Runtime.Serialization.DataContractAttribute([Namespace]:="http://tempuri.org/")> Public Class UpdatemseBF4AutoSpotMacroResponseBody
        <System.Runtime.Serialization.DataMemberAttribute(Order:=0)> Public UpdatemseBF4AutoSpotMacroResult As Boolean
    End Class
    
    <System.ServiceModel.MessageContractAttribute(IsWrapped:=false)> Public Class LiveUpdatemseBF4AutoSpotMacroResponse
        <System.ServiceModel.MessageBodyMemberAttribute(Name:="LiveUpdatemseBF4AutoSpotMacroResponse", [Namespace]:="http://tempuri.org/", Order:=0)> Public Body As LiveUpdatemseBF4AutoSpotMacroResponseBody
    End Class
    
    <System.Runtime.Serialization.DataContractAttribute([Namespace]:="http://tempuri.org/")> Public Class LiveUpdatemseBF4AutoSpotMacroResponseBody
        <System.Runtime.Serialization.DataMemberAttribute(Order:=0)> Public LiveUpdatemseBF4AutoSpotMacroResult As mseBF4AutoSpotMacroDto
    End Class
    
    <System.ServiceModel.MessageContractAttribute(IsWrapped:=false)> Public Class UpdatemseBF4TurnMacroResponse
        <System.ServiceModel.MessageBodyMemberAttribute(Name:="UpdatemseBF4TurnMacroResponse", [Namespace]:="http://tempuri.org/", Order:=0)> Public Body As UpdatemseBF4TurnMacroResponseBody
    End Class
    
    <System.Runtime.Serialization.DataContractAttribute([Namespace]:="http://tempuri.org/")> Public Class UpdatemseBF4TurnMacroResponseBody
        <System.Runtime.Serialization.DataMemberAttribute(Order:=0)> Public UpdatemseBF4TurnMacroResult As Boolean
    End Class
    
    <System.ServiceModel.MessageContractAttribute(IsWrapped:=false)> Public Class LiveUpdatemseBF4TurnMacroResponse
        <System.ServiceModel.MessageBodyMemberAttribute(Name:="LiveUpdatemseBF4TurnMacroResponse", [Namespace]:="http://tempuri.org/", Order:=0)> Public Body As LiveUpdatemseBF4TurnMacroResponseBody
    End Class
    
    <System.Runtime.Serialization.DataContractAttribute([Namespace]:="http://tempuri.org/")> Public Class LiveUpdatemseBF4TurnMacroResponseBody
        <System.Runtime.Serialization.DataMemberAttribute(Order:=0)> Public LiveUpdatemseBF4TurnMacroResult As mseBF4TurnMacroDto
    End Class
    
    <System.ServiceModel.MessageContractAttribute(IsWrapped:=false)> Public Class getmseBF3MacroResponse
        <System.ServiceModel.MessageBodyMemberAttribute(Name:="getmseBF3MacroResponse", [Namespace]:="http://tempuri.org/", Order:=0)> Public Body As getmseBF3MacroResponseBody
    End Class
    
    <System.Runtime.Serialization.DataContractAttribute([Namespace]:="http://tempuri.org/")> Public Class getmseBF3MacroResponseBody
        <System.Runtime.Serialization.DataMemberAttribute(Order:=0)> Public getmseBF3MacroResult As ArrayOfMseBF3MacroDto
    End Class
    
    <System.ServiceModel.MessageContractAttribute(IsWrapped:=false)> Public Class getmseBF3ProfileResponse
        <System.ServiceModel.MessageBodyMemberAttribute(Name:="getmseBF3ProfileResponse", [Namespace]:="http://tempuri.org/", Order:=0)> Public Body As getmseBF3ProfileResponseBody
    End Class
    
    <System.Runtime.Serialization.DataContractAttribute([Namespace]:="http://tempuri.org/")> Public Class getmseBF3ProfileResponseBody
        <System.Runtime.Serialization.DataMemberAttribute(Order:=0)> Public getmseBF3ProfileResult As ArrayOfMseBF3ProfileDto
    End Class
    
    <System.ServiceModel.MessageContractAttribute(IsWrapped:=false)> Public Class getmseBF3ClassResponse
        <System.ServiceModel.MessageBodyMemberAttribute(Name:="getmseBF3ClassResponse", [Namespace]:="http://tempuri.org/", Order:=0)> Public Body As getmseBF3ClassResponseBody
    End Class
    
    <System.Runtime.Serialization.DataContractAttribute([Namespace]:="http://tempuri.org/")> Public Class getmseBF3ClassResponseBody
        <System.Runtime.Serialization.DataMemberAttribute(Order:=0)> Public getmseBF3ClassResult As ArrayOfMseBF3ClassDto
    End Class
    
    <System.ServiceModel.MessageContractAttribute(IsWrapped:=false)> Public Class getmseBF3WeaponResponse
        <System.ServiceModel.MessageBodyMemberAttribute(Name:="getmseBF3WeaponResponse", [Namespace]:="http://tempuri.org/", Order:=0)> Public Body As getmseBF3WeaponResponseBody
    End Class
    
    <System.Runtime.Serialization.DataContractAttribute([Namespace]:="http://tempuri.org/")> Public Class getmseBF3WeaponResponseBody
        <System.Runtime.Serialization.DataMemberAttribute(Order:=0)> Public getmseBF3WeaponResult As ArrayOfMseBF3WeaponDto
    End Class
    
    <System.ServiceModel.MessageContractAttribute(IsWrapped:=false)> Public Class getmseBF3UserOptionResponse
        <System.ServiceModel.MessageBodyMemberAttribute(Name:="getmseBF3UserOptionResponse", [Namespace]:="http://tempuri.org/", Order:=0)> Public Body As getmseBF3UserOptionResponseBody
    End Class
    
    <System.Runtime.Serialization.DataContractAttribute([Namespace]:="http://tempuri.org/")> Public Class getmseBF3UserOptionResponseBody
        <System.Runtime.Serialization.DataMemberAttribute(Order:=0)> Public getmseBF3UserOptionResult As mseBF3UserOptionDto
    End Class
    
    <System.ServiceModel.MessageContractAttribute(IsWrapped:=false)> Public Class getmseBF3ReviveMacroResponse
        <System.ServiceModel.MessageBodyMemberAttribute(Name:="getmseBF3ReviveMacroResponse", [Namespace]:="http://tempuri.org/", Order:=0)> Public Body As getmseBF3ReviveMacroResponseBody
    End Class
    
    <System.Runtime.Serialization.DataContractAttribute([Namespace]:="http://tempuri.org/")> Public Class getmseBF3ReviveMacroResponseBody
        <System.Runtime.Serialization.DataMemberAttribute(Order:=0)> Public getmseBF3ReviveMacroResult As mseBF3ReviveMacroDto
    End Class
    
    <System.ServiceModel.MessageContractAttribute(IsWrapped:=false)> Public Class getmseBF3AutoSpotMacroResponse
        <System.ServiceModel.MessageBodyMemberAttribute(Name:="getmseBF3AutoSpotMacroResponse", [Namespace]:="http://tempuri.org/", Order:=0)> Public Body As getmseBF3AutoSpotMacroResponseBody
    End Class
    
    <System.Runtime.Serialization.DataContractAttribute([Namespace]:="http://tempuri.org/")> Public Class getmseBF3AutoSpotMacroResponseBody
        <System.Runtime.Serialization.DataMemberAttribute(Order:=0)> Public getmseBF3AutoSpotMacroResult As mseBF3AutoSpotMacroDto
    End Class
    
    <System.ServiceModel.MessageContractAttribute(IsWrapped:=false)> Public Class getmseBF3TurnMacroResponse
        <System.ServiceModel.MessageBodyMemberAttribute(Name:="getmseBF3TurnMacroResponse", [Namespace]:="http://tempuri.org/", Order:=0)> Public Body As getmseBF3TurnMacroResponseBody
    End Class
    
    <System.Runtime.Serialization.DataContractAttribute([Namespace]:="http://tempuri.org/")> Public Class getmseBF3TurnMacroResponseBody
        <System.Runtime.Serialization.DataMemberAttribute(Order:=0)> Public getmseBF3TurnMacroResult As mseBF3TurnMacroDto
    End Class
    
    <System.ServiceModel.MessageContractAttribute(IsWrapped:=false)> Public Class getmseBF3KeyBindingResponse
        <System.ServiceModel.MessageBodyMemberAttribute(Name:="getmseBF3KeyBindingResponse", [Namespace]:="http://tempuri.org/", Order:=0)> Public Body As getmseBF3KeyBindingResponseBody
    End Class
    
    <System.Runtime.Serialization.DataContractAttribute([Namespace]:="http://tempuri.org/")> Public Class getmseBF3KeyBindingResponseBody
        <System.Runtime.Serialization.DataMemberAttribute(Order:=0)> Public getmseBF3KeyBindingResult As mseBF3KeyBindingDto
    End Class
    
    <System.ServiceModel.MessageContractAttribute(IsWrapped:=false)> Public Class getmseBF3WeaponxClassResponse
        <System.ServiceModel.MessageBodyMemberAttribute(Name:="getmseBF3WeaponxClassResponse", [Namespace]:="http://tempuri.org/", Order:=0)> Public Body As getmseBF3WeaponxClassResponseBody
    End Class
    
    <System.Runtime.Serialization.DataContractAttribute([Namespace]:="http://tempuri.org/")> Public Class getmseBF3WeaponxClassResponseBody
        <System.Runtime.Serialization.DataMemberAttribute(Order:=0)> Public getmseBF3WeaponxClassResult As ArrayOfMseBF3WeaponDto
    End Class
    
    <System.ServiceModel.MessageContractAttribute(IsWrapped:=false)> Public Class UpdatemseBF3KeyBindingResponse
        <System.ServiceModel.MessageBodyMemberAttribute(Name:="UpdatemseBF3KeyBindingResponse", [Namespace]:="http://tempuri.org/", Order:=0)> Public Body As UpdatemseBF3KeyBindingResponseBody
    End Class
    
    <System.Runtime.Serialization.DataContractAttribute([Namespace]:="http://tempuri.org/")> Public Class UpdatemseBF3KeyBindingResponseBody
        <System.Runtime.Serialization.DataMemberAttribute(Order:=0)> Public UpdatemseBF3KeyBindingResult As Boolean
    End Class
    
    <System.ServiceModel.MessageContractAttribute(IsWrapped:=false)> Public Class UpdatemseBF3MacroResponse
        <System.ServiceModel.MessageBodyMemberAttribute(Name:="UpdatemseBF3MacroResponse", [Namespace]:="http://tempuri.org/", Order:=0)> Public Body As UpdatemseBF3MacroResponseBody
    End Class
    
    <System.Runtime.Serialization.DataContractAttribute([Namespace]:="http://tempuri.org/")> Public Class UpdatemseBF3MacroResponseBody
        <System.Runtime.Serialization.DataMemberAttribute(Order:=0)> Public UpdatemseBF3MacroResult As Boolean
    End Class
    
    <System.ServiceModel.MessageContractAttribute(IsWrapped:=false)> Public Class LiveUpdatemseBF3MacroResponse
        <System.ServiceModel.MessageBodyMemberAttribute(Name:="LiveUpdatemseBF3MacroResponse", [Namespace]:="http://tempuri.org/", Order:=0)> Public Body As LiveUpdatemseBF3MacroResponseBody
    End Class
    
    <System.Runtime.Serialization.DataContractAttribute([Namespace]:="http://tempuri.org/")> Public Class LiveUpdatemseBF3MacroResponseBody
        <System.Runtime.Serialization.DataMemberAttribute(Order:=0)> Public LiveUpdatemseBF3MacroResult As mseBF3MacroDto
    End Class
    
    <System.ServiceModel.MessageContractAttribute(IsWrapped:=false)> Public Class mse_OpenSessionResponse
        <System.ServiceModel.MessageBodyMemberAttribute(Name:="mse_OpenSessionResponse", [Namespace]:="http://tempuri.org/", Order:=0)> Public Body As mse_OpenSessionResponseBody
    End Class
    
    <System.Runtime.Serialization.DataContractAttribute([Namespace]:="http://tempuri.org/")> Public Class mse_OpenSessionResponseBody
        <System.Runtime.Serialization.DataMemberAttribute(Order:=0)> Public mse_OpenSessionResult As mseUserDto
    End Class
    
    <System.ServiceModel.MessageContractAttribute(IsWrapped:=false)> Public Class LoginResponse
        <System.ServiceModel.MessageBodyMemberAttribute(Name:="LoginResponse", [Namespace]:="http://tempuri.org/", Order:=0)> Public Body As LoginResponseBody
    End Class
    
    <System.Runtime.Serialization.DataContractAttribute([Namespace]:="http://tempuri.org/")> Public Class LoginResponseBody
        <System.Runtime.Serialization.DataMemberAttribute(Order:=0)> Public LoginResult As mseUserDto
    End Class
    
    <System.ServiceModel.MessageContractAttribute(IsWrapped:=false)> Public Class LogoutResponse
        <System.ServiceModel.MessageBodyMemberAttribute(Name:="LogoutResponse", [Namespace]:="http://tempuri.org/", Order:=0)> Public Body As LogoutResponseBody
    End Class
    
    <System.Runtime.Serialization.DataContractAttribute([Namespace]:="http://tempuri.org/")> Public Class LogoutResponseBody
    End Class
    
    <System.ServiceModel.MessageContractAttribute(IsWrapped:=false)> Public Class ResetHardwareLockedResponse
        <System.ServiceModel.MessageBodyMemberAttribute(Name:="ResetHardwareLockedResponse", [Namespace]:="http://tempuri.org/", Order:=0)> Public Body As ResetHardwareLockedResponseBody
    End Class
    
    <System.Runtime.Serialization.DataContractAttribute([Namespace]:="http://tempuri.org/")> Public Class ResetHardwareLockedResponseBody
        <System.Runtime.Serialization.DataMemberAttribute(Order:=0)> Public ResetHardwareLockedResult As mseUserDto
    End Class
    
    <System.ServiceModel.MessageContractAttribute(IsWrapped:=false)> Public Class getMseGamesResponse
        <System.ServiceModel.MessageBodyMemberAttribute(Name:="getMseGamesResponse", [Namespace]:="http://tempuri.org/", Order:=0)> Public Body As getMseGamesResponseBody
    End Class
    
    <System.Runtime.Serialization.DataContractAttribute([Namespace]:="http://tempuri.org/")> Public Class getMseGamesResponseBody
        <System.Runtime.Serialization.DataMemberAttribute(Order:=0)> Public getMseGamesResult As ArrayOfMseGameDto
    End Class
    
    <System.ServiceModel.MessageContractAttribute(IsWrapped:=false)> Public Class getMseSupportedKeyboardsResponse
        <System.ServiceModel.MessageBodyMemberAttribute(Name:="getMseSupportedKeyboardsResponse", [Namespace]:="http://tempuri.org/", Order:=0)> Public Body As getMseSupportedKeyboardsResponseBody
    End Class
    
    <System.Runtime.Serialization.DataContractAttribute([Namespace]:="http://tempuri.org/")> Public Class getMseSupportedKeyboardsResponseBody
        <System.Runtime.Serialization.DataMemberAttribute(Order:=0)> Public getMseSupportedKeyboardsResult As ArrayOfMseSupportedKeyboardDto
    End Class
    
    <System.ServiceModel.MessageContractAttribute(IsWrapped:=false)> Public Class getMseSupportedMiceResponse
        <System.ServiceModel.MessageBodyMemberAttribute(Name:="getMseSupportedMiceResponse", [Namespace]:="http://tempuri.org/", Order:=0)> Public Body As getMseSupportedMiceResponseBody
    End Class
    
    <System.Runtime.Serialization.DataContractAttribute([Namespace]:="http://tempuri.org/")> Public Class getMseSupportedMiceResponseBody
        <System.Runtime.Serialization.DataMemberAttribute(Order:=0)> Public getMseSupportedMiceResult As ArrayOfMseSupportedMouseDto
    End Class
    
    <System.ServiceModel.MessageContractAttribute(IsWrapped:=false)> Public Class getMseSupportedPadsResponse
        <System.ServiceModel.MessageBodyMemberAttribute(Name:="getMseSupportedPadsResponse", [Namespace]:="http://tempuri.org/", Order:=0)> Public Body As getMseSupportedPadsResponseBody
    End Class
    
    <System.Runtime.Serialization.DataContractAttribute([Namespace]:="http://tempuri.org/")> Public Class getMseSupportedPadsResponseBody
        <System.Runtime.Serialization.DataMemberAttribute(Order:=0)> Public getMseSupportedPadsResult As ArrayOfMseSupportedPadDto
    End Class
    
    <System.ServiceModel.MessageContractAttribute(IsWrapped:=false)> Public Class getMseSupportedControllersResponse
        <System.ServiceModel.MessageBodyMemberAttribute(Name:="getMseSupportedControllersResponse", [Namespace]:="http://tempuri.org/", Order:=0)> Public Body As getMseSupportedControllersResponseBody
    End Class
    
    <System.Runtime.Serialization.DataContractAttribute([Namespace]:="http://tempuri.org/")> Public Class getMseSupportedControllersResponseBody
        <System.Runtime.Serialization.DataMemberAttribute(Order:=0)> Public getMseSupportedControllersResult As ArrayOfMseSupportedControllerDto
    End Class
    
    <System.ServiceModel.MessageContractAttribute(IsWrapped:=false)> Public Class getMseKeyboardLayoutResponse
        <System.ServiceModel.MessageBodyMemberAttribute(Name:="getMseKeyboardLayoutResponse", [Namespace]:="http://tempuri.org/", Order:=0)> Public Body As getMseKeyboardLayoutResponseBody
    End Class
    
    <System.Runtime.Serialization.DataContractAttribute([Namespace]:="http://tempuri.org/")> Public Class getMseKeyboardLayoutResponseBody
        <System.Runtime.Serialization.DataMemberAttribute(Order:=0)> Public getMseKeyboardLayoutResult As ArrayOfMseKeyboardLayoutDto
    End Class
    
    <System.ServiceModel.MessageContractAttribute(IsWrapped:=false)> Public Class getmseBF1MacroResponse
        <System.ServiceModel.MessageBodyMemberAttribute(Name:="getmseBF1MacroResponse", [Namespace]:="http://tempuri.org/", Order:=0)> Public Body As getmseBF1MacroResponseBody
    End Class
    
    <System.Runtime.Serialization.DataContractAttribute([Namespace]:="http://tempuri.org/")> Public Class getmseBF1MacroResponseBody
        <System.Runtime.Serialization.DataMemberAttribute(Order:=0)> Public getmseBF1MacroResult As ArrayOfMseBF1MacroDto
    End Class
    
    <System.ServiceModel.MessageContractAttribute(IsWrapped:=false)> Public Class getmseBF1ProfileResponse
        <System.ServiceModel.MessageBodyMemberAttribute(Name:="getmseBF1ProfileResponse", [Namespace]:="http://tempuri.org/", Order:=0)> Public Body As getmseBF1ProfileResponseBody
    End Class
    
    <System.Runtime.Serialization.DataContractAttribute([Namespace]:="http://tempuri.org/")> Public Class getmseBF1ProfileResponseBody
        <System.Runtime.Serialization.DataMemberAttribute(Order:=0)> Public getmseBF1ProfileResult As ArrayOfMseBF1ProfileDto
    End Class
    
    <System.ServiceModel.MessageContractAttribute(IsWrapped:=false)> Public Class getmseBF1ClassResponse
        <System.ServiceModel.MessageBodyMemberAttribute(Name:="getmseBF1ClassResponse", [Namespace]:="http://tempuri.org/", Order:=0)> Public Body As getmseBF1ClassResponseBody
    End Class
    
    <System.Runtime.Serialization.DataContractAttribute([Namespace]:="http://tempuri.org/")> Public Class getmseBF1ClassResponseBody
        <System.Runtime.Serialization.DataMemberAttribute(Order:=0)> Public getmseBF1ClassResult As ArrayOfMseBF1ClassDto
    End Class
    
    <System.ServiceModel.MessageContractAttribute(IsWrapped:=false)> Public Class getmseBF1WeaponResponse
        <System.ServiceModel.MessageBodyMemberAttribute(Name:="getmseBF1WeaponResponse", [Namespace]:="http://tempuri.org/", Order:=0)> Public Body As getmseBF1WeaponResponseBody
    End Class
    
    <System.Runtime.Serialization.DataContractAttribute([Namespace]:="http://tempuri.org/")> Public Class getmseBF1WeaponResponseBody
        <System.Runtime.Serialization.DataMemberAttribute(Order:=0)> Public getmseBF1WeaponResult As ArrayOfMseBF1WeaponDto
    End Class
    
    <System.ServiceModel.MessageContractAttribute(IsWrapped:=false)> Public Class getmseBF1UserOptionResponse
        <System.ServiceModel.MessageBodyMemberAttribute(Name:="getmseBF1UserOptionResponse", [Namespace]:="http://tempuri.org/", Order:=0)> Public Body As getmseBF1UserOptionResponseBody
    End Class
    
    <System.Runtime.Serialization.DataContractAttribute([Namespace]:="http://tempuri.org/")> Public Class getmseBF1UserOptionResponseBody
        <System.Runtime.Serialization.DataMemberAttribute(Order:=0)> Public getmseBF1UserOptionResult As mseBF1UserOptionDto
    End Class
    
    <System.ServiceModel.MessageContractAttribute(IsWrapped:=false)> Public Class getmseBF1ReviveMacroResponse
        <System.ServiceModel.MessageBodyMemberAttribute(Name:="getmseBF1ReviveMacroResponse", [Namespace]:="http://tempuri.org/", Order:=0)> Public Body As getmseBF1ReviveMacroResponseBody
    End Class
    
    <System.Runtime.Serialization.DataContractAttribute([Namespace]:="http://tempuri.org/")> Public Class getmseBF1ReviveMacroResponseBody
        <System.Runtime.Serialization.DataMemberAttribute(Order:=0)> Public getmseBF1ReviveMacroResult As mseBF1ReviveMacroDto
    End Class
    
    <System.ServiceModel.MessageContractAttribute(IsWrapped:=false)> Public Class getmseBF1AutoSpotMacroResponse
        <System.ServiceModel.MessageBodyMemberAttribute(Name:="getmseBF1AutoSpotMacroResponse", [Namespace]:="http://tempuri.org/", Order:=0)> Public Body As getmseBF1AutoSpotMacroResponseBody
    End Class
    
    <System.Runtime.Serialization.DataContractAttribute([Namespace]:="http://tempuri.org/")> Public Class getmseBF1AutoSpotMacroResponseBody
        <System.Runtime.Serialization.DataMemberAttribute(Order:=0)> Public getmseBF1AutoSpotMacroResult As mseBF1AutoSpotMacroDto
    End Class
    
    <System.ServiceModel.MessageContractAttribute(IsWrapped:=false)> Public Class getmseBF1TurnMacroResponse
        <System.ServiceModel.MessageBodyMemberAttribute(Name:="getmseBF1TurnMacroResponse", [Namespace]:="http://tempuri.org/", Order:=0)> Public Body As getmseBF1TurnMacroResponseBody
    End Class
    
    <System.Runtime.Serialization.DataContractAttribute([Namespace]:="http://tempuri.org/")> Public Class getmseBF1TurnMacroResponseBody
        <System.Runtime.Serialization.DataMemberAttribute(Order:=0)> Public getmseBF1TurnMacroResult As mseBF1TurnMacroDto
    End Class
    
    <System.ServiceModel.MessageContractAttribute(IsWrapped:=false)> Public Class getmseBF1KeyBindingResponse
        <System.ServiceModel.MessageBodyMemberAttribute(Name:="getmseBF1KeyBindingResponse", [Namespace]:="http://tempuri.org/", Order:=0)> Public Body As getmseBF1KeyBindingResponseBody
    End Class
    
    <System.Runtime.Serialization.DataContractAttribute([Namespace]:="http://tempuri.org/")> Public Class getmseBF1KeyBindingResponseBody
        <System.Runtime.Serialization.DataMemberAttribute(Order:=0)> Public getmseBF1KeyBindingResult As mseBF1KeyBindingDto
    End Class
    
    <System.ServiceModel.MessageContractAttribute(IsWrapped:=false)> Public Class getmseBF1WeaponxClassResponse
        <System.ServiceModel.MessageBodyMemberAttribute(Name:="getmseBF1WeaponxClassResponse", [Namespace]:="http://tempuri.org/", Order:=0)> Public Body As getmseBF1WeaponxClassResponseBody
    End Class
    
    <System.Runtime.Serialization.DataContractAttribute([Namespace]:="http://tempuri.org/")> Public Class getmseBF1WeaponxClassResponseBody
        <System.Runtime.Serialization.DataMemberAttribute(Order:=0)> Public getmseBF1WeaponxClassResult As ArrayOfMseBF1WeaponDto
    End Class
    
    <System.ServiceModel.MessageContractAttribute(IsWrapped:=false)> Public Class UpdatemseBF1KeyBindingResponse
        <System.ServiceModel.MessageBodyMemberAttribute(Name:="UpdatemseBF1KeyBindingResponse", [Namespace]:="http://tempuri.org/", Order:=0)> Public Body As UpdatemseBF1KeyBindingResponseBody
    End Class
    
    <System.Runtime.Serialization.DataContractAttribute([Namespace]:="http://tempuri.org/")> Public Class UpdatemseBF1KeyBindingResponseBody
        <System.Runtime.Serialization.DataMemberAttribute(Order:=0)> Public UpdatemseBF1KeyBindingResult As Boolean
    End Class
    
    <System.ServiceModel.MessageContractAttribute(IsWrapped:=false)> Public Class UpdatemseBF1MacroResponse
        <System.ServiceModel.MessageBodyMemberAttribute(Name:="UpdatemseBF1MacroResponse", [Namespace]:="http://tempuri.org/", Order:=0)> Public Body As UpdatemseBF1MacroResponseBody
    End Class
    
    <System.Runtime.Serialization.DataContractAttribute([Namespace]:="http://tempuri.org/")> Public Class UpdatemseBF1MacroResponseBody
        <System.Runtime.Serialization.DataMemberAttribute(Order:=0)> Public UpdatemseBF1MacroResult As Boolean
    End Class
    
    <System.ServiceModel.MessageContractAttribute(IsWrapped:=false)> Public Class LiveUpdatemseBF1MacroResponse
        <System.ServiceModel.MessageBodyMemberAttribute(Name:="LiveUpdatemseBF1MacroResponse", [Namespace]:="http://tempuri.org/", Order:=0)> Public Body As LiveUpdatemseBF1MacroResponseBody
    End Class
    
    <System.Runtime.Serialization.DataContractAttribute([Namespace]:="http://tempuri.org/")> Public Class LiveUpdatemseBF1MacroResponseBody
        <System.Runtime.Serialization.DataMemberAttribute(Order:=0)> Public LiveUpdatemseBF1MacroResult As mseBF1MacroDto
    End Class
    
    <System.ServiceModel.MessageContractAttribute(IsWrapped:=false)> Public Class UpdatemseBF1ProfileResponse
        <System.ServiceModel.MessageBodyMemberAttribute(Name:="UpdatemseBF1ProfileResponse", [Namespace]:="http://tempuri.org/", Order:=0)> Public Body As UpdatemseBF1ProfileResponseBody
    End Class
    
    <System.Runtime.Serialization.DataContractAttribute([Namespace]:="http://tempuri.org/")> Public Class UpdatemseBF1ProfileResponseBody
        <System.Runtime.Serialization.DataMemberAttribute(Order:=0)> Public UpdatemseBF1ProfileResult As Boolean
    End Class
    
    <System.ServiceModel.MessageContractAttribute(IsWrapped:=false)> Public Class UpdatemseBF1UserOptionResponse
        <System.ServiceModel.MessageBodyMemberAttribute(Name:="UpdatemseBF1UserOptionResponse", [Namespace]:="http://tempuri.org/", Order:=0)> Public Body As UpdatemseBF1UserOptionResponseBody
    End Class
    
    <System.Runtime.Serialization.DataContractAttribute([Namespace]:="http://tempuri.org/")> Public Class UpdatemseBF1UserOptionResponseBody
        <System.Runtime.Serialization.DataMemberAttribute(Order:=0)> Public UpdatemseBF1UserOptionResult As Boolean
    End Class
    
    <System.ServiceModel.MessageContractAttribute(IsWrapped:=false)> Public Class LiveUpdatemseBF1UserOptionResponse
        <System.ServiceModel.MessageBodyMemberAttribute(Name:="LiveUpdatemseBF1UserOptionResponse", [Namespace]:="http://tempuri.org/", Order:=0)> Public Body As LiveUpdatemseBF1UserOptionResponseBody
    End Class
    
    <System.Runtime.Serialization.DataContractAttribute([Namespace]:="http://tempuri.org/")> Public Class LiveUpdatemseBF1UserOptionResponseBody
        <System.Runtime.Serialization.DataMemberAttribute(Order:=0)> Public LiveUpdatemseBF1UserOptionResult As mseBF1UserOptionDto
    End Class
    
    <System.ServiceModel.MessageContractAttribute(IsWrapped:=false)> Public Class UpdatemseBF1ReviveMacroResponse
        <System.ServiceModel.MessageBodyMemberAttribute(Name:="UpdatemseBF1ReviveMacroResponse", [Namespace]:="http://tempuri.org/", Order:=0)> Public Body As UpdatemseBF1ReviveMacroResponseBody
    End Class
    
    <System.Runtime.Serialization.DataContractAttribute([Namespace]:="http://tempuri.org/")> Public Class UpdatemseBF1ReviveMacroResponseBody
        <System.Runtime.Serialization.DataMemberAttribute(Order:=0)> Public UpdatemseBF1ReviveMacroResult As Boolean
    End Class
    
    <System.ServiceModel.MessageContractAttribute(IsWrapped:=false)> Public Class LiveUpdatemseBF1ReviveMacroResponse
        <System.ServiceModel.MessageBodyMemberAttribute(Name:="LiveUpdatemseBF1ReviveMacroResponse", [Namespace]:="http://tempuri.org/", Order:=0)> Public Body As LiveUpdatemseBF1ReviveMacroResponseBody
    End Class
    
    <System.Runtime.Serialization.DataContractAttribute([Namespace]:="http://tempuri.org/")> Public Class LiveUpdatemseBF1ReviveMacroResponseBody
        <System.Runtime.Serialization.DataMemberAttribute(Order:=0)> Public LiveUpdatemseBF1ReviveMacroResult As mseBF1ReviveMacroDto
    End Class
    
    <System.ServiceModel.MessageContractAttribute(IsWrapped:=false)> Public Class UpdatemseBF1AutoSpotMacroResponse
        <System.ServiceModel.MessageBodyMemberAttribute(Name:="UpdatemseBF1AutoSpotMacroResponse", [Namespace]:="http://tempuri.org/", Order:=0)> Public Body As UpdatemseBF1AutoSpotMacroResponseBody
    End Class
    
    <System.Runtime.Serialization.DataContractAttribute([Namespace]:="http://tempuri.org/")> Public Class UpdatemseBF1AutoSpotMacroResponseBody
        <System.Runtime.Serialization.DataMemberAttribute(Order:=0)> Public UpdatemseBF1AutoSpotMacroResult As Boolean
    End Class
    
    <System.ServiceModel.MessageContractAttribute(IsWrapped:=false)> Public Class LiveUpdatemseBF1AutoSpotMacroResponse
        <System.ServiceModel.MessageBodyMemberAttribute(Name:="LiveUpdatemseBF1AutoSpotMacroResponse", [Namespace]:="http://tempuri.org/", Order:=0)> Public Body As LiveUpdatemseBF1AutoSpotMacroResponseBody
    End Class
    
    <System.Runtime.Serialization.DataContractAttribute([Namespace]:="http://tempuri.org/")> Public Class LiveUpdatemseBF1AutoSpotMacroResponseBody
        <System.Runtime.Serialization.DataMemberAttribute(Order:=0)> Public LiveUpdatemseBF1AutoSpotMacroResult As mseBF1AutoSpotMacroDto
    End Class
    
    <System.ServiceModel.MessageContractAttribute(IsWrapped:=false)> Public Class UpdatemseBF1TurnMacroResponse
        <System.ServiceModel.MessageBodyMemberAttribute(Name:="UpdatemseBF1TurnMacroResponse", [Namespace]:="http://tempuri.org/", Order:=0)> Public Body As UpdatemseBF1TurnMacroResponseBody
    End Class
    
    <System.Runtime.Serialization.DataContractAttribute([Namespace]:="http://tempuri.org/")> Public Class UpdatemseBF1TurnMacroResponseBody
        <System.Runtime.Serialization.DataMemberAttribute(Order:=0)> Public UpdatemseBF1TurnMacroResult As Boolean
    End Class
    
    <System.ServiceModel.MessageContractAttribute(IsWrapped:=false)> Public Class LiveUpdatemseBF1TurnMacroResponse
        <System.ServiceModel.MessageBodyMemberAttribute(Name:="LiveUpdatemseBF1TurnMacroResponse", [Namespace]:="http://tempuri.org/", Order:=0)> Public Body As LiveUpdatemseBF1TurnMacroResponseBody
    End Class
    
    <System.Runtime.Serialization.DataContractAttribute([Namespace]:="http://tempuri.org/")> Public Class LiveUpdatemseBF1TurnMacroResponseBody
        <System.Runtime.Serialization.DataMemberAttribute(Order:=0)> Public LiveUpdatemseBF1TurnMacroResult As mseBF1TurnMacroDto
    End Class
    
    <System.ServiceModel.MessageContractAttribute(IsWrapped:=false)> Public Class getmsePUBGMacroResponse
        <System.ServiceModel.MessageBodyMemberAttribute(Name:="getmsePUBGMacroResponse", [Namespace]:="http://tempuri.org/", Order:=0)> Public Body As getmsePUBGMacroResponseBody
    End Class
    
    <System.Runtime.Serialization.DataContractAttribute([Namespace]:="http://tempuri.org/")> Public Class getmsePUBGMacroResponseBody
        <System.Runtime.Serialization.DataMemberAttribute(Order:=0)> Public getmsePUBGMacroResult As ArrayOfMsePUBGMacroDto
    End Class
    
    <System.ServiceModel.MessageContractAttribute(IsWrapped:=false)> Public Class getmsePUBGProfileResponse
        <System.ServiceModel.MessageBodyMemberAttribute(Name:="getmsePUBGProfileResponse", [Namespace]:="http://tempuri.org/", Order:=0)> Public Body As getmsePUBGProfileResponseBody
    End Class
    
    <System.Runtime.Serialization.DataContractAttribute([Namespace]:="http://tempuri.org/")> Public Class getmsePUBGProfileResponseBody
        <System.Runtime.Serialization.DataMemberAttribute(Order:=0)> Public getmsePUBGProfileResult As ArrayOfMsePUBGProfileDto
    End Class
    
    <System.ServiceModel.MessageContractAttribute(IsWrapped:=false)> Public Class getmsePUBGClassResponse
        <System.ServiceModel.MessageBodyMemberAttribute(Name:="getmsePUBGClassResponse", [Namespace]:="http://tempuri.org/", Order:=0)> Public Body As getmsePUBGClassResponseBody
    End Class
    
    <System.Runtime.Serialization.DataContractAttribute([Namespace]:="http://tempuri.org/")> Public Class getmsePUBGClassResponseBody
        <System.Runtime.Serialization.DataMemberAttribute(Order:=0)> Public getmsePUBGClassResult As ArrayOfMsePUBGClassDto
    End Class
    
    <System.ServiceModel.MessageContractAttribute(IsWrapped:=false)> Public Class UpdatemseCSGOUserOptionResponse
        <System.ServiceModel.MessageBodyMemberAttribute(Name:="UpdatemseCSGOUserOptionResponse", [Namespace]:="http://tempuri.org/", Order:=0)> Public Body As UpdatemseCSGOUserOptionResponseBody
    End Class
    
    <System.Runtime.Serialization.DataContractAttribute([Namespace]:="http://tempuri.org/")> Public Class UpdatemseCSGOUserOptionResponseBody
        <System.Runtime.Serialization.DataMemberAttribute(Order:=0)> Public UpdatemseCSGOUserOptionResult As Boolean
    End Class
    
    <System.ServiceModel.MessageContractAttribute(IsWrapped:=false)> Public Class UpdatemseCSGOBunnyHopResponse
        <System.ServiceModel.MessageBodyMemberAttribute(Name:="UpdatemseCSGOBunnyHopResponse", [Namespace]:="http://tempuri.org/", Order:=0)> Public Body As UpdatemseCSGOBunnyHopResponseBody
    End Class
    
    <System.Runtime.Serialization.DataContractAttribute([Namespace]:="http://tempuri.org/")> Public Class UpdatemseCSGOBunnyHopResponseBody
        <System.Runtime.Serialization.DataMemberAttribute(Order:=0)> Public UpdatemseCSGOBunnyHopResult As Boolean
    End Class
    
    <System.ServiceModel.MessageContractAttribute(IsWrapped:=false)> Public Class UpdatemseCSGOTurnMacroResponse
        <System.ServiceModel.MessageBodyMemberAttribute(Name:="UpdatemseCSGOTurnMacroResponse", [Namespace]:="http://tempuri.org/", Order:=0)> Public Body As UpdatemseCSGOTurnMacroResponseBody
    End Class
    
    <System.Runtime.Serialization.DataContractAttribute([Namespace]:="http://tempuri.org/")> Public Class UpdatemseCSGOTurnMacroResponseBody
        <System.Runtime.Serialization.DataMemberAttribute(Order:=0)> Public UpdatemseCSGOTurnMacroResult As Boolean
    End Class
    
    <System.ServiceModel.MessageContractAttribute(IsWrapped:=false)> Public Class UpdatemseCSGOKeyBindingResponse
        <System.ServiceModel.MessageBodyMemberAttribute(Name:="UpdatemseCSGOKeyBindingResponse", [Namespace]:="http://tempuri.org/", Order:=0)> Public Body As UpdatemseCSGOKeyBindingResponseBody
    End Class
    
    <System.Runtime.Serialization.DataContractAttribute([Namespace]:="http://tempuri.org/")> Public Class UpdatemseCSGOKeyBindingResponseBody
        <System.Runtime.Serialization.DataMemberAttribute(Order:=0)> Public UpdatemseCSGOKeyBindingResult As Boolean
    End Class
    
    <System.ServiceModel.MessageContractAttribute(IsWrapped:=false)> Public Class UpdatemseCSGOMacroResponse
        <System.ServiceModel.MessageBodyMemberAttribute(Name:="UpdatemseCSGOMacroResponse", [Namespace]:="http://tempuri.org/", Order:=0)> Public Body As UpdatemseCSGOMacroResponseBody
    End Class
    
    <System.Runtime.Serialization.DataContractAttribute([Namespace]:="http://tempuri.org/")> Public Class UpdatemseCSGOMacroResponseBody
        <System.Runtime.Serialization.DataMemberAttribute(Order:=0)> Public UpdatemseCSGOMacroResult As Boolean
    End Class
    
    <System.ServiceModel.MessageContractAttribute(IsWrapped:=false)> Public Class UpdatemseCSGOProfileResponse
        <System.ServiceModel.MessageBodyMemberAttribute(Name:="UpdatemseCSGOProfileResponse", [Namespace]:="http://tempuri.org/", Order:=0)> Public Body As UpdatemseCSGOProfileResponseBody
    End Class
    
    <System.Runtime.Serialization.DataContractAttribute([Namespace]:="http://tempuri.org/")> Public Class UpdatemseCSGOProfileResponseBody
        <System.Runtime.Serialization.DataMemberAttribute(Order:=0)> Public UpdatemseCSGOProfileResult As Boolean
    End Class
    
    <System.ServiceModel.MessageContractAttribute(IsWrapped:=false)> Public Class LiveUpdatemseCSGOUserOptionResponse
        <System.ServiceModel.MessageBodyMemberAttribute(Name:="LiveUpdatemseCSGOUserOptionResponse", [Namespace]:="http://tempuri.org/", Order:=0)> Public Body As LiveUpdatemseCSGOUserOptionResponseBody
    End Class
    
    <System.Runtime.Serialization.DataContractAttribute([Namespace]:="http://tempuri.org/")> Public Class LiveUpdatemseCSGOUserOptionResponseBody
        <System.Runtime.Serialization.DataMemberAttribute(Order:=0)> Public LiveUpdatemseCSGOUserOptionResult As mseCSGOUserOptionDto
    End Class
    
    <System.ServiceModel.MessageContractAttribute(IsWrapped:=false)> Public Class LiveUpdatemseCSGOBunnyHopResponse
        <System.ServiceModel.MessageBodyMemberAttribute(Name:="LiveUpdatemseCSGOBunnyHopResponse", [Namespace]:="http://tempuri.org/", Order:=0)> Public Body As LiveUpdatemseCSGOBunnyHopResponseBody
    End Class
    
    <System.Runtime.Serialization.DataContractAttribute([Namespace]:="http://tempuri.org/")> Public Class LiveUpdatemseCSGOBunnyHopResponseBody
        <System.Runtime.Serialization.DataMemberAttribute(Order:=0)> Public LiveUpdatemseCSGOBunnyHopResult As mseCSGOBunnyHopDto
    End Class
    
    <System.ServiceModel.MessageContractAttribute(IsWrapped:=false)> Public Class LiveUpdatemseCSGOTurnMacroResponse
        <System.ServiceModel.MessageBodyMemberAttribute(Name:="LiveUpdatemseCSGOTurnMacroResponse", [Namespace]:="http://tempuri.org/", Order:=0)> Public Body As LiveUpdatemseCSGOTurnMacroResponseBody
    End Class
    
    <System.Runtime.Serialization.DataContractAttribute([Namespace]:="http://tempuri.org/")> Public Class LiveUpdatemseCSGOTurnMacroResponseBody
        <System.Runtime.Serialization.DataMemberAttribute(Order:=0)> Public LiveUpdatemseCSGOTurnMacroResult As mseCSGOTurnMacroDto
    End Class
    
    <System.ServiceModel.MessageContractAttribute(IsWrapped:=false)> Public Class getmseBF4MacroResponse
        <System.ServiceModel.MessageBodyMemberAttribute(Name:="getmseBF4MacroResponse", [Namespace]:="http://tempuri.org/", Order:=0)> Public Body As getmseBF4MacroResponseBody
    End Class
    
    <System.Runtime.Serialization.DataContractAttribute([Namespace]:="http://tempuri.org/")> Public Class getmseBF4MacroResponseBody
        <System.Runtime.Serialization.DataMemberAttribute(Order:=0)> Public getmseBF4MacroResult As ArrayOfMseBF4MacroDto
    End Class
    
    <System.ServiceModel.MessageContractAttribute(IsWrapped:=false)> Public Class getmseBF4ProfileResponse
        <System.ServiceModel.MessageBodyMemberAttribute(Name:="getmseBF4ProfileResponse", [Namespace]:="http://tempuri.org/", Order:=0)> Public Body As getmseBF4ProfileResponseBody
    End Class
    
    <System.Runtime.Serialization.DataContractAttribute([Namespace]:="http://tempuri.org/")> Public Class getmseBF4ProfileResponseBody
        <System.Runtime.Serialization.DataMemberAttribute(Order:=0)> Public getmseBF4ProfileResult As ArrayOfMseBF4ProfileDto
    End Class
    
    <System.ServiceModel.MessageContractAttribute(IsWrapped:=false)> Public Class getmseBF4ClassResponse
        <System.ServiceModel.MessageBodyMemberAttribute(Name:="getmseBF4ClassResponse", [Namespace]:="http://tempuri.org/", Order:=0)> Public Body As getmseBF4ClassResponseBody
    End Class
    
    <System.Runtime.Serialization.DataContractAttribute([Namespace]:="http://tempuri.org/")> Public Class getmseBF4ClassResponseBody
        <System.Runtime.Serialization.DataMemberAttribute(Order:=0)> Public getmseBF4ClassResult As ArrayOfMseBF4ClassDto
    End Class
    
    <System.ServiceModel.MessageContractAttribute(IsWrapped:=false)> Public Class getmsePUBGUserOptionResponse
        <System.ServiceModel.MessageBodyMemberAttribute(Name:="getmsePUBGUserOptionResponse", [Namespace]:="http://tempuri.org/", Order:=0)> Public Body As getmsePUBGUserOptionResponseBody
    End Class
    
    <System.Runtime.Serialization.DataContractAttribute([Namespace]:="http://tempuri.org/")> Public Class getmsePUBGUserOptionResponseBody
        <System.Runtime.Serialization.DataMemberAttribute(Order:=0)> Public getmsePUBGUserOptionResult As msePUBGUserOptionDto
    End Class
    
    <System.ServiceModel.MessageContractAttribute(IsWrapped:=false)> Public Class getmsePUBGBunnyHopMacroResponse
        <System.ServiceModel.MessageBodyMemberAttribute(Name:="getmsePUBGBunnyHopMacroResponse", [Namespace]:="http://tempuri.org/", Order:=0)> Public Body As getmsePUBGBunnyHopMacroResponseBody
    End Class
    
    <System.Runtime.Serialization.DataContractAttribute([Namespace]:="http://tempuri.org/")> Public Class getmsePUBGBunnyHopMacroResponseBody
        <System.Runtime.Serialization.DataMemberAttribute(Order:=0)> Public getmsePUBGBunnyHopMacroResult As msePUBGBunnyHopDto
    End Class
    
    <System.ServiceModel.MessageContractAttribute(IsWrapped:=false)> Public Class getmsePUBGTurnMacroResponse
        <System.ServiceModel.MessageBodyMemberAttribute(Name:="getmsePUBGTurnMacroResponse", [Namespace]:="http://tempuri.org/", Order:=0)> Public Body As getmsePUBGTurnMacroResponseBody
    End Class
    
    <System.Runtime.Serialization.DataContractAttribute([Namespace]:="http://tempuri.org/")> Public Class getmsePUBGTurnMacroResponseBody
        <System.Runtime.Serialization.DataMemberAttribute(Order:=0)> Public getmsePUBGTurnMacroResult As msePUBGTurnMacroDto
    End Class
    
    <System.ServiceModel.MessageContractAttribute(IsWrapped:=false)> Public Class getmsePUBGKeyBindingResponse
        <System.ServiceModel.MessageBodyMemberAttribute(Name:="getmsePUBGKeyBindingResponse", [Namespace]:="http://tempuri.org/", Order:=0)> Public Body As getmsePUBGKeyBindingResponseBody
    End Class
    
    <System.Runtime.Serialization.DataContractAttribute([Namespace]:="http://tempuri.org/")> Public Class getmsePUBGKeyBindingResponseBody
        <System.Runtime.Serialization.DataMemberAttribute(Order:=0)> Public getmsePUBGKeyBindingResult As msePUBGKeyBindingDto
    End Class
    
    <System.ServiceModel.MessageContractAttribute(IsWrapped:=false)> Public Class getmsePUBGWeaponResponse
        <System.ServiceModel.MessageBodyMemberAttribute(Name:="getmsePUBGWeaponResponse", [Namespace]:="http://tempuri.org/", Order:=0)> Public Body As getmsePUBGWeaponResponseBody
    End Class
    
    <System.Runtime.Serialization.DataContractAttribute([Namespace]:="http://tempuri.org/")> Public Class getmsePUBGWeaponResponseBody
        <System.Runtime.Serialization.DataMemberAttribute(Order:=0)> Public getmsePUBGWeaponResult As ArrayOfMsePUBGWeaponDto
    End Class
    
    <System.ServiceModel.MessageContractAttribute(IsWrapped:=false)> Public Class UpdatemsePUBGUserOptionResponse
        <System.ServiceModel.MessageBodyMemberAttribute(Name:="UpdatemsePUBGUserOptionResponse", [Namespace]:="http://tempuri.org/", Order:=0)> Public Body As UpdatemsePUBGUserOptionResponseBody
    End Class
    
    <System.Runtime.Serialization.DataContractAttribute([Namespace]:="http://tempuri.org/")> Public Class UpdatemsePUBGUserOptionResponseBody
        <System.Runtime.Serialization.DataMemberAttribute(Order:=0)> Public UpdatemsePUBGUserOptionResult As Boolean
    End Class
    
    <System.ServiceModel.MessageContractAttribute(IsWrapped:=false)> Public Class UpdatemsePUBGBunnyHopResponse
        <System.ServiceModel.MessageBodyMemberAttribute(Name:="UpdatemsePUBGBunnyHopResponse", [Namespace]:="http://tempuri.org/", Order:=0)> Public Body As UpdatemsePUBGBunnyHopResponseBody
    End Class
    
    <System.Runtime.Serialization.DataContractAttribute([Namespace]:="http://tempuri.org/")> Public Class UpdatemsePUBGBunnyHopResponseBody
        <System.Runtime.Serialization.DataMemberAttribute(Order:=0)> Public UpdatemsePUBGBunnyHopResult As Boolean
    End Class
    
    <System.ServiceModel.MessageContractAttribute(IsWrapped:=false)> Public Class UpdatemsePUBGTurnMacroResponse
        <System.ServiceModel.MessageBodyMemberAttribute(Name:="UpdatemsePUBGTurnMacroResponse", [Namespace]:="http://tempuri.org/", Order:=0)> Public Body As UpdatemsePUBGTurnMacroResponseBody
    End Class
    
    <System.Runtime.Serialization.DataContractAttribute([Namespace]:="http://tempuri.org/")> Public Class UpdatemsePUBGTurnMacroResponseBody
        <System.Runtime.Serialization.DataMemberAttribute(Order:=0)> Public UpdatemsePUBGTurnMacroResult As Boolean
    End Class
    
    <System.ServiceModel.MessageContractAttribute(IsWrapped:=false)> Public Class UpdatemsePUBGKeyBindingResponse
        <System.ServiceModel.MessageBodyMemberAttribute(Name:="UpdatemsePUBGKeyBindingResponse", [Namespace]:="http://tempuri.org/", Order:=0)> Public Body As UpdatemsePUBGKeyBindingResponseBody
    End Class
    
    <System.Runtime.Serialization.DataContractAttribute([Namespace]:="http://tempuri.org/")> Public Class UpdatemsePUBGKeyBindingResponseBody
        <System.Runtime.Serialization.DataMemberAttribute(Order:=0)> Public UpdatemsePUBGKeyBindingResult As Boolean
    End Class
    
    <System.ServiceModel.MessageContractAttribute(IsWrapped:=false)> Public Class UpdatemsePUBGMacroResponse
        <System.ServiceModel.MessageBodyMemberAttribute(Name:="UpdatemsePUBGMacroResponse", [Namespace]:="http://tempuri.org/", Order:=0)> Public Body As UpdatemsePUBGMacroResponseBody
    End Class
    
    <System.Runtime.Serialization.DataContractAttribute([Namespace]:="http://tempuri.org/")> Public Class UpdatemsePUBGMacroResponseBody
        <System.Runtime.Serialization.DataMemberAttribute(Order:=0)> Public UpdatemsePUBGMacroResult As Boolean
    End Class
    
    <System.ServiceModel.MessageContractAttribute(IsWrapped:=false)> Public Class UpdatemsePUBGProfileResponse
        <System.ServiceModel.MessageBodyMemberAttribute(Name:="UpdatemsePUBGProfileResponse", [Namespace]:="http://tempuri.org/", Order:=0)> Public Body As UpdatemsePUBGProfileResponseBody
    End Class
    
    <System.Runtime.Serialization.DataContractAttribute([Namespace]:="http://tempuri.org/")> Public Class UpdatemsePUBGProfileResponseBody
        <System.Runtime.Serialization.DataMemberAttribute(Order:=0)> Public UpdatemsePUBGProfileResult As Boolean
    End Class
End Namespace
