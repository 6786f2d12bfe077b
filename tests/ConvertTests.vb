Imports System.IO

Public Class ConvertTests
    Private ReadOnly f As Clip_Reader.Form1 = Ui.Form1

    <Fact>
    Public Sub Wav_to_mp3_in_an_unpaid_copy_shows_the_message()
        Assert.Equal({"Clip Reader: You must buy Clip Reader online" & vbCr & "to access wav to mp3 cnversion!"}, Ui.Act(Sub() f.WAVTOMP3ToolStripMenuItem.PerformClick()))
        ' No Pickafile form may be open after the refusal, so an unpaid copy never reaches the
        ' conversion form.
        Assert.Null(Ui.Open(Of Clip_Reader.Pickafile)())
    End Sub

    ' Behind the paid check: the form that Wav to MP3 opens in a paid copy.
    <Fact>
    Public Sub Pickafile_converts_the_chosen_wav_into_the_chosen_mp3()
        Dim wav As String = NewFile(Files, ".wav")
        Dim mp3 As String = NewFile(Files, ".mp3")
        ' Records spoken text into a fresh WAV so that the conversion has real audio to encode.
        Ui.Act(Sub()
                   Clipboard.SetText("Words to convert")
                   f.RecordToolStripMenuItem.PerformClick()
               End Sub, wav)
        Dim pick As Clip_Reader.Pickafile = Nothing
        Ui.Act(Sub()
                   pick = New Clip_Reader.Pickafile
                   pick.Show()
               End Sub)
        ' With both paths still empty, the convert button must stop at its check before starting
        ' lame.
        Assert.Equal({"Clip Reader Message: You must choose the wav file and the mp3 file first!"}, Ui.Act(Sub() pick.cnvrtButton.PerformClick()))
        Ui.Act(Sub() pick.wavButton.PerformClick(), wav)
        Ui.Act(Sub() pick.mp3Button.PerformClick(), mp3)
        Assert.Equal({"Clip Reader Message: Conversion done:" & vbCr & mp3}, Ui.Act(Sub() pick.cnvrtButton.PerformClick()))
        Dim head() As Byte = File.ReadAllBytes(mp3).Take(3).ToArray()
        ' An MP3 starts either with an ID3 tag or with an MPEG frame sync, which is eleven set
        ' bits: a byte of FF, then a byte whose top three bits are set.
        Assert.True(Text.Encoding.ASCII.GetString(head) = "ID3" OrElse (head(0) = &HFF AndAlso (head(1) And &HE0) = &HE0))
        Ui.Act(Sub() pick.Close())
    End Sub
End Class
