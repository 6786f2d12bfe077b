' Stand-in for Repeater.exe, a program of Clip Reader's that is not here. While a process named
' Repeater runs, Clip Reader reads each spoken passage again, and closing the repeat box stops it.
' Under Mono every .exe runs as mono-sgen, so the repeat box is shown by a copy of Debian's xmessage
' named Repeater beside this program (the start command puts it there), and this program ends
' when the box is closed.
Module Repeater
    Sub Main()
        Dim box As New ProcessStartInfo(IO.Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "Repeater"), "-center ""Close this box to stop repeating""")
        box.UseShellExecute = False
        Process.Start(box).WaitForExit()
    End Sub
End Module
