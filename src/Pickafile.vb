''' <summary>
''' Converts a WAV file to MP3 by running the lame encoder. The user picks an existing WAV file and
''' a target MP3 path through file dialogs, and each choice is shown in a text box. The two picker
''' buttons only fill those boxes. The convert button reads both boxes, so both must be filled
''' before it does anything.
''' </summary>
Public Class Pickafile
    Private Sub wavButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles wavButton.Click
        Dim openfile As New OpenFileDialog
        openfile.Title = "Please Select Wav File"
        openfile.Filter = "Sound files(*.wav)|*.wav"
        openfile.InitialDirectory = "C:\Program Files\Clip Reader\Files"
        If openfile.ShowDialog() = DialogResult.OK Then
            wavTextBox.Text = openfile.FileName
        End If
    End Sub

    Private Sub mp3Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mp3Button.Click
        Dim savefile As New SaveFileDialog
        savefile.Filter = "MP3 files(*.mp3)|*.mp3"
        savefile.InitialDirectory = "C:\Program Files\Clip Reader\Files"
        If savefile.ShowDialog() = DialogResult.OK Then
            mp3TextBox.Text = savefile.FileName
        End If
    End Sub

    ''' <summary>
    ''' Hands the conversion to Debian's lame and waits for it to finish.
    ''' </summary>
    Private Sub cnvrtButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cnvrtButton.Click
        If wavTextBox.Text = "" Or mp3TextBox.Text = "" Then
            MsgBox("You must choose the wav file and the mp3 file first!", MsgBoxStyle.Exclamation, "Clip Reader Message")
            Exit Sub
        End If
        ' Each path is wrapped in double quotes so that a path with spaces stays a single argument
        ' to lame.
        Dim lame As New ProcessStartInfo("lame", "--quiet """ & wavTextBox.Text & """ """ & mp3TextBox.Text & """")
        lame.UseShellExecute = False
        Using conversion As Process = Process.Start(lame)
            ' Blocks the window until lame ends; only exit code 0 counts as success.
            conversion.WaitForExit()
            If conversion.ExitCode = 0 Then
                MsgBox("Conversion done:" & vbCr & mp3TextBox.Text, MsgBoxStyle.Information, "Clip Reader Message")
            Else
                MsgBox("Conversion failed!", MsgBoxStyle.Exclamation, "Clip Reader Message")
            End If
        End Using
    End Sub
End Class
