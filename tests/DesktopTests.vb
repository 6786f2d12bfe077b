Imports System.Drawing.Printing
Imports System.IO

''' <summary>
''' Drives the Form1 desktop's text area, repeat box, printing and color commands through its menu
''' items, and checks what the user would see afterwards.
''' </summary>
Public Class DesktopTests
    Implements IDisposable
    Private ReadOnly f As Clip_Reader.Form1 = Ui.Form1

    ' Showing the text area stops the clipboard reading; hiding it starts it again.
    Public Sub Dispose() Implements IDisposable.Dispose
        ' Runs after every test in this class, so each test starts from a hidden text area
        ' whatever the previous test left shown.
        Ui.Act(Sub() f.HdToolStripMenuItem.PerformClick())
    End Sub

    <Fact>
    Public Sub Show_paste_select_copy_clear_selected_undo_clear_and_hide_work_on_the_text_area()
        Ui.Act(Sub() Clipboard.SetText("Desktop words"))
        Ui.Act(Sub()
                   f.ShwToolStripMenuItem.PerformClick()
                   ' The area is cleared before pasting so that the assertion sees only the
                   ' clipboard text and nothing left over from an earlier test.
                   f.dsktpTextBox.Clear()
                   f.PstToolStripMenuItem.PerformClick()
               End Sub)
        Assert.True(Ui.Get(Function() f.dsktpTextBox.Visible))
        Assert.Equal("Desktop words", Ui.Get(Function() f.dsktpTextBox.Text))
        Ui.Act(Sub()
                   f.sclctallMenuItem.PerformClick()
                   ' Selects characters 0 to 6, "Desktop". Copy puts that word on the clipboard,
                   ' and clear-selected then removes it, leaving " words".
                   f.dsktpTextBox.Select(0, 7)
                   f.cpyMenuItem.PerformClick()
                   f.clrslctdMenuItem.PerformClick()
               End Sub)
        Assert.Equal("Desktop", Ui.Get(Function() Clipboard.GetText()))
        Assert.Equal(" words", Ui.Get(Function() f.dsktpTextBox.Text))
        Ui.Act(Sub()
                   f.ClrToolStripMenuItem.PerformClick()
                   ' After the area is cleared, the paste of "Desktop" is undone, so the area must
                   ' end up empty again.
                   f.PstMowseMenu.PerformClick()
                   f.UndMowseMenu.PerformClick()
               End Sub)
        Assert.Equal("", Ui.Get(Function() f.dsktpTextBox.Text))
        Ui.Act(Sub()
                   f.PstToolStripMenuItem.PerformClick()
                   f.ClrToolStripMenuItem.PerformClick()
               End Sub)
        Assert.Equal("", Ui.Get(Function() f.dsktpTextBox.Text))
        Ui.Act(Sub()
                   f.dsktpTextBox.Text = "Hidden soon"
                   ' Hiding must also empty the text area, not only hide it.
                   f.HdmowseMenu.PerformClick()
               End Sub)
        Assert.False(Ui.Get(Function() f.dsktpTextBox.Visible))
        Assert.Equal("", Ui.Get(Function() f.dsktpTextBox.Text))
    End Sub

    <Fact>
    Public Sub Each_command_on_an_empty_text_area_gives_its_message()
        ' Showing the area and clearing it give no message, so the eight commands after them map
        ' one to one, in order, onto the eight expected messages. Speaking a selection in an empty
        ' area reports that no text was entered rather than that nothing was selected.
        Dim shown = Ui.Act(Sub()
                               f.ShwMowsMenu.PerformClick()
                               f.dsktpTextBox.Clear()
                               f.ClrmowseMenu.PerformClick()
                               f.ClrSlctnmowseMenu.PerformClick()
                               f.CpyMowseMenu.PerformClick()
                               f.sclctallMenuItem.PerformClick()
                               f.spkalltextMenuItem.PerformClick()
                               f.TxtSlctnMenuItem.PerformClick()
                               f.PrntPrevwMenuItem.PerformClick()
                               f.prntMenuItem.PerformClick()
                           End Sub)
        Assert.Equal({"Clip Reader Message: No text found for deletion!",
                      "Clip Reader Message: No text selected for deletion!",
                      "Clip Reader: Selected text not found!",
                      "Clip Reader Message: No text found for selection!",
                      "Clip Reader: No text entered!",
                      "Clip Reader: No text entered!",
                      "Clip Reader Message: You must enter some text to print first!",
                      "Clip Reader Message: You must enter some text to print first!"}, shown)
    End Sub

    <Fact>
    Public Sub Speak_all_text_and_text_selection()
        Ui.Act(Sub()
                   f.ShwToolStripMenuItem.PerformClick()
                   f.dsktpTextBox.Text = "Read all of this. Then only this."
                   f.SpkAllMowseMenu.PerformClick()
                   ' Characters 18 to 32 are "Then only this.", the 15-character second sentence.
                   f.dsktpTextBox.Select(18, 15)
                   f.SpkSlctnMowseMenu.PerformClick()
               End Sub)
        WaitSpoken("Read all of this. Then only this.")
        WaitSpoken("Then only this.")
        ' With text present but an empty selection, the message becomes "No text selected!". Only
        ' the part after the title is compared.
        Assert.Equal("No text selected!", Ui.Act(Sub()
                                                     f.dsktpTextBox.Select(0, 0)
                                                     f.TxtSlctnMenuItem.PerformClick()
                                                 End Sub).Single().Split({": "}, StringSplitOptions.None)(1))
    End Sub

    <Fact>
    Public Sub Repeat_reads_the_copied_passage_again_while_the_repeat_box_is_open()
        Ui.Act(Sub() f.RepeatToolStripMenuItem.PerformClick())
        ' Waiting for exactly one process named Repeater shows that the repeat command started it
        ' once.
        Ui.WaitFor(Function() Process.GetProcessesByName("Repeater").Length = 1, 10)
        ' A second click while the box is open only reminds the user and must not start another
        ' Repeater.
        Assert.Equal({"Clip Reader: Close repeat box to stop repeating"}, Ui.Act(Sub() f.RepeatToolStripMenuItem.PerformClick()))
        Ui.Act(Sub() Clipboard.SetText("Say it again"))
        ' The program reads again and again without pumping its window, so only files are watched
        ' until the box is closed. Meanwhile short processes start and end one after another.
        Dim others As Process = Process.Start("/bin/sh", "-c ""for i in $(seq 200); do sleep 0.02; done""")
        Dim deadline As DateTime = DateTime.Now.AddSeconds(30)
        ' Polls the spoken count against a 30-second deadline instead of waiting on the window,
        ' which is busy repeating.
        Do Until SpokenCount("Say it again") >= 3 OrElse DateTime.Now > deadline
            Threading.Thread.Sleep(100)
        Loop
        others.WaitForExit()
        CloseRepeatBox()
        Assert.False(Ui.HasMessage("has exited"), String.Join(" | ", Ui.Messages))
        Assert.True(SpokenCount("Say it again") >= 3)
        ' One reading may still be under way when the box closes. The 2-second pause lets it
        ' finish, and an unchanged count 3 seconds later shows that repeating stopped.
        Threading.Thread.Sleep(2000)
        Dim after As Integer = SpokenCount("Say it again")
        Threading.Thread.Sleep(3000)
        Assert.Equal(after, SpokenCount("Say it again"))
    End Sub

    <Fact>
    Public Sub Hide_closes_the_repeat_box()
        Ui.Act(Sub() f.RepeatToolStripMenuItem.PerformClick())
        Ui.WaitFor(Function() Process.GetProcessesByName("Repeater").Length = 1, 10)
        ' Hiding the text area must end the Repeater process by itself, without the box being
        ' closed.
        Ui.Act(Sub() f.HdToolStripMenuItem.PerformClick())
        Ui.WaitFor(Function() Process.GetProcessesByName("Repeater").Length = 0, 10)
        CloseRepeatBox()
    End Sub

    <Fact>
    Public Sub The_paging_rule_cuts_pages_where_the_text_stops_fitting_and_starts_again_at_page_one()
        Dim pages As New List(Of Integer)
        ' Each run appends a zero and the handler counts pages into the last slot, so pages(0) and
        ' pages(1) hold the page counts of the two runs.
        Dim count As PrintPageEventHandler = Sub(sender, e) pages(pages.Count - 1) += 1
        Ui.Act(Sub()
                   f.ShwToolStripMenuItem.PerformClick()
                   ' 900 copies of a 28-character sentence joined by spaces make 26,099
                   ' characters, enough for at least three pages.
                   f.dsktpTextBox.Text = String.Join(" ", Enumerable.Repeat("Printed words fill the page.", 900))
                   f.ReadDocument()
                   AddHandler f.PrintDocument1.PrintPage, count
                   For run As Integer = 1 To 2
                       pages.Add(0)
                       ' A PreviewPrintController renders pages without sending them to a printer,
                       ' and a fresh one for each run keeps the two runs apart.
                       f.PrintDocument1.PrintController = New PreviewPrintController
                       f.PrintDocument1.Print()
                   Next
                   RemoveHandler f.PrintDocument1.PrintPage, count
                   f.PrintDocument1.PrintController = New StandardPrintController
               End Sub)
        Assert.True(pages(0) >= 3)
        ' Equal counts show that the second print starts again at page one and at the start of the
        ' text, instead of continuing where the first run stopped.
        Assert.Equal(pages(0), pages(1))
    End Sub

    <Fact>
    Public Sub Print_preview_shows_the_text_in_pages()
        Dim printed As New List(Of String)
        Dim count As PrintPageEventHandler = Sub(sender, e) printed.Add("page")
        Dim shown = Ui.Act(Sub()
                               AddHandler f.PrintDocument1.PrintPage, count
                               f.ShwToolStripMenuItem.PerformClick()
                               f.dsktpTextBox.Text = String.Join(" ", Enumerable.Repeat("Previewed words fill the page.", 900))
                               f.PrntPrevwMowsemenu.PerformClick()
                               RemoveHandler f.PrintDocument1.PrintPage, count
                           End Sub)
        Assert.Contains(shown, Function(m) m.StartsWith("Print preview"))
        ' Preview must lay out at least three pages for text of this size, as the paging rule
        ' above does.
        Assert.True(printed.Count >= 3)
    End Sub

    <Fact>
    Public Sub Print_prints_the_desktop_text_to_the_printer_and_cancel_prints_nothing()
        ' Counts the PDFs before printing so that NextPrinted looks only at output made after this
        ' point.
        Dim before As Integer = Pdfs().Length
        Ui.Act(Sub()
                   f.ShwToolStripMenuItem.PerformClick()
                   ' The cancelled print uses the menu bar item and the printed one uses the mouse
                   ' menu item, so both Print commands are covered; only the second text may
                   ' appear in the output.
                   f.dsktpTextBox.Text = "Cancelled words"
                   f.prntMenuItem.PerformClick()
               End Sub, "Cancel")
        Ui.Act(Sub()
                   f.dsktpTextBox.Text = "Printed desktop words"
                   f.prntmowseMenuItem.PerformClick()
               End Sub, "OK")
        Assert.Contains("Printed desktop words", NextPrinted(before))
        ' Whichever answer is given, no hidprntng form may stay open, because that form closes
        ' itself after its print dialog.
        Assert.Empty(Application.OpenForms.OfType(Of Clip_Reader.hidprntng)())
    End Sub

    <Fact>
    Public Sub Colors_set_the_desktop_the_text_area_and_the_font()
        Ui.Act(Sub()
                   ' The dialog's color is set before each command, so accepting the dialog
                   ' applies exactly that color.
                   f.ColorDialog1.Color = Color.Red
                   f.DsktopMenuItem.PerformClick()
               End Sub, "OK")
        Ui.Act(Sub()
                   f.ColorDialog1.Color = Color.Navy
                   f.TxtAreMenuItem.PerformClick()
               End Sub, "OK")
        Ui.Act(Sub()
                   f.dsktpTextBox.Text = "Colored"
                   f.ColorDialog1.Color = Color.Yellow
                   f.FontToolStripMenuItem.PerformClick()
               End Sub, "OK")
        Assert.Equal(Color.Red.ToArgb(), Ui.Get(Function() f.BackColor.ToArgb()))
        Assert.Equal(Color.Navy.ToArgb(), Ui.Get(Function() f.dsktpTextBox.BackColor.ToArgb()))
        Assert.Equal(Color.Yellow.ToArgb(), Ui.Get(Function()
                                                      ' Selecting one character inside the text reads back
                                                      ' the color that the font command gave the text.
                                                      f.dsktpTextBox.Select(2, 1)
                                                      Return f.dsktpTextBox.SelectionColor.ToArgb()
                                                  End Function))
    End Sub
End Class
