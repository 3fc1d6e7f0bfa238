Namespace MseService

    ''' <summary>
    ''' Wire contract for the spotting macro settings. DataContract fixes the element name and XML
    ''' namespace the service expects, so renaming the class leaves the wire name unchanged.
    ''' Serializable also allows field-based runtime serialization, which reads the private fields
    ''' directly rather than the properties.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Runtime.Serialization", "4.0.0.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.Runtime.Serialization.DataContractAttribute(Name:="mseCombatArmsAutoSpotMacroDto", [Namespace]:="http://tempuri.org/")>  _
    Public Class mseCombatArmsAutoSpotMacroDto
        Inherits Object
        Implements System.Runtime.Serialization.IExtensibleDataObject, System.ComponentModel.INotifyPropertyChanged

        ''' <summary>
        ''' Holds elements the service sent that this class has no member for, so that sending the
        ''' object back returns them. NonSerialized keeps it out of field-based serialization, so
        ''' that path loses this data.
        ''' </summary>
        <System.NonSerializedAttribute()>  _
        Private extensionDataField As System.Runtime.Serialization.ExtensionDataObject

        ''' <summary>
        ''' OptionalField lets field-based deserialization accept a stream that lacks this field and
        ''' leave it Nothing instead of failing.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private DtoKeyField As String

        ''' <summary>
        ''' The backing fields below start at 0 or False until a setter or the deserializer assigns
        ''' them. The setters compare against these values, so assigning a default such as 0 to a
        ''' fresh object raises no event.
        ''' </summary>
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
        ''' Browsable(false) hides this plumbing property from property grids and designers that
        ''' list the object's members.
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
        ''' EmitDefaultValue false leaves the element out of the message while the key is Nothing.
        ''' Having no Order, it is written before every ordered member, ahead of AutoSpot_Delay_ms.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false)>  _
        Public Property DtoKey() As String
            Get
                Return Me.DtoKeyField
            End Get
            Set
                ' ReferenceEquals compares string identity, not text. Assigning a different
                ' instance holding the same characters still stores it and raises DtoKey.
                ' Assigning the very same instance, or Nothing over Nothing, raises nothing.
                If (Object.ReferenceEquals(Me.DtoKeyField, value) <> true) Then
                    Me.DtoKeyField = value
                    Me.RaisePropertyChanged("DtoKey")
                End If
            End Set
        End Property

        ''' <summary>
        ''' IsRequired makes deserialization fail if this element is missing from the message. Order
        ''' 1 to 11 fixes the element sequence the service expects, so reordering or renumbering
        ''' changes the contract.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true, Order:=1)>  _
        Public Property AutoSpot_Delay_ms() As Integer
            Get
                Return Me.AutoSpot_Delay_msField
            End Get
            Set
                ' Equals on the Integer skips unchanged values: setting 150 twice stores it and
                ' raises AutoSpot_Delay_ms once. Every setter below follows this compare, assign,
                ' then notify pattern.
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
                ' The key is kept as a plain Integer code. Nothing here checks its range, so any
                ' Int32 round-trips unchanged.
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
                ' The stored value is an Integer, not a flag. It is compared and raised like the
                ' other Integer members.
                If (Me.Autospot_PushField.Equals(value) <> true) Then
                    Me.Autospot_PushField = value
                    Me.RaisePropertyChanged("Autospot_Push")
                End If
            End Set
        End Property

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
        ''' The record's Id comes at Order 6, after the macro settings rather than first, so the
        ''' element order on the wire is not grouped by meaning.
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
        ''' IdUser ties the record to one user. Like every other member, its value is sent and
        ''' received unchecked.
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

        ''' <summary>
        ''' This flag and the type above are independent members. No setter changes one when the
        ''' other is set.
        ''' </summary>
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

        ''' <summary>
        ''' Order 11 makes this the last element written for the class.
        ''' </summary>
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
        ''' Listeners attach here to observe edits. When no handler is attached, RaiseEvent does
        ''' nothing, so the setters work without subscribers.
        ''' </summary>
        Public Event PropertyChanged As System.ComponentModel.PropertyChangedEventHandler Implements System.ComponentModel.INotifyPropertyChanged.PropertyChanged

        ''' <summary>
        ''' Called only after the field has been assigned, so a handler that reads the property sees
        ''' the new value. The name passed must match the property name exactly, or bound listeners
        ''' will not refresh.
        ''' </summary>
        Protected Sub RaisePropertyChanged(ByVal propertyName As String)
            RaiseEvent PropertyChanged(Me, New System.ComponentModel.PropertyChangedEventArgs(propertyName))
        End Sub
    End Class

    ''' <summary>
    ''' Wire contract for the turning macro settings, built on the same pattern as the spotting
    ''' record. Most of its members carry no Order, which changes how its elements are sequenced.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Runtime.Serialization", "4.0.0.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.Runtime.Serialization.DataContractAttribute(Name:="mseCombatArmsTurnMacroDto", [Namespace]:="http://tempuri.org/")>  _
    Public Class mseCombatArmsTurnMacroDto
        Inherits Object
        Implements System.Runtime.Serialization.IExtensibleDataObject, System.ComponentModel.INotifyPropertyChanged

        ''' <summary>
        ''' The same round-trip store for unknown elements as in the spotting record. It is also
        ''' skipped by field-based serialization.
        ''' </summary>
        <System.NonSerializedAttribute()>  _
        Private extensionDataField As System.Runtime.Serialization.ExtensionDataObject

        ''' <summary>
        ''' OptionalField again tolerates streams that lack the key when field-based deserialization
        ''' is used.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private DtoKeyField As String

        Private IdField As Integer

        Private IdUserField As Integer

        Private Turn_ColorField As Integer

        Private Turn_KeyField As Integer

        Private Turn_isEnabledField As Boolean

        ''' <summary>
        ''' The mode is stored as an Integer. No value range is enforced here.
        ''' </summary>
        Private Turn_modeField As Integer

        Private Turn_Color_ONField As Boolean

        Private LightEffect_Turn_TypeField As Integer

        Private LightEffect_Turn_EnableField As Boolean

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
        ''' EmitDefaultValue false omits the key while it is Nothing. With no Order, it joins the
        ''' unordered group that is written first.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false)>  _
        Public Property DtoKey() As String
            Get
                Return Me.DtoKeyField
            End Get
            Set
                ' This setter uses the same identity compare as the spotting record's DtoKey. An
                ' equal string from a different instance still raises DtoKey.
                If (Object.ReferenceEquals(Me.DtoKeyField, value) <> true) Then
                    Me.DtoKeyField = value
                    Me.RaisePropertyChanged("DtoKey")
                End If
            End Set
        End Property

        ''' <summary>
        ''' Members without Order, from DtoKey through Turn_mode, are serialized first in
        ''' alphabetical order. For example, DtoKey, Id and IdUser come before the Turn_ members.
        ''' After them come the members ordered 7, 8 and 9.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true)>  _
        Public Property Id() As Integer
            Get
                Return Me.IdField
            End Get
            Set
                ' Like every setter here, it assigns and notifies only when the value differs from
                ' the stored one.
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

        ''' <summary>
        ''' IsRequired without Order: the element must be present, and its position comes from
        ''' alphabetical sorting among the unordered members.
        ''' </summary>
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
        ''' Order 7 places this after all unordered members. Adding an Order to any of them, or
        ''' renaming one, would move elements on the wire.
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

        ''' <summary>
        ''' Order 8 puts the light effect type after Turn_Color_ON and before its enable flag at
        ''' Order 9.
        ''' </summary>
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

        ''' <summary>
        ''' Order 9 makes this the final element. A missing element fails deserialization because
        ''' IsRequired is set.
        ''' </summary>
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

        ''' <summary>
        ''' The same change event as on the spotting record. One object can carry several
        ''' independent subscribers.
        ''' </summary>
        Public Event PropertyChanged As System.ComponentModel.PropertyChangedEventHandler Implements System.ComponentModel.INotifyPropertyChanged.PropertyChanged

        ''' <summary>
        ''' Raised only from the setters, once per actual change. During deserialization the setters
        ''' run too, so listeners already attached would see each non-default value arrive.
        ''' </summary>
        Protected Sub RaisePropertyChanged(ByVal propertyName As String)
            RaiseEvent PropertyChanged(Me, New System.ComponentModel.PropertyChangedEventArgs(propertyName))
        End Sub
    End Class
End Namespace
