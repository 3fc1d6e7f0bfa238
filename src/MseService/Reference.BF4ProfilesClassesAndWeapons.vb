Imports System.Runtime.Serialization

Namespace MseService
    
    ''' <summary>
    ''' Each element of this list is written under the item name mseBF4ProfileDto inside an
    ''' ArrayOfMseBF4ProfileDto wrapper. Both names and the namespace must match the service's
    ''' contract exactly, or the client and service will not read each other's payloads. An empty
    ''' list is written as an empty wrapper element. Because the class inherits List, all list
    ''' operations are available, and the serializer treats it as a collection rather than a record
    ''' with members.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Runtime.Serialization", "4.0.0.0"),  _
     System.Runtime.Serialization.CollectionDataContractAttribute(Name:="ArrayOfMseBF4ProfileDto", [Namespace]:="http://tempuri.org/", ItemName:="mseBF4ProfileDto"),  _
     Serializable()>  _
    Public Class ArrayOfMseBF4ProfileDto
        Inherits System.Collections.Generic.List(Of mseBF4ProfileDto)
        
    End Class
    
    ''' <summary>
    ''' One profile row. Only members marked DataMember take part in data-contract serialization,
    ''' and that serializer calls the property setters below when it reads. Serializable lets
    ''' field-based serializers handle the private fields directly. Every setter follows one
    ''' pattern: compare, store, then raise PropertyChanged with the property's own name, so a bound
    ''' form refreshes only the column that actually changed.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Runtime.Serialization", "4.0.0.0"),  _
     System.Runtime.Serialization.DataContractAttribute(Name:="mseBF4ProfileDto", [Namespace]:="http://tempuri.org/"),  _
     Serializable()>  _
    Public Class mseBF4ProfileDto
        Inherits Object
        Implements System.Runtime.Serialization.IExtensibleDataObject, System.ComponentModel.INotifyPropertyChanged
        
        ''' <summary>
        ''' NonSerialized keeps unknown-member data out of field-based serialization. That data only
        ''' travels through the data-contract path, via the ExtensionData property.
        ''' </summary>
        <System.NonSerialized()>  _
        Private extensionDataField As System.Runtime.Serialization.ExtensionDataObject
        
        ''' <summary>
        ''' OptionalField lets field-based deserialization of an older payload that lacks this field
        ''' succeed, leaving it Nothing instead of failing.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private DtoKeyField As String
        
        ''' <summary>
        ''' The integer and Boolean fields below start at 0 and False. Because their members are
        ''' required and emit defaults, those values are still written on the wire.
        ''' </summary>
        Private Class_ColorField As Integer
        
        Private Class_IdField As Integer
        
        Private Class_KeyField As Integer
        
        Private Class_SKIField As Boolean
        
        Private Class_SMWIField As Boolean
        
        Private IdField As Integer
        
        Private IdUserField As Integer
        
        Private Class_Color_ONField As Boolean
        
        ''' <summary>
        ''' Receives any elements in an incoming message that this contract does not declare, and
        ''' writes them back out on reserialization. A record from a newer service contract
        ''' therefore keeps its extra data through a read-modify-send round trip. Setting this to
        ''' Nothing drops that data. Browsable(False) hides it from property grids and designer
        ''' binding lists.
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
        ''' EmitDefaultValue False omits the element entirely when the key is Nothing. Members
        ''' without an Order are written first, in ordinal alphabetical order. In this contract
        ''' DtoKey is the only unordered member, so it precedes Class_Color.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false)>  _
        Public Property DtoKey() As String
            Get
                Return Me.DtoKeyField
            End Get
            Set
                ' ReferenceEquals compares string references, not contents. Assigning a different
                ' string instance with the same text still stores it and raises the event, while
                ' assigning the identical instance does nothing.
                If (Object.ReferenceEquals(Me.DtoKeyField, value) <> true) Then
                    Me.DtoKeyField = value
                    Me.RaisePropertyChanged("DtoKey")
                End If
            End Set
        End Property
        
        ''' <summary>
        ''' IsRequired True makes deserialization throw a SerializationException if this element is
        ''' absent. The numbered Order values fix the wire sequence as Class_Color through
        ''' Class_Color_ON. An element that arrives out of sequence is not matched to its member, so
        ''' a required member then counts as missing.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true, Order:=1)>  _
        Public Property Class_Color() As Integer
            Get
                Return Me.Class_ColorField
            End Get
            Set
                ' Integer.Equals compares values. Setting Class_Color to 5 when it already holds 5
                ' skips both the store and the notification, which keeps two-way bindings from
                ' looping on their own echoes.
                If (Me.Class_ColorField.Equals(value) <> true) Then
                    Me.Class_ColorField = value
                    Me.RaisePropertyChanged("Class_Color")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true, Order:=2)>  _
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
        
        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true, Order:=3)>  _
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
        
        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true, Order:=4)>  _
        Public Property Class_SKI() As Boolean
            Get
                Return Me.Class_SKIField
            End Get
            Set
                ' Boolean flags follow the same rule. Only a real True/False flip raises
                ' PropertyChanged.
                If (Me.Class_SKIField.Equals(value) <> true) Then
                    Me.Class_SKIField = value
                    Me.RaisePropertyChanged("Class_SKI")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true, Order:=5)>  _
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
        
        ''' <summary>
        ''' Id and IdUser are required like the other numbered members. A reply missing either one
        ''' fails to deserialize rather than producing a default of 0.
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
        ''' Order 8 is the highest here, so Class_Color_ON is always the last element of a profile
        ''' on the wire, even though its field is declared after IdUser.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true, Order:=8)>  _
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
        ''' The event has no subscribers during deserialization. RaiseEvent with no handlers does
        ''' nothing, so setters invoked by the serializer cause no side effects.
        ''' </summary>
        Public Event PropertyChanged As System.ComponentModel.PropertyChangedEventHandler Implements System.ComponentModel.INotifyPropertyChanged.PropertyChanged
        
        ''' <summary>
        ''' Handlers run synchronously on the thread that called the setter, after the field has
        ''' already been updated. If a handler throws, the exception leaves the setter but the new
        ''' value stays stored. The name passed in must match the property name exactly, or binding
        ''' will not find the column to refresh.
        ''' </summary>
        Protected Sub RaisePropertyChanged(ByVal propertyName As String)
            RaiseEvent PropertyChanged(Me, New System.ComponentModel.PropertyChangedEventArgs(propertyName))
        End Sub
    End Class
    
    ''' <summary>
    ''' Collection wrapper for class records, written as ArrayOfMseBF4ClassDto with mseBF4ClassDto
    ''' items. It follows the same naming and matching rules as the profile list.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Runtime.Serialization", "4.0.0.0"),  _
     System.Runtime.Serialization.CollectionDataContractAttribute(Name:="ArrayOfMseBF4ClassDto", [Namespace]:="http://tempuri.org/", ItemName:="mseBF4ClassDto"),  _
     Serializable()>  _
    Public Class ArrayOfMseBF4ClassDto
        Inherits System.Collections.Generic.List(Of mseBF4ClassDto)
        
    End Class
    
    ''' <summary>
    ''' One class record. Its members serialize in this sequence: unordered DtoKey and Id first,
    ''' alphabetically, then Class_Name (2), Loadout_Count (3) and mse_image (4). The Order values
    ''' only sort members, so the missing Order 1 leaves no gap on the wire.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Runtime.Serialization", "4.0.0.0"),  _
     System.Runtime.Serialization.DataContractAttribute(Name:="mseBF4ClassDto", [Namespace]:="http://tempuri.org/"),  _
     Serializable()>  _
    Public Class mseBF4ClassDto
        Inherits Object
        Implements System.Runtime.Serialization.IExtensibleDataObject, System.ComponentModel.INotifyPropertyChanged
        
        <System.NonSerialized()>  _
        Private extensionDataField As System.Runtime.Serialization.ExtensionDataObject
        
        ''' <summary>
        ''' The three string fields in this class are optional for field-based deserialization. The
        ''' integer fields have no such marking and are expected to be present.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private DtoKeyField As String
        
        Private IdField As Integer
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private Class_NameField As String
        
        Private Loadout_CountField As Integer
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private mse_imageField As String
        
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
        ''' Omitted from the output when Nothing. Like the other strings, a newly assigned but
        ''' textually equal instance still counts as a change.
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
        ''' Required but unordered, so Id is written directly after DtoKey and before every numbered
        ''' member.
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
        
        ''' <summary>
        ''' EmitDefaultValue False means a Nothing name produces no element. Because the member is
        ''' not required, reading a reply without it leaves Class_Name as Nothing instead of
        ''' failing.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=2)>  _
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
        ''' Required integer. A reply missing it fails to deserialize, while a value of 0 is still
        ''' written and read normally.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true, Order:=3)>  _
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
        ''' Optional string written last in a class record, after Loadout_Count.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=4)>  _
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
        
        Public Event PropertyChanged As System.ComponentModel.PropertyChangedEventHandler Implements System.ComponentModel.INotifyPropertyChanged.PropertyChanged
        
        ''' <summary>
        ''' Shared by all setters of this class. It raises PropertyChanged with this instance as the
        ''' sender.
        ''' </summary>
        Protected Sub RaisePropertyChanged(ByVal propertyName As String)
            RaiseEvent PropertyChanged(Me, New System.ComponentModel.PropertyChangedEventArgs(propertyName))
        End Sub
    End Class
    
    ''' <summary>
    ''' Collection wrapper for weapon records, written as ArrayOfMseBF4WeaponDto with
    ''' mseBF4WeaponDto items.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Runtime.Serialization", "4.0.0.0"),  _
     System.Runtime.Serialization.CollectionDataContractAttribute(Name:="ArrayOfMseBF4WeaponDto", [Namespace]:="http://tempuri.org/", ItemName:="mseBF4WeaponDto"),  _
     Serializable()>  _
    Public Class ArrayOfMseBF4WeaponDto
        Inherits System.Collections.Generic.List(Of mseBF4WeaponDto)
        
    End Class
    
    ''' <summary>
    ''' One weapon record. The unordered members come first in ordinal alphabetical order: DtoKey,
    ''' Id, IdClass, Weapon_Name. FireMode (4) through RecoilDown (15) follow by Order, which is why
    ''' RecoilDown, declared last among the fields, is also written last. Required members are Id,
    ''' IdClass, FireRate, MagSize, hasZoom, isPrimary and the five recoil decimals. The strings are
    ''' all optional.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Runtime.Serialization", "4.0.0.0"),  _
     System.Runtime.Serialization.DataContractAttribute(Name:="mseBF4WeaponDto", [Namespace]:="http://tempuri.org/"),  _
     Serializable()>  _
    Public Class mseBF4WeaponDto
        Inherits Object
        Implements System.Runtime.Serialization.IExtensibleDataObject, System.ComponentModel.INotifyPropertyChanged
        
        ''' <summary>
        ''' Kept out of field-based serialization for the same reason as in the profile record.
        ''' </summary>
        <System.NonSerialized()>  _
        Private extensionDataField As System.Runtime.Serialization.ExtensionDataObject
        
        ''' <summary>
        ''' String fields marked OptionalField may be absent from older field-serialized payloads.
        ''' The value fields below are not marked and must be present.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private DtoKeyField As String
        
        Private IdField As Integer
        
        Private IdClassField As Integer
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private Weapon_NameField As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private FireModeField As String
        
        Private FireRateField As Integer
        
        Private MagSizeField As Integer
        
        Private hasZoomField As Boolean
        
        ''' <summary>
        ''' Recoil values are Decimal, so they travel as exact decimal numbers without binary
        ''' floating-point rounding. For example, 0.1 is stored and sent as exactly 0.1.
        ''' </summary>
        Private RecoilUpField As Decimal
        
        Private RecoilLeftField As Decimal
        
        Private RecoilRightField As Decimal
        
        Private RecoilFirstShotField As Decimal
        
        Private isPrimaryField As Boolean
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private mse_imageField As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private RecoilPatternField As String
        
        ''' <summary>
        ''' Declared after the optional strings, but its position on the wire comes from Order 15,
        ''' not from where it is declared.
        ''' </summary>
        Private RecoilDownField As Decimal
        
        <Global.System.ComponentModel.BrowsableAttribute(false)>  _
        Public Property ExtensionData() As System.Runtime.Serialization.ExtensionDataObject Implements System.Runtime.Serialization.IExtensibleDataObject.ExtensionData
            Get
                Return Me.extensionDataField
            End Get
            Set
                Me.extensionDataField = value
            End Set
        End Property
        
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
        ''' Id and IdClass are required and unordered. They are written after DtoKey, with Id first
        ''' because it sorts before IdClass.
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
        
        ''' <summary>
        ''' Required integer. A missing element fails deserialization instead of defaulting to 0.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true)>  _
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
        ''' Unordered and optional. Despite the name, it sorts alphabetically after IdClass and is
        ''' written just before FireMode.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false)>  _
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
        ''' FireMode is a free string, so the record places no check on its content. Any text, or
        ''' Nothing, is accepted and sent as is, and Nothing omits the element.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=4)>  _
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
        
        ''' <summary>
        ''' FireRate and MagSize are plain required integers with no range check. Zero or negative
        ''' values are stored, notified and sent unchanged.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true, Order:=5)>  _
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
        
        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true, Order:=6)>  _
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
        
        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true, Order:=7)>  _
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
        
        ''' <summary>
        ''' The five recoil members are required decimals written in the sequence Up, Left, Right,
        ''' FirstShot and then, after isPrimary, mse_image and RecoilPattern, Down.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true, Order:=8)>  _
        Public Property RecoilUp() As Decimal
            Get
                Return Me.RecoilUpField
            End Get
            Set
                ' Decimal.Equals compares numeric value and ignores scale. If RecoilUp holds 0.5
                ' and 0.50 is assigned, the values are equal, so no event fires and the stored
                ' value keeps its original scale of 0.5.
                If (Me.RecoilUpField.Equals(value) <> true) Then
                    Me.RecoilUpField = value
                    Me.RaisePropertyChanged("RecoilUp")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true, Order:=9)>  _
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
        
        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true, Order:=10)>  _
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
        
        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true, Order:=11)>  _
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
        
        ''' <summary>
        ''' Required flag placed between RecoilFirstShot and the optional image string on the wire.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true, Order:=12)>  _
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
        
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=13)>  _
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
        ''' Optional string holding the recoil pattern as sent. The record never parses or checks
        ''' it, so any format is passed through unchanged.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=14)>  _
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
        ''' Required decimal with the highest Order, always the final element of a weapon record.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true, Order:=15)>  _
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
        
        Public Event PropertyChanged As System.ComponentModel.PropertyChangedEventHandler Implements System.ComponentModel.INotifyPropertyChanged.PropertyChanged
        
        ''' <summary>
        ''' Raises PropertyChanged for this weapon record with the given property name. Handlers run
        ''' synchronously on the setter's thread, after the new value has been stored.
        ''' </summary>
        Protected Sub RaisePropertyChanged(ByVal propertyName As String)
            RaiseEvent PropertyChanged(Me, New System.ComponentModel.PropertyChangedEventArgs(propertyName))
        End Sub
    End Class
End Namespace
