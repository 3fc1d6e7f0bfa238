Option Strict On
Option Explicit On


Namespace MseService
    
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Runtime.Serialization", "4.0.0.0"),  _
     System.Runtime.Serialization.DataContractAttribute(Name:="mseCombatArmsWeaponDto", [Namespace]:="http://tempuri.org/"),  _
     System.SerializableAttribute()>  _
    Partial Public Class mseCombatArmsWeaponDto
        Inherits Object
        Implements System.Runtime.Serialization.IExtensibleDataObject, System.ComponentModel.INotifyPropertyChanged
        
        ''' <summary>
        ''' Marked non-serialized so binary serialization of this Serializable class skips it; the
        ''' data contract serializer instead fills it through ExtensionData with any members the
        ''' record carries that this class does not declare, so they are written back out on
        ''' re-serialization.
        ''' </summary>
        <System.NonSerializedAttribute()>  _
        Private extensionDataField As System.Runtime.Serialization.ExtensionDataObject
        
        ''' <summary>
        ''' OptionalField lets binary deserialization succeed when a stream lacks this field,
        ''' leaving it Nothing; only the reference-typed fields carry it, so the value-typed fields
        ''' must be present in such a stream.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private DtoKeyField As String
        
        ''' <summary>
        ''' Value-typed fields start at 0, False or 0D until set; because their data members are
        ''' IsRequired, those defaults are still written out rather than omitted.
        ''' </summary>
        Private IdField As Integer
        
        Private IdClassField As Integer
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private Weapon_NameField As String
        
        Private hasZoomField As Boolean
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private FireModeField As String
        
        Private FireRateField As Integer
        
        Private MagSizeField As Integer
        
        Private isPrimaryField As Boolean
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private mse_imageField As String
        
        Private RecoilUpField As Decimal
        
        Private RecoilDownField As Decimal
        
        Private RecoilLeftField As Decimal
        
        Private RecoilRightField As Decimal
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private RecoilPatternField As String
        
        Private RecoilFirstShotField As Decimal
        
        ''' <summary>
        ''' Hidden from property grids and other designers that honor BrowsableAttribute, so the
        ''' round-trip bag is not shown or edited alongside the weapon values.
        ''' </summary>
        <Global.System.ComponentModel.BrowsableAttribute(false)>  _
        Public Property ExtensionData() As System.Runtime.Serialization.ExtensionDataObject Implements System.Runtime.Serialization.IExtensibleDataObject.ExtensionData
            Get
                ' Exposes the unknown-member bag to the data contract serializer; the getter and
                ' setter do no checks and raise no change notice.
                Return Me.extensionDataField
            End Get
            Set
                Me.extensionDataField = value
            End Set
        End Property
        
        ''' <summary>
        ''' EmitDefaultValue false means a Nothing key is left out of the message entirely rather
        ''' than sent as an empty or nil element.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false)>  _
        Public Property DtoKey() As String
            Get
                Return Me.DtoKeyField
            End Get
            Set
                ' The reference comparison means assigning a different string instance with the
                ' same text still stores it and raises the event, while reassigning the same
                ' instance or Nothing over Nothing raises nothing.
                If (Object.ReferenceEquals(Me.DtoKeyField, value) <> true) Then
                    Me.DtoKeyField = value
                    Me.RaisePropertyChanged("DtoKey")
                End If
            End Set
        End Property
        
        ''' <summary>
        ''' IsRequired makes deserialization throw if the incoming record lacks an Id element, and
        ''' the value is always emitted, even when it is 0.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true)>  _
        Public Property Id() As Integer
            Get
                Return Me.IdField
            End Get
            Set
                ' Integer Equals compares by value, so setting Id to 7 when it already holds 7
                ' skips both the store and the PropertyChanged notice.
                If (Me.IdField.Equals(value) <> true) Then
                    Me.IdField = value
                    Me.RaisePropertyChanged("Id")
                End If
            End Set
        End Property
        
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
        ''' The string members without IsRequired may be absent on the wire, in which case they stay
        ''' Nothing after deserialization.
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
        
        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true)>  _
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
        ''' Members without an Order are written first, then ordered members by ascending Order, so
        ''' FireMode follows the five unordered members; element order must match what the service
        ''' expects, so renumbering can break the exchange.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=5)>  _
        Public Property FireMode() As String
            Get
                Return Me.FireModeField
            End Get
            Set
                ' The same reference check as DtoKey applies, so bound views refresh on any new
                ' string instance even if its text is unchanged.
                If (Object.ReferenceEquals(Me.FireModeField, value) <> true) Then
                    Me.FireModeField = value
                    Me.RaisePropertyChanged("FireMode")
                End If
            End Set
        End Property
        
        ''' <summary>
        ''' The rate is an unconstrained Integer; negative or zero values are stored and sent as
        ''' given, since the setter validates nothing.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true, Order:=6)>  _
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
        
        ''' <summary>
        ''' MagSize has no range check either; a 0 is still emitted because IsRequired forces the
        ''' element to be written.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true, Order:=7)>  _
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
        
        ''' <summary>
        ''' Boolean Equals means toggling True to True is a no-op with no event, while True to False
        ''' stores and notifies.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true, Order:=8)>  _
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
        ''' The image is held as a String; the setter does not inspect or transform its content.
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
        ''' The recoil members use Decimal, whose Equals compares numeric value and ignores scale.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true, Order:=10)>  _
        Public Property RecoilUp() As Decimal
            Get
                Return Me.RecoilUpField
            End Get
            Set
                ' Because Decimal Equals ignores scale, setting 1.00 when 1.0 is stored counts as
                ' no change, so the stored value keeps its old scale and no event fires.
                If (Me.RecoilUpField.Equals(value) <> true) Then
                    Me.RecoilUpField = value
                    Me.RaisePropertyChanged("RecoilUp")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true, Order:=11)>  _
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
        
        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true, Order:=12)>  _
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
        
        ''' <summary>
        ''' RecoilLeft and RecoilRight are separate members with no sign rule linking them; each
        ''' accepts any Decimal independently.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true, Order:=13)>  _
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
        
        ''' <summary>
        ''' The pattern string is stored and sent as is; no parsing happens here, and a Nothing
        ''' pattern is omitted from the message.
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
        ''' Highest Order value, so this is the last element written for the record.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true, Order:=15)>  _
        Public Property RecoilFirstShot() As Decimal
            Get
                Return Me.RecoilFirstShotField
            End Get
            Set
                ' A change notice fires only when the numeric value actually differs, matching the
                ' other Decimal setters.
                If (Me.RecoilFirstShotField.Equals(value) <> true) Then
                    Me.RecoilFirstShotField = value
                    Me.RaisePropertyChanged("RecoilFirstShot")
                End If
            End Set
        End Property
        
        ''' <summary>
        ''' Raised by every setter only after the backing field has been updated, so handlers
        ''' reading the property see the new value.
        ''' </summary>
        Public Event PropertyChanged As System.ComponentModel.PropertyChangedEventHandler Implements System.ComponentModel.INotifyPropertyChanged.PropertyChanged
        
        ''' <summary>
        ''' Every setter routes its notice through here with a literal name that must match the
        ''' property name exactly, or bindings listening for that property will not refresh.
        ''' </summary>
        Protected Sub RaisePropertyChanged(ByVal propertyName As String)
            ' RaiseEvent does nothing when no handler is attached, so setters are safe to call
            ' before any binding subscribes.
            RaiseEvent PropertyChanged(Me, New System.ComponentModel.PropertyChangedEventArgs(propertyName))
        End Sub
    End Class
    
End Namespace
