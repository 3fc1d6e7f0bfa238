' Stand-in for the Logitech LED SDK: the lighting calls the program makes, kept as the colours
' each device class and each key were last given, in percent (0 to 100) as passed.

''' <summary>
''' Lighting goes to the device classes picked by LogiLedSetTargetDevice, a mask of
''' LOGI_DEVICETYPE_MONOCHROME_ORD (1), LOGI_DEVICETYPE_RGB_ORD (2) and
''' LOGI_DEVICETYPE_PERKEY_RGB_ORD (4); all three are targeted until the program picks.
''' </summary>
Public Module mse_core_Logitech

    Public Const LOGI_DEVICETYPE_MONOCHROME_ORD As Integer = 1
    Public Const LOGI_DEVICETYPE_RGB_ORD As Integer = 2
    Public Const LOGI_DEVICETYPE_PERKEY_RGB_ORD As Integer = 4

    Public Enum TargetDevice
        PER_DEVICE_TARGET_PERKEY_RGB = LOGI_DEVICETYPE_PERKEY_RGB_ORD
        PER_DEVICE_TARGET_ALL_RGB = LOGI_DEVICETYPE_RGB_ORD Or LOGI_DEVICETYPE_PERKEY_RGB_ORD
    End Enum

    ''' <summary>The mask last set by LogiLedSetTargetDevice.</summary>
    Public Target As Integer = 7
    ''' <summary>Colour of each device class (1, 2 or 4) as last set for the whole device.</summary>
    Public ReadOnly Lighting As New Dictionary(Of Integer, (R As Integer, G As Integer, B As Integer))
    ''' <summary>Colour of each key set on its own since the per-key keyboard was last lit whole.</summary>
    Public ReadOnly KeyLighting As New Dictionary(Of keyboardNames, (R As Integer, G As Integer, B As Integer))
    ''' <summary>The last flash asked for, with its duration and interval in milliseconds.</summary>
    Public LastFlash As (R As Integer, G As Integer, B As Integer, Duration As Integer, Interval As Integer)

    Public Sub LogiLedSetTargetDevice(targetDevice As Integer)
        Target = targetDevice
    End Sub

    Public Sub LogiLedSetLighting(redPercentage As Integer, greenPercentage As Integer, bluePercentage As Integer)
        SyncLock Lighting
            For Each deviceType In {LOGI_DEVICETYPE_MONOCHROME_ORD, LOGI_DEVICETYPE_RGB_ORD, LOGI_DEVICETYPE_PERKEY_RGB_ORD}
                If (Target And deviceType) <> 0 Then Lighting(deviceType) = (redPercentage, greenPercentage, bluePercentage)
            Next
            If (Target And LOGI_DEVICETYPE_PERKEY_RGB_ORD) <> 0 Then KeyLighting.Clear()
        End SyncLock
    End Sub

    Public Sub LogiLedSetLightingForKeyWithKeyName(keyCode As keyboardNames, redPercentage As Integer, greenPercentage As Integer, bluePercentage As Integer)
        SyncLock Lighting
            KeyLighting(keyCode) = (redPercentage, greenPercentage, bluePercentage)
        End SyncLock
    End Sub

    Public Sub LogiLedFlashLighting(redPercentage As Integer, greenPercentage As Integer, bluePercentage As Integer, milliSecondsDuration As Integer, milliSecondsInterval As Integer)
        LastFlash = (redPercentage, greenPercentage, bluePercentage, milliSecondsDuration, milliSecondsInterval)
    End Sub

    ''' <summary>Gives the devices back the lighting they had before the program: none of its colours.</summary>
    Public Sub LogiLedRestoreLighting()
        SyncLock Lighting
            Lighting.Clear()
            KeyLighting.Clear()
        End SyncLock
    End Sub

    Public Sub LogiLedShutdown()
        LogiLedRestoreLighting()
    End Sub

End Module
