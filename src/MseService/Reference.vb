Option Strict On
Option Explicit On


Namespace MseService
    
    ''' <summary>
    ''' Carries one subscription record between the client and the service. DataContractSerializer
    ''' identifies it by the Name and Namespace given here, not by the VB class name, so the class
    ''' can be renamed but those two strings must keep matching the service. SerializableAttribute
    ''' also lets BinaryFormatter copy the object through its private fields. Every settable
    ''' property follows one pattern: compare the new value with the old one, store it, then raise
    ''' PropertyChanged, so bound views refresh only on real changes.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Runtime.Serialization", "4.0.0.0"),  _
     System.Runtime.Serialization.DataContractAttribute(Name:="mseSubscriptionDto", [Namespace]:="http://tempuri.org/"),  _
     System.SerializableAttribute()>  _
    Public Class mseSubscriptionDto
        Inherits Object
        Implements System.Runtime.Serialization.IExtensibleDataObject, System.ComponentModel.INotifyPropertyChanged
        
        ''' <summary>
        ''' Holds incoming XML elements that match no member here, for example elements a newer
        ''' service adds. DataContractSerializer writes them back out when this object is serialized
        ''' again, so a receive, edit and send round trip keeps them. NonSerialized keeps this state
        ''' out of BinaryFormatter streams, so a binary copy loses it.
        ''' </summary>
        <System.NonSerializedAttribute()>  _
        Private extensionDataField As System.Runtime.Serialization.ExtensionDataObject
        
        ''' <summary>
        ''' OptionalField lets BinaryFormatter read an older stream that lacks this field, leaving
        ''' it Nothing instead of failing. Only the reference-typed fields carry this marking; the
        ''' Integer, Date and Boolean fields do not, so a binary stream is expected to contain them.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private DtoKeyField As String
        
        ''' <summary>
        ''' Holds 0 until it is set or filled in by deserialization. That 0 is still sent, because
        ''' the property is IsRequired and so is always written.
        ''' </summary>
        Private IdField As Integer
        
        Private IdUserField As Integer
        
        Private IdWebProductField As Integer
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private SubNameField As String
        
        ''' <summary>
        ''' An unset Date holds Date.MinValue. That value is sent as it stands, because the member
        ''' is required.
        ''' </summary>
        Private AccessGrantedField As Date
        
        Private AccessExpiresField As Date
        
        Private Sub_TypeField As Integer
        
        Private isEnabledField As Boolean
        
        Private IdWebOrderField As Integer
        
        ''' <summary>
        ''' Optional for binary streams like the string fields. On the wire it is also optional,
        ''' because its DataMember uses EmitDefaultValue:=false.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private MseUserField As mseUserDto
        
        ''' <summary>
        ''' BrowsableAttribute(false) hides this member from property grids and designers. Unlike
        ''' every other property, its setter raises no PropertyChanged.
        ''' </summary>
        <Global.System.ComponentModel.BrowsableAttribute(false)>  _
        Public Property ExtensionData() As System.Runtime.Serialization.ExtensionDataObject Implements System.Runtime.Serialization.IExtensibleDataObject.ExtensionData
            Get
                Return Me.extensionDataField
            End Get
            Set
                ' Assigning Nothing discards any retained unknown elements, so they are not
                ' written back on the next serialization.
                Me.extensionDataField = value
            End Set
        End Property
        
        ''' <summary>
        ''' With EmitDefaultValue:=false, no element is written when the key is Nothing, so the
        ''' receiver sees the element absent rather than nil. An empty string is not the default
        ''' value and is still written. On input the element may be missing, and the field then
        ''' stays Nothing.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false)>  _
        Public Property DtoKey() As String
            Get
                Return Me.DtoKeyField
            End Get
            Set
                ' ReferenceEquals compares instances, not text. Assigning Nothing over Nothing
                ' raises nothing, but assigning a different string instance with the same
                ' characters still stores it and raises PropertyChanged. The other string and
                ' object setters in both classes behave the same way.
                If (Object.ReferenceEquals(Me.DtoKeyField, value) <> true) Then
                    Me.DtoKeyField = value
                    ' The literal must match the property name exactly for bound controls to
                    ' refresh. Renaming the property without changing this string leaves bindings
                    ' stale. The same applies to every RaisePropertyChanged call below.
                    Me.RaisePropertyChanged("DtoKey")
                End If
            End Set
        End Property
        
        ''' <summary>
        ''' IsRequired makes DataContractSerializer throw a SerializationException when an incoming
        ''' payload lacks this element. Members without Order are written first in ordinal name
        ''' order, so the sequence starts DtoKey, Id, IdUser, IdWebProduct, SubName, and only then
        ''' come the ordered members beginning at Order 5.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true)>  _
        Public Property Id() As Integer
            Get
                Return Me.IdField
            End Get
            Set
                ' Integer.Equals compares values, so assigning the current value again stores
                ' nothing and raises no event.
                If (Me.IdField.Equals(value) <> true) Then
                    Me.IdField = value
                    Me.RaisePropertyChanged("Id")
                End If
            End Set
        End Property
        
        ''' <summary>
        ''' The element name comes from the property name, because no Name is given in the
        ''' DataMember. Renaming this property therefore changes what is sent and expected on the
        ''' wire.
        ''' </summary>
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
        
        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true)>  _
        Public Property IdWebProduct() As Integer
            Get
                Return Me.IdWebProductField
            End Get
            Set
                If (Me.IdWebProductField.Equals(value) <> true) Then
                    Me.IdWebProductField = value
                    Me.RaisePropertyChanged("IdWebProduct")
                End If
            End Set
        End Property
        
        ''' <summary>
        ''' Optional on both sides: it is omitted when Nothing, and a payload without it
        ''' deserializes with the field left Nothing. A missing required member would throw instead.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false)>  _
        Public Property SubName() As String
            Get
                Return Me.SubNameField
            End Get
            Set
                If (Object.ReferenceEquals(Me.SubNameField, value) <> true) Then
                    Me.SubNameField = value
                    Me.RaisePropertyChanged("SubName")
                End If
            End Set
        End Property
        
        ''' <summary>
        ''' Order 5 places this element right after the five unordered members.
        ''' DataContractSerializer reads elements in this sequence, so a payload that sends required
        ''' members in another order fails instead of binding them. Changing any Order value
        ''' therefore has to be matched on the service side.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true, Order:=5)>  _
        Public Property AccessGranted() As Date
            Get
                Return Me.AccessGrantedField
            End Get
            Set
                ' Date.Equals compares only ticks and ignores Kind. Assigning the same instant
                ' with a different Kind, such as Utc instead of Local, counts as no change: the
                ' stored Kind stays as it was and no event fires.
                If (Me.AccessGrantedField.Equals(value) <> true) Then
                    Me.AccessGrantedField = value
                    Me.RaisePropertyChanged("AccessGranted")
                End If
            End Set
        End Property
        
        ''' <summary>
        ''' No check ties this to AccessGranted, so a value earlier than the grant date is stored
        ''' and sent as given.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true, Order:=6)>  _
        Public Property AccessExpires() As Date
            Get
                Return Me.AccessExpiresField
            End Get
            Set
                ' Uses the same Kind-blind Date comparison as AccessGranted.
                If (Me.AccessExpiresField.Equals(value) <> true) Then
                    Me.AccessExpiresField = value
                    Me.RaisePropertyChanged("AccessExpires")
                End If
            End Set
        End Property
        
        ''' <summary>
        ''' A plain Integer with no range check. Any value, including a negative one, is stored and
        ''' sent unchanged.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true, Order:=7)>  _
        Public Property Sub_Type() As Integer
            Get
                Return Me.Sub_TypeField
            End Get
            Set
                If (Me.Sub_TypeField.Equals(value) <> true) Then
                    Me.Sub_TypeField = value
                    Me.RaisePropertyChanged("Sub_Type")
                End If
            End Set
        End Property
        
        ''' <summary>
        ''' The lowercase first letter becomes the element name on the wire, since no Name is set.
        ''' Correcting the casing of the property would change the contract.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true, Order:=8)>  _
        Public Property isEnabled() As Boolean
            Get
                Return Me.isEnabledField
            End Get
            Set
                ' Boolean.Equals means that setting False on a fresh object raises no event,
                ' because False is already the field's default.
                If (Me.isEnabledField.Equals(value) <> true) Then
                    Me.isEnabledField = value
                    Me.RaisePropertyChanged("isEnabled")
                End If
            End Set
        End Property
        
        ''' <summary>
        ''' Order 9 places this element between isEnabled and MseUser. It is required, so the value
        ''' 0 is sent when no order number has been set.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true, Order:=9)>  _
        Public Property IdWebOrder() As Integer
            Get
                Return Me.IdWebOrderField
            End Get
            Set
                If (Me.IdWebOrderField.Equals(value) <> true) Then
                    Me.IdWebOrderField = value
                    Me.RaisePropertyChanged("IdWebOrder")
                End If
            End Set
        End Property
        
        ''' <summary>
        ''' The last element of this contract, at Order 10. It is left out entirely when no
        ''' mseUserDto is attached. When one is attached, it is written nested inside this record
        ''' according to that type's own contract.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=10)>  _
        Public Property MseUser() As mseUserDto
            Get
                Return Me.MseUserField
            End Get
            Set
                ' An identity check only. Attaching a different instance raises the event even if
                ' its contents are equal, while edits made inside the current instance raise
                ' nothing here.
                If (Object.ReferenceEquals(Me.MseUserField, value) <> true) Then
                    Me.MseUserField = value
                    Me.RaisePropertyChanged("MseUser")
                End If
            End Set
        End Property
        
        ''' <summary>
        ''' Handlers run synchronously on whatever thread calls a setter, before that setter
        ''' returns. This includes the deserializer filling properties, if a handler is already
        ''' attached by then.
        ''' </summary>
        Public Event PropertyChanged As System.ComponentModel.PropertyChangedEventHandler Implements System.ComponentModel.INotifyPropertyChanged.PropertyChanged
        
        ''' <summary>
        ''' RaiseEvent does nothing when no handler is attached, so setters work during
        ''' deserialization before any binding subscribes. The method is Protected, so a derived
        ''' class can raise change notifications for its own members through it.
        ''' </summary>
        Protected Sub RaisePropertyChanged(ByVal propertyName As String)
            RaiseEvent PropertyChanged(Me, New System.ComponentModel.PropertyChangedEventArgs(propertyName))
        End Sub
    End Class
    
    ''' <summary>
    ''' Carries one user's preferences between the client and the service under the same rules as
    ''' mseSubscriptionDto. The Name and Namespace fix the contract identity, and unknown incoming
    ''' elements are kept in ExtensionData. Almost every member is IsRequired, so a payload that
    ''' omits any one of them fails to deserialize as a whole, rather than leaving that setting at
    ''' its default. Only DtoKey, Login_CustomUsername, Skin_Custom and MseUser may be absent.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Runtime.Serialization", "4.0.0.0"),  _
     System.Runtime.Serialization.DataContractAttribute(Name:="mseUserSettingDto", [Namespace]:="http://tempuri.org/"),  _
     System.SerializableAttribute()>  _
    Public Class mseUserSettingDto
        Inherits Object
        Implements System.Runtime.Serialization.IExtensibleDataObject, System.ComponentModel.INotifyPropertyChanged
        
        ''' <summary>
        ''' Plays the same role as in mseSubscriptionDto. Unknown service elements survive a
        ''' deserialize and serialize round trip, but not a BinaryFormatter copy.
        ''' </summary>
        <System.NonSerializedAttribute()>  _
        Private extensionDataField As System.Runtime.Serialization.ExtensionDataObject
        
        ''' <summary>
        ''' As in the subscription record, only the string and object fields are marked optional for
        ''' binary streams. The many Integer and Boolean setting fields are not.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private DtoKeyField As String
        
        Private IdField As Integer
        
        Private IdUserField As Integer
        
        Private Login_RememberMeField As Boolean
        
        Private Login_UserInfoField As Integer
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private Login_CustomUsernameField As String
        
        ''' <summary>
        ''' The lighting, skin and sound numbers are bare Integers. Nothing in this class limits
        ''' their range, so whatever a caller assigns is stored and sent.
        ''' </summary>
        Private Skin_LightIntensityField As Integer
        
        Private Skin_LightColorField As Integer
        
        Private Skin_TypeField As Integer
        
        Private Skin_SubscriptionField As Integer
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private Skin_CustomField As String
        
        Private Live_IdGameField As Integer
        
        Private Sound_InterfaceField As Boolean
        
        Private Sound_MacroField As Boolean
        
        Private Sound_MacroFXField As Integer
        
        Private Common_LanguageField As Integer
        
        Private Common_Keyb_AntiGhostField As Boolean
        
        Private Common_Keyb_DelayField As Integer
        
        Private Common_Mouse_DelayField As Integer
        
        Private Common_Controller_DelayField As Integer
        
        Private Display_ResolutionField As Boolean
        
        Private Display_Main_AlwaysonTopField As Boolean
        
        Private Display_Main_PositionField As Integer
        
        Private Display_Main_ScreenField As Integer
        
        Private Display_Main_StartPositionField As Integer
        
        Private Display_Live_AlwaysonTopField As Boolean
        
        Private Display_Live_PositionField As Integer
        
        Private Display_Live_ScreenField As Integer
        
        Private Display_Live_StartPositionField As Integer
        
        Private Live_InGameField As Boolean
        
        Private Live_EnableDockField As Boolean
        
        Private Live_GameSizeField As Integer
        
        Private Live_DockPositionField As Integer
        
        Private Live_NotifyIconField As Boolean
        
        Private Live_ShowNotifyField As Boolean
        
        Private Skin_RandomizeColorField As Boolean
        
        Private Skin_RandomizeSkinCustomField As Boolean
        
        ''' <summary>
        ''' Declared last among the value fields, matching its late Order (37), not beside the other
        ''' delay fields.
        ''' </summary>
        Private Common_MouseWheel_DelayField As Integer
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private MseUserField As mseUserDto
        
        <Global.System.ComponentModel.BrowsableAttribute(false)>  _
        Public Property ExtensionData() As System.Runtime.Serialization.ExtensionDataObject Implements System.Runtime.Serialization.IExtensibleDataObject.ExtensionData
            Get
                Return Me.extensionDataField
            End Get
            Set
                ' Assigning Nothing drops the retained unknown elements, so they are not written
                ' back to the service.
                Me.extensionDataField = value
            End Set
        End Property
        
        ''' <summary>
        ''' Omitted from output when Nothing, exactly as DtoKey in the subscription record. An empty
        ''' string is still written.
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
        ''' The unordered group in this class is DtoKey, Id, IdUser, Login_RememberMe and
        ''' Login_UserInfo. These are written first, in ordinal name order, before any member that
        ''' has an Order.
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
        ''' A Boolean defaults to False, and because the member is required, False is sent even when
        ''' nothing set it.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true)>  _
        Public Property Login_RememberMe() As Boolean
            Get
                Return Me.Login_RememberMeField
            End Get
            Set
                If (Me.Login_RememberMeField.Equals(value) <> true) Then
                    Me.Login_RememberMeField = value
                    Me.RaisePropertyChanged("Login_RememberMe")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true)>  _
        Public Property Login_UserInfo() As Integer
            Get
                Return Me.Login_UserInfoField
            End Get
            Set
                If (Me.Login_UserInfoField.Equals(value) <> true) Then
                    Me.Login_UserInfoField = value
                    Me.RaisePropertyChanged("Login_UserInfo")
                End If
            End Set
        End Property
        
        ''' <summary>
        ''' Order 5 puts this element after the unordered group, so the wire sequence is
        ''' Login_RememberMe, Login_UserInfo, Login_CustomUsername. By name order alone it would
        ''' come before Login_RememberMe, so a payload built in name order would not match the
        ''' sequence the serializer reads.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=5)>  _
        Public Property Login_CustomUsername() As String
            Get
                Return Me.Login_CustomUsernameField
            End Get
            Set
                ' Reference comparison: assigning an equal-text string held in a different
                ' instance still raises PropertyChanged.
                If (Object.ReferenceEquals(Me.Login_CustomUsernameField, value) <> true) Then
                    Me.Login_CustomUsernameField = value
                    Me.RaisePropertyChanged("Login_CustomUsername")
                End If
            End Set
        End Property
        
        ''' <summary>
        ''' Orders 6 to 9 keep the four numeric skin members together, followed by the optional
        ''' Skin_Custom at 10.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true, Order:=6)>  _
        Public Property Skin_LightIntensity() As Integer
            Get
                Return Me.Skin_LightIntensityField
            End Get
            Set
                If (Me.Skin_LightIntensityField.Equals(value) <> true) Then
                    Me.Skin_LightIntensityField = value
                    Me.RaisePropertyChanged("Skin_LightIntensity")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true, Order:=7)>  _
        Public Property Skin_LightColor() As Integer
            Get
                Return Me.Skin_LightColorField
            End Get
            Set
                If (Me.Skin_LightColorField.Equals(value) <> true) Then
                    Me.Skin_LightColorField = value
                    Me.RaisePropertyChanged("Skin_LightColor")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true, Order:=8)>  _
        Public Property Skin_Type() As Integer
            Get
                Return Me.Skin_TypeField
            End Get
            Set
                If (Me.Skin_TypeField.Equals(value) <> true) Then
                    Me.Skin_TypeField = value
                    Me.RaisePropertyChanged("Skin_Type")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true, Order:=9)>  _
        Public Property Skin_Subscription() As Integer
            Get
                Return Me.Skin_SubscriptionField
            End Get
            Set
                If (Me.Skin_SubscriptionField.Equals(value) <> true) Then
                    Me.Skin_SubscriptionField = value
                    Me.RaisePropertyChanged("Skin_Subscription")
                End If
            End Set
        End Property
        
        ''' <summary>
        ''' The only optional member inside the run of ordered, required settings. When it is
        ''' Nothing, its element is omitted, and Skin_Subscription (Order 9) is followed directly by
        ''' Live_IdGame (Order 11) on the wire.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=10)>  _
        Public Property Skin_Custom() As String
            Get
                Return Me.Skin_CustomField
            End Get
            Set
                If (Object.ReferenceEquals(Me.Skin_CustomField, value) <> true) Then
                    Me.Skin_CustomField = value
                    Me.RaisePropertyChanged("Skin_Custom")
                End If
            End Set
        End Property
        
        ''' <summary>
        ''' Order 11, although the other Live members sit at 29 to 34. The element sequence follows
        ''' Order, not the name prefix.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true, Order:=11)>  _
        Public Property Live_IdGame() As Integer
            Get
                Return Me.Live_IdGameField
            End Get
            Set
                If (Me.Live_IdGameField.Equals(value) <> true) Then
                    Me.Live_IdGameField = value
                    Me.RaisePropertyChanged("Live_IdGame")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true, Order:=12)>  _
        Public Property Sound_Interface() As Boolean
            Get
                Return Me.Sound_InterfaceField
            End Get
            Set
                If (Me.Sound_InterfaceField.Equals(value) <> true) Then
                    Me.Sound_InterfaceField = value
                    Me.RaisePropertyChanged("Sound_Interface")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true, Order:=13)>  _
        Public Property Sound_Macro() As Boolean
            Get
                Return Me.Sound_MacroField
            End Get
            Set
                If (Me.Sound_MacroField.Equals(value) <> true) Then
                    Me.Sound_MacroField = value
                    Me.RaisePropertyChanged("Sound_Macro")
                End If
            End Set
        End Property
        
        ''' <summary>
        ''' An Integer, unlike the two Boolean sound switches before it. It is always sent, with 0
        ''' when unset.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true, Order:=14)>  _
        Public Property Sound_MacroFX() As Integer
            Get
                Return Me.Sound_MacroFXField
            End Get
            Set
                If (Me.Sound_MacroFXField.Equals(value) <> true) Then
                    Me.Sound_MacroFXField = value
                    Me.RaisePropertyChanged("Sound_MacroFX")
                End If
            End Set
        End Property
        
        ''' <summary>
        ''' Carried as a number. No mapping to a culture or language name happens in this class.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true, Order:=15)>  _
        Public Property Common_Language() As Integer
            Get
                Return Me.Common_LanguageField
            End Get
            Set
                If (Me.Common_LanguageField.Equals(value) <> true) Then
                    Me.Common_LanguageField = value
                    Me.RaisePropertyChanged("Common_Language")
                End If
            End Set
        End Property
        
        ''' <summary>
        ''' Always sent, because it is required. An unset object sends False.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true, Order:=16)>  _
        Public Property Common_Keyb_AntiGhost() As Boolean
            Get
                Return Me.Common_Keyb_AntiGhostField
            End Get
            Set
                If (Me.Common_Keyb_AntiGhostField.Equals(value) <> true) Then
                    Me.Common_Keyb_AntiGhostField = value
                    Me.RaisePropertyChanged("Common_Keyb_AntiGhost")
                End If
            End Set
        End Property
        
        ''' <summary>
        ''' The keyboard, mouse and controller delays at Orders 17 to 19, plus the mouse wheel delay
        ''' at Order 37, are Integers with no unit or bound defined here. A value of 0 is stored and
        ''' sent like any other.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true, Order:=17)>  _
        Public Property Common_Keyb_Delay() As Integer
            Get
                Return Me.Common_Keyb_DelayField
            End Get
            Set
                If (Me.Common_Keyb_DelayField.Equals(value) <> true) Then
                    Me.Common_Keyb_DelayField = value
                    Me.RaisePropertyChanged("Common_Keyb_Delay")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true, Order:=18)>  _
        Public Property Common_Mouse_Delay() As Integer
            Get
                Return Me.Common_Mouse_DelayField
            End Get
            Set
                If (Me.Common_Mouse_DelayField.Equals(value) <> true) Then
                    Me.Common_Mouse_DelayField = value
                    Me.RaisePropertyChanged("Common_Mouse_Delay")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true, Order:=19)>  _
        Public Property Common_Controller_Delay() As Integer
            Get
                Return Me.Common_Controller_DelayField
            End Get
            Set
                If (Me.Common_Controller_DelayField.Equals(value) <> true) Then
                    Me.Common_Controller_DelayField = value
                    Me.RaisePropertyChanged("Common_Controller_Delay")
                End If
            End Set
        End Property
        
        ''' <summary>
        ''' Despite its name, this member is a Boolean, so it carries only two states.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true, Order:=20)>  _
        Public Property Display_Resolution() As Boolean
            Get
                Return Me.Display_ResolutionField
            End Get
            Set
                If (Me.Display_ResolutionField.Equals(value) <> true) Then
                    Me.Display_ResolutionField = value
                    Me.RaisePropertyChanged("Display_Resolution")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true, Order:=21)>  _
        Public Property Display_Main_AlwaysonTop() As Boolean
            Get
                Return Me.Display_Main_AlwaysonTopField
            End Get
            Set
                If (Me.Display_Main_AlwaysonTopField.Equals(value) <> true) Then
                    Me.Display_Main_AlwaysonTopField = value
                    Me.RaisePropertyChanged("Display_Main_AlwaysonTop")
                End If
            End Set
        End Property
        
        ''' <summary>
        ''' Position, screen and start position are each a single Integer, not a coordinate pair.
        ''' The Main members at Orders 21 to 24 and the Live members at 25 to 28 mirror each other
        ''' one for one.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true, Order:=22)>  _
        Public Property Display_Main_Position() As Integer
            Get
                Return Me.Display_Main_PositionField
            End Get
            Set
                If (Me.Display_Main_PositionField.Equals(value) <> true) Then
                    Me.Display_Main_PositionField = value
                    Me.RaisePropertyChanged("Display_Main_Position")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true, Order:=23)>  _
        Public Property Display_Main_Screen() As Integer
            Get
                Return Me.Display_Main_ScreenField
            End Get
            Set
                If (Me.Display_Main_ScreenField.Equals(value) <> true) Then
                    Me.Display_Main_ScreenField = value
                    Me.RaisePropertyChanged("Display_Main_Screen")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true, Order:=24)>  _
        Public Property Display_Main_StartPosition() As Integer
            Get
                Return Me.Display_Main_StartPositionField
            End Get
            Set
                If (Me.Display_Main_StartPositionField.Equals(value) <> true) Then
                    Me.Display_Main_StartPositionField = value
                    Me.RaisePropertyChanged("Display_Main_StartPosition")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true, Order:=25)>  _
        Public Property Display_Live_AlwaysonTop() As Boolean
            Get
                Return Me.Display_Live_AlwaysonTopField
            End Get
            Set
                If (Me.Display_Live_AlwaysonTopField.Equals(value) <> true) Then
                    Me.Display_Live_AlwaysonTopField = value
                    Me.RaisePropertyChanged("Display_Live_AlwaysonTop")
                End If
            End Set
        End Property
        
        ''' <summary>
        ''' Same shape as Display_Main_Position, but stored and raised independently, so changing
        ''' one never raises an event for the other.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true, Order:=26)>  _
        Public Property Display_Live_Position() As Integer
            Get
                Return Me.Display_Live_PositionField
            End Get
            Set
                If (Me.Display_Live_PositionField.Equals(value) <> true) Then
                    Me.Display_Live_PositionField = value
                    Me.RaisePropertyChanged("Display_Live_Position")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true, Order:=27)>  _
        Public Property Display_Live_Screen() As Integer
            Get
                Return Me.Display_Live_ScreenField
            End Get
            Set
                If (Me.Display_Live_ScreenField.Equals(value) <> true) Then
                    Me.Display_Live_ScreenField = value
                    Me.RaisePropertyChanged("Display_Live_Screen")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true, Order:=28)>  _
        Public Property Display_Live_StartPosition() As Integer
            Get
                Return Me.Display_Live_StartPositionField
            End Get
            Set
                If (Me.Display_Live_StartPositionField.Equals(value) <> true) Then
                    Me.Display_Live_StartPositionField = value
                    Me.RaisePropertyChanged("Display_Live_StartPosition")
                End If
            End Set
        End Property
        
        ''' <summary>
        ''' Orders 29 to 34 hold the remaining Live switches and numbers in declaration order.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true, Order:=29)>  _
        Public Property Live_InGame() As Boolean
            Get
                Return Me.Live_InGameField
            End Get
            Set
                If (Me.Live_InGameField.Equals(value) <> true) Then
                    Me.Live_InGameField = value
                    Me.RaisePropertyChanged("Live_InGame")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true, Order:=30)>  _
        Public Property Live_EnableDock() As Boolean
            Get
                Return Me.Live_EnableDockField
            End Get
            Set
                If (Me.Live_EnableDockField.Equals(value) <> true) Then
                    Me.Live_EnableDockField = value
                    Me.RaisePropertyChanged("Live_EnableDock")
                End If
            End Set
        End Property
        
        ''' <summary>
        ''' An Integer with no bound checked here. The value is sent as set, with 0 when never
        ''' assigned.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true, Order:=31)>  _
        Public Property Live_GameSize() As Integer
            Get
                Return Me.Live_GameSizeField
            End Get
            Set
                If (Me.Live_GameSizeField.Equals(value) <> true) Then
                    Me.Live_GameSizeField = value
                    Me.RaisePropertyChanged("Live_GameSize")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true, Order:=32)>  _
        Public Property Live_DockPosition() As Integer
            Get
                Return Me.Live_DockPositionField
            End Get
            Set
                If (Me.Live_DockPositionField.Equals(value) <> true) Then
                    Me.Live_DockPositionField = value
                    Me.RaisePropertyChanged("Live_DockPosition")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true, Order:=33)>  _
        Public Property Live_NotifyIcon() As Boolean
            Get
                Return Me.Live_NotifyIconField
            End Get
            Set
                If (Me.Live_NotifyIconField.Equals(value) <> true) Then
                    Me.Live_NotifyIconField = value
                    Me.RaisePropertyChanged("Live_NotifyIcon")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true, Order:=34)>  _
        Public Property Live_ShowNotify() As Boolean
            Get
                Return Me.Live_ShowNotifyField
            End Get
            Set
                If (Me.Live_ShowNotifyField.Equals(value) <> true) Then
                    Me.Live_ShowNotifyField = value
                    Me.RaisePropertyChanged("Live_ShowNotify")
                End If
            End Set
        End Property
        
        ''' <summary>
        ''' Orders 35 and 36 follow the Live members, so these two skin switches are read and
        ''' written far from the other skin members at 6 to 10.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true, Order:=35)>  _
        Public Property Skin_RandomizeColor() As Boolean
            Get
                Return Me.Skin_RandomizeColorField
            End Get
            Set
                If (Me.Skin_RandomizeColorField.Equals(value) <> true) Then
                    Me.Skin_RandomizeColorField = value
                    Me.RaisePropertyChanged("Skin_RandomizeColor")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true, Order:=36)>  _
        Public Property Skin_RandomizeSkinCustom() As Boolean
            Get
                Return Me.Skin_RandomizeSkinCustomField
            End Get
            Set
                If (Me.Skin_RandomizeSkinCustomField.Equals(value) <> true) Then
                    Me.Skin_RandomizeSkinCustomField = value
                    Me.RaisePropertyChanged("Skin_RandomizeSkinCustom")
                End If
            End Set
        End Property
        
        ''' <summary>
        ''' Placed at Order 37, after the Live and skin members, rather than beside the other delays
        ''' at 17 to 19. Its position on the wire depends only on this number, so changing it must
        ''' be matched by the service.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true, Order:=37)>  _
        Public Property Common_MouseWheel_Delay() As Integer
            Get
                Return Me.Common_MouseWheel_DelayField
            End Get
            Set
                If (Me.Common_MouseWheel_DelayField.Equals(value) <> true) Then
                    Me.Common_MouseWheel_DelayField = value
                    Me.RaisePropertyChanged("Common_MouseWheel_Delay")
                End If
            End Set
        End Property
        
        ''' <summary>
        ''' The last element of this contract, at Order 38. It is omitted when no user object is
        ''' attached, and a payload without it deserializes with MseUser left Nothing.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=38)>  _
        Public Property MseUser() As mseUserDto
            Get
                Return Me.MseUserField
            End Get
            Set
                ' Only a different instance counts as a change. Mutating the attached mseUserDto
                ' raises nothing on this settings object.
                If (Object.ReferenceEquals(Me.MseUserField, value) <> true) Then
                    Me.MseUserField = value
                    Me.RaisePropertyChanged("MseUser")
                End If
            End Set
        End Property
        
        ''' <summary>
        ''' Subscribers are called synchronously from each setter, after the new value is already
        ''' stored, so a handler that reads the property sees the updated value.
        ''' </summary>
        Public Event PropertyChanged As System.ComponentModel.PropertyChangedEventHandler Implements System.ComponentModel.INotifyPropertyChanged.PropertyChanged
        
        ''' <summary>
        ''' Does nothing when there are no subscribers. Derived classes can call it because it is
        ''' Protected.
        ''' </summary>
        Protected Sub RaisePropertyChanged(ByVal propertyName As String)
            RaiseEvent PropertyChanged(Me, New System.ComponentModel.PropertyChangedEventArgs(propertyName))
        End Sub
    End Class
    
End Namespace
