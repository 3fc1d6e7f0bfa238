Option Strict On
Option Explicit On


Namespace MseService
    
    ''' <summary>
    ''' Carries one revive-macro settings record across the service boundary as the data contract
    ''' mseBF3ReviveMacroDto in the tempuri.org namespace. The wire name and namespace come from the
    ''' attribute, not the class name, so changing either attribute value stops the payload from
    ''' matching the service's contract. Each public property wraps a private field. Every setter
    ''' except ExtensionData stores the value and raises PropertyChanged only when the new value
    ''' differs, so bound views refresh only on real changes. DebuggerStepThrough makes the debugger
    ''' step over these accessors.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Runtime.Serialization", "4.0.0.0"),  _
     System.Runtime.Serialization.DataContractAttribute(Name:="mseBF3ReviveMacroDto", [Namespace]:="http://tempuri.org/"),  _
     System.SerializableAttribute()>  _
    Public Class mseBF3ReviveMacroDto
        Inherits Object
        Implements System.Runtime.Serialization.IExtensibleDataObject, System.ComponentModel.INotifyPropertyChanged
        
        ''' <summary>
        ''' Holds members the serializer found in an incoming payload that this class does not
        ''' declare, so a read-modify-write round trip sends them back unchanged. NonSerialized
        ''' keeps this field out of the runtime binary serialization that the Serializable attribute
        ''' enables.
        ''' </summary>
        <System.NonSerializedAttribute()>  _
        Private extensionDataField As System.Runtime.Serialization.ExtensionDataObject
        
        ''' <summary>
        ''' OptionalField lets binary deserialization accept a stream that lacks this field, leaving
        ''' it Nothing instead of failing; none of the other fields has that tolerance.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private DtoKeyField As String
        
        ''' <summary>
        ''' The Integer and Boolean backing fields start at 0 and False, and that default is what
        ''' each setter compares against the first time it runs.
        ''' </summary>
        Private IdField As Integer
        
        Private IdUserField As Integer
        
        Private Revive_ColorField As Integer
        
        Private Revive_KeyField As Integer
        
        Private Revive_PositionField As Integer
        
        Private Revive_Time_msField As Integer
        
        Private Revive_isEnabledField As Boolean
        
        Private Revive_DeployMedField As Boolean
        
        Private Revive_Color_ONField As Boolean
        
        Private LightEffect_Revive_TypeField As Integer
        
        Private LightEffect_Revive_EnableField As Boolean
        
        ''' <summary>
        ''' BrowsableAttribute(false) hides this from property grids. The setter has no change check
        ''' and raises no PropertyChanged, because the value is serializer bookkeeping rather than
        ''' settings data.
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
        ''' EmitDefaultValue false leaves a Nothing key out of the serialized output entirely. Since
        ''' IsRequired is not set, a payload without the element still deserializes and DtoKey stays
        ''' Nothing.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false)>  _
        Public Property DtoKey() As String
            Get
                Return Me.DtoKeyField
            End Get
            Set
                ' The change test compares references, not text. Assigning a different String
                ' instance with the same characters counts as a change and raises PropertyChanged,
                ' while assigning Nothing over Nothing raises nothing.
                If (Object.ReferenceEquals(Me.DtoKeyField, value) <> true) Then
                    Me.DtoKeyField = value
                    Me.RaisePropertyChanged("DtoKey")
                End If
            End Set
        End Property
        
        ''' <summary>
        ''' IsRequired true makes deserialization throw a SerializationException when the payload
        ''' lacks this element, and the same holds for every member marked IsRequired in these
        ''' classes. Members without an Order, like this one, are written first, sorted by ordinal
        ''' name comparison.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true)>  _
        Public Property Id() As Integer
            Get
                Return Me.IdField
            End Get
            Set
                ' Integer.Equals compares by value. Setting Id to 5 when it already holds 5 leaves
                ' the field alone and raises no event.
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
        
        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true)>  _
        Public Property Revive_Color() As Integer
            Get
                Return Me.Revive_ColorField
            End Get
            Set
                ' No range check is made: any Integer, negative ones included, is stored and
                ' serialized as given. During deserialization the serializer fills members through
                ' these setters, so a payload value equal to the default 0 raises nothing while
                ' any other value does.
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
                If (Me.Revive_Time_msField.Equals(value) <> true) Then
                    Me.Revive_Time_msField = value
                    Me.RaisePropertyChanged("Revive_Time_ms")
                End If
            End Set
        End Property
        
        ''' <summary>
        ''' The name sort is ordinal, so uppercase letters come before lowercase ones. That puts
        ''' Revive_isEnabled after Revive_Time_ms on the wire, whereas a case-insensitive sort would
        ''' put it before.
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
        ''' Members with an Order are written after all unordered ones, in ascending Order. This
        ''' member therefore follows the eight unordered members, DtoKey through Revive_isEnabled.
        ''' Orders 8 to 11 fix the tail as Revive_DeployMed, Revive_Color_ON,
        ''' LightEffect_Revive_Type, LightEffect_Revive_Enable, regardless of their names.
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
        ''' Listeners receive the property name as the string literal written in each setter, so the
        ''' literal must match the property name for name-based bindings to pick up the change.
        ''' </summary>
        Public Event PropertyChanged As System.ComponentModel.PropertyChangedEventHandler Implements System.ComponentModel.INotifyPropertyChanged.PropertyChanged
        
        ''' <summary>
        ''' Sends the event with this instance as sender. RaiseEvent does nothing when no handler is
        ''' attached, so setters behave the same on unobserved objects. The method is Protected so a
        ''' derived class can announce its own changes through the same event.
        ''' </summary>
        Protected Sub RaisePropertyChanged(ByVal propertyName As String)
            RaiseEvent PropertyChanged(Me, New System.ComponentModel.PropertyChangedEventArgs(propertyName))
        End Sub
    End Class
    
    ''' <summary>
    ''' Carries one auto-spot macro record as the data contract mseBF3AutoSpotMacroDto, using the
    ''' same change-notifying property pattern. Here every data member except DtoKey has an explicit
    ''' Order from 1 to 11. Wire order is therefore DtoKey first, then the ordered members as
    ''' declared.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Runtime.Serialization", "4.0.0.0"),  _
     System.Runtime.Serialization.DataContractAttribute(Name:="mseBF3AutoSpotMacroDto", [Namespace]:="http://tempuri.org/"),  _
     System.SerializableAttribute()>  _
    Public Class mseBF3AutoSpotMacroDto
        Inherits Object
        Implements System.Runtime.Serialization.IExtensibleDataObject, System.ComponentModel.INotifyPropertyChanged
        
        ''' <summary>
        ''' Keeps unknown incoming members for round trips, and is excluded from binary
        ''' serialization just like the revive class's counterpart.
        ''' </summary>
        <System.NonSerializedAttribute()>  _
        Private extensionDataField As System.Runtime.Serialization.ExtensionDataObject
        
        ''' <summary>
        ''' Binary deserialization of a stream without this field leaves the key Nothing rather than
        ''' failing.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private DtoKeyField As String
        
        Private AutoSpot_Delay_msField As Integer
        
        Private AutoSpot_KeyField As Integer
        
        Private Autospot_ColorField As Integer
        
        Private Autospot_PushField As Integer
        
        Private Autospot_onZoomField As Boolean
        
        Private IdField As Integer
        
        Private IdUserField As Integer
        
        Private LightEffect_Autospot_TypeField As Integer
        
        Private LightEffect_Autospot_EnableField As Boolean
        
        Private Autospot_isEnabledField As Boolean
        
        Private Autospot_Color_ONField As Boolean
        
        ''' <summary>
        ''' Not a data member itself; the data contract serializer reads and writes it only through
        ''' the IExtensibleDataObject interface.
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
        ''' As the only member without an Order in this class, DtoKey is written before
        ''' AutoSpot_Delay_ms whenever it is not Nothing.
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
        ''' Order 1 starts the ordered run. The XML element names come from the property names, so
        ''' the mixed AutoSpot and Autospot casing is part of the contract and must match the
        ''' service exactly.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true, Order:=1)>  _
        Public Property AutoSpot_Delay_ms() As Integer
            Get
                Return Me.AutoSpot_Delay_msField
            End Get
            Set
                ' An equal value, say 250 over 250, changes nothing and raises no event; any
                ' different Integer is accepted without bounds checking.
                If (Me.AutoSpot_Delay_msField.Equals(value) <> true) Then
                    Me.AutoSpot_Delay_msField = value
                    Me.RaisePropertyChanged("AutoSpot_Delay_ms")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true, Order:=2)>  _
        Public Property AutoSpot_Key() As Integer
            Get
                Return Me.AutoSpot_KeyField
            End Get
            Set
                If (Me.AutoSpot_KeyField.Equals(value) <> true) Then
                    Me.AutoSpot_KeyField = value
                    Me.RaisePropertyChanged("AutoSpot_Key")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true, Order:=3)>  _
        Public Property Autospot_Color() As Integer
            Get
                Return Me.Autospot_ColorField
            End Get
            Set
                If (Me.Autospot_ColorField.Equals(value) <> true) Then
                    Me.Autospot_ColorField = value
                    Me.RaisePropertyChanged("Autospot_Color")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true, Order:=4)>  _
        Public Property Autospot_Push() As Integer
            Get
                Return Me.Autospot_PushField
            End Get
            Set
                If (Me.Autospot_PushField.Equals(value) <> true) Then
                    Me.Autospot_PushField = value
                    Me.RaisePropertyChanged("Autospot_Push")
                End If
            End Set
        End Property
        
        ''' <summary>
        ''' A Boolean member marked IsRequired is always written, even when False, because
        ''' EmitDefaultValue keeps its default of true.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true, Order:=5)>  _
        Public Property Autospot_onZoom() As Boolean
            Get
                Return Me.Autospot_onZoomField
            End Get
            Set
                If (Me.Autospot_onZoomField.Equals(value) <> true) Then
                    Me.Autospot_onZoomField = value
                    Me.RaisePropertyChanged("Autospot_onZoom")
                End If
            End Set
        End Property
        
        ''' <summary>
        ''' In this contract Id sits at Order 6, so it is written after the five auto-spot setting
        ''' members, unlike the revive and turn contracts where it comes right after DtoKey.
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
        ''' IdUser follows at Order 7. A payload missing either Id or IdUser fails deserialization
        ''' rather than defaulting to 0.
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
        
        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true, Order:=8)>  _
        Public Property LightEffect_Autospot_Type() As Integer
            Get
                Return Me.LightEffect_Autospot_TypeField
            End Get
            Set
                If (Me.LightEffect_Autospot_TypeField.Equals(value) <> true) Then
                    Me.LightEffect_Autospot_TypeField = value
                    Me.RaisePropertyChanged("LightEffect_Autospot_Type")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true, Order:=9)>  _
        Public Property LightEffect_Autospot_Enable() As Boolean
            Get
                Return Me.LightEffect_Autospot_EnableField
            End Get
            Set
                If (Me.LightEffect_Autospot_EnableField.Equals(value) <> true) Then
                    Me.LightEffect_Autospot_EnableField = value
                    Me.RaisePropertyChanged("LightEffect_Autospot_Enable")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true, Order:=10)>  _
        Public Property Autospot_isEnabled() As Boolean
            Get
                Return Me.Autospot_isEnabledField
            End Get
            Set
                If (Me.Autospot_isEnabledField.Equals(value) <> true) Then
                    Me.Autospot_isEnabledField = value
                    Me.RaisePropertyChanged("Autospot_isEnabled")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true, Order:=11)>  _
        Public Property Autospot_Color_ON() As Boolean
            Get
                Return Me.Autospot_Color_ONField
            End Get
            Set
                If (Me.Autospot_Color_ONField.Equals(value) <> true) Then
                    Me.Autospot_Color_ONField = value
                    Me.RaisePropertyChanged("Autospot_Color_ON")
                End If
            End Set
        End Property
        
        ''' <summary>
        ''' Raised once per effective change with the literal property name, as in the revive class.
        ''' </summary>
        Public Event PropertyChanged As System.ComponentModel.PropertyChangedEventHandler Implements System.ComponentModel.INotifyPropertyChanged.PropertyChanged
        
        ''' <summary>
        ''' Raising the event with no subscribers is a no-op, so deserializing through the setters
        ''' has no side effects until a handler is attached.
        ''' </summary>
        Protected Sub RaisePropertyChanged(ByVal propertyName As String)
            RaiseEvent PropertyChanged(Me, New System.ComponentModel.PropertyChangedEventArgs(propertyName))
        End Sub
    End Class
    
    ''' <summary>
    ''' Carries one turn macro record as the data contract mseBF3TurnMacroDto, with the same
    ''' property pattern. Its first six setting members have no Order, and only the last three carry
    ''' Orders 7 to 9.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Runtime.Serialization", "4.0.0.0"),  _
     System.Runtime.Serialization.DataContractAttribute(Name:="mseBF3TurnMacroDto", [Namespace]:="http://tempuri.org/"),  _
     System.SerializableAttribute()>  _
    Public Class mseBF3TurnMacroDto
        Inherits Object
        Implements System.Runtime.Serialization.IExtensibleDataObject, System.ComponentModel.INotifyPropertyChanged
        
        <System.NonSerializedAttribute()>  _
        Private extensionDataField As System.Runtime.Serialization.ExtensionDataObject
        
        ''' <summary>
        ''' OptionalField again lets an older binary stream without the key load, leaving DtoKey
        ''' Nothing.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private DtoKeyField As String
        
        Private IdField As Integer
        
        Private IdUserField As Integer
        
        Private Turn_ColorField As Integer
        
        Private Turn_KeyField As Integer
        
        Private Turn_isEnabledField As Boolean
        
        Private Turn_modeField As Integer
        
        Private Turn_Color_ONField As Boolean
        
        Private LightEffect_Turn_TypeField As Integer
        
        Private LightEffect_Turn_EnableField As Boolean
        
        ''' <summary>
        ''' Hidden from designers and exempt from change notification, like the ExtensionData
        ''' properties of the other two classes.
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
        ''' Omitted from output when Nothing; being unordered, it sorts ahead of Id ordinally.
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
        ''' Unordered members are written as DtoKey, Id, IdUser, Turn_Color, Turn_Key,
        ''' Turn_isEnabled, Turn_mode. Ordinal comparison ranks lowercase i and m after uppercase C
        ''' and K, which pushes the last two to the end of that run.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true)>  _
        Public Property Turn_Color() As Integer
            Get
                Return Me.Turn_ColorField
            End Get
            Set
                If (Me.Turn_ColorField.Equals(value) <> true) Then
                    Me.Turn_ColorField = value
                    Me.RaisePropertyChanged("Turn_Color")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true)>  _
        Public Property Turn_Key() As Integer
            Get
                Return Me.Turn_KeyField
            End Get
            Set
                If (Me.Turn_KeyField.Equals(value) <> true) Then
                    Me.Turn_KeyField = value
                    Me.RaisePropertyChanged("Turn_Key")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true)>  _
        Public Property Turn_isEnabled() As Boolean
            Get
                Return Me.Turn_isEnabledField
            End Get
            Set
                If (Me.Turn_isEnabledField.Equals(value) <> true) Then
                    Me.Turn_isEnabledField = value
                    Me.RaisePropertyChanged("Turn_isEnabled")
                End If
            End Set
        End Property
        
        ''' <summary>
        ''' Turn_mode is an unconstrained Integer; the setter accepts and serializes any value.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true)>  _
        Public Property Turn_mode() As Integer
            Get
                Return Me.Turn_modeField
            End Get
            Set
                If (Me.Turn_modeField.Equals(value) <> true) Then
                    Me.Turn_modeField = value
                    Me.RaisePropertyChanged("Turn_mode")
                End If
            End Set
        End Property
        
        ''' <summary>
        ''' Order 7 places this member after all seven unordered members, followed by
        ''' LightEffect_Turn_Type at 8 and LightEffect_Turn_Enable at 9.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true, Order:=7)>  _
        Public Property Turn_Color_ON() As Boolean
            Get
                Return Me.Turn_Color_ONField
            End Get
            Set
                If (Me.Turn_Color_ONField.Equals(value) <> true) Then
                    Me.Turn_Color_ONField = value
                    Me.RaisePropertyChanged("Turn_Color_ON")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true, Order:=8)>  _
        Public Property LightEffect_Turn_Type() As Integer
            Get
                Return Me.LightEffect_Turn_TypeField
            End Get
            Set
                If (Me.LightEffect_Turn_TypeField.Equals(value) <> true) Then
                    Me.LightEffect_Turn_TypeField = value
                    Me.RaisePropertyChanged("LightEffect_Turn_Type")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true, Order:=9)>  _
        Public Property LightEffect_Turn_Enable() As Boolean
            Get
                Return Me.LightEffect_Turn_EnableField
            End Get
            Set
                If (Me.LightEffect_Turn_EnableField.Equals(value) <> true) Then
                    Me.LightEffect_Turn_EnableField = value
                    Me.RaisePropertyChanged("LightEffect_Turn_Enable")
                End If
            End Set
        End Property
        
        Public Event PropertyChanged As System.ComponentModel.PropertyChangedEventHandler Implements System.ComponentModel.INotifyPropertyChanged.PropertyChanged
        
        ''' <summary>
        ''' Shared by every setter in this class; it builds a new PropertyChangedEventArgs per call
        ''' with the given name.
        ''' </summary>
        Protected Sub RaisePropertyChanged(ByVal propertyName As String)
            RaiseEvent PropertyChanged(Me, New System.ComponentModel.PropertyChangedEventArgs(propertyName))
        End Sub
    End Class
    
    ''' <summary>
    ''' Serializes as a list element named ArrayOfMseBFHMacroDto whose items each appear as an
    ''' element named mseBFHMacroDto. Inheriting List(Of mseBFHMacroDto) supplies all storage and
    ''' list operations. The class implements neither IExtensibleDataObject nor
    ''' INotifyPropertyChanged, so adding or removing items raises no change notification.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Runtime.Serialization", "4.0.0.0"),  _
     System.SerializableAttribute,  _
     System.Runtime.Serialization.CollectionDataContractAttribute(Name:="ArrayOfMseBFHMacroDto", [Namespace]:="http://tempuri.org/", ItemName:="mseBFHMacroDto")>  _
    Public Class ArrayOfMseBFHMacroDto
        Inherits System.Collections.Generic.List(Of mseBFHMacroDto)
        
    End Class
    
End Namespace
