<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class xtractit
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
        Me.components = New System.ComponentModel.Container
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(xtractit))
        Me.webgoBox = New System.Windows.Forms.TextBox
        Me.Button1 = New System.Windows.Forms.Button
        Me.DtctButton = New System.Windows.Forms.Button
        Me.Button3 = New System.Windows.Forms.Button
        Me.RichTextBox1 = New System.Windows.Forms.RichTextBox
        Me.dsktpTextBox = New System.Windows.Forms.RichTextBox
        Me.ContextMenuStrip1 = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.ClrmowseMenu = New System.Windows.Forms.ToolStripMenuItem
        Me.ClrSlctnmowseMenu = New System.Windows.Forms.ToolStripMenuItem
        Me.CpyMowseMenu = New System.Windows.Forms.ToolStripMenuItem
        Me.PstMowseMenu = New System.Windows.Forms.ToolStripMenuItem
        Me.prntmowseMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.PrntPrevwMowsemenu = New System.Windows.Forms.ToolStripMenuItem
        Me.SpkAllMowseMenu = New System.Windows.Forms.ToolStripMenuItem
        Me.SpkSlctnMowseMenu = New System.Windows.Forms.ToolStripMenuItem
        Me.UndmowseMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.VoicesComboBox = New System.Windows.Forms.ToolStripComboBox
        Me.ImprButton = New System.Windows.Forms.Button
        Me.DetectIEtimer = New System.Windows.Forms.Timer(Me.components)
        Me.currentIEBox = New System.Windows.Forms.TextBox
        Me.followCheckBox = New System.Windows.Forms.CheckBox
        Me.lodeTimer = New System.Windows.Forms.Timer(Me.components)
        Me.txtLode = New System.Windows.Forms.TextBox
        Me.spkallButton = New System.Windows.Forms.Button
        Me.spkslctdButton = New System.Windows.Forms.Button
        Me.PrintDocument1 = New System.Drawing.Printing.PrintDocument
        Me.PrintDialog1 = New System.Windows.Forms.PrintDialog
        Me.MenuStrip1 = New System.Windows.Forms.MenuStrip
        Me.StrtStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ChsvcMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.SavAsMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.CloseToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripMenuItem5 = New System.Windows.Forms.ToolStripMenuItem
        Me.WAVTOMP3ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.DskMainMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ClrToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.clrslctdMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.cpyMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.PstToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.prntMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.PrntPrevwMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.slctallMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.UndoToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripMenuItem3 = New System.Windows.Forms.ToolStripMenuItem
        Me.spkalltextMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.TxtSlctnMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.RepeatToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripMenuItem2 = New System.Windows.Forms.ToolStripMenuItem
        Me.RecordToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripMenuItem4 = New System.Windows.Forms.ToolStripMenuItem
        Me.plybktxtMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.WavFileMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.StpMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.SaveFileDialog1 = New System.Windows.Forms.SaveFileDialog
        Me.spdButton = New System.Windows.Forms.Button
        Me.TrackBar1 = New System.Windows.Forms.TrackBar
        Me.voicebox = New System.Windows.Forms.TextBox
        Me.Web1 = New System.Windows.Forms.WebBrowser
        Me.readTimer = New System.Windows.Forms.Timer(Me.components)
        Me.readtxtTime = New System.Windows.Forms.TextBox
        Me.TextBox1 = New System.Windows.Forms.TextBox
        Me.ContextMenuStrip1.SuspendLayout()
        Me.MenuStrip1.SuspendLayout()
        CType(Me.TrackBar1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'webgoBox
        '
        Me.webgoBox.Location = New System.Drawing.Point(405, 32)
        Me.webgoBox.Name = "webgoBox"
        Me.webgoBox.Size = New System.Drawing.Size(745, 20)
        Me.webgoBox.TabIndex = 1
        '
        'Button1
        '
        Me.Button1.BackColor = System.Drawing.Color.Red
        Me.Button1.ForeColor = System.Drawing.SystemColors.ButtonFace
        Me.Button1.Location = New System.Drawing.Point(324, 30)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(75, 23)
        Me.Button1.TabIndex = 2
        Me.Button1.Text = "Load Page"
        Me.Button1.UseVisualStyleBackColor = False
        '
        'DtctButton
        '
        Me.DtctButton.BackColor = System.Drawing.Color.Red
        Me.DtctButton.ForeColor = System.Drawing.SystemColors.ButtonFace
        Me.DtctButton.Location = New System.Drawing.Point(162, 30)
        Me.DtctButton.Name = "DtctButton"
        Me.DtctButton.Size = New System.Drawing.Size(75, 23)
        Me.DtctButton.TabIndex = 4
        Me.DtctButton.Text = "Detect"
        Me.DtctButton.UseVisualStyleBackColor = False
        '
        'Button3
        '
        Me.Button3.BackColor = System.Drawing.Color.Red
        Me.Button3.ForeColor = System.Drawing.SystemColors.ButtonFace
        Me.Button3.Location = New System.Drawing.Point(81, 30)
        Me.Button3.Name = "Button3"
        Me.Button3.Size = New System.Drawing.Size(75, 23)
        Me.Button3.TabIndex = 5
        Me.Button3.Text = "Clear"
        Me.Button3.UseVisualStyleBackColor = False
        '
        'RichTextBox1
        '
        Me.RichTextBox1.Location = New System.Drawing.Point(35, 505)
        Me.RichTextBox1.Name = "RichTextBox1"
        Me.RichTextBox1.Size = New System.Drawing.Size(1286, 97)
        Me.RichTextBox1.TabIndex = 0
        Me.RichTextBox1.Text = ""
        Me.RichTextBox1.WordWrap = False
        '
        'dsktpTextBox
        '
        Me.dsktpTextBox.BackColor = System.Drawing.Color.CornflowerBlue
        Me.dsktpTextBox.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.dsktpTextBox.ContextMenuStrip = Me.ContextMenuStrip1
        Me.dsktpTextBox.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.25!)
        Me.dsktpTextBox.ForeColor = System.Drawing.Color.DarkBlue
        Me.dsktpTextBox.Location = New System.Drawing.Point(35, 55)
        Me.dsktpTextBox.Name = "dsktpTextBox"
        Me.dsktpTextBox.Size = New System.Drawing.Size(1342, 401)
        Me.dsktpTextBox.TabIndex = 6
        Me.dsktpTextBox.Text = ""
        '
        'ContextMenuStrip1
        '
        Me.ContextMenuStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ClrmowseMenu, Me.ClrSlctnmowseMenu, Me.CpyMowseMenu, Me.PstMowseMenu, Me.prntmowseMenuItem, Me.PrntPrevwMowsemenu, Me.SpkAllMowseMenu, Me.SpkSlctnMowseMenu, Me.UndmowseMenuItem, Me.VoicesComboBox})
        Me.ContextMenuStrip1.Name = "ContextMenuStrip1"
        Me.ContextMenuStrip1.Size = New System.Drawing.Size(240, 229)
        '
        'ClrmowseMenu
        '
        Me.ClrmowseMenu.Name = "ClrmowseMenu"
        Me.ClrmowseMenu.Size = New System.Drawing.Size(239, 22)
        Me.ClrmowseMenu.Text = "Clear"
        '
        'ClrSlctnmowseMenu
        '
        Me.ClrSlctnmowseMenu.Name = "ClrSlctnmowseMenu"
        Me.ClrSlctnmowseMenu.Size = New System.Drawing.Size(239, 22)
        Me.ClrSlctnmowseMenu.Text = "Clear Selection"
        '
        'CpyMowseMenu
        '
        Me.CpyMowseMenu.Name = "CpyMowseMenu"
        Me.CpyMowseMenu.Size = New System.Drawing.Size(239, 22)
        Me.CpyMowseMenu.Text = "Copy"
        '
        'PstMowseMenu
        '
        Me.PstMowseMenu.Name = "PstMowseMenu"
        Me.PstMowseMenu.Size = New System.Drawing.Size(239, 22)
        Me.PstMowseMenu.Text = "Paste"
        '
        'prntmowseMenuItem
        '
        Me.prntmowseMenuItem.Name = "prntmowseMenuItem"
        Me.prntmowseMenuItem.Size = New System.Drawing.Size(239, 22)
        Me.prntmowseMenuItem.Text = "Print"
        '
        'PrntPrevwMowsemenu
        '
        Me.PrntPrevwMowsemenu.Name = "PrntPrevwMowsemenu"
        Me.PrntPrevwMowsemenu.Size = New System.Drawing.Size(239, 22)
        Me.PrntPrevwMowsemenu.Text = "Print Preview"
        '
        'SpkAllMowseMenu
        '
        Me.SpkAllMowseMenu.Name = "SpkAllMowseMenu"
        Me.SpkAllMowseMenu.Size = New System.Drawing.Size(239, 22)
        Me.SpkAllMowseMenu.Text = "Speak All"
        '
        'SpkSlctnMowseMenu
        '
        Me.SpkSlctnMowseMenu.Name = "SpkSlctnMowseMenu"
        Me.SpkSlctnMowseMenu.Size = New System.Drawing.Size(239, 22)
        Me.SpkSlctnMowseMenu.Text = "Speak Selection"
        '
        'UndmowseMenuItem
        '
        Me.UndmowseMenuItem.Name = "UndmowseMenuItem"
        Me.UndmowseMenuItem.Size = New System.Drawing.Size(239, 22)
        Me.UndmowseMenuItem.Text = "Undo"
        '
        'VoicesComboBox
        '
        Me.VoicesComboBox.BackColor = System.Drawing.Color.SteelBlue
        Me.VoicesComboBox.ForeColor = System.Drawing.SystemColors.ButtonHighlight
        Me.VoicesComboBox.Name = "VoicesComboBox"
        Me.VoicesComboBox.Size = New System.Drawing.Size(179, 23)
        Me.VoicesComboBox.Text = "Voices"
        '
        'ImprButton
        '
        Me.ImprButton.BackColor = System.Drawing.Color.Red
        Me.ImprButton.ForeColor = System.Drawing.SystemColors.ButtonFace
        Me.ImprButton.Location = New System.Drawing.Point(243, 30)
        Me.ImprButton.Name = "ImprButton"
        Me.ImprButton.Size = New System.Drawing.Size(75, 23)
        Me.ImprButton.TabIndex = 7
        Me.ImprButton.Text = "Import Text"
        Me.ImprButton.UseVisualStyleBackColor = False
        '
        'DetectIEtimer
        '
        Me.DetectIEtimer.Interval = 500
        '
        'currentIEBox
        '
        Me.currentIEBox.Location = New System.Drawing.Point(303, 421)
        Me.currentIEBox.Name = "currentIEBox"
        Me.currentIEBox.Size = New System.Drawing.Size(557, 20)
        Me.currentIEBox.TabIndex = 90
        '
        'followCheckBox
        '
        Me.followCheckBox.AutoSize = True
        Me.followCheckBox.BackColor = System.Drawing.Color.Maroon
        Me.followCheckBox.Checked = True
        Me.followCheckBox.CheckState = System.Windows.Forms.CheckState.Checked
        Me.followCheckBox.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.followCheckBox.ForeColor = System.Drawing.Color.Red
        Me.followCheckBox.Location = New System.Drawing.Point(1150, 177)
        Me.followCheckBox.Name = "followCheckBox"
        Me.followCheckBox.Size = New System.Drawing.Size(95, 17)
        Me.followCheckBox.TabIndex = 354
        Me.followCheckBox.Text = "Follow Page"
        Me.followCheckBox.UseVisualStyleBackColor = False
        Me.followCheckBox.Visible = False
        '
        'lodeTimer
        '
        Me.lodeTimer.Enabled = True
        Me.lodeTimer.Interval = 1000
        '
        'txtLode
        '
        Me.txtLode.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold)
        Me.txtLode.Location = New System.Drawing.Point(12, 227)
        Me.txtLode.Name = "txtLode"
        Me.txtLode.Size = New System.Drawing.Size(26, 20)
        Me.txtLode.TabIndex = 355
        Me.txtLode.Text = "0"
        Me.txtLode.Visible = False
        '
        'spkallButton
        '
        Me.spkallButton.BackColor = System.Drawing.Color.Red
        Me.spkallButton.ForeColor = System.Drawing.SystemColors.ButtonFace
        Me.spkallButton.Location = New System.Drawing.Point(1156, 30)
        Me.spkallButton.Name = "spkallButton"
        Me.spkallButton.Size = New System.Drawing.Size(75, 23)
        Me.spkallButton.TabIndex = 356
        Me.spkallButton.Text = "Speak All"
        Me.spkallButton.UseVisualStyleBackColor = False
        '
        'spkslctdButton
        '
        Me.spkslctdButton.BackColor = System.Drawing.Color.Red
        Me.spkslctdButton.ForeColor = System.Drawing.SystemColors.ButtonFace
        Me.spkslctdButton.Location = New System.Drawing.Point(1237, 30)
        Me.spkslctdButton.Name = "spkslctdButton"
        Me.spkslctdButton.Size = New System.Drawing.Size(130, 23)
        Me.spkslctdButton.TabIndex = 357
        Me.spkslctdButton.Text = "Speak Selected"
        Me.spkslctdButton.UseVisualStyleBackColor = False
        '
        'PrintDialog1
        '
        Me.PrintDialog1.UseEXDialog = True
        '
        'MenuStrip1
        '
        Me.MenuStrip1.BackColor = System.Drawing.Color.Blue
        Me.MenuStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.StrtStripMenuItem, Me.ToolStripMenuItem5, Me.DskMainMenuItem, Me.ToolStripMenuItem3, Me.ToolStripMenuItem2, Me.ToolStripMenuItem4})
        Me.MenuStrip1.Location = New System.Drawing.Point(0, 0)
        Me.MenuStrip1.Name = "MenuStrip1"
        Me.MenuStrip1.Size = New System.Drawing.Size(1403, 24)
        Me.MenuStrip1.TabIndex = 358
        Me.MenuStrip1.Text = "MenuStrip1"
        '
        'StrtStripMenuItem
        '
        Me.StrtStripMenuItem.BackColor = System.Drawing.Color.Blue
        Me.StrtStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ChsvcMenuItem, Me.SavAsMenuItem, Me.CloseToolStripMenuItem1})
        Me.StrtStripMenuItem.ForeColor = System.Drawing.SystemColors.ButtonFace
        Me.StrtStripMenuItem.Name = "StrtStripMenuItem"
        Me.StrtStripMenuItem.Size = New System.Drawing.Size(43, 20)
        Me.StrtStripMenuItem.Text = "Start"
        '
        'ChsvcMenuItem
        '
        Me.ChsvcMenuItem.BackColor = System.Drawing.Color.Blue
        Me.ChsvcMenuItem.ForeColor = System.Drawing.SystemColors.ButtonFace
        Me.ChsvcMenuItem.Name = "ChsvcMenuItem"
        Me.ChsvcMenuItem.Size = New System.Drawing.Size(148, 22)
        Me.ChsvcMenuItem.Text = "Choose Voice"
        '
        'SavAsMenuItem
        '
        Me.SavAsMenuItem.BackColor = System.Drawing.Color.Blue
        Me.SavAsMenuItem.ForeColor = System.Drawing.SystemColors.ButtonFace
        Me.SavAsMenuItem.Name = "SavAsMenuItem"
        Me.SavAsMenuItem.Size = New System.Drawing.Size(148, 22)
        Me.SavAsMenuItem.Text = "Save Text As..."
        '
        'CloseToolStripMenuItem1
        '
        Me.CloseToolStripMenuItem1.BackColor = System.Drawing.Color.Blue
        Me.CloseToolStripMenuItem1.ForeColor = System.Drawing.SystemColors.ButtonFace
        Me.CloseToolStripMenuItem1.Name = "CloseToolStripMenuItem1"
        Me.CloseToolStripMenuItem1.Size = New System.Drawing.Size(148, 22)
        Me.CloseToolStripMenuItem1.Text = "Close"
        '
        'ToolStripMenuItem5
        '
        Me.ToolStripMenuItem5.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.WAVTOMP3ToolStripMenuItem})
        Me.ToolStripMenuItem5.ForeColor = System.Drawing.SystemColors.ButtonFace
        Me.ToolStripMenuItem5.Name = "ToolStripMenuItem5"
        Me.ToolStripMenuItem5.Size = New System.Drawing.Size(61, 20)
        Me.ToolStripMenuItem5.Text = "Convert"
        '
        'WAVTOMP3ToolStripMenuItem
        '
        Me.WAVTOMP3ToolStripMenuItem.BackColor = System.Drawing.Color.Blue
        Me.WAVTOMP3ToolStripMenuItem.ForeColor = System.Drawing.SystemColors.ButtonFace
        Me.WAVTOMP3ToolStripMenuItem.Name = "WAVTOMP3ToolStripMenuItem"
        Me.WAVTOMP3ToolStripMenuItem.Size = New System.Drawing.Size(138, 22)
        Me.WAVTOMP3ToolStripMenuItem.Text = "Wav to MP3"
        '
        'DskMainMenuItem
        '
        Me.DskMainMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ClrToolStripMenuItem, Me.clrslctdMenuItem, Me.cpyMenuItem, Me.PstToolStripMenuItem, Me.prntMenuItem, Me.PrntPrevwMenuItem, Me.slctallMenuItem, Me.UndoToolStripMenuItem})
        Me.DskMainMenuItem.ForeColor = System.Drawing.SystemColors.ButtonFace
        Me.DskMainMenuItem.Name = "DskMainMenuItem"
        Me.DskMainMenuItem.Size = New System.Drawing.Size(62, 20)
        Me.DskMainMenuItem.Text = "Desktop"
        '
        'ClrToolStripMenuItem
        '
        Me.ClrToolStripMenuItem.BackColor = System.Drawing.Color.Blue
        Me.ClrToolStripMenuItem.ForeColor = System.Drawing.SystemColors.ButtonFace
        Me.ClrToolStripMenuItem.Name = "ClrToolStripMenuItem"
        Me.ClrToolStripMenuItem.Size = New System.Drawing.Size(148, 22)
        Me.ClrToolStripMenuItem.Text = "Clear"
        '
        'clrslctdMenuItem
        '
        Me.clrslctdMenuItem.BackColor = System.Drawing.Color.Blue
        Me.clrslctdMenuItem.ForeColor = System.Drawing.SystemColors.ButtonFace
        Me.clrslctdMenuItem.Name = "clrslctdMenuItem"
        Me.clrslctdMenuItem.Size = New System.Drawing.Size(148, 22)
        Me.clrslctdMenuItem.Text = "Clear Selected"
        '
        'cpyMenuItem
        '
        Me.cpyMenuItem.BackColor = System.Drawing.Color.Blue
        Me.cpyMenuItem.ForeColor = System.Drawing.SystemColors.ButtonFace
        Me.cpyMenuItem.Name = "cpyMenuItem"
        Me.cpyMenuItem.Size = New System.Drawing.Size(148, 22)
        Me.cpyMenuItem.Text = "Copy"
        '
        'PstToolStripMenuItem
        '
        Me.PstToolStripMenuItem.BackColor = System.Drawing.Color.Blue
        Me.PstToolStripMenuItem.ForeColor = System.Drawing.SystemColors.ButtonFace
        Me.PstToolStripMenuItem.Name = "PstToolStripMenuItem"
        Me.PstToolStripMenuItem.Size = New System.Drawing.Size(148, 22)
        Me.PstToolStripMenuItem.Text = "Paste"
        '
        'prntMenuItem
        '
        Me.prntMenuItem.BackColor = System.Drawing.Color.Blue
        Me.prntMenuItem.ForeColor = System.Drawing.SystemColors.ButtonFace
        Me.prntMenuItem.Name = "prntMenuItem"
        Me.prntMenuItem.Size = New System.Drawing.Size(148, 22)
        Me.prntMenuItem.Text = "Print"
        '
        'PrntPrevwMenuItem
        '
        Me.PrntPrevwMenuItem.BackColor = System.Drawing.Color.Blue
        Me.PrntPrevwMenuItem.ForeColor = System.Drawing.SystemColors.ButtonFace
        Me.PrntPrevwMenuItem.Name = "PrntPrevwMenuItem"
        Me.PrntPrevwMenuItem.Size = New System.Drawing.Size(148, 22)
        Me.PrntPrevwMenuItem.Text = "Print Preview"
        '
        'slctallMenuItem
        '
        Me.slctallMenuItem.BackColor = System.Drawing.Color.Blue
        Me.slctallMenuItem.ForeColor = System.Drawing.SystemColors.ButtonFace
        Me.slctallMenuItem.Name = "slctallMenuItem"
        Me.slctallMenuItem.Size = New System.Drawing.Size(148, 22)
        Me.slctallMenuItem.Text = "SelectAll"
        '
        'UndoToolStripMenuItem
        '
        Me.UndoToolStripMenuItem.BackColor = System.Drawing.Color.Blue
        Me.UndoToolStripMenuItem.ForeColor = System.Drawing.SystemColors.ButtonFace
        Me.UndoToolStripMenuItem.Name = "UndoToolStripMenuItem"
        Me.UndoToolStripMenuItem.Size = New System.Drawing.Size(148, 22)
        Me.UndoToolStripMenuItem.Text = "Undo"
        '
        'ToolStripMenuItem3
        '
        Me.ToolStripMenuItem3.BackColor = System.Drawing.Color.Blue
        Me.ToolStripMenuItem3.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.spkalltextMenuItem, Me.TxtSlctnMenuItem, Me.RepeatToolStripMenuItem})
        Me.ToolStripMenuItem3.ForeColor = System.Drawing.SystemColors.ButtonFace
        Me.ToolStripMenuItem3.Name = "ToolStripMenuItem3"
        Me.ToolStripMenuItem3.Size = New System.Drawing.Size(96, 20)
        Me.ToolStripMenuItem3.Text = "Desktop Speak"
        '
        'spkalltextMenuItem
        '
        Me.spkalltextMenuItem.BackColor = System.Drawing.Color.Blue
        Me.spkalltextMenuItem.ForeColor = System.Drawing.SystemColors.ButtonFace
        Me.spkalltextMenuItem.Name = "spkalltextMenuItem"
        Me.spkalltextMenuItem.Size = New System.Drawing.Size(147, 22)
        Me.spkalltextMenuItem.Text = " All Text"
        '
        'TxtSlctnMenuItem
        '
        Me.TxtSlctnMenuItem.BackColor = System.Drawing.Color.Blue
        Me.TxtSlctnMenuItem.ForeColor = System.Drawing.SystemColors.ButtonFace
        Me.TxtSlctnMenuItem.Name = "TxtSlctnMenuItem"
        Me.TxtSlctnMenuItem.Size = New System.Drawing.Size(147, 22)
        Me.TxtSlctnMenuItem.Text = "Text Selection"
        '
        'RepeatToolStripMenuItem
        '
        Me.RepeatToolStripMenuItem.BackColor = System.Drawing.Color.Blue
        Me.RepeatToolStripMenuItem.ForeColor = System.Drawing.SystemColors.ButtonFace
        Me.RepeatToolStripMenuItem.Name = "RepeatToolStripMenuItem"
        Me.RepeatToolStripMenuItem.Size = New System.Drawing.Size(147, 22)
        Me.RepeatToolStripMenuItem.Text = "Repeat"
        '
        'ToolStripMenuItem2
        '
        Me.ToolStripMenuItem2.BackColor = System.Drawing.Color.Blue
        Me.ToolStripMenuItem2.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.RecordToolStripMenuItem})
        Me.ToolStripMenuItem2.ForeColor = System.Drawing.SystemColors.ButtonFace
        Me.ToolStripMenuItem2.Name = "ToolStripMenuItem2"
        Me.ToolStripMenuItem2.Size = New System.Drawing.Size(56, 20)
        Me.ToolStripMenuItem2.Text = "Record"
        '
        'RecordToolStripMenuItem
        '
        Me.RecordToolStripMenuItem.BackColor = System.Drawing.Color.Blue
        Me.RecordToolStripMenuItem.ForeColor = System.Drawing.SystemColors.ButtonFace
        Me.RecordToolStripMenuItem.Name = "RecordToolStripMenuItem"
        Me.RecordToolStripMenuItem.Size = New System.Drawing.Size(135, 22)
        Me.RecordToolStripMenuItem.Text = "High Speed"
        '
        'ToolStripMenuItem4
        '
        Me.ToolStripMenuItem4.BackColor = System.Drawing.Color.Blue
        Me.ToolStripMenuItem4.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.plybktxtMenuItem, Me.WavFileMenuItem})
        Me.ToolStripMenuItem4.ForeColor = System.Drawing.SystemColors.ButtonFace
        Me.ToolStripMenuItem4.Name = "ToolStripMenuItem4"
        Me.ToolStripMenuItem4.Size = New System.Drawing.Size(66, 20)
        Me.ToolStripMenuItem4.Text = "Playback"
        '
        'plybktxtMenuItem
        '
        Me.plybktxtMenuItem.BackColor = System.Drawing.Color.Blue
        Me.plybktxtMenuItem.ForeColor = System.Drawing.SystemColors.ButtonFace
        Me.plybktxtMenuItem.Name = "plybktxtMenuItem"
        Me.plybktxtMenuItem.Size = New System.Drawing.Size(129, 22)
        Me.plybktxtMenuItem.Text = "Text File"
        '
        'WavFileMenuItem
        '
        Me.WavFileMenuItem.BackColor = System.Drawing.Color.Blue
        Me.WavFileMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.StpMenuItem})
        Me.WavFileMenuItem.ForeColor = System.Drawing.SystemColors.ButtonFace
        Me.WavFileMenuItem.Name = "WavFileMenuItem"
        Me.WavFileMenuItem.Size = New System.Drawing.Size(129, 22)
        Me.WavFileMenuItem.Text = "Sound File"
        '
        'StpMenuItem
        '
        Me.StpMenuItem.Name = "StpMenuItem"
        Me.StpMenuItem.Size = New System.Drawing.Size(98, 22)
        Me.StpMenuItem.Text = "Stop"
        '
        'spdButton
        '
        Me.spdButton.BackColor = System.Drawing.Color.Blue
        Me.spdButton.ForeColor = System.Drawing.SystemColors.ButtonFace
        Me.spdButton.Location = New System.Drawing.Point(429, 0)
        Me.spdButton.Name = "spdButton"
        Me.spdButton.Size = New System.Drawing.Size(75, 20)
        Me.spdButton.TabIndex = 360
        Me.spdButton.Text = "Speed Test"
        Me.spdButton.UseVisualStyleBackColor = False
        '
        'TrackBar1
        '
        Me.TrackBar1.AutoSize = False
        Me.TrackBar1.BackColor = System.Drawing.Color.Blue
        Me.TrackBar1.LargeChange = 2
        Me.TrackBar1.Location = New System.Drawing.Point(510, 0)
        Me.TrackBar1.MaximumSize = New System.Drawing.Size(325, 20)
        Me.TrackBar1.Name = "TrackBar1"
        Me.TrackBar1.Size = New System.Drawing.Size(325, 20)
        Me.TrackBar1.TabIndex = 359
        '
        'voicebox
        '
        Me.voicebox.Enabled = False
        Me.voicebox.Location = New System.Drawing.Point(97, 256)
        Me.voicebox.Name = "voicebox"
        Me.voicebox.Size = New System.Drawing.Size(1107, 20)
        Me.voicebox.TabIndex = 361
        Me.voicebox.Visible = False
        Me.voicebox.WordWrap = False
        '
        'Web1
        '
        Me.Web1.Location = New System.Drawing.Point(35, 462)
        Me.Web1.MinimumSize = New System.Drawing.Size(20, 20)
        Me.Web1.Name = "Web1"
        Me.Web1.ScriptErrorsSuppressed = True
        Me.Web1.Size = New System.Drawing.Size(1342, 149)
        Me.Web1.TabIndex = 3
        '
        'readtxtTime
        '
        Me.readtxtTime.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold)
        Me.readtxtTime.Location = New System.Drawing.Point(588, 177)
        Me.readtxtTime.Name = "readtxtTime"
        Me.readtxtTime.Size = New System.Drawing.Size(26, 20)
        Me.readtxtTime.TabIndex = 362
        Me.readtxtTime.Text = "0"
        Me.readtxtTime.Visible = False
        '
        'TextBox1
        '
        Me.TextBox1.Location = New System.Drawing.Point(339, 164)
        Me.TextBox1.Name = "TextBox1"
        Me.TextBox1.Size = New System.Drawing.Size(77, 20)
        Me.TextBox1.TabIndex = 363
        Me.TextBox1.Visible = False
        Me.TextBox1.WordWrap = False
        '
        'xtractit
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.Blue
        Me.ClientSize = New System.Drawing.Size(1403, 707)
        Me.Controls.Add(Me.TextBox1)
        Me.Controls.Add(Me.readtxtTime)
        Me.Controls.Add(Me.voicebox)
        Me.Controls.Add(Me.spdButton)
        Me.Controls.Add(Me.TrackBar1)
        Me.Controls.Add(Me.MenuStrip1)
        Me.Controls.Add(Me.spkslctdButton)
        Me.Controls.Add(Me.spkallButton)
        Me.Controls.Add(Me.Web1)
        Me.Controls.Add(Me.txtLode)
        Me.Controls.Add(Me.followCheckBox)
        Me.Controls.Add(Me.ImprButton)
        Me.Controls.Add(Me.Button3)
        Me.Controls.Add(Me.DtctButton)
        Me.Controls.Add(Me.Button1)
        Me.Controls.Add(Me.webgoBox)
        Me.Controls.Add(Me.RichTextBox1)
        Me.Controls.Add(Me.dsktpTextBox)
        Me.Controls.Add(Me.currentIEBox)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MainMenuStrip = Me.MenuStrip1
        Me.MaximizeBox = False
        Me.Name = "xtractit"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Import Web Page"
        Me.WindowState = System.Windows.Forms.FormWindowState.Maximized
        Me.ContextMenuStrip1.ResumeLayout(False)
        Me.MenuStrip1.ResumeLayout(False)
        Me.MenuStrip1.PerformLayout()
        CType(Me.TrackBar1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents webgoBox As System.Windows.Forms.TextBox
    Friend WithEvents Button1 As System.Windows.Forms.Button
    Friend WithEvents Web1 As System.Windows.Forms.WebBrowser
    Friend WithEvents DtctButton As System.Windows.Forms.Button
    Friend WithEvents Button3 As System.Windows.Forms.Button
    Friend WithEvents RichTextBox1 As System.Windows.Forms.RichTextBox
    Friend WithEvents dsktpTextBox As System.Windows.Forms.RichTextBox
    Friend WithEvents ImprButton As System.Windows.Forms.Button
    Friend WithEvents DetectIEtimer As System.Windows.Forms.Timer
    Friend WithEvents currentIEBox As System.Windows.Forms.TextBox
    Friend WithEvents followCheckBox As System.Windows.Forms.CheckBox
    Friend WithEvents lodeTimer As System.Windows.Forms.Timer
    Friend WithEvents txtLode As System.Windows.Forms.TextBox
    Friend WithEvents spkallButton As System.Windows.Forms.Button
    Friend WithEvents spkslctdButton As System.Windows.Forms.Button
    Friend WithEvents ContextMenuStrip1 As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents ClrmowseMenu As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ClrSlctnmowseMenu As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents CpyMowseMenu As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents PstMowseMenu As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents prntmowseMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents PrntPrevwMowsemenu As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents SpkAllMowseMenu As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents SpkSlctnMowseMenu As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents VoicesComboBox As System.Windows.Forms.ToolStripComboBox
    Friend WithEvents PrintDocument1 As System.Drawing.Printing.PrintDocument
    Friend WithEvents PrintDialog1 As System.Windows.Forms.PrintDialog
    Friend WithEvents MenuStrip1 As System.Windows.Forms.MenuStrip
    Friend WithEvents StrtStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents CloseToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ChsvcMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem5 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents WAVTOMP3ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents DskMainMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ClrToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents clrslctdMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents cpyMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents PstToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents prntMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents PrntPrevwMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents UndoToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem3 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents spkalltextMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents TxtSlctnMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents RepeatToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem2 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents RecordToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents SavAsMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem4 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents plybktxtMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents WavFileMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents StpMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents slctallMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents UndmowseMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents SaveFileDialog1 As System.Windows.Forms.SaveFileDialog
    Friend WithEvents spdButton As System.Windows.Forms.Button
    Private WithEvents TrackBar1 As System.Windows.Forms.TrackBar
    Friend WithEvents voicebox As System.Windows.Forms.TextBox
    Friend WithEvents readTimer As System.Windows.Forms.Timer
    Friend WithEvents readtxtTime As System.Windows.Forms.TextBox
    Friend WithEvents TextBox1 As System.Windows.Forms.TextBox

End Class
