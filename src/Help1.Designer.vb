<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Help1
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.hlpTextBox = New System.Windows.Forms.TextBox()
        Me.clsButton = New System.Windows.Forms.Button()
        Me.SuspendLayout()
        '
        'hlpTextBox
        '
        Me.hlpTextBox.Location = New System.Drawing.Point(12, 12)
        Me.hlpTextBox.Multiline = True
        Me.hlpTextBox.Name = "hlpTextBox"
        Me.hlpTextBox.ReadOnly = True
        Me.hlpTextBox.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.hlpTextBox.Size = New System.Drawing.Size(560, 300)
        Me.hlpTextBox.TabIndex = 0
        Me.hlpTextBox.Text = "Copy text in any program and Clip Reader reads it aloud." & vbCrLf & vbCrLf & _
            "Start: choose the voice, save the copied text as a file, save the current voice, start with Windows, or exit." & vbCrLf & _
            "The slider sets the reading speed; Speed Test reads a sample." & vbCrLf & _
            "Colors: the colors of the desktop, the text area and the text." & vbCrLf & _
            "Convert: turn a wav file into an mp3 file." & vbCrLf & _
            "Desktop: show or hide the text area, and paste, copy, clear, select, undo, print or preview its text." & vbCrLf & _
            "Desktop Speak: read all of the text area or its selection, or repeat what is copied until the repeat box is closed." & vbCrLf & _
            "E-Book: open the e-book reader to read a book or pages of it." & vbCrLf & _
            "Import: take the text of a web page into an editor." & vbCrLf & _
            "Record: record what is read as it is read, or record the copied text at high speed into a wav file." & vbCrLf & _
            "Reminder: create a reminder that is read, shown and, with the email alert on, mailed at its time." & vbCrLf & _
            "Playback: read a saved text file or play a sound file." & vbCrLf & _
            "Help: about Clip Reader, this help, buying and unlocking Clip Reader."
        '
        'clsButton
        '
        Me.clsButton.Location = New System.Drawing.Point(497, 320)
        Me.clsButton.Name = "clsButton"
        Me.clsButton.Size = New System.Drawing.Size(75, 23)
        Me.clsButton.TabIndex = 1
        Me.clsButton.Text = "Close"
        '
        'Help1
        '
        Me.ClientSize = New System.Drawing.Size(584, 355)
        Me.Controls.Add(Me.hlpTextBox)
        Me.Controls.Add(Me.clsButton)
        Me.Name = "Help1"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Clip Reader Help"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents hlpTextBox As System.Windows.Forms.TextBox
    Friend WithEvents clsButton As System.Windows.Forms.Button
End Class
