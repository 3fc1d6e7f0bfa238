Imports System
Imports System.ComponentModel


Namespace MseService


    ''' <summary>
    ''' Serializable and DataContract both sit on this class. The DataContractSerializer follows
    ''' only the DataMember properties and uses the contract name and namespace given here for the
    ''' root element. Field-based formatters instead walk the private fields. DebuggerStepThrough
    ''' makes the debugger step over these member bodies, so a breakpoint inside a setter will not
    ''' be reached by stepping.
    ''' </summary>
    <System.Serializable()> _
    <System.Diagnostics.DebuggerStepThrough()> _
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Runtime.Serialization", "4.0.0.0")> _
    <System.Runtime.Serialization.DataContractAttribute([Name]:="mseBF3KeyBindingDto", [Namespace]:="http://tempuri.org/")> _
    Public Class mseBF3KeyBindingDto
        Inherits Object
        Implements System.Runtime.Serialization.IExtensibleDataObject, System.ComponentModel.INotifyPropertyChanged

        ''' <summary>
        ''' Holds XML elements that the DataContractSerializer met while reading but that match no
        ''' data member here, so they can be written back unchanged when the record is sent again.
        ''' NonSerialized only keeps this field out of field-based formatting. The data contract
        ''' path reaches it through the ExtensionData property instead.
        ''' </summary>
        <System.NonSerializedAttribute()> _
        Private extensionDataField As System.Runtime.Serialization.ExtensionDataObject

        ''' <summary>
        ''' OptionalField lets a field-based formatter read an older stream that lacks this field
        ''' without failing, and the field then stays Nothing. On the data contract side, DtoKey is
        ''' the only member that is neither required nor ordered.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()> _
        Private DtoKeyField As String

        ''' <summary>
        ''' These are the backing fields for the per-action values, one _Color and one _Key integer
        ''' per action. Nothing in the class bounds or checks them, so any Int32 is stored as given,
        ''' including zero and negative numbers. Zero is the value before anything is assigned.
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

        Private Grenade_ColorField As Integer

        ''' <summary>
        ''' Grenade and Knife are the only actions with a second colour field and a second key
        ''' field. Each of these has its own property and its own Order slot.
        ''' </summary>
        Private Grenade_Color2Field As Integer

        Private Grenade_KeyField As Integer

        Private Grenade_Key2Field As Integer

        ''' <summary>
        ''' Id and IdUser are plain integers with no identity logic in this class. They are compared
        ''' and change-notified exactly like the key and colour values, and they start at zero on a
        ''' new instance.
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
        ''' These are the on/off fields for each action's colour, and they start out False. They are
        ''' declared in roughly reverse alphabetical order, which matches the rising Order numbers
        ''' 57 to 83 on their properties below.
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
        ''' Knife2_Color_ONField and Grenade2_Color_ONField are named differently from
        ''' Knife_Color2Field and Grenade_Color2Field. The class never links a switch to a colour,
        ''' so any pairing between them exists only in the code that reads these values.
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
        ''' Only RaisePropertyChanged raises this event, after a setter has stored a new value;
        ''' getters and ExtensionData never do. Handlers run synchronously on whichever thread ran
        ''' the setter, and the setter returns only after they finish.
        ''' </summary>
        Public Event PropertyChanged As PropertyChangedEventHandler Implements System.ComponentModel.INotifyPropertyChanged.PropertyChanged

        ''' <summary>
        ''' Implements IExtensibleDataObject. During reading the serializer parks unknown elements
        ''' here, and during writing it replays them, so a round trip through this client does not
        ''' drop data the peer sent. The property carries no DataMember attribute, so it is not
        ''' itself an element on the wire.
        ''' </summary>
        Public Property ExtensionData() As System.Runtime.Serialization.ExtensionDataObject Implements System.Runtime.Serialization.IExtensibleDataObject.ExtensionData
            Get
                Return Me.extensionDataField
            End Get
            Set(ByVal value As System.Runtime.Serialization.ExtensionDataObject)
                ' Unlike every other setter here, this one stores the value without comparing it
                ' and raises no PropertyChanged. Listeners are therefore never told when extension
                ' data is replaced.
                Me.extensionDataField = value
            End Set
        End Property

        ''' <summary>
        ''' With EmitDefaultValue false, the element is left out of the message entirely when DtoKey
        ''' is Nothing. Because it has no Order, the serializer writes it before all the ordered
        ''' members. It is not required on reading, so a message without it leaves the field at
        ''' Nothing.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false)> _
        Public Property DtoKey() As String
            Get
                Return Me.DtoKeyField
            End Get
            Set(ByVal value As String)
                ' This compares references, not text. Assigning a second String instance with the
                ' same characters as the current one still counts as a change and raises the
                ' event. Assigning Nothing when the field is already Nothing raises nothing.
                If (Object.ReferenceEquals(Me.DtoKeyField, value) <> true) Then
                    Me.DtoKeyField = value
                    Me.RaisePropertyChanged("DtoKey")
                End If
            End Set
        End Property

        ''' <summary>
        ''' Every key, colour and switch member is IsRequired. Reading a message that lacks any one
        ''' of these elements therefore fails with a serialization exception instead of quietly
        ''' keeping the default. Order fixes each element's position on the wire, and Backward_Color
        ''' at 1 is written right after DtoKey.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true, Order:=1)> _
        Public Property Backward_Color() As Integer
            Get
                Return Me.Backward_ColorField
            End Get
            Set(ByVal value As Integer)
                ' The setter stores and notifies only when the value differs. Example: with the
                ' field at 0, setting 5 stores it and raises "Backward_Color". Setting 5 again
                ' finds Equals true and does nothing, so listeners see one event for two
                ' assignments.
                If (Me.Backward_ColorField.Equals(value) <> true) Then
                    Me.Backward_ColorField = value
                    Me.RaisePropertyChanged("Backward_Color")
                End If
            End Set
        End Property

        ''' <summary>
        ''' For an action with one pair, the colour takes an odd Order and the key the next even
        ''' one. So Backward is 1 and 2, and Crouch is 3 and 4.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true, Order:=2)> _
        Public Property Backward_Key() As Integer
            Get
                Return Me.Backward_KeyField
            End Get
            Set(ByVal value As Integer)
                ' The literal passed to RaisePropertyChanged must stay identical to the property
                ' name. Windows Forms bindings and other listeners match on that string, so a typo
                ' here silently stops updates for this one value.
                If (Me.Backward_KeyField.Equals(value) <> true) Then
                    Me.Backward_KeyField = value
                    Me.RaisePropertyChanged("Backward_Key")
                End If
            End Set
        End Property

        ''' <summary>
        ''' Serialization order comes from the Order numbers, not from where the properties appear
        ''' in the class. Moving this block elsewhere in the file changes nothing on the wire, but
        ''' changing the number does.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true, Order:=3)> _
        Public Property Crouch_Color() As Integer
            Get
                Return Me.Crouch_ColorField
            End Get
            Set(ByVal value As Integer)
                If (Me.Crouch_ColorField.Equals(value) <> true) Then
                    Me.Crouch_ColorField = value
                    Me.RaisePropertyChanged("Crouch_Color")
                End If
            End Set
        End Property

        ''' <summary>
        ''' DataMember gives no Name, so each element name equals its property name. Renaming
        ''' Crouch_Key renames the XML element. A peer still sending the old name would then fail
        ''' the required check on reading.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true, Order:=4)> _
        Public Property Crouch_Key() As Integer
            Get
                Return Me.Crouch_KeyField
            End Get
            Set(ByVal value As Integer)
                ' A key value of zero is stored and notified like any other. The class has no
                ' notion of an unassigned binding separate from whatever number a caller chooses.
                If (Me.Crouch_KeyField.Equals(value) <> true) Then
                    Me.Crouch_KeyField = value
                    Me.RaisePropertyChanged("Crouch_Key")
                End If
            End Set
        End Property

        ''' <summary>
        ''' Debug_Close, Debug and Debug_Modifier are three separate actions here, taking Orders 5
        ''' through 10. The class enforces no relation between their values.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true, Order:=5)> _
        Public Property Debug_Close_Color() As Integer
            Get
                Return Me.Debug_Close_ColorField
            End Get
            Set(ByVal value As Integer)
                If (Me.Debug_Close_ColorField.Equals(value) <> true) Then
                    Me.Debug_Close_ColorField = value
                    Me.RaisePropertyChanged("Debug_Close_Color")
                End If
            End Set
        End Property

        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true, Order:=6)> _
        Public Property Debug_Close_Key() As Integer
            Get
                Return Me.Debug_Close_KeyField
            End Get
            Set(ByVal value As Integer)
                ' Setting Debug_Close_Key from 0 to 17 stores 17 and raises PropertyChanged with
                ' PropertyName "Debug_Close_Key". Any handler reading the property at that moment
                ' already sees 17, because the field is written before the event.
                If (Me.Debug_Close_KeyField.Equals(value) <> true) Then
                    Me.Debug_Close_KeyField = value
                    Me.RaisePropertyChanged("Debug_Close_Key")
                End If
            End Set
        End Property

        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true, Order:=7)> _
        Public Property Debug_Color() As Integer
            Get
                Return Me.Debug_ColorField
            End Get
            Set(ByVal value As Integer)
                ' A handler may set properties itself. Setting this same property to the value
                ' just stored raises nothing more. Setting a different value raises a nested event
                ' before the outer setter returns, so handlers must avoid ping-ponging between two
                ' values.
                If (Me.Debug_ColorField.Equals(value) <> true) Then
                    Me.Debug_ColorField = value
                    Me.RaisePropertyChanged("Debug_Color")
                End If
            End Set
        End Property

        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true, Order:=8)> _
        Public Property Debug_Key() As Integer
            Get
                Return Me.Debug_KeyField
            End Get
            Set(ByVal value As Integer)
                If (Me.Debug_KeyField.Equals(value) <> true) Then
                    Me.Debug_KeyField = value
                    Me.RaisePropertyChanged("Debug_Key")
                End If
            End Set
        End Property

        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true, Order:=9)> _
        Public Property Debug_Modifier_Color() As Integer
            Get
                Return Me.Debug_Modifier_ColorField
            End Get
            Set(ByVal value As Integer)
                If (Me.Debug_Modifier_ColorField.Equals(value) <> true) Then
                    Me.Debug_Modifier_ColorField = value
                    Me.RaisePropertyChanged("Debug_Modifier_Color")
                End If
            End Set
        End Property

        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true, Order:=10)> _
        Public Property Debug_Modifier_Key() As Integer
            Get
                Return Me.Debug_Modifier_KeyField
            End Get
            Set(ByVal value As Integer)
                If (Me.Debug_Modifier_KeyField.Equals(value) <> true) Then
                    Me.Debug_Modifier_KeyField = value
                    Me.RaisePropertyChanged("Debug_Modifier_Key")
                End If
            End Set
        End Property

        ''' <summary>
        ''' EAction takes Orders 11 and 12, and FireMode follows at 13 and 14, still one colour and
        ''' one key per action.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true, Order:=11)> _
        Public Property EAction_Color() As Integer
            Get
                Return Me.EAction_ColorField
            End Get
            Set(ByVal value As Integer)
                ' Storing before raising is the order listeners rely on. If the event came first,
                ' a handler reading EAction_Color would still see the old value.
                If (Me.EAction_ColorField.Equals(value) <> true) Then
                    Me.EAction_ColorField = value
                    Me.RaisePropertyChanged("EAction_Color")
                End If
            End Set
        End Property

        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true, Order:=12)> _
        Public Property EAction_Key() As Integer
            Get
                Return Me.EAction_KeyField
            End Get
            Set(ByVal value As Integer)
                If (Me.EAction_KeyField.Equals(value) <> true) Then
                    Me.EAction_KeyField = value
                    Me.RaisePropertyChanged("EAction_Key")
                End If
            End Set
        End Property

        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true, Order:=13)> _
        Public Property FireMode_Color() As Integer
            Get
                Return Me.FireMode_ColorField
            End Get
            Set(ByVal value As Integer)
                If (Me.FireMode_ColorField.Equals(value) <> true) Then
                    Me.FireMode_ColorField = value
                    Me.RaisePropertyChanged("FireMode_Color")
                End If
            End Set
        End Property

        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true, Order:=14)> _
        Public Property FireMode_Key() As Integer
            Get
                Return Me.FireMode_KeyField
            End Get
            Set(ByVal value As Integer)
                If (Me.FireMode_KeyField.Equals(value) <> true) Then
                    Me.FireMode_KeyField = value
                    Me.RaisePropertyChanged("FireMode_Key")
                End If
            End Set
        End Property

        ''' <summary>
        ''' Foward is spelled as it stands in the field, the property, the element name and the
        ''' event string alike. Changing any one of the four would break either the contract or
        ''' bindings that listen for this name.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true, Order:=15)> _
        Public Property Foward_Color() As Integer
            Get
                Return Me.Foward_ColorField
            End Get
            Set(ByVal value As Integer)
                If (Me.Foward_ColorField.Equals(value) <> true) Then
                    Me.Foward_ColorField = value
                    Me.RaisePropertyChanged("Foward_Color")
                End If
            End Set
        End Property

        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true, Order:=16)> _
        Public Property Foward_Key() As Integer
            Get
                Return Me.Foward_KeyField
            End Get
            Set(ByVal value As Integer)
                ' Assignments from several threads are not synchronized. Two threads setting
                ' Foward_Key at once can each pass the comparison, and then two events arrive in
                ' either order.
                If (Me.Foward_KeyField.Equals(value) <> true) Then
                    Me.Foward_KeyField = value
                    Me.RaisePropertyChanged("Foward_Key")
                End If
            End Set
        End Property

        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true, Order:=17)> _
        Public Property FullMap_Color() As Integer
            Get
                Return Me.FullMap_ColorField
            End Get
            Set(ByVal value As Integer)
                If (Me.FullMap_ColorField.Equals(value) <> true) Then
                    Me.FullMap_ColorField = value
                    Me.RaisePropertyChanged("FullMap_Color")
                End If
            End Set
        End Property

        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true, Order:=18)> _
        Public Property FullMap_Key() As Integer
            Get
                Return Me.FullMap_KeyField
            End Get
            Set(ByVal value As Integer)
                If (Me.FullMap_KeyField.Equals(value) <> true) Then
                    Me.FullMap_KeyField = value
                    Me.RaisePropertyChanged("FullMap_Key")
                End If
            End Set
        End Property

        ''' <summary>
        ''' The one-pair rhythm continues: Foward 15/16, FullMap 17/18, GadgetOne 19/20, GadgetTwo
        ''' 21/22, GasMask 23/24.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true, Order:=19)> _
        Public Property GadgetOne_Color() As Integer
            Get
                Return Me.GadgetOne_ColorField
            End Get
            Set(ByVal value As Integer)
                If (Me.GadgetOne_ColorField.Equals(value) <> true) Then
                    Me.GadgetOne_ColorField = value
                    Me.RaisePropertyChanged("GadgetOne_Color")
                End If
            End Set
        End Property

        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true, Order:=20)> _
        Public Property GadgetOne_Key() As Integer
            Get
                Return Me.GadgetOne_KeyField
            End Get
            Set(ByVal value As Integer)
                If (Me.GadgetOne_KeyField.Equals(value) <> true) Then
                    Me.GadgetOne_KeyField = value
                    Me.RaisePropertyChanged("GadgetOne_Key")
                End If
            End Set
        End Property

        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true, Order:=21)> _
        Public Property GadgetTwo_Color() As Integer
            Get
                Return Me.GadgetTwo_ColorField
            End Get
            Set(ByVal value As Integer)
                If (Me.GadgetTwo_ColorField.Equals(value) <> true) Then
                    Me.GadgetTwo_ColorField = value
                    Me.RaisePropertyChanged("GadgetTwo_Color")
                End If
            End Set
        End Property

        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true, Order:=22)> _
        Public Property GadgetTwo_Key() As Integer
            Get
                Return Me.GadgetTwo_KeyField
            End Get
            Set(ByVal value As Integer)
                If (Me.GadgetTwo_KeyField.Equals(value) <> true) Then
                    Me.GadgetTwo_KeyField = value
                    Me.RaisePropertyChanged("GadgetTwo_Key")
                End If
            End Set
        End Property

        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true, Order:=23)> _
        Public Property GasMask_Color() As Integer
            Get
                Return Me.GasMask_ColorField
            End Get
            Set(ByVal value As Integer)
                If (Me.GasMask_ColorField.Equals(value) <> true) Then
                    Me.GasMask_ColorField = value
                    Me.RaisePropertyChanged("GasMask_Color")
                End If
            End Set
        End Property

        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true, Order:=24)> _
        Public Property GasMask_Key() As Integer
            Get
                Return Me.GasMask_KeyField
            End Get
            Set(ByVal value As Integer)
                If (Me.GasMask_KeyField.Equals(value) <> true) Then
                    Me.GasMask_KeyField = value
                    Me.RaisePropertyChanged("GasMask_Key")
                End If
            End Set
        End Property

        ''' <summary>
        ''' Grenade breaks the pair pattern. Grenade_Color, Grenade_Color2, Grenade_Key and
        ''' Grenade_Key2 take Orders 25 to 28, with both colours first and then both keys, rather
        ''' than alternating colour and key per slot.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true, Order:=25)> _
        Public Property Grenade_Color() As Integer
            Get
                Return Me.Grenade_ColorField
            End Get
            Set(ByVal value As Integer)
                If (Me.Grenade_ColorField.Equals(value) <> true) Then
                    Me.Grenade_ColorField = value
                    Me.RaisePropertyChanged("Grenade_Color")
                End If
            End Set
        End Property

        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true, Order:=26)> _
        Public Property Grenade_Color2() As Integer
            Get
                Return Me.Grenade_Color2Field
            End Get
            Set(ByVal value As Integer)
                ' The second colour has its own change event, "Grenade_Color2". A listener that
                ' only watches "Grenade_Color" will miss updates to it.
                If (Me.Grenade_Color2Field.Equals(value) <> true) Then
                    Me.Grenade_Color2Field = value
                    Me.RaisePropertyChanged("Grenade_Color2")
                End If
            End Set
        End Property

        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true, Order:=27)> _
        Public Property Grenade_Key() As Integer
            Get
                Return Me.Grenade_KeyField
            End Get
            Set(ByVal value As Integer)
                If (Me.Grenade_KeyField.Equals(value) <> true) Then
                    Me.Grenade_KeyField = value
                    Me.RaisePropertyChanged("Grenade_Key")
                End If
            End Set
        End Property

        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true, Order:=28)> _
        Public Property Grenade_Key2() As Integer
            Get
                Return Me.Grenade_Key2Field
            End Get
            Set(ByVal value As Integer)
                If (Me.Grenade_Key2Field.Equals(value) <> true) Then
                    Me.Grenade_Key2Field = value
                    Me.RaisePropertyChanged("Grenade_Key2")
                End If
            End Set
        End Property

        ''' <summary>
        ''' Id sits at Order 29 and IdUser at 30, in the middle of the action members. Because
        ''' Grenade used four slots and these two follow it, Jump starts at 31 instead of the 29
        ''' that one pair per action would give.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true, Order:=29)> _
        Public Property Id() As Integer
            Get
                Return Me.IdField
            End Get
            Set(ByVal value As Integer)
                If (Me.IdField.Equals(value) <> true) Then
                    Me.IdField = value
                    Me.RaisePropertyChanged("Id")
                End If
            End Set
        End Property

        ''' <summary>
        ''' IdUser is required on reading like every other integer here. A message without it fails
        ''' instead of leaving zero. A message that carries zero is accepted like any other number.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true, Order:=30)> _
        Public Property IdUser() As Integer
            Get
                Return Me.IdUserField
            End Get
            Set(ByVal value As Integer)
                If (Me.IdUserField.Equals(value) <> true) Then
                    Me.IdUserField = value
                    Me.RaisePropertyChanged("IdUser")
                End If
            End Set
        End Property

        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true, Order:=31)> _
        Public Property Jump_Color() As Integer
            Get
                Return Me.Jump_ColorField
            End Get
            Set(ByVal value As Integer)
                If (Me.Jump_ColorField.Equals(value) <> true) Then
                    Me.Jump_ColorField = value
                    Me.RaisePropertyChanged("Jump_Color")
                End If
            End Set
        End Property

        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true, Order:=32)> _
        Public Property Jump_Key() As Integer
            Get
                Return Me.Jump_KeyField
            End Get
            Set(ByVal value As Integer)
                If (Me.Jump_KeyField.Equals(value) <> true) Then
                    Me.Jump_KeyField = value
                    Me.RaisePropertyChanged("Jump_Key")
                End If
            End Set
        End Property

        ''' <summary>
        ''' Knife repeats Grenade's layout with four slots: Knife_Color 33, Knife_Color2 34,
        ''' Knife_Key 35, Knife_Key2 36.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true, Order:=33)> _
        Public Property Knife_Color() As Integer
            Get
                Return Me.Knife_ColorField
            End Get
            Set(ByVal value As Integer)
                If (Me.Knife_ColorField.Equals(value) <> true) Then
                    Me.Knife_ColorField = value
                    Me.RaisePropertyChanged("Knife_Color")
                End If
            End Set
        End Property

        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true, Order:=34)> _
        Public Property Knife_Color2() As Integer
            Get
                Return Me.Knife_Color2Field
            End Get
            Set(ByVal value As Integer)
                If (Me.Knife_Color2Field.Equals(value) <> true) Then
                    Me.Knife_Color2Field = value
                    Me.RaisePropertyChanged("Knife_Color2")
                End If
            End Set
        End Property

        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true, Order:=35)> _
        Public Property Knife_Key() As Integer
            Get
                Return Me.Knife_KeyField
            End Get
            Set(ByVal value As Integer)
                ' The Knife_Key setter touches only its own field. Changing it never moves
                ' Knife_Key2 or any colour, so callers keep the two Knife keys consistent
                ' themselves.
                If (Me.Knife_KeyField.Equals(value) <> true) Then
                    Me.Knife_KeyField = value
                    Me.RaisePropertyChanged("Knife_Key")
                End If
            End Set
        End Property

        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true, Order:=36)> _
        Public Property Knife_Key2() As Integer
            Get
                Return Me.Knife_Key2Field
            End Get
            Set(ByVal value As Integer)
                If (Me.Knife_Key2Field.Equals(value) <> true) Then
                    Me.Knife_Key2Field = value
                    Me.RaisePropertyChanged("Knife_Key2")
                End If
            End Set
        End Property

        ''' <summary>
        ''' After Knife, the one-pair rhythm resumes: MapZoom 37/38, Menu 39/40, Primary 41/42,
        ''' Prone 43/44, Reload 45/46.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true, Order:=37)> _
        Public Property MapZoom_Color() As Integer
            Get
                Return Me.MapZoom_ColorField
            End Get
            Set(ByVal value As Integer)
                If (Me.MapZoom_ColorField.Equals(value) <> true) Then
                    Me.MapZoom_ColorField = value
                    Me.RaisePropertyChanged("MapZoom_Color")
                End If
            End Set
        End Property

        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true, Order:=38)> _
        Public Property MapZoom_Key() As Integer
            Get
                Return Me.MapZoom_KeyField
            End Get
            Set(ByVal value As Integer)
                If (Me.MapZoom_KeyField.Equals(value) <> true) Then
                    Me.MapZoom_KeyField = value
                    Me.RaisePropertyChanged("MapZoom_Key")
                End If
            End Set
        End Property

        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true, Order:=39)> _
        Public Property Menu_Color() As Integer
            Get
                Return Me.Menu_ColorField
            End Get
            Set(ByVal value As Integer)
                If (Me.Menu_ColorField.Equals(value) <> true) Then
                    Me.Menu_ColorField = value
                    Me.RaisePropertyChanged("Menu_Color")
                End If
            End Set
        End Property

        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true, Order:=40)> _
        Public Property Menu_Key() As Integer
            Get
                Return Me.Menu_KeyField
            End Get
            Set(ByVal value As Integer)
                If (Me.Menu_KeyField.Equals(value) <> true) Then
                    Me.Menu_KeyField = value
                    Me.RaisePropertyChanged("Menu_Key")
                End If
            End Set
        End Property

        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true, Order:=41)> _
        Public Property Primary_Color() As Integer
            Get
                Return Me.Primary_ColorField
            End Get
            Set(ByVal value As Integer)
                If (Me.Primary_ColorField.Equals(value) <> true) Then
                    Me.Primary_ColorField = value
                    Me.RaisePropertyChanged("Primary_Color")
                End If
            End Set
        End Property

        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true, Order:=42)> _
        Public Property Primary_Key() As Integer
            Get
                Return Me.Primary_KeyField
            End Get
            Set(ByVal value As Integer)
                If (Me.Primary_KeyField.Equals(value) <> true) Then
                    Me.Primary_KeyField = value
                    Me.RaisePropertyChanged("Primary_Key")
                End If
            End Set
        End Property

        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true, Order:=43)> _
        Public Property Prone_Color() As Integer
            Get
                Return Me.Prone_ColorField
            End Get
            Set(ByVal value As Integer)
                If (Me.Prone_ColorField.Equals(value) <> true) Then
                    Me.Prone_ColorField = value
                    Me.RaisePropertyChanged("Prone_Color")
                End If
            End Set
        End Property

        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true, Order:=44)> _
        Public Property Prone_Key() As Integer
            Get
                Return Me.Prone_KeyField
            End Get
            Set(ByVal value As Integer)
                If (Me.Prone_KeyField.Equals(value) <> true) Then
                    Me.Prone_KeyField = value
                    Me.RaisePropertyChanged("Prone_Key")
                End If
            End Set
        End Property

        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true, Order:=45)> _
        Public Property Reload_Color() As Integer
            Get
                Return Me.Reload_ColorField
            End Get
            Set(ByVal value As Integer)
                If (Me.Reload_ColorField.Equals(value) <> true) Then
                    Me.Reload_ColorField = value
                    Me.RaisePropertyChanged("Reload_Color")
                End If
            End Set
        End Property

        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true, Order:=46)> _
        Public Property Reload_Key() As Integer
            Get
                Return Me.Reload_KeyField
            End Get
            Set(ByVal value As Integer)
                If (Me.Reload_KeyField.Equals(value) <> true) Then
                    Me.Reload_KeyField = value
                    Me.RaisePropertyChanged("Reload_Key")
                End If
            End Set
        End Property

        ''' <summary>
        ''' ScoreBoard_Color and ScoreBoard_Key use a capital B, while the switch further down is
        ''' Scoreboard_Color_ON with a lowercase b. Each property notifies under its own exact
        ''' spelling, so a listener filtering by name must match both spellings.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true, Order:=47)> _
        Public Property ScoreBoard_Color() As Integer
            Get
                Return Me.ScoreBoard_ColorField
            End Get
            Set(ByVal value As Integer)
                If (Me.ScoreBoard_ColorField.Equals(value) <> true) Then
                    Me.ScoreBoard_ColorField = value
                    Me.RaisePropertyChanged("ScoreBoard_Color")
                End If
            End Set
        End Property

        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true, Order:=48)> _
        Public Property ScoreBoard_Key() As Integer
            Get
                Return Me.ScoreBoard_KeyField
            End Get
            Set(ByVal value As Integer)
                If (Me.ScoreBoard_KeyField.Equals(value) <> true) Then
                    Me.ScoreBoard_KeyField = value
                    Me.RaisePropertyChanged("ScoreBoard_Key")
                End If
            End Set
        End Property

        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true, Order:=49)> _
        Public Property Secondary_Color() As Integer
            Get
                Return Me.Secondary_ColorField
            End Get
            Set(ByVal value As Integer)
                If (Me.Secondary_ColorField.Equals(value) <> true) Then
                    Me.Secondary_ColorField = value
                    Me.RaisePropertyChanged("Secondary_Color")
                End If
            End Set
        End Property

        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true, Order:=50)> _
        Public Property Secondary_Key() As Integer
            Get
                Return Me.Secondary_KeyField
            End Get
            Set(ByVal value As Integer)
                If (Me.Secondary_KeyField.Equals(value) <> true) Then
                    Me.Secondary_KeyField = value
                    Me.RaisePropertyChanged("Secondary_Key")
                End If
            End Set
        End Property

        ''' <summary>
        ''' ScoreBoard 47/48 and Secondary 49/50 lead into SteadyScope at 51/52, StrafeLeft at 53/54
        ''' and StrafeRight at 55/56.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true, Order:=51)> _
        Public Property SteadyScope_Color() As Integer
            Get
                Return Me.SteadyScope_ColorField
            End Get
            Set(ByVal value As Integer)
                If (Me.SteadyScope_ColorField.Equals(value) <> true) Then
                    Me.SteadyScope_ColorField = value
                    Me.RaisePropertyChanged("SteadyScope_Color")
                End If
            End Set
        End Property

        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true, Order:=52)> _
        Public Property SteadyScope_Key() As Integer
            Get
                Return Me.SteadyScope_KeyField
            End Get
            Set(ByVal value As Integer)
                If (Me.SteadyScope_KeyField.Equals(value) <> true) Then
                    Me.SteadyScope_KeyField = value
                    Me.RaisePropertyChanged("SteadyScope_Key")
                End If
            End Set
        End Property

        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true, Order:=53)> _
        Public Property StrafeLeft_Color() As Integer
            Get
                Return Me.StrafeLeft_ColorField
            End Get
            Set(ByVal value As Integer)
                If (Me.StrafeLeft_ColorField.Equals(value) <> true) Then
                    Me.StrafeLeft_ColorField = value
                    Me.RaisePropertyChanged("StrafeLeft_Color")
                End If
            End Set
        End Property

        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true, Order:=54)> _
        Public Property StrafeLeft_Key() As Integer
            Get
                Return Me.StrafeLeft_KeyField
            End Get
            Set(ByVal value As Integer)
                If (Me.StrafeLeft_KeyField.Equals(value) <> true) Then
                    Me.StrafeLeft_KeyField = value
                    Me.RaisePropertyChanged("StrafeLeft_Key")
                End If
            End Set
        End Property

        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true, Order:=55)> _
        Public Property StrafeRight_Color() As Integer
            Get
                Return Me.StrafeRight_ColorField
            End Get
            Set(ByVal value As Integer)
                If (Me.StrafeRight_ColorField.Equals(value) <> true) Then
                    Me.StrafeRight_ColorField = value
                    Me.RaisePropertyChanged("StrafeRight_Color")
                End If
            End Set
        End Property

        ''' <summary>
        ''' StrafeRight_Key at 56 closes the integer block. DtoKey and all 56 integer members are
        ''' written before any Boolean member.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true, Order:=56)> _
        Public Property StrafeRight_Key() As Integer
            Get
                Return Me.StrafeRight_KeyField
            End Get
            Set(ByVal value As Integer)
                If (Me.StrafeRight_KeyField.Equals(value) <> true) Then
                    Me.StrafeRight_KeyField = value
                    Me.RaisePropertyChanged("StrafeRight_Key")
                End If
            End Set
        End Property

        ''' <summary>
        ''' The switch block starts here. StrafeRight_Color_ON is 57, and the Orders climb while the
        ''' action names fall, ending with Backward_Color_ON at 83. The switches are therefore
        ''' written in reverse alphabetical order by action.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true, Order:=57)> _
        Public Property StrafeRight_Color_ON() As Boolean
            Get
                Return Me.StrafeRight_Color_ONField
            End Get
            Set(ByVal value As Boolean)
                ' Boolean Equals is plain value equality. With the field False, assigning False
                ' raises nothing. Assigning True stores it and raises "StrafeRight_Color_ON"
                ' exactly once.
                If (Me.StrafeRight_Color_ONField.Equals(value) <> true) Then
                    Me.StrafeRight_Color_ONField = value
                    Me.RaisePropertyChanged("StrafeRight_Color_ON")
                End If
            End Set
        End Property

        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true, Order:=58)> _
        Public Property StrafeLeft_Color_ON() As Boolean
            Get
                Return Me.StrafeLeft_Color_ONField
            End Get
            Set(ByVal value As Boolean)
                If (Me.StrafeLeft_Color_ONField.Equals(value) <> true) Then
                    Me.StrafeLeft_Color_ONField = value
                    Me.RaisePropertyChanged("StrafeLeft_Color_ON")
                End If
            End Set
        End Property

        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true, Order:=59)> _
        Public Property SteadyScope_Color_ON() As Boolean
            Get
                Return Me.SteadyScope_Color_ONField
            End Get
            Set(ByVal value As Boolean)
                If (Me.SteadyScope_Color_ONField.Equals(value) <> true) Then
                    Me.SteadyScope_Color_ONField = value
                    Me.RaisePropertyChanged("SteadyScope_Color_ON")
                End If
            End Set
        End Property

        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true, Order:=60)> _
        Public Property Secondary_Color_ON() As Boolean
            Get
                Return Me.Secondary_Color_ONField
            End Get
            Set(ByVal value As Boolean)
                If (Me.Secondary_Color_ONField.Equals(value) <> true) Then
                    Me.Secondary_Color_ONField = value
                    Me.RaisePropertyChanged("Secondary_Color_ON")
                End If
            End Set
        End Property

        ''' <summary>
        ''' The lowercase b here is also the XML element name and the event string. It does not
        ''' share a name with ScoreBoard_Color even though the Orders put them in the same class.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true, Order:=61)> _
        Public Property Scoreboard_Color_ON() As Boolean
            Get
                Return Me.Scoreboard_Color_ONField
            End Get
            Set(ByVal value As Boolean)
                If (Me.Scoreboard_Color_ONField.Equals(value) <> true) Then
                    Me.Scoreboard_Color_ONField = value
                    Me.RaisePropertyChanged("Scoreboard_Color_ON")
                End If
            End Set
        End Property

        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true, Order:=62)> _
        Public Property Reload_Color_ON() As Boolean
            Get
                Return Me.Reload_Color_ONField
            End Get
            Set(ByVal value As Boolean)
                If (Me.Reload_Color_ONField.Equals(value) <> true) Then
                    Me.Reload_Color_ONField = value
                    Me.RaisePropertyChanged("Reload_Color_ON")
                End If
            End Set
        End Property

        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true, Order:=63)> _
        Public Property Prone_Color_ON() As Boolean
            Get
                Return Me.Prone_Color_ONField
            End Get
            Set(ByVal value As Boolean)
                ' Toggling Prone_Color_ON never changes Prone_Color. Turning a switch off keeps
                ' the stored colour, so turning it back on returns the earlier number unchanged.
                If (Me.Prone_Color_ONField.Equals(value) <> true) Then
                    Me.Prone_Color_ONField = value
                    Me.RaisePropertyChanged("Prone_Color_ON")
                End If
            End Set
        End Property

        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true, Order:=64)> _
        Public Property Primary_Color_ON() As Boolean
            Get
                Return Me.Primary_Color_ONField
            End Get
            Set(ByVal value As Boolean)
                If (Me.Primary_Color_ONField.Equals(value) <> true) Then
                    Me.Primary_Color_ONField = value
                    Me.RaisePropertyChanged("Primary_Color_ON")
                End If
            End Set
        End Property

        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true, Order:=65)> _
        Public Property Menu_Color_ON() As Boolean
            Get
                Return Me.Menu_Color_ONField
            End Get
            Set(ByVal value As Boolean)
                If (Me.Menu_Color_ONField.Equals(value) <> true) Then
                    Me.Menu_Color_ONField = value
                    Me.RaisePropertyChanged("Menu_Color_ON")
                End If
            End Set
        End Property

        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true, Order:=66)> _
        Public Property MapZoom_Color_ON() As Boolean
            Get
                Return Me.MapZoom_Color_ONField
            End Get
            Set(ByVal value As Boolean)
                If (Me.MapZoom_Color_ONField.Equals(value) <> true) Then
                    Me.MapZoom_Color_ONField = value
                    Me.RaisePropertyChanged("MapZoom_Color_ON")
                End If
            End Set
        End Property

        ''' <summary>
        ''' Knife2_Color_ON at 67 comes before Knife_Color_ON at 68, just as Grenade2_Color_ON at 70
        ''' comes before Grenade_Color_ON at 71. This keeps the descending-name sequence of the
        ''' block.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true, Order:=67)> _
        Public Property Knife2_Color_ON() As Boolean
            Get
                Return Me.Knife2_Color_ONField
            End Get
            Set(ByVal value As Boolean)
                If (Me.Knife2_Color_ONField.Equals(value) <> true) Then
                    Me.Knife2_Color_ONField = value
                    Me.RaisePropertyChanged("Knife2_Color_ON")
                End If
            End Set
        End Property

        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true, Order:=68)> _
        Public Property Knife_Color_ON() As Boolean
            Get
                Return Me.Knife_Color_ONField
            End Get
            Set(ByVal value As Boolean)
                If (Me.Knife_Color_ONField.Equals(value) <> true) Then
                    Me.Knife_Color_ONField = value
                    Me.RaisePropertyChanged("Knife_Color_ON")
                End If
            End Set
        End Property

        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true, Order:=69)> _
        Public Property Jump_Color_ON() As Boolean
            Get
                Return Me.Jump_Color_ONField
            End Get
            Set(ByVal value As Boolean)
                If (Me.Jump_Color_ONField.Equals(value) <> true) Then
                    Me.Jump_Color_ONField = value
                    Me.RaisePropertyChanged("Jump_Color_ON")
                End If
            End Set
        End Property

        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true, Order:=70)> _
        Public Property Grenade2_Color_ON() As Boolean
            Get
                Return Me.Grenade2_Color_ONField
            End Get
            Set(ByVal value As Boolean)
                If (Me.Grenade2_Color_ONField.Equals(value) <> true) Then
                    Me.Grenade2_Color_ONField = value
                    Me.RaisePropertyChanged("Grenade2_Color_ON")
                End If
            End Set
        End Property

        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true, Order:=71)> _
        Public Property Grenade_Color_ON() As Boolean
            Get
                Return Me.Grenade_Color_ONField
            End Get
            Set(ByVal value As Boolean)
                If (Me.Grenade_Color_ONField.Equals(value) <> true) Then
                    Me.Grenade_Color_ONField = value
                    Me.RaisePropertyChanged("Grenade_Color_ON")
                End If
            End Set
        End Property

        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true, Order:=72)> _
        Public Property GasMask_Color_ON() As Boolean
            Get
                Return Me.GasMask_Color_ONField
            End Get
            Set(ByVal value As Boolean)
                If (Me.GasMask_Color_ONField.Equals(value) <> true) Then
                    Me.GasMask_Color_ONField = value
                    Me.RaisePropertyChanged("GasMask_Color_ON")
                End If
            End Set
        End Property

        ''' <summary>
        ''' GadgetTwo_Color_ON takes 73, ahead of GadgetOne_Color_ON at 74, because the block runs
        ''' backwards by name and "GadgetTwo" sorts after "GadgetOne".
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true, Order:=73)> _
        Public Property GadgetTwo_Color_ON() As Boolean
            Get
                Return Me.GadgetTwo_Color_ONField
            End Get
            Set(ByVal value As Boolean)
                If (Me.GadgetTwo_Color_ONField.Equals(value) <> true) Then
                    Me.GadgetTwo_Color_ONField = value
                    Me.RaisePropertyChanged("GadgetTwo_Color_ON")
                End If
            End Set
        End Property

        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true, Order:=74)> _
        Public Property GadgetOne_Color_ON() As Boolean
            Get
                Return Me.GadgetOne_Color_ONField
            End Get
            Set(ByVal value As Boolean)
                If (Me.GadgetOne_Color_ONField.Equals(value) <> true) Then
                    Me.GadgetOne_Color_ONField = value
                    Me.RaisePropertyChanged("GadgetOne_Color_ON")
                End If
            End Set
        End Property

        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true, Order:=75)> _
        Public Property FullMap_Color_ON() As Boolean
            Get
                Return Me.FullMap_Color_ONField
            End Get
            Set(ByVal value As Boolean)
                If (Me.FullMap_Color_ONField.Equals(value) <> true) Then
                    Me.FullMap_Color_ONField = value
                    Me.RaisePropertyChanged("FullMap_Color_ON")
                End If
            End Set
        End Property

        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true, Order:=76)> _
        Public Property Foward_Color_ON() As Boolean
            Get
                Return Me.Foward_Color_ONField
            End Get
            Set(ByVal value As Boolean)
                If (Me.Foward_Color_ONField.Equals(value) <> true) Then
                    Me.Foward_Color_ONField = value
                    Me.RaisePropertyChanged("Foward_Color_ON")
                End If
            End Set
        End Property

        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true, Order:=77)> _
        Public Property FireMode_Color_ON() As Boolean
            Get
                Return Me.FireMode_Color_ONField
            End Get
            Set(ByVal value As Boolean)
                If (Me.FireMode_Color_ONField.Equals(value) <> true) Then
                    Me.FireMode_Color_ONField = value
                    Me.RaisePropertyChanged("FireMode_Color_ON")
                End If
            End Set
        End Property

        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true, Order:=78)> _
        Public Property EAction_Color_ON() As Boolean
            Get
                Return Me.EAction_Color_ONField
            End Get
            Set(ByVal value As Boolean)
                If (Me.EAction_Color_ONField.Equals(value) <> true) Then
                    Me.EAction_Color_ONField = value
                    Me.RaisePropertyChanged("EAction_Color_ON")
                End If
            End Set
        End Property

        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true, Order:=79)> _
        Public Property Debug_Modifier_Color_ON() As Boolean
            Get
                Return Me.Debug_Modifier_Color_ONField
            End Get
            Set(ByVal value As Boolean)
                ' Debug_Modifier_Color_ON at 79, Debug_Color_ON at 80 and Debug_Close_Color_ON at
                ' 81 reverse the order the integer block used for the same three actions, at 5 to
                ' 10.
                If (Me.Debug_Modifier_Color_ONField.Equals(value) <> true) Then
                    Me.Debug_Modifier_Color_ONField = value
                    Me.RaisePropertyChanged("Debug_Modifier_Color_ON")
                End If
            End Set
        End Property

        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true, Order:=80)> _
        Public Property Debug_Color_ON() As Boolean
            Get
                Return Me.Debug_Color_ONField
            End Get
            Set(ByVal value As Boolean)
                If (Me.Debug_Color_ONField.Equals(value) <> true) Then
                    Me.Debug_Color_ONField = value
                    Me.RaisePropertyChanged("Debug_Color_ON")
                End If
            End Set
        End Property

        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true, Order:=81)> _
        Public Property Debug_Close_Color_ON() As Boolean
            Get
                Return Me.Debug_Close_Color_ONField
            End Get
            Set(ByVal value As Boolean)
                If (Me.Debug_Close_Color_ONField.Equals(value) <> true) Then
                    Me.Debug_Close_Color_ONField = value
                    Me.RaisePropertyChanged("Debug_Close_Color_ON")
                End If
            End Set
        End Property

        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true, Order:=82)> _
        Public Property Crouch_Color_ON() As Boolean
            Get
                Return Me.Crouch_Color_ONField
            End Get
            Set(ByVal value As Boolean)
                If (Me.Crouch_Color_ONField.Equals(value) <> true) Then
                    Me.Crouch_Color_ONField = value
                    Me.RaisePropertyChanged("Crouch_Color_ON")
                End If
            End Set
        End Property

        ''' <summary>
        ''' This is the last member, so the record carries 83 ordered members plus the unordered
        ''' DtoKey. A new member needs a deliberate Order and IsRequired. A required addition would
        ''' make messages from a peer that lacks it fail to read.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true, Order:=83)> _
        Public Property Backward_Color_ON() As Boolean
            Get
                Return Me.Backward_Color_ONField
            End Get
            Set(ByVal value As Boolean)
                If (Me.Backward_Color_ONField.Equals(value) <> true) Then
                    Me.Backward_Color_ONField = value
                    Me.RaisePropertyChanged("Backward_Color_ON")
                End If
            End Set
        End Property

        ''' <summary>
        ''' This is Protected so that derived classes can raise change events for their own
        ''' properties. Every setter in this class except ExtensionData sends its literal name
        ''' through here.
        ''' </summary>
        Protected Sub RaisePropertyChanged(ByVal propertyName As String)
            ' RaiseEvent does nothing when no handler is attached, so setters work on a fresh
            ' instance. Data members on properties are filled through these setters during
            ' deserialization, and at that point nothing is subscribed yet. Each notification gets
            ' its own new PropertyChangedEventArgs.
            RaiseEvent PropertyChanged(Me, New PropertyChangedEventArgs(propertyName))
        End Sub
    End Class

End Namespace
