Option Strict On
Option Explicit On


Namespace MseService
    
    ''' <summary>
    ''' Holds one user's per-action key, colour and colour-on settings as a WCF data contract, and
    ''' announces every value change through INotifyPropertyChanged. Each value sits in a private
    ''' backing field behind a public property. The DataMember attributes are on the properties, so
    ''' the DataContractSerializer reads and writes through the getters and setters. Every setter
    ''' compares the incoming value with the stored one, writes only when they differ, and then
    ''' calls RaisePropertyChanged with the property's own name, which raises PropertyChanged
    ''' synchronously. Elements that the contract does not list are kept in ExtensionData and
    ''' written back on the next send. DebuggerStepThrough makes the debugger step over these
    ''' members, and no member depends on another being called first.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Runtime.Serialization", "4.0.0.0"),  _
     System.Runtime.Serialization.DataContractAttribute(Name:="msePUBGKeyBindingDto", [Namespace]:="http://tempuri.org/"),  _
     System.SerializableAttribute()>  _
    Public Class msePUBGKeyBindingDto
        Inherits Object
        Implements System.Runtime.Serialization.IExtensibleDataObject, System.ComponentModel.INotifyPropertyChanged
        
        ''' <summary>
        ''' NonSerialized makes formatters that honour SerializableAttribute, such as
        ''' BinaryFormatter, skip this store. The DataContractSerializer reaches it through the
        ''' IExtensibleDataObject property instead, so the attribute does not affect WCF messages.
        ''' </summary>
        <System.NonSerializedAttribute()>  _
        Private extensionDataField As System.Runtime.Serialization.ExtensionDataObject
        
        ''' <summary>
        ''' OptionalField only matters to BinaryFormatter-style streams: a stream that lacks this
        ''' field still deserializes and leaves it Nothing. On the data-contract wire, DtoKey's own
        ''' DataMember settings decide whether the element is present.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private DtoKeyField As String
        
        ''' <summary>
        ''' Backing fields carry no serialization attributes, so the serializer reaches them only
        ''' through the attributed properties below. Code in this class that writes a field directly
        ''' skips both the change check and the PropertyChanged notification.
        ''' </summary>
        Private Backward_ColorField As Integer
        
        ''' <summary>
        ''' Each _Color_ON flag is independent of its colour value. Nothing here clears or resets
        ''' the colour when the flag is False, so both values are stored and sent exactly as set.
        ''' </summary>
        Private Backward_Color_ONField As Boolean
        
        ''' <summary>
        ''' Key values are plain Integers with no range check anywhere in this class, so 0, negative
        ''' or unused codes are stored, announced and sent as given. Nothing stops two actions from
        ''' holding the same key code either.
        ''' </summary>
        Private Backward_KeyField As Integer
        
        Private Crouch_ColorField As Integer
        
        Private Crouch_Color_ONField As Boolean
        
        Private Crouch_KeyField As Integer
        
        Private Debug_Close_ColorField As Integer
        
        Private Debug_Close_Color_ONField As Boolean
        
        Private Debug_Close_KeyField As Integer
        
        Private Debug_ColorField As Integer
        
        Private Debug_Color_ONField As Boolean
        
        Private Debug_KeyField As Integer
        
        Private Debug_Modifier_ColorField As Integer
        
        Private Debug_Modifier_Color_ONField As Boolean
        
        Private Debug_Modifier_KeyField As Integer
        
        Private EAction_ColorField As Integer
        
        Private EAction_Color_ONField As Boolean
        
        Private EAction_KeyField As Integer
        
        ''' <summary>
        ''' Foward is spelled this way in the field, the property and the change-notification name
        ''' alike, so binding paths and lookups by name must use the same spelling to match.
        ''' </summary>
        Private Foward_ColorField As Integer
        
        Private Foward_Color_ONField As Boolean
        
        Private Foward_KeyField As Integer
        
        Private Grenade_ColorField As Integer
        
        Private Grenade_Color_ONField As Boolean
        
        Private Grenade_KeyField As Integer
        
        ''' <summary>
        ''' IdField and IdUserField sit among the action values and follow the same set, compare and
        ''' announce pattern. Nothing here enforces uniqueness or a positive value, and on a fresh
        ''' instance both are 0.
        ''' </summary>
        Private IdField As Integer
        
        Private IdUserField As Integer
        
        Private Jump_ColorField As Integer
        
        Private Jump_Color_ONField As Boolean
        
        Private Jump_KeyField As Integer
        
        Private Knife_ColorField As Integer
        
        Private Knife_Color_ONField As Boolean
        
        Private Knife_KeyField As Integer
        
        Private Menu_ColorField As Integer
        
        Private Menu_Color_ONField As Boolean
        
        Private Menu_KeyField As Integer
        
        Private Primary_ColorField As Integer
        
        Private Primary_Color_ONField As Boolean
        
        Private Primary_KeyField As Integer
        
        Private Prone_ColorField As Integer
        
        Private Prone_Color_ONField As Boolean
        
        Private Prone_KeyField As Integer
        
        Private Reload_ColorField As Integer
        
        Private Reload_Color_ONField As Boolean
        
        Private Reload_KeyField As Integer
        
        ''' <summary>
        ''' In this group and in FireMode the Key member comes before the Color_ON flag, unlike the
        ''' Color, Color_ON, Key sequence of the other actions. The Order values follow the same
        ''' sequence, so code that walks members by position cannot assume one fixed layout per
        ''' action.
        ''' </summary>
        Private ScoreBoard_ColorField As Integer
        
        Private ScoreBoard_KeyField As Integer
        
        ''' <summary>
        ''' Written Scoreboard with a lower-case b, unlike ScoreBoard_Color and ScoreBoard_Key. The
        ''' property and its change-notification string use this same spelling, so anything that
        ''' matches members by name must respect the case.
        ''' </summary>
        Private Scoreboard_Color_ONField As Boolean
        
        Private Secondary_ColorField As Integer
        
        Private Secondary_Color_ONField As Boolean
        
        Private Secondary_KeyField As Integer
        
        Private StrafeLeft_ColorField As Integer
        
        Private StrafeLeft_Color_ONField As Boolean
        
        Private StrafeLeft_KeyField As Integer
        
        Private StrafeRight_ColorField As Integer
        
        Private StrafeRight_Color_ONField As Boolean
        
        Private StrafeRight_KeyField As Integer
        
        Private SideArm_ColorField As Integer
        
        Private SideArm_Color_ONField As Boolean
        
        Private SideArm_KeyField As Integer
        
        Private Walk_ColorField As Integer
        
        Private Walk_Color_ONField As Boolean
        
        Private Walk_KeyField As Integer
        
        ''' <summary>
        ''' FireMode fields back the last three numbered members, Order 63 to 65, which come after
        ''' Walk rather than within the alphabetical run of the other action names.
        ''' </summary>
        Private FireMode_ColorField As Integer
        
        Private FireMode_KeyField As Integer
        
        Private FireMode_Color_ONField As Boolean
        
        ''' <summary>
        ''' BrowsableAttribute(false) hides this from designer property grids. On receive, the
        ''' serializer stores here every element it did not recognise, and on send it writes them
        ''' back. Reusing a received instance for an update therefore keeps data from a newer
        ''' contract. Unlike the other setters, this one has no equality check and raises no event.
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
        ''' EmitDefaultValue false leaves the element out entirely while DtoKey is Nothing. Without
        ''' IsRequired, a message lacking it still deserializes and leaves Nothing. With no Order
        ''' set, it is written ahead of all the numbered members, because the DataContractSerializer
        ''' places members without an Order before those with one.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false)>  _
        Public Property DtoKey() As String
            Get
                Return Me.DtoKeyField
            End Get
            Set
                ' ReferenceEquals compares String instances, not their text. Assigning a separate
                ' String with the same characters, for example one built by concatenation, stores
                ' it and raises PropertyChanged again. Assigning the very same instance, or
                ' Nothing over Nothing, does nothing.
                If (Object.ReferenceEquals(Me.DtoKeyField, value) <> true) Then
                    Me.DtoKeyField = value
                    Me.RaisePropertyChanged("DtoKey")
                End If
            End Set
        End Property
        
        ''' <summary>
        ''' IsRequired true means a received message without this element makes deserialization
        ''' throw instead of leaving 0 in the field. Order 1 makes it the first numbered element,
        ''' right after DtoKey when that is emitted.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true, Order:=1)>  _
        Public Property Backward_Color() As Integer
            Get
                Return Me.Backward_ColorField
            End Get
            Set
                ' Integer Equals compares values. With 255 stored, setting 255 again leaves the
                ' field and listeners untouched, while setting 254 stores it and raises a single
                ' event named Backward_Color.
                If (Me.Backward_ColorField.Equals(value) <> true) Then
                    Me.Backward_ColorField = value
                    ' The field is written before the event is raised, so a handler that reads
                    ' Backward_Color back sees the new value.
                    Me.RaisePropertyChanged("Backward_Color")
                End If
            End Set
        End Property
        
        ''' <summary>
        ''' EmitDefaultValue keeps its default here, so False is still written out. That keeps this
        ''' required element present even when the flag is off.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true, Order:=2)>  _
        Public Property Backward_Color_ON() As Boolean
            Get
                Return Me.Backward_Color_ONField
            End Get
            Set
                ' Each real change raises exactly one event: setting True twice in a row notifies
                ' only on the first write.
                If (Me.Backward_Color_ONField.Equals(value) <> true) Then
                    Me.Backward_Color_ONField = value
                    Me.RaisePropertyChanged("Backward_Color_ON")
                End If
            End Set
        End Property
        
        ''' <summary>
        ''' Order 3 completes the Backward group. Each action takes three consecutive Order numbers,
        ''' so adding or moving a member shifts every later position, and the service's contract
        ''' must agree with the new sequence.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true, Order:=3)>  _
        Public Property Backward_Key() As Integer
            Get
                Return Me.Backward_KeyField
            End Get
            Set
                ' Rewriting the current key code is skipped, so repeated writes of one value
                ' produce no notifications.
                If (Me.Backward_KeyField.Equals(value) <> true) Then
                    Me.Backward_KeyField = value
                    Me.RaisePropertyChanged("Backward_Key")
                End If
            End Set
        End Property
        
        ''' <summary>
        ''' Crouch members take Order 4 to 6. The Order values, not the declaration sequence of the
        ''' fields or properties, fix the element sequence in the message.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true, Order:=4)>  _
        Public Property Crouch_Color() As Integer
            Get
                Return Me.Crouch_ColorField
            End Get
            Set
                ' As in every Integer setter here, no validation runs before the write. An
                ' out-of-range colour value is stored, announced and serialized unchanged.
                If (Me.Crouch_ColorField.Equals(value) <> true) Then
                    Me.Crouch_ColorField = value
                    Me.RaisePropertyChanged("Crouch_Color")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true, Order:=5)>  _
        Public Property Crouch_Color_ON() As Boolean
            Get
                Return Me.Crouch_Color_ONField
            End Get
            Set
                If (Me.Crouch_Color_ONField.Equals(value) <> true) Then
                    Me.Crouch_Color_ONField = value
                    Me.RaisePropertyChanged("Crouch_Color_ON")
                End If
            End Set
        End Property
        
        ''' <summary>
        ''' The element is required and default values are emitted, so an instance whose Crouch_Key
        ''' was never set sends 0 rather than omitting the element.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true, Order:=6)>  _
        Public Property Crouch_Key() As Integer
            Get
                Return Me.Crouch_KeyField
            End Get
            Set
                If (Me.Crouch_KeyField.Equals(value) <> true) Then
                    Me.Crouch_KeyField = value
                    Me.RaisePropertyChanged("Crouch_Key")
                End If
            End Set
        End Property
        
        ''' <summary>
        ''' The three Debug groups fill Order 7 to 15 in the sequence Debug_Close, Debug,
        ''' Debug_Modifier.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true, Order:=7)>  _
        Public Property Debug_Close_Color() As Integer
            Get
                Return Me.Debug_Close_ColorField
            End Get
            Set
                ' The comparison runs before the write. A PropertyChanged handler that sets this
                ' property again to the value just stored therefore returns at once instead of
                ' re-raising the event in a loop.
                If (Me.Debug_Close_ColorField.Equals(value) <> true) Then
                    Me.Debug_Close_ColorField = value
                    Me.RaisePropertyChanged("Debug_Close_Color")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true, Order:=8)>  _
        Public Property Debug_Close_Color_ON() As Boolean
            Get
                Return Me.Debug_Close_Color_ONField
            End Get
            Set
                ' Handlers run synchronously inside this setter after the field is written. If one
                ' throws, the exception reaches the caller with the new value already stored.
                If (Me.Debug_Close_Color_ONField.Equals(value) <> true) Then
                    Me.Debug_Close_Color_ONField = value
                    Me.RaisePropertyChanged("Debug_Close_Color_ON")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true, Order:=9)>  _
        Public Property Debug_Close_Key() As Integer
            Get
                Return Me.Debug_Close_KeyField
            End Get
            Set
                If (Me.Debug_Close_KeyField.Equals(value) <> true) Then
                    Me.Debug_Close_KeyField = value
                    Me.RaisePropertyChanged("Debug_Close_Key")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true, Order:=10)>  _
        Public Property Debug_Color() As Integer
            Get
                Return Me.Debug_ColorField
            End Get
            Set
                ' A write from any thread raises PropertyChanged on that same thread; nothing here
                ' marshals the notification to another thread.
                If (Me.Debug_ColorField.Equals(value) <> true) Then
                    Me.Debug_ColorField = value
                    Me.RaisePropertyChanged("Debug_Color")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true, Order:=11)>  _
        Public Property Debug_Color_ON() As Boolean
            Get
                Return Me.Debug_Color_ONField
            End Get
            Set
                If (Me.Debug_Color_ONField.Equals(value) <> true) Then
                    Me.Debug_Color_ONField = value
                    Me.RaisePropertyChanged("Debug_Color_ON")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true, Order:=12)>  _
        Public Property Debug_Key() As Integer
            Get
                Return Me.Debug_KeyField
            End Get
            Set
                If (Me.Debug_KeyField.Equals(value) <> true) Then
                    Me.Debug_KeyField = value
                    Me.RaisePropertyChanged("Debug_Key")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true, Order:=13)>  _
        Public Property Debug_Modifier_Color() As Integer
            Get
                Return Me.Debug_Modifier_ColorField
            End Get
            Set
                If (Me.Debug_Modifier_ColorField.Equals(value) <> true) Then
                    Me.Debug_Modifier_ColorField = value
                    Me.RaisePropertyChanged("Debug_Modifier_Color")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true, Order:=14)>  _
        Public Property Debug_Modifier_Color_ON() As Boolean
            Get
                Return Me.Debug_Modifier_Color_ONField
            End Get
            Set
                If (Me.Debug_Modifier_Color_ONField.Equals(value) <> true) Then
                    Me.Debug_Modifier_Color_ONField = value
                    Me.RaisePropertyChanged("Debug_Modifier_Color_ON")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true, Order:=15)>  _
        Public Property Debug_Modifier_Key() As Integer
            Get
                Return Me.Debug_Modifier_KeyField
            End Get
            Set
                If (Me.Debug_Modifier_KeyField.Equals(value) <> true) Then
                    Me.Debug_Modifier_KeyField = value
                    Me.RaisePropertyChanged("Debug_Modifier_Key")
                End If
            End Set
        End Property
        
        ''' <summary>
        ''' EAction members take Order 16 to 18, directly after the Debug_Modifier group.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true, Order:=16)>  _
        Public Property EAction_Color() As Integer
            Get
                Return Me.EAction_ColorField
            End Get
            Set
                If (Me.EAction_ColorField.Equals(value) <> true) Then
                    Me.EAction_ColorField = value
                    Me.RaisePropertyChanged("EAction_Color")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true, Order:=17)>  _
        Public Property EAction_Color_ON() As Boolean
            Get
                Return Me.EAction_Color_ONField
            End Get
            Set
                If (Me.EAction_Color_ONField.Equals(value) <> true) Then
                    Me.EAction_Color_ONField = value
                    Me.RaisePropertyChanged("EAction_Color_ON")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true, Order:=18)>  _
        Public Property EAction_Key() As Integer
            Get
                Return Me.EAction_KeyField
            End Get
            Set
                If (Me.EAction_KeyField.Equals(value) <> true) Then
                    Me.EAction_KeyField = value
                    Me.RaisePropertyChanged("EAction_Key")
                End If
            End Set
        End Property
        
        ''' <summary>
        ''' The element name on the wire is the property name itself, because the DataMember sets no
        ''' Name. Renaming Foward_Color would therefore change the message as well as the binding
        ''' name. The group takes Order 19 to 21.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true, Order:=19)>  _
        Public Property Foward_Color() As Integer
            Get
                Return Me.Foward_ColorField
            End Get
            Set
                If (Me.Foward_ColorField.Equals(value) <> true) Then
                    Me.Foward_ColorField = value
                    Me.RaisePropertyChanged("Foward_Color")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true, Order:=20)>  _
        Public Property Foward_Color_ON() As Boolean
            Get
                Return Me.Foward_Color_ONField
            End Get
            Set
                If (Me.Foward_Color_ONField.Equals(value) <> true) Then
                    Me.Foward_Color_ONField = value
                    Me.RaisePropertyChanged("Foward_Color_ON")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true, Order:=21)>  _
        Public Property Foward_Key() As Integer
            Get
                Return Me.Foward_KeyField
            End Get
            Set
                If (Me.Foward_KeyField.Equals(value) <> true) Then
                    Me.Foward_KeyField = value
                    Me.RaisePropertyChanged("Foward_Key")
                End If
            End Set
        End Property
        
        ''' <summary>
        ''' Grenade members take Order 22 to 24, the last action group before the two identifiers.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true, Order:=22)>  _
        Public Property Grenade_Color() As Integer
            Get
                Return Me.Grenade_ColorField
            End Get
            Set
                If (Me.Grenade_ColorField.Equals(value) <> true) Then
                    Me.Grenade_ColorField = value
                    Me.RaisePropertyChanged("Grenade_Color")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true, Order:=23)>  _
        Public Property Grenade_Color_ON() As Boolean
            Get
                Return Me.Grenade_Color_ONField
            End Get
            Set
                If (Me.Grenade_Color_ONField.Equals(value) <> true) Then
                    Me.Grenade_Color_ONField = value
                    Me.RaisePropertyChanged("Grenade_Color_ON")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true, Order:=24)>  _
        Public Property Grenade_Key() As Integer
            Get
                Return Me.Grenade_KeyField
            End Get
            Set
                If (Me.Grenade_KeyField.Equals(value) <> true) Then
                    Me.Grenade_KeyField = value
                    Me.RaisePropertyChanged("Grenade_Key")
                End If
            End Set
        End Property
        
        ''' <summary>
        ''' Order 25 places the record id mid-sequence, between Grenade_Key and IdUser, rather than
        ''' first. Like the action values it is required, so a message lacking it fails to
        ''' deserialize.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true, Order:=25)>  _
        Public Property Id() As Integer
            Get
                Return Me.IdField
            End Get
            Set
                ' Id raises PropertyChanged like any setting, and nothing here prevents changing
                ' it on an instance that was received from the service.
                If (Me.IdField.Equals(value) <> true) Then
                    Me.IdField = value
                    Me.RaisePropertyChanged("Id")
                End If
            End Set
        End Property
        
        ''' <summary>
        ''' IdUser, Order 26, is required as well, so a message without it throws during
        ''' deserialization rather than yielding 0.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true, Order:=26)>  _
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
        ''' Jump members, Order 27 to 29, resume the action groups after the two identifiers.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true, Order:=27)>  _
        Public Property Jump_Color() As Integer
            Get
                Return Me.Jump_ColorField
            End Get
            Set
                If (Me.Jump_ColorField.Equals(value) <> true) Then
                    Me.Jump_ColorField = value
                    Me.RaisePropertyChanged("Jump_Color")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true, Order:=28)>  _
        Public Property Jump_Color_ON() As Boolean
            Get
                Return Me.Jump_Color_ONField
            End Get
            Set
                If (Me.Jump_Color_ONField.Equals(value) <> true) Then
                    Me.Jump_Color_ONField = value
                    Me.RaisePropertyChanged("Jump_Color_ON")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true, Order:=29)>  _
        Public Property Jump_Key() As Integer
            Get
                Return Me.Jump_KeyField
            End Get
            Set
                If (Me.Jump_KeyField.Equals(value) <> true) Then
                    Me.Jump_KeyField = value
                    Me.RaisePropertyChanged("Jump_Key")
                End If
            End Set
        End Property
        
        ''' <summary>
        ''' Knife members take Order 30 to 32.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true, Order:=30)>  _
        Public Property Knife_Color() As Integer
            Get
                Return Me.Knife_ColorField
            End Get
            Set
                ' Because the check uses value equality, a data binding that writes back the value
                ' it just read does not trigger a second notification.
                If (Me.Knife_ColorField.Equals(value) <> true) Then
                    Me.Knife_ColorField = value
                    Me.RaisePropertyChanged("Knife_Color")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true, Order:=31)>  _
        Public Property Knife_Color_ON() As Boolean
            Get
                Return Me.Knife_Color_ONField
            End Get
            Set
                If (Me.Knife_Color_ONField.Equals(value) <> true) Then
                    Me.Knife_Color_ONField = value
                    Me.RaisePropertyChanged("Knife_Color_ON")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true, Order:=32)>  _
        Public Property Knife_Key() As Integer
            Get
                Return Me.Knife_KeyField
            End Get
            Set
                If (Me.Knife_KeyField.Equals(value) <> true) Then
                    Me.Knife_KeyField = value
                    Me.RaisePropertyChanged("Knife_Key")
                End If
            End Set
        End Property
        
        ''' <summary>
        ''' Menu members take Order 33 to 35. The DataContractSerializer expects elements in Order
        ''' sequence, so a required element that arrives out of place is not matched and
        ''' deserialization throws.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true, Order:=33)>  _
        Public Property Menu_Color() As Integer
            Get
                Return Me.Menu_ColorField
            End Get
            Set
                If (Me.Menu_ColorField.Equals(value) <> true) Then
                    Me.Menu_ColorField = value
                    Me.RaisePropertyChanged("Menu_Color")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true, Order:=34)>  _
        Public Property Menu_Color_ON() As Boolean
            Get
                Return Me.Menu_Color_ONField
            End Get
            Set
                If (Me.Menu_Color_ONField.Equals(value) <> true) Then
                    Me.Menu_Color_ONField = value
                    Me.RaisePropertyChanged("Menu_Color_ON")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true, Order:=35)>  _
        Public Property Menu_Key() As Integer
            Get
                Return Me.Menu_KeyField
            End Get
            Set
                If (Me.Menu_KeyField.Equals(value) <> true) Then
                    Me.Menu_KeyField = value
                    Me.RaisePropertyChanged("Menu_Key")
                End If
            End Set
        End Property
        
        ''' <summary>
        ''' Primary members take Order 36 to 38.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true, Order:=36)>  _
        Public Property Primary_Color() As Integer
            Get
                ' Getters return the stored field with no computation or conversion, so a read
                ' gives exactly what was last stored or deserialized.
                Return Me.Primary_ColorField
            End Get
            Set
                If (Me.Primary_ColorField.Equals(value) <> true) Then
                    Me.Primary_ColorField = value
                    Me.RaisePropertyChanged("Primary_Color")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true, Order:=37)>  _
        Public Property Primary_Color_ON() As Boolean
            Get
                Return Me.Primary_Color_ONField
            End Get
            Set
                If (Me.Primary_Color_ONField.Equals(value) <> true) Then
                    Me.Primary_Color_ONField = value
                    Me.RaisePropertyChanged("Primary_Color_ON")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true, Order:=38)>  _
        Public Property Primary_Key() As Integer
            Get
                Return Me.Primary_KeyField
            End Get
            Set
                If (Me.Primary_KeyField.Equals(value) <> true) Then
                    Me.Primary_KeyField = value
                    Me.RaisePropertyChanged("Primary_Key")
                End If
            End Set
        End Property
        
        ''' <summary>
        ''' Prone members take Order 39 to 41.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true, Order:=39)>  _
        Public Property Prone_Color() As Integer
            Get
                Return Me.Prone_ColorField
            End Get
            Set
                If (Me.Prone_ColorField.Equals(value) <> true) Then
                    Me.Prone_ColorField = value
                    Me.RaisePropertyChanged("Prone_Color")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true, Order:=40)>  _
        Public Property Prone_Color_ON() As Boolean
            Get
                Return Me.Prone_Color_ONField
            End Get
            Set
                If (Me.Prone_Color_ONField.Equals(value) <> true) Then
                    Me.Prone_Color_ONField = value
                    Me.RaisePropertyChanged("Prone_Color_ON")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true, Order:=41)>  _
        Public Property Prone_Key() As Integer
            Get
                Return Me.Prone_KeyField
            End Get
            Set
                If (Me.Prone_KeyField.Equals(value) <> true) Then
                    Me.Prone_KeyField = value
                    Me.RaisePropertyChanged("Prone_Key")
                End If
            End Set
        End Property
        
        ''' <summary>
        ''' Reload members take Order 42 to 44.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true, Order:=42)>  _
        Public Property Reload_Color() As Integer
            Get
                Return Me.Reload_ColorField
            End Get
            Set
                If (Me.Reload_ColorField.Equals(value) <> true) Then
                    Me.Reload_ColorField = value
                    Me.RaisePropertyChanged("Reload_Color")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true, Order:=43)>  _
        Public Property Reload_Color_ON() As Boolean
            Get
                Return Me.Reload_Color_ONField
            End Get
            Set
                If (Me.Reload_Color_ONField.Equals(value) <> true) Then
                    Me.Reload_Color_ONField = value
                    Me.RaisePropertyChanged("Reload_Color_ON")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true, Order:=44)>  _
        Public Property Reload_Key() As Integer
            Get
                Return Me.Reload_KeyField
            End Get
            Set
                If (Me.Reload_KeyField.Equals(value) <> true) Then
                    Me.Reload_KeyField = value
                    Me.RaisePropertyChanged("Reload_Key")
                End If
            End Set
        End Property
        
        ''' <summary>
        ''' ScoreBoard takes Order 45 to 47 in the sequence Color, Key, Color_ON.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true, Order:=45)>  _
        Public Property ScoreBoard_Color() As Integer
            Get
                Return Me.ScoreBoard_ColorField
            End Get
            Set
                If (Me.ScoreBoard_ColorField.Equals(value) <> true) Then
                    Me.ScoreBoard_ColorField = value
                    Me.RaisePropertyChanged("ScoreBoard_Color")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true, Order:=46)>  _
        Public Property ScoreBoard_Key() As Integer
            Get
                Return Me.ScoreBoard_KeyField
            End Get
            Set
                If (Me.ScoreBoard_KeyField.Equals(value) <> true) Then
                    Me.ScoreBoard_KeyField = value
                    Me.RaisePropertyChanged("ScoreBoard_Key")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true, Order:=47)>  _
        Public Property Scoreboard_Color_ON() As Boolean
            Get
                Return Me.Scoreboard_Color_ONField
            End Get
            Set
                If (Me.Scoreboard_Color_ONField.Equals(value) <> true) Then
                    Me.Scoreboard_Color_ONField = value
                    Me.RaisePropertyChanged("Scoreboard_Color_ON")
                End If
            End Set
        End Property
        
        ''' <summary>
        ''' Secondary members take Order 48 to 50.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true, Order:=48)>  _
        Public Property Secondary_Color() As Integer
            Get
                Return Me.Secondary_ColorField
            End Get
            Set
                If (Me.Secondary_ColorField.Equals(value) <> true) Then
                    Me.Secondary_ColorField = value
                    Me.RaisePropertyChanged("Secondary_Color")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true, Order:=49)>  _
        Public Property Secondary_Color_ON() As Boolean
            Get
                Return Me.Secondary_Color_ONField
            End Get
            Set
                If (Me.Secondary_Color_ONField.Equals(value) <> true) Then
                    Me.Secondary_Color_ONField = value
                    Me.RaisePropertyChanged("Secondary_Color_ON")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true, Order:=50)>  _
        Public Property Secondary_Key() As Integer
            Get
                Return Me.Secondary_KeyField
            End Get
            Set
                If (Me.Secondary_KeyField.Equals(value) <> true) Then
                    Me.Secondary_KeyField = value
                    Me.RaisePropertyChanged("Secondary_Key")
                End If
            End Set
        End Property
        
        ''' <summary>
        ''' StrafeLeft takes Order 51 to 53 and StrafeRight takes 54 to 56. The two groups are
        ''' independent, and both may hold the same key code.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true, Order:=51)>  _
        Public Property StrafeLeft_Color() As Integer
            Get
                Return Me.StrafeLeft_ColorField
            End Get
            Set
                If (Me.StrafeLeft_ColorField.Equals(value) <> true) Then
                    Me.StrafeLeft_ColorField = value
                    Me.RaisePropertyChanged("StrafeLeft_Color")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true, Order:=52)>  _
        Public Property StrafeLeft_Color_ON() As Boolean
            Get
                Return Me.StrafeLeft_Color_ONField
            End Get
            Set
                If (Me.StrafeLeft_Color_ONField.Equals(value) <> true) Then
                    Me.StrafeLeft_Color_ONField = value
                    Me.RaisePropertyChanged("StrafeLeft_Color_ON")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true, Order:=53)>  _
        Public Property StrafeLeft_Key() As Integer
            Get
                Return Me.StrafeLeft_KeyField
            End Get
            Set
                If (Me.StrafeLeft_KeyField.Equals(value) <> true) Then
                    Me.StrafeLeft_KeyField = value
                    Me.RaisePropertyChanged("StrafeLeft_Key")
                End If
            End Set
        End Property
        
        ''' <summary>
        ''' Like StrafeLeft, each StrafeRight value is compared, stored and announced on its own; no
        ''' setter here touches another action's values.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true, Order:=54)>  _
        Public Property StrafeRight_Color() As Integer
            Get
                Return Me.StrafeRight_ColorField
            End Get
            Set
                If (Me.StrafeRight_ColorField.Equals(value) <> true) Then
                    Me.StrafeRight_ColorField = value
                    Me.RaisePropertyChanged("StrafeRight_Color")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true, Order:=55)>  _
        Public Property StrafeRight_Color_ON() As Boolean
            Get
                Return Me.StrafeRight_Color_ONField
            End Get
            Set
                If (Me.StrafeRight_Color_ONField.Equals(value) <> true) Then
                    Me.StrafeRight_Color_ONField = value
                    Me.RaisePropertyChanged("StrafeRight_Color_ON")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true, Order:=56)>  _
        Public Property StrafeRight_Key() As Integer
            Get
                Return Me.StrafeRight_KeyField
            End Get
            Set
                If (Me.StrafeRight_KeyField.Equals(value) <> true) Then
                    Me.StrafeRight_KeyField = value
                    Me.RaisePropertyChanged("StrafeRight_Key")
                End If
            End Set
        End Property
        
        ''' <summary>
        ''' SideArm follows StrafeRight at Order 57 to 59, so the sequence is not strictly
        ''' alphabetical. The receiving contract must list the group in this same position.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true, Order:=57)>  _
        Public Property SideArm_Color() As Integer
            Get
                Return Me.SideArm_ColorField
            End Get
            Set
                ' There is no lock between the check and the write. Two threads setting the same
                ' property at once can both pass the check, and each then raises an event.
                If (Me.SideArm_ColorField.Equals(value) <> true) Then
                    Me.SideArm_ColorField = value
                    Me.RaisePropertyChanged("SideArm_Color")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true, Order:=58)>  _
        Public Property SideArm_Color_ON() As Boolean
            Get
                Return Me.SideArm_Color_ONField
            End Get
            Set
                If (Me.SideArm_Color_ONField.Equals(value) <> true) Then
                    Me.SideArm_Color_ONField = value
                    Me.RaisePropertyChanged("SideArm_Color_ON")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true, Order:=59)>  _
        Public Property SideArm_Key() As Integer
            Get
                Return Me.SideArm_KeyField
            End Get
            Set
                If (Me.SideArm_KeyField.Equals(value) <> true) Then
                    Me.SideArm_KeyField = value
                    Me.RaisePropertyChanged("SideArm_Key")
                End If
            End Set
        End Property
        
        ''' <summary>
        ''' Walk members take Order 60 to 62, the last group before FireMode.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true, Order:=60)>  _
        Public Property Walk_Color() As Integer
            Get
                Return Me.Walk_ColorField
            End Get
            Set
                If (Me.Walk_ColorField.Equals(value) <> true) Then
                    Me.Walk_ColorField = value
                    Me.RaisePropertyChanged("Walk_Color")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true, Order:=61)>  _
        Public Property Walk_Color_ON() As Boolean
            Get
                Return Me.Walk_Color_ONField
            End Get
            Set
                If (Me.Walk_Color_ONField.Equals(value) <> true) Then
                    Me.Walk_Color_ONField = value
                    Me.RaisePropertyChanged("Walk_Color_ON")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true, Order:=62)>  _
        Public Property Walk_Key() As Integer
            Get
                Return Me.Walk_KeyField
            End Get
            Set
                If (Me.Walk_KeyField.Equals(value) <> true) Then
                    Me.Walk_KeyField = value
                    Me.RaisePropertyChanged("Walk_Key")
                End If
            End Set
        End Property
        
        ''' <summary>
        ''' Order 63 to 65 make FireMode the final numbered group, so its members are the last
        ''' elements written and read.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true, Order:=63)>  _
        Public Property FireMode_Color() As Integer
            Get
                Return Me.FireMode_ColorField
            End Get
            Set
                If (Me.FireMode_ColorField.Equals(value) <> true) Then
                    Me.FireMode_ColorField = value
                    Me.RaisePropertyChanged("FireMode_Color")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true, Order:=64)>  _
        Public Property FireMode_Key() As Integer
            Get
                Return Me.FireMode_KeyField
            End Get
            Set
                If (Me.FireMode_KeyField.Equals(value) <> true) Then
                    Me.FireMode_KeyField = value
                    Me.RaisePropertyChanged("FireMode_Key")
                End If
            End Set
        End Property
        
        ''' <summary>
        ''' Order 65 is the highest number, so this flag is the final element of the contract. A
        ''' member added after it would need Order 66 or above to stay last.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true, Order:=65)>  _
        Public Property FireMode_Color_ON() As Boolean
            Get
                Return Me.FireMode_Color_ONField
            End Get
            Set
                If (Me.FireMode_Color_ONField.Equals(value) <> true) Then
                    Me.FireMode_Color_ONField = value
                    Me.RaisePropertyChanged("FireMode_Color_ON")
                End If
            End Set
        End Property
        
        ''' <summary>
        ''' With no subscribers, raising this event does nothing. Setting values on an unobserved
        ''' instance, such as one being filled by deserialization before anyone subscribes, costs
        ''' only the comparison and the write.
        ''' </summary>
        Public Event PropertyChanged As System.ComponentModel.PropertyChangedEventHandler Implements System.ComponentModel.INotifyPropertyChanged.PropertyChanged
        
        ''' <summary>
        ''' Protected, so only this class and classes derived from it can announce changes. The name
        ''' is passed through unchecked, and a derived class could pass Nothing or an empty string,
        ''' which listeners commonly read as all properties changed.
        ''' </summary>
        Protected Sub RaisePropertyChanged(ByVal propertyName As String)
            ' Me is the sender, and each call creates a new PropertyChangedEventArgs, so every
            ' actual change allocates one argument object.
            RaiseEvent PropertyChanged(Me, New System.ComponentModel.PropertyChangedEventArgs(propertyName))
        End Sub
    End Class
    
End Namespace
