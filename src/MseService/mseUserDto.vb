Option Strict On
Option Explicit On


Namespace MseService
    
    <System.Runtime.Serialization.DataContractAttribute(Name:="mseUserDto", [Namespace]:="http://tempuri.org/")>  _
    Public Class mseUserDto
        <System.Runtime.Serialization.DataMemberAttribute()> Public Property Email As String
        <System.Runtime.Serialization.DataMemberAttribute()> Public Property mseUserDevices As System.Collections.Generic.List(Of mseUserDeviceDto)
        <System.Runtime.Serialization.DataMemberAttribute()> Public Property mseUserSettings As System.Collections.Generic.List(Of mseUserSettingDto)
        <System.Runtime.Serialization.DataMemberAttribute()> Public Property Response_Server As String
        <System.Runtime.Serialization.DataMemberAttribute()> Public Property UserName As String
        <System.Runtime.Serialization.DataMemberAttribute()> Public Property UserPassword As String

        ''' <summary>
        ''' A copy made through the serializer that carries the user, for a page to change and send, so
        ''' the window's user stays as the service last gave it when a save fails.
        ''' </summary>
        Public Function Copy() As mseUserDto
            Dim serializer As New System.Runtime.Serialization.DataContractSerializer(GetType(mseUserDto))
            Using stream As New System.IO.MemoryStream
                serializer.WriteObject(stream, Me)
                stream.Position = 0
                Return DirectCast(serializer.ReadObject(stream), mseUserDto)
            End Using
        End Function
    End Class
    
    <System.Runtime.Serialization.DataContractAttribute(Name:="mseUserDeviceDto", [Namespace]:="http://tempuri.org/")>  _
    Public Class mseUserDeviceDto
        <System.Runtime.Serialization.DataMemberAttribute()> Public Property Controller_isEnabled As Boolean
        <System.Runtime.Serialization.DataMemberAttribute()> Public Property IdSupportedController As Integer
        <System.Runtime.Serialization.DataMemberAttribute()> Public Property IdSupportedKeyboard As Integer
        <System.Runtime.Serialization.DataMemberAttribute()> Public Property IdSupportedMouse As Integer
        <System.Runtime.Serialization.DataMemberAttribute()> Public Property IdSupportedPad As Integer
        <System.Runtime.Serialization.DataMemberAttribute()> Public Property Keyboard_Layout As String
        <System.Runtime.Serialization.DataMemberAttribute()> Public Property Keyboard_LCDEnabled As Boolean
        <System.Runtime.Serialization.DataMemberAttribute()> Public Property Keyboard_LightEnabled As Boolean
        <System.Runtime.Serialization.DataMemberAttribute()> Public Property Mouse_isLeftHandled As Boolean
        <System.Runtime.Serialization.DataMemberAttribute()> Public Property Mouse_LightEnabled As Boolean
        <System.Runtime.Serialization.DataMemberAttribute()> Public Property Mouse_XInverted As Boolean
        <System.Runtime.Serialization.DataMemberAttribute()> Public Property Mouse_YInverted As Boolean
        <System.Runtime.Serialization.DataMemberAttribute()> Public Property Pad_LightEnabled As Boolean
    End Class
    
End Namespace
