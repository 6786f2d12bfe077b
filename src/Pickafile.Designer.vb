<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Pickafile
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
        Me.wavTextBox = New System.Windows.Forms.TextBox()
        Me.wavButton = New System.Windows.Forms.Button()
        Me.mp3TextBox = New System.Windows.Forms.TextBox()
        Me.mp3Button = New System.Windows.Forms.Button()
        Me.cnvrtButton = New System.Windows.Forms.Button()
        Me.SuspendLayout()
        '
        'wavTextBox
        '
        Me.wavTextBox.Location = New System.Drawing.Point(12, 14)
        Me.wavTextBox.Name = "wavTextBox"
        Me.wavTextBox.Size = New System.Drawing.Size(400, 20)
        Me.wavTextBox.TabIndex = 0
        '
        'wavButton
        '
        Me.wavButton.Location = New System.Drawing.Point(418, 12)
        Me.wavButton.Name = "wavButton"
        Me.wavButton.Size = New System.Drawing.Size(110, 23)
        Me.wavButton.TabIndex = 1
        Me.wavButton.Text = "Wav File..."
        '
        'mp3TextBox
        '
        Me.mp3TextBox.Location = New System.Drawing.Point(12, 43)
        Me.mp3TextBox.Name = "mp3TextBox"
        Me.mp3TextBox.Size = New System.Drawing.Size(400, 20)
        Me.mp3TextBox.TabIndex = 2
        '
        'mp3Button
        '
        Me.mp3Button.Location = New System.Drawing.Point(418, 41)
        Me.mp3Button.Name = "mp3Button"
        Me.mp3Button.Size = New System.Drawing.Size(110, 23)
        Me.mp3Button.TabIndex = 3
        Me.mp3Button.Text = "Save MP3 As..."
        '
        'cnvrtButton
        '
        Me.cnvrtButton.Location = New System.Drawing.Point(418, 75)
        Me.cnvrtButton.Name = "cnvrtButton"
        Me.cnvrtButton.Size = New System.Drawing.Size(110, 23)
        Me.cnvrtButton.TabIndex = 4
        Me.cnvrtButton.Text = "Convert"
        '
        'Pickafile
        '
        Me.ClientSize = New System.Drawing.Size(540, 110)
        Me.Controls.Add(Me.wavTextBox)
        Me.Controls.Add(Me.wavButton)
        Me.Controls.Add(Me.mp3TextBox)
        Me.Controls.Add(Me.mp3Button)
        Me.Controls.Add(Me.cnvrtButton)
        Me.Name = "Pickafile"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Wav to MP3"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents wavTextBox As System.Windows.Forms.TextBox
    Friend WithEvents wavButton As System.Windows.Forms.Button
    Friend WithEvents mp3TextBox As System.Windows.Forms.TextBox
    Friend WithEvents mp3Button As System.Windows.Forms.Button
    Friend WithEvents cnvrtButton As System.Windows.Forms.Button
End Class
