Imports System.IO
Imports Microsoft.Win32

Public Class StartMenuTests
    Private ReadOnly f As Clip_Reader.Form1 = Ui.Form1

    <Fact>
    Public Sub Choose_voice_and_speed_are_used_by_the_speed_test()
        Ui.Act(Sub() f.ChoozMenItem.PerformClick())
        ' Choose voice shows the context menu holding the voice list. It is closed before the
        ' voice and speed are set directly.
        Assert.True(Ui.Get(Function() f.ContextMenuStrip1.Visible))
        Ui.Act(Sub()
                   f.ContextMenuStrip1.Close()
                   f.VoicesComboBox.SelectedIndex = 0
                   ' TrackBar1 is looked up by name in the form's Controls collection. Value 10
                   ' gives the speed option checked below.
                   CType(f.Controls("TrackBar1"), TrackBar).Value = 10
                   f.spdButton.PerformClick()
               End Sub)
        WaitSpoken("This is some sample text to listen to")
        ' Slider 10 is SAPI rate +5, half again as fast as espeak-ng's normal 175 words a minute.
        Dim options As String = Speech().Last(Function(line) line.EndsWith("sample text to listen to")).Split(ChrW(9))(0)
        Assert.Contains("-s 303", options)
        Assert.Contains("-v gmw/en", options)
        ' The slider is put back to 5 so that later tests speak at that setting.
        Ui.Act(Sub() CType(f.Controls("TrackBar1"), TrackBar).Value = 5)
    End Sub

    <Fact>
    Public Sub Save_current_voice_needs_a_chosen_voice()
        Dim shown = Ui.Act(Sub()
                               ' The chosen index is saved and restored within the same steps, so
                               ' other tests keep their voice.
                               Dim chosen As Integer = f.VoicesComboBox.SelectedIndex
                               f.VoicesComboBox.SelectedIndex = -1
                               f.SavVoicMenuItem.PerformClick()
                               f.VoicesComboBox.SelectedIndex = chosen
                           End Sub)
        Assert.Equal({"Clip Reader: You must select a voice first!"}, shown)
    End Sub

    <Fact>
    Public Sub Save_text_as_writes_the_clipboard_text_into_a_file()
        Dim saved As String = NewFile(Files, ".txt")
        Ui.Act(Sub()
                   Clipboard.SetText("Words to keep")
                   f.SavtxtMenuItem.PerformClick()
               End Sub, saved)
        Assert.Equal("Words to keep", File.ReadAllText(saved))
    End Sub

    <Fact>
    Public Sub With_windows_yes_sets_and_no_removes_the_run_value()
        Dim run As Func(Of Object) = Function()
                                         ' The Run key may not exist, in which case the value
                                         ' counts as Nothing.
                                         Dim key As RegistryKey = Registry.CurrentUser.OpenSubKey("SOFTWARE\\Microsoft\\Windows\\CurrentVersion\\Run")
                                         Return If(key Is Nothing, Nothing, key.GetValue("Clip Reader"))
                                     End Function
        ' Yes answers the start-with-Windows question and OK the confirmation after it. The Run
        ' value then holds the quoted executable path followed by the startup switches.
        Assert.Contains("Start with Windows?: Start Clip Reader with Windows?", Ui.Act(Sub() f.AutoStartMenuItem.PerformClick(), "Yes", "OK"))
        Assert.Equal("""C:\Program Files\Clip Reader\Clip Reader.exe""/normal/regrun", Ui.Get(run))
        ' No removes the value again, and the menu item stays enabled for another change.
        Ui.Act(Sub() f.AutoStartMenuItem.PerformClick(), "No", "OK")
        Assert.Null(Ui.Get(run))
        Assert.True(Ui.Get(Function() f.AutoStartMenuItem.Enabled))
    End Sub

    <Fact>
    Public Sub Exit_and_closing_the_window_ask_and_no_keeps_the_program_open()
        Assert.Equal({"Exit Now?: Are you sure you want to exit?"}, Ui.Act(Sub() f.ExitToolStripMenuItem.PerformClick(), "No"))
        ' Closing the window raises the same question as Exit, so No cancels both.
        Assert.Equal({"Exit Now?: Are you sure you want to exit?"}, Ui.Act(Sub() f.Close(), "No"))
        Assert.True(Ui.Get(Function() f.Visible))
        ' The cancelled exit is also announced aloud.
        WaitSpoken("Program exit has been cancelled", 2)
    End Sub
End Class
