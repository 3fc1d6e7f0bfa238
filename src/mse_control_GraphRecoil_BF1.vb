Imports System.ComponentModel
Imports Mse_LocalDB
Imports System.Threading
Imports System.Drawing.Drawing2D
Imports DORMELIO.MseService

''' <summary>
''' Plots a simulated spray pattern. Each bullet in the magazine becomes a point that steps upward
''' from the bottom centre of the control, drifting sideways at random within the weapon's left and
''' right recoil. InitClientValues loads the skin images from the parent form's settings and then
''' computes the points on a new thread. A click recomputes them on the UI thread. OnPaint draws the
''' background and then the bullet image at every visible point. _weapon must be set, and the
''' control must sit on an mse_Main_1024 form, before InitClientValues is called.
''' </summary>
Public Class mse_control_GraphRecoil_BF1
    Private _mse_control_Background As Image = Nothing
    Private _mse_control_Bullet As Image = Nothing
    ''' <summary>
    ''' Filled by LoadBullets and read by OnPaint. The Bullets property exposes this same list
    ''' instance.
    ''' </summary>
    Private _Bullets As List(Of Graph_bullet)
    Private ReadOnly _bulletsLock As New Object()

    Const CS_DROPSHADOW As Integer = &H20000
    Private _loading As Boolean = False
    ''' <summary>
    ''' Supplies MagSize and the recoil values. If it is not assigned before LoadBullets, the
    ''' exception handler ends the load with no points.
    ''' </summary>
    Public _weapon As mseBF1WeaponDto
    Private _hover As Boolean = False

    Protected Overrides ReadOnly Property CreateParams() As CreateParams
        Get
            Dim cp As CreateParams = MyBase.CreateParams
            cp.ExStyle = cp.ExStyle Or &H2000000
            Return cp
        End Get
    End Property

    Public Property Bullets() As List(Of Graph_bullet)
        Get
            Return _Bullets
        End Get
        Set(ByVal value As List(Of Graph_bullet))
            _Bullets = value
        End Set
    End Property
    Public Sub New()
        InitializeComponent()
        SetStyle(CType(0, ControlStyles), True)
        UpdateStyles()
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
            Dim tmpProvider As New mse_SkinProvider
            Dim fOpacityRate As New OpacityFilter
            fOpacityRate.opacityvalue = 0.2

            _mse_control_Background = tmpProvider.GetBackGround(mse_BackGround.Logo)
            ' The ParentForm cast throws when the control is not on an mse_Main_1024 form. The
            ' handler then leaves the bullet image Nothing, and both painting and LoadBullets
            ' depend on that image.
            _mse_control_Bullet = tmpProvider.GetGridBulletColor(CType(Me.ParentForm, mse_Main_1024).clientUser.mseUserSettings(0).Skin_LightColor)

            fOpacityRate.Dispose()
            fOpacityRate = Nothing

            tmpProvider.Dispose()
            tmpProvider = Nothing

            Me.Invalidate()
        Catch ex As Exception

        End Try

    End Sub

    Protected Overrides Sub OnPaint(ByVal e As System.Windows.Forms.PaintEventArgs)
        Try
            With e.Graphics
                .SmoothingMode = SmoothingMode.HighQuality
                .CompositingQuality = CompositingQuality.HighSpeed

                .DrawImage(_mse_control_Background, 0, 0, _mse_control_Background.Width, _mse_control_Background.Height)

                SyncLock _bulletsLock
                If _Bullets IsNot Nothing Then
                    For Each _bullet As Graph_bullet In _Bullets
                        With _bullet
                            If .isVisible Then
                                ' Each point is the top-left corner of the bullet image, which is
                                ' drawn at its own size.
                                e.Graphics.DrawImage(_mse_control_Bullet, .graph_point)
                            End If
                        End With

                    Next
                End If
                End SyncLock

            End With
        Catch ex As Exception
        Finally
            MyBase.OnPaint(e)
        End Try
    End Sub

    Public Sub InitClientValues()
        Try

            SetSkinImages()
            ' SetSkinImages must run first, because LoadBullets reads the bullet image height. The
            ' new thread lets InitClientValues return at once.
            Dim tmpBulletThread As New Threading.Thread(AddressOf LoadBullets)
            tmpBulletThread.Start()
        Catch ex As Exception
        End Try
    End Sub

    Public Sub LoadBullets()
        Try
            _loading = True
            Dim built As New List(Of Graph_bullet)
            Dim X As Integer = 0
            Dim Y As Integer = 0

            ' recoilupfactor scales upward recoil into pixels, and recoilsidefactor scales sideways recoil.
            Dim recoilupfactor As Integer = 15
            Dim recoilsidefactor As Integer = 20

            Dim oLastbullet As New Graph_bullet
            Dim rnd As New Random()

            For i As Integer = 1 To _weapon.MagSize
                Randomize()
                Dim tmpReturn As New Graph_bullet
                If i = 1 Then
                    ' The first shot is placed at the horizontal centre, one bullet height above
                    ' the bottom edge. For example, a 200x300 control with a 10-pixel bullet gives
                    ' (100, 290).
                    tmpReturn.graph_point = New Point(Me.Width / 2, Me.Height - _mse_control_Bullet.Height)
                ElseIf i = 2 Then
                    ' The second shot's rise is RecoilUp * RecoilFirstShot * 15 plus the bullet
                    ' height, converted to Integer. For example, RecoilUp 1 and RecoilFirstShot 2
                    ' give 1*2*15+10 = 40, so the point moves from Y 290 to Y 250.
                    Y = _weapon.RecoilUp * _weapon.RecoilFirstShot * recoilupfactor + _mse_control_Bullet.Height
                    ' Random.Next excludes its upper bound. With RecoilLeft 1 and RecoilRight 1,
                    ' the drift falls in -20..19. If the lower bound exceeds the upper one, Next
                    ' throws and the handler ends the load.
                    X = rnd.Next((_weapon.RecoilLeft * -recoilsidefactor), (_weapon.RecoilRight * recoilsidefactor))
                    tmpReturn.graph_point = New Point(oLastbullet.graph_point.X + X, oLastbullet.graph_point.Y - Y)
                Else
                    Y = _weapon.RecoilUp * recoilupfactor + _mse_control_Bullet.Height
                    X = rnd.Next((_weapon.RecoilLeft * -recoilsidefactor), (_weapon.RecoilRight * recoilsidefactor))

                    ' The loop stops without adding this shot when the previous Y minus this step
                    ' is below zero. Otherwise MagSize bounds the count.
                    If oLastbullet.graph_point.Y - Y < 0 Then
                        Exit For
                    End If
                    tmpReturn.graph_point = New Point(oLastbullet.graph_point.X + X, oLastbullet.graph_point.Y - Y)
                End If
                tmpReturn.isVisible = True
                ' Each shot is offset from the previous one, so the sideways drift accumulates
                ' along the spray.
                oLastbullet = tmpReturn
                built.Add(tmpReturn)
                Threading.Thread.Sleep(1)
            Next

            ' Clearing the existing list keeps any holder of Bullets pointing at the same
            ' instance.
            Graph_bullet.Replace(_Bullets, built, _bulletsLock)
            _loading = False
            Me.Invalidate()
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
            ' MouseLeave also fires when the pointer moves onto a child control. This containment
            ' test keeps _hover True in that case.
            If Me.DisplayRectangle.Contains(Me.PointToClient(Cursor.Position)) Then
                Exit Sub
            Else
                _hover = False
            End If
        Catch ex As Exception

        End Try
    End Sub

    Private Sub mse_control_GraphRecoil_BF1_Click(sender As Object, e As EventArgs) Handles Me.Click
        Try

            ' Runs synchronously on the UI thread, so each click draws a fresh random spray.
            LoadBullets()
            Me.Invalidate()
        Catch ex As Exception

        End Try
    End Sub
End Class
