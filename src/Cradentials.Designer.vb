<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Cradentials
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
        Me.Label1 = New System.Windows.Forms.Label()
        Me.usrTextBox = New System.Windows.Forms.TextBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.psswrdTextBox = New System.Windows.Forms.TextBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.srvrhstTextBox = New System.Windows.Forms.TextBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.sndrTextBox = New System.Windows.Forms.TextBox()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.RecipientTextBox = New System.Windows.Forms.TextBox()
        Me.svButton = New System.Windows.Forms.Button()
        Me.SuspendLayout()
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(12, 15)
        Me.Label1.Name = "Label1"
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "Email user name:"
        '
        'usrTextBox
        '
        Me.usrTextBox.Location = New System.Drawing.Point(130, 12)
        Me.usrTextBox.Name = "usrTextBox"
        Me.usrTextBox.Size = New System.Drawing.Size(250, 20)
        Me.usrTextBox.TabIndex = 1
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(12, 44)
        Me.Label2.Name = "Label2"
        Me.Label2.TabIndex = 2
        Me.Label2.Text = "Password:"
        '
        'psswrdTextBox
        '
        Me.psswrdTextBox.Location = New System.Drawing.Point(130, 41)
        Me.psswrdTextBox.Name = "psswrdTextBox"
        Me.psswrdTextBox.Size = New System.Drawing.Size(250, 20)
        Me.psswrdTextBox.TabIndex = 3
        Me.psswrdTextBox.UseSystemPasswordChar = True
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(12, 73)
        Me.Label3.Name = "Label3"
        Me.Label3.TabIndex = 4
        Me.Label3.Text = "SMTP server host:"
        '
        'srvrhstTextBox
        '
        Me.srvrhstTextBox.Location = New System.Drawing.Point(130, 70)
        Me.srvrhstTextBox.Name = "srvrhstTextBox"
        Me.srvrhstTextBox.Size = New System.Drawing.Size(250, 20)
        Me.srvrhstTextBox.TabIndex = 5
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(12, 102)
        Me.Label4.Name = "Label4"
        Me.Label4.TabIndex = 6
        Me.Label4.Text = "Sender address:"
        '
        'sndrTextBox
        '
        Me.sndrTextBox.Location = New System.Drawing.Point(130, 99)
        Me.sndrTextBox.Name = "sndrTextBox"
        Me.sndrTextBox.Size = New System.Drawing.Size(250, 20)
        Me.sndrTextBox.TabIndex = 7
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(12, 131)
        Me.Label5.Name = "Label5"
        Me.Label5.TabIndex = 8
        Me.Label5.Text = "Recipient address:"
        '
        'RecipientTextBox
        '
        Me.RecipientTextBox.Location = New System.Drawing.Point(130, 128)
        Me.RecipientTextBox.Name = "RecipientTextBox"
        Me.RecipientTextBox.Size = New System.Drawing.Size(250, 20)
        Me.RecipientTextBox.TabIndex = 9
        '
        'svButton
        '
        Me.svButton.Location = New System.Drawing.Point(305, 160)
        Me.svButton.Name = "svButton"
        Me.svButton.Size = New System.Drawing.Size(75, 23)
        Me.svButton.TabIndex = 10
        Me.svButton.Text = "Save"
        '
        'Cradentials
        '
        Me.ClientSize = New System.Drawing.Size(392, 195)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.usrTextBox)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.psswrdTextBox)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.srvrhstTextBox)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.sndrTextBox)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.RecipientTextBox)
        Me.Controls.Add(Me.svButton)
        Me.Name = "Cradentials"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Email Settings"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents usrTextBox As System.Windows.Forms.TextBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents psswrdTextBox As System.Windows.Forms.TextBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents srvrhstTextBox As System.Windows.Forms.TextBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents sndrTextBox As System.Windows.Forms.TextBox
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents RecipientTextBox As System.Windows.Forms.TextBox
    Friend WithEvents svButton As System.Windows.Forms.Button
End Class
