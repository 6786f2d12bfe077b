' Stand-in for SpeechLib, the Windows speech engine's COM library, which is not on this machine.
' It has only the members Clip Reader calls and hands the speaking on to Debian's espeak-ng: its
' English voices are the voices, and Speak either speaks to the sound device or, with an open
' SpFileStream as AudioOutputStream, writes the speech into that file as a WAV.
Imports System.IO
Imports System.Text

Public Enum SpeechVoiceSpeakFlags
    SVSFDefault = 0
    SVSFPurgeBeforeSpeak = 2
End Enum

Public Enum SpeechStreamFileMode
    SSFMCreateForWrite = 3
End Enum

''' <summary>A voice: its name as espeak-ng lists it and the voice file espeak-ng loads.</summary>
Public Class SpObjectToken
    Private ReadOnly description As String
    Friend ReadOnly VoiceFile As String

    Friend Sub New(description As String, voiceFile As String)
        Me.description = description
        Me.VoiceFile = voiceFile
    End Sub

    Public Function GetDescription() As String
        Return description
    End Function
End Class

''' <summary>A WAV file that Speak writes into while it is the voice's AudioOutputStream.</summary>
Public Class SpFileStream
    Friend Stream As FileStream

    ' Opened through .NET's file API, so a Windows path lands where the program's own file calls
    ' put it. The only mode the program uses creates or replaces the file.
    Public Sub Open(FileName As String, FileMode As SpeechStreamFileMode, DoEvents As Boolean)
        Stream = New FileStream(FileName, IO.FileMode.Create, FileAccess.Write)
    End Sub

    Public Sub Close()
        If Stream IsNot Nothing Then Stream.Close()
        Stream = Nothing
    End Sub
End Class

Public Class SpVoice
    Public Voice As SpObjectToken
    ''' <summary>SAPI's rate: -10 to 10, 0 is normal speed.</summary>
    Public Rate As Integer
    Public AudioOutputStream As SpFileStream

    ''' <summary>espeak-ng's English voices, leaving out the mbrola ones (their data is not
    ''' installed) and the variants.</summary>
    Public Function GetVoices() As List(Of SpObjectToken)
        Dim voices As New List(Of SpObjectToken)
        Dim lines() As String = RunEspeak("--voices=en", Nothing).Split(ChrW(10))
        ' Columns: Pty, Language, Age/Gender, VoiceName, File, Other Languages; a header first.
        For Each line As String In lines.Skip(1)
            Dim fields() As String = line.Split(New Char() {" "c}, StringSplitOptions.RemoveEmptyEntries)
            If fields.Length < 5 OrElse fields(4).StartsWith("mb/") OrElse fields(4).StartsWith("!v/") Then Continue For
            voices.Add(New SpObjectToken(fields(3), fields(4)))
        Next
        Return voices
    End Function

    ''' <summary>Speaks synchronously: it returns when espeak-ng has finished.</summary>
    Public Function Speak(Text As String, Optional Flags As SpeechVoiceSpeakFlags = SpeechVoiceSpeakFlags.SVSFDefault) As Integer
        ' espeak-ng's normal speed is 175 words a minute; SAPI's rate 10 is three times normal
        ' and -10 a third of it.
        Dim speed As Integer = CInt(175 * Math.Pow(3, Math.Max(-10, Math.Min(10, Rate)) / 10))
        Dim arguments As String = "--stdin -s " & Math.Max(80, speed)
        If Voice IsNot Nothing Then arguments &= " -v " & Voice.VoiceFile
        If AudioOutputStream Is Nothing OrElse AudioOutputStream.Stream Is Nothing Then
            RunEspeak(arguments, Text)
            Return 0
        End If
        Dim wave As String = Path.GetTempFileName()
        Try
            RunEspeak(arguments & " -w """ & wave & """", Text)
            Dim bytes() As Byte = File.ReadAllBytes(wave)
            AudioOutputStream.Stream.Write(bytes, 0, bytes.Length)
        Finally
            File.Delete(wave)
        End Try
        Return 0
    End Function

    ''' <summary>Speak is synchronous, so there is never anything left to wait for.</summary>
    Public Function WaitUntilDone(msTimeout As Integer) As Boolean
        Return True
    End Function

    Private Shared Function RunEspeak(arguments As String, input As String) As String
        Dim start As New ProcessStartInfo("espeak-ng", arguments)
        start.UseShellExecute = False
        start.RedirectStandardInput = True
        start.RedirectStandardOutput = True
        Using espeak As Process = Process.Start(start)
            Dim text() As Byte = Encoding.UTF8.GetBytes(If(input, ""))
            espeak.StandardInput.BaseStream.Write(text, 0, text.Length)
            espeak.StandardInput.Close()
            Dim output As String = espeak.StandardOutput.ReadToEnd()
            espeak.WaitForExit()
            Return output
        End Using
    End Function
End Class
