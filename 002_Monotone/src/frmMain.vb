Imports csMusicLibraryPro
Public Class frmMain

    Dim csCls As New csMusicLibrary
    Dim p As Integer = 0
    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        รายชื่อเพลง.Show()
    End Sub

    Private Sub Timer1_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer1.Tick
        ToolStripStatusLabel2.Text = Now.ToString("HH:mm")
    End Sub

    Private Sub ToolStripStatusLabel1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripStatusLabel1.Click
        Process.Start("www.tuneplayer.example")
    End Sub

    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnPlay.Click

        If รายชื่อเพลง.lstPlaylist.SelectedIndex < 0 Then
            MessageBox.Show("เลือกเพลงก่อน กดปุ่ม Playlist เพื่อเลือก", " Error", MessageBoxButtons.OK)
        Else
            ' Saved so that repeat and in-order modes know which song was last started.
            p = รายชื่อเพลง.lstPlaylist.SelectedIndex
            t.Enabled = True
            btnPause.Text = "Pause"
            csCls.filename = รายชื่อเพลง.lstPlaylist.SelectedItem
            TextBox1.Text = csCls.filename
            csCls.playMusic()
            ' Maximum is set before Value so the new position stays inside the bar's range.
            ppp.Maximum = csCls.durationInSec
            ppp.Value = csCls.positionInSec

            lblDur.Text = "ความยาว: " & csCls.formatDuration

        End If
    End Sub

    Private Sub btnPause_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnPause.Click

        Dim str As String

        str = btnPause.Text
        ' The pause state is kept only in the button caption, so this text must match the caption
        ' set in the designer.
        If str = "Pause" Then
            btnPause.Text = "Resume"
            csCls.pausePlay()
            t.Enabled = False
        Else
            btnPause.Text = "Pause"
            csCls.resumePlay()
            t.Enabled = True
        End If

    End Sub
    Private Sub TrackBar1_Scroll(ByVal sender As System.Object, ByVal e As System.EventArgs)
        csCls.leftVolume = tPos.Value
        csCls.rightVolume = tPos.Value

    End Sub
    ''' <summary>
    ''' Runs only while the timer is on. Once the song is no longer playing and has reached its end,
    ''' the next song is chosen by the mode buttons in the playlist window.
    ''' </summary>
    Private Sub t_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles t.Tick
        If csCls.isPlaying Then
            ppp.Value = csCls.positionInSec

            lblPos.Text = "Position: " & csCls.formatPosition
        Else
            If รายชื่อเพลง.rbRepeat.Checked = True Then
                If csCls.endOfSong = True Then
                    รายชื่อเพลง.lstPlaylist.SelectedIndex = p
                    ' The Play handler reads the selection, so the selection must be set before
                    ' this call.
                    btnPlay.PerformClick()
                End If
            ElseIf รายชื่อเพลง.rbRandom.Checked = True Then
                If csCls.endOfSong = True Then
                    Dim i As New Random
                    รายชื่อเพลง.lstPlaylist.SelectedIndex = i.Next(0, รายชื่อเพลง.lstPlaylist.Items.Count)
                    btnPlay.PerformClick()
                    i = Nothing
                End If
            Else
                If csCls.endOfSong = True Then
                    p += 1
                    ' Wraps past the last song back to the first; with 5 songs, index 4 becomes 5
                    ' and then 0.
                    If p >= รายชื่อเพลง.lstPlaylist.Items.Count Then p = 0
                    รายชื่อเพลง.lstPlaylist.SelectedIndex = p
                    btnPlay.PerformClick()
                End If
            End If
        End If
    End Sub

    Private Sub btnStop_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnStop.Click
        csCls.stopPlay()
        t.Enabled = False
        btnPause.Text = "Pause"
    End Sub


    Private Sub ppp_Scroll(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ppp.Scroll
        csCls.changePosition(ppp.Value)
    End Sub

    Private Sub tPos_Scroll(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tPos.Scroll
        ' The volume bar runs from 0 to 1000, and both channels get the same value.
        csCls.leftVolume = tPos.Value
        csCls.rightVolume = tPos.Value
    End Sub
End Class
