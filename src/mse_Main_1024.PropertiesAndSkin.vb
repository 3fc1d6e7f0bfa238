Imports System.ComponentModel
Imports Mse_LocalDB
Imports DORMELIO.MseService

Partial Public Class mse_Main_1024
    Inherits Form
    Implements mse_interface_common_form

    '#### PAS UTILISER
    '######




    '#########
    'SubMenus
    '#########

#Region "Form Move"

#Region "Form Shadow"
    Protected Overrides ReadOnly Property CreateParams() As CreateParams
        Get
            Dim CP As CreateParams = MyBase.CreateParams
            CP.ClassStyle = CP.ClassStyle Or CS_DROPSHADOW
            CP.ExStyle = CP.ExStyle Or &H2000000
            Return CP
        End Get
    End Property
#End Region


    Private Sub Form_MouseDown(sender As Object, e As MouseEventArgs) Handles Me.MouseDown
        Try
            drag = True ' Sets dragging to true
            mousex = MousePosition.X - Me.Left ' Sets x position relative to form
            mousey = MousePosition.Y - Me.Top  ' Sets y position relative to form
        Catch ex As Exception
            Dim exx As Exception = ex
        End Try
    End Sub

    Private Sub Form_MouseMove(sender As Object, e As MouseEventArgs) Handles Me.MouseMove
        Try
            If drag Then ' Checks if dragging is true
                Me.Top = MousePosition.Y - mousey
                Me.Left = MousePosition.X - mousex
            End If
        Catch ex As Exception
            Dim exx As Exception = ex
        End Try
    End Sub

    Private Sub Form_MouseUp(sender As Object, e As MouseEventArgs) Handles Me.MouseUp
        Try
            drag = False ' Sets dragging to false
        Catch ex As Exception
            Dim exx As Exception = ex
        End Try
    End Sub

#End Region

    Public Property clientUser As mseUserDto Implements mse_interface_common_form.clientUser
        Get
            Return _clientuser
        End Get
        Set(value As mseUserDto)
            _clientuser = value
        End Set
    End Property

    Public Property mse_skin_type As mse_Type_Skin Implements mse_interface_common_form.mse_skin_type
        Get
            Return _mse_skin_type
        End Get
        Set(value As mse_Type_Skin)
            _mse_skin_type = value
        End Set
    End Property

    Public Property mse_skin_subscription As mse_Skin_Subscription Implements mse_interface_common_form.mse_skin_subscription
        Get
            Return _mse_skin_subscription
        End Get
        Set(value As mse_Skin_Subscription)
            _mse_skin_subscription = value
        End Set
    End Property

    Public Property mse_skin_Custom As Point Implements mse_interface_common_form.mse_skin_Custom
        Get
            Return _mse_skin_Custom
        End Get
        Set(value As Point)
            _mse_skin_Custom = value
        End Set
    End Property

    Public Property mse_light_color As Integer Implements mse_interface_common_form.mse_light_color
        Get
            Return _mse_light_color
        End Get
        Set(value As Integer)
            _mse_light_color = value
        End Set
    End Property

    Public Property mse_light_intensity As Integer Implements mse_interface_common_form.mse_light_intensity
        Get
            Return _mse_light_intensity
        End Get
        Set(value As Integer)
            _mse_light_intensity = value
        End Set
    End Property

    Private ReadOnly Property mse_iniSettings_FileName As String Implements mse_interface_common_form._mse_iniSettings_FileName
        Get
            Return _mse_iniSettings_FileName
        End Get
    End Property

    Public Sub SetSkinImages()

        Try




            Dim SkinProvider As New Mse_LocalDB.mse_SkinProvider

            If mse_skin_type = mse_Type_Skin.Fixe Then
                SkinProvider = New Mse_LocalDB.mse_SkinProvider(mse_skin_subscription)
            Else
                SkinProvider = New Mse_LocalDB.mse_SkinProvider(mse_skin_Custom)
            End If

            '****************************************************************************************************************
            '* BACKGROUND
            '****************************************************************************************************************

            _mse_skin_main_BackGround = SkinProvider.GetBackGround(mse_BackGround.MainBackGround)

            '****************************************************************************************************************
            '* CORNER
            '****************************************************************************************************************

            '     '******** METAL SHADOW
            ' ######################################
            _mse_skin_main_MetalShadowT = SkinProvider.GetMetalShadow(mse_Orientation.tOp, Nothing, Nothing)
            _mse_skin_main_MetalT = SkinProvider.GetSkinMetal(mse_Orientation.tOp, Nothing, Nothing)
            _mse_skin_main_LightT = SkinProvider.GetHighLight(mse_Orientation.tOp, mse_light_color)

            _mse_skin_main_MetalShadowB = SkinProvider.GetMetalShadow(mse_Orientation.bOttom, Nothing, Nothing)
            _mse_skin_main_MetalB = SkinProvider.GetSkinMetal(mse_Orientation.bOttom, Nothing, Nothing)
            _mse_skin_main_LightB = SkinProvider.GetHighLight(mse_Orientation.bOttom, mse_light_color)

            _mse_skin_main_MetalShadowL = SkinProvider.GetMetalShadow(mse_Orientation.lefT, Nothing, Nothing)
            _mse_skin_main_MetalL = SkinProvider.GetSkinMetal(mse_Orientation.lefT, Nothing, Nothing)
            _mse_skin_main_LightL = SkinProvider.GetHighLight(mse_Orientation.lefT, mse_light_color)

            _mse_skin_main_MetalShadowR = SkinProvider.GetMetalShadow(mse_Orientation.righT, Nothing, Nothing)
            _mse_skin_main_MetalR = SkinProvider.GetSkinMetal(mse_Orientation.righT, Nothing, Nothing)
            _mse_skin_main_LightR = SkinProvider.GetHighLight(mse_Orientation.righT, mse_light_color)


            '     '******** CORNER
            ' ######################################

            _mse_skin_main_RTCorner = SkinProvider.GetSkinCorner(mse_CornerOrientation.Right_top, Nothing, Nothing)
            _mse_skin_main_LTCorner = SkinProvider.GetSkinCorner(mse_CornerOrientation.left_top, Nothing, Nothing)
            _mse_skin_main_RBCorner = SkinProvider.GetSkinCorner(mse_CornerOrientation.right_Bottom, Nothing, Nothing)
            _mse_skin_main_LBCorner = SkinProvider.GetSkinCorner(mse_CornerOrientation.left_Bottom, Nothing, Nothing)

            _mse_skin_main_RTSCorner = SkinProvider.GetCornerShadow(mse_Orientation.tOp, Nothing, Nothing)
            _mse_skin_main_LTSCorner = SkinProvider.GetCornerShadow(mse_Orientation.lefT, Nothing, Nothing)
            _mse_skin_main_RBSCorner = SkinProvider.GetCornerShadow(mse_Orientation.righT, Nothing, Nothing)
            _mse_skin_main_LBSCorner = SkinProvider.GetCornerShadow(mse_Orientation.bOttom, Nothing, Nothing)


            '****************************************************************************************************************
            '* PANEL ARROW
            '****************************************************************************************************************

            '********** Arrow
            If mse_skin_type <> mse_Type_Skin.Fixe Then
                _mse_common_arrowTop = SkinProvider.GetSkinArrow(mse_Orientation.tOp, mse_skin_Custom, Nothing)
                _mse_common_arrowBottom = SkinProvider.GetSkinArrow(mse_Orientation.bOttom, mse_skin_Custom, Nothing)
                _mse_common_arrowLeft = SkinProvider.GetSkinArrow(mse_Orientation.lefT, mse_skin_Custom, Nothing)
                _mse_common_arrowRight = SkinProvider.GetSkinArrow(mse_Orientation.righT, mse_skin_Custom, Nothing)

            Else ' Fixe Skin
                _mse_common_arrowTop = SkinProvider.GetSkinArrow(mse_Orientation.tOp, Nothing, Nothing)
                _mse_common_arrowBottom = SkinProvider.GetSkinArrow(mse_Orientation.bOttom, Nothing, Nothing)
                _mse_common_arrowLeft = SkinProvider.GetSkinArrow(mse_Orientation.lefT, Nothing, Nothing)
                _mse_common_arrowRight = SkinProvider.GetSkinArrow(mse_Orientation.righT, Nothing, Nothing)
            End If

            '********** Arrow Shadow
            _mse_common_arrowShadowTop = SkinProvider.GetShadowArrow(mse_Orientation.tOp)
            _mse_common_arrowShadowBottom = SkinProvider.GetShadowArrow(mse_Orientation.bOttom)
            _mse_common_arrowShadowLeft = SkinProvider.GetShadowArrow(mse_Orientation.lefT)
            _mse_common_arrowShadowRight = SkinProvider.GetShadowArrow(mse_Orientation.righT)

            '********** Arrow Light
            _mse_common_arrowLightTop = SkinProvider.GetLightArrow(mse_Orientation.tOp, mse_light_color)
            _mse_common_arrowLightBottom = SkinProvider.GetLightArrow(mse_Orientation.bOttom, mse_light_color)
            _mse_common_arrowLightLeft = SkinProvider.GetLightArrow(mse_Orientation.lefT, mse_light_color)
            _mse_common_arrowLightRight = SkinProvider.GetLightArrow(mse_Orientation.righT, mse_light_color)

            _mse_TopRight_Corner = SkinProvider.GetSkinCorner(mse_CornerOrientation.Right_top, Nothing, Nothing)
            _mse_TopLeft_Corner = SkinProvider.GetSkinCorner(mse_CornerOrientation.left_top, Nothing, Nothing)
            _mse_BottomRight_Corner = SkinProvider.GetSkinCorner(mse_CornerOrientation.right_Bottom, Nothing, Nothing)
            _mse_BottomLeft_Corner = SkinProvider.GetSkinCorner(mse_CornerOrientation.left_Bottom, Nothing, Nothing)

            Dim RF As Mse_LocalDB.ResizeFilter = New Mse_LocalDB.ResizeFilter
            Dim s As New Size(15, 15)
            RF.Width = s.Width
            RF.Height = s.Height

            _mse_TopRight_Corner = RF.ExecuteFilter(_mse_TopRight_Corner)
            _mse_TopLeft_Corner = RF.ExecuteFilter(_mse_TopLeft_Corner)
            _mse_BottomRight_Corner = RF.ExecuteFilter(_mse_BottomRight_Corner)
            _mse_BottomLeft_Corner = RF.ExecuteFilter(_mse_BottomLeft_Corner)

            SkinProvider.Dispose()
            SkinProvider = Nothing

        Catch ex As Exception
            Dim exx As Exception = ex
        End Try
    End Sub


End Class
