Partial Class mse_main_Live_BF1
    Inherits System.Windows.Forms.Form

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing Then
                unistallHook()
                mse_core_LiveMacros.CloseLive(_local_mse_Keyboard, tRazer, tLogitech, tLogitechLCD)
            End If
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    ''' <summary>The 360 by 360 borderless face of the live window, laid out as every game's.</summary>
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        mse_core_LiveWindow.BuildFace(Me, Me.components, "BF1", 50, "revive_led", "r", "autospot_led", "q")
        Me.DoubleBuffered = True
    End Sub
End Class
