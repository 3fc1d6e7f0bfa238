Option Strict On
Option Explicit On


Namespace MseService
    
    <System.Runtime.Serialization.DataContractAttribute(Name:="mseAAPGAutoSpotMacroDto", [Namespace]:="http://tempuri.org/")>  _
    Public Class mseAAPGAutoSpotMacroDto
    End Class
    
    <System.Runtime.Serialization.DataContractAttribute(Name:="mseAAPGClassDto", [Namespace]:="http://tempuri.org/")>  _
    Public Class mseAAPGClassDto
    End Class
    
    <System.Runtime.Serialization.DataContractAttribute(Name:="mseAAPGKeyBindingDto", [Namespace]:="http://tempuri.org/")>  _
    Public Class mseAAPGKeyBindingDto
    End Class
    
    <System.Runtime.Serialization.DataContractAttribute(Name:="mseAAPGMacroDto", [Namespace]:="http://tempuri.org/")>  _
    Public Class mseAAPGMacroDto
    End Class
    
    <System.Runtime.Serialization.DataContractAttribute(Name:="mseAAPGProfileDto", [Namespace]:="http://tempuri.org/")>  _
    Public Class mseAAPGProfileDto
    End Class
    
    <System.Runtime.Serialization.DataContractAttribute(Name:="mseAAPGReviveMacroDto", [Namespace]:="http://tempuri.org/")>  _
    Public Class mseAAPGReviveMacroDto
    End Class
    
    <System.Runtime.Serialization.DataContractAttribute(Name:="mseAAPGTurnMacroDto", [Namespace]:="http://tempuri.org/")>  _
    Public Class mseAAPGTurnMacroDto
    End Class
    
    <System.Runtime.Serialization.DataContractAttribute(Name:="mseAAPGUserOptionDto", [Namespace]:="http://tempuri.org/")>  _
    Public Class mseAAPGUserOptionDto
    End Class
    
    <System.Runtime.Serialization.DataContractAttribute(Name:="mseAAPGWeaponDto", [Namespace]:="http://tempuri.org/")>  _
    Public Class mseAAPGWeaponDto
    End Class
    
    <System.Runtime.Serialization.DataContractAttribute(Name:="mseArma3AutoSpotMacroDto", [Namespace]:="http://tempuri.org/")>  _
    Public Class mseArma3AutoSpotMacroDto
    End Class
    
    <System.Runtime.Serialization.DataContractAttribute(Name:="mseArma3ClassDto", [Namespace]:="http://tempuri.org/")>  _
    Public Class mseArma3ClassDto
    End Class
    
    <System.Runtime.Serialization.DataContractAttribute(Name:="mseArma3KeyBindingDto", [Namespace]:="http://tempuri.org/")>  _
    Public Class mseArma3KeyBindingDto
    End Class
    
    <System.Runtime.Serialization.DataContractAttribute(Name:="mseArma3MacroDto", [Namespace]:="http://tempuri.org/")>  _
    Public Class mseArma3MacroDto
    End Class
    
    <System.Runtime.Serialization.DataContractAttribute(Name:="mseArma3ProfileDto", [Namespace]:="http://tempuri.org/")>  _
    Public Class mseArma3ProfileDto
    End Class
    
    <System.Runtime.Serialization.DataContractAttribute(Name:="mseArma3ReviveMacroDto", [Namespace]:="http://tempuri.org/")>  _
    Public Class mseArma3ReviveMacroDto
    End Class
    
    <System.Runtime.Serialization.DataContractAttribute(Name:="mseArma3TurnMacroDto", [Namespace]:="http://tempuri.org/")>  _
    Public Class mseArma3TurnMacroDto
    End Class
    
    <System.Runtime.Serialization.DataContractAttribute(Name:="mseArma3UserOptionDto", [Namespace]:="http://tempuri.org/")>  _
    Public Class mseArma3UserOptionDto
    End Class
    
    <System.Runtime.Serialization.DataContractAttribute(Name:="mseArma3WeaponDto", [Namespace]:="http://tempuri.org/")>  _
    Public Class mseArma3WeaponDto
    End Class
    
    <System.Runtime.Serialization.DataContractAttribute(Name:="mseBFHClassDto", [Namespace]:="http://tempuri.org/")>  _
    Public Class mseBFHClassDto
    End Class
    
    <System.Runtime.Serialization.DataContractAttribute(Name:="mseBFHMacroDto", [Namespace]:="http://tempuri.org/")>  _
    Public Class mseBFHMacroDto
    End Class
    
    <System.Runtime.Serialization.DataContractAttribute(Name:="mseBFHProfileDto", [Namespace]:="http://tempuri.org/")>  _
    Public Class mseBFHProfileDto
    End Class
    
    <System.Runtime.Serialization.DataContractAttribute(Name:="mseBFHWeaponDto", [Namespace]:="http://tempuri.org/")>  _
    Public Class mseBFHWeaponDto
    End Class
    
    <System.Runtime.Serialization.DataContractAttribute(Name:="mseCombatArmsClassDto", [Namespace]:="http://tempuri.org/")>  _
    Public Class mseCombatArmsClassDto
    End Class
    
    <System.Runtime.Serialization.DataContractAttribute(Name:="mseCombatArmsMacroDto", [Namespace]:="http://tempuri.org/")>  _
    Public Class mseCombatArmsMacroDto
    End Class
    
    <System.Runtime.Serialization.DataContractAttribute(Name:="mseCombatArmsProfileDto", [Namespace]:="http://tempuri.org/")>  _
    Public Class mseCombatArmsProfileDto
    End Class
    
    <System.Runtime.Serialization.DataContractAttribute(Name:="mseCrossfireAutoSpotMacroDto", [Namespace]:="http://tempuri.org/")>  _
    Public Class mseCrossfireAutoSpotMacroDto
    End Class
    
    <System.Runtime.Serialization.DataContractAttribute(Name:="mseCrossfireClassDto", [Namespace]:="http://tempuri.org/")>  _
    Public Class mseCrossfireClassDto
    End Class
    
    <System.Runtime.Serialization.DataContractAttribute(Name:="mseCrossfireKeyBindingDto", [Namespace]:="http://tempuri.org/")>  _
    Public Class mseCrossfireKeyBindingDto
    End Class
    
    <System.Runtime.Serialization.DataContractAttribute(Name:="mseCrossfireMacroDto", [Namespace]:="http://tempuri.org/")>  _
    Public Class mseCrossfireMacroDto
    End Class
    
    <System.Runtime.Serialization.DataContractAttribute(Name:="mseCrossfireProfileDto", [Namespace]:="http://tempuri.org/")>  _
    Public Class mseCrossfireProfileDto
    End Class
    
    <System.Runtime.Serialization.DataContractAttribute(Name:="mseCrossfireReviveMacroDto", [Namespace]:="http://tempuri.org/")>  _
    Public Class mseCrossfireReviveMacroDto
    End Class
    
    <System.Runtime.Serialization.DataContractAttribute(Name:="mseCrossfireTurnMacroDto", [Namespace]:="http://tempuri.org/")>  _
    Public Class mseCrossfireTurnMacroDto
    End Class
    
    <System.Runtime.Serialization.DataContractAttribute(Name:="mseCrossfireUserOptionDto", [Namespace]:="http://tempuri.org/")>  _
    Public Class mseCrossfireUserOptionDto
    End Class
    
    <System.Runtime.Serialization.DataContractAttribute(Name:="mseCrossfireWeaponDto", [Namespace]:="http://tempuri.org/")>  _
    Public Class mseCrossfireWeaponDto
    End Class
    
    <System.Runtime.Serialization.DataContractAttribute(Name:="mseR6SAutoSpotMacroDto", [Namespace]:="http://tempuri.org/")>  _
    Public Class mseR6SAutoSpotMacroDto
    End Class
    
    <System.Runtime.Serialization.DataContractAttribute(Name:="mseR6SClassDto", [Namespace]:="http://tempuri.org/")>  _
    Public Class mseR6SClassDto
    End Class
    
    <System.Runtime.Serialization.DataContractAttribute(Name:="mseR6SKeyBindingDto", [Namespace]:="http://tempuri.org/")>  _
    Public Class mseR6SKeyBindingDto
    End Class
    
    <System.Runtime.Serialization.DataContractAttribute(Name:="mseR6SMacroDto", [Namespace]:="http://tempuri.org/")>  _
    Public Class mseR6SMacroDto
    End Class
    
    <System.Runtime.Serialization.DataContractAttribute(Name:="mseR6SProfileDto", [Namespace]:="http://tempuri.org/")>  _
    Public Class mseR6SProfileDto
    End Class
    
    <System.Runtime.Serialization.DataContractAttribute(Name:="mseR6SReviveMacroDto", [Namespace]:="http://tempuri.org/")>  _
    Public Class mseR6SReviveMacroDto
    End Class
    
    <System.Runtime.Serialization.DataContractAttribute(Name:="mseR6STurnMacroDto", [Namespace]:="http://tempuri.org/")>  _
    Public Class mseR6STurnMacroDto
    End Class
    
    <System.Runtime.Serialization.DataContractAttribute(Name:="mseR6SUserOptionDto", [Namespace]:="http://tempuri.org/")>  _
    Public Class mseR6SUserOptionDto
    End Class
    
    <System.Runtime.Serialization.DataContractAttribute(Name:="mseR6SWeaponDto", [Namespace]:="http://tempuri.org/")>  _
    Public Class mseR6SWeaponDto
    End Class
    
    <System.Runtime.Serialization.DataContractAttribute(Name:="mseSKILLAutoSpotMacroDto", [Namespace]:="http://tempuri.org/")>  _
    Public Class mseSKILLAutoSpotMacroDto
    End Class
    
    <System.Runtime.Serialization.DataContractAttribute(Name:="mseSKILLClassDto", [Namespace]:="http://tempuri.org/")>  _
    Public Class mseSKILLClassDto
    End Class
    
    <System.Runtime.Serialization.DataContractAttribute(Name:="mseSKILLKeyBindingDto", [Namespace]:="http://tempuri.org/")>  _
    Public Class mseSKILLKeyBindingDto
    End Class
    
    <System.Runtime.Serialization.DataContractAttribute(Name:="mseSKILLMacroDto", [Namespace]:="http://tempuri.org/")>  _
    Public Class mseSKILLMacroDto
    End Class
    
    <System.Runtime.Serialization.DataContractAttribute(Name:="mseSKILLProfileDto", [Namespace]:="http://tempuri.org/")>  _
    Public Class mseSKILLProfileDto
    End Class
    
    <System.Runtime.Serialization.DataContractAttribute(Name:="mseSKILLReviveMacroDto", [Namespace]:="http://tempuri.org/")>  _
    Public Class mseSKILLReviveMacroDto
    End Class
    
    <System.Runtime.Serialization.DataContractAttribute(Name:="mseSKILLTurnMacroDto", [Namespace]:="http://tempuri.org/")>  _
    Public Class mseSKILLTurnMacroDto
    End Class
    
    <System.Runtime.Serialization.DataContractAttribute(Name:="mseSKILLUserOptionDto", [Namespace]:="http://tempuri.org/")>  _
    Public Class mseSKILLUserOptionDto
    End Class
    
    <System.Runtime.Serialization.DataContractAttribute(Name:="mseSKILLWeaponDto", [Namespace]:="http://tempuri.org/")>  _
    Public Class mseSKILLWeaponDto
    End Class
    
    <System.Runtime.Serialization.DataContractAttribute(Name:="mseWebProductDto", [Namespace]:="http://tempuri.org/")>  _
    Public Class mseWebProductDto
    End Class
    
    <System.Runtime.Serialization.CollectionDataContractAttribute(Name:="ArrayOfMseAAPGClassDto", [Namespace]:="http://tempuri.org/", ItemName:="mseAAPGClassDto")>  _
    Public Class ArrayOfMseAAPGClassDto
        Inherits System.Collections.Generic.List(Of mseAAPGClassDto)
    End Class
    
    <System.Runtime.Serialization.CollectionDataContractAttribute(Name:="ArrayOfMseAAPGMacroDto", [Namespace]:="http://tempuri.org/", ItemName:="mseAAPGMacroDto")>  _
    Public Class ArrayOfMseAAPGMacroDto
        Inherits System.Collections.Generic.List(Of mseAAPGMacroDto)
    End Class
    
    <System.Runtime.Serialization.CollectionDataContractAttribute(Name:="ArrayOfMseAAPGProfileDto", [Namespace]:="http://tempuri.org/", ItemName:="mseAAPGProfileDto")>  _
    Public Class ArrayOfMseAAPGProfileDto
        Inherits System.Collections.Generic.List(Of mseAAPGProfileDto)
    End Class
    
    <System.Runtime.Serialization.CollectionDataContractAttribute(Name:="ArrayOfMseAAPGWeaponDto", [Namespace]:="http://tempuri.org/", ItemName:="mseAAPGWeaponDto")>  _
    Public Class ArrayOfMseAAPGWeaponDto
        Inherits System.Collections.Generic.List(Of mseAAPGWeaponDto)
    End Class
    
    <System.Runtime.Serialization.CollectionDataContractAttribute(Name:="ArrayOfMseArma3ClassDto", [Namespace]:="http://tempuri.org/", ItemName:="mseArma3ClassDto")>  _
    Public Class ArrayOfMseArma3ClassDto
        Inherits System.Collections.Generic.List(Of mseArma3ClassDto)
    End Class
    
    <System.Runtime.Serialization.CollectionDataContractAttribute(Name:="ArrayOfMseArma3MacroDto", [Namespace]:="http://tempuri.org/", ItemName:="mseArma3MacroDto")>  _
    Public Class ArrayOfMseArma3MacroDto
        Inherits System.Collections.Generic.List(Of mseArma3MacroDto)
    End Class
    
    <System.Runtime.Serialization.CollectionDataContractAttribute(Name:="ArrayOfMseArma3ProfileDto", [Namespace]:="http://tempuri.org/", ItemName:="mseArma3ProfileDto")>  _
    Public Class ArrayOfMseArma3ProfileDto
        Inherits System.Collections.Generic.List(Of mseArma3ProfileDto)
    End Class
    
    <System.Runtime.Serialization.CollectionDataContractAttribute(Name:="ArrayOfMseArma3WeaponDto", [Namespace]:="http://tempuri.org/", ItemName:="mseArma3WeaponDto")>  _
    Public Class ArrayOfMseArma3WeaponDto
        Inherits System.Collections.Generic.List(Of mseArma3WeaponDto)
    End Class
    
    <System.Runtime.Serialization.CollectionDataContractAttribute(Name:="ArrayOfMseBF3ClassDto", [Namespace]:="http://tempuri.org/", ItemName:="mseBF3ClassDto")>  _
    Public Class ArrayOfMseBF3ClassDto
        Inherits System.Collections.Generic.List(Of mseBF3ClassDto)
    End Class
    
    <System.Runtime.Serialization.CollectionDataContractAttribute(Name:="ArrayOfMseBF3MacroDto", [Namespace]:="http://tempuri.org/", ItemName:="mseBF3MacroDto")>  _
    Public Class ArrayOfMseBF3MacroDto
        Inherits System.Collections.Generic.List(Of mseBF3MacroDto)
    End Class
    
    <System.Runtime.Serialization.CollectionDataContractAttribute(Name:="ArrayOfMseBF3ProfileDto", [Namespace]:="http://tempuri.org/", ItemName:="mseBF3ProfileDto")>  _
    Public Class ArrayOfMseBF3ProfileDto
        Inherits System.Collections.Generic.List(Of mseBF3ProfileDto)
    End Class
    
    <System.Runtime.Serialization.CollectionDataContractAttribute(Name:="ArrayOfMseBF3WeaponDto", [Namespace]:="http://tempuri.org/", ItemName:="mseBF3WeaponDto")>  _
    Public Class ArrayOfMseBF3WeaponDto
        Inherits System.Collections.Generic.List(Of mseBF3WeaponDto)
    End Class
    
    <System.Runtime.Serialization.CollectionDataContractAttribute(Name:="ArrayOfMseBFHClassDto", [Namespace]:="http://tempuri.org/", ItemName:="mseBFHClassDto")>  _
    Public Class ArrayOfMseBFHClassDto
        Inherits System.Collections.Generic.List(Of mseBFHClassDto)
    End Class
    
    <System.Runtime.Serialization.CollectionDataContractAttribute(Name:="ArrayOfMseBFHProfileDto", [Namespace]:="http://tempuri.org/", ItemName:="mseBFHProfileDto")>  _
    Public Class ArrayOfMseBFHProfileDto
        Inherits System.Collections.Generic.List(Of mseBFHProfileDto)
    End Class
    
    <System.Runtime.Serialization.CollectionDataContractAttribute(Name:="ArrayOfMseBFHWeaponDto", [Namespace]:="http://tempuri.org/", ItemName:="mseBFHWeaponDto")>  _
    Public Class ArrayOfMseBFHWeaponDto
        Inherits System.Collections.Generic.List(Of mseBFHWeaponDto)
    End Class
    
    <System.Runtime.Serialization.CollectionDataContractAttribute(Name:="ArrayOfMseCSGOClassDto", [Namespace]:="http://tempuri.org/", ItemName:="mseCSGOClassDto")>  _
    Public Class ArrayOfMseCSGOClassDto
        Inherits System.Collections.Generic.List(Of mseCSGOClassDto)
    End Class
    
    <System.Runtime.Serialization.CollectionDataContractAttribute(Name:="ArrayOfMseCSGOMacroDto", [Namespace]:="http://tempuri.org/", ItemName:="mseCSGOMacroDto")>  _
    Public Class ArrayOfMseCSGOMacroDto
        Inherits System.Collections.Generic.List(Of mseCSGOMacroDto)
    End Class
    
    <System.Runtime.Serialization.CollectionDataContractAttribute(Name:="ArrayOfMseCSGOProfileDto", [Namespace]:="http://tempuri.org/", ItemName:="mseCSGOProfileDto")>  _
    Public Class ArrayOfMseCSGOProfileDto
        Inherits System.Collections.Generic.List(Of mseCSGOProfileDto)
    End Class
    
    <System.Runtime.Serialization.CollectionDataContractAttribute(Name:="ArrayOfMseCSGOWeaponDto", [Namespace]:="http://tempuri.org/", ItemName:="mseCSGOWeaponDto")>  _
    Public Class ArrayOfMseCSGOWeaponDto
        Inherits System.Collections.Generic.List(Of mseCSGOWeaponDto)
    End Class
    
    <System.Runtime.Serialization.CollectionDataContractAttribute(Name:="ArrayOfMseCombatArmsClassDto", [Namespace]:="http://tempuri.org/", ItemName:="mseCombatArmsClassDto")>  _
    Public Class ArrayOfMseCombatArmsClassDto
        Inherits System.Collections.Generic.List(Of mseCombatArmsClassDto)
    End Class
    
    <System.Runtime.Serialization.CollectionDataContractAttribute(Name:="ArrayOfMseCombatArmsMacroDto", [Namespace]:="http://tempuri.org/", ItemName:="mseCombatArmsMacroDto")>  _
    Public Class ArrayOfMseCombatArmsMacroDto
        Inherits System.Collections.Generic.List(Of mseCombatArmsMacroDto)
    End Class
    
    <System.Runtime.Serialization.CollectionDataContractAttribute(Name:="ArrayOfMseCombatArmsProfileDto", [Namespace]:="http://tempuri.org/", ItemName:="mseCombatArmsProfileDto")>  _
    Public Class ArrayOfMseCombatArmsProfileDto
        Inherits System.Collections.Generic.List(Of mseCombatArmsProfileDto)
    End Class
    
    <System.Runtime.Serialization.CollectionDataContractAttribute(Name:="ArrayOfMseCombatArmsWeaponDto", [Namespace]:="http://tempuri.org/", ItemName:="mseCombatArmsWeaponDto")>  _
    Public Class ArrayOfMseCombatArmsWeaponDto
        Inherits System.Collections.Generic.List(Of mseCombatArmsWeaponDto)
    End Class
    
    <System.Runtime.Serialization.CollectionDataContractAttribute(Name:="ArrayOfMseCrossfireClassDto", [Namespace]:="http://tempuri.org/", ItemName:="mseCrossfireClassDto")>  _
    Public Class ArrayOfMseCrossfireClassDto
        Inherits System.Collections.Generic.List(Of mseCrossfireClassDto)
    End Class
    
    <System.Runtime.Serialization.CollectionDataContractAttribute(Name:="ArrayOfMseCrossfireMacroDto", [Namespace]:="http://tempuri.org/", ItemName:="mseCrossfireMacroDto")>  _
    Public Class ArrayOfMseCrossfireMacroDto
        Inherits System.Collections.Generic.List(Of mseCrossfireMacroDto)
    End Class
    
    <System.Runtime.Serialization.CollectionDataContractAttribute(Name:="ArrayOfMseCrossfireProfileDto", [Namespace]:="http://tempuri.org/", ItemName:="mseCrossfireProfileDto")>  _
    Public Class ArrayOfMseCrossfireProfileDto
        Inherits System.Collections.Generic.List(Of mseCrossfireProfileDto)
    End Class
    
    <System.Runtime.Serialization.CollectionDataContractAttribute(Name:="ArrayOfMseCrossfireWeaponDto", [Namespace]:="http://tempuri.org/", ItemName:="mseCrossfireWeaponDto")>  _
    Public Class ArrayOfMseCrossfireWeaponDto
        Inherits System.Collections.Generic.List(Of mseCrossfireWeaponDto)
    End Class
    
    <System.Runtime.Serialization.CollectionDataContractAttribute(Name:="ArrayOfMsePUBGClassDto", [Namespace]:="http://tempuri.org/", ItemName:="msePUBGClassDto")>  _
    Public Class ArrayOfMsePUBGClassDto
        Inherits System.Collections.Generic.List(Of msePUBGClassDto)
    End Class
    
    <System.Runtime.Serialization.CollectionDataContractAttribute(Name:="ArrayOfMsePUBGMacroDto", [Namespace]:="http://tempuri.org/", ItemName:="msePUBGMacroDto")>  _
    Public Class ArrayOfMsePUBGMacroDto
        Inherits System.Collections.Generic.List(Of msePUBGMacroDto)
    End Class
    
    <System.Runtime.Serialization.CollectionDataContractAttribute(Name:="ArrayOfMsePUBGProfileDto", [Namespace]:="http://tempuri.org/", ItemName:="msePUBGProfileDto")>  _
    Public Class ArrayOfMsePUBGProfileDto
        Inherits System.Collections.Generic.List(Of msePUBGProfileDto)
    End Class
    
    <System.Runtime.Serialization.CollectionDataContractAttribute(Name:="ArrayOfMseR6SClassDto", [Namespace]:="http://tempuri.org/", ItemName:="mseR6SClassDto")>  _
    Public Class ArrayOfMseR6SClassDto
        Inherits System.Collections.Generic.List(Of mseR6SClassDto)
    End Class
    
    <System.Runtime.Serialization.CollectionDataContractAttribute(Name:="ArrayOfMseR6SMacroDto", [Namespace]:="http://tempuri.org/", ItemName:="mseR6SMacroDto")>  _
    Public Class ArrayOfMseR6SMacroDto
        Inherits System.Collections.Generic.List(Of mseR6SMacroDto)
    End Class
    
    <System.Runtime.Serialization.CollectionDataContractAttribute(Name:="ArrayOfMseR6SProfileDto", [Namespace]:="http://tempuri.org/", ItemName:="mseR6SProfileDto")>  _
    Public Class ArrayOfMseR6SProfileDto
        Inherits System.Collections.Generic.List(Of mseR6SProfileDto)
    End Class
    
    <System.Runtime.Serialization.CollectionDataContractAttribute(Name:="ArrayOfMseR6SWeaponDto", [Namespace]:="http://tempuri.org/", ItemName:="mseR6SWeaponDto")>  _
    Public Class ArrayOfMseR6SWeaponDto
        Inherits System.Collections.Generic.List(Of mseR6SWeaponDto)
    End Class
    
    <System.Runtime.Serialization.CollectionDataContractAttribute(Name:="ArrayOfMseSKILLClassDto", [Namespace]:="http://tempuri.org/", ItemName:="mseSKILLClassDto")>  _
    Public Class ArrayOfMseSKILLClassDto
        Inherits System.Collections.Generic.List(Of mseSKILLClassDto)
    End Class
    
    <System.Runtime.Serialization.CollectionDataContractAttribute(Name:="ArrayOfMseSKILLMacroDto", [Namespace]:="http://tempuri.org/", ItemName:="mseSKILLMacroDto")>  _
    Public Class ArrayOfMseSKILLMacroDto
        Inherits System.Collections.Generic.List(Of mseSKILLMacroDto)
    End Class
    
    <System.Runtime.Serialization.CollectionDataContractAttribute(Name:="ArrayOfMseSKILLProfileDto", [Namespace]:="http://tempuri.org/", ItemName:="mseSKILLProfileDto")>  _
    Public Class ArrayOfMseSKILLProfileDto
        Inherits System.Collections.Generic.List(Of mseSKILLProfileDto)
    End Class
    
    <System.Runtime.Serialization.CollectionDataContractAttribute(Name:="ArrayOfMseSKILLWeaponDto", [Namespace]:="http://tempuri.org/", ItemName:="mseSKILLWeaponDto")>  _
    Public Class ArrayOfMseSKILLWeaponDto
        Inherits System.Collections.Generic.List(Of mseSKILLWeaponDto)
    End Class
    
    <System.Runtime.Serialization.CollectionDataContractAttribute(Name:="ArrayOfMseWebProductDto", [Namespace]:="http://tempuri.org/", ItemName:="mseWebProductDto")>  _
    Public Class ArrayOfMseWebProductDto
        Inherits System.Collections.Generic.List(Of mseWebProductDto)
    End Class
    
End Namespace
