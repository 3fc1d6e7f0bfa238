Imports Mse_LocalDB
''' <summary>
''' Panel for the keyboard fire, mouse fire and one-key-start bindings. It passes its child
''' controls' capture, key and color events on to its own listeners, except while
''' LoadKeyBinding_extra2 is filling in values. It draws a skinned background whose shadow layer
''' changes when the pointer is over it.
''' </summary>
Public Class mse_control_Keybinding_extra2_BF4


    'TRASPARENZA IN CREATE CONTROL
    'OVERRIDE CREATEPARAMS PER NON AVERE SFARFALLII A VIDEO DURANTE LO SPOSTAMENTO
    Private Const CS_DROPSHADOW As Integer = &H20000
    ''' <summary>
    ''' The extra style bit is OR-ed onto the styles the base class already returns, so those styles
    ''' are kept.
    ''' </summary>
    Protected Overrides ReadOnly Property CreateParams() As CreateParams
        Get
            Dim cp As CreateParams = MyBase.CreateParams
            cp.ExStyle = cp.ExStyle Or &H2000000
            Return cp
        End Get
    End Property

    #Region "DICHIARAZIONI_GENERALI"
    ''' <summary>
    ''' Skin layers filled by SetSkinImages. Until InitClientValues runs they stay Nothing, so
    ''' OnPaint fails inside its Try and only the child controls get drawn.
    ''' </summary>
    Private _mse_control_Background As Image = Nothing
    Private _mse_control_ShadowBlack As Image = Nothing
    Private _mse_control_ShadowColor As Image = Nothing
    ''' <summary>
    ''' When True, OnPaint also draws the four corner images below. This class never sets these
    ''' public fields, so the caller has to supply them.
    ''' </summary>
    Public _mse_lightON As Boolean = False
    Public _mse_TopRight_Corner As Image = Nothing
    Public _mse_TopLeft_Corner As Image = Nothing
    Public _mse_BottomRight_Corner As Image = Nothing
    Public _mse_BottomLeft_Corner As Image = Nothing


    ''' <summary>
    ''' Corner offsets in pixels: 6 from the left and top edges, 14 from the right and bottom edges.
    ''' For example, with a 425 px wide background the top-right corner is drawn at x = 425 - 20 -
    ''' 14 = 391.
    ''' </summary>
    Private _marginCorner_small As Integer = 6
    Private _marginCorner_large As Integer = 14
    Private _cornerWidth As Integer = 20
    Private _cornerHeight As Integer = 20
    #End Region

    ''' <summary>
    ''' True while LoadKeyBinding_extra2 writes saved values into the child controls, so the change
    ''' events those writes cause are not passed on as user edits.
    ''' </summary>
    Private _loading As Boolean = False
    ''' <summary>
    ''' Chooses the colored shadow in OnPaint and keeps the hover sound from playing again while the
    ''' pointer stays over the panel.
    ''' </summary>
    Private _hover As Boolean = False

    Event value_changed(sender As mse_small_colorpicker)
    Event Key_Changed(_key As Keys)
    Event Capture_Start(sender As mse_control_keylabel)
    Event Capture_End(sender As mse_control_keylabel)


    Public Sub New()
        'SET MODIFICATO
        InitializeComponent()

        'SET STILE PER DOPPIO BUFFER
        Me.SetStyle(CType(0, ControlStyles), True)
        Me.UpdateStyles()

        'LOAD SOLO DEL FORM
        Init_mse_control()
    End Sub

    Private Sub Init_mse_control()
        Try
            Me.BackColor = Color.Transparent
        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' Needs ParentForm to be mse_Main_1024, because the colored shadow is tinted with the user's
    ''' light color and then faded to 0.2 opacity. If the cast fails, the Catch swallows the error
    ''' and Invalidate is skipped.
    ''' </summary>
    Private Sub SetSkinImages()

        Try
            Dim skinprovider As New Mse_LocalDB.mse_SkinProvider
            Dim opacitystripe As New Mse_LocalDB.OpacityFilter
            opacitystripe.opacityvalue = 0.2!

            _mse_control_Background = skinprovider.GetBackGround(Mse_LocalDB.mse_BackGround.keybindword)
            _mse_control_ShadowBlack = skinprovider.GetSkinextra2ShadowBlack
            _mse_control_ShadowColor = opacitystripe.ExecuteFilter(skinprovider.GetSkinextra2ShadowColor(DirectCast(Me.ParentForm, mse_Main_1024).clientUser.mseUserSettings(0).Skin_LightColor))

            opacitystripe.Dispose()
            opacitystripe = Nothing
            skinprovider.Dispose()
            skinprovider = Nothing

            Me.Invalidate()
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Every layer is drawn at the background image's own size, not the control's size. The shadow
    ''' goes first, the background over it, and the corners on top.
    ''' </summary>
    Protected Overrides Sub OnPaint(e As System.Windows.Forms.PaintEventArgs)
        Try
            With e.Graphics
                .SmoothingMode = Drawing2D.SmoothingMode.HighQuality
                .CompositingQuality = Drawing2D.CompositingQuality.HighSpeed

                'create laryers image
                Dim rect As New Rectangle(0, 0, _mse_control_Background.Width, _mse_control_Background.Height)
                ' Capture_End and MouseLeave clear _hover, which brings back the black shadow on
                ' the next paint.
                If _hover Then .DrawImage(_mse_control_ShadowColor, rect) Else .DrawImage(_mse_control_ShadowBlack, rect)
                .DrawImage(_mse_control_Background, rect)

                'LIGHT OR DARK THEME
                If _mse_lightON Then
                    .DrawImage(_mse_TopLeft_Corner, rect.Left + _marginCorner_small, rect.Top + _marginCorner_small, _cornerWidth, _cornerHeight)
                    .DrawImage(_mse_TopRight_Corner, rect.Right - _cornerWidth - _marginCorner_large, rect.Top + _marginCorner_small, _cornerWidth, _cornerHeight)
                    .DrawImage(_mse_BottomLeft_Corner, rect.Left + _marginCorner_small, rect.Bottom - _cornerHeight - _marginCorner_large, _cornerWidth, _cornerHeight)
                    .DrawImage(_mse_BottomRight_Corner, rect.Right - _cornerWidth - _marginCorner_large, rect.Bottom - _cornerHeight - _marginCorner_large, _cornerWidth, _cornerHeight)

                End If

            End With
        Catch ex As Exception

        Finally
            ' Runs in Finally so the base painting still happens when a skin image is missing.
            MyBase.OnPaint(e)
        End Try

    End Sub

    ''' <summary>
    ''' Skin images are loaded before the bindings, and both steps read ParentForm, so call this
    ''' only after the control has been placed inside its parent form.
    ''' </summary>
    Public Sub InitClientValues()
        Try
            SetSkinImages()
            LoadKeyBinding_extra2()
            Me.Invalidate()
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Copies the saved options from the parent mse_submain_KeySubMacro_BF4 into the child
    ''' controls. The mouse fire key is not stored: it is derived from the mouse's handedness,
    ''' LButton for a left-handed mouse and RButton otherwise.
    ''' </summary>
    Public Sub LoadKeyBinding_extra2()
        Try
            _loading = True
            With DirectCast(Me.Parent, mse_submain_KeySubMacro_BF4)._mseBF4UserOptions
                'TASTO FUOCO
                keyboardfire_color.numericValue = .Keyboard_FireButton_Color
                ' Both the value and the on-state are set before CheckStateON is called.
                keyboardfire_color._stateON = .Keyboard_FireButton_Color_ON
                keyboardfire_color.CheckStateON()

                keyboardfire_key.key = .Keyboard_FireButton_Key

                If DirectCast(Me.ParentForm, mse_Main_1024).clientUser.mseUserDevices(0).Mouse_isLeftHandled Then
                    mousefire_key.key = System.Windows.Forms.Keys.LButton
                Else
                    mousefire_key.key = System.Windows.Forms.Keys.RButton
                End If

                onekeystart_color.numericValue = .Macro_OneKeyStart_Color
                onekeystart_color._stateON = .Macro_OneKeyStart_Color_ON
                onekeystart_color.CheckStateON()

                onekeystart_key.key = .Macro_OneKeyStart_Key

            End With
        Catch ex As Exception

        Finally
            _loading = False
        End Try
    End Sub

    ''' <summary>
    ''' Only the two editable key labels are wired here; mousefire_key is read-only in the designer,
    ''' and none of its events are handled.
    ''' </summary>
    Private Sub keylabel_Capture_Start(sender As mse_control_keylabel) Handles onekeystart_key.Capture_Start, keyboardfire_key.Capture_Start
        Try
            If Not _loading Then RaiseEvent Capture_Start(sender)
            Me.Invalidate()
        Catch ex As Exception

        End Try
    End Sub

    Private Sub keylabel_Capture_End(sender As mse_control_keylabel) Handles onekeystart_key.Capture_End, keyboardfire_key.Capture_End
        Try
            If Not _loading Then RaiseEvent Capture_End(sender)
            _hover = False
            Me.Invalidate()

        Catch ex As Exception

        End Try
    End Sub

    Private Sub control_Key_Changed(_key As System.Windows.Forms.Keys) Handles onekeystart_key.Key_Changed, keyboardfire_key.Key_Changed
        Try
            If Not _loading Then RaiseEvent Key_Changed(_key)
            Me.Invalidate()

        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Confirms in two steps. The first click changes the text to a prompt. A second click, while
    ''' the prompt is still showing, copies all_color's value and on-state to the color pickers.
    ''' Leaving the label resets the text, so both clicks must happen without moving off it.
    ''' </summary>
    Private Sub lbl_clickAll_Click(sender As Object, e As EventArgs) Handles lbl_clickAll.Click

        Try
            If lbl_clickAll.Text.ToUpper = "CLICK TO ALL" Then
                lbl_clickAll.Text = "ARE YOU SURE?"

            ElseIf lbl_clickAll.Text.ToUpper = "ARE YOU SURE?" Then
                For Each control As Object In Me.Controls
                    ' Compares exact types, so a subclass of mse_small_colorpicker would be
                    ' skipped. The disabled mousefire_color and all_color itself are also
                    ' overwritten.
                    If GetType(mse_small_colorpicker) Is control.GetType Then
                        If Not control Is sender Then
                            With DirectCast(control, mse_small_colorpicker)
                                .numericValue = all_color.numericValue
                                ._stateON = all_color._stateON
                                .CheckStateON()
                            End With
                        End If
                    End If
                Next

                lbl_clickAll.Text = "CLICK TO ALL"
            End If

        Catch ex As Exception

        End Try
    End Sub

    Private Sub lbl_clickAll_MouseLeave(sender As Object, e As EventArgs) Handles lbl_clickAll.MouseLeave
        Try
            lbl_clickAll.Text = "CLICK TO ALL"
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' The hover sound plays only when interface sounds are on in the user settings, and only on
    ''' the first enter while not already hovered.
    ''' </summary>
    Private Sub mse_control_Keybinding_wasd_MouseEnter(sender As Object, e As EventArgs) Handles MyBase.MouseEnter
        Try
            If Not _hover Then
                _hover = True
                If DirectCast(Me.ParentForm, mse_Main_1024).clientUser.mseUserSettings(0).Sound_Interface = True Then AudioProvider.Sound.PlayResource("hover", False)
                Me.Invalidate()
            End If

        Catch ex As Exception

        End Try
    End Sub

    Private Sub mse_control_Keybinding_wasd_MouseLeave(sender As Object, e As EventArgs) Handles MyBase.MouseLeave
        Try
            ' MouseLeave also fires when the pointer moves onto a child control. This check keeps
            ' the hover state while the cursor is still inside the panel.
            If Me.DisplayRectangle.Contains(Me.PointToClient(Cursor.Position)) Then Exit Sub
            _hover = False
            Me.Invalidate()
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' mousefire_color and all_color are not handled, so only the two editable pickers report
    ''' changes outward.
    ''' </summary>
    Private Sub color_value_changed(sender As mse_small_colorpicker) Handles keyboardfire_color.Value_Changed, onekeystart_color.Value_Changed
        Try
            If Not _loading Then RaiseEvent value_changed(sender)
        Catch ex As Exception

        End Try
    End Sub

    Private Sub mse_control_Keybinding_extra2_BF4_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Try
            ' Control.DoubleBuffered is protected, so it is reached through reflection with
            ' NonPublic and set on each direct child. Grandchildren are left untouched, and the
            ' inner Try lets one failure skip only that child.
            Dim doubleBufferPropertyInfo As System.Reflection.PropertyInfo = GetType(Control).GetProperty("DoubleBuffered", Reflection.BindingFlags.Instance Or Reflection.BindingFlags.NonPublic)
            For Each c As Control In Me.Controls
                Try
                    doubleBufferPropertyInfo.SetValue(c, True, Nothing)
                Catch ex As Exception

                End Try
            Next
        Catch ex As Exception

        End Try
    End Sub
End Class
