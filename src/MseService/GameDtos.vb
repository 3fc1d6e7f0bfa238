Option Strict On
Option Explicit On


Namespace MseService
    
    <System.Runtime.Serialization.DataContractAttribute(Name:="mseBF1MacroDto", [Namespace]:="http://tempuri.org/")>  _
    Public Class mseBF1MacroDto
        <System.Runtime.Serialization.DataMemberAttribute()> Public Property Id As Integer
        <System.Runtime.Serialization.DataMemberAttribute()> Public Property IdProfile As Integer
        <System.Runtime.Serialization.DataMemberAttribute()> Public Property Loadout_Key As Integer
        <System.Runtime.Serialization.DataMemberAttribute()> Public Property Loadout_Primary_Color As Integer
        <System.Runtime.Serialization.DataMemberAttribute()> Public Property Loadout_Primary_Color_ON As Boolean
        <System.Runtime.Serialization.DataMemberAttribute()> Public Property Loadout_Secondary_Color As Integer
        <System.Runtime.Serialization.DataMemberAttribute()> Public Property Loadout_Secondary_Color_ON As Boolean
        <System.Runtime.Serialization.DataMemberAttribute()> Public Property Primary_AimMode_isEnabled As Boolean
        <System.Runtime.Serialization.DataMemberAttribute()> Public Property Primary_AimMode_X As Integer
        <System.Runtime.Serialization.DataMemberAttribute()> Public Property Primary_AimMode_Y As Integer
        <System.Runtime.Serialization.DataMemberAttribute()> Public Property Primary_Autoburst1_Down As Integer
        <System.Runtime.Serialization.DataMemberAttribute()> Public Property Primary_Autoburst1_SmoothLevel As Integer
        <System.Runtime.Serialization.DataMemberAttribute()> Public Property Primary_Autoburst1_Stop As Integer
        <System.Runtime.Serialization.DataMemberAttribute()> Public Property Primary_Autoburst1_Up As Integer
        <System.Runtime.Serialization.DataMemberAttribute()> Public Property Primary_Autoburst1_X As Integer
        <System.Runtime.Serialization.DataMemberAttribute()> Public Property Primary_Autoburst1_Y As Integer
        <System.Runtime.Serialization.DataMemberAttribute()> Public Property Primary_Autoburst2_Down As Integer
        <System.Runtime.Serialization.DataMemberAttribute()> Public Property Primary_Autoburst2_SmoothLevel As Integer
        <System.Runtime.Serialization.DataMemberAttribute()> Public Property Primary_Autoburst2_Stop As Integer
        <System.Runtime.Serialization.DataMemberAttribute()> Public Property Primary_Autoburst2_Up As Integer
        <System.Runtime.Serialization.DataMemberAttribute()> Public Property Primary_Autoburst2_X As Integer
        <System.Runtime.Serialization.DataMemberAttribute()> Public Property Primary_Autoburst2_Y As Integer
        <System.Runtime.Serialization.DataMemberAttribute()> Public Property Primary_AutoReload_value As Integer
        <System.Runtime.Serialization.DataMemberAttribute()> Public Property Primary_Id As Integer
        <System.Runtime.Serialization.DataMemberAttribute()> Public Property Primary_MagSize As Integer
        <System.Runtime.Serialization.DataMemberAttribute()> Public Property Primary_Normal_BurstTime As Integer
        <System.Runtime.Serialization.DataMemberAttribute()> Public Property Primary_Normal_BurstValue As Integer
        <System.Runtime.Serialization.DataMemberAttribute()> Public Property Secondary_AimMode_isEnabled As Boolean
        <System.Runtime.Serialization.DataMemberAttribute()> Public Property Secondary_AimMode_X As Integer
        <System.Runtime.Serialization.DataMemberAttribute()> Public Property Secondary_AimMode_Y As Integer
        <System.Runtime.Serialization.DataMemberAttribute()> Public Property Secondary_Autoburst1_Down As Integer
        <System.Runtime.Serialization.DataMemberAttribute()> Public Property Secondary_Autoburst1_SmoothLevel As Integer
        <System.Runtime.Serialization.DataMemberAttribute()> Public Property Secondary_Autoburst1_Stop As Integer
        <System.Runtime.Serialization.DataMemberAttribute()> Public Property Secondary_Autoburst1_Up As Integer
        <System.Runtime.Serialization.DataMemberAttribute()> Public Property Secondary_Autoburst1_X As Integer
        <System.Runtime.Serialization.DataMemberAttribute()> Public Property Secondary_Autoburst1_Y As Integer
        <System.Runtime.Serialization.DataMemberAttribute()> Public Property Secondary_Autoburst2_Down As Integer
        <System.Runtime.Serialization.DataMemberAttribute()> Public Property Secondary_Autoburst2_SmoothLevel As Integer
        <System.Runtime.Serialization.DataMemberAttribute()> Public Property Secondary_Autoburst2_Stop As Integer
        <System.Runtime.Serialization.DataMemberAttribute()> Public Property Secondary_Autoburst2_Up As Integer
        <System.Runtime.Serialization.DataMemberAttribute()> Public Property Secondary_Autoburst2_X As Integer
        <System.Runtime.Serialization.DataMemberAttribute()> Public Property Secondary_Autoburst2_Y As Integer
        <System.Runtime.Serialization.DataMemberAttribute()> Public Property Secondary_AutoReload_value As Integer
        <System.Runtime.Serialization.DataMemberAttribute()> Public Property Secondary_MagSize As Integer
        <System.Runtime.Serialization.DataMemberAttribute()> Public Property Secondary_Normal_BurstTime As Integer
        <System.Runtime.Serialization.DataMemberAttribute()> Public Property Secondary_Normal_BurstValue As Integer
    End Class
    
    <System.Runtime.Serialization.DataContractAttribute(Name:="mseBF1ReviveMacroDto", [Namespace]:="http://tempuri.org/")>  _
    Public Class mseBF1ReviveMacroDto
        <System.Runtime.Serialization.DataMemberAttribute()> Public Property LightEffect_Revive_Enable As Boolean
        <System.Runtime.Serialization.DataMemberAttribute()> Public Property LightEffect_Revive_Type As Integer
        <System.Runtime.Serialization.DataMemberAttribute()> Public Property Revive_Color As Integer
        <System.Runtime.Serialization.DataMemberAttribute()> Public Property Revive_Color_ON As Boolean
        <System.Runtime.Serialization.DataMemberAttribute()> Public Property Revive_DeployMed As Boolean
        <System.Runtime.Serialization.DataMemberAttribute()> Public Property Revive_isEnabled As Boolean
        <System.Runtime.Serialization.DataMemberAttribute()> Public Property Revive_Key As Integer
        <System.Runtime.Serialization.DataMemberAttribute()> Public Property Revive_Position As Integer
        <System.Runtime.Serialization.DataMemberAttribute()> Public Property Revive_Time_ms As Integer
    End Class
    
    <System.Runtime.Serialization.DataContractAttribute(Name:="mseBF1UserOptionDto", [Namespace]:="http://tempuri.org/")>  _
    Public Class mseBF1UserOptionDto
        <System.Runtime.Serialization.DataMemberAttribute()> Public Property Keyboard_FireButton_Color As Integer
        <System.Runtime.Serialization.DataMemberAttribute()> Public Property Keyboard_FireButton_Color_ON As Boolean
        <System.Runtime.Serialization.DataMemberAttribute()> Public Property Keyboard_FireButton_Enabled As Boolean
        <System.Runtime.Serialization.DataMemberAttribute()> Public Property Keyboard_FireButton_Key As Integer
        <System.Runtime.Serialization.DataMemberAttribute()> Public Property LighEffect_ShootTheThrill_Enabled As Boolean
        <System.Runtime.Serialization.DataMemberAttribute()> Public Property LightEffect_OneStart_Enable As Boolean
        <System.Runtime.Serialization.DataMemberAttribute()> Public Property LightEffect_OneStart_Type As Integer
        <System.Runtime.Serialization.DataMemberAttribute()> Public Property Macro_Aim_Color As Integer
        <System.Runtime.Serialization.DataMemberAttribute()> Public Property Macro_Aim_Color_ON As Boolean
        <System.Runtime.Serialization.DataMemberAttribute()> Public Property Macro_Aim_Key As Integer
        <System.Runtime.Serialization.DataMemberAttribute()> Public Property Macro_Aim_Mode As Integer
        <System.Runtime.Serialization.DataMemberAttribute()> Public Property Macro_Autoburst1_Color As Integer
        <System.Runtime.Serialization.DataMemberAttribute()> Public Property Macro_Autoburst1_Color_ON As Boolean
        <System.Runtime.Serialization.DataMemberAttribute()> Public Property Macro_Autoburst1_Key As Integer
        <System.Runtime.Serialization.DataMemberAttribute()> Public Property Macro_Autoburst2_Color As Integer
        <System.Runtime.Serialization.DataMemberAttribute()> Public Property Macro_Autoburst2_Color_ON As Boolean
        <System.Runtime.Serialization.DataMemberAttribute()> Public Property Macro_Autoburst2_Key As Integer
        <System.Runtime.Serialization.DataMemberAttribute()> Public Property Macro_Expert_Color As Integer
        <System.Runtime.Serialization.DataMemberAttribute()> Public Property Macro_Expert_Color_ON As Boolean
        <System.Runtime.Serialization.DataMemberAttribute()> Public Property Macro_Expert_Key As Integer
        <System.Runtime.Serialization.DataMemberAttribute()> Public Property Macro_GetPrimary As Boolean
        <System.Runtime.Serialization.DataMemberAttribute()> Public Property Macro_GetSecondary As Boolean
        <System.Runtime.Serialization.DataMemberAttribute()> Public Property Macro_Normal_Color As Integer
        <System.Runtime.Serialization.DataMemberAttribute()> Public Property Macro_Normal_Color_ON As Boolean
        <System.Runtime.Serialization.DataMemberAttribute()> Public Property Macro_Normal_Key As Integer
        <System.Runtime.Serialization.DataMemberAttribute()> Public Property Macro_NormalBurst_Color As Integer
        <System.Runtime.Serialization.DataMemberAttribute()> Public Property Macro_NormalBurst_Color_ON As Boolean
        <System.Runtime.Serialization.DataMemberAttribute()> Public Property Macro_NormalBurst_Key As Integer
        <System.Runtime.Serialization.DataMemberAttribute()> Public Property Macro_OneKeyAutoburst As Boolean
        <System.Runtime.Serialization.DataMemberAttribute()> Public Property Macro_OneKeyNormal As Boolean
        <System.Runtime.Serialization.DataMemberAttribute()> Public Property Macro_OneKeyStart_Color As Integer
        <System.Runtime.Serialization.DataMemberAttribute()> Public Property Macro_OneKeyStart_Color_ON As Boolean
        <System.Runtime.Serialization.DataMemberAttribute()> Public Property Macro_OneKeyStart_Enabled As Boolean
        <System.Runtime.Serialization.DataMemberAttribute()> Public Property Macro_OneKeyStart_Key As Integer
        <System.Runtime.Serialization.DataMemberAttribute()> Public Property SniperAssult_isEnabled As Boolean
        <System.Runtime.Serialization.DataMemberAttribute()> Public Property SniperAssult_QuickScope As Integer
    End Class
    
    <System.Runtime.Serialization.DataContractAttribute(Name:="mseBF3ClassDto", [Namespace]:="http://tempuri.org/")>  _
    Public Class mseBF3ClassDto
        <System.Runtime.Serialization.DataMemberAttribute()> Public Property Class_Name As String
        <System.Runtime.Serialization.DataMemberAttribute()> Public Property Id As Integer
        <System.Runtime.Serialization.DataMemberAttribute()> Public Property mse_image As String
    End Class
    
    <System.Runtime.Serialization.DataContractAttribute(Name:="mseBF3MacroDto", [Namespace]:="http://tempuri.org/")>  _
    Public Class mseBF3MacroDto
        <System.Runtime.Serialization.DataMemberAttribute()> Public Property Id As Integer
        <System.Runtime.Serialization.DataMemberAttribute()> Public Property IdProfile As Integer
        <System.Runtime.Serialization.DataMemberAttribute()> Public Property Loadout_Key As Integer
        <System.Runtime.Serialization.DataMemberAttribute()> Public Property Loadout_Primary_Color As Integer
        <System.Runtime.Serialization.DataMemberAttribute()> Public Property Loadout_Primary_Color_ON As Boolean
        <System.Runtime.Serialization.DataMemberAttribute()> Public Property Loadout_Secondary_Color As Integer
        <System.Runtime.Serialization.DataMemberAttribute()> Public Property Loadout_Secondary_Color_ON As Boolean
        <System.Runtime.Serialization.DataMemberAttribute()> Public Property Primary_AimMode_isEnabled As Boolean
        <System.Runtime.Serialization.DataMemberAttribute()> Public Property Primary_AimMode_X As Integer
        <System.Runtime.Serialization.DataMemberAttribute()> Public Property Primary_AimMode_Y As Integer
        <System.Runtime.Serialization.DataMemberAttribute()> Public Property Primary_Autoburst1_Down As Integer
        <System.Runtime.Serialization.DataMemberAttribute()> Public Property Primary_Autoburst1_SmoothLevel As Integer
        <System.Runtime.Serialization.DataMemberAttribute()> Public Property Primary_Autoburst1_Stop As Integer
        <System.Runtime.Serialization.DataMemberAttribute()> Public Property Primary_Autoburst1_Up As Integer
        <System.Runtime.Serialization.DataMemberAttribute()> Public Property Primary_Autoburst1_X As Integer
        <System.Runtime.Serialization.DataMemberAttribute()> Public Property Primary_Autoburst1_Y As Integer
        <System.Runtime.Serialization.DataMemberAttribute()> Public Property Primary_Autoburst2_Down As Integer
        <System.Runtime.Serialization.DataMemberAttribute()> Public Property Primary_Autoburst2_SmoothLevel As Integer
        <System.Runtime.Serialization.DataMemberAttribute()> Public Property Primary_Autoburst2_Stop As Integer
        <System.Runtime.Serialization.DataMemberAttribute()> Public Property Primary_Autoburst2_Up As Integer
        <System.Runtime.Serialization.DataMemberAttribute()> Public Property Primary_Autoburst2_X As Integer
        <System.Runtime.Serialization.DataMemberAttribute()> Public Property Primary_Autoburst2_Y As Integer
        <System.Runtime.Serialization.DataMemberAttribute()> Public Property Primary_AutoReload_value As Integer
        <System.Runtime.Serialization.DataMemberAttribute()> Public Property Primary_Id As Integer
        <System.Runtime.Serialization.DataMemberAttribute()> Public Property Primary_MagSize As Integer
        <System.Runtime.Serialization.DataMemberAttribute()> Public Property Primary_Normal_BurstTime As Integer
        <System.Runtime.Serialization.DataMemberAttribute()> Public Property Primary_Normal_BurstValue As Integer
        <System.Runtime.Serialization.DataMemberAttribute()> Public Property Secondary_AimMode_isEnabled As Boolean
        <System.Runtime.Serialization.DataMemberAttribute()> Public Property Secondary_AimMode_X As Integer
        <System.Runtime.Serialization.DataMemberAttribute()> Public Property Secondary_AimMode_Y As Integer
        <System.Runtime.Serialization.DataMemberAttribute()> Public Property Secondary_Autoburst1_Down As Integer
        <System.Runtime.Serialization.DataMemberAttribute()> Public Property Secondary_Autoburst1_SmoothLevel As Integer
        <System.Runtime.Serialization.DataMemberAttribute()> Public Property Secondary_Autoburst1_Stop As Integer
        <System.Runtime.Serialization.DataMemberAttribute()> Public Property Secondary_Autoburst1_Up As Integer
        <System.Runtime.Serialization.DataMemberAttribute()> Public Property Secondary_Autoburst1_X As Integer
        <System.Runtime.Serialization.DataMemberAttribute()> Public Property Secondary_Autoburst1_Y As Integer
        <System.Runtime.Serialization.DataMemberAttribute()> Public Property Secondary_Autoburst2_Down As Integer
        <System.Runtime.Serialization.DataMemberAttribute()> Public Property Secondary_Autoburst2_SmoothLevel As Integer
        <System.Runtime.Serialization.DataMemberAttribute()> Public Property Secondary_Autoburst2_Stop As Integer
        <System.Runtime.Serialization.DataMemberAttribute()> Public Property Secondary_Autoburst2_Up As Integer
        <System.Runtime.Serialization.DataMemberAttribute()> Public Property Secondary_Autoburst2_X As Integer
        <System.Runtime.Serialization.DataMemberAttribute()> Public Property Secondary_Autoburst2_Y As Integer
        <System.Runtime.Serialization.DataMemberAttribute()> Public Property Secondary_AutoReload_value As Integer
        <System.Runtime.Serialization.DataMemberAttribute()> Public Property Secondary_MagSize As Integer
        <System.Runtime.Serialization.DataMemberAttribute()> Public Property Secondary_Normal_BurstTime As Integer
        <System.Runtime.Serialization.DataMemberAttribute()> Public Property Secondary_Normal_BurstValue As Integer
    End Class
    
    <System.Runtime.Serialization.DataContractAttribute(Name:="mseBF3WeaponDto", [Namespace]:="http://tempuri.org/")>  _
    Public Class mseBF3WeaponDto
        <System.Runtime.Serialization.DataMemberAttribute()> Public Property Id As Integer
        <System.Runtime.Serialization.DataMemberAttribute()> Public Property MagSize As Integer
        <System.Runtime.Serialization.DataMemberAttribute()> Public Property mse_image As String
        <System.Runtime.Serialization.DataMemberAttribute()> Public Property RecoilFirstShot As Decimal
        <System.Runtime.Serialization.DataMemberAttribute()> Public Property RecoilLeft As Decimal
        <System.Runtime.Serialization.DataMemberAttribute()> Public Property RecoilRight As Decimal
        <System.Runtime.Serialization.DataMemberAttribute()> Public Property RecoilUp As Decimal
        <System.Runtime.Serialization.DataMemberAttribute()> Public Property Weapon_Name As String
    End Class
    
    <System.Runtime.Serialization.DataContractAttribute(Name:="mseBF4MacroDto", [Namespace]:="http://tempuri.org/")>  _
    Public Class mseBF4MacroDto
        <System.Runtime.Serialization.DataMemberAttribute()> Public Property Id As Integer
        <System.Runtime.Serialization.DataMemberAttribute()> Public Property IdProfile As Integer
        <System.Runtime.Serialization.DataMemberAttribute()> Public Property Loadout_Key As Integer
        <System.Runtime.Serialization.DataMemberAttribute()> Public Property Loadout_Primary_Color As Integer
        <System.Runtime.Serialization.DataMemberAttribute()> Public Property Loadout_Primary_Color_ON As Boolean
        <System.Runtime.Serialization.DataMemberAttribute()> Public Property Loadout_Secondary_Color As Integer
        <System.Runtime.Serialization.DataMemberAttribute()> Public Property Loadout_Secondary_Color_ON As Boolean
        <System.Runtime.Serialization.DataMemberAttribute()> Public Property Primary_AimMode_isEnabled As Boolean
        <System.Runtime.Serialization.DataMemberAttribute()> Public Property Primary_AimMode_X As Integer
        <System.Runtime.Serialization.DataMemberAttribute()> Public Property Primary_AimMode_Y As Integer
        <System.Runtime.Serialization.DataMemberAttribute()> Public Property Primary_Autoburst1_Down As Integer
        <System.Runtime.Serialization.DataMemberAttribute()> Public Property Primary_Autoburst1_SmoothLevel As Integer
        <System.Runtime.Serialization.DataMemberAttribute()> Public Property Primary_Autoburst1_Stop As Integer
        <System.Runtime.Serialization.DataMemberAttribute()> Public Property Primary_Autoburst1_Up As Integer
        <System.Runtime.Serialization.DataMemberAttribute()> Public Property Primary_Autoburst1_X As Integer
        <System.Runtime.Serialization.DataMemberAttribute()> Public Property Primary_Autoburst1_Y As Integer
        <System.Runtime.Serialization.DataMemberAttribute()> Public Property Primary_AutoReload_value As Integer
        <System.Runtime.Serialization.DataMemberAttribute()> Public Property Primary_Id As Integer
        <System.Runtime.Serialization.DataMemberAttribute()> Public Property Primary_MagSize As Integer
        <System.Runtime.Serialization.DataMemberAttribute()> Public Property Primary_Normal_BurstTime As Integer
        <System.Runtime.Serialization.DataMemberAttribute()> Public Property Primary_Normal_BurstValue As Integer
        <System.Runtime.Serialization.DataMemberAttribute()> Public Property Secondary_AimMode_isEnabled As Boolean
        <System.Runtime.Serialization.DataMemberAttribute()> Public Property Secondary_AimMode_X As Integer
        <System.Runtime.Serialization.DataMemberAttribute()> Public Property Secondary_AimMode_Y As Integer
        <System.Runtime.Serialization.DataMemberAttribute()> Public Property Secondary_Autoburst1_Down As Integer
        <System.Runtime.Serialization.DataMemberAttribute()> Public Property Secondary_Autoburst1_SmoothLevel As Integer
        <System.Runtime.Serialization.DataMemberAttribute()> Public Property Secondary_Autoburst1_Stop As Integer
        <System.Runtime.Serialization.DataMemberAttribute()> Public Property Secondary_Autoburst1_Up As Integer
        <System.Runtime.Serialization.DataMemberAttribute()> Public Property Secondary_Autoburst1_X As Integer
        <System.Runtime.Serialization.DataMemberAttribute()> Public Property Secondary_Autoburst1_Y As Integer
        <System.Runtime.Serialization.DataMemberAttribute()> Public Property Secondary_AutoReload_value As Integer
        <System.Runtime.Serialization.DataMemberAttribute()> Public Property Secondary_MagSize As Integer
        <System.Runtime.Serialization.DataMemberAttribute()> Public Property Secondary_Normal_BurstTime As Integer
        <System.Runtime.Serialization.DataMemberAttribute()> Public Property Secondary_Normal_BurstValue As Integer
    End Class
    
    <System.Runtime.Serialization.DataContractAttribute(Name:="mseCSGOBunnyHopDto", [Namespace]:="http://tempuri.org/")>  _
    Public Class mseCSGOBunnyHopDto
        <System.Runtime.Serialization.DataMemberAttribute()> Public Property BunnyHop_Color As Integer
        <System.Runtime.Serialization.DataMemberAttribute()> Public Property BunnyHop_Color_ON As Boolean
        <System.Runtime.Serialization.DataMemberAttribute()> Public Property BunnyHop_Delay As Integer
        <System.Runtime.Serialization.DataMemberAttribute()> Public Property BunnyHop_isEnabled As Boolean
        <System.Runtime.Serialization.DataMemberAttribute()> Public Property BunnyHop_Key As Integer
        <System.Runtime.Serialization.DataMemberAttribute()> Public Property LightEffect_BunnyHop_Enable As Boolean
        <System.Runtime.Serialization.DataMemberAttribute()> Public Property LightEffect_BunnyHop_Type As Integer
    End Class
    
    <System.Runtime.Serialization.DataContractAttribute(Name:="mseCSGOClassDto", [Namespace]:="http://tempuri.org/")>  _
    Public Class mseCSGOClassDto
        <System.Runtime.Serialization.DataMemberAttribute()> Public Property Class_Name As String
        <System.Runtime.Serialization.DataMemberAttribute()> Public Property Id As Integer
        <System.Runtime.Serialization.DataMemberAttribute()> Public Property Loadout_Count As Integer
        <System.Runtime.Serialization.DataMemberAttribute()> Public Property mse_image As String
    End Class
    
    <System.Runtime.Serialization.DataContractAttribute(Name:="mseCSGOMacroDto", [Namespace]:="http://tempuri.org/")>  _
    Public Class mseCSGOMacroDto
        <System.Runtime.Serialization.DataMemberAttribute()> Public Property Id As Integer
        <System.Runtime.Serialization.DataMemberAttribute()> Public Property IdProfile As Integer
        <System.Runtime.Serialization.DataMemberAttribute()> Public Property Loadout_Key As Integer
        <System.Runtime.Serialization.DataMemberAttribute()> Public Property Loadout_Primary_Color As Integer
        <System.Runtime.Serialization.DataMemberAttribute()> Public Property Loadout_Primary_Color_ON As Boolean
        <System.Runtime.Serialization.DataMemberAttribute()> Public Property Loadout_Secondary_Color As Integer
        <System.Runtime.Serialization.DataMemberAttribute()> Public Property Loadout_Secondary_Color_ON As Boolean
        <System.Runtime.Serialization.DataMemberAttribute()> Public Property Primary_AimMode_isEnabled As Boolean
        <System.Runtime.Serialization.DataMemberAttribute()> Public Property Primary_AimMode_X As Integer
        <System.Runtime.Serialization.DataMemberAttribute()> Public Property Primary_AimMode_Y As Integer
        <System.Runtime.Serialization.DataMemberAttribute()> Public Property Primary_Autoburst1_Down As Integer
        <System.Runtime.Serialization.DataMemberAttribute()> Public Property Primary_Autoburst1_SmoothLevel As Integer
        <System.Runtime.Serialization.DataMemberAttribute()> Public Property Primary_Autoburst1_Stop As Integer
        <System.Runtime.Serialization.DataMemberAttribute()> Public Property Primary_Autoburst1_Up As Integer
        <System.Runtime.Serialization.DataMemberAttribute()> Public Property Primary_Autoburst1_X As Integer
        <System.Runtime.Serialization.DataMemberAttribute()> Public Property Primary_Autoburst1_Y As Integer
        <System.Runtime.Serialization.DataMemberAttribute()> Public Property Primary_Autoburst2_Down As Integer
        <System.Runtime.Serialization.DataMemberAttribute()> Public Property Primary_Autoburst2_SmoothLevel As Integer
        <System.Runtime.Serialization.DataMemberAttribute()> Public Property Primary_Autoburst2_Stop As Integer
        <System.Runtime.Serialization.DataMemberAttribute()> Public Property Primary_Autoburst2_Up As Integer
        <System.Runtime.Serialization.DataMemberAttribute()> Public Property Primary_Autoburst2_X As Integer
        <System.Runtime.Serialization.DataMemberAttribute()> Public Property Primary_Autoburst2_Y As Integer
        <System.Runtime.Serialization.DataMemberAttribute()> Public Property Primary_AutoReload_value As Integer
        <System.Runtime.Serialization.DataMemberAttribute()> Public Property Primary_Id As Integer
        <System.Runtime.Serialization.DataMemberAttribute()> Public Property Primary_MagSize As Integer
        <System.Runtime.Serialization.DataMemberAttribute()> Public Property Primary_Normal_BurstTime As Integer
        <System.Runtime.Serialization.DataMemberAttribute()> Public Property Primary_Normal_BurstValue As Integer
        <System.Runtime.Serialization.DataMemberAttribute()> Public Property Secondary_AimMode_isEnabled As Boolean
        <System.Runtime.Serialization.DataMemberAttribute()> Public Property Secondary_AimMode_X As Integer
        <System.Runtime.Serialization.DataMemberAttribute()> Public Property Secondary_AimMode_Y As Integer
        <System.Runtime.Serialization.DataMemberAttribute()> Public Property Secondary_Autoburst1_Down As Integer
        <System.Runtime.Serialization.DataMemberAttribute()> Public Property Secondary_Autoburst1_SmoothLevel As Integer
        <System.Runtime.Serialization.DataMemberAttribute()> Public Property Secondary_Autoburst1_Stop As Integer
        <System.Runtime.Serialization.DataMemberAttribute()> Public Property Secondary_Autoburst1_Up As Integer
        <System.Runtime.Serialization.DataMemberAttribute()> Public Property Secondary_Autoburst1_X As Integer
        <System.Runtime.Serialization.DataMemberAttribute()> Public Property Secondary_Autoburst1_Y As Integer
        <System.Runtime.Serialization.DataMemberAttribute()> Public Property Secondary_Autoburst2_Down As Integer
        <System.Runtime.Serialization.DataMemberAttribute()> Public Property Secondary_Autoburst2_SmoothLevel As Integer
        <System.Runtime.Serialization.DataMemberAttribute()> Public Property Secondary_Autoburst2_Stop As Integer
        <System.Runtime.Serialization.DataMemberAttribute()> Public Property Secondary_Autoburst2_Up As Integer
        <System.Runtime.Serialization.DataMemberAttribute()> Public Property Secondary_Autoburst2_X As Integer
        <System.Runtime.Serialization.DataMemberAttribute()> Public Property Secondary_Autoburst2_Y As Integer
        <System.Runtime.Serialization.DataMemberAttribute()> Public Property Secondary_AutoReload_value As Integer
        <System.Runtime.Serialization.DataMemberAttribute()> Public Property Secondary_MagSize As Integer
        <System.Runtime.Serialization.DataMemberAttribute()> Public Property Secondary_Normal_BurstTime As Integer
        <System.Runtime.Serialization.DataMemberAttribute()> Public Property Secondary_Normal_BurstValue As Integer
    End Class
    
    <System.Runtime.Serialization.DataContractAttribute(Name:="mseCSGOProfileDto", [Namespace]:="http://tempuri.org/")>  _
    Public Class mseCSGOProfileDto
        <System.Runtime.Serialization.DataMemberAttribute()> Public Property Id As Integer
        <System.Runtime.Serialization.DataMemberAttribute()> Public Property Class_Color As Integer
        <System.Runtime.Serialization.DataMemberAttribute()> Public Property Class_Color_ON As Boolean
        <System.Runtime.Serialization.DataMemberAttribute()> Public Property Class_Id As Integer
        <System.Runtime.Serialization.DataMemberAttribute()> Public Property Class_Key As Integer
        <System.Runtime.Serialization.DataMemberAttribute()> Public Property Class_SKI As Boolean
        <System.Runtime.Serialization.DataMemberAttribute()> Public Property Class_SMWI As Boolean
    End Class
    
    <System.Runtime.Serialization.DataContractAttribute(Name:="mseCSGOUserOptionDto", [Namespace]:="http://tempuri.org/")>  _
    Public Class mseCSGOUserOptionDto
        <System.Runtime.Serialization.DataMemberAttribute()> Public Property Keyboard_FireButton_Color As Integer
        <System.Runtime.Serialization.DataMemberAttribute()> Public Property Keyboard_FireButton_Color_ON As Boolean
        <System.Runtime.Serialization.DataMemberAttribute()> Public Property Keyboard_FireButton_Enabled As Boolean
        <System.Runtime.Serialization.DataMemberAttribute()> Public Property Keyboard_FireButton_Key As Integer
        <System.Runtime.Serialization.DataMemberAttribute()> Public Property LighEffect_ShootTheThrill_Enabled As Boolean
        <System.Runtime.Serialization.DataMemberAttribute()> Public Property LightEffect_OneStart_Enable As Boolean
        <System.Runtime.Serialization.DataMemberAttribute()> Public Property LightEffect_OneStart_Type As Integer
        <System.Runtime.Serialization.DataMemberAttribute()> Public Property Macro_Aim_Color As Integer
        <System.Runtime.Serialization.DataMemberAttribute()> Public Property Macro_Aim_Color_ON As Boolean
        <System.Runtime.Serialization.DataMemberAttribute()> Public Property Macro_Aim_Key As Integer
        <System.Runtime.Serialization.DataMemberAttribute()> Public Property Macro_Aim_Mode As Integer
        <System.Runtime.Serialization.DataMemberAttribute()> Public Property Macro_Autoburst1_Color As Integer
        <System.Runtime.Serialization.DataMemberAttribute()> Public Property Macro_Autoburst1_Color_ON As Boolean
        <System.Runtime.Serialization.DataMemberAttribute()> Public Property Macro_Autoburst1_Key As Integer
        <System.Runtime.Serialization.DataMemberAttribute()> Public Property Macro_Autoburst2_Color As Integer
        <System.Runtime.Serialization.DataMemberAttribute()> Public Property Macro_Autoburst2_Color_ON As Boolean
        <System.Runtime.Serialization.DataMemberAttribute()> Public Property Macro_Autoburst2_Key As Integer
        <System.Runtime.Serialization.DataMemberAttribute()> Public Property Macro_Expert_Color As Integer
        <System.Runtime.Serialization.DataMemberAttribute()> Public Property Macro_Expert_Color_ON As Boolean
        <System.Runtime.Serialization.DataMemberAttribute()> Public Property Macro_Expert_Key As Integer
        <System.Runtime.Serialization.DataMemberAttribute()> Public Property Macro_GetPrimary As Boolean
        <System.Runtime.Serialization.DataMemberAttribute()> Public Property Macro_GetSecondary As Boolean
        <System.Runtime.Serialization.DataMemberAttribute()> Public Property Macro_Normal_Color As Integer
        <System.Runtime.Serialization.DataMemberAttribute()> Public Property Macro_Normal_Color_ON As Boolean
        <System.Runtime.Serialization.DataMemberAttribute()> Public Property Macro_Normal_Key As Integer
        <System.Runtime.Serialization.DataMemberAttribute()> Public Property Macro_NormalBurst_Color As Integer
        <System.Runtime.Serialization.DataMemberAttribute()> Public Property Macro_NormalBurst_Color_ON As Boolean
        <System.Runtime.Serialization.DataMemberAttribute()> Public Property Macro_NormalBurst_Key As Integer
        <System.Runtime.Serialization.DataMemberAttribute()> Public Property Macro_OneKeyAutoburst As Boolean
        <System.Runtime.Serialization.DataMemberAttribute()> Public Property Macro_OneKeyNormal As Boolean
        <System.Runtime.Serialization.DataMemberAttribute()> Public Property Macro_OneKeyStart_Color As Integer
        <System.Runtime.Serialization.DataMemberAttribute()> Public Property Macro_OneKeyStart_Color_ON As Boolean
        <System.Runtime.Serialization.DataMemberAttribute()> Public Property Macro_OneKeyStart_Enabled As Boolean
        <System.Runtime.Serialization.DataMemberAttribute()> Public Property Macro_OneKeyStart_Key As Integer
        <System.Runtime.Serialization.DataMemberAttribute()> Public Property SniperAssult_isEnabled As Boolean
        <System.Runtime.Serialization.DataMemberAttribute()> Public Property SniperAssult_QuickScope As Integer
    End Class
    
    <System.Runtime.Serialization.DataContractAttribute(Name:="mseCSGOWeaponDto", [Namespace]:="http://tempuri.org/")>  _
    Public Class mseCSGOWeaponDto
        <System.Runtime.Serialization.DataMemberAttribute()> Public Property FireMode As String
        <System.Runtime.Serialization.DataMemberAttribute()> Public Property FireRate As Integer
        <System.Runtime.Serialization.DataMemberAttribute()> Public Property Id As Integer
        <System.Runtime.Serialization.DataMemberAttribute()> Public Property IdClass As Integer
        <System.Runtime.Serialization.DataMemberAttribute()> Public Property isPrimary As Boolean
        <System.Runtime.Serialization.DataMemberAttribute()> Public Property mse_image As String
        <System.Runtime.Serialization.DataMemberAttribute()> Public Property Weapon_Name As String
    End Class
    
    <System.Runtime.Serialization.DataContractAttribute(Name:="msePUBGClassDto", [Namespace]:="http://tempuri.org/")>  _
    Public Class msePUBGClassDto
        <System.Runtime.Serialization.DataMemberAttribute()> Public Property Class_Name As String
        <System.Runtime.Serialization.DataMemberAttribute()> Public Property Id As Integer
        <System.Runtime.Serialization.DataMemberAttribute()> Public Property Loadout_Count As Integer
        <System.Runtime.Serialization.DataMemberAttribute()> Public Property mse_image As String
    End Class
    
    <System.Runtime.Serialization.DataContractAttribute(Name:="msePUBGMacroDto", [Namespace]:="http://tempuri.org/")>  _
    Public Class msePUBGMacroDto
        <System.Runtime.Serialization.DataMemberAttribute()> Public Property Id As Integer
        <System.Runtime.Serialization.DataMemberAttribute()> Public Property IdProfile As Integer
        <System.Runtime.Serialization.DataMemberAttribute()> Public Property Loadout_GadgetOne_Active As Boolean
        <System.Runtime.Serialization.DataMemberAttribute()> Public Property Loadout_GadgetTwo_Active As Boolean
        <System.Runtime.Serialization.DataMemberAttribute()> Public Property Loadout_Key As Integer
        <System.Runtime.Serialization.DataMemberAttribute()> Public Property Loadout_Primary_Color As Integer
        <System.Runtime.Serialization.DataMemberAttribute()> Public Property Loadout_Primary_Color_ON As Boolean
        <System.Runtime.Serialization.DataMemberAttribute()> Public Property Loadout_Secondary_Color As Integer
        <System.Runtime.Serialization.DataMemberAttribute()> Public Property Loadout_Secondary_Color_ON As Boolean
        <System.Runtime.Serialization.DataMemberAttribute()> Public Property Loadout_SideArm_Color As Integer
        <System.Runtime.Serialization.DataMemberAttribute()> Public Property Primary_AimMode_isEnabled As Boolean
        <System.Runtime.Serialization.DataMemberAttribute()> Public Property Primary_AimMode_X As Integer
        <System.Runtime.Serialization.DataMemberAttribute()> Public Property Primary_AimMode_Y As Integer
        <System.Runtime.Serialization.DataMemberAttribute()> Public Property Primary_AutoReload_value As Integer
        <System.Runtime.Serialization.DataMemberAttribute()> Public Property Primary_Id As Integer
        <System.Runtime.Serialization.DataMemberAttribute()> Public Property Primary_Normal_BurstTime As Integer
        <System.Runtime.Serialization.DataMemberAttribute()> Public Property Primary_Normal_BurstValue As Integer
        <System.Runtime.Serialization.DataMemberAttribute()> Public Property Secondary_AimMode_isEnabled As Boolean
        <System.Runtime.Serialization.DataMemberAttribute()> Public Property Secondary_AimMode_X As Integer
        <System.Runtime.Serialization.DataMemberAttribute()> Public Property Secondary_AimMode_Y As Integer
        <System.Runtime.Serialization.DataMemberAttribute()> Public Property Secondary_AutoReload_value As Integer
        <System.Runtime.Serialization.DataMemberAttribute()> Public Property Secondary_Normal_BurstTime As Integer
        <System.Runtime.Serialization.DataMemberAttribute()> Public Property Secondary_Normal_BurstValue As Integer
        <System.Runtime.Serialization.DataMemberAttribute()> Public Property SideArm_AimMode_isEnabled As Boolean
        <System.Runtime.Serialization.DataMemberAttribute()> Public Property SideArm_AimMode_X As Integer
        <System.Runtime.Serialization.DataMemberAttribute()> Public Property SideArm_AimMode_Y As Integer
        <System.Runtime.Serialization.DataMemberAttribute()> Public Property SideArm_AutoReload_value As Integer
        <System.Runtime.Serialization.DataMemberAttribute()> Public Property SideArm_Normal_BurstTime As Integer
        <System.Runtime.Serialization.DataMemberAttribute()> Public Property SideArm_Normal_BurstValue As Integer
        <System.Runtime.Serialization.DataMemberAttribute()> Public Property Primary_Autoburst1_Down As Integer
        <System.Runtime.Serialization.DataMemberAttribute()> Public Property Primary_Autoburst1_SmoothLevel As Integer
        <System.Runtime.Serialization.DataMemberAttribute()> Public Property Primary_Autoburst1_Stop As Integer
        <System.Runtime.Serialization.DataMemberAttribute()> Public Property Primary_Autoburst1_Up As Integer
        <System.Runtime.Serialization.DataMemberAttribute()> Public Property Primary_Autoburst1_X As Integer
        <System.Runtime.Serialization.DataMemberAttribute()> Public Property Primary_Autoburst1_Y As Integer
        <System.Runtime.Serialization.DataMemberAttribute()> Public Property Primary_Autoburst2_Down As Integer
        <System.Runtime.Serialization.DataMemberAttribute()> Public Property Primary_Autoburst2_SmoothLevel As Integer
        <System.Runtime.Serialization.DataMemberAttribute()> Public Property Primary_Autoburst2_Stop As Integer
        <System.Runtime.Serialization.DataMemberAttribute()> Public Property Primary_Autoburst2_Up As Integer
        <System.Runtime.Serialization.DataMemberAttribute()> Public Property Primary_Autoburst2_X As Integer
        <System.Runtime.Serialization.DataMemberAttribute()> Public Property Primary_Autoburst2_Y As Integer
        <System.Runtime.Serialization.DataMemberAttribute()> Public Property Secondary_Autoburst1_Down As Integer
        <System.Runtime.Serialization.DataMemberAttribute()> Public Property Secondary_Autoburst1_SmoothLevel As Integer
        <System.Runtime.Serialization.DataMemberAttribute()> Public Property Secondary_Autoburst1_Stop As Integer
        <System.Runtime.Serialization.DataMemberAttribute()> Public Property Secondary_Autoburst1_Up As Integer
        <System.Runtime.Serialization.DataMemberAttribute()> Public Property Secondary_Autoburst1_X As Integer
        <System.Runtime.Serialization.DataMemberAttribute()> Public Property Secondary_Autoburst1_Y As Integer
        <System.Runtime.Serialization.DataMemberAttribute()> Public Property Secondary_Autoburst2_Down As Integer
        <System.Runtime.Serialization.DataMemberAttribute()> Public Property Secondary_Autoburst2_SmoothLevel As Integer
        <System.Runtime.Serialization.DataMemberAttribute()> Public Property Secondary_Autoburst2_Stop As Integer
        <System.Runtime.Serialization.DataMemberAttribute()> Public Property Secondary_Autoburst2_Up As Integer
        <System.Runtime.Serialization.DataMemberAttribute()> Public Property Secondary_Autoburst2_X As Integer
        <System.Runtime.Serialization.DataMemberAttribute()> Public Property Secondary_Autoburst2_Y As Integer
        <System.Runtime.Serialization.DataMemberAttribute()> Public Property SideArm_Autoburst1_Down As Integer
        <System.Runtime.Serialization.DataMemberAttribute()> Public Property SideArm_Autoburst1_SmoothLevel As Integer
        <System.Runtime.Serialization.DataMemberAttribute()> Public Property SideArm_Autoburst1_Stop As Integer
        <System.Runtime.Serialization.DataMemberAttribute()> Public Property SideArm_Autoburst1_Up As Integer
        <System.Runtime.Serialization.DataMemberAttribute()> Public Property SideArm_Autoburst1_X As Integer
        <System.Runtime.Serialization.DataMemberAttribute()> Public Property SideArm_Autoburst1_Y As Integer
        <System.Runtime.Serialization.DataMemberAttribute()> Public Property SideArm_Autoburst2_Down As Integer
        <System.Runtime.Serialization.DataMemberAttribute()> Public Property SideArm_Autoburst2_SmoothLevel As Integer
        <System.Runtime.Serialization.DataMemberAttribute()> Public Property SideArm_Autoburst2_Stop As Integer
        <System.Runtime.Serialization.DataMemberAttribute()> Public Property SideArm_Autoburst2_Up As Integer
        <System.Runtime.Serialization.DataMemberAttribute()> Public Property SideArm_Autoburst2_X As Integer
        <System.Runtime.Serialization.DataMemberAttribute()> Public Property SideArm_Autoburst2_Y As Integer
    End Class
    
    <System.Runtime.Serialization.DataContractAttribute(Name:="msePUBGUserOptionDto", [Namespace]:="http://tempuri.org/")>  _
    Public Class msePUBGUserOptionDto
        <System.Runtime.Serialization.DataMemberAttribute()> Public Property Keyboard_FireButton_Color As Integer
        <System.Runtime.Serialization.DataMemberAttribute()> Public Property Keyboard_FireButton_Color_ON As Boolean
        <System.Runtime.Serialization.DataMemberAttribute()> Public Property Keyboard_FireButton_Enabled As Boolean
        <System.Runtime.Serialization.DataMemberAttribute()> Public Property Keyboard_FireButton_Key As Integer
        <System.Runtime.Serialization.DataMemberAttribute()> Public Property LighEffect_ShootTheThrill_Enabled As Boolean
        <System.Runtime.Serialization.DataMemberAttribute()> Public Property LightEffect_OneStart_Enable As Boolean
        <System.Runtime.Serialization.DataMemberAttribute()> Public Property LightEffect_OneStart_Type As Integer
        <System.Runtime.Serialization.DataMemberAttribute()> Public Property Macro_Aim_Color As Integer
        <System.Runtime.Serialization.DataMemberAttribute()> Public Property Macro_Aim_Color_ON As Boolean
        <System.Runtime.Serialization.DataMemberAttribute()> Public Property Macro_Aim_Key As Integer
        <System.Runtime.Serialization.DataMemberAttribute()> Public Property Macro_Aim_Mode As Integer
        <System.Runtime.Serialization.DataMemberAttribute()> Public Property Macro_Autoburst1_Color As Integer
        <System.Runtime.Serialization.DataMemberAttribute()> Public Property Macro_Autoburst1_Color_ON As Boolean
        <System.Runtime.Serialization.DataMemberAttribute()> Public Property Macro_Autoburst1_Key As Integer
        <System.Runtime.Serialization.DataMemberAttribute()> Public Property Macro_Autoburst2_Color As Integer
        <System.Runtime.Serialization.DataMemberAttribute()> Public Property Macro_Autoburst2_Color_ON As Boolean
        <System.Runtime.Serialization.DataMemberAttribute()> Public Property Macro_Autoburst2_Key As Integer
        <System.Runtime.Serialization.DataMemberAttribute()> Public Property Macro_Expert_Color As Integer
        <System.Runtime.Serialization.DataMemberAttribute()> Public Property Macro_Expert_Color_ON As Boolean
        <System.Runtime.Serialization.DataMemberAttribute()> Public Property Macro_Expert_Key As Integer
        <System.Runtime.Serialization.DataMemberAttribute()> Public Property Macro_GetPrimary As Boolean
        <System.Runtime.Serialization.DataMemberAttribute()> Public Property Macro_GetSecondary As Boolean
        <System.Runtime.Serialization.DataMemberAttribute()> Public Property Macro_Normal_Color As Integer
        <System.Runtime.Serialization.DataMemberAttribute()> Public Property Macro_Normal_Color_ON As Boolean
        <System.Runtime.Serialization.DataMemberAttribute()> Public Property Macro_Normal_Key As Integer
        <System.Runtime.Serialization.DataMemberAttribute()> Public Property Macro_NormalBurst_Color As Integer
        <System.Runtime.Serialization.DataMemberAttribute()> Public Property Macro_NormalBurst_Color_ON As Boolean
        <System.Runtime.Serialization.DataMemberAttribute()> Public Property Macro_NormalBurst_Key As Integer
        <System.Runtime.Serialization.DataMemberAttribute()> Public Property Macro_OneKeyAutoburst As Boolean
        <System.Runtime.Serialization.DataMemberAttribute()> Public Property Macro_OneKeyNormal As Boolean
        <System.Runtime.Serialization.DataMemberAttribute()> Public Property Macro_OneKeyStart_Color As Integer
        <System.Runtime.Serialization.DataMemberAttribute()> Public Property Macro_OneKeyStart_Color_ON As Boolean
        <System.Runtime.Serialization.DataMemberAttribute()> Public Property Macro_OneKeyStart_Enabled As Boolean
        <System.Runtime.Serialization.DataMemberAttribute()> Public Property Macro_OneKeyStart_Key As Integer
        <System.Runtime.Serialization.DataMemberAttribute()> Public Property SniperAssult_isEnabled As Boolean
        <System.Runtime.Serialization.DataMemberAttribute()> Public Property SniperAssult_QuickScope As Integer
    End Class
    
    <System.Runtime.Serialization.DataContractAttribute(Name:="msePUBGWeaponDto", [Namespace]:="http://tempuri.org/")>  _
    Public Class msePUBGWeaponDto
        <System.Runtime.Serialization.DataMemberAttribute()> Public Property Id As Integer
        <System.Runtime.Serialization.DataMemberAttribute()> Public Property MagSize As Integer
        <System.Runtime.Serialization.DataMemberAttribute()> Public Property mse_image As String
        <System.Runtime.Serialization.DataMemberAttribute()> Public Property RecoilFirstShot As Decimal
        <System.Runtime.Serialization.DataMemberAttribute()> Public Property RecoilLeft As Decimal
        <System.Runtime.Serialization.DataMemberAttribute()> Public Property RecoilPattern As String
        <System.Runtime.Serialization.DataMemberAttribute()> Public Property RecoilRight As Decimal
        <System.Runtime.Serialization.DataMemberAttribute()> Public Property RecoilUp As Decimal
        <System.Runtime.Serialization.DataMemberAttribute()> Public Property Weapon_Name As String
    End Class
    
End Namespace
