Option Strict On
Option Explicit On


Namespace MseService
    
    ''' <summary>
    ''' Holds one user's key-binding record as a WCF data contract: for each in-game action an
    ''' Integer key code, an Integer colour value and a Boolean on/off flag, plus the record's own
    ''' Id, the owning IdUser and an optional DtoKey string. The data-contract serializer writes and
    ''' reads the members in the sequence set by their Order values, and DtoKey, which has no Order,
    ''' comes first. Any elements it cannot map are kept in ExtensionData, so they survive a round
    ''' trip back to the service. Every notifying setter compares the incoming value with its
    ''' backing field, stores it only when it differs, and then calls RaisePropertyChanged with the
    ''' property's exact name, which is how bound Windows Forms controls learn of the change. The
    ''' fields are the only state and no property touches another, so a key, its colour and its flag
    ''' can be set in any order.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Runtime.Serialization", "4.0.0.0"),  _
     System.Runtime.Serialization.DataContractAttribute(Name:="mseBFHKeyBindingDto", [Namespace]:="http://tempuri.org/"),  _
     System.SerializableAttribute()>  _
    Public Class mseBFHKeyBindingDto
        Inherits Object
        Implements System.Runtime.Serialization.IExtensibleDataObject, System.ComponentModel.INotifyPropertyChanged
        
        ''' <summary>
        ''' Backing store for ExtensionData. NonSerialized keeps it out of the field-by-field
        ''' serialization that the Serializable attribute enables, so unknown service elements are
        ''' carried only on the data-contract path.
        ''' </summary>
        <System.NonSerializedAttribute()>  _
        Private extensionDataField As System.Runtime.Serialization.ExtensionDataObject
        
        ''' <summary>
        ''' OptionalField lets field-based deserialization accept a stream that lacks this field and
        ''' leave it Nothing. It has no effect on the data-contract rules, which come from the
        ''' DataMember attribute on DtoKey.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private DtoKeyField As String
        
        ''' <summary>
        ''' Each action has an Integer colour field and an Integer key field side by side. Both
        ''' start at 0 on a new object and stay 0 until a setter or the deserializer assigns them.
        ''' The meaning of the numbers belongs to whoever reads them; nothing here interprets them.
        ''' </summary>
        Private Backward_ColorField As Integer
        
        ''' <summary>
        ''' This key field pairs with Backward_ColorField above and Backward_Color_ONField further
        ''' down. The three are independent fields, and nothing in this type keeps them consistent
        ''' with each other.
        ''' </summary>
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
        ''' Grenade and Knife are the only actions with a second colour field and a second key field
        ''' each. The extra pair is serialized as distinct elements of its own.
        ''' </summary>
        Private Grenade_Color2Field As Integer
        
        Private Grenade_KeyField As Integer
        
        ''' <summary>
        ''' The Boolean that goes with the Grenade pair is spelled Grenade2_Color_ONField, with the
        ''' digit after the action name instead of at the end, so search for both patterns when
        ''' tracing these members.
        ''' </summary>
        Private Grenade_Key2Field As Integer
        
        ''' <summary>
        ''' Record identifier as exchanged with the service. Nothing in this type generates or
        ''' checks it, so a new instance carries 0 until one is assigned.
        ''' </summary>
        Private IdField As Integer
        
        ''' <summary>
        ''' Number of the owning user. Like IdField it is a plain Integer with no validation in this
        ''' type.
        ''' </summary>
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
        ''' The Boolean flags are declared in reverse alphabetical order of their action names, the
        ''' opposite of the colour and key fields, and their serialization Order numbers 57 to 83
        ''' follow the same reversed sequence.
        ''' </summary>
        Private StrafeRight_Color_ONField As Boolean
        
        Private StrafeLeft_Color_ONField As Boolean
        
        Private SteadyScope_Color_ONField As Boolean
        
        Private Secondary_Color_ONField As Boolean
        
        ''' <summary>
        ''' Scoreboard_Color_ONField uses a lower-case b while ScoreBoard_ColorField and
        ''' ScoreBoard_KeyField use an upper-case B. Property names, event strings and XML element
        ''' names all match exactly, so code that builds member names as strings must use each
        ''' spelling where it belongs.
        ''' </summary>
        Private Scoreboard_Color_ONField As Boolean
        
        Private Reload_Color_ONField As Boolean
        
        Private Prone_Color_ONField As Boolean
        
        Private Primary_Color_ONField As Boolean
        
        Private Menu_Color_ONField As Boolean
        
        Private MapZoom_Color_ONField As Boolean
        
        ''' <summary>
        ''' Knife has two flags, this one and Knife_Color_ONField below, matching its two colour
        ''' fields in count.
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
        
        ''' <summary>
        ''' A new object starts with every flag False. A deserialized one holds whatever the service
        ''' sent, because each flag is a required element.
        ''' </summary>
        Private Backward_Color_ONField As Boolean
        
        ''' <summary>
        ''' Browsable(false) hides this member from property grids and other designer-driven views.
        ''' Through IExtensibleDataObject, the data-contract serializer stores here every element it
        ''' could not map to a member, and writes them back out when the same object is serialized
        ''' again. Replacing or clearing the value drops those elements from the next message.
        ''' </summary>
        <Global.System.ComponentModel.BrowsableAttribute(false)>  _
        Public Property ExtensionData() As System.Runtime.Serialization.ExtensionDataObject Implements System.Runtime.Serialization.IExtensibleDataObject.ExtensionData
            Get
                Return Me.extensionDataField
            End Get
            Set
                ' Unlike every other setter in this type, this one stores the value
                ' unconditionally and raises no PropertyChanged, so bound controls are not told
                ' when extension data changes.
                Me.extensionDataField = value
            End Set
        End Property
        
        ''' <summary>
        ''' EmitDefaultValue false leaves a Nothing DtoKey out of the XML entirely, rather than
        ''' writing it as a nil element. With no Order and no IsRequired, it is written ahead of
        ''' every ordered member, and a message that lacks it still deserializes, leaving the field
        ''' Nothing.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false)>  _
        Public Property DtoKey() As String
            Get
                Return Me.DtoKeyField
            End Get
            Set
                ' For a String the test is reference identity, not content. Assigning a different
                ' String instance with the same characters still stores it and raises the event,
                ' while assigning the same instance, or Nothing when the field is already Nothing,
                ' does nothing.
                If (Object.ReferenceEquals(Me.DtoKeyField, value) <> true) Then
                    Me.DtoKeyField = value
                    Me.RaisePropertyChanged("DtoKey")
                End If
            End Set
        End Property
        
        ''' <summary>
        ''' IsRequired true makes deserialization throw a SerializationException when the
        ''' Backward_Color element is absent. Order 1 puts it first among the ordered members. The
        ''' serializer writes elements in ascending Order and reads them in that sequence, so
        ''' renumbering changes the wire format the service sees.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true, Order:=1)>  _
        Public Property Backward_Color() As Integer
            Get
                Return Me.Backward_ColorField
            End Get
            Set
                ' Integer.Equals compares values. Setting Backward_Color from 0 to 0 raises
                ' nothing, while setting it from 0 to 3 stores 3 and raises exactly one
                ' PropertyChanged carrying "Backward_Color".
                If (Me.Backward_ColorField.Equals(value) <> true) Then
                    Me.Backward_ColorField = value
                    ' The field is written before the event fires, so a handler that reads
                    ' Backward_Color back sees the new value, not the old one.
                    Me.RaisePropertyChanged("Backward_Color")
                End If
            End Set
        End Property
        
        ''' <summary>
        ''' Orders 1 to 56 follow the alphabetical order of the property names: Backward_Color 1,
        ''' Backward_Key 2, Crouch_Color 3 and so on. Keeping that pattern makes it easy to see
        ''' where a new member would fall.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true, Order:=2)>  _
        Public Property Backward_Key() As Integer
            Get
                Return Me.Backward_KeyField
            End Get
            Set
                ' If a handler sets Backward_Key again from inside its own PropertyChanged
                ' callback, an unchanged value stops there because this test fails; a different
                ' value would re-enter the setter and raise a nested event.
                If (Me.Backward_KeyField.Equals(value) <> true) Then
                    Me.Backward_KeyField = value
                    Me.RaisePropertyChanged("Backward_Key")
                End If
            End Set
        End Property
        
        ''' <summary>
        ''' Every ordered member from Backward_Color to Backward_Color_ON is required, so a message
        ''' must carry all 83 of them for deserialization to succeed. DtoKey is the only member that
        ''' may be missing.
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
        ''' There is no range check. Any Integer, negative ones included, is stored as given, and
        ''' the deserializer likewise accepts whatever integer the service sends.
        ''' </summary>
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
        ''' Debug_Close, Debug and Debug_Modifier occupy Orders 5 to 10 as Debug_Close_Color,
        ''' Debug_Close_Key, Debug_Color, Debug_Key, Debug_Modifier_Color, Debug_Modifier_Key, which
        ''' is plain alphabetical order because "Debug_Cl" sorts before "Debug_Co".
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
        ''' The default EmitDefaultValue of true is kept here, so a key of 0 is still written as an
        ''' element. Only DtoKey opts out of writing default values.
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
        ''' Its flag, Debug_Color_ON, sits much later at Order 80, so the values belonging to one
        ''' action are not adjacent on the wire.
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
        ''' RaisePropertyChanged calls handlers synchronously on the caller's thread. Setting
        ''' Debug_Key from a worker thread therefore runs the bound control's handler on that thread
        ''' too, and Windows Forms controls must be updated on their own UI thread.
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
        ''' DataMember sits on the property, not the field, so the deserializer assigns through this
        ''' setter. The PropertyChanged it raises at that point reaches no one, because a freshly
        ''' deserialized object has no handlers attached yet.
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
                    ' The string passed here must equal the property name exactly. Data binding
                    ' matches on it to decide which control to refresh, so renaming the property
                    ' without updating the string leaves bound controls stale.
                    Me.RaisePropertyChanged("Debug_Modifier_Key")
                End If
            End Set
        End Property
        
        ''' <summary>
        ''' Two members may share an Order value without error; the serializer then sorts them
        ''' alphabetically within that number. Every value here is unique, which keeps the sequence
        ''' exact.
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
        ''' The Order numbers are consecutive with no gaps, so inserting a member between existing
        ''' ones means renumbering every later member, and the service must use the same sequence.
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
        ''' FireMode_Color and FireMode_Key take Orders 13 and 14, still in alphabetical order of
        ''' name.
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
                ' The backing field changes only inside this If, so an external assignment with
                ' the current value never produces a spurious PropertyChanged that would make
                ' bound controls re-read the record.
                If (Me.FireMode_KeyField.Equals(value) <> true) Then
                    Me.FireMode_KeyField = value
                    Me.RaisePropertyChanged("FireMode_Key")
                End If
            End Set
        End Property
        
        ''' <summary>
        ''' The spelling Foward appears in the property, the event string and the XML element name,
        ''' and all three must agree with the service's contract. Changing the spelling here alone
        ''' would stop the element from being read, and then the required check would fail.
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
        
        ''' <summary>
        ''' Foward_Key takes Order 16, directly after Foward_Color at 15.
        ''' </summary>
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
        ''' FullMap_Color at 17 follows Foward, because "Fo" sorts before "Fu".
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
        ''' GadgetOne takes 19 and 20 and GadgetTwo 21 and 22; "One" sorts before "Two", so the
        ''' numbering follows the names, not the numeric meaning.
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
        ''' GasMask at 23 and 24 sorts after GadgetTwo because "Gad" comes before "Gas".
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
        ''' Grenade spans four Orders, 25 to 28: Grenade_Color, Grenade_Color2, Grenade_Key,
        ''' Grenade_Key2. Both colours come before both keys because "Color2" sorts before "Key".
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
        ''' The second Grenade colour shares the setter pattern, but its change notification carries
        ''' its own name, "Grenade_Color2", so a control bound to Grenade_Color is not refreshed
        ''' when this one changes.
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
        ''' Grenade_Key and Grenade_Key2 are independent, and nothing stops both from holding the
        ''' same number.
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
        ''' Orders 29 and 30 place Id and IdUser between the Grenade and Jump members, where they
        ''' fall alphabetically, not at the start of the element list.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true, Order:=29)>  _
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
        ''' IdUser raises PropertyChanged like any other member, and nothing in this type stops a
        ''' bound control from editing it.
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
        ''' Jump resumes the one-colour, one-key pattern at 31 and 32, after the two identifier
        ''' members.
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
        ''' Knife, like Grenade, has four Orders, 33 to 36, with both colours ahead of both keys.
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
        
        ''' <summary>
        ''' Knife_Key and Knife_Key2 are stored and notified separately, and each is a required
        ''' element on the wire.
        ''' </summary>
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
        ''' MapZoom at 37 and 38 precedes Menu at 39 and 40, since "Map" sorts before "Men".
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
        ''' Primary at 41 and 42 comes before Prone at 43 and 44, because "Pri" sorts before "Pro".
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
        ''' ScoreBoard at 47 and 48 precedes Secondary at 49 and 50, as "Sc" sorts before "Se". Its
        ''' flag uses the lower-case spelling Scoreboard_Color_ON.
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
        ''' SteadyScope at 51 and 52 precedes StrafeLeft and StrafeRight, since "Ste" sorts before
        ''' "Str".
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
        ''' StrafeRight_Color and StrafeRight_Key, at 55 and 56, are the last Integer members. Every
        ''' Order from 57 upward is a Boolean flag.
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
        ''' Order 57 starts the Boolean block, which counts upward as the action names go down the
        ''' alphabet: StrafeRight 57, StrafeLeft 58, and so on to Backward 83.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true, Order:=57)>  _
        Public Property StrafeRight_Color_ON() As Boolean
            Get
                Return Me.StrafeRight_Color_ONField
            End Get
            Set
                ' Boolean.Equals compares values. Changing False to True raises one event, and
                ' setting True when it is already True raises none, so a check box bound here does
                ' not loop when it writes back the value it just displayed.
                If (Me.StrafeRight_Color_ONField.Equals(value) <> true) Then
                    Me.StrafeRight_Color_ONField = value
                    Me.RaisePropertyChanged("StrafeRight_Color_ON")
                End If
            End Set
        End Property
        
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
        ''' Order 61. The lower-case b here differs from ScoreBoard_Color and ScoreBoard_Key.
        ''' Because the names match exactly, a lookup built from "ScoreBoard" plus "_Color_ON" would
        ''' find no such member.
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
        ''' Order 67 comes before Knife_Color_ON at 68 because the Boolean block runs in reverse; in
        ''' the same way, Grenade2_Color_ON at 70 precedes Grenade_Color_ON at 71.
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
        ''' The name carries the digit right after the action, Grenade2, while the matching Integer
        ''' members put it at the end, as in Grenade_Color2 and Grenade_Key2.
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
        
        ''' <summary>
        ''' GadgetOne_Color_ON at 74 follows GadgetTwo_Color_ON at 73, the reverse of the Integer
        ''' members, where GadgetOne comes first.
        ''' </summary>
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
        ''' The three Debug flags run Debug_Modifier 79, Debug 80, Debug_Close 81, mirroring in
        ''' reverse their Integer members at Orders 5 to 10.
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
        ''' Order 83 is the highest value and closes the element sequence, so a message holds
        ''' DtoKey, when it is not Nothing, followed by exactly 83 ordered elements.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true, Order:=83)>  _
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
        ''' Implementing INotifyPropertyChanged is what lets Windows Forms binding objects subscribe
        ''' here to learn that a value changed. The event carries only the property name, and
        ''' handlers read the new value from the object.
        ''' </summary>
        Public Event PropertyChanged As System.ComponentModel.PropertyChangedEventHandler Implements System.ComponentModel.INotifyPropertyChanged.PropertyChanged
        
        ''' <summary>
        ''' Every notifying setter funnels through this method, which builds a fresh
        ''' PropertyChangedEventArgs on each call. RaiseEvent does nothing when no handler is
        ''' attached, so calling it on an unbound object is harmless. Being Protected, it can also
        ''' be called from a derived class.
        ''' </summary>
        Protected Sub RaisePropertyChanged(ByVal propertyName As String)
            ' Me is passed as the sender, so a handler shared by several records can tell which
            ' one changed.
            RaiseEvent PropertyChanged(Me, New System.ComponentModel.PropertyChangedEventArgs(propertyName))
        End Sub
    End Class
    
End Namespace
