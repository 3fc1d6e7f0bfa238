Imports Mse_LocalDB

''' <summary>
''' The panel of one macro mode of a CSGO loadout, for its primary or secondary weapon: a title and
''' a numeric editor per setting, each standing for the loadout member of its row (Primary_ or
''' Secondary_ and the field). The host sets _localMacro, _isPrimary, _clientuser and the four
''' corners, then calls InitClientValues. Edits raise Value_Changed, not while the values load; the
''' host writes them back with mse_core_LiveMacros.StoreMacroControl, which reads the editors by
''' their names. The modes are the classes below.
''' </summary>
Public Class mse_control_macro_CSGO
    Inherits System.Windows.Forms.UserControl

    Public _mse_TopRight_Corner As Image = Nothing
    Public _mse_TopLeft_Corner As Image = Nothing
    Public _mse_BottomRight_Corner As Image = Nothing
    Public _mse_BottomLeft_Corner As Image = Nothing
    Public _localMacro As MseService.mseCSGOMacroDto
    Public _isPrimary
    Public _clientuser As MseService.mseUserDto

    Public Event Value_Changed(ByVal sender)

    ''' <summary>Each editor and the loadout field (after Primary_ or Secondary_) it shows.</summary>
    Private ReadOnly _fields As New Dictionary(Of mse_small_numeric_Horizontal, String)
    Private _mse_control_Background As Image = Nothing
    Private _mse_control_ShadowBlack As Image = Nothing
    Private _mse_control_ShadowColor As Image = Nothing
    Private _loading As Boolean = False
    Private _hover As Boolean = False
    Private Const _cornerSize As Integer = 15

    ''' <summary>
    ''' Builds the title and one row per setting: editor name, caption, loadout field, lowest and
    ''' highest value.
    ''' </summary>
    Protected Sub New(ByVal _title As String, ByVal _rows As Object()())
        Dim y As Integer = 38
        Controls.Add(NewLabel("lbl_title", _title, New Point(38, 10), New Size(146, 25), 12.0!, Color.Gold))
        For Each _row In _rows
            Dim _value As New mse_small_numeric_Horizontal With {.Name = _row(0), .Location = New Point(84, y), .Size = New Size(100, 28),
                                                                .BackColor = Color.Transparent, .minSize = _row(3), .maxSize = _row(4)}
            AddHandler _value.Value_Changed, AddressOf value_Value_Changed
            _fields(_value) = _row(2)
            Controls.AddRange({NewLabel("lbl_" & _row(0), _row(1), New Point(23, y), New Size(58, 28), 10.0!, Color.RoyalBlue), _value})
            y += 32
        Next
        Size = New Size(200, y + 20)
        BackColor = Color.Transparent
        DoubleBuffered = True
    End Sub

    Private Shared Function NewLabel(ByVal _name As String, ByVal _text As String, ByVal _location As Point, ByVal _size As Size, ByVal _fontSize As Single, ByVal _glowColor As Color) As mseLabel
        Return New mseLabel With {.Name = _name, .Text = _text, .Location = _location, .Size = _size, .BackColor = Color.Transparent,
                                  .Font = New Font("Vermin Vibes", _fontSize), .ForeColor = Color.White, .Glow = 9, .GlowColor = _glowColor,
                                  .ShadowColor = Color.Black, .ShadowOffset = New Point(6, 6), .ShadowState = True}
    End Function

    ''' <summary>
    ''' The skin (tinted with the user's light colour), then the loadout's values.
    ''' </summary>
    Public Sub InitClientValues()
        Try
            Dim skin As New mse_SkinProvider
            Dim opacity As New OpacityFilter With {.opacityvalue = 0.2}
            _mse_control_Background = skin.GetBackGround(mse_BackGround.MSE_control_Background_grid)
            _mse_control_ShadowBlack = skin.GetSkinwSelectorShadowBlack
            _mse_control_ShadowColor = opacity.ExecuteFilter(skin.GetSkinwSelectorShadowColor(_clientuser.mseUserSettings(0).Skin_LightColor))
            opacity.Dispose()
            skin.Dispose()

            _loading = True
            For Each _field In _fields
                _field.Key.numericValue = mse_core_LiveMacros.Setting(_localMacro, If(_isPrimary, "Primary_", "Secondary_") & _field.Value)
            Next
            Invalidate()
        Catch ex As Exception

        Finally
            _loading = False
        End Try
    End Sub

    Protected Overrides Sub OnPaint(e As PaintEventArgs)
        Try
            Dim G As Graphics = e.Graphics
            Dim shape As New Rectangle(0, 0, Width, Height)
            G.DrawImage(If(_hover, _mse_control_ShadowColor, _mse_control_ShadowBlack), shape)
            G.DrawImage(_mse_control_Background, shape)
            G.DrawImage(_mse_TopLeft_Corner, 6, 6, _cornerSize, _cornerSize)
            G.DrawImage(_mse_TopRight_Corner, Width - _cornerSize - 14, 6, _cornerSize, _cornerSize)
            G.DrawImage(_mse_BottomLeft_Corner, 6, Height - _cornerSize - 14, _cornerSize, _cornerSize)
            G.DrawImage(_mse_BottomRight_Corner, Width - _cornerSize - 14, Height - _cornerSize - 14, _cornerSize, _cornerSize)
        Catch ex As Exception

        Finally
            MyBase.OnPaint(e)
        End Try
    End Sub

    Private Sub mse_control_MouseEnter(sender As Object, e As EventArgs) Handles Me.MouseEnter
        Try
            If Not _hover Then
                _hover = True
                If _clientuser.mseUserSettings(0).Sound_Interface Then AudioProvider.Sound.PlayResource("hover", False)
                Invalidate()
            End If
        Catch ex As Exception

        End Try
    End Sub

    Private Sub mse_control_MouseLeave(sender As Object, e As EventArgs) Handles Me.MouseLeave
        Try
            ' Leaving onto an editor keeps the hover look.
            If Not DisplayRectangle.Contains(PointToClient(Cursor.Position)) Then
                _hover = False
                Invalidate()
            End If
        Catch ex As Exception

        End Try
    End Sub

    Private Sub value_Value_Changed(sender As mse_small_numeric_Horizontal)
        Try
            If Not _loading Then RaiseEvent Value_Changed(sender)
        Catch ex As Exception

        End Try
    End Sub

End Class

''' <summary>Normal mode: a pull of Burst pixels down over every Timing ms while the fire button is held.</summary>
Public Class mse_control_normalmacro_CSGO
    Inherits mse_control_macro_CSGO

    Public Sub New()
        MyBase.New("Normal", {New Object() {"burst_value", "Burst", "Normal_BurstValue", 2, 1000},
                              New Object() {"time_value", "Timing", "Normal_BurstTime", 1, 2000}})
    End Sub
End Class

''' <summary>Bursted mode: one such burst, then the fire button is let go.</summary>
Public Class mse_control_bursted_macro_CSGO
    Inherits mse_control_macro_CSGO

    Public Sub New()
        MyBase.New("Normal - Bursted", {New Object() {"burst_value", "Burst", "Normal_BurstValue", 2, 1000},
                                        New Object() {"time_value", "Timing", "Normal_BurstTime", 1, 2000}})
    End Sub
End Class

''' <summary>Auto-burst 1: taps of Down ms, pulling X, Y a shot in Smooth steps, Up ms apart, until Stop shots.</summary>
Public Class mse_control_Autoburst1_CSGO
    Inherits mse_control_macro_CSGO

    Public Sub New()
        MyBase.New("Autoburst 1", AutoburstRows("Autoburst1_"))
    End Sub

    Friend Shared Function AutoburstRows(ByVal _group As String) As Object()()
        Return {New Object() {"x_value", "X", _group & "X", -100, 100},
                New Object() {"y_value", "Y", _group & "Y", -100, 100},
                New Object() {"smoothlevel_value", "Smooth", _group & "SmoothLevel", 1, 10},
                New Object() {"up_value", "Up", _group & "Up", 10, 9999},
                New Object() {"down_value", "Down", _group & "Down", 10, 9999},
                New Object() {"stop_value", "Stop", _group & "Stop", 1, 1000}}
    End Function
End Class

''' <summary>Auto-burst 2: the same settings as auto-burst 1, kept apart.</summary>
Public Class mse_control_Autoburst2_CSGO
    Inherits mse_control_macro_CSGO

    Public Sub New()
        MyBase.New("Autoburst 2", mse_control_Autoburst1_CSGO.AutoburstRows("Autoburst2_"))
    End Sub
End Class
