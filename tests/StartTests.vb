Imports Microsoft.Win32

''' <summary>
''' The tests share one running copy of the program, started by the first read of Ui.Form1, so a
''' voice or email setting saved in one test is still there in later ones.
''' </summary>
Public Class StartTests
    <Fact>
    Public Sub Start_opens_the_window_lists_voices_and_asks_an_unregistered_copy_after_5_seconds()
        ' Started and Asked are both set while Ui.Form1 starts the program, so the 5 to 30 second
        ' range is the delay before the unregistered question, whichever test runs first.
        Dim f As Clip_Reader.Form1 = Ui.Form1
        Assert.True(Ui.Get(Function() f.Visible))
        Assert.True(Ui.Get(Function() f.VoicesComboBox.Items.Count) >= 3)
        ' HasMessage matches any part of "caption: text", so this checks the caption and the
        ' message together.
        Assert.True(Ui.HasMessage("Continue Unregistered?: No program key found!"))
        Assert.InRange((Ui.Asked - Ui.Started).TotalSeconds, 5, 30)
        ' After the 4 s load delay the clipboard's "Welcome!" is read.
        WaitSpoken("Welcome!")
    End Sub

    <Fact>
    Public Sub Saved_voice_and_email_settings_are_restored_at_the_next_start()
        Dim f As Clip_Reader.Form1 = Ui.Form1
        Dim settings As Clip_Reader.Cradentials = Nothing
        ' Removing the caption words leaves ": Voice selection saved!", which is then found in the
        ' messages that Act collected while the click ran.
        Assert.Contains("Clip Reader Message: Voice selection saved!".Replace("Clip Reader Message", ""), String.Join("|", Ui.Act(Sub()
                                                                                                                                     f.VoicesComboBox.SelectedIndex = 1
                                                                                                                                     f.SavVoicMenuItem.PerformClick()
                                                                                                                                 End Sub)))
        Ui.Act(Sub()
                   settings = New Clip_Reader.Cradentials
                   settings.Show()
                   settings.usrTextBox.Text = "reader"
                   ' The non-ASCII password checks that the saved text comes back unchanged.
                   settings.psswrdTextBox.Text = "pässword"
                   settings.srvrhstTextBox.Text = "localhost"
                   settings.sndrTextBox.Text = "reader@localhost"
                   settings.RecipientTextBox.Text = "friend@localhost"
                   settings.svButton.PerformClick()
               End Sub)
        Dim again As Clip_Reader.Form1 = Nothing
        Ui.Act(Sub()
                   ' A second Form1 shown on the same UI thread stands for the next start. The
                   ' Finally block disposes it so that later tests see only the first window.
                   again = New Clip_Reader.Form1
                   again.Show()
               End Sub)
        Try
            Assert.Equal(1, Ui.Get(Function() again.VoicesComboBox.SelectedIndex))
            Assert.Equal("reader", Ui.Get(Function() again.usrTextBox.Text))
            Assert.Equal("pässword", Ui.Get(Function() again.psswrdTextBox.Text))
            Assert.Equal("localhost", Ui.Get(Function() again.srvrhstTextBox.Text))
            Assert.Equal("reader@localhost", Ui.Get(Function() again.sndrTextBox.Text))
            Assert.Equal("friend@localhost", Ui.Get(Function() again.RecipientTextBox.Text))
        Finally
            Ui.Act(Sub() again.Dispose())
        End Try
    End Sub

    <Fact>
    Public Sub A_signed_in_user_other_than_the_registered_one_gets_the_blank_form_and_an_unpaid_copy()
        Dim f As Clip_Reader.Form1 = Ui.Form1
        Dim logon As String = "SOFTWARE\\Microsoft\\Windows\\CurrentVersion\\Authentication\\LogonUI"
        Ui.Act(Sub()
                   ' The signed-in name written here differs from the registered one. getadminname
                   ' is then called directly, with localregval pointing at a registration file
                   ' name.
                   Dim key As RegistryKey = Registry.LocalMachine.CreateSubKey(logon)
                   key.SetValue("LastLoggedOnDisplayName", "Other User")
                   key.Close()
                   f.localregval.Text = "AnnLee.txt"
                   f.getadminname()
               End Sub)
        Try
            Assert.NotNull(Ui.Open(Of Clip_Reader.blank)())
            Assert.Equal(CheckState.Unchecked, Ui.Get(Function() f.paidBox.CheckState))
        Finally
            ' Cleanup deletes the key and clears localregval. Single fails if no blank form, or
            ' more than one, is open.
            Ui.Act(Sub()
                       Registry.LocalMachine.DeleteSubKeyTree(logon)
                       f.localregval.Text = ""
                       Application.OpenForms.OfType(Of Clip_Reader.blank)().Single().Close()
                   End Sub)
        End Try
    End Sub
End Class
