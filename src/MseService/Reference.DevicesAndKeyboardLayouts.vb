Option Strict On
Option Explicit On

Imports System
Imports System.Collections.Generic
Imports System.Runtime.Serialization

Namespace MseService
    
    ''' <summary>
    ''' Holds one supported-mouse record for the data-contract serializer, which reads it from
    ''' service replies and writes it back the same way. Each data-member setter stores the new
    ''' value and raises PropertyChanged only when the old and new values differ, so a bound control
    ''' refreshes once per real change. Members without an Order are written first in alphabetical
    ''' order, then the rest by ascending Order: DtoKey, Id, Mouse_Name, then Mouse_Manufacturer (3)
    ''' through mse_image (9).
    ''' </summary>
    <System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Runtime.Serialization", "4.0.0.0"),  _
     System.Runtime.Serialization.DataContractAttribute(Name:="mseSupportedMouseDto", [Namespace]:="http://tempuri.org/")>  _
    Public Class mseSupportedMouseDto
        Inherits Object
        Implements System.Runtime.Serialization.IExtensibleDataObject, System.ComponentModel.INotifyPropertyChanged
        
        ''' <summary>
        ''' Receives elements that the serializer found in a reply but could not match to a member,
        ''' and writes them back when this same object is sent again, so fields from a newer service
        ''' survive a round trip. NonSerialized keeps it out of binary serialization, so a binary
        ''' copy of the record loses this data.
        ''' </summary>
        <System.NonSerializedAttribute()>  _
        Private extensionDataField As System.Runtime.Serialization.ExtensionDataObject
        
        ''' <summary>
        ''' OptionalField lets a binary stream that lacks this field still load, leaving it Nothing.
        ''' Only the String fields carry it; the Integer and Boolean fields do not.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private DtoKeyField As String
        
        ''' <summary>
        ''' Stays 0 until it is assigned. Because Id is required and keeps the default
        ''' EmitDefaultValue, a 0 is still written to the message rather than left out.
        ''' </summary>
        Private IdField As Integer
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private Mouse_NameField As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private Mouse_ManufacturerField As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private Mouse_ModelField As String
        
        ''' <summary>
        ''' The Boolean members are required and keep default emitting, so False is written as an
        ''' element rather than omitted.
        ''' </summary>
        Private Mouse_ButtonsField As Boolean
        
        Private Mouse_hasWheelField As Boolean
        
        Private isLightField As Boolean
        
        ''' <summary>
        ''' An Integer with no range check in this class; any value is stored and written, including
        ''' 0 when it was never set.
        ''' </summary>
        Private Logitech_DeviceTypeField As Integer
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private mse_imageField As String
        
        ''' <summary>
        ''' The serializer reaches this through IExtensibleDataObject. Browsable(False) hides it
        ''' from property grids and designers. Unlike the data members, its setter raises no
        ''' PropertyChanged.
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
        ''' EmitDefaultValue:=False leaves a Nothing key out of the message instead of writing a nil
        ''' element. On reading, a missing element leaves the property Nothing.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false)>  _
        Public Property DtoKey() As String
            Get
                Return Me.DtoKeyField
            End Get
            Set
                ' ReferenceEquals compares string instances, not their text. Assigning Nothing
                ' over Nothing raises nothing, but assigning a different instance with the same
                ' characters counts as a change and raises the event.
                If (Object.ReferenceEquals(Me.DtoKeyField, value) <> true) Then
                    Me.DtoKeyField = value
                    Me.RaisePropertyChanged("DtoKey")
                End If
            End Set
        End Property
        
        ''' <summary>
        ''' IsRequired makes deserialization throw a SerializationException when a reply has no Id
        ''' element, instead of quietly leaving 0.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true)>  _
        Public Property Id() As Integer
            Get
                Return Me.IdField
            End Get
            Set
                ' Integer.Equals compares values. Setting 7 over 7 raises no event; setting 8 over
                ' 7 stores 8 and raises the event once.
                If (Me.IdField.Equals(value) <> true) Then
                    Me.IdField = value
                    Me.RaisePropertyChanged("Id")
                End If
            End Set
        End Property
        
        ''' <summary>
        ''' This member has no Order, so it sorts alphabetically among the unordered members. It is
        ''' written after DtoKey and Id and before every ordered member such as Mouse_Manufacturer.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false)>  _
        Public Property Mouse_Name() As String
            Get
                Return Me.Mouse_NameField
            End Get
            Set
                If (Object.ReferenceEquals(Me.Mouse_NameField, value) <> true) Then
                    Me.Mouse_NameField = value
                    Me.RaisePropertyChanged("Mouse_Name")
                End If
            End Set
        End Property
        
        ''' <summary>
        ''' Order:=3 places it after all unordered members. Gaps in the numbers are allowed because
        ''' only their relative order matters. When reading, the serializer expects elements in this
        ''' sequence, and an element that arrives out of place is not matched to its member.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=3)>  _
        Public Property Mouse_Manufacturer() As String
            Get
                Return Me.Mouse_ManufacturerField
            End Get
            Set
                If (Object.ReferenceEquals(Me.Mouse_ManufacturerField, value) <> true) Then
                    Me.Mouse_ManufacturerField = value
                    Me.RaisePropertyChanged("Mouse_Manufacturer")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=4)>  _
        Public Property Mouse_Model() As String
            Get
                Return Me.Mouse_ModelField
            End Get
            Set
                If (Object.ReferenceEquals(Me.Mouse_ModelField, value) <> true) Then
                    Me.Mouse_ModelField = value
                    Me.RaisePropertyChanged("Mouse_Model")
                End If
            End Set
        End Property
        
        ''' <summary>
        ''' Required, so a reply without this element fails to deserialize. An object built in code
        ''' and never set reads False.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true, Order:=5)>  _
        Public Property Mouse_Buttons() As Boolean
            Get
                Return Me.Mouse_ButtonsField
            End Get
            Set
                If (Me.Mouse_ButtonsField.Equals(value) <> true) Then
                    Me.Mouse_ButtonsField = value
                    Me.RaisePropertyChanged("Mouse_Buttons")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true, Order:=6)>  _
        Public Property Mouse_hasWheel() As Boolean
            Get
                Return Me.Mouse_hasWheelField
            End Get
            Set
                If (Me.Mouse_hasWheelField.Equals(value) <> true) Then
                    Me.Mouse_hasWheelField = value
                    Me.RaisePropertyChanged("Mouse_hasWheel")
                End If
            End Set
        End Property
        
        ''' <summary>
        ''' False here means either that the reply sent False or that the object was built in code
        ''' and this flag was never set. The field's default cannot tell these apart.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true, Order:=7)>  _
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
        
        ''' <summary>
        ''' The event fires only when the number differs. At Order 8 this element must follow
        ''' isLight in the message.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true, Order:=8)>  _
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
        ''' The last member, at Order 9. A Nothing image is omitted on write. The string is kept
        ''' exactly as received; this class does not check its format.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=9)>  _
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
        ''' Raised after the field is updated, so handlers that read the property see the new value.
        ''' Values set during deserialization raise it before any handler can be attached, so those
        ''' changes are never observed.
        ''' </summary>
        Public Event PropertyChanged As System.ComponentModel.PropertyChangedEventHandler Implements System.ComponentModel.INotifyPropertyChanged.PropertyChanged
        
        ''' <summary>
        ''' Protected, so a derived class can raise the event for its own properties. The name
        ''' passed must match a public property name for a binding to react.
        ''' </summary>
        Protected Sub RaisePropertyChanged(ByVal propertyName As String)
            ' RaiseEvent does nothing when no handler is attached, so no null check is needed. A
            ' new event-args object is created on every call.
            RaiseEvent PropertyChanged(Me, New System.ComponentModel.PropertyChangedEventArgs(propertyName))
        End Sub
    End Class
    
    ''' <summary>
    ''' Holds the pad list from a reply. Inheriting List(Of mseSupportedPadDto) gives callers Count,
    ''' indexing and For Each. The collection contract sets the element name of the list and of each
    ''' item, and an empty reply yields Count 0.
    ''' </summary>
    <System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Runtime.Serialization", "4.0.0.0"),  _
     System.Runtime.Serialization.CollectionDataContractAttribute(Name:="ArrayOfMseSupportedPadDto", [Namespace]:="http://tempuri.org/", ItemName:="mseSupportedPadDto")>  _
    Public Class ArrayOfMseSupportedPadDto
        Inherits Global.System.Collections.Generic.List(Of mseSupportedPadDto)
        
    End Class
    
    ''' <summary>
    ''' Holds one supported-pad record. It has no button or wheel flags, and its ordered members sit
    ''' at lower numbers than the mouse record's. Written order: DtoKey, Id, Pad_Name (unordered,
    ''' alphabetical), then Pad_Manufacturer 3, Pad_Model 4, isLight 5, mse_image 6.
    ''' </summary>
    <System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Runtime.Serialization", "4.0.0.0"),  _
     System.Runtime.Serialization.DataContractAttribute(Name:="mseSupportedPadDto", [Namespace]:="http://tempuri.org/")>  _
    Public Class mseSupportedPadDto
        Inherits Object
        Implements System.Runtime.Serialization.IExtensibleDataObject, System.ComponentModel.INotifyPropertyChanged
        
        ''' <summary>
        ''' Elements from a pad reply that match no member are kept here and written back on a later
        ''' send of this same object.
        ''' </summary>
        <System.NonSerializedAttribute()>  _
        Private extensionDataField As System.Runtime.Serialization.ExtensionDataObject
        
        ''' <summary>
        ''' Only the String fields carry OptionalField; IdField and isLightField do not.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private DtoKeyField As String
        
        ''' <summary>
        ''' Zero until the serializer or code assigns it.
        ''' </summary>
        Private IdField As Integer
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private Pad_NameField As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private Pad_ManufacturerField As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private Pad_ModelField As String
        
        ''' <summary>
        ''' The pad's lighting flag. It is a required member and defaults to False.
        ''' </summary>
        Private isLightField As Boolean
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private mse_imageField As String
        
        ''' <summary>
        ''' Hidden from designers by Browsable(False). Replacing it raises no change event.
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
        ''' A Nothing value is left out of the written message.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false)>  _
        Public Property DtoKey() As String
            Get
                Return Me.DtoKeyField
            End Get
            Set
                ' Compares string instances, so equal text held in a different instance still
                ' raises DtoKey.
                If (Object.ReferenceEquals(Me.DtoKeyField, value) <> true) Then
                    Me.DtoKeyField = value
                    Me.RaisePropertyChanged("DtoKey")
                End If
            End Set
        End Property
        
        ''' <summary>
        ''' A reply without this element throws during deserialization.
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
        ''' Unordered, so it is written right after DtoKey and Id in alphabetical order.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false)>  _
        Public Property Pad_Name() As String
            Get
                Return Me.Pad_NameField
            End Get
            Set
                If (Object.ReferenceEquals(Me.Pad_NameField, value) <> true) Then
                    Me.Pad_NameField = value
                    Me.RaisePropertyChanged("Pad_Name")
                End If
            End Set
        End Property
        
        ''' <summary>
        ''' The Order numbers 3 and 4 follow the unordered Pad_Name, keeping the name, manufacturer
        ''' and model together in the message.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=3)>  _
        Public Property Pad_Manufacturer() As String
            Get
                Return Me.Pad_ManufacturerField
            End Get
            Set
                If (Object.ReferenceEquals(Me.Pad_ManufacturerField, value) <> true) Then
                    Me.Pad_ManufacturerField = value
                    Me.RaisePropertyChanged("Pad_Manufacturer")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=4)>  _
        Public Property Pad_Model() As String
            Get
                Return Me.Pad_ModelField
            End Get
            Set
                If (Object.ReferenceEquals(Me.Pad_ModelField, value) <> true) Then
                    Me.Pad_ModelField = value
                    Me.RaisePropertyChanged("Pad_Model")
                End If
            End Set
        End Property
        
        ''' <summary>
        ''' Required at Order 5, so the flag is always present in a valid reply and is written even
        ''' when False.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true, Order:=5)>  _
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
        
        ''' <summary>
        ''' The image text is omitted on write when it is Nothing and is stored unchanged when it is
        ''' set.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=6)>  _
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
        ''' Handlers attached here see only changes made after they subscribe.
        ''' </summary>
        Public Event PropertyChanged As System.ComponentModel.PropertyChangedEventHandler Implements System.ComponentModel.INotifyPropertyChanged.PropertyChanged
        
        ''' <summary>
        ''' Each call creates its own event-args object for the given name.
        ''' </summary>
        Protected Sub RaisePropertyChanged(ByVal propertyName As String)
            RaiseEvent PropertyChanged(Me, New System.ComponentModel.PropertyChangedEventArgs(propertyName))
        End Sub
    End Class
    
    ''' <summary>
    ''' Holds the controller list from a reply. It behaves as a List(Of mseSupportedControllerDto)
    ''' with contract-set element names for the list and each item.
    ''' </summary>
    <System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Runtime.Serialization", "4.0.0.0"),  _
     System.Runtime.Serialization.CollectionDataContractAttribute(Name:="ArrayOfMseSupportedControllerDto", [Namespace]:="http://tempuri.org/", ItemName:="mseSupportedControllerDto")>  _
    Public Class ArrayOfMseSupportedControllerDto
        Inherits Global.System.Collections.Generic.List(Of mseSupportedControllerDto)
        
    End Class
    
    ''' <summary>
    ''' Holds one controller record. Controller_Buttons and Controller_Layouts are strings, whereas
    ''' the mouse record uses a Boolean for buttons, and this record has no lighting flag. Written
    ''' order: DtoKey, Id, then Controller_Name 2, Controller_Manufacturer 3, Controller_Model 4,
    ''' Controller_Buttons 5, Controller_Layouts 6, mse_image 7.
    ''' </summary>
    <System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Runtime.Serialization", "4.0.0.0"),  _
     System.Runtime.Serialization.DataContractAttribute(Name:="mseSupportedControllerDto", [Namespace]:="http://tempuri.org/")>  _
    Public Class mseSupportedControllerDto
        Inherits Object
        Implements System.Runtime.Serialization.IExtensibleDataObject, System.ComponentModel.INotifyPropertyChanged
        
        ''' <summary>
        ''' Keeps unmatched controller-reply elements for round-tripping. Binary serialization skips
        ''' it.
        ''' </summary>
        <System.NonSerializedAttribute()>  _
        Private extensionDataField As System.Runtime.Serialization.ExtensionDataObject
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private DtoKeyField As String
        
        Private IdField As Integer
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private Controller_NameField As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private Controller_ManufacturerField As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private Controller_ModelField As String
        
        ''' <summary>
        ''' Stored as one string. This class does not parse any structure inside it.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private Controller_ButtonsField As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private Controller_LayoutsField As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private mse_imageField As String
        
        ''' <summary>
        ''' Has no change notification and is hidden from designers.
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
        ''' Unordered, so it is written first. A Nothing key is omitted.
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
        ''' Required. A missing Id element makes reading fail rather than default to 0.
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
        ''' Order:=2 here, while the mouse and pad names have no Order. The written sequence is
        ''' still DtoKey, Id, Controller_Name, because unordered members always come first.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=2)>  _
        Public Property Controller_Name() As String
            Get
                Return Me.Controller_NameField
            End Get
            Set
                If (Object.ReferenceEquals(Me.Controller_NameField, value) <> true) Then
                    Me.Controller_NameField = value
                    Me.RaisePropertyChanged("Controller_Name")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=3)>  _
        Public Property Controller_Manufacturer() As String
            Get
                Return Me.Controller_ManufacturerField
            End Get
            Set
                If (Object.ReferenceEquals(Me.Controller_ManufacturerField, value) <> true) Then
                    Me.Controller_ManufacturerField = value
                    Me.RaisePropertyChanged("Controller_Manufacturer")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=4)>  _
        Public Property Controller_Model() As String
            Get
                Return Me.Controller_ModelField
            End Get
            Set
                If (Object.ReferenceEquals(Me.Controller_ModelField, value) <> true) Then
                    Me.Controller_ModelField = value
                    Me.RaisePropertyChanged("Controller_Model")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=5)>  _
        Public Property Controller_Buttons() As String
            Get
                Return Me.Controller_ButtonsField
            End Get
            Set
                ' A different string instance with the same text still counts as a change and
                ' raises Controller_Buttons.
                If (Object.ReferenceEquals(Me.Controller_ButtonsField, value) <> true) Then
                    Me.Controller_ButtonsField = value
                    Me.RaisePropertyChanged("Controller_Buttons")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=6)>  _
        Public Property Controller_Layouts() As String
            Get
                Return Me.Controller_LayoutsField
            End Get
            Set
                If (Object.ReferenceEquals(Me.Controller_LayoutsField, value) <> true) Then
                    Me.Controller_LayoutsField = value
                    Me.RaisePropertyChanged("Controller_Layouts")
                End If
            End Set
        End Property
        
        ''' <summary>
        ''' The last member, at Order 7. Nothing is omitted on write.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=7)>  _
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
        ''' The controller record's own change event. Each record type declares its own event.
        ''' </summary>
        Public Event PropertyChanged As System.ComponentModel.PropertyChangedEventHandler Implements System.ComponentModel.INotifyPropertyChanged.PropertyChanged
        
        ''' <summary>
        ''' Passes the given name straight to the handlers; an unknown name is not checked here.
        ''' </summary>
        Protected Sub RaisePropertyChanged(ByVal propertyName As String)
            RaiseEvent PropertyChanged(Me, New System.ComponentModel.PropertyChangedEventArgs(propertyName))
        End Sub
    End Class
    
    ''' <summary>
    ''' Holds the key-layout list from a reply. It behaves as a List(Of mseKeyboardLayoutDto) with
    ''' contract-set element names, and an empty reply gives Count 0.
    ''' </summary>
    <System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Runtime.Serialization", "4.0.0.0"),  _
     System.Runtime.Serialization.CollectionDataContractAttribute(Name:="ArrayOfMseKeyboardLayoutDto", [Namespace]:="http://tempuri.org/", ItemName:="mseKeyboardLayoutDto")>  _
    Public Class ArrayOfMseKeyboardLayoutDto
        Inherits Global.System.Collections.Generic.List(Of mseKeyboardLayoutDto)
        
    End Class
    
    ''' <summary>
    ''' Holds one key-position record for a keyboard layout. The three Nullable(Of Integer) glow
    ''' coordinates are required: each element must appear in the message, but it may be nil, which
    ''' reads back as Nothing with HasValue False. Written order: DtoKey, Id, KeyName, then
    ''' KeyGlowLeft 3, KeyGlowRight 4, Keyboard_Manufacturer 5, KeyBoard_Layout 6, KeyGlowY 7.
    ''' </summary>
    <System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Runtime.Serialization", "4.0.0.0"),  _
     System.Runtime.Serialization.DataContractAttribute(Name:="mseKeyboardLayoutDto", [Namespace]:="http://tempuri.org/")>  _
    Public Class mseKeyboardLayoutDto
        Inherits Object
        Implements System.Runtime.Serialization.IExtensibleDataObject, System.ComponentModel.INotifyPropertyChanged
        
        ''' <summary>
        ''' Unmatched elements of a key-layout reply are kept here and written back on a later send
        ''' of this same object.
        ''' </summary>
        <System.NonSerializedAttribute()>  _
        Private extensionDataField As System.Runtime.Serialization.ExtensionDataObject
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private DtoKeyField As String
        
        Private IdField As Integer
        
        ''' <summary>
        ''' KeyName is an Integer, not text; this class stores only the number.
        ''' </summary>
        Private KeyNameField As Integer
        
        ''' <summary>
        ''' Nothing and 0 are different states. Check HasValue before reading Value, because reading
        ''' Value on Nothing throws InvalidOperationException.
        ''' </summary>
        Private KeyGlowLeftField As Global.System.Nullable(Of Integer)
        
        Private KeyGlowRightField As Global.System.Nullable(Of Integer)
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private Keyboard_ManufacturerField As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private KeyBoard_LayoutField As String
        
        ''' <summary>
        ''' Declared after the layout field but written last, at Order 7, after KeyBoard_Layout.
        ''' </summary>
        Private KeyGlowYField As Global.System.Nullable(Of Integer)
        
        ''' <summary>
        ''' Browsable(False) hides it from designers, and setting it raises no change event.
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
        ''' Unordered, so it is written first. A Nothing key is omitted.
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
        ''' A reply missing this element fails to deserialize.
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
        ''' Required and unordered, so it is written third, after DtoKey and Id. A missing KeyName
        ''' element makes reading throw.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true)>  _
        Public Property KeyName() As Integer
            Get
                Return Me.KeyNameField
            End Get
            Set
                If (Me.KeyNameField.Equals(value) <> true) Then
                    Me.KeyNameField = value
                    Me.RaisePropertyChanged("KeyName")
                End If
            End Set
        End Property
        
        ''' <summary>
        ''' Required with a nullable type. Because EmitDefaultValue keeps its default, a Nothing
        ''' value is written as a nil element rather than dropped, so the required check still
        ''' passes when the message is read back.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true, Order:=3)>  _
        Public Property KeyGlowLeft() As Global.System.Nullable(Of Integer)
            Get
                Return Me.KeyGlowLeftField
            End Get
            Set
                ' Nullable Equals treats two Nothings as equal and otherwise compares values.
                ' Nothing over Nothing and 12 over 12 raise nothing; Nothing to 0 and 12 to 13
                ' each raise the event once.
                If (Me.KeyGlowLeftField.Equals(value) <> true) Then
                    Me.KeyGlowLeftField = value
                    Me.RaisePropertyChanged("KeyGlowLeft")
                End If
            End Set
        End Property
        
        ''' <summary>
        ''' Behaves like KeyGlowLeft, at Order 4. A nil element reads back as Nothing.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true, Order:=4)>  _
        Public Property KeyGlowRight() As Global.System.Nullable(Of Integer)
            Get
                Return Me.KeyGlowRightField
            End Get
            Set
                If (Me.KeyGlowRightField.Equals(value) <> true) Then
                    Me.KeyGlowRightField = value
                    Me.RaisePropertyChanged("KeyGlowRight")
                End If
            End Set
        End Property
        
        ''' <summary>
        ''' A Nothing manufacturer is omitted on write, unlike the nullable glow members, which are
        ''' written as nil.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=5)>  _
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
        
        ''' <summary>
        ''' Note the capital B in KeyBoard_Layout. Keyboard_Manufacturer uses a lower-case b, and
        ''' binding paths must use each spelling exactly as declared.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=6)>  _
        Public Property KeyBoard_Layout() As String
            Get
                Return Me.KeyBoard_LayoutField
            End Get
            Set
                ' Compares string instances, so equal text in a new instance still raises
                ' KeyBoard_Layout.
                If (Object.ReferenceEquals(Me.KeyBoard_LayoutField, value) <> true) Then
                    Me.KeyBoard_LayoutField = value
                    Me.RaisePropertyChanged("KeyBoard_Layout")
                End If
            End Set
        End Property
        
        ''' <summary>
        ''' Required at Order 7, the last element, and written as nil when it is Nothing.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true, Order:=7)>  _
        Public Property KeyGlowY() As Global.System.Nullable(Of Integer)
            Get
                Return Me.KeyGlowYField
            End Get
            Set
                ' Uses the same Nullable Equals comparison as the other glow coordinates, so
                ' setting Nothing over Nothing raises no event.
                If (Me.KeyGlowYField.Equals(value) <> true) Then
                    Me.KeyGlowYField = value
                    Me.RaisePropertyChanged("KeyGlowY")
                End If
            End Set
        End Property
        
        ''' <summary>
        ''' Handlers receive the property name as the setters pass it, including the KeyBoard_Layout
        ''' capitalization.
        ''' </summary>
        Public Event PropertyChanged As System.ComponentModel.PropertyChangedEventHandler Implements System.ComponentModel.INotifyPropertyChanged.PropertyChanged
        
        ''' <summary>
        ''' Raises the event with the exact name it is given.
        ''' </summary>
        Protected Sub RaisePropertyChanged(ByVal propertyName As String)
            RaiseEvent PropertyChanged(Me, New System.ComponentModel.PropertyChangedEventArgs(propertyName))
        End Sub
    End Class
    
    ''' <summary>
    ''' Holds a list of mseBF1MacroDto items. The contract sets the element name of the list and of
    ''' each item. Inheriting List gives the usual List members, and an empty reply yields Count 0.
    ''' </summary>
    <System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Runtime.Serialization", "4.0.0.0"),  _
     System.Runtime.Serialization.CollectionDataContractAttribute(Name:="ArrayOfMseBF1MacroDto", [Namespace]:="http://tempuri.org/", ItemName:="mseBF1MacroDto")>  _
    Public Class ArrayOfMseBF1MacroDto
        Inherits Global.System.Collections.Generic.List(Of mseBF1MacroDto)
        
    End Class
End Namespace
