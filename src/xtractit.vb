''' <summary>
''' Imports web pages into an editable text box and reads text aloud or records it to wave files
''' through SAPI voices. Addresses typed into webgoBox, or followed from open Internet Explorer
''' windows by DetectIEtimer, load into the embedded browser Web1, and DisplayText filters the
''' rendered page into dsktpTextBox. Every spoken request is written to voicebox, whose TextChanged
''' handler takes the voice from VoicesComboBox and the rate from TrackBar1; buttons, menus and the
''' clipboard poller all feed it. readTimer drives clipboard polling through the readtxtTime
''' counter, and lodeTimer suspends that polling while it runs. Printing needs ReadDocument to run
''' first, because PrintDocument1 pages through the stringToPrint it fills.
''' </summary>
Public Class xtractit
    ''' <summary>
    ''' Loads the typed address in Web1 and in every shell window whose address starts with "http".
    ''' That prefix covers https pages too, and it skips folder windows, whose addresses start with
    ''' "file:".
    ''' </summary>
    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click

        Web1.Navigate(webgoBox.Text)

        Dim ie As SHDocVw.InternetExplorer
        Dim shw As SHDocVw.ShellWindows
        shw = New SHDocVw.ShellWindows
        For Each ie In shw
            If Strings.Left(ie.LocationURL, 4) = "http" Then
                ie.Navigate(webgoBox.Text)
            End If
        Next

    End Sub

    ''' <summary>
    ''' After each completed load the address box shows the URL Web1 actually reached, redirects
    ''' included. Detection then stops, so open IE windows are no longer followed or closed until
    ''' Detect is pressed again.
    ''' </summary>
    Private Sub Web1_DocumentCompleted(ByVal sender As System.Object, ByVal e As System.Windows.Forms.WebBrowserDocumentCompletedEventArgs) Handles Web1.DocumentCompleted

        webgoBox.Text = Web1.Document.Url.ToString

        If DetectIEtimer.Enabled = True Then
            DetectIEtimer.Enabled = False
            DetectIEtimer.Stop()
        End If

    End Sub

    ''' <summary>
    ''' The editor takes the upper half of the form and Web1 the lower half; the 80 px leaves side
    ''' margins. Detect's click handler starts watching IE windows right away, and readTimer starts
    ''' reading the clipboard.
    ''' </summary>
    Private Sub xtractit_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        ' Speech rate is always TrackBar1.Value - 5, so 5 maps to the neutral SAPI rate 0; a value
        ' of 8 gives +3 and 0 gives -5.
        TrackBar1.Value = 5
        dsktpTextBox.Width = Me.Width - 80
        dsktpTextBox.Height = Me.Height - (Me.Height \ 2)
        Web1.Height = Me.Height \ 2
        Web1.Width = Me.Width - 80
        DtctButton_Click(DtctButton, EventArgs.Empty)
        readTimer.Start()

        ' Fills VoicesComboBox once at startup; wavflemakr and shrtwavmakr reload it only when the
        ' list is empty.
        lodevoices()

    End Sub

    ''' <summary>
    ''' Lists installed SAPI voices by description, leaving out any whose description contains
    ''' "Sample", "Chinese", "Mike" or "Mary". The Sample branch is empty, so those voices are
    ''' skipped just as the Continue For branches skip the others. Entries are appended, so a second
    ''' call would list each voice twice.
    ''' </summary>
    Sub lodevoices()

        Dim spVoice As New SpeechLib.SpVoice()
        Dim voice As SpeechLib.SpObjectToken

        For Each voice In spVoice.GetVoices()
            If voice.GetDescription.Contains("Sample") Then
            ElseIf voice.GetDescription.Contains("Chinese") Then
                Continue For
            ElseIf voice.GetDescription.Contains("Mike") Then
                Continue For
            ElseIf voice.GetDescription.Contains("Mary") Then
                Continue For
            Else

                VoicesComboBox.Items.Add(voice.GetDescription)

            End If
        Next

        spVoice = Nothing

    End Sub

    Private Sub Button3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button3.Click

        ' Clears the page text and the editor together, and only when the editor already has text.
        If dsktpTextBox.Text = "" Then
            MsgBox("No text found!", MsgBoxStyle.Exclamation, "Clip Reader Message")
            Exit Sub
        Else
            RichTextBox1.Clear()
            dsktpTextBox.Clear()
        End If

    End Sub


    Private Sub RichTextBox1_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RichTextBox1.TextChanged

    End Sub

    Private Sub ImprButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ImprButton.Click

        ' The message does not end the import. With an empty address DisplayText never fills
        ' RichTextBox1, so its loop sees no lines and the editor stays empty.
        If webgoBox.Text = "" Then
            MsgBox("You must load a valid url first", MsgBoxStyle.Exclamation, "Clip Reader Message")

        End If

        ' Both boxes are emptied first because DisplayText appends to dsktpTextBox and rebuilds
        ' RichTextBox1 from the current page.
        RichTextBox1.Clear()
        dsktpTextBox.Clear()

        Try

            DisplayText()

        Catch ex As Exception
            MsgBox(ex.Message)
            Err.Clear()
        End Try

    End Sub

    ''' <summary>
    ''' Copies the rendered text of Web1's page into RichTextBox1, then appends to dsktpTextBox each
    ''' line that is longer than 75 characters and contains none of the listed markup, script or
    ''' link markers. A page with no qualifying line leaves the editor empty.
    ''' </summary>
    Private Sub DisplayText()

        Try

            If webgoBox.Text = "" Then
            Else

                ' OuterText is the body's text as rendered, without tags; RichTextBox1 then splits
                ' it into the Lines the loop walks.
                RichTextBox1.Text = Web1.Document.Body.OuterText.ToString

            End If

            Dim txtline As String
            Dim exclude As Boolean
            For Each txtline In RichTextBox1.Lines

                ' Reset for each line so one excluded line does not exclude the ones after it.
                exclude = False

                ' Each test is a case-sensitive substring match that can only set exclude, so one
                ' hit anywhere drops the line. Plain prose is caught too: "var" matches a sentence
                ' containing "various".
                If txtline.Contains("()") Then
                    exclude = True
                End If

                If txtline.Contains("}") Then
                    exclude = True
                End If

                If txtline.Contains("{") Then
                    exclude = True
                End If

                If txtline.Contains("<a>") Then
                    exclude = True
                End If
                If txtline.Contains("</a>") Then
                    exclude = True
                End If

                If txtline.Contains("<A>") Then
                    exclude = True
                End If
                If txtline.Contains("</A>") Then
                    exclude = True
                End If

                If txtline.Contains("<div") Then
                    exclude = True
                End If
                If txtline.Contains("</div>") Then
                    exclude = True
                End If
                If txtline.Contains("<DIV") Then
                    exclude = True
                End If

                If txtline.Contains("class=") Then
                    exclude = True
                End If
                If txtline.Contains("document.write") Then
                    exclude = True
                End If
                If txtline.Contains("fadeIn") Then
                    exclude = True
                End If
                If txtline.Contains("href=") Then
                    exclude = True
                End If
                If txtline.Contains("|") Then
                    exclude = True
                End If

                If txtline.Contains("<SCRIPT") Then
                    exclude = True
                End If
                If txtline.Contains("/SCRIPT") Then
                    exclude = True
                End If
                If txtline.Contains("</script") Then
                    exclude = True
                End If

                If txtline.Contains("src") Then
                    exclude = True
                End If
                If txtline.Contains("SRC") Then
                    exclude = True
                End If

                If txtline.Contains("var") Then
                    exclude = True
                End If
                If txtline.Contains("window.location") Then
                    exclude = True
                End If
                If txtline.Contains("window.") Then
                    exclude = True
                End If
                If txtline.Contains("position:") Then
                    exclude = True
                End If

                ' Example: a 40-character heading is dropped, and an 80-character sentence with no
                ' marker is kept. Each kept line is written as NewLine, line, CrLf, so consecutive
                ' kept lines end up separated by a blank line.
                If Len(txtline) > 75 And exclude = False Then
                    dsktpTextBox.Text = dsktpTextBox.Text & System.Environment.NewLine & txtline & vbCrLf

                End If

            Next

        Catch ex As Exception
            MsgBox(ex.Message)
            Err.Clear()

        End Try

    End Sub

    ''' <summary>
    ''' Scans the shell windows on each tick. The scan ends at once when any window already shows
    ''' the address in webgoBox. Only windows hosted by iexplore that have a title are counted: the
    ''' first one's URL is shown in currentIEBox and, with follow checked, loaded into Web1. Every
    ''' later one is quit.
    ''' </summary>
    Private Sub DetectIEtimer_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles DetectIEtimer.Tick

        Dim ie As SHDocVw.InternetExplorer
        Dim name As String
        Dim i As Integer
        Dim winIE As SHDocVw.InternetExplorer
        Dim ieDocument As mshtml.IHTMLDocument2
        Dim url As String
        Dim shw As SHDocVw.ShellWindows
        shw = New SHDocVw.ShellWindows
        i = 0
        For Each winIE In shw

            If webgoBox.Text = winIE.LocationURL Then
                Exit Sub
            End If

            ' FullName is the path of the hosting program, so folder windows come out as
            ' "explorer" and are never counted or closed.
            name = System.IO.Path.GetFileNameWithoutExtension(winIE.FullName).ToLower
            If name = "iexplore" And winIE.LocationName <> "" Then
                i = i + 1

                ie = winIE.Application
                ieDocument = ie.Document
                url = ieDocument.url
                ' Only the first window is mirrored; the later ones are quit below.
                If i = 1 Then
                    currentIEBox.Text = ""
                    currentIEBox.Text = url

                    ' Setting webgoBox as well makes the address check at the top of the next tick
                    ' match this window, so the page is not reloaded again and again.
                    If followCheckBox.CheckState = CheckState.Checked And webgoBox.Text <> winIE.LocationURL Then

                        Web1.Navigate(winIE.LocationURL)
                        webgoBox.Text = winIE.LocationURL

                    End If
                End If

                If i > 1 Then
                    winIE.Quit()
                    ' Decrementing keeps i at 1 after each quit, so i > 1 holds for every later
                    ' window. With three IE windows, the second and third are both closed.
                    i = i - 1
                End If

            End If
        Next

    End Sub

    Private Sub lodeTimer_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lodeTimer.Tick

        ' The counter lives in the text box; the Integer sum is converted back to text on
        ' assignment.
        txtLode.Text = CInt(txtLode.Text) + 1

    End Sub

    Private Sub txtLode_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtLode.TextChanged

        ' At 7 the timer stops and the counter resets to "0". That reset re-enters this handler
        ' with 0 and does nothing. While lodeTimer is enabled, readtxtTime_TextChanged ignores
        ' clipboard ticks, so this acts as a seven-tick pause.
        If CInt(txtLode.Text) = 7 Then
            lodeTimer.Stop()
            lodeTimer.Enabled = False
            txtLode.Text = "0"
        End If

    End Sub

    Private Sub dsktpTextBox_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles dsktpTextBox.TextChanged


    End Sub

    ''' <summary>
    ''' Detection runs until Web1 completes a load, which disables the timer again.
    ''' </summary>
    Private Sub DtctButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles DtctButton.Click

        DetectIEtimer.Enabled = True
        DetectIEtimer.Start()

    End Sub

    Private Sub spkallButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles spkallButton.Click
        If dsktpTextBox.Text = "" Then
            MsgBox("No text entered!", MsgBoxStyle.Exclamation)
            Exit Sub
        Else

            ' Cleared first, so pressing again with unchanged text still raises TextChanged.
            voicebox.Text = ""
            voicebox.Text = dsktpTextBox.Text

        End If
    End Sub

    Private Sub spkslctdButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles spkslctdButton.Click
        If dsktpTextBox.Text = "" Then
            MsgBox("No text entered!", MsgBoxStyle.Exclamation)
            Exit Sub
        Else
            ' An empty selection compares equal to Nothing in VB string comparison, so it counts
            ' as no selection.
            If dsktpTextBox.SelectedText = Nothing Then
                MsgBox("No text selected!", MsgBoxStyle.Exclamation)
                Exit Sub
            Else

                voicebox.Text = ""
                voicebox.Text = dsktpTextBox.SelectedText

            End If
        End If

    End Sub

    Private Sub ClrmowseMenu_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ClrmowseMenu.Click

        dsktpTextBox.Clear()

    End Sub

    Private Sub ClrSlctnmowseMenu_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ClrSlctnmowseMenu.Click

        dsktpTextBox.SelectedText = ""

    End Sub

    Private Sub CpyMowseMenu_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CpyMowseMenu.Click

        ' Clipboard.SetText rejects an empty string, so an empty selection ends here instead.
        If dsktpTextBox.SelectedText = "" Then
            Exit Sub
        Else

            Clipboard.SetText((dsktpTextBox.SelectedText))

        End If

    End Sub

    Private Sub PstMowseMenu_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PstMowseMenu.Click

        ' Paste inserts at the caret, replacing any selection, and runs only when the clipboard
        ' holds text.
        If Clipboard.GetText = "" Then
            Exit Sub
        Else
            dsktpTextBox.Paste()

        End If

    End Sub

    Private Sub prntmowseMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles prntmowseMenuItem.Click

        If dsktpTextBox.Text = "" Then
            MsgBox("You must enter some text to print first!", MsgBoxStyle.Exclamation, "Clip Reader Message")

        Else

            ' Opens a new hidprntng form owned by this one for printing.
            Dim print As New hidprntng
            print.Show(Me)

        End If

    End Sub

    ''' <summary>
    ''' documentContents keeps the full text so printing can restart; stringToPrint is the unprinted
    ''' remainder that PrintPage consumes.
    ''' </summary>
    Private documentContents As String
    Private stringToPrint As String
    ''' <summary>
    ''' Writes the editor to print.txt in the user's temp folder, overwriting it each time, and
    ''' reads it back, so documentContents and stringToPrint hold its plain text.
    ''' </summary>
    Sub ReadDocument()
        Dim fileLocation As String = IO.Path.Combine(IO.Path.GetTempPath(), "print.txt")
        dsktpTextBox.SaveFile(fileLocation, RichTextBoxStreamType.PlainText)
        PrintDocument1.DocumentName = "print.txt"
        Using streamToPrint As New IO.FileStream(fileLocation, IO.FileMode.Open)

            Using sr As New IO.StreamReader(streamToPrint)

                documentContents = sr.ReadToEnd()
            End Using

        End Using
        stringToPrint = documentContents
    End Sub

    ''' <summary>
    ''' One preview dialog, reused by both preview menu items.
    ''' </summary>
    Private printPreviewDialog1 As New PrintPreviewDialog

    ''' <summary>
    ''' Prints one page per call with Form1's paging rule: the characters that fit inside the
    ''' margins are cut off the front, and stringToPrint is refilled after the last page.
    ''' </summary>
    Private Sub PrintDocument1_PrintPage(ByVal sender As Object, ByVal e As System.Drawing.Printing.PrintPageEventArgs) Handles PrintDocument1.PrintPage
        Dim charsPrinted As Integer = 0
        Dim linesPrinted As Integer = 0
        ' charsPrinted receives how many characters of the remainder fit inside the margin
        ' rectangle with this font.
        e.Graphics.MeasureString(stringToPrint, Me.Font, e.MarginBounds.Size, StringFormat.GenericTypographic, charsPrinted, linesPrinted)
        e.Graphics.DrawString(stringToPrint, Me.Font, Brushes.Black, e.MarginBounds, StringFormat.GenericTypographic)
        ' Example: 3,000 characters with 1,200 fitting per page leave 1,800, then 600, then 0. The
        ' third page therefore sets HasMorePages False, and the full text is restored for the next
        ' print or preview pass.
        stringToPrint = stringToPrint.Substring(charsPrinted)
        e.HasMorePages = (stringToPrint.Length > 0)
        If e.HasMorePages = False Then
            stringToPrint = documentContents
        End If
    End Sub
    Private Sub PrntPrevwMowsemenu_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PrntPrevwMowsemenu.Click

        If dsktpTextBox.Text = "" Then
            MsgBox("You must enter some text to print first!", MsgBoxStyle.Exclamation, "Clip Reader Message")
        Else
            ReadDocument()
            ' ReadDocument runs first so stringToPrint holds the current editor text before the
            ' preview calls PrintPage for each page.
            printPreviewDialog1.Document = PrintDocument1
            printPreviewDialog1.WindowState = FormWindowState.Maximized
            printPreviewDialog1.ShowDialog()

        End If

    End Sub

    Private Sub SpkAllMowseMenu_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SpkAllMowseMenu.Click

        ' PerformClick routes through spkallButton's handler, so the empty-text check and the
        ' voicebox hand-off are shared.
        spkallButton.PerformClick()

    End Sub

    Private Sub SpkSlctnMowseMenu_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SpkSlctnMowseMenu.Click

        spkslctdButton.PerformClick()

    End Sub

    Private Sub VoicesComboBox_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles VoicesComboBox.TextChanged

        VoicesComboBox.SelectedIndex = VoicesComboBox.SelectedIndex


    End Sub

    Private Sub ChsvcMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ChsvcMenuItem.Click

        ContextMenuStrip1.Show()
        ' Centres the menu horizontally on the primary working area with its top at half the
        ' height. For example, a 1920-pixel-wide area and a 200-pixel menu give a left edge of
        ' 860.
        ContextMenuStrip1.Location = New Point(Screen.PrimaryScreen.WorkingArea.Width / 2 - ContextMenuStrip1.Width / 2, Screen.PrimaryScreen.WorkingArea.Height / 2)

    End Sub

    Private Sub CloseToolStripMenuItem1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CloseToolStripMenuItem1.Click

        If MsgBox("Close web page importer?", MsgBoxStyle.YesNo, "Close Now?") = MsgBoxResult.Yes Then
            Me.Close()

        End If

    End Sub

    Private Sub WAVTOMP3ToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles WAVTOMP3ToolStripMenuItem.Click


        ' The item only shows this message; no conversion takes place.
        MsgBox("You must buy Clip Reader online" & vbCr & "to access wav to mp3 cnversion!", MsgBoxStyle.Exclamation)

    End Sub

    Private Sub ClrToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ClrToolStripMenuItem.Click

        If dsktpTextBox.Text = "" Then
            MsgBox("No text found for deletion!", MsgBoxStyle.Exclamation, "Clip Reader Message")
            Exit Sub
        Else

            dsktpTextBox.Clear()
        End If

    End Sub

    Private Sub clrslctdMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles clrslctdMenuItem.Click

        If dsktpTextBox.SelectedText = "" Then
            MsgBox("No text selected for deletion!", MsgBoxStyle.Exclamation, "Clip Reader Message")
            Exit Sub
        Else
            dsktpTextBox.SelectedText = ""
        End If

    End Sub

    Private Sub cpyMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cpyMenuItem.Click

        If dsktpTextBox.SelectedText = "" Then
            MsgBox("Selected text not found!", MsgBoxStyle.Exclamation)
            Exit Sub
        Else
            Try
                ' Clipboard access can fail while another process holds the clipboard; the error
                ' text is shown instead.
                Clipboard.SetText((dsktpTextBox.SelectedText))
            Catch ex As Exception
                MsgBox(ex.Message)
            End Try

        End If

    End Sub

    Private Sub slctallMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles slctallMenuItem.Click
        If dsktpTextBox.Text = "" Then
            MsgBox("No text found for selection!", MsgBoxStyle.Exclamation, "Clip Reader Message")
            Exit Sub
        Else
            ' Focus makes the selection visible, since the box hides its selection while unfocused
            ' by default.
            dsktpTextBox.Focus()
            dsktpTextBox.SelectAll()
        End If
    End Sub

    Private Sub PstToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PstToolStripMenuItem.Click

        If Clipboard.GetText = "" Then

            Exit Sub

        Else
            dsktpTextBox.Paste()

        End If


    End Sub

    Private Sub prntMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles prntMenuItem.Click

        If dsktpTextBox.Text = "" Then
            MsgBox("You must enter some text to print first!", MsgBoxStyle.Exclamation, "Clip Reader Message")

        Else
            ' The print form opens only while the editor is visible.
            If dsktpTextBox.Visible = True Then

                Dim print As New hidprntng
                print.Show(Me)

            End If

        End If

    End Sub

    Private Sub PrntPrevwMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PrntPrevwMenuItem.Click

        If dsktpTextBox.Text = "" Then
            MsgBox("You must enter some text to print first!", MsgBoxStyle.Exclamation, "Clip Reader Message")
        Else
            ReadDocument()
            printPreviewDialog1.Document = PrintDocument1
            printPreviewDialog1.WindowState = FormWindowState.Maximized
            printPreviewDialog1.ShowDialog()

        End If

    End Sub

    Private Sub UndoToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles UndoToolStripMenuItem.Click

        dsktpTextBox.Undo()

    End Sub

    Private Sub UndmowseMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles UndmowseMenuItem.Click

        dsktpTextBox.Undo()

    End Sub

    Private Sub spkalltextMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles spkalltextMenuItem.Click
        If dsktpTextBox.Text = "" Then
            MsgBox("No text entered!", MsgBoxStyle.Exclamation)
            Exit Sub
        Else
            voicebox.Text = ""
            ' Same clear-then-set hand-off as spkallButton, so repeating unchanged text still
            ' raises TextChanged.
            voicebox.Text = dsktpTextBox.Text
        End If
    End Sub

    Private Sub TxtSlctnMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TxtSlctnMenuItem.Click

        If dsktpTextBox.Text = "" Then
            MsgBox("No text entered!", MsgBoxStyle.Exclamation)
            Exit Sub
        Else
            If dsktpTextBox.SelectedText = Nothing Then
                MsgBox("No text selected!", MsgBoxStyle.Exclamation)
                Exit Sub
            Else
                voicebox.Text = ""
                voicebox.Text = dsktpTextBox.SelectedText

            End If
        End If

    End Sub

    Private Sub RepeatToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RepeatToolStripMenuItem.Click
        Dim p As Process
        ' GetProcessesByName already filters by name, so any running Repeater shows the message
        ' and stops a second copy from starting.
        For Each p In Process.GetProcessesByName("Repeater")
            If p.ProcessName = "Repeater" Then

                MsgBox("Close repeat box to stop repeating", MsgBoxStyle.Information)

                Exit Sub

            End If

        Next

        ' Starts the program from its fixed install path with focus.
        Shell("C:\Program Files\Clip Reader\Repeater.exe", AppWinStyle.NormalFocus)

    End Sub

    Private Sub RecordToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RecordToolStripMenuItem.Click

        'Record from clipboard

        If Clipboard.GetText = "" Then
            MsgBox("First you must copy text to the clipboard for recording.", MsgBoxStyle.Information, "Clip Reader Message")
            Exit Sub
        Else
            wavflemakr()

        End If

    End Sub

    ''' <summary>
    ''' Records the clipboard text in the selected voice into Page.wav under the Bookmarks folder,
    ''' then offers to copy that file to a chosen .wav path.
    ''' </summary>
    Public Sub wavflemakr()

        ' Because lodevoices appends, the list is loaded only when it is empty. Index 2 is the
        ' default, or the last voice when fewer than three are listed.
        If Me.VoicesComboBox.SelectedIndex = -1 Then

            If Me.VoicesComboBox.Items.Count = 0 Then lodevoices()
            Me.VoicesComboBox.SelectedIndex = Math.Min(2, Me.VoicesComboBox.Items.Count - 1)

        End If

        Try

            Dim SpVoice As New SpeechLib.SpVoice()
            Dim voice As SpeechLib.SpObjectToken

            For Each voice In SpVoice.GetVoices

                ' Combo entries are voice descriptions, so a token matches when its description is
                ' contained in the selected entry. Each match creates Page.wav afresh.
                If VoicesComboBox.SelectedItem.ToString.Contains(voice.GetDescription) Then

                    Dim FILE As New SpeechLib.SpFileStream
                    FILE.Open("C:\Program Files\Clip Reader\Bookmarks\Page.wav", SpeechLib.SpeechStreamFileMode.SSFMCreateForWrite, False)

                    SpVoice.AudioOutputStream = FILE
                    SpVoice.Voice = voice

                    SpVoice.Rate = TrackBar1.Value - 5
                    ' With default flags Speak is synchronous, so the whole text is rendered into
                    ' the file before Close runs; WaitUntilDone(1) adds at most a 1 ms wait.
                    SpVoice.Speak(Clipboard.GetText, SpeechLib.SpeechVoiceSpeakFlags.SVSFDefault)
                    SpVoice.WaitUntilDone(1)
                    FILE.Close()
                    FILE = Nothing

                End If

            Next

        Catch ex As Exception
            ' A recording error shows the message and leaves before the save dialog opens.
            MsgBox(Err.Description)
            Err.Clear()
            Exit Sub
        End Try

        ' Reached only when the recording raised no error. Copies whatever Page.wav exists: when
        ' no voice matched above, that is the file from an earlier run, or the copy fails and the
        ' message shows.
        Try
            Dim mysave As New SaveFileDialog
            mysave.InitialDirectory = "C:\Program Files\Clip Reader\Files"
            mysave.Filter = "Sound files(*.wav)|*.wav"
            If mysave.ShowDialog = DialogResult.OK Then

                ' The chosen path is split into folder and name and rejoined with "\" as the copy
                ' target.
                Dim path As String = System.IO.Path.GetDirectoryName(mysave.FileName)
                Dim filename As String = System.IO.Path.GetFileName(mysave.FileName)
                FileCopy("C:\Program Files\Clip Reader\Bookmarks\Page.wav", path & "\" & filename)
                MsgBox("File saved to folder.")
            End If
        Catch ex As Exception
            MsgBox(Err.Description)
            Err.Clear()
        End Try

    End Sub

    ''' <summary>
    ''' Puts the chosen saved text on the clipboard, where recording and the clipboard reader pick
    ''' it up. An empty file leaves the clipboard as it was, since Clipboard.SetText refuses "".
    ''' </summary>
    Private Sub plybktxtMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles plybktxtMenuItem.Click

        Dim textFiles As Array

        ' The dialog is offered only when the Files folder already holds at least one .txt file.
        textFiles = System.IO.Directory.GetFiles("C:\Program Files\Clip Reader\Files", "*.txt")

        If textFiles.Length = 0 Then
            MsgBox("No text files saved yet.", MsgBoxStyle.Information)
            Exit Sub
        Else

            ' Form1's rich text box serves as the buffer the chosen file is loaded into.
            Form1.svdfileRichTextBox.Text = ""

            Dim dlg As New OpenFileDialog
            dlg.Title = "Please Select Saved Text File"
            dlg.Filter = "Text files(*.txt)|*.txt"
            dlg.FileName = ""
            dlg.InitialDirectory = "C:\Program Files\Clip Reader\Files"

            If dlg.ShowDialog = System.Windows.Forms.DialogResult.OK Then

                Dim strfile As String
                strfile = dlg.FileName
                Form1.svdfileRichTextBox.LoadFile(strfile, RichTextBoxStreamType.PlainText)

                If Form1.svdfileRichTextBox.Text <> "" Then Clipboard.SetText(Form1.svdfileRichTextBox.Text)

            End If

        End If

    End Sub

    Private Sub WavFileMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles WavFileMenuItem.Click

        Dim soundFiles As Array

        ' The open dialog appears only if the Files folder holds at least one .wav file.
        soundFiles = System.IO.Directory.GetFiles("C:\Program Files\Clip Reader\Files", "*.wav")

        If soundFiles.Length = 0 Then
            MsgBox("No text files saved yet.", MsgBoxStyle.Information)
            Exit Sub
        Else

            Form1.svdfileRichTextBox.Text = ""

            Dim dlg As New OpenFileDialog
            dlg.Title = "Please Select Saved Sound File"
            dlg.Filter = "Sound files(*.wav)|*.wav"
            dlg.FileName = ""
            dlg.InitialDirectory = "C:\Program Files\Clip Reader\Files"

            If dlg.ShowDialog = System.Windows.Forms.DialogResult.OK Then

                Dim strfile As String
                strfile = dlg.FileName
                ' Audio.Play plays in the background by default and returns at once; StpMenuItem
                ' stops it.
                My.Computer.Audio.Play(strfile)

            End If

        End If

    End Sub

    Private Sub StpMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles StpMenuItem.Click
        My.Computer.Audio.Stop()
    End Sub

    Private Sub SavAsMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SavAsMenuItem.Click

        Dim clipboardText As String

        ' The text is captured before the dialog opens, so the file gets what was on the clipboard
        ' when the item was clicked.
        clipboardText = Clipboard.GetText

        Try
            Dim mysave As New SaveFileDialog
            mysave.InitialDirectory = "C:\Program Files\Clip Reader\Files"
            mysave.Filter = "Text files(*.txt)|*.txt"
            If mysave.ShowDialog = DialogResult.OK Then
                Dim outwrite As System.IO.StreamWriter

                ' This StreamWriter constructor creates or overwrites the file and writes UTF-8.
                outwrite = New System.IO.StreamWriter(mysave.FileName)
                outwrite.Write(clipboardText)
                outwrite.Close()

            End If
        Catch ex As Exception
            MsgBox(Err.Description)
            Err.Clear()
        End Try

    End Sub

    Private Sub spdButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles spdButton.Click

        voicebox.Text = ""
        ' A fixed sentence for previewing the chosen voice and rate through the normal voicebox
        ' path.
        voicebox.Text = "This is some sample text to listen to"

    End Sub

    ''' <summary>
    ''' Every speech request arrives here. Callers clear the box first, which raises this handler
    ''' with "", and length 0 goes to the Speak branch with empty text.
    ''' </summary>
    Private Sub voicebox_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles voicebox.TextChanged

        If Me.VoicesComboBox.SelectedIndex = -1 Then

            ' Index 2, or the last voice when fewer than three are left after lodevoices' filtering.
            Me.VoicesComboBox.SelectedIndex = Math.Min(2, Me.VoicesComboBox.Items.Count - 1)

        End If

        Dim lenbox As Integer

        lenbox = Len(voicebox.Text)

        ' For unregistered use, text over 500 characters is replaced with a notice. That
        ' assignment re-enters this handler with the notice, about 140 characters and under the
        ' 500 limit, so it is spoken. The outer call then shows the message box and exits.
        If lenbox > 500 And Form1.paidBox.CheckState = CheckState.Unchecked Then

            voicebox.Text = "You haven't yet registered online." & "To read long lines of page text and paragraphs register online now for full program access to Clip Reader."

            MsgBox("You haven't yet registered online." & vbCr & "To read long lines of page text and" & vbCr & "paragraphs register online now for." & vbCr & "full program access to Clip Reader!", MsgBoxStyle.Exclamation, "Clip Reader Message")
            Exit Sub

        ElseIf lenbox > 500 Then
            ' Registered use with more than 500 characters goes to a wave file opened externally,
            ' not to direct speech.
            shrtwavmakr()
            Exit Sub
        Else

            Dim SpVoice As New SpeechLib.SpVoice()
            SpVoice.Rate = TrackBar1.Value - 5
            Dim voice As SpeechLib.SpObjectToken

            For Each voice In SpVoice.GetVoices

                ' Each token whose description is contained in the selected entry speaks.
                ' PurgeBeforeSpeak first drops anything still queued on this voice object.
                If VoicesComboBox.SelectedItem.ToString.Contains(voice.GetDescription) Then

                    SpVoice.Voice = voice
                    SpVoice.Speak(voicebox.Text, SpeechLib.SpeechVoiceSpeakFlags.SVSFPurgeBeforeSpeak)

                End If
            Next
        End If

    End Sub

    ''' <summary>
    ''' Renders the voicebox text in the selected voice into extract.wav, then opens that file with
    ''' the program the system associates with .wav files. voicebox_TextChanged sends registered
    ''' requests over 500 characters here.
    ''' </summary>
    Sub shrtwavmakr()

        If Me.VoicesComboBox.SelectedIndex = -1 Then

            If Me.VoicesComboBox.Items.Count = 0 Then lodevoices()
            Me.VoicesComboBox.SelectedIndex = Math.Min(2, Me.VoicesComboBox.Items.Count - 1)

        End If

        Dim SpVoice As New SpeechLib.SpVoice()
        Dim voice As SpeechLib.SpObjectToken
        Dim filespeak As String

        For Each voice In SpVoice.GetVoices

            If VoicesComboBox.SelectedItem.ToString.Contains(voice.GetDescription) Then

                Dim FILE As New SpeechLib.SpFileStream
                FILE.Open("C:\Program Files\Clip Reader\Bookmarks\extract.wav", SpeechLib.SpeechStreamFileMode.SSFMCreateForWrite, False)

                SpVoice.AudioOutputStream = FILE
                SpVoice.Voice = voice

                SpVoice.Rate = TrackBar1.Value - 5
                ' Without the async flag Speak returns only after the file holds the whole text,
                ' so closing right afterwards is safe for the recording.
                SpVoice.Speak(voicebox.Text, SpeechLib.SpeechVoiceSpeakFlags.SVSFPurgeBeforeSpeak)
                SpVoice.WaitUntilDone(1)
                FILE.Close()
                FILE = Nothing

            End If
        Next


        filespeak = "C:\Program Files\Clip Reader\Bookmarks\extract.wav"

        ' Playback stops here with a message unless the Windows Media Player folder exists.
        If Not System.IO.Directory.Exists("C:\Program Files\Windows Media Player") Then
            MsgBox("Please install Windows Media Player to continue", MsgBoxStyle.Critical, "Clip Reader Message")
            Exit Sub
        End If


        If System.IO.File.Exists(filespeak) Then

            ' Process.Start with a file path opens it through its shell association instead of
            ' running it.
            Process.Start(filespeak)
            Exit Sub

        End If

    End Sub

    ''' <summary>
    ''' The timer only advances the counter; readtxtTime_TextChanged does the clipboard work.
    ''' </summary>
    Private Sub readTimer_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles readTimer.Tick

        readtxtTime.Text = CInt(readtxtTime.Text) + 1


    End Sub

    ''' <summary>
    ''' Counter-driven clipboard poller. At 0 nothing happens. At 1 the clipboard is stored in
    ''' TextBox1 without speaking, so text already copied is not read. At 2 or more the clipboard is
    ''' compared, and new text is stored and spoken through voicebox. Resetting to "1" at 3
    ''' re-enters with tick 1, so the counter cycles 1, 2, 3 and every tick after the first
    ''' compares.
    ''' </summary>
    Private Sub readtxtTime_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles readtxtTime.TextChanged

        ' While lodeTimer runs the counter keeps climbing unread. The first tick after it stops
        ' sees a value above 3, compares, and resets the cycle.
        If lodeTimer.Enabled = True Then
            Exit Sub
        End If

        If readtxtTime.Text = "0" Then
            Exit Sub
        Else

            Dim tick As Integer = CInt(readtxtTime.Text)
            Select Case tick

                Case Is = 1

                    TextBox1.Text = Clipboard.GetText

                Case Is >= 2

                    Dim clpbrdtxt As String = Clipboard.GetText

                    If TextBox1.Text <> clpbrdtxt Then

                        TextBox1.Text = clpbrdtxt
                        ' Only changed clipboard text is spoken, so the same copied text is not
                        ' read twice in a row.
                        voicebox.Text = clpbrdtxt

                    Else

                    End If

                    If tick >= 3 Then
                        readtxtTime.Text = "1"
                    End If


            End Select

        End If


    End Sub

End Class
