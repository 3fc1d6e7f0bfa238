Imports System.ComponentModel
Imports Mse_LocalDB.AudioProvider
Imports System.ServiceModel
Imports Mse_LocalDB

''' <summary>
''' Lets the user bind the four movement keys with a colour per key, passes child changes up through
''' its own events unless stored values are being loaded, and paints a skin whose shadow switches
''' between black and the skin colour on hover. InitClientValues must be called once the control
''' sits directly in a mse_submain_KeyBinding_BF4 inside a mse_Main_1024, because both the skin
''' loading and the data loading cast those parents.
''' </summary>
Public Class mse_control_Keybinding_wasd_BF4
#Region "EVENTOS PERSONALIZADOS"
    ''' <summary>
    ''' value_changed passes on the picker that changed, so the parent can tell which key's colour
    ''' moved; Key_Changed passes only the new key, not which of the four labels produced it.
    ''' </summary>
    Public Event value_changed(sender As mse_small_colorpicker)
    Public Event Key_Changed(_key As Keys)
    Public Event Capture_Start(sender As mse_control_keylabel)
    Public Event Capture_End(sender As mse_control_keylabel)
#End Region

#Region "PROPIEDADES PERSONALIZADAS"
    'COLORES AUXILIARES
    Private _mse_control_Background As Image = Nothing
    ''' <summary>
    ''' Drawn under the background when the mouse is not over the panel; the skin-coloured shadow
    ''' replaces it while _hover is True.
    ''' </summary>
    Private _mse_control_ShadowBlack As Image = Nothing 'COLOR NEGRO
    Private _mse_control_ShadowColor As Image = Nothing 'COLOR PERSONALIZADO DE SKIN
    Public _mse_lightON As Boolean = False
    'CORNERS RESULTANTE
    Public _mse_TopRight_Corner As Image = Nothing
    ''' <summary>
    ''' The corner images stay Nothing until they are assigned through these public fields; OnPaint
    ''' draws each one at 20 by 20 pixels whatever the image's own size.
    ''' </summary>
    Public _mse_TopLeft_Corner As Image = Nothing
    Public _mse_BottomRight_Corner As Image = Nothing
    Public _mse_BottomLeft_Corner As Image = Nothing
    'VARIABLES CORNER CONTROL
    Private _marginCorner_small As Integer = 6
    ''' <summary>
    ''' Corner inset from the image edge: 6 pixels on the left and top sides, 14 on the right and
    ''' bottom sides.
    ''' </summary>
    Private _marginCorner_large As Integer = 14
    Private _cornerWidth As Integer = 20
    Private _cornerHeight As Integer = 20
#End Region

#Region "CONTROL OVERRIDES"
    'constantes para APLICAR SOMBRA
    Private Const CS_DROPSHADOW = &H20000
    Protected Overrides ReadOnly Property CreateParams() As CreateParams
        Get
            ' Starts from the base class parameters and ORs one more extended style bit in, so
            ' every style the base class set is kept.
            Dim cp As CreateParams = MyBase.CreateParams
            cp.ExStyle = cp.ExStyle Or &H2000000
            Return cp
        End Get
    End Property

#End Region

#Region "ENUMERACIONES"
#End Region

#Region "CONTROL INICIALIZACION"
    Public Sub New()
        'INICIALIZADORES DEL CONTROL...
        MyBase.New()
        'INICIALIZADORES ESTANDAR
        InitializeComponent()
        'UTILIZACION DE DOUBLE BUFFER TRUE PARA CONTROLAR EL FLICKER
        Me.SetStyle(ControlStyles.AllPaintingInWmPaint Or ControlStyles.OptimizedDoubleBuffer, True)
        Me.UpdateStyles()
        Init_mse_control()
    End Sub
    'METODO PARA INICIALIZAR EL CONTROL
    Private Sub Init_mse_control()
        Try
            'COLOR TRANSPARENTE DEL CONTROL
            Me.BackColor = Color.Transparent
        Catch ex As Exception
        End Try
    End Sub
    'SET DE IMAGENES DE SKIN DEL CONTROL
    Private Sub SetSkinImages()
        ' If ParentForm is not a mse_Main_1024, the cast throws after the background and black
        ' shadow are already stored. The catch swallows it, and the coloured shadow stays Nothing,
        ' so drawing stops early on hover.
        Try

            'INICIALIZA EL PROVIDER
            Dim skinProvider As New mse_SkinProvider
            ' Only the coloured shadow goes through the filter, so the hover shadow is stored at
            ' 20 percent opacity while the black one is used as the provider returns it.
            Dim oFilter_OPACITY As New OpacityFilter
            oFilter_OPACITY.opacityvalue = 0.2
            'OBTENCION DE IMAGENES DE BONES Y CORNERS [A PARTIR DEL SKIN BASE]
            Me._mse_control_Background = skinProvider.GetBackGround(mse_BackGround.KeyBinding_wasd)
            'OBTENCION DE SOMBRAS
            '_mse_control_ShadowBlack
            Me._mse_control_ShadowBlack = skinProvider.GetSkinWasdShadowBlack()
            '_mse_control_ShadowColor
            Me._mse_control_ShadowColor = oFilter_OPACITY.ExecuteFilter(skinProvider.GetSkinWasdShadowColor(CType(Me.ParentForm, mse_Main_1024).clientUser.mseUserSettings(0).Skin_LightColor))
            'LIMPIA LOS RECURSOS
            oFilter_OPACITY.Dispose()
            oFilter_OPACITY = Nothing
            skinProvider.Dispose()
            skinProvider = Nothing
            'INVOCA EL ON PAINT
            Me.Invalidate()
        Catch ex As Exception
        End Try
    End Sub
    ''' SOBRECARGA DEL PAINTER
    Protected Overrides Sub OnPaint(ByVal e As System.Windows.Forms.PaintEventArgs)
        Try
            Dim g As Graphics = e.Graphics
            g.SmoothingMode = Drawing2D.SmoothingMode.HighQuality
            g.CompositingQuality = Drawing2D.CompositingQuality.HighSpeed

            ' rect takes its size from the background image, not from the control, so the shadow,
            ' background and corners stay aligned with the skin. Before InitClientValues has
            ' loaded the background, this line throws, the catch skips all custom drawing, and
            ' only the base paint in Finally runs.
            Dim rect As Rectangle = New Drawing.Rectangle(0, 0, Me._mse_control_Background.Width, Me._mse_control_Background.Height)
            'asigno las sombras desde resources
            If (Me._hover) Then
                ' The shadow is drawn before the background, so the background covers it wherever
                ' the background is opaque.
                g.DrawImage(Me._mse_control_ShadowColor, rect)
            Else
                g.DrawImage(Me._mse_control_ShadowBlack, rect)
            End If

            'pinto el background
            g.DrawImage(Me._mse_control_Background, rect)

            'pinto los corners separados por cada corner.
            'solo controlo el tamaño, ya que la ubicacion de los corners se calculan con respecto al tamaño del control
            g.DrawImage(Me._mse_TopLeft_Corner, rect.Left + Me._marginCorner_small, rect.Top + Me._marginCorner_small, Me._cornerWidth, Me._cornerHeight)
            ' For a 400 by 200 background, the top-right corner lands at x = 400 - 20 - 14 = 366
            ' and y = 0 + 6 = 6, and the bottom corners at y = 200 - 20 - 14 = 166. The left
            ' corners sit at x = 6.
            g.DrawImage(Me._mse_TopRight_Corner, rect.Right - Me._cornerWidth - Me._marginCorner_large, rect.Top + Me._marginCorner_small, Me._cornerWidth, Me._cornerHeight)
            g.DrawImage(Me._mse_BottomLeft_Corner, rect.Left + Me._marginCorner_small, rect.Bottom - Me._cornerHeight - Me._marginCorner_large, Me._cornerWidth, Me._cornerHeight)
            g.DrawImage(Me._mse_BottomRight_Corner, rect.Right - Me._cornerWidth - Me._marginCorner_large, rect.Bottom - Me._cornerHeight - Me._marginCorner_large, Me._cornerWidth, Me._cornerHeight)

        Catch ex As Exception
        Finally
            ' Placed in Finally so the base painting and any Paint handlers still run when a skin
            ' image is missing and the drawing above failed.
            MyBase.OnPaint(e)
        End Try
    End Sub
    'METODO PARA INICIALIZAR LOS VALORES PRINCIPALES DEL USUARIO
    Public Sub InitClientValues()
        ' The skin images load first and the stored bindings second; both steps read the control's
        ' parents, so this call is only useful after the control has been placed.
        Try

            'INICIALIZA SKINS DEL CONTROL
            Me.SetSkinImages()
            'CARGA LOS DATOS DEL KEYBINDING A PARTIR DEL OBJETO GLOBAL DE CLIENTE
            Me.LoadKeyBinding_wasd()
            'INVOCA EL ON PAINT
            Me.Invalidate()

        Catch ex As Exception
        End Try
    End Sub
#End Region

    ''' <summary>
    ''' Reads the binding DTO from the parent's _mseBF4KeyBinding field, so a Parent of any other
    ''' type makes the cast throw and nothing is loaded. _loading is True while values go into the
    ''' child controls, so any change events they raise are not passed on to the parent as user
    ''' edits.
    ''' </summary>
    Public Sub LoadKeyBinding_wasd()
        Try
            'SETEA EL LOADING STATUS DEL CONTROL TRUEE
            Me._loading = True
            'LEE LOS DATOS DE KEYBINDING DE LA VARIABLE PARENT _mseKeyBinding
            Dim obj_KEYBING As MseService.mseBF4KeyBindingDto = CType(Me.Parent, mse_submain_KeyBinding_BF4)._mseBF4KeyBinding
            'FOWARD NAME
            With Me.foward_color
                'value
                .numericValue = obj_KEYBING.Foward_Color
                '_stateON
                ._stateON = obj_KEYBING.Foward_Color_ON
                'update control
                .CheckStateON()
            End With
            Me.foward_key.key = obj_KEYBING.Foward_Key
            'BACKWARD NAME
            With Me.backward_color
                'value
                .numericValue = obj_KEYBING.Backward_Color
                '_stateON
                ._stateON = obj_KEYBING.Backward_Color_ON
                'update control
                .CheckStateON()
            End With
            Me.backward_key.key = obj_KEYBING.Backward_Key
            'STRAFE LEFT
            With Me.left_color
                'value
                .numericValue = obj_KEYBING.StrafeLeft_Color
                '_stateON
                ._stateON = obj_KEYBING.StrafeLeft_Color_ON
                'update control
                .CheckStateON()
            End With
            Me.left_key.key = obj_KEYBING.StrafeLeft_Key
            'STRAFE RIGHT
            With Me.right_color
                'value
                .numericValue = obj_KEYBING.StrafeRight_Color
                '_stateON
                ._stateON = obj_KEYBING.StrafeRight_Color_ON
                'update control
                .CheckStateON()
            End With
            Me.right_key.key = obj_KEYBING.StrafeRight_Key
            'SETEA EL LOADING STATUS DEL CONTROL FALSE
            Me._loading = False
        Catch ex As Exception
            Me._loading = False
        End Try
    End Sub


#Region "EVENTOS PRIVADOS"

    'PROPIEDAD PARA SABER SI ESTA CARGANDO EL CONTROL CON REGISTROS SQL
    Private _loading As Boolean = False
    'PORPIEDAD PARA SABER CUANDO EL USUARIO ESTA HACIENDO HOVER SOBRE EL CONTROL
    Private _hover As Boolean = False
    'EN EL EVENTO CAPTURE_START DEL CONTROL HIJO...
    Private Sub keylabel_Capture_Start(sender As mse_control_keylabel) Handles foward_key.Capture_Start, backward_key.Capture_Start, right_key.Capture_Start, left_key.Capture_Start
        ' Handles the same event from all four key labels; the sender passed on tells the parent
        ' which label started capturing.
        Try
            'si no estoy cargando
            If Not _loading Then
                'genero el evento Capture_Start
                RaiseEvent Capture_Start(sender)
            End If
            ' The panel repaints even while loading, so its appearance follows every child change.
            Me.Invalidate()
        Catch ex As Exception
        End Try
    End Sub
    'EN EL EVENTO CAPTURE_END DEL CONTROL HIJO...
    Private Sub keylabel_Capture_End(sender As mse_control_keylabel) Handles foward_key.Capture_End, backward_key.Capture_End, right_key.Capture_End, left_key.Capture_End
        Try
            'si no estoy cargando
            If Not _loading Then
                'genero el evento Capture_End
                RaiseEvent Capture_End(sender)
            End If
            ' Ending a capture clears hover, so the shadow returns to black until the mouse enters
            ' the panel again.
            Me._hover = False
            Me.Invalidate()
        Catch ex As Exception
        End Try
    End Sub
    'EN LA CAPTURA DE UNA TECLA...
    Private Sub control_Key_Changed(_key As Keys) Handles foward_key.Key_Changed, backward_key.Key_Changed, right_key.Key_Changed, left_key.Key_Changed
        Try
            'si no estoy cargando
            If Not _loading Then
                'genero el evento Key_Changed
                RaiseEvent Key_Changed(_key)
            End If
            Me.Invalidate()
        Catch ex As Exception
        End Try
    End Sub
    'PASA EL COLOR DEL BOTON CLICK TO ALL COMO EL COLOR DE TODAS LAS TECLAS PARALELAS
    Private Sub lbl_clickAll_Click(sender As Object, e As EventArgs) Handles lbl_clickAll.Click
        Try
            ' Two-click confirm: the first click only changes the label to ARE YOU SURE?, and the
            ' second copies the colour. Leaving the label resets the text, so both clicks must
            ' happen without the mouse leaving it. ToUpper makes the comparison ignore case.
            If Me.lbl_clickAll.Text.ToUpper = "CLICK TO ALL" Then
                Me.lbl_clickAll.Text = "ARE YOU SURE?"
            ElseIf Me.lbl_clickAll.Text.ToUpper = "ARE YOU SURE?" Then
                For Each c In Me.Controls
                    ' Exact type match: only direct children whose runtime type is
                    ' mse_small_colorpicker are touched, which includes the four key pickers and
                    ' all_color itself. sender here is the label, so every picker passes the IsNot
                    ' test.
                    If GetType(mse_small_colorpicker) Is c.GetType Then
                        If c IsNot sender Then
                            Dim colorpick As mse_small_colorpicker = DirectCast(c, mse_small_colorpicker)
                            colorpick.numericValue = Me.all_color.numericValue
                            colorpick._stateON = Me.all_color._stateON
                            ' CheckStateON follows the _stateON assignment so the picker updates
                            ' its on/off look, the same way LoadKeyBinding_wasd applies stored
                            ' values. _loading is False here, so any Value_Changed a picker raises
                            ' reaches the parent through color_value_changed.
                            colorpick.CheckStateON()
                        End If
                    End If
                Next
                Me.lbl_clickAll.Text = "CLICK TO ALL"
            End If
        Catch ex As Exception
        End Try
    End Sub
    'PONE EL TEXTO DE CLICK TO ALL EN EL ESTADO NORMAL
    Private Sub lbl_clickAll_MouseLeave(sender As Object, e As EventArgs) Handles lbl_clickAll.MouseLeave
        Try
            Me.lbl_clickAll.Text = "CLICK TO ALL"
        Catch ex As Exception
        End Try
    End Sub
    'EVENTO DE MOUSE ENTER SOBRE EL CONTROL
    Private Sub mse_control_Keybinding_wasd_MouseEnter(sender As Object, e As EventArgs) Handles Me.MouseEnter
        Try
            ' Because MouseLeave ignores leaves while the cursor is still inside, moving back from
            ' a child onto the panel finds _hover already True and does not replay the sound or
            ' repaint.
            If Not Me._hover Then
                Me._hover = True
                ' The hover sound depends on the first settings entry of the main form's client
                ' user.
                If CType(Me.ParentForm, mse_Main_1024).clientUser.mseUserSettings(0).Sound_Interface Then
                    Sound.PlayResource("hover", False)
                End If
                Me.Invalidate()
            End If
        Catch ex As Exception
        End Try
    End Sub
    'EVENTO DE MOUSE LEAVE DEL CONTROL
    Private Sub mse_control_Keybinding_wasd_MouseLeave(sender As Object, e As EventArgs) Handles Me.MouseLeave
        Try
            'retorno si el mouse aun esta dentro de los limites del control
            If Me.DisplayRectangle.Contains(Me.PointToClient(Cursor.Position)) Then Return
            'pongo la valor hover en false
            Me._hover = False
            Me.Invalidate()
        Catch ex As Exception
        End Try
    End Sub
    'EN EL CAMBIO DE UNA PROPIEDAD DE COLOR...
    Private Sub color_value_changed(sender As mse_small_colorpicker) Handles foward_color.Value_Changed, backward_color.Value_Changed, right_color.Value_Changed, left_color.Value_Changed
        ' Uses the same loading gate as the key events but does not repaint, since OnPaint draws
        ' nothing that depends on the pickers' values.
        Try
            'si no estoy cargando
            If Not _loading Then
                'genero el evento value_changed
                RaiseEvent value_changed(sender)
            End If
        Catch ex As Exception
        End Try
    End Sub
    'EN LA CARGA INICIAL DEL CONTROL USER
    Private Sub mse_control_Keybinding_wasd_BF4_Load(sender As Object, e As EventArgs) Handles Me.Load
        Try
            'Sets DoubleBuffering...
            Dim aProp = GetType(Control).GetProperty("DoubleBuffered", Reflection.BindingFlags.Instance Or Reflection.BindingFlags.NonPublic)
            For Each c As Control In Me.Controls
                Try
                    aProp.SetValue(c, True, Nothing)
                Catch ex As Exception

                End Try
            Next
        Catch ex As Exception

        End Try
    End Sub
#End Region


End Class
