<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Reminder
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
        Me.rmndDateTimePicker = New System.Windows.Forms.DateTimePicker()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.ttlTextBox = New System.Windows.Forms.TextBox()
        Me.emlCheckBox = New System.Windows.Forms.CheckBox()
        Me.svButton = New System.Windows.Forms.Button()
        Me.SuspendLayout()
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(12, 15)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(77, 13)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "Date and time:"
        '
        'rmndDateTimePicker
        '
        Me.rmndDateTimePicker.CustomFormat = "yyyy-MM-dd HH:mm:ss"
        Me.rmndDateTimePicker.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.rmndDateTimePicker.Location = New System.Drawing.Point(100, 12)
        Me.rmndDateTimePicker.Name = "rmndDateTimePicker"
        Me.rmndDateTimePicker.ShowUpDown = True
        Me.rmndDateTimePicker.Size = New System.Drawing.Size(180, 20)
        Me.rmndDateTimePicker.TabIndex = 1
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(12, 44)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(30, 13)
        Me.Label2.TabIndex = 2
        Me.Label2.Text = "Title:"
        '
        'ttlTextBox
        '
        Me.ttlTextBox.Location = New System.Drawing.Point(100, 41)
        Me.ttlTextBox.Name = "ttlTextBox"
        Me.ttlTextBox.Size = New System.Drawing.Size(280, 20)
        Me.ttlTextBox.TabIndex = 3
        '
        'emlCheckBox
        '
        Me.emlCheckBox.AutoSize = True
        Me.emlCheckBox.Location = New System.Drawing.Point(100, 70)
        Me.emlCheckBox.Name = "emlCheckBox"
        Me.emlCheckBox.Size = New System.Drawing.Size(80, 17)
        Me.emlCheckBox.TabIndex = 4
        Me.emlCheckBox.Text = "Email Alert"
        '
        'svButton
        '
        Me.svButton.Location = New System.Drawing.Point(305, 95)
        Me.svButton.Name = "svButton"
        Me.svButton.Size = New System.Drawing.Size(75, 23)
        Me.svButton.TabIndex = 5
        Me.svButton.Text = "Save"
        '
        'Reminder
        '
        Me.ClientSize = New System.Drawing.Size(392, 130)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.rmndDateTimePicker)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.ttlTextBox)
        Me.Controls.Add(Me.emlCheckBox)
        Me.Controls.Add(Me.svButton)
        Me.Name = "Reminder"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "New Reminder"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents rmndDateTimePicker As System.Windows.Forms.DateTimePicker
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents ttlTextBox As System.Windows.Forms.TextBox
    Friend WithEvents emlCheckBox As System.Windows.Forms.CheckBox
    Friend WithEvents svButton As System.Windows.Forms.Button
End Class
