Imports Microsoft.Win32

Public Class HelpTests
    ''' <summary>
    ''' Ui.Form1 is the one main form that every test class here reads, so each test acts on the
    ''' same running window.
    ''' </summary>
    Private ReadOnly f As Clip_Reader.Form1 = Ui.Form1

    <Fact>
    Public Sub About_shows_the_assembly_information_and_OK_closes_it()
        ' The About box opens from this generically named menu item. Ui.Open finds it among the
        ' open forms and returns Nothing once it is gone, which the last assert relies on.
        Ui.Act(Sub() f.ToolStripMenuItem1.PerformClick())
        Dim about As Clip_Reader.AboutBox1 = Ui.Open(Of Clip_Reader.AboutBox1)()
        Assert.Equal("Clip Reader", Ui.Get(Function() about.LabelProductName.Text))
        Assert.Equal("Version 1.0.0.0", Ui.Get(Function() about.LabelVersion.Text))
        Assert.Equal("Copyright © Clip Reader", Ui.Get(Function() about.LabelCopyright.Text))
        Assert.StartsWith("Reads aloud what is copied to the clipboard", Ui.Get(Function() about.TextBoxDescription.Text))
        Ui.Act(Sub() about.OKButton.PerformClick())
        Assert.Null(Ui.Open(Of Clip_Reader.AboutBox1)())
    End Sub

    <Fact>
    Public Sub Help_tells_how_the_menus_are_used_and_closes()
        Ui.Act(Sub() f.HlpMenuItem.PerformClick())
        Dim help As Clip_Reader.Help1 = Ui.Open(Of Clip_Reader.Help1)()
        Assert.Contains("Desktop Speak:", Ui.Get(Function() help.hlpTextBox.Text))
        Ui.Act(Sub() help.clsButton.PerformClick())
        Assert.Null(Ui.Open(Of Clip_Reader.Help1)())
    End Sub

    <Fact>
    Public Sub Buy_now_and_like_on_facebook_without_a_browser_show_the_address()
        ' Ui.Act returns the messages shown during its steps, in order. Both clicks run in one
        ' call, so the array fixes the buy-now message before the social-page one.
        Assert.Equal({"Clip Reader: Internet Explorer not found!" & vbCr & "Please visit:http://www.vendor.example/ClipReader.html",
                      "Clip Reader: Internet Explorer not found!" & vbCr & "Please visit:https://www.social.example/pages/product-page"},
                     Ui.Act(Sub()
                                f.BuyNowToolStripMenuItem.PerformClick()
                                f.fcebookMenuItem7.PerformClick()
                            End Sub))
    End Sub

    <Fact>
    Public Sub Unlock_with_a_wrong_code_counts_the_try_and_unlocks_nothing()
        Ui.Act(Sub() f.UnlockToolStripMenuItem.PerformClick())
        Dim unlock As Clip_Reader.secure1 = Ui.Open(Of Clip_Reader.secure1)()
        Dim shown As List(Of String) = Ui.Act(Sub()
                                                  unlock.firstnamebox.Text = "Ann"
                                                  unlock.secndnambox.Text = "Lee"
                                                  unlock.codeentrybox.Text = "not the code"
                                                  unlock.Button1.PerformClick()
                                              End Sub)
        ' A wrong code raises no message box at all. The only visible effect is the try counter on
        ' the unlock form.
        Assert.Empty(shown)
        Assert.Equal("1", Ui.Get(Function() unlock.counttries.Text))
        ' If no Username key exists under the program's registry branch, the wrong code unlocked
        ' nothing.
        Assert.Null(Ui.Get(Function() Registry.CurrentUser.OpenSubKey("SOFTWARE\\Clip Reader\\Username")))
        Ui.Act(Sub() unlock.Button2.PerformClick())
        ' Button2 only hides the unlock window. The explicit Close afterwards keeps it from
        ' staying open into later tests.
        Assert.False(Ui.Get(Function() unlock.Visible))
        Ui.Act(Sub() unlock.Close())
    End Sub
End Class
