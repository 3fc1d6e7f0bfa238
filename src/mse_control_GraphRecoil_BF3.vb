''' <summary>
''' Draws a simulated recoil pattern: one bullet image for each round in the weapon's magazine,
''' climbing from the bottom centre and scattered sideways at random. The host sets _weapon and
''' calls InitClientValues once the control is on an mse_Main_1024 form. That loads the background
''' and bullet images, then builds the bullet list on a new thread. OnPaint draws the background and
''' every visible bullet, and each click rebuilds the list with fresh random offsets.
''' </summary>
Public Class mse_control_GraphRecoil_BF3

    Private _mse_control_Background As Image = Nothing
    Private _mse_control_Bullet As Image = Nothing
    Private _Bullets As List(Of Graph_bullet)
    Private ReadOnly _bulletsLock As New Object
    ''' <summary>
    ''' Gives outside code access to the list that OnPaint draws; OnPaint skips drawing bullets if
    ''' the list is Nothing.
    ''' </summary>
    Public Property Bullets() As List(Of Graph_bullet)
        Get
            Return _Bullets
        End Get
        Set(ByVal value As List(Of Graph_bullet))
            _Bullets = value
        End Set
    End Property


    Private Const CS_DROPSHADOW As Integer = &H20000
    Private _loading As Boolean = False
    Public _weapon As MseService.mseBF3WeaponDto
    Private _hover As Boolean = False

    Public Sub New()


        ' Chiamata richiesta da Progettazione Windows Form.
        InitializeComponent()

        ' Aggiungere le eventuali istruzioni di inizializzazione dopo la chiamata a InitializeComponent().
        Me.SetStyle(CType(0, ControlStyles), True)
        Me.UpdateStyles()
        Init_mse_control()
    End Sub

    Private Sub Init_mse_control()
        Try
            Me.BackColor = Color.Transparent
        Catch ex As Exception

        End Try
    End Sub

    Private Sub SetSkinImages()
        Try
            Dim skin As New Mse_LocalDB.mse_SkinProvider
            Dim opacity As New Mse_LocalDB.OpacityFilter
            opacity.opacityvalue = 0.2
            _mse_control_Background = skin.GetBackGround(Mse_LocalDB.mse_BackGround.MSE_control_Background_BFgrid)
            ' The bullet tint comes from the parent form's user settings, so the cast fails when
            ' the control is hosted on any other form type; the background is already set by then,
            ' but the bullet image stays Nothing.
            _mse_control_Bullet = skin.GetGridBulletColor(CType(Me.ParentForm, mse_Main_1024).clientUser.mseUserSettings(0).Skin_LightColor)
            opacity.Dispose()
            opacity = Nothing
            skin.Dispose()
            skin = Nothing
            Invalidate()
        Catch ex As Exception

        End Try
    End Sub

    Protected Overrides Sub OnPaint(e As PaintEventArgs)
        Try
            Dim G As Graphics = e.Graphics
            G.SmoothingMode = Drawing2D.SmoothingMode.HighQuality
            G.CompositingQuality = Drawing2D.CompositingQuality.HighSpeed
            G.DrawImage(_mse_control_Background, 0, 0, _mse_control_Background.Width, _mse_control_Background.Height)

            SyncLock _bulletsLock
                If _Bullets IsNot Nothing Then
                    For Each item As Graph_bullet In _Bullets
                        With item
                            If .isVisible Then
                                ' DrawImage with a Point puts the bullet's top-left corner at
                                ' graph_point, at the image's own size.
                                G.DrawImage(_mse_control_Bullet, .graph_point)
                            End If
                        End With
                    Next
                End If
            End SyncLock

        Catch ex As Exception

        Finally
            MyBase.OnPaint(e)
        End Try
    End Sub

    Protected Overrides ReadOnly Property CreateParams As CreateParams
        Get
            Dim cp As CreateParams = MyBase.CreateParams
            cp.ExStyle = cp.ExStyle Or &H2000000
            Return cp
        End Get
    End Property

    Public Sub InitClientValues()
        Try
            ' Skin images load first and on the calling thread, because LoadBullets needs the
            ' bullet image's height.
            SetSkinImages()
            Dim th As New Threading.Thread(AddressOf LoadBullets)
            th.Start()
        Catch ex As Exception

        End Try
    End Sub

    Public Sub LoadBullets()
        Try
            _loading = True
            ' Reuses the existing list so any holder of a reference from Bullets sees the new
            ' pattern.
            Dim built As New List(Of Graph_bullet)
            Dim plus_Y As Integer = 0
            Dim plus_X As Integer = 0
            Dim multi_Y As Integer = 15

            Dim multi_X As Integer = 20
            Dim bullet_fire As New Graph_bullet
            Dim rnd As New Random
            ' Each bullet is placed relative to the one before it (bullet_fire), so the pattern
            ' climbs one step per round.
            For index = 1 To _weapon.MagSize
                Randomize()
                Dim newbullet As New Graph_bullet
                If index = 1 Then
                    ' For a 200 by 300 control and a 10-pixel bullet, the first round sits at
                    ' (100, 290).
                    newbullet.graph_point = New Point(Me.Width / 2, Me.Height - _mse_control_Bullet.Height)

                ElseIf index = 2 Then
                    ' The second round also scales by RecoilFirstShot: RecoilUp 0.5 and
                    ' RecoilFirstShot 2 give 0.5 * 2 * 15 + 10 = 25, so Y = 265.
                    plus_Y = CInt((_weapon.RecoilUp * _weapon.RecoilFirstShot * multi_Y) + _mse_control_Bullet.Height)
                    ' With RecoilLeft 0.4 and RecoilRight 0.6 the bounds are -8 and 12, and
                    ' Random.Next excludes the upper bound, so the offset falls between -8 and 11.
                    plus_X = rnd.Next(CInt(_weapon.RecoilLeft * (-multi_X)), CInt(_weapon.RecoilRight * (multi_X)))
                    newbullet.graph_point = New Point(bullet_fire.graph_point.X + plus_X, bullet_fire.graph_point.Y - plus_Y)
                Else
                    ' Later rounds use RecoilUp alone: 0.5 * 15 + 10 = 17.5, which CInt rounds to
                    ' 18.
                    plus_Y = CInt((_weapon.RecoilUp * multi_Y) + _mse_control_Bullet.Height)
                    plus_X = rnd.Next(CInt(_weapon.RecoilLeft * (-multi_X)), CInt(_weapon.RecoilRight * (multi_X)))
                    If (bullet_fire.graph_point.Y - plus_Y) < 0 Then
                        Exit For
                    Else
                        newbullet.graph_point = New Point(bullet_fire.graph_point.X + plus_X, bullet_fire.graph_point.Y - plus_Y)
                    End If
                End If
                newbullet.isVisible = True
                bullet_fire = newbullet
                built.Add(newbullet)
                Threading.Thread.Sleep(1)
            Next
            Graph_bullet.Replace(_Bullets, built, _bulletsLock)
            _loading = False
            Invalidate()
        Catch ex As Exception

        End Try
    End Sub

    Private Sub mse_control_MouseEnter(sender As Object, e As EventArgs) Handles Me.MouseEnter
        Try
            If Not _hover Then
                _hover = True
            End If

        Catch ex As Exception

        End Try
    End Sub

    Private Sub mse_control_MouseLeave(sender As Object, e As EventArgs) Handles Me.MouseLeave
        Try
            If Not Me.DisplayRectangle.Contains(Me.PointToClient(Cursor.Position)) Then
                _hover = False
            End If
        Catch ex As Exception

        End Try
    End Sub


    Private Sub mse_control_GraphRecoil_BF3_Click(sender As Object, e As EventArgs) Handles Me.Click
        Try
            ' Builds a new pattern with new random offsets on the UI thread, then repaints.
            LoadBullets()
            Invalidate()
        Catch ex As Exception

        End Try
    End Sub
End Class
