Imports System.ComponentModel
Imports Microsoft.VisualBasic.Devices

Imports System.Drawing.Text
Imports System.Drawing.Drawing2D
Imports Mse_LocalDB.ExtensionMethods
Imports Mse_LocalDB

''' <summary>
''' Modal dialog that moves one key binding on an on-screen keyboard: Load finds and pulses the
''' current binding, KeyUp feeds each released key into EvaluateKeyDown, which swaps the highlight
''' and flags clashes, and a held Esc unassigns it; Accept keeps capturedKey while Cancel or close
''' restore _oldKey. Callers must set _selectedKey and _KeyType before the form loads, and the owner
''' must be an mse_Main_1024.
''' </summary>
Public Class mse_Keyboard
    Dim _mse_control_Background As Image = Nothing
    Public _mse_TopRight_Corner As Image = Nothing
    Public _mse_TopLeft_Corner As Image = Nothing
    Public _mse_BottomRight_Corner As Image = Nothing
    Public _mse_BottomLeft_Corner As Image = Nothing

    Public _mse_TopRight_CornerShadow As Image = Nothing
    Public _mse_TopLeft_CornerShadow As Image = Nothing
    Public _mse_BottomRight_CornerShadow As Image = Nothing
    Public _mse_BottomLeft_CornerShadow As Image = Nothing

    Dim _marginCorner_small As Integer = 0
    Dim _marginCorner_large As Integer = 0
    Dim _marginCornerShadow As Integer = 0

    Dim _cornerWidth As Integer = 28
    Dim _cornerHeight As Integer = 28
    Dim _cornerWidths As Integer = 35
    Dim _cornerHeights As Integer = 35

    ''' <summary>
    ''' Binding the dialog ends with; each evaluated key replaces it with a new instance, and Cancel
    ''' or the close button point it back at _oldKey.
    ''' </summary>
    Public capturedKey As New mseKeyboard_Key
    ''' <summary>
    ''' Same reference as the binding found in Load, kept so Cancel can restore it and Unassign_Key
    ''' can remove it.
    ''' </summary>
    Dim _oldKey As New mseKeyboard_Key
    ''' <summary>
    ''' Object so that Nothing marks "not yet recorded"; EvaluateKeyDown fills it once with the
    ''' original key code and reverts to it on a conflict.
    ''' </summary>
    Public _oldKeyCode As Object
    ''' <summary>
    ''' Current virtual key code of the binding; together with _KeyType it identifies the entry in
    ''' HighLightedKey.
    ''' </summary>
    Public _selectedKey As Integer
    Public _KeyType As enumTypeKey

    Dim drag As Boolean
    ''' <summary>
    ''' Offset from the form's top-left corner to the cursor at mouse-down, so dragging keeps the
    ''' grab point under the cursor.
    ''' </summary>
    Dim mousex, mousey As Integer
    Const CS_DROPSHADOW As Integer = &H20000
    'set Shadow mode on start of the form.
    Private _KeyDelay1 As Date
    ''' <summary>
    ''' Time of the KeyUp; the gap to _KeyDelay1 tells a tap from a hold.
    ''' </summary>
    Private _KeyDelay2 As Date
    Private Sub Form1_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Me.MouseDown
        Try
            drag = True  'Sets drag boolean True.
            ' Example: form Left 100 and cursor X 150 give mousex 50; moving the cursor to X 300
            ' puts Left at 250.
            mousex = MousePosition.X - Me.Left 'Sets mousex variable coordinates.
            mousey = MousePosition.Y - Me.Top    'Sets mousey variable coordinates.
        Catch ex As Exception

        End Try
    End Sub
    Private Sub Form1_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Me.MouseMove
        Try
            If drag = True Then
                Me.Top = MousePosition.Y - mousey
                Me.Left = MousePosition.X - mousex
            End If
        Catch ex As Exception

        End Try
    End Sub
    Private Sub Form1_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Me.MouseUp
        Try
            drag = False  'Sets drag boolean False.
        Catch ex As Exception

        End Try
    End Sub
    Protected Overrides ReadOnly Property CreateParams As System.Windows.Forms.CreateParams
        Get
            Dim cp As CreateParams = MyBase.CreateParams
            ' The drop-shadow class style gives the borderless window a shadow.
            cp.ClassStyle = cp.ClassStyle Or CS_DROPSHADOW
            cp.ExStyle = cp.ExStyle Or &H2000000
            Return cp
        End Get
    End Property
    Public Sub InitClientValues()
        Try
            SetSkinImages()
        Catch ex As Exception

        End Try
    End Sub
    Private Sub SetSkinImages()
        Try
            Dim _skinP As New mse_SkinProvider
            Dim _opacityFilter As New OpacityFilter
            _opacityFilter.opacityvalue = 0.2F
            ' Only the background is loaded here; OnPaint draws it at its own size, and Invalidate
            ' queues a repaint with it.
            Me._mse_control_Background = _skinP.GetBackGround(mse_BackGround.DarkArmor)
            _opacityFilter.Dispose()
            _opacityFilter = Nothing
            _skinP.Dispose()
            _skinP = Nothing
            Me.Invalidate()
        Catch ex As Exception

        End Try
    End Sub

    Protected Overrides Sub OnPaint(ByVal e As System.Windows.Forms.PaintEventArgs)
        Try
            Dim G As System.Drawing.Graphics = e.Graphics
            G.SmoothingMode = SmoothingMode.HighQuality
            G.CompositingQuality = System.Drawing.Drawing2D.CompositingQuality.HighSpeed
            ' The background is drawn at its own size from the origin, not stretched to the client
            ' area; corners are placed relative to this rectangle.
            Dim drawRect As New Rectangle(0, 0, Me._mse_control_Background.Width, Me._mse_control_Background.Height)
            G.DrawImage(Me._mse_control_Background, drawRect)
            ' Shadow corners (35x35) go first so the smaller 28x28 corners land on top; with a
            ' 660-wide background the top-right shadow starts at x 625 and the corner at x 632.
            G.DrawImage(Me._mse_TopLeft_CornerShadow, drawRect.Left, drawRect.Top, _cornerWidths, _cornerHeights) 'Top Left
            G.DrawImage(Me._mse_TopRight_CornerShadow, drawRect.Right - _cornerWidths, drawRect.Top, _cornerWidths, _cornerHeights) 'Top Right
            G.DrawImage(Me._mse_BottomLeft_CornerShadow, drawRect.Left, drawRect.Bottom - _cornerHeights, _cornerWidths, _cornerHeights)  ' Bottom Left
            G.DrawImage(Me._mse_BottomRight_CornerShadow, drawRect.Right - _cornerWidths, drawRect.Bottom - _cornerHeights, _cornerWidths, _cornerHeights) ' bottom right

            G.DrawImage(Me._mse_TopLeft_Corner, drawRect.Left, drawRect.Top, _cornerWidth, _cornerHeight) 'Top Left
            G.DrawImage(Me._mse_TopRight_Corner, drawRect.Right - _cornerWidth, drawRect.Top, _cornerWidth, _cornerHeight) 'Top Right
            G.DrawImage(Me._mse_BottomLeft_Corner, drawRect.Left, drawRect.Bottom - _cornerHeight, _cornerWidth, _cornerHeight)  ' Bottom Left
            G.DrawImage(Me._mse_BottomRight_Corner, drawRect.Right - _cornerWidth, drawRect.Bottom - _cornerHeight, _cornerWidth, _cornerHeight) ' bottom right
        Catch ex As Exception

        Finally
            ' Runs even when a draw call above throws, so child painting still happens.
            MyBase.OnPaint(e)
        End Try
    End Sub
    Public Sub New()
        InitializeComponent()
        Me.SetStyle(CType(0, ControlStyles), True)
        Me.UpdateStyles()
        Init_mse_Main()
    End Sub

    Public Sub Init_mse_Main()
        Try
            ' Next(10) yields 0 to 9 for the title argument.
            Me.Text = mse_DogWatch.RandomString(New System.Random().Next(10), "ABCDEFGHIJKLMNOPQRSTUVWXYZ0123456789abcdefghijklmnopqrstuvwxyz")
            ' Manual placement makes the form open at whatever Location is set before it is shown.
            StartPosition = FormStartPosition.Manual
            Me.Mse_control_Keyboard1._mousemove = False

        Catch ex As Exception

        End Try
    End Sub
    Private Sub mse_Keyboard_Load(sender As Object, e As EventArgs) Handles Me.Load
        Try
            ' DoubleBuffered is non-public on Control, so it is set through reflection on each
            ' direct child; a failure on one control is ignored and the loop continues.
            Dim dbProp As Reflection.PropertyInfo = GetType(Control).GetProperty("DoubleBuffered", Reflection.BindingFlags.Instance Or Reflection.BindingFlags.NonPublic)
            For Each con As Control In Me.Controls
                Try
                    dbProp.SetValue(con, True, Nothing)
                Catch ex As Exception

                End Try
            Next
            ' DirectCast throws if the owner is missing or of another type, and the catch then
            ' skips the rest of Load, so no key is pulsed and KeyPreview stays off.
            Me.Owner.Enabled = False
            Dim mainForm As mse_Main_1024 = DirectCast(Me.Owner, mse_Main_1024)
            With Mse_control_CloseButton1
                .mse_skin_type = mainForm.mse_skin_type
                .mse_skin_subscription = mainForm.mse_skin_subscription
                .mse_skin_Custom = mainForm.mse_skin_Custom
                .mse_light_color = mainForm.mse_light_color

            End With

            Me.Mse_control_CloseButton1.PlayAnimation(AnimationMode.showTohide, 30)


            ' Invisible loadout entry on Keys.None with zero size and opacity, added to the
            ' keyboard's highlight list.
            Dim mseKeyboardkeyHghlight As New mseKeyboard_Key
            mseKeyboardkeyHghlight.isvisible = False
            mseKeyboardkeyHghlight.keycolor = 0
            mseKeyboardkeyHghlight.keyGlowLeft = New Point(0, 0)
            mseKeyboardkeyHghlight.keyGlowRight = New Point(0, 0)
            mseKeyboardkeyHghlight.keyImageLeft = Nothing
            mseKeyboardkeyHghlight.keyImageLeftOriginal = Nothing
            mseKeyboardkeyHghlight.keyImageRight = Nothing
            mseKeyboardkeyHghlight.keyImageRightOriginal = Nothing
            mseKeyboardkeyHghlight.keyRectangle = New Rectangle(0, 0, 0, 0)
            mseKeyboardkeyHghlight.keyType = enumTypeKey.loadout
            mseKeyboardkeyHghlight.msekeyCode = Keys.None
            mseKeyboardkeyHghlight.opacity = 0.0F
            Me.Mse_control_Keyboard1.AddHighLightedKey(mseKeyboardkeyHghlight)

            ' Finds the binding by both code and type, since one key code can carry entries of
            ' several types; FirstOrDefault gives Nothing when none matches.
            Me.capturedKey = (From x As mseKeyboard_Key In Me.Mse_control_Keyboard1.HighLightedKey Where x.msekeyCode = Me._selectedKey And x.keyType = Me._KeyType).FirstOrDefault
            _oldKey = Me.capturedKey
            Me.Mse_control_Keyboard1.PulseKey(Me.capturedKey)
            ' Lets the form see key events before the focused child control does.
            Me.KeyPreview = True
        Catch ex As Exception

        End Try
    End Sub

    Private Sub mse_Keyboard_Shown(sender As Object, e As EventArgs) Handles Me.Shown

    End Sub

    Private Sub mse_Keyboard_Closing(sender As Object, e As CancelEventArgs) Handles Me.Closing
        Try

        Catch ex As Exception

        End Try
    End Sub
    Private Sub EvaluateKeyDown(ByVal vkCode As Integer)
        Try
            If Not Me.Mse_control_Keyboard1.HighLightedKey Is Nothing Then
                ' An empty list means nothing can be moved.
                If Me.Mse_control_Keyboard1.HighLightedKey.Count = 0 Then Exit Sub
                ' Pressing the key already bound changes nothing.
                If Me._selectedKey = vkCode Then Exit Sub


                ' Matches by code only, so an entry of any type on the pressed key counts as a
                ' clash candidate.
                Dim capturedTmpKey As mseKeyboard_Key = (From x As mseKeyboard_Key In Me.Mse_control_Keyboard1.HighLightedKey Where x.msekeyCode = vkCode).FirstOrDefault

                Dim capturedLastKey As mseKeyboard_Key = (From x As mseKeyboard_Key In Me.Mse_control_Keyboard1.HighLightedKey Where x.msekeyCode = Me._selectedKey And x.keyType = Me._KeyType).FirstOrDefault
                ' Records the original code on the first call only; later moves keep reverting to
                ' it.
                If Me._oldKeyCode Is Nothing Then Me._oldKeyCode = capturedLastKey.msekeyCode

                If Not capturedTmpKey Is Nothing Then
                    ' A pressed key already used by a macro, submacro, loadout or debug entry is
                    ' refused: the label shows the clash, Accept is hidden and the code falls back
                    ' to the original. Example: a loadout on F1 pressed to F2 that holds a macro
                    ' shows "macro-> F2" and stays on F1.
                    If capturedTmpKey.keyType = enumTypeKey.macro Or capturedTmpKey.keyType = enumTypeKey.submacro Or _
                       capturedTmpKey.keyType = enumTypeKey.loadout Or capturedTmpKey.keyType = enumTypeKey.debug Then
                        Me.lbl_key_pressed.Text = "Conflict detected " & vbCrLf & capturedTmpKey.keyType.ToString & "-> " & CType(vkCode, Keys).ToString
                        Me.lbl_key_pressed.GlowColor = Color.DarkRed
                        Me.lbl_Accept.Visible = False
                        vkCode = CInt(Me._oldKeyCode)
                    Else
                        Me.lbl_key_pressed.Text = "Type " & capturedLastKey.keyType.ToString & vbCrLf & "to-> " & CType(vkCode, Keys).ToString

                        Me.lbl_key_pressed.GlowColor = Color.DarkGreen
                        Me.lbl_Accept.Visible = True
                    End If
                Else
                    ' The pressed key has no highlighted entry, so the move is allowed; pressing
                    ' F3 for a loadout shows "Type loadout to-> F3".
                    Me.lbl_key_pressed.Text = "Type " & capturedLastKey.keyType.ToString & vbCrLf & "to-> " & CType(vkCode, Keys).ToString

                    Me.lbl_key_pressed.GlowColor = Color.DarkGreen
                    Me.lbl_Accept.Visible = True
                End If
                ' Builds a fresh entry that inherits visibility, colour and type from the one it
                ' replaces, adds it before removing the old one, then pulses it; _selectedKey
                ' follows so the next lookup finds the new entry.
                Me.capturedKey = New mseKeyboard_Key
                Me.capturedKey.msekeyCode = CType(vkCode, Keys)
                Me.capturedKey.isvisible = capturedLastKey.isvisible
                Me.capturedKey.keycolor = capturedLastKey.keycolor
                Me.capturedKey.keyType = capturedLastKey.keyType
                Me.Mse_control_Keyboard1.AddHighLightedKey(Me.capturedKey)
                Me._selectedKey = vkCode
                Me.Mse_control_Keyboard1.RemoveHighLightedKey(capturedLastKey)
                Me.Mse_control_Keyboard1.PulseKey(Me.capturedKey)

            End If
        Catch ex As Exception

        End Try
    End Sub

    Private Sub EvaluateKeyUp(ByVal vkCode As Integer)
        Try
            ' Esc (27) released more than 500 ms after its first KeyDown unassigns the binding;
            ' example: down at t, up at t+800 ms triggers it, a 100 ms tap does not. Both stamps
            ' reset to the default Date either way.
            If _KeyDelay2.Subtract(_KeyDelay1).TotalMilliseconds > 500 And vkCode = 27 Then Unassign_Key(0)
            _KeyDelay1 = Nothing
            _KeyDelay2 = Nothing
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Rebinds the original binding's type and colour to code 0, shown as Keys.None, as an
    ''' invisible entry, and removes the original highlight; Accept then keeps the empty binding.
    ''' </summary>
    Private Sub Unassign_Key(ByVal vkCode As Integer)
        Try
            Me.lbl_key_pressed.Text = "Type " & _oldKey.keyType.ToString & vbCrLf & "to-> " & CType(vkCode, Keys).ToString

            Me.lbl_key_pressed.GlowColor = Color.DarkGreen
            Me.lbl_Accept.Visible = True
            Dim lastKey As mseKeyboard_Key = Me.capturedKey
            Me.capturedKey = New mseKeyboard_Key
            Me.capturedKey.msekeyCode = CType(vkCode, Keys)
            Me.capturedKey.isvisible = False
            Me.capturedKey.keycolor = _oldKey.keycolor
            Me.capturedKey.keyType = _oldKey.keyType
            Me.Mse_control_Keyboard1.AddHighLightedKey(Me.capturedKey)
            Me._selectedKey = vkCode
            Me.Mse_control_Keyboard1.RemoveHighLightedKey(lastKey)
            Me.Mse_control_Keyboard1.PulseKey(Me.capturedKey)
        Catch ex As Exception

        End Try
    End Sub

    Private Sub Mse_control_CloseButton1_Click_1(sender As Object, e As EventArgs) Handles Mse_control_CloseButton1.Click
        Try
            ' Restores the original binding before closing, the same as Cancel.
            Me.capturedKey = Me._oldKey
            Me.Close()
        Catch ex As Exception

        End Try
    End Sub

    Private Sub lbl_Cancel_Click(sender As Object, e As EventArgs) Handles lbl_Cancel.Click
        Try
            Me.capturedKey = Me._oldKey
            Me.Close()
        Catch ex As Exception

        End Try
    End Sub

    Private Sub lbl_Accept_Click(sender As Object, e As EventArgs) Handles lbl_Accept.Click
        Try
            ' Closes with capturedKey left as the last evaluated binding.
            Me.Close()
        Catch ex As Exception

        End Try
    End Sub

    Private Sub mse_Keyboard_FormClosing(sender As Object, e As FormClosingEventArgs) Handles Me.FormClosing
        Try

        Catch ex As Exception

        End Try
    End Sub

    Private Sub mse_Keyboard_KeyDown(sender As Object, e As KeyEventArgs) Handles Me.KeyDown
        Try
            If _KeyDelay1 = Nothing Then
                _KeyDelay1 = Now
            End If

        Catch ex As Exception

        End Try
    End Sub

    Private Sub mse_Keyboard_KeyPress(sender As Object, e As KeyPressEventArgs) Handles Me.KeyPress
        Try

        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Keys are evaluated on release, not press, so the timestamp pair and the binding change come
    ''' from the same event.
    ''' </summary>
    Private Sub mse_Keyboard_KeyUp(sender As Object, e As KeyEventArgs) Handles Me.KeyUp
        Try
            If _KeyDelay2 = Nothing Then
                _KeyDelay2 = Now
            End If
            ' A bare Shift, Ctrl or Alt release exits here, before EvaluateKeyUp.
            If e.KeyCode = Keys.ShiftKey Or e.KeyCode = Keys.ControlKey Or e.KeyCode = Keys.Menu Then
                Exit Sub
            End If
            ' With a modifier held only the arrows count: Left and Right choose the left or right
            ' modifier, as the Keys values LShiftKey 160 through RMenu 165; any other key is
            ' dropped.
            If e.Shift Then
                If e.KeyCode = Keys.Left Then
                    EvaluateKeyDown(160)
                ElseIf e.KeyCode = Keys.Right Then
                    EvaluateKeyDown(161)
                End If
                Exit Sub
            End If
            If e.Control Then
                If e.KeyCode = Keys.Left Then
                    EvaluateKeyDown(162)
                ElseIf e.KeyCode = Keys.Right Then
                    EvaluateKeyDown(163)
                End If
                Exit Sub
            End If
            If e.Alt Then
                If e.KeyCode = Keys.Left Then
                    EvaluateKeyDown(164)
                ElseIf e.KeyCode = Keys.Right Then
                    EvaluateKeyDown(165)
                End If
                Exit Sub
            End If
            ' The binding move runs first, then the hold check; a long Esc hold therefore first
            ' moves the binding to Escape, then unassigns it.
            EvaluateKeyDown(e.KeyCode)
            EvaluateKeyUp(e.KeyCode)
        Catch ex As Exception

        Finally
            ' Every release ends the timing, the early exits too, so a later Esc is timed from its own
            ' press.
            _KeyDelay1 = Nothing
            _KeyDelay2 = Nothing
        End Try
    End Sub
End Class
