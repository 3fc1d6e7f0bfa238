''' <summary>
''' The auto-burst 2 macro of one weapon slot: the pickers and behaviour of the auto-burst 1
''' control, over the slot's Autoburst2_ settings.
''' </summary>
Public Class mse_control_Autoburst2_BF3
    Inherits mse_control_Autoburst1_BF3

    Public Sub New()
        MyBase.New()
        lbl_autoburst_title.Text = "Autoburst 2"
    End Sub

    ''' <summary>
    ''' Each picker takes the Autoburst2_ setting its name says (x_value: X ...); the stop count
    ''' goes up to the slot's magazine size.
    ''' </summary>
    Public Overrides Sub LoadAutoburst1Macro()
        Try
            _loading = True
            Dim _slot As String = If(_isPrimary, "Primary_", "Secondary_")
            For Each _value In {x_value, y_value, smoothlevel_value, up_value, down_value, stop_value}
                _value.numericValue = mse_core_LiveMacros.Setting(_localMacro, _slot & "Autoburst2_" & _value.Name.Replace("_value", ""))
            Next
            stop_value.maxSize = mse_core_LiveMacros.Setting(_localMacro, _slot & "MagSize")
            _loading = False
        Catch ex As Exception

        End Try
    End Sub

End Class
