' Plays the entry selected in the รายชื่อเพลง form's list through one shared csMusicLibrary
' instance. btnPlay loads and starts the selection and sizes trkPosition to its duration.
' tmrPlayback then polls the player: it updates the position while playing, and at the end of a
' song it picks the next index by repeat, random or sequential mode and replays through
' btnPlay.PerformClick. Pause, stop, seek and volume controls use the same instance.
Imports csMusicLibraryPro
Public Class frmMain

    Dim csCls As New csMusicLibrary
    ''' <summary>
    ''' Index of the entry btnPlay last started; tmrPlayback repeats it or advances from it.
    ''' </summary>
    Dim playingIndex As Integer = 0
    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        รายชื่อเพลง.Show()
    End Sub

    Private Sub Timer1_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer1.Tick
        ToolStripStatusLabel2.Text = Now.ToString("HH:mm")
    End Sub

    Private Sub ToolStripStatusLabel1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripStatusLabel1.Click
        Process.Start("www.tuneplayer.example")
    End Sub

    Private Sub btnPlay_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnPlay.Click

        If รายชื่อเพลง.lstPlaylist.SelectedIndex < 0 Then
            MessageBox.Show("เลือกเพลงก่อน กดปุ่ม Playlist เพื่อเลือก", " Error", MessageBoxButtons.OK)
        Else
            ' Sequential mode advances from this recorded index, so changing the list selection
            ' mid-song does not change what plays next.
            playingIndex = รายชื่อเพลง.lstPlaylist.SelectedIndex
            tmrPlayback.Enabled = True
            btnPause.Text = "Pause"
            csCls.filename = รายชื่อเพลง.lstPlaylist.SelectedItem
            TextBox1.Text = csCls.filename
            csCls.playMusic()
            ' Maximum is set before Value, so the position assignment falls inside the trackbar's
            ' range.
            trkPosition.Maximum = csCls.durationInSec
            trkPosition.Value = csCls.positionInSec

            lblDur.Text = "ความยาว: " & csCls.formatDuration

        End If
    End Sub

    Private Sub btnPause_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnPause.Click

        Dim str As String

        str = btnPause.Text
        ' The button caption holds the pause state; Play and Stop reset it to "Pause" so the next
        ' click pauses.
        If str = "Pause" Then
            btnPause.Text = "Resume"
            csCls.pausePlay()
            tmrPlayback.Enabled = False
        Else
            btnPause.Text = "Pause"
            csCls.resumePlay()
            tmrPlayback.Enabled = True
        End If

    End Sub
    Private Sub TrackBar1_Scroll(ByVal sender As System.Object, ByVal e As System.EventArgs)
        csCls.leftVolume = trkVolume.Value
        csCls.rightVolume = trkVolume.Value

    End Sub
    Private Sub tmrPlayback_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tmrPlayback.Tick
        If csCls.isPlaying Then
            trkPosition.Value = csCls.positionInSec

            lblPos.Text = "Position: " & csCls.formatPosition
        Else
            ' Each mode acts only when endOfSong is True, so a stopped state that is not the end
            ' of a song starts nothing.
            If รายชื่อเพลง.rbRepeat.Checked = True Then
                If csCls.endOfSong = True Then
                    รายชื่อเพลง.lstPlaylist.SelectedIndex = playingIndex
                    btnPlay.PerformClick()
                End If
            ElseIf รายชื่อเพลง.rbRandom.Checked = True Then
                If csCls.endOfSong = True Then
                    Dim randomizer As New Random
                    รายชื่อเพลง.lstPlaylist.SelectedIndex = randomizer.Next(0, รายชื่อเพลง.lstPlaylist.Items.Count)
                    btnPlay.PerformClick()
                    randomizer = Nothing
                End If
            Else
                If csCls.endOfSong = True Then
                    playingIndex += 1
                    ' Wraps to the first entry: with 3 entries, index 2 becomes 3 and is reset to
                    ' 0.
                    If playingIndex >= รายชื่อเพลง.lstPlaylist.Items.Count Then playingIndex = 0
                    รายชื่อเพลง.lstPlaylist.SelectedIndex = playingIndex
                    btnPlay.PerformClick()
                End If
            End If
        End If
    End Sub

    Private Sub btnStop_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnStop.Click
        csCls.stopPlay()
        tmrPlayback.Enabled = False
        btnPause.Text = "Pause"
    End Sub


    Private Sub trkPosition_Scroll(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles trkPosition.Scroll
        ' Trackbar values are seconds, matching the durationInSec used as its Maximum.
        csCls.changePosition(trkPosition.Value)
    End Sub

    Private Sub trkVolume_Scroll(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles trkVolume.Scroll
        ' Both channels get the same value, so the slider changes the overall level, not the
        ' balance.
        csCls.leftVolume = trkVolume.Value
        csCls.rightVolume = trkVolume.Value
    End Sub
End Class
