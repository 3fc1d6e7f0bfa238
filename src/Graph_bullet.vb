''' <summary>
''' One shot drawn on a recoil graph (mse_control_GraphRecoil_*): where its bullet image goes and
''' whether the graph's paint draws it.
''' </summary>
Public Class Graph_bullet
    Public graph_point As Point
    Public isVisible As Boolean

    ''' <summary>
    ''' A recoil graph's newly built pattern put in its list under the graph's lock, which its paint
    ''' takes too: the list is refilled, so a holder of it sees the new pattern, or, when there is
    ''' none yet, the new one becomes it.
    ''' </summary>
    Public Shared Sub Replace(ByRef bullets As List(Of Graph_bullet), built As List(Of Graph_bullet), lock As Object)
        SyncLock lock
            If bullets Is Nothing Then
                bullets = built
            Else
                bullets.Clear()
                bullets.AddRange(built)
            End If
        End SyncLock
    End Sub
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
