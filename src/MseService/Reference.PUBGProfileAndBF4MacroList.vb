Namespace MseService

    ''' <summary>
    ''' Data contract for one profile record exchanged with the service, with IExtensibleDataObject
    ''' and INotifyPropertyChanged. On the wire, DtoKey has no Order, so it is written first, before
    ''' the eight ordered members Class_Color through IdUser.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Runtime.Serialization", "4.0.0.0"),  _
     System.Serializable(),  _
     System.Runtime.Serialization.DataContractAttribute(Name:="msePUBGProfileDto", [Namespace]:="http://tempuri.org/")>  _
    Public Class msePUBGProfileDto
        Inherits Object
        Implements System.Runtime.Serialization.IExtensibleDataObject, System.ComponentModel.INotifyPropertyChanged

        ''' <summary>
        ''' NonSerialized keeps unknown contract data out of the type's System.Serializable
        ''' (formatter) serialization. The data contract serializer reaches the same data through
        ''' the ExtensionData property instead.
        ''' </summary>
        <System.NonSerializedAttribute()>  _
        Private extensionDataField As System.Runtime.Serialization.ExtensionDataObject

        ''' <summary>
        ''' OptionalField lets a formatter stream that lacks this field still deserialize. In that
        ''' case DtoKey stays Nothing.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private DtoKeyField As String

        Private Class_ColorField As Integer

        Private Class_Color_ONField As Boolean

        Private Class_IdField As Integer

        Private Class_KeyField As Integer

        Private Class_SKIField As Boolean

        Private Class_SMWIField As Boolean

        Private IdField As Integer

        Private IdUserField As Integer

        ''' <summary>
        ''' The serializer stores here any elements this contract does not declare, and writes them
        ''' back on output, so a profile that is read and then re-sent keeps them. Browsable(false)
        ''' hides the property from property grids.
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
        ''' EmitDefaultValue false means a Nothing key is left out of the message entirely. Because
        ''' the member is not required, a message without it deserializes to Nothing.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false)>  _
        Public Property DtoKey() As String
            Get
                Return Me.DtoKeyField
            End Get
            Set
                ' ReferenceEquals compares string instances, not text. Assigning a different
                ' string object with the same characters over an existing key therefore still
                ' stores it and raises PropertyChanged.
                If (Object.ReferenceEquals(Me.DtoKeyField, value) <> true) Then
                    Me.DtoKeyField = value
                    Me.RaisePropertyChanged("DtoKey")
                End If
            End Set
        End Property

        ''' <summary>
        ''' IsRequired true means the element is always written, even when the value is 0. An
        ''' incoming message without it fails deserialization instead of defaulting to 0.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true, Order:=1)>  _
        Public Property Class_Color() As Integer
            Get
                Return Me.Class_ColorField
            End Get
            Set
                ' Equals on an Integer compares values, so assigning 5 over 5 neither stores nor
                ' notifies. Only a real change raises PropertyChanged, and the remaining setters
                ' follow the same rule.
                If (Me.Class_ColorField.Equals(value) <> true) Then
                    Me.Class_ColorField = value
                    Me.RaisePropertyChanged("Class_Color")
                End If
            End Set
        End Property

        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true, Order:=2)>  _
        Public Property Class_Color_ON() As Boolean
            Get
                Return Me.Class_Color_ONField
            End Get
            Set
                ' A Boolean toggle raises PropertyChanged only when it actually flips between True
                ' and False.
                If (Me.Class_Color_ONField.Equals(value) <> true) Then
                    Me.Class_Color_ONField = value
                    Me.RaisePropertyChanged("Class_Color_ON")
                End If
            End Set
        End Property

        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true, Order:=3)>  _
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

        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true, Order:=4)>  _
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

        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true, Order:=5)>  _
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

        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true, Order:=6)>  _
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
        ''' Order 7 and 8 place Id and IdUser last on the wire. Both are required, like every Class_
        ''' member.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true, Order:=7)>  _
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

        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true, Order:=8)>  _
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
        ''' Listeners receive the changed property's name in PropertyChangedEventArgs.PropertyName,
        ''' one event per actual change.
        ''' </summary>
        Public Event PropertyChanged As System.ComponentModel.PropertyChangedEventHandler Implements System.ComponentModel.INotifyPropertyChanged.PropertyChanged

        ''' <summary>
        ''' RaiseEvent does nothing when no handler is attached, so setters may call this
        ''' unconditionally. It is Protected, so derived types can raise notifications for their own
        ''' members.
        ''' </summary>
        Protected Sub RaisePropertyChanged(ByVal propertyName As String)
            RaiseEvent PropertyChanged(Me, New System.ComponentModel.PropertyChangedEventArgs(propertyName))
        End Sub
    End Class

    ''' <summary>
    ''' Serialized as an ArrayOfMseBF4MacroDto element containing one mseBF4MacroDto
    ''' element per entry, in list order. An empty list becomes an empty element. Inheriting List(Of
    ''' T) gives callers all the ordinary list operations.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Runtime.Serialization", "4.0.0.0"),  _
     System.Serializable(),  _
     System.Runtime.Serialization.CollectionDataContractAttribute(Name:="ArrayOfMseBF4MacroDto", [Namespace]:="http://tempuri.org/", ItemName:="mseBF4MacroDto")>  _
    Public Class ArrayOfMseBF4MacroDto
        Inherits System.Collections.Generic.List(Of mseBF4MacroDto)
    End Class
End Namespace
