Imports Mse_LocalDB
''' <summary>
''' Lets the user pick one of five preset skins or a custom tile, an LED highlight colour and two
''' randomize flags, previews the result, and saves it to the user's profile. On Load it enables
''' double buffering on its child controls and calls InitClientValues, which copies the parent
''' form's clientUser.mseUserSettings(0) into the property fields and the child controls. Several
''' property setters have side effects: setting mse_skin_type re-marks the selected tile, and
''' setting mse_Skin_LightColor redraws the LED preview. The click handlers change those properties,
''' rebuild the preview through SetSkinImages and reveal button_save. button_save_Click writes the
''' fields back, sends them through the web service and reloads both the parent form and this
''' control. Every access goes through ParentForm cast to mse_Main_1024, so the control only works
''' hosted on that form.
''' </summary>
Public Class mse_main_options_skins
    Inherits UserControl

    Private Const CS_DROPSHADOW As Integer = &H20000
    Private _loading As Boolean = False
    Private _mse_skin_type As mse_Type_Skin = mse_skin_subscription
    Private _mse_skin_subscription As mse_Skin_Subscription = 1
    ''' <summary>
    ''' Grid position of the chosen custom tile; it is stored in the profile as text "X,Y", so
    ''' Point(3,1) becomes "3,1".
    ''' </summary>
    Private _mse_skin_Custom As New Point(0, 0)
    ''' <summary>
    ''' Receives lightColor_value.numericValue, whose picker is set up in the designer with a range
    ''' of -180 to 180.
    ''' </summary>
    Private _mse_Skin_LightColor As Integer = 0
    Private _mse_Skin_LightIntensity As Integer = 0

#Region "Form"

    ''' <summary>
    ''' Read when the window handle is created, so the extended-style bit added here to the base
    ''' parameters applies to this control's window from creation on.
    ''' </summary>
    Protected Overrides ReadOnly Property CreateParams() As CreateParams
        Get
            Dim cp As CreateParams = MyBase.CreateParams
            cp.ExStyle = cp.ExStyle Or &H2000000
            Return cp
        End Get
    End Property

    ''' <summary>
    ''' InitializeComponent must run first, because the steps after it change properties of the
    ''' control it has just built.
    ''' </summary>
    Public Sub New()

        ' This call is required by the designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.
        SetStyle(CType(0, ControlStyles), True)
        Me.UpdateStyles()

        Init_mse_main_devices()
    End Sub

    Private Sub Init_mse_main_devices()
        Try
            ' Overrides the designer's ControlDarkDark background, so the hosting form shows
            ' through behind the controls.
            Me.BackColor = Color.Transparent


        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' DoubleBuffered is a non-public property of Control, so it is set by reflection on each
    ''' direct child; nested controls are not reached. Each child has its own Try, so one failure
    ''' does not stop the rest. Settings are loaded here rather than in the constructor because
    ''' InitClientValues needs ParentForm, which is only available once the control sits on its
    ''' form.
    ''' </summary>
    Private Sub mse_main_devices_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Try
            Dim doubleBufferPropertyInfo As Reflection.PropertyInfo = GetType(Control).GetProperty("DoubleBuffered", Reflection.BindingFlags.Instance Or Reflection.BindingFlags.NonPublic)
            For Each c As Control In Me.Controls
                Try
                    doubleBufferPropertyInfo.SetValue(c, True, Nothing)
                Catch ex As Exception
                End Try
            Next
            InitClientValues()

        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Redraws only the colour-dependent parts of the preview: the highlight strip for the current
    ''' mse_Skin_LightColor and the arrow, which rebuilds its own images.
    ''' </summary>
    Private Sub SetLightColor()
        Try
            Dim provider As New Mse_LocalDB.mse_SkinProvider
            highlight.Image = provider.GetHighLight(Mse_LocalDB.mse_Orientation.Top, mse_Skin_LightColor)
            With topArrow
                .resetImage()
                .SetSkinImages()
            End With

            provider.Dispose()
            provider = Nothing
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Rebuilds the whole preview. The provider is created from the subscription enum for preset
    ''' skins and from the tile Point for custom skins. That one provider then supplies the metal
    ''' bar, the arrow layers and the top-left corner.
    ''' </summary>
    Private Sub SetSkinImages()
        Dim provider As Mse_LocalDB.mse_SkinProvider = Nothing
        Try
            If mse_skin_type = mse_Type_Skin.skins Then
                provider = New Mse_LocalDB.mse_SkinProvider(mse_skin_subscription)
            Else
                provider = New Mse_LocalDB.mse_SkinProvider(mse_skin_Custom)
            End If

            MetalTop.Image = provider.GetSkinMetal(Mse_LocalDB.mse_Orientation.Top)

            With topArrow
                .resetImage()
                If mse_skin_type = mse_Type_Skin.skins Then
                    ._mse_common_arrow = provider.GetSkinArrow(Mse_LocalDB.mse_Orientation.Top)
                Else
                    ' The custom branch also passes the tile position, so the arrow is cut from
                    ' the same tile as the metal and the corner.
                    ._mse_common_arrow = provider.GetSkinArrow(Mse_LocalDB.mse_Orientation.Top, mse_skin_Custom)

                End If

                ._mse_common_arrowShadow = provider.GetShadowArrow(Mse_LocalDB.mse_Orientation.Top)
                ' The arrow's light layer takes the current LED colour, so the preview matches the
                ' colour picker.
                ._mse_common_arrowLight = provider.GetLightArrow(Mse_LocalDB.mse_Orientation.Top, mse_Skin_LightColor)
                .Orientation = Mse_LocalDB.mse_Orientation.Top
                ' Drops the FixedSingle border set in the designer once real skin images are in
                ' place.
                .BorderStyle = BorderStyle.None
                .Invalidate()
            End With

            CornerTL.Image = provider.GetSkinCorner(Mse_LocalDB.mse_CornerOrientation.TL)


            provider.Dispose()
            provider = Nothing
        Catch ex As Exception

        Finally
            If provider IsNot Nothing Then provider.Dispose()
        End Try


    End Sub

    ''' <summary>
    ''' Only sets quality flags on the Graphics. The Finally block makes sure base painting always
    ''' runs, even if setting the flags fails.
    ''' </summary>
    Protected Overrides Sub OnPaint(e As System.Windows.Forms.PaintEventArgs)
        Try
            Try
                Dim G As Graphics = e.Graphics
                G.SmoothingMode = Drawing2D.SmoothingMode.HighQuality
                G.CompositingQuality = Drawing2D.CompositingQuality.HighSpeed
            Catch ex As Exception
            End Try
        Finally
            MyBase.OnPaint(e)
        End Try
    End Sub
#End Region


#Region "buttonstates"

    ''' <summary>
    ''' Clears isSelected on every direct child whose exact type is mse_skin_select, then marks the
    ''' single tile that matches the current type and subscription. A subscription value outside the
    ''' listed cases leaves every tile unmarked. Only the mse_skin_type setter calls this, which is
    ''' why the handlers set mse_skin_subscription before mse_skin_type; in the other order the
    ''' previous preset would stay highlighted.
    ''' </summary>
    Private Sub InitSubscriptionSkins()
        Try
            'init all
            For Each mControl As Control In Me.Controls
                If mControl.GetType = GetType(mse_skin_select) Then
                    DirectCast(mControl, mse_skin_select).isSelected = False
                End If
            Next
            If mse_skin_type = mse_Type_Skin.skins Then
                Select Case mse_skin_subscription
                    Case mse_Skin_Subscription.wood
                        skinWood.isSelected = True
                    Case mse_Skin_Subscription.metal
                        skinMetal.isSelected = True
                    Case mse_Skin_Subscription.silver
                        skinSilver.isSelected = True
                    Case mse_Skin_Subscription.gold
                        skinGold.isSelected = True
                    Case mse_Skin_Subscription.vip
                        skinVip.isSelected = True
                End Select
            Else
                skinCustom.isSelected = True
            End If
        Catch ex As Exception

        End Try
    End Sub
#End Region

    ''' <summary>
    ''' _loading stays True for the whole load, so change handlers that fire while values are pushed
    ''' into the child controls leave button_save hidden. The light colour is assigned through its
    ''' property, which also redraws the LED preview.
    ''' </summary>
    Public Sub InitClientValues()
        'MAIN...init all values from client
        Dim xy() As String
        Try
            _loading = True
            mse_Skin_LightColor = DirectCast(Me.ParentForm, mse_Main_1024).clientUser.mseUserSettings(0).Skin_LightColor
            ' Skin_Custom must hold "X,Y" text, for example "4,2" gives Point(4,2). Without a
            ' comma, xy(1) throws and the outer Catch ends the load at that point.
            xy = DirectCast(Me.ParentForm, mse_Main_1024).clientUser.mseUserSettings(0).Skin_Custom.Split(","c)
            mse_skin_Custom = New Point(CInt(xy(0)), CInt(xy(1)))
            mse_skin_subscription = DirectCast(Me.ParentForm, mse_Main_1024).clientUser.mseUserSettings(0).Skin_Subscription
            ' Assigned after the subscription so that the type setter's tile refresh sees the
            ' stored preset.
            mse_skin_type = DirectCast(Me.ParentForm, mse_Main_1024).clientUser.mseUserSettings(0).Skin_Type

            ' The flags are shown as lowercase "true" or "false" text. That text is what
            ' button_save_Click later reads back with CBool.
            randomizeskin_value.Text = DirectCast(Me.ParentForm, mse_Main_1024).clientUser.mseUserSettings(0).Skin_RandomizeSkinCustom.ToString.ToLower
            randomizecolor_value.Text = DirectCast(Me.ParentForm, mse_Main_1024).clientUser.mseUserSettings(0).Skin_RandomizeColor.ToString.ToLower

            lightColor_value.numericValue = _mse_Skin_LightColor
            skinCustomSelector.skinXValue = mse_skin_Custom.X
            skinCustomSelector.skinYValue = mse_skin_Custom.Y

            ' Passes the stored LED colour to every preset tile so their thumbnails use it. This
            ' happens only here, so a colour picked but not yet applied does not reach the tiles.
            For Each mControl As Control In Me.Controls
                If mControl.GetType = GetType(mse_skin_select) Then
                    DirectCast(mControl, mse_skin_select).skinLightColor = mse_Skin_LightColor
                End If
            Next


            ' The custom tile selector is enabled only when the custom type is active.
            If mse_skin_type = mse_Type_Skin.skins Then
                Select Case mse_skin_subscription
                    Case mse_Skin_Subscription.wood
                        skinWood.isSelected = True
                    Case mse_Skin_Subscription.metal
                        skinMetal.isSelected = True
                    Case mse_Skin_Subscription.silver
                        skinSilver.isSelected = True
                    Case mse_Skin_Subscription.gold
                        skinGold.isSelected = True
                    Case mse_Skin_Subscription.vip
                        skinVip.isSelected = True
                End Select

                skinCustomSelector.isEnabled = False
            Else
                skinCustomSelector.isEnabled = True
                skinCustom.isSelected = True
            End If
            SetSkinImages()
        Catch ex As Exception

        Finally
            _loading = False
        End Try
    End Sub

#Region "value"

    ''' <summary>
    ''' The setter always refreshes the tile selection, even when the value is unchanged.
    ''' </summary>
    Public Property mse_skin_type As mse_Type_Skin
        Set(value As mse_Type_Skin)
            _mse_skin_type = value
            InitSubscriptionSkins()
        End Set
        Get
            Return _mse_skin_type
        End Get
    End Property

    Public Property mse_skin_subscription As mse_Skin_Subscription
        Set(value As mse_Skin_Subscription)
            _mse_skin_subscription = value
        End Set
        Get
            Return _mse_skin_subscription
        End Get
    End Property

    Public Property mse_skin_Custom As Point

        Set(value As Point)

            _mse_skin_Custom = value
        End Set

        Get
            Return _mse_skin_Custom
        End Get
    End Property

    ''' <summary>
    ''' The setter redraws the LED preview immediately; both InitClientValues and the colour picker
    ''' handler rely on this.
    ''' </summary>
    Public Property mse_Skin_LightColor As Integer
        Set(value As Integer)
            _mse_Skin_LightColor = value
            SetLightColor()
        End Set
        Get
            Return _mse_Skin_LightColor
        End Get
    End Property

    Public Property mse_Skin_LightIntensity As Integer
        Set(value As Integer)
            _mse_Skin_LightIntensity = value
        End Set
        Get
            Return _mse_Skin_LightIntensity
        End Get
    End Property

#End Region

#Region "Eventhandler"

    ''' <summary>
    ''' Each preset handler follows the same steps: lock the custom selector, set the subscription
    ''' and then the type, rebuild the preview, and show apply unless a load is running.
    ''' </summary>
    Private Sub skinWood_MouseDown(sender As Object, e As System.Windows.Forms.MouseEventArgs) Handles skinWood.MouseDown
        Try

            skinCustomSelector.isEnabled = False

            mse_skin_subscription = mse_Skin_Subscription.wood
            mse_skin_type = mse_Type_Skin.skins

            SetSkinImages()

            If _loading = False Then button_save.Visible = True
        Catch ex As Exception

        End Try
    End Sub

    Private Sub skinMetal_MouseDown(sender As Object, e As System.Windows.Forms.MouseEventArgs) Handles skinMetal.MouseDown
        Try

            skinCustomSelector.isEnabled = False

            mse_skin_subscription = mse_Skin_Subscription.metal
            mse_skin_type = mse_Type_Skin.skins

            SetSkinImages()

            If _loading = False Then button_save.Visible = True
        Catch ex As Exception

        End Try
    End Sub

    Private Sub skinSilver_MouseDown(sender As Object, e As System.Windows.Forms.MouseEventArgs) Handles skinSilver.MouseDown
        Try

            skinCustomSelector.isEnabled = False

            mse_skin_subscription = mse_Skin_Subscription.silver
            mse_skin_type = mse_Type_Skin.skins

            SetSkinImages()


            If _loading = False Then button_save.Visible = True
        Catch ex As Exception

        End Try
    End Sub

    Private Sub skinGold_MouseDown(sender As Object, e As System.Windows.Forms.MouseEventArgs) Handles skinGold.MouseDown
        Try

            skinCustomSelector.isEnabled = False


            mse_skin_subscription = mse_Skin_Subscription.gold
            mse_skin_type = mse_Type_Skin.skins
            SetSkinImages()

            If _loading = False Then button_save.Visible = True
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' mse_skin_subscription is left unchanged, so the last preset is still saved as
    ''' Skin_Subscription next to the custom type.
    ''' </summary>
    Private Sub skinCustom_MouseDown(sender As Object, e As System.Windows.Forms.MouseEventArgs) Handles skinCustom.MouseDown
        Try
            mse_skin_type = mse_Type_Skin.custom
            skinCustomSelector.isEnabled = True
            SetSkinImages()

            If _loading = False Then button_save.Visible = True
        Catch ex As Exception

        End Try
    End Sub

    Private Sub skinVip_MouseDown(sender As Object, e As System.Windows.Forms.MouseEventArgs) Handles skinVip.MouseDown
        Try

            skinCustomSelector.isEnabled = False

            mse_skin_subscription = mse_Skin_Subscription.vip
            mse_skin_type = mse_Type_Skin.skins
            SetSkinImages()

            If _loading = False Then button_save.Visible = True
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' The chosen tile is always remembered and sent back to the selector. The preview is rebuilt
    ''' only when the custom type is active; otherwise the tile waits until custom is picked, and it
    ''' is saved on apply either way.
    ''' </summary>
    Private Sub skinCustomSelector_SelectedSkin(x As Integer, y As Integer) Handles skinCustomSelector.SelectedSkin
        Try
            If DirectCast(Me.ParentForm, mse_Main_1024).clientUser.mseUserSettings(0).Sound_Interface Then AudioProvider.Sound.PlayResource("click", False)
            mse_skin_Custom = New Point(x, y)
            skinCustomSelector.skinXValue = mse_skin_Custom.X
            skinCustomSelector.skinYValue = mse_skin_Custom.Y
            If mse_skin_type = mse_Type_Skin.custom Then
                SetSkinImages()
            End If
            If _loading = False Then button_save.Visible = True
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Goes through the mse_Skin_LightColor property, so the highlight strip and the arrow light
    ''' update as the picker moves.
    ''' </summary>
    Private Sub lightColor_value_Value_Changed(sender As mse_numeric_colorpicker) Handles lightColor_value.Value_Changed
        Try
            mse_Skin_LightColor = lightColor_value.numericValue
            If _loading = False Then button_save.Visible = True
        Catch ex As Exception

        End Try
    End Sub


    ''' <summary>
    ''' Flips the label text by comparing it with "false". "false" becomes "True" and any other text
    ''' becomes "False". The TextChanged handler then recolours the glow, and CBool accepts either
    ''' casing.
    ''' </summary>
    Private Sub _value_click(sender As Object, e As EventArgs) Handles randomizeskin_value.Click, randomizecolor_value.Click
        Try
            If DirectCast(Me.ParentForm, mse_Main_1024).clientUser.mseUserSettings(0).Sound_Interface Then AudioProvider.Sound.PlayResource("click", False)
            DirectCast(sender, mseLabel).Text = (DirectCast(sender, mseLabel).Text.ToLower = False.ToString.ToLower).ToString
            If _loading = False Then button_save.Visible = True
        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' Brings the glow back to the designer value of 9 after the hover handler raised it to 12.
    ''' </summary>
    Private Sub _value_MouseLeave(sender As Object, e As EventArgs) Handles randomizeskin_value.MouseLeave, randomizecolor_value.MouseLeave
        Try
            DirectCast(sender, mseLabel).Glow = 9

        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' Green glow for "true" and red for anything else. Because this also handles button_save's
    ''' MouseEnter, the "apply" text turns that label's glow DarkRed.
    ''' </summary>
    Private Sub _value_TextChanged(sender As Object, e As EventArgs) Handles randomizeskin_value.TextChanged, randomizecolor_value.TextChanged, button_save.MouseEnter
        Try
            If DirectCast(sender, mseLabel).Text.ToLower = "true" Then
                DirectCast(sender, mseLabel).GlowColor = Color.DarkGreen
            Else
                DirectCast(sender, mseLabel).GlowColor = Color.DarkRed
            End If
        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' Copies the working values into a copy of the parent's user and sends it to the service. The
    ''' returned user replaces the parent's clientUser, and the parent, this control and the tile
    ''' selector are then reinitialised from it. If any step throws, the Catch skips the rest, so
    ''' button_save stays visible.
    ''' </summary>
    Private Sub button_save_Click(sender As Object, e As EventArgs) Handles button_save.Click
        Dim mse_client As MseService.WebServiceSoapClient = Nothing
        Try
            mse_client = New MseService.WebServiceSoapClient
            Dim mse_clientuser As MseService.mseUserDto = DirectCast(Me.ParentForm, mse_Main_1024).clientUser.Copy()
            With mse_clientuser.mseUserSettings(0)
                .Skin_Type = mse_skin_type
                .Skin_Subscription = mse_skin_subscription
                ' Uses the same "X,Y" format that InitClientValues splits on.
                .Skin_Custom = mse_skin_Custom.X.ToString & "," & mse_skin_Custom.Y.ToString
                .Skin_LightColor = mse_Skin_LightColor
                .Skin_RandomizeSkinCustom = CBool(randomizeskin_value.Text.ToLower)
                .Skin_RandomizeColor = CBool(randomizecolor_value.Text.ToLower)

            End With

            ' From here on, the server's returned copy is the one the parent form and the reloads
            ' read.
            DirectCast(Me.ParentForm, mse_Main_1024).clientUser = mse_client.UpdateOptions_skins(mse_clientuser)

            mse_client.Close()
            button_save.Visible = False
            If DirectCast(Me.ParentForm, mse_Main_1024).clientUser.mseUserSettings(0).Sound_Interface Then AudioProvider.Sound.PlayResource("click", False)
            DirectCast(Me.ParentForm, mse_Main_1024).InitClientValues()
            DirectCast(Me.ParentForm, mse_Main_1024).InitCornerButtons()

            ' Reloading with _loading set keeps button_save hidden, and it pushes the saved LED
            ' colour to the preset tiles.
            InitClientValues()
            skinCustomSelector.InitClientValues()
            SaveSettings()
        Catch ex As Exception
            If mse_client IsNot Nothing Then mse_client.Abort()
        End Try
    End Sub

    ''' <summary>
    ''' The options sub-menu above this page took its light colour when it opened; the saved one
    ''' replaces it, as the main window's InitClientValues does for the main menu.
    ''' </summary>
    Private Sub SaveSettings()
        With DirectCast(Me.ParentForm, mse_Main_1024)
            ._local_subMenu_Options.mse_light_color = .clientUser.mseUserSettings(0).Skin_LightColor
        End With
    End Sub

    ''' <summary>
    ''' Raises the glow to 12 on hover and plays the hover sound when interface sounds are on in the
    ''' user's settings.
    ''' </summary>
    Private Sub randomizeskin_value_MouseEnter(sender As Object, e As EventArgs) Handles randomizeskin_value.MouseEnter, randomizecolor_value.MouseEnter, button_save.MouseEnter
        Try
            DirectCast(sender, mseLabel).Glow = 12
            If DirectCast(Me.ParentForm, mse_Main_1024).clientUser.mseUserSettings(0).Sound_Interface Then AudioProvider.Sound.PlayResource("hover", False)
        Catch ex As Exception

        End Try
    End Sub

#End Region

End Class
