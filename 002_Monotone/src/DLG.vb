' A playlist form that keeps song paths in lstPlaylist, filled by picking single files or a whole
' folder, and emptied by removing the selected item or clearing all. It saves and loads M3U files
' through the shared csCls instance. Every handler that changes the list rewrites gbLst's caption
' with the current item count. A double-click on the list hands off to the main form's play
' button.
Imports csMusicLibraryPro

Public Class รายชื่อเพลง

    ''' <summary>
    ''' One instance serves both savePlaylist and openPlaylist for the life of the form.
    ''' </summary>
    Dim csCls As New csMusicLibrary()

    Private Sub btnOpen_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOpen.Click
        Dim myOpenFileDialog As New OpenFileDialog
        Dim mResult As DialogResult = DialogResult.None
        myOpenFileDialog.Filter = "Supported Files (*.mp3, *.wav, *.wma)|*.mp3;*.wav;*.wma"
        mResult = myOpenFileDialog.ShowDialog()

        'Check to define dialog result 
        If mResult = DialogResult.Cancel Then
            myOpenFileDialog.Dispose()
            Exit Sub
        End If

        ' The chosen path is appended as-is, so the same file can appear more than once.
        lstPlaylist.Items.Add(myOpenFileDialog.FileName)
        gbLst.Text = lstPlaylist.Items.Count & " เพลงใน list"
        myOpenFileDialog.Dispose()
    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        Dim mySaveFileDialog As New SaveFileDialog
        Dim MyCol As New Collection
        Dim mResult As DialogResult
        ' The items are copied into a Collection because savePlaylist takes a Collection, not the
        ' list box items.
        For a = 0 To lstPlaylist.Items.Count - 1
            MyCol.Add(lstPlaylist.Items.Item(a))
        Next
        mySaveFileDialog.Filter = "M3U Playlist (*.m3u)|*.m3u"
        mResult = mySaveFileDialog.ShowDialog()
        If mResult = Windows.Forms.DialogResult.OK Then
            csCls.savePlaylist(mySaveFileDialog.FileName, MyCol)
        End If
        mResult = DialogResult.None
        mySaveFileDialog.Dispose()
        MyCol = Nothing
    End Sub

    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        Dim lstFiles As New Collection

        Dim myOpenFileDialog As New OpenFileDialog
        Dim mResult As DialogResult = DialogResult.None
        myOpenFileDialog.Filter = "M3U Playlist (*.m3u)|*.m3u"
        mResult = myOpenFileDialog.ShowDialog()

        'Check to define dialog result 
        If myOpenFileDialog.FileName.EndsWith(".m3u", StringComparison.OrdinalIgnoreCase) Then
            lstPlaylist.Items.Clear()
            lstFiles = csCls.openPlaylist(myOpenFileDialog.FileName)
            For a = 0 To lstFiles.Count - 1
                ' VB Collection indexes start at 1, so a loop index of 0 to 2 reads items 1 to 3.
                lstPlaylist.Items.Add(lstFiles.Item(a + 1))
            Next
        End If
        gbLst.Text = lstPlaylist.Items.Count & " เพลงใน list"
        myOpenFileDialog.Dispose()
        lstFiles = Nothing
        Me.DialogResult = DialogResult.None
    End Sub

    Private Sub btnRemove_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnRemove.Click
        If lstPlaylist.SelectedIndex < 0 Then
            MessageBox.Show("เลือกเพลงที่ต้องการลบด้วย", " Error", MessageBoxButtons.OK)
            Exit Sub
        End If

        ' Only the single selected entry is removed. The guard above stops RemoveAt from getting
        ' -1.
        lstPlaylist.Items.RemoveAt(lstPlaylist.SelectedIndex)
        gbLst.Text = lstPlaylist.Items.Count & " เพลงใน list"
    End Sub

    Private Sub btnClear_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClear.Click
        Dim answer As Integer
        ' MessageBox.Show returns a DialogResult, which is stored as an Integer and compared to
        ' Yes.
        answer = MessageBox.Show("ต้องการลบเพลงใน list ทั้งหมด?", "ลบเพลงทั้งหมด?", MessageBoxButtons.YesNo)
        If answer = DialogResult.Yes Then
            lstPlaylist.Items.Clear()
            gbLst.Text = lstPlaylist.Items.Count & " เพลงใน list"
        End If
        answer = DialogResult.None
    End Sub

    Private Sub lstPlaylist_DoubleClick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lstPlaylist.DoubleClick
        ' Playback runs through frmMain's own Click handler, as if its button were pressed.
        frmMain.btnPlay.PerformClick()
    End Sub

    Private Sub btnAddDir_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAddDir.Click
        Dim fbdDlg As New FolderBrowserDialog
        Dim fbdDlgRes As DialogResult = DialogResult.None
        fbdDlgRes = fbdDlg.ShowDialog
        Dim PathSel As String = fbdDlg.SelectedPath
        Dim mp3Files As String()
        Dim i As Integer
        ' A cancelled dialog is not checked directly. The add step runs only when the selected
        ' path names a directory that exists.
        Dim dirExists As Boolean = IO.Directory.Exists(PathSel)
        If dirExists = True Then
            ' Only *.mp3 files in the top folder are added, without subfolders or wav/wma files.
            ' With no matches, UBound is -1 and the loop does nothing.
            mp3Files = IO.Directory.GetFiles(PathSel, "*.mp3")
            For i = LBound(mp3Files) To UBound(mp3Files)
                lstPlaylist.Items.Add(mp3Files(i))
            Next
        End If
        gbLst.Text = lstPlaylist.Items.Count & " เพลงใน list"
        fbdDlg.Dispose()
    End Sub
End Class
