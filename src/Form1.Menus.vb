' Handles the main form's menu and button commands. Text moves between the desktop text box, the
' clipboard and files under the application's Files folder: it can be saved to and reloaded from
' .txt files, spoken to .wav files through SpVoice, or printed. Registry values under the current
' user hold the saved voice index and the logon Run entry. A timer polls an appointments file and
' shows a reminder when a line's timestamp matches the current time. Printing and preview depend
' on ReadDocument filling stringToPrint and documentContents before PrintPage consumes them page
' by page.
Imports System.Drawing.Imaging
Imports System.ComponentModel
Imports System.Security.Permissions
Imports System.Threading
Imports System.Drawing.Printing
Imports System.Threading.Thread
Imports System.CodeDom.Compiler
Imports Microsoft.Win32
Imports System.IO
Imports SpeechLib


Partial Public Class Form1
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' An empty selection shows a warning instead, so the clipboard keeps its old content;
    ''' Clipboard.SetText also rejects an empty string. Any failure from SetText, such as another
    ''' process holding the clipboard, is shown as its message.
    ''' </summary>
    Private Sub cpyMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cpyMenuItem.Click
        If Me.dsktpTextBox.SelectedText = "" Then
            MsgBox("Selected text not found!", MsgBoxStyle.Exclamation)
        Else
            Try
                Clipboard.SetText(Me.dsktpTextBox.SelectedText)
            Catch ex As Exception
                MsgBox(ex.Message)
            End Try
        End If

    End Sub

    ''' <summary>
    ''' Same logic as cpyMenuItem_Click for the mouse menu, so a change to one should be made to
    ''' both.
    ''' </summary>
    Private Sub CpyMowseMenu_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CpyMowseMenu.Click
        If Me.dsktpTextBox.SelectedText = "" Then
            MsgBox("Selected text not found!", MsgBoxStyle.Exclamation)
        Else
            Try
                Clipboard.SetText(Me.dsktpTextBox.SelectedText)
            Catch ex As Exception
                MsgBox(ex.Message)
            End Try
        End If
    End Sub

    Private Sub SavtxtMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SavtxtMenuItem.Click

        ' The clipboard is read before the dialog opens, so the file gets the text copied at click
        ' time. With no text on the clipboard, GetText gives an empty string and an empty file is
        ' written.
        Dim clipboardText As String = Clipboard.GetText
        Try

            Dim savefile As New System.Windows.Forms.SaveFileDialog

            With savefile
                .InitialDirectory = "C:\Program Files\Clip Reader\Files"
                .Filter = "Text files(*.txt)|*.txt"

            End With
            If (savefile.ShowDialog() = System.Windows.Forms.DialogResult.OK) Then
                ' StreamWriter with only a path overwrites any existing file and writes UTF-8.
                Dim writer As StreamWriter = New StreamWriter(savefile.FileName)
                writer.Write(clipboardText)
                writer.Close()
            End If
        Catch ex As Exception
            ' Err is filled from the caught exception, so Err.Description is that exception's
            ' message; Err.Clear resets it afterwards.
            MsgBox(Err.Description)
            Err.Clear()
        End Try

    End Sub

    Private Sub plybktxtMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles plybktxtMenuItem.Click
        ' GetFiles searches only the top folder. The check only stops the dialog when the folder
        ' holds no .txt files; the user may still browse elsewhere.
        Dim textFiles As Array = Directory.GetFiles("C:\Program Files\Clip Reader\Files", "*.txt")
        If textFiles.Length = 0 Then
            MsgBox("No text files saved yet.", vbInformation)
        Else
            ' Cleared before the dialog, so a cancelled dialog leaves the box empty rather than
            ' showing the previous file.
            svdfileRichTextBox.Text = ""
            Dim openfile As New OpenFileDialog
            openfile.Title = ("Please Select Saved Text File")
            openfile.Filter = ("Text files(*.txt)|*.txt")
            openfile.FileName = ""
            openfile.InitialDirectory = "C:\Program Files\Clip Reader\Files"
            If openfile.ShowDialog() = DialogResult.OK Then
                Dim selectedfile As String = openfile.FileName
                ' Loaded as plain text, so any markup in the file shows as literal characters. The
                ' loaded text is then placed on the clipboard, unless the file is empty.
                svdfileRichTextBox.LoadFile(selectedfile, RichTextBoxStreamType.PlainText)
                If svdfileRichTextBox.Text <> "" Then Clipboard.SetText(svdfileRichTextBox.Text)
            End If
        End If
    End Sub

    Private Sub WavFileMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles WavFileMenuItem.Click
        ' Same gate as the text playback, using .wav files in the same folder.
        Dim soundFiles As Array = Directory.GetFiles("C:\Program Files\Clip Reader\Files", "*.wav")
        If soundFiles.Length = 0 Then
            MsgBox("No text files saved yet.", vbInformation)
        Else
            svdfileRichTextBox.Text = ""
            Dim openfile As New OpenFileDialog
            openfile.Title = ("Please Select Saved Sound File")
            openfile.Filter = ("Sound files(*.wav)|*.wav")
            openfile.FileName = ""
            openfile.InitialDirectory = "C:\Program Files\Clip Reader\Files"
            If openfile.ShowDialog() = DialogResult.OK Then
                Dim selectedfile As String = openfile.FileName
                ' Audio.Play returns at once and plays in the background, which is what lets
                ' StpMenuItem stop it. A file that is not a valid wave file raises an error here.
                My.Computer.Audio.Play(selectedfile)
            End If
        End If
    End Sub

    Private Sub StpMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles StpMenuItem.Click
        ' Stops sound started by Audio.Play; with nothing playing it has no effect.
        My.Computer.Audio.Stop()
    End Sub

    Public Sub New()

        ' This call is required by the Windows Form Designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.

    End Sub

    Private Sub WAVTOMP3ToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles WAVTOMP3ToolStripMenuItem.Click
        ' Two separate checks: Unchecked shows the message, Checked opens Pickafile, and an
        ' Indeterminate state does neither.
        If Me.paidBox.CheckState = CheckState.Unchecked Then
            MsgBox("You must buy Clip Reader online" & Chr(13) & "to access wav to mp3 cnversion!", MsgBoxStyle.Exclamation)
        End If
        If Me.paidBox.CheckState = CheckState.Checked Then
            Dim pick As New Pickafile()
            pick.Show()
        End If
    End Sub

    Private Sub CrtMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CrtMenuItem.Click
        ' Reminder polling is stopped before the Reminder form opens and is not restarted by this
        ' handler.
        remindTimer.Stop()
        remindTimer.Enabled = False
        Dim remindme As New Reminder
        remindme.Show()
    End Sub

    Private Sub SavVoicMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SavVoicMenuItem.Click

        ' SelectedIndex -1 means no voice is chosen, so there is nothing to store.
        If Me.VoicesComboBox.SelectedIndex = -1 Then
            MsgBox("You must select a voice first!", MsgBoxStyle.Critical)
        Else
            savVoic()
        End If
    End Sub

    Sub savVoic()

        ' Opened writable so SetValue can succeed; OpenSubKey returns Nothing when the key is
        ' missing, and CreateSubKey then makes it.
        Dim CUkey As RegistryKey = Registry.CurrentUser.OpenSubKey("SOFTWARE\\Clip Reader\\Voice", True)
        ' IF IT DOES NOT EXIST, THEN CREATE THE NEW SUBKEY
        If CUkey Is Nothing Then CUkey = Registry.CurrentUser.CreateSubKey("SOFTWARE\\Clip Reader\\Voice")
        ' The list position is stored as text, not the voice name, so if the voice list is filled
        ' in a different order, a later read points at a different voice.
        CUkey.SetValue("Selection", Me.VoicesComboBox.SelectedIndex.ToString)

        CUkey.Close()
        MsgBox("Voice selection saved!", MsgBoxStyle.Exclamation)

    End Sub

    Private Sub AutoStartMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles AutoStartMenuItem.Click
        ' The item stays disabled while the question is open. Windowsstart and nowindowstart
        ' re-enable it, but nowindowstart returns early without doing so when the Run key is
        ' missing.
        Me.AutoStartMenuItem.Enabled = False
        Me.voicebox.Text = "Start Clip Reader with Windows?"
        Dim ans As MsgBoxResult = MsgBox("Start Clip Reader with Windows?", MsgBoxStyle.YesNo, "Start with Windows?")
        If ans = MsgBoxResult.Yes Then
            Windowsstart()
        ElseIf ans = MsgBoxResult.No Then
            nowindowstart()
        Else
            Exit Sub
        End If


    End Sub

    Sub Windowsstart()

        Dim CUkey As RegistryKey = Registry.CurrentUser.OpenSubKey("SOFTWARE\\Microsoft\\Windows\\CurrentVersion\\Run\\", True)
        ' IF IT DOES NOT EXIST, THEN CREATE THE NEW SUBKEY
        If CUkey Is Nothing Then CUkey = Registry.CurrentUser.CreateSubKey("SOFTWARE\\Microsoft\\Windows\\CurrentVersion\\Run\\")
        ' Windows runs current-user Run entries at logon; the value is the quoted executable path
        ' followed directly by the /normal/regrun arguments.
        CUkey.SetValue("Clip Reader", """C:\Program Files\Clip Reader\Clip Reader.exe""/normal/regrun")

        CUkey.Close()
        MsgBox("Start with Windows enabled.", vbInformation)
        Me.AutoStartMenuItem.Enabled = True
    End Sub

    Sub nowindowstart()
        Dim CUkey As Microsoft.Win32.RegistryKey = Microsoft.Win32.Registry.CurrentUser.OpenSubKey("SOFTWARE\\Microsoft\\Windows\\CurrentVersion\\Run", True)

        If CUkey Is Nothing Then
            ' Key doesn't exist; do whatever you want to handle the missing key
            Return
        End If

        ' Passing False makes DeleteValue silent when the value is already absent, so disabling
        ' twice raises no error.
        CUkey.DeleteValue("Clip Reader", False)
        CUkey.Close()
        MsgBox("Start with Windows disabled.", vbInformation)
        Me.AutoStartMenuItem.Enabled = True

    End Sub

    ''' <summary>
    ''' On each tick the whole file is reloaded into the list box, one line per item, and every line
    ''' is checked against the current time.
    ''' </summary>
    Private Sub remindTimer_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles remindTimer.Tick

        If IO.File.Exists("C:\Program Files\Clip Reader\Appointments.txt") Then

            Me.chkappntmntsListBox.Items.Clear()

            Dim sr As New StreamReader("C:\Program Files\Clip Reader\Appointments.txt")
            While Not sr.EndOfStream
                Me.chkappntmntsListBox.Items.Add(sr.ReadLine())
            End While
            sr.Close()

            Dim appointment As String

            For Each appointment In chkappntmntsListBox.Items

                ' Each line starts with a timestamp, then a space and the title. For a
                ' 19-character stamp with the title Lunch, the first 23 characters end in Lun, the
                ' last space is at 20, date_find is the stamp and title is Lunch. A space inside
                ' the title's first characters moves the split into the title. A line with no
                ' space gives 0 and an empty date.
                Dim leftpart As String = Strings.Left(appointment, 23)
                Dim dateend As Integer = InStrRev(leftpart, " ")
                Dim date_find As String = Strings.Left(appointment, dateend)

                date_find = Trim(date_find)
                ' DateTime.Now.ToString uses the current culture and is precise to the second, so
                ' a reminder fires only if a tick falls in the same second as the stored stamp, in
                ' the same format.
                If date_find = DateTime.Now.ToString Then

                    Dim title As String = Strings.Right(appointment, Len(appointment) - dateend)
                    ' Both timers are stopped while the modal message box is open, so no further
                    ' ticks run until the user closes it and getEmailAlert returns; then both are
                    ' restarted.
                    Me.readTimer.Stop()
                    Me.remindTimer.Stop()
                    Me.remindTimer.Enabled = False
                    Me.readTimer.Enabled = False
                    Me.voicebox.Text = title
                    Clipboard.SetText(appointment)
                    MsgBox(title, vbInformation, "Appointment Reminder")
                    getEmailAlert()

                    Me.remindTimer.Enabled = True
                    Me.readTimer.Enabled = True
                    Me.readTimer.Start()
                    Me.remindTimer.Start()
                End If
            Next appointment

        End If
    End Sub


    Private Sub rmndtxt_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rmndtxt.TextChanged

    End Sub

    Private Sub RecordToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RecordToolStripMenuItem.Click
        ' GetText gives an empty string when the clipboard holds no text, so recording needs
        ' copied text.
        If Clipboard.GetText = "" Then
            MsgBox("First you must copy text to the clipboard for recording.", vbInformation, "Clip Reader Message")
            Exit Sub
        End If

        wavflemakr()

    End Sub

    Public Sub wavflemakr()

        ' With no voice chosen, an empty voice list is loaded and the third entry is used, or the
        ' last one when fewer than three are listed.
        If Me.VoicesComboBox.SelectedIndex = -1 Then
            If Me.VoicesComboBox.Items.Count = 0 Then lodevoices()
            Me.VoicesComboBox.SelectedIndex = Math.Min(2, Me.VoicesComboBox.Items.Count - 1)
        End If
        Try

            'desktop wav file 
            '''''' set SpVoice variable *************************************************
            Dim voice As New SpVoice
            ' declare voice as the SpeechLib.SpVoice
            Dim voicetoken As SpObjectToken
            ' Each installed voice whose description appears in the selected combo text is used.
            ' Each match reopens Desktop.wav for create-and-write, so with several matches the
            ' last one's recording is kept.
            For Each voicetoken In voice.GetVoices
                ' If no voice could be selected (index -1), SelectedItem is Nothing and this call
                ' fails inside the Try, ending in the error message.
                If Me.VoicesComboBox.SelectedItem.ToString.Contains(voicetoken.GetDescription) Then
                    Dim voicestream As New SpFileStream
                    ' to save as wav file 
                    voicestream.Open("C:\Program Files\Clip Reader\Bookmarks\Desktop.wav", SpeechLib.SpeechStreamFileMode.SSFMCreateForWrite, False)
                    ' Output goes to the file stream instead of the speakers, so the text is
                    ' recorded silently.
                    voice.AudioOutputStream = voicestream
                    '''''' set whatever data found flagged voice selection to voicetoken and set volume and rate   
                    voice.Voice = voicetoken
                    ' The track bar value is shifted down by 5 for the SpVoice rate: a value of 5
                    ' gives rate 0 and 8 gives rate 3.
                    voice.Rate = Me.TrackBar1.Value - 5
                    ' Speak with default flags runs synchronously, so the whole clipboard text is
                    ' written before Close finishes the wave file.
                    voice.Speak(My.Computer.Clipboard.GetText)
                    voice.WaitUntilDone(1)
                    voicestream.Close()
                    voicestream = Nothing
                End If

            Next



        Catch ex As Exception
            MsgBox(Err.Description)
            Err.Clear()
            Exit Sub
        End Try
        ' Reached only when the recording raised no error.
        Try
            Dim savefile As New System.Windows.Forms.SaveFileDialog
            Dim folder As String
            Dim filename As String
            With savefile
                .InitialDirectory = "C:\Program Files\Clip Reader\Files"
                .Filter = "Sound files(*.wav)|*.wav"

            End With
            If (savefile.ShowDialog() = System.Windows.Forms.DialogResult.OK) Then
                ' Folder and name are split and rejoined, giving the chosen full path. The
                ' recording stays in Bookmarks as Desktop.wav and is replaced on the next
                ' recording.
                folder = System.IO.Path.GetDirectoryName(savefile.FileName)
                filename = System.IO.Path.GetFileName(savefile.FileName)

                FileCopy("C:\Program Files\Clip Reader\Bookmarks\Desktop.wav", folder & "\" & filename)
                MsgBox("File saved to folder.")

            End If
        Catch ex As Exception
            MsgBox(Err.Description)
            Err.Clear()
        End Try
        Exit Sub
    End Sub

    Private Sub RcrdCombo_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RcrdCombo.Click


    End Sub

    Private Sub RcrdCombo_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RcrdCombo.TextChanged
        ' Only the exact texts On and Off change the Record item; any other text leaves it as it
        ' was.
        If Me.RcrdCombo.Text = "On" Then
            RecordToolStripMenuItem.Enabled = False
        End If
        If Me.RcrdCombo.Text = "Off" Then
            RecordToolStripMenuItem.Enabled = True
        End If

    End Sub
    '///////printing
    Public Sub PrintFile(ByVal Filename As String)
        ' The shell's print verb hands the file to the application registered for its type, with a
        ' hidden window. A file type with no print verb makes Process.Start raise an error.
        Dim ShellEx As New ProcessStartInfo
        With ShellEx
            .FileName = Filename
            .Verb = "print"
            .WindowStyle = ProcessWindowStyle.Hidden
        End With
        Process.Start(ShellEx)
    End Sub
    Private Sub prntMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles prntMenuItem.Click
        ' With the text box hidden, Yes opens it. If the clipboard then has text, the paste offer
        ' runs and the handler returns without printing, so the user prints with a second click.
        ' Yes with an empty clipboard continues to the empty-text check below.
        If Me.dsktpTextBox.Visible = False Then
            Dim msg As String = "First you must open the desktop text area and paste text inside" & vbCr & "of the textbox area first to begin creating a printable document." & vbCr & "Would you like the desktop text area opened for you?"
            Dim title As String = "Open desktop text area?"
            Dim response As MsgBoxResult = MsgBox(msg, MsgBoxStyle.YesNo, title)
            If response = MsgBoxResult.Yes Then
                Me.ShwToolStripMenuItem.PerformClick()

                If Not Clipboard.GetText = "" Then
                    pastequery()
                    Return
                End If

            End If
            If response = MsgBoxResult.No Then
                Return
            End If
        End If
        If Me.dsktpTextBox.Text = "" Then
            MsgBox("You must enter some text to print first!", MsgBoxStyle.Exclamation, "Clip Reader Message")
            Exit Sub
        End If
        If Me.dsktpTextBox.Visible = True Then

            ' The print form is shown with this form as owner, so it stays above the main window.
            Dim print As New hidprntng
            print.Show(Me)

        End If

    End Sub

    Sub pastequery()
        Dim msg As String = "Their appears to be text currently copied to the clipboard." & vbCr & "Would you like it copied to the desktop text area for you?"
        Dim title As String = "Paste current clipboard text?"
        Dim response As MsgBoxResult = MsgBox(msg, MsgBoxStyle.YesNo, title)
        If response = MsgBoxResult.Yes Then
            ' The clipboard is checked again because it may change while the question is open.
            ' Clearing first makes the box change even when the clipboard holds the same text.
            If Not Clipboard.GetText = "" Then
                dsktpTextBox.Text = ""
                dsktpTextBox.Text = Clipboard.GetText
            End If

        End If
    End Sub


    ''' <summary>
    ''' Round-trips the text box through print.txt in the user's temp folder. It refills both
    ''' documentContents and stringToPrint, so it must run before each preview, because PrintPage
    ''' uses up stringToPrint.
    ''' </summary>
    Public Sub ReadDocument()
        Dim printfilepath As String = Path.Combine(Path.GetTempPath(), "print.txt")
        Me.dsktpTextBox.SaveFile(printfilepath, RichTextBoxStreamType.PlainText)

        ' DocumentName is the name shown for the job in the preview and print queue, not a file
        ' path.
        PrintDocument1.DocumentName = "print.txt"

        ' Reading the saved file back gives the text box's plain text. The Using block closes both
        ' the reader and the stream before the next preview saves over the file.
        Using printStream As New FileStream(printfilepath, FileMode.Open), streamToPrint As New StreamReader(printStream)
            documentContents = streamToPrint.ReadToEnd()
        End Using
        stringToPrint = documentContents
    End Sub

    Private Sub prntmowseMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles prntmowseMenuItem.Click
        Me.prntMenuItem.PerformClick()
    End Sub

    Private Sub PrntPrevwMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PrntPrevwMenuItem.Click
        ' Checked before ReadDocument so an empty box never produces a blank preview.
        If Me.dsktpTextBox.Text = "" Then
            MsgBox("You must enter some text to print first!", MsgBoxStyle.Exclamation, "Clip Reader Message")
            Exit Sub
        End If
        ReadDocument()
        ' The preview draws pages by raising PrintDocument1's PrintPage events, so it needs the
        ' text that ReadDocument just loaded.
        printPreviewDialog1.Document = PrintDocument1
        printPreviewDialog1.WindowState = FormWindowState.Maximized
        printPreviewDialog1.ShowDialog()
    End Sub

    ''' <summary>
    ''' Created once with the form and reused by every preview.
    ''' </summary>
    Dim printPreviewDialog1 As New PrintPreviewDialog()


    Public Sub printDocument1_PrintPage(ByVal sender As Object, ByVal e As PrintPageEventArgs) Handles PrintDocument1.PrintPage
        Dim charsPrinted As Integer = 0
        Dim linesPrinted As Integer = 0
        ' MeasureString uses the margin size to count how many characters fit on the page.
        ' DrawString then draws the full string clipped to the margins, so only that many appear.
        ' The same StringFormat keeps the count and the drawing in step.
        e.Graphics.MeasureString(stringToPrint, Me.Font, e.MarginBounds.Size, StringFormat.GenericTypographic, charsPrinted, linesPrinted)
        e.Graphics.DrawString(stringToPrint, Me.Font, Brushes.Black, e.MarginBounds, StringFormat.GenericTypographic)
        ' Dropping the printed characters leaves the next page's text: for 5000 characters with
        ' 1800 fitting, 3200 remain and HasMorePages is True.
        stringToPrint = stringToPrint.Substring(charsPrinted)
        e.HasMorePages = (stringToPrint.Length > 0)
        If e.HasMorePages = False Then
            ' When the last page is done, the full text is restored so a print started from the
            ' preview window runs from the beginning again.
            stringToPrint = documentContents
        End If
    End Sub

    Private Sub PrntPrevwMowsemenu_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PrntPrevwMowsemenu.Click
        ' Mouse-menu twins use PerformClick, so the checks live only in the main menu handlers.
        Me.PrntPrevwMenuItem.PerformClick()
    End Sub

    Private Sub WebPageToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles WebPageToolStripMenuItem.Click
        xtractit.Show()
    End Sub

    Private Sub sclctallMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles sclctallMenuItem.Click
        If Me.dsktpTextBox.Text = "" Then
            MsgBox("No text found for selection!", MsgBoxStyle.Exclamation, "Clip Reader Message")

            Exit Sub
        Else

            ' Empty text shows a message instead, so SelectAll runs only when there is something
            ' to select.
            Me.dsktpTextBox.SelectAll()
        End If

    End Sub

    Private Sub spdButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles spdButton.Click
        ' Clearing first makes the next assignment a real change, so TextChanged is raised even
        ' when the sample was already showing.
        Me.voicebox.Text = ""

        Me.voicebox.Text = "This is some sample text to listen to"
    End Sub

    Private Sub TrackBar1_Scroll(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TrackBar1.Scroll

    End Sub

    Private Sub EbookReaderToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles EbookReaderToolStripMenuItem.Click
        Dim ebkrdr As New ebookreader
        ebkrdr.Show()
    End Sub

    Private Sub localregval_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles localregval.TextChanged

    End Sub

    Private Sub dsktpTextBox_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles dsktpTextBox.TextChanged

    End Sub

    Private Sub pawsebookToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles pawsebookToolStripMenuItem.Click
        ' The label toggles between Pause and Resume, and the matching word is put on the
        ' clipboard. Any other label text does nothing.
        If Me.pawsebookToolStripMenuItem.Text = "Pause" Then
            Me.pawsebookToolStripMenuItem.Text = "Resume"
            Clipboard.SetText("Pause")
        ElseIf Me.pawsebookToolStripMenuItem.Text = "Resume" Then
            Me.pawsebookToolStripMenuItem.Text = "Pause"
            Clipboard.SetText("Resume")
        End If
    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)

    End Sub

    Private Sub HlpMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles HlpMenuItem.Click

        Dim hlppg As New Help1
        hlppg.Show()
    End Sub

    Private Sub fcebookMenuItem7_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles fcebookMenuItem7.Click
        Dim fcpg As String = "https://www.social.example/pages/product-page"
        ' The address opens in the first of two browser install folders found. voicebox is updated
        ' only on the second path, and with neither folder present the address is shown in a
        ' message.
        If Not Directory.Exists("C:\Program Files\Internet Explorer") Then
            If Directory.Exists("C:\Program Files\Mozilla Firefox") Then
                Me.voicebox.Text = "opening one drive online"
                Shell("C:\Program Files\Mozilla Firefox\firefox.exe " & fcpg, AppWinStyle.NormalFocus)
            Else
                MsgBox("Internet Explorer not found!" & vbCr & "Please visit:" & fcpg)
            End If
        Else
            Shell("C:\Program Files\Internet Explorer\iexplore.exe " & fcpg, AppWinStyle.NormalFocus)
        End If

    End Sub

    Private Sub DsktopMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles DsktopMenuItem.Click
        Try
            ' The three color handlers share ColorDialog1, so each opens showing the last color
            ' chosen in any of them. The catch reads the message but discards it, so any failure
            ' shows nothing.
            If (ColorDialog1.ShowDialog() = Windows.Forms.DialogResult.OK) Then
                Me.BackColor = ColorDialog1.Color

            End If
        Catch ex As Exception
            ex.InnerException.Message.ToString()
        End Try
    End Sub

    Private Sub TxtAreMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TxtAreMenuItem.Click
        Try
            If (ColorDialog1.ShowDialog() = Windows.Forms.DialogResult.OK) Then
                ' Only the text box background changes; the form color stays as it was.
                Me.dsktpTextBox.BackColor = ColorDialog1.Color


            End If
        Catch ex As Exception
            ex.InnerException.Message.ToString()
        End Try
    End Sub

    Private Sub FontToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles FontToolStripMenuItem.Click

        Try
            If (ColorDialog1.ShowDialog() = Windows.Forms.DialogResult.OK) Then
                ' Every character is selected first so the chosen color applies to all existing
                ' text. The selection is left in place afterwards.
                Me.dsktpTextBox.SelectAll()
                Me.dsktpTextBox.SelectionColor = ColorDialog1.Color
            End If
        Catch ex As Exception
            ex.InnerException.Message.ToString()
        End Try
    End Sub
End Class
