Imports System.IO
Imports System.Reflection
Imports csMusicLibraryPro

''' <summary>Drives the player's forms as a user would, on the test's own thread under Xvfb.</summary>
Friend Module Ui

    ReadOnly Property Player As frmMain
        Get
            Return Monotone.My.Forms.frmMain
        End Get
    End Property

    ReadOnly Property Playlist As รายชื่อเพลง
        Get
            Return Monotone.My.Forms.รายชื่อเพลง
        End Get
    End Property

    ''' <summary>Closes the forms that an earlier test left, so that the program's default instances start anew.</summary>
    Sub Fresh()
        Monotone.My.Forms.รายชื่อเพลง = Nothing
        Monotone.My.Forms.frmMain = Nothing
        Monotone.My.Forms.เลือกโฟลเดอร์ = Nothing
    End Sub

    ''' <summary>The music library that the main window plays through.</summary>
    Function Library() As csMusicLibrary
        Return CType(GetType(frmMain).GetField("csCls", BindingFlags.Instance Or BindingFlags.NonPublic).GetValue(Player), csMusicLibrary)
    End Function

    ''' <summary>Runs the message loop (timers, painting) until the condition holds or the time is up.</summary>
    Function PumpUntil(ByVal condition As Func(Of Boolean), Optional ByVal seconds As Double = 5) As Boolean
        Dim deadline As DateTime = DateTime.Now.AddSeconds(seconds)
        Do
            Application.DoEvents()
            If condition() Then Return True
            Threading.Thread.Sleep(10)
        Loop While DateTime.Now < deadline
        Return False
    End Function

    ''' <summary>Raises a control's event the way the control itself does when a user drags or double-clicks it.</summary>
    Sub Raise(ByVal control As Control, ByVal onEvent As String)
        control.GetType().GetMethod(onEvent, BindingFlags.Instance Or BindingFlags.NonPublic).Invoke(control, New Object() {EventArgs.Empty})
    End Sub

    ''' <summary>Hands the next modal dialog, once it is open, to the answer.</summary>
    Sub Answer(ByVal reply As Action(Of Form))
        Dim poll As New Timer With {.Interval = 50}
        AddHandler poll.Tick, Sub()
                                  Dim dialog As Form = Application.OpenForms.Cast(Of Form).FirstOrDefault(Function(f) f.Modal)
                                  If dialog Is Nothing Then Return
                                  poll.Dispose()
                                  reply(dialog)
                              End Sub
        poll.Start()
    End Sub

    Sub Click(ByVal dialog As Form, ByVal caption As String)
        dialog.Controls.OfType(Of Button).First(Function(b) b.Text = caption).PerformClick()
    End Sub

    ''' <summary>Types a path into a file dialog's file-name box and presses its Open or Save button.</summary>
    Sub ChooseFile(ByVal dialog As Form, ByVal path As String, ByVal button As String)
        dialog.Controls.OfType(Of ComboBox).First(Function(c) c.GetType() Is GetType(ComboBox) AndAlso c.DropDownStyle = ComboBoxStyle.DropDown).Text = path
        Click(dialog, button)
    End Sub

    ''' <summary>Opens the folder dialog's tree from My Computer down to the folder, selects it and presses OK.</summary>
    Sub ChooseFolder(ByVal dialog As Form, ByVal folder As String)
        Dim tree As TreeView = dialog.Controls.OfType(Of TreeView).First()
        Dim node As TreeNode = tree.Nodes(0).Nodes.Cast(Of TreeNode).First(Function(n) CStr(n.Tag) = "MyComputer://")
        Do Until CStr(node.Tag) = folder
            node.Expand()
            node = node.Nodes.Cast(Of TreeNode).First(Function(n) TypeOf n.Tag Is String AndAlso (folder & "/").StartsWith(CStr(n.Tag).TrimEnd("/"c) & "/"))
        Loop
        tree.SelectedNode = node
        Click(dialog, "OK")
    End Sub

    ''' <summary>Writes a silent 8 kHz, 8-bit mono PCM WAV file of the given length.</summary>
    Function WriteWav(ByVal path As String, ByVal seconds As Integer) As String
        Dim rate As Integer = 8000
        Dim size As Integer = rate * seconds
        Using w As New BinaryWriter(File.Create(path))
            w.Write("RIFF".ToCharArray()) : w.Write(36 + size) : w.Write("WAVEfmt ".ToCharArray())
            w.Write(16) : w.Write(CShort(1)) : w.Write(CShort(1)) : w.Write(rate) : w.Write(rate) : w.Write(CShort(1)) : w.Write(CShort(8))
            w.Write("data".ToCharArray()) : w.Write(size) : w.Write(New Byte(size - 1) {})
        End Using
        Return path
    End Function
End Module

''' <summary>Each test starts on new forms with the main window on screen, and a folder of its own for songs.</summary>
Public MustInherit Class PlayerTest
    Implements IDisposable

    Protected ReadOnly Folder As String = Path.Combine(Path.GetTempPath(), "monotone-" & Guid.NewGuid().ToString("N"))

    Protected Sub New()
        Directory.CreateDirectory(Folder)
        Fresh()
        Player.Show()
    End Sub

    ''' <summary>Writes a song into the test's folder and puts it on the playlist.</summary>
    Protected Function Song(ByVal name As String, ByVal seconds As Integer) As String
        Dim file As String = WriteWav(Path.Combine(Folder, name), seconds)
        Playlist.lstPlaylist.Items.Add(file)
        Return file
    End Function

    Public Sub Dispose() Implements IDisposable.Dispose
        Fresh()
        Directory.Delete(Folder, True)
    End Sub
End Class
