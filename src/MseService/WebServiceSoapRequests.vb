Option Strict On
Option Explicit On


Namespace MseService
    
    <System.ServiceModel.MessageContractAttribute(IsWrapped:=false)> Public Class Admin_GetWebProductsRequest
        <System.ServiceModel.MessageBodyMemberAttribute(Name:="Admin_GetWebProducts", [Namespace]:="http://tempuri.org/", Order:=0)> Public Body As Admin_GetWebProductsRequestBody
    End Class
    
    <System.Runtime.Serialization.DataContractAttribute([Namespace]:="http://tempuri.org/")> Public Class Admin_GetWebProductsRequestBody
        <System.Runtime.Serialization.DataMemberAttribute(Order:=0)> Public clientAdminDto As mseUserDto
    End Class
    
    <System.ServiceModel.MessageContractAttribute(IsWrapped:=false)> Public Class getmseSKILLAutoSpotMacroRequest
        <System.ServiceModel.MessageBodyMemberAttribute(Name:="getmseSKILLAutoSpotMacro", [Namespace]:="http://tempuri.org/", Order:=0)> Public Body As getmseSKILLAutoSpotMacroRequestBody
    End Class
    
    <System.Runtime.Serialization.DataContractAttribute([Namespace]:="http://tempuri.org/")> Public Class getmseSKILLAutoSpotMacroRequestBody
        <System.Runtime.Serialization.DataMemberAttribute(Order:=0)> Public clientUserDto As mseUserDto
    End Class
    
    <System.ServiceModel.MessageContractAttribute(IsWrapped:=false)> Public Class getmseSKILLTurnMacroRequest
        <System.ServiceModel.MessageBodyMemberAttribute(Name:="getmseSKILLTurnMacro", [Namespace]:="http://tempuri.org/", Order:=0)> Public Body As getmseSKILLTurnMacroRequestBody
    End Class
    
    <System.Runtime.Serialization.DataContractAttribute([Namespace]:="http://tempuri.org/")> Public Class getmseSKILLTurnMacroRequestBody
        <System.Runtime.Serialization.DataMemberAttribute(Order:=0)> Public clientUserDto As mseUserDto
    End Class
    
    <System.ServiceModel.MessageContractAttribute(IsWrapped:=false)> Public Class getmseSKILLKeyBindingRequest
        <System.ServiceModel.MessageBodyMemberAttribute(Name:="getmseSKILLKeyBinding", [Namespace]:="http://tempuri.org/", Order:=0)> Public Body As getmseSKILLKeyBindingRequestBody
    End Class
    
    <System.Runtime.Serialization.DataContractAttribute([Namespace]:="http://tempuri.org/")> Public Class getmseSKILLKeyBindingRequestBody
        <System.Runtime.Serialization.DataMemberAttribute(Order:=0)> Public clientUserDto As mseUserDto
    End Class
    
    <System.ServiceModel.MessageContractAttribute(IsWrapped:=false)> Public Class getmseSKILLWeaponxClassRequest
        <System.ServiceModel.MessageBodyMemberAttribute(Name:="getmseSKILLWeaponxClass", [Namespace]:="http://tempuri.org/", Order:=0)> Public Body As getmseSKILLWeaponxClassRequestBody
    End Class
    
    <System.Runtime.Serialization.DataContractAttribute([Namespace]:="http://tempuri.org/")> Public Class getmseSKILLWeaponxClassRequestBody
        <System.Runtime.Serialization.DataMemberAttribute(Order:=0)> Public clientUserDto As mseUserDto
        <System.Runtime.Serialization.DataMemberAttribute(Order:=1)> Public _idClass As Integer
        <System.Runtime.Serialization.DataMemberAttribute(Order:=2)> Public _isprimary As Boolean
    End Class
    
    <System.ServiceModel.MessageContractAttribute(IsWrapped:=false)> Public Class UpdatemseSKILLKeyBindingRequest
        <System.ServiceModel.MessageBodyMemberAttribute(Name:="UpdatemseSKILLKeyBinding", [Namespace]:="http://tempuri.org/", Order:=0)> Public Body As UpdatemseSKILLKeyBindingRequestBody
    End Class
    
    <System.Runtime.Serialization.DataContractAttribute([Namespace]:="http://tempuri.org/")> Public Class UpdatemseSKILLKeyBindingRequestBody
        <System.Runtime.Serialization.DataMemberAttribute(Order:=0)> Public clientUserDto As mseUserDto
        <System.Runtime.Serialization.DataMemberAttribute(Order:=1)> Public clientKeyBinding As mseSKILLKeyBindingDto
    End Class
    
    <System.ServiceModel.MessageContractAttribute(IsWrapped:=false)> Public Class UpdatemseSKILLMacroRequest
        <System.ServiceModel.MessageBodyMemberAttribute(Name:="UpdatemseSKILLMacro", [Namespace]:="http://tempuri.org/", Order:=0)> Public Body As UpdatemseSKILLMacroRequestBody
    End Class
    
    <System.Runtime.Serialization.DataContractAttribute([Namespace]:="http://tempuri.org/")> Public Class UpdatemseSKILLMacroRequestBody
        <System.Runtime.Serialization.DataMemberAttribute(Order:=0)> Public clientUserDto As mseUserDto
        <System.Runtime.Serialization.DataMemberAttribute(Order:=1)> Public clientSKILLMacro As mseSKILLMacroDto
    End Class
    
    <System.ServiceModel.MessageContractAttribute(IsWrapped:=false)> Public Class LiveUpdatemseSKILLMacroRequest
        <System.ServiceModel.MessageBodyMemberAttribute(Name:="LiveUpdatemseSKILLMacro", [Namespace]:="http://tempuri.org/", Order:=0)> Public Body As LiveUpdatemseSKILLMacroRequestBody
    End Class
    
    <System.Runtime.Serialization.DataContractAttribute([Namespace]:="http://tempuri.org/")> Public Class LiveUpdatemseSKILLMacroRequestBody
        <System.Runtime.Serialization.DataMemberAttribute(Order:=0)> Public clientUserDto As mseUserDto
        <System.Runtime.Serialization.DataMemberAttribute(Order:=1)> Public clientSKILLMacro As mseSKILLMacroDto
    End Class
    
    <System.ServiceModel.MessageContractAttribute(IsWrapped:=false)> Public Class UpdatemseSKILLProfileRequest
        <System.ServiceModel.MessageBodyMemberAttribute(Name:="UpdatemseSKILLProfile", [Namespace]:="http://tempuri.org/", Order:=0)> Public Body As UpdatemseSKILLProfileRequestBody
    End Class
    
    <System.Runtime.Serialization.DataContractAttribute([Namespace]:="http://tempuri.org/")> Public Class UpdatemseSKILLProfileRequestBody
        <System.Runtime.Serialization.DataMemberAttribute(Order:=0)> Public clientUserDto As mseUserDto
        <System.Runtime.Serialization.DataMemberAttribute(Order:=1)> Public clientSKILLProfile As mseSKILLProfileDto
    End Class
    
    <System.ServiceModel.MessageContractAttribute(IsWrapped:=false)> Public Class UpdatemseSKILLUserOptionRequest
        <System.ServiceModel.MessageBodyMemberAttribute(Name:="UpdatemseSKILLUserOption", [Namespace]:="http://tempuri.org/", Order:=0)> Public Body As UpdatemseSKILLUserOptionRequestBody
    End Class
    
    <System.Runtime.Serialization.DataContractAttribute([Namespace]:="http://tempuri.org/")> Public Class UpdatemseSKILLUserOptionRequestBody
        <System.Runtime.Serialization.DataMemberAttribute(Order:=0)> Public clientUserDto As mseUserDto
        <System.Runtime.Serialization.DataMemberAttribute(Order:=1)> Public clientSKILLUserOption As mseSKILLUserOptionDto
    End Class
    
    <System.ServiceModel.MessageContractAttribute(IsWrapped:=false)> Public Class LiveUpdatemseSKILLUserOptionRequest
        <System.ServiceModel.MessageBodyMemberAttribute(Name:="LiveUpdatemseSKILLUserOption", [Namespace]:="http://tempuri.org/", Order:=0)> Public Body As LiveUpdatemseSKILLUserOptionRequestBody
    End Class
    
    <System.Runtime.Serialization.DataContractAttribute([Namespace]:="http://tempuri.org/")> Public Class LiveUpdatemseSKILLUserOptionRequestBody
        <System.Runtime.Serialization.DataMemberAttribute(Order:=0)> Public clientUserDto As mseUserDto
        <System.Runtime.Serialization.DataMemberAttribute(Order:=1)> Public clientSKILLUserOption As mseSKILLUserOptionDto
    End Class
    
    <System.ServiceModel.MessageContractAttribute(IsWrapped:=false)> Public Class UpdatemseSKILLReviveMacroRequest
        <System.ServiceModel.MessageBodyMemberAttribute(Name:="UpdatemseSKILLReviveMacro", [Namespace]:="http://tempuri.org/", Order:=0)> Public Body As UpdatemseSKILLReviveMacroRequestBody
    End Class
    
    <System.Runtime.Serialization.DataContractAttribute([Namespace]:="http://tempuri.org/")> Public Class UpdatemseSKILLReviveMacroRequestBody
        <System.Runtime.Serialization.DataMemberAttribute(Order:=0)> Public clientUserDto As mseUserDto
        <System.Runtime.Serialization.DataMemberAttribute(Order:=1)> Public clientSKILLReviveMacro As mseSKILLReviveMacroDto
    End Class
    
    <System.ServiceModel.MessageContractAttribute(IsWrapped:=false)> Public Class LiveUpdatemseSKILLReviveMacroRequest
        <System.ServiceModel.MessageBodyMemberAttribute(Name:="LiveUpdatemseSKILLReviveMacro", [Namespace]:="http://tempuri.org/", Order:=0)> Public Body As LiveUpdatemseSKILLReviveMacroRequestBody
    End Class
    
    <System.Runtime.Serialization.DataContractAttribute([Namespace]:="http://tempuri.org/")> Public Class LiveUpdatemseSKILLReviveMacroRequestBody
        <System.Runtime.Serialization.DataMemberAttribute(Order:=0)> Public clientUserDto As mseUserDto
        <System.Runtime.Serialization.DataMemberAttribute(Order:=1)> Public clientSKILLReviveMacro As mseSKILLReviveMacroDto
    End Class
    
    <System.ServiceModel.MessageContractAttribute(IsWrapped:=false)> Public Class UpdatemseSKILLAutoSpotMacroRequest
        <System.ServiceModel.MessageBodyMemberAttribute(Name:="UpdatemseSKILLAutoSpotMacro", [Namespace]:="http://tempuri.org/", Order:=0)> Public Body As UpdatemseSKILLAutoSpotMacroRequestBody
    End Class
    
    <System.Runtime.Serialization.DataContractAttribute([Namespace]:="http://tempuri.org/")> Public Class UpdatemseSKILLAutoSpotMacroRequestBody
        <System.Runtime.Serialization.DataMemberAttribute(Order:=0)> Public clientUserDto As mseUserDto
        <System.Runtime.Serialization.DataMemberAttribute(Order:=1)> Public clientSKILLAutoSpotMacro As mseSKILLAutoSpotMacroDto
    End Class
    
    <System.ServiceModel.MessageContractAttribute(IsWrapped:=false)> Public Class LiveUpdatemseSKILLAutoSpotMacroRequest
        <System.ServiceModel.MessageBodyMemberAttribute(Name:="LiveUpdatemseSKILLAutoSpotMacro", [Namespace]:="http://tempuri.org/", Order:=0)> Public Body As LiveUpdatemseSKILLAutoSpotMacroRequestBody
    End Class
    
    <System.Runtime.Serialization.DataContractAttribute([Namespace]:="http://tempuri.org/")> Public Class LiveUpdatemseSKILLAutoSpotMacroRequestBody
        <System.Runtime.Serialization.DataMemberAttribute(Order:=0)> Public clientUserDto As mseUserDto
        <System.Runtime.Serialization.DataMemberAttribute(Order:=1)> Public clientSKILLAutoSpotMacro As mseSKILLAutoSpotMacroDto
    End Class
    
    <System.ServiceModel.MessageContractAttribute(IsWrapped:=false)> Public Class UpdatemseSKILLTurnMacroRequest
        <System.ServiceModel.MessageBodyMemberAttribute(Name:="UpdatemseSKILLTurnMacro", [Namespace]:="http://tempuri.org/", Order:=0)> Public Body As UpdatemseSKILLTurnMacroRequestBody
    End Class
    
    <System.Runtime.Serialization.DataContractAttribute([Namespace]:="http://tempuri.org/")> Public Class UpdatemseSKILLTurnMacroRequestBody
        <System.Runtime.Serialization.DataMemberAttribute(Order:=0)> Public clientUserDto As mseUserDto
        <System.Runtime.Serialization.DataMemberAttribute(Order:=1)> Public clientSKILLTurnMacro As mseSKILLTurnMacroDto
    End Class
    
    <System.ServiceModel.MessageContractAttribute(IsWrapped:=false)> Public Class LiveUpdatemseSKILLTurnMacroRequest
        <System.ServiceModel.MessageBodyMemberAttribute(Name:="LiveUpdatemseSKILLTurnMacro", [Namespace]:="http://tempuri.org/", Order:=0)> Public Body As LiveUpdatemseSKILLTurnMacroRequestBody
    End Class
    
    <System.Runtime.Serialization.DataContractAttribute([Namespace]:="http://tempuri.org/")> Public Class LiveUpdatemseSKILLTurnMacroRequestBody
        <System.Runtime.Serialization.DataMemberAttribute(Order:=0)> Public clientUserDto As mseUserDto
        <System.Runtime.Serialization.DataMemberAttribute(Order:=1)> Public clientSKILLTurnMacro As mseSKILLTurnMacroDto
    End Class
    
    <System.ServiceModel.MessageContractAttribute(IsWrapped:=false)> Public Class getmseAAPGMacroRequest
        <System.ServiceModel.MessageBodyMemberAttribute(Name:="getmseAAPGMacro", [Namespace]:="http://tempuri.org/", Order:=0)> Public Body As getmseAAPGMacroRequestBody
    End Class
    
    <System.Runtime.Serialization.DataContractAttribute([Namespace]:="http://tempuri.org/")> Public Class getmseAAPGMacroRequestBody
        <System.Runtime.Serialization.DataMemberAttribute(Order:=0)> Public clientUserDto As mseUserDto
    End Class
    
    <System.ServiceModel.MessageContractAttribute(IsWrapped:=false)> Public Class getmseAAPGProfileRequest
        <System.ServiceModel.MessageBodyMemberAttribute(Name:="getmseAAPGProfile", [Namespace]:="http://tempuri.org/", Order:=0)> Public Body As getmseAAPGProfileRequestBody
    End Class
    
    <System.Runtime.Serialization.DataContractAttribute([Namespace]:="http://tempuri.org/")> Public Class getmseAAPGProfileRequestBody
        <System.Runtime.Serialization.DataMemberAttribute(Order:=0)> Public clientUserDto As mseUserDto
    End Class
    
    <System.ServiceModel.MessageContractAttribute(IsWrapped:=false)> Public Class getmseAAPGClassRequest
        <System.ServiceModel.MessageBodyMemberAttribute(Name:="getmseAAPGClass", [Namespace]:="http://tempuri.org/", Order:=0)> Public Body As getmseAAPGClassRequestBody
    End Class
    
    <System.Runtime.Serialization.DataContractAttribute([Namespace]:="http://tempuri.org/")> Public Class getmseAAPGClassRequestBody
        <System.Runtime.Serialization.DataMemberAttribute(Order:=0)> Public clientUserDto As mseUserDto
    End Class
    
    <System.ServiceModel.MessageContractAttribute(IsWrapped:=false)> Public Class getmseAAPGWeaponRequest
        <System.ServiceModel.MessageBodyMemberAttribute(Name:="getmseAAPGWeapon", [Namespace]:="http://tempuri.org/", Order:=0)> Public Body As getmseAAPGWeaponRequestBody
    End Class
    
    <System.Runtime.Serialization.DataContractAttribute([Namespace]:="http://tempuri.org/")> Public Class getmseAAPGWeaponRequestBody
        <System.Runtime.Serialization.DataMemberAttribute(Order:=0)> Public clientUserDto As mseUserDto
    End Class
    
    <System.ServiceModel.MessageContractAttribute(IsWrapped:=false)> Public Class getmseAAPGUserOptionRequest
        <System.ServiceModel.MessageBodyMemberAttribute(Name:="getmseAAPGUserOption", [Namespace]:="http://tempuri.org/", Order:=0)> Public Body As getmseAAPGUserOptionRequestBody
    End Class
    
    <System.Runtime.Serialization.DataContractAttribute([Namespace]:="http://tempuri.org/")> Public Class getmseAAPGUserOptionRequestBody
        <System.Runtime.Serialization.DataMemberAttribute(Order:=0)> Public clientUserDto As mseUserDto
    End Class
    
    <System.ServiceModel.MessageContractAttribute(IsWrapped:=false)> Public Class getmseAAPGReviveMacroRequest
        <System.ServiceModel.MessageBodyMemberAttribute(Name:="getmseAAPGReviveMacro", [Namespace]:="http://tempuri.org/", Order:=0)> Public Body As getmseAAPGReviveMacroRequestBody
    End Class
    
    <System.Runtime.Serialization.DataContractAttribute([Namespace]:="http://tempuri.org/")> Public Class getmseAAPGReviveMacroRequestBody
        <System.Runtime.Serialization.DataMemberAttribute(Order:=0)> Public clientUserDto As mseUserDto
    End Class
    
    <System.ServiceModel.MessageContractAttribute(IsWrapped:=false)> Public Class getmseAAPGAutoSpotMacroRequest
        <System.ServiceModel.MessageBodyMemberAttribute(Name:="getmseAAPGAutoSpotMacro", [Namespace]:="http://tempuri.org/", Order:=0)> Public Body As getmseAAPGAutoSpotMacroRequestBody
    End Class
    
    <System.Runtime.Serialization.DataContractAttribute([Namespace]:="http://tempuri.org/")> Public Class getmseAAPGAutoSpotMacroRequestBody
        <System.Runtime.Serialization.DataMemberAttribute(Order:=0)> Public clientUserDto As mseUserDto
    End Class
    
    <System.ServiceModel.MessageContractAttribute(IsWrapped:=false)> Public Class getmseAAPGTurnMacroRequest
        <System.ServiceModel.MessageBodyMemberAttribute(Name:="getmseAAPGTurnMacro", [Namespace]:="http://tempuri.org/", Order:=0)> Public Body As getmseAAPGTurnMacroRequestBody
    End Class
    
    <System.Runtime.Serialization.DataContractAttribute([Namespace]:="http://tempuri.org/")> Public Class getmseAAPGTurnMacroRequestBody
        <System.Runtime.Serialization.DataMemberAttribute(Order:=0)> Public clientUserDto As mseUserDto
    End Class
    
    <System.ServiceModel.MessageContractAttribute(IsWrapped:=false)> Public Class getmseAAPGKeyBindingRequest
        <System.ServiceModel.MessageBodyMemberAttribute(Name:="getmseAAPGKeyBinding", [Namespace]:="http://tempuri.org/", Order:=0)> Public Body As getmseAAPGKeyBindingRequestBody
    End Class
    
    <System.Runtime.Serialization.DataContractAttribute([Namespace]:="http://tempuri.org/")> Public Class getmseAAPGKeyBindingRequestBody
        <System.Runtime.Serialization.DataMemberAttribute(Order:=0)> Public clientUserDto As mseUserDto
    End Class
    
    <System.ServiceModel.MessageContractAttribute(IsWrapped:=false)> Public Class getmseAAPGWeaponxClassRequest
        <System.ServiceModel.MessageBodyMemberAttribute(Name:="getmseAAPGWeaponxClass", [Namespace]:="http://tempuri.org/", Order:=0)> Public Body As getmseAAPGWeaponxClassRequestBody
    End Class
    
    <System.Runtime.Serialization.DataContractAttribute([Namespace]:="http://tempuri.org/")> Public Class getmseAAPGWeaponxClassRequestBody
        <System.Runtime.Serialization.DataMemberAttribute(Order:=0)> Public clientUserDto As mseUserDto
        <System.Runtime.Serialization.DataMemberAttribute(Order:=1)> Public _idClass As Integer
        <System.Runtime.Serialization.DataMemberAttribute(Order:=2)> Public _isprimary As Boolean
    End Class
    
    <System.ServiceModel.MessageContractAttribute(IsWrapped:=false)> Public Class UpdatemseAAPGKeyBindingRequest
        <System.ServiceModel.MessageBodyMemberAttribute(Name:="UpdatemseAAPGKeyBinding", [Namespace]:="http://tempuri.org/", Order:=0)> Public Body As UpdatemseAAPGKeyBindingRequestBody
    End Class
    
    <System.Runtime.Serialization.DataContractAttribute([Namespace]:="http://tempuri.org/")> Public Class UpdatemseAAPGKeyBindingRequestBody
        <System.Runtime.Serialization.DataMemberAttribute(Order:=0)> Public clientUserDto As mseUserDto
        <System.Runtime.Serialization.DataMemberAttribute(Order:=1)> Public clientKeyBinding As mseAAPGKeyBindingDto
    End Class
    
    <System.ServiceModel.MessageContractAttribute(IsWrapped:=false)> Public Class UpdatemseAAPGMacroRequest
        <System.ServiceModel.MessageBodyMemberAttribute(Name:="UpdatemseAAPGMacro", [Namespace]:="http://tempuri.org/", Order:=0)> Public Body As UpdatemseAAPGMacroRequestBody
    End Class
    
    <System.Runtime.Serialization.DataContractAttribute([Namespace]:="http://tempuri.org/")> Public Class UpdatemseAAPGMacroRequestBody
        <System.Runtime.Serialization.DataMemberAttribute(Order:=0)> Public clientUserDto As mseUserDto
        <System.Runtime.Serialization.DataMemberAttribute(Order:=1)> Public clientAAPGMacro As mseAAPGMacroDto
    End Class
    
    <System.ServiceModel.MessageContractAttribute(IsWrapped:=false)> Public Class LiveUpdatemseAAPGMacroRequest
        <System.ServiceModel.MessageBodyMemberAttribute(Name:="LiveUpdatemseAAPGMacro", [Namespace]:="http://tempuri.org/", Order:=0)> Public Body As LiveUpdatemseAAPGMacroRequestBody
    End Class
    
    <System.Runtime.Serialization.DataContractAttribute([Namespace]:="http://tempuri.org/")> Public Class LiveUpdatemseAAPGMacroRequestBody
        <System.Runtime.Serialization.DataMemberAttribute(Order:=0)> Public clientUserDto As mseUserDto
        <System.Runtime.Serialization.DataMemberAttribute(Order:=1)> Public clientAAPGMacro As mseAAPGMacroDto
    End Class
    
    <System.ServiceModel.MessageContractAttribute(IsWrapped:=false)> Public Class UpdatemseAAPGProfileRequest
        <System.ServiceModel.MessageBodyMemberAttribute(Name:="UpdatemseAAPGProfile", [Namespace]:="http://tempuri.org/", Order:=0)> Public Body As UpdatemseAAPGProfileRequestBody
    End Class
    
    <System.Runtime.Serialization.DataContractAttribute([Namespace]:="http://tempuri.org/")> Public Class UpdatemseAAPGProfileRequestBody
        <System.Runtime.Serialization.DataMemberAttribute(Order:=0)> Public clientUserDto As mseUserDto
        <System.Runtime.Serialization.DataMemberAttribute(Order:=1)> Public clientAAPGProfile As mseAAPGProfileDto
    End Class
    
    <System.ServiceModel.MessageContractAttribute(IsWrapped:=false)> Public Class UpdatemseAAPGUserOptionRequest
        <System.ServiceModel.MessageBodyMemberAttribute(Name:="UpdatemseAAPGUserOption", [Namespace]:="http://tempuri.org/", Order:=0)> Public Body As UpdatemseAAPGUserOptionRequestBody
    End Class
    
    <System.Runtime.Serialization.DataContractAttribute([Namespace]:="http://tempuri.org/")> Public Class UpdatemseAAPGUserOptionRequestBody
        <System.Runtime.Serialization.DataMemberAttribute(Order:=0)> Public clientUserDto As mseUserDto
        <System.Runtime.Serialization.DataMemberAttribute(Order:=1)> Public clientAAPGUserOption As mseAAPGUserOptionDto
    End Class
    
    <System.ServiceModel.MessageContractAttribute(IsWrapped:=false)> Public Class LiveUpdatemseAAPGUserOptionRequest
        <System.ServiceModel.MessageBodyMemberAttribute(Name:="LiveUpdatemseAAPGUserOption", [Namespace]:="http://tempuri.org/", Order:=0)> Public Body As LiveUpdatemseAAPGUserOptionRequestBody
    End Class
    
    <System.Runtime.Serialization.DataContractAttribute([Namespace]:="http://tempuri.org/")> Public Class LiveUpdatemseAAPGUserOptionRequestBody
        <System.Runtime.Serialization.DataMemberAttribute(Order:=0)> Public clientUserDto As mseUserDto
        <System.Runtime.Serialization.DataMemberAttribute(Order:=1)> Public clientAAPGUserOption As mseAAPGUserOptionDto
    End Class
    
    <System.ServiceModel.MessageContractAttribute(IsWrapped:=false)> Public Class UpdatemseAAPGReviveMacroRequest
        <System.ServiceModel.MessageBodyMemberAttribute(Name:="UpdatemseAAPGReviveMacro", [Namespace]:="http://tempuri.org/", Order:=0)> Public Body As UpdatemseAAPGReviveMacroRequestBody
    End Class
    
    <System.Runtime.Serialization.DataContractAttribute([Namespace]:="http://tempuri.org/")> Public Class UpdatemseAAPGReviveMacroRequestBody
        <System.Runtime.Serialization.DataMemberAttribute(Order:=0)> Public clientUserDto As mseUserDto
        <System.Runtime.Serialization.DataMemberAttribute(Order:=1)> Public clientAAPGReviveMacro As mseAAPGReviveMacroDto
    End Class
    
    <System.ServiceModel.MessageContractAttribute(IsWrapped:=false)> Public Class LiveUpdatemseAAPGReviveMacroRequest
        <System.ServiceModel.MessageBodyMemberAttribute(Name:="LiveUpdatemseAAPGReviveMacro", [Namespace]:="http://tempuri.org/", Order:=0)> Public Body As LiveUpdatemseAAPGReviveMacroRequestBody
    End Class
    
    <System.Runtime.Serialization.DataContractAttribute([Namespace]:="http://tempuri.org/")> Public Class LiveUpdatemseAAPGReviveMacroRequestBody
        <System.Runtime.Serialization.DataMemberAttribute(Order:=0)> Public clientUserDto As mseUserDto
        <System.Runtime.Serialization.DataMemberAttribute(Order:=1)> Public clientAAPGReviveMacro As mseAAPGReviveMacroDto
    End Class
    
    <System.ServiceModel.MessageContractAttribute(IsWrapped:=false)> Public Class UpdatemseAAPGAutoSpotMacroRequest
        <System.ServiceModel.MessageBodyMemberAttribute(Name:="UpdatemseAAPGAutoSpotMacro", [Namespace]:="http://tempuri.org/", Order:=0)> Public Body As UpdatemseAAPGAutoSpotMacroRequestBody
    End Class
    
    <System.Runtime.Serialization.DataContractAttribute([Namespace]:="http://tempuri.org/")> Public Class UpdatemseAAPGAutoSpotMacroRequestBody
        <System.Runtime.Serialization.DataMemberAttribute(Order:=0)> Public clientUserDto As mseUserDto
        <System.Runtime.Serialization.DataMemberAttribute(Order:=1)> Public clientAAPGAutoSpotMacro As mseAAPGAutoSpotMacroDto
    End Class
    
    <System.ServiceModel.MessageContractAttribute(IsWrapped:=false)> Public Class LiveUpdatemseAAPGAutoSpotMacroRequest
        <System.ServiceModel.MessageBodyMemberAttribute(Name:="LiveUpdatemseAAPGAutoSpotMacro", [Namespace]:="http://tempuri.org/", Order:=0)> Public Body As LiveUpdatemseAAPGAutoSpotMacroRequestBody
    End Class
    
    <System.Runtime.Serialization.DataContractAttribute([Namespace]:="http://tempuri.org/")> Public Class LiveUpdatemseAAPGAutoSpotMacroRequestBody
        <System.Runtime.Serialization.DataMemberAttribute(Order:=0)> Public clientUserDto As mseUserDto
        <System.Runtime.Serialization.DataMemberAttribute(Order:=1)> Public clientAAPGAutoSpotMacro As mseAAPGAutoSpotMacroDto
    End Class
    
    <System.ServiceModel.MessageContractAttribute(IsWrapped:=false)> Public Class UpdatemseAAPGTurnMacroRequest
        <System.ServiceModel.MessageBodyMemberAttribute(Name:="UpdatemseAAPGTurnMacro", [Namespace]:="http://tempuri.org/", Order:=0)> Public Body As UpdatemseAAPGTurnMacroRequestBody
    End Class
    
    <System.Runtime.Serialization.DataContractAttribute([Namespace]:="http://tempuri.org/")> Public Class UpdatemseAAPGTurnMacroRequestBody
        <System.Runtime.Serialization.DataMemberAttribute(Order:=0)> Public clientUserDto As mseUserDto
        <System.Runtime.Serialization.DataMemberAttribute(Order:=1)> Public clientAAPGTurnMacro As mseAAPGTurnMacroDto
    End Class
    
    <System.ServiceModel.MessageContractAttribute(IsWrapped:=false)> Public Class LiveUpdatemseAAPGTurnMacroRequest
        <System.ServiceModel.MessageBodyMemberAttribute(Name:="LiveUpdatemseAAPGTurnMacro", [Namespace]:="http://tempuri.org/", Order:=0)> Public Body As LiveUpdatemseAAPGTurnMacroRequestBody
    End Class
    
    <System.Runtime.Serialization.DataContractAttribute([Namespace]:="http://tempuri.org/")> Public Class LiveUpdatemseAAPGTurnMacroRequestBody
        <System.Runtime.Serialization.DataMemberAttribute(Order:=0)> Public clientUserDto As mseUserDto
        <System.Runtime.Serialization.DataMemberAttribute(Order:=1)> Public clientAAPGTurnMacro As mseAAPGTurnMacroDto
    End Class
    
    <System.ServiceModel.MessageContractAttribute(IsWrapped:=false)> Public Class UpdateLiveGameRequest
        <System.ServiceModel.MessageBodyMemberAttribute(Name:="UpdateLiveGame", [Namespace]:="http://tempuri.org/", Order:=0)> Public Body As UpdateLiveGameRequestBody
    End Class
    
    <System.Runtime.Serialization.DataContractAttribute([Namespace]:="http://tempuri.org/")> Public Class UpdateLiveGameRequestBody
        <System.Runtime.Serialization.DataMemberAttribute(Order:=0)> Public clientUserDto As mseUserDto
    End Class
    
    <System.ServiceModel.MessageContractAttribute(IsWrapped:=false)> Public Class UpdateKeyboardRequest
        <System.ServiceModel.MessageBodyMemberAttribute(Name:="UpdateKeyboard", [Namespace]:="http://tempuri.org/", Order:=0)> Public Body As UpdateKeyboardRequestBody
    End Class
    
    <System.Runtime.Serialization.DataContractAttribute([Namespace]:="http://tempuri.org/")> Public Class UpdateKeyboardRequestBody
        <System.Runtime.Serialization.DataMemberAttribute(Order:=0)> Public clientUserDto As mseUserDto
    End Class
    
    <System.ServiceModel.MessageContractAttribute(IsWrapped:=false)> Public Class UpdateMouseRequest
        <System.ServiceModel.MessageBodyMemberAttribute(Name:="UpdateMouse", [Namespace]:="http://tempuri.org/", Order:=0)> Public Body As UpdateMouseRequestBody
    End Class
    
    <System.Runtime.Serialization.DataContractAttribute([Namespace]:="http://tempuri.org/")> Public Class UpdateMouseRequestBody
        <System.Runtime.Serialization.DataMemberAttribute(Order:=0)> Public clientUserDto As mseUserDto
    End Class
    
    <System.ServiceModel.MessageContractAttribute(IsWrapped:=false)> Public Class UpdatePadRequest
        <System.ServiceModel.MessageBodyMemberAttribute(Name:="UpdatePad", [Namespace]:="http://tempuri.org/", Order:=0)> Public Body As UpdatePadRequestBody
    End Class
    
    <System.Runtime.Serialization.DataContractAttribute([Namespace]:="http://tempuri.org/")> Public Class UpdatePadRequestBody
        <System.Runtime.Serialization.DataMemberAttribute(Order:=0)> Public clientUserDto As mseUserDto
    End Class
    
    <System.ServiceModel.MessageContractAttribute(IsWrapped:=false)> Public Class UpdateControllerRequest
        <System.ServiceModel.MessageBodyMemberAttribute(Name:="UpdateController", [Namespace]:="http://tempuri.org/", Order:=0)> Public Body As UpdateControllerRequestBody
    End Class
    
    <System.Runtime.Serialization.DataContractAttribute([Namespace]:="http://tempuri.org/")> Public Class UpdateControllerRequestBody
        <System.Runtime.Serialization.DataMemberAttribute(Order:=0)> Public clientUserDto As mseUserDto
    End Class
    
    <System.ServiceModel.MessageContractAttribute(IsWrapped:=false)> Public Class UpdatePasswordRequest
        <System.ServiceModel.MessageBodyMemberAttribute(Name:="UpdatePassword", [Namespace]:="http://tempuri.org/", Order:=0)> Public Body As UpdatePasswordRequestBody
    End Class
    
    <System.Runtime.Serialization.DataContractAttribute([Namespace]:="http://tempuri.org/")> Public Class UpdatePasswordRequestBody
        <System.Runtime.Serialization.DataMemberAttribute(Order:=0)> Public clientUserDto As mseUserDto
    End Class
    
    <System.ServiceModel.MessageContractAttribute(IsWrapped:=false)> Public Class UpdateOptions_mainRequest
        <System.ServiceModel.MessageBodyMemberAttribute(Name:="UpdateOptions_main", [Namespace]:="http://tempuri.org/", Order:=0)> Public Body As UpdateOptions_mainRequestBody
    End Class
    
    <System.Runtime.Serialization.DataContractAttribute([Namespace]:="http://tempuri.org/")> Public Class UpdateOptions_mainRequestBody
        <System.Runtime.Serialization.DataMemberAttribute(Order:=0)> Public clientUserDto As mseUserDto
    End Class
    
    <System.ServiceModel.MessageContractAttribute(IsWrapped:=false)> Public Class UpdateOptions_displayRequest
        <System.ServiceModel.MessageBodyMemberAttribute(Name:="UpdateOptions_display", [Namespace]:="http://tempuri.org/", Order:=0)> Public Body As UpdateOptions_displayRequestBody
    End Class
    
    <System.Runtime.Serialization.DataContractAttribute([Namespace]:="http://tempuri.org/")> Public Class UpdateOptions_displayRequestBody
        <System.Runtime.Serialization.DataMemberAttribute(Order:=0)> Public clientUserDto As mseUserDto
    End Class
    
    <System.ServiceModel.MessageContractAttribute(IsWrapped:=false)> Public Class UpdateOptions_liveRequest
        <System.ServiceModel.MessageBodyMemberAttribute(Name:="UpdateOptions_live", [Namespace]:="http://tempuri.org/", Order:=0)> Public Body As UpdateOptions_liveRequestBody
    End Class
    
    <System.Runtime.Serialization.DataContractAttribute([Namespace]:="http://tempuri.org/")> Public Class UpdateOptions_liveRequestBody
        <System.Runtime.Serialization.DataMemberAttribute(Order:=0)> Public clientUserDto As mseUserDto
    End Class
    
    <System.ServiceModel.MessageContractAttribute(IsWrapped:=false)> Public Class UpdateOptions_skinsRequest
        <System.ServiceModel.MessageBodyMemberAttribute(Name:="UpdateOptions_skins", [Namespace]:="http://tempuri.org/", Order:=0)> Public Body As UpdateOptions_skinsRequestBody
    End Class
    
    <System.Runtime.Serialization.DataContractAttribute([Namespace]:="http://tempuri.org/")> Public Class UpdateOptions_skinsRequestBody
        <System.Runtime.Serialization.DataMemberAttribute(Order:=0)> Public clientUserDto As mseUserDto
    End Class
    
    <System.ServiceModel.MessageContractAttribute(IsWrapped:=false)> Public Class DeletemseUserRequest
        <System.ServiceModel.MessageBodyMemberAttribute(Name:="DeletemseUser", [Namespace]:="http://tempuri.org/", Order:=0)> Public Body As DeletemseUserRequestBody
    End Class
    
    <System.Runtime.Serialization.DataContractAttribute([Namespace]:="http://tempuri.org/")> Public Class DeletemseUserRequestBody
        <System.Runtime.Serialization.DataMemberAttribute(Order:=0)> Public clientUserDto As mseUserDto
    End Class
    
    <System.ServiceModel.MessageContractAttribute(IsWrapped:=false)> Public Class UpdateUserRequest
        <System.ServiceModel.MessageBodyMemberAttribute(Name:="UpdateUser", [Namespace]:="http://tempuri.org/", Order:=0)> Public Body As UpdateUserRequestBody
    End Class
    
    <System.Runtime.Serialization.DataContractAttribute([Namespace]:="http://tempuri.org/")> Public Class UpdateUserRequestBody
        <System.Runtime.Serialization.DataMemberAttribute(Order:=0)> Public clientUserDto As mseUserDto
    End Class
    
    <System.ServiceModel.MessageContractAttribute(IsWrapped:=false)> Public Class getmseArma3MacroRequest
        <System.ServiceModel.MessageBodyMemberAttribute(Name:="getmseArma3Macro", [Namespace]:="http://tempuri.org/", Order:=0)> Public Body As getmseArma3MacroRequestBody
    End Class
    
    <System.Runtime.Serialization.DataContractAttribute([Namespace]:="http://tempuri.org/")> Public Class getmseArma3MacroRequestBody
        <System.Runtime.Serialization.DataMemberAttribute(Order:=0)> Public clientUserDto As mseUserDto
    End Class
    
    <System.ServiceModel.MessageContractAttribute(IsWrapped:=false)> Public Class getmseArma3ProfileRequest
        <System.ServiceModel.MessageBodyMemberAttribute(Name:="getmseArma3Profile", [Namespace]:="http://tempuri.org/", Order:=0)> Public Body As getmseArma3ProfileRequestBody
    End Class
    
    <System.Runtime.Serialization.DataContractAttribute([Namespace]:="http://tempuri.org/")> Public Class getmseArma3ProfileRequestBody
        <System.Runtime.Serialization.DataMemberAttribute(Order:=0)> Public clientUserDto As mseUserDto
    End Class
    
    <System.ServiceModel.MessageContractAttribute(IsWrapped:=false)> Public Class getmseArma3ClassRequest
        <System.ServiceModel.MessageBodyMemberAttribute(Name:="getmseArma3Class", [Namespace]:="http://tempuri.org/", Order:=0)> Public Body As getmseArma3ClassRequestBody
    End Class
    
    <System.Runtime.Serialization.DataContractAttribute([Namespace]:="http://tempuri.org/")> Public Class getmseArma3ClassRequestBody
        <System.Runtime.Serialization.DataMemberAttribute(Order:=0)> Public clientUserDto As mseUserDto
    End Class
    
    <System.ServiceModel.MessageContractAttribute(IsWrapped:=false)> Public Class getmseArma3WeaponRequest
        <System.ServiceModel.MessageBodyMemberAttribute(Name:="getmseArma3Weapon", [Namespace]:="http://tempuri.org/", Order:=0)> Public Body As getmseArma3WeaponRequestBody
    End Class
    
    <System.Runtime.Serialization.DataContractAttribute([Namespace]:="http://tempuri.org/")> Public Class getmseArma3WeaponRequestBody
        <System.Runtime.Serialization.DataMemberAttribute(Order:=0)> Public clientUserDto As mseUserDto
    End Class
    
    <System.ServiceModel.MessageContractAttribute(IsWrapped:=false)> Public Class getmseArma3UserOptionRequest
        <System.ServiceModel.MessageBodyMemberAttribute(Name:="getmseArma3UserOption", [Namespace]:="http://tempuri.org/", Order:=0)> Public Body As getmseArma3UserOptionRequestBody
    End Class
    
    <System.Runtime.Serialization.DataContractAttribute([Namespace]:="http://tempuri.org/")> Public Class getmseArma3UserOptionRequestBody
        <System.Runtime.Serialization.DataMemberAttribute(Order:=0)> Public clientUserDto As mseUserDto
    End Class
    
    <System.ServiceModel.MessageContractAttribute(IsWrapped:=false)> Public Class getmseArma3ReviveMacroRequest
        <System.ServiceModel.MessageBodyMemberAttribute(Name:="getmseArma3ReviveMacro", [Namespace]:="http://tempuri.org/", Order:=0)> Public Body As getmseArma3ReviveMacroRequestBody
    End Class
    
    <System.Runtime.Serialization.DataContractAttribute([Namespace]:="http://tempuri.org/")> Public Class getmseArma3ReviveMacroRequestBody
        <System.Runtime.Serialization.DataMemberAttribute(Order:=0)> Public clientUserDto As mseUserDto
    End Class
    
    <System.ServiceModel.MessageContractAttribute(IsWrapped:=false)> Public Class getmseArma3AutoSpotMacroRequest
        <System.ServiceModel.MessageBodyMemberAttribute(Name:="getmseArma3AutoSpotMacro", [Namespace]:="http://tempuri.org/", Order:=0)> Public Body As getmseArma3AutoSpotMacroRequestBody
    End Class
    
    <System.Runtime.Serialization.DataContractAttribute([Namespace]:="http://tempuri.org/")> Public Class getmseArma3AutoSpotMacroRequestBody
        <System.Runtime.Serialization.DataMemberAttribute(Order:=0)> Public clientUserDto As mseUserDto
    End Class
    
    <System.ServiceModel.MessageContractAttribute(IsWrapped:=false)> Public Class getmseArma3TurnMacroRequest
        <System.ServiceModel.MessageBodyMemberAttribute(Name:="getmseArma3TurnMacro", [Namespace]:="http://tempuri.org/", Order:=0)> Public Body As getmseArma3TurnMacroRequestBody
    End Class
    
    <System.Runtime.Serialization.DataContractAttribute([Namespace]:="http://tempuri.org/")> Public Class getmseArma3TurnMacroRequestBody
        <System.Runtime.Serialization.DataMemberAttribute(Order:=0)> Public clientUserDto As mseUserDto
    End Class
    
    <System.ServiceModel.MessageContractAttribute(IsWrapped:=false)> Public Class getmseArma3KeyBindingRequest
        <System.ServiceModel.MessageBodyMemberAttribute(Name:="getmseArma3KeyBinding", [Namespace]:="http://tempuri.org/", Order:=0)> Public Body As getmseArma3KeyBindingRequestBody
    End Class
    
    <System.Runtime.Serialization.DataContractAttribute([Namespace]:="http://tempuri.org/")> Public Class getmseArma3KeyBindingRequestBody
        <System.Runtime.Serialization.DataMemberAttribute(Order:=0)> Public clientUserDto As mseUserDto
    End Class
    
    <System.ServiceModel.MessageContractAttribute(IsWrapped:=false)> Public Class getmseArma3WeaponxClassRequest
        <System.ServiceModel.MessageBodyMemberAttribute(Name:="getmseArma3WeaponxClass", [Namespace]:="http://tempuri.org/", Order:=0)> Public Body As getmseArma3WeaponxClassRequestBody
    End Class
    
    <System.Runtime.Serialization.DataContractAttribute([Namespace]:="http://tempuri.org/")> Public Class getmseArma3WeaponxClassRequestBody
        <System.Runtime.Serialization.DataMemberAttribute(Order:=0)> Public clientUserDto As mseUserDto
        <System.Runtime.Serialization.DataMemberAttribute(Order:=1)> Public _idClass As Integer
        <System.Runtime.Serialization.DataMemberAttribute(Order:=2)> Public _isprimary As Boolean
    End Class
    
    <System.ServiceModel.MessageContractAttribute(IsWrapped:=false)> Public Class UpdatemseArma3KeyBindingRequest
        <System.ServiceModel.MessageBodyMemberAttribute(Name:="UpdatemseArma3KeyBinding", [Namespace]:="http://tempuri.org/", Order:=0)> Public Body As UpdatemseArma3KeyBindingRequestBody
    End Class
    
    <System.Runtime.Serialization.DataContractAttribute([Namespace]:="http://tempuri.org/")> Public Class UpdatemseArma3KeyBindingRequestBody
        <System.Runtime.Serialization.DataMemberAttribute(Order:=0)> Public clientUserDto As mseUserDto
        <System.Runtime.Serialization.DataMemberAttribute(Order:=1)> Public clientKeyBinding As mseArma3KeyBindingDto
    End Class
    
    <System.ServiceModel.MessageContractAttribute(IsWrapped:=false)> Public Class UpdatemseArma3MacroRequest
        <System.ServiceModel.MessageBodyMemberAttribute(Name:="UpdatemseArma3Macro", [Namespace]:="http://tempuri.org/", Order:=0)> Public Body As UpdatemseArma3MacroRequestBody
    End Class
    
    <System.Runtime.Serialization.DataContractAttribute([Namespace]:="http://tempuri.org/")> Public Class UpdatemseArma3MacroRequestBody
        <System.Runtime.Serialization.DataMemberAttribute(Order:=0)> Public clientUserDto As mseUserDto
        <System.Runtime.Serialization.DataMemberAttribute(Order:=1)> Public clientArma3Macro As mseArma3MacroDto
    End Class
    
    <System.ServiceModel.MessageContractAttribute(IsWrapped:=false)> Public Class LiveUpdatemseArma3MacroRequest
        <System.ServiceModel.MessageBodyMemberAttribute(Name:="LiveUpdatemseArma3Macro", [Namespace]:="http://tempuri.org/", Order:=0)> Public Body As LiveUpdatemseArma3MacroRequestBody
    End Class
    
    <System.Runtime.Serialization.DataContractAttribute([Namespace]:="http://tempuri.org/")> Public Class LiveUpdatemseArma3MacroRequestBody
        <System.Runtime.Serialization.DataMemberAttribute(Order:=0)> Public clientUserDto As mseUserDto
        <System.Runtime.Serialization.DataMemberAttribute(Order:=1)> Public clientArma3Macro As mseArma3MacroDto
    End Class
    
    <System.ServiceModel.MessageContractAttribute(IsWrapped:=false)> Public Class UpdatemseArma3ProfileRequest
        <System.ServiceModel.MessageBodyMemberAttribute(Name:="UpdatemseArma3Profile", [Namespace]:="http://tempuri.org/", Order:=0)> Public Body As UpdatemseArma3ProfileRequestBody
    End Class
    
    <System.Runtime.Serialization.DataContractAttribute([Namespace]:="http://tempuri.org/")> Public Class UpdatemseArma3ProfileRequestBody
        <System.Runtime.Serialization.DataMemberAttribute(Order:=0)> Public clientUserDto As mseUserDto
        <System.Runtime.Serialization.DataMemberAttribute(Order:=1)> Public clientArma3Profile As mseArma3ProfileDto
    End Class
    
    <System.ServiceModel.MessageContractAttribute(IsWrapped:=false)> Public Class UpdatemseArma3UserOptionRequest
        <System.ServiceModel.MessageBodyMemberAttribute(Name:="UpdatemseArma3UserOption", [Namespace]:="http://tempuri.org/", Order:=0)> Public Body As UpdatemseArma3UserOptionRequestBody
    End Class
    
    <System.Runtime.Serialization.DataContractAttribute([Namespace]:="http://tempuri.org/")> Public Class UpdatemseArma3UserOptionRequestBody
        <System.Runtime.Serialization.DataMemberAttribute(Order:=0)> Public clientUserDto As mseUserDto
        <System.Runtime.Serialization.DataMemberAttribute(Order:=1)> Public clientArma3UserOption As mseArma3UserOptionDto
    End Class
    
    <System.ServiceModel.MessageContractAttribute(IsWrapped:=false)> Public Class LiveUpdatemseArma3UserOptionRequest
        <System.ServiceModel.MessageBodyMemberAttribute(Name:="LiveUpdatemseArma3UserOption", [Namespace]:="http://tempuri.org/", Order:=0)> Public Body As LiveUpdatemseArma3UserOptionRequestBody
    End Class
    
    <System.Runtime.Serialization.DataContractAttribute([Namespace]:="http://tempuri.org/")> Public Class LiveUpdatemseArma3UserOptionRequestBody
        <System.Runtime.Serialization.DataMemberAttribute(Order:=0)> Public clientUserDto As mseUserDto
        <System.Runtime.Serialization.DataMemberAttribute(Order:=1)> Public clientArma3UserOption As mseArma3UserOptionDto
    End Class
    
    <System.ServiceModel.MessageContractAttribute(IsWrapped:=false)> Public Class UpdatemseArma3ReviveMacroRequest
        <System.ServiceModel.MessageBodyMemberAttribute(Name:="UpdatemseArma3ReviveMacro", [Namespace]:="http://tempuri.org/", Order:=0)> Public Body As UpdatemseArma3ReviveMacroRequestBody
    End Class
    
    <System.Runtime.Serialization.DataContractAttribute([Namespace]:="http://tempuri.org/")> Public Class UpdatemseArma3ReviveMacroRequestBody
        <System.Runtime.Serialization.DataMemberAttribute(Order:=0)> Public clientUserDto As mseUserDto
        <System.Runtime.Serialization.DataMemberAttribute(Order:=1)> Public clientArma3ReviveMacro As mseArma3ReviveMacroDto
    End Class
    
    <System.ServiceModel.MessageContractAttribute(IsWrapped:=false)> Public Class LiveUpdatemseArma3ReviveMacroRequest
        <System.ServiceModel.MessageBodyMemberAttribute(Name:="LiveUpdatemseArma3ReviveMacro", [Namespace]:="http://tempuri.org/", Order:=0)> Public Body As LiveUpdatemseArma3ReviveMacroRequestBody
    End Class
    
    <System.Runtime.Serialization.DataContractAttribute([Namespace]:="http://tempuri.org/")> Public Class LiveUpdatemseArma3ReviveMacroRequestBody
        <System.Runtime.Serialization.DataMemberAttribute(Order:=0)> Public clientUserDto As mseUserDto
        <System.Runtime.Serialization.DataMemberAttribute(Order:=1)> Public clientArma3ReviveMacro As mseArma3ReviveMacroDto
    End Class
    
    <System.ServiceModel.MessageContractAttribute(IsWrapped:=false)> Public Class UpdatemseArma3AutoSpotMacroRequest
        <System.ServiceModel.MessageBodyMemberAttribute(Name:="UpdatemseArma3AutoSpotMacro", [Namespace]:="http://tempuri.org/", Order:=0)> Public Body As UpdatemseArma3AutoSpotMacroRequestBody
    End Class
    
    <System.Runtime.Serialization.DataContractAttribute([Namespace]:="http://tempuri.org/")> Public Class UpdatemseArma3AutoSpotMacroRequestBody
        <System.Runtime.Serialization.DataMemberAttribute(Order:=0)> Public clientUserDto As mseUserDto
        <System.Runtime.Serialization.DataMemberAttribute(Order:=1)> Public clientArma3AutoSpotMacro As mseArma3AutoSpotMacroDto
    End Class
    
    <System.ServiceModel.MessageContractAttribute(IsWrapped:=false)> Public Class LiveUpdatemseArma3AutoSpotMacroRequest
        <System.ServiceModel.MessageBodyMemberAttribute(Name:="LiveUpdatemseArma3AutoSpotMacro", [Namespace]:="http://tempuri.org/", Order:=0)> Public Body As LiveUpdatemseArma3AutoSpotMacroRequestBody
    End Class
    
    <System.Runtime.Serialization.DataContractAttribute([Namespace]:="http://tempuri.org/")> Public Class LiveUpdatemseArma3AutoSpotMacroRequestBody
        <System.Runtime.Serialization.DataMemberAttribute(Order:=0)> Public clientUserDto As mseUserDto
        <System.Runtime.Serialization.DataMemberAttribute(Order:=1)> Public clientArma3AutoSpotMacro As mseArma3AutoSpotMacroDto
    End Class
    
    <System.ServiceModel.MessageContractAttribute(IsWrapped:=false)> Public Class UpdatemseArma3TurnMacroRequest
        <System.ServiceModel.MessageBodyMemberAttribute(Name:="UpdatemseArma3TurnMacro", [Namespace]:="http://tempuri.org/", Order:=0)> Public Body As UpdatemseArma3TurnMacroRequestBody
    End Class
    
    <System.Runtime.Serialization.DataContractAttribute([Namespace]:="http://tempuri.org/")> Public Class UpdatemseArma3TurnMacroRequestBody
        <System.Runtime.Serialization.DataMemberAttribute(Order:=0)> Public clientUserDto As mseUserDto
        <System.Runtime.Serialization.DataMemberAttribute(Order:=1)> Public clientArma3TurnMacro As mseArma3TurnMacroDto
    End Class
    
    <System.ServiceModel.MessageContractAttribute(IsWrapped:=false)> Public Class LiveUpdatemseArma3TurnMacroRequest
        <System.ServiceModel.MessageBodyMemberAttribute(Name:="LiveUpdatemseArma3TurnMacro", [Namespace]:="http://tempuri.org/", Order:=0)> Public Body As LiveUpdatemseArma3TurnMacroRequestBody
    End Class
    
    <System.Runtime.Serialization.DataContractAttribute([Namespace]:="http://tempuri.org/")> Public Class LiveUpdatemseArma3TurnMacroRequestBody
        <System.Runtime.Serialization.DataMemberAttribute(Order:=0)> Public clientUserDto As mseUserDto
        <System.Runtime.Serialization.DataMemberAttribute(Order:=1)> Public clientArma3TurnMacro As mseArma3TurnMacroDto
    End Class
    
    <System.ServiceModel.MessageContractAttribute(IsWrapped:=false)> Public Class getmseR6SMacroRequest
        <System.ServiceModel.MessageBodyMemberAttribute(Name:="getmseR6SMacro", [Namespace]:="http://tempuri.org/", Order:=0)> Public Body As getmseR6SMacroRequestBody
    End Class
    
    <System.Runtime.Serialization.DataContractAttribute([Namespace]:="http://tempuri.org/")> Public Class getmseR6SMacroRequestBody
        <System.Runtime.Serialization.DataMemberAttribute(Order:=0)> Public clientUserDto As mseUserDto
    End Class
    
    <System.ServiceModel.MessageContractAttribute(IsWrapped:=false)> Public Class getmseR6SProfileRequest
        <System.ServiceModel.MessageBodyMemberAttribute(Name:="getmseR6SProfile", [Namespace]:="http://tempuri.org/", Order:=0)> Public Body As getmseR6SProfileRequestBody
    End Class
    
    <System.Runtime.Serialization.DataContractAttribute([Namespace]:="http://tempuri.org/")> Public Class getmseR6SProfileRequestBody
        <System.Runtime.Serialization.DataMemberAttribute(Order:=0)> Public clientUserDto As mseUserDto
    End Class
    
    <System.ServiceModel.MessageContractAttribute(IsWrapped:=false)> Public Class getmseR6SClassRequest
        <System.ServiceModel.MessageBodyMemberAttribute(Name:="getmseR6SClass", [Namespace]:="http://tempuri.org/", Order:=0)> Public Body As getmseR6SClassRequestBody
    End Class
    
    <System.Runtime.Serialization.DataContractAttribute([Namespace]:="http://tempuri.org/")> Public Class getmseR6SClassRequestBody
        <System.Runtime.Serialization.DataMemberAttribute(Order:=0)> Public clientUserDto As mseUserDto
    End Class
    
    <System.ServiceModel.MessageContractAttribute(IsWrapped:=false)> Public Class getmseR6SWeaponRequest
        <System.ServiceModel.MessageBodyMemberAttribute(Name:="getmseR6SWeapon", [Namespace]:="http://tempuri.org/", Order:=0)> Public Body As getmseR6SWeaponRequestBody
    End Class
    
    <System.Runtime.Serialization.DataContractAttribute([Namespace]:="http://tempuri.org/")> Public Class getmseR6SWeaponRequestBody
        <System.Runtime.Serialization.DataMemberAttribute(Order:=0)> Public clientUserDto As mseUserDto
    End Class
    
    <System.ServiceModel.MessageContractAttribute(IsWrapped:=false)> Public Class getmseR6SUserOptionRequest
        <System.ServiceModel.MessageBodyMemberAttribute(Name:="getmseR6SUserOption", [Namespace]:="http://tempuri.org/", Order:=0)> Public Body As getmseR6SUserOptionRequestBody
    End Class
    
    <System.Runtime.Serialization.DataContractAttribute([Namespace]:="http://tempuri.org/")> Public Class getmseR6SUserOptionRequestBody
        <System.Runtime.Serialization.DataMemberAttribute(Order:=0)> Public clientUserDto As mseUserDto
    End Class
    
    <System.ServiceModel.MessageContractAttribute(IsWrapped:=false)> Public Class getmseR6SReviveMacroRequest
        <System.ServiceModel.MessageBodyMemberAttribute(Name:="getmseR6SReviveMacro", [Namespace]:="http://tempuri.org/", Order:=0)> Public Body As getmseR6SReviveMacroRequestBody
    End Class
    
    <System.Runtime.Serialization.DataContractAttribute([Namespace]:="http://tempuri.org/")> Public Class getmseR6SReviveMacroRequestBody
        <System.Runtime.Serialization.DataMemberAttribute(Order:=0)> Public clientUserDto As mseUserDto
    End Class
    
    <System.ServiceModel.MessageContractAttribute(IsWrapped:=false)> Public Class getmseR6SAutoSpotMacroRequest
        <System.ServiceModel.MessageBodyMemberAttribute(Name:="getmseR6SAutoSpotMacro", [Namespace]:="http://tempuri.org/", Order:=0)> Public Body As getmseR6SAutoSpotMacroRequestBody
    End Class
    
    <System.Runtime.Serialization.DataContractAttribute([Namespace]:="http://tempuri.org/")> Public Class getmseR6SAutoSpotMacroRequestBody
        <System.Runtime.Serialization.DataMemberAttribute(Order:=0)> Public clientUserDto As mseUserDto
    End Class
    
    <System.ServiceModel.MessageContractAttribute(IsWrapped:=false)> Public Class getmseR6STurnMacroRequest
        <System.ServiceModel.MessageBodyMemberAttribute(Name:="getmseR6STurnMacro", [Namespace]:="http://tempuri.org/", Order:=0)> Public Body As getmseR6STurnMacroRequestBody
    End Class
    
    <System.Runtime.Serialization.DataContractAttribute([Namespace]:="http://tempuri.org/")> Public Class getmseR6STurnMacroRequestBody
        <System.Runtime.Serialization.DataMemberAttribute(Order:=0)> Public clientUserDto As mseUserDto
    End Class
    
    <System.ServiceModel.MessageContractAttribute(IsWrapped:=false)> Public Class getmseR6SKeyBindingRequest
        <System.ServiceModel.MessageBodyMemberAttribute(Name:="getmseR6SKeyBinding", [Namespace]:="http://tempuri.org/", Order:=0)> Public Body As getmseR6SKeyBindingRequestBody
    End Class
    
    <System.Runtime.Serialization.DataContractAttribute([Namespace]:="http://tempuri.org/")> Public Class getmseR6SKeyBindingRequestBody
        <System.Runtime.Serialization.DataMemberAttribute(Order:=0)> Public clientUserDto As mseUserDto
    End Class
    
    <System.ServiceModel.MessageContractAttribute(IsWrapped:=false)> Public Class getmseR6SWeaponxClassRequest
        <System.ServiceModel.MessageBodyMemberAttribute(Name:="getmseR6SWeaponxClass", [Namespace]:="http://tempuri.org/", Order:=0)> Public Body As getmseR6SWeaponxClassRequestBody
    End Class
    
    <System.Runtime.Serialization.DataContractAttribute([Namespace]:="http://tempuri.org/")> Public Class getmseR6SWeaponxClassRequestBody
        <System.Runtime.Serialization.DataMemberAttribute(Order:=0)> Public clientUserDto As mseUserDto
        <System.Runtime.Serialization.DataMemberAttribute(Order:=1)> Public _idClass As Integer
        <System.Runtime.Serialization.DataMemberAttribute(Order:=2)> Public _isprimary As Boolean
    End Class
    
    <System.ServiceModel.MessageContractAttribute(IsWrapped:=false)> Public Class UpdatemseR6SKeyBindingRequest
        <System.ServiceModel.MessageBodyMemberAttribute(Name:="UpdatemseR6SKeyBinding", [Namespace]:="http://tempuri.org/", Order:=0)> Public Body As UpdatemseR6SKeyBindingRequestBody
    End Class
    
    <System.Runtime.Serialization.DataContractAttribute([Namespace]:="http://tempuri.org/")> Public Class UpdatemseR6SKeyBindingRequestBody
        <System.Runtime.Serialization.DataMemberAttribute(Order:=0)> Public clientUserDto As mseUserDto
        <System.Runtime.Serialization.DataMemberAttribute(Order:=1)> Public clientKeyBinding As mseR6SKeyBindingDto
    End Class
    
    <System.ServiceModel.MessageContractAttribute(IsWrapped:=false)> Public Class UpdatemseR6SMacroRequest
        <System.ServiceModel.MessageBodyMemberAttribute(Name:="UpdatemseR6SMacro", [Namespace]:="http://tempuri.org/", Order:=0)> Public Body As UpdatemseR6SMacroRequestBody
    End Class
    
    <System.Runtime.Serialization.DataContractAttribute([Namespace]:="http://tempuri.org/")> Public Class UpdatemseR6SMacroRequestBody
        <System.Runtime.Serialization.DataMemberAttribute(Order:=0)> Public clientUserDto As mseUserDto
        <System.Runtime.Serialization.DataMemberAttribute(Order:=1)> Public clientR6SMacro As mseR6SMacroDto
    End Class
    
    <System.ServiceModel.MessageContractAttribute(IsWrapped:=false)> Public Class LiveUpdatemseR6SMacroRequest
        <System.ServiceModel.MessageBodyMemberAttribute(Name:="LiveUpdatemseR6SMacro", [Namespace]:="http://tempuri.org/", Order:=0)> Public Body As LiveUpdatemseR6SMacroRequestBody
    End Class
    
    <System.Runtime.Serialization.DataContractAttribute([Namespace]:="http://tempuri.org/")> Public Class LiveUpdatemseR6SMacroRequestBody
        <System.Runtime.Serialization.DataMemberAttribute(Order:=0)> Public clientUserDto As mseUserDto
        <System.Runtime.Serialization.DataMemberAttribute(Order:=1)> Public clientR6SMacro As mseR6SMacroDto
    End Class
    
    <System.ServiceModel.MessageContractAttribute(IsWrapped:=false)> Public Class UpdatemseR6SProfileRequest
        <System.ServiceModel.MessageBodyMemberAttribute(Name:="UpdatemseR6SProfile", [Namespace]:="http://tempuri.org/", Order:=0)> Public Body As UpdatemseR6SProfileRequestBody
    End Class
    
    <System.Runtime.Serialization.DataContractAttribute([Namespace]:="http://tempuri.org/")> Public Class UpdatemseR6SProfileRequestBody
        <System.Runtime.Serialization.DataMemberAttribute(Order:=0)> Public clientUserDto As mseUserDto
        <System.Runtime.Serialization.DataMemberAttribute(Order:=1)> Public clientR6SProfile As mseR6SProfileDto
    End Class
    
    <System.ServiceModel.MessageContractAttribute(IsWrapped:=false)> Public Class UpdatemseR6SUserOptionRequest
        <System.ServiceModel.MessageBodyMemberAttribute(Name:="UpdatemseR6SUserOption", [Namespace]:="http://tempuri.org/", Order:=0)> Public Body As UpdatemseR6SUserOptionRequestBody
    End Class
    
    <System.Runtime.Serialization.DataContractAttribute([Namespace]:="http://tempuri.org/")> Public Class UpdatemseR6SUserOptionRequestBody
        <System.Runtime.Serialization.DataMemberAttribute(Order:=0)> Public clientUserDto As mseUserDto
        <System.Runtime.Serialization.DataMemberAttribute(Order:=1)> Public clientR6SUserOption As mseR6SUserOptionDto
    End Class
    
    <System.ServiceModel.MessageContractAttribute(IsWrapped:=false)> Public Class LiveUpdatemseR6SUserOptionRequest
        <System.ServiceModel.MessageBodyMemberAttribute(Name:="LiveUpdatemseR6SUserOption", [Namespace]:="http://tempuri.org/", Order:=0)> Public Body As LiveUpdatemseR6SUserOptionRequestBody
    End Class
    
    <System.Runtime.Serialization.DataContractAttribute([Namespace]:="http://tempuri.org/")> Public Class LiveUpdatemseR6SUserOptionRequestBody
        <System.Runtime.Serialization.DataMemberAttribute(Order:=0)> Public clientUserDto As mseUserDto
        <System.Runtime.Serialization.DataMemberAttribute(Order:=1)> Public clientR6SUserOption As mseR6SUserOptionDto
    End Class
    
    <System.ServiceModel.MessageContractAttribute(IsWrapped:=false)> Public Class UpdatemseR6SReviveMacroRequest
        <System.ServiceModel.MessageBodyMemberAttribute(Name:="UpdatemseR6SReviveMacro", [Namespace]:="http://tempuri.org/", Order:=0)> Public Body As UpdatemseR6SReviveMacroRequestBody
    End Class
    
    <System.Runtime.Serialization.DataContractAttribute([Namespace]:="http://tempuri.org/")> Public Class UpdatemseR6SReviveMacroRequestBody
        <System.Runtime.Serialization.DataMemberAttribute(Order:=0)> Public clientUserDto As mseUserDto
        <System.Runtime.Serialization.DataMemberAttribute(Order:=1)> Public clientR6SReviveMacro As mseR6SReviveMacroDto
    End Class
    
    <System.ServiceModel.MessageContractAttribute(IsWrapped:=false)> Public Class LiveUpdatemseR6SReviveMacroRequest
        <System.ServiceModel.MessageBodyMemberAttribute(Name:="LiveUpdatemseR6SReviveMacro", [Namespace]:="http://tempuri.org/", Order:=0)> Public Body As LiveUpdatemseR6SReviveMacroRequestBody
    End Class
    
    <System.Runtime.Serialization.DataContractAttribute([Namespace]:="http://tempuri.org/")> Public Class LiveUpdatemseR6SReviveMacroRequestBody
        <System.Runtime.Serialization.DataMemberAttribute(Order:=0)> Public clientUserDto As mseUserDto
        <System.Runtime.Serialization.DataMemberAttribute(Order:=1)> Public clientR6SReviveMacro As mseR6SReviveMacroDto
    End Class
    
    <System.ServiceModel.MessageContractAttribute(IsWrapped:=false)> Public Class UpdatemseR6SAutoSpotMacroRequest
        <System.ServiceModel.MessageBodyMemberAttribute(Name:="UpdatemseR6SAutoSpotMacro", [Namespace]:="http://tempuri.org/", Order:=0)> Public Body As UpdatemseR6SAutoSpotMacroRequestBody
    End Class
    
    <System.Runtime.Serialization.DataContractAttribute([Namespace]:="http://tempuri.org/")> Public Class UpdatemseR6SAutoSpotMacroRequestBody
        <System.Runtime.Serialization.DataMemberAttribute(Order:=0)> Public clientUserDto As mseUserDto
        <System.Runtime.Serialization.DataMemberAttribute(Order:=1)> Public clientR6SAutoSpotMacro As mseR6SAutoSpotMacroDto
    End Class
    
    <System.ServiceModel.MessageContractAttribute(IsWrapped:=false)> Public Class LiveUpdatemseR6SAutoSpotMacroRequest
        <System.ServiceModel.MessageBodyMemberAttribute(Name:="LiveUpdatemseR6SAutoSpotMacro", [Namespace]:="http://tempuri.org/", Order:=0)> Public Body As LiveUpdatemseR6SAutoSpotMacroRequestBody
    End Class
    
    <System.Runtime.Serialization.DataContractAttribute([Namespace]:="http://tempuri.org/")> Public Class LiveUpdatemseR6SAutoSpotMacroRequestBody
        <System.Runtime.Serialization.DataMemberAttribute(Order:=0)> Public clientUserDto As mseUserDto
        <System.Runtime.Serialization.DataMemberAttribute(Order:=1)> Public clientR6SAutoSpotMacro As mseR6SAutoSpotMacroDto
    End Class
    
    <System.ServiceModel.MessageContractAttribute(IsWrapped:=false)> Public Class UpdatemseR6STurnMacroRequest
        <System.ServiceModel.MessageBodyMemberAttribute(Name:="UpdatemseR6STurnMacro", [Namespace]:="http://tempuri.org/", Order:=0)> Public Body As UpdatemseR6STurnMacroRequestBody
    End Class
    
    <System.Runtime.Serialization.DataContractAttribute([Namespace]:="http://tempuri.org/")> Public Class UpdatemseR6STurnMacroRequestBody
        <System.Runtime.Serialization.DataMemberAttribute(Order:=0)> Public clientUserDto As mseUserDto
        <System.Runtime.Serialization.DataMemberAttribute(Order:=1)> Public clientR6STurnMacro As mseR6STurnMacroDto
    End Class
    
    <System.ServiceModel.MessageContractAttribute(IsWrapped:=false)> Public Class LiveUpdatemseR6STurnMacroRequest
        <System.ServiceModel.MessageBodyMemberAttribute(Name:="LiveUpdatemseR6STurnMacro", [Namespace]:="http://tempuri.org/", Order:=0)> Public Body As LiveUpdatemseR6STurnMacroRequestBody
    End Class
    
    <System.Runtime.Serialization.DataContractAttribute([Namespace]:="http://tempuri.org/")> Public Class LiveUpdatemseR6STurnMacroRequestBody
        <System.Runtime.Serialization.DataMemberAttribute(Order:=0)> Public clientUserDto As mseUserDto
        <System.Runtime.Serialization.DataMemberAttribute(Order:=1)> Public clientR6STurnMacro As mseR6STurnMacroDto
    End Class
    
    <System.ServiceModel.MessageContractAttribute(IsWrapped:=false)> Public Class getmseSKILLMacroRequest
        <System.ServiceModel.MessageBodyMemberAttribute(Name:="getmseSKILLMacro", [Namespace]:="http://tempuri.org/", Order:=0)> Public Body As getmseSKILLMacroRequestBody
    End Class
    
    <System.Runtime.Serialization.DataContractAttribute([Namespace]:="http://tempuri.org/")> Public Class getmseSKILLMacroRequestBody
        <System.Runtime.Serialization.DataMemberAttribute(Order:=0)> Public clientUserDto As mseUserDto
    End Class
    
    <System.ServiceModel.MessageContractAttribute(IsWrapped:=false)> Public Class getmseSKILLProfileRequest
        <System.ServiceModel.MessageBodyMemberAttribute(Name:="getmseSKILLProfile", [Namespace]:="http://tempuri.org/", Order:=0)> Public Body As getmseSKILLProfileRequestBody
    End Class
    
    <System.Runtime.Serialization.DataContractAttribute([Namespace]:="http://tempuri.org/")> Public Class getmseSKILLProfileRequestBody
        <System.Runtime.Serialization.DataMemberAttribute(Order:=0)> Public clientUserDto As mseUserDto
    End Class
    
    <System.ServiceModel.MessageContractAttribute(IsWrapped:=false)> Public Class getmseSKILLClassRequest
        <System.ServiceModel.MessageBodyMemberAttribute(Name:="getmseSKILLClass", [Namespace]:="http://tempuri.org/", Order:=0)> Public Body As getmseSKILLClassRequestBody
    End Class
    
    <System.Runtime.Serialization.DataContractAttribute([Namespace]:="http://tempuri.org/")> Public Class getmseSKILLClassRequestBody
        <System.Runtime.Serialization.DataMemberAttribute(Order:=0)> Public clientUserDto As mseUserDto
    End Class
    
    <System.ServiceModel.MessageContractAttribute(IsWrapped:=false)> Public Class getmseSKILLWeaponRequest
        <System.ServiceModel.MessageBodyMemberAttribute(Name:="getmseSKILLWeapon", [Namespace]:="http://tempuri.org/", Order:=0)> Public Body As getmseSKILLWeaponRequestBody
    End Class
    
    <System.Runtime.Serialization.DataContractAttribute([Namespace]:="http://tempuri.org/")> Public Class getmseSKILLWeaponRequestBody
        <System.Runtime.Serialization.DataMemberAttribute(Order:=0)> Public clientUserDto As mseUserDto
    End Class
    
    <System.ServiceModel.MessageContractAttribute(IsWrapped:=false)> Public Class getmseSKILLUserOptionRequest
        <System.ServiceModel.MessageBodyMemberAttribute(Name:="getmseSKILLUserOption", [Namespace]:="http://tempuri.org/", Order:=0)> Public Body As getmseSKILLUserOptionRequestBody
    End Class
    
    <System.Runtime.Serialization.DataContractAttribute([Namespace]:="http://tempuri.org/")> Public Class getmseSKILLUserOptionRequestBody
        <System.Runtime.Serialization.DataMemberAttribute(Order:=0)> Public clientUserDto As mseUserDto
    End Class
    
    <System.ServiceModel.MessageContractAttribute(IsWrapped:=false)> Public Class getmseSKILLReviveMacroRequest
        <System.ServiceModel.MessageBodyMemberAttribute(Name:="getmseSKILLReviveMacro", [Namespace]:="http://tempuri.org/", Order:=0)> Public Body As getmseSKILLReviveMacroRequestBody
    End Class
    
    <System.Runtime.Serialization.DataContractAttribute([Namespace]:="http://tempuri.org/")> Public Class getmseSKILLReviveMacroRequestBody
        <System.Runtime.Serialization.DataMemberAttribute(Order:=0)> Public clientUserDto As mseUserDto
    End Class
    
    <System.ServiceModel.MessageContractAttribute(IsWrapped:=false)> Public Class getmseCrossfireMacroRequest
        <System.ServiceModel.MessageBodyMemberAttribute(Name:="getmseCrossfireMacro", [Namespace]:="http://tempuri.org/", Order:=0)> Public Body As getmseCrossfireMacroRequestBody
    End Class
    
    <System.Runtime.Serialization.DataContractAttribute([Namespace]:="http://tempuri.org/")> Public Class getmseCrossfireMacroRequestBody
        <System.Runtime.Serialization.DataMemberAttribute(Order:=0)> Public clientUserDto As mseUserDto
    End Class
    
    <System.ServiceModel.MessageContractAttribute(IsWrapped:=false)> Public Class getmseCrossfireProfileRequest
        <System.ServiceModel.MessageBodyMemberAttribute(Name:="getmseCrossfireProfile", [Namespace]:="http://tempuri.org/", Order:=0)> Public Body As getmseCrossfireProfileRequestBody
    End Class
    
    <System.Runtime.Serialization.DataContractAttribute([Namespace]:="http://tempuri.org/")> Public Class getmseCrossfireProfileRequestBody
        <System.Runtime.Serialization.DataMemberAttribute(Order:=0)> Public clientUserDto As mseUserDto
    End Class
    
    <System.ServiceModel.MessageContractAttribute(IsWrapped:=false)> Public Class getmseCrossfireClassRequest
        <System.ServiceModel.MessageBodyMemberAttribute(Name:="getmseCrossfireClass", [Namespace]:="http://tempuri.org/", Order:=0)> Public Body As getmseCrossfireClassRequestBody
    End Class
    
    <System.Runtime.Serialization.DataContractAttribute([Namespace]:="http://tempuri.org/")> Public Class getmseCrossfireClassRequestBody
        <System.Runtime.Serialization.DataMemberAttribute(Order:=0)> Public clientUserDto As mseUserDto
    End Class
    
    <System.ServiceModel.MessageContractAttribute(IsWrapped:=false)> Public Class getmseCrossfireWeaponRequest
        <System.ServiceModel.MessageBodyMemberAttribute(Name:="getmseCrossfireWeapon", [Namespace]:="http://tempuri.org/", Order:=0)> Public Body As getmseCrossfireWeaponRequestBody
    End Class
    
    <System.Runtime.Serialization.DataContractAttribute([Namespace]:="http://tempuri.org/")> Public Class getmseCrossfireWeaponRequestBody
        <System.Runtime.Serialization.DataMemberAttribute(Order:=0)> Public clientUserDto As mseUserDto
    End Class
    
    <System.ServiceModel.MessageContractAttribute(IsWrapped:=false)> Public Class getmseCrossfireUserOptionRequest
        <System.ServiceModel.MessageBodyMemberAttribute(Name:="getmseCrossfireUserOption", [Namespace]:="http://tempuri.org/", Order:=0)> Public Body As getmseCrossfireUserOptionRequestBody
    End Class
    
    <System.Runtime.Serialization.DataContractAttribute([Namespace]:="http://tempuri.org/")> Public Class getmseCrossfireUserOptionRequestBody
        <System.Runtime.Serialization.DataMemberAttribute(Order:=0)> Public clientUserDto As mseUserDto
    End Class
    
    <System.ServiceModel.MessageContractAttribute(IsWrapped:=false)> Public Class getmseCrossfireReviveMacroRequest
        <System.ServiceModel.MessageBodyMemberAttribute(Name:="getmseCrossfireReviveMacro", [Namespace]:="http://tempuri.org/", Order:=0)> Public Body As getmseCrossfireReviveMacroRequestBody
    End Class
    
    <System.Runtime.Serialization.DataContractAttribute([Namespace]:="http://tempuri.org/")> Public Class getmseCrossfireReviveMacroRequestBody
        <System.Runtime.Serialization.DataMemberAttribute(Order:=0)> Public clientUserDto As mseUserDto
    End Class
    
    <System.ServiceModel.MessageContractAttribute(IsWrapped:=false)> Public Class getmseCrossfireAutoSpotMacroRequest
        <System.ServiceModel.MessageBodyMemberAttribute(Name:="getmseCrossfireAutoSpotMacro", [Namespace]:="http://tempuri.org/", Order:=0)> Public Body As getmseCrossfireAutoSpotMacroRequestBody
    End Class
    
    <System.Runtime.Serialization.DataContractAttribute([Namespace]:="http://tempuri.org/")> Public Class getmseCrossfireAutoSpotMacroRequestBody
        <System.Runtime.Serialization.DataMemberAttribute(Order:=0)> Public clientUserDto As mseUserDto
    End Class
    
    <System.ServiceModel.MessageContractAttribute(IsWrapped:=false)> Public Class getmseCrossfireTurnMacroRequest
        <System.ServiceModel.MessageBodyMemberAttribute(Name:="getmseCrossfireTurnMacro", [Namespace]:="http://tempuri.org/", Order:=0)> Public Body As getmseCrossfireTurnMacroRequestBody
    End Class
    
    <System.Runtime.Serialization.DataContractAttribute([Namespace]:="http://tempuri.org/")> Public Class getmseCrossfireTurnMacroRequestBody
        <System.Runtime.Serialization.DataMemberAttribute(Order:=0)> Public clientUserDto As mseUserDto
    End Class
    
    <System.ServiceModel.MessageContractAttribute(IsWrapped:=false)> Public Class getmseCrossfireKeyBindingRequest
        <System.ServiceModel.MessageBodyMemberAttribute(Name:="getmseCrossfireKeyBinding", [Namespace]:="http://tempuri.org/", Order:=0)> Public Body As getmseCrossfireKeyBindingRequestBody
    End Class
    
    <System.Runtime.Serialization.DataContractAttribute([Namespace]:="http://tempuri.org/")> Public Class getmseCrossfireKeyBindingRequestBody
        <System.Runtime.Serialization.DataMemberAttribute(Order:=0)> Public clientUserDto As mseUserDto
    End Class
    
    <System.ServiceModel.MessageContractAttribute(IsWrapped:=false)> Public Class getmseCrossfireWeaponxClassRequest
        <System.ServiceModel.MessageBodyMemberAttribute(Name:="getmseCrossfireWeaponxClass", [Namespace]:="http://tempuri.org/", Order:=0)> Public Body As getmseCrossfireWeaponxClassRequestBody
    End Class
    
    <System.Runtime.Serialization.DataContractAttribute([Namespace]:="http://tempuri.org/")> Public Class getmseCrossfireWeaponxClassRequestBody
        <System.Runtime.Serialization.DataMemberAttribute(Order:=0)> Public clientUserDto As mseUserDto
        <System.Runtime.Serialization.DataMemberAttribute(Order:=1)> Public _idClass As Integer
        <System.Runtime.Serialization.DataMemberAttribute(Order:=2)> Public _isprimary As Boolean
    End Class
    
    <System.ServiceModel.MessageContractAttribute(IsWrapped:=false)> Public Class UpdatemseCrossfireKeyBindingRequest
        <System.ServiceModel.MessageBodyMemberAttribute(Name:="UpdatemseCrossfireKeyBinding", [Namespace]:="http://tempuri.org/", Order:=0)> Public Body As UpdatemseCrossfireKeyBindingRequestBody
    End Class
    
    <System.Runtime.Serialization.DataContractAttribute([Namespace]:="http://tempuri.org/")> Public Class UpdatemseCrossfireKeyBindingRequestBody
        <System.Runtime.Serialization.DataMemberAttribute(Order:=0)> Public clientUserDto As mseUserDto
        <System.Runtime.Serialization.DataMemberAttribute(Order:=1)> Public clientKeyBinding As mseCrossfireKeyBindingDto
    End Class
    
    <System.ServiceModel.MessageContractAttribute(IsWrapped:=false)> Public Class UpdatemseCrossfireMacroRequest
        <System.ServiceModel.MessageBodyMemberAttribute(Name:="UpdatemseCrossfireMacro", [Namespace]:="http://tempuri.org/", Order:=0)> Public Body As UpdatemseCrossfireMacroRequestBody
    End Class
    
    <System.Runtime.Serialization.DataContractAttribute([Namespace]:="http://tempuri.org/")> Public Class UpdatemseCrossfireMacroRequestBody
        <System.Runtime.Serialization.DataMemberAttribute(Order:=0)> Public clientUserDto As mseUserDto
        <System.Runtime.Serialization.DataMemberAttribute(Order:=1)> Public clientCrossfireMacro As mseCrossfireMacroDto
    End Class
    
    <System.ServiceModel.MessageContractAttribute(IsWrapped:=false)> Public Class LiveUpdatemseCrossfireMacroRequest
        <System.ServiceModel.MessageBodyMemberAttribute(Name:="LiveUpdatemseCrossfireMacro", [Namespace]:="http://tempuri.org/", Order:=0)> Public Body As LiveUpdatemseCrossfireMacroRequestBody
    End Class
    
    <System.Runtime.Serialization.DataContractAttribute([Namespace]:="http://tempuri.org/")> Public Class LiveUpdatemseCrossfireMacroRequestBody
        <System.Runtime.Serialization.DataMemberAttribute(Order:=0)> Public clientUserDto As mseUserDto
        <System.Runtime.Serialization.DataMemberAttribute(Order:=1)> Public clientCrossfireMacro As mseCrossfireMacroDto
    End Class
    
    <System.ServiceModel.MessageContractAttribute(IsWrapped:=false)> Public Class UpdatemseCrossfireProfileRequest
        <System.ServiceModel.MessageBodyMemberAttribute(Name:="UpdatemseCrossfireProfile", [Namespace]:="http://tempuri.org/", Order:=0)> Public Body As UpdatemseCrossfireProfileRequestBody
    End Class
    
    <System.Runtime.Serialization.DataContractAttribute([Namespace]:="http://tempuri.org/")> Public Class UpdatemseCrossfireProfileRequestBody
        <System.Runtime.Serialization.DataMemberAttribute(Order:=0)> Public clientUserDto As mseUserDto
        <System.Runtime.Serialization.DataMemberAttribute(Order:=1)> Public clientCrossfireProfile As mseCrossfireProfileDto
    End Class
    
    <System.ServiceModel.MessageContractAttribute(IsWrapped:=false)> Public Class UpdatemseCrossfireUserOptionRequest
        <System.ServiceModel.MessageBodyMemberAttribute(Name:="UpdatemseCrossfireUserOption", [Namespace]:="http://tempuri.org/", Order:=0)> Public Body As UpdatemseCrossfireUserOptionRequestBody
    End Class
    
    <System.Runtime.Serialization.DataContractAttribute([Namespace]:="http://tempuri.org/")> Public Class UpdatemseCrossfireUserOptionRequestBody
        <System.Runtime.Serialization.DataMemberAttribute(Order:=0)> Public clientUserDto As mseUserDto
        <System.Runtime.Serialization.DataMemberAttribute(Order:=1)> Public clientCrossfireUserOption As mseCrossfireUserOptionDto
    End Class
    
    <System.ServiceModel.MessageContractAttribute(IsWrapped:=false)> Public Class LiveUpdatemseCrossfireUserOptionRequest
        <System.ServiceModel.MessageBodyMemberAttribute(Name:="LiveUpdatemseCrossfireUserOption", [Namespace]:="http://tempuri.org/", Order:=0)> Public Body As LiveUpdatemseCrossfireUserOptionRequestBody
    End Class
    
    <System.Runtime.Serialization.DataContractAttribute([Namespace]:="http://tempuri.org/")> Public Class LiveUpdatemseCrossfireUserOptionRequestBody
        <System.Runtime.Serialization.DataMemberAttribute(Order:=0)> Public clientUserDto As mseUserDto
        <System.Runtime.Serialization.DataMemberAttribute(Order:=1)> Public clientCrossfireUserOption As mseCrossfireUserOptionDto
    End Class
    
    <System.ServiceModel.MessageContractAttribute(IsWrapped:=false)> Public Class UpdatemseCrossfireReviveMacroRequest
        <System.ServiceModel.MessageBodyMemberAttribute(Name:="UpdatemseCrossfireReviveMacro", [Namespace]:="http://tempuri.org/", Order:=0)> Public Body As UpdatemseCrossfireReviveMacroRequestBody
    End Class
    
    <System.Runtime.Serialization.DataContractAttribute([Namespace]:="http://tempuri.org/")> Public Class UpdatemseCrossfireReviveMacroRequestBody
        <System.Runtime.Serialization.DataMemberAttribute(Order:=0)> Public clientUserDto As mseUserDto
        <System.Runtime.Serialization.DataMemberAttribute(Order:=1)> Public clientCrossfireReviveMacro As mseCrossfireReviveMacroDto
    End Class
    
    <System.ServiceModel.MessageContractAttribute(IsWrapped:=false)> Public Class LiveUpdatemseCrossfireReviveMacroRequest
        <System.ServiceModel.MessageBodyMemberAttribute(Name:="LiveUpdatemseCrossfireReviveMacro", [Namespace]:="http://tempuri.org/", Order:=0)> Public Body As LiveUpdatemseCrossfireReviveMacroRequestBody
    End Class
    
    <System.Runtime.Serialization.DataContractAttribute([Namespace]:="http://tempuri.org/")> Public Class LiveUpdatemseCrossfireReviveMacroRequestBody
        <System.Runtime.Serialization.DataMemberAttribute(Order:=0)> Public clientUserDto As mseUserDto
        <System.Runtime.Serialization.DataMemberAttribute(Order:=1)> Public clientCrossfireReviveMacro As mseCrossfireReviveMacroDto
    End Class
    
    <System.ServiceModel.MessageContractAttribute(IsWrapped:=false)> Public Class UpdatemseCrossfireAutoSpotMacroRequest
        <System.ServiceModel.MessageBodyMemberAttribute(Name:="UpdatemseCrossfireAutoSpotMacro", [Namespace]:="http://tempuri.org/", Order:=0)> Public Body As UpdatemseCrossfireAutoSpotMacroRequestBody
    End Class
    
    <System.Runtime.Serialization.DataContractAttribute([Namespace]:="http://tempuri.org/")> Public Class UpdatemseCrossfireAutoSpotMacroRequestBody
        <System.Runtime.Serialization.DataMemberAttribute(Order:=0)> Public clientUserDto As mseUserDto
        <System.Runtime.Serialization.DataMemberAttribute(Order:=1)> Public clientCrossfireAutoSpotMacro As mseCrossfireAutoSpotMacroDto
    End Class
    
    <System.ServiceModel.MessageContractAttribute(IsWrapped:=false)> Public Class LiveUpdatemseCrossfireAutoSpotMacroRequest
        <System.ServiceModel.MessageBodyMemberAttribute(Name:="LiveUpdatemseCrossfireAutoSpotMacro", [Namespace]:="http://tempuri.org/", Order:=0)> Public Body As LiveUpdatemseCrossfireAutoSpotMacroRequestBody
    End Class
    
    <System.Runtime.Serialization.DataContractAttribute([Namespace]:="http://tempuri.org/")> Public Class LiveUpdatemseCrossfireAutoSpotMacroRequestBody
        <System.Runtime.Serialization.DataMemberAttribute(Order:=0)> Public clientUserDto As mseUserDto
        <System.Runtime.Serialization.DataMemberAttribute(Order:=1)> Public clientCrossfireAutoSpotMacro As mseCrossfireAutoSpotMacroDto
    End Class
    
    <System.ServiceModel.MessageContractAttribute(IsWrapped:=false)> Public Class UpdatemseCrossfireTurnMacroRequest
        <System.ServiceModel.MessageBodyMemberAttribute(Name:="UpdatemseCrossfireTurnMacro", [Namespace]:="http://tempuri.org/", Order:=0)> Public Body As UpdatemseCrossfireTurnMacroRequestBody
    End Class
    
    <System.Runtime.Serialization.DataContractAttribute([Namespace]:="http://tempuri.org/")> Public Class UpdatemseCrossfireTurnMacroRequestBody
        <System.Runtime.Serialization.DataMemberAttribute(Order:=0)> Public clientUserDto As mseUserDto
        <System.Runtime.Serialization.DataMemberAttribute(Order:=1)> Public clientCrossfireTurnMacro As mseCrossfireTurnMacroDto
    End Class
    
    <System.ServiceModel.MessageContractAttribute(IsWrapped:=false)> Public Class LiveUpdatemseCrossfireTurnMacroRequest
        <System.ServiceModel.MessageBodyMemberAttribute(Name:="LiveUpdatemseCrossfireTurnMacro", [Namespace]:="http://tempuri.org/", Order:=0)> Public Body As LiveUpdatemseCrossfireTurnMacroRequestBody
    End Class
    
    <System.Runtime.Serialization.DataContractAttribute([Namespace]:="http://tempuri.org/")> Public Class LiveUpdatemseCrossfireTurnMacroRequestBody
        <System.Runtime.Serialization.DataMemberAttribute(Order:=0)> Public clientUserDto As mseUserDto
        <System.Runtime.Serialization.DataMemberAttribute(Order:=1)> Public clientCrossfireTurnMacro As mseCrossfireTurnMacroDto
    End Class
    
    <System.ServiceModel.MessageContractAttribute(IsWrapped:=false)> Public Class getmseCombatArmsMacroRequest
        <System.ServiceModel.MessageBodyMemberAttribute(Name:="getmseCombatArmsMacro", [Namespace]:="http://tempuri.org/", Order:=0)> Public Body As getmseCombatArmsMacroRequestBody
    End Class
    
    <System.Runtime.Serialization.DataContractAttribute([Namespace]:="http://tempuri.org/")> Public Class getmseCombatArmsMacroRequestBody
        <System.Runtime.Serialization.DataMemberAttribute(Order:=0)> Public clientUserDto As mseUserDto
    End Class
    
    <System.ServiceModel.MessageContractAttribute(IsWrapped:=false)> Public Class getmseCombatArmsProfileRequest
        <System.ServiceModel.MessageBodyMemberAttribute(Name:="getmseCombatArmsProfile", [Namespace]:="http://tempuri.org/", Order:=0)> Public Body As getmseCombatArmsProfileRequestBody
    End Class
    
    <System.Runtime.Serialization.DataContractAttribute([Namespace]:="http://tempuri.org/")> Public Class getmseCombatArmsProfileRequestBody
        <System.Runtime.Serialization.DataMemberAttribute(Order:=0)> Public clientUserDto As mseUserDto
    End Class
    
    <System.ServiceModel.MessageContractAttribute(IsWrapped:=false)> Public Class getmseCombatArmsClassRequest
        <System.ServiceModel.MessageBodyMemberAttribute(Name:="getmseCombatArmsClass", [Namespace]:="http://tempuri.org/", Order:=0)> Public Body As getmseCombatArmsClassRequestBody
    End Class
    
    <System.Runtime.Serialization.DataContractAttribute([Namespace]:="http://tempuri.org/")> Public Class getmseCombatArmsClassRequestBody
        <System.Runtime.Serialization.DataMemberAttribute(Order:=0)> Public clientUserDto As mseUserDto
    End Class
    
    <System.ServiceModel.MessageContractAttribute(IsWrapped:=false)> Public Class getmseCombatArmsWeaponRequest
        <System.ServiceModel.MessageBodyMemberAttribute(Name:="getmseCombatArmsWeapon", [Namespace]:="http://tempuri.org/", Order:=0)> Public Body As getmseCombatArmsWeaponRequestBody
    End Class
    
    <System.Runtime.Serialization.DataContractAttribute([Namespace]:="http://tempuri.org/")> Public Class getmseCombatArmsWeaponRequestBody
        <System.Runtime.Serialization.DataMemberAttribute(Order:=0)> Public clientUserDto As mseUserDto
    End Class
    
    <System.ServiceModel.MessageContractAttribute(IsWrapped:=false)> Public Class getmseCombatArmsUserOptionRequest
        <System.ServiceModel.MessageBodyMemberAttribute(Name:="getmseCombatArmsUserOption", [Namespace]:="http://tempuri.org/", Order:=0)> Public Body As getmseCombatArmsUserOptionRequestBody
    End Class
    
    <System.Runtime.Serialization.DataContractAttribute([Namespace]:="http://tempuri.org/")> Public Class getmseCombatArmsUserOptionRequestBody
        <System.Runtime.Serialization.DataMemberAttribute(Order:=0)> Public clientUserDto As mseUserDto
    End Class
    
    <System.ServiceModel.MessageContractAttribute(IsWrapped:=false)> Public Class getmseCombatArmsReviveMacroRequest
        <System.ServiceModel.MessageBodyMemberAttribute(Name:="getmseCombatArmsReviveMacro", [Namespace]:="http://tempuri.org/", Order:=0)> Public Body As getmseCombatArmsReviveMacroRequestBody
    End Class
    
    <System.Runtime.Serialization.DataContractAttribute([Namespace]:="http://tempuri.org/")> Public Class getmseCombatArmsReviveMacroRequestBody
        <System.Runtime.Serialization.DataMemberAttribute(Order:=0)> Public clientUserDto As mseUserDto
    End Class
    
    <System.ServiceModel.MessageContractAttribute(IsWrapped:=false)> Public Class getmseCombatArmsAutoSpotMacroRequest
        <System.ServiceModel.MessageBodyMemberAttribute(Name:="getmseCombatArmsAutoSpotMacro", [Namespace]:="http://tempuri.org/", Order:=0)> Public Body As getmseCombatArmsAutoSpotMacroRequestBody
    End Class
    
    <System.Runtime.Serialization.DataContractAttribute([Namespace]:="http://tempuri.org/")> Public Class getmseCombatArmsAutoSpotMacroRequestBody
        <System.Runtime.Serialization.DataMemberAttribute(Order:=0)> Public clientUserDto As mseUserDto
    End Class
    
    <System.ServiceModel.MessageContractAttribute(IsWrapped:=false)> Public Class getmseCombatArmsTurnMacroRequest
        <System.ServiceModel.MessageBodyMemberAttribute(Name:="getmseCombatArmsTurnMacro", [Namespace]:="http://tempuri.org/", Order:=0)> Public Body As getmseCombatArmsTurnMacroRequestBody
    End Class
    
    <System.Runtime.Serialization.DataContractAttribute([Namespace]:="http://tempuri.org/")> Public Class getmseCombatArmsTurnMacroRequestBody
        <System.Runtime.Serialization.DataMemberAttribute(Order:=0)> Public clientUserDto As mseUserDto
    End Class
    
    <System.ServiceModel.MessageContractAttribute(IsWrapped:=false)> Public Class getmseCombatArmsKeyBindingRequest
        <System.ServiceModel.MessageBodyMemberAttribute(Name:="getmseCombatArmsKeyBinding", [Namespace]:="http://tempuri.org/", Order:=0)> Public Body As getmseCombatArmsKeyBindingRequestBody
    End Class
    
    <System.Runtime.Serialization.DataContractAttribute([Namespace]:="http://tempuri.org/")> Public Class getmseCombatArmsKeyBindingRequestBody
        <System.Runtime.Serialization.DataMemberAttribute(Order:=0)> Public clientUserDto As mseUserDto
    End Class
    
    <System.ServiceModel.MessageContractAttribute(IsWrapped:=false)> Public Class getmseCombatArmsWeaponxClassRequest
        <System.ServiceModel.MessageBodyMemberAttribute(Name:="getmseCombatArmsWeaponxClass", [Namespace]:="http://tempuri.org/", Order:=0)> Public Body As getmseCombatArmsWeaponxClassRequestBody
    End Class
    
    <System.Runtime.Serialization.DataContractAttribute([Namespace]:="http://tempuri.org/")> Public Class getmseCombatArmsWeaponxClassRequestBody
        <System.Runtime.Serialization.DataMemberAttribute(Order:=0)> Public clientUserDto As mseUserDto
        <System.Runtime.Serialization.DataMemberAttribute(Order:=1)> Public _idClass As Integer
        <System.Runtime.Serialization.DataMemberAttribute(Order:=2)> Public _isprimary As Boolean
    End Class
    
    <System.ServiceModel.MessageContractAttribute(IsWrapped:=false)> Public Class UpdatemseCombatArmsKeyBindingRequest
        <System.ServiceModel.MessageBodyMemberAttribute(Name:="UpdatemseCombatArmsKeyBinding", [Namespace]:="http://tempuri.org/", Order:=0)> Public Body As UpdatemseCombatArmsKeyBindingRequestBody
    End Class
    
    <System.Runtime.Serialization.DataContractAttribute([Namespace]:="http://tempuri.org/")> Public Class UpdatemseCombatArmsKeyBindingRequestBody
        <System.Runtime.Serialization.DataMemberAttribute(Order:=0)> Public clientUserDto As mseUserDto
        <System.Runtime.Serialization.DataMemberAttribute(Order:=1)> Public clientKeyBinding As mseCombatArmsKeyBindingDto
    End Class
    
    <System.ServiceModel.MessageContractAttribute(IsWrapped:=false)> Public Class UpdatemseCombatArmsMacroRequest
        <System.ServiceModel.MessageBodyMemberAttribute(Name:="UpdatemseCombatArmsMacro", [Namespace]:="http://tempuri.org/", Order:=0)> Public Body As UpdatemseCombatArmsMacroRequestBody
    End Class
    
    <System.Runtime.Serialization.DataContractAttribute([Namespace]:="http://tempuri.org/")> Public Class UpdatemseCombatArmsMacroRequestBody
        <System.Runtime.Serialization.DataMemberAttribute(Order:=0)> Public clientUserDto As mseUserDto
        <System.Runtime.Serialization.DataMemberAttribute(Order:=1)> Public clientCombatArmsMacro As mseCombatArmsMacroDto
    End Class
    
    <System.ServiceModel.MessageContractAttribute(IsWrapped:=false)> Public Class LiveUpdatemseCombatArmsMacroRequest
        <System.ServiceModel.MessageBodyMemberAttribute(Name:="LiveUpdatemseCombatArmsMacro", [Namespace]:="http://tempuri.org/", Order:=0)> Public Body As LiveUpdatemseCombatArmsMacroRequestBody
    End Class
    
    <System.Runtime.Serialization.DataContractAttribute([Namespace]:="http://tempuri.org/")> Public Class LiveUpdatemseCombatArmsMacroRequestBody
        <System.Runtime.Serialization.DataMemberAttribute(Order:=0)> Public clientUserDto As mseUserDto
        <System.Runtime.Serialization.DataMemberAttribute(Order:=1)> Public clientCombatArmsMacro As mseCombatArmsMacroDto
    End Class
    
    <System.ServiceModel.MessageContractAttribute(IsWrapped:=false)> Public Class UpdatemseCombatArmsProfileRequest
        <System.ServiceModel.MessageBodyMemberAttribute(Name:="UpdatemseCombatArmsProfile", [Namespace]:="http://tempuri.org/", Order:=0)> Public Body As UpdatemseCombatArmsProfileRequestBody
    End Class
    
    <System.Runtime.Serialization.DataContractAttribute([Namespace]:="http://tempuri.org/")> Public Class UpdatemseCombatArmsProfileRequestBody
        <System.Runtime.Serialization.DataMemberAttribute(Order:=0)> Public clientUserDto As mseUserDto
        <System.Runtime.Serialization.DataMemberAttribute(Order:=1)> Public clientCombatArmsProfile As mseCombatArmsProfileDto
    End Class
    
    <System.ServiceModel.MessageContractAttribute(IsWrapped:=false)> Public Class UpdatemseCombatArmsUserOptionRequest
        <System.ServiceModel.MessageBodyMemberAttribute(Name:="UpdatemseCombatArmsUserOption", [Namespace]:="http://tempuri.org/", Order:=0)> Public Body As UpdatemseCombatArmsUserOptionRequestBody
    End Class
    
    <System.Runtime.Serialization.DataContractAttribute([Namespace]:="http://tempuri.org/")> Public Class UpdatemseCombatArmsUserOptionRequestBody
        <System.Runtime.Serialization.DataMemberAttribute(Order:=0)> Public clientUserDto As mseUserDto
        <System.Runtime.Serialization.DataMemberAttribute(Order:=1)> Public clientCombatArmsUserOption As mseCombatArmsUserOptionDto
    End Class
    
    <System.ServiceModel.MessageContractAttribute(IsWrapped:=false)> Public Class LiveUpdatemseCombatArmsUserOptionRequest
        <System.ServiceModel.MessageBodyMemberAttribute(Name:="LiveUpdatemseCombatArmsUserOption", [Namespace]:="http://tempuri.org/", Order:=0)> Public Body As LiveUpdatemseCombatArmsUserOptionRequestBody
    End Class
    
    <System.Runtime.Serialization.DataContractAttribute([Namespace]:="http://tempuri.org/")> Public Class LiveUpdatemseCombatArmsUserOptionRequestBody
        <System.Runtime.Serialization.DataMemberAttribute(Order:=0)> Public clientUserDto As mseUserDto
        <System.Runtime.Serialization.DataMemberAttribute(Order:=1)> Public clientCombatArmsUserOption As mseCombatArmsUserOptionDto
    End Class
    
    <System.ServiceModel.MessageContractAttribute(IsWrapped:=false)> Public Class UpdatemseCombatArmsReviveMacroRequest
        <System.ServiceModel.MessageBodyMemberAttribute(Name:="UpdatemseCombatArmsReviveMacro", [Namespace]:="http://tempuri.org/", Order:=0)> Public Body As UpdatemseCombatArmsReviveMacroRequestBody
    End Class
    
    <System.Runtime.Serialization.DataContractAttribute([Namespace]:="http://tempuri.org/")> Public Class UpdatemseCombatArmsReviveMacroRequestBody
        <System.Runtime.Serialization.DataMemberAttribute(Order:=0)> Public clientUserDto As mseUserDto
        <System.Runtime.Serialization.DataMemberAttribute(Order:=1)> Public clientCombatArmsReviveMacro As mseCombatArmsReviveMacroDto
    End Class
    
    <System.ServiceModel.MessageContractAttribute(IsWrapped:=false)> Public Class LiveUpdatemseCombatArmsReviveMacroRequest
        <System.ServiceModel.MessageBodyMemberAttribute(Name:="LiveUpdatemseCombatArmsReviveMacro", [Namespace]:="http://tempuri.org/", Order:=0)> Public Body As LiveUpdatemseCombatArmsReviveMacroRequestBody
    End Class
    
    <System.Runtime.Serialization.DataContractAttribute([Namespace]:="http://tempuri.org/")> Public Class LiveUpdatemseCombatArmsReviveMacroRequestBody
        <System.Runtime.Serialization.DataMemberAttribute(Order:=0)> Public clientUserDto As mseUserDto
        <System.Runtime.Serialization.DataMemberAttribute(Order:=1)> Public clientCombatArmsReviveMacro As mseCombatArmsReviveMacroDto
    End Class
    
    <System.ServiceModel.MessageContractAttribute(IsWrapped:=false)> Public Class UpdatemseCombatArmsAutoSpotMacroRequest
        <System.ServiceModel.MessageBodyMemberAttribute(Name:="UpdatemseCombatArmsAutoSpotMacro", [Namespace]:="http://tempuri.org/", Order:=0)> Public Body As UpdatemseCombatArmsAutoSpotMacroRequestBody
    End Class
    
    <System.Runtime.Serialization.DataContractAttribute([Namespace]:="http://tempuri.org/")> Public Class UpdatemseCombatArmsAutoSpotMacroRequestBody
        <System.Runtime.Serialization.DataMemberAttribute(Order:=0)> Public clientUserDto As mseUserDto
        <System.Runtime.Serialization.DataMemberAttribute(Order:=1)> Public clientCombatArmsAutoSpotMacro As mseCombatArmsAutoSpotMacroDto
    End Class
    
    <System.ServiceModel.MessageContractAttribute(IsWrapped:=false)> Public Class LiveUpdatemseCombatArmsAutoSpotMacroRequest
        <System.ServiceModel.MessageBodyMemberAttribute(Name:="LiveUpdatemseCombatArmsAutoSpotMacro", [Namespace]:="http://tempuri.org/", Order:=0)> Public Body As LiveUpdatemseCombatArmsAutoSpotMacroRequestBody
    End Class
    
    <System.Runtime.Serialization.DataContractAttribute([Namespace]:="http://tempuri.org/")> Public Class LiveUpdatemseCombatArmsAutoSpotMacroRequestBody
        <System.Runtime.Serialization.DataMemberAttribute(Order:=0)> Public clientUserDto As mseUserDto
        <System.Runtime.Serialization.DataMemberAttribute(Order:=1)> Public clientCombatArmsAutoSpotMacro As mseCombatArmsAutoSpotMacroDto
    End Class
    
    <System.ServiceModel.MessageContractAttribute(IsWrapped:=false)> Public Class UpdatemseCombatArmsTurnMacroRequest
        <System.ServiceModel.MessageBodyMemberAttribute(Name:="UpdatemseCombatArmsTurnMacro", [Namespace]:="http://tempuri.org/", Order:=0)> Public Body As UpdatemseCombatArmsTurnMacroRequestBody
    End Class
    
    <System.Runtime.Serialization.DataContractAttribute([Namespace]:="http://tempuri.org/")> Public Class UpdatemseCombatArmsTurnMacroRequestBody
        <System.Runtime.Serialization.DataMemberAttribute(Order:=0)> Public clientUserDto As mseUserDto
        <System.Runtime.Serialization.DataMemberAttribute(Order:=1)> Public clientCombatArmsTurnMacro As mseCombatArmsTurnMacroDto
    End Class
    
    <System.ServiceModel.MessageContractAttribute(IsWrapped:=false)> Public Class LiveUpdatemseCombatArmsTurnMacroRequest
        <System.ServiceModel.MessageBodyMemberAttribute(Name:="LiveUpdatemseCombatArmsTurnMacro", [Namespace]:="http://tempuri.org/", Order:=0)> Public Body As LiveUpdatemseCombatArmsTurnMacroRequestBody
    End Class
    
    <System.Runtime.Serialization.DataContractAttribute([Namespace]:="http://tempuri.org/")> Public Class LiveUpdatemseCombatArmsTurnMacroRequestBody
        <System.Runtime.Serialization.DataMemberAttribute(Order:=0)> Public clientUserDto As mseUserDto
        <System.Runtime.Serialization.DataMemberAttribute(Order:=1)> Public clientCombatArmsTurnMacro As mseCombatArmsTurnMacroDto
    End Class
    
    <System.ServiceModel.MessageContractAttribute(IsWrapped:=false)> Public Class UpdatemseBF3ProfileRequest
        <System.ServiceModel.MessageBodyMemberAttribute(Name:="UpdatemseBF3Profile", [Namespace]:="http://tempuri.org/", Order:=0)> Public Body As UpdatemseBF3ProfileRequestBody
    End Class
    
    <System.Runtime.Serialization.DataContractAttribute([Namespace]:="http://tempuri.org/")> Public Class UpdatemseBF3ProfileRequestBody
        <System.Runtime.Serialization.DataMemberAttribute(Order:=0)> Public clientUserDto As mseUserDto
        <System.Runtime.Serialization.DataMemberAttribute(Order:=1)> Public clientBF3Profile As mseBF3ProfileDto
    End Class
    
    <System.ServiceModel.MessageContractAttribute(IsWrapped:=false)> Public Class UpdatemseBF3UserOptionRequest
        <System.ServiceModel.MessageBodyMemberAttribute(Name:="UpdatemseBF3UserOption", [Namespace]:="http://tempuri.org/", Order:=0)> Public Body As UpdatemseBF3UserOptionRequestBody
    End Class
    
    <System.Runtime.Serialization.DataContractAttribute([Namespace]:="http://tempuri.org/")> Public Class UpdatemseBF3UserOptionRequestBody
        <System.Runtime.Serialization.DataMemberAttribute(Order:=0)> Public clientUserDto As mseUserDto
        <System.Runtime.Serialization.DataMemberAttribute(Order:=1)> Public clientBF3UserOption As mseBF3UserOptionDto
    End Class
    
    <System.ServiceModel.MessageContractAttribute(IsWrapped:=false)> Public Class LiveUpdatemseBF3UserOptionRequest
        <System.ServiceModel.MessageBodyMemberAttribute(Name:="LiveUpdatemseBF3UserOption", [Namespace]:="http://tempuri.org/", Order:=0)> Public Body As LiveUpdatemseBF3UserOptionRequestBody
    End Class
    
    <System.Runtime.Serialization.DataContractAttribute([Namespace]:="http://tempuri.org/")> Public Class LiveUpdatemseBF3UserOptionRequestBody
        <System.Runtime.Serialization.DataMemberAttribute(Order:=0)> Public clientUserDto As mseUserDto
        <System.Runtime.Serialization.DataMemberAttribute(Order:=1)> Public clientBF3UserOption As mseBF3UserOptionDto
    End Class
    
    <System.ServiceModel.MessageContractAttribute(IsWrapped:=false)> Public Class UpdatemseBF3ReviveMacroRequest
        <System.ServiceModel.MessageBodyMemberAttribute(Name:="UpdatemseBF3ReviveMacro", [Namespace]:="http://tempuri.org/", Order:=0)> Public Body As UpdatemseBF3ReviveMacroRequestBody
    End Class
    
    <System.Runtime.Serialization.DataContractAttribute([Namespace]:="http://tempuri.org/")> Public Class UpdatemseBF3ReviveMacroRequestBody
        <System.Runtime.Serialization.DataMemberAttribute(Order:=0)> Public clientUserDto As mseUserDto
        <System.Runtime.Serialization.DataMemberAttribute(Order:=1)> Public clientBF3ReviveMacro As mseBF3ReviveMacroDto
    End Class
    
    <System.ServiceModel.MessageContractAttribute(IsWrapped:=false)> Public Class LiveUpdatemseBF3ReviveMacroRequest
        <System.ServiceModel.MessageBodyMemberAttribute(Name:="LiveUpdatemseBF3ReviveMacro", [Namespace]:="http://tempuri.org/", Order:=0)> Public Body As LiveUpdatemseBF3ReviveMacroRequestBody
    End Class
    
    <System.Runtime.Serialization.DataContractAttribute([Namespace]:="http://tempuri.org/")> Public Class LiveUpdatemseBF3ReviveMacroRequestBody
        <System.Runtime.Serialization.DataMemberAttribute(Order:=0)> Public clientUserDto As mseUserDto
        <System.Runtime.Serialization.DataMemberAttribute(Order:=1)> Public clientBF3ReviveMacro As mseBF3ReviveMacroDto
    End Class
    
    <System.ServiceModel.MessageContractAttribute(IsWrapped:=false)> Public Class UpdatemseBF3AutoSpotMacroRequest
        <System.ServiceModel.MessageBodyMemberAttribute(Name:="UpdatemseBF3AutoSpotMacro", [Namespace]:="http://tempuri.org/", Order:=0)> Public Body As UpdatemseBF3AutoSpotMacroRequestBody
    End Class
    
    <System.Runtime.Serialization.DataContractAttribute([Namespace]:="http://tempuri.org/")> Public Class UpdatemseBF3AutoSpotMacroRequestBody
        <System.Runtime.Serialization.DataMemberAttribute(Order:=0)> Public clientUserDto As mseUserDto
        <System.Runtime.Serialization.DataMemberAttribute(Order:=1)> Public clientBF3AutoSpotMacro As mseBF3AutoSpotMacroDto
    End Class
    
    <System.ServiceModel.MessageContractAttribute(IsWrapped:=false)> Public Class LiveUpdatemseBF3AutoSpotMacroRequest
        <System.ServiceModel.MessageBodyMemberAttribute(Name:="LiveUpdatemseBF3AutoSpotMacro", [Namespace]:="http://tempuri.org/", Order:=0)> Public Body As LiveUpdatemseBF3AutoSpotMacroRequestBody
    End Class
    
    <System.Runtime.Serialization.DataContractAttribute([Namespace]:="http://tempuri.org/")> Public Class LiveUpdatemseBF3AutoSpotMacroRequestBody
        <System.Runtime.Serialization.DataMemberAttribute(Order:=0)> Public clientUserDto As mseUserDto
        <System.Runtime.Serialization.DataMemberAttribute(Order:=1)> Public clientBF3AutoSpotMacro As mseBF3AutoSpotMacroDto
    End Class
    
    <System.ServiceModel.MessageContractAttribute(IsWrapped:=false)> Public Class UpdatemseBF3TurnMacroRequest
        <System.ServiceModel.MessageBodyMemberAttribute(Name:="UpdatemseBF3TurnMacro", [Namespace]:="http://tempuri.org/", Order:=0)> Public Body As UpdatemseBF3TurnMacroRequestBody
    End Class
    
    <System.Runtime.Serialization.DataContractAttribute([Namespace]:="http://tempuri.org/")> Public Class UpdatemseBF3TurnMacroRequestBody
        <System.Runtime.Serialization.DataMemberAttribute(Order:=0)> Public clientUserDto As mseUserDto
        <System.Runtime.Serialization.DataMemberAttribute(Order:=1)> Public clientBF3TurnMacro As mseBF3TurnMacroDto
    End Class
    
    <System.ServiceModel.MessageContractAttribute(IsWrapped:=false)> Public Class LiveUpdatemseBF3TurnMacroRequest
        <System.ServiceModel.MessageBodyMemberAttribute(Name:="LiveUpdatemseBF3TurnMacro", [Namespace]:="http://tempuri.org/", Order:=0)> Public Body As LiveUpdatemseBF3TurnMacroRequestBody
    End Class
    
    <System.Runtime.Serialization.DataContractAttribute([Namespace]:="http://tempuri.org/")> Public Class LiveUpdatemseBF3TurnMacroRequestBody
        <System.Runtime.Serialization.DataMemberAttribute(Order:=0)> Public clientUserDto As mseUserDto
        <System.Runtime.Serialization.DataMemberAttribute(Order:=1)> Public clientBF3TurnMacro As mseBF3TurnMacroDto
    End Class
    
    <System.ServiceModel.MessageContractAttribute(IsWrapped:=false)> Public Class getmseBFHMacroRequest
        <System.ServiceModel.MessageBodyMemberAttribute(Name:="getmseBFHMacro", [Namespace]:="http://tempuri.org/", Order:=0)> Public Body As getmseBFHMacroRequestBody
    End Class
    
    <System.Runtime.Serialization.DataContractAttribute([Namespace]:="http://tempuri.org/")> Public Class getmseBFHMacroRequestBody
        <System.Runtime.Serialization.DataMemberAttribute(Order:=0)> Public clientUserDto As mseUserDto
    End Class
    
    <System.ServiceModel.MessageContractAttribute(IsWrapped:=false)> Public Class getmseBFHProfileRequest
        <System.ServiceModel.MessageBodyMemberAttribute(Name:="getmseBFHProfile", [Namespace]:="http://tempuri.org/", Order:=0)> Public Body As getmseBFHProfileRequestBody
    End Class
    
    <System.Runtime.Serialization.DataContractAttribute([Namespace]:="http://tempuri.org/")> Public Class getmseBFHProfileRequestBody
        <System.Runtime.Serialization.DataMemberAttribute(Order:=0)> Public clientUserDto As mseUserDto
    End Class
    
    <System.ServiceModel.MessageContractAttribute(IsWrapped:=false)> Public Class getmseBFHClassRequest
        <System.ServiceModel.MessageBodyMemberAttribute(Name:="getmseBFHClass", [Namespace]:="http://tempuri.org/", Order:=0)> Public Body As getmseBFHClassRequestBody
    End Class
    
    <System.Runtime.Serialization.DataContractAttribute([Namespace]:="http://tempuri.org/")> Public Class getmseBFHClassRequestBody
        <System.Runtime.Serialization.DataMemberAttribute(Order:=0)> Public clientUserDto As mseUserDto
    End Class
    
    <System.ServiceModel.MessageContractAttribute(IsWrapped:=false)> Public Class getmseBFHWeaponRequest
        <System.ServiceModel.MessageBodyMemberAttribute(Name:="getmseBFHWeapon", [Namespace]:="http://tempuri.org/", Order:=0)> Public Body As getmseBFHWeaponRequestBody
    End Class
    
    <System.Runtime.Serialization.DataContractAttribute([Namespace]:="http://tempuri.org/")> Public Class getmseBFHWeaponRequestBody
        <System.Runtime.Serialization.DataMemberAttribute(Order:=0)> Public clientUserDto As mseUserDto
    End Class
    
    <System.ServiceModel.MessageContractAttribute(IsWrapped:=false)> Public Class getmseBFHUserOptionRequest
        <System.ServiceModel.MessageBodyMemberAttribute(Name:="getmseBFHUserOption", [Namespace]:="http://tempuri.org/", Order:=0)> Public Body As getmseBFHUserOptionRequestBody
    End Class
    
    <System.Runtime.Serialization.DataContractAttribute([Namespace]:="http://tempuri.org/")> Public Class getmseBFHUserOptionRequestBody
        <System.Runtime.Serialization.DataMemberAttribute(Order:=0)> Public clientUserDto As mseUserDto
    End Class
    
    <System.ServiceModel.MessageContractAttribute(IsWrapped:=false)> Public Class getmseBFHReviveMacroRequest
        <System.ServiceModel.MessageBodyMemberAttribute(Name:="getmseBFHReviveMacro", [Namespace]:="http://tempuri.org/", Order:=0)> Public Body As getmseBFHReviveMacroRequestBody
    End Class
    
    <System.Runtime.Serialization.DataContractAttribute([Namespace]:="http://tempuri.org/")> Public Class getmseBFHReviveMacroRequestBody
        <System.Runtime.Serialization.DataMemberAttribute(Order:=0)> Public clientUserDto As mseUserDto
    End Class
    
    <System.ServiceModel.MessageContractAttribute(IsWrapped:=false)> Public Class getmseBFHAutoSpotMacroRequest
        <System.ServiceModel.MessageBodyMemberAttribute(Name:="getmseBFHAutoSpotMacro", [Namespace]:="http://tempuri.org/", Order:=0)> Public Body As getmseBFHAutoSpotMacroRequestBody
    End Class
    
    <System.Runtime.Serialization.DataContractAttribute([Namespace]:="http://tempuri.org/")> Public Class getmseBFHAutoSpotMacroRequestBody
        <System.Runtime.Serialization.DataMemberAttribute(Order:=0)> Public clientUserDto As mseUserDto
    End Class
    
    <System.ServiceModel.MessageContractAttribute(IsWrapped:=false)> Public Class getmseBFHTurnMacroRequest
        <System.ServiceModel.MessageBodyMemberAttribute(Name:="getmseBFHTurnMacro", [Namespace]:="http://tempuri.org/", Order:=0)> Public Body As getmseBFHTurnMacroRequestBody
    End Class
    
    <System.Runtime.Serialization.DataContractAttribute([Namespace]:="http://tempuri.org/")> Public Class getmseBFHTurnMacroRequestBody
        <System.Runtime.Serialization.DataMemberAttribute(Order:=0)> Public clientUserDto As mseUserDto
    End Class
    
    <System.ServiceModel.MessageContractAttribute(IsWrapped:=false)> Public Class getmseBFHKeyBindingRequest
        <System.ServiceModel.MessageBodyMemberAttribute(Name:="getmseBFHKeyBinding", [Namespace]:="http://tempuri.org/", Order:=0)> Public Body As getmseBFHKeyBindingRequestBody
    End Class
    
    <System.Runtime.Serialization.DataContractAttribute([Namespace]:="http://tempuri.org/")> Public Class getmseBFHKeyBindingRequestBody
        <System.Runtime.Serialization.DataMemberAttribute(Order:=0)> Public clientUserDto As mseUserDto
    End Class
    
    <System.ServiceModel.MessageContractAttribute(IsWrapped:=false)> Public Class getmseBFHWeaponxClassRequest
        <System.ServiceModel.MessageBodyMemberAttribute(Name:="getmseBFHWeaponxClass", [Namespace]:="http://tempuri.org/", Order:=0)> Public Body As getmseBFHWeaponxClassRequestBody
    End Class
    
    <System.Runtime.Serialization.DataContractAttribute([Namespace]:="http://tempuri.org/")> Public Class getmseBFHWeaponxClassRequestBody
        <System.Runtime.Serialization.DataMemberAttribute(Order:=0)> Public clientUserDto As mseUserDto
        <System.Runtime.Serialization.DataMemberAttribute(Order:=1)> Public _idClass As Integer
        <System.Runtime.Serialization.DataMemberAttribute(Order:=2)> Public _isprimary As Boolean
    End Class
    
    <System.ServiceModel.MessageContractAttribute(IsWrapped:=false)> Public Class UpdatemseBFHKeyBindingRequest
        <System.ServiceModel.MessageBodyMemberAttribute(Name:="UpdatemseBFHKeyBinding", [Namespace]:="http://tempuri.org/", Order:=0)> Public Body As UpdatemseBFHKeyBindingRequestBody
    End Class
    
    <System.Runtime.Serialization.DataContractAttribute([Namespace]:="http://tempuri.org/")> Public Class UpdatemseBFHKeyBindingRequestBody
        <System.Runtime.Serialization.DataMemberAttribute(Order:=0)> Public clientUserDto As mseUserDto
        <System.Runtime.Serialization.DataMemberAttribute(Order:=1)> Public clientKeyBinding As mseBFHKeyBindingDto
    End Class
    
    <System.ServiceModel.MessageContractAttribute(IsWrapped:=false)> Public Class UpdatemseBFHMacroRequest
        <System.ServiceModel.MessageBodyMemberAttribute(Name:="UpdatemseBFHMacro", [Namespace]:="http://tempuri.org/", Order:=0)> Public Body As UpdatemseBFHMacroRequestBody
    End Class
    
    <System.Runtime.Serialization.DataContractAttribute([Namespace]:="http://tempuri.org/")> Public Class UpdatemseBFHMacroRequestBody
        <System.Runtime.Serialization.DataMemberAttribute(Order:=0)> Public clientUserDto As mseUserDto
        <System.Runtime.Serialization.DataMemberAttribute(Order:=1)> Public clientBFHMacro As mseBFHMacroDto
    End Class
    
    <System.ServiceModel.MessageContractAttribute(IsWrapped:=false)> Public Class LiveUpdatemseBFHMacroRequest
        <System.ServiceModel.MessageBodyMemberAttribute(Name:="LiveUpdatemseBFHMacro", [Namespace]:="http://tempuri.org/", Order:=0)> Public Body As LiveUpdatemseBFHMacroRequestBody
    End Class
    
    <System.Runtime.Serialization.DataContractAttribute([Namespace]:="http://tempuri.org/")> Public Class LiveUpdatemseBFHMacroRequestBody
        <System.Runtime.Serialization.DataMemberAttribute(Order:=0)> Public clientUserDto As mseUserDto
        <System.Runtime.Serialization.DataMemberAttribute(Order:=1)> Public clientBFHMacro As mseBFHMacroDto
    End Class
    
    <System.ServiceModel.MessageContractAttribute(IsWrapped:=false)> Public Class UpdatemseBFHProfileRequest
        <System.ServiceModel.MessageBodyMemberAttribute(Name:="UpdatemseBFHProfile", [Namespace]:="http://tempuri.org/", Order:=0)> Public Body As UpdatemseBFHProfileRequestBody
    End Class
    
    <System.Runtime.Serialization.DataContractAttribute([Namespace]:="http://tempuri.org/")> Public Class UpdatemseBFHProfileRequestBody
        <System.Runtime.Serialization.DataMemberAttribute(Order:=0)> Public clientUserDto As mseUserDto
        <System.Runtime.Serialization.DataMemberAttribute(Order:=1)> Public clientBFHProfile As mseBFHProfileDto
    End Class
    
    <System.ServiceModel.MessageContractAttribute(IsWrapped:=false)> Public Class UpdatemseBFHUserOptionRequest
        <System.ServiceModel.MessageBodyMemberAttribute(Name:="UpdatemseBFHUserOption", [Namespace]:="http://tempuri.org/", Order:=0)> Public Body As UpdatemseBFHUserOptionRequestBody
    End Class
    
    <System.Runtime.Serialization.DataContractAttribute([Namespace]:="http://tempuri.org/")> Public Class UpdatemseBFHUserOptionRequestBody
        <System.Runtime.Serialization.DataMemberAttribute(Order:=0)> Public clientUserDto As mseUserDto
        <System.Runtime.Serialization.DataMemberAttribute(Order:=1)> Public clientBFHUserOption As mseBFHUserOptionDto
    End Class
    
    <System.ServiceModel.MessageContractAttribute(IsWrapped:=false)> Public Class LiveUpdatemseBFHUserOptionRequest
        <System.ServiceModel.MessageBodyMemberAttribute(Name:="LiveUpdatemseBFHUserOption", [Namespace]:="http://tempuri.org/", Order:=0)> Public Body As LiveUpdatemseBFHUserOptionRequestBody
    End Class
    
    <System.Runtime.Serialization.DataContractAttribute([Namespace]:="http://tempuri.org/")> Public Class LiveUpdatemseBFHUserOptionRequestBody
        <System.Runtime.Serialization.DataMemberAttribute(Order:=0)> Public clientUserDto As mseUserDto
        <System.Runtime.Serialization.DataMemberAttribute(Order:=1)> Public clientBFHUserOption As mseBFHUserOptionDto
    End Class
    
    <System.ServiceModel.MessageContractAttribute(IsWrapped:=false)> Public Class UpdatemseBFHReviveMacroRequest
        <System.ServiceModel.MessageBodyMemberAttribute(Name:="UpdatemseBFHReviveMacro", [Namespace]:="http://tempuri.org/", Order:=0)> Public Body As UpdatemseBFHReviveMacroRequestBody
    End Class
    
    <System.Runtime.Serialization.DataContractAttribute([Namespace]:="http://tempuri.org/")> Public Class UpdatemseBFHReviveMacroRequestBody
        <System.Runtime.Serialization.DataMemberAttribute(Order:=0)> Public clientUserDto As mseUserDto
        <System.Runtime.Serialization.DataMemberAttribute(Order:=1)> Public clientBFHReviveMacro As mseBFHReviveMacroDto
    End Class
    
    <System.ServiceModel.MessageContractAttribute(IsWrapped:=false)> Public Class LiveUpdatemseBFHReviveMacroRequest
        <System.ServiceModel.MessageBodyMemberAttribute(Name:="LiveUpdatemseBFHReviveMacro", [Namespace]:="http://tempuri.org/", Order:=0)> Public Body As LiveUpdatemseBFHReviveMacroRequestBody
    End Class
    
    <System.Runtime.Serialization.DataContractAttribute([Namespace]:="http://tempuri.org/")> Public Class LiveUpdatemseBFHReviveMacroRequestBody
        <System.Runtime.Serialization.DataMemberAttribute(Order:=0)> Public clientUserDto As mseUserDto
        <System.Runtime.Serialization.DataMemberAttribute(Order:=1)> Public clientBFHReviveMacro As mseBFHReviveMacroDto
    End Class
    
    <System.ServiceModel.MessageContractAttribute(IsWrapped:=false)> Public Class UpdatemseBFHAutoSpotMacroRequest
        <System.ServiceModel.MessageBodyMemberAttribute(Name:="UpdatemseBFHAutoSpotMacro", [Namespace]:="http://tempuri.org/", Order:=0)> Public Body As UpdatemseBFHAutoSpotMacroRequestBody
    End Class
    
    <System.Runtime.Serialization.DataContractAttribute([Namespace]:="http://tempuri.org/")> Public Class UpdatemseBFHAutoSpotMacroRequestBody
        <System.Runtime.Serialization.DataMemberAttribute(Order:=0)> Public clientUserDto As mseUserDto
        <System.Runtime.Serialization.DataMemberAttribute(Order:=1)> Public clientBFHAutoSpotMacro As mseBFHAutoSpotMacroDto
    End Class
    
    <System.ServiceModel.MessageContractAttribute(IsWrapped:=false)> Public Class LiveUpdatemseBFHAutoSpotMacroRequest
        <System.ServiceModel.MessageBodyMemberAttribute(Name:="LiveUpdatemseBFHAutoSpotMacro", [Namespace]:="http://tempuri.org/", Order:=0)> Public Body As LiveUpdatemseBFHAutoSpotMacroRequestBody
    End Class
    
    <System.Runtime.Serialization.DataContractAttribute([Namespace]:="http://tempuri.org/")> Public Class LiveUpdatemseBFHAutoSpotMacroRequestBody
        <System.Runtime.Serialization.DataMemberAttribute(Order:=0)> Public clientUserDto As mseUserDto
        <System.Runtime.Serialization.DataMemberAttribute(Order:=1)> Public clientBFHAutoSpotMacro As mseBFHAutoSpotMacroDto
    End Class
    
    <System.ServiceModel.MessageContractAttribute(IsWrapped:=false)> Public Class UpdatemseBFHTurnMacroRequest
        <System.ServiceModel.MessageBodyMemberAttribute(Name:="UpdatemseBFHTurnMacro", [Namespace]:="http://tempuri.org/", Order:=0)> Public Body As UpdatemseBFHTurnMacroRequestBody
    End Class
    
    <System.Runtime.Serialization.DataContractAttribute([Namespace]:="http://tempuri.org/")> Public Class UpdatemseBFHTurnMacroRequestBody
        <System.Runtime.Serialization.DataMemberAttribute(Order:=0)> Public clientUserDto As mseUserDto
        <System.Runtime.Serialization.DataMemberAttribute(Order:=1)> Public clientBFHTurnMacro As mseBFHTurnMacroDto
    End Class
    
    <System.ServiceModel.MessageContractAttribute(IsWrapped:=false)> Public Class LiveUpdatemseBFHTurnMacroRequest
        <System.ServiceModel.MessageBodyMemberAttribute(Name:="LiveUpdatemseBFHTurnMacro", [Namespace]:="http://tempuri.org/", Order:=0)> Public Body As LiveUpdatemseBFHTurnMacroRequestBody
    End Class
    
    <System.Runtime.Serialization.DataContractAttribute([Namespace]:="http://tempuri.org/")> Public Class LiveUpdatemseBFHTurnMacroRequestBody
        <System.Runtime.Serialization.DataMemberAttribute(Order:=0)> Public clientUserDto As mseUserDto
        <System.Runtime.Serialization.DataMemberAttribute(Order:=1)> Public clientBFHTurnMacro As mseBFHTurnMacroDto
    End Class
    
    <System.ServiceModel.MessageContractAttribute(IsWrapped:=false)> Public Class getmseCSGOMacroRequest
        <System.ServiceModel.MessageBodyMemberAttribute(Name:="getmseCSGOMacro", [Namespace]:="http://tempuri.org/", Order:=0)> Public Body As getmseCSGOMacroRequestBody
    End Class
    
    <System.Runtime.Serialization.DataContractAttribute([Namespace]:="http://tempuri.org/")> Public Class getmseCSGOMacroRequestBody
        <System.Runtime.Serialization.DataMemberAttribute(Order:=0)> Public clientUserDto As mseUserDto
    End Class
    
    <System.ServiceModel.MessageContractAttribute(IsWrapped:=false)> Public Class getmseCSGOProfileRequest
        <System.ServiceModel.MessageBodyMemberAttribute(Name:="getmseCSGOProfile", [Namespace]:="http://tempuri.org/", Order:=0)> Public Body As getmseCSGOProfileRequestBody
    End Class
    
    <System.Runtime.Serialization.DataContractAttribute([Namespace]:="http://tempuri.org/")> Public Class getmseCSGOProfileRequestBody
        <System.Runtime.Serialization.DataMemberAttribute(Order:=0)> Public clientUserDto As mseUserDto
    End Class
    
    <System.ServiceModel.MessageContractAttribute(IsWrapped:=false)> Public Class getmseCSGOClassRequest
        <System.ServiceModel.MessageBodyMemberAttribute(Name:="getmseCSGOClass", [Namespace]:="http://tempuri.org/", Order:=0)> Public Body As getmseCSGOClassRequestBody
    End Class
    
    <System.Runtime.Serialization.DataContractAttribute([Namespace]:="http://tempuri.org/")> Public Class getmseCSGOClassRequestBody
        <System.Runtime.Serialization.DataMemberAttribute(Order:=0)> Public clientUserDto As mseUserDto
    End Class
    
    <System.ServiceModel.MessageContractAttribute(IsWrapped:=false)> Public Class getmseCSGOWeaponRequest
        <System.ServiceModel.MessageBodyMemberAttribute(Name:="getmseCSGOWeapon", [Namespace]:="http://tempuri.org/", Order:=0)> Public Body As getmseCSGOWeaponRequestBody
    End Class
    
    <System.Runtime.Serialization.DataContractAttribute([Namespace]:="http://tempuri.org/")> Public Class getmseCSGOWeaponRequestBody
        <System.Runtime.Serialization.DataMemberAttribute(Order:=0)> Public clientUserDto As mseUserDto
    End Class
    
    <System.ServiceModel.MessageContractAttribute(IsWrapped:=false)> Public Class getmseCSGOUserOptionRequest
        <System.ServiceModel.MessageBodyMemberAttribute(Name:="getmseCSGOUserOption", [Namespace]:="http://tempuri.org/", Order:=0)> Public Body As getmseCSGOUserOptionRequestBody
    End Class
    
    <System.Runtime.Serialization.DataContractAttribute([Namespace]:="http://tempuri.org/")> Public Class getmseCSGOUserOptionRequestBody
        <System.Runtime.Serialization.DataMemberAttribute(Order:=0)> Public clientUserDto As mseUserDto
    End Class
    
    <System.ServiceModel.MessageContractAttribute(IsWrapped:=false)> Public Class getmseCSGOBunnyHopMacroRequest
        <System.ServiceModel.MessageBodyMemberAttribute(Name:="getmseCSGOBunnyHopMacro", [Namespace]:="http://tempuri.org/", Order:=0)> Public Body As getmseCSGOBunnyHopMacroRequestBody
    End Class
    
    <System.Runtime.Serialization.DataContractAttribute([Namespace]:="http://tempuri.org/")> Public Class getmseCSGOBunnyHopMacroRequestBody
        <System.Runtime.Serialization.DataMemberAttribute(Order:=0)> Public clientUserDto As mseUserDto
    End Class
    
    <System.ServiceModel.MessageContractAttribute(IsWrapped:=false)> Public Class getmseCSGOTurnMacroRequest
        <System.ServiceModel.MessageBodyMemberAttribute(Name:="getmseCSGOTurnMacro", [Namespace]:="http://tempuri.org/", Order:=0)> Public Body As getmseCSGOTurnMacroRequestBody
    End Class
    
    <System.Runtime.Serialization.DataContractAttribute([Namespace]:="http://tempuri.org/")> Public Class getmseCSGOTurnMacroRequestBody
        <System.Runtime.Serialization.DataMemberAttribute(Order:=0)> Public clientUserDto As mseUserDto
    End Class
    
    <System.ServiceModel.MessageContractAttribute(IsWrapped:=false)> Public Class getmseCSGOKeyBindingRequest
        <System.ServiceModel.MessageBodyMemberAttribute(Name:="getmseCSGOKeyBinding", [Namespace]:="http://tempuri.org/", Order:=0)> Public Body As getmseCSGOKeyBindingRequestBody
    End Class
    
    <System.Runtime.Serialization.DataContractAttribute([Namespace]:="http://tempuri.org/")> Public Class getmseCSGOKeyBindingRequestBody
        <System.Runtime.Serialization.DataMemberAttribute(Order:=0)> Public clientUserDto As mseUserDto
    End Class
    
    <System.ServiceModel.MessageContractAttribute(IsWrapped:=false)> Public Class getmseBF4WeaponRequest
        <System.ServiceModel.MessageBodyMemberAttribute(Name:="getmseBF4Weapon", [Namespace]:="http://tempuri.org/", Order:=0)> Public Body As getmseBF4WeaponRequestBody
    End Class
    
    <System.Runtime.Serialization.DataContractAttribute([Namespace]:="http://tempuri.org/")> Public Class getmseBF4WeaponRequestBody
        <System.Runtime.Serialization.DataMemberAttribute(Order:=0)> Public clientUserDto As mseUserDto
    End Class
    
    <System.ServiceModel.MessageContractAttribute(IsWrapped:=false)> Public Class getmseBF4UserOptionRequest
        <System.ServiceModel.MessageBodyMemberAttribute(Name:="getmseBF4UserOption", [Namespace]:="http://tempuri.org/", Order:=0)> Public Body As getmseBF4UserOptionRequestBody
    End Class
    
    <System.Runtime.Serialization.DataContractAttribute([Namespace]:="http://tempuri.org/")> Public Class getmseBF4UserOptionRequestBody
        <System.Runtime.Serialization.DataMemberAttribute(Order:=0)> Public clientUserDto As mseUserDto
    End Class
    
    <System.ServiceModel.MessageContractAttribute(IsWrapped:=false)> Public Class getmseBF4ReviveMacroRequest
        <System.ServiceModel.MessageBodyMemberAttribute(Name:="getmseBF4ReviveMacro", [Namespace]:="http://tempuri.org/", Order:=0)> Public Body As getmseBF4ReviveMacroRequestBody
    End Class
    
    <System.Runtime.Serialization.DataContractAttribute([Namespace]:="http://tempuri.org/")> Public Class getmseBF4ReviveMacroRequestBody
        <System.Runtime.Serialization.DataMemberAttribute(Order:=0)> Public clientUserDto As mseUserDto
    End Class
    
    <System.ServiceModel.MessageContractAttribute(IsWrapped:=false)> Public Class getmseBF4AutoSpotMacroRequest
        <System.ServiceModel.MessageBodyMemberAttribute(Name:="getmseBF4AutoSpotMacro", [Namespace]:="http://tempuri.org/", Order:=0)> Public Body As getmseBF4AutoSpotMacroRequestBody
    End Class
    
    <System.Runtime.Serialization.DataContractAttribute([Namespace]:="http://tempuri.org/")> Public Class getmseBF4AutoSpotMacroRequestBody
        <System.Runtime.Serialization.DataMemberAttribute(Order:=0)> Public clientUserDto As mseUserDto
    End Class
    
    <System.ServiceModel.MessageContractAttribute(IsWrapped:=false)> Public Class getmseBF4TurnMacroRequest
        <System.ServiceModel.MessageBodyMemberAttribute(Name:="getmseBF4TurnMacro", [Namespace]:="http://tempuri.org/", Order:=0)> Public Body As getmseBF4TurnMacroRequestBody
    End Class
    
    <System.Runtime.Serialization.DataContractAttribute([Namespace]:="http://tempuri.org/")> Public Class getmseBF4TurnMacroRequestBody
        <System.Runtime.Serialization.DataMemberAttribute(Order:=0)> Public clientUserDto As mseUserDto
    End Class
    
    <System.ServiceModel.MessageContractAttribute(IsWrapped:=false)> Public Class getmseBF4KeyBindingRequest
        <System.ServiceModel.MessageBodyMemberAttribute(Name:="getmseBF4KeyBinding", [Namespace]:="http://tempuri.org/", Order:=0)> Public Body As getmseBF4KeyBindingRequestBody
    End Class
    
    <System.Runtime.Serialization.DataContractAttribute([Namespace]:="http://tempuri.org/")> Public Class getmseBF4KeyBindingRequestBody
        <System.Runtime.Serialization.DataMemberAttribute(Order:=0)> Public clientUserDto As mseUserDto
    End Class
    
    <System.ServiceModel.MessageContractAttribute(IsWrapped:=false)> Public Class getmseBF4WeaponxClassRequest
        <System.ServiceModel.MessageBodyMemberAttribute(Name:="getmseBF4WeaponxClass", [Namespace]:="http://tempuri.org/", Order:=0)> Public Body As getmseBF4WeaponxClassRequestBody
    End Class
    
    <System.Runtime.Serialization.DataContractAttribute([Namespace]:="http://tempuri.org/")> Public Class getmseBF4WeaponxClassRequestBody
        <System.Runtime.Serialization.DataMemberAttribute(Order:=0)> Public clientUserDto As mseUserDto
        <System.Runtime.Serialization.DataMemberAttribute(Order:=1)> Public _idClass As Integer
        <System.Runtime.Serialization.DataMemberAttribute(Order:=2)> Public _isprimary As Boolean
    End Class
    
    <System.ServiceModel.MessageContractAttribute(IsWrapped:=false)> Public Class UpdatemseBF4KeyBindingRequest
        <System.ServiceModel.MessageBodyMemberAttribute(Name:="UpdatemseBF4KeyBinding", [Namespace]:="http://tempuri.org/", Order:=0)> Public Body As UpdatemseBF4KeyBindingRequestBody
    End Class
    
    <System.Runtime.Serialization.DataContractAttribute([Namespace]:="http://tempuri.org/")> Public Class UpdatemseBF4KeyBindingRequestBody
        <System.Runtime.Serialization.DataMemberAttribute(Order:=0)> Public clientUserDto As mseUserDto
        <System.Runtime.Serialization.DataMemberAttribute(Order:=1)> Public clientKeyBinding As mseBF4KeyBindingDto
    End Class
    
    <System.ServiceModel.MessageContractAttribute(IsWrapped:=false)> Public Class UpdatemseBF4MacroRequest
        <System.ServiceModel.MessageBodyMemberAttribute(Name:="UpdatemseBF4Macro", [Namespace]:="http://tempuri.org/", Order:=0)> Public Body As UpdatemseBF4MacroRequestBody
    End Class
    
    <System.Runtime.Serialization.DataContractAttribute([Namespace]:="http://tempuri.org/")> Public Class UpdatemseBF4MacroRequestBody
        <System.Runtime.Serialization.DataMemberAttribute(Order:=0)> Public clientUserDto As mseUserDto
        <System.Runtime.Serialization.DataMemberAttribute(Order:=1)> Public clientBF4Macro As mseBF4MacroDto
    End Class
    
    <System.ServiceModel.MessageContractAttribute(IsWrapped:=false)> Public Class LiveUpdatemseBF4MacroRequest
        <System.ServiceModel.MessageBodyMemberAttribute(Name:="LiveUpdatemseBF4Macro", [Namespace]:="http://tempuri.org/", Order:=0)> Public Body As LiveUpdatemseBF4MacroRequestBody
    End Class
    
    <System.Runtime.Serialization.DataContractAttribute([Namespace]:="http://tempuri.org/")> Public Class LiveUpdatemseBF4MacroRequestBody
        <System.Runtime.Serialization.DataMemberAttribute(Order:=0)> Public clientUserDto As mseUserDto
        <System.Runtime.Serialization.DataMemberAttribute(Order:=1)> Public clientBF4Macro As mseBF4MacroDto
    End Class
    
    <System.ServiceModel.MessageContractAttribute(IsWrapped:=false)> Public Class UpdatemseBF4ProfileRequest
        <System.ServiceModel.MessageBodyMemberAttribute(Name:="UpdatemseBF4Profile", [Namespace]:="http://tempuri.org/", Order:=0)> Public Body As UpdatemseBF4ProfileRequestBody
    End Class
    
    <System.Runtime.Serialization.DataContractAttribute([Namespace]:="http://tempuri.org/")> Public Class UpdatemseBF4ProfileRequestBody
        <System.Runtime.Serialization.DataMemberAttribute(Order:=0)> Public clientUserDto As mseUserDto
        <System.Runtime.Serialization.DataMemberAttribute(Order:=1)> Public clientBF4Profile As mseBF4ProfileDto
    End Class
    
    <System.ServiceModel.MessageContractAttribute(IsWrapped:=false)> Public Class UpdatemseBF4UserOptionRequest
        <System.ServiceModel.MessageBodyMemberAttribute(Name:="UpdatemseBF4UserOption", [Namespace]:="http://tempuri.org/", Order:=0)> Public Body As UpdatemseBF4UserOptionRequestBody
    End Class
    
    <System.Runtime.Serialization.DataContractAttribute([Namespace]:="http://tempuri.org/")> Public Class UpdatemseBF4UserOptionRequestBody
        <System.Runtime.Serialization.DataMemberAttribute(Order:=0)> Public clientUserDto As mseUserDto
        <System.Runtime.Serialization.DataMemberAttribute(Order:=1)> Public clientBF4UserOption As mseBF4UserOptionDto
    End Class
    
    <System.ServiceModel.MessageContractAttribute(IsWrapped:=false)> Public Class LiveUpdatemseBF4UserOptionRequest
        <System.ServiceModel.MessageBodyMemberAttribute(Name:="LiveUpdatemseBF4UserOption", [Namespace]:="http://tempuri.org/", Order:=0)> Public Body As LiveUpdatemseBF4UserOptionRequestBody
    End Class
    
    <System.Runtime.Serialization.DataContractAttribute([Namespace]:="http://tempuri.org/")> Public Class LiveUpdatemseBF4UserOptionRequestBody
        <System.Runtime.Serialization.DataMemberAttribute(Order:=0)> Public clientUserDto As mseUserDto
        <System.Runtime.Serialization.DataMemberAttribute(Order:=1)> Public clientBF4UserOption As mseBF4UserOptionDto
    End Class
    
    <System.ServiceModel.MessageContractAttribute(IsWrapped:=false)> Public Class UpdatemseBF4ReviveMacroRequest
        <System.ServiceModel.MessageBodyMemberAttribute(Name:="UpdatemseBF4ReviveMacro", [Namespace]:="http://tempuri.org/", Order:=0)> Public Body As UpdatemseBF4ReviveMacroRequestBody
    End Class
    
    <System.Runtime.Serialization.DataContractAttribute([Namespace]:="http://tempuri.org/")> Public Class UpdatemseBF4ReviveMacroRequestBody
        <System.Runtime.Serialization.DataMemberAttribute(Order:=0)> Public clientUserDto As mseUserDto
        <System.Runtime.Serialization.DataMemberAttribute(Order:=1)> Public clientBF4ReviveMacro As mseBF4ReviveMacroDto
    End Class
    
    <System.ServiceModel.MessageContractAttribute(IsWrapped:=false)> Public Class LiveUpdatemseBF4ReviveMacroRequest
        <System.ServiceModel.MessageBodyMemberAttribute(Name:="LiveUpdatemseBF4ReviveMacro", [Namespace]:="http://tempuri.org/", Order:=0)> Public Body As LiveUpdatemseBF4ReviveMacroRequestBody
    End Class
    
    <System.Runtime.Serialization.DataContractAttribute([Namespace]:="http://tempuri.org/")> Public Class LiveUpdatemseBF4ReviveMacroRequestBody
        <System.Runtime.Serialization.DataMemberAttribute(Order:=0)> Public clientUserDto As mseUserDto
        <System.Runtime.Serialization.DataMemberAttribute(Order:=1)> Public clientBF4ReviveMacro As mseBF4ReviveMacroDto
    End Class
    
    <System.ServiceModel.MessageContractAttribute(IsWrapped:=false)> Public Class UpdatemseBF4AutoSpotMacroRequest
        <System.ServiceModel.MessageBodyMemberAttribute(Name:="UpdatemseBF4AutoSpotMacro", [Namespace]:="http://tempuri.org/", Order:=0)> Public Body As UpdatemseBF4AutoSpotMacroRequestBody
    End Class
    
    <System.Runtime.Serialization.DataContractAttribute([Namespace]:="http://tempuri.org/")> Public Class UpdatemseBF4AutoSpotMacroRequestBody
        <System.Runtime.Serialization.DataMemberAttribute(Order:=0)> Public clientUserDto As mseUserDto
        <System.Runtime.Serialization.DataMemberAttribute(Order:=1)> Public clientBF4AutoSpotMacro As mseBF4AutoSpotMacroDto
    End Class
    
    <System.ServiceModel.MessageContractAttribute(IsWrapped:=false)> Public Class LiveUpdatemseBF4AutoSpotMacroRequest
        <System.ServiceModel.MessageBodyMemberAttribute(Name:="LiveUpdatemseBF4AutoSpotMacro", [Namespace]:="http://tempuri.org/", Order:=0)> Public Body As LiveUpdatemseBF4AutoSpotMacroRequestBody
    End Class
    
    <System.Runtime.Serialization.DataContractAttribute([Namespace]:="http://tempuri.org/")> Public Class LiveUpdatemseBF4AutoSpotMacroRequestBody
        <System.Runtime.Serialization.DataMemberAttribute(Order:=0)> Public clientUserDto As mseUserDto
        <System.Runtime.Serialization.DataMemberAttribute(Order:=1)> Public clientBF4AutoSpotMacro As mseBF4AutoSpotMacroDto
    End Class
    
    <System.ServiceModel.MessageContractAttribute(IsWrapped:=false)> Public Class UpdatemseBF4TurnMacroRequest
        <System.ServiceModel.MessageBodyMemberAttribute(Name:="UpdatemseBF4TurnMacro", [Namespace]:="http://tempuri.org/", Order:=0)> Public Body As UpdatemseBF4TurnMacroRequestBody
    End Class
    
    <System.Runtime.Serialization.DataContractAttribute([Namespace]:="http://tempuri.org/")> Public Class UpdatemseBF4TurnMacroRequestBody
        <System.Runtime.Serialization.DataMemberAttribute(Order:=0)> Public clientUserDto As mseUserDto
        <System.Runtime.Serialization.DataMemberAttribute(Order:=1)> Public clientBF4TurnMacro As mseBF4TurnMacroDto
    End Class
    
    <System.ServiceModel.MessageContractAttribute(IsWrapped:=false)> Public Class LiveUpdatemseBF4TurnMacroRequest
        <System.ServiceModel.MessageBodyMemberAttribute(Name:="LiveUpdatemseBF4TurnMacro", [Namespace]:="http://tempuri.org/", Order:=0)> Public Body As LiveUpdatemseBF4TurnMacroRequestBody
    End Class
    
    <System.Runtime.Serialization.DataContractAttribute([Namespace]:="http://tempuri.org/")> Public Class LiveUpdatemseBF4TurnMacroRequestBody
        <System.Runtime.Serialization.DataMemberAttribute(Order:=0)> Public clientUserDto As mseUserDto
        <System.Runtime.Serialization.DataMemberAttribute(Order:=1)> Public clientBF4TurnMacro As mseBF4TurnMacroDto
    End Class
    
    <System.ServiceModel.MessageContractAttribute(IsWrapped:=false)> Public Class getmseBF3MacroRequest
        <System.ServiceModel.MessageBodyMemberAttribute(Name:="getmseBF3Macro", [Namespace]:="http://tempuri.org/", Order:=0)> Public Body As getmseBF3MacroRequestBody
    End Class
    
    <System.Runtime.Serialization.DataContractAttribute([Namespace]:="http://tempuri.org/")> Public Class getmseBF3MacroRequestBody
        <System.Runtime.Serialization.DataMemberAttribute(Order:=0)> Public clientUserDto As mseUserDto
    End Class
    
    <System.ServiceModel.MessageContractAttribute(IsWrapped:=false)> Public Class getmseBF3ProfileRequest
        <System.ServiceModel.MessageBodyMemberAttribute(Name:="getmseBF3Profile", [Namespace]:="http://tempuri.org/", Order:=0)> Public Body As getmseBF3ProfileRequestBody
    End Class
    
    <System.Runtime.Serialization.DataContractAttribute([Namespace]:="http://tempuri.org/")> Public Class getmseBF3ProfileRequestBody
        <System.Runtime.Serialization.DataMemberAttribute(Order:=0)> Public clientUserDto As mseUserDto
    End Class
    
    <System.ServiceModel.MessageContractAttribute(IsWrapped:=false)> Public Class getmseBF3ClassRequest
        <System.ServiceModel.MessageBodyMemberAttribute(Name:="getmseBF3Class", [Namespace]:="http://tempuri.org/", Order:=0)> Public Body As getmseBF3ClassRequestBody
    End Class
    
    <System.Runtime.Serialization.DataContractAttribute([Namespace]:="http://tempuri.org/")> Public Class getmseBF3ClassRequestBody
        <System.Runtime.Serialization.DataMemberAttribute(Order:=0)> Public clientUserDto As mseUserDto
    End Class
    
    <System.ServiceModel.MessageContractAttribute(IsWrapped:=false)> Public Class getmseBF3WeaponRequest
        <System.ServiceModel.MessageBodyMemberAttribute(Name:="getmseBF3Weapon", [Namespace]:="http://tempuri.org/", Order:=0)> Public Body As getmseBF3WeaponRequestBody
    End Class
    
    <System.Runtime.Serialization.DataContractAttribute([Namespace]:="http://tempuri.org/")> Public Class getmseBF3WeaponRequestBody
        <System.Runtime.Serialization.DataMemberAttribute(Order:=0)> Public clientUserDto As mseUserDto
    End Class
    
    <System.ServiceModel.MessageContractAttribute(IsWrapped:=false)> Public Class getmseBF3UserOptionRequest
        <System.ServiceModel.MessageBodyMemberAttribute(Name:="getmseBF3UserOption", [Namespace]:="http://tempuri.org/", Order:=0)> Public Body As getmseBF3UserOptionRequestBody
    End Class
    
    <System.Runtime.Serialization.DataContractAttribute([Namespace]:="http://tempuri.org/")> Public Class getmseBF3UserOptionRequestBody
        <System.Runtime.Serialization.DataMemberAttribute(Order:=0)> Public clientUserDto As mseUserDto
    End Class
    
    <System.ServiceModel.MessageContractAttribute(IsWrapped:=false)> Public Class getmseBF3ReviveMacroRequest
        <System.ServiceModel.MessageBodyMemberAttribute(Name:="getmseBF3ReviveMacro", [Namespace]:="http://tempuri.org/", Order:=0)> Public Body As getmseBF3ReviveMacroRequestBody
    End Class
    
    <System.Runtime.Serialization.DataContractAttribute([Namespace]:="http://tempuri.org/")> Public Class getmseBF3ReviveMacroRequestBody
        <System.Runtime.Serialization.DataMemberAttribute(Order:=0)> Public clientUserDto As mseUserDto
    End Class
    
    <System.ServiceModel.MessageContractAttribute(IsWrapped:=false)> Public Class getmseBF3AutoSpotMacroRequest
        <System.ServiceModel.MessageBodyMemberAttribute(Name:="getmseBF3AutoSpotMacro", [Namespace]:="http://tempuri.org/", Order:=0)> Public Body As getmseBF3AutoSpotMacroRequestBody
    End Class
    
    <System.Runtime.Serialization.DataContractAttribute([Namespace]:="http://tempuri.org/")> Public Class getmseBF3AutoSpotMacroRequestBody
        <System.Runtime.Serialization.DataMemberAttribute(Order:=0)> Public clientUserDto As mseUserDto
    End Class
    
    <System.ServiceModel.MessageContractAttribute(IsWrapped:=false)> Public Class getmseBF3TurnMacroRequest
        <System.ServiceModel.MessageBodyMemberAttribute(Name:="getmseBF3TurnMacro", [Namespace]:="http://tempuri.org/", Order:=0)> Public Body As getmseBF3TurnMacroRequestBody
    End Class
    
    <System.Runtime.Serialization.DataContractAttribute([Namespace]:="http://tempuri.org/")> Public Class getmseBF3TurnMacroRequestBody
        <System.Runtime.Serialization.DataMemberAttribute(Order:=0)> Public clientUserDto As mseUserDto
    End Class
    
    <System.ServiceModel.MessageContractAttribute(IsWrapped:=false)> Public Class getmseBF3KeyBindingRequest
        <System.ServiceModel.MessageBodyMemberAttribute(Name:="getmseBF3KeyBinding", [Namespace]:="http://tempuri.org/", Order:=0)> Public Body As getmseBF3KeyBindingRequestBody
    End Class
    
    <System.Runtime.Serialization.DataContractAttribute([Namespace]:="http://tempuri.org/")> Public Class getmseBF3KeyBindingRequestBody
        <System.Runtime.Serialization.DataMemberAttribute(Order:=0)> Public clientUserDto As mseUserDto
    End Class
    
    <System.ServiceModel.MessageContractAttribute(IsWrapped:=false)> Public Class getmseBF3WeaponxClassRequest
        <System.ServiceModel.MessageBodyMemberAttribute(Name:="getmseBF3WeaponxClass", [Namespace]:="http://tempuri.org/", Order:=0)> Public Body As getmseBF3WeaponxClassRequestBody
    End Class
    
    <System.Runtime.Serialization.DataContractAttribute([Namespace]:="http://tempuri.org/")> Public Class getmseBF3WeaponxClassRequestBody
        <System.Runtime.Serialization.DataMemberAttribute(Order:=0)> Public clientUserDto As mseUserDto
        <System.Runtime.Serialization.DataMemberAttribute(Order:=1)> Public _idClass As Integer
        <System.Runtime.Serialization.DataMemberAttribute(Order:=2)> Public _isprimary As Boolean
    End Class
    
    <System.ServiceModel.MessageContractAttribute(IsWrapped:=false)> Public Class UpdatemseBF3KeyBindingRequest
        <System.ServiceModel.MessageBodyMemberAttribute(Name:="UpdatemseBF3KeyBinding", [Namespace]:="http://tempuri.org/", Order:=0)> Public Body As UpdatemseBF3KeyBindingRequestBody
    End Class
    
    <System.Runtime.Serialization.DataContractAttribute([Namespace]:="http://tempuri.org/")> Public Class UpdatemseBF3KeyBindingRequestBody
        <System.Runtime.Serialization.DataMemberAttribute(Order:=0)> Public clientUserDto As mseUserDto
        <System.Runtime.Serialization.DataMemberAttribute(Order:=1)> Public clientKeyBinding As mseBF3KeyBindingDto
    End Class
    
    <System.ServiceModel.MessageContractAttribute(IsWrapped:=false)> Public Class UpdatemseBF3MacroRequest
        <System.ServiceModel.MessageBodyMemberAttribute(Name:="UpdatemseBF3Macro", [Namespace]:="http://tempuri.org/", Order:=0)> Public Body As UpdatemseBF3MacroRequestBody
    End Class
    
    <System.Runtime.Serialization.DataContractAttribute([Namespace]:="http://tempuri.org/")> Public Class UpdatemseBF3MacroRequestBody
        <System.Runtime.Serialization.DataMemberAttribute(Order:=0)> Public clientUserDto As mseUserDto
        <System.Runtime.Serialization.DataMemberAttribute(Order:=1)> Public clientBF3Macro As mseBF3MacroDto
    End Class
    
    <System.ServiceModel.MessageContractAttribute(IsWrapped:=false)> Public Class LiveUpdatemseBF3MacroRequest
        <System.ServiceModel.MessageBodyMemberAttribute(Name:="LiveUpdatemseBF3Macro", [Namespace]:="http://tempuri.org/", Order:=0)> Public Body As LiveUpdatemseBF3MacroRequestBody
    End Class
    
    <System.Runtime.Serialization.DataContractAttribute([Namespace]:="http://tempuri.org/")> Public Class LiveUpdatemseBF3MacroRequestBody
        <System.Runtime.Serialization.DataMemberAttribute(Order:=0)> Public clientUserDto As mseUserDto
        <System.Runtime.Serialization.DataMemberAttribute(Order:=1)> Public clientBF3Macro As mseBF3MacroDto
    End Class
    
    <System.ServiceModel.MessageContractAttribute(IsWrapped:=false)> Public Class mse_OpenSessionRequest
        <System.ServiceModel.MessageBodyMemberAttribute(Name:="mse_OpenSession", [Namespace]:="http://tempuri.org/", Order:=0)> Public Body As mse_OpenSessionRequestBody
    End Class
    
    <System.Runtime.Serialization.DataContractAttribute([Namespace]:="http://tempuri.org/")> Public Class mse_OpenSessionRequestBody
        <System.Runtime.Serialization.DataMemberAttribute(Order:=0)> Public clientUserDto As mseUserDto
    End Class
    
    <System.ServiceModel.MessageContractAttribute(IsWrapped:=false)> Public Class LoginRequest
        <System.ServiceModel.MessageBodyMemberAttribute(Name:="Login", [Namespace]:="http://tempuri.org/", Order:=0)> Public Body As LoginRequestBody
    End Class
    
    <System.Runtime.Serialization.DataContractAttribute([Namespace]:="http://tempuri.org/")> Public Class LoginRequestBody
        <System.Runtime.Serialization.DataMemberAttribute(Order:=0)> Public clientUserDto As mseUserDto
    End Class
    
    <System.ServiceModel.MessageContractAttribute(IsWrapped:=false)> Public Class LogoutRequest
        <System.ServiceModel.MessageBodyMemberAttribute(Name:="Logout", [Namespace]:="http://tempuri.org/", Order:=0)> Public Body As LogoutRequestBody
    End Class
    
    <System.Runtime.Serialization.DataContractAttribute([Namespace]:="http://tempuri.org/")> Public Class LogoutRequestBody
        <System.Runtime.Serialization.DataMemberAttribute(Order:=0)> Public clientUserDto As mseUserDto
    End Class
    
    <System.ServiceModel.MessageContractAttribute(IsWrapped:=false)> Public Class ResetHardwareLockedRequest
        <System.ServiceModel.MessageBodyMemberAttribute(Name:="ResetHardwareLocked", [Namespace]:="http://tempuri.org/", Order:=0)> Public Body As ResetHardwareLockedRequestBody
    End Class
    
    <System.Runtime.Serialization.DataContractAttribute([Namespace]:="http://tempuri.org/")> Public Class ResetHardwareLockedRequestBody
        <System.Runtime.Serialization.DataMemberAttribute(Order:=0)> Public clientUserDto As mseUserDto
        <System.Runtime.Serialization.DataMemberAttribute(Order:=1)> Public _userReason As String
    End Class
    
    <System.ServiceModel.MessageContractAttribute(IsWrapped:=false)> Public Class getMseGamesRequest
        <System.ServiceModel.MessageBodyMemberAttribute(Name:="getMseGames", [Namespace]:="http://tempuri.org/", Order:=0)> Public Body As getMseGamesRequestBody
    End Class
    
    <System.Runtime.Serialization.DataContractAttribute([Namespace]:="http://tempuri.org/")> Public Class getMseGamesRequestBody
        <System.Runtime.Serialization.DataMemberAttribute(Order:=0)> Public clientUserDto As mseUserDto
    End Class
    
    <System.ServiceModel.MessageContractAttribute(IsWrapped:=false)> Public Class getMseSupportedKeyboardsRequest
        <System.ServiceModel.MessageBodyMemberAttribute(Name:="getMseSupportedKeyboards", [Namespace]:="http://tempuri.org/", Order:=0)> Public Body As getMseSupportedKeyboardsRequestBody
    End Class
    
    <System.Runtime.Serialization.DataContractAttribute([Namespace]:="http://tempuri.org/")> Public Class getMseSupportedKeyboardsRequestBody
        <System.Runtime.Serialization.DataMemberAttribute(Order:=0)> Public clientUserDto As mseUserDto
    End Class
    
    <System.ServiceModel.MessageContractAttribute(IsWrapped:=false)> Public Class getMseSupportedMiceRequest
        <System.ServiceModel.MessageBodyMemberAttribute(Name:="getMseSupportedMice", [Namespace]:="http://tempuri.org/", Order:=0)> Public Body As getMseSupportedMiceRequestBody
    End Class
    
    <System.Runtime.Serialization.DataContractAttribute([Namespace]:="http://tempuri.org/")> Public Class getMseSupportedMiceRequestBody
        <System.Runtime.Serialization.DataMemberAttribute(Order:=0)> Public clientUserDto As mseUserDto
    End Class
    
    <System.ServiceModel.MessageContractAttribute(IsWrapped:=false)> Public Class getMseSupportedPadsRequest
        <System.ServiceModel.MessageBodyMemberAttribute(Name:="getMseSupportedPads", [Namespace]:="http://tempuri.org/", Order:=0)> Public Body As getMseSupportedPadsRequestBody
    End Class
    
    <System.Runtime.Serialization.DataContractAttribute([Namespace]:="http://tempuri.org/")> Public Class getMseSupportedPadsRequestBody
        <System.Runtime.Serialization.DataMemberAttribute(Order:=0)> Public clientUserDto As mseUserDto
    End Class
    
    <System.ServiceModel.MessageContractAttribute(IsWrapped:=false)> Public Class getMseSupportedControllersRequest
        <System.ServiceModel.MessageBodyMemberAttribute(Name:="getMseSupportedControllers", [Namespace]:="http://tempuri.org/", Order:=0)> Public Body As getMseSupportedControllersRequestBody
    End Class
    
    <System.Runtime.Serialization.DataContractAttribute([Namespace]:="http://tempuri.org/")> Public Class getMseSupportedControllersRequestBody
        <System.Runtime.Serialization.DataMemberAttribute(Order:=0)> Public clientUserDto As mseUserDto
    End Class
    
    <System.ServiceModel.MessageContractAttribute(IsWrapped:=false)> Public Class getMseKeyboardLayoutRequest
        <System.ServiceModel.MessageBodyMemberAttribute(Name:="getMseKeyboardLayout", [Namespace]:="http://tempuri.org/", Order:=0)> Public Body As getMseKeyboardLayoutRequestBody
    End Class
    
    <System.Runtime.Serialization.DataContractAttribute([Namespace]:="http://tempuri.org/")> Public Class getMseKeyboardLayoutRequestBody
        <System.Runtime.Serialization.DataMemberAttribute(Order:=0)> Public clientUserDto As mseUserDto
    End Class
    
    <System.ServiceModel.MessageContractAttribute(IsWrapped:=false)> Public Class getmseBF1MacroRequest
        <System.ServiceModel.MessageBodyMemberAttribute(Name:="getmseBF1Macro", [Namespace]:="http://tempuri.org/", Order:=0)> Public Body As getmseBF1MacroRequestBody
    End Class
    
    <System.Runtime.Serialization.DataContractAttribute([Namespace]:="http://tempuri.org/")> Public Class getmseBF1MacroRequestBody
        <System.Runtime.Serialization.DataMemberAttribute(Order:=0)> Public clientUserDto As mseUserDto
    End Class
    
    <System.ServiceModel.MessageContractAttribute(IsWrapped:=false)> Public Class getmseBF1ProfileRequest
        <System.ServiceModel.MessageBodyMemberAttribute(Name:="getmseBF1Profile", [Namespace]:="http://tempuri.org/", Order:=0)> Public Body As getmseBF1ProfileRequestBody
    End Class
    
    <System.Runtime.Serialization.DataContractAttribute([Namespace]:="http://tempuri.org/")> Public Class getmseBF1ProfileRequestBody
        <System.Runtime.Serialization.DataMemberAttribute(Order:=0)> Public clientUserDto As mseUserDto
    End Class
    
    <System.ServiceModel.MessageContractAttribute(IsWrapped:=false)> Public Class getmseBF1ClassRequest
        <System.ServiceModel.MessageBodyMemberAttribute(Name:="getmseBF1Class", [Namespace]:="http://tempuri.org/", Order:=0)> Public Body As getmseBF1ClassRequestBody
    End Class
    
    <System.Runtime.Serialization.DataContractAttribute([Namespace]:="http://tempuri.org/")> Public Class getmseBF1ClassRequestBody
        <System.Runtime.Serialization.DataMemberAttribute(Order:=0)> Public clientUserDto As mseUserDto
    End Class
    
    <System.ServiceModel.MessageContractAttribute(IsWrapped:=false)> Public Class getmseBF1WeaponRequest
        <System.ServiceModel.MessageBodyMemberAttribute(Name:="getmseBF1Weapon", [Namespace]:="http://tempuri.org/", Order:=0)> Public Body As getmseBF1WeaponRequestBody
    End Class
    
    <System.Runtime.Serialization.DataContractAttribute([Namespace]:="http://tempuri.org/")> Public Class getmseBF1WeaponRequestBody
        <System.Runtime.Serialization.DataMemberAttribute(Order:=0)> Public clientUserDto As mseUserDto
    End Class
    
    <System.ServiceModel.MessageContractAttribute(IsWrapped:=false)> Public Class getmseBF1UserOptionRequest
        <System.ServiceModel.MessageBodyMemberAttribute(Name:="getmseBF1UserOption", [Namespace]:="http://tempuri.org/", Order:=0)> Public Body As getmseBF1UserOptionRequestBody
    End Class
    
    <System.Runtime.Serialization.DataContractAttribute([Namespace]:="http://tempuri.org/")> Public Class getmseBF1UserOptionRequestBody
        <System.Runtime.Serialization.DataMemberAttribute(Order:=0)> Public clientUserDto As mseUserDto
    End Class
    
    <System.ServiceModel.MessageContractAttribute(IsWrapped:=false)> Public Class getmseBF1ReviveMacroRequest
        <System.ServiceModel.MessageBodyMemberAttribute(Name:="getmseBF1ReviveMacro", [Namespace]:="http://tempuri.org/", Order:=0)> Public Body As getmseBF1ReviveMacroRequestBody
    End Class
    
    <System.Runtime.Serialization.DataContractAttribute([Namespace]:="http://tempuri.org/")> Public Class getmseBF1ReviveMacroRequestBody
        <System.Runtime.Serialization.DataMemberAttribute(Order:=0)> Public clientUserDto As mseUserDto
    End Class
    
    <System.ServiceModel.MessageContractAttribute(IsWrapped:=false)> Public Class getmseBF1AutoSpotMacroRequest
        <System.ServiceModel.MessageBodyMemberAttribute(Name:="getmseBF1AutoSpotMacro", [Namespace]:="http://tempuri.org/", Order:=0)> Public Body As getmseBF1AutoSpotMacroRequestBody
    End Class
    
    <System.Runtime.Serialization.DataContractAttribute([Namespace]:="http://tempuri.org/")> Public Class getmseBF1AutoSpotMacroRequestBody
        <System.Runtime.Serialization.DataMemberAttribute(Order:=0)> Public clientUserDto As mseUserDto
    End Class
    
    <System.ServiceModel.MessageContractAttribute(IsWrapped:=false)> Public Class getmseBF1TurnMacroRequest
        <System.ServiceModel.MessageBodyMemberAttribute(Name:="getmseBF1TurnMacro", [Namespace]:="http://tempuri.org/", Order:=0)> Public Body As getmseBF1TurnMacroRequestBody
    End Class
    
    <System.Runtime.Serialization.DataContractAttribute([Namespace]:="http://tempuri.org/")> Public Class getmseBF1TurnMacroRequestBody
        <System.Runtime.Serialization.DataMemberAttribute(Order:=0)> Public clientUserDto As mseUserDto
    End Class
    
    <System.ServiceModel.MessageContractAttribute(IsWrapped:=false)> Public Class getmseBF1KeyBindingRequest
        <System.ServiceModel.MessageBodyMemberAttribute(Name:="getmseBF1KeyBinding", [Namespace]:="http://tempuri.org/", Order:=0)> Public Body As getmseBF1KeyBindingRequestBody
    End Class
    
    <System.Runtime.Serialization.DataContractAttribute([Namespace]:="http://tempuri.org/")> Public Class getmseBF1KeyBindingRequestBody
        <System.Runtime.Serialization.DataMemberAttribute(Order:=0)> Public clientUserDto As mseUserDto
    End Class
    
    <System.ServiceModel.MessageContractAttribute(IsWrapped:=false)> Public Class getmseBF1WeaponxClassRequest
        <System.ServiceModel.MessageBodyMemberAttribute(Name:="getmseBF1WeaponxClass", [Namespace]:="http://tempuri.org/", Order:=0)> Public Body As getmseBF1WeaponxClassRequestBody
    End Class
    
    <System.Runtime.Serialization.DataContractAttribute([Namespace]:="http://tempuri.org/")> Public Class getmseBF1WeaponxClassRequestBody
        <System.Runtime.Serialization.DataMemberAttribute(Order:=0)> Public clientUserDto As mseUserDto
        <System.Runtime.Serialization.DataMemberAttribute(Order:=1)> Public _idClass As Integer
        <System.Runtime.Serialization.DataMemberAttribute(Order:=2)> Public _isprimary As Boolean
    End Class
    
    <System.ServiceModel.MessageContractAttribute(IsWrapped:=false)> Public Class UpdatemseBF1KeyBindingRequest
        <System.ServiceModel.MessageBodyMemberAttribute(Name:="UpdatemseBF1KeyBinding", [Namespace]:="http://tempuri.org/", Order:=0)> Public Body As UpdatemseBF1KeyBindingRequestBody
    End Class
    
    <System.Runtime.Serialization.DataContractAttribute([Namespace]:="http://tempuri.org/")> Public Class UpdatemseBF1KeyBindingRequestBody
        <System.Runtime.Serialization.DataMemberAttribute(Order:=0)> Public clientUserDto As mseUserDto
        <System.Runtime.Serialization.DataMemberAttribute(Order:=1)> Public clientKeyBinding As mseBF1KeyBindingDto
    End Class
    
    <System.ServiceModel.MessageContractAttribute(IsWrapped:=false)> Public Class UpdatemseBF1MacroRequest
        <System.ServiceModel.MessageBodyMemberAttribute(Name:="UpdatemseBF1Macro", [Namespace]:="http://tempuri.org/", Order:=0)> Public Body As UpdatemseBF1MacroRequestBody
    End Class
    
    <System.Runtime.Serialization.DataContractAttribute([Namespace]:="http://tempuri.org/")> Public Class UpdatemseBF1MacroRequestBody
        <System.Runtime.Serialization.DataMemberAttribute(Order:=0)> Public clientUserDto As mseUserDto
        <System.Runtime.Serialization.DataMemberAttribute(Order:=1)> Public clientBF1Macro As mseBF1MacroDto
    End Class
    
    <System.ServiceModel.MessageContractAttribute(IsWrapped:=false)> Public Class LiveUpdatemseBF1MacroRequest
        <System.ServiceModel.MessageBodyMemberAttribute(Name:="LiveUpdatemseBF1Macro", [Namespace]:="http://tempuri.org/", Order:=0)> Public Body As LiveUpdatemseBF1MacroRequestBody
    End Class
    
    <System.Runtime.Serialization.DataContractAttribute([Namespace]:="http://tempuri.org/")> Public Class LiveUpdatemseBF1MacroRequestBody
        <System.Runtime.Serialization.DataMemberAttribute(Order:=0)> Public clientUserDto As mseUserDto
        <System.Runtime.Serialization.DataMemberAttribute(Order:=1)> Public clientBF1Macro As mseBF1MacroDto
    End Class
    
    <System.ServiceModel.MessageContractAttribute(IsWrapped:=false)> Public Class UpdatemseBF1ProfileRequest
        <System.ServiceModel.MessageBodyMemberAttribute(Name:="UpdatemseBF1Profile", [Namespace]:="http://tempuri.org/", Order:=0)> Public Body As UpdatemseBF1ProfileRequestBody
    End Class
    
    <System.Runtime.Serialization.DataContractAttribute([Namespace]:="http://tempuri.org/")> Public Class UpdatemseBF1ProfileRequestBody
        <System.Runtime.Serialization.DataMemberAttribute(Order:=0)> Public clientUserDto As mseUserDto
        <System.Runtime.Serialization.DataMemberAttribute(Order:=1)> Public clientBF1Profile As mseBF1ProfileDto
    End Class
    
    <System.ServiceModel.MessageContractAttribute(IsWrapped:=false)> Public Class UpdatemseBF1UserOptionRequest
        <System.ServiceModel.MessageBodyMemberAttribute(Name:="UpdatemseBF1UserOption", [Namespace]:="http://tempuri.org/", Order:=0)> Public Body As UpdatemseBF1UserOptionRequestBody
    End Class
    
    <System.Runtime.Serialization.DataContractAttribute([Namespace]:="http://tempuri.org/")> Public Class UpdatemseBF1UserOptionRequestBody
        <System.Runtime.Serialization.DataMemberAttribute(Order:=0)> Public clientUserDto As mseUserDto
        <System.Runtime.Serialization.DataMemberAttribute(Order:=1)> Public clientBF1UserOption As mseBF1UserOptionDto
    End Class
    
    <System.ServiceModel.MessageContractAttribute(IsWrapped:=false)> Public Class LiveUpdatemseBF1UserOptionRequest
        <System.ServiceModel.MessageBodyMemberAttribute(Name:="LiveUpdatemseBF1UserOption", [Namespace]:="http://tempuri.org/", Order:=0)> Public Body As LiveUpdatemseBF1UserOptionRequestBody
    End Class
    
    <System.Runtime.Serialization.DataContractAttribute([Namespace]:="http://tempuri.org/")> Public Class LiveUpdatemseBF1UserOptionRequestBody
        <System.Runtime.Serialization.DataMemberAttribute(Order:=0)> Public clientUserDto As mseUserDto
        <System.Runtime.Serialization.DataMemberAttribute(Order:=1)> Public clientBF1UserOption As mseBF1UserOptionDto
    End Class
    
    <System.ServiceModel.MessageContractAttribute(IsWrapped:=false)> Public Class UpdatemseBF1ReviveMacroRequest
        <System.ServiceModel.MessageBodyMemberAttribute(Name:="UpdatemseBF1ReviveMacro", [Namespace]:="http://tempuri.org/", Order:=0)> Public Body As UpdatemseBF1ReviveMacroRequestBody
    End Class
    
    <System.Runtime.Serialization.DataContractAttribute([Namespace]:="http://tempuri.org/")> Public Class UpdatemseBF1ReviveMacroRequestBody
        <System.Runtime.Serialization.DataMemberAttribute(Order:=0)> Public clientUserDto As mseUserDto
        <System.Runtime.Serialization.DataMemberAttribute(Order:=1)> Public clientBF1ReviveMacro As mseBF1ReviveMacroDto
    End Class
    
    <System.ServiceModel.MessageContractAttribute(IsWrapped:=false)> Public Class LiveUpdatemseBF1ReviveMacroRequest
        <System.ServiceModel.MessageBodyMemberAttribute(Name:="LiveUpdatemseBF1ReviveMacro", [Namespace]:="http://tempuri.org/", Order:=0)> Public Body As LiveUpdatemseBF1ReviveMacroRequestBody
    End Class
    
    <System.Runtime.Serialization.DataContractAttribute([Namespace]:="http://tempuri.org/")> Public Class LiveUpdatemseBF1ReviveMacroRequestBody
        <System.Runtime.Serialization.DataMemberAttribute(Order:=0)> Public clientUserDto As mseUserDto
        <System.Runtime.Serialization.DataMemberAttribute(Order:=1)> Public clientBF1ReviveMacro As mseBF1ReviveMacroDto
    End Class
    
    <System.ServiceModel.MessageContractAttribute(IsWrapped:=false)> Public Class UpdatemseBF1AutoSpotMacroRequest
        <System.ServiceModel.MessageBodyMemberAttribute(Name:="UpdatemseBF1AutoSpotMacro", [Namespace]:="http://tempuri.org/", Order:=0)> Public Body As UpdatemseBF1AutoSpotMacroRequestBody
    End Class
    
    <System.Runtime.Serialization.DataContractAttribute([Namespace]:="http://tempuri.org/")> Public Class UpdatemseBF1AutoSpotMacroRequestBody
        <System.Runtime.Serialization.DataMemberAttribute(Order:=0)> Public clientUserDto As mseUserDto
        <System.Runtime.Serialization.DataMemberAttribute(Order:=1)> Public clientBF1AutoSpotMacro As mseBF1AutoSpotMacroDto
    End Class
    
    <System.ServiceModel.MessageContractAttribute(IsWrapped:=false)> Public Class LiveUpdatemseBF1AutoSpotMacroRequest
        <System.ServiceModel.MessageBodyMemberAttribute(Name:="LiveUpdatemseBF1AutoSpotMacro", [Namespace]:="http://tempuri.org/", Order:=0)> Public Body As LiveUpdatemseBF1AutoSpotMacroRequestBody
    End Class
    
    <System.Runtime.Serialization.DataContractAttribute([Namespace]:="http://tempuri.org/")> Public Class LiveUpdatemseBF1AutoSpotMacroRequestBody
        <System.Runtime.Serialization.DataMemberAttribute(Order:=0)> Public clientUserDto As mseUserDto
        <System.Runtime.Serialization.DataMemberAttribute(Order:=1)> Public clientBF1AutoSpotMacro As mseBF1AutoSpotMacroDto
    End Class
    
    <System.ServiceModel.MessageContractAttribute(IsWrapped:=false)> Public Class UpdatemseBF1TurnMacroRequest
        <System.ServiceModel.MessageBodyMemberAttribute(Name:="UpdatemseBF1TurnMacro", [Namespace]:="http://tempuri.org/", Order:=0)> Public Body As UpdatemseBF1TurnMacroRequestBody
    End Class
    
    <System.Runtime.Serialization.DataContractAttribute([Namespace]:="http://tempuri.org/")> Public Class UpdatemseBF1TurnMacroRequestBody
        <System.Runtime.Serialization.DataMemberAttribute(Order:=0)> Public clientUserDto As mseUserDto
        <System.Runtime.Serialization.DataMemberAttribute(Order:=1)> Public clientBF1TurnMacro As mseBF1TurnMacroDto
    End Class
    
    <System.ServiceModel.MessageContractAttribute(IsWrapped:=false)> Public Class LiveUpdatemseBF1TurnMacroRequest
        <System.ServiceModel.MessageBodyMemberAttribute(Name:="LiveUpdatemseBF1TurnMacro", [Namespace]:="http://tempuri.org/", Order:=0)> Public Body As LiveUpdatemseBF1TurnMacroRequestBody
    End Class
    
    <System.Runtime.Serialization.DataContractAttribute([Namespace]:="http://tempuri.org/")> Public Class LiveUpdatemseBF1TurnMacroRequestBody
        <System.Runtime.Serialization.DataMemberAttribute(Order:=0)> Public clientUserDto As mseUserDto
        <System.Runtime.Serialization.DataMemberAttribute(Order:=1)> Public clientBF1TurnMacro As mseBF1TurnMacroDto
    End Class
    
    <System.ServiceModel.MessageContractAttribute(IsWrapped:=false)> Public Class getmsePUBGMacroRequest
        <System.ServiceModel.MessageBodyMemberAttribute(Name:="getmsePUBGMacro", [Namespace]:="http://tempuri.org/", Order:=0)> Public Body As getmsePUBGMacroRequestBody
    End Class
    
    <System.Runtime.Serialization.DataContractAttribute([Namespace]:="http://tempuri.org/")> Public Class getmsePUBGMacroRequestBody
        <System.Runtime.Serialization.DataMemberAttribute(Order:=0)> Public clientUserDto As mseUserDto
    End Class
    
    <System.ServiceModel.MessageContractAttribute(IsWrapped:=false)> Public Class getmsePUBGProfileRequest
        <System.ServiceModel.MessageBodyMemberAttribute(Name:="getmsePUBGProfile", [Namespace]:="http://tempuri.org/", Order:=0)> Public Body As getmsePUBGProfileRequestBody
    End Class
    
    <System.Runtime.Serialization.DataContractAttribute([Namespace]:="http://tempuri.org/")> Public Class getmsePUBGProfileRequestBody
        <System.Runtime.Serialization.DataMemberAttribute(Order:=0)> Public clientUserDto As mseUserDto
    End Class
    
    <System.ServiceModel.MessageContractAttribute(IsWrapped:=false)> Public Class getmsePUBGClassRequest
        <System.ServiceModel.MessageBodyMemberAttribute(Name:="getmsePUBGClass", [Namespace]:="http://tempuri.org/", Order:=0)> Public Body As getmsePUBGClassRequestBody
    End Class
    
    <System.Runtime.Serialization.DataContractAttribute([Namespace]:="http://tempuri.org/")> Public Class getmsePUBGClassRequestBody
        <System.Runtime.Serialization.DataMemberAttribute(Order:=0)> Public clientUserDto As mseUserDto
    End Class
    
    <System.ServiceModel.MessageContractAttribute(IsWrapped:=false)> Public Class UpdatemseCSGOUserOptionRequest
        <System.ServiceModel.MessageBodyMemberAttribute(Name:="UpdatemseCSGOUserOption", [Namespace]:="http://tempuri.org/", Order:=0)> Public Body As UpdatemseCSGOUserOptionRequestBody
    End Class
    
    <System.Runtime.Serialization.DataContractAttribute([Namespace]:="http://tempuri.org/")> Public Class UpdatemseCSGOUserOptionRequestBody
        <System.Runtime.Serialization.DataMemberAttribute(Order:=0)> Public clientUserDto As mseUserDto
        <System.Runtime.Serialization.DataMemberAttribute(Order:=1)> Public clientCSGOUserOption As mseCSGOUserOptionDto
    End Class
    
    <System.ServiceModel.MessageContractAttribute(IsWrapped:=false)> Public Class UpdatemseCSGOBunnyHopRequest
        <System.ServiceModel.MessageBodyMemberAttribute(Name:="UpdatemseCSGOBunnyHop", [Namespace]:="http://tempuri.org/", Order:=0)> Public Body As UpdatemseCSGOBunnyHopRequestBody
    End Class
    
    <System.Runtime.Serialization.DataContractAttribute([Namespace]:="http://tempuri.org/")> Public Class UpdatemseCSGOBunnyHopRequestBody
        <System.Runtime.Serialization.DataMemberAttribute(Order:=0)> Public clientUserDto As mseUserDto
        <System.Runtime.Serialization.DataMemberAttribute(Order:=1)> Public clientCSGOBunnyHop As mseCSGOBunnyHopDto
    End Class
    
    <System.ServiceModel.MessageContractAttribute(IsWrapped:=false)> Public Class UpdatemseCSGOTurnMacroRequest
        <System.ServiceModel.MessageBodyMemberAttribute(Name:="UpdatemseCSGOTurnMacro", [Namespace]:="http://tempuri.org/", Order:=0)> Public Body As UpdatemseCSGOTurnMacroRequestBody
    End Class
    
    <System.Runtime.Serialization.DataContractAttribute([Namespace]:="http://tempuri.org/")> Public Class UpdatemseCSGOTurnMacroRequestBody
        <System.Runtime.Serialization.DataMemberAttribute(Order:=0)> Public clientUserDto As mseUserDto
        <System.Runtime.Serialization.DataMemberAttribute(Order:=1)> Public clientCSGOTurnMacro As mseCSGOTurnMacroDto
    End Class
    
    <System.ServiceModel.MessageContractAttribute(IsWrapped:=false)> Public Class UpdatemseCSGOKeyBindingRequest
        <System.ServiceModel.MessageBodyMemberAttribute(Name:="UpdatemseCSGOKeyBinding", [Namespace]:="http://tempuri.org/", Order:=0)> Public Body As UpdatemseCSGOKeyBindingRequestBody
    End Class
    
    <System.Runtime.Serialization.DataContractAttribute([Namespace]:="http://tempuri.org/")> Public Class UpdatemseCSGOKeyBindingRequestBody
        <System.Runtime.Serialization.DataMemberAttribute(Order:=0)> Public clientUserDto As mseUserDto
        <System.Runtime.Serialization.DataMemberAttribute(Order:=1)> Public clientKeyBinding As mseCSGOKeyBindingDto
    End Class
    
    <System.ServiceModel.MessageContractAttribute(IsWrapped:=false)> Public Class UpdatemseCSGOMacroRequest
        <System.ServiceModel.MessageBodyMemberAttribute(Name:="UpdatemseCSGOMacro", [Namespace]:="http://tempuri.org/", Order:=0)> Public Body As UpdatemseCSGOMacroRequestBody
    End Class
    
    <System.Runtime.Serialization.DataContractAttribute([Namespace]:="http://tempuri.org/")> Public Class UpdatemseCSGOMacroRequestBody
        <System.Runtime.Serialization.DataMemberAttribute(Order:=0)> Public clientUserDto As mseUserDto
        <System.Runtime.Serialization.DataMemberAttribute(Order:=1)> Public clientCSGOMacro As mseCSGOMacroDto
    End Class
    
    <System.ServiceModel.MessageContractAttribute(IsWrapped:=false)> Public Class UpdatemseCSGOProfileRequest
        <System.ServiceModel.MessageBodyMemberAttribute(Name:="UpdatemseCSGOProfile", [Namespace]:="http://tempuri.org/", Order:=0)> Public Body As UpdatemseCSGOProfileRequestBody
    End Class
    
    <System.Runtime.Serialization.DataContractAttribute([Namespace]:="http://tempuri.org/")> Public Class UpdatemseCSGOProfileRequestBody
        <System.Runtime.Serialization.DataMemberAttribute(Order:=0)> Public clientUserDto As mseUserDto
        <System.Runtime.Serialization.DataMemberAttribute(Order:=1)> Public clientCSGOProfile As mseCSGOProfileDto
    End Class
    
    <System.ServiceModel.MessageContractAttribute(IsWrapped:=false)> Public Class LiveUpdatemseCSGOUserOptionRequest
        <System.ServiceModel.MessageBodyMemberAttribute(Name:="LiveUpdatemseCSGOUserOption", [Namespace]:="http://tempuri.org/", Order:=0)> Public Body As LiveUpdatemseCSGOUserOptionRequestBody
    End Class
    
    <System.Runtime.Serialization.DataContractAttribute([Namespace]:="http://tempuri.org/")> Public Class LiveUpdatemseCSGOUserOptionRequestBody
        <System.Runtime.Serialization.DataMemberAttribute(Order:=0)> Public clientUserDto As mseUserDto
        <System.Runtime.Serialization.DataMemberAttribute(Order:=1)> Public clientCSGOUserOption As mseCSGOUserOptionDto
    End Class
    
    <System.ServiceModel.MessageContractAttribute(IsWrapped:=false)> Public Class LiveUpdatemseCSGOBunnyHopRequest
        <System.ServiceModel.MessageBodyMemberAttribute(Name:="LiveUpdatemseCSGOBunnyHop", [Namespace]:="http://tempuri.org/", Order:=0)> Public Body As LiveUpdatemseCSGOBunnyHopRequestBody
    End Class
    
    <System.Runtime.Serialization.DataContractAttribute([Namespace]:="http://tempuri.org/")> Public Class LiveUpdatemseCSGOBunnyHopRequestBody
        <System.Runtime.Serialization.DataMemberAttribute(Order:=0)> Public clientUserDto As mseUserDto
        <System.Runtime.Serialization.DataMemberAttribute(Order:=1)> Public clientCSGOBunnyHop As mseCSGOBunnyHopDto
    End Class
    
    <System.ServiceModel.MessageContractAttribute(IsWrapped:=false)> Public Class LiveUpdatemseCSGOTurnMacroRequest
        <System.ServiceModel.MessageBodyMemberAttribute(Name:="LiveUpdatemseCSGOTurnMacro", [Namespace]:="http://tempuri.org/", Order:=0)> Public Body As LiveUpdatemseCSGOTurnMacroRequestBody
    End Class
    
    <System.Runtime.Serialization.DataContractAttribute([Namespace]:="http://tempuri.org/")> Public Class LiveUpdatemseCSGOTurnMacroRequestBody
        <System.Runtime.Serialization.DataMemberAttribute(Order:=0)> Public clientUserDto As mseUserDto
        <System.Runtime.Serialization.DataMemberAttribute(Order:=1)> Public clientCSGOTurnMacro As mseCSGOTurnMacroDto
    End Class
    
    <System.ServiceModel.MessageContractAttribute(IsWrapped:=false)> Public Class getmseBF4MacroRequest
        <System.ServiceModel.MessageBodyMemberAttribute(Name:="getmseBF4Macro", [Namespace]:="http://tempuri.org/", Order:=0)> Public Body As getmseBF4MacroRequestBody
    End Class
    
    <System.Runtime.Serialization.DataContractAttribute([Namespace]:="http://tempuri.org/")> Public Class getmseBF4MacroRequestBody
        <System.Runtime.Serialization.DataMemberAttribute(Order:=0)> Public clientUserDto As mseUserDto
    End Class
    
    <System.ServiceModel.MessageContractAttribute(IsWrapped:=false)> Public Class getmseBF4ProfileRequest
        <System.ServiceModel.MessageBodyMemberAttribute(Name:="getmseBF4Profile", [Namespace]:="http://tempuri.org/", Order:=0)> Public Body As getmseBF4ProfileRequestBody
    End Class
    
    <System.Runtime.Serialization.DataContractAttribute([Namespace]:="http://tempuri.org/")> Public Class getmseBF4ProfileRequestBody
        <System.Runtime.Serialization.DataMemberAttribute(Order:=0)> Public clientUserDto As mseUserDto
    End Class
    
    <System.ServiceModel.MessageContractAttribute(IsWrapped:=false)> Public Class getmseBF4ClassRequest
        <System.ServiceModel.MessageBodyMemberAttribute(Name:="getmseBF4Class", [Namespace]:="http://tempuri.org/", Order:=0)> Public Body As getmseBF4ClassRequestBody
    End Class
    
    <System.Runtime.Serialization.DataContractAttribute([Namespace]:="http://tempuri.org/")> Public Class getmseBF4ClassRequestBody
        <System.Runtime.Serialization.DataMemberAttribute(Order:=0)> Public clientUserDto As mseUserDto
    End Class
    
    <System.ServiceModel.MessageContractAttribute(IsWrapped:=false)> Public Class getmsePUBGUserOptionRequest
        <System.ServiceModel.MessageBodyMemberAttribute(Name:="getmsePUBGUserOption", [Namespace]:="http://tempuri.org/", Order:=0)> Public Body As getmsePUBGUserOptionRequestBody
    End Class
    
    <System.Runtime.Serialization.DataContractAttribute([Namespace]:="http://tempuri.org/")> Public Class getmsePUBGUserOptionRequestBody
        <System.Runtime.Serialization.DataMemberAttribute(Order:=0)> Public clientUserDto As mseUserDto
    End Class
    
    <System.ServiceModel.MessageContractAttribute(IsWrapped:=false)> Public Class getmsePUBGBunnyHopMacroRequest
        <System.ServiceModel.MessageBodyMemberAttribute(Name:="getmsePUBGBunnyHopMacro", [Namespace]:="http://tempuri.org/", Order:=0)> Public Body As getmsePUBGBunnyHopMacroRequestBody
    End Class
    
    <System.Runtime.Serialization.DataContractAttribute([Namespace]:="http://tempuri.org/")> Public Class getmsePUBGBunnyHopMacroRequestBody
        <System.Runtime.Serialization.DataMemberAttribute(Order:=0)> Public clientUserDto As mseUserDto
    End Class
    
    <System.ServiceModel.MessageContractAttribute(IsWrapped:=false)> Public Class getmsePUBGTurnMacroRequest
        <System.ServiceModel.MessageBodyMemberAttribute(Name:="getmsePUBGTurnMacro", [Namespace]:="http://tempuri.org/", Order:=0)> Public Body As getmsePUBGTurnMacroRequestBody
    End Class
    
    <System.Runtime.Serialization.DataContractAttribute([Namespace]:="http://tempuri.org/")> Public Class getmsePUBGTurnMacroRequestBody
        <System.Runtime.Serialization.DataMemberAttribute(Order:=0)> Public clientUserDto As mseUserDto
    End Class
    
    <System.ServiceModel.MessageContractAttribute(IsWrapped:=false)> Public Class getmsePUBGKeyBindingRequest
        <System.ServiceModel.MessageBodyMemberAttribute(Name:="getmsePUBGKeyBinding", [Namespace]:="http://tempuri.org/", Order:=0)> Public Body As getmsePUBGKeyBindingRequestBody
    End Class
    
    <System.Runtime.Serialization.DataContractAttribute([Namespace]:="http://tempuri.org/")> Public Class getmsePUBGKeyBindingRequestBody
        <System.Runtime.Serialization.DataMemberAttribute(Order:=0)> Public clientUserDto As mseUserDto
    End Class
    
    <System.ServiceModel.MessageContractAttribute(IsWrapped:=false)> Public Class getmsePUBGWeaponRequest
        <System.ServiceModel.MessageBodyMemberAttribute(Name:="getmsePUBGWeapon", [Namespace]:="http://tempuri.org/", Order:=0)> Public Body As getmsePUBGWeaponRequestBody
    End Class
    
    <System.Runtime.Serialization.DataContractAttribute([Namespace]:="http://tempuri.org/")> Public Class getmsePUBGWeaponRequestBody
        <System.Runtime.Serialization.DataMemberAttribute(Order:=0)> Public clientUserDto As mseUserDto
    End Class
    
    <System.ServiceModel.MessageContractAttribute(IsWrapped:=false)> Public Class UpdatemsePUBGUserOptionRequest
        <System.ServiceModel.MessageBodyMemberAttribute(Name:="UpdatemsePUBGUserOption", [Namespace]:="http://tempuri.org/", Order:=0)> Public Body As UpdatemsePUBGUserOptionRequestBody
    End Class
    
    <System.Runtime.Serialization.DataContractAttribute([Namespace]:="http://tempuri.org/")> Public Class UpdatemsePUBGUserOptionRequestBody
        <System.Runtime.Serialization.DataMemberAttribute(Order:=0)> Public clientUserDto As mseUserDto
        <System.Runtime.Serialization.DataMemberAttribute(Order:=1)> Public clientPUBGUserOption As msePUBGUserOptionDto
    End Class
    
    <System.ServiceModel.MessageContractAttribute(IsWrapped:=false)> Public Class UpdatemsePUBGBunnyHopRequest
        <System.ServiceModel.MessageBodyMemberAttribute(Name:="UpdatemsePUBGBunnyHop", [Namespace]:="http://tempuri.org/", Order:=0)> Public Body As UpdatemsePUBGBunnyHopRequestBody
    End Class
    
    <System.Runtime.Serialization.DataContractAttribute([Namespace]:="http://tempuri.org/")> Public Class UpdatemsePUBGBunnyHopRequestBody
        <System.Runtime.Serialization.DataMemberAttribute(Order:=0)> Public clientUserDto As mseUserDto
        <System.Runtime.Serialization.DataMemberAttribute(Order:=1)> Public clientPUBGBunnyHop As msePUBGBunnyHopDto
    End Class
    
    <System.ServiceModel.MessageContractAttribute(IsWrapped:=false)> Public Class UpdatemsePUBGTurnMacroRequest
        <System.ServiceModel.MessageBodyMemberAttribute(Name:="UpdatemsePUBGTurnMacro", [Namespace]:="http://tempuri.org/", Order:=0)> Public Body As UpdatemsePUBGTurnMacroRequestBody
    End Class
    
    <System.Runtime.Serialization.DataContractAttribute([Namespace]:="http://tempuri.org/")> Public Class UpdatemsePUBGTurnMacroRequestBody
        <System.Runtime.Serialization.DataMemberAttribute(Order:=0)> Public clientUserDto As mseUserDto
        <System.Runtime.Serialization.DataMemberAttribute(Order:=1)> Public clientPUBGTurnMacro As msePUBGTurnMacroDto
    End Class
    
    <System.ServiceModel.MessageContractAttribute(IsWrapped:=false)> Public Class UpdatemsePUBGKeyBindingRequest
        <System.ServiceModel.MessageBodyMemberAttribute(Name:="UpdatemsePUBGKeyBinding", [Namespace]:="http://tempuri.org/", Order:=0)> Public Body As UpdatemsePUBGKeyBindingRequestBody
    End Class
    
    <System.Runtime.Serialization.DataContractAttribute([Namespace]:="http://tempuri.org/")> Public Class UpdatemsePUBGKeyBindingRequestBody
        <System.Runtime.Serialization.DataMemberAttribute(Order:=0)> Public clientUserDto As mseUserDto
        <System.Runtime.Serialization.DataMemberAttribute(Order:=1)> Public clientKeyBinding As msePUBGKeyBindingDto
    End Class
    
    <System.ServiceModel.MessageContractAttribute(IsWrapped:=false)> Public Class UpdatemsePUBGMacroRequest
        <System.ServiceModel.MessageBodyMemberAttribute(Name:="UpdatemsePUBGMacro", [Namespace]:="http://tempuri.org/", Order:=0)> Public Body As UpdatemsePUBGMacroRequestBody
    End Class
    
    <System.Runtime.Serialization.DataContractAttribute([Namespace]:="http://tempuri.org/")> Public Class UpdatemsePUBGMacroRequestBody
        <System.Runtime.Serialization.DataMemberAttribute(Order:=0)> Public clientUserDto As mseUserDto
        <System.Runtime.Serialization.DataMemberAttribute(Order:=1)> Public clientPUBGMacro As msePUBGMacroDto
    End Class
    
    <System.ServiceModel.MessageContractAttribute(IsWrapped:=false)> Public Class UpdatemsePUBGProfileRequest
        <System.ServiceModel.MessageBodyMemberAttribute(Name:="UpdatemsePUBGProfile", [Namespace]:="http://tempuri.org/", Order:=0)> Public Body As UpdatemsePUBGProfileRequestBody
    End Class
    
    <System.Runtime.Serialization.DataContractAttribute([Namespace]:="http://tempuri.org/")> Public Class UpdatemsePUBGProfileRequestBody
        <System.Runtime.Serialization.DataMemberAttribute(Order:=0)> Public clientUserDto As mseUserDto
        <System.Runtime.Serialization.DataMemberAttribute(Order:=1)> Public clientPUBGProfile As msePUBGProfileDto
    End Class
End Namespace
