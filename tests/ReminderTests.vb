Imports System.IO

Public Class ReminderTests
    Private ReadOnly f As Clip_Reader.Form1 = Ui.Form1

    ''' <summary>Creates a reminder through Reminder > Create, due a few seconds from now.</summary>
    Private Function Create(title As String, alert As Boolean) As String
        ' The due time is three seconds ahead, so the reminder fires during the calling test's
        ' wait.
        Dim due As DateTime = DateTime.Now.AddSeconds(3)
        Ui.Act(Sub()
                   f.CrtMenuItem.PerformClick()
                   Dim reminder As Clip_Reader.Reminder = Application.OpenForms.OfType(Of Clip_Reader.Reminder)().Single()
                   reminder.rmndDateTimePicker.Value = due
                   reminder.ttlTextBox.Text = title
                   reminder.emlCheckBox.Checked = alert
                   reminder.svButton.PerformClick()
               End Sub)
        ' The returned line is the due time as DateTime.ToString formats it, a space, then the
        ' title. The tests look for this form in Appointments.txt and in the mail.
        Return due.ToString() & " " & title
    End Function

    <Fact>
    Public Sub A_due_reminder_is_spoken_shown_and_mailed_with_the_alert_on()
        ' Sent mails are expected as files in this folder. The count taken before the reminder
        ' must rise by exactly one.
        Dim mail As String = Path.Combine(Environment.CurrentDirectory, "mail")
        Ui.Act(Sub()
                   ' Mail settings are saved through the settings window first, so the alert has a
                   ' server, a sender and a recipient.
                   Dim settings As New Clip_Reader.Cradentials
                   settings.Show()
                   settings.usrTextBox.Text = "reader"
                   settings.psswrdTextBox.Text = "secret"
                   settings.srvrhstTextBox.Text = "localhost"
                   settings.sndrTextBox.Text = "reader@localhost"
                   settings.RecipientTextBox.Text = "friend@localhost"
                   settings.svButton.PerformClick()
               End Sub)
        Dim before As Integer = Directory.GetFiles(mail).Length
        Dim line As String = Create("Dentist at noon", True)
        Assert.Contains(line, File.ReadAllLines(Path.Combine(Install, "Appointments.txt")))
        ' This waits for the mail-sent notice. The list returned holds the messages shown
        ' meanwhile, including the reminder itself.
        Dim shown As List(Of String) = Ui.WaitFor(Function() Ui.HasMessage("Mail Sent to:" & vbCr & "friend@localhost"), 30)
        Assert.Contains("Appointment Reminder: Dentist at noon", shown)
        WaitSpoken("Dentist at noon")
        ' The newest file by write time is taken as the reminder mail.
        Dim message As String = File.ReadAllText(Directory.GetFiles(mail).OrderBy(Function(m) File.GetLastWriteTime(m)).Last())
        Assert.Equal(before + 1, Directory.GetFiles(mail).Length)
        Assert.Contains("Subject: Clip Reader Appointment Reminder", message)
        Assert.Contains(line, message)
    End Sub

    <Fact>
    Public Sub A_due_reminder_with_the_alert_on_and_no_email_user_name_opens_the_settings_window()
        ' An empty user name on the main form makes a due alert open the settings window instead
        ' of sending mail.
        Ui.Act(Sub() f.usrTextBox.Text = "")
        Create("Call the bank", True)
        ' The messages shown before the settings window appears must include the notice about the
        ' missing user name.
        Dim shown As List(Of String) = Ui.WaitFor(Function() Application.OpenForms.OfType(Of Clip_Reader.Cradentials)().Any(), 30)
        Assert.Contains(shown, Function(m) m.Contains("You haven't entered your email user name"))
        ' The settings window is closed so that none stays open for later tests.
        Ui.Act(Sub() Application.OpenForms.OfType(Of Clip_Reader.Cradentials)().Single().Close())
    End Sub

    <Fact>
    Public Sub Saving_a_reminder_without_a_title_gives_a_message_and_writes_nothing()
        Dim appointments As String = Path.Combine(Install, "Appointments.txt")
        ' A missing file counts as empty, so the comparison holds whether or not any reminder was
        ' saved before.
        Dim before As String = If(File.Exists(appointments), File.ReadAllText(appointments), "")
        Dim shown As List(Of String) = Ui.Act(Sub()
                                                  f.CrtMenuItem.PerformClick()
                                                  Dim reminder As Clip_Reader.Reminder = Application.OpenForms.OfType(Of Clip_Reader.Reminder)().Single()
                                                  ' Saving with no title must raise one message and
                                                  ' leave Appointments.txt exactly as it was.
                                                  reminder.svButton.PerformClick()
                                                  reminder.Close()
                                              End Sub)
        Assert.Equal({"Clip Reader Message: You must enter a title for the reminder!"}, shown)
        Assert.Equal(before, If(File.Exists(appointments), File.ReadAllText(appointments), ""))
    End Sub
End Class
