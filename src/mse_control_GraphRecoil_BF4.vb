Imports Mse_LocalDB
Imports DORMELIO.MseService
Imports System.Threading
''' <summary>
''' Draws a simulated recoil pattern: the background image, then one bullet image at each visible
''' Graph_bullet point. InitClientValues loads the images, with the bullet tinted by the light color
''' of the parent mse_Main_1024 form's user. It then computes the bullet positions from _weapon on a
''' new thread. A click recomputes them on the UI thread, giving a new random horizontal spread.
''' LoadBullets rebuilds the list behind Bullets and OnPaint enumerates it, both through the backing
''' field _Bullets.
''' </summary>
Public Class mse_control_GraphRecoil_BF4
    Inherits System.Windows.Forms.UserControl


#Region "SkinPainter"

    ''' <summary>
    ''' The auto-property's backing field _Bullets is what LoadBullets and OnPaint use. A list
    ''' assigned here is drawn until the next LoadBullets clears it.
    ''' </summary>
    Public Property Bullets As List(Of Graph_bullet)
    Private _mse_control_Background As Image = Nothing
    Private _mse_control_Bullet As Image = Nothing

#End Region


    Private Const CS_DROPSHADOW As Integer = &H20000
    Private _loading As Boolean = False
    Private ReadOnly _bulletsLock As New Object
    ''' <summary>
    ''' Supplies MagSize, RecoilUp, RecoilFirstShot, RecoilLeft and RecoilRight. It must be set
    ''' before LoadBullets runs.
    ''' </summary>
    Public _weapon As mseBF4WeaponDto


    Private _hover As Boolean = False


    Protected Overrides ReadOnly Property CreateParams() As CreateParams
        Get
            Dim cp As CreateParams = MyBase.CreateParams
            cp.ExStyle = cp.ExStyle Or 33554432
            Return cp
        End Get
    End Property

    Public Sub New()

        ' Llamada necesaria para el diseñador.
        InitializeComponent()
        ' Agregue cualquier inicialización después de la llamada a InitializeComponent().
        ' draw all ocntrol canvas
        Me.SetStyle(ControlStyles.AllPaintingInWmPaint, True)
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
        Dim skin As Mse_LocalDB.mse_SkinProvider = Nothing
        Dim shadowfilter As Mse_LocalDB.OpacityFilter = Nothing
        Try

            skin = New Mse_LocalDB.mse_SkinProvider
            shadowfilter = New Mse_LocalDB.OpacityFilter


            shadowfilter.opacityvalue = 0.2


            _mse_control_Background = skin.GetBackGround(Mse_LocalDB.mse_BackGround.mse_graph_bullets_BF4)
            ' Casts ParentForm. If the control is not on a mse_Main_1024 form, the cast throws,
            ' the images stay Nothing, and painting and LoadBullets fail inside their Try blocks.
            _mse_control_Bullet = skin.GetGridBulletColor(CType(Me.ParentForm, mse_Main_1024).clientUser.mseUserSettings(0).Skin_LightColor)


            shadowfilter.Dispose()
            shadowfilter = Nothing
            skin.Dispose()
            skin = Nothing

            Me.Invalidate()
        Catch ex As Exception

        Finally
            If shadowfilter IsNot Nothing Then shadowfilter.Dispose()
            If skin IsNot Nothing Then skin.Dispose()
        End Try
    End Sub

    Protected Overrides Sub OnPaint(e As PaintEventArgs)
        Try

            Dim skinG As System.Drawing.Graphics = e.Graphics

            skinG.SmoothingMode = System.Drawing.Drawing2D.SmoothingMode.HighQuality
            skinG.CompositingQuality = System.Drawing.Drawing2D.CompositingQuality.HighSpeed


            ' Drawn at the image's own size from the origin. Each bullet is then drawn at its own
            ' image size, with its top-left corner at graph_point.
            skinG.DrawImage(_mse_control_Background, 0, 0, _mse_control_Background.Width, _mse_control_Background.Height)

            SyncLock _bulletsLock
                If Not _Bullets Is Nothing Then
                    For Each item In _Bullets
                        With item
                            If .isVisible Then skinG.DrawImage(_mse_control_Bullet, .graph_point)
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

            ' Runs synchronously first, because LoadBullets reads _mse_control_Bullet.Height for
            ' every bullet.
            SetSkinImages()
            Dim calcrecoil As New System.Threading.Thread(AddressOf LoadBullets)

            calcrecoil.Start()


        Catch ex As Exception

        End Try
    End Sub


    ''' <summary>
    ''' Builds the pattern from the bottom center upward, each bullet placed relative to the one
    ''' before it. Example on the 200x300 control with a 10 px bullet image: bullet 1 sits at (100,
    ''' 290). With RecoilUp 1 and RecoilFirstShot 2, bullet 2 rises 1*2*15 + 10 = 40 to y 250. Each
    ''' later bullet rises 1*15 + 10 = 25. With RecoilLeft 1 and RecoilRight 1, the sideways shift
    ''' is drawn from -20 to 19, since Random.Next excludes its upper bound.
    ''' </summary>
    Public Sub LoadBullets()


        Try
            Me._loading = True


            Dim built As New List(Of Graph_bullet)

            Dim plus_Y As Integer = 0
            Dim plus_X As Integer = 0
            Dim recoilupfactor As Integer = 15
            Dim recoilsidefactor As Integer = 20

            ''initial first bullet  
            Dim anchorBullet As New Graph_bullet
            Dim rnd As New System.Random()
            ' A MagSize below 1 runs no iterations and leaves the list empty.
            For index = 1 To _weapon.MagSize
                Randomize()
                Dim thisbullet As New Graph_bullet

                If index = 1 Then
                    thisbullet.graph_point = New Point(CInt(Me.Width / 2), Me.Height - _mse_control_Bullet.Height)
                ElseIf index = 2 Then
                    plus_Y = (_weapon.RecoilUp * _weapon.RecoilFirstShot * recoilupfactor) + _mse_control_Bullet.Height
                    plus_X = rnd.Next((_weapon.RecoilLeft * -recoilsidefactor), (_weapon.RecoilRight * recoilsidefactor))
                    thisbullet.graph_point = New Point(anchorBullet.graph_point.X + plus_X, anchorBullet.graph_point.Y - plus_Y)
                Else
                    plus_Y = CInt((_weapon.RecoilUp * recoilupfactor) + _mse_control_Bullet.Height)
                    plus_X = rnd.Next((_weapon.RecoilLeft * -recoilsidefactor), (_weapon.RecoilRight * recoilsidefactor))
                    ''is this bullet on the height of the grid? 
                    If anchorBullet.graph_point.Y - plus_Y < 0 Then Exit For
                    thisbullet.graph_point = New Point(anchorBullet.graph_point.X + plus_X, anchorBullet.graph_point.Y - plus_Y)
                End If
                ' Every bullet added here is visible. The isVisible test in OnPaint only filters
                ' lists assigned through Bullets.
                thisbullet.isVisible = True

                anchorBullet = thisbullet
                built.Add(thisbullet)
                Thread.Sleep(1)
            Next


            ' Reuses the existing list, so earlier points are dropped before new ones are added.
            Graph_bullet.Replace(_Bullets, built, _bulletsLock)
            Me._loading = False
            Me.Invalidate()

        Catch ex As Exception

        End Try
    End Sub

    Private Sub mse_control_MouseEnter(sender As Object, e As EventArgs) Handles Me.MouseEnter
        Try

            If _hover Then Exit Sub

            _hover = True


        Catch ex As Exception

        End Try
    End Sub

    Private Sub mse_control_MouseLeave(sender As Object, e As EventArgs) Handles Me.MouseLeave
        Try
            ' Leaving is ignored while the cursor is still inside the display rectangle.
            If Me.DisplayRectangle.Contains(Me.PointToClient(System.Windows.Forms.Cursor.Position)) Then
                Return
            End If
            _hover = False


        Catch ex As Exception

        End Try
    End Sub


    ''' <summary>
    ''' Recomputes on the UI thread. It needs the bullet image from InitClientValues; without it,
    ''' the first bullet throws after the list has already been cleared.
    ''' </summary>
    Private Sub mse_control_GraphRecoil_BF4_Click(sender As Object, e As EventArgs) Handles Me.Click
        Try
            LoadBullets()
            Me.Invalidate()
        Catch ex As Exception
        End Try
    End Sub
End Class
