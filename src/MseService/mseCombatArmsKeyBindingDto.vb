Namespace MseService

    ''' <summary>
    ''' Defines the contract the remote service uses for one key-binding record.
    ''' DataContractSerializer maps only the members marked DataMember to XML elements: DtoKey plus
    ''' 83 ordered properties, all under the contract name mseCombatArmsKeyBindingDto and the
    ''' namespace given here. Serializable also lets field-based formatters write the private fields
    ''' directly. Every setter works the same way: it compares the new value with the stored field,
    ''' stores it only when it differs, and then raises PropertyChanged with the property's own name
    ''' so bound controls refresh. Elements the contract does not know are kept in ExtensionData and
    ''' written back out on the next send.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Runtime.Serialization", "4.0.0.0"),  _
     System.Runtime.Serialization.DataContractAttribute(Name:="mseCombatArmsKeyBindingDto", [Namespace]:="http://tempuri.org/"),  _
     System.SerializableAttribute()>  _
    Public Class mseCombatArmsKeyBindingDto
        Inherits Object
        Implements System.Runtime.Serialization.IExtensibleDataObject, System.ComponentModel.INotifyPropertyChanged

        ''' <summary>
        ''' NonSerialized keeps the extension bag out of field-based serialization.
        ''' DataContractSerializer reaches it only through the ExtensionData property, so unknown
        ''' elements survive a read-modify-write round trip with the service.
        ''' </summary>
        <System.NonSerializedAttribute()>  _
        Private extensionDataField As System.Runtime.Serialization.ExtensionDataObject

        ''' <summary>
        ''' OptionalField lets a field-based formatter read a stream that lacks this field without
        ''' failing. The field then stays Nothing, which is also what DtoKey returns before anything
        ''' is assigned.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private DtoKeyField As String

        ''' <summary>
        ''' Backing field for Backward_Color. The Integer fields from here through
        ''' StrafeRight_KeyField back the per-action Key and Color properties. Each starts at 0
        ''' until it is set or deserialized, and no code in this class checks its range.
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

        Private FireMode_ColorField As Integer

        Private FireMode_KeyField As Integer

        Private Foward_ColorField As Integer

        Private Foward_KeyField As Integer

        Private FullMap_ColorField As Integer

        Private FullMap_KeyField As Integer

        Private GadgetOne_ColorField As Integer

        Private GadgetOne_KeyField As Integer

        Private GadgetTwo_ColorField As Integer

        Private GadgetTwo_KeyField As Integer

        Private GasMask_ColorField As Integer

        Private GasMask_KeyField As Integer

        ''' <summary>
        ''' Grenade has two key/color pairs, and so does Knife (the fields ending in 2). That gives
        ''' 27 key/color pairs for 25 actions, plus Id and IdUser, which makes the 56 Integer
        ''' members at Orders 1 to 56.
        ''' </summary>
        Private Grenade_ColorField As Integer

        Private Grenade_Color2Field As Integer

        Private Grenade_KeyField As Integer

        Private Grenade_Key2Field As Integer

        ''' <summary>
        ''' Backing field for Id. Like IdUserField it is a plain Integer carried in the contract;
        ''' nothing here generates or validates it.
        ''' </summary>
        Private IdField As Integer

        Private IdUserField As Integer

        Private Jump_ColorField As Integer

        Private Jump_KeyField As Integer

        Private Knife_ColorField As Integer

        Private Knife_Color2Field As Integer

        Private Knife_KeyField As Integer

        Private Knife_Key2Field As Integer

        Private MapZoom_ColorField As Integer

        Private MapZoom_KeyField As Integer

        Private Menu_ColorField As Integer

        Private Menu_KeyField As Integer

        Private Primary_ColorField As Integer

        Private Primary_KeyField As Integer

        Private Prone_ColorField As Integer

        Private Prone_KeyField As Integer

        Private Reload_ColorField As Integer

        Private Reload_KeyField As Integer

        Private ScoreBoard_ColorField As Integer

        Private ScoreBoard_KeyField As Integer

        Private Secondary_ColorField As Integer

        Private Secondary_KeyField As Integer

        Private SteadyScope_ColorField As Integer

        Private SteadyScope_KeyField As Integer

        Private StrafeLeft_ColorField As Integer

        Private StrafeLeft_KeyField As Integer

        Private StrafeRight_ColorField As Integer

        Private StrafeRight_KeyField As Integer

        ''' <summary>
        ''' The Boolean fields from here to Backward_Color_ONField back the 27 Color_ON switches,
        ''' one for each key/color pair. They default to False until set or deserialized.
        ''' </summary>
        Private StrafeRight_Color_ONField As Boolean

        Private StrafeLeft_Color_ONField As Boolean

        Private SteadyScope_Color_ONField As Boolean

        Private Secondary_Color_ONField As Boolean

        Private Scoreboard_Color_ONField As Boolean

        Private Reload_Color_ONField As Boolean

        Private Prone_Color_ONField As Boolean

        Private Primary_Color_ONField As Boolean

        Private Menu_Color_ONField As Boolean

        Private MapZoom_Color_ONField As Boolean

        ''' <summary>
        ''' The name puts the 2 directly after Knife, whereas the matching color and key fields use
        ''' Knife_Color2 and Knife_Key2. Grenade2_Color_ONField below follows the same spelling.
        ''' </summary>
        Private Knife2_Color_ONField As Boolean

        Private Knife_Color_ONField As Boolean

        Private Jump_Color_ONField As Boolean

        Private Grenade2_Color_ONField As Boolean

        Private Grenade_Color_ONField As Boolean

        Private GasMask_Color_ONField As Boolean

        Private GadgetTwo_Color_ONField As Boolean

        Private GadgetOne_Color_ONField As Boolean

        Private FullMap_Color_ONField As Boolean

        Private Foward_Color_ONField As Boolean

        Private FireMode_Color_ONField As Boolean

        Private EAction_Color_ONField As Boolean

        Private Debug_Modifier_Color_ONField As Boolean

        Private Debug_Color_ONField As Boolean

        Private Debug_Close_Color_ONField As Boolean

        Private Crouch_Color_ONField As Boolean

        Private Backward_Color_ONField As Boolean

        ''' <summary>
        ''' Browsable(False) hides the extension bag from designer property grids. The property is
        ''' not a DataMember; the serializer reaches it through IExtensibleDataObject instead.
        ''' </summary>
        <Global.System.ComponentModel.BrowsableAttribute(false)>  _
        Public Property ExtensionData() As System.Runtime.Serialization.ExtensionDataObject Implements System.Runtime.Serialization.IExtensibleDataObject.ExtensionData
            Get
                ' Returns Nothing until the serializer has stored unknown elements from an
                ' incoming message.
                Return Me.extensionDataField
            End Get
            Set
                ' Unlike every other setter here, this one raises no PropertyChanged, so replacing
                ' or clearing the bag is invisible to listeners.
                Me.extensionDataField = value
            End Set
        End Property

        ''' <summary>
        ''' DtoKey has no Order and is not required. A message without it deserializes with DtoKey
        ''' left as Nothing, and the serializer places unordered members ahead of all ordered ones.
        ''' With EmitDefaultValue False, a Nothing value writes no element at all rather than an
        ''' empty or nil one.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false)>  _
        Public Property DtoKey() As String
            Get
                Return Me.DtoKeyField
            End Get
            Set
                ' ReferenceEquals compares object identity, not text. Assigning Nothing over
                ' Nothing raises nothing, but assigning a different String instance with the same
                ' characters counts as a change, is stored and raises DtoKey.
                If (Object.ReferenceEquals(Me.DtoKeyField, value) <> true) Then
                    Me.DtoKeyField = value
                    ' Raised only after the field is stored, so a handler that reads DtoKey sees
                    ' the new value.
                    Me.RaisePropertyChanged("DtoKey")
                End If
            End Set
        End Property

        ''' <summary>
        ''' IsRequired True makes deserialization throw when an incoming message has no
        ''' Backward_Color element, instead of leaving 0. Order 1 makes it the first element after
        ''' the unordered DtoKey. Orders 1 to 56 follow the property names alphabetically, and the
        ''' Color_ON flags take 57 to 83.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true, Order:=1)>  _
        Public Property Backward_Color() As Integer
            Get
                Return Me.Backward_ColorField
            End Get
            Set
                ' Integer.Equals compares values. Assigning 5 over a stored 5 skips both the store
                ' and the event, so only real changes reach listeners.
                If (Me.Backward_ColorField.Equals(value) <> true) Then
                    Me.Backward_ColorField = value
                    ' The string must match the property name exactly, because bindings look
                    ' properties up by name. Renaming the property without changing this text
                    ' leaves bound controls stale.
                    Me.RaisePropertyChanged("Backward_Color")
                End If
            End Set
        End Property

        ''' <summary>
        ''' The property name, Order and IsRequired together define the wire contract. Renaming
        ''' Backward_Key or changing its Order 2 changes the element the service receives, even
        ''' though the code still compiles.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true, Order:=2)>  _
        Public Property Backward_Key() As Integer
            Get
                Return Me.Backward_KeyField
            End Get
            Set
                ' The serializer assigns DataMember properties through these setters. That means
                ' PropertyChanged also fires while a message is read, before any listener can have
                ' subscribed to the new object.
                If (Me.Backward_KeyField.Equals(value) <> true) Then
                    Me.Backward_KeyField = value
                    ' RaiseEvent runs the handlers synchronously on the caller's thread, so a slow
                    ' handler delays the assignment's return.
                    Me.RaisePropertyChanged("Backward_Key")
                End If
            End Set
        End Property

        ''' <summary>
        ''' Each simple action takes two consecutive Orders, Color odd and Key even. Crouch takes 3
        ''' and 4; at the end, StrafeRight_Color takes 55 and StrafeRight_Key 56.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true, Order:=3)>  _
        Public Property Crouch_Color() As Integer
            Get
                Return Me.Crouch_ColorField
            End Get
            Set
                ' No bounds check is made. Negative or very large Integers are stored and reported
                ' like any other value.
                If (Me.Crouch_ColorField.Equals(value) <> true) Then
                    Me.Crouch_ColorField = value
                    Me.RaisePropertyChanged("Crouch_Color")
                End If
            End Set
        End Property

        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true, Order:=4)>  _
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
        ''' Three Debug actions occupy Orders 5 to 10: Debug_Close (5, 6), Debug (7, 8) and
        ''' Debug_Modifier (9, 10). Debug_Close_Color sorts before Debug_Color because "Cl" precedes
        ''' "Co".
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true, Order:=5)>  _
        Public Property Debug_Close_Color() As Integer
            Get
                Return Me.Debug_Close_ColorField
            End Get
            Set
                If (Me.Debug_Close_ColorField.Equals(value) <> true) Then
                    Me.Debug_Close_ColorField = value
                    Me.RaisePropertyChanged("Debug_Close_Color")
                End If
            End Set
        End Property

        ''' <summary>
        ''' Order 6 places this key right after Debug_Close_Color and before Debug_Color.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true, Order:=6)>  _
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

        ''' <summary>
        ''' Order 7 places Debug_Color between the Debug_Close members and Debug_Key.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true, Order:=7)>  _
        Public Property Debug_Color() As Integer
            Get
                Return Me.Debug_ColorField
            End Get
            Set
                If (Me.Debug_ColorField.Equals(value) <> true) Then
                    Me.Debug_ColorField = value
                    Me.RaisePropertyChanged("Debug_Color")
                End If
            End Set
        End Property

        ''' <summary>
        ''' Debug_Key at Order 8 sorts before Debug_Modifier_Color because K precedes M.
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
        ''' Debug_Modifier_Color takes Order 9, closing out the three Debug actions before EAction.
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

        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true, Order:=10)>  _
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
        ''' EAction_Color takes Order 11, the first member after the Debug group.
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
        ''' FireMode takes Orders 13 and 14.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true, Order:=13)>  _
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

        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true, Order:=14)>  _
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
        ''' Foward takes Orders 15 and 16. The name is spelled this way in the property, the field
        ''' and the notification string alike; all three must stay identical for binding and
        ''' serialization to keep working.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true, Order:=15)>  _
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

        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true, Order:=16)>  _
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
        ''' FullMap takes Orders 17 and 18 and sorts after Foward because "Fu" follows "Fo".
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true, Order:=17)>  _
        Public Property FullMap_Color() As Integer
            Get
                Return Me.FullMap_ColorField
            End Get
            Set
                If (Me.FullMap_ColorField.Equals(value) <> true) Then
                    Me.FullMap_ColorField = value
                    Me.RaisePropertyChanged("FullMap_Color")
                End If
            End Set
        End Property

        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true, Order:=18)>  _
        Public Property FullMap_Key() As Integer
            Get
                Return Me.FullMap_KeyField
            End Get
            Set
                If (Me.FullMap_KeyField.Equals(value) <> true) Then
                    Me.FullMap_KeyField = value
                    Me.RaisePropertyChanged("FullMap_Key")
                End If
            End Set
        End Property

        ''' <summary>
        ''' GadgetOne takes Orders 19 and 20, ahead of GadgetTwo at 21 and 22.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true, Order:=19)>  _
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

        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true, Order:=20)>  _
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

        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true, Order:=21)>  _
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

        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true, Order:=22)>  _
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
        ''' GasMask takes Orders 23 and 24, after the two gadgets because "Gas" follows "Gad".
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true, Order:=23)>  _
        Public Property GasMask_Color() As Integer
            Get
                Return Me.GasMask_ColorField
            End Get
            Set
                If (Me.GasMask_ColorField.Equals(value) <> true) Then
                    Me.GasMask_ColorField = value
                    Me.RaisePropertyChanged("GasMask_Color")
                End If
            End Set
        End Property

        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true, Order:=24)>  _
        Public Property GasMask_Key() As Integer
            Get
                Return Me.GasMask_KeyField
            End Get
            Set
                If (Me.GasMask_KeyField.Equals(value) <> true) Then
                    Me.GasMask_KeyField = value
                    Me.RaisePropertyChanged("GasMask_Key")
                End If
            End Set
        End Property

        ''' <summary>
        ''' Grenade does not alternate color and key as the single actions do. Its four members
        ''' follow name order: Grenade_Color 25, Grenade_Color2 26, Grenade_Key 27, Grenade_Key2 28.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true, Order:=25)>  _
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
        ''' Grenade_Color2 sits between Grenade_Color and Grenade_Key, so it does not directly
        ''' follow its own key.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true, Order:=26)>  _
        Public Property Grenade_Color2() As Integer
            Get
                Return Me.Grenade_Color2Field
            End Get
            Set
                If (Me.Grenade_Color2Field.Equals(value) <> true) Then
                    Me.Grenade_Color2Field = value
                    Me.RaisePropertyChanged("Grenade_Color2")
                End If
            End Set
        End Property

        ''' <summary>
        ''' Grenade_Key takes Order 27, after both Grenade colors.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true, Order:=27)>  _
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
        ''' Grenade_Key2 takes Order 28, the last Grenade member before Id.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true, Order:=28)>  _
        Public Property Grenade_Key2() As Integer
            Get
                Return Me.Grenade_Key2Field
            End Get
            Set
                If (Me.Grenade_Key2Field.Equals(value) <> true) Then
                    Me.Grenade_Key2Field = value
                    Me.RaisePropertyChanged("Grenade_Key2")
                End If
            End Set
        End Property

        ''' <summary>
        ''' Id takes Order 29 and IdUser 30, between Grenade and Jump by name order, so the
        ''' identifiers sit in the middle of the element sequence rather than first.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true, Order:=29)>  _
        Public Property Id() As Integer
            Get
                Return Me.IdField
            End Get
            Set
                ' Id is settable with change notification like the bindings, and nothing here
                ' stops it from changing after a record is loaded.
                If (Me.IdField.Equals(value) <> true) Then
                    Me.IdField = value
                    Me.RaisePropertyChanged("Id")
                End If
            End Set
        End Property

        ''' <summary>
        ''' IdUser is required like the binding values. A message without it fails to deserialize
        ''' rather than defaulting to 0.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true, Order:=30)>  _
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
        ''' Jump takes Orders 31 and 32, immediately after IdUser.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true, Order:=31)>  _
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

        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true, Order:=32)>  _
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
        ''' Knife repeats the Grenade layout: Knife_Color 33, Knife_Color2 34, Knife_Key 35,
        ''' Knife_Key2 36.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true, Order:=33)>  _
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
        ''' Knife_Color2 at Order 34 precedes Knife_Key, following name order rather than color/key
        ''' pairing.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true, Order:=34)>  _
        Public Property Knife_Color2() As Integer
            Get
                Return Me.Knife_Color2Field
            End Get
            Set
                If (Me.Knife_Color2Field.Equals(value) <> true) Then
                    Me.Knife_Color2Field = value
                    Me.RaisePropertyChanged("Knife_Color2")
                End If
            End Set
        End Property

        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true, Order:=35)>  _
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
        ''' Knife_Key2 takes Order 36 and ends the Knife group before MapZoom.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true, Order:=36)>  _
        Public Property Knife_Key2() As Integer
            Get
                Return Me.Knife_Key2Field
            End Get
            Set
                If (Me.Knife_Key2Field.Equals(value) <> true) Then
                    Me.Knife_Key2Field = value
                    Me.RaisePropertyChanged("Knife_Key2")
                End If
            End Set
        End Property

        ''' <summary>
        ''' MapZoom takes Orders 37 and 38, ahead of Menu because "Ma" precedes "Me".
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true, Order:=37)>  _
        Public Property MapZoom_Color() As Integer
            Get
                Return Me.MapZoom_ColorField
            End Get
            Set
                If (Me.MapZoom_ColorField.Equals(value) <> true) Then
                    Me.MapZoom_ColorField = value
                    Me.RaisePropertyChanged("MapZoom_Color")
                End If
            End Set
        End Property

        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true, Order:=38)>  _
        Public Property MapZoom_Key() As Integer
            Get
                Return Me.MapZoom_KeyField
            End Get
            Set
                If (Me.MapZoom_KeyField.Equals(value) <> true) Then
                    Me.MapZoom_KeyField = value
                    Me.RaisePropertyChanged("MapZoom_Key")
                End If
            End Set
        End Property

        ''' <summary>
        ''' Menu takes Orders 39 and 40.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true, Order:=39)>  _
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

        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true, Order:=40)>  _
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
        ''' Primary takes Orders 41 and 42 and Prone 43 and 44, because "Pri" precedes "Pro".
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true, Order:=41)>  _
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

        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true, Order:=42)>  _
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

        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true, Order:=43)>  _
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

        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true, Order:=44)>  _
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
        ''' Reload takes Orders 45 and 46.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true, Order:=45)>  _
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

        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true, Order:=46)>  _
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
        ''' ScoreBoard takes Orders 47 and 48. Its flag below is spelled Scoreboard_Color_ON, with a
        ''' lowercase b. XML element names are case-sensitive, so aligning the spellings would
        ''' change the contract.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true, Order:=47)>  _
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

        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true, Order:=48)>  _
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
        ''' Secondary takes Orders 49 and 50.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true, Order:=49)>  _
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
        ''' SteadyScope takes Orders 51 and 52, before StrafeLeft because "Ste" precedes "Str".
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true, Order:=51)>  _
        Public Property SteadyScope_Color() As Integer
            Get
                Return Me.SteadyScope_ColorField
            End Get
            Set
                If (Me.SteadyScope_ColorField.Equals(value) <> true) Then
                    Me.SteadyScope_ColorField = value
                    Me.RaisePropertyChanged("SteadyScope_Color")
                End If
            End Set
        End Property

        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true, Order:=52)>  _
        Public Property SteadyScope_Key() As Integer
            Get
                Return Me.SteadyScope_KeyField
            End Get
            Set
                If (Me.SteadyScope_KeyField.Equals(value) <> true) Then
                    Me.SteadyScope_KeyField = value
                    Me.RaisePropertyChanged("SteadyScope_Key")
                End If
            End Set
        End Property

        ''' <summary>
        ''' StrafeLeft takes Orders 53 and 54.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true, Order:=53)>  _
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

        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true, Order:=54)>  _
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
        ''' StrafeRight ends the Integer members at Orders 55 and 56.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true, Order:=55)>  _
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
        ''' The flags start at Order 57 with StrafeRight and mirror the key/color action order,
        ''' ending with Backward at 83. Where an action has two flags, the second one comes first,
        ''' as with Knife2 at 67 and Knife at 68. Inserting a member anywhere in 1 to 83 would shift
        ''' the element sequence.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true, Order:=57)>  _
        Public Property StrafeRight_Color_ON() As Boolean
            Get
                Return Me.StrafeRight_Color_ONField
            End Get
            Set
                ' Boolean.Equals means assigning True over True raises nothing, while toggling
                ' False to True stores the value and raises exactly once.
                If (Me.StrafeRight_Color_ONField.Equals(value) <> true) Then
                    Me.StrafeRight_Color_ONField = value
                    Me.RaisePropertyChanged("StrafeRight_Color_ON")
                End If
            End Set
        End Property

        ''' <summary>
        ''' StrafeLeft_Color_ON takes Order 58, mirroring StrafeLeft's place just before StrafeRight
        ''' in the key/color range.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true, Order:=58)>  _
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
        ''' Order 59 for SteadyScope continues the mirrored sequence.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true, Order:=59)>  _
        Public Property SteadyScope_Color_ON() As Boolean
            Get
                Return Me.SteadyScope_Color_ONField
            End Get
            Set
                If (Me.SteadyScope_Color_ONField.Equals(value) <> true) Then
                    Me.SteadyScope_Color_ONField = value
                    Me.RaisePropertyChanged("SteadyScope_Color_ON")
                End If
            End Set
        End Property

        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true, Order:=60)>  _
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
        ''' The spelling Scoreboard_Color_ON differs in case from ScoreBoard_Color and
        ''' ScoreBoard_Key. The property name, the field and the notification string must still
        ''' agree with each other exactly.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true, Order:=61)>  _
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
        ''' Reload_Color_ON takes Order 62.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true, Order:=62)>  _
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
        ''' Prone_Color_ON takes Order 63 and Primary_Color_ON 64, the reverse of their places in
        ''' the key/color range.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true, Order:=63)>  _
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

        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true, Order:=64)>  _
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
        ''' Menu_Color_ON takes Order 65 and MapZoom_Color_ON 66.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true, Order:=65)>  _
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

        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true, Order:=66)>  _
        Public Property MapZoom_Color_ON() As Boolean
            Get
                Return Me.MapZoom_Color_ONField
            End Get
            Set
                If (Me.MapZoom_Color_ONField.Equals(value) <> true) Then
                    Me.MapZoom_Color_ONField = value
                    Me.RaisePropertyChanged("MapZoom_Color_ON")
                End If
            End Set
        End Property

        ''' <summary>
        ''' Knife2_Color_ON comes before Knife_Color_ON, at Orders 67 and 68. That is the reverse of
        ''' Knife_Color and Knife_Color2, which take 33 and 34.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true, Order:=67)>  _
        Public Property Knife2_Color_ON() As Boolean
            Get
                Return Me.Knife2_Color_ONField
            End Get
            Set
                If (Me.Knife2_Color_ONField.Equals(value) <> true) Then
                    Me.Knife2_Color_ONField = value
                    Me.RaisePropertyChanged("Knife2_Color_ON")
                End If
            End Set
        End Property

        ''' <summary>
        ''' Knife_Color_ON takes Order 68, followed by Jump_Color_ON at 69.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true, Order:=68)>  _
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

        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true, Order:=69)>  _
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
        ''' Grenade2_Color_ON takes Order 70, ahead of Grenade_Color_ON at 71, as with the Knife
        ''' pair.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true, Order:=70)>  _
        Public Property Grenade2_Color_ON() As Boolean
            Get
                Return Me.Grenade2_Color_ONField
            End Get
            Set
                If (Me.Grenade2_Color_ONField.Equals(value) <> true) Then
                    Me.Grenade2_Color_ONField = value
                    Me.RaisePropertyChanged("Grenade2_Color_ON")
                End If
            End Set
        End Property

        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true, Order:=71)>  _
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
        ''' GasMask_Color_ON takes Order 72.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true, Order:=72)>  _
        Public Property GasMask_Color_ON() As Boolean
            Get
                Return Me.GasMask_Color_ONField
            End Get
            Set
                If (Me.GasMask_Color_ONField.Equals(value) <> true) Then
                    Me.GasMask_Color_ONField = value
                    Me.RaisePropertyChanged("GasMask_Color_ON")
                End If
            End Set
        End Property

        ''' <summary>
        ''' GadgetTwo_Color_ON at 73 precedes GadgetOne_Color_ON at 74 because the flags run in
        ''' mirrored order.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true, Order:=73)>  _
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

        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true, Order:=74)>  _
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
        ''' FullMap_Color_ON takes Order 75 and Foward_Color_ON 76, keeping the Foward spelling used
        ''' by its key and color.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true, Order:=75)>  _
        Public Property FullMap_Color_ON() As Boolean
            Get
                Return Me.FullMap_Color_ONField
            End Get
            Set
                If (Me.FullMap_Color_ONField.Equals(value) <> true) Then
                    Me.FullMap_Color_ONField = value
                    Me.RaisePropertyChanged("FullMap_Color_ON")
                End If
            End Set
        End Property

        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true, Order:=76)>  _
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
        ''' FireMode_Color_ON takes Order 77 and EAction_Color_ON 78.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true, Order:=77)>  _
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

        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true, Order:=78)>  _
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
        ''' The three Debug flags take Orders 79 to 81 in the reverse of their key/color order:
        ''' Debug_Modifier, Debug, then Debug_Close.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true, Order:=79)>  _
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

        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true, Order:=80)>  _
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

        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true, Order:=81)>  _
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
        ''' Crouch_Color_ON takes Order 82.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true, Order:=82)>  _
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
        ''' Backward_Color_ON takes Order 83, the last element of the contract, mirroring
        ''' Backward_Color's first place at Order 1.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true, Order:=83)>  _
        Public Property Backward_Color_ON() As Boolean
            Get
                Return Me.Backward_Color_ONField
            End Get
            Set
                ' Like every other setter, it raises nothing when the value is unchanged, so
                ' reloading identical data triggers no refresh.
                If (Me.Backward_Color_ONField.Equals(value) <> true) Then
                    Me.Backward_Color_ONField = value
                    Me.RaisePropertyChanged("Backward_Color_ON")
                End If
            End Set
        End Property

        ''' <summary>
        ''' Stays Nothing until a listener subscribes. RaiseEvent does nothing in that case, so
        ''' setters work without any subscriber.
        ''' </summary>
        Public Event PropertyChanged As System.ComponentModel.PropertyChangedEventHandler Implements System.ComponentModel.INotifyPropertyChanged.PropertyChanged

        ''' <summary>
        ''' Protected, so derived classes can raise notifications with their own property names.
        ''' Every setter here passes its own name.
        ''' </summary>
        Protected Sub RaisePropertyChanged(ByVal propertyName As String)
            ' A new PropertyChangedEventArgs is built on each call. Handlers receive this instance
            ' as the sender, and they run before the setter returns.
            RaiseEvent PropertyChanged(Me, New System.ComponentModel.PropertyChangedEventArgs(propertyName))
        End Sub
    End Class

End Namespace
