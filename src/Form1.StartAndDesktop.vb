Imports System.Threading.Thread
Imports System.Net
Imports System.Threading
Imports System.Net.Mail
Imports System.Text
Imports System.Media
Imports System.Runtime.InteropServices
Imports System.ComponentModel
Imports System.IO
Imports Microsoft.Win32
Imports Microsoft.Win32.Registry
Imports System.Security.Cryptography
Partial Public Class Form1
    Inherits System.Windows.Forms.Form


    'This is the file for form1 controls and processed.
    Private Sub Form1_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing

        ' Asks before every close, whatever the source; the status text is set first so it shows
        ' while the modal box waits.
        voicebox.Text = "Are you sure you want to exit?"
        Dim closeresults As MsgBoxResult = MsgBox("Are you sure you want to exit?", MsgBoxStyle.YesNo, "Exit Now?")
        ' On Yes the Repeater process is killed first, because End stops this process at once and
        ' would otherwise leave the repeater running.
        If closeresults = MsgBoxResult.Yes Then
            'Stop repeating and exit.
            Call stoprepeating()

            End
        End If
        ' On No the close is cancelled, so the form stays open and the user gets a status message.
        If closeresults = MsgBoxResult.No Then
            'cancel closure and give feedback
            e.Cancel = True

            voicebox.Text = "Program exit has been cancelled"
        End If

    End Sub


    ''' <summary>
    ''' Runs the start-up steps in a set order: clipboard seed, voice list, text box sizing, then
    ''' each saved setting from the registry or file.
    ''' </summary>
    Private Sub Form1_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        'initialize clipboard to insure .net default it not passed on as initial select text in the fialkd if the next paste or import is used.
        Clipboard.SetText("Welcome!")


        'load vocies to menu and get voice used upon exit of program previously.
        Call lodevoices()
        'size the text box to the form.
        dsktpTextBox.Width = Me.Width - 80
        ' Same margins as Form1_SizeChanged: an 800 by 600 form gives a text box of 720 by 475.
        dsktpTextBox.Height = Me.Height - 125
        'read registry for last selected voice.
        Call getvoice()
        ' Each loader below returns early when its registry key is missing, so a first run leaves
        ' these fields as the designer set them.
        Call getdefaultemail()
        Call getemailusername()
        ' Throws if the stored or default password text is not valid base64, and nothing here
        ' catches it.
        Call getemailpassword()
        Call getemailserverhost()
        Call getrecipient()

        ' Starts the track bar at 5 on every launch; it is not read back from the registry.
        Me.TrackBar1.Value = 5

    End Sub
    ''' <summary>
    ''' Fills RecipientTextBox from the saved recipient value; a missing key or value leaves the box
    ''' unchanged.
    ''' </summary>
    Sub getrecipient()
        'Get previous recipient
        Dim clkey As Microsoft.Win32.RegistryKey
        clkey = Microsoft.Win32.Registry.CurrentUser.OpenSubKey("SOFTWARE\\Clip Reader\\Email Recipient", False) ' True for read/write
        If clkey Is Nothing Then
            Exit Sub
        End If
        ' GetValue falls back to the integer 0, so after ToString the text "0" marks a missing
        ' value. This pattern repeats in each registry loader here.
        Dim recipient As String = clkey.GetValue("Recipient Email", 0).ToString
        clkey.Close()
        If recipient = "0" Then
            Exit Sub

        Else
            RecipientTextBox.Text = recipient

        End If

    End Sub
    ''' <summary>
    ''' Loads the saved SMTP user name into usrTextBox, which sendmail later checks and trims.
    ''' </summary>
    Sub getemailusername()
        'Get previous username
        Dim clkey As Microsoft.Win32.RegistryKey
        clkey = Microsoft.Win32.Registry.CurrentUser.OpenSubKey("SOFTWARE\\Clip Reader\\Email User name", False) ' True for read/write
        If clkey Is Nothing Then
            Exit Sub
        End If
        Dim usname As String = clkey.GetValue("User Name", 0).ToString
        clkey.Close()
        ' Cleared only after the key is found, so a missing key keeps any existing text but a "0"
        ' value empties the box.
        usrTextBox.Text = ""
        If usname = "0" Then
            Exit Sub

        Else
            usrTextBox.Text = usname

        End If

    End Sub
    ''' <summary>
    ''' Reads the saved password file and decodes it from base64 into psswrdTextBox, where sendmail
    ''' reads it.
    ''' </summary>
    Sub getemailpassword()


        'Load password on startup
        Dim secretpssword As String
        If System.IO.File.Exists("C:\Program Files\Clip Reader\crdntl.txt") Then
            Dim objReader As System.IO.StreamReader

            objReader = System.IO.File.OpenText("C:\Program Files\Clip Reader\crdntl.txt")
            ' Each line overwrites the box, so only the last line of the file is kept.
            Do While objReader.EndOfStream = False
                psswrdTextBox.Text = objReader.ReadLine

            Loop
            objReader.Close()
            Application.DoEvents()
        End If


        'Read password here.
        Dim tobedecryptedpssword As String = psswrdTextBox.Text
        'read password encoded as base64 and convert to straight text here
        Dim base64EncodedBytes As Byte()
        base64EncodedBytes = System.Convert.FromBase64String(tobedecryptedpssword)
        ' For example, the stored text "YWJj" decodes to the bytes 97, 98, 99 and then to "abc".
        secretpssword = System.Text.Encoding.UTF8.GetString(base64EncodedBytes)
        psswrdTextBox.Text = secretpssword

    End Sub
    ''' <summary>
    ''' Loads the saved SMTP host name into srvrhstTextBox; sendmail uses it as SmtpClient.Host.
    ''' </summary>
    Sub getemailserverhost()
        'Get previous server host
        Dim clkey As Microsoft.Win32.RegistryKey
        clkey = Microsoft.Win32.Registry.CurrentUser.OpenSubKey("SOFTWARE\\Clip Reader\\Email Server", False) ' True for read/write
        If clkey Is Nothing Then
            Exit Sub
        End If
        Dim servhost As String = clkey.GetValue("Host", 0).ToString
        clkey.Close()
        srvrhstTextBox.Text = ""
        If servhost = "0" Then
            Exit Sub

        Else
            srvrhstTextBox.Text = servhost

        End If

    End Sub
    ''' <summary>
    ''' Loads the saved sender address into sndrTextBox, which becomes the From address of sent
    ''' mail.
    ''' </summary>
    Sub getdefaultemail()
        'Get previous sender
        Dim clkey As Microsoft.Win32.RegistryKey
        clkey = Microsoft.Win32.Registry.CurrentUser.OpenSubKey("SOFTWARE\\Clip Reader\\Email Sender", False) ' True for read/write
        If clkey Is Nothing Then
            Exit Sub
        End If
        Dim sender As String = clkey.GetValue("Sender Email", 0).ToString
        clkey.Close()
        sndrTextBox.Text = ""
        If sender = "0" Then
            Exit Sub

        Else
            sndrTextBox.Text = sender

        End If

    End Sub
    ''' <summary>
    ''' Sends the clipboard by mail only when the stored Alert value is exactly "On"; any other
    ''' value, or a missing key or value, does nothing.
    ''' </summary>
    Sub getEmailAlert()
        'Get the alert setting from registry folder
        Dim clkey As Microsoft.Win32.RegistryKey
        clkey = Microsoft.Win32.Registry.CurrentUser.OpenSubKey("SOFTWARE\\Clip Reader\\Email Alert", False) ' True for read/write
        If clkey Is Nothing Then
            Exit Sub
        End If
        Dim ema As String = clkey.GetValue("Alert", 0).ToString
        clkey.Close()

        If ema = "On" Then
            'just send the mail first time back and do not set up the form.
            Call sendmail()

        End If


    End Sub
    ''' <summary>
    ''' Checks the mail fields in a fixed order: user, password, host, sender, recipient. It stops
    ''' at the first empty one, shows why, and opens the credentials window unless one is already
    ''' open. Only when all five are filled does it send the clipboard text.
    ''' </summary>
    Sub sendmail()
        'Send the mail now.
        Dim forms As Integer = 0
        'Tell the user why they are seeing the Cradentails form
        If usrTextBox.Text = "" Then
            MsgBox("You haven't entered your email user name to send the email." + vbCr + "This will be the user name associated with your email account.")
            'IF NOT cradentials FORM OPEN  LOAD CREADENTIALS FORM.
            For Each myform As Object In Application.OpenForms
                If myform.ToString.Contains("Cradentials") Then
                    forms = 1
                End If
            Next
            If forms = 0 Then
                Call lodecradentials()

            End If
        ElseIf psswrdTextBox.Text = "" Then
            MsgBox("You haven't entered your email password to send the email." + vbCr + "This will be the password associated with your email account.")
            For Each myform As Object In Application.OpenForms
                If myform.ToString.Contains("Cradentials") Then
                    forms = 1
                End If
            Next
            If forms = 0 Then
                Call lodecradentials()

            End If
        ElseIf srvrhstTextBox.Text = "" Then
            MsgBox("You haven't entered your email smtp server host to send the email." + vbCr + "This will be the outbound email server associated with your email account.")
            For Each myform As Object In Application.OpenForms
                If myform.ToString.Contains("Cradentials") Then
                    forms = 1
                End If
            Next
            If forms = 0 Then
                Call lodecradentials()

            End If
        ElseIf sndrTextBox.Text = "" Then
            MsgBox("You haven't entered your email address to send the email." + vbCr + "Go to settings and set the sender email to your email address.")
            For Each myform As Object In Application.OpenForms
                If myform.ToString.Contains("Cradentials") Then
                    forms = 1
                End If
            Next
            If forms = 0 Then
                Call lodecradentials()

            End If
        ElseIf RecipientTextBox.Text = "" Then
            ' For an empty recipient it scans the open forms like the branches above, but it never
            ' opens the credentials window.
            MsgBox("You haven't entered the Recipient email address!", MsgBoxStyle.Exclamation)
            For Each myform As Object In Application.OpenForms
                If myform.ToString.Contains("Cradentials") Then
                    forms = 1
                End If
            Next

        Else

            Try

                Dim SmtpServer As New SmtpClient
                Dim mail As New MailMessage()

                SmtpServer.UseDefaultCredentials = False
                ' The user name and password are trimmed, so stray spaces from typing or the file
                ' do not reach the server.
                SmtpServer.Credentials = New Net.NetworkCredential(Trim(usrTextBox.Text), Trim(psswrdTextBox.Text))
                ' Port 587 with EnableSsl means the client upgrades the plain connection with
                ' STARTTLS before it logs in.
                SmtpServer.Port = 587
                SmtpServer.EnableSsl = True
                SmtpServer.Host = srvrhstTextBox.Text
                mail.From = New MailAddress(sndrTextBox.Text)
                mail.To.Add(RecipientTextBox.Text)
                mail.Subject = "Clip Reader Appointment Reminder"
                ' The mail body is whatever plain text is on the clipboard when the mail is sent,
                ' not the desktop text box.
                mail.Body = Clipboard.GetText

                mail.IsBodyHtml = False

                SmtpServer.Send(mail)
            Catch ex As Exception
                ' Any failure, such as a bad address format or a server rejection, shows the full
                ' exception and returns before the "Mail Sent" message.
                MsgBox(ex.ToString)
                Exit Sub
            End Try
            Application.DoEvents()
            MsgBox("Mail Sent to:" + vbCr + RecipientTextBox.Text)
        End If

    End Sub
    ''' <summary>
    ''' Opens a new, non-modal credentials window; sendmail checks the open forms first so that only
    ''' one exists.
    ''' </summary>
    Sub lodecradentials()
        'Load Cradentials form
        Dim cradential As New Cradentials
        cradential.Show()

    End Sub
    ''' <summary>
    ''' Selects the combo box entry saved as an index. It relies on lodevoices having filled the
    ''' list first, as Form1_Load does.
    ''' </summary>
    Sub getvoice()
        'Get previous voice
        Dim clkey As Microsoft.Win32.RegistryKey
        clkey = Microsoft.Win32.Registry.CurrentUser.OpenSubKey("SOFTWARE\\Clip Reader\\Voice", False) ' True for read/write
        If clkey Is Nothing Then
            Exit Sub
        End If
        Dim voicesel As String = clkey.GetValue("Selection", 0).ToString
        ' The string is converted to an integer implicitly. A missing value gives "0" and picks
        ' the first voice, while an index beyond the list throws.
        VoicesComboBox.SelectedIndex = voicesel
        clkey.Close()


    End Sub

    Private Sub TextBox1_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBox1.TextChanged

    End Sub

    ''' <summary>
    ''' A right click opens the context menu at the cursor; PointToScreen turns the client-relative
    ''' point into screen coordinates.
    ''' </summary>
    Private Sub Form1_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Me.MouseDown

        If e.Button = MouseButtons.Right Then
            ContextMenuStrip1.Location = PointToScreen(e.Location)
            ContextMenuStrip1.Show()
        End If

    End Sub

    Private Sub ChoozMenItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ChoozMenItem.Click
        ContextMenuStrip1.Show()
        ' Placed after Show so the menu's real width is known. On a 1920-wide working area with a
        ' 200-wide menu, the left edge goes to 860, and the top is the vertical middle.
        ContextMenuStrip1.Location = New Point(CInt(Screen.PrimaryScreen.WorkingArea.Width / 2 - ContextMenuStrip1.Width / 2), CInt(Screen.PrimaryScreen.WorkingArea.Height / 2))
    End Sub


    Private Sub RepeatMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)

        Dim ps As Process() = Process.GetProcessesByName("Repeater")
        For Each p As Process In ps
            If p.ProcessName = "Repeater" Then
                MsgBox("Close repeat box to stop repeating", MsgBoxStyle.Information)
                Exit Sub

            End If

        Next

        Shell("C:\Program Files\Clip Reader\Repeater.exe", AppWinStyle.NormalFocus)

    End Sub

    ''' <summary>
    ''' Opens a new, non-modal about box each time it is clicked.
    ''' </summary>
    Private Sub ToolStripMenuItem1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripMenuItem1.Click

        Dim aboutbox As New AboutBox1
        aboutbox.Show()

    End Sub

    ''' <summary>
    ''' Same confirmation as Form1_FormClosing, but nothing needs cancelling on No because the menu
    ''' itself does not close the form.
    ''' </summary>
    Private Sub ExitToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ExitToolStripMenuItem.Click

        voicebox.Text = "Are you sure you want to exit?"
        Dim closeresults As MsgBoxResult = MsgBox("Are you sure you want to exit?", MsgBoxStyle.YesNo, "Exit Now?")
        If closeresults = MsgBoxResult.Yes Then
            'Stop repeating and exit.
            Call stoprepeating()

            End
        End If
        If closeresults = MsgBoxResult.No Then
            'give feedback
            voicebox.Text = "Program exit has been cancelled"

        End If
    End Sub

    ''' <summary>
    ''' Opens a new, non-modal secure1 window each time it is clicked.
    ''' </summary>
    Private Sub UnlockToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles UnlockToolStripMenuItem.Click

        Dim secure1 As New secure1
        secure1.Show()


    End Sub

    ''' <summary>
    ''' Acts on each value that Timer1_Tick writes: 5 runs the registration check, 10 or more stops
    ''' the timer if paidBox is checked, 900 kills Repeater, 905 warns, and 910 or more ends the
    ''' program.
    ''' </summary>
    Private Sub txtTime_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtTime.TextChanged

        Dim readtime As String = txtTime.Text
        ' CInt throws on text that is not a number, so txtTime must only ever hold digits.
        Dim timevalue As Integer = CInt(readtime)
        Select Case timevalue
            Case 5
                checkforuser()
        End Select
        'If app is registered stop timer
        If timevalue >= 10 And paidBox.CheckState = Windows.Forms.CheckState.Checked Then
            Timer1.Stop()
            Timer1.Enabled = False
        End If
        If timevalue = 900 Then 'begin counting from here

            ' Kills every process named Repeater, unlike stoprepeating, which stops after the
            ' first one.
            Dim ps As Process() = Process.GetProcessesByName("Repeater")
            For Each p As Process In ps
                If p.ProcessName = "Repeater".ToString Then
                    p.Kill()
                End If

            Next
        End If

        If timevalue = 905 Then
            MsgBox("Time expired!", MsgBoxStyle.Exclamation)

        End If

        ' Uses >= rather than = so the program still ends if a value is skipped.
        If timevalue >= 910 Then
            End


        End If


    End Sub

    ''' <summary>
    ''' Adds one to the number shown in txtTime. Because the text changes on every tick,
    ''' txtTime_TextChanged sees each value in turn, for example 4 then 5.
    ''' </summary>
    Private Sub Timer1_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer1.Tick

        Dim readtime As String = txtTime.Text
        Dim timevalue As Integer = CInt(readtime)
        Dim addone As Integer = timevalue + 1
        txtTime.Text = addone
    End Sub

    ''' <summary>
    ''' Reads the stored user name under the Username key. With no key it offers the registration
    ''' page; with a name it builds "&lt;name&gt;.txt" in localregval and checks it online through
    ''' remotelookup.
    ''' </summary>
    Sub checkforuser()
        Dim oldusername As String
        Dim newusername As String
        'Check username if less than ten minutes.
        Dim clkey As Microsoft.Win32.RegistryKey
        clkey = Microsoft.Win32.Registry.CurrentUser.OpenSubKey("SOFTWARE\\Clip Reader\\Username", False) ' True for read/write
        If clkey Is Nothing Then


            Dim done As String
            Dim bttn, style As Object
            Dim msg As Object
            Dim ttl As Object
            Dim defaultbrowser As String = "http://www.vendor.example/ClipReader.html"
            msg = "No program key found! Are you sure you want to" + vbCr + "continue unregistered? You can register online instantly."
            ttl = "Continue Unregistered?"
            style = MsgBoxStyle.YesNo   ' Define settings.
            bttn = MsgBox(msg, style, ttl)   ' Display message.
            done = "c:\Program Files\Internet Explorer"
            'if false open Link to web site.
            If bttn = MsgBoxResult.No Then
                If Directory.Exists(done).ToString Then
                    Shell("c:\Program Files\Internet Explorer\iexplore.exe " + defaultbrowser.ToString, AppWinStyle.MaximizedFocus)


                End If
            End If
            ' Shown whether the user answered Yes or No, once the key is found missing.
            MsgBox("Clip Reader will terminate in 10 minutes after starting when Clip Reader is unregistered.")

        Else

            oldusername = clkey.GetValue("theuser", 0).ToString

            clkey.Close()
            ' For example, a stored user "alice" becomes "alice.txt", which remotelookup appends
            ' to its base address and uses as the local file name.
            newusername = oldusername.ToString + ".txt"
            localregval.Text = ""
            localregval.Text = newusername

            ' An empty or "0" value, the sentinel for a missing value, skips the online check, so
            ' paidBox stays unchecked.
            If oldusername = "" Then
                Exit Sub
            End If

            If oldusername = "0" Then
                Exit Sub
            End If

            Call remotelookup()

        End If
    End Sub

    ''' <summary>
    ''' Downloads the file named in localregval and saves a copy in the program folder. Success
    ''' ticks paidBox and then runs getadminname.
    ''' </summary>
    Sub remotelookup()
        'lookup txt file on server with defined username
        Dim rawaccess As String = "http://vendor.example/".ToString
        ' Any failure, such as a missing file on the server or no network, jumps to errorhandler,
        ' so paidBox is left as it was.
        On Error GoTo errorhandler
        Dim browsefule As String = localregval.Text
        Dim username As String
        Dim offset, TotalBytes As Integer
        Dim strm As System.IO.Stream
        username = String.Concat(rawaccess.ToString, browsefule.ToString)
        Dim FilePath As String = String.Concat("C:\Program Files\Clip Reader\", browsefule.ToString)
        Dim hwr As HttpWebRequest
        Dim strz As System.IO.FileStream
        hwr = HttpWebRequest.Create(username)
        Dim respz As HttpWebResponse = hwr.GetResponse()
        strm = respz.GetResponseStream
        ' The buffer holds 100001 bytes because VB array bounds are inclusive; the loop reads into
        ' it until the stream ends or the buffer is full.
        Dim bytes(100000) As Byte
        TotalBytes = bytes.Length
        offset = 0
        While TotalBytes > 0
            Dim read As Integer
            read = strm.Read(bytes, offset, TotalBytes)
            ' A read of zero means the response has ended, so only offset bytes are valid and
            ' written out.
            If read = 0 Then Exit While
            offset += read
            TotalBytes -= read
        End While

        ' OpenOrCreate keeps an existing file and writes from its start.
        strz = New System.IO.FileStream(FilePath.ToString, System.IO.FileMode.OpenOrCreate, IO.FileAccess.Write)
        strz.Write(bytes, 0, offset)
        strm.Close()
        strz.Close()
        ' Set before getadminname, which can clear it again, so the final state depends on both
        ' checks.
        paidBox.CheckState = Windows.Forms.CheckState.Checked
        Call getadminname()

        Exit Sub
errorhandler:
        ' Reset error.
        Err.Clear()
    End Sub
    ''' <summary>
    ''' Compares localregval with the last logged-on display name from the machine's logon settings.
    ''' A mismatch unchecks paidBox and opens the blank form.
    ''' </summary>
    Sub getadminname()
        'Read last logged in admin name
        Dim getdefaultuser As String
        Dim strippeduser As String
        Dim newdefaultuser As String
        Dim clkey As Microsoft.Win32.RegistryKey
        clkey = Microsoft.Win32.Registry.LocalMachine.OpenSubKey("SOFTWARE\\Microsoft\\Windows\\CurrentVersion\\Authentication\\LogonUI", False) ' True for read/write
        If clkey Is Nothing Then
            Exit Sub
        Else
            getdefaultuser = clkey.GetValue("LastLoggedOnDisplayName")
            ' A missing value comes back as Nothing, which VB treats as equal to "", so the check
            ' is skipped.
            If getdefaultuser = "" Then Exit Sub
            strippeduser = getdefaultuser + ".txt"
            ' For example, "Main User" becomes "Main User.txt" and then "MainUser.txt" once the
            ' spaces are removed, before it is compared with localregval.
            newdefaultuser = Replace(strippeduser, " ", "")
            Dim comparetouser As String = localregval.Text

            If localregval.Text.ToString <> newdefaultuser.ToString Then
                paidBox.CheckState = Windows.Forms.CheckState.Unchecked
                'move to a new user

                Dim blankfrm As New blank
                blankfrm.Show()

            End If

        End If


    End Sub
    ''' <summary>
    ''' Opens the registration page in one of two browsers, chosen by which install folder exists.
    ''' If neither exists, it shows the address in a message box.
    ''' </summary>
    Private Sub BuyNowToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BuyNowToolStripMenuItem.Click
        'Show registration page on the web
        Dim defaultbrowser As String = "http://www.vendor.example/ClipReader.html"

        If Directory.Exists("C:\Program Files\Internet Explorer") = False Then

            If Directory.Exists("C:\Program Files\Mozilla Firefox") = True Then
                voicebox.Text = "opening one drive online"

                Shell("C:\Program Files\Mozilla Firefox\firefox.exe " + defaultbrowser, AppWinStyle.NormalFocus)
            Else
                MsgBox("Internet Explorer not found!" + vbCr + "Please visit:" + defaultbrowser)

            End If
        Else

            Shell("C:\Program Files\Internet Explorer\iexplore.exe " + defaultbrowser, AppWinStyle.NormalFocus)

        End If

    End Sub

    ''' <summary>
    ''' Warns instead of clearing when there is nothing to clear.
    ''' </summary>
    Private Sub ClrToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ClrToolStripMenuItem.Click

        If dsktpTextBox.Text = "" Then
            MsgBox("No text found for deletion!", MsgBoxStyle.Exclamation, "Clip Reader Message")
            Exit Sub
        End If
        dsktpTextBox.Clear()

    End Sub

    Private Sub clrslctdMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles clrslctdMenuItem.Click
        ' if selected text then clear

        If dsktpTextBox.SelectedText = "" Then
            MsgBox("No text selected for deletion!", MsgBoxStyle.Exclamation, "Clip Reader Message")
            Exit Sub
        End If

        ' Assigning an empty string replaces the selection, so it deletes only the selected text.
        dsktpTextBox.SelectedText = ""

    End Sub

    ''' <summary>
    ''' Empties and hides the text box, stops any repeater and starts readTimer.
    ''' ShwToolStripMenuItem_Click undoes this.
    ''' </summary>
    Private Sub HdToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles HdToolStripMenuItem.Click
        dsktpTextBox.Clear()
        dsktpTextBox.Visible = False
        Call stoprepeating()
        readTimer.Start()

    End Sub

    ''' <summary>
    ''' Kills the first process named Repeater and returns, so any later instances keep running.
    ''' With no such process it does nothing.
    ''' </summary>
    Sub stoprepeating()
        Dim ps As Process() = Process.GetProcessesByName("Repeater")
        For Each p As Process In ps
            If p.ProcessName = "Repeater" Then
                p.Kill()
                Exit Sub

            End If

        Next

    End Sub
    ''' <summary>
    ''' Reverses HdToolStripMenuItem_Click. DoEvents lets pending UI messages run after the kill and
    ''' before the box is shown again.
    ''' </summary>
    Private Sub ShwToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ShwToolStripMenuItem.Click

        Call stoprepeating()
        Application.DoEvents()
        dsktpTextBox.Visible = True

        readTimer.Stop()
    End Sub

    Private Sub SpekTextToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        If dsktpTextBox.Text = "" Then
            MsgBox("No text entered!", MsgBoxStyle.Exclamation)
            Exit Sub
        End If
        voicebox.Text = ""
        voicebox.Text = dsktpTextBox.Text

    End Sub

    Private Sub pawsCheckBox_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles pawsCheckBox.CheckedChanged


    End Sub

    Private Sub pawsCheckBox_MouseEnter(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles pawsCheckBox.MouseEnter

    End Sub

    Private Sub Timer2_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs)
    End Sub

    ''' <summary>
    ''' Pastes only when the clipboard has text, so an empty clipboard leaves the box unchanged.
    ''' </summary>
    Private Sub PstToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PstToolStripMenuItem.Click
        If Clipboard.GetText <> "" Then
            dsktpTextBox.Paste()

        End If


    End Sub

    Private Sub UndoToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles UndoToolStripMenuItem.Click
        dsktpTextBox.Undo()

    End Sub

    Private Sub Button1_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs)

    End Sub

    Private Sub SpkSlctnToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        If dsktpTextBox.SelectedText = Nothing Then
            MsgBox("No text selected!", MsgBoxStyle.Exclamation)
            Exit Sub
        End If
        voicebox.Text = ""
        voicebox.Text = dsktpTextBox.SelectedText
    End Sub

    ''' <summary>
    ''' Keeps the text box a fixed 80 by 125 pixels smaller than the form, using the same margins as
    ''' Form1_Load.
    ''' </summary>
    Private Sub Form1_SizeChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.SizeChanged
        dsktpTextBox.Width = Me.Width - 80
        dsktpTextBox.Height = Me.Height - 125

    End Sub

    ''' <summary>
    ''' The mouse-menu items below just click their main-menu counterparts, so each action is
    ''' written only once.
    ''' </summary>
    Private Sub ClrmowseMenu_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ClrmowseMenu.Click
        ClrToolStripMenuItem.PerformClick()

    End Sub

    Private Sub ClrSlctnmowseMenu_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ClrSlctnmowseMenu.Click
        clrslctdMenuItem.PerformClick()
    End Sub

    Private Sub HdmowseMenu_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles HdmowseMenu.Click
        HdToolStripMenuItem.PerformClick()
    End Sub

    Private Sub PstMowseMenu_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PstMowseMenu.Click
        PstToolStripMenuItem.PerformClick()
    End Sub

    Private Sub ShwMowsMenu_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ShwMowsMenu.Click
        ShwToolStripMenuItem.PerformClick()
    End Sub

    Private Sub SpkAllMowseMenu_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SpkAllMowseMenu.Click
        spkalltextMenuItem.PerformClick()
    End Sub

    Private Sub SpkSlctnMowseMenu_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SpkSlctnMowseMenu.Click
        TxtSlctnMenuItem.PerformClick()
    End Sub

    Private Sub UndMowseMenu_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles UndMowseMenu.Click
        UndoToolStripMenuItem.PerformClick()
    End Sub

    Private Sub RepeatToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RepeatToolStripMenuItem.Click
        Dim ps As Process() = Process.GetProcessesByName("Repeater")
        For Each p As Process In ps
            If p.ProcessName = "Repeater" Then
                MsgBox("Close repeat box to stop repeating", MsgBoxStyle.Information)
                Exit Sub

            End If

        Next

        Shell("C:\Program Files\Clip Reader\Repeater.exe", AppWinStyle.NormalFocus)
    End Sub

    ''' <summary>
    ''' Clearing voicebox first means a change event fires even when the same text is assigned
    ''' again.
    ''' </summary>
    Private Sub spkalltextMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles spkalltextMenuItem.Click


        If dsktpTextBox.Text = "" Then
            MsgBox("No text entered!", MsgBoxStyle.Exclamation)
            Exit Sub
        End If
        voicebox.Text = ""
        voicebox.Text = dsktpTextBox.Text

    End Sub

    ''' <summary>
    ''' Checks for any text first, then for a selection, so each case gets its own message.
    ''' </summary>
    Private Sub TxtSlctnMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TxtSlctnMenuItem.Click
        If dsktpTextBox.Text = "" Then
            MsgBox("No text entered!", MsgBoxStyle.Exclamation)
            Exit Sub
        End If

        If dsktpTextBox.SelectedText = Nothing Then
            MsgBox("No text selected!", MsgBoxStyle.Exclamation)
            Exit Sub
        End If
        voicebox.Text = ""
        voicebox.Text = dsktpTextBox.SelectedText
    End Sub

    ''' <summary>
    ''' At 4 it re-enables voicebox, stops lodeTimer, unchecks CheckBox1 and resets the count.
    ''' Writing "0" raises this event again, but 0 matches no case.
    ''' </summary>
    Private Sub txtLode_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtLode.TextChanged
        'Reverse the lode
        Select Case CInt(txtLode.Text)
            Case 4
                voicebox.Enabled = True
                lodeTimer.Stop()
                lodeTimer.Enabled = False

                CheckBox1.CheckState = Windows.Forms.CheckState.Unchecked
                txtLode.Text = "0"

        End Select

    End Sub

    ''' <summary>
    ''' Adds one each tick, so the count passes 1, 2, 3 and reaches 4 on the fourth tick after being
    ''' reset to 0.
    ''' </summary>
    Private Sub lodeTimer_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lodeTimer.Tick
        txtLode.Text = CInt(txtLode.Text) + 1

    End Sub

    ''' <summary>
    ''' Greys out paste in the right-click menu whenever the clipboard holds no text at the moment
    ''' the menu opens.
    ''' </summary>
    Private Sub ContextMenuStrip1_Opening(ByVal sender As System.Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles ContextMenuStrip1.Opening
        PstMowseMenu.Enabled = True
        If Len(Clipboard.GetText) = 0 Then
            PstMowseMenu.Enabled = False
        End If

    End Sub

    ''' <summary>
    ''' Does the same for the main menu's paste item when its menu is clicked.
    ''' </summary>
    Private Sub DskMainMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles DskMainMenuItem.Click
        PstToolStripMenuItem.Enabled = True
        If Len(Clipboard.GetText) = 0 Then
            PstToolStripMenuItem.Enabled = False
        End If

    End Sub

End Class
