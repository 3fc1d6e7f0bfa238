Option Strict On
Option Explicit On

Imports System
Imports System.Runtime.Serialization

Namespace MseService
    
    ''' <summary>
    ''' Carries one user's saved layout between the desktop app and a WCF service: for every in-game
    ''' action it holds an integer key, an integer colour and a Boolean that switches that colour's
    ''' lighting on, plus the Id, IdUser and DtoKey values that travel with them.
    ''' DataContractSerializer reads and writes the record through its public properties. Their
    ''' DataMember Order values fix the element sequence 1 to 83, and DtoKey, which has no Order,
    ''' comes ahead of them all. Every setter compares the new value with the stored one, writes the
    ''' backing field only on a difference and then raises PropertyChanged through
    ''' RaisePropertyChanged, so bound controls refresh only on real changes. Elements the class has
    ''' no member for are kept in ExtensionData and written back out when the same instance is
    ''' serialized again.
    ''' </summary>
    <System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Runtime.Serialization", "4.0.0.0"),  _
     System.Runtime.Serialization.DataContractAttribute(Name:="mseBF4KeyBindingDto", [Namespace]:="http://tempuri.org/")>  _
    Public Class mseBF4KeyBindingDto
        Inherits Object
        Implements System.Runtime.Serialization.IExtensibleDataObject, System.ComponentModel.INotifyPropertyChanged
        
        ''' <summary>
        ''' Holds the elements the serializer read but could not match to a member. NonSerialized
        ''' keeps it out of the binary formatter output that the Serializable attribute enables.
        ''' DataContractSerializer ignores that mark and reaches the data through the ExtensionData
        ''' property instead.
        ''' </summary>
        <System.NonSerializedAttribute()>  _
        Private extensionDataField As System.Runtime.Serialization.ExtensionDataObject
        
        ''' <summary>
        ''' OptionalField lets the binary formatter read a stream that lacks this field without
        ''' throwing, and the field is left Nothing. The integer and Boolean fields below have no
        ''' such mark, so a binary stream must contain all of them.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private DtoKeyField As String
        
        ''' <summary>
        ''' The integer fields start at 0 and the Boolean fields at False. Until they are set or
        ''' deserialized, a new instance therefore describes every action as key 0, colour 0 and
        ''' lighting off.
        ''' </summary>
        Private Backward_ColorField As Integer
        
        ''' <summary>
        ''' Each action's key and colour are kept in separate fields with no link between them. The
        ''' order in which the fields are declared plays no part in the XML, which follows the Order
        ''' values on the properties.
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
        ''' Grenade and Knife are the only actions with a second colour and key field. Their
        ''' matching flags are named Grenade2_Color_ON and Knife2_Color_ON rather than following the
        ''' Color2 pattern, so a search for the suffix Color2 does not find them.
        ''' </summary>
        Private Grenade_Color2Field As Integer
        
        Private Grenade_KeyField As Integer
        
        Private Grenade_Key2Field As Integer
        
        ''' <summary>
        ''' IdField and IdUserField are the only integers that are not tied to an action. They sit
        ''' between Grenade and Jump in the alphabetical run and are serialized at Orders 29 and 30.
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
        ''' The Boolean flags are declared in reverse alphabetical order, and their Order values
        ''' follow the same sequence: StrafeRight comes first at 57 and Backward comes last at 83.
        ''' </summary>
        Private StrafeRight_Color_ONField As Boolean
        
        Private StrafeLeft_Color_ONField As Boolean
        
        Private SteadyScope_Color_ONField As Boolean
        
        Private Secondary_Color_ONField As Boolean
        
        ''' <summary>
        ''' This name uses a lower-case b, while ScoreBoard_ColorField and ScoreBoard_KeyField use
        ''' an upper-case B. Each element is named after its property and XML names are
        ''' case-sensitive, so each spelling has to stay exactly as it is.
        ''' </summary>
        Private Scoreboard_Color_ONField As Boolean
        
        Private Reload_Color_ONField As Boolean
        
        Private Prone_Color_ONField As Boolean
        
        Private Primary_Color_ONField As Boolean
        
        Private Menu_Color_ONField As Boolean
        
        Private MapZoom_Color_ONField As Boolean
        
        ''' <summary>
        ''' Declared between MapZoom and Knife because "Knife2" sorts after "Knife_" when the order
        ''' is reversed; a digit comes before an underscore in character order.
        ''' </summary>
        Private Knife2_Color_ONField As Boolean
        
        Private Knife_Color_ONField As Boolean
        
        Private Jump_Color_ONField As Boolean
        
        ''' <summary>
        ''' Grenade2_Color_ONField sits before Grenade_Color_ONField for the same reason as the
        ''' Knife pair: in character order the digit 2 comes before the underscore.
        ''' </summary>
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
        ''' Browsable(False) hides this property from designer property grids. It has no DataMember
        ''' attribute, so it never appears as an element of its own. The serializer fills and reads
        ''' it only through the IExtensibleDataObject interface.
        ''' </summary>
        <Global.System.ComponentModel.BrowsableAttribute(false)>  _
        Public Property ExtensionData() As System.Runtime.Serialization.ExtensionDataObject Implements System.Runtime.Serialization.IExtensibleDataObject.ExtensionData
            Get
                ' Returns Nothing on an instance that was built in code rather than deserialized,
                ' because nothing else assigns the field.
                Return Me.extensionDataField
            End Get
            Set
                ' Unlike every data property, setting this raises no PropertyChanged. Replacing or
                ' clearing the value throws away the unknown elements that would otherwise be
                ' written back to the service.
                Me.extensionDataField = value
            End Set
        End Property
        
        ''' <summary>
        ''' EmitDefaultValue:=False leaves the element out entirely when DtoKey is Nothing. Because
        ''' IsRequired is not set, a reply without the element is accepted and DtoKey stays Nothing.
        ''' With no Order, DtoKey is written before all 83 ordered members.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false)>  _
        Public Property DtoKey() As String
            Get
                Return Me.DtoKeyField
            End Get
            Set
                ' ReferenceEquals compares string instances, not their text. Assigning a different
                ' String object that holds the same characters still counts as a change and raises
                ' the event. Assigning the same instance, or Nothing over Nothing, raises nothing.
                If (Object.ReferenceEquals(Me.DtoKeyField, value) <> true) Then
                    Me.DtoKeyField = value
                    ' The string passed here has to match the property name exactly, because
                    ' listeners look the property up by this name.
                    Me.RaisePropertyChanged("DtoKey")
                End If
            End Set
        End Property
        
        ''' <summary>
        ''' IsRequired:=True makes DataContractSerializer throw a SerializationException when the
        ''' Backward_Color element is missing from a reply. Order:=1 places it first among the
        ''' ordered members. The numbers then run through the integer properties in the character
        ''' order of their full names, up to StrafeRight_Key at 56.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true, Order:=1)>  _
        Public Property Backward_Color() As Integer
            Get
                Return Me.Backward_ColorField
            End Get
            Set
                ' Integer.Equals compares values. If Backward_Color is 5, setting it to 5 does
                ' nothing, while setting it to 7 stores 7 and raises one event named
                ' Backward_Color.
                If (Me.Backward_ColorField.Equals(value) <> true) Then
                    ' The field is written before the event is raised, so a handler that reads
                    ' Backward_Color inside the event already sees the new value.
                    Me.Backward_ColorField = value
                    Me.RaisePropertyChanged("Backward_Color")
                End If
            End Set
        End Property
        
        ''' <summary>
        ''' The key is stored as a plain Integer. This class places no range on it, and it does not
        ''' check whether another action uses the same key, so any value, including a negative one,
        ''' is stored and sent.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true, Order:=2)>  _
        Public Property Backward_Key() As Integer
            Get
                Return Me.Backward_KeyField
            End Get
            Set
                ' Every setter follows this compare-then-store pattern, and the event name is a
                ' string literal. If the property is renamed without also changing that literal,
                ' listeners keep watching a name that is never raised.
                If (Me.Backward_KeyField.Equals(value) <> true) Then
                    Me.Backward_KeyField = value
                    Me.RaisePropertyChanged("Backward_Key")
                End If
            End Set
        End Property
        
        ''' <summary>
        ''' Colours are also plain Integers with no range check here. The code that writes a colour
        ''' and the code that reads it back have to agree on how the number encodes it.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true, Order:=3)>  _
        Public Property Crouch_Color() As Integer
            Get
                Return Me.Crouch_ColorField
            End Get
            Set
                ' DataContractSerializer calls this setter while it reads, so the comparison also
                ' runs during deserialization. The serializer creates the object without running a
                ' constructor, so the field starts at 0 and no handler is attached yet. A stored 0
                ' that is read back as 0 therefore changes nothing.
                If (Me.Crouch_ColorField.Equals(value) <> true) Then
                    Me.Crouch_ColorField = value
                    Me.RaisePropertyChanged("Crouch_Color")
                End If
            End Set
        End Property
        
        ''' <summary>
        ''' Crouch_Key and Crouch_Color are linked only by their names and their neighbouring Orders
        ''' 3 and 4. Each can change on its own, and each raises its own event.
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
        ''' The Order numbers follow the character order of the full property name, not the action
        ''' name alone. Debug_Close_Color (5) comes before Debug_Color (7) because l comes before o.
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
        ''' Debug_Close, Debug and Debug_Modifier are three separate actions. Each has its own key,
        ''' colour and flag, and their flags are at Orders 81, 80 and 79.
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
        
        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true, Order:=9)>  _
        Public Property Debug_Modifier_Color() As Integer
            Get
                Return Me.Debug_Modifier_ColorField
            End Get
            Set
                ' The pattern is the same as in the other setters, and only an unequal value
                ' produces a Debug_Modifier_Color notification.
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
        ''' DataContractSerializer reads members in Order sequence. An element that arrives out of
        ''' that sequence is not matched to its member and is kept as unknown data instead. Every
        ''' ordered member is required, so the member it belonged to then counts as missing and the
        ''' read fails.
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
        ''' Element names are taken directly from the property names, so Foward_Color appears in the
        ''' XML with exactly that spelling, and the service's contract has to use the same spelling.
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
        ''' FullMap (17 and 18) follows Foward (15 and 16) because o comes before u in the second
        ''' letter.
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
        ''' GadgetOne comes before GadgetTwo because O sorts before T, not because of the number in
        ''' the word. The pair takes Orders 19 to 22.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true, Order:=19)>  _
        Public Property GadgetOne_Color() As Integer
            Get
                Return Me.GadgetOne_ColorField
            End Get
            Set
                ' A PropertyChanged handler may set another property, for example GadgetTwo_Color.
                ' That raises a nested event before this setter returns, and the nested event is
                ' ignored when the value it sets is already equal.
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
        ''' GasMask sorts after both Gadget actions because s comes after d, which gives it Orders
        ''' 23 and 24.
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
        ''' Grenade has two colour and key sets, ordered Color, Color2, Key, Key2 at Orders 25 to
        ''' 28. Both colours come first because C sorts before K.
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
        ''' This member is required like all the others, so a reply has to include Grenade_Color2
        ''' even for a user who never set up a second grenade key. An unset value travels as 0.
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
        ''' The second key is stored independently of the first. Nothing here stops Grenade_Key2
        ''' from holding the same value as Grenade_Key.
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
        ''' Id is an ordinary required integer placed at Order 29 by its name. No setter treats it
        ''' specially, so changing it raises PropertyChanged like any binding does.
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
        ''' IdUser stays 0 on a new instance until it is assigned or deserialized, because the class
        ''' never fills it on its own.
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
        
        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true, Order:=31)>  _
        Public Property Jump_Color() As Integer
            Get
                Return Me.Jump_ColorField
            End Get
            Set
                ' For example, with Jump_Color at 0, setting it to 3 and then to 3 again raises
                ' exactly one Jump_Color event.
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
        ''' Knife follows the same layout as Grenade: Knife_Color, Knife_Color2, Knife_Key and
        ''' Knife_Key2 at Orders 33 to 36.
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
        ''' In the flag block, the Boolean that goes with this second colour by name is
        ''' Knife2_Color_ON, at Order 67.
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
        ''' MapZoom (37 and 38) comes before Menu (39 and 40) because a sorts before e.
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
        ''' Primary has one colour and one key. Giving it a second key would take a new member such
        ''' as Grenade_Key2, and that changes the contract the service expects.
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
        ''' Reload_Color and Reload_Color_ON are stored independently. Turning the flag off leaves
        ''' the colour number in place, and it is still sent.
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
        ''' ScoreBoard (47 and 48) comes before Secondary (49 and 50) because c sorts before e. The
        ''' upper-case B does not affect this comparison.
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
        ''' StrafeLeft comes before StrafeRight because L sorts before R. StrafeRight_Key then
        ''' closes the integer run at 56.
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
        
        ''' <summary>
        ''' StrafeRight_Key is the last integer member. A reply that leaves it out fails in the same
        ''' way as for any other required member.
        ''' </summary>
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
        ''' The flags start at Order 57. On the wire StrafeRight_Color_ON therefore comes right
        ''' after StrafeRight_Key, while its colour sits back at 55.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true, Order:=57)>  _
        Public Property StrafeRight_Color_ON() As Boolean
            Get
                Return Me.StrafeRight_Color_ONField
            End Get
            Set
                ' Boolean.Equals compares values. Setting True over True raises nothing, and
                ' setting True over False stores True and raises StrafeRight_Color_ON.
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
        ''' The element is named Scoreboard_Color_ON with a lower-case b, unlike ScoreBoard_Color
        ''' and ScoreBoard_Key. Matching XML names is case-sensitive, so the service has to use this
        ''' exact spelling.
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
        ''' Clearing this flag leaves Reload_Color untouched in this object, so setting the flag to
        ''' True again brings back the same stored colour number.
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
                ' The flags are required as well. A reply that lacks any one of the 27 flags fails
                ' deserialization, even though False is the default value.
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
        ''' Knife2_Color_ON comes before Knife_Color_ON (67 and 68) because the reverse ordering
        ''' puts the digit 2 after the underscore. It is the only flag whose name has a 2 after the
        ''' action.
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
        ''' Grenade2_Color_ON is at 70, ahead of Grenade_Color_ON at 71, for the same reason as the
        ''' Knife pair.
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
        
        ''' <summary>
        ''' By its name this flag goes with Grenade_Color. The code links the two no further than
        ''' that.
        ''' </summary>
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
        
        ''' <summary>
        ''' Foward_Color_ON is spelled the same way as Foward_Color and Foward_Key. All three
        ''' element names have to match the service's contract exactly as written.
        ''' </summary>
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
        ''' The three Debug flags are at 79 to 81, in reverse of their integer order 5 to 10:
        ''' Debug_Modifier first, then Debug, then Debug_Close.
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
        ''' Backward_Color_ON is the last member at Order 83, while Backward_Color is the first at
        ''' Order 1.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true, Order:=83)>  _
        Public Property Backward_Color_ON() As Boolean
            Get
                Return Me.Backward_Color_ONField
            End Get
            Set
                ' On a new or freshly deserialized object the field is False. Reading False back
                ' raises nothing, and reading True raises one event.
                If (Me.Backward_Color_ONField.Equals(value) <> true) Then
                    Me.Backward_Color_ONField = value
                    Me.RaisePropertyChanged("Backward_Color_ON")
                End If
            End Set
        End Property
        
        ''' <summary>
        ''' Handlers run synchronously inside the setter, on the caller's thread. If a handler
        ''' throws, the exception comes out of the property assignment, and by then the field
        ''' already holds the new value.
        ''' </summary>
        Public Event PropertyChanged As System.ComponentModel.PropertyChangedEventHandler Implements System.ComponentModel.INotifyPropertyChanged.PropertyChanged
        
        ''' <summary>
        ''' This method is Protected, so a derived class can raise notifications through it. Every
        ''' setter passes its own property name here.
        ''' </summary>
        Protected Sub RaisePropertyChanged(ByVal propertyName As String)
            ' A new PropertyChangedEventArgs is created on each call, with this instance as the
            ' sender. RaiseEvent does nothing when no handler is attached, so assignments on an
            ' unbound instance only store the value.
            RaiseEvent PropertyChanged(Me, New System.ComponentModel.PropertyChangedEventArgs(propertyName))
        End Sub
    End Class
    
End Namespace
