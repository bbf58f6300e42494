Imports System.IO

''' <summary>One test a job of the player, driven through its forms as the program joins them.</summary>
Public Class JobTests
    Inherits PlayerTest

    <Fact>
    Sub Start_opens_the_main_window()
        ' Fresh drops the main window that the PlayerTest constructor put on screen, so the
        ' program's own startup in Run must build and show a new main window.
        Fresh()
        Dim shown As frmMain = Nothing
        ' Run blocks until the main window closes, so its Tick handler is the only place to check
        ' the window; the timer ticks inside Run's message loop every 50 ms until a visible
        ' frmMain appears.
        Dim poll As New Timer With {.Interval = 50}
        AddHandler poll.Tick, Sub()
                                  shown = Application.OpenForms.OfType(Of frmMain).FirstOrDefault(Function(f) f.Visible)
                                  If shown Is Nothing Then Return
                                  ' Disposing the timer before closing stops further ticks, so the
                                  ' check and the Close run only once.
                                  poll.Dispose()
                                  Assert.Same(Player, shown)
                                  ' Closing the main window ends Run, which lets the next line see
                                  ' the caption captured by the tick.
                                  shown.Close()
                              End Sub
        poll.Start()
        Monotone.My.Application.Run(New String() {})
        Assert.Equal("MonoTone 2.0", shown.Text)
    End Sub

    <Fact>
    Sub Clock_shows_the_time()
        ' The status clock must match the current hour and minute within 3 seconds of pumping the
        ' message loop, which leaves time for the window's timer to tick.
        Assert.True(PumpUntil(Function() Player.ToolStripStatusLabel2.Text = Now.ToString("HH:mm"), 3))
    End Sub

    <Fact>
    Sub Playlist_button_opens_the_playlist_window()
        Player.Button1.PerformClick()
        Assert.True(Playlist.Visible)
        ' The playlist window's title is its Thai name, the same name as its form class.
        Assert.Equal("รายชื่อเพลง", Playlist.Text)
    End Sub

    <Fact>
    Sub Add_song_puts_the_chosen_file_on_the_list()
        ' The Thai file name checks that a non-ASCII path reaches the list unchanged.
        Dim file As String = WriteWav(Path.Combine(Folder, "เพลง.wav"), 1)
        Playlist.Show()
        ' PerformClick blocks while the modal open dialog is up, so the answer is set first and
        ' its timer fills in and confirms the dialog from inside that dialog's loop.
        Answer(Sub(d) ChooseFile(d, file, "Open"))
        Playlist.btnOpen.PerformClick()
        ' The second open is cancelled, and the list must still hold only the first file, so
        ' Cancel adds nothing.
        Answer(Sub(d) Click(d, "Cancel"))
        Playlist.btnOpen.PerformClick()
        Assert.Equal(New Object() {file}, Playlist.lstPlaylist.Items.Cast(Of Object).ToArray())
        Assert.Equal("1 เพลงใน list", Playlist.gbLst.Text)
    End Sub

    <Fact>
    Sub Add_folder_puts_its_own_mp3_files_on_the_list()
        ' Two mp3 files sit in the folder itself, one wav beside them and one mp3 in a subfolder;
        ' only the first two should be added.
        For Each name As String In {"a.mp3", "b.mp3", "c.wav", Path.Combine("sub", "d.mp3")}
            ' For top-level names this creates the test folder, which already exists; it matters
            ' only for the subfolder.
            Directory.CreateDirectory(Path.GetDirectoryName(Path.Combine(Folder, name)))
            File.WriteAllText(Path.Combine(Folder, name), "")
        Next
        Playlist.Show()
        Answer(Sub(d) ChooseFolder(d, Folder))
        Playlist.btnAddDir.PerformClick()
        ' The items are sorted before comparing, so the folder's listing order does not affect the
        ' result.
        Assert.Equal({Path.Combine(Folder, "a.mp3"), Path.Combine(Folder, "b.mp3")}, Playlist.lstPlaylist.Items.Cast(Of String).OrderBy(Function(s) s).ToArray())
        Assert.Equal("2 เพลงใน list", Playlist.gbLst.Text)
    End Sub

    <Fact>
    Sub Remove_takes_the_selected_song_off()
        ' Song adds straight to the list without a dialog, so the count label is only expected to
        ' update when the remove happens.
        Song("a.wav", 1) : Dim b As String = Song("b.wav", 1)
        Playlist.Show()
        Playlist.lstPlaylist.SelectedIndex = 0
        Playlist.btnRemove.PerformClick()
        Assert.Equal(New Object() {b}, Playlist.lstPlaylist.Items.Cast(Of Object).ToArray())
        Assert.Equal("1 เพลงใน list", Playlist.gbLst.Text)
    End Sub

    <Fact>
    Sub Clear_empties_the_list_only_after_yes()
        Song("a.wav", 1)
        Playlist.Show()
        ' The first answer is No and the list must keep its song; only the later Yes may empty it.
        Answer(Sub(d) Click(d, "No"))
        Playlist.btnClear.PerformClick()
        Assert.Equal(1, Playlist.lstPlaylist.Items.Count)
        Answer(Sub(d) Click(d, "Yes"))
        Playlist.btnClear.PerformClick()
        Assert.Equal(0, Playlist.lstPlaylist.Items.Count)
        Assert.Equal("0 เพลงใน list", Playlist.gbLst.Text)
    End Sub

    <Fact>
    Sub Save_playlist_writes_an_m3u_that_loads_back_in_order()
        ' The order c, a, ข is not alphabetical, so the test catches any sorting on save or load;
        ' the Thai name checks encoding on the way.
        Dim songs As String() = {Song("c.wav", 1), Song("a.wav", 1), Song("ข.wav", 1)}
        Dim m3u As String = Path.Combine(Folder, "list.m3u")
        Playlist.Show()
        ' On the playlist window, Button1 saves and Button2 loads.
        Answer(Sub(d) ChooseFile(d, m3u, "Save"))
        Playlist.Button1.PerformClick()
        ' The file must hold exactly one path per line, in list order, with no header line.
        Assert.Equal(songs, File.ReadAllLines(m3u))
        ' The list is emptied so that the load has to refill it from the file.
        Playlist.lstPlaylist.Items.Clear()
        Answer(Sub(d) ChooseFile(d, m3u, "Open"))
        Playlist.Button2.PerformClick()
        Assert.Equal(songs, Playlist.lstPlaylist.Items.Cast(Of String).ToArray())
    End Sub

    <Fact>
    Sub Load_playlist_replaces_the_list_and_its_count()
        ' The old song must be gone after loading, because loading replaces the list.
        Song("old.wav", 1)
        Dim m3u As String = Path.Combine(Folder, "LIST.M3U")
        ' openPlaylist skips the header, the EXTINF line and the blank line, leaving two songs;
        ' the paths need not exist, since loading only lists them.
        File.WriteAllLines(m3u, {"#EXTM3U", "#EXTINF:1,one", "/music/one.mp3", "", "/music/two.wma"})
        Playlist.Show()
        Answer(Sub(d) ChooseFile(d, m3u, "Open"))
        Playlist.Button2.PerformClick()
        Assert.Equal({"/music/one.mp3", "/music/two.wma"}, Playlist.lstPlaylist.Items.Cast(Of String).ToArray())
        Assert.Equal("2 เพลงใน list", Playlist.gbLst.Text)
    End Sub

    <Fact>
    Sub Play_starts_the_selected_song_from_the_button_or_a_double_click()
        ' The lengths 2 and 3 differ, so the bar's maximum shows which file was loaded.
        Dim a As String = Song("a.wav", 2), b As String = Song("b.wav", 3)
        Playlist.Show()
        Playlist.lstPlaylist.SelectedIndex = 0
        Player.btnPlay.PerformClick()
        Assert.Equal(a, Player.TextBox1.Text)
        ' The library's length is 2.0 s, durationInSec floors it to 2, and 2 \ 60 = 0 and 2 Mod 60
        ' = 2 give "00:02".
        Assert.Equal("ความยาว: 00:02", Player.lblDur.Text)
        Assert.Equal(2, Player.trkPosition.Maximum)
        Assert.Equal(0, Player.trkPosition.Value)
        Assert.True(Library.isPlaying)
        Playlist.lstPlaylist.SelectedIndex = 1
        ' ListBox has no PerformClick, so its protected OnDoubleClick is called through reflection
        ' as a user's double-click would.
        Raise(Playlist.lstPlaylist, "OnDoubleClick")
        Assert.Equal(b, Player.TextBox1.Text)
        Assert.Equal(3, Player.trkPosition.Maximum)
    End Sub

    <Fact>
    Sub Pause_holds_the_position_and_resume_goes_on()
        Song("a.wav", 3)
        Playlist.lstPlaylist.SelectedIndex = 0
        Player.btnPlay.PerformClick()
        ' Sleep does not pump messages, but the library's clock keeps running: 0.3 s gives
        ' positionInSec 0.
        Threading.Thread.Sleep(300)
        Player.btnPause.PerformClick()
        Assert.Equal("Resume", Player.btnPause.Text)
        Assert.False(Player.tmrPlayback.Enabled)
        Threading.Thread.Sleep(1200)
        ' While paused the clock is stopped, so the position stays at 0.3 s; had it kept running,
        ' 1.5 s would floor to 1.
        Assert.Equal(0, Library.positionInSec)
        Player.btnPause.PerformClick()
        Assert.Equal("Pause", Player.btnPause.Text)
        Assert.True(Player.tmrPlayback.Enabled)
        Threading.Thread.Sleep(900)
        ' After resuming, 0.3 + 0.9 = 1.2 s floors to 1.
        Assert.Equal(1, Library.positionInSec)
        Player.btnPause.PerformClick()
        ' Play while paused starts the song anew, and the pause button must read Pause again.
        Player.btnPlay.PerformClick()
        Assert.Equal("Pause", Player.btnPause.Text)
    End Sub

    <Fact>
    Sub Stop_ends_the_song()
        Song("a.wav", 2)
        Playlist.lstPlaylist.SelectedIndex = 0
        Player.btnPlay.PerformClick()
        Player.btnPause.PerformClick()
        ' stopPlay resets the clock, so isPlaying and endOfSong are both false, because each
        ' requires a running clock.
        Player.btnStop.PerformClick()
        Assert.Equal("Pause", Player.btnPause.Text)
        Assert.False(Player.tmrPlayback.Enabled)
        Assert.False(Library.isPlaying)
        Assert.False(Library.endOfSong)
    End Sub

    <Fact>
    Sub Dragging_the_position_bar_seeks()
        Song("a.wav", 5)
        Playlist.lstPlaylist.SelectedIndex = 0
        Player.btnPlay.PerformClick()
        ' Setting Value does not raise Scroll, so OnScroll is raised by hand to act as a drag.
        Player.trkPosition.Value = 3
        Raise(Player.trkPosition, "OnScroll")
        ' changePosition sets the start to 3 s and restarts the clock, so the position reads 3 at
        ' once.
        Assert.Equal(3, Library.positionInSec)
        ' The position label changes only on the playback timer's tick, so the test pumps for up
        ' to a second.
        Assert.True(PumpUntil(Function() Player.lblPos.Text = "Position: 00:03", 1))
    End Sub

    <Fact>
    Sub Volume_bar_sets_both_channels()
        Player.trkVolume.Value = 300
        Raise(Player.trkVolume, "OnScroll")
        Assert.Equal(300, Library.leftVolume)
        Assert.Equal(300, Library.rightVolume)
    End Sub

    <Fact>
    Sub While_playing_the_bar_moves_and_at_the_end_the_next_song_starts()
        ' The first song lasts 2 s and the second 1 s, so the switch to the second song comes at
        ' about 2 s.
        Song("a.wav", 2) : Dim b As String = Song("b.wav", 1)
        Playlist.lstPlaylist.SelectedIndex = 0
        Player.btnPlay.PerformClick()
        Assert.True(PumpUntil(Function() Player.trkPosition.Value = 1 AndAlso Player.lblPos.Text = "Position: 00:01", 2))
        ' Once the first song's position reaches its length, endOfSong turns true and the second
        ' song must start.
        Assert.True(PumpUntil(Function() Player.TextBox1.Text = b, 2))
        ' The selection follows the song that is playing.
        Assert.Equal(1, Playlist.lstPlaylist.SelectedIndex)
    End Sub

    <Fact>
    Sub Folder_dialog_shows_a_desktop_root_and_closes_on_its_button()
        Dim dialog As เลือกโฟลเดอร์ = Monotone.My.Forms.เลือกโฟลเดอร์
        dialog.Show()
        Assert.Equal("Desktop", dialog.TreeView1.Nodes.Cast(Of TreeNode).Single().Text)
        Assert.Equal(1, dialog.TreeView1.Nodes(0).Nodes.Count)
        dialog.Button1.PerformClick()
        Assert.False(dialog.Visible)
    End Sub
End Class
