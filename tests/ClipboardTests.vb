Imports System.IO

Public Class ClipboardTests
    Private ReadOnly f As Clip_Reader.Form1 = Ui.Form1

    <Fact>
    Public Sub Copied_text_is_spoken_once()
        Ui.Act(Sub() Clipboard.SetText("A sentence copied anywhere"))
        WaitSpoken("A sentence copied anywhere")
        ' The three-second pause gives the clipboard poll time to see the same text again, and the
        ' count of 1 shows that an unchanged clipboard is not spoken a second time.
        Threading.Thread.Sleep(3000)
        Assert.Equal(1, SpokenCount("A sentence copied anywhere"))
    End Sub

    <Fact>
    Public Sub A_long_passage_in_an_unpaid_copy_speaks_the_registration_notice_and_shows_the_message()
        Dim notice As String = "You haven't yet registered online.To read long lines of page text and paragraphs register online now for full program access to Clip Reader."
        Dim before As Integer = SpokenCount(notice)
        ' A 501-character passage is long enough to trigger the notice in an unpaid copy, and the
        ' passage itself must never be spoken, only the notice.
        Ui.Act(Sub() Clipboard.SetText(New String("a"c, 501)))
        Dim shown = Ui.WaitFor(Function() SpokenCount(notice) > before AndAlso Ui.HasMessage("full program access to Clip Reader!"), 20)
        Assert.Contains(shown, Function(m) m.StartsWith("Clip Reader Message: You haven't yet registered online."))
        Assert.Equal(0, SpokenCount(New String("a"c, 501)))
        ' The poll that found the passage goes on once the message is answered, and at 3 it takes
        ' the clipboard as its new baseline: the next copy waits for the poll's next tick.
        Dim counter As String = Ui.Get(Function() f.readtxtTime.Text)
        ' First wait for the counter to move off its current value, so the check for 2 below
        ' cannot pass on a stale 2 read before the message was answered.
        Ui.WaitFor(Function() f.readtxtTime.Text <> counter, 5)
        Ui.WaitFor(Function() f.readtxtTime.Text = "2", 5)
    End Sub

    <Fact>
    Public Sub A_paid_copy_renders_a_long_passage_to_small_wav_and_opens_it()
        ' Twelve copies of a 50-character sentence joined by spaces make 611 characters, over ten
        ' seconds of speech once rendered to small.wav.
        Dim passage As String = String.Join(" ", Enumerable.Repeat("A long passage that a paid copy renders to a file.", 12))
        Dim small As String = Path.Combine(Bookmarks, "small.wav")
        Ui.Act(Sub()
                   Clipboard.SetText(passage)
                   f.shrtwavmakr()
               End Sub)
        Assert.True(WavSeconds(small) > 10)
        Ui.WaitFor(Function() Opened().Contains("C:/Program Files/Clip Reader/Bookmarks/small.wav"), 10)
    End Sub

    <Fact>
    Public Sub With_one_voice_and_none_chosen_copied_text_small_wav_and_high_speed_use_that_voice()
        Dim copy As String = NewFile(Files, ".wav")
        ' The count of 3 checked at the end is one reading for the copied text, one for small.wav
        ' and one for the recording, each done with no voice selected.
        WithOneVoice(f.VoicesComboBox, AddressOf f.lodevoices,
                     Sub()
                         Ui.Act(Sub() Clipboard.SetText("Read with the one voice"))
                         WaitSpoken("Read with the one voice")
                         Assert.Contains("Clip Reader: File saved to folder.", Ui.Act(Sub()
                                                                                         f.VoicesComboBox.SelectedIndex = -1
                                                                                         f.shrtwavmakr()
                                                                                         f.VoicesComboBox.SelectedIndex = -1
                                                                                         f.RecordToolStripMenuItem.PerformClick()
                                                                                     End Sub, copy))
                     End Sub)
        Assert.Equal(3, SpokenCount("Read with the one voice"))
    End Sub

    <Fact>
    Public Sub When_speaking_fails_the_error_is_shown()
        Dim path As String = Environment.GetEnvironmentVariable("PATH")
        ' Pointing PATH at a missing folder makes starting espeak-ng fail, so the start error must
        ' reach the user as a message. PATH is restored in Finally so that later tests can speak.
        Environment.SetEnvironmentVariable("PATH", "/nonexistent")
        Try
            Ui.Act(Sub() Clipboard.SetText("Copied while espeak-ng is missing"))
            Ui.WaitFor(Function() Ui.HasMessage("Cannot find the specified file"), 20)
        Finally
            Environment.SetEnvironmentVariable("PATH", path)
        End Try
    End Sub
End Class
