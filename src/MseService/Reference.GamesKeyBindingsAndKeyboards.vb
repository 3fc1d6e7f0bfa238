Namespace MseService

    ''' <summary>
    ''' Collection contract for games: it is read and written as one collection element with each
    ''' game under the item name given here, so a reply that uses another item name yields no
    ''' entries. Since it inherits List(Of mseGameDto) and adds nothing, callers use the ordinary
    ''' list members such as Add, Count and indexing.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Runtime.Serialization", "4.0.0.0"), _
     System.Diagnostics.DebuggerStepThroughAttribute(), _
     System.SerializableAttribute(), _
     System.Runtime.Serialization.CollectionDataContractAttribute(Name:="ArrayOfMseGameDto", [Namespace]:="http://tempuri.org/", ItemName:="mseGameDto")> _
    Public Class ArrayOfMseGameDto
        Inherits System.Collections.Generic.List(Of mseGameDto)

    End Class

    ''' <summary>
    ''' The serializer writes members that have no Order first, sorted by name (DtoKey, then Id),
    ''' then the rest by ascending Order, from GameName at 2 to mseKeyBindings at 10. It expects
    ''' them in that same sequence when reading. An element that arrives out of place is not bound
    ''' to its property and goes into ExtensionData instead, and a required member skipped that way
    ''' makes the read fail.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Runtime.Serialization", "4.0.0.0"), _
     System.Diagnostics.DebuggerStepThroughAttribute(), _
     System.SerializableAttribute(), _
     System.Runtime.Serialization.DataContractAttribute(Name:="mseGameDto", [Namespace]:="http://tempuri.org/")> _
    Public Class mseGameDto
        Inherits Object
        Implements System.Runtime.Serialization.IExtensibleDataObject, System.ComponentModel.INotifyPropertyChanged

        ''' <summary>
        ''' NonSerialized keeps the extension data out of binary serialization under the
        ''' Serializable attribute. It survives only the data-contract path, so after a binary round
        ''' trip ExtensionData is Nothing.
        ''' </summary>
        <System.NonSerializedAttribute()> _
        Private extensionDataField As System.Runtime.Serialization.ExtensionDataObject

        ''' <summary>
        ''' OptionalField lets a binary stream that lacks this field still deserialize, leaving the
        ''' field Nothing. Fields without it, such as IdField or UpdatedToField, must be present in
        ''' such a stream.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()> _
        Private DtoKeyField As String

        Private IdField As Integer

        <System.Runtime.Serialization.OptionalFieldAttribute()> _
        Private GameNameField As String

        <System.Runtime.Serialization.OptionalFieldAttribute()> _
        Private Skin_CoverField As String

        <System.Runtime.Serialization.OptionalFieldAttribute()> _
        Private Skin_BackgroundField As String

        Private UpdatedToField As Date

        Private isEnabledField As Boolean

        <System.Runtime.Serialization.OptionalFieldAttribute()> _
        Private GameNameShortField As String

        ''' <summary>
        ''' Kept as Decimal, so the service's number keeps its exact decimal digits and scale
        ''' instead of being rounded through a binary floating-point type.
        ''' </summary>
        Private Mouse_SensitivityField As Decimal

        <System.Runtime.Serialization.OptionalFieldAttribute()> _
        Private NameExeField As String

        ''' <summary>
        ''' Holds the bindings list by reference. Adding to or removing from the list in place
        ''' changes this game's bindings without raising PropertyChanged, because only assigning a
        ''' different list instance does.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()> _
        Private mseKeyBindingsField As ArrayOfMseKeyBindingDto

        ''' <summary>
        ''' When reading, the data-contract serializer stores here any elements it does not
        ''' recognise, and it writes them back when this object is serialized again. A game read
        ''' from the service and sent back therefore keeps members newer than this contract. The
        ''' setter raises no PropertyChanged.
        ''' </summary>
        Public Property ExtensionData() As System.Runtime.Serialization.ExtensionDataObject Implements System.Runtime.Serialization.IExtensibleDataObject.ExtensionData
            Get
                Return Me.extensionDataField
            End Get
            Set
                Me.extensionDataField = value
            End Set
        End Property

        ''' <summary>
        ''' With EmitDefaultValue false, a Nothing key is left out of the XML entirely, and reading
        ''' XML without it leaves the property Nothing. Having no Order, it is sorted by name into
        ''' the unordered group and written first.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false)> _
        Public Property DtoKey() As String
            Get
                Return Me.DtoKeyField
            End Get
            Set
                ' ReferenceEquals compares identity, not text. Assigning a different String
                ' instance with the same characters still stores it and raises PropertyChanged,
                ' while assigning the same instance, or Nothing over Nothing, does nothing. The
                ' same holds for every String and object setter in these classes.
                If (Object.ReferenceEquals(Me.DtoKeyField, value) <> true) Then
                    Me.DtoKeyField = value
                    Me.RaisePropertyChanged("DtoKey")
                End If
            End Set
        End Property

        ''' <summary>
        ''' IsRequired means a reply without the Id element makes deserialization throw a
        ''' SerializationException instead of leaving 0, so every game the service sends must carry
        ''' it. When writing, 0 is still emitted.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true)> _
        Public Property Id() As Integer
            Get
                Return Me.IdField
            End Get
            Set
                ' Value-typed setters compare with Equals, so assigning the current value again
                ' raises nothing. For example, setting Id to 5 twice in a row raises
                ' PropertyChanged only once.
                If (Me.IdField.Equals(value) <> true) Then
                    Me.IdField = value
                    Me.RaisePropertyChanged("Id")
                End If
            End Set
        End Property

        ''' <summary>
        ''' Order 2 puts GameName right after the unordered DtoKey and Id. Order values only rank
        ''' members, so gaps are allowed, and members sharing an Order are ranked by name.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=2)> _
        Public Property GameName() As String
            Get
                Return Me.GameNameField
            End Get
            Set
                If (Object.ReferenceEquals(Me.GameNameField, value) <> true) Then
                    Me.GameNameField = value
                    Me.RaisePropertyChanged("GameName")
                End If
            End Set
        End Property

        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=3)> _
        Public Property Skin_Cover() As String
            Get
                Return Me.Skin_CoverField
            End Get
            Set
                If (Object.ReferenceEquals(Me.Skin_CoverField, value) <> true) Then
                    Me.Skin_CoverField = value
                    Me.RaisePropertyChanged("Skin_Cover")
                End If
            End Set
        End Property

        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=4)> _
        Public Property Skin_Background() As String
            Get
                Return Me.Skin_BackgroundField
            End Get
            Set
                If (Object.ReferenceEquals(Me.Skin_BackgroundField, value) <> true) Then
                    Me.Skin_BackgroundField = value
                    Me.RaisePropertyChanged("Skin_Background")
                End If
            End Set
        End Property

        ''' <summary>
        ''' UpdatedTo is required, so a reply lacking it fails to deserialize rather than reading as
        ''' Date's default value.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true, Order:=5)> _
        Public Property UpdatedTo() As Date
            Get
                Return Me.UpdatedToField
            End Get
            Set
                ' Date.Equals compares only ticks. Assigning the same instant with a different
                ' Kind, such as Utc over Local, counts as unchanged: the stored Kind stays and no
                ' event is raised.
                If (Me.UpdatedToField.Equals(value) <> true) Then
                    Me.UpdatedToField = value
                    Me.RaisePropertyChanged("UpdatedTo")
                End If
            End Set
        End Property

        ''' <summary>
        ''' Because isEnabled is required, a missing element fails the read instead of silently
        ''' meaning False.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true, Order:=6)> _
        Public Property isEnabled() As Boolean
            Get
                Return Me.isEnabledField
            End Get
            Set
                If (Me.isEnabledField.Equals(value) <> true) Then
                    Me.isEnabledField = value
                    Me.RaisePropertyChanged("isEnabled")
                End If
            End Set
        End Property

        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=7)> _
        Public Property GameNameShort() As String
            Get
                Return Me.GameNameShortField
            End Get
            Set
                If (Object.ReferenceEquals(Me.GameNameShortField, value) <> true) Then
                    Me.GameNameShortField = value
                    Me.RaisePropertyChanged("GameNameShort")
                End If
            End Set
        End Property

        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true, Order:=8)> _
        Public Property Mouse_Sensitivity() As Decimal
            Get
                Return Me.Mouse_SensitivityField
            End Get
            Set
                ' Decimal.Equals compares numeric value only. Setting 1.50 over a stored 1.5
                ' counts as equal, so the field keeps 1.5 with its original scale and no event
                ' fires.
                If (Me.Mouse_SensitivityField.Equals(value) <> true) Then
                    Me.Mouse_SensitivityField = value
                    Me.RaisePropertyChanged("Mouse_Sensitivity")
                End If
            End Set
        End Property

        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=9)> _
        Public Property NameExe() As String
            Get
                Return Me.NameExeField
            End Get
            Set
                If (Object.ReferenceEquals(Me.NameExeField, value) <> true) Then
                    Me.NameExeField = value
                    Me.RaisePropertyChanged("NameExe")
                End If
            End Set
        End Property

        ''' <summary>
        ''' These DTOs do not preserve object references, so every binding is written as a full
        ''' nested copy. If a binding's MseGame points back to the game whose list holds it, the
        ''' graph loops and the serializer refuses it; one side of that pair has to be Nothing when
        ''' sending.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=10)> _
        Public Property mseKeyBindings() As ArrayOfMseKeyBindingDto
            Get
                Return Me.mseKeyBindingsField
            End Get
            Set
                If (Object.ReferenceEquals(Me.mseKeyBindingsField, value) <> true) Then
                    Me.mseKeyBindingsField = value
                    Me.RaisePropertyChanged("mseKeyBindings")
                End If
            End Set
        End Property

        ''' <summary>
        ''' Raised synchronously on whichever thread runs the setter, so a handler bound to Windows
        ''' Forms controls runs on that same thread.
        ''' </summary>
        Public Event PropertyChanged As System.ComponentModel.PropertyChangedEventHandler Implements System.ComponentModel.INotifyPropertyChanged.PropertyChanged

        ''' <summary>
        ''' Raises PropertyChanged with the given name without checking that a property of that name
        ''' exists. With no handler attached, RaiseEvent does nothing, which is the case while the
        ''' serializer fills a freshly created object through these setters.
        ''' </summary>
        Protected Sub RaisePropertyChanged(ByVal propertyName As String)
            RaiseEvent PropertyChanged(Me, New System.ComponentModel.PropertyChangedEventArgs(propertyName))
        End Sub
    End Class

    ''' <summary>
    ''' Collection of key bindings held by a game's mseKeyBindings. Items are read and written under
    ''' the item name given here, and the class adds nothing to List.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Runtime.Serialization", "4.0.0.0"), _
     System.Diagnostics.DebuggerStepThroughAttribute(), _
     System.SerializableAttribute(), _
     System.Runtime.Serialization.CollectionDataContractAttribute(Name:="ArrayOfMseKeyBindingDto", [Namespace]:="http://tempuri.org/", ItemName:="mseKeyBindingDto")> _
    Public Class ArrayOfMseKeyBindingDto
        Inherits System.Collections.Generic.List(Of mseKeyBindingDto)

    End Class

    ''' <summary>
    ''' Member order on the wire is the three unordered members sorted by name (DtoKey, Id, IdGame),
    ''' then Action at 3 through MseGame at 8. Reading expects that same order, as with the game
    ''' contract.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Runtime.Serialization", "4.0.0.0"), _
     System.Diagnostics.DebuggerStepThroughAttribute(), _
     System.SerializableAttribute(), _
     System.Runtime.Serialization.DataContractAttribute(Name:="mseKeyBindingDto", [Namespace]:="http://tempuri.org/")> _
    Public Class mseKeyBindingDto
        Inherits Object
        Implements System.Runtime.Serialization.IExtensibleDataObject, System.ComponentModel.INotifyPropertyChanged

        <System.NonSerializedAttribute()> _
        Private extensionDataField As System.Runtime.Serialization.ExtensionDataObject

        <System.Runtime.Serialization.OptionalFieldAttribute()> _
        Private DtoKeyField As String

        Private IdField As Integer

        ''' <summary>
        ''' IdGame and MseGame have separate setters, and nothing here keeps IdGame equal to
        ''' MseGame.Id. Setting one leaves the other unchanged.
        ''' </summary>
        Private IdGameField As Integer

        <System.Runtime.Serialization.OptionalFieldAttribute()> _
        Private ActionField As String

        ''' <summary>
        ''' Keyboard, Mouse and Stick are all required value members, so every binding in a reply
        ''' must carry all three elements or deserialization throws.
        ''' </summary>
        Private KeyboardField As Integer

        Private MouseField As Integer

        Private StickField As Integer

        <System.Runtime.Serialization.OptionalFieldAttribute()> _
        Private WhereDoField As String

        ''' <summary>
        ''' Optional and omitted when Nothing, so a binding can travel without its game; reading
        ''' such a binding leaves MseGame Nothing.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()> _
        Private MseGameField As mseGameDto

        ''' <summary>
        ''' Works as in the game contract: unrecognised elements are kept here on reading and
        ''' written back on the next serialization.
        ''' </summary>
        Public Property ExtensionData() As System.Runtime.Serialization.ExtensionDataObject Implements System.Runtime.Serialization.IExtensibleDataObject.ExtensionData
            Get
                Return Me.extensionDataField
            End Get
            Set
                Me.extensionDataField = value
            End Set
        End Property

        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false)> _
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

        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true)> _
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
        ''' IdGame has no Order and sorts by name after Id, so it is written third, ahead of Action.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true)> _
        Public Property IdGame() As Integer
            Get
                Return Me.IdGameField
            End Get
            Set
                If (Me.IdGameField.Equals(value) <> true) Then
                    Me.IdGameField = value
                    Me.RaisePropertyChanged("IdGame")
                End If
            End Set
        End Property

        ''' <summary>
        ''' Order 3 makes Action follow the three unordered members directly. A Nothing action is
        ''' omitted from the XML.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=3)> _
        Public Property Action() As String
            Get
                Return Me.ActionField
            End Get
            Set
                If (Object.ReferenceEquals(Me.ActionField, value) <> true) Then
                    Me.ActionField = value
                    Me.RaisePropertyChanged("Action")
                End If
            End Set
        End Property

        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true, Order:=4)> _
        Public Property Keyboard() As Integer
            Get
                Return Me.KeyboardField
            End Get
            Set
                If (Me.KeyboardField.Equals(value) <> true) Then
                    Me.KeyboardField = value
                    Me.RaisePropertyChanged("Keyboard")
                End If
            End Set
        End Property

        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true, Order:=5)> _
        Public Property Mouse() As Integer
            Get
                Return Me.MouseField
            End Get
            Set
                If (Me.MouseField.Equals(value) <> true) Then
                    Me.MouseField = value
                    Me.RaisePropertyChanged("Mouse")
                End If
            End Set
        End Property

        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true, Order:=6)> _
        Public Property Stick() As Integer
            Get
                Return Me.StickField
            End Get
            Set
                If (Me.StickField.Equals(value) <> true) Then
                    Me.StickField = value
                    Me.RaisePropertyChanged("Stick")
                End If
            End Set
        End Property

        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=7)> _
        Public Property WhereDo() As String
            Get
                Return Me.WhereDoField
            End Get
            Set
                If (Object.ReferenceEquals(Me.WhereDoField, value) <> true) Then
                    Me.WhereDoField = value
                    Me.RaisePropertyChanged("WhereDo")
                End If
            End Set
        End Property

        ''' <summary>
        ''' Each binding serializes its own copy of the game, including that game's bindings.
        ''' Sending a game whose bindings point back to it therefore loops, as noted for
        ''' mseKeyBindings.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=8)> _
        Public Property MseGame() As mseGameDto
            Get
                Return Me.MseGameField
            End Get
            Set
                If (Object.ReferenceEquals(Me.MseGameField, value) <> true) Then
                    Me.MseGameField = value
                    Me.RaisePropertyChanged("MseGame")
                End If
            End Set
        End Property

        Public Event PropertyChanged As System.ComponentModel.PropertyChangedEventHandler Implements System.ComponentModel.INotifyPropertyChanged.PropertyChanged

        ''' <summary>
        ''' Same mechanism as the game contract's raiser: the name is not checked, and nothing
        ''' happens without subscribers.
        ''' </summary>
        Protected Sub RaisePropertyChanged(ByVal propertyName As String)
            RaiseEvent PropertyChanged(Me, New System.ComponentModel.PropertyChangedEventArgs(propertyName))
        End Sub
    End Class

    ''' <summary>
    ''' Collection of supported keyboards, read and written with each item under the item name given
    ''' here. It adds nothing to List.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Runtime.Serialization", "4.0.0.0"), _
     System.Diagnostics.DebuggerStepThroughAttribute(), _
     System.SerializableAttribute(), _
     System.Runtime.Serialization.CollectionDataContractAttribute(Name:="ArrayOfMseSupportedKeyboardDto", [Namespace]:="http://tempuri.org/", ItemName:="mseSupportedKeyboardDto")> _
    Public Class ArrayOfMseSupportedKeyboardDto
        Inherits System.Collections.Generic.List(Of mseSupportedKeyboardDto)

    End Class

    ''' <summary>
    ''' Keyboard_Name has no Order, so it belongs to the unordered group with DtoKey and Id. On the
    ''' wire it comes before Keyboard_Manufacturer at Order 3, even though it sorts after it by
    ''' name. Reading expects this same sequence.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Runtime.Serialization", "4.0.0.0"), _
     System.Diagnostics.DebuggerStepThroughAttribute(), _
     System.SerializableAttribute(), _
     System.Runtime.Serialization.DataContractAttribute(Name:="mseSupportedKeyboardDto", [Namespace]:="http://tempuri.org/")> _
    Public Class mseSupportedKeyboardDto
        Inherits Object
        Implements System.Runtime.Serialization.IExtensibleDataObject, System.ComponentModel.INotifyPropertyChanged

        ''' <summary>
        ''' Kept out of binary serialization, like the other contracts' extension data.
        ''' </summary>
        <System.NonSerializedAttribute()> _
        Private extensionDataField As System.Runtime.Serialization.ExtensionDataObject

        <System.Runtime.Serialization.OptionalFieldAttribute()> _
        Private DtoKeyField As String

        Private IdField As Integer

        <System.Runtime.Serialization.OptionalFieldAttribute()> _
        Private Keyboard_NameField As String

        <System.Runtime.Serialization.OptionalFieldAttribute()> _
        Private Keyboard_ManufacturerField As String

        <System.Runtime.Serialization.OptionalFieldAttribute()> _
        Private Keyboard_ModelField As String

        <System.Runtime.Serialization.OptionalFieldAttribute()> _
        Private Keyboard_LayoutField As String

        <System.Runtime.Serialization.OptionalFieldAttribute()> _
        Private Keyboard_KeysField As String

        ''' <summary>
        ''' Keyboard_Type and the integer and Boolean fields after it have no OptionalField, so a
        ''' binary stream must contain them all.
        ''' </summary>
        Private Keyboard_TypeField As Integer

        Private Keyboard_ButtonsField As Boolean

        Private isLightField As Boolean

        Private isLCDField As Boolean

        Private Logitech_DeviceTypeField As Integer

        <System.Runtime.Serialization.OptionalFieldAttribute()> _
        Private mse_imageField As String

        Public Property ExtensionData() As System.Runtime.Serialization.ExtensionDataObject Implements System.Runtime.Serialization.IExtensibleDataObject.ExtensionData
            Get
                Return Me.extensionDataField
            End Get
            Set
                Me.extensionDataField = value
            End Set
        End Property

        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false)> _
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

        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true)> _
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
        ''' Having no Order, Keyboard_Name is written third, after DtoKey and Id. A Nothing name is
        ''' omitted from the XML.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false)> _
        Public Property Keyboard_Name() As String
            Get
                Return Me.Keyboard_NameField
            End Get
            Set
                If (Object.ReferenceEquals(Me.Keyboard_NameField, value) <> true) Then
                    Me.Keyboard_NameField = value
                    Me.RaisePropertyChanged("Keyboard_Name")
                End If
            End Set
        End Property

        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=3)> _
        Public Property Keyboard_Manufacturer() As String
            Get
                Return Me.Keyboard_ManufacturerField
            End Get
            Set
                If (Object.ReferenceEquals(Me.Keyboard_ManufacturerField, value) <> true) Then
                    Me.Keyboard_ManufacturerField = value
                    Me.RaisePropertyChanged("Keyboard_Manufacturer")
                End If
            End Set
        End Property

        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=4)> _
        Public Property Keyboard_Model() As String
            Get
                Return Me.Keyboard_ModelField
            End Get
            Set
                If (Object.ReferenceEquals(Me.Keyboard_ModelField, value) <> true) Then
                    Me.Keyboard_ModelField = value
                    Me.RaisePropertyChanged("Keyboard_Model")
                End If
            End Set
        End Property

        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=5)> _
        Public Property Keyboard_Layout() As String
            Get
                Return Me.Keyboard_LayoutField
            End Get
            Set
                If (Object.ReferenceEquals(Me.Keyboard_LayoutField, value) <> true) Then
                    Me.Keyboard_LayoutField = value
                    Me.RaisePropertyChanged("Keyboard_Layout")
                End If
            End Set
        End Property

        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=6)> _
        Public Property Keyboard_Keys() As String
            Get
                Return Me.Keyboard_KeysField
            End Get
            Set
                If (Object.ReferenceEquals(Me.Keyboard_KeysField, value) <> true) Then
                    Me.Keyboard_KeysField = value
                    Me.RaisePropertyChanged("Keyboard_Keys")
                End If
            End Set
        End Property

        ''' <summary>
        ''' Required: a reply without Keyboard_Type throws on reading instead of yielding 0.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true, Order:=7)> _
        Public Property Keyboard_Type() As Integer
            Get
                Return Me.Keyboard_TypeField
            End Get
            Set
                If (Me.Keyboard_TypeField.Equals(value) <> true) Then
                    Me.Keyboard_TypeField = value
                    Me.RaisePropertyChanged("Keyboard_Type")
                End If
            End Set
        End Property

        ''' <summary>
        ''' Each required Boolean from here through isLCD fails the read when absent, rather than
        ''' reading as False.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true, Order:=8)> _
        Public Property Keyboard_Buttons() As Boolean
            Get
                Return Me.Keyboard_ButtonsField
            End Get
            Set
                If (Me.Keyboard_ButtonsField.Equals(value) <> true) Then
                    Me.Keyboard_ButtonsField = value
                    Me.RaisePropertyChanged("Keyboard_Buttons")
                End If
            End Set
        End Property

        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true, Order:=9)> _
        Public Property isLight() As Boolean
            Get
                Return Me.isLightField
            End Get
            Set
                If (Me.isLightField.Equals(value) <> true) Then
                    Me.isLightField = value
                    Me.RaisePropertyChanged("isLight")
                End If
            End Set
        End Property

        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true, Order:=10)> _
        Public Property isLCD() As Boolean
            Get
                Return Me.isLCDField
            End Get
            Set
                If (Me.isLCDField.Equals(value) <> true) Then
                    Me.isLCDField = value
                    Me.RaisePropertyChanged("isLCD")
                End If
            End Set
        End Property

        ''' <summary>
        ''' The integer at Order 11 is required like the other value members, and it sorts just
        ''' before mse_image.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true, Order:=11)> _
        Public Property Logitech_DeviceType() As Integer
            Get
                Return Me.Logitech_DeviceTypeField
            End Get
            Set
                If (Me.Logitech_DeviceTypeField.Equals(value) <> true) Then
                    Me.Logitech_DeviceTypeField = value
                    Me.RaisePropertyChanged("Logitech_DeviceType")
                End If
            End Set
        End Property

        ''' <summary>
        ''' Order 12 makes mse_image the last element written. A Nothing value is omitted, and
        ''' reading XML without it leaves Nothing.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=12)> _
        Public Property mse_image() As String
            Get
                Return Me.mse_imageField
            End Get
            Set
                ' String setter, compared by reference like the others, so an equal but distinct
                ' string still raises PropertyChanged.
                If (Object.ReferenceEquals(Me.mse_imageField, value) <> true) Then
                    Me.mse_imageField = value
                    Me.RaisePropertyChanged("mse_image")
                End If
            End Set
        End Property

        Public Event PropertyChanged As System.ComponentModel.PropertyChangedEventHandler Implements System.ComponentModel.INotifyPropertyChanged.PropertyChanged

        ''' <summary>
        ''' Raises the event only when subscribers exist, and never checks the name against a real
        ''' property.
        ''' </summary>
        Protected Sub RaisePropertyChanged(ByVal propertyName As String)
            RaiseEvent PropertyChanged(Me, New System.ComponentModel.PropertyChangedEventArgs(propertyName))
        End Sub
    End Class

    ''' <summary>
    ''' Collection of mseSupportedMouseDto items, read and written under the item name given here.
    ''' Like the other collection contracts, it adds no members to List.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Runtime.Serialization", "4.0.0.0"), _
     System.Diagnostics.DebuggerStepThroughAttribute(), _
     System.SerializableAttribute(), _
     System.Runtime.Serialization.CollectionDataContractAttribute(Name:="ArrayOfMseSupportedMouseDto", [Namespace]:="http://tempuri.org/", ItemName:="mseSupportedMouseDto")> _
    Public Class ArrayOfMseSupportedMouseDto
        Inherits System.Collections.Generic.List(Of mseSupportedMouseDto)

    End Class

End Namespace
