Imports System.IO

Public Class RecordTests
    Private ReadOnly f As Clip_Reader.Form1 = Ui.Form1

    <Fact>
    Public Sub Auto_record_saves_the_capture_of_the_spoken_passage_where_the_user_picks()
        Dim copy As String = NewFile(Files, ".wav")
        ' First.wav is the capture made while the passage is read. It is later compared byte for
        ' byte with the copy saved where the user picks.
        Dim first As String = Path.Combine(Environment.CurrentDirectory, "C:/Temp/First.wav")
        ' Setting the combo to On switches auto record on, which disables the manual Record item,
        ' as the first assert checks.
        Ui.Act(Sub() f.RcrdCombo.Text = "On")
        Try
            Assert.False(Ui.Get(Function() f.RecordToolStripMenuItem.Enabled))
            Dim started As DateTime = DateTime.Now
            Ui.Act(Sub() Clipboard.SetText("Recorded as it is read"))
            ' The copy appears only after the passage has been captured. The time until then sets
            ' the upper bound on the capture length below.
            Ui.WaitFor(Function() File.Exists(copy), 20, copy)
            Dim elapsed As Double = (DateTime.Now - started).TotalSeconds
            WaitSpoken("Recorded as it is read")
            Dim channels, rate, bits As Integer
            ' WavSeconds also returns the header's channel count, sample rate and bit depth
            ' through the three ByRef variables. The capture cannot last longer than the elapsed
            ' time.
            Assert.InRange(WavSeconds(first, channels, rate, bits), 0.0, elapsed)
            Assert.Equal({2, 22050, 16}, {channels, rate, bits})
            Assert.Equal(File.ReadAllBytes(first), File.ReadAllBytes(copy))
        Finally
            ' Auto record is switched off even if an assert fails, so later tests are not
            ' recorded.
            Ui.Act(Sub() f.RcrdCombo.Text = "Off")
        End Try
    End Sub

    <Fact>
    Public Sub Auto_record_without_a_C_Temp_folder_says_so_and_reads_nothing()
        ' This moves a path with the external mv command and waits for it to exit before the test
        ' goes on.
        Dim move = Sub(source As String, target As String) Process.Start("mv", "'" & source & "' '" & target & "'").WaitForExit()
        ' Moving C:\Temp away makes auto record fail. The Finally block moves it back.
        move("C:\Temp", "C:\Temp.away")
        Ui.Act(Sub() f.RcrdCombo.Text = "On")
        Try
            Ui.Act(Sub() Clipboard.SetText("Nowhere to record this"))
            Assert.Contains("Clip Reader: Can't find C:\Temp folder!", Ui.WaitFor(Function() Ui.HasMessage("Can't find C:\Temp folder!"), 20))
            ' When the folder is missing, the copied text must not be spoken at all.
            Assert.Equal(0, SpokenCount("Nowhere to record this"))
        Finally
            move("C:\Temp.away", "C:\Temp")
            Ui.Act(Sub() f.RcrdCombo.Text = "Off")
        End Try
    End Sub

    <Fact>
    Public Sub High_speed_renders_the_clipboard_into_Desktop_wav_and_copies_it_where_the_user_picks()
        Dim shortCopy As String = NewFile(Files, ".wav")
        Dim longCopy As String = NewFile(Files, ".wav")
        Assert.Contains("Clip Reader: File saved to folder.", Ui.Act(Sub()
                                                                        Clipboard.SetText("Short words")
                                                                        f.RecordToolStripMenuItem.PerformClick()
                                                                    End Sub, shortCopy))
        Ui.Act(Sub()
                   Clipboard.SetText("Many more words are recorded into this file, so that it lasts longer.")
                   f.RecordToolStripMenuItem.PerformClick()
               End Sub, longCopy)
        ' Each high-speed recording renders into Desktop.wav before copying it, so the latest copy
        ' matches Desktop.wav exactly.
        Assert.Equal(File.ReadAllBytes(Path.Combine(Bookmarks, "Desktop.wav")), File.ReadAllBytes(longCopy))
        ' The longer text must yield a file more than one second longer than the short one.
        Assert.True(WavSeconds(longCopy) > WavSeconds(shortCopy) + 1)
        Assert.Equal({"Clip Reader Message: First you must copy text to the clipboard for recording."}, Ui.Act(Sub()
                                                                                                               ' With an empty clipboard, Record refuses with one
                                                                                                               ' message and records nothing.
                                                                                                               Clipboard.Clear()
                                                                                                               f.RecordToolStripMenuItem.PerformClick()
                                                                                                           End Sub))
    End Sub
End Class
