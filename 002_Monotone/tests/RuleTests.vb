''' <summary>The rules that the jobs rest on: what happens with nothing selected, and how the next song is picked.</summary>
Public Class RuleTests
    Inherits PlayerTest

    ''' <summary>
    ''' Holds the title of the last dialog that AnswerOk answered; the test reads it after the click
    ''' returns.
    ''' </summary>
    Private caption As String

    Private Sub AnswerOk()
        ' The message box blocks the click, so this is set up before the click and presses OK from
        ' the box's own loop.
        Answer(Sub(d)
                   caption = d.Text
                   Click(d, "OK")
               End Sub)
    End Sub

    <Fact>
    Sub Play_with_nothing_selected_says_so_and_plays_nothing()
        Song("a.wav", 1)
        AnswerOk()
        Player.btnPlay.PerformClick()
        ' The title is compared exactly, including its leading space.
        Assert.Equal(" Error", caption)
        Assert.False(Player.tmrPlayback.Enabled)
        Assert.False(Library.isPlaying)
    End Sub

    <Fact>
    Sub Remove_with_nothing_selected_says_so_and_keeps_the_list()
        Song("a.wav", 1)
        Playlist.Show()
        AnswerOk()
        Playlist.btnRemove.PerformClick()
        Assert.Equal(" Error", caption)
        Assert.Equal(1, Playlist.lstPlaylist.Items.Count)
    End Sub

    <Fact>
    Sub Continuous_mode_wraps_from_the_last_song_to_the_first()
        Dim a As String = Song("a.wav", 1) : Song("b.wav", 1)
        ' Starting at the last song, the 1-second song ends and play must wrap to index 0.
        Playlist.lstPlaylist.SelectedIndex = 1
        Player.btnPlay.PerformClick()
        Assert.True(PumpUntil(Function() Player.TextBox1.Text = a, 2))
        Assert.Equal(0, Playlist.lstPlaylist.SelectedIndex)
    End Sub

    <Fact>
    Sub Repeat_mode_plays_the_same_song_again()
        Song("a.wav", 1) : Dim b As String = Song("b.wav", 1) : Song("c.wav", 1)
        Playlist.rbRepeat.Checked = True
        Playlist.lstPlaylist.SelectedIndex = 1
        Player.btnPlay.PerformClick()
        ' The condition is never true, so this only pumps for 1.5 s, past the end of the 1-second
        ' song.
        PumpUntil(Function() False, 1.5)
        Assert.True(Library.isPlaying)
        Assert.Equal(1, Playlist.lstPlaylist.SelectedIndex)
        Assert.Equal(b, Player.TextBox1.Text)
    End Sub

    <Fact>
    Sub Random_mode_starts_a_song_of_the_list()
        Song("a.wav", 1) : Song("b.wav", 1) : Song("c.wav", 1)
        Playlist.rbRandom.Checked = True
        Playlist.lstPlaylist.SelectedIndex = 0
        Player.btnPlay.PerformClick()
        PumpUntil(Function() False, 1.5)
        Assert.True(Library.isPlaying)
        ' Whichever song is picked at random must be both the selected item and the file shown.
        Assert.Equal(Playlist.lstPlaylist.SelectedItem, Player.TextBox1.Text)
    End Sub
End Class
