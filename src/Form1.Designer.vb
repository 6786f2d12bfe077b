Partial Class Form1
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Form1))
        Me.voicebox = New System.Windows.Forms.TextBox()
        Me.readtxtTime = New System.Windows.Forms.TextBox()
        Me.readTimer = New System.Windows.Forms.Timer(Me.components)
        Me.ContextMenuStrip1 = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.ClrmowseMenu = New System.Windows.Forms.ToolStripMenuItem()
        Me.ClrSlctnmowseMenu = New System.Windows.Forms.ToolStripMenuItem()
        Me.CpyMowseMenu = New System.Windows.Forms.ToolStripMenuItem()
        Me.HdmowseMenu = New System.Windows.Forms.ToolStripMenuItem()
        Me.PstMowseMenu = New System.Windows.Forms.ToolStripMenuItem()
        Me.prntmowseMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.PrntPrevwMowsemenu = New System.Windows.Forms.ToolStripMenuItem()
        Me.ShwMowsMenu = New System.Windows.Forms.ToolStripMenuItem()
        Me.SpkAllMowseMenu = New System.Windows.Forms.ToolStripMenuItem()
        Me.SpkSlctnMowseMenu = New System.Windows.Forms.ToolStripMenuItem()
        Me.UndMowseMenu = New System.Windows.Forms.ToolStripMenuItem()
        Me.VoicesComboBox = New System.Windows.Forms.ToolStripComboBox()
        Me.TextBox1 = New System.Windows.Forms.TextBox()
        Me.MenuStrip1 = New System.Windows.Forms.MenuStrip()
        Me.StartToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ChoozMenItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.SavtxtMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.SavVoicMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.AutoStartMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ExitToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem5 = New System.Windows.Forms.ToolStripMenuItem()
        Me.WAVTOMP3ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.DskMainMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ClrToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.clrslctdMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.cpyMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.HdToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.PstToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.prntMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.PrntPrevwMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.sclctallMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ShwToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.UndoToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem3 = New System.Windows.Forms.ToolStripMenuItem()
        Me.spkalltextMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.TxtSlctnMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.RepeatToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.EbookMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.EbookReaderToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.pawsebookToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.WbpgImprtMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.WebPageToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem2 = New System.Windows.Forms.ToolStripMenuItem()
        Me.RcrdCombo = New System.Windows.Forms.ToolStripComboBox()
        Me.RecordToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem6 = New System.Windows.Forms.ToolStripMenuItem()
        Me.CrtMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem4 = New System.Windows.Forms.ToolStripMenuItem()
        Me.plybktxtMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.WavFileMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.StpMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.HelpToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.BuyNowToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.HlpMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.fcebookMenuItem7 = New System.Windows.Forms.ToolStripMenuItem()
        Me.UnlockToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.localregval = New System.Windows.Forms.TextBox()
        Me.ListBox1 = New System.Windows.Forms.ListBox()
        Me.txtTime = New System.Windows.Forms.TextBox()
        Me.Timer1 = New System.Windows.Forms.Timer(Me.components)
        Me.paidBox = New System.Windows.Forms.CheckBox()
        Me.dsktpTextBox = New System.Windows.Forms.RichTextBox()
        Me.pawsCheckBox = New System.Windows.Forms.CheckBox()
        Me.lodeTimer = New System.Windows.Forms.Timer(Me.components)
        Me.txtLode = New System.Windows.Forms.TextBox()
        Me.SaveFileDialog1 = New System.Windows.Forms.SaveFileDialog()
        Me.CheckBox1 = New System.Windows.Forms.CheckBox()
        Me.OpenFileDialog1 = New System.Windows.Forms.OpenFileDialog()
        Me.svdfileRichTextBox = New System.Windows.Forms.RichTextBox()
        Me.fllpathTextBox = New System.Windows.Forms.TextBox()
        Me.remindTimer = New System.Windows.Forms.Timer(Me.components)
        Me.rmndtxt = New System.Windows.Forms.TextBox()
        Me.chkappntmntsListBox = New System.Windows.Forms.ListBox()
        Me.RecipientTextBox = New System.Windows.Forms.TextBox()
        Me.sndrTextBox = New System.Windows.Forms.TextBox()
        Me.srvrhstTextBox = New System.Windows.Forms.TextBox()
        Me.psswrdTextBox = New System.Windows.Forms.TextBox()
        Me.usrTextBox = New System.Windows.Forms.TextBox()
        Me.rnngapsListBox = New System.Windows.Forms.ListBox()
        Me.PrintDocument1 = New System.Drawing.Printing.PrintDocument()
        Me.PrintDialog1 = New System.Windows.Forms.PrintDialog()
        Me.TrackBar1 = New System.Windows.Forms.TrackBar()
        Me.spdButton = New System.Windows.Forms.Button()
        Me.hiddnvoiceboxTextBox = New System.Windows.Forms.TextBox()
        Me.ToolStripMenuItem7 = New System.Windows.Forms.ToolStripMenuItem()
        Me.DsktopMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.TxtAreMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ColorDialog1 = New System.Windows.Forms.ColorDialog()
        Me.FontToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ContextMenuStrip1.SuspendLayout()
        Me.MenuStrip1.SuspendLayout()
        CType(Me.TrackBar1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'voicebox
        '
        Me.voicebox.Enabled = False
        Me.voicebox.Location = New System.Drawing.Point(51, 210)
        Me.voicebox.Name = "voicebox"
        Me.voicebox.Size = New System.Drawing.Size(77, 20)
        Me.voicebox.TabIndex = 176
        Me.voicebox.Visible = False
        Me.voicebox.WordWrap = False
        '
        'readtxtTime
        '
        Me.readtxtTime.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold)
        Me.readtxtTime.Location = New System.Drawing.Point(130, 173)
        Me.readtxtTime.Name = "readtxtTime"
        Me.readtxtTime.Size = New System.Drawing.Size(26, 20)
        Me.readtxtTime.TabIndex = 177
        Me.readtxtTime.Text = "0"
        Me.readtxtTime.Visible = False
        '
        'readTimer
        '
        Me.readTimer.Enabled = True
        Me.readTimer.Interval = 1000
        '
        'ContextMenuStrip1
        '
        Me.ContextMenuStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ClrmowseMenu, Me.ClrSlctnmowseMenu, Me.CpyMowseMenu, Me.HdmowseMenu, Me.PstMowseMenu, Me.prntmowseMenuItem, Me.PrntPrevwMowsemenu, Me.ShwMowsMenu, Me.SpkAllMowseMenu, Me.SpkSlctnMowseMenu, Me.UndMowseMenu, Me.VoicesComboBox})
        Me.ContextMenuStrip1.Name = "ContextMenuStrip1"
        Me.ContextMenuStrip1.Size = New System.Drawing.Size(240, 273)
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
        'HdmowseMenu
        '
        Me.HdmowseMenu.Name = "HdmowseMenu"
        Me.HdmowseMenu.Size = New System.Drawing.Size(239, 22)
        Me.HdmowseMenu.Text = "Hide"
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
        'ShwMowsMenu
        '
        Me.ShwMowsMenu.Name = "ShwMowsMenu"
        Me.ShwMowsMenu.Size = New System.Drawing.Size(239, 22)
        Me.ShwMowsMenu.Text = "Show"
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
        'UndMowseMenu
        '
        Me.UndMowseMenu.Name = "UndMowseMenu"
        Me.UndMowseMenu.Size = New System.Drawing.Size(239, 22)
        Me.UndMowseMenu.Text = "Undo"
        '
        'VoicesComboBox
        '
        Me.VoicesComboBox.BackColor = System.Drawing.Color.SteelBlue
        Me.VoicesComboBox.ForeColor = System.Drawing.SystemColors.ButtonHighlight
        Me.VoicesComboBox.Name = "VoicesComboBox"
        Me.VoicesComboBox.Size = New System.Drawing.Size(179, 23)
        Me.VoicesComboBox.Text = "Voices"
        '
        'TextBox1
        '
        Me.TextBox1.Location = New System.Drawing.Point(101, 147)
        Me.TextBox1.Name = "TextBox1"
        Me.TextBox1.Size = New System.Drawing.Size(77, 20)
        Me.TextBox1.TabIndex = 179
        Me.TextBox1.Visible = False
        Me.TextBox1.WordWrap = False
        '
        'MenuStrip1
        '
        Me.MenuStrip1.BackColor = System.Drawing.Color.Crimson
        Me.MenuStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.StartToolStripMenuItem, Me.ToolStripMenuItem7, Me.ToolStripMenuItem5, Me.DskMainMenuItem, Me.ToolStripMenuItem3, Me.EbookMenuItem, Me.WbpgImprtMenuItem, Me.ToolStripMenuItem2, Me.ToolStripMenuItem6, Me.ToolStripMenuItem4, Me.HelpToolStripMenuItem})
        Me.MenuStrip1.Location = New System.Drawing.Point(0, 0)
        Me.MenuStrip1.Name = "MenuStrip1"
        Me.MenuStrip1.Size = New System.Drawing.Size(1205, 24)
        Me.MenuStrip1.TabIndex = 180
        Me.MenuStrip1.Text = "MenuStrip1"
        '
        'StartToolStripMenuItem
        '
        Me.StartToolStripMenuItem.BackColor = System.Drawing.Color.Crimson
        Me.StartToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ChoozMenItem, Me.SavtxtMenuItem, Me.SavVoicMenuItem, Me.AutoStartMenuItem, Me.ExitToolStripMenuItem})
        Me.StartToolStripMenuItem.ForeColor = System.Drawing.SystemColors.ButtonFace
        Me.StartToolStripMenuItem.Name = "StartToolStripMenuItem"
        Me.StartToolStripMenuItem.Size = New System.Drawing.Size(43, 20)
        Me.StartToolStripMenuItem.Text = "Start"
        '
        'ChoozMenItem
        '
        Me.ChoozMenItem.BackColor = System.Drawing.Color.Crimson
        Me.ChoozMenItem.ForeColor = System.Drawing.SystemColors.ButtonFace
        Me.ChoozMenItem.Name = "ChoozMenItem"
        Me.ChoozMenItem.Size = New System.Drawing.Size(173, 22)
        Me.ChoozMenItem.Text = "Choose Voice"
        '
        'SavtxtMenuItem
        '
        Me.SavtxtMenuItem.BackColor = System.Drawing.Color.Crimson
        Me.SavtxtMenuItem.ForeColor = System.Drawing.SystemColors.ButtonFace
        Me.SavtxtMenuItem.Name = "SavtxtMenuItem"
        Me.SavtxtMenuItem.Size = New System.Drawing.Size(173, 22)
        Me.SavtxtMenuItem.Text = "Save Text As..."
        '
        'SavVoicMenuItem
        '
        Me.SavVoicMenuItem.BackColor = System.Drawing.Color.Crimson
        Me.SavVoicMenuItem.ForeColor = System.Drawing.SystemColors.ButtonFace
        Me.SavVoicMenuItem.Name = "SavVoicMenuItem"
        Me.SavVoicMenuItem.Size = New System.Drawing.Size(173, 22)
        Me.SavVoicMenuItem.Text = "Save Current Voice"
        '
        'AutoStartMenuItem
        '
        Me.AutoStartMenuItem.BackColor = System.Drawing.Color.Crimson
        Me.AutoStartMenuItem.ForeColor = System.Drawing.SystemColors.ButtonFace
        Me.AutoStartMenuItem.Name = "AutoStartMenuItem"
        Me.AutoStartMenuItem.Size = New System.Drawing.Size(173, 22)
        Me.AutoStartMenuItem.Text = "With Windows"
        '
        'ExitToolStripMenuItem
        '
        Me.ExitToolStripMenuItem.BackColor = System.Drawing.Color.Crimson
        Me.ExitToolStripMenuItem.ForeColor = System.Drawing.SystemColors.ButtonFace
        Me.ExitToolStripMenuItem.Name = "ExitToolStripMenuItem"
        Me.ExitToolStripMenuItem.Size = New System.Drawing.Size(173, 22)
        Me.ExitToolStripMenuItem.Text = "Exit"
        '
        'ToolStripMenuItem5
        '
        Me.ToolStripMenuItem5.BackColor = System.Drawing.Color.Crimson
        Me.ToolStripMenuItem5.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.WAVTOMP3ToolStripMenuItem})
        Me.ToolStripMenuItem5.ForeColor = System.Drawing.SystemColors.ButtonFace
        Me.ToolStripMenuItem5.Name = "ToolStripMenuItem5"
        Me.ToolStripMenuItem5.Size = New System.Drawing.Size(61, 20)
        Me.ToolStripMenuItem5.Text = "Convert"
        '
        'WAVTOMP3ToolStripMenuItem
        '
        Me.WAVTOMP3ToolStripMenuItem.BackColor = System.Drawing.Color.Crimson
        Me.WAVTOMP3ToolStripMenuItem.ForeColor = System.Drawing.SystemColors.ButtonFace
        Me.WAVTOMP3ToolStripMenuItem.Name = "WAVTOMP3ToolStripMenuItem"
        Me.WAVTOMP3ToolStripMenuItem.Size = New System.Drawing.Size(152, 22)
        Me.WAVTOMP3ToolStripMenuItem.Text = "Wav to MP3"
        '
        'DskMainMenuItem
        '
        Me.DskMainMenuItem.BackColor = System.Drawing.Color.Crimson
        Me.DskMainMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ClrToolStripMenuItem, Me.clrslctdMenuItem, Me.cpyMenuItem, Me.HdToolStripMenuItem, Me.PstToolStripMenuItem, Me.prntMenuItem, Me.PrntPrevwMenuItem, Me.sclctallMenuItem, Me.ShwToolStripMenuItem, Me.UndoToolStripMenuItem})
        Me.DskMainMenuItem.ForeColor = System.Drawing.SystemColors.ButtonFace
        Me.DskMainMenuItem.Name = "DskMainMenuItem"
        Me.DskMainMenuItem.Size = New System.Drawing.Size(62, 20)
        Me.DskMainMenuItem.Text = "Desktop"
        '
        'ClrToolStripMenuItem
        '
        Me.ClrToolStripMenuItem.BackColor = System.Drawing.Color.Crimson
        Me.ClrToolStripMenuItem.ForeColor = System.Drawing.SystemColors.ButtonFace
        Me.ClrToolStripMenuItem.Name = "ClrToolStripMenuItem"
        Me.ClrToolStripMenuItem.Size = New System.Drawing.Size(148, 22)
        Me.ClrToolStripMenuItem.Text = "Clear"
        '
        'clrslctdMenuItem
        '
        Me.clrslctdMenuItem.BackColor = System.Drawing.Color.Crimson
        Me.clrslctdMenuItem.ForeColor = System.Drawing.SystemColors.ButtonFace
        Me.clrslctdMenuItem.Name = "clrslctdMenuItem"
        Me.clrslctdMenuItem.Size = New System.Drawing.Size(148, 22)
        Me.clrslctdMenuItem.Text = "Clear Selected"
        '
        'cpyMenuItem
        '
        Me.cpyMenuItem.BackColor = System.Drawing.Color.Crimson
        Me.cpyMenuItem.ForeColor = System.Drawing.SystemColors.ButtonFace
        Me.cpyMenuItem.Name = "cpyMenuItem"
        Me.cpyMenuItem.Size = New System.Drawing.Size(148, 22)
        Me.cpyMenuItem.Text = "Copy"
        '
        'HdToolStripMenuItem
        '
        Me.HdToolStripMenuItem.BackColor = System.Drawing.Color.Crimson
        Me.HdToolStripMenuItem.ForeColor = System.Drawing.SystemColors.ButtonFace
        Me.HdToolStripMenuItem.Name = "HdToolStripMenuItem"
        Me.HdToolStripMenuItem.Size = New System.Drawing.Size(148, 22)
        Me.HdToolStripMenuItem.Text = "Hide"
        '
        'PstToolStripMenuItem
        '
        Me.PstToolStripMenuItem.BackColor = System.Drawing.Color.Crimson
        Me.PstToolStripMenuItem.ForeColor = System.Drawing.SystemColors.ButtonFace
        Me.PstToolStripMenuItem.Name = "PstToolStripMenuItem"
        Me.PstToolStripMenuItem.Size = New System.Drawing.Size(148, 22)
        Me.PstToolStripMenuItem.Text = "Paste"
        '
        'prntMenuItem
        '
        Me.prntMenuItem.BackColor = System.Drawing.Color.Crimson
        Me.prntMenuItem.ForeColor = System.Drawing.SystemColors.ButtonFace
        Me.prntMenuItem.Name = "prntMenuItem"
        Me.prntMenuItem.Size = New System.Drawing.Size(148, 22)
        Me.prntMenuItem.Text = "Print"
        '
        'PrntPrevwMenuItem
        '
        Me.PrntPrevwMenuItem.BackColor = System.Drawing.Color.Crimson
        Me.PrntPrevwMenuItem.ForeColor = System.Drawing.SystemColors.ButtonFace
        Me.PrntPrevwMenuItem.Name = "PrntPrevwMenuItem"
        Me.PrntPrevwMenuItem.Size = New System.Drawing.Size(148, 22)
        Me.PrntPrevwMenuItem.Text = "Print Preview"
        '
        'sclctallMenuItem
        '
        Me.sclctallMenuItem.BackColor = System.Drawing.Color.Crimson
        Me.sclctallMenuItem.ForeColor = System.Drawing.SystemColors.ButtonFace
        Me.sclctallMenuItem.Name = "sclctallMenuItem"
        Me.sclctallMenuItem.Size = New System.Drawing.Size(148, 22)
        Me.sclctallMenuItem.Text = "SelectAll"
        '
        'ShwToolStripMenuItem
        '
        Me.ShwToolStripMenuItem.BackColor = System.Drawing.Color.Crimson
        Me.ShwToolStripMenuItem.ForeColor = System.Drawing.SystemColors.ButtonFace
        Me.ShwToolStripMenuItem.Name = "ShwToolStripMenuItem"
        Me.ShwToolStripMenuItem.Size = New System.Drawing.Size(148, 22)
        Me.ShwToolStripMenuItem.Text = "Show"
        '
        'UndoToolStripMenuItem
        '
        Me.UndoToolStripMenuItem.BackColor = System.Drawing.Color.Crimson
        Me.UndoToolStripMenuItem.ForeColor = System.Drawing.SystemColors.ButtonFace
        Me.UndoToolStripMenuItem.Name = "UndoToolStripMenuItem"
        Me.UndoToolStripMenuItem.Size = New System.Drawing.Size(148, 22)
        Me.UndoToolStripMenuItem.Text = "Undo"
        '
        'ToolStripMenuItem3
        '
        Me.ToolStripMenuItem3.BackColor = System.Drawing.Color.Crimson
        Me.ToolStripMenuItem3.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.spkalltextMenuItem, Me.TxtSlctnMenuItem, Me.RepeatToolStripMenuItem})
        Me.ToolStripMenuItem3.ForeColor = System.Drawing.SystemColors.ButtonFace
        Me.ToolStripMenuItem3.Name = "ToolStripMenuItem3"
        Me.ToolStripMenuItem3.Size = New System.Drawing.Size(96, 20)
        Me.ToolStripMenuItem3.Text = "Desktop Speak"
        '
        'spkalltextMenuItem
        '
        Me.spkalltextMenuItem.BackColor = System.Drawing.Color.Crimson
        Me.spkalltextMenuItem.ForeColor = System.Drawing.SystemColors.ButtonFace
        Me.spkalltextMenuItem.Name = "spkalltextMenuItem"
        Me.spkalltextMenuItem.Size = New System.Drawing.Size(152, 22)
        Me.spkalltextMenuItem.Text = " All Text"
        '
        'TxtSlctnMenuItem
        '
        Me.TxtSlctnMenuItem.BackColor = System.Drawing.Color.Crimson
        Me.TxtSlctnMenuItem.ForeColor = System.Drawing.SystemColors.ButtonFace
        Me.TxtSlctnMenuItem.Name = "TxtSlctnMenuItem"
        Me.TxtSlctnMenuItem.Size = New System.Drawing.Size(152, 22)
        Me.TxtSlctnMenuItem.Text = "Text Selection"
        '
        'RepeatToolStripMenuItem
        '
        Me.RepeatToolStripMenuItem.BackColor = System.Drawing.Color.Crimson
        Me.RepeatToolStripMenuItem.ForeColor = System.Drawing.SystemColors.ButtonFace
        Me.RepeatToolStripMenuItem.Name = "RepeatToolStripMenuItem"
        Me.RepeatToolStripMenuItem.Size = New System.Drawing.Size(152, 22)
        Me.RepeatToolStripMenuItem.Text = "Repeat"
        '
        'EbookMenuItem
        '
        Me.EbookMenuItem.BackColor = System.Drawing.Color.Crimson
        Me.EbookMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.EbookReaderToolStripMenuItem, Me.pawsebookToolStripMenuItem})
        Me.EbookMenuItem.ForeColor = System.Drawing.SystemColors.ButtonFace
        Me.EbookMenuItem.Name = "EbookMenuItem"
        Me.EbookMenuItem.Size = New System.Drawing.Size(57, 20)
        Me.EbookMenuItem.Text = "E-Book"
        '
        'EbookReaderToolStripMenuItem
        '
        Me.EbookReaderToolStripMenuItem.BackColor = System.Drawing.Color.Crimson
        Me.EbookReaderToolStripMenuItem.ForeColor = System.Drawing.SystemColors.ButtonFace
        Me.EbookReaderToolStripMenuItem.Name = "EbookReaderToolStripMenuItem"
        Me.EbookReaderToolStripMenuItem.Size = New System.Drawing.Size(151, 22)
        Me.EbookReaderToolStripMenuItem.Text = "E-book Reader"
        '
        'pawsebookToolStripMenuItem
        '
        Me.pawsebookToolStripMenuItem.BackColor = System.Drawing.Color.Crimson
        Me.pawsebookToolStripMenuItem.ForeColor = System.Drawing.SystemColors.ButtonFace
        Me.pawsebookToolStripMenuItem.Name = "pawsebookToolStripMenuItem"
        Me.pawsebookToolStripMenuItem.Size = New System.Drawing.Size(151, 22)
        Me.pawsebookToolStripMenuItem.Text = "Pause"
        '
        'WbpgImprtMenuItem
        '
        Me.WbpgImprtMenuItem.BackColor = System.Drawing.Color.Crimson
        Me.WbpgImprtMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.WebPageToolStripMenuItem})
        Me.WbpgImprtMenuItem.ForeColor = System.Drawing.SystemColors.ButtonFace
        Me.WbpgImprtMenuItem.Name = "WbpgImprtMenuItem"
        Me.WbpgImprtMenuItem.Size = New System.Drawing.Size(55, 20)
        Me.WbpgImprtMenuItem.Text = "Import"
        '
        'WebPageToolStripMenuItem
        '
        Me.WebPageToolStripMenuItem.BackColor = System.Drawing.Color.Crimson
        Me.WebPageToolStripMenuItem.ForeColor = System.Drawing.SystemColors.ButtonFace
        Me.WebPageToolStripMenuItem.Name = "WebPageToolStripMenuItem"
        Me.WebPageToolStripMenuItem.Size = New System.Drawing.Size(152, 22)
        Me.WebPageToolStripMenuItem.Text = "Web Page..."
        '
        'ToolStripMenuItem2
        '
        Me.ToolStripMenuItem2.BackColor = System.Drawing.Color.Crimson
        Me.ToolStripMenuItem2.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.RcrdCombo, Me.RecordToolStripMenuItem})
        Me.ToolStripMenuItem2.ForeColor = System.Drawing.SystemColors.ButtonFace
        Me.ToolStripMenuItem2.Name = "ToolStripMenuItem2"
        Me.ToolStripMenuItem2.Size = New System.Drawing.Size(56, 20)
        Me.ToolStripMenuItem2.Text = "Record"
        '
        'RcrdCombo
        '
        Me.RcrdCombo.BackColor = System.Drawing.Color.Crimson
        Me.RcrdCombo.ForeColor = System.Drawing.SystemColors.ButtonFace
        Me.RcrdCombo.Items.AddRange(New Object() {"Off", "On"})
        Me.RcrdCombo.Name = "RcrdCombo"
        Me.RcrdCombo.Size = New System.Drawing.Size(92, 23)
        Me.RcrdCombo.Text = "Auto-Record"
        '
        'RecordToolStripMenuItem
        '
        Me.RecordToolStripMenuItem.BackColor = System.Drawing.Color.Crimson
        Me.RecordToolStripMenuItem.ForeColor = System.Drawing.SystemColors.ButtonFace
        Me.RecordToolStripMenuItem.Name = "RecordToolStripMenuItem"
        Me.RecordToolStripMenuItem.Size = New System.Drawing.Size(152, 22)
        Me.RecordToolStripMenuItem.Text = "High Speed"
        '
        'ToolStripMenuItem6
        '
        Me.ToolStripMenuItem6.BackColor = System.Drawing.Color.Crimson
        Me.ToolStripMenuItem6.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.CrtMenuItem})
        Me.ToolStripMenuItem6.ForeColor = System.Drawing.SystemColors.ButtonFace
        Me.ToolStripMenuItem6.Name = "ToolStripMenuItem6"
        Me.ToolStripMenuItem6.Size = New System.Drawing.Size(70, 20)
        Me.ToolStripMenuItem6.Text = "Reminder"
        '
        'CrtMenuItem
        '
        Me.CrtMenuItem.BackColor = System.Drawing.Color.Crimson
        Me.CrtMenuItem.ForeColor = System.Drawing.SystemColors.ButtonFace
        Me.CrtMenuItem.Name = "CrtMenuItem"
        Me.CrtMenuItem.Size = New System.Drawing.Size(108, 22)
        Me.CrtMenuItem.Text = "Create"
        '
        'ToolStripMenuItem4
        '
        Me.ToolStripMenuItem4.BackColor = System.Drawing.Color.Crimson
        Me.ToolStripMenuItem4.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.plybktxtMenuItem, Me.WavFileMenuItem})
        Me.ToolStripMenuItem4.ForeColor = System.Drawing.SystemColors.ButtonFace
        Me.ToolStripMenuItem4.Name = "ToolStripMenuItem4"
        Me.ToolStripMenuItem4.Size = New System.Drawing.Size(66, 20)
        Me.ToolStripMenuItem4.Text = "Playback"
        '
        'plybktxtMenuItem
        '
        Me.plybktxtMenuItem.BackColor = System.Drawing.Color.Crimson
        Me.plybktxtMenuItem.ForeColor = System.Drawing.SystemColors.ButtonFace
        Me.plybktxtMenuItem.Name = "plybktxtMenuItem"
        Me.plybktxtMenuItem.Size = New System.Drawing.Size(129, 22)
        Me.plybktxtMenuItem.Text = "Text File"
        '
        'WavFileMenuItem
        '
        Me.WavFileMenuItem.BackColor = System.Drawing.Color.Crimson
        Me.WavFileMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.StpMenuItem})
        Me.WavFileMenuItem.ForeColor = System.Drawing.SystemColors.ButtonFace
        Me.WavFileMenuItem.Name = "WavFileMenuItem"
        Me.WavFileMenuItem.Size = New System.Drawing.Size(129, 22)
        Me.WavFileMenuItem.Text = "Sound File"
        '
        'StpMenuItem
        '
        Me.StpMenuItem.BackColor = System.Drawing.Color.Crimson
        Me.StpMenuItem.Name = "StpMenuItem"
        Me.StpMenuItem.Size = New System.Drawing.Size(98, 22)
        Me.StpMenuItem.Text = "Stop"
        '
        'HelpToolStripMenuItem
        '
        Me.HelpToolStripMenuItem.BackColor = System.Drawing.Color.Crimson
        Me.HelpToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripMenuItem1, Me.BuyNowToolStripMenuItem, Me.HlpMenuItem, Me.fcebookMenuItem7, Me.UnlockToolStripMenuItem})
        Me.HelpToolStripMenuItem.ForeColor = System.Drawing.SystemColors.ButtonFace
        Me.HelpToolStripMenuItem.Name = "HelpToolStripMenuItem"
        Me.HelpToolStripMenuItem.Size = New System.Drawing.Size(44, 20)
        Me.HelpToolStripMenuItem.Text = "Help"
        '
        'ToolStripMenuItem1
        '
        Me.ToolStripMenuItem1.BackColor = System.Drawing.Color.Crimson
        Me.ToolStripMenuItem1.ForeColor = System.Drawing.SystemColors.ButtonFace
        Me.ToolStripMenuItem1.Name = "ToolStripMenuItem1"
        Me.ToolStripMenuItem1.Size = New System.Drawing.Size(170, 22)
        Me.ToolStripMenuItem1.Text = "About Clip Reader"
        '
        'BuyNowToolStripMenuItem
        '
        Me.BuyNowToolStripMenuItem.BackColor = System.Drawing.Color.Crimson
        Me.BuyNowToolStripMenuItem.ForeColor = System.Drawing.SystemColors.ButtonFace
        Me.BuyNowToolStripMenuItem.Name = "BuyNowToolStripMenuItem"
        Me.BuyNowToolStripMenuItem.Size = New System.Drawing.Size(170, 22)
        Me.BuyNowToolStripMenuItem.Text = "Buy Now"
        '
        'HlpMenuItem
        '
        Me.HlpMenuItem.BackColor = System.Drawing.Color.Crimson
        Me.HlpMenuItem.ForeColor = System.Drawing.SystemColors.ButtonFace
        Me.HlpMenuItem.Name = "HlpMenuItem"
        Me.HlpMenuItem.Size = New System.Drawing.Size(170, 22)
        Me.HlpMenuItem.Text = "Help"
        '
        'fcebookMenuItem7
        '
        Me.fcebookMenuItem7.BackColor = System.Drawing.Color.Crimson
        Me.fcebookMenuItem7.ForeColor = System.Drawing.SystemColors.ButtonFace
        Me.fcebookMenuItem7.Name = "fcebookMenuItem7"
        Me.fcebookMenuItem7.Size = New System.Drawing.Size(170, 22)
        Me.fcebookMenuItem7.Text = "Like on Facebook"
        '
        'UnlockToolStripMenuItem
        '
        Me.UnlockToolStripMenuItem.BackColor = System.Drawing.Color.Crimson
        Me.UnlockToolStripMenuItem.ForeColor = System.Drawing.SystemColors.ButtonFace
        Me.UnlockToolStripMenuItem.Name = "UnlockToolStripMenuItem"
        Me.UnlockToolStripMenuItem.Size = New System.Drawing.Size(170, 22)
        Me.UnlockToolStripMenuItem.Text = "Unlock"
        '
        'localregval
        '
        Me.localregval.Location = New System.Drawing.Point(476, 62)
        Me.localregval.Name = "localregval"
        Me.localregval.Size = New System.Drawing.Size(72, 20)
        Me.localregval.TabIndex = 181
        Me.localregval.Visible = False
        '
        'ListBox1
        '
        Me.ListBox1.FormattingEnabled = True
        Me.ListBox1.Location = New System.Drawing.Point(12, 445)
        Me.ListBox1.Name = "ListBox1"
        Me.ListBox1.Size = New System.Drawing.Size(106, 82)
        Me.ListBox1.TabIndex = 182
        Me.ListBox1.Visible = False
        '
        'txtTime
        '
        Me.txtTime.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold)
        Me.txtTime.Location = New System.Drawing.Point(290, 106)
        Me.txtTime.Name = "txtTime"
        Me.txtTime.Size = New System.Drawing.Size(26, 20)
        Me.txtTime.TabIndex = 183
        Me.txtTime.Text = "0"
        Me.txtTime.Visible = False
        '
        'Timer1
        '
        Me.Timer1.Enabled = True
        Me.Timer1.Interval = 1000
        '
        'paidBox
        '
        Me.paidBox.AutoSize = True
        Me.paidBox.Location = New System.Drawing.Point(413, 106)
        Me.paidBox.Name = "paidBox"
        Me.paidBox.Size = New System.Drawing.Size(64, 17)
        Me.paidBox.TabIndex = 184
        Me.paidBox.Text = "paidBox"
        Me.paidBox.UseVisualStyleBackColor = True
        Me.paidBox.Visible = False
        '
        'dsktpTextBox
        '
        Me.dsktpTextBox.BackColor = System.Drawing.Color.Indigo
        Me.dsktpTextBox.ContextMenuStrip = Me.ContextMenuStrip1
        Me.dsktpTextBox.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.25!)
        Me.dsktpTextBox.ForeColor = System.Drawing.SystemColors.ButtonFace
        Me.dsktpTextBox.Location = New System.Drawing.Point(31, 47)
        Me.dsktpTextBox.Name = "dsktpTextBox"
        Me.dsktpTextBox.Size = New System.Drawing.Size(682, 450)
        Me.dsktpTextBox.TabIndex = 185
        Me.dsktpTextBox.Text = ""
        Me.dsktpTextBox.Visible = False
        '
        'pawsCheckBox
        '
        Me.pawsCheckBox.AutoSize = True
        Me.pawsCheckBox.Location = New System.Drawing.Point(568, 239)
        Me.pawsCheckBox.Name = "pawsCheckBox"
        Me.pawsCheckBox.Size = New System.Drawing.Size(100, 17)
        Me.pawsCheckBox.TabIndex = 186
        Me.pawsCheckBox.Text = "pawsCheckBox"
        Me.pawsCheckBox.UseVisualStyleBackColor = True
        Me.pawsCheckBox.Visible = False
        '
        'lodeTimer
        '
        Me.lodeTimer.Enabled = True
        Me.lodeTimer.Interval = 1000
        '
        'txtLode
        '
        Me.txtLode.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold)
        Me.txtLode.Location = New System.Drawing.Point(398, 189)
        Me.txtLode.Name = "txtLode"
        Me.txtLode.Size = New System.Drawing.Size(26, 20)
        Me.txtLode.TabIndex = 189
        Me.txtLode.Text = "0"
        Me.txtLode.Visible = False
        '
        'CheckBox1
        '
        Me.CheckBox1.AutoSize = True
        Me.CheckBox1.Checked = True
        Me.CheckBox1.CheckState = System.Windows.Forms.CheckState.Checked
        Me.CheckBox1.Location = New System.Drawing.Point(586, 150)
        Me.CheckBox1.Name = "CheckBox1"
        Me.CheckBox1.Size = New System.Drawing.Size(81, 17)
        Me.CheckBox1.TabIndex = 190
        Me.CheckBox1.Text = "CheckBox1"
        Me.CheckBox1.UseVisualStyleBackColor = True
        Me.CheckBox1.Visible = False
        '
        'OpenFileDialog1
        '
        Me.OpenFileDialog1.FileName = "OpenFileDialog1"
        '
        'svdfileRichTextBox
        '
        Me.svdfileRichTextBox.ContextMenuStrip = Me.ContextMenuStrip1
        Me.svdfileRichTextBox.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.svdfileRichTextBox.Location = New System.Drawing.Point(35, 38)
        Me.svdfileRichTextBox.Name = "svdfileRichTextBox"
        Me.svdfileRichTextBox.Size = New System.Drawing.Size(682, 450)
        Me.svdfileRichTextBox.TabIndex = 191
        Me.svdfileRichTextBox.Text = ""
        Me.svdfileRichTextBox.Visible = False
        '
        'fllpathTextBox
        '
        Me.fllpathTextBox.Location = New System.Drawing.Point(51, 322)
        Me.fllpathTextBox.Name = "fllpathTextBox"
        Me.fllpathTextBox.Size = New System.Drawing.Size(616, 20)
        Me.fllpathTextBox.TabIndex = 192
        Me.fllpathTextBox.Visible = False
        '
        'remindTimer
        '
        Me.remindTimer.Enabled = True
        Me.remindTimer.Interval = 1000
        '
        'rmndtxt
        '
        Me.rmndtxt.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold)
        Me.rmndtxt.Location = New System.Drawing.Point(363, 253)
        Me.rmndtxt.Name = "rmndtxt"
        Me.rmndtxt.Size = New System.Drawing.Size(26, 20)
        Me.rmndtxt.TabIndex = 193
        Me.rmndtxt.Text = "0"
        Me.rmndtxt.Visible = False
        '
        'chkappntmntsListBox
        '
        Me.chkappntmntsListBox.FormattingEnabled = True
        Me.chkappntmntsListBox.Location = New System.Drawing.Point(204, 393)
        Me.chkappntmntsListBox.Name = "chkappntmntsListBox"
        Me.chkappntmntsListBox.Size = New System.Drawing.Size(239, 134)
        Me.chkappntmntsListBox.TabIndex = 194
        Me.chkappntmntsListBox.Visible = False
        '
        'RecipientTextBox
        '
        Me.RecipientTextBox.Location = New System.Drawing.Point(204, 262)
        Me.RecipientTextBox.Name = "RecipientTextBox"
        Me.RecipientTextBox.Size = New System.Drawing.Size(148, 20)
        Me.RecipientTextBox.TabIndex = 351
        Me.RecipientTextBox.Visible = False
        '
        'sndrTextBox
        '
        Me.sndrTextBox.Location = New System.Drawing.Point(204, 158)
        Me.sndrTextBox.Name = "sndrTextBox"
        Me.sndrTextBox.Size = New System.Drawing.Size(148, 20)
        Me.sndrTextBox.TabIndex = 350
        Me.sndrTextBox.Visible = False
        '
        'srvrhstTextBox
        '
        Me.srvrhstTextBox.Location = New System.Drawing.Point(204, 236)
        Me.srvrhstTextBox.Name = "srvrhstTextBox"
        Me.srvrhstTextBox.Size = New System.Drawing.Size(148, 20)
        Me.srvrhstTextBox.TabIndex = 349
        Me.srvrhstTextBox.Visible = False
        '
        'psswrdTextBox
        '
        Me.psswrdTextBox.Location = New System.Drawing.Point(204, 210)
        Me.psswrdTextBox.Name = "psswrdTextBox"
        Me.psswrdTextBox.Size = New System.Drawing.Size(148, 20)
        Me.psswrdTextBox.TabIndex = 348
        Me.psswrdTextBox.Visible = False
        '
        'usrTextBox
        '
        Me.usrTextBox.Location = New System.Drawing.Point(204, 184)
        Me.usrTextBox.Name = "usrTextBox"
        Me.usrTextBox.Size = New System.Drawing.Size(148, 20)
        Me.usrTextBox.TabIndex = 347
        Me.usrTextBox.Visible = False
        '
        'rnngapsListBox
        '
        Me.rnngapsListBox.FormattingEnabled = True
        Me.rnngapsListBox.Location = New System.Drawing.Point(465, 381)
        Me.rnngapsListBox.Name = "rnngapsListBox"
        Me.rnngapsListBox.Size = New System.Drawing.Size(239, 134)
        Me.rnngapsListBox.TabIndex = 352
        Me.rnngapsListBox.Visible = False
        '
        'PrintDialog1
        '
        Me.PrintDialog1.UseEXDialog = True
        '
        'TrackBar1
        '
        Me.TrackBar1.AutoSize = False
        Me.TrackBar1.BackColor = System.Drawing.Color.Crimson
        Me.TrackBar1.LargeChange = 2
        Me.TrackBar1.Location = New System.Drawing.Point(784, 4)
        Me.TrackBar1.MaximumSize = New System.Drawing.Size(325, 20)
        Me.TrackBar1.Name = "TrackBar1"
        Me.TrackBar1.Size = New System.Drawing.Size(325, 20)
        Me.TrackBar1.TabIndex = 353
        '
        'spdButton
        '
        Me.spdButton.BackColor = System.Drawing.Color.Crimson
        Me.spdButton.ForeColor = System.Drawing.SystemColors.ButtonFace
        Me.spdButton.Location = New System.Drawing.Point(703, 3)
        Me.spdButton.Name = "spdButton"
        Me.spdButton.Size = New System.Drawing.Size(75, 20)
        Me.spdButton.TabIndex = 354
        Me.spdButton.Text = "Speed Test"
        Me.spdButton.UseVisualStyleBackColor = False
        '
        'hiddnvoiceboxTextBox
        '
        Me.hiddnvoiceboxTextBox.Enabled = False
        Me.hiddnvoiceboxTextBox.Location = New System.Drawing.Point(12, 543)
        Me.hiddnvoiceboxTextBox.Name = "hiddnvoiceboxTextBox"
        Me.hiddnvoiceboxTextBox.Size = New System.Drawing.Size(1107, 20)
        Me.hiddnvoiceboxTextBox.TabIndex = 355
        Me.hiddnvoiceboxTextBox.Visible = False
        Me.hiddnvoiceboxTextBox.WordWrap = False
        '
        'ToolStripMenuItem7
        '
        Me.ToolStripMenuItem7.BackColor = System.Drawing.Color.Crimson
        Me.ToolStripMenuItem7.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.DsktopMenuItem, Me.TxtAreMenuItem, Me.FontToolStripMenuItem})
        Me.ToolStripMenuItem7.ForeColor = System.Drawing.Color.White
        Me.ToolStripMenuItem7.Name = "ToolStripMenuItem7"
        Me.ToolStripMenuItem7.Size = New System.Drawing.Size(53, 20)
        Me.ToolStripMenuItem7.Text = "Colors"
        '
        'DsktopMenuItem
        '
        Me.DsktopMenuItem.BackColor = System.Drawing.Color.Crimson
        Me.DsktopMenuItem.ForeColor = System.Drawing.Color.White
        Me.DsktopMenuItem.Name = "DsktopMenuItem"
        Me.DsktopMenuItem.Size = New System.Drawing.Size(152, 22)
        Me.DsktopMenuItem.Text = "Desktop"
        '
        'TxtAreMenuItem
        '
        Me.TxtAreMenuItem.BackColor = System.Drawing.Color.Crimson
        Me.TxtAreMenuItem.ForeColor = System.Drawing.Color.White
        Me.TxtAreMenuItem.Name = "TxtAreMenuItem"
        Me.TxtAreMenuItem.Size = New System.Drawing.Size(152, 22)
        Me.TxtAreMenuItem.Text = "Text Area"
        '
        'FontToolStripMenuItem
        '
        Me.FontToolStripMenuItem.BackColor = System.Drawing.Color.Crimson
        Me.FontToolStripMenuItem.ForeColor = System.Drawing.SystemColors.ButtonFace
        Me.FontToolStripMenuItem.Name = "FontToolStripMenuItem"
        Me.FontToolStripMenuItem.Size = New System.Drawing.Size(152, 22)
        Me.FontToolStripMenuItem.Text = "Font"
        '
        'Form1
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.BackColor = System.Drawing.Color.Purple
        Me.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.ClientSize = New System.Drawing.Size(1205, 587)
        Me.ContextMenuStrip = Me.ContextMenuStrip1
        Me.Controls.Add(Me.hiddnvoiceboxTextBox)
        Me.Controls.Add(Me.spdButton)
        Me.Controls.Add(Me.TrackBar1)
        Me.Controls.Add(Me.rnngapsListBox)
        Me.Controls.Add(Me.RecipientTextBox)
        Me.Controls.Add(Me.sndrTextBox)
        Me.Controls.Add(Me.srvrhstTextBox)
        Me.Controls.Add(Me.psswrdTextBox)
        Me.Controls.Add(Me.usrTextBox)
        Me.Controls.Add(Me.chkappntmntsListBox)
        Me.Controls.Add(Me.rmndtxt)
        Me.Controls.Add(Me.fllpathTextBox)
        Me.Controls.Add(Me.CheckBox1)
        Me.Controls.Add(Me.txtLode)
        Me.Controls.Add(Me.pawsCheckBox)
        Me.Controls.Add(Me.txtTime)
        Me.Controls.Add(Me.ListBox1)
        Me.Controls.Add(Me.localregval)
        Me.Controls.Add(Me.MenuStrip1)
        Me.Controls.Add(Me.TextBox1)
        Me.Controls.Add(Me.readtxtTime)
        Me.Controls.Add(Me.voicebox)
        Me.Controls.Add(Me.dsktpTextBox)
        Me.Controls.Add(Me.paidBox)
        Me.Controls.Add(Me.svdfileRichTextBox)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MainMenuStrip = Me.MenuStrip1
        Me.Name = "Form1"
        Me.SizeGripStyle = System.Windows.Forms.SizeGripStyle.Show
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Clip Reader"
        Me.WindowState = System.Windows.Forms.FormWindowState.Maximized
        Me.ContextMenuStrip1.ResumeLayout(False)
        Me.MenuStrip1.ResumeLayout(False)
        Me.MenuStrip1.PerformLayout()
        CType(Me.TrackBar1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

End Class
