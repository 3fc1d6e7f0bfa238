Option Strict On
Option Explicit On

Imports System.ComponentModel
Imports System.Runtime.Serialization


Namespace MseService
    
    ''' <summary>
    ''' Data contract for one user's auto-spot macro settings. The contract Name fixes the XML
    ''' element name, so renaming the VB class leaves the wire format unchanged, while changing Name
    ''' breaks the exchange with the service. Serializable also lets binary formatters write the
    ''' object, and DebuggerStepThrough makes the debugger step over these accessors.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Runtime.Serialization", "4.0.0.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.Runtime.Serialization.DataContractAttribute(Name:="mseBF1AutoSpotMacroDto", [Namespace]:="http://tempuri.org/")>  _
    Public Class mseBF1AutoSpotMacroDto
        Inherits Object
        Implements System.Runtime.Serialization.IExtensibleDataObject, System.ComponentModel.INotifyPropertyChanged
        
        ''' <summary>
        ''' NonSerialized keeps this field out of binary serialization. The data contract serializer
        ''' reaches unknown members through the ExtensionData property instead of through this
        ''' field.
        ''' </summary>
        <System.NonSerializedAttribute()>  _
        Private extensionDataField As System.Runtime.Serialization.ExtensionDataObject
        
        ''' <summary>
        ''' OptionalField lets binary deserialization accept a stream that lacks this field. The
        ''' field is then left as Nothing instead of failing.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private DtoKeyField As String
        
        ''' <summary>
        ''' Every value field starts at 0 or False on a new instance. Because the members are
        ''' required, those defaults are sent as real values rather than left out.
        ''' </summary>
        Private IdField As Integer
        
        Private IdUserField As Integer
        
        Private AutoSpot_KeyField As Integer
        
        Private AutoSpot_Delay_msField As Integer
        
        Private Autospot_PushField As Integer
        
        Private Autospot_onZoomField As Boolean
        
        Private Autospot_ColorField As Integer
        
        Private Autospot_isEnabledField As Boolean
        
        Private Autospot_Color_ONField As Boolean
        
        Private LightEffect_Autospot_EnableField As Boolean
        
        Private LightEffect_Autospot_TypeField As Integer
        
        ''' <summary>
        ''' Holds any elements the service sent that this contract does not declare, so sending the
        ''' same object back returns them unchanged. Browsable(False) hides it from property grids.
        ''' Unlike every other property, setting it raises no PropertyChanged.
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
        ''' EmitDefaultValue False drops the element from the output when the key is Nothing.
        ''' Without IsRequired, a reply that lacks it simply deserializes to Nothing.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false)>  _
        Public Property DtoKey() As String
            Get
                Return Me.DtoKeyField
            End Get
            Set
                ' The check compares references, not text. A different String instance with the
                ' same characters still counts as a change and raises the event, while assigning
                ' Nothing over Nothing stays silent.
                If (Object.ReferenceEquals(Me.DtoKeyField, value) <> true) Then
                    Me.DtoKeyField = value
                    Me.RaisePropertyChanged("DtoKey")
                End If
            End Set
        End Property
        
        ''' <summary>
        ''' IsRequired makes deserialization throw a SerializationException when the element is
        ''' missing. Members without an Order come first in the XML, sorted by ordinal name
        ''' comparison, which gives DtoKey, Id, IdUser.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true)>  _
        Public Property Id() As Integer
            Get
                Return Me.IdField
            End Get
            Set
                ' Writing only when the value differs makes a repeated assignment silent. A
                ' listener that writes the same value back therefore does not trigger another
                ' notification.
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
        ''' Ordered members follow the unordered ones in ascending Order. Only the relative order
        ''' matters, so AutoSpot_Key at Order 3 is the fourth element when DtoKey is present and the
        ''' third when it is omitted. Incoming XML must keep this sequence, because an out-of-place
        ''' required element is not matched and deserialization fails.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true, Order:=3)>  _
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
        ''' The delay is a plain Integer with no range check. Zero or negative values are stored and
        ''' passed to listeners as they are.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true, Order:=4)>  _
        Public Property AutoSpot_Delay_ms() As Integer
            Get
                Return Me.AutoSpot_Delay_msField
            End Get
            Set
                If (Me.AutoSpot_Delay_msField.Equals(value) <> true) Then
                    Me.AutoSpot_Delay_msField = value
                    Me.RaisePropertyChanged("AutoSpot_Delay_ms")
                End If
            End Set
        End Property
        
        ''' <summary>
        ''' No validation is done here. Any Integer the caller or the service supplies is kept.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true, Order:=5)>  _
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
        ''' Boolean.Equals compares values, so only a real flip from False to True or back raises
        ''' the event.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true, Order:=6)>  _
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
        ''' The colour is held as a single Integer. This class does not split it into channels or
        ''' check it in any way.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true, Order:=7)>  _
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
        
        ''' <summary>
        ''' Order 8 places this flag after the colour value and before the colour switch on the
        ''' wire. Swapping Order numbers reorders the elements the service must send.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true, Order:=8)>  _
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
        
        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true, Order:=9)>  _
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
        ''' The lighting-effect switch is stored independently of Autospot_isEnabled. No setter here
        ''' keeps the two flags consistent.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true, Order:=10)>  _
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
        
        ''' <summary>
        ''' Last element of the contract at Order 11. Any Integer is accepted without a check.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true, Order:=11)>  _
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
        ''' Handlers run synchronously on the thread that calls the setter, before the setter
        ''' returns.
        ''' </summary>
        Public Event PropertyChanged As System.ComponentModel.PropertyChangedEventHandler Implements System.ComponentModel.INotifyPropertyChanged.PropertyChanged
        
        ''' <summary>
        ''' The name passed must match the property name exactly, or bound listeners refresh the
        ''' wrong value or none. Renaming a property without updating its string leaves listeners
        ''' watching the old name. The method is Protected, so derived types can raise the event
        ''' too.
        ''' </summary>
        Protected Sub RaisePropertyChanged(ByVal propertyName As String)
            ' RaiseEvent does nothing when no handler is attached. Deserialization assigns through
            ' these setters, so it raises events as well, but a freshly built object has no
            ' handlers yet.
            RaiseEvent PropertyChanged(Me, New System.ComponentModel.PropertyChangedEventArgs(propertyName))
        End Sub
    End Class
    
    ''' <summary>
    ''' Data contract for the turn macro. It keeps the same DtoKey, Id and IdUser members, extension
    ''' data and change-notification rules as the auto-spot contract; only the macro fields and
    ''' their Order values differ.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Runtime.Serialization", "4.0.0.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.Runtime.Serialization.DataContractAttribute(Name:="mseBF1TurnMacroDto", [Namespace]:="http://tempuri.org/")>  _
    Public Class mseBF1TurnMacroDto
        Inherits Object
        Implements System.Runtime.Serialization.IExtensibleDataObject, System.ComponentModel.INotifyPropertyChanged
        
        ''' <summary>
        ''' Excluded from binary serialization. Data contract round trips fill it through
        ''' ExtensionData.
        ''' </summary>
        <System.NonSerializedAttribute()>  _
        Private extensionDataField As System.Runtime.Serialization.ExtensionDataObject
        
        ''' <summary>
        ''' Lets binary deserialization of an older stream without this field succeed, leaving it
        ''' Nothing.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private DtoKeyField As String
        
        Private IdField As Integer
        
        Private IdUserField As Integer
        
        Private Turn_KeyField As Integer
        
        Private Turn_modeField As Integer
        
        Private Turn_isEnabledField As Boolean
        
        Private Turn_ColorField As Integer
        
        Private Turn_Color_ONField As Boolean
        
        Private LightEffect_Turn_EnableField As Boolean
        
        Private LightEffect_Turn_TypeField As Integer
        
        ''' <summary>
        ''' Carries undeclared incoming elements back out unchanged. Setting it raises no event.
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
        ''' Omitted from the XML when Nothing and not required on input.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false)>  _
        Public Property DtoKey() As String
            Get
                Return Me.DtoKeyField
            End Get
            Set
                ' A reference comparison, so an equal but distinct string instance still raises
                ' the event.
                If (Object.ReferenceEquals(Me.DtoKeyField, value) <> true) Then
                    Me.DtoKeyField = value
                    Me.RaisePropertyChanged("DtoKey")
                End If
            End Set
        End Property
        
        ''' <summary>
        ''' Required on input: a missing element makes deserialization throw.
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
        ''' Turn_Key and Turn_mode have no Order, so they join the unordered group, sorted ordinally
        ''' as DtoKey, Id, IdUser, Turn_Key, Turn_mode. Turn_Key sorts first because uppercase K
        ''' comes before lowercase m.
        ''' </summary>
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
        ''' The mode is an Integer with no range check. Any value is stored and reported to
        ''' listeners.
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
        ''' Ordered members start at 5 and run to 9, so a full message continues Turn_mode,
        ''' Turn_isEnabled, Turn_Color, Turn_Color_ON, LightEffect_Turn_Enable,
        ''' LightEffect_Turn_Type.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true, Order:=5)>  _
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
        ''' The colour is held as one Integer with no check on its value.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true, Order:=6)>  _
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
        
        ''' <summary>
        ''' The colour switch is independent of Turn_Color. Either can change without the other.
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
        ''' Stored separately from Turn_isEnabled. Nothing here ties the two flags together.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true, Order:=8)>  _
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
        ''' Final element at Order 9. Any Integer is accepted.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true, Order:=9)>  _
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
        ''' Listeners receive the changed property's name and run on the setter's thread.
        ''' </summary>
        Public Event PropertyChanged As System.ComponentModel.PropertyChangedEventHandler Implements System.ComponentModel.INotifyPropertyChanged.PropertyChanged
        
        ''' <summary>
        ''' The string must equal the property name for bindings to pick up the new value.
        ''' </summary>
        Protected Sub RaisePropertyChanged(ByVal propertyName As String)
            ' Does nothing when no handler is attached, so setters can be used during
            ' deserialization without listeners.
            RaiseEvent PropertyChanged(Me, New System.ComponentModel.PropertyChangedEventArgs(propertyName))
        End Sub
    End Class
    
End Namespace
