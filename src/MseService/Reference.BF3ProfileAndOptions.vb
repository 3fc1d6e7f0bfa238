Option Strict On
Option Explicit On


Namespace MseService
    
    ''' <summary>
    ''' Carries one per-class profile record between the client and the settings service.
    ''' DataContractSerializer reads and writes it under the contract name and namespace given here.
    ''' SerializableAttribute also lets field-based formatters handle the private fields directly.
    ''' Every property setter follows the same steps: compare with the stored value, store the new
    ''' value, then raise PropertyChanged. This means bound views refresh only when a value really
    ''' changes.
    ''' </summary>
    <System.SerializableAttribute()>  _
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Runtime.Serialization", "4.0.0.0")>  _
    <System.Diagnostics.DebuggerStepThroughAttribute()>  _
    <System.Runtime.Serialization.DataContractAttribute(Name:="mseBF3ProfileDto", [Namespace]:="http://tempuri.org/")>  _
    Public Class mseBF3ProfileDto
        Inherits Object
        Implements System.Runtime.Serialization.IExtensibleDataObject, System.ComponentModel.INotifyPropertyChanged
        
        ''' <summary>
        ''' Field-based formatters skip this field. Unknown elements kept in it survive only a
        ''' data-contract round trip, not a binary one.
        ''' </summary>
        <System.NonSerializedAttribute()>  _
        Private extensionDataField As System.Runtime.Serialization.ExtensionDataObject
        
        ''' <summary>
        ''' If a field-based stream was written without this field, deserialization leaves the key
        ''' as Nothing instead of failing. No other field here has that tolerance.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private DtoKeyField As String
        
        ''' <summary>
        ''' Backing fields hold the property values. Integers start at 0 and Booleans at False until
        ''' a setter or the deserializer assigns them.
        ''' </summary>
        Private Class_ColorField As Integer
        
        Private Class_IdField As Integer
        
        Private Class_KeyField As Integer
        
        Private Class_SKIField As Boolean
        
        Private Class_SMWIField As Boolean
        
        Private IdField As Integer
        
        Private IdUserField As Integer
        
        Private Class_Color_ONField As Boolean
        
        ''' <summary>
        ''' During data-contract deserialization, elements that match no member are stored here and
        ''' written back out on serialization. A record from a wider contract therefore keeps its
        ''' extra data when it is sent back. BrowsableAttribute(false) hides it from property grids.
        ''' The setter raises no change event.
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
        ''' This member has no Order, so it sorts ahead of every ordered member and is written
        ''' first. EmitDefaultValue:=false leaves it out of the output entirely when it is Nothing.
        ''' It is not required, so a message without it deserializes with the key left as Nothing.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false)>  _
        Public Property DtoKey() As String
            Get
                Return Me.DtoKeyField
            End Get
            Set
                ' The comparison is by object identity, not by text. A different string instance
                ' with the same characters still counts as a change and raises the event.
                ' Assigning Nothing over Nothing raises nothing.
                If (Object.ReferenceEquals(Me.DtoKeyField, value) <> true) Then
                    Me.DtoKeyField = value
                    Me.RaisePropertyChanged("DtoKey")
                End If
            End Set
        End Property
        
        ''' <summary>
        ''' IsRequired makes deserialization throw a SerializationException when this element is
        ''' absent. Order 1 places it right after DtoKey. The element name comes from the property
        ''' name, so renaming the property changes the wire format.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true, Order:=1)>  _
        Public Property Class_Color() As Integer
            Get
                Return Me.Class_ColorField
            End Get
            Set
                ' Integer.Equals compares by value. With the stored value 3, assigning 3 changes
                ' nothing and raises no event. Assigning 4 stores 4 and raises exactly one
                ' PropertyChanged named "Class_Color".
                If (Me.Class_ColorField.Equals(value) <> true) Then
                    Me.Class_ColorField = value
                    ' The event fires after the field is stored, so a handler that reads the
                    ' property sees the new value. The string must match the property name
                    ' exactly, or name-based listeners such as data bindings will not recognise
                    ' the change.
                    Me.RaisePropertyChanged("Class_Color")
                End If
            End Set
        End Property
        
        ''' <summary>
        ''' Order 2. Sequence on the wire follows these Order numbers, not declaration order or name
        ''' order.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true, Order:=2)>  _
        Public Property Class_Id() As Integer
            Get
                Return Me.Class_IdField
            End Get
            Set
                If (Me.Class_IdField.Equals(value) <> true) Then
                    Me.Class_IdField = value
                    Me.RaisePropertyChanged("Class_Id")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true, Order:=3)>  _
        Public Property Class_Key() As Integer
            Get
                Return Me.Class_KeyField
            End Get
            Set
                If (Me.Class_KeyField.Equals(value) <> true) Then
                    Me.Class_KeyField = value
                    Me.RaisePropertyChanged("Class_Key")
                End If
            End Set
        End Property
        
        ''' <summary>
        ''' Although False is the Boolean default, it is still written on serialization because
        ''' EmitDefaultValue keeps its default of true. That matters because a required member left
        ''' out of a message would make the reader throw.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true, Order:=4)>  _
        Public Property Class_SKI() As Boolean
            Get
                Return Me.Class_SKIField
            End Get
            Set
                If (Me.Class_SKIField.Equals(value) <> true) Then
                    Me.Class_SKIField = value
                    Me.RaisePropertyChanged("Class_SKI")
                End If
            End Set
        End Property
        
        ''' <summary>
        ''' Order 5. Like the other Boolean members, this one has only the stored value and its
        ''' change notification; no other member reads it.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true, Order:=5)>  _
        Public Property Class_SMWI() As Boolean
            Get
                Return Me.Class_SMWIField
            End Get
            Set
                If (Me.Class_SMWIField.Equals(value) <> true) Then
                    Me.Class_SMWIField = value
                    Me.RaisePropertyChanged("Class_SMWI")
                End If
            End Set
        End Property
        
        ''' <summary>
        ''' Id and IdUser sit after the Class_ members only because of their explicit Order values 6
        ''' and 7. Sorted by name they would not fall there.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true, Order:=6)>  _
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
        ''' Order 7. No check ties this value to any other record; any Integer is accepted.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true, Order:=7)>  _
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
        ''' Order 8 puts this member last, even though by name it would sort next to Class_Color.
        ''' The serializer writes and expects elements in this numbered sequence.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true, Order:=8)>  _
        Public Property Class_Color_ON() As Boolean
            Get
                Return Me.Class_Color_ONField
            End Get
            Set
                ' Setting this flag changes nothing about Class_Color. Each property raises an
                ' event only for its own name.
                If (Me.Class_Color_ONField.Equals(value) <> true) Then
                    Me.Class_Color_ONField = value
                    Me.RaisePropertyChanged("Class_Color_ON")
                End If
            End Set
        End Property
        
        ''' <summary>
        ''' Each instance has its own handler list. A freshly deserialized record starts with no
        ''' handlers, and RaiseEvent does nothing while the list is empty.
        ''' </summary>
        Public Event PropertyChanged As System.ComponentModel.PropertyChangedEventHandler Implements System.ComponentModel.INotifyPropertyChanged.PropertyChanged
        
        ''' <summary>
        ''' The method is Protected so derived types can signal changes to their own members.
        ''' Handlers run synchronously on the setter's thread before the setter returns.
        ''' </summary>
        Protected Sub RaisePropertyChanged(ByVal propertyName As String)
            ' A new PropertyChangedEventArgs is allocated on every call. The sender is the record
            ' itself, so a handler shared across records can tell them apart.
            RaiseEvent PropertyChanged(Me, New System.ComponentModel.PropertyChangedEventArgs(propertyName))
        End Sub
    End Class
    
    ''' <summary>
    ''' Carries one user's option record: macro keys and modes, colors with their on flags, keyboard
    ''' and mouse fire settings, mouse inversion and wheel delay, and lighting effect settings. It
    ''' uses the same compare, store and notify setter pattern as the profile record. Unlike the
    ''' profile record, its first ten members have no Order value, so their wire position comes from
    ''' their names.
    ''' </summary>
    <System.SerializableAttribute()>  _
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Runtime.Serialization", "4.0.0.0")>  _
    <System.Diagnostics.DebuggerStepThroughAttribute()>  _
    <System.Runtime.Serialization.DataContractAttribute(Name:="mseBF3UserOptionDto", [Namespace]:="http://tempuri.org/")>  _
    Public Class mseBF3UserOptionDto
        Inherits Object
        Implements System.Runtime.Serialization.IExtensibleDataObject, System.ComponentModel.INotifyPropertyChanged
        
        ''' <summary>
        ''' Field-based formatters skip this. Any unknown elements captured during data-contract
        ''' reading are lost if the record is copied through a binary round trip instead.
        ''' </summary>
        <System.NonSerializedAttribute()>  _
        Private extensionDataField As System.Runtime.Serialization.ExtensionDataObject
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private DtoKeyField As String
        
        ''' <summary>
        ''' Declaration order of these fields has no effect on the wire. Only the Order values and
        ''' member names decide the element sequence.
        ''' </summary>
        Private IdField As Integer
        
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
        ''' Filled only by the data-contract deserializer. Copying a record by setting its
        ''' properties one by one does not carry this extension data across.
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
        ''' Omitted from the output when Nothing, and optional on input, exactly as in the profile
        ''' record.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false)>  _
        Public Property DtoKey() As String
            Get
                Return Me.DtoKeyField
            End Get
            Set
                If (Object.ReferenceEquals(Me.DtoKeyField, value) <> true) Then
                    Me.DtoKeyField = value
                    Me.RaisePropertyChanged("DtoKey")
                End If
            End Set
        End Property
        
        ''' <summary>
        ''' Members without Order come before all ordered ones and are sorted by ordinal name
        ''' comparison among themselves. That gives DtoKey, Id, IdUser, Loadout_FavoriteMacro_Id,
        ''' Macro_Aim_Key, Macro_Aim_Mode, Macro_Autoburst1_Key, Macro_Autoburst2_Key,
        ''' Macro_NormalBurst_Key, Macro_Normal_Key.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true)>  _
        Public Property Id() As Integer
            Get
                Return Me.IdField
            End Get
            Set
                ' With the stored value 12, assigning 12 is a no-op. Assigning 13 stores it and
                ' raises one "Id" event.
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
        ''' Stored as a plain Integer. Nothing here checks that it refers to an existing macro.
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
        ''' Any Integer is accepted, negative or zero included. No range check exists at this level.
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
        ''' Macro_Autoburst1_Key sorts before Macro_Autoburst2_Key because ordinal comparison puts
        ''' the character 1 before 2.
        ''' </summary>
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
        
        ''' <summary>
        ''' This member is written before Macro_Normal_Key because, after the shared prefix, B (code
        ''' 66) sorts before the underscore (code 95). Renaming any unordered member can shift where
        ''' it appears in the sequence.
        ''' </summary>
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
        ''' Order 10 is the first explicit value in this record. No member uses 1 to 9, and the gap
        ''' only affects sorting, not any numbering on the wire.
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
        ''' An Integer kept apart from Keyboard_FireButton_Key. Nothing links or validates the two.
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
        ''' The X and Y inversion flags are independent. Both, either or neither may be True.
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
        ''' Any Integer value is stored as given, including 0 or a negative number.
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
        ''' Colors are stored as single Integers. This record neither splits nor packs their parts.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true, Order:=16)>  _
        Public Property Keyboard_FireButton_Color() As Integer
            Get
                Return Me.Keyboard_FireButton_ColorField
            End Get
            Set
                ' Each of the colors and flags in this record has its own field and event.
                ' Changing a color never alters its matching _Color_ON flag, or the reverse.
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
        
        ''' <summary>
        ''' The enabled flag and Macro_OneKeyStart_Key are separate members. Clearing the flag
        ''' leaves the stored key untouched.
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
        ''' The Integer here and the Boolean at Order 26 are stored independently. Disabling one
        ''' does not reset the other.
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
        ''' Order 27 begins a run of Boolean flags. Their wire order follows the numbers, not the
        ''' grouping by name.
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
        ''' Both one-key flags may be True at the same time. No setter clears the other.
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
        ''' Macro_GetSecondary and Macro_GetPrimary are not mutually exclusive here. Setting one
        ''' leaves the other as it was.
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
        ''' For this group the Order runs Key 34, Color_ON 35, Color 36. In other groups the color
        ''' precedes its flag, so element order on the wire does not follow one fixed pattern per
        ''' group.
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
        
        ''' <summary>
        ''' Order 37 places the second autoburst flag before the first, which is at 38. Only the
        ''' numbers decide this.
        ''' </summary>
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
        ''' An Integer with no range check. The matching enable flag at Order 41 is a separate
        ''' member.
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
        ''' The element name is taken from this property name exactly as spelled. Because the member
        ''' is required, renaming the property makes messages using the old name fail to
        ''' deserialize.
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
        ''' Order 43 is the highest value, so this flag is always the last element written.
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
        ''' Handlers attached to one record are not notified by changes to another. Each copy of a
        ''' record must be subscribed to separately.
        ''' </summary>
        Public Event PropertyChanged As System.ComponentModel.PropertyChangedEventHandler Implements System.ComponentModel.INotifyPropertyChanged.PropertyChanged
        
        ''' <summary>
        ''' Called by every setter only after a real change. A caller that needs a refresh without a
        ''' value change has no public way to trigger one.
        ''' </summary>
        Protected Sub RaisePropertyChanged(ByVal propertyName As String)
            ' The argument carries only the property name, not the old or new value. A handler
            ' must read the property to learn the current value.
            RaiseEvent PropertyChanged(Me, New System.ComponentModel.PropertyChangedEventArgs(propertyName))
        End Sub
    End Class
End Namespace
