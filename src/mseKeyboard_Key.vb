Imports Corale.Colore.Core
Imports Corale.Colore.Razer
Imports Corale.Colore.Razer.Keyboard

''' <summary>
''' Keeps one key's images and layout data, rebuilding the displayed left and right images from
''' their originals whenever opacity is assigned.
''' </summary>
Public Class mseKeyboard_Key
    Public msekeyCode As Keys = Keys.None
    Public keycolor As Integer = Nothing
    Public keyImageLeft As Image = Nothing
    Public keyImageRight As Image = Nothing
    ''' <summary>
    ''' The originals are the filter's only input, so repeated opacity changes never compound; set
    ''' them before assigning opacity.
    ''' </summary>
    Public keyImageLeftOriginal As Image = Nothing
    Public keyImageRightOriginal As Image = Nothing
    Public keyImageLeft_BW As Image = Nothing
    Public keyImageRight_BW As Image = Nothing
    Public keyGlowLeft As New Point
    Public keyGlowRight As New Point
    Public keyRectangle As New Rectangle
    Public keyType As enumTypeKey = enumTypeKey.macro
    Public isvisible As Boolean = False
    Public _isnewkey As Boolean = False
    Public _stateON As Boolean = True
    Private _opacity As Single = 1.0F

    Public Sub New()
        Try

        Catch ex As Exception

        End Try
    End Sub

    Public Property opacity() As Single
        Get
            Return _opacity
        End Get
        Set(ByVal value As Single)
            ' The value is stored first because SetOpacityImage reads it back through the getter.
            _opacity = value
            SetOpacityImage()
        End Set
    End Property

    Private Sub SetOpacityImage()
        ' Any exception is swallowed, so if the left call throws, neither displayed image changes.
        Try
            Dim imgfilter As New Mse_LocalDB.OpacityFilter
            imgfilter.opacityvalue = opacity
            keyImageLeft = imgfilter.ExecuteFilter(keyImageLeftOriginal)
            keyImageRight = imgfilter.ExecuteFilter(keyImageRightOriginal)
        Catch ex As Exception

        End Try
    End Sub

End Class
