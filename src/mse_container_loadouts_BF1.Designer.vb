<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Class mse_container_loadouts_BF1
    Inherits System.Windows.Forms.UserControl

    'UserControl overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()>
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        components = New System.ComponentModel.Container()
        TimerAnimationLoadouts = New System.Windows.Forms.Timer(components)
        SuspendLayout()
        ' 
        ' mse_container_loadouts
        ' 
        AutoScaleDimensions = New SizeF(6F, 13F)
        AutoScaleMode = AutoScaleMode.Font
        BackColor = Color.Transparent
        DoubleBuffered = True
        Name = "mse_container_loadouts"
        Size = New Size(655, 240)
        ResumeLayout(False)
    End Sub
    Friend WithEvents TimerAnimationLoadouts As Timer

End Class
