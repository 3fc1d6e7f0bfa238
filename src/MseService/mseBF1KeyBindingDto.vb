Option Strict On
Option Explicit On

Imports System.Runtime.Serialization

Namespace MseService
    
    ''' <summary>
    ''' Carries one user's settings record between this program and the service: an id pair, an
    ''' optional string key, and for each of 27 bindings an integer key, an integer colour and a
    ''' Boolean lighting flag. Each setter compares the incoming value with its backing field. Only
    ''' when they differ does it store the value and call RaisePropertyChanged with the property's
    ''' exact name, so repeating an assignment notifies nobody. The DataContract name and namespace
    ''' fix the XML element names, and the Order values fix their sequence. Unknown incoming
    ''' elements are kept in ExtensionData and written back on the next send.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Runtime.Serialization", "4.0.0.0"),  _
     System.Runtime.Serialization.DataContractAttribute([Namespace]:="http://tempuri.org/", Name:="mseBF1KeyBindingDto"),  _
     System.SerializableAttribute()>  _
    Public Class mseBF1KeyBindingDto
        Inherits Object
        Implements System.Runtime.Serialization.IExtensibleDataObject, System.ComponentModel.INotifyPropertyChanged
        
        ''' <summary>
        ''' Holds the elements the serializer found in an incoming message but could not match to
        ''' any member of this contract. It stays Nothing on a new instance until such a read
        ''' happens. NonSerialized keeps it out of the field-based formatting that the Serializable
        ''' attribute allows. DataContractSerializer reaches it only through the ExtensionData
        ''' property.
        ''' </summary>
        <System.NonSerializedAttribute()>  _
        Private extensionDataField As System.Runtime.Serialization.ExtensionDataObject
        
        ''' <summary>
        ''' This is the only reference-typed data field, so it is the only one that can be Nothing.
        ''' OptionalField lets a field-based deserialization succeed when the stream lacks this
        ''' field, leaving it Nothing instead of failing. Data-contract reading does not rely on it,
        ''' because DtoKey is already optional there by not being marked required.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private DtoKeyField As String
        
        ''' <summary>
        ''' No constructor or initializer exists, so this and every other Integer field read 0 until
        ''' assigned. Id is a required member, so a 0 seen after a successful read came from the
        ''' message itself, not from a missing element.
        ''' </summary>
        Private IdField As Integer
        
        ''' <summary>
        ''' Second required integer identifier. Nothing in this class checks it against IdField or
        ''' against any range, so negative and duplicate values pass through unchanged.
        ''' </summary>
        Private IdUserField As Integer
        
        ''' <summary>
        ''' First of the per-binding pairs: each binding has a _KeyField and a _ColorField. Both are
        ''' plain Integer with no validation anywhere in this class, so any Int32 value, including a
        ''' negative one, is stored and sent exactly as given.
        ''' </summary>
        Private Primary_KeyField As Integer
        
        Private Primary_ColorField As Integer
        
        Private Secondary_KeyField As Integer
        
        Private Secondary_ColorField As Integer
        
        Private GadgetOne_KeyField As Integer
        
        Private GadgetOne_ColorField As Integer
        
        Private GadgetTwo_KeyField As Integer
        
        Private GadgetTwo_ColorField As Integer
        
        Private Grenade_KeyField As Integer
        
        Private Grenade_ColorField As Integer
        
        ''' <summary>
        ''' Second binding for the grenade action, with its own key and colour. Its on/off flag is
        ''' Grenade2_Color_ONField, where the 2 sits in a different place. Code that builds member
        ''' names from a pattern will not find the flag under Grenade_Color2_ON.
        ''' </summary>
        Private Grenade_Key2Field As Integer
        
        Private Grenade_Color2Field As Integer
        
        Private Knife_KeyField As Integer
        
        Private Knife_ColorField As Integer
        
        ''' <summary>
        ''' Knife has the same second-binding layout as the grenade, and its flag is
        ''' Knife2_Color_ONField.
        ''' </summary>
        Private Knife_Key2Field As Integer
        
        Private Knife_Color2Field As Integer
        
        ''' <summary>
        ''' Foward is spelled this way in the field, the property, the wire element name and the
        ''' notification string. All four must stay identical for the service and bound screens to
        ''' keep matching.
        ''' </summary>
        Private Foward_KeyField As Integer
        
        Private Foward_ColorField As Integer
        
        ''' <summary>
        ''' Only the colour of the Backward binding is declared here. Its key field sits at the end
        ''' of the integer block, in line with Backward_Key's Order of 56 rather than a slot beside
        ''' its colour.
        ''' </summary>
        Private Backward_ColorField As Integer
        
        Private StrafeLeft_KeyField As Integer
        
        Private StrafeLeft_ColorField As Integer
        
        Private StrafeRight_KeyField As Integer
        
        Private StrafeRight_ColorField As Integer
        
        Private Crouch_KeyField As Integer
        
        Private Crouch_ColorField As Integer
        
        Private Prone_KeyField As Integer
        
        Private Prone_ColorField As Integer
        
        Private Reload_KeyField As Integer
        
        Private Reload_ColorField As Integer
        
        Private FireMode_KeyField As Integer
        
        Private FireMode_ColorField As Integer
        
        Private GasMask_KeyField As Integer
        
        Private GasMask_ColorField As Integer
        
        Private EAction_KeyField As Integer
        
        Private EAction_ColorField As Integer
        
        Private ScoreBoard_KeyField As Integer
        
        Private ScoreBoard_ColorField As Integer
        
        Private Menu_KeyField As Integer
        
        Private Menu_ColorField As Integer
        
        Private MapZoom_KeyField As Integer
        
        Private MapZoom_ColorField As Integer
        
        Private FullMap_KeyField As Integer
        
        Private FullMap_ColorField As Integer
        
        Private SteadyScope_KeyField As Integer
        
        Private SteadyScope_ColorField As Integer
        
        Private Jump_KeyField As Integer
        
        Private Jump_ColorField As Integer
        
        Private Debug_KeyField As Integer
        
        Private Debug_ColorField As Integer
        
        Private Debug_Modifier_KeyField As Integer
        
        Private Debug_Modifier_ColorField As Integer
        
        Private Debug_Close_KeyField As Integer
        
        Private Debug_Close_ColorField As Integer
        
        ''' <summary>
        ''' Declared last among the integers. Its property carries Order 56, so on the wire it
        ''' follows Debug_Close_Color and comes before the first lighting flag.
        ''' </summary>
        Private Backward_KeyField As Integer
        
        ''' <summary>
        ''' Start of the 27 Boolean flags, one per binding, all False on a new instance. Their
        ''' properties take Order 57 through 83, after every key and colour.
        ''' </summary>
        Private Primary_Color_ONField As Boolean
        
        Private Secondary_Color_ONField As Boolean
        
        Private GadgetOne_Color_ONField As Boolean
        
        Private GadgetTwo_Color_ONField As Boolean
        
        Private Grenade_Color_ONField As Boolean
        
        Private Knife_Color_ONField As Boolean
        
        Private Grenade2_Color_ONField As Boolean
        
        Private Knife2_Color_ONField As Boolean
        
        Private Crouch_Color_ONField As Boolean
        
        Private Prone_Color_ONField As Boolean
        
        Private Reload_Color_ONField As Boolean
        
        Private FireMode_Color_ONField As Boolean
        
        Private GasMask_Color_ONField As Boolean
        
        Private EAction_Color_ONField As Boolean
        
        Private Scoreboard_Color_ONField As Boolean
        
        Private Menu_Color_ONField As Boolean
        
        Private MapZoom_Color_ONField As Boolean
        
        Private FullMap_Color_ONField As Boolean
        
        Private SteadyScope_Color_ONField As Boolean
        
        Private Jump_Color_ONField As Boolean
        
        Private Foward_Color_ONField As Boolean
        
        Private Backward_Color_ONField As Boolean
        
        Private StrafeLeft_Color_ONField As Boolean
        
        Private StrafeRight_Color_ONField As Boolean
        
        Private Debug_Color_ONField As Boolean
        
        Private Debug_Modifier_Color_ONField As Boolean
        
        Private Debug_Close_Color_ONField As Boolean
        
        ''' <summary>
        ''' Browsable(False) hides this property from designers, property grids and automatically
        ''' generated data-binding columns. Screens bound to this record therefore show only the
        ''' data members.
        ''' </summary>
        <Global.System.ComponentModel.BrowsableAttribute(false)>  _
        Public Property ExtensionData() As System.Runtime.Serialization.ExtensionDataObject Implements System.Runtime.Serialization.IExtensibleDataObject.ExtensionData
            Get
                ' Returns the stored unknown elements, so DataContractSerializer can write them
                ' out again when this object is sent back to the service.
                Return Me.extensionDataField
            End Get
            Set
                ' Replaces the whole store at once and, unlike the data members, raises no
                ' PropertyChanged. Bound screens never react to it. The serializer assigns it
                ' during a read.
                Me.extensionDataField = value
            End Set
        End Property
        
        ''' <summary>
        ''' With EmitDefaultValue False, a Nothing key writes no element at all. Because the member
        ''' is not required, a message without it reads back as Nothing. Having no Order, it belongs
        ''' to the unordered group that the serializer places first.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false)>  _
        Public Property DtoKey() As String
            Get
                ' Returns Nothing when the last message omitted the key or when it was never set,
                ' so callers comparing it must allow for Nothing.
                Return Me.DtoKeyField
            End Get
            Set
                ' Compares references, not text. Assigning a new String instance with the same
                ' characters as the stored one still counts as a change: it is stored and the
                ' event fires. Assigning Nothing over Nothing, or the identical instance again,
                ' raises nothing.
                If (Object.ReferenceEquals(Me.DtoKeyField, value) <> true) Then
                    Me.DtoKeyField = value
                    Me.RaisePropertyChanged("DtoKey")
                End If
            End Set
        End Property
        
        ''' <summary>
        ''' Required and without an Order, so it is written in the first group in alphabetical
        ''' order: DtoKey (when present), Id, IdUser, Primary_Key. A message that lacks the Id
        ''' element makes deserialization throw instead of leaving 0.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true)>  _
        Public Property Id() As Integer
            Get
                ' Getters here return the backing field directly with no side effect, so reading
                ' any property never raises PropertyChanged.
                Return Me.IdField
            End Get
            Set
                ' Integer.Equals compares values. Setting Id to 7 on a record already holding 7
                ' skips both the store and the event. Changing it from 7 to 8 stores 8 and then
                ' raises exactly one event named Id.
                If (Me.IdField.Equals(value) <> true) Then
                    Me.IdField = value
                    ' Raised after the store, so a handler that reads Id back sees the new value.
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
                ' Same compare-then-store rule as Id. A change here is announced only under the
                ' name IdUser, so a screen listening for Id is not refreshed by it.
                If (Me.IdUserField.Equals(value) <> true) Then
                    Me.IdUserField = value
                    Me.RaisePropertyChanged("IdUser")
                End If
            End Set
        End Property
        
        ''' <summary>
        ''' Primary_Key carries no Order, unlike its colour, so its place on the wire comes from the
        ''' alphabetical rule for unordered members. It sorts after IdUser and lands fourth, just
        ''' before Primary_Color at Order 4. Renaming it changes both its element name and possibly
        ''' that position.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true)>  _
        Public Property Primary_Key() As Integer
            Get
                Return Me.Primary_KeyField
            End Get
            Set
                ' The check comes before the store, so assigning the current value leaves the
                ' field untouched. Copying identical values from another record therefore produces
                ' no refresh at all.
                If (Me.Primary_KeyField.Equals(value) <> true) Then
                    Me.Primary_KeyField = value
                    Me.RaisePropertyChanged("Primary_Key")
                End If
            End Set
        End Property
        
        ''' <summary>
        ''' Worked position: with DtoKey emitted, the four unordered members take positions 1 to 4
        ''' and this Order 4 member is fifth. With DtoKey Nothing and omitted, it is fourth. Every
        ''' ordered member follows the same rule: its position is Order plus one, or Order when
        ''' DtoKey is absent.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true, Order:=4)>  _
        Public Property Primary_Color() As Integer
            Get
                Return Me.Primary_ColorField
            End Get
            Set
                If (Me.Primary_ColorField.Equals(value) <> true) Then
                    Me.Primary_ColorField = value
                    ' Notification names are literal strings, so a renamed property whose string
                    ' is not renamed with it leaves bound colour controls showing the old value.
                    Me.RaisePropertyChanged("Primary_Color")
                End If
            End Set
        End Property
        
        ''' <summary>
        ''' Orders run from 4 to 83 with no gaps and no repeats, so the serializer's alphabetical
        ''' tie-break among ordered members never applies. A new member needs an Order that keeps
        ''' the sequence the service expects.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true, Order:=5)>  _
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
        
        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true, Order:=6)>  _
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
        ''' Key and colour values carry no unit or format in this class. Whatever encoding the
        ''' service and the rest of the program agree on passes through untouched.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true, Order:=7)>  _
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
        ''' Each member is set on its own and raises its own event. Changing the key, colour and
        ''' flag of one binding therefore fires three separate notifications, in the order they are
        ''' assigned.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true, Order:=8)>  _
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
        
        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true, Order:=9)>  _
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
        
        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true, Order:=10)>  _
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
        ''' The grenade action has two bindings, at Order 11 to 12 and 13 to 14. Each is notified
        ''' under its own name, so a screen bound to Grenade_Key2 is not refreshed by a change to
        ''' Grenade_Key.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true, Order:=11)>  _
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
        
        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true, Order:=12)>  _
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
        
        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true, Order:=13)>  _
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
        
        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true, Order:=14)>  _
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
        ''' Knife repeats the grenade layout at Order 15 to 18, first binding then second.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true, Order:=15)>  _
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
        
        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true, Order:=16)>  _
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
        
        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true, Order:=17)>  _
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
        
        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true, Order:=18)>  _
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
        
        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true, Order:=19)>  _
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
        
        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true, Order:=20)>  _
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
        ''' Backward_Color takes Order 21, directly after Foward_Color, and StrafeLeft_Key follows
        ''' at 22. The matching key is placed at 56.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true, Order:=21)>  _
        Public Property Backward_Color() As Integer
            Get
                Return Me.Backward_ColorField
            End Get
            Set
                If (Me.Backward_ColorField.Equals(value) <> true) Then
                    Me.Backward_ColorField = value
                    Me.RaisePropertyChanged("Backward_Color")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true, Order:=22)>  _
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
        
        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true, Order:=23)>  _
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
        
        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true, Order:=24)>  _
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
        
        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true, Order:=25)>  _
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
        ''' With DtoKey present, Crouch_Key at Order 26 is element 27 of the 84 that a full message
        ''' contains.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true, Order:=26)>  _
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
        
        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true, Order:=27)>  _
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
        
        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true, Order:=28)>  _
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
        
        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true, Order:=29)>  _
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
        
        ''' <summary>
        ''' Because IsRequired is set and EmitDefaultValue is left at its default, the serializer
        ''' always writes this element, even when the value is 0, and rejects an incoming message
        ''' without it.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true, Order:=30)>  _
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
        ''' DataContractSerializer reads members in sequence. An element arriving out of its Order
        ''' position is not matched, and it is stored as unknown data. A required member treated
        ''' that way is then reported missing and the read fails.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true, Order:=32)>  _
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
        
        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true, Order:=33)>  _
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
        
        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true, Order:=34)>  _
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
        
        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true, Order:=35)>  _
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
        
        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true, Order:=36)>  _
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
        
        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true, Order:=37)>  _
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
        
        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true, Order:=38)>  _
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
        
        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true, Order:=39)>  _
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
        
        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true, Order:=41)>  _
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
        
        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true, Order:=42)>  _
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
        
        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true, Order:=43)>  _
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
        
        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true, Order:=44)>  _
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
        
        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true, Order:=45)>  _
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
        
        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true, Order:=46)>  _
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
        
        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true, Order:=47)>  _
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
        
        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true, Order:=48)>  _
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
        
        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true, Order:=49)>  _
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
        ''' The three debug bindings take Order 50 to 55, just before Backward_Key, and their flags
        ''' close the message at 81 to 83.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true, Order:=50)>  _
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
        
        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true, Order:=51)>  _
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
        
        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true, Order:=52)>  _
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
        
        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true, Order:=53)>  _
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
        
        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true, Order:=54)>  _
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
        
        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true, Order:=55)>  _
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
        ''' Order 56 places it after every other key and colour and before the flags. Moving it
        ''' beside Backward_Color would change the element sequence, and the service would no longer
        ''' find members where it expects them.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true, Order:=56)>  _
        Public Property Backward_Key() As Integer
            Get
                Return Me.Backward_KeyField
            End Get
            Set
                If (Me.Backward_KeyField.Equals(value) <> true) Then
                    Me.Backward_KeyField = value
                    Me.RaisePropertyChanged("Backward_Key")
                End If
            End Set
        End Property
        
        ''' <summary>
        ''' Boolean.Equals compares values, so setting True twice raises one event. The flag is
        ''' independent of Primary_Color: nothing here clears or changes the colour when the flag is
        ''' False, so switching it back leaves the stored colour as it was.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true, Order:=57)>  _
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
        
        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true, Order:=58)>  _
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
        
        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true, Order:=59)>  _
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
        
        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true, Order:=60)>  _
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
        
        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true, Order:=61)>  _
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
        
        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true, Order:=62)>  _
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
        ''' Flag for the second grenade binding, Grenade_Key2 and Grenade_Color2. It sits at 63,
        ''' after Knife_Color_ON, rather than next to Grenade_Color_ON at 61.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true, Order:=63)>  _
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
        
        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true, Order:=64)>  _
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
        
        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true, Order:=65)>  _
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
        
        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true, Order:=66)>  _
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
        
        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true, Order:=67)>  _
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
        
        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true, Order:=68)>  _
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
        
        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true, Order:=69)>  _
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
        
        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true, Order:=70)>  _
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
        ''' Lower-case b, unlike ScoreBoard_Key and ScoreBoard_Color. The element name, property
        ''' name and notification string all use this casing, and XML matching is case-sensitive. A
        ''' handler filtering on ScoreBoard_Color_ON never matches.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true, Order:=71)>  _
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
        
        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true, Order:=72)>  _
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
        
        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true, Order:=73)>  _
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
        
        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true, Order:=74)>  _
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
        
        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true, Order:=75)>  _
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
        
        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true, Order:=76)>  _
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
        ''' The four direction flags follow Jump at Order 77 to 80, in the order Foward, Backward,
        ''' StrafeLeft, StrafeRight. Here, unlike among the keys, Backward stays beside Foward.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true, Order:=77)>  _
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
        
        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true, Order:=78)>  _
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
        
        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true, Order:=79)>  _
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
        
        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true, Order:=80)>  _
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
        
        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true, Order:=81)>  _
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
        
        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true, Order:=82)>  _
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
        ''' Highest Order, 83, so this is the final element: position 84 when DtoKey is sent, 83
        ''' when it is omitted.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true, Order:=83)>  _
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
        ''' Handlers receive the changed property's name in PropertyChangedEventArgs.PropertyName,
        ''' once for every real change to a data member. A fresh instance built by the serializer
        ''' has no handlers while its members are filled, so a read notifies nobody.
        ''' </summary>
        Public Event PropertyChanged As System.ComponentModel.PropertyChangedEventHandler Implements System.ComponentModel.INotifyPropertyChanged.PropertyChanged
        
        ''' <summary>
        ''' Protected, and the class is not sealed, so a subclass can announce its own properties
        ''' through the same event. The string passed must equal the property's name exactly, or
        ''' name-based bindings ignore it.
        ''' </summary>
        Protected Sub RaisePropertyChanged(ByVal propertyName As String)
            ' RaiseEvent does nothing when no handler is attached, so setters work on an unbound
            ' record. Handlers run synchronously on the setting thread before the setter returns.
            ' A handler that throws aborts the setter after the field has already changed.
            RaiseEvent PropertyChanged(Me, New System.ComponentModel.PropertyChangedEventArgs(propertyName))
        End Sub
    End Class
    
End Namespace
