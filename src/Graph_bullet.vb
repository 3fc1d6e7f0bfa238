''' <summary>
''' One shot drawn on a recoil graph (mse_control_GraphRecoil_*): where its bullet image goes and
''' whether the graph's paint draws it.
''' </summary>
Public Class Graph_bullet
    Public graph_point As Point
    Public isVisible As Boolean
End Class

Namespace Core
    ''' <summary>
    ''' One "X,Y" step of a weapon's RecoilPattern ("X,Y;X,Y;..."), with its place in the pattern.
    ''' </summary>
    Public Class Bullet_Pattern
        Public Index As Integer
        Public X As Integer
        Public Y As Integer
    End Class
End Namespace
