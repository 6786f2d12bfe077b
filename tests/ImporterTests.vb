Imports System.IO
Imports System.Reflection

Public Class ImporterTests
    Implements IDisposable
    Private ReadOnly f As Clip_Reader.Form1 = Ui.Form1
    Private ReadOnly importer As Clip_Reader.xtractit
    ''' <summary>
    ''' These are the browser windows opened by OpenWindow, kept so that Dispose can quit each one
    ''' after the test.
    ''' </summary>
    Private ReadOnly windows As New List(Of SHDocVw.InternetExplorer)

    ''' <summary>
    ''' xUnit builds a new instance for each test, so every test starts with the importer freshly
    ''' opened from the main form's Web Page menu.
    ''' </summary>
    Public Sub New()
        Ui.Act(Sub() f.WebPageToolStripMenuItem.PerformClick())
        importer = Ui.Open(Of Clip_Reader.xtractit)()
    End Sub

    ''' <summary>
    ''' This runs after each test. It quits every browser window the test opened and closes the
    ''' importer, so the next test's constructor can open it again.
    ''' </summary>
    Public Sub Dispose() Implements IDisposable.Dispose
        Ui.Act(Sub()
                   windows.ForEach(Sub(window) window.Quit())
                   importer.Close()
               End Sub)
    End Sub

    ''' <summary>Internet Explorer windows opened at once through the stand-in, one an address.</summary>
    Private Sub OpenWindow(ParamArray addresses() As String)
        Ui.Act(Sub()
                   For Each address As String In addresses
                       Dim window As New SHDocVw.InternetExplorer
                       window.Navigate(address)
                       windows.Add(window)
                   Next
               End Sub)
    End Sub

    <Fact>
    Public Sub Go_sends_the_address_to_the_browser_windows_and_import_says_what_went_wrong()
        OpenWindow("http://localhost/before")
        ' The importer copies the open window's address into webgoBox by itself. The test waits
        ' for that before trying Go.
        Ui.WaitFor(Function() importer.webgoBox.Text = "http://localhost/before", 10)
        Ui.Act(Sub()
                   importer.webgoBox.Text = "http://localhost/after"
                   importer.Button1.PerformClick()
               End Sub)
        ' Go navigates the window that is already open instead of opening another one, so the
        ' first tracked window now reports the new address.
        Assert.Equal("http://localhost/after", windows(0).LocationURL)
        ' No page loads here (Mono's WebBrowser has no engine), so Import shows its own message.
        Assert.Single(Ui.Act(Sub() importer.ImprButton.PerformClick()))
        ' With the address box emptied, Import refuses before looking at any page and shows
        ' exactly this one message.
        Assert.Equal({"Clip Reader Message: You must load a valid url first"}, Ui.Act(Sub()
                                                                                      importer.webgoBox.Text = ""
                                                                                      importer.ImprButton.PerformClick()
                                                                                  End Sub))
    End Sub

    <Fact>
    Public Sub Import_keeps_the_page_lines_over_75_characters_that_are_not_code()
        ' This line is 77 characters long, so it passes the over-75 rule. Its 75-character prefix
        ' sits exactly at the limit and must be dropped.
        Dim prose As String = "This line of ordinary prose is long enough to be kept by the importer's rule."
        Ui.Act(Sub()
                   importer.webgoBox.Text = ""
                   ' Four lines are joined by bare line feeds: the long prose, its 75-character
                   ' prefix, a script line, and a long line containing the word var. Only the
                   ' first line should survive.
                   importer.RichTextBox1.Text = String.Join(vbLf, {prose, prose.Substring(0, 75), "function show() { document.write('this line is code and is long enough'); }", "The line has a var in it and it is long enough to be kept were it not for that."})
                   ' DisplayText is non-public, so it is called by reflection on the importer
                   ' instance. This runs the line filter directly on the RichTextBox contents,
                   ' with no page loaded.
                   GetType(Clip_Reader.xtractit).GetMethod("DisplayText", BindingFlags.Instance Or BindingFlags.NonPublic).Invoke(importer, Nothing)
               End Sub)
        ' The kept line comes out preceded by a line feed. Trailing whitespace is trimmed before
        ' the comparison.
        Assert.Equal(vbLf & prose, Ui.Get(Function() importer.dsktpTextBox.Text).TrimEnd())
    End Sub

    <Fact>
    Public Sub Detect_follows_the_first_browser_window_and_quits_a_second_one()
        OpenWindow("http://localhost/first", "http://localhost/second")
        ' With two windows open, the importer follows the first and quits the second, so the wait
        ' ends when only one shell window is left.
        Ui.WaitFor(Function() New SHDocVw.ShellWindows().Cast(Of Object)().Count() = 1, 10)
        ' Both the address box and the current-window box must show the first window's address.
        Assert.Equal({"http://localhost/first", "http://localhost/first"}, Ui.Get(Function() {importer.webgoBox.Text, importer.currentIEBox.Text}))
    End Sub

    <Fact>
    Public Sub Editor_clear_copy_paste_select_all_and_undo()
        ' This helper is for steps that must raise exactly one message; Single throws if none or
        ' several are shown.
        Dim message = Function(steps As Action) Ui.Act(steps).Single()
        Assert.Equal("Clip Reader Message: No text found!", message(Sub() importer.Button3.PerformClick()))
        Assert.Equal("Clip Reader: Selected text not found!", message(Sub() importer.cpyMenuItem.PerformClick()))
        Ui.Act(Sub() Clipboard.SetText("Imported words"))
        Ui.Act(Sub()
                   ' Paste puts the clipboard text into the editor, and select all then selects
                   ' all of it, so the selection equals the pasted words.
                   importer.PstToolStripMenuItem.PerformClick()
                   importer.slctallMenuItem.PerformClick()
               End Sub)
        Assert.Equal("Imported words", Ui.Get(Function() importer.dsktpTextBox.SelectedText))
        Ui.Act(Sub()
                   ' Offset 0, length 8 selects the word Imported. Copy sends it to the clipboard
                   ' and clear-selection removes only it, which leaves " words".
                   importer.dsktpTextBox.Select(0, 8)
                   importer.CpyMowseMenu.PerformClick()
                   importer.ClrSlctnmowseMenu.PerformClick()
               End Sub)
        Assert.Equal("Imported", Ui.Get(Function() Clipboard.GetText()))
        Assert.Equal(" words", Ui.Get(Function() importer.dsktpTextBox.Text))
        Ui.Act(Sub()
                   ' Clear, paste and undo together must leave the editor empty, which is what the
                   ' following assert pins down.
                   importer.ClrmowseMenu.PerformClick()
                   importer.PstMowseMenu.PerformClick()
                   importer.UndoToolStripMenuItem.PerformClick()
               End Sub)
        Assert.Equal("", Ui.Get(Function() importer.dsktpTextBox.Text))
        Ui.Act(Sub()
                   importer.dsktpTextBox.Text = "Cleared"
                   ' With text present, Button3 empties the editor instead of reporting that no
                   ' text was found.
                   importer.Button3.PerformClick()
               End Sub)
        Assert.Equal("", Ui.Get(Function() importer.dsktpTextBox.Text))
    End Sub

    <Fact>
    Public Sub Editor_speak_all_speak_selected_speed_test_and_choose_voice()
        Ui.Act(Sub()
                   importer.ChsvcMenuItem.PerformClick()
                   ' Index 1 picks the second entry, so at least two voices must be installed.
                   importer.VoicesComboBox.SelectedIndex = 1
                   importer.ContextMenuStrip1.Close()
                   importer.dsktpTextBox.Text = "The importer reads this. And this."
                   importer.spkallButton.PerformClick()
                   ' The second click is expected to speak the text again rather than stop it,
                   ' because the count below must be two.
                   importer.spkallButton.PerformClick()
                   ' Offset 25, length 9 covers "And this.", which speak-selected must read
                   ' exactly once.
                   importer.dsktpTextBox.Select(25, 9)
                   importer.SpkSlctnMowseMenu.PerformClick()
                   importer.spdButton.PerformClick()
               End Sub)
        Assert.Equal(2, SpokenCount("The importer reads this. And this."))
        Assert.Equal(1, SpokenCount("And this."))
        WaitSpoken("This is some sample text to listen to")
        Assert.Equal({"Clip Reader: No text selected!"}, Ui.Act(Sub()
                                                                    ' An empty selection makes the text-selection item
                                                                    ' refuse with a single message.
                                                                    importer.dsktpTextBox.Select(0, 0)
                                                                    importer.TxtSlctnMenuItem.PerformClick()
                                                                End Sub))
    End Sub

    <Fact>
    Public Sub Editor_print_prints_the_importer_text_and_print_preview_is_not_empty()
        Dim before As Integer = Pdfs().Length
        Dim pages As Integer = 0
        ' This handler counts pages as they are rendered. It is removed right after the preview so
        ' that the later print does not add to the count.
        Dim count As Drawing.Printing.PrintPageEventHandler = Sub(sender, e) pages += 1
        Assert.Contains(Ui.Act(Sub()
                                   importer.dsktpTextBox.Text = "Printed importer words"
                                   AddHandler importer.PrintDocument1.PrintPage, count
                                   importer.PrntPrevwMowsemenu.PerformClick()
                                   RemoveHandler importer.PrintDocument1.PrintPage, count
                               End Sub), Function(m) m.StartsWith("Print preview"))
        ' The short text fits on one page, so the preview renders exactly one page.
        Assert.Equal(1, pages)
        ' The OK passed to Ui.Act goes with the print step. NextPrinted receives the PDF count
        ' taken at the start and must return the new printout holding the editor text.
        Ui.Act(Sub() importer.prntMenuItem.PerformClick(), "OK")
        Assert.Contains("Printed importer words", NextPrinted(before))
    End Sub

    <Fact>
    Public Sub Editor_save_as_record_and_playback()
        Dim saved As String = NewFile(Files, ".txt")
        Dim recorded As String = NewFile(Files, ".wav")
        Ui.Act(Sub()
                   Clipboard.SetText("Imported and kept")
                   ' The saved file must hold the clipboard text, written to the path handed to
                   ' Ui.Act.
                   importer.SavAsMenuItem.PerformClick()
               End Sub, saved)
        Assert.Equal("Imported and kept", File.ReadAllText(saved))
        Assert.Contains("Clip Reader: File saved to folder.", Ui.Act(Sub() importer.RecordToolStripMenuItem.PerformClick(), recorded))
        ' Record writes Page.wav in the Bookmarks folder and copies it to the chosen path, so the
        ' two files must match byte for byte.
        Assert.Equal(File.ReadAllBytes(Path.Combine(Bookmarks, "Page.wav")), File.ReadAllBytes(recorded))
        Assert.True(WavSeconds(recorded) > 0.5)
        Ui.Act(Sub() Clipboard.SetText("Something else"))
        ' Playing back the saved text puts it back on the clipboard, replacing the other text
        ' copied just before.
        Ui.Act(Sub() importer.plybktxtMenuItem.PerformClick(), saved)
        Assert.Equal("Imported and kept", Ui.Get(Function() Clipboard.GetText()))
        Dim empty As String = NewFile(Files, ".txt")
        File.WriteAllText(empty, "")
        ' An empty file raises no message and leaves the clipboard unchanged.
        Assert.Empty(Ui.Act(Sub() importer.plybktxtMenuItem.PerformClick(), empty))
        Assert.Equal("Imported and kept", Ui.Get(Function() Clipboard.GetText()))
        ' Starting playback of the recording and stopping it at once must raise no messages.
        Assert.Empty(Ui.Act(Sub()
                                importer.WavFileMenuItem.PerformClick()
                                importer.StpMenuItem.PerformClick()
                            End Sub, recorded))
    End Sub

    <Fact>
    Public Sub With_one_voice_and_none_chosen_speak_all_and_record_use_that_voice()
        Dim recorded As String = NewFile(Files, ".wav")
        WithOneVoice(importer.VoicesComboBox, AddressOf importer.lodevoices,
                     Sub()
                         Assert.Contains("Clip Reader: File saved to folder.", Ui.Act(Sub()
                                                                                         importer.dsktpTextBox.Text = "Spoken with the one voice"
                                                                                         importer.spkallButton.PerformClick()
                                                                                         ' The selection is cleared before recording, so
                                                                                         ' Record must still manage with the single loaded
                                                                                         ' voice and save the file.
                                                                                         importer.VoicesComboBox.SelectedIndex = -1
                                                                                         Clipboard.SetText("Recorded with the one voice")
                                                                                         importer.RecordToolStripMenuItem.PerformClick()
                                                                                     End Sub, recorded))
                     End Sub)
        Assert.Equal(1, SpokenCount("Spoken with the one voice"))
        Assert.True(WavSeconds(recorded) > 0.5)
    End Sub

    <Fact>
    Public Sub Editor_repeat_starts_the_repeat_box_once()
        Ui.Act(Sub() importer.RepeatToolStripMenuItem.PerformClick())
        ' Repeat starts a separate Repeater process, and the wait requires exactly one of them.
        Ui.WaitFor(Function() Process.GetProcessesByName("Repeater").Length = 1, 10)
        ' A second click while the repeat box runs only tells the user to close it. No further
        ' process is started.
        Assert.Equal({"Clip Reader: Close repeat box to stop repeating"}, Ui.Act(Sub() importer.RepeatToolStripMenuItem.PerformClick()))
        CloseRepeatBox()
    End Sub

    <Fact>
    Public Sub Close_asks_and_no_keeps_the_importer_open()
        ' Answering No keeps the importer visible. The later Yes closes it, so Ui.Open no longer
        ' finds it.
        Assert.Equal({"Close Now?: Close web page importer?"}, Ui.Act(Sub() importer.CloseToolStripMenuItem1.PerformClick(), "No"))
        Assert.True(Ui.Get(Function() importer.Visible))
        Ui.Act(Sub() importer.CloseToolStripMenuItem1.PerformClick(), "Yes")
        Assert.Null(Ui.Open(Of Clip_Reader.xtractit)())
    End Sub

    <Fact>
    Public Sub Copied_text_is_read_by_the_importer_alone_while_it_is_open()
        Threading.Thread.Sleep(3000)
        Ui.Act(Sub() Clipboard.SetText("Read by the importer alone"))
        WaitSpoken("Read by the importer alone")
        ' After the text has been heard once, this extra wait gives any second reader time to
        ' speak it too. A count of one therefore shows that only the importer read it.
        Threading.Thread.Sleep(4000)
        Assert.Equal(1, SpokenCount("Read by the importer alone"))
    End Sub
End Class
