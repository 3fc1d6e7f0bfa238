Namespace MseService
    
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Runtime.Serialization", "4.0.0.0"),  _
     System.Runtime.Serialization.DataContractAttribute(Name:="mseCSGOKeyBindingDto", [Namespace]:="http://tempuri.org/"),  _
     System.SerializableAttribute()>  _
    Partial Public Class mseCSGOKeyBindingDto
        Inherits Object
        Implements System.Runtime.Serialization.IExtensibleDataObject, System.ComponentModel.INotifyPropertyChanged

        ''' <summary>
        ''' Storage behind ExtensionData. NonSerialized keeps it out of the field-based path that
        ''' [Serializable] formatters use. The DataContractSerializer fills it through
        ''' IExtensibleDataObject with any incoming elements that match no data member, and writes
        ''' them out again when the object is serialized. A read-modify-send round trip therefore
        ''' keeps members this class does not declare.
        ''' </summary>
        <System.NonSerializedAttribute()>  _
        Private extensionDataField As System.Runtime.Serialization.ExtensionDataObject

        ''' <summary>
        ''' The only member allowed to be absent. OptionalField lets field-based deserialization
        ''' accept a stream without it. On the data-contract side DtoKey is neither required nor
        ''' ordered, so a message that lacks it leaves the field Nothing instead of failing.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private DtoKeyField As String

        ''' <summary>
        ''' Each action is stored as a colour Integer and a key Integer, plus a Boolean _ON flag
        ''' declared further down. Integers start at 0 and flags at False until a setter or the
        ''' deserializer assigns them. Values pass through unchanged; nothing in this class checks
        ''' their range.
        ''' </summary>
        Private Backward_ColorField As Integer

        Private Backward_KeyField As Integer

        Private Crouch_ColorField As Integer

        Private Crouch_KeyField As Integer

        Private Debug_Close_ColorField As Integer

        Private Debug_Close_KeyField As Integer

        Private Debug_ColorField As Integer

        Private Debug_KeyField As Integer

        Private Debug_Modifier_ColorField As Integer

        Private Debug_Modifier_KeyField As Integer

        Private EAction_ColorField As Integer

        Private EAction_KeyField As Integer

        Private Foward_ColorField As Integer

        Private Foward_KeyField As Integer

        Private GadgetOne_ColorField As Integer

        Private GadgetOne_KeyField As Integer

        Private GadgetTwo_ColorField As Integer

        Private GadgetTwo_KeyField As Integer

        Private Grenade_ColorField As Integer

        Private Grenade_KeyField As Integer

        ''' <summary>
        ''' Record identifier that travels with the bindings. If it is never set it stays 0, and
        ''' that 0 is still written to the wire because required members emit their default values.
        ''' </summary>
        Private IdField As Integer

        ''' <summary>
        ''' Ties the record to a user. Whatever the caller leaves here, 0 included, is what gets
        ''' sent, because no code in this class fills it or checks it.
        ''' </summary>
        Private IdUserField As Integer

        Private Jump_ColorField As Integer

        Private Jump_KeyField As Integer

        Private Knife_ColorField As Integer

        Private Knife_KeyField As Integer

        Private Menu_ColorField As Integer

        Private Menu_KeyField As Integer

        Private Primary_ColorField As Integer

        Private Primary_KeyField As Integer

        Private Reload_ColorField As Integer

        Private Reload_KeyField As Integer

        Private ScoreBoard_ColorField As Integer

        Private ScoreBoard_KeyField As Integer

        Private Secondary_ColorField As Integer

        Private Secondary_KeyField As Integer

        Private StrafeLeft_ColorField As Integer

        Private StrafeLeft_KeyField As Integer

        Private StrafeRight_ColorField As Integer

        Private StrafeRight_KeyField As Integer

        ''' <summary>
        ''' The _ON flags are declared in the reverse of the action order used above. Their Order
        ''' values (41 to 59) follow this same reversed sequence, so StrafeRight_Color_ON is the
        ''' first flag written and Backward_Color_ON the last.
        ''' </summary>
        Private StrafeRight_Color_ONField As Boolean

        Private StrafeLeft_Color_ONField As Boolean

        Private Secondary_Color_ONField As Boolean

        Private Scoreboard_Color_ONField As Boolean

        Private Reload_Color_ONField As Boolean

        Private Primary_Color_ONField As Boolean

        Private Menu_Color_ONField As Boolean

        Private Knife_Color_ONField As Boolean

        Private Jump_Color_ONField As Boolean

        Private Grenade_Color_ONField As Boolean

        Private GadgetTwo_Color_ONField As Boolean

        Private GadgetOne_Color_ONField As Boolean

        Private Foward_Color_ONField As Boolean

        Private EAction_Color_ONField As Boolean

        Private Debug_Modifier_Color_ONField As Boolean

        Private Debug_Color_ONField As Boolean

        Private Debug_Close_Color_ONField As Boolean

        Private Crouch_Color_ONField As Boolean

        Private Backward_Color_ONField As Boolean

        ''' <summary>
        ''' Walk carries the full key, colour and flag triple but sits after every other action,
        ''' taking Order 60 to 62. Its elements therefore come near the end of the serialized
        ''' record.
        ''' </summary>
        Private Walk_KeyField As Integer

        Private Walk_ColorField As Integer

        Private Walk_Color_ONField As Boolean

        ''' <summary>
        ''' Switch takes Order 63 to 65, the highest numbers, so its three elements are the last
        ''' ones written.
        ''' </summary>
        Private Switch_KeyField As Integer

        Private Switch_ColorField As Integer

        Private Switch_Color_ONField As Boolean

        <Global.System.ComponentModel.BrowsableAttribute(false)>  _
        Public Property ExtensionData() As System.Runtime.Serialization.ExtensionDataObject Implements System.Runtime.Serialization.IExtensibleDataObject.ExtensionData
            Get
                ' Returns Nothing unless the deserializer has stored unmatched elements or a
                ' caller has assigned a bag.
                Return Me.extensionDataField
            End Get
            Set
                ' The serializer assigns through this setter, replacing any previous bag
                ' wholesale. Nothing is merged and no PropertyChanged is raised, so bound controls
                ' are not told about the change.
                Me.extensionDataField = value
            End Set
        End Property

        ''' <summary>
        ''' EmitDefaultValue:=False means a Nothing key produces no element at all in the XML.
        ''' Because this member has no Order value, the DataContractSerializer places it ahead of
        ''' every ordered member, so it is written first, before Backward_Color.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false)>  _
        Public Property DtoKey() As String
            Get
                ' Returns Nothing for an instance whose key was never set, or whose incoming
                ' message had no DtoKey element.
                Return Me.DtoKeyField
            End Get
            Set
                ' The check compares references, not text. Assigning Nothing when the field is
                ' already Nothing, or the very same string instance, raises nothing. A different
                ' instance holding identical characters still counts as a change and fires
                ' PropertyChanged.
                If (Object.ReferenceEquals(Me.DtoKeyField, value) <> true) Then
                    Me.DtoKeyField = value
                    ' Raised only after the field holds the new value, so a handler that reads
                    ' DtoKey sees the updated string.
                    Me.RaisePropertyChanged("DtoKey")
                End If
            End Set
        End Property

        ''' <summary>
        ''' IsRequired:=True makes deserialization throw a SerializationException when the element
        ''' is missing. Order:=1 makes this the first ordered element. Elements are read in Order
        ''' sequence, so one that arrives out of sequence is not matched to its property; it lands
        ''' in ExtensionData and the required check then fails.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true, Order:=1)>  _
        Public Property Backward_Color() As Integer
            Get
                Return Me.Backward_ColorField
            End Get
            Set
                ' Equals on an Integer compares values, so writing the current value does nothing.
                ' With the field at 5, assigning 5 raises no event; assigning 7 stores 7 and
                ' raises PropertyChanged once.
                If (Me.Backward_ColorField.Equals(value) <> true) Then
                    Me.Backward_ColorField = value
                    ' The name passed here is the property's own name. A binding on Backward_Color
                    ' refreshes only when this exact string arrives.
                    Me.RaisePropertyChanged("Backward_Color")
                End If
            End Set
        End Property

        ''' <summary>
        ''' Order 2 places the key directly after its colour. Every action up to Order 40 follows
        ''' this colour-then-key pattern, with the pairs sorted by action name.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true, Order:=2)>  _
        Public Property Backward_Key() As Integer
            Get
                Return Me.Backward_KeyField
            End Get
            Set
                ' Assigning the same key twice, for example 30 then 30 again, stores it once and
                ' notifies once.
                If (Me.Backward_KeyField.Equals(value) <> true) Then
                    Me.Backward_KeyField = value
                    Me.RaisePropertyChanged("Backward_Key")
                End If
            End Set
        End Property

        ''' <summary>
        ''' Crouch takes Orders 3 and 4. Changing an Order number here moves the element in the XML
        ''' sequence, so the numbers must stay in step with the contract the service uses.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true, Order:=3)>  _
        Public Property Crouch_Color() As Integer
            Get
                Return Me.Crouch_ColorField
            End Get
            Set
                If (Me.Crouch_ColorField.Equals(value) <> true) Then
                    Me.Crouch_ColorField = value
                    Me.RaisePropertyChanged("Crouch_Color")
                End If
            End Set
        End Property

        ''' <summary>
        ''' A key of 0 is both the default and an ordinary value in this class. Because the element
        ''' is required and always emitted, an unassigned Crouch_Key reaches the receiver as 0, not
        ''' as a missing element.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true, Order:=4)>  _
        Public Property Crouch_Key() As Integer
            Get
                Return Me.Crouch_KeyField
            End Get
            Set
                ' Writing 0 to a fresh instance raises nothing, because the field already holds 0.
                If (Me.Crouch_KeyField.Equals(value) <> true) Then
                    Me.Crouch_KeyField = value
                    Me.RaisePropertyChanged("Crouch_Key")
                End If
            End Set
        End Property

        ''' <summary>
        ''' The three debug-related actions take Orders 5 to 10 in the sequence Debug_Close, Debug,
        ''' Debug_Modifier, colour before key in each pair.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true, Order:=5)>  _
        Public Property Debug_Close_Color() As Integer
            Get
                Return Me.Debug_Close_ColorField
            End Get
            Set
                ' Without this guard, every write-back from a bound control would raise
                ' PropertyChanged even when the value did not change.
                If (Me.Debug_Close_ColorField.Equals(value) <> true) Then
                    Me.Debug_Close_ColorField = value
                    Me.RaisePropertyChanged("Debug_Close_Color")
                End If
            End Set
        End Property

        ''' <summary>
        ''' Order 6 closes the Debug_Close pair. Its flag, Debug_Close_Color_ON, comes much later at
        ''' Order 57.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true, Order:=6)>  _
        Public Property Debug_Close_Key() As Integer
            Get
                Return Me.Debug_Close_KeyField
            End Get
            Set
                ' Only a different Integer passes the check; there is no validation, so negative
                ' values are stored as given.
                If (Me.Debug_Close_KeyField.Equals(value) <> true) Then
                    Me.Debug_Close_KeyField = value
                    Me.RaisePropertyChanged("Debug_Close_Key")
                End If
            End Set
        End Property

        ''' <summary>
        ''' Order 7. The Debug action's colour, key and flag are spread across Orders 7, 8 and 56.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true, Order:=7)>  _
        Public Property Debug_Color() As Integer
            Get
                Return Me.Debug_ColorField
            End Get
            Set
                ' The field is updated before the event is raised, so a handler reading
                ' Debug_Color sees the new colour.
                If (Me.Debug_ColorField.Equals(value) <> true) Then
                    Me.Debug_ColorField = value
                    Me.RaisePropertyChanged("Debug_Color")
                End If
            End Set
        End Property

        ''' <summary>
        ''' Order 8 sits between Debug_Color and Debug_Modifier_Color. Moving it would break
        ''' positional matching with the service.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true, Order:=8)>  _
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

        ''' <summary>
        ''' Debug_Modifier occupies Orders 9 and 10, the last of the debug group before EAction.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true, Order:=9)>  _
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

        ''' <summary>
        ''' The Debug_Modifier key is independent of Debug_Key here; nothing in this class links the
        ''' two values.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true, Order:=10)>  _
        Public Property Debug_Modifier_Key() As Integer
            Get
                Return Me.Debug_Modifier_KeyField
            End Get
            Set
                ' Same value-equality check as the other Integer members, so repeated identical
                ' assignments stay silent.
                If (Me.Debug_Modifier_KeyField.Equals(value) <> true) Then
                    Me.Debug_Modifier_KeyField = value
                    Me.RaisePropertyChanged("Debug_Modifier_Key")
                End If
            End Set
        End Property

        ''' <summary>
        ''' EAction takes Orders 11 and 12. The element names are the property names exactly,
        ''' underscore included.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true, Order:=11)>  _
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

        ''' <summary>
        ''' A change raises PropertyChanged with the name "EAction_Key"; listeners that compare
        ''' names must use that exact casing.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true, Order:=12)>  _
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
        ''' Foward is the literal element name. DataMember takes the property name as the XML name,
        ''' so renaming the property would change the element the service is expected to match.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true, Order:=13)>  _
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

        ''' <summary>
        ''' Order 14 ends the Foward pair. Its flag, Foward_Color_ON, is written at Order 53.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true, Order:=14)>  _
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
        ''' GadgetOne and GadgetTwo take Orders 15 to 18, one then two, colour before key.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true, Order:=15)>  _
        Public Property GadgetOne_Color() As Integer
            Get
                Return Me.GadgetOne_ColorField
            End Get
            Set
                If (Me.GadgetOne_ColorField.Equals(value) <> true) Then
                    Me.GadgetOne_ColorField = value
                    Me.RaisePropertyChanged("GadgetOne_Color")
                End If
            End Set
        End Property

        ''' <summary>
        ''' Order 16. Only the value is stored; nothing here checks whether GadgetOne_Key duplicates
        ''' another action's key.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true, Order:=16)>  _
        Public Property GadgetOne_Key() As Integer
            Get
                Return Me.GadgetOne_KeyField
            End Get
            Set
                If (Me.GadgetOne_KeyField.Equals(value) <> true) Then
                    Me.GadgetOne_KeyField = value
                    Me.RaisePropertyChanged("GadgetOne_Key")
                End If
            End Set
        End Property

        ''' <summary>
        ''' Order 17 follows GadgetOne_Key. The two gadget pairs are independent members with no
        ''' shared state.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true, Order:=17)>  _
        Public Property GadgetTwo_Color() As Integer
            Get
                Return Me.GadgetTwo_ColorField
            End Get
            Set
                If (Me.GadgetTwo_ColorField.Equals(value) <> true) Then
                    Me.GadgetTwo_ColorField = value
                    Me.RaisePropertyChanged("GadgetTwo_Color")
                End If
            End Set
        End Property

        ''' <summary>
        ''' Setting GadgetTwo_Key notifies only "GadgetTwo_Key"; listeners on other members are not
        ''' triggered.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true, Order:=18)>  _
        Public Property GadgetTwo_Key() As Integer
            Get
                Return Me.GadgetTwo_KeyField
            End Get
            Set
                If (Me.GadgetTwo_KeyField.Equals(value) <> true) Then
                    Me.GadgetTwo_KeyField = value
                    Me.RaisePropertyChanged("GadgetTwo_Key")
                End If
            End Set
        End Property

        ''' <summary>
        ''' Grenade takes Orders 19 and 20, the last action pair before the two identifier members.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true, Order:=19)>  _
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

        ''' <summary>
        ''' Order 20 is followed directly by Id at 21, so Grenade_Key is the element just before the
        ''' identifiers in the XML.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true, Order:=20)>  _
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
        ''' Order 21 places Id between Grenade and Jump rather than at the front, because the
        ''' ordered members follow alphabetical names throughout. Because it is required, an
        ''' incoming message without Id fails to deserialize.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true, Order:=21)>  _
        Public Property Id() As Integer
            Get
                Return Me.IdField
            End Get
            Set
                ' Changing Id on a bound object notifies listeners like any binding change; the
                ' class treats the identifier no differently from a key.
                If (Me.IdField.Equals(value) <> true) Then
                    Me.IdField = value
                    Me.RaisePropertyChanged("Id")
                End If
            End Set
        End Property

        ''' <summary>
        ''' Order 22. IdUser is also required, so both identifiers must be present in every incoming
        ''' record.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true, Order:=22)>  _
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
        ''' Jump resumes the action pairs at Orders 23 and 24 after the identifiers.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true, Order:=23)>  _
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

        ''' <summary>
        ''' Order 24. For example, assigning 32 when the field holds 0 stores 32 and raises
        ''' "Jump_Key" once.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true, Order:=24)>  _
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
        ''' Knife takes Orders 25 and 26.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true, Order:=25)>  _
        Public Property Knife_Color() As Integer
            Get
                Return Me.Knife_ColorField
            End Get
            Set
                If (Me.Knife_ColorField.Equals(value) <> true) Then
                    Me.Knife_ColorField = value
                    Me.RaisePropertyChanged("Knife_Color")
                End If
            End Set
        End Property

        ''' <summary>
        ''' Order 26. Its flag, Knife_Color_ON, is written at Order 48.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true, Order:=26)>  _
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
        ''' Menu takes Orders 27 and 28.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true, Order:=27)>  _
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

        ''' <summary>
        ''' Order 28 precedes the Primary pair; the colour values for all these pairs share one
        ''' Integer representation with no conversion applied.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true, Order:=28)>  _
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
        ''' Primary takes Orders 29 and 30.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true, Order:=29)>  _
        Public Property Primary_Color() As Integer
            Get
                Return Me.Primary_ColorField
            End Get
            Set
                If (Me.Primary_ColorField.Equals(value) <> true) Then
                    Me.Primary_ColorField = value
                    Me.RaisePropertyChanged("Primary_Color")
                End If
            End Set
        End Property

        ''' <summary>
        ''' Order 30. Key changes here are reported under "Primary_Key" only.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true, Order:=30)>  _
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
        ''' Reload takes Orders 31 and 32.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true, Order:=31)>  _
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

        ''' <summary>
        ''' Order 32 is followed by the ScoreBoard pair at 33 and 34.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true, Order:=32)>  _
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
        ''' The element name uses a capital B, ScoreBoard_Color. XML element names are
        ''' case-sensitive, so this spelling must match the service exactly.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true, Order:=33)>  _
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

        ''' <summary>
        ''' Order 34. The name passed on change is "ScoreBoard_Key", matching this property's
        ''' casing.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true, Order:=34)>  _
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

        ''' <summary>
        ''' Secondary takes Orders 35 and 36.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true, Order:=35)>  _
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

        ''' <summary>
        ''' Order 36 precedes the two strafe pairs that finish the colour-and-key block.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true, Order:=36)>  _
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
        ''' StrafeLeft takes Orders 37 and 38.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true, Order:=37)>  _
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

        ''' <summary>
        ''' Order 38. The left and right strafe keys are stored independently, with no check that
        ''' they differ.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true, Order:=38)>  _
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
        ''' StrafeRight takes Orders 39 and 40, the last colour-and-key pair before the flags begin.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true, Order:=39)>  _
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

        ''' <summary>
        ''' Order 40 is the final Integer in the action block; every element after it up to Order 59
        ''' is a Boolean flag.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true, Order:=40)>  _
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
        ''' Order 41 starts the flag block. False is emitted like any other value, so each flag
        ''' always appears in the XML.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true, Order:=41)>  _
        Public Property StrafeRight_Color_ON() As Boolean
            Get
                Return Me.StrafeRight_Color_ONField
            End Get
            Set
                ' Boolean Equals compares values, so setting True on a flag that is already True
                ' raises no event.
                If (Me.StrafeRight_Color_ONField.Equals(value) <> true) Then
                    Me.StrafeRight_Color_ONField = value
                    Me.RaisePropertyChanged("StrafeRight_Color_ON")
                End If
            End Set
        End Property

        ''' <summary>
        ''' Order 42. The flags run StrafeRight, StrafeLeft, Secondary and onward, the reverse of
        ''' the action sequence.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true, Order:=42)>  _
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

        ''' <summary>
        ''' Order 43. This flag is independent of Secondary_Color; clearing it does not change the
        ''' stored colour.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true, Order:=43)>  _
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

        ''' <summary>
        ''' Scoreboard_Color_ON uses a lower-case b, unlike ScoreBoard_Color. Both the XML element
        ''' name and the change-notification string follow this property's own casing.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true, Order:=44)>  _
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
        ''' Order 45.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true, Order:=45)>  _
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

        ''' <summary>
        ''' Order 46. Toggling the flag from False to True raises "Primary_Color_ON" once.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true, Order:=46)>  _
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

        ''' <summary>
        ''' Order 47.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true, Order:=47)>  _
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

        ''' <summary>
        ''' Order 48.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true, Order:=48)>  _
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

        ''' <summary>
        ''' Order 49.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true, Order:=49)>  _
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

        ''' <summary>
        ''' Order 50.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true, Order:=50)>  _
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

        ''' <summary>
        ''' Order 51. GadgetTwo's flag is written before GadgetOne's, following the reversed flag
        ''' sequence.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true, Order:=51)>  _
        Public Property GadgetTwo_Color_ON() As Boolean
            Get
                Return Me.GadgetTwo_Color_ONField
            End Get
            Set
                If (Me.GadgetTwo_Color_ONField.Equals(value) <> true) Then
                    Me.GadgetTwo_Color_ONField = value
                    Me.RaisePropertyChanged("GadgetTwo_Color_ON")
                End If
            End Set
        End Property

        ''' <summary>
        ''' Order 52.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true, Order:=52)>  _
        Public Property GadgetOne_Color_ON() As Boolean
            Get
                Return Me.GadgetOne_Color_ONField
            End Get
            Set
                If (Me.GadgetOne_Color_ONField.Equals(value) <> true) Then
                    Me.GadgetOne_Color_ONField = value
                    Me.RaisePropertyChanged("GadgetOne_Color_ON")
                End If
            End Set
        End Property

        ''' <summary>
        ''' Order 53. The name Foward_Color_ON keeps the same spelling as the other Foward members.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true, Order:=53)>  _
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

        ''' <summary>
        ''' Order 54.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true, Order:=54)>  _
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

        ''' <summary>
        ''' Order 55. The debug flags follow in the order Debug_Modifier, Debug, Debug_Close.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true, Order:=55)>  _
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

        ''' <summary>
        ''' Order 56.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true, Order:=56)>  _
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

        ''' <summary>
        ''' Order 57.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true, Order:=57)>  _
        Public Property Debug_Close_Color_ON() As Boolean
            Get
                Return Me.Debug_Close_Color_ONField
            End Get
            Set
                If (Me.Debug_Close_Color_ONField.Equals(value) <> true) Then
                    Me.Debug_Close_Color_ONField = value
                    Me.RaisePropertyChanged("Debug_Close_Color_ON")
                End If
            End Set
        End Property

        ''' <summary>
        ''' Order 58.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true, Order:=58)>  _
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
        ''' Order 59 is the last flag of the reversed block. Walk and Switch follow it.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true, Order:=59)>  _
        Public Property Backward_Color_ON() As Boolean
            Get
                Return Me.Backward_Color_ONField
            End Get
            Set
                If (Me.Backward_Color_ONField.Equals(value) <> true) Then
                    Me.Backward_Color_ONField = value
                    Me.RaisePropertyChanged("Backward_Color_ON")
                End If
            End Set
        End Property

        ''' <summary>
        ''' Order 60. For Walk the key comes before the colour, unlike the colour-then-key pairs at
        ''' Orders 1 to 40.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true, Order:=60)>  _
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
        ''' Order 61.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true, Order:=61)>  _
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

        ''' <summary>
        ''' Order 62. Walk's flag immediately follows its colour instead of sitting in the flag
        ''' block.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true, Order:=62)>  _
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

        ''' <summary>
        ''' Order 63. Switch repeats Walk's pattern: key, colour, then flag.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true, Order:=63)>  _
        Public Property Switch_Key() As Integer
            Get
                Return Me.Switch_KeyField
            End Get
            Set
                If (Me.Switch_KeyField.Equals(value) <> true) Then
                    Me.Switch_KeyField = value
                    Me.RaisePropertyChanged("Switch_Key")
                End If
            End Set
        End Property

        ''' <summary>
        ''' Order 64.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true, Order:=64)>  _
        Public Property Switch_Color() As Integer
            Get
                Return Me.Switch_ColorField
            End Get
            Set
                If (Me.Switch_ColorField.Equals(value) <> true) Then
                    Me.Switch_ColorField = value
                    Me.RaisePropertyChanged("Switch_Color")
                End If
            End Set
        End Property

        ''' <summary>
        ''' Order 65 is the highest number, so Switch_Color_ON is the final element of the record.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true, Order:=65)>  _
        Public Property Switch_Color_ON() As Boolean
            Get
                Return Me.Switch_Color_ONField
            End Get
            Set
                If (Me.Switch_Color_ONField.Equals(value) <> true) Then
                    Me.Switch_Color_ONField = value
                    Me.RaisePropertyChanged("Switch_Color_ON")
                End If
            End Set
        End Property

        ''' <summary>
        ''' The INotifyPropertyChanged event that Windows Forms binding listens to for refreshing
        ''' controls. It carries only the property name, not the old or new value.
        ''' </summary>
        Public Event PropertyChanged As System.ComponentModel.PropertyChangedEventHandler Implements System.ComponentModel.INotifyPropertyChanged.PropertyChanged

        ''' <summary>
        ''' Protected, so partial-class or derived code can raise notifications too. Every setter
        ''' passes its property name as a string literal, and bindings match that string exactly.
        ''' </summary>
        Protected Sub RaisePropertyChanged(ByVal propertyName As String)
            ' RaiseEvent with no subscribers does nothing in VB, so an instance with no handlers
            ' attached, such as a freshly deserialized one, raises no error. Handlers run
            ' synchronously on the setter's thread, before the setter returns.
            RaiseEvent PropertyChanged(Me, New System.ComponentModel.PropertyChangedEventArgs(propertyName))
        End Sub
    End Class

    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Runtime.Serialization", "4.0.0.0"),  _
     System.Runtime.Serialization.CollectionDataContractAttribute(Name:="ArrayOfMsePUBGWeaponDto", [Namespace]:="http://tempuri.org/", ItemName:="msePUBGWeaponDto"),  _
     System.SerializableAttribute()>  _
    Partial Public Class ArrayOfMsePUBGWeaponDto
        Inherits System.Collections.Generic.List(Of DORMELIO.MseService.msePUBGWeaponDto)

    End Class
End Namespace
