' Loads a plain-text e-book into the form, keeps a page-stamped copy of it in Temp.txt, and speaks
' text through the SAPI voices installed on the machine. Speech starts when text is assigned to
' voicebox: its TextChanged handler looks up the voice chosen in VoicesComboBox and speaks the
' text on the UI thread, at a rate taken from TrackBar1. lodeButton_Click is the only place that
' writes Temp.txt. It joins the book's non-blank lines with two spaces and turns each line that is
' exactly a number from 1 to 500 into a stamp such as Page7. strtreading either speaks all of
' Temp.txt or cuts out the text between two chosen stamps, renders it to Temp.wav through
' wavflemakr and opens that file. Bookmark logs store the book path and a stop page, which comes
' back as the start page when the log is loaded.
Imports System.IO
Imports System.Text.RegularExpressions
Imports System.Windows
Imports System.Threading
Imports SpeechLib
''' <summary>
''' The form's controls hold all shared state: booklocTextBox the book path, bookTextBox the book as
''' read from disk, ListBox1 its non-blank lines, RichTextBox2 the text chosen for speaking, and the
''' two page combo boxes the page range. Files are passed between methods through fixed paths under
''' C:\Program Files\Clip Reader. The Files and Bookmarks folders must already exist, or the
''' StreamWriter and SpFileStream calls that create files there throw.
''' </summary>
Public Class ebookreader

    ''' <summary>
    ''' Every change to voicebox.Text speaks the new text, so other methods start speech only by
    ''' assigning that property. No method here calls Speak except this handler and wavflemakr.
    ''' Speak runs on the UI thread without the asynchronous flag, so the form handles no clicks
    ''' until the text has been spoken.
    ''' </summary>
    Private Sub voicebox_TextChanged(sender As Object, e As EventArgs) Handles voicebox.TextChanged

        ' Load normally fills the list first. This guard covers a text change that arrives while
        ' the list is still empty, and it keeps lodevoices, which never clears the list, from
        ' adding a second copy of every voice.
        If VoicesComboBox.Items.Count = 0 Then
            'Load the max voice selection if not already done
            lodevoices()
        End If

        If VoicesComboBox.SelectedIndex = -1 Then
            ' Index 2 is the third entry left after lodevoices filters its list. With fewer than
            ' three voices listed, the last one is used.
            VoicesComboBox.SelectedIndex = Math.Min(2, VoicesComboBox.Items.Count - 1) 'avoid unselected item on voice selection
        End If

        'Read the text box contents - fast speed via COM object using enumeration
        Dim vc As New SpeechLib.SpVoice
        'Set it to the first voice in the list - get enumerator to read it
        Dim voice As SpeechLib.SpObjectToken

        For Each voice In vc.GetVoices
            ' The combo entries are descriptions stored by lodevoices, so the token is found again
            ' by description text. A selected item is required: with no voice left after
            ' filtering, SelectedIndex stays -1 and SelectedItem is Nothing. When one description
            ' contains another, both tokens match and the text is spoken once for each.
            If VoicesComboBox.SelectedItem.ToString.Contains(voice.GetDescription) Then
                ' Voice, Rate and the text are set together on a new SpVoice for each change, so a
                ' new voice or speed selection takes effect on the next text change.
                vc.Voice = voice
                ' SAPI rates run from -10 to 10, with 0 as the normal pace. Subtracting 5 maps the
                ' centre value 5 set on load to 0, so a track bar value of 8 speaks at rate 3 and
                ' a value of 2 at rate -3.
                vc.Rate = TrackBar1.Value - 5
                ' Without the asynchronous flag, Speak returns only after the whole text has been
                ' spoken. The purge flag first drops anything still queued on this voice object.
                vc.Speak(voicebox.Text, SpeechVoiceSpeakFlags.SVSFPurgeBeforeSpeak)
                vc.WaitUntilDone(1) 'avoid thread crash!
            End If
        Next

    End Sub
    ''' <summary>
    ''' nwfrmlaunch builds a second reader through this constructor. That instance's Load handler
    ''' then fills its own voice and page lists.
    ''' </summary>
    Public Sub New()

        ' This call is required by the designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.

    End Sub

    ''' <summary>
    ''' Fills the voice list and both page lists, then sizes bookTextBox to the form once: 80 pixels
    ''' narrower and 125 pixels shorter than the window at load time. Later resizing of the window
    ''' does not change these sizes here.
    ''' </summary>
    Private Sub ebookreader_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        'Load a voice on program run
        lodevoices()
        ' The page lists must be filled before a bookmark is loaded, because
        ' LodeBkmrkMenuItem_Click selects the start page by its index in this list.
        lodestrtcombo()
        lodefinitocombo()

        '****************************
        REM resize on load
        bookTextBox.Width() = Me.Width - 80
        '************************************
        REM resize on load
        bookTextBox.Height() = Me.Height - 125
        ' Setting the value here makes the starting rate 0 (5 minus 5), whatever value the track
        ' bar held before.
        TrackBar1.Value = 5 'Set the voice speed to the center
    End Sub

    ''' <summary>
    ''' Fills the stop-page list with the strings 1 to 500, so page n sits at index n - 1. The list
    ''' is not cleared first, so a second call would list every page twice.
    ''' </summary>
    Sub lodefinitocombo()
        Dim number As Integer
        ' The upper bound matches the highest number lodeButton_Click turns into a stamp, Page500,
        ' so every page offered in the list can have a stamp in Temp.txt.
        For number = 1 To 500
            PgeStpComboBox.items.add(number.tostring)
        Next
    End Sub

    ''' <summary>
    ''' Fills the start-page list the same way. LodeBkmrkMenuItem_Click and the page TextChanged
    ''' handlers rely on item n - 1 being the text of page n.
    ''' </summary>
    Sub lodestrtcombo()
        Dim number As Integer
        For number = 1 To 500
            PgStrtComboBox.items.add(number.tostring)
        Next
    End Sub


    ''' <summary>
    ''' Appends the description of each installed voice to VoicesComboBox, leaving out any whose
    ''' description contains one of four words. It appends without clearing and Load calls it
    ''' unconditionally, so the other callers first check that the list is empty.
    ''' </summary>
    Sub lodevoices()
        'Read all installed voices into the combobox
        'Read the voices via COM object using enumeration
        Dim vc As New SpeechLib.SpVoice
        Dim voice As SpeechLib.SpObjectToken


        ' GetVoices returns a token for each voice registered with SAPI. The description read here
        ' is the same text the speaking code compares against later.
        For Each voice In vc.GetVoices
            ' String.Contains is ordinal and case-sensitive, so each filter drops only
            ' descriptions with that exact capitalisation. The first filter that matches skips the
            ' voice, and the remaining filters are not tested.
            If voice.GetDescription.Contains("Sample") Then
                Continue For
            ElseIf voice.GetDescription.Contains("Chinese") Then
                Continue For
            ElseIf voice.GetDescription.Contains("Mike") Then
                Continue For
            ElseIf voice.GetDescription.Contains("Mary") Then
                'interfering with speech play loaded in browser
                Continue For
            Else
                ' Only the description is stored. The speaking code finds the token again by
                ' searching GetVoices for a description contained in this entry, so the default
                ' selection, index 2, is the third voice that passed the filters.
                VoicesComboBox.Items.Add(voice.GetDescription)
            End If
        Next
        vc = Nothing 'Free the object
    End Sub

    ''' <summary>
    ''' Lets the user pick a .txt file and then loads it straight away by raising lodeButton's
    ''' click, which keeps validation and loading in one place.
    ''' </summary>
    Private Sub brwsButton_Click(sender As Object, e As EventArgs) Handles brwsButton.Click
        REM file browsing code
        REM Instructions for button click or menu file selection 
        'on browse button click.
        Dim varbrwse As New OpenFileDialog

        varbrwse.Title = "Please Select Saved Text File"
        varbrwse.Filter = "Text files(*.txt)|*.txt"
        ' An empty FileName opens the dialog with no name filled in. InitialDirectory is the same
        ' Files folder in which reloadButton_Click opens ebook.txt.
        varbrwse.FileName = ""
        varbrwse.InitialDirectory = "C:\Program Files\Clip Reader\Files"
        ' On cancel, booklocTextBox keeps what it held before.
        If varbrwse.ShowDialog() = DialogResult.OK Then
            'Get the name of the file to open then load it!
            booklocTextBox.Text = varbrwse.FileName
        End If
        ' Runs whether or not a file was chosen. After a cancel, lodeButton_Click reloads the
        ' previous path, or shows its must-browse message when the box is empty.
        lodeButton.PerformClick()
    End Sub

    ''' <summary>
    ''' Checks the path, reads the book's non-blank lines into ListBox1, writes them to Temp.txt
    ''' with page-number lines turned into stamps, and shows the unaltered file in bookTextBox.
    ''' Page-range reading in strtreading works only on the Temp.txt written here, so a book must
    ''' pass through this method before its pages can be read.
    ''' </summary>
    Private Sub lodeButton_Click(sender As Object, e As EventArgs) Handles lodeButton.Click
        REM Validate filename is not blank and load the contents into
        REM the book text box

        If booklocTextBox.Text = "" Then
            MsgBox("You must browse for a E-book first or type" & vbCr _
                      & "a valid filename in the text box provided!", _
                      MsgBoxStyle.Exclamation + MsgBoxStyle.OkOnly, "Clip Reader message")
            Exit Sub
        End If

        REM Also check that the file exists before trying to load it
        If Not File.Exists(booklocTextBox.Text) Then
            ' File.Exists also returns False for an invalid path or one the process may not read,
            ' so this message covers those cases too.
            MsgBox("Filename entered doesn't exist!", _
                   MsgBoxStyle.Exclamation + MsgBoxStyle.OkOnly, "Clip Reader message")
            Exit Sub
        End If

        REM otherwise just read in the file and load it.
        Dim bookpath As String = booklocTextBox.Text
        'open file in read mode
        Dim booksRead As New StreamReader(bookpath)

        ' Clearing first keeps lines from a previously loaded book out of the new Temp.txt.
        ListBox1.Items.Clear()
        Dim booklinewords As String

        ' Reads line by line until the stream is exhausted. ReadLine strips the line breaks, so
        ' the writer below adds its own separators instead.
        While (booksRead.EndOfStream) <> True
            'see if the end of the book is reached
            booklinewords = booksRead.ReadLine
            ' Only truly empty lines are dropped; a line of spaces is kept. A page number with
            ' spaces around it stays unstamped, because the comparisons below need the whole line
            ' to match exactly.
            If booklinewords <> "" Then
                ListBox1.Items.Add(booklinewords)
            End If
        End While
        booksRead.Close()

        'set the strings for the text writer that gets facilitated 
        REM by the list box contents directly
        Dim pagestre As String
        ' Temp.txt is overwritten on every load, so it always reflects the most recently loaded
        ' book. strtreading and the Read All path read it back from this same path.
        pagestre = "C:\Program Files\Clip Reader\Bookmarks\Temp.txt"

        'book stream writer
        Dim pageswriter As New StreamWriter(pagestre)

        'the object and length of the list item for each entry in the list box
        Dim llis As Object
        Dim blis As Integer

        ' Assigning to llis below changes only what is written to Temp.txt. The ListBox items keep
        ' the original line text.
        For Each llis In ListBox1.Items
            blis = Len(llis.ToString())
            If blis = 1 And llis.ToString = "1".ToString() Then
                llis = "Page".ToString() & "1".ToString

            ElseIf blis = 1 And llis.ToString = "2".ToString() Then
                llis = "Page".ToString() & "2".ToString

            ElseIf blis = 1 And llis.ToString = "3".ToString() Then
                llis = "Page".ToString() & "3".ToString

            ElseIf blis = 1 And llis.ToString = "4".ToString() Then
                llis = "Page".ToString() & "4".ToString

            ElseIf blis = 1 And llis.ToString = "5".ToString() Then
                llis = "Page".ToString() & "5".ToString

            ElseIf blis = 1 And llis.ToString = "6".ToString() Then
                llis = "Page".ToString() & "6".ToString

            ElseIf blis = 1 And llis.ToString = "7".ToString() Then
                llis = "Page".ToString() & "7".ToString

            ElseIf blis = 1 And llis.ToString = "8".ToString() Then
                llis = "Page".ToString() & "8".ToString

            ElseIf blis = 1 And llis.ToString = "9".ToString() Then
                llis = "Page".ToString() & "9".ToString

            ElseIf blis = 2 And llis.ToString = "10".ToString() Then
                llis = "Page".ToString() & "10".ToString

            ElseIf blis = 2 And llis.ToString = "11".ToString() Then
                llis = "Page".ToString() & "11".ToString

            ElseIf blis = 2 And llis.ToString = "12".ToString() Then
                llis = "Page".ToString() & "12".ToString

            ElseIf blis = 2 And llis.ToString = "13".ToString() Then
                llis = "Page".ToString() & "13".ToString

            ElseIf blis = 2 And llis.ToString = "14".ToString() Then
                llis = "Page".ToString() & "14".ToString

            ElseIf blis = 2 And llis.ToString = "15".ToString() Then
                llis = "Page".ToString() & "15".ToString

            ElseIf blis = 2 And llis.ToString = "16".ToString() Then
                llis = "Page".ToString() & "16".ToString

            ElseIf blis = 2 And llis.ToString = "17".ToString() Then
                llis = "Page".ToString() & "17".ToString

            ElseIf blis = 2 And llis.ToString = "18".ToString() Then
                llis = "Page".ToString() & "18".ToString

            ElseIf blis = 2 And llis.ToString = "19".ToString() Then
                llis = "Page".ToString() & "19".ToString

            ElseIf blis = 2 And llis.ToString = "20".ToString() Then
                llis = "Page".ToString() & "20".ToString

            ElseIf blis = 2 And llis.ToString = "21".ToString() Then
                llis = "Page".ToString() & "21".ToString

            ElseIf blis = 2 And llis.ToString = "22".ToString() Then
                llis = "Page".ToString() & "22".ToString

            ElseIf blis = 2 And llis.ToString = "23".ToString() Then
                llis = "Page".ToString() & "23".ToString

            ElseIf blis = 2 And llis.ToString = "24".ToString() Then
                llis = "Page".ToString() & "24".ToString

            ElseIf blis = 2 And llis.ToString = "25".ToString() Then
                llis = "Page".ToString() & "25".ToString

            ElseIf blis = 2 And llis.ToString = "26".ToString() Then
                llis = "Page".ToString() & "26".ToString

            ElseIf blis = 2 And llis.ToString = "27".ToString() Then
                llis = "Page".ToString() & "27".ToString

            ElseIf blis = 2 And llis.ToString = "28".ToString() Then
                llis = "Page".ToString() & "28".ToString

            ElseIf blis = 2 And llis.ToString = "29".ToString() Then
                llis = "Page".ToString() & "29".ToString

            ElseIf blis = 2 And llis.ToString = "30".ToString() Then
                llis = "Page".ToString() & "30".ToString

            ElseIf blis = 2 And llis.ToString = "31".ToString() Then
                llis = "Page".ToString() & "31".ToString

            ElseIf blis = 2 And llis.ToString = "32".ToString() Then
                llis = "Page".ToString() & "32".ToString

            ElseIf blis = 2 And llis.ToString = "33".ToString() Then
                llis = "Page".ToString() & "33".ToString

            ElseIf blis = 2 And llis.ToString = "34".ToString() Then
                llis = "Page".ToString() & "34".ToString

            ElseIf blis = 2 And llis.ToString = "35".ToString() Then
                llis = "Page".ToString() & "35".ToString

            ElseIf blis = 2 And llis.ToString = "36".ToString() Then
                llis = "Page".ToString() & "36".ToString

            ElseIf blis = 2 And llis.ToString = "37".ToString() Then
                llis = "Page".ToString() & "37".ToString

            ElseIf blis = 2 And llis.ToString = "38".ToString() Then
                llis = "Page".ToString() & "38".ToString

            ElseIf blis = 2 And llis.ToString = "39".ToString() Then
                llis = "Page".ToString() & "39".ToString

            ElseIf blis = 2 And llis.ToString = "40".ToString() Then
                llis = "Page".ToString() & "40".ToString

            ElseIf blis = 2 And llis.ToString = "41".ToString() Then
                llis = "Page".ToString() & "41".ToString

            ElseIf blis = 2 And llis.ToString = "42".ToString() Then
                llis = "Page".ToString() & "42".ToString

            ElseIf blis = 2 And llis.ToString = "43".ToString() Then
                llis = "Page".ToString() & "43".ToString

            ElseIf blis = 2 And llis.ToString = "44".ToString() Then
                llis = "Page".ToString() & "44".ToString

            ElseIf blis = 2 And llis.ToString = "45".ToString() Then
                llis = "Page".ToString() & "45".ToString

            ElseIf blis = 2 And llis.ToString = "46".ToString() Then
                llis = "Page".ToString() & "46".ToString

            ElseIf blis = 2 And llis.ToString = "47".ToString() Then
                llis = "Page".ToString() & "47".ToString

            ElseIf blis = 2 And llis.ToString = "48".ToString() Then
                llis = "Page".ToString() & "48".ToString

            ElseIf blis = 2 And llis.ToString = "49".ToString() Then
                llis = "Page".ToString() & "49".ToString

            ElseIf blis = 2 And llis.ToString = "50".ToString() Then
                llis = "Page".ToString() & "50".ToString

            ElseIf blis = 2 And llis.ToString = "51".ToString() Then
                llis = "Page".ToString() & "51".ToString

            ElseIf blis = 2 And llis.ToString = "52".ToString() Then
                llis = "Page".ToString() & "52".ToString

            ElseIf blis = 2 And llis.ToString = "53".ToString() Then
                llis = "Page".ToString() & "53".ToString

            ElseIf blis = 2 And llis.ToString = "54".ToString() Then
                llis = "Page".ToString() & "54".ToString

            ElseIf blis = 2 And llis.ToString = "55".ToString() Then
                llis = "Page".ToString() & "55".ToString

            ElseIf blis = 2 And llis.ToString = "56".ToString() Then
                llis = "Page".ToString() & "56".ToString

            ElseIf blis = 2 And llis.ToString = "57".ToString() Then
                llis = "Page".ToString() & "57".ToString

            ElseIf blis = 2 And llis.ToString = "58".ToString() Then
                llis = "Page".ToString() & "58".ToString

            ElseIf blis = 2 And llis.ToString = "59".ToString() Then
                llis = "Page".ToString() & "59".ToString

            ElseIf blis = 2 And llis.ToString = "60".ToString() Then
                llis = "Page".ToString() & "60".ToString

            ElseIf blis = 2 And llis.ToString = "61".ToString() Then
                llis = "Page".ToString() & "61".ToString

            ElseIf blis = 2 And llis.ToString = "62".ToString() Then
                llis = "Page".ToString() & "62".ToString

            ElseIf blis = 2 And llis.ToString = "63".ToString() Then
                llis = "Page".ToString() & "63".ToString

            ElseIf blis = 2 And llis.ToString = "64".ToString() Then
                llis = "Page".ToString() & "64".ToString

            ElseIf blis = 2 And llis.ToString = "65".ToString() Then
                llis = "Page".ToString() & "65".ToString

            ElseIf blis = 2 And llis.ToString = "66".ToString() Then
                llis = "Page".ToString() & "66".ToString

            ElseIf blis = 2 And llis.ToString = "67".ToString() Then
                llis = "Page".ToString() & "67".ToString

            ElseIf blis = 2 And llis.ToString = "68".ToString() Then
                llis = "Page".ToString() & "68".ToString

            ElseIf blis = 2 And llis.ToString = "69".ToString() Then
                llis = "Page".ToString() & "69".ToString

            ElseIf blis = 2 And llis.ToString = "70".ToString() Then
                llis = "Page".ToString() & "70".ToString

            ElseIf blis = 2 And llis.ToString = "71".ToString() Then
                llis = "Page".ToString() & "71".ToString

            ElseIf blis = 2 And llis.ToString = "72".ToString() Then
                llis = "Page".ToString() & "72".ToString

            ElseIf blis = 2 And llis.ToString = "73".ToString() Then
                llis = "Page".ToString() & "73".ToString

            ElseIf blis = 2 And llis.ToString = "74".ToString() Then
                llis = "Page".ToString() & "74".ToString

            ElseIf blis = 2 And llis.ToString = "75".ToString() Then
                llis = "Page".ToString() & "75".ToString

            ElseIf blis = 2 And llis.ToString = "76".ToString() Then
                llis = "Page".ToString() & "76".ToString

            ElseIf blis = 2 And llis.ToString = "77".ToString() Then
                llis = "Page".ToString() & "77".ToString

            ElseIf blis = 2 And llis.ToString = "78".ToString() Then
                llis = "Page".ToString() & "78".ToString

            ElseIf blis = 2 And llis.ToString = "79".ToString() Then
                llis = "Page".ToString() & "79".ToString

            ElseIf blis = 2 And llis.ToString = "80".ToString() Then
                llis = "Page".ToString() & "80".ToString

            ElseIf blis = 2 And llis.ToString = "81".ToString() Then
                llis = "Page".ToString() & "81".ToString

            ElseIf blis = 2 And llis.ToString = "82".ToString() Then
                llis = "Page".ToString() & "82".ToString

            ElseIf blis = 2 And llis.ToString = "83".ToString() Then
                llis = "Page".ToString() & "83".ToString

            ElseIf blis = 2 And llis.ToString = "84".ToString() Then
                llis = "Page".ToString() & "84".ToString

            ElseIf blis = 2 And llis.ToString = "85".ToString() Then
                llis = "Page".ToString() & "85".ToString

            ElseIf blis = 2 And llis.ToString = "86".ToString() Then
                llis = "Page".ToString() & "86".ToString

            ElseIf blis = 2 And llis.ToString = "87".ToString() Then
                llis = "Page".ToString() & "87".ToString

            ElseIf blis = 2 And llis.ToString = "88".ToString() Then
                llis = "Page".ToString() & "88".ToString

            ElseIf blis = 2 And llis.ToString = "89".ToString() Then
                llis = "Page".ToString() & "89".ToString

            ElseIf blis = 2 And llis.ToString = "90".ToString() Then
                llis = "Page".ToString() & "90".ToString

            ElseIf blis = 2 And llis.ToString = "91".ToString() Then
                llis = "Page".ToString() & "91".ToString

            ElseIf blis = 2 And llis.ToString = "92".ToString() Then
                llis = "Page".ToString() & "92".ToString

            ElseIf blis = 2 And llis.ToString = "93".ToString() Then
                llis = "Page".ToString() & "93".ToString

            ElseIf blis = 2 And llis.ToString = "94".ToString() Then
                llis = "Page".ToString() & "94".ToString

            ElseIf blis = 2 And llis.ToString = "95".ToString() Then
                llis = "Page".ToString() & "95".ToString

            ElseIf blis = 2 And llis.ToString = "96".ToString() Then
                llis = "Page".ToString() & "96".ToString

            ElseIf blis = 2 And llis.ToString = "97".ToString() Then
                llis = "Page".ToString() & "97".ToString

            ElseIf blis = 2 And llis.ToString = "98".ToString() Then
                llis = "Page".ToString() & "98".ToString

            ElseIf blis = 2 And llis.ToString = "99".ToString() Then
                llis = "Page".ToString() & "99".ToString

            ElseIf blis = 3 And llis.ToString = "100".ToString() Then
                llis = "Page".ToString() & "100".ToString

            ElseIf blis = 3 And llis.ToString = "101".ToString() Then
                llis = "Page".ToString() & "101".ToString

            ElseIf blis = 3 And llis.ToString = "102".ToString() Then
                llis = "Page".ToString() & "102".ToString

            ElseIf blis = 3 And llis.ToString = "103".ToString() Then
                llis = "Page".ToString() & "103".ToString

            ElseIf blis = 3 And llis.ToString = "104".ToString() Then
                llis = "Page".ToString() & "104".ToString

            ElseIf blis = 3 And llis.ToString = "105".ToString() Then
                llis = "Page".ToString() & "105".ToString

            ElseIf blis = 3 And llis.ToString = "106".ToString() Then
                llis = "Page".ToString() & "106".ToString

            ElseIf blis = 3 And llis.ToString = "107".ToString() Then
                llis = "Page".ToString() & "107".ToString

            ElseIf blis = 3 And llis.ToString = "108".ToString() Then
                llis = "Page".ToString() & "108".ToString

            ElseIf blis = 3 And llis.ToString = "109".ToString() Then
                llis = "Page".ToString() & "109".ToString

            ElseIf blis = 3 And llis.ToString = "110".ToString() Then
                llis = "Page".ToString() & "110".ToString

            ElseIf blis = 3 And llis.ToString = "111".ToString() Then
                llis = "Page".ToString() & "111".ToString

            ElseIf blis = 3 And llis.ToString = "112".ToString() Then
                llis = "Page".ToString() & "112".ToString

            ElseIf blis = 3 And llis.ToString = "113".ToString() Then
                llis = "Page".ToString() & "113".ToString

            ElseIf blis = 3 And llis.ToString = "114".ToString() Then
                llis = "Page".ToString() & "114".ToString

            ElseIf blis = 3 And llis.ToString = "115".ToString() Then
                llis = "Page".ToString() & "115".ToString

            ElseIf blis = 3 And llis.ToString = "116".ToString() Then
                llis = "Page".ToString() & "116".ToString

            ElseIf blis = 3 And llis.ToString = "117".ToString() Then
                llis = "Page".ToString() & "117".ToString

            ElseIf blis = 3 And llis.ToString = "118".ToString() Then
                llis = "Page".ToString() & "118".ToString

            ElseIf blis = 3 And llis.ToString = "119".ToString() Then
                llis = "Page".ToString() & "119".ToString

            ElseIf blis = 3 And llis.ToString = "120".ToString() Then
                llis = "Page".ToString() & "120".ToString

            ElseIf blis = 3 And llis.ToString = "121".ToString() Then
                llis = "Page".ToString() & "121".ToString

            ElseIf blis = 3 And llis.ToString = "122".ToString() Then
                llis = "Page".ToString() & "122".ToString

            ElseIf blis = 3 And llis.ToString = "123".ToString() Then
                llis = "Page".ToString() & "123".ToString

            ElseIf blis = 3 And llis.ToString = "124".ToString() Then
                llis = "Page".ToString() & "124".ToString

            ElseIf blis = 3 And llis.ToString = "125".ToString() Then
                llis = "Page".ToString() & "125".ToString

            ElseIf blis = 3 And llis.ToString = "126".ToString() Then
                llis = "Page".ToString() & "126".ToString

            ElseIf blis = 3 And llis.ToString = "127".ToString() Then
                llis = "Page".ToString() & "127".ToString

            ElseIf blis = 3 And llis.ToString = "128".ToString() Then
                llis = "Page".ToString() & "128".ToString

            ElseIf blis = 3 And llis.ToString = "129".ToString() Then
                llis = "Page".ToString() & "129".ToString

            ElseIf blis = 3 And llis.ToString = "130".ToString() Then
                llis = "Page".ToString() & "130".ToString

            ElseIf blis = 3 And llis.ToString = "131".ToString() Then
                llis = "Page".ToString() & "131".ToString

            ElseIf blis = 3 And llis.ToString = "132".ToString() Then
                llis = "Page".ToString() & "132".ToString

            ElseIf blis = 3 And llis.ToString = "133".ToString() Then
                llis = "Page".ToString() & "133".ToString

            ElseIf blis = 3 And llis.ToString = "134".ToString() Then
                llis = "Page".ToString() & "134".ToString

            ElseIf blis = 3 And llis.ToString = "135".ToString() Then
                llis = "Page".ToString() & "135".ToString

            ElseIf blis = 3 And llis.ToString = "136".ToString() Then
                llis = "Page".ToString() & "136".ToString

            ElseIf blis = 3 And llis.ToString = "137".ToString() Then
                llis = "Page".ToString() & "137".ToString

            ElseIf blis = 3 And llis.ToString = "138".ToString() Then
                llis = "Page".ToString() & "138".ToString

            ElseIf blis = 3 And llis.ToString = "139".ToString() Then
                llis = "Page".ToString() & "139".ToString

            ElseIf blis = 3 And llis.ToString = "140".ToString() Then
                llis = "Page".ToString() & "140".ToString

            ElseIf blis = 3 And llis.ToString = "141".ToString() Then
                llis = "Page".ToString() & "141".ToString

            ElseIf blis = 3 And llis.ToString = "142".ToString() Then
                llis = "Page".ToString() & "142".ToString

            ElseIf blis = 3 And llis.ToString = "143".ToString() Then
                llis = "Page".ToString() & "143".ToString

            ElseIf blis = 3 And llis.ToString = "144".ToString() Then
                llis = "Page".ToString() & "144".ToString

            ElseIf blis = 3 And llis.ToString = "145".ToString() Then
                llis = "Page".ToString() & "145".ToString

            ElseIf blis = 3 And llis.ToString = "146".ToString() Then
                llis = "Page".ToString() & "146".ToString

            ElseIf blis = 3 And llis.ToString = "147".ToString() Then
                llis = "Page".ToString() & "147".ToString

            ElseIf blis = 3 And llis.ToString = "148".ToString() Then
                llis = "Page".ToString() & "148".ToString

            ElseIf blis = 3 And llis.ToString = "149".ToString() Then
                llis = "Page".ToString() & "149".ToString

            ElseIf blis = 3 And llis.ToString = "150".ToString() Then
                llis = "Page".ToString() & "150".ToString

            ElseIf blis = 3 And llis.ToString = "151".ToString() Then
                llis = "Page".ToString() & "151".ToString

            ElseIf blis = 3 And llis.ToString = "152".ToString() Then
                llis = "Page".ToString() & "152".ToString

            ElseIf blis = 3 And llis.ToString = "153".ToString() Then
                llis = "Page".ToString() & "153".ToString

            ElseIf blis = 3 And llis.ToString = "154".ToString() Then
                llis = "Page".ToString() & "154".ToString

            ElseIf blis = 3 And llis.ToString = "155".ToString() Then
                llis = "Page".ToString() & "155".ToString

            ElseIf blis = 3 And llis.ToString = "156".ToString() Then
                llis = "Page".ToString() & "156".ToString

            ElseIf blis = 3 And llis.ToString = "157".ToString() Then
                llis = "Page".ToString() & "157".ToString

            ElseIf blis = 3 And llis.ToString = "158".ToString() Then
                llis = "Page".ToString() & "158".ToString

            ElseIf blis = 3 And llis.ToString = "159".ToString() Then
                llis = "Page".ToString() & "159".ToString

            ElseIf blis = 3 And llis.ToString = "160".ToString() Then
                llis = "Page".ToString() & "160".ToString

            ElseIf blis = 3 And llis.ToString = "161".ToString() Then
                llis = "Page".ToString() & "161".ToString

            ElseIf blis = 3 And llis.ToString = "162".ToString() Then
                llis = "Page".ToString() & "162".ToString

            ElseIf blis = 3 And llis.ToString = "163".ToString() Then
                llis = "Page".ToString() & "163".ToString

            ElseIf blis = 3 And llis.ToString = "164".ToString() Then
                llis = "Page".ToString() & "164".ToString

            ElseIf blis = 3 And llis.ToString = "165".ToString() Then
                llis = "Page".ToString() & "165".ToString

            ElseIf blis = 3 And llis.ToString = "166".ToString() Then
                llis = "Page".ToString() & "166".ToString

            ElseIf blis = 3 And llis.ToString = "166".ToString() Then
                llis = "Page".ToString() & "166".ToString

            ElseIf blis = 3 And llis.ToString = "167".ToString() Then
                llis = "Page".ToString() & "167".ToString

            ElseIf blis = 3 And llis.ToString = "168".ToString() Then
                llis = "Page".ToString() & "168".ToString

            ElseIf blis = 3 And llis.ToString = "169".ToString() Then
                llis = "Page".ToString() & "169".ToString

            ElseIf blis = 3 And llis.ToString = "170".ToString() Then
                llis = "Page".ToString() & "170".ToString

            ElseIf blis = 3 And llis.ToString = "171".ToString() Then
                llis = "Page".ToString() & "171".ToString

            ElseIf blis = 3 And llis.ToString = "172".ToString() Then
                llis = "Page".ToString() & "172".ToString

            ElseIf blis = 3 And llis.ToString = "173".ToString() Then
                llis = "Page".ToString() & "173".ToString

            ElseIf blis = 3 And llis.ToString = "174".ToString() Then
                llis = "Page".ToString() & "174".ToString

            ElseIf blis = 3 And llis.ToString = "175".ToString() Then
                llis = "Page".ToString() & "175".ToString

            ElseIf blis = 3 And llis.ToString = "176".ToString() Then
                llis = "Page".ToString() & "176".ToString

            ElseIf blis = 3 And llis.ToString = "177".ToString() Then
                llis = "Page".ToString() & "177".ToString

            ElseIf blis = 3 And llis.ToString = "178".ToString() Then
                llis = "Page".ToString() & "178".ToString

            ElseIf blis = 3 And llis.ToString = "179".ToString() Then
                llis = "Page".ToString() & "179".ToString

            ElseIf blis = 3 And llis.ToString = "180".ToString() Then
                llis = "Page".ToString() & "180".ToString

            ElseIf blis = 3 And llis.ToString = "181".ToString() Then
                llis = "Page".ToString() & "181".ToString

            ElseIf blis = 3 And llis.ToString = "182".ToString() Then
                llis = "Page".ToString() & "182".ToString

            ElseIf blis = 3 And llis.ToString = "183".ToString() Then
                llis = "Page".ToString() & "183".ToString

            ElseIf blis = 3 And llis.ToString = "184".ToString() Then
                llis = "Page".ToString() & "184".ToString

            ElseIf blis = 3 And llis.ToString = "185".ToString() Then
                llis = "Page".ToString() & "185".ToString

            ElseIf blis = 3 And llis.ToString = "186".ToString() Then
                llis = "Page".ToString() & "186".ToString

            ElseIf blis = 3 And llis.ToString = "187".ToString() Then
                llis = "Page".ToString() & "187".ToString

            ElseIf blis = 3 And llis.ToString = "188".ToString() Then
                llis = "Page".ToString() & "188".ToString

            ElseIf blis = 3 And llis.ToString = "189".ToString() Then
                llis = "Page".ToString() & "189".ToString

            ElseIf blis = 3 And llis.ToString = "190".ToString() Then
                llis = "Page".ToString() & "190".ToString

            ElseIf blis = 3 And llis.ToString = "191".ToString() Then
                llis = "Page".ToString() & "191".ToString

            ElseIf blis = 3 And llis.ToString = "192".ToString() Then
                llis = "Page".ToString() & "192".ToString

            ElseIf blis = 3 And llis.ToString = "193".ToString() Then
                llis = "Page".ToString() & "193".ToString

            ElseIf blis = 3 And llis.ToString = "194".ToString() Then
                llis = "Page".ToString() & "194".ToString

            ElseIf blis = 3 And llis.ToString = "195".ToString() Then
                llis = "Page".ToString() & "195".ToString

            ElseIf blis = 3 And llis.ToString = "196".ToString() Then
                llis = "Page".ToString() & "196".ToString

            ElseIf blis = 3 And llis.ToString = "197".ToString() Then
                llis = "Page".ToString() & "197".ToString

            ElseIf blis = 3 And llis.ToString = "198".ToString() Then
                llis = "Page".ToString() & "198".ToString

            ElseIf blis = 3 And llis.ToString = "199".ToString() Then
                llis = "Page".ToString() & "199".ToString

            ElseIf blis = 3 And llis.ToString = "200".ToString() Then
                llis = "Page".ToString() & "200".ToString

            ElseIf blis = 3 And llis.ToString = "201".ToString() Then
                llis = "Page".ToString() & "201".ToString

            ElseIf blis = 3 And llis.ToString = "202".ToString() Then
                llis = "Page".ToString() & "202".ToString

            ElseIf blis = 3 And llis.ToString = "203".ToString() Then
                llis = "Page".ToString() & "203".ToString

            ElseIf blis = 3 And llis.ToString = "204".ToString() Then
                llis = "Page".ToString() & "204".ToString

            ElseIf blis = 3 And llis.ToString = "205".ToString() Then
                llis = "Page".ToString() & "205".ToString

            ElseIf blis = 3 And llis.ToString = "206".ToString() Then
                llis = "Page".ToString() & "206".ToString

            ElseIf blis = 3 And llis.ToString = "207".ToString() Then
                llis = "Page".ToString() & "207".ToString

            ElseIf blis = 3 And llis.ToString = "208".ToString() Then
                llis = "Page".ToString() & "208".ToString

            ElseIf blis = 3 And llis.ToString = "209".ToString() Then
                llis = "Page".ToString() & "209".ToString

            ElseIf blis = 3 And llis.ToString = "210".ToString() Then
                llis = "Page".ToString() & "210".ToString

            ElseIf blis = 3 And llis.ToString = "211".ToString() Then
                llis = "Page".ToString() & "211".ToString

            ElseIf blis = 3 And llis.ToString = "212".ToString() Then
                llis = "Page".ToString() & "212".ToString

            ElseIf blis = 3 And llis.ToString = "213".ToString() Then
                llis = "Page".ToString() & "213".ToString

            ElseIf blis = 3 And llis.ToString = "214".ToString() Then
                llis = "Page".ToString() & "214".ToString

            ElseIf blis = 3 And llis.ToString = "215".ToString() Then
                llis = "Page".ToString() & "215".ToString

            ElseIf blis = 3 And llis.ToString = "216".ToString() Then
                llis = "Page".ToString() & "216".ToString

            ElseIf blis = 3 And llis.ToString = "217".ToString() Then
                llis = "Page".ToString() & "217".ToString

            ElseIf blis = 3 And llis.ToString = "218".ToString() Then
                llis = "Page".ToString() & "218".ToString

            ElseIf blis = 3 And llis.ToString = "219".ToString() Then
                llis = "Page".ToString() & "219".ToString

            ElseIf blis = 3 And llis.ToString = "220".ToString() Then
                llis = "Page".ToString() & "220".ToString

            ElseIf blis = 3 And llis.ToString = "221".ToString() Then
                llis = "Page".ToString() & "221".ToString

            ElseIf blis = 3 And llis.ToString = "222".ToString() Then
                llis = "Page".ToString() & "222".ToString

            ElseIf blis = 3 And llis.ToString = "223".ToString() Then
                llis = "Page".ToString() & "223".ToString

            ElseIf blis = 3 And llis.ToString = "224".ToString() Then
                llis = "Page".ToString() & "224".ToString

            ElseIf blis = 3 And llis.ToString = "225".ToString() Then
                llis = "Page".ToString() & "225".ToString

            ElseIf blis = 3 And llis.ToString = "226".ToString() Then
                llis = "Page".ToString() & "226".ToString

            ElseIf blis = 3 And llis.ToString = "227".ToString() Then
                llis = "Page".ToString() & "227".ToString

            ElseIf blis = 3 And llis.ToString = "228".ToString() Then
                llis = "Page".ToString() & "228".ToString

            ElseIf blis = 3 And llis.ToString = "229".ToString() Then
                llis = "Page".ToString() & "229".ToString

            ElseIf blis = 3 And llis.ToString = "230".ToString() Then
                llis = "Page".ToString() & "230".ToString

            ElseIf blis = 3 And llis.ToString = "231".ToString() Then
                llis = "Page".ToString() & "231".ToString

            ElseIf blis = 3 And llis.ToString = "232".ToString() Then
                llis = "Page".ToString() & "232".ToString

            ElseIf blis = 3 And llis.ToString = "233".ToString() Then
                llis = "Page".ToString() & "233".ToString

            ElseIf blis = 3 And llis.ToString = "234".ToString() Then
                llis = "Page".ToString() & "234".ToString

            ElseIf blis = 3 And llis.ToString = "235".ToString() Then
                llis = "Page".ToString() & "235".ToString

            ElseIf blis = 3 And llis.ToString = "236".ToString() Then
                llis = "Page".ToString() & "236".ToString

            ElseIf blis = 3 And llis.ToString = "237".ToString() Then
                llis = "Page".ToString() & "237".ToString

            ElseIf blis = 3 And llis.ToString = "238".ToString() Then
                llis = "Page".ToString() & "238".ToString

            ElseIf blis = 3 And llis.ToString = "239".ToString() Then
                llis = "Page".ToString() & "239".ToString

            ElseIf blis = 3 And llis.ToString = "240".ToString() Then
                llis = "Page".ToString() & "240".ToString

            ElseIf blis = 3 And llis.ToString = "241".ToString() Then
                llis = "Page".ToString() & "241".ToString

            ElseIf blis = 3 And llis.ToString = "242".ToString() Then
                llis = "Page".ToString() & "242".ToString

            ElseIf blis = 3 And llis.ToString = "243".ToString() Then
                llis = "Page".ToString() & "243".ToString

            ElseIf blis = 3 And llis.ToString = "244".ToString() Then
                llis = "Page".ToString() & "244".ToString

            ElseIf blis = 3 And llis.ToString = "245".ToString() Then
                llis = "Page".ToString() & "245".ToString

            ElseIf blis = 3 And llis.ToString = "246".ToString() Then
                llis = "Page".ToString() & "246".ToString

            ElseIf blis = 3 And llis.ToString = "247".ToString() Then
                llis = "Page".ToString() & "247".ToString

            ElseIf blis = 3 And llis.ToString = "248".ToString() Then
                llis = "Page".ToString() & "248".ToString

            ElseIf blis = 3 And llis.ToString = "249".ToString() Then
                llis = "Page".ToString() & "249".ToString

            ElseIf blis = 3 And llis.ToString = "250".ToString() Then
                llis = "Page".ToString() & "250".ToString

            ElseIf blis = 3 And llis.ToString = "251".ToString() Then
                llis = "Page".ToString() & "251".ToString

            ElseIf blis = 3 And llis.ToString = "252".ToString() Then
                llis = "Page".ToString() & "252".ToString

            ElseIf blis = 3 And llis.ToString = "253".ToString() Then
                llis = "Page".ToString() & "253".ToString

            ElseIf blis = 3 And llis.ToString = "254".ToString() Then
                llis = "Page".ToString() & "254".ToString

            ElseIf blis = 3 And llis.ToString = "255".ToString() Then
                llis = "Page".ToString() & "255".ToString

            ElseIf blis = 3 And llis.ToString = "256".ToString() Then
                llis = "Page".ToString() & "256".ToString

            ElseIf blis = 3 And llis.ToString = "257".ToString() Then
                llis = "Page".ToString() & "257".ToString

            ElseIf blis = 3 And llis.ToString = "258".ToString() Then
                llis = "Page".ToString() & "258".ToString

            ElseIf blis = 3 And llis.ToString = "259".ToString() Then
                llis = "Page".ToString() & "259".ToString

            ElseIf blis = 3 And llis.ToString = "260".ToString() Then
                llis = "Page".ToString() & "260".ToString

            ElseIf blis = 3 And llis.ToString = "261".ToString() Then
                llis = "Page".ToString() & "261".ToString

            ElseIf blis = 3 And llis.ToString = "262".ToString() Then
                llis = "Page".ToString() & "262".ToString

            ElseIf blis = 3 And llis.ToString = "263".ToString() Then
                llis = "Page".ToString() & "263".ToString

            ElseIf blis = 3 And llis.ToString = "264".ToString() Then
                llis = "Page".ToString() & "264".ToString

            ElseIf blis = 3 And llis.ToString = "265".ToString() Then
                llis = "Page".ToString() & "265".ToString

            ElseIf blis = 3 And llis.ToString = "266".ToString() Then
                llis = "Page".ToString() & "266".ToString

            ElseIf blis = 3 And llis.ToString = "266".ToString() Then
                llis = "Page".ToString() & "266".ToString

            ElseIf blis = 3 And llis.ToString = "267".ToString() Then
                llis = "Page".ToString() & "267".ToString

            ElseIf blis = 3 And llis.ToString = "268".ToString() Then
                llis = "Page".ToString() & "268".ToString

            ElseIf blis = 3 And llis.ToString = "269".ToString() Then
                llis = "Page".ToString() & "269".ToString

            ElseIf blis = 3 And llis.ToString = "270".ToString() Then
                llis = "Page".ToString() & "270".ToString

            ElseIf blis = 3 And llis.ToString = "271".ToString() Then
                llis = "Page".ToString() & "271".ToString

            ElseIf blis = 3 And llis.ToString = "272".ToString() Then
                llis = "Page".ToString() & "272".ToString

            ElseIf blis = 3 And llis.ToString = "273".ToString() Then
                llis = "Page".ToString() & "273".ToString

            ElseIf blis = 3 And llis.ToString = "274".ToString() Then
                llis = "Page".ToString() & "274".ToString

            ElseIf blis = 3 And llis.ToString = "275".ToString() Then
                llis = "Page".ToString() & "275".ToString

            ElseIf blis = 3 And llis.ToString = "276".ToString() Then
                llis = "Page".ToString() & "276".ToString

            ElseIf blis = 3 And llis.ToString = "277".ToString() Then
                llis = "Page".ToString() & "277".ToString

            ElseIf blis = 3 And llis.ToString = "278".ToString() Then
                llis = "Page".ToString() & "278".ToString

            ElseIf blis = 3 And llis.ToString = "279".ToString() Then
                llis = "Page".ToString() & "279".ToString

            ElseIf blis = 3 And llis.ToString = "280".ToString() Then
                llis = "Page".ToString() & "280".ToString

            ElseIf blis = 3 And llis.ToString = "281".ToString() Then
                llis = "Page".ToString() & "281".ToString

            ElseIf blis = 3 And llis.ToString = "282".ToString() Then
                llis = "Page".ToString() & "282".ToString

            ElseIf blis = 3 And llis.ToString = "283".ToString() Then
                llis = "Page".ToString() & "283".ToString

            ElseIf blis = 3 And llis.ToString = "284".ToString() Then
                llis = "Page".ToString() & "284".ToString

            ElseIf blis = 3 And llis.ToString = "285".ToString() Then
                llis = "Page".ToString() & "285".ToString

            ElseIf blis = 3 And llis.ToString = "286".ToString() Then
                llis = "Page".ToString() & "286".ToString

            ElseIf blis = 3 And llis.ToString = "287".ToString() Then
                llis = "Page".ToString() & "287".ToString

            ElseIf blis = 3 And llis.ToString = "288".ToString() Then
                llis = "Page".ToString() & "288".ToString

            ElseIf blis = 3 And llis.ToString = "289".ToString() Then
                llis = "Page".ToString() & "289".ToString

            ElseIf blis = 3 And llis.ToString = "290".ToString() Then
                llis = "Page".ToString() & "290".ToString

            ElseIf blis = 3 And llis.ToString = "291".ToString() Then
                llis = "Page".ToString() & "291".ToString

            ElseIf blis = 3 And llis.ToString = "292".ToString() Then
                llis = "Page".ToString() & "292".ToString

            ElseIf blis = 3 And llis.ToString = "293".ToString() Then
                llis = "Page".ToString() & "293".ToString

            ElseIf blis = 3 And llis.ToString = "294".ToString() Then
                llis = "Page".ToString() & "294".ToString

            ElseIf blis = 3 And llis.ToString = "295".ToString() Then
                llis = "Page".ToString() & "295".ToString

            ElseIf blis = 3 And llis.ToString = "296".ToString() Then
                llis = "Page".ToString() & "296".ToString

            ElseIf blis = 3 And llis.ToString = "297".ToString() Then
                llis = "Page".ToString() & "297".ToString

            ElseIf blis = 3 And llis.ToString = "298".ToString() Then
                llis = "Page".ToString() & "298".ToString

            ElseIf blis = 3 And llis.ToString = "299".ToString() Then
                llis = "Page".ToString() & "299".ToString

            ElseIf blis = 3 And llis.ToString = "300".ToString() Then
                llis = "Page".ToString() & "300".ToString

            ElseIf blis = 3 And llis.ToString = "301".ToString() Then
                llis = "Page".ToString() & "301".ToString

            ElseIf blis = 3 And llis.ToString = "302".ToString() Then
                llis = "Page".ToString() & "302".ToString

            ElseIf blis = 3 And llis.ToString = "303".ToString() Then
                llis = "Page".ToString() & "303".ToString

            ElseIf blis = 3 And llis.ToString = "304".ToString() Then
                llis = "Page".ToString() & "304".ToString

            ElseIf blis = 3 And llis.ToString = "305".ToString() Then
                llis = "Page".ToString() & "305".ToString

            ElseIf blis = 3 And llis.ToString = "306".ToString() Then
                llis = "Page".ToString() & "306".ToString

            ElseIf blis = 3 And llis.ToString = "307".ToString() Then
                llis = "Page".ToString() & "307".ToString

            ElseIf blis = 3 And llis.ToString = "308".ToString() Then
                llis = "Page".ToString() & "308".ToString

            ElseIf blis = 3 And llis.ToString = "309".ToString() Then
                llis = "Page".ToString() & "309".ToString

            ElseIf blis = 3 And llis.ToString = "310".ToString() Then
                llis = "Page".ToString() & "310".ToString

            ElseIf blis = 3 And llis.ToString = "311".ToString() Then
                llis = "Page".ToString() & "311".ToString

            ElseIf blis = 3 And llis.ToString = "312".ToString() Then
                llis = "Page".ToString() & "312".ToString

            ElseIf blis = 3 And llis.ToString = "313".ToString() Then
                llis = "Page".ToString() & "313".ToString

            ElseIf blis = 3 And llis.ToString = "314".ToString() Then
                llis = "Page".ToString() & "314".ToString

            ElseIf blis = 3 And llis.ToString = "315".ToString() Then
                llis = "Page".ToString() & "315".ToString

            ElseIf blis = 3 And llis.ToString = "316".ToString() Then
                llis = "Page".ToString() & "316".ToString

            ElseIf blis = 3 And llis.ToString = "317".ToString() Then
                llis = "Page".ToString() & "317".ToString

            ElseIf blis = 3 And llis.ToString = "318".ToString() Then
                llis = "Page".ToString() & "318".ToString

            ElseIf blis = 3 And llis.ToString = "319".ToString() Then
                llis = "Page".ToString() & "319".ToString

            ElseIf blis = 3 And llis.ToString = "320".ToString() Then
                llis = "Page".ToString() & "320".ToString

            ElseIf blis = 3 And llis.ToString = "321".ToString() Then
                llis = "Page".ToString() & "321".ToString

            ElseIf blis = 3 And llis.ToString = "322".ToString() Then
                llis = "Page".ToString() & "322".ToString

            ElseIf blis = 3 And llis.ToString = "323".ToString() Then
                llis = "Page".ToString() & "323".ToString

            ElseIf blis = 3 And llis.ToString = "324".ToString() Then
                llis = "Page".ToString() & "324".ToString

            ElseIf blis = 3 And llis.ToString = "325".ToString() Then
                llis = "Page".ToString() & "325".ToString

            ElseIf blis = 3 And llis.ToString = "326".ToString() Then
                llis = "Page".ToString() & "326".ToString

            ElseIf blis = 3 And llis.ToString = "327".ToString() Then
                llis = "Page".ToString() & "327".ToString

            ElseIf blis = 3 And llis.ToString = "328".ToString() Then
                llis = "Page".ToString() & "328".ToString

            ElseIf blis = 3 And llis.ToString = "329".ToString() Then
                llis = "Page".ToString() & "329".ToString

            ElseIf blis = 3 And llis.ToString = "330".ToString() Then
                llis = "Page".ToString() & "330".ToString

            ElseIf blis = 3 And llis.ToString = "331".ToString() Then
                llis = "Page".ToString() & "331".ToString

            ElseIf blis = 3 And llis.ToString = "332".ToString() Then
                llis = "Page".ToString() & "332".ToString

            ElseIf blis = 3 And llis.ToString = "333".ToString() Then
                llis = "Page".ToString() & "333".ToString

            ElseIf blis = 3 And llis.ToString = "334".ToString() Then
                llis = "Page".ToString() & "334".ToString

            ElseIf blis = 3 And llis.ToString = "335".ToString() Then
                llis = "Page".ToString() & "335".ToString

            ElseIf blis = 3 And llis.ToString = "336".ToString() Then
                llis = "Page".ToString() & "336".ToString

            ElseIf blis = 3 And llis.ToString = "337".ToString() Then
                llis = "Page".ToString() & "337".ToString

            ElseIf blis = 3 And llis.ToString = "338".ToString() Then
                llis = "Page".ToString() & "338".ToString

            ElseIf blis = 3 And llis.ToString = "339".ToString() Then
                llis = "Page".ToString() & "339".ToString

            ElseIf blis = 3 And llis.ToString = "340".ToString() Then
                llis = "Page".ToString() & "340".ToString

            ElseIf blis = 3 And llis.ToString = "341".ToString() Then
                llis = "Page".ToString() & "341".ToString

            ElseIf blis = 3 And llis.ToString = "342".ToString() Then
                llis = "Page".ToString() & "342".ToString

            ElseIf blis = 3 And llis.ToString = "343".ToString() Then
                llis = "Page".ToString() & "343".ToString

            ElseIf blis = 3 And llis.ToString = "344".ToString() Then
                llis = "Page".ToString() & "344".ToString

            ElseIf blis = 3 And llis.ToString = "345".ToString() Then
                llis = "Page".ToString() & "345".ToString

            ElseIf blis = 3 And llis.ToString = "346".ToString() Then
                llis = "Page".ToString() & "346".ToString

            ElseIf blis = 3 And llis.ToString = "347".ToString() Then
                llis = "Page".ToString() & "347".ToString

            ElseIf blis = 3 And llis.ToString = "348".ToString() Then
                llis = "Page".ToString() & "348".ToString

            ElseIf blis = 3 And llis.ToString = "349".ToString() Then
                llis = "Page".ToString() & "349".ToString

            ElseIf blis = 3 And llis.ToString = "350".ToString() Then
                llis = "Page".ToString() & "350".ToString

            ElseIf blis = 3 And llis.ToString = "351".ToString() Then
                llis = "Page".ToString() & "351".ToString

            ElseIf blis = 3 And llis.ToString = "352".ToString() Then
                llis = "Page".ToString() & "352".ToString

            ElseIf blis = 3 And llis.ToString = "353".ToString() Then
                llis = "Page".ToString() & "353".ToString

            ElseIf blis = 3 And llis.ToString = "354".ToString() Then
                llis = "Page".ToString() & "354".ToString

            ElseIf blis = 3 And llis.ToString = "355".ToString() Then
                llis = "Page".ToString() & "355".ToString

            ElseIf blis = 3 And llis.ToString = "356".ToString() Then
                llis = "Page".ToString() & "356".ToString

            ElseIf blis = 3 And llis.ToString = "357".ToString() Then
                llis = "Page".ToString() & "357".ToString

            ElseIf blis = 3 And llis.ToString = "358".ToString() Then
                llis = "Page".ToString() & "358".ToString

            ElseIf blis = 3 And llis.ToString = "359".ToString() Then
                llis = "Page".ToString() & "359".ToString

            ElseIf blis = 3 And llis.ToString = "360".ToString() Then
                llis = "Page".ToString() & "360".ToString

            ElseIf blis = 3 And llis.ToString = "361".ToString() Then
                llis = "Page".ToString() & "361".ToString

            ElseIf blis = 3 And llis.ToString = "362".ToString() Then
                llis = "Page".ToString() & "362".ToString

            ElseIf blis = 3 And llis.ToString = "363".ToString() Then
                llis = "Page".ToString() & "363".ToString

            ElseIf blis = 3 And llis.ToString = "364".ToString() Then
                llis = "Page".ToString() & "364".ToString

            ElseIf blis = 3 And llis.ToString = "365".ToString() Then
                llis = "Page".ToString() & "365".ToString

            ElseIf blis = 3 And llis.ToString = "366".ToString() Then
                llis = "Page".ToString() & "366".ToString

            ElseIf blis = 3 And llis.ToString = "366".ToString() Then
                llis = "Page".ToString() & "366".ToString

            ElseIf blis = 3 And llis.ToString = "367".ToString() Then
                llis = "Page".ToString() & "367".ToString

            ElseIf blis = 3 And llis.ToString = "368".ToString() Then
                llis = "Page".ToString() & "368".ToString

            ElseIf blis = 3 And llis.ToString = "369".ToString() Then
                llis = "Page".ToString() & "369".ToString

            ElseIf blis = 3 And llis.ToString = "370".ToString() Then
                llis = "Page".ToString() & "370".ToString

            ElseIf blis = 3 And llis.ToString = "371".ToString() Then
                llis = "Page".ToString() & "371".ToString

            ElseIf blis = 3 And llis.ToString = "372".ToString() Then
                llis = "Page".ToString() & "372".ToString

            ElseIf blis = 3 And llis.ToString = "373".ToString() Then
                llis = "Page".ToString() & "373".ToString

            ElseIf blis = 3 And llis.ToString = "374".ToString() Then
                llis = "Page".ToString() & "374".ToString

            ElseIf blis = 3 And llis.ToString = "375".ToString() Then
                llis = "Page".ToString() & "375".ToString

            ElseIf blis = 3 And llis.ToString = "376".ToString() Then
                llis = "Page".ToString() & "376".ToString

            ElseIf blis = 3 And llis.ToString = "377".ToString() Then
                llis = "Page".ToString() & "377".ToString

            ElseIf blis = 3 And llis.ToString = "378".ToString() Then
                llis = "Page".ToString() & "378".ToString

            ElseIf blis = 3 And llis.ToString = "379".ToString() Then
                llis = "Page".ToString() & "379".ToString

            ElseIf blis = 3 And llis.ToString = "380".ToString() Then
                llis = "Page".ToString() & "380".ToString

            ElseIf blis = 3 And llis.ToString = "381".ToString() Then
                llis = "Page".ToString() & "381".ToString

            ElseIf blis = 3 And llis.ToString = "382".ToString() Then
                llis = "Page".ToString() & "382".ToString

            ElseIf blis = 3 And llis.ToString = "383".ToString() Then
                llis = "Page".ToString() & "383".ToString

            ElseIf blis = 3 And llis.ToString = "384".ToString() Then
                llis = "Page".ToString() & "384".ToString

            ElseIf blis = 3 And llis.ToString = "385".ToString() Then
                llis = "Page".ToString() & "385".ToString

            ElseIf blis = 3 And llis.ToString = "386".ToString() Then
                llis = "Page".ToString() & "386".ToString

            ElseIf blis = 3 And llis.ToString = "387".ToString() Then
                llis = "Page".ToString() & "387".ToString

            ElseIf blis = 3 And llis.ToString = "388".ToString() Then
                llis = "Page".ToString() & "388".ToString

            ElseIf blis = 3 And llis.ToString = "389".ToString() Then
                llis = "Page".ToString() & "389".ToString

            ElseIf blis = 3 And llis.ToString = "390".ToString() Then
                llis = "Page".ToString() & "390".ToString

            ElseIf blis = 3 And llis.ToString = "391".ToString() Then
                llis = "Page".ToString() & "391".ToString

            ElseIf blis = 3 And llis.ToString = "392".ToString() Then
                llis = "Page".ToString() & "392".ToString

            ElseIf blis = 3 And llis.ToString = "393".ToString() Then
                llis = "Page".ToString() & "393".ToString

            ElseIf blis = 3 And llis.ToString = "394".ToString() Then
                llis = "Page".ToString() & "394".ToString

            ElseIf blis = 3 And llis.ToString = "395".ToString() Then
                llis = "Page".ToString() & "395".ToString

            ElseIf blis = 3 And llis.ToString = "396".ToString() Then
                llis = "Page".ToString() & "396".ToString

            ElseIf blis = 3 And llis.ToString = "397".ToString() Then
                llis = "Page".ToString() & "397".ToString

            ElseIf blis = 3 And llis.ToString = "398".ToString() Then
                llis = "Page".ToString() & "398".ToString

            ElseIf blis = 3 And llis.ToString = "399".ToString() Then
                llis = "Page".ToString() & "399".ToString

            ElseIf blis = 3 And llis.ToString = "400".ToString() Then
                llis = "Page".ToString() & "400".ToString

            ElseIf blis = 3 And llis.ToString = "401".ToString() Then
                llis = "Page".ToString() & "401".ToString

            ElseIf blis = 3 And llis.ToString = "402".ToString() Then
                llis = "Page".ToString() & "402".ToString

            ElseIf blis = 3 And llis.ToString = "403".ToString() Then
                llis = "Page".ToString() & "403".ToString

            ElseIf blis = 3 And llis.ToString = "404".ToString() Then
                llis = "Page".ToString() & "404".ToString

            ElseIf blis = 3 And llis.ToString = "405".ToString() Then
                llis = "Page".ToString() & "405".ToString

            ElseIf blis = 3 And llis.ToString = "406".ToString() Then
                llis = "Page".ToString() & "406".ToString

            ElseIf blis = 3 And llis.ToString = "407".ToString() Then
                llis = "Page".ToString() & "407".ToString

            ElseIf blis = 3 And llis.ToString = "408".ToString() Then
                llis = "Page".ToString() & "408".ToString

            ElseIf blis = 3 And llis.ToString = "409".ToString() Then
                llis = "Page".ToString() & "409".ToString

            ElseIf blis = 3 And llis.ToString = "410".ToString() Then
                llis = "Page".ToString() & "410".ToString

            ElseIf blis = 3 And llis.ToString = "411".ToString() Then
                llis = "Page".ToString() & "411".ToString

            ElseIf blis = 3 And llis.ToString = "412".ToString() Then
                llis = "Page".ToString() & "412".ToString

            ElseIf blis = 3 And llis.ToString = "413".ToString() Then
                llis = "Page".ToString() & "413".ToString

            ElseIf blis = 3 And llis.ToString = "414".ToString() Then
                llis = "Page".ToString() & "414".ToString

            ElseIf blis = 3 And llis.ToString = "415".ToString() Then
                llis = "Page".ToString() & "415".ToString

            ElseIf blis = 3 And llis.ToString = "416".ToString() Then
                llis = "Page".ToString() & "416".ToString

            ElseIf blis = 3 And llis.ToString = "417".ToString() Then
                llis = "Page".ToString() & "417".ToString

            ElseIf blis = 3 And llis.ToString = "418".ToString() Then
                llis = "Page".ToString() & "418".ToString

            ElseIf blis = 3 And llis.ToString = "419".ToString() Then
                llis = "Page".ToString() & "419".ToString

            ElseIf blis = 3 And llis.ToString = "420".ToString() Then
                llis = "Page".ToString() & "420".ToString

            ElseIf blis = 3 And llis.ToString = "421".ToString() Then
                llis = "Page".ToString() & "421".ToString

            ElseIf blis = 3 And llis.ToString = "422".ToString() Then
                llis = "Page".ToString() & "422".ToString

            ElseIf blis = 3 And llis.ToString = "423".ToString() Then
                llis = "Page".ToString() & "423".ToString

            ElseIf blis = 3 And llis.ToString = "424".ToString() Then
                llis = "Page".ToString() & "424".ToString

            ElseIf blis = 3 And llis.ToString = "425".ToString() Then
                llis = "Page".ToString() & "425".ToString

            ElseIf blis = 3 And llis.ToString = "426".ToString() Then
                llis = "Page".ToString() & "426".ToString

            ElseIf blis = 3 And llis.ToString = "427".ToString() Then
                llis = "Page".ToString() & "427".ToString

            ElseIf blis = 3 And llis.ToString = "428".ToString() Then
                llis = "Page".ToString() & "428".ToString

            ElseIf blis = 3 And llis.ToString = "429".ToString() Then
                llis = "Page".ToString() & "429".ToString

            ElseIf blis = 3 And llis.ToString = "430".ToString() Then
                llis = "Page".ToString() & "430".ToString

            ElseIf blis = 3 And llis.ToString = "431".ToString() Then
                llis = "Page".ToString() & "431".ToString

            ElseIf blis = 3 And llis.ToString = "432".ToString() Then
                llis = "Page".ToString() & "432".ToString

            ElseIf blis = 3 And llis.ToString = "433".ToString() Then
                llis = "Page".ToString() & "433".ToString

            ElseIf blis = 3 And llis.ToString = "434".ToString() Then
                llis = "Page".ToString() & "434".ToString

            ElseIf blis = 3 And llis.ToString = "435".ToString() Then
                llis = "Page".ToString() & "435".ToString

            ElseIf blis = 3 And llis.ToString = "436".ToString() Then
                llis = "Page".ToString() & "436".ToString

            ElseIf blis = 3 And llis.ToString = "437".ToString() Then
                llis = "Page".ToString() & "437".ToString

            ElseIf blis = 3 And llis.ToString = "438".ToString() Then
                llis = "Page".ToString() & "438".ToString

            ElseIf blis = 3 And llis.ToString = "439".ToString() Then
                llis = "Page".ToString() & "439".ToString

            ElseIf blis = 3 And llis.ToString = "440".ToString() Then
                llis = "Page".ToString() & "440".ToString

            ElseIf blis = 3 And llis.ToString = "441".ToString() Then
                llis = "Page".ToString() & "441".ToString

            ElseIf blis = 3 And llis.ToString = "442".ToString() Then
                llis = "Page".ToString() & "442".ToString

            ElseIf blis = 3 And llis.ToString = "443".ToString() Then
                llis = "Page".ToString() & "443".ToString

            ElseIf blis = 3 And llis.ToString = "444".ToString() Then
                llis = "Page".ToString() & "444".ToString

            ElseIf blis = 3 And llis.ToString = "445".ToString() Then
                llis = "Page".ToString() & "445".ToString

            ElseIf blis = 3 And llis.ToString = "446".ToString() Then
                llis = "Page".ToString() & "446".ToString

            ElseIf blis = 3 And llis.ToString = "447".ToString() Then
                llis = "Page".ToString() & "447".ToString

            ElseIf blis = 3 And llis.ToString = "448".ToString() Then
                llis = "Page".ToString() & "448".ToString

            ElseIf blis = 3 And llis.ToString = "449".ToString() Then
                llis = "Page".ToString() & "449".ToString

            ElseIf blis = 3 And llis.ToString = "450".ToString() Then
                llis = "Page".ToString() & "450".ToString

            ElseIf blis = 3 And llis.ToString = "451".ToString() Then
                llis = "Page".ToString() & "451".ToString

            ElseIf blis = 3 And llis.ToString = "452".ToString() Then
                llis = "Page".ToString() & "452".ToString

            ElseIf blis = 3 And llis.ToString = "453".ToString() Then
                llis = "Page".ToString() & "453".ToString

            ElseIf blis = 3 And llis.ToString = "454".ToString() Then
                llis = "Page".ToString() & "454".ToString

            ElseIf blis = 3 And llis.ToString = "455".ToString() Then
                llis = "Page".ToString() & "455".ToString

            ElseIf blis = 3 And llis.ToString = "456".ToString() Then
                llis = "Page".ToString() & "456".ToString

            ElseIf blis = 3 And llis.ToString = "457".ToString() Then
                llis = "Page".ToString() & "457".ToString

            ElseIf blis = 3 And llis.ToString = "458".ToString() Then
                llis = "Page".ToString() & "458".ToString

            ElseIf blis = 3 And llis.ToString = "459".ToString() Then
                llis = "Page".ToString() & "459".ToString

            ElseIf blis = 3 And llis.ToString = "460".ToString() Then
                llis = "Page".ToString() & "460".ToString

            ElseIf blis = 3 And llis.ToString = "461".ToString() Then
                llis = "Page".ToString() & "461".ToString

            ElseIf blis = 3 And llis.ToString = "462".ToString() Then
                llis = "Page".ToString() & "462".ToString

            ElseIf blis = 3 And llis.ToString = "463".ToString() Then
                llis = "Page".ToString() & "463".ToString

            ElseIf blis = 3 And llis.ToString = "464".ToString() Then
                llis = "Page".ToString() & "464".ToString

            ElseIf blis = 3 And llis.ToString = "465".ToString() Then
                llis = "Page".ToString() & "465".ToString

            ElseIf blis = 3 And llis.ToString = "466".ToString() Then
                llis = "Page".ToString() & "466".ToString

            ElseIf blis = 3 And llis.ToString = "466".ToString() Then
                llis = "Page".ToString() & "466".ToString

            ElseIf blis = 3 And llis.ToString = "467".ToString() Then
                llis = "Page".ToString() & "467".ToString

            ElseIf blis = 3 And llis.ToString = "468".ToString() Then
                llis = "Page".ToString() & "468".ToString

            ElseIf blis = 3 And llis.ToString = "469".ToString() Then
                llis = "Page".ToString() & "469".ToString

            ElseIf blis = 3 And llis.ToString = "470".ToString() Then
                llis = "Page".ToString() & "470".ToString

            ElseIf blis = 3 And llis.ToString = "471".ToString() Then
                llis = "Page".ToString() & "471".ToString

            ElseIf blis = 3 And llis.ToString = "472".ToString() Then
                llis = "Page".ToString() & "472".ToString

            ElseIf blis = 3 And llis.ToString = "473".ToString() Then
                llis = "Page".ToString() & "473".ToString

            ElseIf blis = 3 And llis.ToString = "474".ToString() Then
                llis = "Page".ToString() & "474".ToString

            ElseIf blis = 3 And llis.ToString = "475".ToString() Then
                llis = "Page".ToString() & "475".ToString

            ElseIf blis = 3 And llis.ToString = "476".ToString() Then
                llis = "Page".ToString() & "476".ToString

            ElseIf blis = 3 And llis.ToString = "477".ToString() Then
                llis = "Page".ToString() & "477".ToString

            ElseIf blis = 3 And llis.ToString = "478".ToString() Then
                llis = "Page".ToString() & "478".ToString

            ElseIf blis = 3 And llis.ToString = "479".ToString() Then
                llis = "Page".ToString() & "479".ToString

            ElseIf blis = 3 And llis.ToString = "480".ToString() Then
                llis = "Page".ToString() & "480".ToString

            ElseIf blis = 3 And llis.ToString = "481".ToString() Then
                llis = "Page".ToString() & "481".ToString

            ElseIf blis = 3 And llis.ToString = "482".ToString() Then
                llis = "Page".ToString() & "482".ToString

            ElseIf blis = 3 And llis.ToString = "483".ToString() Then
                llis = "Page".ToString() & "483".ToString

            ElseIf blis = 3 And llis.ToString = "484".ToString() Then
                llis = "Page".ToString() & "484".ToString

            ElseIf blis = 3 And llis.ToString = "485".ToString() Then
                llis = "Page".ToString() & "485".ToString

            ElseIf blis = 3 And llis.ToString = "486".ToString() Then
                llis = "Page".ToString() & "486".ToString

            ElseIf blis = 3 And llis.ToString = "487".ToString() Then
                llis = "Page".ToString() & "487".ToString

            ElseIf blis = 3 And llis.ToString = "488".ToString() Then
                llis = "Page".ToString() & "488".ToString

            ElseIf blis = 3 And llis.ToString = "489".ToString() Then
                llis = "Page".ToString() & "489".ToString

            ElseIf blis = 3 And llis.ToString = "490".ToString() Then
                llis = "Page".ToString() & "490".ToString

            ElseIf blis = 3 And llis.ToString = "491".ToString() Then
                llis = "Page".ToString() & "491".ToString

            ElseIf blis = 3 And llis.ToString = "492".ToString() Then
                llis = "Page".ToString() & "492".ToString

            ElseIf blis = 3 And llis.ToString = "493".ToString() Then
                llis = "Page".ToString() & "493".ToString

            ElseIf blis = 3 And llis.ToString = "494".ToString() Then
                llis = "Page".ToString() & "494".ToString

            ElseIf blis = 3 And llis.ToString = "495".ToString() Then
                llis = "Page".ToString() & "495".ToString

            ElseIf blis = 3 And llis.ToString = "496".ToString() Then
                llis = "Page".ToString() & "496".ToString

            ElseIf blis = 3 And llis.ToString = "497".ToString() Then
                llis = "Page".ToString() & "497".ToString

            ElseIf blis = 3 And llis.ToString = "498".ToString() Then
                llis = "Page".ToString() & "498".ToString

            ElseIf blis = 3 And llis.ToString = "499".ToString() Then
                llis = "Page".ToString() & "499".ToString

            ElseIf blis = 3 And llis.ToString = "500".ToString() Then
                ' This is the last branch. When no branch matches, llis still holds the line text
                ' and is written unchanged.
                llis = "Page".ToString() & "500".ToString
            End If
            ' Every item, stamped or not, is followed by two spaces and no line break, so Temp.txt
            ' becomes one long line. The lines Intro, 1 and Hello are written as Intro, two
            ' spaces, Page1, two spaces, Hello, two spaces. strtreading relies on the space right
            ' after each stamp to check that the stamp stands alone.
            pageswriter.Write(llis.ToString & " " & " ")

        Next
        ' Closing flushes the buffered text. strtreading and RichTextBox2 read the file back, so
        ' it must be complete before they run.
        pageswriter.Close()
        ' bookTextBox shows the original file, including blank lines and bare page numbers.
        ' readtopage looks for those bare numbers here, while page ranges come from the stamps in
        ' Temp.txt.
        bookTextBox.LoadFile(bookpath, RichTextBoxStreamType.PlainText)

        REM load the page stamped text for reading everything
        If rdevrythnCheckBox.CheckState = CheckState.Checked Then
            ' RichTextBox2 receives the stamped text here only when Read All is already checked at
            ' load time. When it is checked later, strtreading fills it.
            RichTextBox2.LoadFile(pagestre, RichTextBoxStreamType.PlainText)
        Else
        End If

    End Sub

    ''' <summary>
    ''' Opens ebook.txt for writing, walks the bookTextBox lines twice, and returns from inside the
    ''' second loop on its first line.
    ''' </summary>
    Private Sub reloadButton_Click(sender As Object, e As EventArgs)
        ' Strtok delimiters 
        Dim Delimiters As String() = {".", "?", "!"}
        ' Strtok token container 
        Dim TokenBuffer As String
        Dim i As Integer, p As Integer, q As Integer

        ' Creating the writer creates ebook.txt in the Files folder, or truncates it if it exists.
        Dim sr As New StreamWriter("C:\Program Files\Clip Reader\Files\ebook.txt")
        Dim str As String
        ' For each line in the Textbox lines collection 
        For Each ln As String In bookTextBox.Lines
            str = ln

            ' If it's not a blank line, then... 
            If ln <> "" Then
                ' In Visual Basic, "\n" and "\r" are two-character strings, a backslash followed
                ' by a letter, not line breaks. The result goes only to the loop variable, so
                ' bookTextBox keeps its text.
                ln = ln.Replace("\n", "").Replace("\r", "")

            End If


        Next

        ' Refresh only repaints the control; its lines are as they were.
        bookTextBox.Refresh()

        For Each ln As String In bookTextBox.Lines

            i = 0
            p = 0
            q = 0

            Dim places As Integer() = {i, p, q}
            ' i, p and q were all set to 0 just above, so their sum is 0 and the sub returns here
            ' on the first line. With no lines in the box, the loop body never runs.
            If (i + p + q = 0) Then Exit Sub

            ' Take While keeps the leading non-zero positions: for places 3, 0, 5 it yields only
            ' 3, so Min is 3. A leading zero leaves an empty sequence, on which Min throws
            ' InvalidOperationException.
            Dim firstDot = (From place In places Take While place <> 0).Min()

            Dim selecteText As String
            selecteText = bookTextBox.SelectedText


        Next
    End Sub

    ''' <summary>
    ''' For each bookTextBox line that holds a period, builds the text up to and including the first
    ''' period, followed by CR/LF.
    ''' </summary>
    Private Sub Button1_Click(sender As Object, e As EventArgs)

        Dim varline As String
        ' For each line in the Textbox lines collection 
        Dim watcher As Integer
        Dim putter As String
        Dim finder As Integer

        For Each varline In bookTextBox.Lines
            watcher = Len(varline)
            finder = 0
            If varline.Contains(".") Then


                finder = InStr(varline, ".")
                ' A period in the last position has nothing after it to split off. For Hi. There
                ' (9 characters), finder is 3, so putter becomes Hi. plus CR/LF. For Done., finder
                ' equals the length and the line is skipped.
                If finder < watcher Then
                    putter = Microsoft.VisualBasic.Left(varline, finder) & vbCrLf
                    ' Replacing the whole string with putter is the same as assigning putter. The
                    ' new value lives only in the loop variable, not in bookTextBox.
                    varline = varline.Replace(varline, putter)
                    bookTextBox.Refresh()
                End If


            End If
        Next

    End Sub

    ''' <summary>
    ''' Chooses between speaking all of Temp.txt and cutting out one page range. The inputs are
    ''' checked in a fixed order: book loaded, an option picked, Read All, page placeholders,
    ''' numeric order, both pages picked and different, then stamps present and standing alone. Each
    ''' failing check shows a message and returns, so each later step can assume every earlier
    ''' condition holds.
    ''' </summary>
    Sub strtreading()
        REM subroutine for speaking the book or the text between
        REM the selected start and stop pages

        If bookTextBox.Text = "" Then
            MsgBox("You must load an E-book first!",
                   MsgBoxStyle.Exclamation + MsgBoxStyle.OkOnly, "Clip Reader Message")
            Exit Sub
        End If

        ' Requires Read All to be checked or a start page to be picked from the list. After this
        ' test and the Read All branch below, the start list always has a selection.
        If rdevrythnCheckBox.CheckState = CheckState.Unchecked And PgStrtComboBox.SelectedIndex = -1 Then
            MsgBox("No options selected",
                   MsgBoxStyle.Exclamation + MsgBoxStyle.OkOnly, "Clip Reader Message")
            Exit Sub
        End If

        ' RichTextBox2 is filled again from Temp.txt, since it may be empty or hold a page range.
        If rdevrythnCheckBox.CheckState = CheckState.Checked Then
            ' Read All speaks the stamped copy, so each stamp such as Page3 is read out as a word
            ' along with the text. The synchronous Speak in voicebox_TextChanged holds this method
            ' until the whole book has been spoken.
            RichTextBox2.LoadFile("C:\Program Files\Clip Reader\Bookmarks\Temp.txt", RichTextBoxStreamType.PlainText)
            voicebox.Text = RichTextBox2.Text() 'read the entire ebook
            Exit Sub
        End If


        REM check the page numbers before reading
        REM the text enclosed within them
        If PgStrtComboBox.Text = "Page Start" Then
            ' Page Start and Page Stop are the texts the combo boxes show before a page is picked.
            ' Only that exact text is caught here.
            MsgBox("First page value is empty!",
                   MsgBoxStyle.Exclamation + MsgBoxStyle.OkOnly, "Clip Reader Message")
            Exit Sub
        End If


        If PgeStpComboBox.Text = "Page Stop" Then
            MsgBox("Last page value is empty!",
                   MsgBoxStyle.Exclamation + MsgBoxStyle.OkOnly, "Clip Reader Message")
            Exit Sub
        End If
        Dim strtpgval As Integer
        ' The combo text is converted implicitly to Integer. Text that is not a number throws
        ' InvalidCastException here, before the Try below.
        strtpgval = PgStrtComboBox.Text
        Dim stppgval As Integer
        stppgval = PgeStpComboBox.Text

        ' The pages are compared as numbers, so start 9 and stop 10 pass, even though the string 9
        ' sorts after 10.
        If strtpgval > stppgval Then
            MsgBox("Page numbers are not sequential!",
                   MsgBoxStyle.Critical, "Clip Reader Message")
            Exit Sub
        End If


        ' A stop page typed into the box without being picked from the list leaves SelectedIndex
        ' at -1, and it is refused here.
        If PgStrtComboBox.SelectedIndex <> -1 And PgeStpComboBox.SelectedIndex = -1 Then
            'invalid condition for speaking between the pages
            MsgBox("Page start with no page stop entered.",
                   MsgBoxStyle.Exclamation + MsgBoxStyle.OkOnly, "Clip Reader Message")
            Exit Sub
        End If

        If PgStrtComboBox.SelectedIndex = -1 And PgeStpComboBox.SelectedIndex <> -1 Then
            'invalid condition for speaking between the pages
            MsgBox("Page stop with no page start entered.",
                   MsgBoxStyle.Exclamation + MsgBoxStyle.OkOnly, "Clip Reader Message")

            Exit Sub
        End If

        ' Both pages come from the lists, so the page texts are plain numbers from 1 to 500 and
        ' each stamp searched below has the form Page plus digits.
        If PgStrtComboBox.SelectedIndex <> -1 And PgeStpComboBox.SelectedIndex <> -1 Then
            ' With equal pages, the text between the two stamps would be empty. After this check
            ' the start page is strictly below the stop page.
            If PgStrtComboBox.SelectedItem.ToString = PgeStpComboBox.SelectedItem Then
                MsgBox("Page numbers can't be the same!",
                       MsgBoxStyle.Exclamation + MsgBoxStyle.OkOnly, "Clip Reader Message")
                Exit Sub
            End If

            REM read the page stamped text written when the book was loaded
            REM all page numbers follow the pattern Page1, Page2, Page3 ....
            Dim pagesread As New StreamReader("C:\Program Files\Clip Reader\Bookmarks\Temp.txt")
            ' Reads the single line that lodeButton_Click wrote for the last loaded book.
            Dim stamped As String = pagesread.ReadToEnd()
            pagesread.Close()

            ' Contains also succeeds inside a longer stamp: Page1 is found within Page12 or
            ' Page100. This test shows only that the text occurs; the token-length checks below
            ' confirm that the stamp stands alone.
            If Not stamped.Contains("Page" & PgStrtComboBox.SelectedItem.ToString()) Then
                MsgBox("Start page number " & PgStrtComboBox.SelectedItem.ToString() & " not found!",
                       MsgBoxStyle.Critical, "Clip Reader Message")
                Exit Sub
            End If

            ' The same prefix rule applies: Page3 would be found inside Page30, and the stop-token
            ' check below catches that case.
            If Not stamped.Contains("Page" & PgeStpComboBox.SelectedItem.ToString()) Then
                MsgBox("Stop page number " & PgeStpComboBox.SelectedItem.ToString() & " not found!",
                       MsgBoxStyle.Critical, "Clip Reader Message")
                Exit Sub
            End If

            ' Errors from the string cuts and from wavflemakr are caught here and shown as a
            ' message box.
            Try
                Dim fromStop As String
                Dim rangeLength As Integer
                Dim stopTokenLength As Integer
                Dim range As String
                Dim charsBefore As Integer
                Dim fromStartLength As Integer
                Dim fromStopLength As Integer
                Dim firstTokenLength As Integer
                Dim stopPage As String
                Dim stopStamp As String
                Dim stopStampPos As Integer
                Dim length As Integer = Len(stamped)

                REM find the first instance of the start page number
                charsBefore = InStr(stamped, "Page" & PgStrtComboBox.Text, vbBinaryCompare)
                ' InStr returns the 1-based position of the first match, so one less is the number
                ' of characters before the start stamp. For the text Intro, two spaces, Page1, two
                ' spaces, One, two spaces, Page2, two spaces, Two, two spaces (31 characters),
                ' Page1 is at 8, which leaves 7 characters before it.
                charsBefore = charsBefore - 1

                REM page end number to read
                stopPage = PgeStpComboBox.Text

                REM cut away the text before the start page
                fromStartLength = length - charsBefore
                ' In that example, Right keeps the 24 characters from Page1 to the end. The stop
                ' stamp is then searched for only in the text after the start stamp.
                stamped = Microsoft.VisualBasic.Right(stamped, fromStartLength)
                rangeLength = InStr(stamped, "Page" & stopPage, vbBinaryCompare)
                ' In the trimmed example Page2 is at 13, so 12 characters come before it and range
                ' is Page1, two spaces, One, two spaces. The range ends before the stop stamp, so
                ' the stop page's own text is not spoken. If the stop stamp occurs only before the
                ' start, InStr gives 0, rangeLength becomes -1 and Left throws, which the Catch
                ' reports.
                rangeLength = rangeLength - 1

                REM length of the page stamps: "Page" plus the number
                Dim stopStampLength As Integer
                ' A stamp's length is the number of page digits plus the four letters of Page: 5
                ' for Page1, 7 for Page100.
                Dim startStampLength As Integer = Len(PgStrtComboBox.SelectedItem.ToString()) + 4
                stopStampLength = Len(PgeStpComboBox.SelectedItem.ToString()) + 4
                range = Microsoft.VisualBasic.Left(stamped, rangeLength)

                REM the start page stamp must stand alone before the first space
                firstTokenLength = InStr(range, " ", vbBinaryCompare)
                ' This is the count of characters before the first space in range; in the example
                ' it is 5, matching Page1. Had the first Page1 match been the start of Page12, the
                ' token would be 6 characters long and the check below would refuse it.
                firstTokenLength = firstTokenLength - 1

                If firstTokenLength <> startStampLength Then
                    MsgBox("Start page number is missing from ebook!" & vbCr _
                           & "Add the number only on a line by" & vbCr _
                           & "itself to replace missing page number.")
                    Exit Sub
                End If

                REM the stop page stamp must stand alone before the next space
                stopStamp = "Page" & PgeStpComboBox.SelectedItem.ToString()
                ' This is the same first-match search that ended the range, so it finds the stamp
                ' at which the range stopped and tests that a space follows it directly.
                stopStampPos = InStr(stamped, stopStamp, vbBinaryCompare)
                ' This is the length from the stop stamp to the end: 24 - 13 + 1 = 12 in the
                ' example, so fromStop starts exactly at Page2.
                fromStopLength = Len(stamped) - stopStampPos + 1
                fromStop = Microsoft.VisualBasic.Right(stamped, fromStopLength)
                stopTokenLength = InStr(fromStop, " ", vbBinaryCompare)
                ' With the two-space separators, the first space comes right after the stamp, so
                ' for Page2 the token is 5 characters.
                stopTokenLength = stopTokenLength - 1

                If stopTokenLength <> stopStampLength Then
                    MsgBox("Stop page number is missing from ebook!" & vbCr _
                           & "Add the number only on a line by" & vbCr _
                           & "itself to replace missing page number.")
                    Exit Sub
                End If

                REM speak the text from the start page up to the stop page
                RichTextBox2.Text = range
                ' wavflemakr speaks from hiddnvoiceboxTextBox rather than voicebox, so the range
                ' goes to a file and voicebox_TextChanged is not raised.
                hiddnvoiceboxTextBox.Text = RichTextBox2.Text
                ' Renders the range to Temp.wav and opens it. Errors thrown there also land in the
                ' Catch below.
                wavflemakr()

            Catch ex As Exception
                ' Inside a Catch block the Err object holds the caught exception, so
                ' Err.Description is its message.
                MsgBox(Err.Description, , "Clip Reader Message")
            Finally

            End Try
        End If
    End Sub
    Private Sub strButton_Click(sender As Object, e As EventArgs) Handles strButton.Click
        'call stuff here
        strtreading()

    End Sub

    ''' <summary>
    ''' Speaks hiddnvoiceboxTextBox into Temp.wav instead of the speakers, using the same voice and
    ''' rate rules as voicebox_TextChanged, then opens the file. If no installed voice matches the
    ''' selection, no file is written, and a Temp.wav left by an earlier call is opened if it
    ''' exists.
    ''' </summary>
    Sub wavflemakr()
        'check that a voice has been chosen and if not set one
        'for playback to a wave file
        If VoicesComboBox.SelectedIndex = -1 Then
            'avoid unselected item on voice selection
            'Load the max voice selection if not already done
            If VoicesComboBox.Items.Count = 0 Then lodevoices()
            ' The same rule as in voicebox_TextChanged: index 2, or the last voice when fewer
            ' than three are listed.
            VoicesComboBox.SelectedIndex = Math.Min(2, VoicesComboBox.Items.Count - 1)
        End If

        'Read the text box contents - fast speed via COM object using enumeration
        Dim vc As New SpeechLib.SpVoice
        'Set it to the first voice in the list - get enumerator to read it
        Dim voice As SpeechLib.SpObjectToken

        Dim wavstream As SpeechLib.SpFileStream

        '    Set filestream for wavefile output
        For Each voice In vc.GetVoices
            ' This is the same description match as in voicebox_TextChanged. The stream is opened
            ' only inside a match, so with no match Temp.wav is left as it was.
            If VoicesComboBox.SelectedItem.ToString.Contains(voice.GetDescription) Then

                wavstream = New SpeechLib.SpFileStream
                ' SSFMCreateForWrite creates Temp.wav or overwrites the previous one. The last
                ' argument turns off SAPI event generation for the stream.
                wavstream.Open("C:\Program Files\Clip Reader\Bookmarks\Temp.wav", SpeechStreamFileMode.SSFMCreateForWrite, False)
                ' Setting AudioOutputStream to the file stream before Speak sends the audio to
                ' Temp.wav and nothing to the speakers.
                vc.AudioOutputStream = wavstream
                vc.Voice = voice
                ' Same mapping as in voicebox_TextChanged: track bar 5 gives rate 0.
                vc.Rate = Me.TrackBar1.Value - 5
                ' SVSFDefault is synchronous, so the file holds the complete speech when Speak
                ' returns.
                vc.Speak(hiddnvoiceboxTextBox.Text, SpeechVoiceSpeakFlags.SVSFDefault) 'Instructions for speaking at varying rates

                vc.WaitUntilDone(1) 'avoid crash!
                ' Closing finishes the file, which is opened further down only after this point. A
                ' second matching voice would reopen and overwrite it.
                wavstream.Close()
                wavstream = Nothing

            End If
        Next

        Dim filewav As String
        filewav = ("C:\Program Files\Clip Reader\Bookmarks\Temp.wav")

        'Code for checking windows media player install folder
        If Not Directory.Exists("C:\Program Files\Windows Media Player") Then
            ' The check only tests that the folder exists. The file is later opened by whichever
            ' program the shell associates with .wav.
            MsgBox("Please install Windows Media Player to continue",
                   MsgBoxStyle.Critical + MsgBoxStyle.OkOnly, "Clip Reader Message")
            Exit Sub
        End If
        ' Process.Start returns once the associated program has been started, so playback runs
        ' outside this form and does not hold it.
        If File.Exists(filewav) Then

            REM play the wave file if it exists
            Process.Start(filewav)
        End If

    End Sub

    ''' <summary>
    ''' Opens a second reader with the same book path, hides this one, and after 15 seconds speaks
    ''' this form's RichTextBox2 text through its own voicebox. As an Async Sub it returns to its
    ''' caller at the Await, and the rest runs later on the UI thread.
    ''' </summary>
    Public Async Sub nwfrmlaunch()
        Dim newReader As New ebookreader()
        newReader.Show()

        ' Show has already raised the new form's Load, so the path arrives after its lists are
        ' filled. The new form does not load the book until its own load button is used.
        newReader.booklocTextBox.Text = booklocTextBox.Text
        'then copy the text to the speech string
        Me.Visible = False
        ' Waits 15000 ms without blocking the calling thread, so both windows keep processing
        ' messages.
        Await Task.Delay(15000) 'waits for audio to load

        ' Assigning the text raises voicebox_TextChanged on this hidden form, which speaks
        ' synchronously.
        voicebox.Text() = RichTextBox2.Text

    End Sub

    ''' <summary>
    ''' Speaks bookTextBox as loaded from disk, without page stamps. An empty box leaves voicebox
    ''' untouched.
    ''' </summary>
    Public Sub readall()
        '*****************************************************************
        REM for reading everything all at once.
        REM everything in the book will be read all at once
        REM i.e. no symbols will be omitted, it will just read
        REM everything it finds in the text.

        If bookTextBox.Text <> "" Then
            ' Assigning the text already held by voicebox raises no change and speaks nothing. The
            ' speaking menu items clear the box first for that reason.
            voicebox.Text = bookTextBox.Text

        End If


    End Sub


    ''' <summary>
    ''' Appends bookTextBox lines to RichTextBox2 until a line whose trimmed text equals the stop
    ''' combo text. With the lines Intro, blank, 3, More and stop 3, Intro and an empty line are
    ''' appended. RichTextBox2 is not cleared first, and when no line matches, every line is
    ''' appended.
    ''' </summary>
    Public Sub readtopage()
        '*******************************************************
        REM copy the book lines up to the stop page number
        Dim varline2 As String

        Dim textindex As String
        textindex = ""

        For Each varline2 In bookTextBox.Lines
            textindex = ""
            'cuts the spaces from both ends of the string
            textindex = Trim(varline2)

            ' Trim lets a line such as " 3 " count as page 3 here, although lodeButton_Click would
            ' leave that same line unstamped.
            If textindex = PgeStpComboBox.Text Then
                'if the line is the stop page number then stop copy and exit sub
                Exit Sub
            Else
                ' Each appended line gets CR/LF back, because Lines holds the lines without their
                ' breaks.
                RichTextBox2.Text &= varline2 & vbCrLf
            End If

        Next

    End Sub

    ''' <summary>
    ''' Uses the same dialog as brwsButton_Click but only fills booklocTextBox. Loading waits until
    ''' the load button is pressed.
    ''' </summary>
    Private Sub BrwseToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles BrwseToolStripMenuItem.Click
        REM file browsing code
        REM Instructions for menu file selection 
        Dim varbrwse As New OpenFileDialog

        varbrwse.Title = "Please Select Saved Text File"
        varbrwse.Filter = "Text files(*.txt)|*.txt"
        varbrwse.FileName = ""
        varbrwse.InitialDirectory = "C:\Program Files\Clip Reader\Files"
        If varbrwse.ShowDialog() = DialogResult.OK Then
            'Get the name of the file to open
            booklocTextBox.Text = varbrwse.FileName
        End If
    End Sub

    ''' <summary>
    ''' Asks for confirmation and closes this form only on Yes.
    ''' </summary>
    Private Sub ExitToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles ExitToolStripMenuItem.Click
        REM instructions for exit menu button
        Dim varExit As MsgBoxResult
        varExit = MsgBox("Are you sure you want to close the E-book reader?", _
                                MsgBoxStyle.YesNo, "Close E-book reader?")
        If varExit = MsgBoxResult.Yes Then
            REM Close the current form
            Me.Close()
        Else
            Exit Sub
        End If
    End Sub

    ''' <summary>
    ''' Saves a bookmark named after the book file in the Bookmarks folder. Its first line is the
    ''' book path and its second the stop page text, the same order LodeBkmrkMenuItem_Click reads
    ''' them back in.
    ''' </summary>
    Private Sub BkmrkMenuItem_Click(sender As Object, e As EventArgs) Handles BkmrkMenuItem.Click
        If PgeStpComboBox.Text = "Page Stop" Then
            MsgBox("Last page value is empty!",
                   MsgBoxStyle.Exclamation + MsgBoxStyle.OkOnly, "Clip Reader Message")
            Exit Sub
        End If


        REM Bookmark saving code here
        Try

            Dim strfname As String
            strfname = booklocTextBox.Text
            Dim strlen As Integer
            Dim slshPos As Integer
            Dim bookfile As String
            Dim lenpg As Integer
            Dim bookmarkstem As String
            strlen = Len(strfname)
            ' InStrRev returns 0 when the path has no backslash or slash, and then the whole path
            ' is used as the name.
            slshPos = Math.Max(InStrRev(strfname, "\"), InStrRev(strfname, "/")) 'Find position of last slash
            ' Subtracting the last slash position from the length gives the number of characters
            ' after that slash, which is the file name alone.
            slshPos = strlen - slshPos
            bookfile = Microsoft.VisualBasic.Strings.Right(strfname, slshPos)
            lenpg = Len(bookfile)
            ' Example: for "C:\Books\Moby.txt" (17 characters) the last slash is at 9, and
            ' bookfile is the right 8 characters, "Moby.txt". Dropping 3 leaves "Moby.", so the
            ' bookmark becomes Bookmarks\Moby.log.
            lenpg = lenpg - 3


            ' Left with the length minus 3 drops the last three characters, an extension such as
            ' txt, and keeps the dot, so appending log gives the .log name. A name shorter than
            ' three characters, including an empty path, gives a negative length, and Left throws
            ' ArgumentException, which the Catch reports.
            bookmarkstem = Microsoft.VisualBasic.Strings.Left(bookfile, lenpg)
            ' A later bookmark for a file with the same name overwrites this one, even when the
            ' two books sit in different folders.
            Dim varbookwrite As New StreamWriter("C:\Program Files\Clip Reader\Bookmarks\" _
                                     + bookmarkstem + "log")

            varbookwrite.Write(strfname + vbCrLf)
            ' Stores the stop combo text as typed or picked. Loading converts it to a number, so
            ' only a plain page number loads back.
            varbookwrite.Write(PgeStpComboBox.Text)

            varbookwrite.Close()
            Dim lenback As Integer
            Dim bookname As String
            lenback = Len(bookfile)
            ' Dropping four characters strips an extension such as .txt; the result is used only
            ' in the message.
            lenback = lenback - 4
            bookname = Microsoft.VisualBasic.Strings.Left(bookfile, lenback)

            MsgBox("Bookmark saved for: " & bookname, , Nothing)
        Catch ex As Exception
            MsgBox(ex.Message, , Nothing)

        Finally

        End Try
    End Sub

    ''' <summary>
    ''' Reads a bookmark log, puts its book path into booklocTextBox and selects its page as the
    ''' start page.
    ''' </summary>
    Private Sub LodeBkmrkMenuItem_Click(sender As Object, e As EventArgs) Handles LodeBkmrkMenuItem.Click
        REM Instruction to load the bookmark from the log file
        Dim varbrwse2 As New OpenFileDialog
        varbrwse2.Title = "Please Select Bookmark Log File"
        varbrwse2.Filter = "Text files(*.log)|*.log"
        varbrwse2.FileName = ""
        varbrwse2.InitialDirectory = "C:\Program Files\Clip Reader\Bookmarks"
        If varbrwse2.ShowDialog() = DialogResult.OK Then
            Dim readbookmark As New StreamReader(varbrwse2.FileName)
            Dim varbkmarkreadin As Integer
            ' ReadLine returns Nothing once the file has no more lines, so a log with fewer than
            ' two lines makes ToString throw here or on the next line. No Try surrounds this
            ' method.
            booklocTextBox.Text = readbookmark.ReadLine.ToString()
            ' Implicit conversion to Integer: a second line that is not a number throws
            ' InvalidCastException.
            varbkmarkreadin = readbookmark.ReadLine.ToString()
            readbookmark.Close()
            ' Page n stands at list index n - 1 (see lodestrtcombo), so the page must lie in 1 to
            ' 500 or the assignment throws. Setting it raises PgStrtComboBox_TextChanged, so the
            ' five-page limit for unpaid copies applies here as well.
            PgStrtComboBox.SelectedIndex = varbkmarkreadin - 1
            MsgBox("Bookmark loaded. Please" & vbCr _
                      & "select the desired stop page.", , "Clip Reader Message")
            REM waiting for stop page select in the stop page combo box

            ' Runs only when a bookmark was chosen. The book must then be loaded again before
            ' reading, which strtreading enforces by refusing an empty book box.
            bookTextBox.Clear()
        End If
    End Sub


    ''' <summary>
    ''' Confirms a Read All choice. Yes keeps the box checked, with one message when a book is
    ''' loaded and another when none is. No with a book loaded unchecks the box. No with no book
    ''' loaded matches no branch, and the box stays checked.
    ''' </summary>
    Private Sub rdevrythnCheckBox_CheckedChanged(sender As Object, e As EventArgs) Handles rdevrythnCheckBox.CheckedChanged
        REM instructions for reading the entire book or not
        If rdevrythnCheckBox.CheckState = CheckState.Checked Then
            Dim answer2 As MsgBoxResult = MsgBox("Are you sure you want to read the complete ebook?" & vbCr _
                                            & "This could take some time and stopping isn't an option.",
                                            MsgBoxStyle.YesNo, "Read entire E-book?")
            REM in the event the user clicks yes
            REM with ebooktext loaded Then
            If answer2 = MsgBoxResult.Yes And bookTextBox.Text() <> "" Then
                MsgBox("Ok,please press start to begin when you are ready to begin.",
                       MsgBoxStyle.OkOnly, "Clip Reader Message")
            ElseIf answer2 = MsgBoxResult.Yes And bookTextBox.Text() = "" Then
                MsgBox("Ok,please press start to begin after loading an E-book .",
                       MsgBoxStyle.OkOnly, "Clip Reader Message")
                Exit Sub

            ElseIf answer2 = MsgBoxResult.No AndAlso bookTextBox.Text() <> "" Then
                MsgBox("Ok, read all text is cancelled.",
                       MsgBoxStyle.OkOnly, "Clip Reader Message")
                ' Unchecking raises this handler again. That pass takes the Else branch and does
                ' nothing, so no second prompt appears.
                rdevrythnCheckBox.CheckState = CheckState.Unchecked
                Exit Sub

            End If
        Else
        End If
    End Sub

    REM <FRM_OPTIONS>
    REM Below this line lies the code for
    REM voice box, reading speed, speaking and other functional elements

    Private Sub ChsVoicMenuItem_Click(sender As Object, e As EventArgs) Handles ChsVoicMenuItem.Click

    End Sub

    ''' <summary>
    ''' Speaks a fixed sample so the chosen voice and rate can be heard.
    ''' </summary>
    Private Sub Button1_Click_1(sender As Object, e As EventArgs) Handles Button1.Click
        '**********************************************
        REM this code speaks a sample text at the
        REM currently selected voice speed

        voicebox.Text() = ""
        ' Clearing first makes this a real change even when the sample is already shown, so it is
        ' spoken again. The clear itself also raises voicebox_TextChanged, with empty text.
        voicebox.Text() = "This is some sample text to listen to"

    End Sub


    ''' <summary>
    ''' voicebox_TextChanged and wavflemakr read TrackBar1.Value each time they speak, so moving the
    ''' slider needs no handler; the new value applies to the next speech.
    ''' </summary>
    Private Sub TrackBar1_Scroll(sender As Object, e As EventArgs) Handles TrackBar1.Scroll

    End Sub

    ''' <summary>
    ''' Speaks the whole book as shown in bookTextBox, without page stamps.
    ''' </summary>
    Private Sub SpeakAllToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles SpeakAllToolStripMenuItem.Click
        REM check that bookTextBox.Text is not ""
        REM and if not speak all of the text

        If bookTextBox.Text = "" Then
            MsgBox("No text entered!",
                   MsgBoxStyle.Exclamation + MsgBoxStyle.OkOnly)
            Exit Sub
        Else
            voicebox.Text = ""
            ' Assigned after clearing, so speaking the same text twice still raises
            ' voicebox_TextChanged.
            voicebox.Text = bookTextBox.Text
        End If

    End Sub

    Private Sub SpeakSelectedToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles SpeakSelectedToolStripMenuItem.Click
        REM read the selected text to speech
        REM through the voicebox.text variable, 
        REM checking for empty text before doing anything else.

        If bookTextBox.Text = "" Then
            MsgBox("No text entered!",
                   MsgBoxStyle.Exclamation + MsgBoxStyle.OkOnly)
            Exit Sub
        End If

        ' In Visual Basic a string compares equal to Nothing when it is empty, so an empty
        ' selection is caught here.
        If bookTextBox.SelectedText = Nothing Then
            MsgBox("No text selected!",
                   MsgBoxStyle.Exclamation + MsgBoxStyle.OkOnly)
            Exit Sub
        Else
            voicebox.Text = ""
            voicebox.Text = bookTextBox.SelectedText
        End If

    End Sub

    Private Sub PgStrtComboBox_Click(sender As Object, e As EventArgs) Handles PgStrtComboBox.Click
    End Sub

    REM code for page selection combo boxes clicked and text changed
    Private Sub PgStrtComboBox_TextChanged(sender As Object, e As EventArgs) Handles PgStrtComboBox.TextChanged

        ' SelectedIndex is -1 while the text is typed rather than picked, or after the box is
        ' cleared. Such text is not limited here, and strtreading refuses a start page that was
        ' not picked.
        If PgStrtComboBox.SelectedIndex = -1 Then
            'exit sub if selected index points to nothing at start
            Exit Sub
        End If
        REM unpaid copies may only select the first 5 pages
        If Form1.paidBox.CheckState = CheckState.Unchecked Then
            Dim varpgval As Integer
            ' Converts the item text implicitly; it is always a number from 1 to 500, because the
            ' item came from the list.
            varpgval = PgStrtComboBox.SelectedItem.ToString()
            ' Unpaid copies, marked by paidBox being unchecked on the default Form1 instance, may
            ' pick pages 1 to 5 only.
            If varpgval > 5 Then
                MsgBox("To select a page higher than 5" & vbCr _
                             & "please buy Clip Reader online now.", _
                             MsgBoxStyle.Information, "Clip Reader Message")
                ' Index 0 is page 1. Setting it raises this handler again, and page 1 passes the
                ' check, so the handler does not repeat.
                PgStrtComboBox.SelectedIndex() = 0
            End If

        End If

    End Sub

    Private Sub PgeStpComboBox_Click(sender As Object, e As EventArgs) Handles PgeStpComboBox.Click

    End Sub


    ''' <summary>
    ''' Applies the same page limit to the stop list. After resets, both lists can show page 1,
    ''' which strtreading refuses as equal pages.
    ''' </summary>
    Private Sub PgeStpComboBox_TextChanged(sender As Object, e As EventArgs) Handles PgeStpComboBox.TextChanged

        If PgeStpComboBox.SelectedIndex = -1 Then
            Exit Sub
        End If
        REM unpaid copies may only select the first 5 pages

        If Form1.paidBox.CheckState = CheckState.Unchecked Then
            Dim varpgval As Integer
            varpgval = PgeStpComboBox.SelectedItem.ToString()
            If varpgval > 5 Then
                MsgBox("To select a page higher than 5" & vbCr _
                             & "please buy Clip Reader online now.", _
                             MsgBoxStyle.Information, "Clip Reader Message")
                ' Resets to page 1 and raises this handler once more, and page 1 passes the check.
                PgeStpComboBox.SelectedIndex() = 0
            End If

        End If

    End Sub

    ''' <summary>
    ''' Closes every open form whose ToString contains "ebookreader", the reader's own name.
    ''' Form.ToString returns the type name followed by the caption, so the test matches on either.
    ''' </summary>
    Private Sub StpreddngMenuItem_Click(sender As Object, e As EventArgs) Handles StpreddngMenuItem.Click
        REM button stop reading code
        REM find the open reader forms and close them
        Dim win1 As Object
        ' A copy is walked, since closing a form takes it out of OpenForms.
        For Each win1 In Application.OpenForms.Cast(Of Form)().ToArray()
            ' win1 is declared as Object, so ToString and close are resolved at run time. This
            ' form's own name matches as well, so the menu also closes the reader it was clicked
            ' in.
            If win1.ToString.Contains("ebookreader") Then
                win1.close()
            End If
        Next win1
    End Sub

    Private Sub Timer1_Tick(sender As Object, e As EventArgs)
    End Sub


    REM Save playback code
    Private Sub SvPlybkMenuItem_Click(sender As Object, e As EventArgs) Handles SvPlybkMenuItem.Click
        REM First check that the file has indeed been created.
        If Not File.Exists("C:\Program Files\Clip Reader\Bookmarks\Temp.wav") Then
            ' The message does not return from the method, so the save dialog still opens. Copying
            ' a missing Temp.wav then throws, and the Catch shows the error.
            MsgBox("You must begin playback by selecting a start and stop" & vbCr _
                   & "page and listening to the page playback. This is to" & vbCr _
                   & "allow you to review playback speed, voice, and content.")
        End If
        Try
            Dim varbrwse2 As New SaveFileDialog
            Dim savelocated As String
            Dim varsavename As String
            varbrwse2.InitialDirectory = "C:\Program Files\Clip Reader\Files"
            varbrwse2.Filter = "Sound files(*.wav)|*.wav"

            If varbrwse2.ShowDialog() = DialogResult.OK Then
                savelocated = Path.GetDirectoryName(varbrwse2.FileName)
                varsavename = Path.GetFileName(varbrwse2.FileName)
                ' Joining the directory and the file name rebuilds the full path chosen in the
                ' dialog. By default, SaveFileDialog asks before an existing file is replaced.
                FileCopy("C:\Program Files\Clip Reader\Bookmarks\Temp.wav", savelocated & "\" & varsavename)
            End If


        Catch ex As Exception
            MsgBox(Err.Description, , Nothing)
            ' Clears the Err object after its description has been shown.
            Err.Clear()

        End Try
    End Sub

End Class
