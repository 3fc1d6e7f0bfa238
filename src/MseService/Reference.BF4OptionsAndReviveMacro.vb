Option Strict On
Option Explicit On


Namespace MseService
    
    ''' <summary>
    ''' Defines two WCF data contracts that carry one user's stored settings between client and
    ''' service: a general option record, and a separate revive-macro record, each tied to a row by
    ''' Id and IdUser. The DataContractSerializer writes and reads every property marked as a data
    ''' member, using the contract name and namespace given in the attribute, and calls the property
    ''' setters when it rebuilds an object. Each setter stores a value only when it differs from the
    ''' current one and then calls RaisePropertyChanged, so bound controls refresh once per real
    ''' change. ExtensionData keeps incoming members this class has no property for, so they survive
    ''' a read, modify and send round trip.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Runtime.Serialization", "4.0.0.0"),  _
     System.Runtime.Serialization.DataContractAttribute(Name:="mseBF4UserOptionDto", [Namespace]:="http://tempuri.org/"),  _
     System.SerializableAttribute()>  _
    Public Class mseBF4UserOptionDto
        Inherits Object
        Implements System.Runtime.Serialization.IExtensibleDataObject, System.ComponentModel.INotifyPropertyChanged
        
        ''' <summary>
        ''' Holds incoming data-contract members that match no property here, so they are written
        ''' back unchanged when this object is sent again; NonSerialized keeps it out of the
        ''' field-based binary serialization that the Serializable attribute enables for every other
        ''' field.
        ''' </summary>
        <System.NonSerializedAttribute()>  _
        Private extensionDataField As System.Runtime.Serialization.ExtensionDataObject
        
        ''' <summary>
        ''' Backs DtoKey; OptionalField lets binary deserialization accept a stream that lacks this
        ''' field, which leaves it Nothing instead of failing.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private DtoKeyField As String
        
        ''' <summary>
        ''' Starts at 0 in a new object, and because Id is a required member, that 0 is still
        ''' written to the message rather than omitted.
        ''' </summary>
        Private IdField As Integer
        
        ''' <summary>
        ''' Like every Integer and Boolean field below, it has no initializer, so a locally built
        ''' object sends 0 or False for each setting until the caller assigns one.
        ''' </summary>
        Private IdUserField As Integer
        
        Private Keyboard_FireButton_ColorField As Integer
        
        Private Keyboard_FireButton_EnabledField As Boolean
        
        Private Keyboard_FireButton_KeyField As Integer
        
        Private Loadout_FavoriteMacro_IdField As Integer
        
        Private Macro_Aim_ColorField As Integer
        
        Private Macro_Aim_KeyField As Integer
        
        Private Macro_Aim_ModeField As Integer
        
        Private Macro_Autoburst1_ColorField As Integer
        
        Private Macro_Autoburst1_KeyField As Integer
        
        Private Macro_Autoburst2_ColorField As Integer
        
        Private Macro_Autoburst2_KeyField As Integer
        
        Private Macro_NormalBurst_ColorField As Integer
        
        Private Macro_NormalBurst_KeyField As Integer
        
        Private Macro_Normal_ColorField As Integer
        
        Private Macro_Normal_KeyField As Integer
        
        Private Macro_OneKeyStart_ColorField As Integer
        
        Private Macro_OneKeyStart_EnabledField As Boolean
        
        Private Macro_OneKeyStart_KeyField As Integer
        
        Private Mouse_FireButtonField As Integer
        
        Private Mouse_Inverted_XField As Boolean
        
        Private Mouse_Inverted_YField As Boolean
        
        Private Mouse_Wheel_DelayField As Integer
        
        Private SniperAssult_QuickScopeField As Integer
        
        Private SniperAssult_isEnabledField As Boolean
        
        ''' <summary>
        ''' Fields from here down back the members that carry an explicit Order, so they are
        ''' serialized after all unordered members whatever their names.
        ''' </summary>
        Private Macro_OneKeyStart_Color_ONField As Boolean
        
        Private Macro_OneKeyNormalField As Boolean
        
        Private Macro_OneKeyAutoburstField As Boolean
        
        Private Macro_NormalBurst_Color_ONField As Boolean
        
        Private Macro_Normal_Color_ONField As Boolean
        
        Private Macro_GetSecondaryField As Boolean
        
        Private Macro_GetPrimaryField As Boolean
        
        Private Macro_Expert_KeyField As Integer
        
        Private Macro_Expert_Color_ONField As Boolean
        
        Private Macro_Expert_ColorField As Integer
        
        Private Macro_Autoburst2_Color_ONField As Boolean
        
        Private Macro_Autoburst1_Color_ONField As Boolean
        
        Private Macro_Aim_Color_ONField As Boolean
        
        Private LightEffect_OneStart_TypeField As Integer
        
        Private LightEffect_OneStart_EnableField As Boolean
        
        Private LighEffect_ShootTheThrill_EnabledField As Boolean
        
        Private Keyboard_FireButton_Color_ONField As Boolean
        
        ''' <summary>
        ''' Browsable(false) hides this from property grids and designers; unlike every data member
        ''' below, the setter does no change check and raises no PropertyChanged, so a binding never
        ''' sees it change.
        ''' </summary>
        <Global.System.ComponentModel.BrowsableAttribute(false)>  _
        Public Property ExtensionData() As System.Runtime.Serialization.ExtensionDataObject Implements System.Runtime.Serialization.IExtensibleDataObject.ExtensionData
            Get
                Return Me.extensionDataField
            End Get
            Set
                ' The serializer fills this during deserialization; assigning Nothing discards any
                ' unknown members, so they are not sent back with the next call.
                Me.extensionDataField = value
            End Set
        End Property
        
        ''' <summary>
        ''' EmitDefaultValue false leaves a Nothing key out of the message entirely instead of
        ''' writing an empty element; it is the only member here without IsRequired, so a message
        ''' that lacks it still deserializes.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false)>  _
        Public Property DtoKey() As String
            Get
                Return Me.DtoKeyField
            End Get
            Set
                ' Compares references, not text: assigning a different String object with the same
                ' characters still stores it and raises DtoKey, while assigning Nothing when the
                ' key is already Nothing raises nothing.
                If (Object.ReferenceEquals(Me.DtoKeyField, value) <> true) Then
                    Me.DtoKeyField = value
                    Me.RaisePropertyChanged("DtoKey")
                End If
            End Set
        End Property
        
        ''' <summary>
        ''' IsRequired makes the DataContractSerializer throw a SerializationException when a
        ''' message has no Id element, rather than leaving the field at 0.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true)>  _
        Public Property Id() As Integer
            Get
                Return Me.IdField
            End Get
            Set
                ' Integer.Equals compares values, so Id going from 0 to 5 raises one event, and
                ' assigning 5 a second time raises none.
                If (Me.IdField.Equals(value) <> true) Then
                    Me.IdField = value
                    ' The field is updated before the event fires, so a handler that reads Id
                    ' already sees the new value.
                    Me.RaisePropertyChanged("Id")
                End If
            End Set
        End Property
        
        ''' <summary>
        ''' Members without an Order are written first, sorted by ordinal name comparison, so IdUser
        ''' follows Id and precedes Keyboard_FireButton_Color wherever it is declared in the class.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true)>  _
        Public Property IdUser() As Integer
            Get
                Return Me.IdUserField
            End Get
            Set
                If (Me.IdUserField.Equals(value) <> true) Then
                    Me.IdUserField = value
                    Me.RaisePropertyChanged("IdUser")
                End If
            End Set
        End Property
        
        ''' <summary>
        ''' Keyboard_FireButton_Color, _Enabled and _Key serialize in that sequence because ordinal
        ''' comparison ranks C before E before K.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true)>  _
        Public Property Keyboard_FireButton_Color() As Integer
            Get
                Return Me.Keyboard_FireButton_ColorField
            End Get
            Set
                If (Me.Keyboard_FireButton_ColorField.Equals(value) <> true) Then
                    Me.Keyboard_FireButton_ColorField = value
                    ' The string must match the property name exactly; a binding that watches
                    ' Keyboard_FireButton_Color ignores a notification spelled any other way, so
                    ' renaming the property means changing this literal too.
                    Me.RaisePropertyChanged("Keyboard_FireButton_Color")
                End If
            End Set
        End Property
        
        ''' <summary>
        ''' Boolean.Equals compares values, so switching True to False raises one notification, and
        ''' assigning False again raises none.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true)>  _
        Public Property Keyboard_FireButton_Enabled() As Boolean
            Get
                Return Me.Keyboard_FireButton_EnabledField
            End Get
            Set
                If (Me.Keyboard_FireButton_EnabledField.Equals(value) <> true) Then
                    Me.Keyboard_FireButton_EnabledField = value
                    Me.RaisePropertyChanged("Keyboard_FireButton_Enabled")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true)>  _
        Public Property Keyboard_FireButton_Key() As Integer
            Get
                Return Me.Keyboard_FireButton_KeyField
            End Get
            Set
                If (Me.Keyboard_FireButton_KeyField.Equals(value) <> true) Then
                    Me.Keyboard_FireButton_KeyField = value
                    Me.RaisePropertyChanged("Keyboard_FireButton_Key")
                End If
            End Set
        End Property
        
        ''' <summary>
        ''' Stored and sent exactly as given; the setter checks it against no list, so 0 or a
        ''' negative number is accepted like any other.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true)>  _
        Public Property Loadout_FavoriteMacro_Id() As Integer
            Get
                Return Me.Loadout_FavoriteMacro_IdField
            End Get
            Set
                If (Me.Loadout_FavoriteMacro_IdField.Equals(value) <> true) Then
                    Me.Loadout_FavoriteMacro_IdField = value
                    Me.RaisePropertyChanged("Loadout_FavoriteMacro_Id")
                End If
            End Set
        End Property
        
        ''' <summary>
        ''' Kept as a plain Integer; this class performs no conversion to or from any colour
        ''' structure, so callers must agree on the encoding.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true)>  _
        Public Property Macro_Aim_Color() As Integer
            Get
                Return Me.Macro_Aim_ColorField
            End Get
            Set
                If (Me.Macro_Aim_ColorField.Equals(value) <> true) Then
                    Me.Macro_Aim_ColorField = value
                    Me.RaisePropertyChanged("Macro_Aim_Color")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true)>  _
        Public Property Macro_Aim_Key() As Integer
            Get
                Return Me.Macro_Aim_KeyField
            End Get
            Set
                If (Me.Macro_Aim_KeyField.Equals(value) <> true) Then
                    Me.Macro_Aim_KeyField = value
                    Me.RaisePropertyChanged("Macro_Aim_Key")
                End If
            End Set
        End Property
        
        ''' <summary>
        ''' No range is enforced here, so any mode number a caller assigns is stored, announced and
        ''' serialized.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true)>  _
        Public Property Macro_Aim_Mode() As Integer
            Get
                Return Me.Macro_Aim_ModeField
            End Get
            Set
                If (Me.Macro_Aim_ModeField.Equals(value) <> true) Then
                    Me.Macro_Aim_ModeField = value
                    Me.RaisePropertyChanged("Macro_Aim_Mode")
                End If
            End Set
        End Property
        
        ''' <summary>
        ''' Ordinal order places '1' before '2', so the sequence is Macro_Autoburst1_Color,
        ''' Macro_Autoburst1_Key, Macro_Autoburst2_Color, Macro_Autoburst2_Key.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true)>  _
        Public Property Macro_Autoburst1_Color() As Integer
            Get
                Return Me.Macro_Autoburst1_ColorField
            End Get
            Set
                If (Me.Macro_Autoburst1_ColorField.Equals(value) <> true) Then
                    Me.Macro_Autoburst1_ColorField = value
                    Me.RaisePropertyChanged("Macro_Autoburst1_Color")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true)>  _
        Public Property Macro_Autoburst1_Key() As Integer
            Get
                Return Me.Macro_Autoburst1_KeyField
            End Get
            Set
                If (Me.Macro_Autoburst1_KeyField.Equals(value) <> true) Then
                    Me.Macro_Autoburst1_KeyField = value
                    Me.RaisePropertyChanged("Macro_Autoburst1_Key")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true)>  _
        Public Property Macro_Autoburst2_Color() As Integer
            Get
                Return Me.Macro_Autoburst2_ColorField
            End Get
            Set
                If (Me.Macro_Autoburst2_ColorField.Equals(value) <> true) Then
                    Me.Macro_Autoburst2_ColorField = value
                    Me.RaisePropertyChanged("Macro_Autoburst2_Color")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true)>  _
        Public Property Macro_Autoburst2_Key() As Integer
            Get
                Return Me.Macro_Autoburst2_KeyField
            End Get
            Set
                If (Me.Macro_Autoburst2_KeyField.Equals(value) <> true) Then
                    Me.Macro_Autoburst2_KeyField = value
                    Me.RaisePropertyChanged("Macro_Autoburst2_Key")
                End If
            End Set
        End Property
        
        ''' <summary>
        ''' Under ordinal comparison 'B' (66) sorts before '_' (95), so Macro_NormalBurst_Color and
        ''' Macro_NormalBurst_Key are written before Macro_Normal_Color and Macro_Normal_Key, even
        ''' though Normal is the shorter prefix.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true)>  _
        Public Property Macro_NormalBurst_Color() As Integer
            Get
                Return Me.Macro_NormalBurst_ColorField
            End Get
            Set
                If (Me.Macro_NormalBurst_ColorField.Equals(value) <> true) Then
                    Me.Macro_NormalBurst_ColorField = value
                    Me.RaisePropertyChanged("Macro_NormalBurst_Color")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true)>  _
        Public Property Macro_NormalBurst_Key() As Integer
            Get
                Return Me.Macro_NormalBurst_KeyField
            End Get
            Set
                If (Me.Macro_NormalBurst_KeyField.Equals(value) <> true) Then
                    Me.Macro_NormalBurst_KeyField = value
                    Me.RaisePropertyChanged("Macro_NormalBurst_Key")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true)>  _
        Public Property Macro_Normal_Color() As Integer
            Get
                Return Me.Macro_Normal_ColorField
            End Get
            Set
                If (Me.Macro_Normal_ColorField.Equals(value) <> true) Then
                    Me.Macro_Normal_ColorField = value
                    Me.RaisePropertyChanged("Macro_Normal_Color")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true)>  _
        Public Property Macro_Normal_Key() As Integer
            Get
                Return Me.Macro_Normal_KeyField
            End Get
            Set
                If (Me.Macro_Normal_KeyField.Equals(value) <> true) Then
                    Me.Macro_Normal_KeyField = value
                    Me.RaisePropertyChanged("Macro_Normal_Key")
                End If
            End Set
        End Property
        
        ''' <summary>
        ''' Macro_OneKeyStart_Color, _Enabled and _Key follow the Normal members because 'O' ranks
        ''' after 'N'; they are the last unordered Macro_ names.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true)>  _
        Public Property Macro_OneKeyStart_Color() As Integer
            Get
                Return Me.Macro_OneKeyStart_ColorField
            End Get
            Set
                If (Me.Macro_OneKeyStart_ColorField.Equals(value) <> true) Then
                    Me.Macro_OneKeyStart_ColorField = value
                    Me.RaisePropertyChanged("Macro_OneKeyStart_Color")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true)>  _
        Public Property Macro_OneKeyStart_Enabled() As Boolean
            Get
                Return Me.Macro_OneKeyStart_EnabledField
            End Get
            Set
                If (Me.Macro_OneKeyStart_EnabledField.Equals(value) <> true) Then
                    Me.Macro_OneKeyStart_EnabledField = value
                    Me.RaisePropertyChanged("Macro_OneKeyStart_Enabled")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true)>  _
        Public Property Macro_OneKeyStart_Key() As Integer
            Get
                Return Me.Macro_OneKeyStart_KeyField
            End Get
            Set
                If (Me.Macro_OneKeyStart_KeyField.Equals(value) <> true) Then
                    Me.Macro_OneKeyStart_KeyField = value
                    Me.RaisePropertyChanged("Macro_OneKeyStart_Key")
                End If
            End Set
        End Property
        
        ''' <summary>
        ''' "Mouse" sorts after "Macro" because 'o' (111) ranks above 'a' (97), so all four Mouse_
        ''' members are written after every unordered Macro_ member.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true)>  _
        Public Property Mouse_FireButton() As Integer
            Get
                Return Me.Mouse_FireButtonField
            End Get
            Set
                If (Me.Mouse_FireButtonField.Equals(value) <> true) Then
                    Me.Mouse_FireButtonField = value
                    Me.RaisePropertyChanged("Mouse_FireButton")
                End If
            End Set
        End Property
        
        ''' <summary>
        ''' Within the Mouse_ group, ordinal comparison yields FireButton, Inverted_X, Inverted_Y
        ''' and then Wheel_Delay, since F &lt; I &lt; W and X &lt; Y.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true)>  _
        Public Property Mouse_Inverted_X() As Boolean
            Get
                Return Me.Mouse_Inverted_XField
            End Get
            Set
                If (Me.Mouse_Inverted_XField.Equals(value) <> true) Then
                    Me.Mouse_Inverted_XField = value
                    Me.RaisePropertyChanged("Mouse_Inverted_X")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true)>  _
        Public Property Mouse_Inverted_Y() As Boolean
            Get
                Return Me.Mouse_Inverted_YField
            End Get
            Set
                If (Me.Mouse_Inverted_YField.Equals(value) <> true) Then
                    Me.Mouse_Inverted_YField = value
                    Me.RaisePropertyChanged("Mouse_Inverted_Y")
                End If
            End Set
        End Property
        
        ''' <summary>
        ''' Accepts any Integer, negative included; a change from 50 to 51 raises one
        ''' Mouse_Wheel_Delay notification, while assigning 50 over 50 raises nothing.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true)>  _
        Public Property Mouse_Wheel_Delay() As Integer
            Get
                Return Me.Mouse_Wheel_DelayField
            End Get
            Set
                If (Me.Mouse_Wheel_DelayField.Equals(value) <> true) Then
                    Me.Mouse_Wheel_DelayField = value
                    Me.RaisePropertyChanged("Mouse_Wheel_Delay")
                End If
            End Set
        End Property
        
        ''' <summary>
        ''' Ordinal comparison ranks uppercase 'Q' (81) ahead of lowercase 'i' (105), so
        ''' SniperAssult_QuickScope is written before SniperAssult_isEnabled, and the two close the
        ''' unordered block of 27 members.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true)>  _
        Public Property SniperAssult_QuickScope() As Integer
            Get
                Return Me.SniperAssult_QuickScopeField
            End Get
            Set
                If (Me.SniperAssult_QuickScopeField.Equals(value) <> true) Then
                    Me.SniperAssult_QuickScopeField = value
                    Me.RaisePropertyChanged("SniperAssult_QuickScope")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true)>  _
        Public Property SniperAssult_isEnabled() As Boolean
            Get
                Return Me.SniperAssult_isEnabledField
            End Get
            Set
                If (Me.SniperAssult_isEnabledField.Equals(value) <> true) Then
                    Me.SniperAssult_isEnabledField = value
                    Me.RaisePropertyChanged("SniperAssult_isEnabled")
                End If
            End Set
        End Property
        
        ''' <summary>
        ''' Order 27 places this member immediately after the 27 unordered members, which occupy
        ''' positions 0 to 26; from here on, members are written by rising Order rather than by
        ''' name.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true, Order:=27)>  _
        Public Property Macro_OneKeyStart_Color_ON() As Boolean
            Get
                Return Me.Macro_OneKeyStart_Color_ONField
            End Get
            Set
                If (Me.Macro_OneKeyStart_Color_ONField.Equals(value) <> true) Then
                    Me.Macro_OneKeyStart_Color_ONField = value
                    Me.RaisePropertyChanged("Macro_OneKeyStart_Color_ON")
                End If
            End Set
        End Property
        
        ''' <summary>
        ''' Because Order governs this block, Macro_OneKeyNormal (28) follows
        ''' Macro_OneKeyStart_Color_ON (27), although by name alone it would sort earlier.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true, Order:=28)>  _
        Public Property Macro_OneKeyNormal() As Boolean
            Get
                Return Me.Macro_OneKeyNormalField
            End Get
            Set
                If (Me.Macro_OneKeyNormalField.Equals(value) <> true) Then
                    Me.Macro_OneKeyNormalField = value
                    Me.RaisePropertyChanged("Macro_OneKeyNormal")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true, Order:=29)>  _
        Public Property Macro_OneKeyAutoburst() As Boolean
            Get
                Return Me.Macro_OneKeyAutoburstField
            End Get
            Set
                If (Me.Macro_OneKeyAutoburstField.Equals(value) <> true) Then
                    Me.Macro_OneKeyAutoburstField = value
                    Me.RaisePropertyChanged("Macro_OneKeyAutoburst")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true, Order:=30)>  _
        Public Property Macro_NormalBurst_Color_ON() As Boolean
            Get
                Return Me.Macro_NormalBurst_Color_ONField
            End Get
            Set
                If (Me.Macro_NormalBurst_Color_ONField.Equals(value) <> true) Then
                    Me.Macro_NormalBurst_Color_ONField = value
                    Me.RaisePropertyChanged("Macro_NormalBurst_Color_ON")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true, Order:=31)>  _
        Public Property Macro_Normal_Color_ON() As Boolean
            Get
                Return Me.Macro_Normal_Color_ONField
            End Get
            Set
                If (Me.Macro_Normal_Color_ONField.Equals(value) <> true) Then
                    Me.Macro_Normal_Color_ONField = value
                    Me.RaisePropertyChanged("Macro_Normal_Color_ON")
                End If
            End Set
        End Property
        
        ''' <summary>
        ''' The serializer reads elements in this fixed sequence, and an element that arrives out of
        ''' place is not matched to its member; since every member here is required, the read then
        ''' fails. Changing these Order values therefore changes what the other side must send.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true, Order:=32)>  _
        Public Property Macro_GetSecondary() As Boolean
            Get
                Return Me.Macro_GetSecondaryField
            End Get
            Set
                If (Me.Macro_GetSecondaryField.Equals(value) <> true) Then
                    Me.Macro_GetSecondaryField = value
                    Me.RaisePropertyChanged("Macro_GetSecondary")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true, Order:=33)>  _
        Public Property Macro_GetPrimary() As Boolean
            Get
                Return Me.Macro_GetPrimaryField
            End Get
            Set
                If (Me.Macro_GetPrimaryField.Equals(value) <> true) Then
                    Me.Macro_GetPrimaryField = value
                    Me.RaisePropertyChanged("Macro_GetPrimary")
                End If
            End Set
        End Property
        
        ''' <summary>
        ''' Macro_Expert_Key, Macro_Expert_Color_ON and Macro_Expert_Color use Orders 34, 35 and 36,
        ''' so the switch is written between the key and the colour, not in name order.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true, Order:=34)>  _
        Public Property Macro_Expert_Key() As Integer
            Get
                Return Me.Macro_Expert_KeyField
            End Get
            Set
                If (Me.Macro_Expert_KeyField.Equals(value) <> true) Then
                    Me.Macro_Expert_KeyField = value
                    Me.RaisePropertyChanged("Macro_Expert_Key")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true, Order:=35)>  _
        Public Property Macro_Expert_Color_ON() As Boolean
            Get
                Return Me.Macro_Expert_Color_ONField
            End Get
            Set
                If (Me.Macro_Expert_Color_ONField.Equals(value) <> true) Then
                    Me.Macro_Expert_Color_ONField = value
                    Me.RaisePropertyChanged("Macro_Expert_Color_ON")
                End If
            End Set
        End Property
        
        ''' <summary>
        ''' All three Macro_Expert_ members carry an Order, unlike Macro_Aim_Color, whose Color_ON
        ''' switch alone is ordered; that is why Macro_Aim_Color_ON sits far from Macro_Aim_Color in
        ''' the message.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true, Order:=36)>  _
        Public Property Macro_Expert_Color() As Integer
            Get
                Return Me.Macro_Expert_ColorField
            End Get
            Set
                If (Me.Macro_Expert_ColorField.Equals(value) <> true) Then
                    Me.Macro_Expert_ColorField = value
                    Me.RaisePropertyChanged("Macro_Expert_Color")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true, Order:=37)>  _
        Public Property Macro_Autoburst2_Color_ON() As Boolean
            Get
                Return Me.Macro_Autoburst2_Color_ONField
            End Get
            Set
                If (Me.Macro_Autoburst2_Color_ONField.Equals(value) <> true) Then
                    Me.Macro_Autoburst2_Color_ONField = value
                    Me.RaisePropertyChanged("Macro_Autoburst2_Color_ON")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true, Order:=38)>  _
        Public Property Macro_Autoburst1_Color_ON() As Boolean
            Get
                Return Me.Macro_Autoburst1_Color_ONField
            End Get
            Set
                If (Me.Macro_Autoburst1_Color_ONField.Equals(value) <> true) Then
                    Me.Macro_Autoburst1_Color_ONField = value
                    Me.RaisePropertyChanged("Macro_Autoburst1_Color_ON")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true, Order:=39)>  _
        Public Property Macro_Aim_Color_ON() As Boolean
            Get
                Return Me.Macro_Aim_Color_ONField
            End Get
            Set
                If (Me.Macro_Aim_Color_ONField.Equals(value) <> true) Then
                    Me.Macro_Aim_Color_ONField = value
                    Me.RaisePropertyChanged("Macro_Aim_Color_ON")
                End If
            End Set
        End Property
        
        ''' <summary>
        ''' The setter enforces no set of allowed types, so any Integer is stored and sent as it is.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true, Order:=40)>  _
        Public Property LightEffect_OneStart_Type() As Integer
            Get
                Return Me.LightEffect_OneStart_TypeField
            End Get
            Set
                If (Me.LightEffect_OneStart_TypeField.Equals(value) <> true) Then
                    Me.LightEffect_OneStart_TypeField = value
                    Me.RaisePropertyChanged("LightEffect_OneStart_Type")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true, Order:=41)>  _
        Public Property LightEffect_OneStart_Enable() As Boolean
            Get
                Return Me.LightEffect_OneStart_EnableField
            End Get
            Set
                If (Me.LightEffect_OneStart_EnableField.Equals(value) <> true) Then
                    Me.LightEffect_OneStart_EnableField = value
                    Me.RaisePropertyChanged("LightEffect_OneStart_Enable")
                End If
            End Set
        End Property
        
        ''' <summary>
        ''' With no Name on the attribute, the element name is this property name exactly as
        ''' written, so renaming the property changes the contract, and messages from the other side
        ''' would no longer match.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true, Order:=42)>  _
        Public Property LighEffect_ShootTheThrill_Enabled() As Boolean
            Get
                Return Me.LighEffect_ShootTheThrill_EnabledField
            End Get
            Set
                If (Me.LighEffect_ShootTheThrill_EnabledField.Equals(value) <> true) Then
                    Me.LighEffect_ShootTheThrill_EnabledField = value
                    Me.RaisePropertyChanged("LighEffect_ShootTheThrill_Enabled")
                End If
            End Set
        End Property
        
        ''' <summary>
        ''' Order 43 makes this the last of the 44 members written: 27 unordered ones followed by 17
        ''' ordered ones.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true, Order:=43)>  _
        Public Property Keyboard_FireButton_Color_ON() As Boolean
            Get
                Return Me.Keyboard_FireButton_Color_ONField
            End Get
            Set
                If (Me.Keyboard_FireButton_Color_ONField.Equals(value) <> true) Then
                    Me.Keyboard_FireButton_Color_ONField = value
                    Me.RaisePropertyChanged("Keyboard_FireButton_Color_ON")
                End If
            End Set
        End Property
        
        ''' <summary>
        ''' Raised synchronously from a setter after its field changes; handlers run on whichever
        ''' thread made the assignment.
        ''' </summary>
        Public Event PropertyChanged As System.ComponentModel.PropertyChangedEventHandler Implements System.ComponentModel.INotifyPropertyChanged.PropertyChanged
        
        ''' <summary>
        ''' Protected so a derived class can raise notifications for its own properties; RaiseEvent
        ''' does nothing when no handler is attached, so an unbound object changes silently.
        ''' </summary>
        Protected Sub RaisePropertyChanged(ByVal propertyName As String)
            ' A new PropertyChangedEventArgs is created for each call, and each notification names
            ' exactly one property.
            RaiseEvent PropertyChanged(Me, New System.ComponentModel.PropertyChangedEventArgs(propertyName))
        End Sub
    End Class
    
    ''' <summary>
    ''' Carries the revive-macro settings as a separate contract, with the same mechanics as the
    ''' option record: unknown members are kept in ExtensionData, DtoKey is optional, Id and IdUser
    ''' are required, and the setters check for a change before they raise PropertyChanged. Eight
    ''' unordered members are written first, by ordinal name, and the four members with Order 8 to
    ''' 11 follow them.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Runtime.Serialization", "4.0.0.0"),  _
     System.Runtime.Serialization.DataContractAttribute(Name:="mseBF4ReviveMacroDto", [Namespace]:="http://tempuri.org/"),  _
     System.SerializableAttribute()>  _
    Public Class mseBF4ReviveMacroDto
        Inherits Object
        Implements System.Runtime.Serialization.IExtensibleDataObject, System.ComponentModel.INotifyPropertyChanged
        
        ''' <summary>
        ''' NonSerialized keeps this out of binary field serialization, so a copy made that way
        ''' loses any unknown members, while a data-contract round trip keeps them.
        ''' </summary>
        <System.NonSerializedAttribute()>  _
        Private extensionDataField As System.Runtime.Serialization.ExtensionDataObject
        
        ''' <summary>
        ''' Stays Nothing until a caller or an incoming message supplies a key; OptionalField lets a
        ''' binary stream without this field load.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private DtoKeyField As String
        
        Private IdField As Integer
        
        Private IdUserField As Integer
        
        Private Revive_ColorField As Integer
        
        Private Revive_KeyField As Integer
        
        Private Revive_PositionField As Integer
        
        ''' <summary>
        ''' A plain Integer with no lower bound, so zero and negative values are stored as given.
        ''' </summary>
        Private Revive_Time_msField As Integer
        
        Private Revive_isEnabledField As Boolean
        
        ''' <summary>
        ''' Backs the first ordered member, which has Order 8.
        ''' </summary>
        Private Revive_DeployMedField As Boolean
        
        Private Revive_Color_ONField As Boolean
        
        Private LightEffect_Revive_TypeField As Integer
        
        Private LightEffect_Revive_EnableField As Boolean
        
        <Global.System.ComponentModel.BrowsableAttribute(false)>  _
        Public Property ExtensionData() As System.Runtime.Serialization.ExtensionDataObject Implements System.Runtime.Serialization.IExtensibleDataObject.ExtensionData
            Get
                Return Me.extensionDataField
            End Get
            Set
                Me.extensionDataField = value
            End Set
        End Property
        
        ''' <summary>
        ''' Omitted from the message while Nothing; when set, it is written first, because "DtoKey"
        ''' sorts ahead of "Id" among the unordered names.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false)>  _
        Public Property DtoKey() As String
            Get
                Return Me.DtoKeyField
            End Get
            Set
                ' Reference comparison: two distinct String objects with equal text count as a
                ' change and raise DtoKey.
                If (Object.ReferenceEquals(Me.DtoKeyField, value) <> true) Then
                    Me.DtoKeyField = value
                    Me.RaisePropertyChanged("DtoKey")
                End If
            End Set
        End Property
        
        ''' <summary>
        ''' A message that lacks Id fails to deserialize, rather than producing a record whose Id is
        ''' 0.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true)>  _
        Public Property Id() As Integer
            Get
                Return Me.IdField
            End Get
            Set
                If (Me.IdField.Equals(value) <> true) Then
                    Me.IdField = value
                    Me.RaisePropertyChanged("Id")
                End If
            End Set
        End Property
        
        ''' <summary>
        ''' Required in the same way as Id, so the service must always send the user identifier with
        ''' a revive record.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true)>  _
        Public Property IdUser() As Integer
            Get
                Return Me.IdUserField
            End Get
            Set
                If (Me.IdUserField.Equals(value) <> true) Then
                    Me.IdUserField = value
                    Me.RaisePropertyChanged("IdUser")
                End If
            End Set
        End Property
        
        ''' <summary>
        ''' Ordinal sorting gives Revive_Color, Revive_Key, Revive_Position, Revive_Time_ms and then
        ''' Revive_isEnabled, since C &lt; K &lt; P &lt; T and lowercase letters rank after
        ''' uppercase.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true)>  _
        Public Property Revive_Color() As Integer
            Get
                Return Me.Revive_ColorField
            End Get
            Set
                If (Me.Revive_ColorField.Equals(value) <> true) Then
                    Me.Revive_ColorField = value
                    Me.RaisePropertyChanged("Revive_Color")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true)>  _
        Public Property Revive_Key() As Integer
            Get
                Return Me.Revive_KeyField
            End Get
            Set
                If (Me.Revive_KeyField.Equals(value) <> true) Then
                    Me.Revive_KeyField = value
                    Me.RaisePropertyChanged("Revive_Key")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true)>  _
        Public Property Revive_Position() As Integer
            Get
                Return Me.Revive_PositionField
            End Get
            Set
                If (Me.Revive_PositionField.Equals(value) <> true) Then
                    Me.Revive_PositionField = value
                    Me.RaisePropertyChanged("Revive_Position")
                End If
            End Set
        End Property
        
        ''' <summary>
        ''' Assigning 1500 when 1500 is already stored leaves the field alone and raises nothing; a
        ''' change from 1500 to 2000 raises one Revive_Time_ms notification.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true)>  _
        Public Property Revive_Time_ms() As Integer
            Get
                Return Me.Revive_Time_msField
            End Get
            Set
                If (Me.Revive_Time_msField.Equals(value) <> true) Then
                    Me.Revive_Time_msField = value
                    Me.RaisePropertyChanged("Revive_Time_ms")
                End If
            End Set
        End Property
        
        ''' <summary>
        ''' Sorts last among the unordered names, because lowercase 'i' (105) ranks after uppercase
        ''' 'T' (84) in ordinal comparison.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true)>  _
        Public Property Revive_isEnabled() As Boolean
            Get
                Return Me.Revive_isEnabledField
            End Get
            Set
                If (Me.Revive_isEnabledField.Equals(value) <> true) Then
                    Me.Revive_isEnabledField = value
                    Me.RaisePropertyChanged("Revive_isEnabled")
                End If
            End Set
        End Property
        
        ''' <summary>
        ''' Order 8 follows the eight unordered members, which occupy positions 0 to 7.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true, Order:=8)>  _
        Public Property Revive_DeployMed() As Boolean
            Get
                Return Me.Revive_DeployMedField
            End Get
            Set
                If (Me.Revive_DeployMedField.Equals(value) <> true) Then
                    Me.Revive_DeployMedField = value
                    Me.RaisePropertyChanged("Revive_DeployMed")
                End If
            End Set
        End Property
        
        ''' <summary>
        ''' Written at Order 9, long after Revive_Color, so the colour value and its on switch are
        ''' not adjacent in the message.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true, Order:=9)>  _
        Public Property Revive_Color_ON() As Boolean
            Get
                Return Me.Revive_Color_ONField
            End Get
            Set
                If (Me.Revive_Color_ONField.Equals(value) <> true) Then
                    Me.Revive_Color_ONField = value
                    Me.RaisePropertyChanged("Revive_Color_ON")
                End If
            End Set
        End Property
        
        ''' <summary>
        ''' The setter enforces no set of allowed types; any Integer is accepted and serialized.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true, Order:=10)>  _
        Public Property LightEffect_Revive_Type() As Integer
            Get
                Return Me.LightEffect_Revive_TypeField
            End Get
            Set
                If (Me.LightEffect_Revive_TypeField.Equals(value) <> true) Then
                    Me.LightEffect_Revive_TypeField = value
                    Me.RaisePropertyChanged("LightEffect_Revive_Type")
                End If
            End Set
        End Property
        
        ''' <summary>
        ''' Order 11 makes this the last of the twelve members written.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true, Order:=11)>  _
        Public Property LightEffect_Revive_Enable() As Boolean
            Get
                Return Me.LightEffect_Revive_EnableField
            End Get
            Set
                If (Me.LightEffect_Revive_EnableField.Equals(value) <> true) Then
                    Me.LightEffect_Revive_EnableField = value
                    Me.RaisePropertyChanged("LightEffect_Revive_Enable")
                End If
            End Set
        End Property
        
        ''' <summary>
        ''' This event belongs to this class alone, so a handler attached to an option record never
        ''' hears changes to a revive record.
        ''' </summary>
        Public Event PropertyChanged As System.ComponentModel.PropertyChangedEventHandler Implements System.ComponentModel.INotifyPropertyChanged.PropertyChanged
        
        Protected Sub RaisePropertyChanged(ByVal propertyName As String)
            ' Fires after the setter has stored the new value, so a handler that reads the named
            ' property gets the updated value.
            RaiseEvent PropertyChanged(Me, New System.ComponentModel.PropertyChangedEventArgs(propertyName))
        End Sub
    End Class
    
End Namespace
