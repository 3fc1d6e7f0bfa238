Option Strict On
Option Explicit On


Namespace MseService
    
    ''' <summary>
    ''' Data contract record that carries one set of automatic spotting settings to and from the
    ''' service. The serializer matches the contract name and namespace given here, not the class
    ''' name, so renaming the class has no effect on the exchange but changing these strings does.
    ''' Every setter stores the value and raises PropertyChanged only when the value differs.
    ''' Members the service sends that this class does not declare are kept in ExtensionData and
    ''' written back on the next send.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Runtime.Serialization", "4.0.0.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.Runtime.Serialization.DataContractAttribute(Name:="mseBF4AutoSpotMacroDto", [Namespace]:="http://tempuri.org/"),  _
     System.SerializableAttribute()>  _
    Public Class mseBF4AutoSpotMacroDto
        Inherits Object
        Implements System.Runtime.Serialization.IExtensibleDataObject, System.ComponentModel.INotifyPropertyChanged
        
        ''' <summary>
        ''' Holds the unrecognised members from the last message received. Binary serialization
        ''' through the Serializable attribute skips this field, while the data contract serializer
        ''' fills it and writes it out again through the ExtensionData property.
        ''' </summary>
        <System.NonSerializedAttribute()>  _
        Private extensionDataField As System.Runtime.Serialization.ExtensionDataObject
        
        ''' <summary>
        ''' Marked optional so that binary deserialization of a stream that lacks this field still
        ''' succeeds and leaves DtoKey as Nothing.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private DtoKeyField As String
        
        ''' <summary>
        ''' The backing fields below start at 0 or False on a record created locally. Every data
        ''' member is IsRequired, so those defaults are still sent rather than left out.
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
        ''' Hidden from property grids and designers so the opaque extension data is neither shown
        ''' nor edited there. Setting it raises no change notification.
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
        ''' With EmitDefaultValue off, a key of Nothing is left out of the message entirely. It has
        ''' no Order, so it is written before all ordered members. The wire sequence for this record
        ''' is therefore DtoKey, then AutoSpot_Delay_ms (Order 1) through Autospot_Color_ON (Order
        ''' 11), whatever the declaration order of the fields above.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false)>  _
        Public Property DtoKey() As String
            Get
                Return Me.DtoKeyField
            End Get
            Set
                ' Compares references, not text. Setting Nothing over Nothing raises no event, but
                ' assigning a different string instance with the same characters still replaces
                ' the field and raises PropertyChanged.
                If (Object.ReferenceEquals(Me.DtoKeyField, value) <> true) Then
                    Me.DtoKeyField = value
                    Me.RaisePropertyChanged("DtoKey")
                End If
            End Set
        End Property
        
        ''' <summary>
        ''' IsRequired makes deserialization fail if the service leaves this element out. The Order
        ''' value fixes the element's position, so renumbering changes the message layout the
        ''' service expects.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true, Order:=1)>  _
        Public Property AutoSpot_Delay_ms() As Integer
            Get
                Return Me.AutoSpot_Delay_msField
            End Get
            Set
                ' The equality guard stops a repeated assignment of the same value from raising
                ' another notification, for example a bound control writing back the value it just
                ' read, which could otherwise loop.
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
        
        ''' <summary>
        ''' Held as a plain Integer. Nothing in this record checks or converts its range, so
        ''' whatever the service or the interface assigns is sent as it is.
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
        ''' Id and IdUser travel as ordinary required members like the settings, so a zero on a new
        ''' record is sent rather than skipped.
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
        ''' Last member in wire order (Order 11). A new member meant to follow it needs a higher
        ''' Order to keep the existing layout unchanged.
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
        ''' Every setter raises this event when its value changes. Bound interface elements
        ''' subscribe here to refresh, and their handlers run synchronously on the thread that
        ''' called the setter.
        ''' </summary>
        Public Event PropertyChanged As System.ComponentModel.PropertyChangedEventHandler Implements System.ComponentModel.INotifyPropertyChanged.PropertyChanged
        
        ''' <summary>
        ''' The name passed must match the property name exactly, because binding uses it to find
        ''' which value to read again. A misspelled name leaves the control showing the old value
        ''' without any error. The method is Protected so a derived class can announce its own
        ''' members.
        ''' </summary>
        Protected Sub RaisePropertyChanged(ByVal propertyName As String)
            ' RaiseEvent does nothing when no handler is attached, so a record with no bound
            ' element updates without notifying anyone.
            RaiseEvent PropertyChanged(Me, New System.ComponentModel.PropertyChangedEventArgs(propertyName))
        End Sub
    End Class
    
    ''' <summary>
    ''' Holds turn settings using the same pattern as the spotting record: change-guarded setters,
    ''' PropertyChanged notification, and extension data carried round-trip under the contract name
    ''' given here.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Runtime.Serialization", "4.0.0.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.Runtime.Serialization.DataContractAttribute(Name:="mseBF4TurnMacroDto", [Namespace]:="http://tempuri.org/"),  _
     System.SerializableAttribute()>  _
    Public Class mseBF4TurnMacroDto
        Inherits Object
        Implements System.Runtime.Serialization.IExtensibleDataObject, System.ComponentModel.INotifyPropertyChanged
        
        ''' <summary>
        ''' Separate from the spotting record's store, so each record keeps only the unknown members
        ''' of its own message.
        ''' </summary>
        <System.NonSerializedAttribute()>  _
        Private extensionDataField As System.Runtime.Serialization.ExtensionDataObject
        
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
        ''' Unlike the spotting record, several members here have no Order. Unordered members are
        ''' written first, in ordinal alphabetical order, and ordered ones follow: DtoKey, Id,
        ''' IdUser, Turn_Color, Turn_Key, Turn_isEnabled, Turn_mode, then Turn_Color_ON (7),
        ''' LightEffect_Turn_Type (8) and LightEffect_Turn_Enable (9). Uppercase letters sort before
        ''' lowercase ones, which is why Turn_Key comes before Turn_isEnabled.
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
        ''' This member has no Order, so renaming it or any other unordered member below can move it
        ''' within the alphabetical part of the sequence and change the layout the service reads.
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
        ''' The colour is held as one Integer, and this record does no packing or validation of it.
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
        ''' The mode is an Integer code that this record accepts at any value. Its meaning is
        ''' decided wherever it is consumed.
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
        ''' Order 7 places this member after all unordered members regardless of its number, because
        ''' members without Order always come first. The numbering here does not line up with the
        ''' spotting record's Order values.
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
        
        ''' <summary>
        ''' Order 9 makes this the final element of the turn record.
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
        ''' As with the spotting record's event, subscribers receive the record as sender and the
        ''' name of the changed property.
        ''' </summary>
        Public Event PropertyChanged As System.ComponentModel.PropertyChangedEventHandler Implements System.ComponentModel.INotifyPropertyChanged.PropertyChanged
        
        ''' <summary>
        ''' Each record has its own helper rather than sharing one through a base class, so a change
        ''' here does not affect the spotting record.
        ''' </summary>
        Protected Sub RaisePropertyChanged(ByVal propertyName As String)
            RaiseEvent PropertyChanged(Me, New System.ComponentModel.PropertyChangedEventArgs(propertyName))
        End Sub
    End Class
End Namespace
