Namespace MseService

    ''' <summary>
    ''' Serialized as a repeated sequence of elements named mseBF1ProfileDto inside an
    ''' ArrayOfMseBF1ProfileDto element in the tempuri.org namespace. Both sides must use the same
    ''' names and namespace, or items will not be matched on read. Inheriting List gives ordinary
    ''' Add, indexing and enumeration. An empty list is written as an empty wrapper element.
    ''' </summary>
    <System.SerializableAttribute()> _
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Runtime.Serialization", "4.0.0.0")> _
    <System.Diagnostics.DebuggerStepThroughAttribute()> _
    <System.Runtime.Serialization.CollectionDataContractAttribute(Name:="ArrayOfMseBF1ProfileDto", [Namespace]:="http://tempuri.org/", ItemName:="mseBF1ProfileDto")> _
    Public Class ArrayOfMseBF1ProfileDto
        Inherits System.Collections.Generic.List(Of mseBF1ProfileDto)
    End Class

    ''' <summary>
    ''' Data contract for one profile record. DataContractSerializer reads and writes it through the
    ''' DataMember properties below, not through the backing fields. Every setter skips both the
    ''' store and the notification when the new value equals the old one, so PropertyChanged fires
    ''' only on a real change. SerializableAttribute also allows binary serialization, which works
    ''' on the private fields instead.
    ''' </summary>
    <System.SerializableAttribute()> _
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Runtime.Serialization", "4.0.0.0")> _
    <System.Diagnostics.DebuggerStepThroughAttribute()> _
    <System.Runtime.Serialization.DataContractAttribute(Name:="mseBF1ProfileDto", [Namespace]:="http://tempuri.org/")> _
    Public Class mseBF1ProfileDto
        Inherits Object
        Implements System.Runtime.Serialization.IExtensibleDataObject, System.ComponentModel.INotifyPropertyChanged

        ''' <summary>
        ''' Holds XML elements the serializer did not recognise on read, and writes them back on the
        ''' next write, so data from a newer contract is kept on a round trip. NonSerialized keeps
        ''' it out of field-based binary serialization.
        ''' </summary>
        <System.NonSerializedAttribute()> _
        Private extensionDataField As System.Runtime.Serialization.ExtensionDataObject

        ''' <summary>
        ''' OptionalField lets binary deserialization accept a stream that has no value for this
        ''' field; the field is then left as Nothing.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()> _
        Private DtoKeyField As String

        ''' <summary>
        ''' The Integer and Boolean backing fields start at 0 and False until a setter or the
        ''' serializer assigns them.
        ''' </summary>
        Private IdField As Integer

        Private IdUserField As Integer

        Private Class_IdField As Integer

        Private Class_KeyField As Integer

        Private Class_ColorField As Integer

        Private Class_SKIField As Boolean

        Private Class_SMWIField As Boolean

        Private Class_Color_ONField As Boolean

        ''' <summary>
        ''' Raised from RaisePropertyChanged with the name of the property that changed, so bound
        ''' listeners can refresh only that property.
        ''' </summary>
        Public Event PropertyChanged As System.ComponentModel.PropertyChangedEventHandler Implements System.ComponentModel.INotifyPropertyChanged.PropertyChanged

        ''' <summary>
        ''' Not a DataMember itself; the serializer fills and reads it through the
        ''' IExtensibleDataObject interface. Setting it to Nothing drops any preserved unknown
        ''' elements.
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
        ''' EmitDefaultValue false means a Nothing key is left out of the XML entirely rather than
        ''' written as a nil element. Having no Order, it is written ahead of the ordered members.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false)> _
        Public Property DtoKey() As String
            Get
                Return Me.DtoKeyField
            End Get
            Set
                ' String comparison is by reference, not by content. Assigning a different string
                ' instance with the same text still stores it and raises PropertyChanged.
                ' Assigning Nothing when the key is already Nothing does neither.
                If (Object.ReferenceEquals(Me.DtoKeyField, value) <> true) Then
                    Me.DtoKeyField = value
                    Me.RaisePropertyChanged("DtoKey")
                End If
            End Set
        End Property

        ''' <summary>
        ''' IsRequired makes reading fail with a SerializationException when the Id element is
        ''' missing. On write the value is always emitted, even when it is 0.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true)> _
        Public Property Id() As Integer
            Get
                Return Me.IdField
            End Get
            Set
                ' Integer.Equals compares by value. Setting Id to 5 twice raises PropertyChanged
                ' only on the first call.
                If (Me.IdField.Equals(value) <> true) Then
                    Me.IdField = value
                    Me.RaisePropertyChanged("Id")
                End If
            End Set
        End Property

        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true)> _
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
        ''' Members without an Order are written first, alphabetically: DtoKey, Id, IdUser. The
        ''' ordered ones follow by ascending Order, from Class_Id at 3 through Class_Color_ON at 8.
        ''' Changing an Order moves the element and can break a peer that expects the old sequence.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true, Order:=3)> _
        Public Property Class_Id() As Integer
            Get
                Return Me.Class_IdField
            End Get
            Set
                If (Me.Class_IdField.Equals(value) <> true) Then
                    Me.Class_IdField = value
                    Me.RaisePropertyChanged("Class_Id")
                End If
            End Set
        End Property

        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true, Order:=4)> _
        Public Property Class_Key() As Integer
            Get
                Return Me.Class_KeyField
            End Get
            Set
                If (Me.Class_KeyField.Equals(value) <> true) Then
                    Me.Class_KeyField = value
                    Me.RaisePropertyChanged("Class_Key")
                End If
            End Set
        End Property

        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true, Order:=5)> _
        Public Property Class_Color() As Integer
            Get
                Return Me.Class_ColorField
            End Get
            Set
                If (Me.Class_ColorField.Equals(value) <> true) Then
                    Me.Class_ColorField = value
                    Me.RaisePropertyChanged("Class_Color")
                End If
            End Set
        End Property

        ''' <summary>
        ''' The Boolean members use the same value comparison. Setting False on a fresh instance
        ''' raises nothing, because the field already defaults to False.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true, Order:=6)> _
        Public Property Class_SKI() As Boolean
            Get
                Return Me.Class_SKIField
            End Get
            Set
                If (Me.Class_SKIField.Equals(value) <> true) Then
                    Me.Class_SKIField = value
                    Me.RaisePropertyChanged("Class_SKI")
                End If
            End Set
        End Property

        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true, Order:=7)> _
        Public Property Class_SMWI() As Boolean
            Get
                Return Me.Class_SMWIField
            End Get
            Set
                If (Me.Class_SMWIField.Equals(value) <> true) Then
                    Me.Class_SMWIField = value
                    Me.RaisePropertyChanged("Class_SMWI")
                End If
            End Set
        End Property

        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true, Order:=8)> _
        Public Property Class_Color_ON() As Boolean
            Get
                Return Me.Class_Color_ONField
            End Get
            Set
                If (Me.Class_Color_ONField.Equals(value) <> true) Then
                    Me.Class_Color_ONField = value
                    Me.RaisePropertyChanged("Class_Color_ON")
                End If
            End Set
        End Property

        ''' <summary>
        ''' RaiseEvent does nothing when no handler is attached, so setters can call this
        ''' unconditionally. It is Protected so a derived class can raise notifications for its own
        ''' members.
        ''' </summary>
        Protected Sub RaisePropertyChanged(ByVal propertyName As String)
            RaiseEvent PropertyChanged(Me, New System.ComponentModel.PropertyChangedEventArgs(propertyName))
        End Sub
    End Class

    ''' <summary>
    ''' Wraps a list of class records for the wire, each item written as a mseBF1ClassDto element.
    ''' It keeps the same name and namespace rules as the profile list above.
    ''' </summary>
    <System.SerializableAttribute()> _
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Runtime.Serialization", "4.0.0.0")> _
    <System.Diagnostics.DebuggerStepThroughAttribute()> _
    <System.Runtime.Serialization.CollectionDataContractAttribute(Name:="ArrayOfMseBF1ClassDto", [Namespace]:="http://tempuri.org/", ItemName:="mseBF1ClassDto")> _
    Public Class ArrayOfMseBF1ClassDto
        Inherits System.Collections.Generic.List(Of mseBF1ClassDto)
    End Class

    ''' <summary>
    ''' Data contract for one class record. It uses the same change-checking setters and
    ''' extension-data handling as the profile contract. Its string members are optional on the
    ''' wire, while Id and Loadout_Count must be present.
    ''' </summary>
    <System.SerializableAttribute()> _
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Runtime.Serialization", "4.0.0.0")> _
    <System.Diagnostics.DebuggerStepThroughAttribute()> _
    <System.Runtime.Serialization.DataContractAttribute(Name:="mseBF1ClassDto", [Namespace]:="http://tempuri.org/")> _
    Public Class mseBF1ClassDto
        Inherits Object
        Implements System.Runtime.Serialization.IExtensibleDataObject, System.ComponentModel.INotifyPropertyChanged

        <System.NonSerializedAttribute()> _
        Private extensionDataField As System.Runtime.Serialization.ExtensionDataObject

        <System.Runtime.Serialization.OptionalFieldAttribute()> _
        Private DtoKeyField As String

        Private IdField As Integer

        ''' <summary>
        ''' Optional for binary deserialization, like the key field. An older stream without it
        ''' leaves the name as Nothing.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()> _
        Private Class_NameField As String

        ''' <summary>
        ''' No OptionalField here, unlike the string fields, so binary deserialization treats this
        ''' Integer as an expected field.
        ''' </summary>
        Private Loadout_CountField As Integer

        <System.Runtime.Serialization.OptionalFieldAttribute()> _
        Private mse_imageField As String

        Public Event PropertyChanged As System.ComponentModel.PropertyChangedEventHandler Implements System.ComponentModel.INotifyPropertyChanged.PropertyChanged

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
        ''' Written after DtoKey and Id, which have no Order, and before Loadout_Count at 3. A
        ''' Nothing name is omitted from the XML. Reading a message that lacks it leaves the field
        ''' as Nothing instead of failing.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=2)> _
        Public Property Class_Name() As String
            Get
                Return Me.Class_NameField
            End Get
            Set
                If (Object.ReferenceEquals(Me.Class_NameField, value) <> true) Then
                    Me.Class_NameField = value
                    Me.RaisePropertyChanged("Class_Name")
                End If
            End Set
        End Property

        ''' <summary>
        ''' Required on read; a missing element raises a SerializationException instead of
        ''' defaulting to 0.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true, Order:=3)> _
        Public Property Loadout_Count() As Integer
            Get
                Return Me.Loadout_CountField
            End Get
            Set
                If (Me.Loadout_CountField.Equals(value) <> true) Then
                    Me.Loadout_CountField = value
                    Me.RaisePropertyChanged("Loadout_Count")
                End If
            End Set
        End Property

        ''' <summary>
        ''' Last element of this contract. The name is shared with the weapon contract, but the two
        ''' are separate members in separate data contracts.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=4)> _
        Public Property mse_image() As String
            Get
                Return Me.mse_imageField
            End Get
            Set
                If (Object.ReferenceEquals(Me.mse_imageField, value) <> true) Then
                    Me.mse_imageField = value
                    Me.RaisePropertyChanged("mse_image")
                End If
            End Set
        End Property

        ''' <summary>
        ''' Same notification helper as in the profile contract, private to this class's own event.
        ''' </summary>
        Protected Sub RaisePropertyChanged(ByVal propertyName As String)
            RaiseEvent PropertyChanged(Me, New System.ComponentModel.PropertyChangedEventArgs(propertyName))
        End Sub
    End Class

    ''' <summary>
    ''' List wrapper for weapon records, each item serialized as a mseBF1WeaponDto element in the
    ''' tempuri.org namespace.
    ''' </summary>
    <System.SerializableAttribute()> _
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Runtime.Serialization", "4.0.0.0")> _
    <System.Diagnostics.DebuggerStepThroughAttribute()> _
    <System.Runtime.Serialization.CollectionDataContractAttribute(Name:="ArrayOfMseBF1WeaponDto", [Namespace]:="http://tempuri.org/", ItemName:="mseBF1WeaponDto")> _
    Public Class ArrayOfMseBF1WeaponDto
        Inherits System.Collections.Generic.List(Of mseBF1WeaponDto)
    End Class

    ''' <summary>
    ''' Data contract for one weapon record, linked to a class through IdClass. The recoil values
    ''' are Decimal, so they round-trip exactly as decimal text in the XML. The contract has four
    ''' members without an Order, followed by members ordered 4 through 15.
    ''' </summary>
    <System.SerializableAttribute()> _
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Runtime.Serialization", "4.0.0.0")> _
    <System.Diagnostics.DebuggerStepThroughAttribute()> _
    <System.Runtime.Serialization.DataContractAttribute(Name:="mseBF1WeaponDto", [Namespace]:="http://tempuri.org/")> _
    Public Class mseBF1WeaponDto
        Inherits Object
        Implements System.Runtime.Serialization.IExtensibleDataObject, System.ComponentModel.INotifyPropertyChanged

        <System.NonSerializedAttribute()> _
        Private extensionDataField As System.Runtime.Serialization.ExtensionDataObject

        <System.Runtime.Serialization.OptionalFieldAttribute()> _
        Private DtoKeyField As String

        Private IdField As Integer

        Private IdClassField As Integer

        <System.Runtime.Serialization.OptionalFieldAttribute()> _
        Private Weapon_NameField As String

        <System.Runtime.Serialization.OptionalFieldAttribute()> _
        Private FireModeField As String

        ''' <summary>
        ''' Value-type fields below are always written, because their members use IsRequired with
        ''' the default EmitDefaultValue.
        ''' </summary>
        Private FireRateField As Integer

        Private MagSizeField As Integer

        Private hasZoomField As Boolean

        ''' <summary>
        ''' Decimal fields default to 0. Decimal keeps a scale, so 1.5 and 1.50 are stored
        ''' differently but compare equal.
        ''' </summary>
        Private RecoilUpField As Decimal

        Private RecoilLeftField As Decimal

        Private RecoilRightField As Decimal

        Private RecoilFirstShotField As Decimal

        <System.Runtime.Serialization.OptionalFieldAttribute()> _
        Private mse_imageField As String

        Private isPrimaryField As Boolean

        <System.Runtime.Serialization.OptionalFieldAttribute()> _
        Private RecoilPatternField As String

        Private RecoilDownField As Decimal

        Public Event PropertyChanged As System.ComponentModel.PropertyChangedEventHandler Implements System.ComponentModel.INotifyPropertyChanged.PropertyChanged

        Public Property ExtensionData() As System.Runtime.Serialization.ExtensionDataObject Implements System.Runtime.Serialization.IExtensibleDataObject.ExtensionData
            Get
                Return Me.extensionDataField
            End Get
            Set
                Me.extensionDataField = value
            End Set
        End Property

        ''' <summary>
        ''' Unordered members are written first in alphabetical order: DtoKey, Id, IdClass,
        ''' Weapon_Name.
        ''' </summary>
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

        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true)> _
        Public Property IdClass() As Integer
            Get
                Return Me.IdClassField
            End Get
            Set
                If (Me.IdClassField.Equals(value) <> true) Then
                    Me.IdClassField = value
                    Me.RaisePropertyChanged("IdClass")
                End If
            End Set
        End Property

        ''' <summary>
        ''' No Order is set, so this element comes before FireMode at 4 despite being declared later
        ''' than IdClass. Nothing is omitted on write.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false)> _
        Public Property Weapon_Name() As String
            Get
                Return Me.Weapon_NameField
            End Get
            Set
                If (Object.ReferenceEquals(Me.Weapon_NameField, value) <> true) Then
                    Me.Weapon_NameField = value
                    Me.RaisePropertyChanged("Weapon_Name")
                End If
            End Set
        End Property

        ''' <summary>
        ''' String compared by reference, as with the other string setters. An equal but separate
        ''' string instance still triggers a change notification.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=4)> _
        Public Property FireMode() As String
            Get
                Return Me.FireModeField
            End Get
            Set
                If (Object.ReferenceEquals(Me.FireModeField, value) <> true) Then
                    Me.FireModeField = value
                    Me.RaisePropertyChanged("FireMode")
                End If
            End Set
        End Property

        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true, Order:=5)> _
        Public Property FireRate() As Integer
            Get
                Return Me.FireRateField
            End Get
            Set
                If (Me.FireRateField.Equals(value) <> true) Then
                    Me.FireRateField = value
                    Me.RaisePropertyChanged("FireRate")
                End If
            End Set
        End Property

        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true, Order:=6)> _
        Public Property MagSize() As Integer
            Get
                Return Me.MagSizeField
            End Get
            Set
                If (Me.MagSizeField.Equals(value) <> true) Then
                    Me.MagSizeField = value
                    Me.RaisePropertyChanged("MagSize")
                End If
            End Set
        End Property

        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true, Order:=7)> _
        Public Property hasZoom() As Boolean
            Get
                Return Me.hasZoomField
            End Get
            Set
                If (Me.hasZoomField.Equals(value) <> true) Then
                    Me.hasZoomField = value
                    Me.RaisePropertyChanged("hasZoom")
                End If
            End Set
        End Property

        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true, Order:=8)> _
        Public Property RecoilUp() As Decimal
            Get
                Return Me.RecoilUpField
            End Get
            Set
                ' Decimal.Equals compares numeric value, not scale. With 1.5 stored, assigning
                ' 1.50 is treated as no change: the field keeps 1.5 and no event is raised.
                If (Me.RecoilUpField.Equals(value) <> true) Then
                    Me.RecoilUpField = value
                    Me.RaisePropertyChanged("RecoilUp")
                End If
            End Set
        End Property

        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true, Order:=9)> _
        Public Property RecoilLeft() As Decimal
            Get
                Return Me.RecoilLeftField
            End Get
            Set
                If (Me.RecoilLeftField.Equals(value) <> true) Then
                    Me.RecoilLeftField = value
                    Me.RaisePropertyChanged("RecoilLeft")
                End If
            End Set
        End Property

        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true, Order:=10)> _
        Public Property RecoilRight() As Decimal
            Get
                Return Me.RecoilRightField
            End Get
            Set
                If (Me.RecoilRightField.Equals(value) <> true) Then
                    Me.RecoilRightField = value
                    Me.RaisePropertyChanged("RecoilRight")
                End If
            End Set
        End Property

        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true, Order:=11)> _
        Public Property RecoilFirstShot() As Decimal
            Get
                Return Me.RecoilFirstShotField
            End Get
            Set
                If (Me.RecoilFirstShotField.Equals(value) <> true) Then
                    Me.RecoilFirstShotField = value
                    Me.RaisePropertyChanged("RecoilFirstShot")
                End If
            End Set
        End Property

        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=12)> _
        Public Property mse_image() As String
            Get
                Return Me.mse_imageField
            End Get
            Set
                If (Object.ReferenceEquals(Me.mse_imageField, value) <> true) Then
                    Me.mse_imageField = value
                    Me.RaisePropertyChanged("mse_image")
                End If
            End Set
        End Property

        ''' <summary>
        ''' Required Boolean; reading fails if the element is absent, rather than defaulting to
        ''' False.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true, Order:=13)> _
        Public Property isPrimary() As Boolean
            Get
                Return Me.isPrimaryField
            End Get
            Set
                If (Me.isPrimaryField.Equals(value) <> true) Then
                    Me.isPrimaryField = value
                    Me.RaisePropertyChanged("isPrimary")
                End If
            End Set
        End Property

        ''' <summary>
        ''' Optional string, omitted when Nothing. On read a missing element leaves RecoilPattern as
        ''' Nothing instead of raising an error.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=14)> _
        Public Property RecoilPattern() As String
            Get
                Return Me.RecoilPatternField
            End Get
            Set
                If (Object.ReferenceEquals(Me.RecoilPatternField, value) <> true) Then
                    Me.RecoilPatternField = value
                    Me.RaisePropertyChanged("RecoilPattern")
                End If
            End Set
        End Property

        ''' <summary>
        ''' Highest Order, so this is the last element written even though its declaration sits
        ''' after RecoilPattern. A peer that reads the elements in sequence relies on this position.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true, Order:=15)> _
        Public Property RecoilDown() As Decimal
            Get
                Return Me.RecoilDownField
            End Get
            Set
                If (Me.RecoilDownField.Equals(value) <> true) Then
                    Me.RecoilDownField = value
                    Me.RaisePropertyChanged("RecoilDown")
                End If
            End Set
        End Property

        ''' <summary>
        ''' Raises PropertyChanged for this weapon record only. Each DTO class declares its own copy
        ''' of this helper and event.
        ''' </summary>
        Protected Sub RaisePropertyChanged(ByVal propertyName As String)
            RaiseEvent PropertyChanged(Me, New System.ComponentModel.PropertyChangedEventArgs(propertyName))
        End Sub
    End Class

End Namespace
