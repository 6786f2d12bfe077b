Imports System.IO

''' <summary>
''' What the tests read back: the working folder that stands in for the install folder, the texts
''' handed to espeak-ng (helpers/espeak-ng notes them in speech.log) and the files opened with the
''' media player (helpers/xdg-open notes them in opened.log).
''' </summary>
Public Module Support
    Public ReadOnly Install As String = Path.Combine(Environment.CurrentDirectory, "C:/Program Files/Clip Reader")
    Public ReadOnly Files As String = Path.Combine(Install, "Files")
    Public ReadOnly Bookmarks As String = Path.Combine(Install, "Bookmarks")

    ''' <summary>Each text spoken so far, with espeak-ng's options before a tab.</summary>
    Public Function Speech() As String()
        If Not File.Exists("speech.log") Then Return New String() {}
        Return File.ReadAllLines("speech.log")
    End Function

    Public Function SpokenCount(text As String) As Integer
        Return Speech().Count(Function(line) line.EndsWith(vbTab & text))
    End Function

    Public Function Opened() As String()
        If Not File.Exists("opened.log") Then Return New String() {}
        Return File.ReadAllLines("opened.log")
    End Function

    ''' <summary>Waits until the text has been spoken the given number of times in all.</summary>
    Public Sub WaitSpoken(text As String, Optional times As Integer = 1, Optional seconds As Integer = 20)
        Ui.WaitFor(Function() SpokenCount(text) >= times, seconds)
    End Sub

    ''' <summary>A WAV file's format and the seconds of sound it holds.</summary>
    Public Function WavSeconds(wav As String, Optional ByRef channels As Integer = 0, Optional ByRef rate As Integer = 0, Optional ByRef bits As Integer = 0) As Double
        Dim bytes() As Byte = File.ReadAllBytes(wav)
        Assert.Equal("RIFF", Text.Encoding.ASCII.GetString(bytes, 0, 4))
        Assert.Equal("WAVEfmt ", Text.Encoding.ASCII.GetString(bytes, 8, 8))
        channels = BitConverter.ToInt16(bytes, 22)
        rate = BitConverter.ToInt32(bytes, 24)
        bits = BitConverter.ToInt16(bytes, 34)
        Assert.Equal("data", Text.Encoding.ASCII.GetString(bytes, 36, 4))
        Dim size As Integer = BitConverter.ToInt32(bytes, 40)
        Assert.Equal(bytes.Length - 44, size)
        Return size / (rate * channels * bits / 8)
    End Function

    ''' <summary>The PDF files the CUPS PDF printer has written (in the real home's PDF folder).</summary>
    Public Function Pdfs() As String()
        Dim folder As String = Path.Combine(Environment.GetEnvironmentVariable("PDF_HOME"), "PDF")
        Return If(Directory.Exists(folder), Directory.GetFiles(folder), New String() {})
    End Function

    ''' <summary>Waits for the one PDF more than there were and returns its text.</summary>
    Public Function NextPrinted(before As Integer) As String
        Ui.WaitFor(Function() Pdfs().Length > before, 60)
        Threading.Thread.Sleep(2000)
        Assert.Equal(before + 1, Pdfs().Length)
        Dim pdf As String = Pdfs().OrderBy(Function(p) File.GetLastWriteTime(p)).Last()
        Dim text As Process = Process.Start(New ProcessStartInfo("pdftotext", """" & pdf & """ -") With {.UseShellExecute = False, .RedirectStandardOutput = True})
        Dim printed As String = text.StandardOutput.ReadToEnd()
        text.WaitForExit()
        Return printed
    End Function

    ''' <summary>
    ''' Closes the repeat box if it is open and waits until Repeater.exe has ended too, so that the
    ''' next test starts with no repeat box.
    ''' </summary>
    Public Sub CloseRepeatBox()
        For Each box As Process In Process.GetProcessesByName("Repeater")
            box.Kill()
        Next
        Ui.WaitFor(Function() Directory.GetDirectories("/proc").Any(Function(p) Repeating(p)) = False, 10)
    End Sub

    Private Function Repeating(process As String) As Boolean
        Try
            Return File.ReadAllText(Path.Combine(process, "cmdline")).Contains("Repeater")
        Catch ex As Exception
            Return False
        End Try
    End Function

    ''' <summary>
    ''' Runs a test's steps as on a machine with one voice: while VOICES is set, helpers/espeak-ng
    ''' lists one voice, and the form's voice list is loaded again with none chosen. Then all the
    ''' voices are listed again and the chosen one is chosen again.
    ''' </summary>
    Public Sub WithOneVoice(voices As ToolStripComboBox, lodevoices As Action, steps As Action)
        Dim chosen As Integer = Ui.Get(Function() voices.SelectedIndex)
        Dim reload As Action = Sub()
                                   voices.Items.Clear()
                                   lodevoices()
                               End Sub
        Environment.SetEnvironmentVariable("VOICES", "1")
        Try
            Ui.Act(reload)
            steps()
        Finally
            Environment.SetEnvironmentVariable("VOICES", Nothing)
            Ui.Act(Sub()
                       reload()
                       voices.SelectedIndex = chosen
                   End Sub)
        End Try
    End Sub

    ''' <summary>A path in the working folder for a file a test writes.</summary>
    Public Function NewFile(folder As String, extension As String) As String
        Return Path.Combine(folder, Guid.NewGuid().ToString("N").Substring(0, 8) & extension)
    End Function
End Module
