Namespace Mse_LocalDB.AudioProvider

    ' Plays the interface sounds embedded in this library by name ("click", "hover", ...). The
    ' sound files are missing; the embedded ones are silent placeholder waves.
    Public Module Sound

        ' The players of the sounds started and not yet stopped; held so none is collected while
        ' it plays.
        Private ReadOnly _players As New List(Of Media.SoundPlayer)

        ' looping repeats the sound until a later one is over; wait returns once it has played.
        Public Sub PlayResource(name As String, Optional looping As Boolean = False, Optional wait As Boolean = False)
            ' Under Unix the player plays through ALSA; with no sound device (no /dev/snd) Mono's
            ' player never ends a sound and its thread spins, so none is started.
            If Environment.OSVersion.Platform = PlatformID.Unix AndAlso Not Directory.Exists("/dev/snd") Then Return
            Dim wave = GetType(Sound).Assembly.GetManifestResourceStream(name & ".wav")
            Dim length = Milliseconds(wave)
            Dim player As New Media.SoundPlayer(wave)
            SyncLock _players
                _players.Add(player)
            End SyncLock
            Try
                If looping Then
                    player.PlayLooping()
                Else
                    player.Play()
                    Task.Delay(length + 500).ContinueWith(Sub(t) StopIfLatest(player))
                    If wait Then Threading.Thread.Sleep(length)
                End If
            Catch ex As Exception
                ' No sound device: the program goes on without the sound.
            End Try
        End Sub

        ' The players are stopped and let go once the latest sound is over. An earlier one is not
        ' stopped on its own: on Windows that would also cut the sound playing now.
        Private Sub StopIfLatest(player As Media.SoundPlayer)
            SyncLock _players
                If _players.Last IsNot player Then Return
                _players.ForEach(Sub(p) p.Stop())
                _players.Clear()
            End SyncLock
        End Sub

        ' The length of a wave with the plain 44-byte header: data bytes over bytes per second.
        Private Function Milliseconds(wave As Stream) As Integer
            Dim header(43) As Byte
            wave.Read(header, 0, header.Length)
            wave.Position = 0
            Return CInt(1000L * BitConverter.ToInt32(header, 40) / BitConverter.ToInt32(header, 28))
        End Function

    End Module

End Namespace
