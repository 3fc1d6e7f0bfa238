Imports Mse_LocalDB

''' <summary>
''' Draws a weapon's simulated recoil spray as a background image with one bullet image per computed
''' point. LoadBullets builds the points and hands them to Graph_bullet.Replace together with
''' _bulletsLock, the same lock OnPaint holds while it walks the list. Set _weapon before
''' InitClientValues runs. The control must sit on an mse_Main_1024 form, because the bullet image
''' comes from that form's user skin colour.
''' </summary>
Public Class mse_control_GraphRecoil_PUBG
    Dim _mse_control_Background As Image = Nothing
    Dim _mse_control_Bullet As Image = Nothing
    Dim _Bullets_Graph As List(Of Graph_bullet)
    Dim _Bullets As List(Of Core.Bullet_Pattern)

    Private Const CS_DROPSHADOW = &H20000
    Dim _loading As Boolean = False
    Private ReadOnly _bulletsLock As New Object
    Public _weapon As MseService.msePUBGWeaponDto

    Public Property Bullets As List(Of Graph_bullet)
        Get
            Return _Bullets_Graph
        End Get
        Set(value As List(Of Graph_bullet))
            _Bullets_Graph = value
        End Set
    End Property
    ''' <summary>
    ''' Parses RecoilPattern as "x,y" pairs separated by ";", so "1,2;3,4" gives entries with Index
    ''' 0 (1,2) and Index 1 (3,4). An entry without a comma, including the empty one left by a
    ''' trailing ";", throws inside the loop. The catch then keeps only the entries parsed before
    ''' it.
    ''' </summary>
    Private Sub CheckPattern()
        Try
            If _Bullets Is Nothing Then
                _Bullets = New List(Of Core.Bullet_Pattern)
            Else
                _Bullets.Clear()
            End If
            Dim str_pat() As String = _weapon.RecoilPattern.Split(";")
            For index As Integer = 0 To str_pat.Count - 1
                Dim bullet As New Core.Bullet_Pattern
                bullet.Index = index
                bullet.X = str_pat(index).Split(",")(0)
                bullet.Y = str_pat(index).Split(",")(1)
                _Bullets.Add(bullet)
            Next
        Catch ex As Exception
        End Try
    End Sub

    Protected Overrides ReadOnly Property CreateParams() As CreateParams
        Get
            Dim cp As CreateParams = MyBase.CreateParams
            ' &H2000000 is the Win32 WS_EX_COMPOSITED extended style, which paints the window and
            ' its children double-buffered to reduce flicker.
            cp.ExStyle = cp.ExStyle Or &H2000000
            Return cp
        End Get
    End Property
    Public Sub New()
        InitializeComponent()
        Me.SetStyle(CType(0, ControlStyles), True)
        Me.UpdateStyles()
        Init_mse_control()
    End Sub
    Private Sub Init_mse_control()
        Try
            '/// preparacion del control
            Me.BackColor = Color.Transparent
        Catch ex As Exception
        End Try
    End Sub
    Private Sub SetSkinImages()
        Try
            '/// obtencion de la skin
            Dim _skinProvider As New mse_SkinProvider
            Dim filter As New OpacityFilter
            filter.opacityvalue = 0.2
            _mse_control_Background = _skinProvider.GetBackGround(mse_BackGround.mse_10_Graphic_Backgorund)
            ' If ParentForm is not an mse_Main_1024, the cast throws and the catch leaves the
            ' bullet image as Nothing. OnPaint then fails at its first DrawImage call and
            ' LoadBullets fails at its first bullet, so nothing but the base paint appears.
            _mse_control_Bullet = _skinProvider.GetGridBulletColor(CType(Me.ParentForm, mse_Main_1024).clientUser.mseUserSettings(0).Skin_LightColor)
            filter.Dispose()
            filter = Nothing
            _skinProvider.Dispose()
            _skinProvider = Nothing
            Me.Invalidate()
        Catch ex As Exception
        End Try
    End Sub
    Protected Overrides Sub OnPaint(e As System.Windows.Forms.PaintEventArgs)
        Try
            Dim g As Graphics = e.Graphics
            g.SmoothingMode = Drawing2D.SmoothingMode.HighQuality
            g.CompositingQuality = Drawing2D.CompositingQuality.HighSpeed
            '/// background
            g.DrawImage(_mse_control_Background, 0, 0, _mse_control_Background.Width, _mse_control_Background.Height)

            '/// list bullet
            SyncLock _bulletsLock
            ' Stays Nothing until the first LoadBullets run reaches Replace, so only the
            ' background is drawn before that.
            If _Bullets_Graph IsNot Nothing Then
                For Each bullet In _Bullets_Graph
                    With bullet
                        If .isVisible Then
                            g.DrawImage(_mse_control_Bullet, .graph_point)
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
    Public Sub InitClientValues()
        Try
            SetSkinImages()
            Dim thread As New Threading.Thread(AddressOf LoadBullets)
            thread.Start()
        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' Starts from bottom centre and steps each bullet upward from the previous one, moving it
    ''' sideways by a random amount. It stops after MagSize bullets or once the next point would go
    ''' above the top edge. InitClientValues runs it on a worker thread and a click runs it on the
    ''' UI thread.
    ''' </summary>
    Public Sub LoadBullets()
        Try
            _loading = True
            Dim built As New List(Of Graph_bullet)
            Dim plus_X As Integer = 0
            Dim plus_Y As Integer = 0

            ' These factors turn the weapon's recoil stats into pixels: 15 per unit of RecoilUp
            ' and 20 per unit of RecoilLeft or RecoilRight.
            Dim recoilupfactor As Integer = 15
            Dim recoilsidefactor As Integer = 20

            Dim previusBullet As New Graph_bullet
            Dim rnd As New Random()
            For index As Integer = 1 To _weapon.MagSize

                Randomize()
                Dim bullet As New Graph_bullet
                If index = 1 Then
                    '/// First shot ///
                    bullet.graph_point = New Point(Me.Width / 2, Me.Height - _mse_control_Bullet.Height)
                ElseIf index = 2 Then
                    '/// Second shot ///
                    plus_Y = _weapon.RecoilUp * _weapon.RecoilFirstShot * recoilupfactor + _mse_control_Bullet.Height
                    ' Random.Next excludes its upper bound, so RecoilLeft=1 and RecoilRight=2 give
                    ' a sideways shift from -20 to 39 pixels.
                    plus_X = rnd.Next(_weapon.RecoilLeft * -recoilsidefactor, _weapon.RecoilRight * recoilsidefactor)
                    bullet.graph_point = New Point(previusBullet.graph_point.X + plus_X, previusBullet.graph_point.Y - plus_Y)
                Else
                    ' For example, RecoilUp=2 with a 10-pixel bullet image gives a step of 2*15+10
                    ' = 40 pixels. A previous Y of 30 would then end the loop, because 30-40 is
                    ' below 0.
                    plus_Y = _weapon.RecoilUp * recoilupfactor + _mse_control_Bullet.Height
                    plus_X = rnd.Next(_weapon.RecoilLeft * -recoilsidefactor, _weapon.RecoilRight * recoilsidefactor)
                    ' Ends the spray before any point is placed above the top of the control, so
                    ' the list can hold fewer than MagSize bullets.
                    If previusBullet.graph_point.Y - plus_Y < 0 Then Exit For
                    bullet.graph_point = New Point(previusBullet.graph_point.X + plus_X, previusBullet.graph_point.Y - plus_Y)
                End If
                bullet.isVisible = True
                previusBullet = bullet
                built.Add(bullet)
                Threading.Thread.Sleep(1)
            Next

            Graph_bullet.Replace(_Bullets_Graph, built, _bulletsLock)
            _loading = False
            Me.Invalidate()
        Catch ex As Exception
        End Try
    End Sub

    Private _hover As Boolean = False
    Private Sub mse_control_MouseEnter(sender As Object, e As EventArgs) Handles Me.MouseEnter
        Try
            If _hover Then
                Exit Sub
            Else
                _hover = True
            End If
        Catch ex As Exception
        End Try
    End Sub
    Private Sub mse_control_MouseLeave(sender As Object, e As EventArgs) Handles Me.MouseLeave
        Try
            ' Ignores a leave while the cursor is still inside the control's display rectangle.
            If Me.DisplayRectangle.Contains(Me.PointToClient(Cursor.Position)) Then
                Exit Sub
            Else
                _hover = False
            End If

        Catch ex As Exception
        End Try
    End Sub

    Private Sub mse_control_GraphRecoil_PUBG_Click(sender As Object, e As EventArgs) Handles Me.Click
        Try
            ' Each click rebuilds the spray synchronously, so the random sideways offsets change
            ' every time.
            LoadBullets()
            Me.Invalidate()
        Catch ex As Exception
        End Try
    End Sub
End Class
