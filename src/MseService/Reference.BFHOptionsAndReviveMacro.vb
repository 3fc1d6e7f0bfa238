Namespace MseService
    
    ''' <summary>
    ''' Holds one user's option record as it crosses the service boundary. The data contract Name
    ''' and Namespace fix the type's identity on the wire, so renaming the VB class leaves messages
    ''' unchanged, but editing either attribute value does not. Serializable also lets the same
    ''' object pass through field-based formatters. DebuggerStepThrough makes the debugger step over
    ''' every accessor below.
    ''' </summary>
    <System.SerializableAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Runtime.Serialization", "4.0.0.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.Runtime.Serialization.DataContractAttribute(Name:="mseBFHUserOptionDto", [Namespace]:="http://tempuri.org/")>  _
    Public Class mseBFHUserOptionDto
        Inherits Object
        Implements System.Runtime.Serialization.IExtensibleDataObject, System.ComponentModel.INotifyPropertyChanged
        
        ''' <summary>
        ''' Receives any elements the data contract serializer reads but cannot match to a member,
        ''' and writes them back when this same object is serialized again. A record read from a
        ''' peer with extra fields can therefore be edited and sent back without losing those
        ''' fields. NonSerialized keeps it out of field-based formatting, where it would not
        ''' round-trip; the contract path reaches it only through ExtensionData.
        ''' </summary>
        <System.NonSerializedAttribute()>  _
        Private extensionDataField As System.Runtime.Serialization.ExtensionDataObject
        
        ''' <summary>
        ''' OptionalField lets field-based deserialization accept a stream that lacks this field,
        ''' leaving it Nothing instead of failing. The contract serializer ignores this attribute
        ''' and relies on the DtoKey member settings instead.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private DtoKeyField As String
        
        ''' <summary>
        ''' Record identity sent on every save; being required, it is always written, so a new
        ''' record with no identity yet goes out as 0.
        ''' </summary>
        Private IdField As Integer
        
        Private IdUserField As Integer
        
        ''' <summary>
        ''' Plain Integer reference to another record; nothing in this class checks that the
        ''' referenced record exists.
        ''' </summary>
        Private Loadout_FavoriteMacro_IdField As Integer
        
        Private Macro_Aim_KeyField As Integer
        
        ''' <summary>
        ''' Stored as a bare Integer with no enumeration or range check, so any Int32 the peer sends
        ''' is kept as is.
        ''' </summary>
        Private Macro_Aim_ModeField As Integer
        
        Private Macro_Autoburst1_KeyField As Integer
        
        Private Macro_Autoburst2_KeyField As Integer
        
        Private Macro_NormalBurst_KeyField As Integer
        
        Private Macro_Normal_KeyField As Integer
        
        ''' <summary>
        ''' Enabled flags and key codes are independent fields: clearing an Enabled flag never
        ''' clears or resets the matching key.
        ''' </summary>
        Private Keyboard_FireButton_EnabledField As Boolean
        
        Private Keyboard_FireButton_KeyField As Integer
        
        Private Mouse_FireButtonField As Integer
        
        Private Mouse_Inverted_XField As Boolean
        
        Private Mouse_Inverted_YField As Boolean
        
        Private Mouse_Wheel_DelayField As Integer
        
        ''' <summary>
        ''' Colour values are carried as raw Int32 numbers; nothing here splits or packs them into
        ''' channels, so their meaning belongs entirely to the code that reads them.
        ''' </summary>
        Private Keyboard_FireButton_ColorField As Integer
        
        Private Macro_Aim_ColorField As Integer
        
        Private Macro_Autoburst1_ColorField As Integer
        
        Private Macro_Autoburst2_ColorField As Integer
        
        Private Macro_NormalBurst_ColorField As Integer
        
        Private Macro_Normal_ColorField As Integer
        
        Private Macro_OneKeyStart_ColorField As Integer
        
        Private Macro_OneKeyStart_EnabledField As Boolean
        
        Private Macro_OneKeyStart_KeyField As Integer
        
        Private SniperAssult_QuickScopeField As Integer
        
        Private SniperAssult_isEnabledField As Boolean
        
        ''' <summary>
        ''' Each _ON flag is stored apart from its colour value, and no code here keeps the pair
        ''' consistent, so a colour can be set while its flag is False.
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
        
        ''' <summary>
        ''' The field name mirrors the property name exactly as spelt, and that property name is the
        ''' wire element name.
        ''' </summary>
        Private LighEffect_ShootTheThrill_EnabledField As Boolean
        
        Private Keyboard_FireButton_Color_ONField As Boolean
        
        ''' <summary>
        ''' Browsable(false) hides this from property grids and designers. Unlike every other
        ''' property, the setter raises no change notification, so bound views never learn of new
        ''' extension data. The serializer assigns it while reading a message.
        ''' </summary>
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
        ''' EmitDefaultValue false omits the element entirely while the value is Nothing. The member
        ''' is not required, so a message without it still deserializes and leaves DtoKey as
        ''' Nothing.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false)>  _
        Public Property DtoKey() As String
            Get
                Return Me.DtoKeyField
            End Get
            Set
                ' Compares references, not text: assigning a different String instance with the
                ' same characters still stores it and raises the event, while assigning Nothing
                ' over Nothing raises nothing.
                If (Object.ReferenceEquals(Me.DtoKeyField, value) <> true) Then
                    Me.DtoKeyField = value
                    Me.RaisePropertyChanged("DtoKey")
                End If
            End Set
        End Property
        
        ''' <summary>
        ''' IsRequired makes a message missing this element fail to deserialize with a
        ''' SerializationException. Members without an Order come first, sorted by ordinal name
        ''' comparison: DtoKey, Id, IdUser, Loadout_FavoriteMacro_Id, the Macro_Aim members, then
        ''' the Autoburst keys. Macro_NormalBurst_Key comes before Macro_Normal_Key because "B"
        ''' sorts before "_".
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true)>  _
        Public Property Id() As Integer
            Get
                Return Me.IdField
            End Get
            Set
                ' The guard makes repeated assignment silent. With Id at 5, setting 5 returns with
                ' no event; setting 6 stores 6 first and then raises "Id", so a handler that reads
                ' Id sees 6.
                If (Me.IdField.Equals(value) <> true) Then
                    Me.IdField = value
                    ' The string must equal the property name exactly, because bindings match
                    ' notifications by name; a renamed property whose literal is not updated stops
                    ' refreshing its bound views.
                    Me.RaisePropertyChanged("Id")
                End If
            End Set
        End Property
        
        ''' <summary>
        ''' Required like Id, so a zero user number is still written and a missing one makes reading
        ''' fail.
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
        
        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true)>  _
        Public Property Loadout_FavoriteMacro_Id() As Integer
            Get
                Return Me.Loadout_FavoriteMacro_IdField
            End Get
            Set
                ' The same guard and store-then-notify order as Id; every Integer and Boolean
                ' setter below follows it.
                If (Me.Loadout_FavoriteMacro_IdField.Equals(value) <> true) Then
                    Me.Loadout_FavoriteMacro_IdField = value
                    Me.RaisePropertyChanged("Loadout_FavoriteMacro_Id")
                End If
            End Set
        End Property
        
        ''' <summary>
        ''' Key codes are plain Int32 values with no mapping or validation here; negative or
        ''' duplicate codes across members are accepted without complaint.
        ''' </summary>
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
        ''' The mode number is not constrained to any set of values, so an unknown mode from the
        ''' peer is stored and reported like any other change.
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
        
        ''' <summary>
        ''' The two Autoburst keys are separate members; nothing stops both from holding the same
        ''' key code.
        ''' </summary>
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
        ''' Members with an Order follow all unordered ones and are sorted by their Order value.
        ''' Here Order runs from 10 to 43 in declaration order, so after the ten unordered members
        ''' the expected sequence is this member through Keyboard_FireButton_Color_ON. A required
        ''' element that arrives out of that sequence is not matched, and reading fails.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true, Order:=10)>  _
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
        
        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true, Order:=11)>  _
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
        ''' Button identifier as a bare Integer; no check ties it to a real mouse button.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true, Order:=12)>  _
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
        ''' Required Booleans keep the default EmitDefaultValue, so False is written explicitly
        ''' rather than omitted; the peer always sees both inversion flags.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true, Order:=13)>  _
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
        
        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true, Order:=14)>  _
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
        ''' No unit conversion or bounds: a delay of 50 set again to 50 raises nothing, while 60
        ''' stores 60 and raises "Mouse_Wheel_Delay". Zero and negative values are kept as given.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true, Order:=15)>  _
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
        ''' The setter compares the whole Int32, so a change in any part of a colour number raises
        ''' the event, even if the code that reads the colour treats the two values as the same.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true, Order:=16)>  _
        Public Property Keyboard_FireButton_Color() As Integer
            Get
                Return Me.Keyboard_FireButton_ColorField
            End Get
            Set
                If (Me.Keyboard_FireButton_ColorField.Equals(value) <> true) Then
                    Me.Keyboard_FireButton_ColorField = value
                    Me.RaisePropertyChanged("Keyboard_FireButton_Color")
                End If
            End Set
        End Property
        
        ''' <summary>
        ''' Colour members run in Order 17 to 22 in declaration order, so their place in the
        ''' expected sequence follows these numbers, not their grouping with the matching keys.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true, Order:=17)>  _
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
        
        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true, Order:=18)>  _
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
        
        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true, Order:=19)>  _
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
        
        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true, Order:=20)>  _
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
        
        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true, Order:=21)>  _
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
        
        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true, Order:=22)>  _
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
        
        ''' <summary>
        ''' The enable flag for this start key is separate from its key code and colour; disabling
        ''' it leaves the stored key and colour untouched.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true, Order:=23)>  _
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
        
        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true, Order:=24)>  _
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
        ''' The misspelt name is the element name on the wire, since no Name is given. Correcting
        ''' the spelling would make messages still using the old name lack a required element and
        ''' fail to read.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true, Order:=25)>  _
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
        
        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true, Order:=26)>  _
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
        ''' This flag has Order 27 while its colour has Order 22, so related members are spread out;
        ''' the wire order comes from the numbers alone.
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
        ''' The OneKey Booleans are independent switches; nothing here prevents several from being
        ''' True at once.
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
        ''' Secondary has Order 32 and Primary 33, so Secondary is expected first; swapping these
        ''' numbers changes the sequence that peers must send.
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
        
        ''' <summary>
        ''' Here the _ON flag (35) comes before its colour (36), the reverse of the OneKeyStart
        ''' pair.
        ''' </summary>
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
        ''' The effect type is an unconstrained Integer, stored and reported even when its Enable
        ''' flag is False.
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
        ''' The property name keeps its spelling because it is the wire element name; a rename would
        ''' break matching with peers that use the current name.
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
        ''' The highest Order in this contract. A new member should take a higher Order to keep the
        ''' current sequence intact. Marking a new member required would make messages from peers
        ''' that lack it fail to read, whereas unmatched extra elements are kept in ExtensionData.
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
        ''' Handlers run synchronously on whichever thread calls a setter; nothing here moves the
        ''' call to a UI thread.
        ''' </summary>
        Public Event PropertyChanged As System.ComponentModel.PropertyChangedEventHandler Implements System.ComponentModel.INotifyPropertyChanged.PropertyChanged
        
        ''' <summary>
        ''' Called only after a field has actually changed. RaiseEvent does nothing when no handler
        ''' is attached, so setters work on a fresh object before any binding exists. Each call
        ''' builds new event arguments that carry only the name.
        ''' </summary>
        Protected Sub RaisePropertyChanged(ByVal propertyName As String)
            RaiseEvent PropertyChanged(Me, New System.ComponentModel.PropertyChangedEventArgs(propertyName))
        End Sub
    End Class
    
    ''' <summary>
    ''' Holds one user's revive settings under the same contract pattern as the options record:
    ''' fixed contract name and namespace, extension data for unknown elements, and guarded setters
    ''' that notify after storing.
    ''' </summary>
    <System.SerializableAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Runtime.Serialization", "4.0.0.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.Runtime.Serialization.DataContractAttribute(Name:="mseBFHReviveMacroDto", [Namespace]:="http://tempuri.org/")>  _
    Public Class mseBFHReviveMacroDto
        Inherits Object
        Implements System.Runtime.Serialization.IExtensibleDataObject, System.ComponentModel.INotifyPropertyChanged
        
        ''' <summary>
        ''' Keeps unmatched incoming elements so a revive record can be edited and sent back intact;
        ''' it is excluded from field-based formatting for the same reason as in the options record.
        ''' </summary>
        <System.NonSerializedAttribute()>  _
        Private extensionDataField As System.Runtime.Serialization.ExtensionDataObject
        
        ''' <summary>
        ''' Lets field-based deserialization tolerate a stream without this field, leaving it
        ''' Nothing.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private DtoKeyField As String
        
        Private IdField As Integer
        
        Private IdUserField As Integer
        
        ''' <summary>
        ''' The colour is a raw Int32, paired by name with Revive_Color_ON, but no code here keeps
        ''' the two consistent.
        ''' </summary>
        Private Revive_ColorField As Integer
        
        Private Revive_KeyField As Integer
        
        Private Revive_PositionField As Integer
        
        ''' <summary>
        ''' An unchecked Integer: zero or negative times are stored exactly as given.
        ''' </summary>
        Private Revive_Time_msField As Integer
        
        Private Revive_isEnabledField As Boolean
        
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
        ''' Omitted from output while Nothing and optional on input, so records without a key travel
        ''' both ways.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false)>  _
        Public Property DtoKey() As String
            Get
                Return Me.DtoKeyField
            End Get
            Set
                ' Reference comparison again: an equal string in a new instance still counts as a
                ' change and raises "DtoKey".
                If (Object.ReferenceEquals(Me.DtoKeyField, value) <> true) Then
                    Me.DtoKeyField = value
                    Me.RaisePropertyChanged("DtoKey")
                End If
            End Set
        End Property
        
        ''' <summary>
        ''' The eight unordered members are read and written first in ordinal name order: DtoKey,
        ''' Id, IdUser, Revive_Color, Revive_Key, Revive_Position, Revive_Time_ms, Revive_isEnabled.
        ''' The lowercase "i" sorts after "T", so Revive_isEnabled comes last.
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
        ''' Required, so every revive record carries a user number, and a message without one fails
        ''' to read.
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
                ' The guard suppresses the event when the same key code is assigned again; a
                ' different code is stored first, then reported as "Revive_Key".
                If (Me.Revive_KeyField.Equals(value) <> true) Then
                    Me.Revive_KeyField = value
                    Me.RaisePropertyChanged("Revive_Key")
                End If
            End Set
        End Property
        
        ''' <summary>
        ''' Position is a bare Integer with no range, so any Int32 the peer sends is accepted.
        ''' </summary>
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
        
        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true)>  _
        Public Property Revive_Time_ms() As Integer
            Get
                Return Me.Revive_Time_msField
            End Get
            Set
                ' Equality on Int32 means 250 set again to 250 raises nothing, while 300 stores
                ' 300 and raises "Revive_Time_ms".
                If (Me.Revive_Time_msField.Equals(value) <> true) Then
                    Me.Revive_Time_msField = value
                    Me.RaisePropertyChanged("Revive_Time_ms")
                End If
            End Set
        End Property
        
        ''' <summary>
        ''' The enable flag does not gate the other revive members; they keep their values and still
        ''' raise events while this is False.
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
        ''' Order 8 is only a rank: unordered members still come first, so this element follows
        ''' Revive_isEnabled and precedes the Order 9, 10 and 11 members.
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
        ''' A required Boolean with EmitDefaultValue left at its default, so False is written
        ''' explicitly.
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
        ''' The effect type is independent of LightEffect_Revive_Enable, and nothing limits it to
        ''' known effect numbers.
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
        ''' The last ordered member of this contract; a new member needs a higher Order to keep the
        ''' current sequence.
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
        ''' Raised synchronously on the setter's thread, only for members whose value actually
        ''' changed; ExtensionData never raises it.
        ''' </summary>
        Public Event PropertyChanged As System.ComponentModel.PropertyChangedEventHandler Implements System.ComponentModel.INotifyPropertyChanged.PropertyChanged
        
        ''' <summary>
        ''' The name passed in must match a property name exactly for bindings to refresh. Each call
        ''' builds new event arguments, and with no handlers attached the call has no effect.
        ''' </summary>
        Protected Sub RaisePropertyChanged(ByVal propertyName As String)
            RaiseEvent PropertyChanged(Me, New System.ComponentModel.PropertyChangedEventArgs(propertyName))
        End Sub
    End Class
    
End Namespace
