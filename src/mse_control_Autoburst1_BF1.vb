Imports System.Net.Mail
Imports Corale.Colore.Core
Imports Corale.Colore.Razer.Keyboard
Imports System.Drawing.Drawing2D
Imports DORMELIO.MseService
Imports Mse_LocalDB.AudioProvider

''' <summary>
''' Shows and edits the autoburst values of either the primary or the secondary slot of a shared
''' macro object, chosen by _isPrimary. The host must first assign _clientuser, _localMacro,
''' _isPrimary and the four corner images, then call InitClientValues, which loads the skin images
''' and then the macro values. User edits raise Value_Changed with the edited numeric control as
''' sender, and the control never writes values back into _localMacro, so the host must read them
''' from the controls. Double-clicking the x/y or up/down labels links each pair so that editing one
''' copies its value to the other.
''' </summary>
Public Class mse_control_Autoburst1_BF1

    ''' <summary>
    ''' Loaded by SetSkinImages. OnPaint takes its paint rectangle from the background image's size,
    ''' not from the control's size.
    ''' </summary>
    Private _mse_control_Background As Image = Nothing
    Private _mse_control_ShadowBlack As Image = Nothing
    Private _mse_control_ShadowColor As Image = Nothing
    Public _mse_lightON As Boolean = False
    ''' <summary>
    ''' Assigned from outside. OnPaint draws each one at 15x15 just inside a corner of the
    ''' background rectangle.
    ''' </summary>
    Public _mse_TopRight_Corner As Image = Nothing
    Public _mse_TopLeft_Corner As Image = Nothing
    Public _mse_BottomRight_Corner As Image = Nothing
    Public _mse_BottomLeft_Corner As Image = Nothing
    ''' <summary>
    ''' Left and top corners are inset by the small margin, right and bottom ones by the large
    ''' margin plus the corner size. With a 200x240 background, the top-right corner lands at x =
    ''' 200-15-14 = 171, y = 6.
    ''' </summary>
    Private _marginCorner_small As Integer = 6
    Private _marginCorner_large As Integer = 14
    Private _cornerWidth As Integer = 15
    Private _cornerHeight As Integer = 15
    Private Const CS_DROPSHADOW As Integer = &H20000
    ''' <summary>
    ''' True while values are set by code, so the numeric handlers do not raise Value_Changed for
    ''' those changes.
    ''' </summary>
    Private _loading As Boolean = False
    Public _localMacro As mseBF1MacroDto
    ''' <summary>
    ''' Untyped, but tested as a Boolean. It chooses the Primary_ or the Secondary_ fields of
    ''' _localMacro.
    ''' </summary>
    Public _isPrimary
    Public _clientuser As DORMELIO.MseService.mseUserDto


    Public Event Value_Changed(ByVal sender)

    ''' <summary>
    ''' Chooses which shadow OnPaint draws: the colored one while hovered, the black one otherwise.
    ''' </summary>
    Private _hover As Boolean = False

    Protected Overrides ReadOnly Property CreateParams() As CreateParams
        Get
            Dim cp As CreateParams = MyBase.CreateParams
            ' Keeps every style bit from the base parameters and only ORs one more extended style
            ' into them.
            cp.ExStyle = cp.ExStyle Or &H2000000
            Return cp
        End Get
    End Property



    Public Sub New()

        ' Dieser Aufruf ist für den Designer erforderlich.
        InitializeComponent()

        Me.SetStyle(CType(0, ControlStyles), True)
        Me.UpdateStyles()

        ' Runs after InitializeComponent, so the transparent back color replaces the designer's
        ' ControlDarkDark.
        Init_mse_control()
        ' Fügen Sie Initialisierungen nach dem InitializeComponent()-Aufruf hinzu.
    End Sub

    Private Sub Init_mse_control()
        Try
            Me.BackColor = Color.Transparent
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Toggled by double-clicking the paired labels. A gold label glow shows that the link is on.
    ''' </summary>
    Private _SyncTiming As Boolean = False
    Private _SyncMacro As Boolean = False


    ''' <summary>
    ''' _clientuser must already be set, because the light color comes from its first settings
    ''' entry. The colored shadow is drawn at 0.2 opacity, and the provider and filter are disposed
    ''' once the images are built.
    ''' </summary>
    Private Sub SetSkinImages()
        Try
            Dim provider As New Mse_LocalDB.mse_SkinProvider
            Dim fil As New Mse_LocalDB.OpacityFilter

            fil.opacityvalue = 0.2

            _mse_control_Background = provider.GetBackGround(Mse_LocalDB.mse_BackGround.Background_Steel_Diagonal)
            _mse_control_ShadowBlack = provider.GetSkinNormalMacroShadowBlack()
            _mse_control_ShadowColor = fil.ExecuteFilter(provider.GetSkinNormalMacroShadowColor(_clientuser.mseUserSettings(0).Skin_LightColor))
            fil.Dispose()
            fil = Nothing

            provider.Dispose()
            provider = Nothing

            Me.Invalidate()

        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Paint order matters: the shadow is drawn first, the background over it, and the corners on
    ''' top.
    ''' </summary>
    Protected Overrides Sub OnPaint(e As System.Windows.Forms.PaintEventArgs)
        Try
            Dim g As Graphics = e.Graphics
            g.SmoothingMode = Drawing2D.SmoothingMode.HighQuality
            g.CompositingQuality = CompositingQuality.HighSpeed


            Dim rec As New Rectangle(0, 0, _mse_control_Background.Width, _mse_control_Background.Height)

            If _hover Then
                g.DrawImage(_mse_control_ShadowColor, rec)
            Else
                g.DrawImage(_mse_control_ShadowBlack, rec)
            End If


            g.DrawImage(_mse_control_Background, rec)

            g.DrawImage(_mse_TopLeft_Corner, (rec.Left + _marginCorner_small), (rec.Top + _marginCorner_small), (_cornerWidth), (_cornerHeight))
            g.DrawImage(_mse_TopRight_Corner, (rec.Right - _cornerWidth - _marginCorner_large), (rec.Top + _marginCorner_small), (_cornerWidth), (_cornerHeight))
            g.DrawImage(_mse_BottomLeft_Corner, (rec.Left + _marginCorner_small), (rec.Bottom - _cornerHeight - _marginCorner_large), (_cornerWidth), (_cornerHeight))
            g.DrawImage(_mse_BottomRight_Corner, (rec.Right - _cornerWidth - _marginCorner_large), (rec.Bottom - _cornerHeight - _marginCorner_large), (_cornerWidth), (_cornerHeight))

        Catch ex As Exception

        Finally
            ' Sits in Finally so that base painting and the Paint event still run when custom
            ' drawing throws.
            MyBase.OnPaint(e)
        End Try
    End Sub

    ''' <summary>
    ''' Skin images are loaded before the values, and one Invalidate at the end repaints both.
    ''' </summary>
    Public Sub InitClientValues()
        Try
            SetSkinImages()
            LoadAutoburst1Macro()
            Me.Invalidate()

        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' _loading stays True while the six values are copied in, so the resulting Value_Changed
    ''' events do not reach the host. The magazine size of the chosen slot becomes the upper bound
    ''' of the stop value.
    ''' </summary>
    Public Sub LoadAutoburst1Macro()
        Try
            _loading = True
            If _isPrimary Then
                x_value.numericValue = _localMacro.Primary_Autoburst1_X
                y_value.numericValue = _localMacro.Primary_Autoburst1_Y
                smoothlevel_value.numericValue = _localMacro.Primary_Autoburst1_SmoothLevel
                up_value.numericValue = _localMacro.Primary_Autoburst1_Up
                down_value.numericValue = _localMacro.Primary_Autoburst1_Down
                stop_value.numericValue = _localMacro.Primary_Autoburst1_Stop
                stop_value.maxSize = _localMacro.Primary_MagSize

            Else
                x_value.numericValue = _localMacro.Secondary_Autoburst1_X
                y_value.numericValue = _localMacro.Secondary_Autoburst1_Y
                smoothlevel_value.numericValue = _localMacro.Secondary_Autoburst1_SmoothLevel
                up_value.numericValue = _localMacro.Secondary_Autoburst1_Up
                down_value.numericValue = _localMacro.Secondary_Autoburst1_Down
                stop_value.numericValue = _localMacro.Secondary_Autoburst1_Stop
                stop_value.maxSize = _localMacro.Secondary_MagSize

            End If
        Catch ex As Exception

        Finally
            _loading = False
        End Try
    End Sub


    Private Sub mse_control_MouseEnter(sender As Object, e As EventArgs) Handles Me.MouseEnter
        Try
            ' The guard plays the hover sound once per entry, not on every repeated MouseEnter.
            If Not _hover Then
                _hover = True
                If _clientuser.mseUserSettings(0).Sound_Interface = True Then
                    Sound.PlayResource("hover", False)
                End If

                Me.Invalidate()
            End If

        Catch ex As Exception

        End Try
    End Sub

    Private Sub mse_control_MouseLeave(sender As Object, e As EventArgs) Handles Me.MouseLeave
        Try
            ' MouseLeave also fires when the cursor moves onto a child control. Hover is cleared
            ' only when the cursor has really left this control's area.
            If Not Me.DisplayRectangle.Contains(Me.PointToClient(Cursor.Position)) Then
                _hover = False
                Me.Invalidate()
            End If
        Catch ex As Exception

        End Try
    End Sub

    Private Sub smoothlevel_value_Value_Changed(sender As mse_small_numeric_Horizontal) Handles smoothlevel_value.Value_Changed

        Try

            ' Glow bands: 2–3 green, 4–6 orange, 7–9 red, 10 purple. A value of 5 fails the first
            ' test (5 > 3) and passes the second, giving DarkOrange. A value of 1 matches no
            ' branch, so the previous glow remains.
            If smoothlevel_value.numericValue > 1 And smoothlevel_value.numericValue <= 3 Then
                smoothlevel_value.numeric_value.GlowColor = Color.Green
            ElseIf smoothlevel_value.numericValue > 3 And smoothlevel_value.numericValue <= 6 Then
                smoothlevel_value.numeric_value.GlowColor = Color.DarkOrange
            ElseIf smoothlevel_value.numericValue > 1 And smoothlevel_value.numericValue <= 9 Then
                smoothlevel_value.numeric_value.GlowColor = Color.Red
            ElseIf smoothlevel_value.numericValue = 10 Then
                smoothlevel_value.numeric_value.GlowColor = Color.Purple
            End If


            ' Smooth level takes no part in either link; it only reports its change.
            If _loading = False Then
                RaiseEvent Value_Changed(sender)
            End If
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' One handler serves five controls and tells them apart by sender.
    ''' </summary>
    Private Sub x_value_Value_Changed(sender As mse_small_numeric_Horizontal) Handles x_value.Value_Changed, y_value.Value_Changed, up_value.Value_Changed, down_value.Value_Changed, stop_value.Value_Changed

        Try

            If _loading = False Then

                'SyncMacro
                If _SyncMacro = True Then

                    ' The mirrored write happens under _loading, so the partner's own
                    ' Value_Changed is swallowed. For example, with the link on, setting y to 12
                    ' while x is 5 sets x to 12 silently, then raises one Value_Changed with
                    ' y_value as sender.
                    If sender Is y_value Then
                        If Not x_value.numericValue = y_value.numericValue Then

                            _loading = True
                            x_value.numericValue = y_value.numericValue
                            _loading = False
                        End If

                    ElseIf sender Is x_value Then
                        If Not x_value.numericValue = y_value.numericValue Then

                            _loading = True
                            y_value.numericValue = x_value.numericValue
                            _loading = False
                        End If
                    End If

                End If
                'SyncMacro

                'SyncTiming
                If _SyncTiming = True Then

                    ' Same scheme as the x/y link: up and down are copied onto each other when the
                    ' link is on.
                    If sender Is up_value Then
                        If Not down_value.numericValue = up_value.numericValue Then
                            _loading = True
                            down_value.numericValue = up_value.numericValue
                            _loading = False
                        End If

                    ElseIf sender Is down_value Then
                        If Not down_value.numericValue = up_value.numericValue Then
                            _loading = True
                            up_value.numericValue = down_value.numericValue
                            _loading = False
                        End If
                    End If

                End If
                'SyncTiming


                RaiseEvent Value_Changed(sender)
            End If

        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Toggling only flips the flag and the glow. Values already different stay different until one
    ''' of them is next edited.
    ''' </summary>
    Private Sub lbl_up_DoubleClick(sender As Object, e As EventArgs) Handles lbl_up.DoubleClick, lbl_down.DoubleClick

        Try
            If _SyncTiming Then
                _SyncTiming = False
                lbl_up.GlowColor = Color.RoyalBlue
                lbl_down.GlowColor = Color.RoyalBlue
            Else
                _SyncTiming = True
                lbl_up.GlowColor = Color.Gold
                lbl_down.GlowColor = Color.Gold

            End If

        Catch ex As Exception

        End Try
    End Sub

    Private Sub lbl_x_DoubleClick(sender As Object, e As EventArgs) Handles lbl_x.DoubleClick, lbl_y.DoubleClick

        Try
            If _SyncMacro Then
                _SyncMacro = False
                lbl_x.GlowColor = Color.RoyalBlue
                lbl_y.GlowColor = Color.RoyalBlue
            Else
                _SyncMacro = True
                lbl_x.GlowColor = Color.Gold
                lbl_y.GlowColor = Color.Gold

            End If

        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' DoubleBuffered is protected, so reflection sets it on each direct child; nested controls are
    ''' not visited. The inner Try lets the loop continue if one control rejects the value.
    ''' </summary>
    Private Sub mse_control_Autoburst1_BF1_Load(sender As Object, e As EventArgs) Handles Me.Load
        Try
            ' Enable double-buffering for sub controls
            Dim pi As System.Reflection.PropertyInfo = GetType(Control).GetProperty("DoubleBuffered", Reflection.BindingFlags.Instance Or Reflection.BindingFlags.NonPublic)
            For Each ctrl As Control _
                In Me.Controls
                ' Leaving the panel straight from a child raises MouseLeave only on that child.
                AddHandler ctrl.MouseLeave, AddressOf mse_control_MouseLeave
                Try
                    pi.SetValue(ctrl, True, Nothing)
                Catch ex As Exception
                End Try
            Next ctrl
        Catch ex As Exception

        End Try
    End Sub
End Class
