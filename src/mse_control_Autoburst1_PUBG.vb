Imports Mse_LocalDB

''' <summary>
''' Auto-burst 1 of a PUBG loadout for one weapon slot: the pull (x, y) a shot in smooth-level
''' steps, the time the fire button stays down and up, and the shot it stops at. The host sets
''' _localMacro, _typeMacro (the slot), _clientuser and the corners, then calls InitClientValues;
''' edits are reported through Value_Changed and written back by mse_core_LiveMacros.StoreMacroControl
''' (each numeric stands for the loadout field of its name).
''' </summary>
Public Class mse_control_Autoburst1_PUBG
    Inherits System.Windows.Forms.UserControl

    Public _mse_TopRight_Corner As Image = Nothing
    Public _mse_TopLeft_Corner As Image = Nothing
    Public _mse_BottomRight_Corner As Image = Nothing
    Public _mse_BottomLeft_Corner As Image = Nothing
    Public _localMacro As MseService.msePUBGMacroDto
    Public _typeMacro As mse_submain_Configure_PUBG.Type_Macro_Pubg
    Public _clientuser As MseService.mseUserDto

    Public Event Value_Changed(ByVal sender As Object)

    ''' <summary>The loadout fields this control shows, after the slot's prefix ("Primary_Autoburst1_X").</summary>
    Protected _group As String = "Autoburst1_"
    Protected _background As mse_BackGround = mse_BackGround.Background_Steel_Diagonal
    Friend lbl_autoburst_title As mseLabel
    Private _mse_control_Background As Image
    Private _mse_control_Shadow As Image
    ''' <summary>True while values are set by code, so they are not reported as edits.</summary>
    Private _loading As Boolean

    Public Sub New()
        lbl_autoburst_title = mse_core_LiveWindow.NewLabel("lbl_autoburst_title", "Autoburst 1", 38, 10, 146, 25, 10.0!, Color.Gold, ContentAlignment.MiddleLeft)
        Controls.Add(lbl_autoburst_title)
        ' Name, caption and range of each value, top to bottom.
        Dim rows = {("x", "x", -100, 100), ("y", "y", -100, 100), ("smoothlevel", "Smooth Level", 1, 10), ("up", "Up", 10, 9999), ("down", "Down", 10, 9999), ("stop", "Stop", 1, 1000)}
        For i = 0 To rows.Length - 1
            Controls.Add(mse_core_LiveWindow.NewLabel("lbl_" & rows(i).Item1, rows(i).Item2, 23, 35 + 32 * i, 60, 30, 10.0!, Color.RoyalBlue, ContentAlignment.MiddleLeft))
            Dim _value As New mse_small_numeric_Horizontal With {.Name = rows(i).Item1 & "_value", .Location = New Point(84, 35 + 32 * i), .Size = New Size(100, 30),
                                                                  .BackColor = Color.Transparent, .maxSize = rows(i).Item4}
            _value.minSize = rows(i).Item3
            AddHandler _value.Value_Changed, AddressOf numeric_Value_Changed
            Controls.Add(_value)
        Next
        Size = New Size(200, 240)
        BackColor = Color.Transparent
        DoubleBuffered = True
    End Sub

    ''' <summary>The skin (after _clientuser is set), then the slot's values from the loadout.</summary>
    Public Sub InitClientValues()
        Try
            Dim _skinProvider As New mse_SkinProvider
            _mse_control_Background = _skinProvider.GetBackGround(_background)
            _mse_control_Shadow = _skinProvider.GetSkinNormalMacroShadowBlack()
            _skinProvider.Dispose()
            _loading = True
            For Each _value In Controls.OfType(Of mse_small_numeric_Horizontal)
                _value.numericValue = mse_core_LiveMacros.Setting(_localMacro, _typeMacro.ToString & "_" & _group & _value.Name.Replace("_value", ""))
            Next
            _loading = False
            Invalidate()
        Catch ex As Exception
            _loading = False
        End Try
    End Sub

    Private Sub numeric_Value_Changed(sender As mse_small_numeric_Horizontal)
        If Not _loading Then RaiseEvent Value_Changed(sender)
    End Sub

    Protected Overrides Sub OnPaint(e As PaintEventArgs)
        Try
            Dim _area As New Rectangle(0, 0, _mse_control_Background.Width, _mse_control_Background.Height)
            e.Graphics.DrawImage(_mse_control_Shadow, _area)
            e.Graphics.DrawImage(_mse_control_Background, _area)
            e.Graphics.DrawImage(_mse_TopLeft_Corner, 6, 6, 15, 15)
            e.Graphics.DrawImage(_mse_TopRight_Corner, _area.Right - 29, 6, 15, 15)
            e.Graphics.DrawImage(_mse_BottomLeft_Corner, 6, _area.Bottom - 29, 15, 15)
            e.Graphics.DrawImage(_mse_BottomRight_Corner, _area.Right - 29, _area.Bottom - 29, 15, 15)
        Catch ex As Exception
        Finally
            MyBase.OnPaint(e)
        End Try
    End Sub

End Class
