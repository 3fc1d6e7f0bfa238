''' <summary>
''' On-screen keyboard: draws one frame per row of the user's keyboard layout (from the service),
''' fills the keys in HighLightedKey in their colour, pulses one key, fades the shown keys in, and
''' names the key under the mouse in lblKey_Hover with its binding type in lbl_key_type.
''' Set _clientUser, then call InitClientValues before adding keys.
''' </summary>
Public Class mse_control_Keyboard

    Public _clientUser As MseService.mseUserDto
    ''' <summary>
    ''' The binding being edited; framed in the skin light colour.
    ''' </summary>
    Public _selectedKey As Keys = Keys.None
    ''' <summary>
    ''' When False the hover labels are left as the host set them.
    ''' </summary>
    Public _mousemove As Boolean = True
    ''' <summary>
    ''' ShowKeys shows macro and loadout keys only when True; debug and action keys follow the
    ''' Checked state of lbl_Debug and lbl_action, every other type is always shown.
    ''' </summary>
    Public showMacros As Boolean = True
    Public endAnimationShowKeys As Boolean = True

    Public Property HighLightedKey As List(Of mseKeyboard_Key)
    Public Property gameid As Integer
    Public Property LayoutKeyboard As Keyboard_Layout
    Public Property Manufacturer As String
    Public Property mseKeyboards As MseService.ArrayOfMseSupportedKeyboardDto
    Public Property skinLightColor As Integer

    Private _mseKeyboardLayouts As MseService.ArrayOfMseKeyboardLayoutDto
    ''' <summary>
    ''' Default glow images (colour 0); only their heights are used, for the key frames.
    ''' </summary>
    Private _mse_KeyGlow_Left As Image = Nothing
    Private _mse_KeyGlow_LongLeft As Image = Nothing
    Private _SelectionColor As Color = Color.White
    Private _pulsedKey As mseKeyboard_Key = Nothing
    Private _showStep As Integer = 0

    Public Sub New()

        ' This call is required by the designer.
        InitializeComponent()

        Me.SetStyle(ControlStyles.AllPaintingInWmPaint Or ControlStyles.UserPaint Or ControlStyles.OptimizedDoubleBuffer, True)
        Me.UpdateStyles()

    End Sub

    ''' <summary>
    ''' Starts a new, empty highlight list and loads the layout and skin if not loaded yet.
    ''' </summary>
    Public Sub InitClientValues()
        Try
            HighLightedKey = New List(Of mseKeyboard_Key)
            LoadKeyboardLayout()
            SetSkinImages()
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Fetches the key rows of the user's keyboard once; a failed fetch leaves the layout empty and
    ''' is tried again on the next call.
    ''' </summary>
    Public Sub LoadKeyboardLayout()
        Dim ws As MseService.WebServiceSoapClient = Nothing
        Try
            If _mseKeyboardLayouts IsNot Nothing Then Exit Sub
            ws = New MseService.WebServiceSoapClient
            _mseKeyboardLayouts = ws.getMseKeyboardLayout(_clientUser)
            ws.Close()
            Me.Invalidate()
        Catch ex As Exception
            If ws IsNot Nothing Then ws.Abort()

        End Try
    End Sub

    Public Sub SetSkinImages()
        Try
            Dim _skinP As New Mse_LocalDB.mse_SkinProvider
            If _mse_KeyGlow_Left Is Nothing Then
                _mse_KeyGlow_Left = _skinP.GetKeyGlow(Mse_LocalDB.mse_Orientation.left, 0)
                _mse_KeyGlow_LongLeft = _skinP.GetKeyGlowLong(Mse_LocalDB.mse_Orientation.left, 0)
            End If
            _SelectionColor = _skinP.ColorFromHSV(skinLightColor + 180, 1, 1)
            _skinP.Dispose()
            Me.Invalidate()
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Frame of a layout row: from KeyGlowLeft + 7 to KeyGlowRight + 11 at KeyGlowY, as high as the
    ''' default glow (the long glow for the two-row Add; Return has a row for each of its parts).
    ''' </summary>
    Private Function KeyFrame(_row As MseService.mseKeyboardLayoutDto) As Rectangle
        Dim _glow As Image = If(_row.KeyName = Keys.Add, _mse_KeyGlow_LongLeft, _mse_KeyGlow_Left)
        Return New Rectangle(_row.KeyGlowLeft.GetValueOrDefault + 7, _row.KeyGlowY.GetValueOrDefault,
                             _row.KeyGlowRight.GetValueOrDefault - _row.KeyGlowLeft.GetValueOrDefault + 4, _glow.Height)
    End Function

    Private Function LayoutRows(_code As Keys) As List(Of MseService.mseKeyboardLayoutDto)
        If _mseKeyboardLayouts Is Nothing Then Return New List(Of MseService.mseKeyboardLayoutDto)
        Return _mseKeyboardLayouts.Where(Function(r) r.KeyName = _code).ToList
    End Function

    ''' <summary>
    ''' Adds the key to the list, then places it on its first layout row and gives it glow images in
    ''' its colour; a key without a layout row stays in the list but is not drawn.
    ''' </summary>
    Public Sub AddHighLightedKey(_key As mseKeyboard_Key)
        Try
            HighLightedKey.Add(_key)
            Dim _row As MseService.mseKeyboardLayoutDto = LayoutRows(_key.msekeyCode).FirstOrDefault
            If _row IsNot Nothing Then
                _key.keyGlowLeft = New Point(_row.KeyGlowLeft.GetValueOrDefault, _row.KeyGlowY.GetValueOrDefault)
                _key.keyGlowRight = New Point(_row.KeyGlowRight.GetValueOrDefault, _row.KeyGlowY.GetValueOrDefault)
                _key.keyRectangle = KeyFrame(_row)
                Dim _skinP As New Mse_LocalDB.mse_SkinProvider
                If _key.msekeyCode = Keys.Return Or _key.msekeyCode = Keys.Add Then
                    _key.keyImageLeftOriginal = _skinP.GetKeyGlowLong(Mse_LocalDB.mse_Orientation.left, _key.keycolor)
                    _key.keyImageRightOriginal = _skinP.GetKeyGlowLong(Mse_LocalDB.mse_Orientation.Right, _key.keycolor)
                Else
                    _key.keyImageLeftOriginal = _skinP.GetKeyGlow(Mse_LocalDB.mse_Orientation.left, _key.keycolor)
                    _key.keyImageRightOriginal = _skinP.GetKeyGlow(Mse_LocalDB.mse_Orientation.Right, _key.keycolor)
                End If
                _skinP.Dispose()
                ' Re-applies the key's opacity, which builds the shown images from the originals.
                _key.opacity = _key.opacity
            End If
        Catch ex As Exception

        Finally
            Me.Invalidate()
        End Try
    End Sub

    Public Sub RemoveHighLightedKey(_key As mseKeyboard_Key)
        Try
            unPulseKey(_key)
            HighLightedKey.Remove(_key)
            Me.Invalidate()
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Sets each key's visibility from its type and the filters (see showMacros).
    ''' </summary>
    Public Sub ShowKeys()
        Try
            For Each _key In HighLightedKey
                Select Case _key.keyType
                    Case enumTypeKey.macro, enumTypeKey.loadout
                        _key.isvisible = showMacros
                    Case enumTypeKey.debug
                        _key.isvisible = lbl_Debug.Checked
                    Case enumTypeKey.action
                        _key.isvisible = lbl_action.Checked
                    Case Else
                        _key.isvisible = True
                End Select
            Next
            Me.Invalidate()
        Catch ex As Exception

        End Try
    End Sub

    Private Sub lbl_filter_Click(sender As Object, e As EventArgs) Handles lbl_Debug.Click, lbl_action.Click
        Try
            DirectCast(sender, mseLabel).Checked = Not DirectCast(sender, mseLabel).Checked
            ShowKeys()
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Shows the keys and fades the shown ones in from 0 to full opacity in ten ticks;
    ''' endAnimationShowKeys is False until the last tick.
    ''' </summary>
    Public Sub PlayAnimationShowKeys()
        Try
            ShowKeys()
            _showStep = 0
            endAnimationShowKeys = False
            For Each _key In HighLightedKey.Where(Function(k) k.isvisible)
                _key.opacity = 0.0F
            Next
            TimerAnimationShowKeys.Start()
        Catch ex As Exception

        End Try
    End Sub

    Private Sub TimerAnimationShowKeys_Tick(sender As Object, e As EventArgs) Handles TimerAnimationShowKeys.Tick
        Try
            TimerAnimationShowKeys.Stop()
            _showStep += 1
            For Each _key In HighLightedKey.Where(Function(k) k.isvisible)
                _key.opacity = _showStep / 10.0F
            Next
            endAnimationShowKeys = _showStep >= 10
            Me.Invalidate()
            If Not endAnimationShowKeys Then TimerAnimationShowKeys.Start()
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Blinks one key between full and 0.3 opacity until unPulseKey; pulsing another key (or
    ''' Nothing) stops the previous pulse.
    ''' </summary>
    Public Sub PulseKey(_key As mseKeyboard_Key)
        Try
            unPulseKey(_pulsedKey)
            If _key Is Nothing Then Exit Sub
            _pulsedKey = _key
            TimerPulseKey.Start()
        Catch ex As Exception

        End Try
    End Sub

    Public Sub unPulseKey(_key As mseKeyboard_Key)
        Try
            If _key Is Nothing OrElse _key IsNot _pulsedKey Then Exit Sub
            TimerPulseKey.Stop()
            _pulsedKey = Nothing
            _key.opacity = 1.0F
            Me.Invalidate()
        Catch ex As Exception

        End Try
    End Sub

    Private Sub TimerPulseKey_Tick(sender As Object, e As EventArgs) Handles TimerPulseKey.Tick
        Try
            _pulsedKey.opacity = If(_pulsedKey.opacity < 1.0F, 1.0F, 0.3F)
            Me.Invalidate()
        Catch ex As Exception

        End Try
    End Sub

    Private Sub mse_control_Keyboard_MouseMove(sender As Object, e As MouseEventArgs) Handles Me.MouseMove
        Try
            If Not _mousemove Or _mseKeyboardLayouts Is Nothing Then Exit Sub
            Dim _row As MseService.mseKeyboardLayoutDto = _mseKeyboardLayouts.Where(Function(r) KeyFrame(r).Contains(e.Location)).FirstOrDefault
            If _row Is Nothing Then Exit Sub
            lblKey_Hover.Text = CType(_row.KeyName, Keys).ToString
            Dim _key As mseKeyboard_Key = HighLightedKey.Where(Function(k) k.isvisible And k.msekeyCode = _row.KeyName).FirstOrDefault
            lbl_key_type.Text = If(_key Is Nothing, "", _key.keyType.ToString)
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Key frames in grey, each shown highlighted key filled in its colour at its opacity with its
    ''' glow images beside it (grey and without glow when its light is off), and the selected key
    ''' framed.
    ''' </summary>
    Protected Overrides Sub OnPaint(ByVal e As PaintEventArgs)
        Try
            Dim G As Graphics = e.Graphics
            G.SmoothingMode = Drawing2D.SmoothingMode.HighQuality
            If _mseKeyboardLayouts Is Nothing Then Exit Try
            For Each _row In _mseKeyboardLayouts
                G.DrawRectangle(Pens.DimGray, KeyFrame(_row))
            Next
            Dim _skinP As New Mse_LocalDB.mse_SkinProvider
            For Each _key In HighLightedKey.Where(Function(k) k.isvisible)
                Dim _color As Color = If(_key._stateON, _skinP.ColorFromHSV(_key.keycolor + 180, 1, 1), Color.Gray)
                Using _brush As New SolidBrush(Color.FromArgb(CInt(_key.opacity * 200), _color))
                    G.FillRectangle(_brush, _key.keyRectangle)
                End Using
                If _key._stateON And _key.keyImageLeft IsNot Nothing Then
                    G.DrawImage(_key.keyImageLeft, _key.keyGlowLeft)
                    G.DrawImage(_key.keyImageRight, _key.keyGlowRight)
                End If
            Next
            _skinP.Dispose()
            Using _pen As New Pen(_SelectionColor, 2)
                For Each _row In LayoutRows(_selectedKey)
                    G.DrawRectangle(_pen, KeyFrame(_row))
                Next
            End Using
        Catch ex As Exception

        Finally
            MyBase.OnPaint(e)
        End Try
    End Sub

End Class
