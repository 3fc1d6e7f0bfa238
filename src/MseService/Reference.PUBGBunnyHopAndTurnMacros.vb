Option Strict On
Option Explicit On


Namespace MseService
    
    ''' <summary>
    ''' Holds one user's repeated-jump macro settings. Every property setter stores the value and
    ''' raises PropertyChanged only when the new value differs from the stored one, so bound
    ''' controls refresh without redundant notifications. Members without an Order (DtoKey, Id,
    ''' IdUser) are written first, and the rest follow in their Order values 3 to 9, so reordering
    ''' those numbers changes the message layout.
    ''' </summary>
    <System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Runtime.Serialization", "4.0.0.0"),  _
     System.Runtime.Serialization.DataContractAttribute(Name:="msePUBGBunnyHopDto", [Namespace]:="http://tempuri.org/")>  _
    Public Class msePUBGBunnyHopDto
        Inherits Object
        Implements System.Runtime.Serialization.IExtensibleDataObject, System.ComponentModel.INotifyPropertyChanged
        
        ''' <summary>
        ''' Keeps any message elements this class does not declare, so that a record read from the
        ''' service and sent back still carries them. NonSerialized leaves the field out of binary
        ''' serialization of the class.
        ''' </summary>
        <System.NonSerializedAttribute()>  _
        Private extensionDataField As System.Runtime.Serialization.ExtensionDataObject
        
        ''' <summary>
        ''' OptionalField lets binary deserialization of a stream that lacks this field succeed,
        ''' leaving DtoKey as Nothing instead of failing.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private DtoKeyField As String
        
        ''' <summary>
        ''' Id and IdUser are both marked required in the contract, so a message without either
        ''' element fails to deserialize rather than defaulting to 0.
        ''' </summary>
        Private IdField As Integer
        
        Private IdUserField As Integer
        
        ''' <summary>
        ''' The trigger key is kept as a plain Integer; nothing here limits its range or checks what
        ''' it maps to.
        ''' </summary>
        Private BunnyHop_KeyField As Integer
        
        Private BunnyHop_isEnabledField As Boolean
        
        ''' <summary>
        ''' The colour is a single Integer, and its encoding is not defined in this class.
        ''' </summary>
        Private BunnyHop_ColorField As Integer
        
        Private BunnyHop_DelayField As Integer
        
        Private BunnyHop_Color_ONField As Boolean
        
        Private LightEffect_BunnyHop_TypeField As Integer
        
        Private LightEffect_BunnyHop_EnableField As Boolean
        
        ''' <summary>
        ''' Browsable false keeps this bookkeeping member out of property grids and designer views
        ''' of the record.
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
        ''' With EmitDefaultValue false, a DtoKey of Nothing is left out of the outgoing message
        ''' entirely rather than written as an empty or nil element.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false)>  _
        Public Property DtoKey() As String
            Get
                Return Me.DtoKeyField
            End Get
            Set
                ' This compares references, not text. Assigning a different String instance with
                ' the same characters still counts as a change and raises the event. Assigning
                ' Nothing when the key is already Nothing raises nothing.
                If (Object.ReferenceEquals(Me.DtoKeyField, value) <> true) Then
                    Me.DtoKeyField = value
                    Me.RaisePropertyChanged("DtoKey")
                End If
            End Set
        End Property
        
        ''' <summary>
        ''' Being required and a value type, Id is always written, so 0 goes on the wire as 0 rather
        ''' than being omitted.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true)>  _
        Public Property Id() As Integer
            Get
                Return Me.IdField
            End Get
            Set
                ' The value comparison makes repeated assignments quiet. For example, setting Id
                ' to 5 on a record that already holds 5 raises no event.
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
        ''' Order 3 makes this the first element after the unordered members. Each later member
        ''' takes the next number, up to 9.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true, Order:=3)>  _
        Public Property BunnyHop_Key() As Integer
            Get
                Return Me.BunnyHop_KeyField
            End Get
            Set
                If (Me.BunnyHop_KeyField.Equals(value) <> true) Then
                    Me.BunnyHop_KeyField = value
                    Me.RaisePropertyChanged("BunnyHop_Key")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true, Order:=4)>  _
        Public Property BunnyHop_isEnabled() As Boolean
            Get
                Return Me.BunnyHop_isEnabledField
            End Get
            Set
                ' The event fires only on a real toggle. Setting True twice in a row notifies
                ' once.
                If (Me.BunnyHop_isEnabledField.Equals(value) <> true) Then
                    Me.BunnyHop_isEnabledField = value
                    Me.RaisePropertyChanged("BunnyHop_isEnabled")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true, Order:=5)>  _
        Public Property BunnyHop_Color() As Integer
            Get
                Return Me.BunnyHop_ColorField
            End Get
            Set
                If (Me.BunnyHop_ColorField.Equals(value) <> true) Then
                    Me.BunnyHop_ColorField = value
                    Me.RaisePropertyChanged("BunnyHop_Color")
                End If
            End Set
        End Property
        
        ''' <summary>
        ''' No bounds are enforced here. Zero or negative delays are stored and sent exactly as
        ''' given.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true, Order:=6)>  _
        Public Property BunnyHop_Delay() As Integer
            Get
                Return Me.BunnyHop_DelayField
            End Get
            Set
                If (Me.BunnyHop_DelayField.Equals(value) <> true) Then
                    Me.BunnyHop_DelayField = value
                    Me.RaisePropertyChanged("BunnyHop_Delay")
                End If
            End Set
        End Property
        
        ''' <summary>
        ''' This flag sits apart from BunnyHop_Color, so the stored colour value survives while the
        ''' flag is False.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true, Order:=7)>  _
        Public Property BunnyHop_Color_ON() As Boolean
            Get
                Return Me.BunnyHop_Color_ONField
            End Get
            Set
                If (Me.BunnyHop_Color_ONField.Equals(value) <> true) Then
                    Me.BunnyHop_Color_ONField = value
                    Me.RaisePropertyChanged("BunnyHop_Color_ON")
                End If
            End Set
        End Property
        
        ''' <summary>
        ''' The effect type is an unvalidated Integer, and what each number selects is not defined
        ''' in this class.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true, Order:=8)>  _
        Public Property LightEffect_BunnyHop_Type() As Integer
            Get
                Return Me.LightEffect_BunnyHop_TypeField
            End Get
            Set
                If (Me.LightEffect_BunnyHop_TypeField.Equals(value) <> true) Then
                    Me.LightEffect_BunnyHop_TypeField = value
                    Me.RaisePropertyChanged("LightEffect_BunnyHop_Type")
                End If
            End Set
        End Property
        
        ''' <summary>
        ''' Last in the contract order, at 9. A new member added after it needs a higher Order to
        ''' stay at the end.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true, Order:=9)>  _
        Public Property LightEffect_BunnyHop_Enable() As Boolean
            Get
                Return Me.LightEffect_BunnyHop_EnableField
            End Get
            Set
                If (Me.LightEffect_BunnyHop_EnableField.Equals(value) <> true) Then
                    Me.LightEffect_BunnyHop_EnableField = value
                    Me.RaisePropertyChanged("LightEffect_BunnyHop_Enable")
                End If
            End Set
        End Property
        
        ''' <summary>
        ''' Data-binding code subscribes here. A setter raises it only after the backing field
        ''' already holds the new value, so a handler that reads the property sees the update.
        ''' </summary>
        Public Event PropertyChanged As System.ComponentModel.PropertyChangedEventHandler Implements System.ComponentModel.INotifyPropertyChanged.PropertyChanged
        
        ''' <summary>
        ''' The sender is always this record, and the argument carries the property name as a
        ''' literal string. Renaming a property without updating its literal makes bindings miss the
        ''' change. When nothing is subscribed, RaiseEvent does nothing.
        ''' </summary>
        Protected Sub RaisePropertyChanged(ByVal propertyName As String)
            RaiseEvent PropertyChanged(Me, New System.ComponentModel.PropertyChangedEventArgs(propertyName))
        End Sub
    End Class
    
    '''<summary>
    '''msePUBGTurnMacroDto
    '''</summary>
    <System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Runtime.Serialization", "4.0.0.0"),  _
     System.Runtime.Serialization.DataContractAttribute(Name:="msePUBGTurnMacroDto", [Namespace]:="http://tempuri.org/")>  _
    Public Class msePUBGTurnMacroDto
        Inherits Object
        Implements System.Runtime.Serialization.IExtensibleDataObject, System.ComponentModel.INotifyPropertyChanged
        
        ''' <summary>
        ''' Holds the turn macro settings with the same change-only notification pattern. No member
        ''' sets an Order, so the serializer writes them sorted by name: DtoKey, Id, IdUser, the two
        ''' LightEffect_Turn members, then the Turn_ members. The fields below are declared in that
        ''' same order.
        ''' </summary>
        <System.NonSerializedAttribute()>  _
        Private extensionDataField As System.Runtime.Serialization.ExtensionDataObject
        
        ''' <summary>
        ''' OptionalField lets older binary streams without a DtoKey load, leaving it as Nothing.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private DtoKeyField As String
        
        ''' <summary>
        ''' Id and IdUser are required contract members here too, so a message missing either one is
        ''' rejected when it is read.
        ''' </summary>
        Private IdField As Integer
        
        Private IdUserField As Integer
        
        Private LightEffect_Turn_EnableField As Boolean
        
        Private LightEffect_Turn_TypeField As Integer
        
        Private Turn_ColorField As Integer
        
        Private Turn_Color_ONField As Boolean
        
        Private Turn_KeyField As Integer
        
        Private Turn_isEnabledField As Boolean
        
        ''' <summary>
        ''' Turn_mode is kept as an Integer, and its valid values are not defined in this class.
        ''' </summary>
        Private Turn_modeField As Integer
        
        ''' <summary>
        ''' Unknown incoming elements land here, so a received record sent back to the service keeps
        ''' them.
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
        ''' A DtoKey of Nothing is omitted from the message instead of being sent as an empty
        ''' element.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false)>  _
        Public Property DtoKey() As String
            Get
                Return Me.DtoKeyField
            End Get
            Set
                ' Reference comparison means an equal string held in a different instance still
                ' raises DtoKey.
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
        ''' Every remaining Turn member is required. A missing element in a received message makes
        ''' deserialization throw.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true)>  _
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
        ''' Changing this effect type raises a notification only when the number actually differs.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true)>  _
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
        
        ''' <summary>
        ''' Toggling this flag leaves Turn_Color untouched, so switching it back on restores the
        ''' earlier colour.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true)>  _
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
        ''' The key code is stored exactly as given, with no range check.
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
        
        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true)>  _
        Public Property Turn_isEnabled() As Boolean
            Get
                Return Me.Turn_isEnabledField
            End Get
            Set
                ' Repeating the same Boolean raises nothing, which keeps bound checkboxes from
                ' looping on their own updates.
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
                ' Any Integer is accepted. For example, setting 2 over a stored 2 is a no-op with
                ' no event.
                If (Me.Turn_modeField.Equals(value) <> true) Then
                    Me.Turn_modeField = value
                    Me.RaisePropertyChanged("Turn_mode")
                End If
            End Set
        End Property
        
        ''' <summary>
        ''' This is the binding hook. It fires only after the backing field has been updated.
        ''' </summary>
        Public Event PropertyChanged As System.ComponentModel.PropertyChangedEventHandler Implements System.ComponentModel.INotifyPropertyChanged.PropertyChanged
        
        ''' <summary>
        ''' The names passed in must match the property names exactly, or bound controls will not
        ''' refresh. With no subscribers the call does nothing.
        ''' </summary>
        Protected Sub RaisePropertyChanged(ByVal propertyName As String)
            RaiseEvent PropertyChanged(Me, New System.ComponentModel.PropertyChangedEventArgs(propertyName))
        End Sub
    End Class
End Namespace
