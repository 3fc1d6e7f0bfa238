Option Strict Off

''' <summary>
''' The macro work of the live windows, the same for every game: recoil compensation while the
''' fire button is held (Kickback), auto-reload, auto-spot, revive, turn, quick-scope and bunny-hop.
''' Each body runs on the thread field its window declares (started through Restart) and ends by
''' itself or when the window interrupts that thread. The game's DTOs (mse&lt;G&gt;MacroDto,
''' mse&lt;G&gt;KeyBindingDto, mse&lt;G&gt;UserOptionDto and the sub-macro DTOs) are read late-bound by
''' member name, so a setting a game's DTO lacks reads as 0. Input goes out through
''' DORMELIO.Core.Keyboard and Core.Mouse, marked OriginEvents.device.
''' </summary>
Public Class mse_core_LiveMacros

    ''' <summary>The active loadout (mse&lt;G&gt;MacroDto).</summary>
    Public Macro As Object
    ''' <summary>Prefix of the loadout's fields for the weapon in hand: "Primary_" or "Secondary_" (PUBG also "SideArm_").</summary>
    Public Slot As String = "Primary_"
    ''' <summary>The weapon in hand (mse&lt;G&gt;WeaponDto); its FireRate sets the time between two shots.</summary>
    Public Weapon As Object
    Public Mode As modeMacro = modeMacro.normal
    ''' <summary>True while the player aims: the slot's AimMode_X/Y pull, when enabled, replaces the mode's.</summary>
    Public Aiming As Boolean
    Public KeyBinding As Object
    Public UserOptions As Object
    Public AutoSpot As Object
    Public Revive As Object
    Public Turn As Object
    Public BunnyHop As Object
    ''' <summary>How long a key the macros press is held down, in ms.</summary>
    Public KeyDelay As Integer = 50
    ''' <summary>Shots fired since the fire button last went down.</summary>
    Public Bullets As Integer

    ''' <summary>Sideways mouse move, in pixels, that turns the player one degree.</summary>
    Public Const PixelsPerDegree As Integer = 10

    ''' <summary>The KeyBinding members of weapon positions 1-6, in order (PUBG: primary, secondary, side arm, knife, grenade).</summary>
    Public SlotKeys() As String = {"Primary_Key", "Secondary_Key", "GadgetOne_Key", "GadgetTwo_Key", "Grenade_Key", "Knife_Key"}

#Region "Settings"

    Private Const Member As Reflection.BindingFlags = Reflection.BindingFlags.Public Or Reflection.BindingFlags.Instance Or Reflection.BindingFlags.IgnoreCase

    ''' <summary>The DTO's member of that name (any case), or 0 when the DTO is Nothing or has no such member.</summary>
    Public Shared Function Setting(dto As Object, name As String) As Object
        Dim p = If(dto Is Nothing, Nothing, dto.GetType().GetProperty(name, Member))
        Return If(p Is Nothing, 0, p.GetValue(dto, Nothing))
    End Function

    ''' <summary>Sets the DTO's member of that name (any case), if it has one.</summary>
    Private Shared Sub Store(dto As Object, name As String, value As Object)
        Dim p = dto.GetType().GetProperty(name, Member)
        If p IsNot Nothing Then p.SetValue(dto, Convert.ChangeType(value, p.PropertyType), Nothing)
    End Sub

    ''' <summary>
    ''' Writes what a macro control of any game shows (normal-bursted, autoburst 1 or 2, aim mode) into
    ''' the loadout, under slot ("Primary_", ...): each numeric stands for the field of its name
    ''' (time_value Normal_BurstTime, x_value Autoburst1_X or AimMode_X, ...), the aim-mode switch for
    ''' AimMode_isEnabled. The controls never write the loadout themselves.
    ''' </summary>
    Public Shared Sub StoreMacroControl(control As Control, macro As Object, slot As String)
        Dim kind As String = control.GetType().Name
        Dim group As String = If(kind.Contains("Autoburst1"), "Autoburst1_", If(kind.Contains("Autoburst2"), "Autoburst2_", "AimMode_"))
        For Each c As Object In control.Controls
            Select Case c.Name
                Case "time_value"
                    Store(macro, slot & "Normal_BurstTime", c.numericValue)
                Case "burst_value"
                    Store(macro, slot & "Normal_BurstValue", c.numericValue)
                Case "reload_value"
                    Store(macro, slot & "AutoReload_value", c.numericValue)
                Case "x_value", "y_value", "smoothlevel_value", "up_value", "down_value", "stop_value"
                    Store(macro, slot & group & c.Name.Replace("_value", ""), c.numericValue)
                Case "lbl_AimMode_isenabled_value"
                    Store(macro, slot & "AimMode_isEnabled", CBool(c.Text))
            End Select
        Next
    End Sub

    Private Function SlotSetting(name As String) As Object
        Return Setting(Macro, Slot & name)
    End Function

    ''' <summary>Milliseconds between two shots of the weapon in hand: 60000 / FireRate, or 100 without a rate.</summary>
    Public ReadOnly Property ShotTime As Integer
        Get
            Dim rate As Integer = Setting(Weapon, "FireRate")
            Return If(rate > 0, 60000 \ rate, 100)
        End Get
    End Property

    ''' <summary>True when key is the DTO's &lt;name&gt;_Key and its &lt;name&gt;_isEnabled (or _Enabled) is on.</summary>
    Public Shared Function Trigger(dto As Object, name As String, key As Keys) As Boolean
        Return (Setting(dto, name & "_isEnabled") OrElse Setting(dto, name & "_Enabled")) AndAlso Setting(dto, name & "_Key") = key
    End Function

    ''' <summary>The first item whose member holds key (a profile's Class_Key, a loadout's Loadout_Key), or Nothing.</summary>
    Public Shared Function FindByKey(items As IEnumerable, member As String, key As Keys) As Object
        If items Is Nothing Then Return Nothing
        For Each item In items
            If Setting(item, member) = key Then Return item
        Next
        Return Nothing
    End Function

    ''' <summary>The key bound to weapon position 1-6 (primary, secondary, gadget one, gadget two, grenade, knife).</summary>
    Public Function SlotKey(position As Integer) As Keys
        If position < 1 OrElse position > SlotKeys.Length Then Return Keys.None
        Return Setting(KeyBinding, SlotKeys(position - 1))
    End Function

    ''' <summary>The weapon position (1-6) whose key this is, or 0.</summary>
    Public Function SlotOf(key As Keys) As Integer
        For position = 1 To SlotKeys.Length
            If key <> Keys.None AndAlso SlotKey(position) = key Then Return position
        Next
        Return 0
    End Function

    ''' <summary>Switches Mode when key is one of the user's mode keys (normal, bursted, autoburst 1 and 2); True if it was.</summary>
    Public Function SwitchMode(key As Keys) As Boolean
        Dim names() As String = {"Macro_Normal_Key", "Macro_NormalBurst_Key", "Macro_Autoburst1_Key", "Macro_Autoburst2_Key"}
        For Each m As modeMacro In [Enum].GetValues(GetType(modeMacro))
            If Setting(UserOptions, names(m)) = key Then
                Mode = m
                Return True
            End If
        Next
        Return False
    End Function

    ''' <summary>
    ''' The aim key: with Macro_Aim_Mode hold (0) the player aims while it is down, with pressed (1)
    ''' each press turns aiming on or off. True if key was the aim key.
    ''' </summary>
    Public Function AimKey(key As Keys, down As Boolean) As Boolean
        If key = Keys.None OrElse Setting(UserOptions, "Macro_Aim_Key") <> key Then Return False
        If Setting(UserOptions, "Macro_Aim_Mode") = mse_AimMode.hold Then
            Aiming = down
        ElseIf down Then
            Aiming = Not Aiming
        End If
        Return True
    End Function

    ''' <summary>True when, after the fire button went up, the shots fired reach the slot's AutoReload_value.</summary>
    Public ReadOnly Property ReloadDue As Boolean
        Get
            Dim after As Integer = SlotSetting("AutoReload_value")
            Return after > 0 AndAlso Bullets >= after
        End Get
    End Property

    ''' <summary>True when auto-spot is on and runs while aiming (Autospot_onZoom) rather than while firing.</summary>
    Public ReadOnly Property SpotOnZoom As Boolean
        Get
            Return Setting(AutoSpot, "Autospot_onZoom")
        End Get
    End Property

    ''' <summary>The mouse button that fires: the left one, the right one for the left-handed.</summary>
    Public Shared ReadOnly Property FireButton As Core.Mouse.MouseKeys
        Get
            Return If(Core.Mouse.IsLeftHanded, Core.Mouse.MouseKeys.Right, Core.Mouse.MouseKeys.Left)
        End Get
    End Property

    ''' <summary>The mouse button that aims: the other one.</summary>
    Public Shared ReadOnly Property AimButton As Core.Mouse.MouseKeys
        Get
            Return If(Core.Mouse.IsLeftHanded, Core.Mouse.MouseKeys.Left, Core.Mouse.MouseKeys.Right)
        End Get
    End Property

#End Region

#Region "Threads"

    ''' <summary>Interrupts running if it is alive and starts body on a new background thread, which it returns.</summary>
    Public Shared Function Restart(running As Threading.Thread, body As Threading.ThreadStart) As Threading.Thread
        If running IsNot Nothing AndAlso running.IsAlive Then running.Interrupt()
        Dim t As New Threading.Thread(body)
        t.IsBackground = True
        t.Start()
        Return t
    End Function

    ''' <summary>Waits for the light threads still running (the start's key-by-key lighting), so a later write is not painted over.</summary>
    Public Shared Sub WaitLights(ParamArray threads() As Threading.Thread)
        For Each t As Threading.Thread In threads
            If t IsNot Nothing AndAlso t.IsAlive Then t.Join()
        Next
    End Sub

    ''' <summary>
    ''' When a live window goes: the key window it owns closes and the threads given (its light
    ''' threads, and its macro threads where its unistallHook leaves them) are interrupted, so
    ''' nothing reaches the devices any more.
    ''' </summary>
    Public Shared Sub CloseLive(keyWindow As Form, ParamArray threads() As Threading.Thread)
        If keyWindow IsNot Nothing Then keyWindow.Close()
        For Each t As Threading.Thread In threads
            If t IsNot Nothing Then t.Interrupt()
        Next
    End Sub

    ''' <summary>
    ''' The fire button went down or up, with the macro on and a weapon in hand. Down: a pending
    ''' reload is dropped, the recoil thread starts, and the spot thread when spotting goes with
    ''' firing. Up: both stop, and the reload follows when the shots fired call for it.
    ''' </summary>
    Public Sub Fire(down As Boolean, ByRef kickbackThread As Threading.Thread, ByRef spotThread As Threading.Thread, ByRef reloadThread As Threading.Thread)
        If down Then
            reloadThread.Interrupt()
            kickbackThread = Restart(kickbackThread, AddressOf Kickback)
            If Setting(AutoSpot, "Autospot_isEnabled") AndAlso Not SpotOnZoom Then spotThread = Restart(spotThread, AddressOf AutoSpotMacro)
        Else
            kickbackThread.Interrupt()
            If Not SpotOnZoom Then spotThread?.Interrupt()
            If ReloadDue Then reloadThread = Restart(reloadThread, AddressOf AutoReload)
        End If
    End Sub

    ''' <summary>
    ''' Aiming started or ended, with the macro on: the spot thread when spotting goes with aiming,
    ''' and the quick-scope shot of the sniper assault.
    ''' </summary>
    Public Sub Aim(ByRef spotThread As Threading.Thread, ByRef scopeThread As Threading.Thread)
        Dim spotting As Boolean = Setting(AutoSpot, "Autospot_isEnabled") AndAlso SpotOnZoom
        Dim sniper As Boolean = Setting(UserOptions, "SniperAssult_isEnabled")
        If Aiming Then
            If spotting Then spotThread = Restart(spotThread, AddressOf AutoSpotMacro)
            If sniper Then scopeThread = Restart(scopeThread, AddressOf QuickScope)
        Else
            If spotting Then spotThread.Interrupt()
            If sniper Then scopeThread.Interrupt()
        End If
    End Sub

    ''' <summary>
    ''' A sub-macro's key, with the macro on: the revive, turn or bunny-hop macro starts on its
    ''' thread (a bunny hop once, however long its key repeats). True if it was one.
    ''' </summary>
    Public Function SubMacroKey(key As Keys, ByRef reviveThread As Threading.Thread, ByRef turnThread As Threading.Thread, ByRef hopThread As Threading.Thread) As Boolean
        If Trigger(Revive, "Revive", key) Then
            reviveThread = Restart(reviveThread, AddressOf ReviveMacro)
        ElseIf Trigger(Turn, "Turn", key) Then
            turnThread = Restart(turnThread, AddressOf TurnMacro)
        ElseIf Trigger(BunnyHop, "BunnyHop", key) Then
            If Not hopThread.IsAlive Then hopThread = Restart(hopThread, AddressOf BunnyHopMacro)
        Else
            Return False
        End If
        Return True
    End Function

    ''' <summary>Moves the mouse by (x, y) over time ms, in steps equal parts, from where the cursor stands.</summary>
    Private Shared Sub Pull(x As Integer, y As Integer, time As Integer, steps As Integer)
        steps = Math.Max(steps, 1)
        Dim doneX, doneY As Integer
        For i = 1 To steps
            Dim toX = x * i \ steps, toY = y * i \ steps
            Dim at = Cursor.Position
            Core.Mouse.Move(at.X + toX - doneX, at.Y + toY - doneY)
            doneX = toX
            doneY = toY
            Threading.Thread.Sleep(Math.Max(time \ steps, 1))
        Next
    End Sub

    ''' <summary>Holds key down for hold ms; the key goes up even when the thread is interrupted.</summary>
    Private Shared Sub Press(key As Keys, hold As Integer)
        If key = Keys.None Then Exit Sub
        Core.Keyboard.KeyDown(key, Core.Keyboard.OriginEvents.device)
        Try
            Threading.Thread.Sleep(Math.Max(hold, 1))
        Finally
            Core.Keyboard.KeyUp(key, Core.Keyboard.OriginEvents.device)
        End Try
    End Sub

    Private Shared Sub Click(button As Core.Mouse.MouseKeys, hold As Integer)
        Core.Mouse.ButtonDown(button, Core.Mouse.OriginEvents.device)
        Try
            Threading.Thread.Sleep(Math.Max(hold, 1))
        Finally
            Core.Mouse.ButtonUp(button, Core.Mouse.OriginEvents.device)
        End Try
    End Sub

    ''' <summary>
    ''' Recoil compensation while the fire button is held, until interrupted or the magazine
    ''' (the slot's MagSize) is spent. Aiming with AimMode_isEnabled: (AimMode_X, AimMode_Y) a shot.
    ''' normal: a pull of Normal_BurstValue pixels down over every Normal_BurstTime ms, a step a shot;
    ''' bursted: one such burst, then the fire button is let go. autoburst1/2: taps of Autoburst_Down
    ''' ms with the button down, pulling (Autoburst_X, Autoburst_Y) a shot in SmoothLevel steps, and
    ''' Autoburst_Up ms up, until Autoburst_Stop shots are out.
    ''' </summary>
    Public Sub Kickback()
        Bullets = 0
        Try
            Dim shot As Integer = ShotTime
            Dim magazine As Integer = SlotSetting("MagSize")
            Do While magazine = 0 OrElse Bullets < magazine
                If Aiming AndAlso SlotSetting("AimMode_isEnabled") Then
                    Pull(SlotSetting("AimMode_X"), SlotSetting("AimMode_Y"), shot, 1)
                    Bullets += 1
                ElseIf Mode = modeMacro.normal OrElse Mode = modeMacro.bursted Then
                    Dim time As Integer = Math.Max(CInt(SlotSetting("Normal_BurstTime")), shot)
                    Dim shots As Integer = time \ shot
                    Pull(0, SlotSetting("Normal_BurstValue"), time, shots)
                    Bullets += shots
                    If Mode = modeMacro.bursted Then
                        Core.Mouse.ButtonUp(FireButton, Core.Mouse.OriginEvents.device)
                        Exit Do
                    End If
                Else
                    Dim burst As String = If(Mode = modeMacro.autoburst1, "Autoburst1_", "Autoburst2_")
                    Dim stopAt As Integer = SlotSetting(burst & "Stop")
                    Dim shots As Integer = Math.Max(CInt(SlotSetting(burst & "Down")) \ shot, 1)
                    If Bullets > 0 Then Core.Mouse.ButtonDown(FireButton, Core.Mouse.OriginEvents.device)
                    For i = 1 To shots
                        Pull(SlotSetting(burst & "X"), SlotSetting(burst & "Y"), shot, SlotSetting(burst & "SmoothLevel"))
                        Bullets += 1
                        If stopAt > 0 AndAlso Bullets >= stopAt Then Exit For
                    Next
                    Core.Mouse.ButtonUp(FireButton, Core.Mouse.OriginEvents.device)
                    If stopAt > 0 AndAlso Bullets >= stopAt Then Exit Do
                    Threading.Thread.Sleep(Math.Max(CInt(SlotSetting(burst & "Up")), 1))
                End If
            Loop
        Catch ex As Threading.ThreadInterruptedException
        End Try
    End Sub

    ''' <summary>Started when the fire button goes up with ReloadDue: one shot's time later, the reload key.</summary>
    Public Sub AutoReload()
        Try
            Threading.Thread.Sleep(ShotTime)
            Press(Setting(KeyBinding, "Reload_Key"), KeyDelay)
        Catch ex As Threading.ThreadInterruptedException
        End Try
    End Sub

    ''' <summary>While firing (or aiming, with Autospot_onZoom): the spot key, held Autospot_Push ms, every AutoSpot_Delay_ms.</summary>
    Public Sub AutoSpotMacro()
        Try
            Do
                Press(Setting(AutoSpot, "AutoSpot_Key"), Setting(AutoSpot, "Autospot_Push"))
                Threading.Thread.Sleep(Math.Max(CInt(Setting(AutoSpot, "AutoSpot_Delay_ms")), 1))
            Loop
        Catch ex As Threading.ThreadInterruptedException
        End Try
    End Sub

    ''' <summary>
    ''' The revive key: takes the tool at weapon position Revive_Position, uses it for Revive_Time_ms
    ''' (the fire button; the aim button, which deploys it, with Revive_DeployMed), then takes the
    ''' primary weapon again.
    ''' </summary>
    Public Sub ReviveMacro()
        Try
            Press(SlotKey(Setting(Revive, "Revive_Position")), KeyDelay)
            Click(If(Setting(Revive, "Revive_DeployMed"), AimButton, FireButton), Setting(Revive, "Revive_Time_ms"))
            Press(SlotKey(1), KeyDelay)
        Catch ex As Threading.ThreadInterruptedException
        End Try
    End Sub

    ''' <summary>The turn key: turns the player by the angle Turn_mode names (TurnMacroMode, e.g. Left_90), in 15-degree steps.</summary>
    Public Sub TurnMacro()
        Try
            Dim parts() As String = CType(Setting(Turn, "Turn_mode"), TurnMacroMode).ToString().Split("_"c)
            Dim degrees As Integer = CInt(parts(1)) * If(parts(0) = "Left", -1, 1)
            Pull(degrees * PixelsPerDegree, 0, KeyDelay * Math.Abs(degrees) \ 15, Math.Abs(degrees) \ 15)
        Catch ex As Threading.ThreadInterruptedException
        End Try
    End Sub

    ''' <summary>Sniper assault: once aiming, after SniperAssult_QuickScope ms one shot goes out and the aim is let go.</summary>
    Public Sub QuickScope()
        Try
            Threading.Thread.Sleep(Math.Max(CInt(Setting(UserOptions, "SniperAssult_QuickScope")), 1))
            Click(FireButton, KeyDelay)
            Core.Mouse.ButtonUp(AimButton, Core.Mouse.OriginEvents.device)
        Catch ex As Threading.ThreadInterruptedException
        End Try
    End Sub

    ''' <summary>While the bunny-hop key is held: the jump key every BunnyHop_Delay ms.</summary>
    Public Sub BunnyHopMacro()
        Try
            Do
                Press(Setting(KeyBinding, "Jump_Key"), KeyDelay)
                Threading.Thread.Sleep(Math.Max(CInt(Setting(BunnyHop, "BunnyHop_Delay")), 1))
            Loop
        Catch ex As Threading.ThreadInterruptedException
        End Try
    End Sub

#End Region

End Class
