Imports Microsoft.Win32
Public Class Reminder
    ''' <summary>
    ''' Appends the reminder to Appointments.txt as the date and time in their ToString form, the
    ''' form remindTimer_Tick compares with DateTime.Now.ToString, a space and the title. It then
    ''' stores the email alert choice and starts Form1's reminder timer again, which Create stopped.
    ''' </summary>
    Private Sub svButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles svButton.Click
        If ttlTextBox.Text = "" Then
            MsgBox("You must enter a title for the reminder!", MsgBoxStyle.Exclamation, "Clip Reader Message")
            Exit Sub
        End If
        Dim writer As New IO.StreamWriter("C:\Program Files\Clip Reader\Appointments.txt", True)
        writer.WriteLine(rmndDateTimePicker.Value.ToString & " " & ttlTextBox.Text)
        writer.Close()

        Dim CUkey As RegistryKey = Registry.CurrentUser.OpenSubKey("SOFTWARE\\Clip Reader\\Email Alert", True)
        If CUkey Is Nothing Then CUkey = Registry.CurrentUser.CreateSubKey("SOFTWARE\\Clip Reader\\Email Alert")
        If emlCheckBox.Checked Then
            CUkey.SetValue("Alert", "On")
        Else
            CUkey.SetValue("Alert", "Off")
        End If
        CUkey.Close()

        Form1.remindTimer.Enabled = True
        Form1.remindTimer.Start()
        Me.Close()
    End Sub
End Class
