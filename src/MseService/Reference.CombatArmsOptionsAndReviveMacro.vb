Option Strict On
Option Explicit On

Imports System.Runtime.Serialization

Namespace MseService
    
    ''' <summary>
    ''' Serves as the wire record for one user's option set. The DataContract Name and Namespace
    ''' decide the XML element name and namespace the serializer reads and writes, not the VB class
    ''' name. They must stay identical to the service's contract, while the class itself may be
    ''' renamed. For the DataContractSerializer the DataContract attribute takes precedence over
    ''' Serializable, so serialization goes through the DataMember properties below and not through
    ''' raw fields.
    ''' </summary>
    <System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Runtime.Serialization", "4.0.0.0"),  _
     System.Runtime.Serialization.DataContractAttribute(Name:="mseCombatArmsUserOptionDto", [Namespace]:="http://tempuri.org/")>  _
    Public Class mseCombatArmsUserOptionDto
        Inherits Object
        Implements System.Runtime.Serialization.IExtensibleDataObject, System.ComponentModel.INotifyPropertyChanged
        
        ''' <summary>
        ''' Holds elements the serializer met but could not map to a member, such as ones the
        ''' service's contract has and this class lacks. NonSerialized keeps this holder out of
        ''' field-based serialization, so only the data contract round trip carries that unknown
        ''' data.
        ''' </summary>
        <System.NonSerializedAttribute()>  _
        Private extensionDataField As System.Runtime.Serialization.ExtensionDataObject
        
        ''' <summary>
        ''' OptionalField lets field-based deserialization of data that lacks this field succeed and
        ''' leave it Nothing. None of the other fields has that allowance.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private DtoKeyField As String
        
        ''' <summary>
        ''' Every Integer and Boolean field starts at 0 or False on a new instance. Because the
        ''' setters compare before storing, assigning those same defaults to a fresh record raises
        ''' no PropertyChanged.
        ''' </summary>
        Private IdField As Integer
        
        ''' <summary>
        ''' Id and IdUser are stored side by side, and nothing in this record checks that they
        ''' relate to each other.
        ''' </summary>
        Private IdUserField As Integer
        
        Private Loadout_FavoriteMacro_IdField As Integer
        
        Private Macro_Aim_KeyField As Integer
        
        Private Macro_Aim_ModeField As Integer
        
        Private Macro_Autoburst1_KeyField As Integer
        
        Private Macro_Autoburst2_KeyField As Integer
        
        Private Macro_NormalBurst_KeyField As Integer
        
        Private Macro_Normal_KeyField As Integer
        
        Private Keyboard_FireButton_EnabledField As Boolean
        
        Private Keyboard_FireButton_KeyField As Integer
        
        Private Mouse_FireButtonField As Integer
        
        Private Mouse_Inverted_XField As Boolean
        
        Private Mouse_Inverted_YField As Boolean
        
        Private Mouse_Wheel_DelayField As Integer
        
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
        ''' The serializer fills this on read and writes its contents back on the next write. A
        ''' record that is received, edited and sent back therefore keeps elements this class does
        ''' not declare. Browsable(False) hides it from property grids. A value of Nothing just
        ''' means no unknown data is retained.
        ''' </summary>
        <Global.System.ComponentModel.BrowsableAttribute(false)>  _
        Public Property ExtensionData() As System.Runtime.Serialization.ExtensionDataObject Implements System.Runtime.Serialization.IExtensibleDataObject.ExtensionData
            Get
                Return Me.extensionDataField
            End Get
            Set
                ' Plain assignment without notification, so replacing or clearing it raises no
                ' PropertyChanged. Setting Nothing drops any retained unknown elements from the
                ' next outgoing message.
                Me.extensionDataField = value
            End Set
        End Property
        
        ''' <summary>
        ''' EmitDefaultValue:=False leaves the DtoKey element out of outgoing messages while the
        ''' value is Nothing. Without IsRequired, an incoming message lacking it leaves the property
        ''' Nothing instead of failing.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false)>  _
        Public Property DtoKey() As String
            Get
                Return Me.DtoKeyField
            End Get
            Set
                ' ReferenceEquals compares string instances, not text. A different String object
                ' with the same characters, such as a "k1" read from a new message over an
                ' existing "k1", still counts as a change and raises the event. Nothing over
                ' Nothing, or the very same instance, does not.
                If (Object.ReferenceEquals(Me.DtoKeyField, value) <> true) Then
                    Me.DtoKeyField = value
                    ' The field is stored before the event fires, so handlers that read DtoKey see
                    ' the new value.
                    Me.RaisePropertyChanged("DtoKey")
                End If
            End Set
        End Property
        
        ''' <summary>
        ''' IsRequired:=True makes the DataContractSerializer throw a SerializationException when an
        ''' incoming message lacks the Id element. Because EmitDefaultValue keeps its default, the
        ''' element is always written, even when Id is 0.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true)>  _
        Public Property Id() As Integer
            Get
                Return Me.IdField
            End Get
            Set
                ' Integer.Equals compares by value, so assigning 5 over 5 leaves the field
                ' untouched and raises nothing. Only a different value reaches the store and the
                ' event.
                If (Me.IdField.Equals(value) <> true) Then
                    Me.IdField = value
                    Me.RaisePropertyChanged("Id")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true)>  _
        Public Property IdUser() As Integer
            Get
                Return Me.IdUserField
            End Get
            Set
                ' Every setter in both records follows the same compare, then store, then notify
                ' pattern. A new property has to keep it, or listeners either miss changes or
                ' receive events for assignments that changed nothing.
                If (Me.IdUserField.Equals(value) <> true) Then
                    Me.IdUserField = value
                    Me.RaisePropertyChanged("IdUser")
                End If
            End Set
        End Property
        
        ''' <summary>
        ''' Members without an Order are written first, sorted by ordinal name comparison. This one
        ''' follows DtoKey, Id and IdUser on the wire because "L" sorts after "I" and before "M".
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
        ''' Any Int32 is accepted. Nothing in this record checks key or mode codes against a range,
        ''' so callers have to apply any range rule before assigning.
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
        
        ''' <summary>
        ''' Ordinal sorting puts Macro_NormalBurst_Key before Macro_Normal_Key. After the shared
        ''' "Macro_Normal", the next characters are "B" (0x42) and "_" (0x5F), and "B" is smaller.
        ''' The declaration order happens to mirror this wire order, but only the sort decides it.
        ''' </summary>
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
        ''' From here on, Order fixes each member's position: after all unordered members come Order
        ''' 10, then 11, and so on up to 43. The serializer reads elements in that sequence. An
        ''' element arriving out of place is not matched to its member, and for these required
        ''' members that ends in a SerializationException.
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
        
        ''' <summary>
        ''' Members that share one Order value fall back to alphabetical order among themselves.
        ''' Each member here has its own number, so positions depend only on the numbers.
        ''' </summary>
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
        ''' Boolean Equals applies as well. Setting Mouse_Inverted_X to True when it is already True
        ''' raises nothing, while False to True raises one event named "Mouse_Inverted_X".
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
        ''' Mouse_Wheel_Delay is a bare Integer. No unit or bounds are enforced here, and zero or
        ''' negative numbers are stored as given.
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
        ''' The colour members are Integers stored exactly as assigned or received. This record
        ''' neither splits them into parts nor validates them.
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
        ''' SniperAssult_QuickScope keeps this spelling because the property name is the element
        ''' name, since its DataMember sets no Name. Renaming only the property would leave the
        ''' service's element unmatched and fail the required check.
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
        ''' Macro_OneKeyStart_Color_ON and Macro_OneKeyStart_Color are separate members with
        ''' separate events. Changing one never touches the other, so keeping them consistent falls
        ''' to the caller.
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
        ''' Macro_GetSecondary at Order 32 is written before Macro_GetPrimary at Order 33, whatever
        ''' the names suggest. Swapping the numbers would change the sequence the service expects.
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
        ''' On the wire, Macro_Expert_Key (34) is followed by Macro_Expert_Color_ON (35) and then
        ''' Macro_Expert_Color (36). The flag precedes the colour here, unlike the other colour
        ''' members, whose Color values sit at 16 to 22 and flags at 27 to 43.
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
        ''' LightEffect_OneStart_Type is kept and sent even while LightEffect_OneStart_Enable is
        ''' False, because the two are never linked in code.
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
        ''' The "LighEffect" spelling is part of both the element name and the string handed to
        ''' listeners. Bindings must use exactly this text.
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
        ''' Order 43 is the highest value used, so among declared members this element is always
        ''' written last for this record.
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
        ''' Listeners attach here. When none are attached, RaiseEvent does nothing, so a setter
        ''' costs only the comparison and the store. A record created by deserialization starts with
        ''' no listeners, so values assigned while it is being read notify nobody.
        ''' </summary>
        Public Event PropertyChanged As System.ComponentModel.PropertyChangedEventHandler Implements System.ComponentModel.INotifyPropertyChanged.PropertyChanged
        
        ''' <summary>
        ''' Protected, so derived classes can signal through the same event. The name passed in goes
        ''' into PropertyChangedEventArgs unchecked, so a mistyped string reaches listeners as is.
        ''' </summary>
        Protected Sub RaisePropertyChanged(ByVal propertyName As String)
            ' Handlers run synchronously on the thread that called the setter, before the setter
            ' returns. An exception from a handler propagates out of the property assignment after
            ' the field has already changed.
            RaiseEvent PropertyChanged(Me, New System.ComponentModel.PropertyChangedEventArgs(propertyName))
        End Sub
    End Class
    
    ''' <summary>
    ''' Carries the revive settings as a second contract in the same XML namespace. Its Name must
    ''' match the service's contract for this record. It is an independent type, so nothing links
    ''' its IdUser or Id to those of the option record.
    ''' </summary>
    <System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Runtime.Serialization", "4.0.0.0"),  _
     System.Runtime.Serialization.DataContractAttribute(Name:="mseCombatArmsReviveMacroDto", [Namespace]:="http://tempuri.org/")>  _
    Public Class mseCombatArmsReviveMacroDto
        Inherits Object
        Implements System.Runtime.Serialization.IExtensibleDataObject, System.ComponentModel.INotifyPropertyChanged
        
        ''' <summary>
        ''' Each instance has its own unknown-element store, so data retained for one record never
        ''' moves to another.
        ''' </summary>
        <System.NonSerializedAttribute()>  _
        Private extensionDataField As System.Runtime.Serialization.ExtensionDataObject
        
        ''' <summary>
        ''' As on the option record, this is the only field that tolerates absence under field-based
        ''' deserialization. All the others, Revive_Time_ms included, carry no such allowance.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private DtoKeyField As String
        
        Private IdField As Integer
        
        Private IdUserField As Integer
        
        ''' <summary>
        ''' None of these members has an Order, so the record is written in ordinal name order:
        ''' DtoKey, Id, IdUser, LightEffect_Revive_Enable, LightEffect_Revive_Type, Revive_Color,
        ''' Revive_Color_ON, Revive_DeployMed, Revive_Key, Revive_Position, Revive_Time_ms, then
        ''' Revive_isEnabled.
        ''' </summary>
        Private LightEffect_Revive_EnableField As Boolean
        
        Private LightEffect_Revive_TypeField As Integer
        
        Private Revive_ColorField As Integer
        
        Private Revive_Color_ONField As Boolean
        
        Private Revive_DeployMedField As Boolean
        
        Private Revive_KeyField As Integer
        
        Private Revive_PositionField As Integer
        
        ''' <summary>
        ''' Revive_Time_ms is an Int32 that takes any assigned value, including 0 or negatives. The
        ''' class does no conversion.
        ''' </summary>
        Private Revive_Time_msField As Integer
        
        ''' <summary>
        ''' Revive_isEnabled sorts last because ordinal comparison ranks the lowercase "i" (0x69)
        ''' after the uppercase "T" (0x54) of Revive_Time_ms. Changing its casing would move it on
        ''' the wire.
        ''' </summary>
        Private Revive_isEnabledField As Boolean
        
        ''' <summary>
        ''' The same round-trip store as on the option record. Assigning it raises no event.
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
        
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false)>  _
        Public Property DtoKey() As String
            Get
                Return Me.DtoKeyField
            End Get
            Set
                ' Reference comparison again: a deserialized or rebuilt string with equal text
                ' still raises "DtoKey".
                If (Object.ReferenceEquals(Me.DtoKeyField, value) <> true) Then
                    Me.DtoKeyField = value
                    Me.RaisePropertyChanged("DtoKey")
                End If
            End Set
        End Property
        
        ''' <summary>
        ''' Each required member is read as mandatory and always written. A message missing Id,
        ''' IdUser or any other required revive element fails deserialization as a whole, rather
        ''' than leaving a default.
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
        ''' Because nothing here has an Order, adding a member whose name sorts between existing
        ''' ones shifts the position of every later element on the wire.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true)>  _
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
        
        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true)>  _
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
        
        ''' <summary>
        ''' Revive_Color_ON sorts right after Revive_Color because a name that is a prefix of
        ''' another comes first. The flag and the colour still change independently.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true)>  _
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
        
        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true)>  _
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
        
        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true)>  _
        Public Property Revive_Time_ms() As Integer
            Get
                Return Me.Revive_Time_msField
            End Get
            Set
                ' Assigning 1500 twice in a row raises one event, on the first assignment only,
                ' because the second finds an equal value.
                If (Me.Revive_Time_msField.Equals(value) <> true) Then
                    Me.Revive_Time_msField = value
                    Me.RaisePropertyChanged("Revive_Time_ms")
                End If
            End Set
        End Property
        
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
        ''' This event is separate from the option record's event, so a listener must subscribe to
        ''' each record it watches.
        ''' </summary>
        Public Event PropertyChanged As System.ComponentModel.PropertyChangedEventHandler Implements System.ComponentModel.INotifyPropertyChanged.PropertyChanged
        
        Protected Sub RaisePropertyChanged(ByVal propertyName As String)
            ' The sender is always Me, so a single handler serving several records can tell them
            ' apart by sender and by PropertyName.
            RaiseEvent PropertyChanged(Me, New System.ComponentModel.PropertyChangedEventArgs(propertyName))
        End Sub
    End Class
    
End Namespace
