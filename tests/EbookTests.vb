Imports System.IO

''' <summary>
''' Tests the e-book reader window opened from Form1: loading and page-stamping a book, page-range
''' speech and WAV output, bookmarks, the limits of an unpaid copy and the pause word.
''' </summary>
Public Class EbookTests
    Implements IDisposable
    Private ReadOnly f As Clip_Reader.Form1 = Ui.Form1
    Private ReadOnly reader As Clip_Reader.ebookreader
    Private ReadOnly book As String = NewFile(Files, ".txt")
    ''' <summary>
    ''' The stamped form of the book written below. Each line that holds only a page number becomes
    ''' "Page" followed by that number, the blank line is dropped, and every line is followed by two
    ''' spaces.
    ''' </summary>
    Private Const Stamped As String = "Intro  Page1  Alpha words on page one.  Page2  Beta words on page two.  Page3  Gamma words on page three.  "

    Public Sub New()
        ' Eight lines: a title, a blank line, then the page numbers 1 to 3, each followed by one
        ' line of text.
        File.WriteAllLines(book, {"Intro", "", "1", "Alpha words on page one.", "2", "Beta words on page two.", "3", "Gamma words on page three."})
        Ui.Act(Sub() f.EbookReaderToolStripMenuItem.PerformClick())
        reader = Ui.Open(Of Clip_Reader.ebookreader)()
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        Ui.Act(Sub() reader.Close())
    End Sub

    ''' <summary>
    ''' The page combo indexes start at 0, so page n is index n - 1.
    ''' </summary>
    Private Function Start(first As Integer, last As Integer) As List(Of String)
        Return Ui.Act(Sub()
                          reader.PgStrtComboBox.SelectedIndex = first - 1
                          reader.PgeStpComboBox.SelectedIndex = last - 1
                          reader.strButton.PerformClick()
                      End Sub)
    End Function

    <Fact>
    Public Sub Browse_and_load_show_the_book_and_stamp_its_page_lines_in_Temp_txt()
        Ui.Act(Sub() reader.brwsButton.PerformClick(), book)
        ' Line endings are normalised and trailing whitespace is ignored, because the text box may
        ' hold the file with LF endings.
        Assert.Equal(File.ReadAllText(book).Replace(vbCrLf, vbLf).TrimEnd(), Ui.Get(Function() reader.bookTextBox.Text).TrimEnd())
        ' Loading also writes the stamped text into Temp.txt in the Bookmarks folder.
        Assert.Equal(Stamped, File.ReadAllText(Path.Combine(Bookmarks, "Temp.txt")))
        Assert.Equal({"Clip Reader message: You must browse for a E-book first or type" & vbCr & "a valid filename in the text box provided!",
                      "Clip Reader message: Filename entered doesn't exist!"},
                     Ui.Act(Sub()
                                ' An empty path and a path to a missing file each give their own
                                ' message.
                                reader.booklocTextBox.Text = ""
                                reader.lodeButton.PerformClick()
                                reader.booklocTextBox.Text = book & ".gone"
                                reader.lodeButton.PerformClick()
                            End Sub))
    End Sub

    <Fact>
    Public Sub Start_with_read_all_checked_after_a_page_range_speaks_the_stamped_book()
        Ui.Act(Sub()
                   reader.booklocTextBox.Text = book
                   reader.lodeButton.PerformClick()
               End Sub)
        ' A range is read first, so read-all is tested after a range has been set. Read-all must
        ' then speak the whole stamped text exactly once.
        Start(2, 3)
        Ui.Act(Sub() reader.rdevrythnCheckBox.Checked = True, "Yes")
        Ui.Act(Sub() reader.strButton.PerformClick())
        Assert.Equal(1, SpokenCount(Stamped))
    End Sub

    <Fact>
    Public Sub With_one_voice_and_none_chosen_speak_all_and_a_page_range_are_read()
        ' Speak all reads the plain lines joined by single spaces, so the blank line leaves two
        ' spaces after Intro and the page numbers keep their bare digits.
        Dim all As String = "Intro  1 Alpha words on page one. 2 Beta words on page two. 3 Gamma words on page three."
        ' Start 2 and stop 3 read page 2 only, because reading ends at the stop page instead of
        ' including it.
        Dim range As String = "Page2  Beta words on page two.  "
        Dim before As Integer = SpokenCount(all) + SpokenCount(range)
        WithOneVoice(reader.VoicesComboBox, AddressOf reader.lodevoices,
                     Sub()
                         Ui.Act(Sub()
                                    reader.booklocTextBox.Text = book
                                    reader.lodeButton.PerformClick()
                                    reader.SpeakAllToolStripMenuItem.PerformClick()
                                    reader.VoicesComboBox.SelectedIndex = -1
                                End Sub)
                         Start(2, 3)
                     End Sub)
        ' Each of the two readings must happen exactly once with no voice chosen.
        Assert.Equal(before + 2, SpokenCount(all) + SpokenCount(range))
    End Sub

    <Fact>
    Public Sub Start_renders_a_page_range_to_Temp_wav_and_opens_it_and_save_playback_copies_it()
        Ui.Act(Sub()
                   reader.booklocTextBox.Text = book
                   reader.lodeButton.PerformClick()
               End Sub)
        Start(1, 2)
        ' Pages 1 to 2 give only page 1's stamped text, spoken once into Temp.wav.
        Assert.Equal(1, SpokenCount("Page1  Alpha words on page one.  "))
        Dim oneSeconds As Double = WavSeconds(Path.Combine(Bookmarks, "Temp.wav"))
        Ui.WaitFor(Function() Opened().Contains("C:/Program Files/Clip Reader/Bookmarks/Temp.wav"), 10)
        Start(1, 3)
        Assert.Equal(1, SpokenCount("Page1  Alpha words on page one.  Page2  Beta words on page two.  "))
        ' Two pages must make a WAV more than a second longer than one page did, which shows that
        ' Temp.wav is rewritten for the new range.
        Assert.True(WavSeconds(Path.Combine(Bookmarks, "Temp.wav")) > oneSeconds + 1)
        Dim copy As String = NewFile(Files, ".wav")
        Ui.Act(Sub() reader.SvPlybkMenuItem.PerformClick(), copy)
        ' Save playback must copy Temp.wav byte for byte.
        Assert.Equal(File.ReadAllBytes(Path.Combine(Bookmarks, "Temp.wav")), File.ReadAllBytes(copy))
    End Sub

    <Fact>
    Public Sub Start_checks_the_book_the_options_and_the_pages()
        Dim message = Function(text As String) "Clip Reader Message: " & text
        ' Without a loaded book, the start button stops at its first check.
        Assert.Equal({message("You must load an E-book first!")}, Ui.Act(Sub() reader.strButton.PerformClick()))
        Ui.Act(Sub()
                   reader.booklocTextBox.Text = book
                   reader.lodeButton.PerformClick()
               End Sub)
        ' With a book loaded and nothing chosen yet, the second check reports that no options are
        ' selected.
        Assert.Equal({message("No options selected")}, Ui.Act(Sub() reader.strButton.PerformClick()))
        ' The page checks run in this order: equal pages, then start after stop, then a missing
        ' start page, then a missing stop page. The book has pages 1 to 3, so pages 4 and 5 are
        ' missing.
        Assert.Equal({message("Page numbers can't be the same!")}, Start(2, 2))
        Assert.Equal({message("Page numbers are not sequential!")}, Start(3, 1))
        Assert.Equal({message("Start page number 4 not found!")}, Start(4, 5))
        Assert.Equal({message("Stop page number 5 not found!")}, Start(3, 5))
    End Sub

    <Fact>
    Public Sub Speak_all_speak_selected_and_speed_test_speak_and_stop_closes_the_reader()
        Ui.Act(Sub()
                   reader.booklocTextBox.Text = book
                   reader.lodeButton.PerformClick()
                   reader.SpeakAllToolStripMenuItem.PerformClick()
                   ' Selects the 10 characters "Beta words" so that Speak Selected speaks only
                   ' that phrase.
                   reader.bookTextBox.Select(reader.bookTextBox.Text.IndexOf("Beta"), 10)
                   reader.SpeakSelectedToolStripMenuItem.PerformClick()
                   ' Button1 speaks a fixed sample sentence, which the test waits for below.
                   reader.Button1.PerformClick()
               End Sub)
        Assert.Contains(Speech(), Function(line) line.EndsWith("Intro  1 Alpha words on page one. 2 Beta words on page two. 3 Gamma words on page three."))
        Assert.Equal(1, SpokenCount("Beta words"))
        WaitSpoken("This is some sample text to listen to")
        Ui.Act(Sub() reader.StpreddngMenuItem.PerformClick())
        ' Stopping the reading must also close the reader window.
        Assert.Null(Ui.Open(Of Clip_Reader.ebookreader)())
    End Sub

    <Fact>
    Public Sub A_bookmark_saved_at_stop_page_3_loads_with_start_page_3()
        ' The book as a user picks it: Browse, with the file dialog's path.
        Ui.Act(Sub() reader.brwsButton.PerformClick(), Path.GetFileName(book))
        Dim picked As String = Ui.Get(Function() reader.booklocTextBox.Text)
        Dim shown As List(Of String) = Ui.Act(Sub()
                                                  ' Index 2 is stop page 3, and the bookmark stores
                                                  ' that page as the start page to load later.
                                                  reader.PgeStpComboBox.SelectedIndex = 2
                                                  reader.BkmrkMenuItem.PerformClick()
                                              End Sub)
        Dim name As String = Path.GetFileNameWithoutExtension(book)
        ' Only the text from the first colon onward is compared, leaving out the message title.
        Assert.Equal({": Bookmark saved for: " & name}, shown.Select(Function(m) m.Substring(m.IndexOf(":"))))
        Dim log As String = Path.Combine(Bookmarks, name & ".log")
        ' The .log file named after the book holds two lines: the path as it was picked, then the
        ' page.
        Assert.Equal({picked, "3"}, File.ReadAllLines(log))
        Ui.Act(Sub()
                   ' Both boxes are emptied so that the values checked below can only come from
                   ' the bookmark.
                   reader.booklocTextBox.Text = ""
                   reader.bookTextBox.Text = ""
               End Sub)
        Ui.Act(Sub() reader.LodeBkmrkMenuItem.PerformClick(), log)
        Assert.Equal("3", Ui.Get(Function() reader.PgStrtComboBox.Text))
        Assert.Equal(picked, Ui.Get(Function() reader.booklocTextBox.Text))
        Ui.Act(Sub() reader.lodeButton.PerformClick())
        Assert.StartsWith("Intro", Ui.Get(Function() reader.bookTextBox.Text))
        ' The bookmark file is free again once it has been loaded.
        shown = Ui.Act(Sub() reader.BkmrkMenuItem.PerformClick())
        ' The second save message shows that overwriting the bookmark went through.
        Assert.Equal({": Bookmark saved for: " & name}, shown.Select(Function(m) m.Substring(m.IndexOf(":"))))
    End Sub

    <Fact>
    Public Sub An_unpaid_copy_refuses_pages_above_5()
        Dim shown As List(Of String) = Ui.Act(Sub()
                                                  ' Indexes 5 and 6 are pages 6 and 7. Each is refused
                                                  ' with the same message, which is why Distinct is
                                                  ' used, and both boxes go back to page 1.
                                                  reader.PgStrtComboBox.SelectedIndex = 5
                                                  reader.PgeStpComboBox.SelectedIndex = 6
                                              End Sub)
        Assert.Equal({"Clip Reader Message: To select a page higher than 5" & vbCr & "please buy Clip Reader online now."}, shown.Distinct())
        Assert.Equal("1", Ui.Get(Function() reader.PgStrtComboBox.Text))
        Assert.Equal("1", Ui.Get(Function() reader.PgeStpComboBox.Text))
    End Sub

    <Fact>
    Public Sub Close_asks_and_no_keeps_the_reader_open()
        ' Answering No must leave the reader visible; only Yes closes it.
        Assert.Equal({"Close E-book reader?: Are you sure you want to close the E-book reader?"}, Ui.Act(Sub() reader.ExitToolStripMenuItem.PerformClick(), "No"))
        Assert.True(Ui.Get(Function() reader.Visible))
        Ui.Act(Sub() reader.ExitToolStripMenuItem.PerformClick(), "Yes")
        Assert.Null(Ui.Open(Of Clip_Reader.ebookreader)())
    End Sub

    <Fact>
    Public Sub Ebook_pause_and_resume_flip_and_put_the_word_on_the_clipboard()
        Assert.True(Ui.Get(Function() f.pawsebookToolStripMenuItem.Available))
        Ui.Act(Sub() f.pawsebookToolStripMenuItem.PerformClick())
        ' Each click flips the item's text and puts the word it showed before the click on the
        ' clipboard: first Pause, then Resume.
        Assert.Equal("Resume", Ui.Get(Function() f.pawsebookToolStripMenuItem.Text))
        Assert.Equal("Pause", Ui.Get(Function() Clipboard.GetText()))
        Ui.Act(Sub() f.pawsebookToolStripMenuItem.PerformClick())
        Assert.Equal("Pause", Ui.Get(Function() f.pawsebookToolStripMenuItem.Text))
        Assert.Equal("Resume", Ui.Get(Function() Clipboard.GetText()))
    End Sub
End Class
