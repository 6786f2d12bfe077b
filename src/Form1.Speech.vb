' Reads clipboard text aloud through SAPI voices. A timer counts up in readtxtTime, and that box's
' handler copies newly changed clipboard text into voicebox. The voicebox handler then speaks the
' text with the voice chosen in VoicesComboBox, at a rate set by TrackBar1. Text longer than 500
' characters is refused while paidBox is unchecked; otherwise it goes to shrtwavmakr, which writes
' it to a wave file and opens that file. With RcrdCombo set to "On", the speech is captured
' through MCI into a temp wave file that saveit copies to a file the user picks.
Imports Microsoft.Win32
Imports System.IO
Imports System.Runtime.InteropServices
Imports System.Threading
Imports SpeechLib
Partial Public Class Form1
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' The SAPI rate is this value minus 5, so a value of 5 gives normal speed and a value of 8
    ''' gives rate 3.
    ''' </summary>
    Private WithEvents TrackBar1 As System.Windows.Forms.TrackBar

    ''' <summary>
    ''' Voice matching later compares SelectedItem with these descriptions, so the items must be the
    ''' raw descriptions. Any description containing one of the four filter words is left out.
    ''' </summary>
    Public Sub lodevoices()
        Dim voiceSelectionObject As New SpVoice()
        Dim voice As SpObjectToken = Nothing
        For Each voice In voiceSelectionObject.GetVoices
            If voice.GetDescription.Contains("Sample") Then
                Continue For
            End If
            If voice.GetDescription.Contains("Chinese") Then
                Continue For
            End If

            If voice.GetDescription.Contains("Mike") Then
                Continue For
            End If

            If voice.GetDescription.Contains("Mary") Then
                Continue For
            End If

            VoicesComboBox.Items.Add(voice.GetDescription)
        Next

        voiceSelectionObject = Nothing
    End Sub


    ''' <summary>
    ''' readTimer drives this handler through readtxtTime. A count of 1 loads the clipboard into
    ''' TextBox1 only. Counts of 2 and up pass changed text on to voicebox. A count of 3 or more
    ''' resets to "1", so the cycle runs 1, 2, 3, 1. CInt throws if the box holds non-numeric text.
    ''' </summary>
    Private Sub readtxtTime_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles readtxtTime.TextChanged
        If lodeTimer.Enabled = True Then Exit Sub
        If readtxtTime.Text = "0" Then Exit Sub
        Dim readTimVal As Integer = CInt(Me.readtxtTime.Text)
        If readTimVal = 1 Then
            Me.TextBox1.Text = Clipboard.GetText
        End If
        If readTimVal >= 2 Then
            Dim copiedtxt As String = System.Windows.Forms.Clipboard.GetText
            If Clipboard.GetText = "" Then
            Else
                copiedtxt = Clipboard.GetText
            End If
            ' TextBox1 holds the last text sent, so the same clipboard text is not spoken twice.
            If Me.TextBox1.Text = copiedtxt Then
            Else
                Me.TextBox1.Text = copiedtxt
                voicebox.Text = copiedtxt
            End If

        End If

        If readTimVal >= 3 Then
            readtxtTime.Text = "1"
        End If


    End Sub

    ''' <summary>
    ''' Each increment raises readtxtTime_TextChanged, which makes this box the counter for the
    ''' clipboard cycle.
    ''' </summary>
    Private Sub readTimer_Tick(ByVal sender As Object, ByVal e As System.EventArgs) Handles readTimer.Tick
        Me.readtxtTime.Text = CInt(Me.readtxtTime.Text) + 1
    End Sub


    ''' <summary>
    ''' Speaks voicebox text each time it changes. It skips the text when xtractit is visible,
    ''' txtLode is not "0", lodeTimer is running, the text is empty, it is the exit prompt, or
    ''' CheckBox1 is checked.
    ''' </summary>
    Private Sub voicebox_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles voicebox.TextChanged
        If xtractit.Visible = True Then Exit Sub
        If txtLode.Text = "0" Then
            If Me.lodeTimer.Enabled = True Then Exit Sub
            If Me.voicebox.Text = "" Then Exit Sub
            If voicebox.Text.Contains("Are you sure you want to exit") Then Exit Sub
            If CheckBox1.CheckState = CheckState.Checked Then Exit Sub
            If CheckBox1.CheckState = CheckState.Unchecked And Me.paidBox.CheckState = CheckState.Unchecked Then
                If lodeTimer.Enabled = True Then
                ElseIf lodeTimer.Enabled = False Then
                    Dim stringlenstr As String
                    Dim vabxlen As Integer

                    vabxlen = Len(Me.voicebox.Text)
                    stringlenstr = vabxlen.ToString
                    Dim vboxCODEDVAL As Integer
                    vboxCODEDVAL = CInt(stringlenstr)
                    ' A text of 501 characters trips this. Assigning the notice raises this
                    ' handler again, so the shorter notice is spoken before the message box
                    ' appears.
                    If vboxCODEDVAL > 500 And lodeTimer.Enabled = False And Me.paidBox.CheckState = CheckState.Unchecked Then
                        Me.voicebox.Text = "You haven't yet registered online.To read long lines of page text and paragraphs register online now for full program access to Clip Reader."

                        MsgBox("You haven't yet registered online." & vbCr & _
                        "To read long lines of page text and" & vbCr & _
                        "paragraphs register online now for." & vbCr & _
                        "full program access to Clip Reader!", _
                        MsgBoxStyle.Exclamation, "Clip Reader Message")
                        Exit Sub

                    End If
                End If
            End If

            ' Long text goes to file rendering instead of live speech. Note that shrtwavmakr
            ' speaks the clipboard, not voicebox.
            If Len(Me.voicebox.Text) > 500 And RcrdCombo.Text <> "On" Then
                shrtwavmakr()
                Exit Sub

            End If
            ' From here on, any runtime error jumps to ender, which shows it and clears it.
            On Error GoTo ender
            If VoicesComboBox.SelectedIndex = -1 Then
                ' Index 2 is the default, or the last voice when fewer than three are listed.
                VoicesComboBox.SelectedIndex = Math.Min(2, VoicesComboBox.Items.Count - 1)
            End If

            Dim voice As SpVoice
            ' The list of running processes is taken before speaking and checked only after
            ' speaking ends.
            Dim computer_processes() As Process = Process.GetProcessesByName("Repeater")
            voice = New SpVoice
            voice.Rate = Me.TrackBar1.Value - 5
            For Each voice_in_list As SpObjectToken In voice.GetVoices
                ' Matching uses Contains, so every token whose description appears inside the
                ' selected item is spoken once.
                If VoicesComboBox.SelectedItem.ToString.Contains(voice_in_list.GetDescription) Then
                    voice.Voice = voice_in_list

                    If RcrdCombo.Text = "On" Then
                        If IO.Directory.Exists("C:\Temp") <> True Then
                            MsgBox("Can't find C:\Temp folder!", MsgBoxStyle.Exclamation)
                            Exit Sub
                        End If
                        Dim strReturn As String
                        ' These MCI commands open a new waveaudio device with the alias capture,
                        ' set it to 16-bit, 22050 Hz stereo, and start recording. Speak below runs
                        ' synchronously during the recording.
                        Call mciSendString("open new Type waveaudio Alias capture", "", 0, 0)
                        Call mciSendString("set capture bitspersample 16", "", 0, 0)
                        Call mciSendString("set capture samplespersec 22050", "", 0, 0)
                        Call mciSendString("set capture channels " & _
                        2, "", 0, 0)
                        Call mciSendString("record capture", "", 0, 0)
                    End If
                    voice.Speak(voicebox.Text, _
                            SpeechVoiceSpeakFlags.SVSFPurgeBeforeSpeak)
                    ' The save runs after every matched voice, whether or not recording is on.
                    ' mciSendString results are never checked.
                    Call mciSendString("save capture C:\Temp\First.wav", "", 0, 0)
                End If
            Next

            ' Clearing the box raises this handler again, and that call ends at the empty-text
            ' check.
            voicebox.Text = ""
            If RcrdCombo.Text = "On" Then
                ' The device is closed before saveit, so the copy reads the finished temp file.
                Call mciSendString("close capture", "", 0, 0)
                saveit()
            End If

            For Each Process_in_list As Process In computer_processes
                If Process_in_list.ProcessName = "Repeater" Then
                    If ListBox1.Items.Contains("Repeater") Then
                    ElseIf ListBox1.Items.Contains("Repeater") = False Then
                        ListBox1.Items.Add("Repeater")
                    End If
                End If
            Next
            ' The thread sleeps on its own, so the UI thread does not wait. Reloading the
            ' clipboard text enters this handler again at once and speaks the text again. This
            ' repeats for as long as a Repeater process is found.
            If ListBox1.Items.Contains("Repeater") Then
                ListBox1.Items.Clear()
                ListBox1.Refresh()
                Dim processhandeller As Thread

                processhandeller = New Thread(New _
                ThreadStart(AddressOf slepper))

                processhandeller.Start()
                voicebox.Text = ""
                voicebox.Text = Clipboard.GetText
                Exit Sub
            Else
                Exit Sub
            End If


' All runtime errors from the On Error section land here and are shown once.
ender:
            MsgBox(Err.Description)
            Err.Clear()
        Else
            Exit Sub
        End If
    End Sub

    ''' <summary>
    ''' The body of the thread that the repeat branch of voicebox_TextChanged starts. It pauses that
    ''' thread for a moment and returns.
    ''' </summary>
    Sub slepper()
        Thread.Sleep(500)
    End Sub

    ''' <summary>
    ''' Uses SpFileStream to render the clipboard text with the selected voice and rate into a wave
    ''' file in the Bookmarks folder. Process.Start then opens the file with its associated
    ''' application.
    ''' </summary>
    Public Sub shrtwavmakr()

        If VoicesComboBox.SelectedIndex = -1 Then
            ' Fills an empty voice list so that a default entry can be selected.
            If VoicesComboBox.Items.Count = 0 Then lodevoices()
            VoicesComboBox.SelectedIndex = Math.Min(2, VoicesComboBox.Items.Count - 1)
        End If
        Dim voiceSelectionObject As New SpVoice()
        Dim voice As SpObjectToken = Nothing
        Dim fileloc As String
        For Each voice In voiceSelectionObject.GetVoices
            ' This uses the same Contains match as voicebox_TextChanged. Several matches would
            ' each overwrite the same file.
            If VoicesComboBox.SelectedItem.ToString.Contains(voice.GetDescription) Then
                Dim outFileStream As New SpFileStream()
                outFileStream.Open("C:\Program Files\Clip Reader\Bookmarks\small.wav", _
                SpeechStreamFileMode.SSFMCreateForWrite, False)
                voiceSelectionObject.AudioOutputStream = outFileStream
                voiceSelectionObject.Voice = voice
                voiceSelectionObject.Rate = Me.TrackBar1.Value - 5
                voiceSelectionObject.Speak(Clipboard.GetText, _
                SpeechVoiceSpeakFlags.SVSFDefault)
                ' Speak with default flags is synchronous, so the stream is complete before Close.
                ' This wait is capped at 1 ms.
                voiceSelectionObject.WaitUntilDone(1)
                outFileStream.Close()
                outFileStream = Nothing
            End If
        Next
        voiceSelectionObject = Nothing

        fileloc = "C:\Program Files\Clip Reader\Bookmarks\small.wav"
        ' The file is only opened if the media player folder exists.
        If System.IO.Directory.Exists("C:\Program Files\Windows Media Player") <> True Then
            MsgBox("Please install Windows Media Player to continue", _
                MsgBoxStyle.Critical, "Clip Reader Message")
            Exit Sub
        End If
        If IO.File.Exists(fileloc) Then
            System.Diagnostics.Process.Start(fileloc)
        End If
    End Sub

    ''' <summary>
    ''' Copies the temp wave recorded by voicebox_TextChanged to the path chosen in the dialog.
    ''' Splitting and rejoining the directory and name gives the original path. Cancelling the
    ''' dialog copies nothing, and any failure is shown in a message box.
    ''' </summary>
    Sub saveit()

        Try


            Dim dlg As New SaveFileDialog
            dlg.InitialDirectory = "C:\Program Files\Clip Reader\Files"
            dlg.Filter = "Sound files(*.wav)|*.wav"

            If dlg.ShowDialog() = DialogResult.OK Then
                Dim pth As String = System.IO.Path.GetDirectoryName(dlg.FileName)
                Dim fn As String = System.IO.Path.GetFileName(dlg.FileName)
                FileCopy("C:\Temp\First.wav", pth + "\" + fn)
            End If
        Catch ex As Exception
            MsgBox(Err.Description)
            Err.Clear()
        End Try
    End Sub
End Class
