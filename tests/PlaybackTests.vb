Imports System.IO

Public Class PlaybackTests
    Private ReadOnly f As Clip_Reader.Form1 = Ui.Form1

    <Fact>
    Public Sub Playback_text_file_puts_a_saved_text_on_the_clipboard_where_it_is_read()
        Dim saved As String = NewFile(Files, ".txt")
        File.WriteAllText(saved, "Played back from a file")
        ' The path given to Ui.Act is the file chosen for playback. Its contents go onto the
        ' clipboard, where the program then reads them aloud.
        Ui.Act(Sub() f.plybktxtMenuItem.PerformClick(), saved)
        Assert.Equal("Played back from a file", Ui.Get(Function() Clipboard.GetText()))
        WaitSpoken("Played back from a file")
        Dim empty As String = NewFile(Files, ".txt")
        File.WriteAllText(empty, "")
        ' An empty file raises no message and leaves the earlier text on the clipboard.
        Assert.Empty(Ui.Act(Sub() f.plybktxtMenuItem.PerformClick(), empty))
        Assert.Equal("Played back from a file", Ui.Get(Function() Clipboard.GetText()))
    End Sub

    <Fact>
    Public Sub Playback_sound_file_plays_the_chosen_file_and_stop_stops_it()
        Dim wav As String = NewFile(Files, ".wav")
        ' A sound file is first made with Record, so that playback has something to play.
        Ui.Act(Sub()
                   Clipboard.SetText("A sound to play")
                   f.RecordToolStripMenuItem.PerformClick()
               End Sub, wav)
        ' Stopping right after playback starts must not raise any message.
        Assert.Empty(Ui.Act(Sub()
                                f.WavFileMenuItem.PerformClick()
                                f.StpMenuItem.PerformClick()
                            End Sub, wav))
    End Sub
End Class
