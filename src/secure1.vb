' Checks a typed unlock code: each attempt raises a counter held in counttries, reaching 5 starts
' a system shutdown and exits, and a matching code makes saveinfo write the names to the current
' user's registry.
Imports Microsoft.Win32
Public Class secure1
    Private Sub Button1_Click(sender As System.Object, e As System.EventArgs) Handles Button1.Click
        Dim tries As Integer = CInt(counttries.Text)
        tries = tries + 1
        counttries.Text = CStr(tries)
        ' CInt above throws if counttries holds non-numeric text.
        If tries = 5 Then
            Process.Start("Shutdown", "/s")
            Application.Exit()
        End If
        If codeentrybox.Text = "&3F^&*(&^%5UoTthyyRe%^3" Then
            Call saveinfo()
        End If
    End Sub
    Private Sub Button2_Click(sender As System.Object, e As System.EventArgs) Handles Button2.Click
        codeentrybox.Text = ""
        ' Only the entered code is cleared; the attempt counter keeps its value.
        Me.Hide()
    End Sub
    Sub saveinfo()
        Dim firstname As String = firstnamebox.Text.ToString
        Dim lastname As String = secndnambox.Text.ToString
        Dim string1 As String = firstname + lastname
        Dim key As RegistryKey
        ' If the key does not exist yet, it is created below.
        key = Registry.CurrentUser.OpenSubKey("SOFTWARE\\Clip Reader\\Username", True)
        If key Is Nothing Then
            key = Registry.CurrentUser.CreateSubKey("SOFTWARE\\Clip Reader\\Username")
        End If
        ' The names are joined without a separator, so "Ann" and "Lee" are stored as "AnnLee".
        key.SetValue("theuser", string1)
        key.Close()
        MsgBox("Program unlocked. Congratulations" + vbCr + "Please restart the progam.")
    End Sub

End Class
