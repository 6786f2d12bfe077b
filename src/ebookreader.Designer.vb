<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class ebookreader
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

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(ebookreader))
        Me.booklocTextBox = New System.Windows.Forms.TextBox()
        Me.OpenFileDialog1 = New System.Windows.Forms.OpenFileDialog()
        Me.strButton = New System.Windows.Forms.Button()
        Me.voicebox = New System.Windows.Forms.TextBox()
        Me.brwsButton = New System.Windows.Forms.Button()
        Me.lodeButton = New System.Windows.Forms.Button()
        Me.MenuStrip1 = New System.Windows.Forms.MenuStrip()
        Me.StartToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.BrwseToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ChsVoicMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.VoicesComboBox = New System.Windows.Forms.ToolStripComboBox()
        Me.PgStrtComboBox = New System.Windows.Forms.ToolStripComboBox()
        Me.PgeStpComboBox = New System.Windows.Forms.ToolStripComboBox()
        Me.SvPlybkMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ExitToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.LastPageToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.BkmrkMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.LodeBkmrkMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.SpeakToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.SpeakAllToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.SpeakSelectedToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.StpreddngMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.dnTextBox = New System.Windows.Forms.TextBox()
        Me.ListBox1 = New System.Windows.Forms.ListBox()
        Me.bookTextBox = New System.Windows.Forms.RichTextBox()
        Me.RichTextBox2 = New System.Windows.Forms.RichTextBox()
        Me.rdevrythnCheckBox = New System.Windows.Forms.CheckBox()
        Me.TrackBar1 = New System.Windows.Forms.TrackBar()
        Me.Button1 = New System.Windows.Forms.Button()
        Me.pawsCheckBox = New System.Windows.Forms.CheckBox()
        Me.hiddnvoiceboxTextBox = New System.Windows.Forms.TextBox()
        Me.SaveFileDialog1 = New System.Windows.Forms.SaveFileDialog()
        Me.MenuStrip1.SuspendLayout()
        CType(Me.TrackBar1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'booklocTextBox
        '
        Me.booklocTextBox.BackColor = System.Drawing.SystemColors.HotTrack
        Me.booklocTextBox.ForeColor = System.Drawing.SystemColors.Info
        Me.booklocTextBox.Location = New System.Drawing.Point(521, 57)
        Me.booklocTextBox.Name = "booklocTextBox"
        Me.booklocTextBox.Size = New System.Drawing.Size(401, 20)
        Me.booklocTextBox.TabIndex = 0
        '
        'OpenFileDialog1
        '
        Me.OpenFileDialog1.FileName = "OpenFileDialog1"
        '
        'strButton
        '
        Me.strButton.BackColor = System.Drawing.SystemColors.HotTrack
        Me.strButton.ForeColor = System.Drawing.SystemColors.HighlightText
        Me.strButton.Location = New System.Drawing.Point(1001, 59)
        Me.strButton.Name = "strButton"
        Me.strButton.Size = New System.Drawing.Size(75, 19)
        Me.strButton.TabIndex = 1
        Me.strButton.Text = "Start"
        Me.strButton.UseVisualStyleBackColor = False
        '
        'voicebox
        '
        Me.voicebox.Enabled = False
        Me.voicebox.Location = New System.Drawing.Point(140, 29)
        Me.voicebox.Name = "voicebox"
        Me.voicebox.Size = New System.Drawing.Size(1107, 20)
        Me.voicebox.TabIndex = 177
        Me.voicebox.Visible = False
        Me.voicebox.WordWrap = False
        '
        'brwsButton
        '
        Me.brwsButton.BackColor = System.Drawing.SystemColors.HotTrack
        Me.brwsButton.ForeColor = System.Drawing.SystemColors.HighlightText
        Me.brwsButton.Location = New System.Drawing.Point(445, 59)
        Me.brwsButton.Name = "brwsButton"
        Me.brwsButton.Size = New System.Drawing.Size(75, 20)
        Me.brwsButton.TabIndex = 180
        Me.brwsButton.Text = "Browse"
        Me.brwsButton.UseVisualStyleBackColor = False
        '
        'lodeButton
        '
        Me.lodeButton.BackColor = System.Drawing.SystemColors.HotTrack
        Me.lodeButton.ForeColor = System.Drawing.SystemColors.HighlightText
        Me.lodeButton.Location = New System.Drawing.Point(924, 59)
        Me.lodeButton.Name = "lodeButton"
        Me.lodeButton.Size = New System.Drawing.Size(75, 20)
        Me.lodeButton.TabIndex = 181
        Me.lodeButton.Text = "Load"
        Me.lodeButton.UseVisualStyleBackColor = False
        '
        'MenuStrip1
        '
        Me.MenuStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.StartToolStripMenuItem, Me.LastPageToolStripMenuItem, Me.SpeakToolStripMenuItem})
        Me.MenuStrip1.Location = New System.Drawing.Point(0, 0)
        Me.MenuStrip1.Name = "MenuStrip1"
        Me.MenuStrip1.Size = New System.Drawing.Size(1378, 24)
        Me.MenuStrip1.TabIndex = 192
        Me.MenuStrip1.Text = "MenuStrip1"
        '
        'StartToolStripMenuItem
        '
        Me.StartToolStripMenuItem.BackColor = System.Drawing.SystemColors.HotTrack
        Me.StartToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.BrwseToolStripMenuItem, Me.ChsVoicMenuItem, Me.PgStrtComboBox, Me.PgeStpComboBox, Me.SvPlybkMenuItem, Me.ExitToolStripMenuItem})
        Me.StartToolStripMenuItem.ForeColor = System.Drawing.SystemColors.ButtonHighlight
        Me.StartToolStripMenuItem.Name = "StartToolStripMenuItem"
        Me.StartToolStripMenuItem.Size = New System.Drawing.Size(43, 20)
        Me.StartToolStripMenuItem.Text = "Start"
        '
        'BrwseToolStripMenuItem
        '
        Me.BrwseToolStripMenuItem.BackColor = System.Drawing.SystemColors.HotTrack
        Me.BrwseToolStripMenuItem.ForeColor = System.Drawing.SystemColors.ButtonHighlight
        Me.BrwseToolStripMenuItem.Name = "BrwseToolStripMenuItem"
        Me.BrwseToolStripMenuItem.Size = New System.Drawing.Size(152, 22)
        Me.BrwseToolStripMenuItem.Text = "Browse"
        '
        'ChsVoicMenuItem
        '
        Me.ChsVoicMenuItem.BackColor = System.Drawing.SystemColors.HotTrack
        Me.ChsVoicMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.VoicesComboBox})
        Me.ChsVoicMenuItem.ForeColor = System.Drawing.SystemColors.ButtonHighlight
        Me.ChsVoicMenuItem.Name = "ChsVoicMenuItem"
        Me.ChsVoicMenuItem.Size = New System.Drawing.Size(152, 22)
        Me.ChsVoicMenuItem.Text = "Choose Voice"
        '
        'VoicesComboBox
        '
        Me.VoicesComboBox.Name = "VoicesComboBox"
        Me.VoicesComboBox.Size = New System.Drawing.Size(152, 23)
        Me.VoicesComboBox.Text = "Select Voice"
        '
        'PgStrtComboBox
        '
        Me.PgStrtComboBox.BackColor = System.Drawing.SystemColors.HotTrack
        Me.PgStrtComboBox.ForeColor = System.Drawing.SystemColors.ButtonHighlight
        Me.PgStrtComboBox.Name = "PgStrtComboBox"
        Me.PgStrtComboBox.Size = New System.Drawing.Size(82, 23)
        Me.PgStrtComboBox.Text = "Page Start"
        '
        'PgeStpComboBox
        '
        Me.PgeStpComboBox.BackColor = System.Drawing.SystemColors.HotTrack
        Me.PgeStpComboBox.ForeColor = System.Drawing.SystemColors.ButtonHighlight
        Me.PgeStpComboBox.Name = "PgeStpComboBox"
        Me.PgeStpComboBox.Size = New System.Drawing.Size(82, 23)
        Me.PgeStpComboBox.Text = "Page Stop"
        '
        'SvPlybkMenuItem
        '
        Me.SvPlybkMenuItem.BackColor = System.Drawing.SystemColors.HotTrack
        Me.SvPlybkMenuItem.ForeColor = System.Drawing.SystemColors.ButtonFace
        Me.SvPlybkMenuItem.Name = "SvPlybkMenuItem"
        Me.SvPlybkMenuItem.Size = New System.Drawing.Size(152, 22)
        Me.SvPlybkMenuItem.Text = "Save Playback"
        '
        'ExitToolStripMenuItem
        '
        Me.ExitToolStripMenuItem.BackColor = System.Drawing.SystemColors.HotTrack
        Me.ExitToolStripMenuItem.ForeColor = System.Drawing.SystemColors.ButtonHighlight
        Me.ExitToolStripMenuItem.Name = "ExitToolStripMenuItem"
        Me.ExitToolStripMenuItem.Size = New System.Drawing.Size(152, 22)
        Me.ExitToolStripMenuItem.Text = "Close"
        '
        'LastPageToolStripMenuItem
        '
        Me.LastPageToolStripMenuItem.BackColor = System.Drawing.SystemColors.HotTrack
        Me.LastPageToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.BkmrkMenuItem, Me.LodeBkmrkMenuItem})
        Me.LastPageToolStripMenuItem.ForeColor = System.Drawing.SystemColors.ButtonHighlight
        Me.LastPageToolStripMenuItem.Name = "LastPageToolStripMenuItem"
        Me.LastPageToolStripMenuItem.Size = New System.Drawing.Size(69, 20)
        Me.LastPageToolStripMenuItem.Text = "Last Page"
        '
        'BkmrkMenuItem
        '
        Me.BkmrkMenuItem.BackColor = System.Drawing.SystemColors.HotTrack
        Me.BkmrkMenuItem.ForeColor = System.Drawing.SystemColors.ButtonHighlight
        Me.BkmrkMenuItem.Name = "BkmrkMenuItem"
        Me.BkmrkMenuItem.Size = New System.Drawing.Size(157, 22)
        Me.BkmrkMenuItem.Text = "Bookmark"
        '
        'LodeBkmrkMenuItem
        '
        Me.LodeBkmrkMenuItem.BackColor = System.Drawing.SystemColors.HotTrack
        Me.LodeBkmrkMenuItem.ForeColor = System.Drawing.SystemColors.ButtonHighlight
        Me.LodeBkmrkMenuItem.Name = "LodeBkmrkMenuItem"
        Me.LodeBkmrkMenuItem.Size = New System.Drawing.Size(157, 22)
        Me.LodeBkmrkMenuItem.Text = "Load Bookmark"
        '
        'SpeakToolStripMenuItem
        '
        Me.SpeakToolStripMenuItem.BackColor = System.Drawing.SystemColors.HotTrack
        Me.SpeakToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.SpeakAllToolStripMenuItem, Me.SpeakSelectedToolStripMenuItem, Me.StpreddngMenuItem})
        Me.SpeakToolStripMenuItem.ForeColor = System.Drawing.SystemColors.ButtonHighlight
        Me.SpeakToolStripMenuItem.Name = "SpeakToolStripMenuItem"
        Me.SpeakToolStripMenuItem.Size = New System.Drawing.Size(50, 20)
        Me.SpeakToolStripMenuItem.Text = "Speak"
        '
        'SpeakAllToolStripMenuItem
        '
        Me.SpeakAllToolStripMenuItem.BackColor = System.Drawing.SystemColors.HotTrack
        Me.SpeakAllToolStripMenuItem.ForeColor = System.Drawing.SystemColors.ButtonHighlight
        Me.SpeakAllToolStripMenuItem.Name = "SpeakAllToolStripMenuItem"
        Me.SpeakAllToolStripMenuItem.Size = New System.Drawing.Size(152, 22)
        Me.SpeakAllToolStripMenuItem.Text = "Speak All"
        '
        'SpeakSelectedToolStripMenuItem
        '
        Me.SpeakSelectedToolStripMenuItem.BackColor = System.Drawing.SystemColors.HotTrack
        Me.SpeakSelectedToolStripMenuItem.ForeColor = System.Drawing.SystemColors.ButtonHighlight
        Me.SpeakSelectedToolStripMenuItem.Name = "SpeakSelectedToolStripMenuItem"
        Me.SpeakSelectedToolStripMenuItem.Size = New System.Drawing.Size(152, 22)
        Me.SpeakSelectedToolStripMenuItem.Text = "Speak Selected"
        '
        'StpreddngMenuItem
        '
        Me.StpreddngMenuItem.Name = "StpreddngMenuItem"
        Me.StpreddngMenuItem.Size = New System.Drawing.Size(152, 22)
        Me.StpreddngMenuItem.Text = "Stop"
        '
        'dnTextBox
        '
        Me.dnTextBox.Location = New System.Drawing.Point(1293, 240)
        Me.dnTextBox.Name = "dnTextBox"
        Me.dnTextBox.Size = New System.Drawing.Size(35, 20)
        Me.dnTextBox.TabIndex = 193
        Me.dnTextBox.Text = "0"
        Me.dnTextBox.Visible = False
        '
        'ListBox1
        '
        Me.ListBox1.FormattingEnabled = True
        Me.ListBox1.Location = New System.Drawing.Point(53, 579)
        Me.ListBox1.Name = "ListBox1"
        Me.ListBox1.Size = New System.Drawing.Size(216, 30)
        Me.ListBox1.TabIndex = 194
        Me.ListBox1.Visible = False
        '
        'bookTextBox
        '
        Me.bookTextBox.BackColor = System.Drawing.Color.DarkSlateBlue
        Me.bookTextBox.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.25!)
        Me.bookTextBox.ForeColor = System.Drawing.SystemColors.Info
        Me.bookTextBox.Location = New System.Drawing.Point(33, 78)
        Me.bookTextBox.Name = "bookTextBox"
        Me.bookTextBox.Size = New System.Drawing.Size(1234, 480)
        Me.bookTextBox.TabIndex = 182
        Me.bookTextBox.Text = ""
        '
        'RichTextBox2
        '
        Me.RichTextBox2.Location = New System.Drawing.Point(33, 78)
        Me.RichTextBox2.Name = "RichTextBox2"
        Me.RichTextBox2.Size = New System.Drawing.Size(1214, 480)
        Me.RichTextBox2.TabIndex = 191
        Me.RichTextBox2.Text = ""
        Me.RichTextBox2.WordWrap = False
        '
        'rdevrythnCheckBox
        '
        Me.rdevrythnCheckBox.AutoSize = True
        Me.rdevrythnCheckBox.BackColor = System.Drawing.SystemColors.HotTrack
        Me.rdevrythnCheckBox.ForeColor = System.Drawing.SystemColors.Info
        Me.rdevrythnCheckBox.Location = New System.Drawing.Point(377, 61)
        Me.rdevrythnCheckBox.Name = "rdevrythnCheckBox"
        Me.rdevrythnCheckBox.Size = New System.Drawing.Size(66, 17)
        Me.rdevrythnCheckBox.TabIndex = 195
        Me.rdevrythnCheckBox.Text = "Read All"
        Me.rdevrythnCheckBox.UseVisualStyleBackColor = False
        '
        'TrackBar1
        '
        Me.TrackBar1.AutoSize = False
        Me.TrackBar1.BackColor = System.Drawing.Color.SteelBlue
        Me.TrackBar1.LargeChange = 2
        Me.TrackBar1.Location = New System.Drawing.Point(556, 4)
        Me.TrackBar1.MaximumSize = New System.Drawing.Size(325, 20)
        Me.TrackBar1.Name = "TrackBar1"
        Me.TrackBar1.Size = New System.Drawing.Size(325, 20)
        Me.TrackBar1.TabIndex = 196
        '
        'Button1
        '
        Me.Button1.BackColor = System.Drawing.Color.SteelBlue
        Me.Button1.ForeColor = System.Drawing.Color.AliceBlue
        Me.Button1.Location = New System.Drawing.Point(475, 4)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(75, 20)
        Me.Button1.TabIndex = 197
        Me.Button1.Text = "Speed Test"
        Me.Button1.UseVisualStyleBackColor = False
        '
        'pawsCheckBox
        '
        Me.pawsCheckBox.AutoSize = True
        Me.pawsCheckBox.Location = New System.Drawing.Point(639, 302)
        Me.pawsCheckBox.Name = "pawsCheckBox"
        Me.pawsCheckBox.Size = New System.Drawing.Size(100, 17)
        Me.pawsCheckBox.TabIndex = 198
        Me.pawsCheckBox.Text = "pawsCheckBox"
        Me.pawsCheckBox.UseVisualStyleBackColor = True
        Me.pawsCheckBox.Visible = False
        '
        'hiddnvoiceboxTextBox
        '
        Me.hiddnvoiceboxTextBox.Enabled = False
        Me.hiddnvoiceboxTextBox.Location = New System.Drawing.Point(136, 300)
        Me.hiddnvoiceboxTextBox.Name = "hiddnvoiceboxTextBox"
        Me.hiddnvoiceboxTextBox.Size = New System.Drawing.Size(1107, 20)
        Me.hiddnvoiceboxTextBox.TabIndex = 199
        Me.hiddnvoiceboxTextBox.Visible = False
        Me.hiddnvoiceboxTextBox.WordWrap = False
        '
        'ebookreader
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.DarkBlue
        Me.ClientSize = New System.Drawing.Size(1378, 621)
        Me.Controls.Add(Me.hiddnvoiceboxTextBox)
        Me.Controls.Add(Me.pawsCheckBox)
        Me.Controls.Add(Me.Button1)
        Me.Controls.Add(Me.TrackBar1)
        Me.Controls.Add(Me.rdevrythnCheckBox)
        Me.Controls.Add(Me.ListBox1)
        Me.Controls.Add(Me.dnTextBox)
        Me.Controls.Add(Me.lodeButton)
        Me.Controls.Add(Me.brwsButton)
        Me.Controls.Add(Me.voicebox)
        Me.Controls.Add(Me.strButton)
        Me.Controls.Add(Me.booklocTextBox)
        Me.Controls.Add(Me.MenuStrip1)
        Me.Controls.Add(Me.bookTextBox)
        Me.Controls.Add(Me.RichTextBox2)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MainMenuStrip = Me.MenuStrip1
        Me.Name = "ebookreader"
        Me.Text = "E-book Reader"
        Me.WindowState = System.Windows.Forms.FormWindowState.Maximized
        Me.MenuStrip1.ResumeLayout(False)
        Me.MenuStrip1.PerformLayout()
        CType(Me.TrackBar1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents booklocTextBox As System.Windows.Forms.TextBox
    Friend WithEvents OpenFileDialog1 As System.Windows.Forms.OpenFileDialog
    Friend WithEvents strButton As System.Windows.Forms.Button
    Friend WithEvents voicebox As System.Windows.Forms.TextBox
    Friend WithEvents brwsButton As System.Windows.Forms.Button
    Friend WithEvents lodeButton As System.Windows.Forms.Button
    Friend WithEvents MenuStrip1 As System.Windows.Forms.MenuStrip
    Friend WithEvents StartToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents BrwseToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents PgStrtComboBox As System.Windows.Forms.ToolStripComboBox
    Friend WithEvents PgeStpComboBox As System.Windows.Forms.ToolStripComboBox
    Friend WithEvents ExitToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents LastPageToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents BkmrkMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents LodeBkmrkMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents SpeakToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents SpeakAllToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents SpeakSelectedToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents dnTextBox As System.Windows.Forms.TextBox
    Friend WithEvents ListBox1 As System.Windows.Forms.ListBox
    Friend WithEvents bookTextBox As System.Windows.Forms.RichTextBox
    Friend WithEvents RichTextBox2 As System.Windows.Forms.RichTextBox
    Friend WithEvents rdevrythnCheckBox As System.Windows.Forms.CheckBox
    Friend WithEvents ChsVoicMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Button1 As System.Windows.Forms.Button
    Friend WithEvents VoicesComboBox As System.Windows.Forms.ToolStripComboBox
    Private WithEvents TrackBar1 As System.Windows.Forms.TrackBar
    Friend WithEvents StpreddngMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents pawsCheckBox As System.Windows.Forms.CheckBox
    Friend WithEvents hiddnvoiceboxTextBox As System.Windows.Forms.TextBox
    Friend WithEvents SvPlybkMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents SaveFileDialog1 As System.Windows.Forms.SaveFileDialog

End Class
