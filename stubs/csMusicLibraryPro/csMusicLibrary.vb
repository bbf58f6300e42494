' Stand-in for the csMusicLibraryPro music library, which no registry serves: a song's length is read
' from the file through TagLibSharp, and a clock takes the place of sound output (nothing is heard).

Public Class csMusicLibrary

    Private ReadOnly clock As New Stopwatch
    Private startAt As TimeSpan
    Private length As TimeSpan

    Public Property filename As String
    Public Property leftVolume As Integer
    Public Property rightVolume As Integer

    ''' <summary>Starts the current filename from its beginning, in place of any song still playing.</summary>
    Public Sub playMusic()
        Using song = TagLib.File.Create(filename)
            length = song.Properties.Duration
        End Using
        startAt = TimeSpan.Zero
        clock.Restart()
    End Sub

    Public Sub pausePlay()
        clock.Stop()
    End Sub

    Public Sub resumePlay()
        clock.Start()
    End Sub

    Public Sub stopPlay()
        clock.Reset()
        startAt = TimeSpan.Zero
    End Sub

    Public Sub changePosition(ByVal seconds As Integer)
        Dim running As Boolean = clock.IsRunning
        startAt = TimeSpan.FromSeconds(seconds)
        clock.Reset()
        If running Then clock.Start()
    End Sub

    Private ReadOnly Property position As TimeSpan
        Get
            Dim at As TimeSpan = startAt + clock.Elapsed
            If at > length Then Return length
            Return at
        End Get
    End Property

    Public ReadOnly Property durationInSec As Integer
        Get
            Return CInt(Math.Floor(length.TotalSeconds))
        End Get
    End Property

    Public ReadOnly Property positionInSec As Integer
        Get
            Return CInt(Math.Floor(position.TotalSeconds))
        End Get
    End Property

    Public ReadOnly Property isPlaying As Boolean
        Get
            Return clock.IsRunning AndAlso position < length
        End Get
    End Property

    ''' <summary>True once a running song has reached its length; False while paused or stopped.</summary>
    Public ReadOnly Property endOfSong As Boolean
        Get
            Return clock.IsRunning AndAlso position >= length
        End Get
    End Property

    Public Function formatDuration() As String
        Return minutesAndSeconds(durationInSec)
    End Function

    Public Function formatPosition() As String
        Return minutesAndSeconds(positionInSec)
    End Function

    Private Shared Function minutesAndSeconds(ByVal seconds As Integer) As String
        Return String.Format("{0:00}:{1:00}", seconds \ 60, seconds Mod 60)
    End Function

    ''' <summary>Writes an .m3u playlist, one path a line, in the order of the Collection.</summary>
    Public Sub savePlaylist(ByVal path As String, ByVal songs As Collection)
        Dim lines As New List(Of String)
        For Each song As Object In songs
            lines.Add(CStr(song))
        Next
        IO.File.WriteAllLines(path, lines)
    End Sub

    ''' <summary>Reads an .m3u playlist into a 1-based Collection; empty lines and '#' lines are not songs.</summary>
    Public Function openPlaylist(ByVal path As String) As Collection
        Dim songs As New Collection
        For Each line As String In IO.File.ReadAllLines(path)
            If line.Trim() <> "" AndAlso Not line.StartsWith("#") Then songs.Add(line)
        Next
        Return songs
    End Function
End Class
