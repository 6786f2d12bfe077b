Imports Microsoft.Win32
Public Class Cradentials
    Private Sub Cradentials_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        usrTextBox.Text = Form1.usrTextBox.Text
        psswrdTextBox.Text = Form1.psswrdTextBox.Text
        srvrhstTextBox.Text = Form1.srvrhstTextBox.Text
        sndrTextBox.Text = Form1.sndrTextBox.Text
        RecipientTextBox.Text = Form1.RecipientTextBox.Text
    End Sub

    ''' <summary>
    ''' Stores each setting where Form1 reads it at start and copies it into Form1's boxes, so the
    ''' next reminder is mailed without a restart.
    ''' </summary>
    Private Sub svButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles svButton.Click
        savesetting("Email User name", "User Name", usrTextBox.Text)
        savesetting("Email Server", "Host", srvrhstTextBox.Text)
        savesetting("Email Sender", "Sender Email", sndrTextBox.Text)
        savesetting("Email Recipient", "Recipient Email", RecipientTextBox.Text)
        ' getemailpassword reads the last line of crdntl.txt as the base64 of the password's UTF-8
        ' bytes.
        Dim writer As New IO.StreamWriter("C:\Program Files\Clip Reader\crdntl.txt")
        writer.WriteLine(Convert.ToBase64String(System.Text.Encoding.UTF8.GetBytes(psswrdTextBox.Text)))
        writer.Close()

        Form1.usrTextBox.Text = usrTextBox.Text
        Form1.psswrdTextBox.Text = psswrdTextBox.Text
        Form1.srvrhstTextBox.Text = srvrhstTextBox.Text
        Form1.sndrTextBox.Text = sndrTextBox.Text
        Form1.RecipientTextBox.Text = RecipientTextBox.Text
        Me.Close()
    End Sub

    Sub savesetting(ByVal keyname As String, ByVal valuename As String, ByVal value As String)
        Dim CUkey As RegistryKey = Registry.CurrentUser.OpenSubKey("SOFTWARE\\Clip Reader\\" & keyname, True)
        If CUkey Is Nothing Then CUkey = Registry.CurrentUser.CreateSubKey("SOFTWARE\\Clip Reader\\" & keyname)
        CUkey.SetValue(valuename, value)
        CUkey.Close()
    End Sub
End Class
