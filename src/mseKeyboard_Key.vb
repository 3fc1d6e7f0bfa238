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
            Dim previousOpacity As Single = _opacity
            _opacity = value
            Try
                SetOpacityImage()
            Catch
                _opacity = previousOpacity
            End Try
        End Set
    End Property

    Private Sub SetOpacityImage()
        ' Both images are built before either is assigned, so if a filter call throws, neither displayed image changes.
        Try
            Dim imgfilter As New Mse_LocalDB.OpacityFilter
            imgfilter.opacityvalue = opacity
            Dim newLeft As Image = imgfilter.ExecuteFilter(keyImageLeftOriginal)
            Dim newRight As Image = imgfilter.ExecuteFilter(keyImageRightOriginal)
            keyImageLeft = newLeft
            keyImageRight = newRight
        Catch ex As Exception
            Throw
        End Try
    End Sub

End Class
