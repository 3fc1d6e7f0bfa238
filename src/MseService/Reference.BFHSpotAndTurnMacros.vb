Option Strict On
Option Explicit On


Namespace MseService
    
    ''' <summary>
    ''' Auto-spot settings record carried to and from the service. The DataContract name and
    ''' namespace set the XML names the serializer reads and writes, so renaming the class leaves
    ''' the wire format alone, while editing the attribute stops it matching the service. Every
    ''' setter compares before storing and raises PropertyChanged only on a real change. When
    ''' reading, the serializer builds the object without running a constructor and then calls these
    ''' setters, so the events fire before anyone could have subscribed.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Runtime.Serialization", "4.0.0.0"),  _
     System.Runtime.Serialization.DataContractAttribute(Name:="mseBFHAutoSpotMacroDto", [Namespace]:="http://tempuri.org/"),  _
     System.SerializableAttribute()>  _
    Public Class mseBFHAutoSpotMacroDto
        Inherits Object
        Implements System.Runtime.Serialization.IExtensibleDataObject, System.ComponentModel.INotifyPropertyChanged
        
        ''' <summary>
        ''' Holds XML elements that arrived from the service but match no member here. The
        ''' serializer fills it on read and writes it back on the next send, so values this client
        ''' does not know survive a round trip. NonSerialized keeps it out of the binary
        ''' serialization that SerializableAttribute enables.
        ''' </summary>
        <System.NonSerializedAttribute()>  _
        Private extensionDataField As System.Runtime.Serialization.ExtensionDataObject
        
        ''' <summary>
        ''' OptionalField lets binary deserialization of a stream that lacks this field succeed,
        ''' leaving the key Nothing instead of failing.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private DtoKeyField As String
        
        ''' <summary>
        ''' The remaining backing fields carry no attributes. Data-contract serialization reaches
        ''' them only through the DataMember properties, and a new record starts with 0 or False in
        ''' each.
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
        
        '''<summary>
        '''Gets or sets the value that associates a data-contract type with extension data.
        '''</summary>
        Public Property ExtensionData() As System.Runtime.Serialization.ExtensionDataObject Implements System.Runtime.Serialization.IExtensibleDataObject.ExtensionData
            Get
                Return Me.extensionDataField
            End Get
            Set
                ' Assigned by the serializer while reading. Unlike the data properties, it raises
                ' no PropertyChanged.
                Me.extensionDataField = value
            End Set
        End Property
        
        ''' <summary>
        ''' EmitDefaultValue false drops the element from outgoing XML while the key is Nothing.
        ''' Because it is not required, an incoming message without it leaves the key Nothing.
        ''' Having no Order, it is written before all numbered members.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false)>  _
        Public Property DtoKey() As String
            Get
                Return Me.DtoKeyField
            End Get
            Set
                ' Compares references, not text. A new string with the same characters still
                ' counts as a change and raises the event, while Nothing over Nothing raises
                ' nothing.
                If (Object.ReferenceEquals(Me.DtoKeyField, value) <> true) Then
                    Me.DtoKeyField = value
                    Me.RaisePropertyChanged("DtoKey")
                End If
            End Set
        End Property
        
        ''' <summary>
        ''' IsRequired makes reading fail with a SerializationException when the element is missing,
        ''' rather than leaving 0. Order fixes its place, first after DtoKey. Changing any Order
        ''' value reorders the XML and can break reading of messages from the service.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true, Order:=1)>  _
        Public Property AutoSpot_Delay_ms() As Integer
            Get
                Return Me.AutoSpot_Delay_msField
            End Get
            Set
                ' Value comparison: setting 250 when 250 is stored does nothing, while 250 to 300
                ' stores 300 and raises one event named AutoSpot_Delay_ms. The same pattern holds
                ' in every Integer and Boolean setter below.
                If (Me.AutoSpot_Delay_msField.Equals(value) <> true) Then
                    Me.AutoSpot_Delay_msField = value
                    ' The string must match the property name exactly, since listeners identify
                    ' the changed property by it. Nothing checks it against the property.
                    Me.RaisePropertyChanged("AutoSpot_Delay_ms")
                End If
            End Set
        End Property
        
        ''' <summary>
        ''' Order 2. Like every Integer here, any value, negatives included, is stored without a
        ''' range check.
        ''' </summary>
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
        
        ''' <summary>
        ''' Order 3, stored as a plain Integer with no range check.
        ''' </summary>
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
        ''' Order 5. Only a flip between True and False reports a change.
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
        ''' Id and IdUser come sixth and seventh in the XML despite their names, because Order
        ''' rather than name governs numbered members.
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
        ''' Order 8. The light-effect pair follows the macro values in the XML.
        ''' </summary>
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
        
        ''' <summary>
        ''' Order 11, the last element written.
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
        ''' With no handler attached, RaiseEvent does nothing, so setters work on a fresh record.
        ''' </summary>
        Public Event PropertyChanged As Global.System.ComponentModel.PropertyChangedEventHandler Implements Global.System.ComponentModel.INotifyPropertyChanged.PropertyChanged
        
        ''' <summary>
        ''' Raises the event synchronously, so handlers run on the setter's thread before the setter
        ''' returns. An exception from a handler comes out of the setter after the new value is
        ''' already stored. It is Protected so a derived class can report its own properties.
        ''' </summary>
        Protected Sub RaisePropertyChanged(ByVal propertyName As String)
            RaiseEvent PropertyChanged(Me, New Global.System.ComponentModel.PropertyChangedEventArgs(propertyName))
        End Sub
    End Class
    
    ''' <summary>
    ''' Turn-macro settings record, with the same change reporting and round-trip support as the
    ''' auto-spot record. Only its last three members carry Order. The XML therefore holds DtoKey,
    ''' Id, IdUser and the four Turn members without Order first, in name order, and then
    ''' Turn_Color_ON, LightEffect_Turn_Type and LightEffect_Turn_Enable as 7, 8 and 9.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Runtime.Serialization", "4.0.0.0"),  _
     System.Runtime.Serialization.DataContractAttribute(Name:="mseBFHTurnMacroDto", [Namespace]:="http://tempuri.org/"),  _
     System.SerializableAttribute()>  _
    Public Class mseBFHTurnMacroDto
        Inherits Object
        Implements System.Runtime.Serialization.IExtensibleDataObject, System.ComponentModel.INotifyPropertyChanged
        
        ''' <summary>
        ''' Same role as in the auto-spot record: keeps unmatched incoming elements for the next
        ''' send and stays out of binary serialization.
        ''' </summary>
        <System.NonSerializedAttribute()>  _
        Private extensionDataField As System.Runtime.Serialization.ExtensionDataObject
        
        ''' <summary>
        ''' Optional for binary deserialization, so a stream without it leaves the key Nothing.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private DtoKeyField As String
        
        ''' <summary>
        ''' Plain backing fields. A new record starts with 0 or False until a setter or the
        ''' serializer assigns them.
        ''' </summary>
        Private IdField As Integer
        
        Private IdUserField As Integer
        
        Private Turn_ColorField As Integer
        
        Private Turn_KeyField As Integer
        
        Private Turn_isEnabledField As Boolean
        
        Private Turn_modeField As Integer
        
        Private Turn_Color_ONField As Boolean
        
        Private LightEffect_Turn_TypeField As Integer
        
        Private LightEffect_Turn_EnableField As Boolean
        
        '''<summary>
        '''Gets or sets the value that associates a data-contract type with extension data.
        '''</summary>
        Public Property ExtensionData() As System.Runtime.Serialization.ExtensionDataObject Implements System.Runtime.Serialization.IExtensibleDataObject.ExtensionData
            Get
                Return Me.extensionDataField
            End Get
            Set
                Me.extensionDataField = value
            End Set
        End Property
        
        ''' <summary>
        ''' Omitted from outgoing XML while Nothing, and never required on read.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false)>  _
        Public Property DtoKey() As String
            Get
                Return Me.DtoKeyField
            End Get
            Set
                ' Reference comparison, as in the auto-spot record: an equal but distinct string
                ' still raises DtoKey.
                If (Object.ReferenceEquals(Me.DtoKeyField, value) <> true) Then
                    Me.DtoKeyField = value
                    Me.RaisePropertyChanged("DtoKey")
                End If
            End Set
        End Property
        
        ''' <summary>
        ''' Required with no Order, so it sits among the unnumbered members sorted by name. Renaming
        ''' the property both renames and moves its element.
        ''' </summary>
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
        ''' Stored unchecked, and 0 until set.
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
        
        ''' <summary>
        ''' True over True raises nothing; only an actual flip reports Turn_isEnabled.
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
        
        ''' <summary>
        ''' Turn_mode is an Integer without a range check. Setting the same mode twice raises the
        ''' event at most once.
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
        ''' Order 7 places this after all unnumbered members. The number need not continue from
        ''' their count.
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
        ''' Order 8, written between Turn_Color_ON and LightEffect_Turn_Enable.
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
        ''' Order 9, the last element written.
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
        ''' As in the auto-spot record, raising with no handler attached does nothing.
        ''' </summary>
        Public Event PropertyChanged As Global.System.ComponentModel.PropertyChangedEventHandler Implements Global.System.ComponentModel.INotifyPropertyChanged.PropertyChanged
        
        ''' <summary>
        ''' Handlers run synchronously before the setter returns, after the backing field has
        ''' already changed.
        ''' </summary>
        Protected Sub RaisePropertyChanged(ByVal propertyName As String)
            RaiseEvent PropertyChanged(Me, New Global.System.ComponentModel.PropertyChangedEventArgs(propertyName))
        End Sub
    End Class
End Namespace
