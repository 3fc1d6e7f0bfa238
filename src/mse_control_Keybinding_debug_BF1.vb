Imports System.Drawing.Drawing2D
Imports Mse_LocalDB
Imports DORMELIO.MseService

''' <summary>
''' Panel that shows the three debug-overlay bindings (open, modifier, close), each with a key label
''' and a colour picker, and draws a skinned background with a hover shadow. InitClientValues must
''' be called once the panel sits inside an mse_submain_KeyBinding_BF1 on an mse_Main_1024 form,
''' because SetSkinImages casts ParentForm and LoadKeyBinding_Debug casts Parent. It loads the skin
''' images and then fills the pickers and keys from the parent's DTO. Changes from the child
''' controls are re-raised as this panel's own events, except while _loading is set. Any failure in
''' these steps is swallowed, so a wrong parent just leaves the images and values unset.
''' </summary>
Public Class mse_control_Keybinding_debug_BF1

    ''' <summary>
    ''' Filled by SetSkinImages; the background's width and height set the area OnPaint draws on,
    ''' whatever the control's own size.
    ''' </summary>
    Dim _mse_control_Background As Image = Nothing
    Dim _mse_control_ShadowBlack As Image = Nothing
    Dim _mse_control_ShadowColor As Image = Nothing

#Region "DRAWING"
    Public _mse_lightON As Boolean = False

    ''' <summary>
    ''' Public so other code can assign them; OnPaint draws one in each corner and fails into its
    ''' catch while any of them is Nothing.
    ''' </summary>
    Public _mse_TopRight_Corner As Image = Nothing
    Public _mse_TopLeft_Corner As Image = Nothing
    Public _mse_BottomRight_Corner As Image = Nothing
    Public _mse_BottomLeft_Corner As Image = Nothing

    ''' <summary>
    ''' The small margin offsets the top and left edges and the large one the right and bottom. For
    ''' a 400x200 background, the top-right corner goes at x = 400 - 20 - 14 = 366, y = 6, and the
    ''' bottom-left one at x = 6, y = 200 - 20 - 14 = 166.
    ''' </summary>
    Dim _marginCorner_small As Integer = 6
    Dim _marginCorner_large As Integer = 14
    Dim _cornerWidth As Integer = 20
    Dim _cornerHeight As Integer = 20
#End Region

#Region "GLOBAL VARIABLES"

    ''' <summary>
    ''' Il valore costante dell'eliminazione delle ombre della Classe.
    ''' </summary>
    Const CS_DROPSHADOW As Integer = &H20000

    ''' <summary>
    ''' La variabile che controlla lo stato di caricamento dati.
    ''' </summary>
    Dim _loading As Boolean = False


    ''' <summary>
    ''' La variabile che controlla lo stato di HOVER.
    ''' </summary>
    Dim _hover As Boolean = False

#End Region

    ''' <summary>
    ''' Adds an extra extended-style bit to the window each time its handle is created.
    ''' </summary>
    Protected Overrides ReadOnly Property CreateParams() As System.Windows.Forms.CreateParams
        Get
            Dim p As CreateParams = MyBase.CreateParams
            p.ExStyle = p.ExStyle Or &H2000000

            Return p
        End Get
    End Property

#Region "INIT CLASS"

    Public Sub New()

        ' This call is required by the designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.
        SetStyle(CType(0, ControlStyles), True)
        UpdateStyles()

        ' Runs after InitializeComponent, so the designer's ControlDarkDark background is replaced
        ' at runtime.
        Init_mse_control()

    End Sub

    ''' <summary>
    ''' Funzione che permette di inizializzare lo handels del controllo.
    ''' </summary>
    Private Sub Init_mse_control()
        Try

            Me.BackColor = Color.Transparent

        Catch ex As Exception
        End Try
    End Sub

    Private Sub SetSkinImages()
        Dim imagerProvider As Mse_LocalDB.mse_SkinProvider = Nothing
        Dim _filterProvider As Mse_LocalDB.OpacityFilter = Nothing
        Try

            ' Both providers are disposed once the images are taken from them, and the images
            ' themselves are kept.
            imagerProvider = New Mse_LocalDB.mse_SkinProvider

            _filterProvider = New Mse_LocalDB.OpacityFilter()
            ' The 0.2 opacity is applied only to the coloured hover shadow, so it draws faintly;
            ' the black shadow is used as it comes.
            _filterProvider.opacityvalue = 0.2F
            _mse_control_Background = imagerProvider.GetBackGround(mse_BackGround.mse_control)
            _mse_control_ShadowBlack = imagerProvider.GetSkinDebugShadowBlack
            ' The light colour comes from the first user settings entry on the main form.
            _mse_control_ShadowColor = _filterProvider.ExecuteFilter(imagerProvider.GetSkinDebugShadowColor(CType(Me.ParentForm, mse_Main_1024).clientUser.mseUserSettings(0).Skin_LightColor))
            _filterProvider.Dispose()
            _filterProvider = Nothing

            imagerProvider.Dispose()
            imagerProvider = Nothing

            Me.Invalidate()

        Catch ex As Exception
        Finally
            If _filterProvider IsNot Nothing Then _filterProvider.Dispose()
            If imagerProvider IsNot Nothing Then imagerProvider.Dispose()
        End Try
    End Sub


    ''' <summary>
    ''' Funzione che permette di tracciare il controllo.
    ''' </summary>
    Protected Overrides Sub OnPaint(e As System.Windows.Forms.PaintEventArgs)
        Try

            Dim g As Graphics = e.Graphics

            g.SmoothingMode = SmoothingMode.HighQuality
            g.CompositingQuality = Drawing2D.CompositingQuality.HighSpeed

            ' If SetSkinImages has not run yet, the background is Nothing, this line throws, and
            ' the catch logs it.
            Dim ContentArea As New Rectangle(0, 0, _mse_control_Background.Width, _mse_control_Background.Height)

            ' The shadow is drawn first so the background image covers it and only its edges show.
            If _hover Then
                g.DrawImage(_mse_control_ShadowColor, ContentArea)

            Else
                g.DrawImage(_mse_control_ShadowBlack, ContentArea)

            End If

            g.DrawImage(_mse_control_Background, ContentArea)

            g.DrawImage(_mse_TopLeft_Corner, ContentArea.Left + _marginCorner_small, ContentArea.Top + _marginCorner_small, _cornerWidth, _cornerHeight)
            g.DrawImage(_mse_TopRight_Corner, ContentArea.Right - _cornerWidth - _marginCorner_large, ContentArea.Top + _marginCorner_small, _cornerWidth, _cornerHeight)
            g.DrawImage(_mse_BottomLeft_Corner, ContentArea.Left + _marginCorner_small, ContentArea.Bottom - _cornerHeight - _marginCorner_large, _cornerWidth, _cornerHeight)
            g.DrawImage(_mse_BottomRight_Corner, ContentArea.Right - _cornerWidth - _marginCorner_large, ContentArea.Bottom - _cornerHeight - _marginCorner_large, _cornerWidth, _cornerHeight)
        Catch ex As Exception
            ' Writes one console line per stack frame of the caught exception.
            Dim st As New StackTrace(True)
            st = New StackTrace(ex, True)
            For Each sf As StackFrame In st.GetFrames
                Console.WriteLine("CATCH: " & sf.GetMethod().Name & vbNewLine &
                                    "PARAMETRI:" & sf.GetMethod.GetParameters.DefaultIfEmpty.ToString & vbNewLine &
                                    "METODO: " & sf.GetFileLineNumber() & vbNewLine &
                                    "ERRORE: " & ex.Message)
            Next

            If Not ex.InnerException Is Nothing Then
                ex = ex.InnerException
            End If
        Finally
            ' Inside Finally, so Paint subscribers still run even when the custom drawing fails.
            MyBase.OnPaint(e)
        End Try
    End Sub


    Public Sub InitClientValues()
        Try

            SetSkinImages()

            ' Skin images load before the bindings, so a failed binding load still leaves a
            ' drawable panel.
            LoadKeyBinding_Debug()

            Me.Invalidate()

        Catch ex As Exception
        End Try
    End Sub


#End Region

#Region "LOADKEYBINDING"

    Private Sub LoadKeyBinding_Debug()
        Try
            ' Setting picker and key values below can fire their change handlers; this flag stops
            ' those handlers from re-raising events to the parent.
            _loading = True

            ' The DTO is read straight from the parent panel, which must be an
            ' mse_submain_KeyBinding_BF1, or the cast throws.
            Dim result As mseBF1KeyBindingDto = CType(Me.Parent, mse_submain_KeyBinding_BF1)._mseBF1KeyBinding

            'OPEN
            open_color.numericValue = result.Debug_Color
            open_color._stateON = result.Debug_Color_ON
            ' Called after _stateON is assigned so the picker works from the loaded state.
            open_color.CheckStateON()
            ' The stored key is an integer cast directly to the Keys enum.
            open_key.key = CType(result.Debug_Key, Keys)

            'MODIFIER
            modifier_color.numericValue = result.Debug_Modifier_Color
            modifier_color._stateON = result.Debug_Modifier_Color_ON
            modifier_color.CheckStateON()
            modifier_key.key = CType(result.Debug_Modifier_Key, Keys)

            'CLOSE
            close_color.numericValue = result.Debug_Close_Color
            close_color._stateON = result.Debug_Close_Color_ON
            close_color.CheckStateON()
            close_key.key = CType(result.Debug_Close_Key, Keys)

            _loading = False

        Catch ex As Exception
        Finally
            _loading = False
        End Try
    End Sub

#End Region

#Region "EVENTS ON BUTTON"
    ''' <summary>
    ''' Re-raised versions of the child controls' events, so one parent handler covers all three
    ''' bindings.
    ''' </summary>
    Public Event Key_Changed(_key As Keys)
    Public Event Capture_Start(sender As mse_control_keylabel)
    Public Event Capture_End(sender As mse_control_keylabel)

    ''' <summary>
    ''' Evento Capture_Start della keylabel.
    ''' </summary>
    ''' <param name="sender"></param>
    Private Sub keylabel_Capture_Start(sender As mse_control_keylabel) Handles close_key.Capture_Start, modifier_key.Capture_Start, open_key.Capture_Start
        Try
            If Not _loading Then RaiseEvent Capture_Start(sender)

            Me.Invalidate()
        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' Evento Capture_End della keylabel.
    ''' </summary>
    ''' <param name="sender"></param>
    Private Sub keylabel_Capture_End(sender As mse_control_keylabel) Handles close_key.Capture_End, modifier_key.Capture_End, open_key.Capture_End
        Try
            If Not _loading Then RaiseEvent Capture_End(sender)

            ' Ending a capture also clears the hover shadow, whether or not the pointer is still
            ' over the panel.
            _hover = False
            Me.Invalidate()
        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' Evento Key_Changed della keylabel.
    ''' </summary>
    ''' <param name="_key"></param>
    Private Sub control_Key_Changed(_key As Keys) Handles close_key.Key_Changed, modifier_key.Key_Changed, open_key.Key_Changed
        Try
            If Not _loading Then RaiseEvent Key_Changed(_key)

            Me.Invalidate()
        Catch ex As Exception
        End Try
    End Sub

#End Region

#Region "LIGHT"

    Private Sub lbl_clickAll_Click(sender As Object, e As EventArgs) Handles lbl_clickAll.Click
        Try

            ' Needs two clicks. The first turns the label into a confirmation prompt, the second
            ' applies the copy, and ToUpper makes the text check case-insensitive.
            If lbl_clickAll.Text.ToUpper = "CLICK TO ALL" Then
                lbl_clickAll.Text = "ARE YOU SURE?"
            ElseIf lbl_clickAll.Text.ToUpper = "ARE YOU SURE?" Then
                ' Only direct children whose exact runtime type is mse_small_colorpicker match,
                ' all_color included, so each gets all_color's value and on-state.
                For Each obj As Object In Me.Controls
                    If obj.GetType Is GetType(mse_small_colorpicker) Then
                        If obj IsNot sender Then
                            CType(obj, mse_small_colorpicker).numericValue = all_color.numericValue
                            CType(obj, mse_small_colorpicker)._stateON = all_color._stateON
                            CType(obj, mse_small_colorpicker).CheckStateON()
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
            ' Moving off the label cancels a pending confirmation.
            lbl_clickAll.Text = "CLICK TO ALL"
        Catch ex As Exception
        End Try
    End Sub

#End Region

#Region "HOVER CLASS"

    Private Sub mse_control_Keybinding_debug_MouseEnter(sender As Object, e As EventArgs) Handles Me.MouseEnter
        Try

            ' The guard means the hover sound plays once per entry, and only when the first
            ' settings entry allows interface sounds.
            If Not _hover Then
                _hover = True
                If CType(Me.ParentForm, mse_Main_1024).clientUser.mseUserSettings(0).Sound_Interface Then _
                        AudioProvider.Sound.PlayResource("hover", False)

                Me.Invalidate()
            End If

        Catch ex As Exception
        End Try
    End Sub

    Private Sub mse_control_Keybinding_debug_MouseLeave(sender As Object, e As EventArgs) Handles Me.MouseLeave
        Try

            ' MouseLeave also fires when the pointer moves onto a child control; while it is still
            ' inside the panel, hover stays on.
            If Me.DisplayRectangle.Contains(Me.PointToClient(Cursor.Position)) Then
                Exit Sub
            End If

            _hover = False
            Me.Invalidate()

        Catch ex As Exception
        End Try
    End Sub

#End Region

#Region "BORDERLESS WINDOWS"
    Public Event value_changed(sender As mse_small_colorpicker)

    ''' <summary>
    ''' Evento che viene invocato quando il valore della lumiosità viene modificato.
    ''' </summary>
    Private Sub color_value_changed(sender As mse_small_colorpicker) Handles close_color.Value_Changed, modifier_color.Value_Changed, open_color.Value_Changed
        Try

            ' Only the three binding pickers are wired here; all_color changes raise nothing.
            If Not _loading Then RaiseEvent value_changed(sender)

        Catch ex As Exception
        End Try
    End Sub

#End Region

#Region "LOAD CONTROL"

    Private Sub mse_control_Keybinding_debug_BF1_Load(sender As Object, e As EventArgs) Handles Me.Load
        Try

            ' DoubleBuffered is protected on Control, so it is set through reflection on each
            ' direct child; the inner Try lets one failure skip just that child.
            Dim pi As Reflection.PropertyInfo = GetType(Control).GetProperty("DoubleBuffered", Reflection.BindingFlags.Instance Or Reflection.BindingFlags.NonPublic)

            For Each ctrl As Control In Me.Controls
                Try
                    pi.SetValue(ctrl, True, Nothing)
                Catch ex As Exception
                End Try
                AddHandler ctrl.MouseLeave, AddressOf mse_control_Keybinding_debug_MouseLeave

            Next
        Catch ex As Exception
        End Try
    End Sub

#End Region

End Class
