Partial Class Form1
    Inherits System.Windows.Forms.Form

    'NOTA: la procedura che segue è richiesta da Progettazione Windows Form
    'Può essere modificata in Progettazione Windows Form.  
    'Non modificarla mediante l'editor del codice.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Form1))
        Me.MenuStrip1 = New System.Windows.Forms.MenuStrip()
        Me.menuFile = New System.Windows.Forms.ToolStripMenuItem()
        Me.menuPrint = New System.Windows.Forms.ToolStripMenuItem()
        Me.toolStripSeparator2 = New System.Windows.Forms.ToolStripSeparator()
        Me.menuExit = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolsMenu = New System.Windows.Forms.ToolStripMenuItem()
        Me.menuLanguage = New System.Windows.Forms.ToolStripMenuItem()
        Me.DeToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.FrToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.EnToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ItToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.menuUpdate = New System.Windows.Forms.ToolStripMenuItem()
        Me.menuHelp = New System.Windows.Forms.ToolStripMenuItem()
        Me.menuContents = New System.Windows.Forms.ToolStripMenuItem()
        Me.toolStripSeparator5 = New System.Windows.Forms.ToolStripSeparator()
        Me.ToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.AboutToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.BackgroundRead = New System.ComponentModel.BackgroundWorker()
        Me.BackgroundSyncro = New System.ComponentModel.BackgroundWorker()
        Me.BackgroundMonitor = New System.ComponentModel.BackgroundWorker()
        Me.Timer1 = New System.Windows.Forms.Timer(Me.components)
        Me.ProgressBar1 = New System.Windows.Forms.ProgressBar()
        Me.PanelProgressbar = New System.Windows.Forms.Panel()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.ButtonSyncro = New System.Windows.Forms.Button()
        Me.ButtonRead = New System.Windows.Forms.Button()
        Me.StatusStrip1 = New System.Windows.Forms.StatusStrip()
        Me.ToolOperator = New System.Windows.Forms.ToolStripStatusLabel()
        Me.ToolSignal = New System.Windows.Forms.ToolStripStatusLabel()
        Me.ToolSIM = New System.Windows.Forms.ToolStripStatusLabel()
        Me.ToolBattery = New System.Windows.Forms.ToolStripStatusLabel()
        Me.Toolcredit = New System.Windows.Forms.ToolStripStatusLabel()
        Me.ToolAlert = New System.Windows.Forms.ToolStripStatusLabel()
        Me.BackgroundSaveFile = New System.ComponentModel.BackgroundWorker()
        Me.BackgroundLoadFile = New System.ComponentModel.BackgroundWorker()
        Me.SaveFileDialog1 = New System.Windows.Forms.SaveFileDialog()
        Me.OpenFileDialog1 = New System.Windows.Forms.OpenFileDialog()
        Me.PanelPrincipale = New System.Windows.Forms.Panel()
        Me.PanelComandi = New System.Windows.Forms.Panel()
        Me.TableLayoutPanel3 = New System.Windows.Forms.TableLayoutPanel()
        Me.PanelControlli = New System.Windows.Forms.Panel()
        Me.TabControl1 = New System.Windows.Forms.TabControl()
        Me.TabPage1 = New System.Windows.Forms.TabPage()
        Me.Panel2 = New System.Windows.Forms.Panel()
        Me.boxAdminlist = New System.Windows.Forms.Label()
        Me.NumberList1 = New smsbm21tab.NumberList()
        Me.PanelPassword = New System.Windows.Forms.Panel()
        Me.PictureBox6 = New System.Windows.Forms.PictureBox()
        Me.boxPassword = New System.Windows.Forms.Label()
        Me.labin1 = New System.Windows.Forms.Label()
        Me.PasswordTextbox1 = New smsbm21tab.PasswordTextbox()
        Me.PictureBox1 = New System.Windows.Forms.PictureBox()
        Me.TabPage2 = New System.Windows.Forms.TabPage()
        Me.CheckBoxCalibration = New System.Windows.Forms.CheckBox()
        Me.PanelTermostato = New System.Windows.Forms.Panel()
        Me.boxTermostato = New System.Windows.Forms.Label()
        Me.Panel5 = New System.Windows.Forms.Panel()
        Me.boxfrosttemp = New System.Windows.Forms.Label()
        Me.NumericFrost = New System.Windows.Forms.NumericUpDown()
        Me.LabelNumericFrost = New System.Windows.Forms.Label()
        Me.Panel3 = New System.Windows.Forms.Panel()
        Me.boxautotemp = New System.Windows.Forms.Label()
        Me.NumericAuto = New System.Windows.Forms.NumericUpDown()
        Me.LabelNumericAuto = New System.Windows.Forms.Label()
        Me.PictureBox4 = New System.Windows.Forms.PictureBox()
        Me.PictureBox2 = New System.Windows.Forms.PictureBox()
        Me.CheckNotify = New System.Windows.Forms.CheckBox()
        Me.PictureBox3 = New System.Windows.Forms.PictureBox()
        Me.CheckBoxAuto = New System.Windows.Forms.CheckBox()
        Me.CheckBoxFrost = New System.Windows.Forms.CheckBox()
        Me.Panel4 = New System.Windows.Forms.Panel()
        Me.boxTemperature = New System.Windows.Forms.Label()
        Me.TableLayoutPanel1 = New System.Windows.Forms.TableLayoutPanel()
        Me.PanelSensor2 = New System.Windows.Forms.Panel()
        Me.LabelTempExt = New System.Windows.Forms.Label()
        Me.boxExtsensor = New System.Windows.Forms.Label()
        Me.LabelTermExt = New System.Windows.Forms.Label()
        Me.Calibration2 = New System.Windows.Forms.NumericUpDown()
        Me.PanelSensor1 = New System.Windows.Forms.Panel()
        Me.LabelTermInt = New System.Windows.Forms.Label()
        Me.Calibration1 = New System.Windows.Forms.NumericUpDown()
        Me.LabelTempInt = New System.Windows.Forms.Label()
        Me.boxIntsensor = New System.Windows.Forms.Label()
        Me.ComboBoxTmode = New System.Windows.Forms.ComboBox()
        Me.Label24 = New System.Windows.Forms.Label()
        Me.TabPage3 = New System.Windows.Forms.TabPage()
        Me.Panel13 = New System.Windows.Forms.Panel()
        Me.labelpulsetext = New System.Windows.Forms.Label()
        Me.boxRingMode = New System.Windows.Forms.Label()
        Me.labelrelemode = New System.Windows.Forms.Label()
        Me.NumericPulseDelay = New System.Windows.Forms.NumericUpDown()
        Me.SmsTextboxPulse = New smsbm21tab.SmsTextbox()
        Me.labeldelay = New System.Windows.Forms.Label()
        Me.CheckBoxFeedback = New System.Windows.Forms.CheckBox()
        Me.ComboBoxRmode = New System.Windows.Forms.ComboBox()
        Me.PanelRing = New System.Windows.Forms.Panel()
        Me.boxRingList = New System.Windows.Forms.Label()
        Me.RingList1 = New smsbm21tab.RingList()
        Me.TabPage4 = New System.Windows.Forms.TabPage()
        Me.boxInput1 = New System.Windows.Forms.Label()
        Me.Panel10 = New System.Windows.Forms.Panel()
        Me.In2delay = New System.Windows.Forms.Label()
        Me.boxInput2 = New System.Windows.Forms.Label()
        Me.NumericIn2delay = New System.Windows.Forms.NumericUpDown()
        Me.PictureBox10 = New System.Windows.Forms.PictureBox()
        Me.Sms2close = New smsbm21tab.SmsTextbox()
        Me.In2opened = New System.Windows.Forms.Label()
        Me.Sms2open = New smsbm21tab.SmsTextbox()
        Me.PictureBox11 = New System.Windows.Forms.PictureBox()
        Me.In2closed = New System.Windows.Forms.Label()
        Me.PanelEventi = New System.Windows.Forms.Panel()
        Me.In1delay = New System.Windows.Forms.Label()
        Me.NumericIn1delay = New System.Windows.Forms.NumericUpDown()
        Me.PictureBox5 = New System.Windows.Forms.PictureBox()
        Me.Sms1close = New smsbm21tab.SmsTextbox()
        Me.In1opened = New System.Windows.Forms.Label()
        Me.Sms1open = New smsbm21tab.SmsTextbox()
        Me.PictureBox8 = New System.Windows.Forms.PictureBox()
        Me.In1closed = New System.Windows.Forms.Label()
        Me.TabPage5 = New System.Windows.Forms.TabPage()
        Me.Panel11 = New System.Windows.Forms.Panel()
        Me.labeload = New System.Windows.Forms.Label()
        Me.labelsave = New System.Windows.Forms.Label()
        Me.ButtonSave = New System.Windows.Forms.Button()
        Me.boxTools = New System.Windows.Forms.Label()
        Me.ButtonLoad = New System.Windows.Forms.Button()
        Me.labelreset = New System.Windows.Forms.Label()
        Me.ButtonFactory = New System.Windows.Forms.Button()
        Me.labelfactory = New System.Windows.Forms.Label()
        Me.ButtonReset = New System.Windows.Forms.Button()
        Me.Panel12 = New System.Windows.Forms.Panel()
        Me.labeltext = New System.Windows.Forms.Label()
        Me.PictureBox7 = New System.Windows.Forms.PictureBox()
        Me.Labelnumber = New System.Windows.Forms.Label()
        Me.boxCredit = New System.Windows.Forms.Label()
        Me.ComboBoxCmode = New System.Windows.Forms.ComboBox()
        Me.labelcredit = New System.Windows.Forms.Label()
        Me.TextBoxCreditNum = New System.Windows.Forms.TextBox()
        Me.TextBoxCreditText = New System.Windows.Forms.TextBox()
        Me.TabPage6 = New System.Windows.Forms.TabPage()
        Me.PanelSaving = New System.Windows.Forms.Panel()
        Me.LabelProgress = New System.Windows.Forms.Label()
        Me.TableLayoutPanel2 = New System.Windows.Forms.TableLayoutPanel()
        Me.RadioButton1 = New System.Windows.Forms.RadioButton()
        Me.RadioButton5 = New System.Windows.Forms.RadioButton()
        Me.RadioButton2 = New System.Windows.Forms.RadioButton()
        Me.RadioButton4 = New System.Windows.Forms.RadioButton()
        Me.RadioButton3 = New System.Windows.Forms.RadioButton()
        Me.PrintForm1 = New Microsoft.VisualBasic.PowerPacks.Printing.PrintForm(Me.components)
        Me.PrintDialog1 = New System.Windows.Forms.PrintDialog()
        Me.Timer2 = New System.Windows.Forms.Timer(Me.components)
        Me.MenuStrip1.SuspendLayout()
        Me.PanelProgressbar.SuspendLayout()
        Me.StatusStrip1.SuspendLayout()
        Me.PanelPrincipale.SuspendLayout()
        Me.PanelComandi.SuspendLayout()
        Me.TableLayoutPanel3.SuspendLayout()
        Me.PanelControlli.SuspendLayout()
        Me.TabControl1.SuspendLayout()
        Me.TabPage1.SuspendLayout()
        Me.Panel2.SuspendLayout()
        Me.PanelPassword.SuspendLayout()
        CType(Me.PictureBox6, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabPage2.SuspendLayout()
        Me.PanelTermostato.SuspendLayout()
        Me.Panel5.SuspendLayout()
        CType(Me.NumericFrost, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel3.SuspendLayout()
        CType(Me.NumericAuto, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox3, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel4.SuspendLayout()
        Me.TableLayoutPanel1.SuspendLayout()
        Me.PanelSensor2.SuspendLayout()
        CType(Me.Calibration2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PanelSensor1.SuspendLayout()
        CType(Me.Calibration1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabPage3.SuspendLayout()
        Me.Panel13.SuspendLayout()
        CType(Me.NumericPulseDelay, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PanelRing.SuspendLayout()
        Me.TabPage4.SuspendLayout()
        Me.Panel10.SuspendLayout()
        CType(Me.NumericIn2delay, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox10, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox11, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PanelEventi.SuspendLayout()
        CType(Me.NumericIn1delay, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox5, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox8, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabPage5.SuspendLayout()
        Me.Panel11.SuspendLayout()
        Me.Panel12.SuspendLayout()
        CType(Me.PictureBox7, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabPage6.SuspendLayout()
        Me.PanelSaving.SuspendLayout()
        Me.TableLayoutPanel2.SuspendLayout()
        Me.SuspendLayout()
        'MenuStrip1
        Me.MenuStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.menuFile, Me.ToolsMenu, Me.menuHelp})
        Me.MenuStrip1.Location = New System.Drawing.Point(0, 0)
        Me.MenuStrip1.Name = "MenuStrip1"
        Me.MenuStrip1.Size = New System.Drawing.Size(794, 24)
        Me.MenuStrip1.TabIndex = 12
        Me.MenuStrip1.Text = "MenuStrip1"
        'menuFile
        Me.menuFile.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.menuPrint, Me.toolStripSeparator2, Me.menuExit})
        Me.menuFile.Name = "menuFile"
        Me.menuFile.Size = New System.Drawing.Size(37, 20)
        Me.menuFile.Text = "&File"
        'menuPrint
        Me.menuPrint.Image = CType(resources.GetObject("menuPrint.Image"), System.Drawing.Image)
        Me.menuPrint.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.menuPrint.Name = "menuPrint"
        Me.menuPrint.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.P), System.Windows.Forms.Keys)
        Me.menuPrint.Size = New System.Drawing.Size(140, 22)
        Me.menuPrint.Text = "&Print"
        'toolStripSeparator2
        Me.toolStripSeparator2.Name = "toolStripSeparator2"
        Me.toolStripSeparator2.Size = New System.Drawing.Size(137, 6)
        'menuExit
        Me.menuExit.Name = "menuExit"
        Me.menuExit.Size = New System.Drawing.Size(140, 22)
        Me.menuExit.Text = "E&xit"
        'ToolsMenu
        Me.ToolsMenu.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.menuLanguage, Me.menuUpdate})
        Me.ToolsMenu.Name = "ToolsMenu"
        Me.ToolsMenu.Size = New System.Drawing.Size(48, 20)
        Me.ToolsMenu.Text = "&Tools"
        'menuLanguage
        Me.menuLanguage.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.DeToolStripMenuItem, Me.FrToolStripMenuItem, Me.EnToolStripMenuItem, Me.ItToolStripMenuItem})
        Me.menuLanguage.Image = My.Resources.Resources.locate
        Me.menuLanguage.Name = "menuLanguage"
        Me.menuLanguage.Size = New System.Drawing.Size(163, 22)
        Me.menuLanguage.Text = "&Languages"
        'DeToolStripMenuItem
        Me.DeToolStripMenuItem.Image = My.Resources.Resources.Germany_Flag_icon
        Me.DeToolStripMenuItem.Name = "DeToolStripMenuItem"
        Me.DeToolStripMenuItem.Size = New System.Drawing.Size(117, 22)
        Me.DeToolStripMenuItem.Text = "Deutsch"
        'FrToolStripMenuItem
        Me.FrToolStripMenuItem.Image = My.Resources.Resources.France_Flag_icon
        Me.FrToolStripMenuItem.Name = "FrToolStripMenuItem"
        Me.FrToolStripMenuItem.ShowShortcutKeys = False
        Me.FrToolStripMenuItem.Size = New System.Drawing.Size(117, 22)
        Me.FrToolStripMenuItem.Text = "Français"
        'EnToolStripMenuItem
        Me.EnToolStripMenuItem.Image = My.Resources.Resources.United_Kingdom_flag_icon
        Me.EnToolStripMenuItem.Name = "EnToolStripMenuItem"
        Me.EnToolStripMenuItem.ShowShortcutKeys = False
        Me.EnToolStripMenuItem.Size = New System.Drawing.Size(117, 22)
        Me.EnToolStripMenuItem.Text = "English"
        'ItToolStripMenuItem
        Me.ItToolStripMenuItem.Checked = True
        Me.ItToolStripMenuItem.CheckState = System.Windows.Forms.CheckState.Checked
        Me.ItToolStripMenuItem.Image = My.Resources.Resources.Italy_Flag_icon
        Me.ItToolStripMenuItem.Name = "ItToolStripMenuItem"
        Me.ItToolStripMenuItem.ShowShortcutKeys = False
        Me.ItToolStripMenuItem.Size = New System.Drawing.Size(117, 22)
        Me.ItToolStripMenuItem.Text = "Italiano"
        'menuUpdate
        Me.menuUpdate.Name = "menuUpdate"
        Me.menuUpdate.Size = New System.Drawing.Size(163, 22)
        Me.menuUpdate.Text = "Firmware update"
        'menuHelp
        Me.menuHelp.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.menuContents, Me.toolStripSeparator5, Me.ToolStripMenuItem1, Me.AboutToolStripMenuItem})
        Me.menuHelp.Name = "menuHelp"
        Me.menuHelp.Size = New System.Drawing.Size(44, 20)
        Me.menuHelp.Text = "&Help"
        'menuContents
        Me.menuContents.Name = "menuContents"
        Me.menuContents.Size = New System.Drawing.Size(171, 22)
        Me.menuContents.Text = "&Contents"
        'toolStripSeparator5
        Me.toolStripSeparator5.Name = "toolStripSeparator5"
        Me.toolStripSeparator5.Size = New System.Drawing.Size(168, 6)
        'ToolStripMenuItem1
        Me.ToolStripMenuItem1.Name = "ToolStripMenuItem1"
        Me.ToolStripMenuItem1.Size = New System.Drawing.Size(171, 22)
        Me.ToolStripMenuItem1.Text = "Check for Updates"
        'AboutToolStripMenuItem
        Me.AboutToolStripMenuItem.Name = "AboutToolStripMenuItem"
        Me.AboutToolStripMenuItem.Size = New System.Drawing.Size(171, 22)
        Me.AboutToolStripMenuItem.Text = "&About..."
        'BackgroundRead
        Me.BackgroundRead.WorkerReportsProgress = True
        Me.BackgroundRead.WorkerSupportsCancellation = True
        'BackgroundSyncro
        Me.BackgroundSyncro.WorkerReportsProgress = True
        Me.BackgroundSyncro.WorkerSupportsCancellation = True
        'Timer1
        Me.Timer1.Interval = 1500
        'ProgressBar1
        Me.ProgressBar1.Location = New System.Drawing.Point(19, 56)
        Me.ProgressBar1.Name = "ProgressBar1"
        Me.ProgressBar1.Size = New System.Drawing.Size(580, 26)
        Me.ProgressBar1.TabIndex = 48
        'PanelProgressbar
        Me.PanelProgressbar.BackColor = System.Drawing.Color.WhiteSmoke
        Me.PanelProgressbar.Controls.Add(Me.Label4)
        Me.PanelProgressbar.Controls.Add(Me.Label3)
        Me.PanelProgressbar.Controls.Add(Me.Label2)
        Me.PanelProgressbar.Controls.Add(Me.Label1)
        Me.PanelProgressbar.Controls.Add(Me.ButtonSyncro)
        Me.PanelProgressbar.Controls.Add(Me.ButtonRead)
        Me.PanelProgressbar.Controls.Add(Me.StatusStrip1)
        Me.PanelProgressbar.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.PanelProgressbar.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Me.PanelProgressbar.Location = New System.Drawing.Point(0, 456)
        Me.PanelProgressbar.Name = "PanelProgressbar"
        Me.PanelProgressbar.Padding = New System.Windows.Forms.Padding(10, 15, 10, 15)
        Me.PanelProgressbar.Size = New System.Drawing.Size(794, 88)
        Me.PanelProgressbar.TabIndex = 49
        'Label4
        Me.Label4.AutoSize = True
        Me.Label4.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.Location = New System.Drawing.Point(186, 67)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(97, 12)
        Me.Label4.TabIndex = 71
        Me.Label4.Text = "                                              "
        'Label3
        Me.Label3.AutoSize = True
        Me.Label3.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.Location = New System.Drawing.Point(155, 67)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(23, 12)
        Me.Label3.TabIndex = 70
        Me.Label3.Text = "FW:"
        'Label2
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.Location = New System.Drawing.Point(50, 67)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(97, 12)
        Me.Label2.TabIndex = 69
        Me.Label2.Text = "                                              "
        'Label1
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(13, 67)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(29, 12)
        Me.Label1.TabIndex = 68
        Me.Label1.Text = "IMEI:"
        'ButtonSyncro
        Me.ButtonSyncro.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.ButtonSyncro.FlatAppearance.BorderSize = 3
        Me.ButtonSyncro.Image = My.Resources.Resources.gsmsave
        Me.ButtonSyncro.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.ButtonSyncro.Location = New System.Drawing.Point(655, 20)
        Me.ButtonSyncro.Name = "ButtonSyncro"
        Me.ButtonSyncro.Size = New System.Drawing.Size(124, 48)
        Me.ButtonSyncro.TabIndex = 61
        Me.ButtonSyncro.Text = "Update"
        Me.ButtonSyncro.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.ButtonSyncro.UseVisualStyleBackColor = True
        'ButtonRead
        Me.ButtonRead.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.ButtonRead.FlatAppearance.BorderSize = 3
        Me.ButtonRead.Image = My.Resources.Resources.gsmsave2
        Me.ButtonRead.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.ButtonRead.Location = New System.Drawing.Point(501, 20)
        Me.ButtonRead.Name = "ButtonRead"
        Me.ButtonRead.Size = New System.Drawing.Size(124, 48)
        Me.ButtonRead.TabIndex = 60
        Me.ButtonRead.Text = "Reload"
        Me.ButtonRead.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.ButtonRead.UseVisualStyleBackColor = True
        'StatusStrip1
        Me.StatusStrip1.AutoSize = False
        Me.StatusStrip1.BackColor = System.Drawing.Color.WhiteSmoke
        Me.StatusStrip1.Dock = System.Windows.Forms.DockStyle.None
        Me.StatusStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolOperator, Me.ToolSignal, Me.ToolSIM, Me.ToolBattery, Me.Toolcredit, Me.ToolAlert})
        Me.StatusStrip1.Location = New System.Drawing.Point(3, 20)
        Me.StatusStrip1.Name = "StatusStrip1"
        Me.StatusStrip1.Size = New System.Drawing.Size(495, 37)
        Me.StatusStrip1.SizingGrip = False
        Me.StatusStrip1.TabIndex = 54
        Me.StatusStrip1.Text = "StatusStrip1"
        'ToolOperator
        Me.ToolOperator.Image = My.Resources.Resources.transmit_error
        Me.ToolOperator.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.ToolOperator.Margin = New System.Windows.Forms.Padding(10, 3, 0, 2)
        Me.ToolOperator.Name = "ToolOperator"
        Me.ToolOperator.Size = New System.Drawing.Size(32, 32)
        'ToolSignal
        Me.ToolSignal.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.ToolSignal.Image = My.Resources.Resources.signal0
        Me.ToolSignal.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.ToolSignal.Margin = New System.Windows.Forms.Padding(5, 3, 5, 2)
        Me.ToolSignal.Name = "ToolSignal"
        Me.ToolSignal.Size = New System.Drawing.Size(32, 32)
        'ToolSIM
        Me.ToolSIM.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.ToolSIM.Image = My.Resources.Resources.card_chip_silver
        Me.ToolSIM.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.ToolSIM.Margin = New System.Windows.Forms.Padding(5, 3, 0, 2)
        Me.ToolSIM.Name = "ToolSIM"
        Me.ToolSIM.Size = New System.Drawing.Size(32, 32)
        'ToolBattery
        Me.ToolBattery.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.ToolBattery.Enabled = False
        Me.ToolBattery.Image = My.Resources.Resources.battery
        Me.ToolBattery.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.ToolBattery.Margin = New System.Windows.Forms.Padding(5, 3, 0, 2)
        Me.ToolBattery.Name = "ToolBattery"
        Me.ToolBattery.Size = New System.Drawing.Size(32, 32)
        'Toolcredit
        Me.Toolcredit.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Toolcredit.Image = My.Resources.Resources.money
        Me.Toolcredit.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.Toolcredit.Margin = New System.Windows.Forms.Padding(5, 3, 0, 2)
        Me.Toolcredit.Name = "Toolcredit"
        Me.Toolcredit.Size = New System.Drawing.Size(60, 32)
        Me.Toolcredit.Text = "0.0"
        Me.Toolcredit.Visible = False
        'ToolAlert
        Me.ToolAlert.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold)
        Me.ToolAlert.Image = My.Resources.Resources._error
        Me.ToolAlert.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.ToolAlert.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.ToolAlert.Margin = New System.Windows.Forms.Padding(5, 3, 0, 2)
        Me.ToolAlert.Name = "ToolAlert"
        Me.ToolAlert.Size = New System.Drawing.Size(32, 32)
        'BackgroundSaveFile
        Me.BackgroundSaveFile.WorkerReportsProgress = True
        Me.BackgroundSaveFile.WorkerSupportsCancellation = True
        'BackgroundLoadFile
        Me.BackgroundLoadFile.WorkerReportsProgress = True
        Me.BackgroundLoadFile.WorkerSupportsCancellation = True
        'OpenFileDialog1
        Me.OpenFileDialog1.FileName = "OpenFileDialog1"
        'PanelPrincipale
        Me.PanelPrincipale.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.PanelPrincipale.Controls.Add(Me.PanelComandi)
        Me.PanelPrincipale.Controls.Add(Me.PanelProgressbar)
        Me.PanelPrincipale.Dock = System.Windows.Forms.DockStyle.Fill
        Me.PanelPrincipale.Location = New System.Drawing.Point(0, 24)
        Me.PanelPrincipale.Name = "PanelPrincipale"
        Me.PanelPrincipale.Size = New System.Drawing.Size(794, 544)
        Me.PanelPrincipale.TabIndex = 55
        'PanelComandi
        Me.PanelComandi.BackColor = System.Drawing.Color.DimGray
        Me.PanelComandi.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.PanelComandi.Controls.Add(Me.TableLayoutPanel3)
        Me.PanelComandi.Dock = System.Windows.Forms.DockStyle.Fill
        Me.PanelComandi.Location = New System.Drawing.Point(0, 0)
        Me.PanelComandi.Name = "PanelComandi"
        Me.PanelComandi.Size = New System.Drawing.Size(794, 456)
        Me.PanelComandi.TabIndex = 56
        'TableLayoutPanel3
        Me.TableLayoutPanel3.BackColor = System.Drawing.Color.WhiteSmoke
        Me.TableLayoutPanel3.ColumnCount = 2
        Me.TableLayoutPanel3.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle())
        Me.TableLayoutPanel3.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle())
        Me.TableLayoutPanel3.Controls.Add(Me.PanelControlli, 1, 0)
        Me.TableLayoutPanel3.Controls.Add(Me.TableLayoutPanel2, 0, 0)
        Me.TableLayoutPanel3.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TableLayoutPanel3.Location = New System.Drawing.Point(0, 0)
        Me.TableLayoutPanel3.Name = "TableLayoutPanel3"
        Me.TableLayoutPanel3.Padding = New System.Windows.Forms.Padding(0, 5, 10, 0)
        Me.TableLayoutPanel3.RowCount = 1
        Me.TableLayoutPanel3.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TableLayoutPanel3.Size = New System.Drawing.Size(794, 456)
        Me.TableLayoutPanel3.TabIndex = 68
        'PanelControlli
        Me.PanelControlli.BackColor = System.Drawing.Color.DimGray
        Me.PanelControlli.Controls.Add(Me.TabControl1)
        Me.PanelControlli.Dock = System.Windows.Forms.DockStyle.Fill
        Me.PanelControlli.Location = New System.Drawing.Point(155, 8)
        Me.PanelControlli.Name = "PanelControlli"
        Me.PanelControlli.Padding = New System.Windows.Forms.Padding(0, 10, 10, 0)
        Me.PanelControlli.Size = New System.Drawing.Size(642, 445)
        Me.PanelControlli.TabIndex = 56
        'TabControl1
        Me.TabControl1.Alignment = System.Windows.Forms.TabAlignment.Left
        Me.TabControl1.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TabControl1.Appearance = System.Windows.Forms.TabAppearance.Buttons
        Me.TabControl1.Controls.Add(Me.TabPage1)
        Me.TabControl1.Controls.Add(Me.TabPage2)
        Me.TabControl1.Controls.Add(Me.TabPage3)
        Me.TabControl1.Controls.Add(Me.TabPage4)
        Me.TabControl1.Controls.Add(Me.TabPage5)
        Me.TabControl1.Controls.Add(Me.TabPage6)
        Me.TabControl1.ItemSize = New System.Drawing.Size(0, 1)
        Me.TabControl1.Location = New System.Drawing.Point(-20, -5)
        Me.TabControl1.Multiline = True
        Me.TabControl1.Name = "TabControl1"
        Me.TabControl1.SelectedIndex = 0
        Me.TabControl1.Size = New System.Drawing.Size(667, 455)
        Me.TabControl1.SizeMode = System.Windows.Forms.TabSizeMode.Fixed
        Me.TabControl1.TabIndex = 0
        Me.TabControl1.TabStop = False
        'TabPage1
        Me.TabPage1.BackColor = System.Drawing.Color.White
        Me.TabPage1.CausesValidation = False
        Me.TabPage1.Controls.Add(Me.Panel2)
        Me.TabPage1.Controls.Add(Me.PanelPassword)
        Me.TabPage1.ImageIndex = 0
        Me.TabPage1.Location = New System.Drawing.Point(19, 4)
        Me.TabPage1.Name = "TabPage1"
        Me.TabPage1.Size = New System.Drawing.Size(644, 447)
        Me.TabPage1.TabIndex = 0
        Me.TabPage1.ToolTipText = "Settings"
        'Panel2
        Me.Panel2.BackColor = System.Drawing.SystemColors.Control
        Me.Panel2.Controls.Add(Me.boxAdminlist)
        Me.Panel2.Controls.Add(Me.NumberList1)
        Me.Panel2.Location = New System.Drawing.Point(12, 180)
        Me.Panel2.Margin = New System.Windows.Forms.Padding(3, 3, 3, 14)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(616, 252)
        Me.Panel2.TabIndex = 68
        'boxAdminlist
        Me.boxAdminlist.BackColor = System.Drawing.SystemColors.MenuHighlight
        Me.boxAdminlist.Dock = System.Windows.Forms.DockStyle.Top
        Me.boxAdminlist.Font = New System.Drawing.Font("Tahoma", 14.25!)
        Me.boxAdminlist.ForeColor = System.Drawing.Color.White
        Me.boxAdminlist.Location = New System.Drawing.Point(0, 0)
        Me.boxAdminlist.Name = "boxAdminlist"
        Me.boxAdminlist.Padding = New System.Windows.Forms.Padding(10, 0, 0, 0)
        Me.boxAdminlist.Size = New System.Drawing.Size(616, 29)
        Me.boxAdminlist.TabIndex = 66
        Me.boxAdminlist.Text = "Administrators' list for all alarm inputs"
        Me.boxAdminlist.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        'NumberList1
        Me.NumberList1.AutoSize = True
        Me.NumberList1.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.NumberList1.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.NumberList1.Location = New System.Drawing.Point(115, 40)
        Me.NumberList1.Margin = New System.Windows.Forms.Padding(4)
        Me.NumberList1.Name = "NumberList1"
        Me.NumberList1.Size = New System.Drawing.Size(387, 193)
        Me.NumberList1.TabIndex = 2
        'PanelPassword
        Me.PanelPassword.BackColor = System.Drawing.SystemColors.Control
        Me.PanelPassword.Controls.Add(Me.PictureBox6)
        Me.PanelPassword.Controls.Add(Me.boxPassword)
        Me.PanelPassword.Controls.Add(Me.labin1)
        Me.PanelPassword.Controls.Add(Me.PasswordTextbox1)
        Me.PanelPassword.Controls.Add(Me.PictureBox1)
        Me.PanelPassword.Location = New System.Drawing.Point(12, 4)
        Me.PanelPassword.Margin = New System.Windows.Forms.Padding(3, 3, 3, 11)
        Me.PanelPassword.Name = "PanelPassword"
        Me.PanelPassword.Size = New System.Drawing.Size(616, 162)
        Me.PanelPassword.TabIndex = 67
        'PictureBox6
        Me.PictureBox6.Image = My.Resources.Resources.info_rhombus
        Me.PictureBox6.Location = New System.Drawing.Point(159, 68)
        Me.PictureBox6.Name = "PictureBox6"
        Me.PictureBox6.Size = New System.Drawing.Size(32, 32)
        Me.PictureBox6.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.PictureBox6.TabIndex = 65
        Me.PictureBox6.TabStop = False
        'boxPassword
        Me.boxPassword.BackColor = System.Drawing.SystemColors.MenuHighlight
        Me.boxPassword.Dock = System.Windows.Forms.DockStyle.Top
        Me.boxPassword.Font = New System.Drawing.Font("Tahoma", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.boxPassword.ForeColor = System.Drawing.Color.Ivory
        Me.boxPassword.Location = New System.Drawing.Point(0, 0)
        Me.boxPassword.Name = "boxPassword"
        Me.boxPassword.Padding = New System.Windows.Forms.Padding(10, 0, 0, 0)
        Me.boxPassword.Size = New System.Drawing.Size(616, 29)
        Me.boxPassword.TabIndex = 66
        Me.boxPassword.Text = "System password"
        Me.boxPassword.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        'labin1
        Me.labin1.AutoSize = True
        Me.labin1.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labin1.Location = New System.Drawing.Point(194, 76)
        Me.labin1.Name = "labin1"
        Me.labin1.Size = New System.Drawing.Size(340, 13)
        Me.labin1.TabIndex = 56
        Me.labin1.Text = "Alphanumeric password is permitted. It is ""case sensitive""."
        'PasswordTextbox1
        Me.PasswordTextbox1.Font = New System.Drawing.Font("Arial", 20.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.PasswordTextbox1.Location = New System.Drawing.Point(71, 65)
        Me.PasswordTextbox1.MaxLength = 4
        Me.PasswordTextbox1.Name = "PasswordTextbox1"
        Me.PasswordTextbox1.Size = New System.Drawing.Size(72, 39)
        Me.PasswordTextbox1.TabIndex = 54
        Me.PasswordTextbox1.Text = "0000"
        Me.PasswordTextbox1.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        'PictureBox1
        Me.PictureBox1.Image = My.Resources.Resources.change_password
        Me.PictureBox1.Location = New System.Drawing.Point(33, 68)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(32, 32)
        Me.PictureBox1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.PictureBox1.TabIndex = 55
        Me.PictureBox1.TabStop = False
        'TabPage2
        Me.TabPage2.BackColor = System.Drawing.Color.WhiteSmoke
        Me.TabPage2.Controls.Add(Me.CheckBoxCalibration)
        Me.TabPage2.Controls.Add(Me.PanelTermostato)
        Me.TabPage2.Controls.Add(Me.Panel4)
        Me.TabPage2.ImageIndex = 1
        Me.TabPage2.Location = New System.Drawing.Point(19, 4)
        Me.TabPage2.Name = "TabPage2"
        Me.TabPage2.Size = New System.Drawing.Size(644, 447)
        Me.TabPage2.TabIndex = 1
        Me.TabPage2.ToolTipText = "Thermostat"
        'CheckBoxCalibration
        Me.CheckBoxCalibration.Appearance = System.Windows.Forms.Appearance.Button
        Me.CheckBoxCalibration.AutoSize = True
        Me.CheckBoxCalibration.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Me.CheckBoxCalibration.Location = New System.Drawing.Point(322, 207)
        Me.CheckBoxCalibration.Name = "CheckBoxCalibration"
        Me.CheckBoxCalibration.Size = New System.Drawing.Size(78, 23)
        Me.CheckBoxCalibration.TabIndex = 64
        Me.CheckBoxCalibration.Text = "Calibration"
        Me.CheckBoxCalibration.UseVisualStyleBackColor = True
        'PanelTermostato
        Me.PanelTermostato.BackColor = System.Drawing.SystemColors.Control
        Me.PanelTermostato.Controls.Add(Me.boxTermostato)
        Me.PanelTermostato.Controls.Add(Me.Panel5)
        Me.PanelTermostato.Controls.Add(Me.Panel3)
        Me.PanelTermostato.Controls.Add(Me.PictureBox4)
        Me.PanelTermostato.Controls.Add(Me.PictureBox2)
        Me.PanelTermostato.Controls.Add(Me.CheckNotify)
        Me.PanelTermostato.Controls.Add(Me.PictureBox3)
        Me.PanelTermostato.Controls.Add(Me.CheckBoxAuto)
        Me.PanelTermostato.Controls.Add(Me.CheckBoxFrost)
        Me.PanelTermostato.Location = New System.Drawing.Point(13, 252)
        Me.PanelTermostato.Margin = New System.Windows.Forms.Padding(3, 3, 3, 14)
        Me.PanelTermostato.Name = "PanelTermostato"
        Me.PanelTermostato.Size = New System.Drawing.Size(615, 183)
        Me.PanelTermostato.TabIndex = 69
        'boxTermostato
        Me.boxTermostato.BackColor = System.Drawing.SystemColors.MenuHighlight
        Me.boxTermostato.Dock = System.Windows.Forms.DockStyle.Top
        Me.boxTermostato.Font = New System.Drawing.Font("Tahoma", 14.25!)
        Me.boxTermostato.ForeColor = System.Drawing.Color.White
        Me.boxTermostato.Location = New System.Drawing.Point(0, 0)
        Me.boxTermostato.Name = "boxTermostato"
        Me.boxTermostato.Padding = New System.Windows.Forms.Padding(10, 0, 0, 0)
        Me.boxTermostato.Size = New System.Drawing.Size(615, 29)
        Me.boxTermostato.TabIndex = 66
        Me.boxTermostato.Text = "Thermostat"
        Me.boxTermostato.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        'Panel5
        Me.Panel5.BackColor = System.Drawing.Color.Black
        Me.Panel5.Controls.Add(Me.boxfrosttemp)
        Me.Panel5.Controls.Add(Me.NumericFrost)
        Me.Panel5.Controls.Add(Me.LabelNumericFrost)
        Me.Panel5.Location = New System.Drawing.Point(458, 41)
        Me.Panel5.Name = "Panel5"
        Me.Panel5.Size = New System.Drawing.Size(142, 72)
        Me.Panel5.TabIndex = 69
        'boxfrosttemp
        Me.boxfrosttemp.BackColor = System.Drawing.SystemColors.MenuHighlight
        Me.boxfrosttemp.Dock = System.Windows.Forms.DockStyle.Top
        Me.boxfrosttemp.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.boxfrosttemp.ForeColor = System.Drawing.Color.White
        Me.boxfrosttemp.Location = New System.Drawing.Point(0, 0)
        Me.boxfrosttemp.Name = "boxfrosttemp"
        Me.boxfrosttemp.Size = New System.Drawing.Size(142, 23)
        Me.boxfrosttemp.TabIndex = 5
        Me.boxfrosttemp.Text = "Frost"
        Me.boxfrosttemp.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        'NumericFrost
        Me.NumericFrost.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.NumericFrost.Font = New System.Drawing.Font("Microsoft Sans Serif", 18.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.NumericFrost.Location = New System.Drawing.Point(19, 28)
        Me.NumericFrost.Maximum = New Decimal(New Integer() {48, 0, 0, 0})
        Me.NumericFrost.Minimum = New Decimal(New Integer() {1, 0, 0, 0})
        Me.NumericFrost.Name = "NumericFrost"
        Me.NumericFrost.Size = New System.Drawing.Size(63, 31)
        Me.NumericFrost.TabIndex = 11
        Me.NumericFrost.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.NumericFrost.UpDownAlign = System.Windows.Forms.LeftRightAlignment.Left
        Me.NumericFrost.Value = New Decimal(New Integer() {20, 0, 0, 0})
        'LabelNumericFrost
        Me.LabelNumericFrost.BackColor = System.Drawing.Color.White
        Me.LabelNumericFrost.Font = New System.Drawing.Font("Microsoft Sans Serif", 18.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelNumericFrost.Location = New System.Drawing.Point(19, 28)
        Me.LabelNumericFrost.Name = "LabelNumericFrost"
        Me.LabelNumericFrost.Size = New System.Drawing.Size(102, 36)
        Me.LabelNumericFrost.TabIndex = 6
        Me.LabelNumericFrost.Text = "°C"
        Me.LabelNumericFrost.TextAlign = System.Drawing.ContentAlignment.TopRight
        'Panel3
        Me.Panel3.BackColor = System.Drawing.Color.Black
        Me.Panel3.Controls.Add(Me.boxautotemp)
        Me.Panel3.Controls.Add(Me.NumericAuto)
        Me.Panel3.Controls.Add(Me.LabelNumericAuto)
        Me.Panel3.Location = New System.Drawing.Point(290, 41)
        Me.Panel3.Name = "Panel3"
        Me.Panel3.Size = New System.Drawing.Size(142, 72)
        Me.Panel3.TabIndex = 68
        'boxautotemp
        Me.boxautotemp.BackColor = System.Drawing.SystemColors.MenuHighlight
        Me.boxautotemp.Dock = System.Windows.Forms.DockStyle.Top
        Me.boxautotemp.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.boxautotemp.ForeColor = System.Drawing.Color.White
        Me.boxautotemp.Location = New System.Drawing.Point(0, 0)
        Me.boxautotemp.Name = "boxautotemp"
        Me.boxautotemp.Size = New System.Drawing.Size(142, 23)
        Me.boxautotemp.TabIndex = 5
        Me.boxautotemp.Text = "Automatic"
        Me.boxautotemp.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        'NumericAuto
        Me.NumericAuto.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.NumericAuto.Font = New System.Drawing.Font("Microsoft Sans Serif", 18.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.NumericAuto.Location = New System.Drawing.Point(19, 28)
        Me.NumericAuto.Maximum = New Decimal(New Integer() {48, 0, 0, 0})
        Me.NumericAuto.Minimum = New Decimal(New Integer() {1, 0, 0, 0})
        Me.NumericAuto.Name = "NumericAuto"
        Me.NumericAuto.Size = New System.Drawing.Size(63, 31)
        Me.NumericAuto.TabIndex = 11
        Me.NumericAuto.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.NumericAuto.UpDownAlign = System.Windows.Forms.LeftRightAlignment.Left
        Me.NumericAuto.Value = New Decimal(New Integer() {20, 0, 0, 0})
        'LabelNumericAuto
        Me.LabelNumericAuto.BackColor = System.Drawing.Color.White
        Me.LabelNumericAuto.Font = New System.Drawing.Font("Microsoft Sans Serif", 18.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelNumericAuto.Location = New System.Drawing.Point(19, 28)
        Me.LabelNumericAuto.Name = "LabelNumericAuto"
        Me.LabelNumericAuto.Size = New System.Drawing.Size(102, 36)
        Me.LabelNumericAuto.TabIndex = 6
        Me.LabelNumericAuto.Text = "°C"
        Me.LabelNumericAuto.TextAlign = System.Drawing.ContentAlignment.TopRight
        'PictureBox4
        Me.PictureBox4.Image = My.Resources.Resources.phoneinput
        Me.PictureBox4.Location = New System.Drawing.Point(12, 131)
        Me.PictureBox4.Name = "PictureBox4"
        Me.PictureBox4.Size = New System.Drawing.Size(32, 32)
        Me.PictureBox4.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.PictureBox4.TabIndex = 67
        Me.PictureBox4.TabStop = False
        'PictureBox2
        Me.PictureBox2.Image = My.Resources.Resources.hot
        Me.PictureBox2.Location = New System.Drawing.Point(12, 35)
        Me.PictureBox2.Name = "PictureBox2"
        Me.PictureBox2.Size = New System.Drawing.Size(32, 32)
        Me.PictureBox2.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.PictureBox2.TabIndex = 8
        Me.PictureBox2.TabStop = False
        'CheckNotify
        Me.CheckNotify.AutoSize = True
        Me.CheckNotify.Enabled = False
        Me.CheckNotify.FlatAppearance.CheckedBackColor = System.Drawing.Color.Black
        Me.CheckNotify.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Me.CheckNotify.Location = New System.Drawing.Point(47, 139)
        Me.CheckNotify.Name = "CheckNotify"
        Me.CheckNotify.Size = New System.Drawing.Size(410, 17)
        Me.CheckNotify.TabIndex = 15
        Me.CheckNotify.Text = "Notifys by SMS every 15 min. when Tambient is minor respect Tfrost"
        Me.CheckNotify.UseVisualStyleBackColor = False
        'PictureBox3
        Me.PictureBox3.Image = My.Resources.Resources.cold
        Me.PictureBox3.Location = New System.Drawing.Point(12, 83)
        Me.PictureBox3.Name = "PictureBox3"
        Me.PictureBox3.Size = New System.Drawing.Size(32, 32)
        Me.PictureBox3.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.PictureBox3.TabIndex = 9
        Me.PictureBox3.TabStop = False
        'CheckBoxAuto
        Me.CheckBoxAuto.AutoSize = True
        Me.CheckBoxAuto.FlatAppearance.CheckedBackColor = System.Drawing.Color.Black
        Me.CheckBoxAuto.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Me.CheckBoxAuto.Location = New System.Drawing.Point(47, 43)
        Me.CheckBoxAuto.Name = "CheckBoxAuto"
        Me.CheckBoxAuto.Size = New System.Drawing.Size(133, 17)
        Me.CheckBoxAuto.TabIndex = 3
        Me.CheckBoxAuto.Text = "Automatic enabled"
        'CheckBoxFrost
        Me.CheckBoxFrost.AutoSize = True
        Me.CheckBoxFrost.FlatAppearance.CheckedBackColor = System.Drawing.Color.Black
        Me.CheckBoxFrost.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Me.CheckBoxFrost.Location = New System.Drawing.Point(47, 91)
        Me.CheckBoxFrost.Name = "CheckBoxFrost"
        Me.CheckBoxFrost.Size = New System.Drawing.Size(103, 17)
        Me.CheckBoxFrost.TabIndex = 7
        Me.CheckBoxFrost.Text = "Frost enabled"
        'Panel4
        Me.Panel4.BackColor = System.Drawing.SystemColors.Control
        Me.Panel4.Controls.Add(Me.boxTemperature)
        Me.Panel4.Controls.Add(Me.TableLayoutPanel1)
        Me.Panel4.Controls.Add(Me.ComboBoxTmode)
        Me.Panel4.Controls.Add(Me.Label24)
        Me.Panel4.Location = New System.Drawing.Point(13, 4)
        Me.Panel4.Margin = New System.Windows.Forms.Padding(3, 3, 3, 11)
        Me.Panel4.Name = "Panel4"
        Me.Panel4.Size = New System.Drawing.Size(616, 234)
        Me.Panel4.TabIndex = 68
        'boxTemperature
        Me.boxTemperature.BackColor = System.Drawing.SystemColors.MenuHighlight
        Me.boxTemperature.Dock = System.Windows.Forms.DockStyle.Top
        Me.boxTemperature.Font = New System.Drawing.Font("Tahoma", 14.25!)
        Me.boxTemperature.ForeColor = System.Drawing.Color.White
        Me.boxTemperature.Location = New System.Drawing.Point(0, 0)
        Me.boxTemperature.Name = "boxTemperature"
        Me.boxTemperature.Padding = New System.Windows.Forms.Padding(10, 0, 0, 0)
        Me.boxTemperature.Size = New System.Drawing.Size(616, 29)
        Me.boxTemperature.TabIndex = 66
        Me.boxTemperature.Text = "Temperature sensors"
        Me.boxTemperature.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        'TableLayoutPanel1
        Me.TableLayoutPanel1.ColumnCount = 2
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.TableLayoutPanel1.Controls.Add(Me.PanelSensor2, 1, 0)
        Me.TableLayoutPanel1.Controls.Add(Me.PanelSensor1, 0, 0)
        Me.TableLayoutPanel1.Location = New System.Drawing.Point(6, 81)
        Me.TableLayoutPanel1.Name = "TableLayoutPanel1"
        Me.TableLayoutPanel1.RowCount = 1
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle())
        Me.TableLayoutPanel1.Size = New System.Drawing.Size(602, 147)
        Me.TableLayoutPanel1.TabIndex = 0
        'PanelSensor2
        Me.PanelSensor2.BackColor = System.Drawing.Color.Black
        Me.PanelSensor2.Controls.Add(Me.LabelTempExt)
        Me.PanelSensor2.Controls.Add(Me.boxExtsensor)
        Me.PanelSensor2.Controls.Add(Me.LabelTermExt)
        Me.PanelSensor2.Controls.Add(Me.Calibration2)
        Me.PanelSensor2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.PanelSensor2.Location = New System.Drawing.Point(304, 3)
        Me.PanelSensor2.Name = "PanelSensor2"
        Me.PanelSensor2.Size = New System.Drawing.Size(295, 141)
        Me.PanelSensor2.TabIndex = 67
        'LabelTempExt
        Me.LabelTempExt.Font = New System.Drawing.Font("Microsoft Sans Serif", 36.0!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelTempExt.ForeColor = System.Drawing.Color.WhiteSmoke
        Me.LabelTempExt.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.LabelTempExt.Location = New System.Drawing.Point(0, 38)
        Me.LabelTempExt.Name = "LabelTempExt"
        Me.LabelTempExt.Size = New System.Drawing.Size(295, 64)
        Me.LabelTempExt.TabIndex = 18
        Me.LabelTempExt.Text = "888.8°C"
        Me.LabelTempExt.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        'boxExtsensor
        Me.boxExtsensor.BackColor = System.Drawing.SystemColors.MenuHighlight
        Me.boxExtsensor.Dock = System.Windows.Forms.DockStyle.Top
        Me.boxExtsensor.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.boxExtsensor.ForeColor = System.Drawing.Color.White
        Me.boxExtsensor.Location = New System.Drawing.Point(0, 0)
        Me.boxExtsensor.Name = "boxExtsensor"
        Me.boxExtsensor.Size = New System.Drawing.Size(295, 23)
        Me.boxExtsensor.TabIndex = 17
        Me.boxExtsensor.Text = "External sensor"
        Me.boxExtsensor.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        'LabelTermExt
        Me.LabelTermExt.AutoSize = True
        Me.LabelTermExt.BackColor = System.Drawing.Color.Red
        Me.LabelTermExt.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelTermExt.Location = New System.Drawing.Point(3, 125)
        Me.LabelTermExt.Name = "LabelTermExt"
        Me.LabelTermExt.Size = New System.Drawing.Size(119, 13)
        Me.LabelTermExt.TabIndex = 16
        Me.LabelTermExt.Text = "Thermostat external"
        'Calibration2
        Me.Calibration2.BackColor = System.Drawing.Color.Black
        Me.Calibration2.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.Calibration2.Enabled = False
        Me.Calibration2.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Calibration2.ForeColor = System.Drawing.Color.White
        Me.Calibration2.Location = New System.Drawing.Point(238, 120)
        Me.Calibration2.Maximum = New Decimal(New Integer() {127, 0, 0, 0})
        Me.Calibration2.Minimum = New Decimal(New Integer() {127, 0, 0, -2147483648})
        Me.Calibration2.Name = "Calibration2"
        Me.Calibration2.Size = New System.Drawing.Size(54, 18)
        Me.Calibration2.TabIndex = 14
        Me.Calibration2.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.Calibration2.Visible = False
        'PanelSensor1
        Me.PanelSensor1.BackColor = System.Drawing.Color.Black
        Me.PanelSensor1.Controls.Add(Me.LabelTermInt)
        Me.PanelSensor1.Controls.Add(Me.Calibration1)
        Me.PanelSensor1.Controls.Add(Me.LabelTempInt)
        Me.PanelSensor1.Controls.Add(Me.boxIntsensor)
        Me.PanelSensor1.Location = New System.Drawing.Point(3, 3)
        Me.PanelSensor1.Name = "PanelSensor1"
        Me.PanelSensor1.Size = New System.Drawing.Size(276, 141)
        Me.PanelSensor1.TabIndex = 66
        'LabelTermInt
        Me.LabelTermInt.AutoSize = True
        Me.LabelTermInt.BackColor = System.Drawing.Color.Red
        Me.LabelTermInt.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelTermInt.Location = New System.Drawing.Point(3, 125)
        Me.LabelTermInt.Name = "LabelTermInt"
        Me.LabelTermInt.Size = New System.Drawing.Size(116, 13)
        Me.LabelTermInt.TabIndex = 15
        Me.LabelTermInt.Text = "Thermostat internal"
        'Calibration1
        Me.Calibration1.BackColor = System.Drawing.Color.Black
        Me.Calibration1.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.Calibration1.Enabled = False
        Me.Calibration1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Calibration1.ForeColor = System.Drawing.Color.White
        Me.Calibration1.Location = New System.Drawing.Point(219, 120)
        Me.Calibration1.Maximum = New Decimal(New Integer() {127, 0, 0, 0})
        Me.Calibration1.Minimum = New Decimal(New Integer() {127, 0, 0, -2147483648})
        Me.Calibration1.Name = "Calibration1"
        Me.Calibration1.Size = New System.Drawing.Size(54, 18)
        Me.Calibration1.TabIndex = 14
        Me.Calibration1.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.Calibration1.Visible = False
        'LabelTempInt
        Me.LabelTempInt.Font = New System.Drawing.Font("Microsoft Sans Serif", 36.0!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelTempInt.ForeColor = System.Drawing.Color.WhiteSmoke
        Me.LabelTempInt.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.LabelTempInt.Location = New System.Drawing.Point(0, 38)
        Me.LabelTempInt.Name = "LabelTempInt"
        Me.LabelTempInt.Size = New System.Drawing.Size(276, 64)
        Me.LabelTempInt.TabIndex = 4
        Me.LabelTempInt.Text = "888.8°C"
        Me.LabelTempInt.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        'boxIntsensor
        Me.boxIntsensor.BackColor = System.Drawing.SystemColors.MenuHighlight
        Me.boxIntsensor.Dock = System.Windows.Forms.DockStyle.Top
        Me.boxIntsensor.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.boxIntsensor.ForeColor = System.Drawing.Color.White
        Me.boxIntsensor.Location = New System.Drawing.Point(0, 0)
        Me.boxIntsensor.Name = "boxIntsensor"
        Me.boxIntsensor.Size = New System.Drawing.Size(276, 23)
        Me.boxIntsensor.TabIndex = 5
        Me.boxIntsensor.Text = "Internal sensor"
        Me.boxIntsensor.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        'ComboBoxTmode
        Me.ComboBoxTmode.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBoxTmode.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Me.ComboBoxTmode.Items.AddRange(New Object() {"None", "Internal enabled"})
        Me.ComboBoxTmode.Location = New System.Drawing.Point(13, 46)
        Me.ComboBoxTmode.Name = "ComboBoxTmode"
        Me.ComboBoxTmode.Size = New System.Drawing.Size(261, 21)
        Me.ComboBoxTmode.TabIndex = 0
        'Label24
        Me.Label24.AutoSize = True
        Me.Label24.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Me.Label24.Location = New System.Drawing.Point(280, 49)
        Me.Label24.Name = "Label24"
        Me.Label24.Size = New System.Drawing.Size(90, 13)
        Me.Label24.TabIndex = 56
        Me.Label24.Text = "Mode (TMODE)"
        'TabPage3
        Me.TabPage3.AutoScroll = True
        Me.TabPage3.BackColor = System.Drawing.Color.WhiteSmoke
        Me.TabPage3.Controls.Add(Me.Panel13)
        Me.TabPage3.Controls.Add(Me.PanelRing)
        Me.TabPage3.ImageIndex = 2
        Me.TabPage3.Location = New System.Drawing.Point(19, 4)
        Me.TabPage3.Name = "TabPage3"
        Me.TabPage3.Size = New System.Drawing.Size(644, 447)
        Me.TabPage3.TabIndex = 2
        Me.TabPage3.ToolTipText = "Switch"
        'Panel13
        Me.Panel13.BackColor = System.Drawing.SystemColors.Control
        Me.Panel13.Controls.Add(Me.labelpulsetext)
        Me.Panel13.Controls.Add(Me.boxRingMode)
        Me.Panel13.Controls.Add(Me.labelrelemode)
        Me.Panel13.Controls.Add(Me.NumericPulseDelay)
        Me.Panel13.Controls.Add(Me.SmsTextboxPulse)
        Me.Panel13.Controls.Add(Me.labeldelay)
        Me.Panel13.Controls.Add(Me.CheckBoxFeedback)
        Me.Panel13.Controls.Add(Me.ComboBoxRmode)
        Me.Panel13.Location = New System.Drawing.Point(12, 4)
        Me.Panel13.Margin = New System.Windows.Forms.Padding(3, 3, 3, 11)
        Me.Panel13.Name = "Panel13"
        Me.Panel13.Size = New System.Drawing.Size(616, 128)
        Me.Panel13.TabIndex = 69
        'labelpulsetext
        Me.labelpulsetext.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Me.labelpulsetext.Location = New System.Drawing.Point(4, 79)
        Me.labelpulsetext.Name = "labelpulsetext"
        Me.labelpulsetext.Size = New System.Drawing.Size(166, 19)
        Me.labelpulsetext.TabIndex = 70
        Me.labelpulsetext.Text = "Pulse text"
        Me.labelpulsetext.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        'boxRingMode
        Me.boxRingMode.BackColor = System.Drawing.SystemColors.MenuHighlight
        Me.boxRingMode.Dock = System.Windows.Forms.DockStyle.Top
        Me.boxRingMode.Font = New System.Drawing.Font("Tahoma", 14.25!)
        Me.boxRingMode.ForeColor = System.Drawing.Color.White
        Me.boxRingMode.Location = New System.Drawing.Point(0, 0)
        Me.boxRingMode.Name = "boxRingMode"
        Me.boxRingMode.Padding = New System.Windows.Forms.Padding(10, 0, 0, 0)
        Me.boxRingMode.Size = New System.Drawing.Size(616, 29)
        Me.boxRingMode.TabIndex = 66
        Me.boxRingMode.Text = "Ring Mode"
        Me.boxRingMode.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        'labelrelemode
        Me.labelrelemode.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Me.labelrelemode.Location = New System.Drawing.Point(42, 44)
        Me.labelrelemode.Name = "labelrelemode"
        Me.labelrelemode.Size = New System.Drawing.Size(128, 19)
        Me.labelrelemode.TabIndex = 69
        Me.labelrelemode.Text = "Relay mode (RMODE)"
        Me.labelrelemode.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        'NumericPulseDelay
        Me.NumericPulseDelay.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Me.NumericPulseDelay.Location = New System.Drawing.Point(389, 43)
        Me.NumericPulseDelay.Maximum = New Decimal(New Integer() {20, 0, 0, 0})
        Me.NumericPulseDelay.Minimum = New Decimal(New Integer() {1, 0, 0, 0})
        Me.NumericPulseDelay.Name = "NumericPulseDelay"
        Me.NumericPulseDelay.Size = New System.Drawing.Size(50, 21)
        Me.NumericPulseDelay.TabIndex = 66
        Me.NumericPulseDelay.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.NumericPulseDelay.Value = New Decimal(New Integer() {1, 0, 0, 0})
        'SmsTextboxPulse
        Me.SmsTextboxPulse.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Me.SmsTextboxPulse.Location = New System.Drawing.Point(171, 78)
        Me.SmsTextboxPulse.MaxLength = 60
        Me.SmsTextboxPulse.Name = "SmsTextboxPulse"
        Me.SmsTextboxPulse.ScrollBars = System.Windows.Forms.ScrollBars.Horizontal
        Me.SmsTextboxPulse.Size = New System.Drawing.Size(268, 21)
        Me.SmsTextboxPulse.TabIndex = 68
        'labeldelay
        Me.labeldelay.AutoSize = True
        Me.labeldelay.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Me.labeldelay.Location = New System.Drawing.Point(445, 47)
        Me.labeldelay.Name = "labeldelay"
        Me.labeldelay.Size = New System.Drawing.Size(130, 13)
        Me.labeldelay.TabIndex = 5
        Me.labeldelay.Text = "Pulse delay (seconds)"
        'CheckBoxFeedback
        Me.CheckBoxFeedback.AutoSize = True
        Me.CheckBoxFeedback.Checked = True
        Me.CheckBoxFeedback.CheckState = System.Windows.Forms.CheckState.Checked
        Me.CheckBoxFeedback.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Me.CheckBoxFeedback.Location = New System.Drawing.Point(450, 80)
        Me.CheckBoxFeedback.Name = "CheckBoxFeedback"
        Me.CheckBoxFeedback.Size = New System.Drawing.Size(107, 17)
        Me.CheckBoxFeedback.TabIndex = 4
        Me.CheckBoxFeedback.Text = "SMS Feedback"
        Me.CheckBoxFeedback.UseVisualStyleBackColor = True
        'ComboBoxRmode
        Me.ComboBoxRmode.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBoxRmode.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Me.ComboBoxRmode.FormattingEnabled = True
        Me.ComboBoxRmode.Items.AddRange(New Object() {"Disabled", "Switch mode", "Pulse  mode", "Automatic mode"})
        Me.ComboBoxRmode.Location = New System.Drawing.Point(171, 43)
        Me.ComboBoxRmode.Name = "ComboBoxRmode"
        Me.ComboBoxRmode.Size = New System.Drawing.Size(181, 21)
        Me.ComboBoxRmode.TabIndex = 67
        'PanelRing
        Me.PanelRing.BackColor = System.Drawing.SystemColors.Control
        Me.PanelRing.Controls.Add(Me.boxRingList)
        Me.PanelRing.Controls.Add(Me.RingList1)
        Me.PanelRing.Location = New System.Drawing.Point(12, 146)
        Me.PanelRing.Margin = New System.Windows.Forms.Padding(3, 3, 3, 14)
        Me.PanelRing.Name = "PanelRing"
        Me.PanelRing.Size = New System.Drawing.Size(616, 286)
        Me.PanelRing.TabIndex = 68
        'boxRingList
        Me.boxRingList.BackColor = System.Drawing.SystemColors.MenuHighlight
        Me.boxRingList.Dock = System.Windows.Forms.DockStyle.Top
        Me.boxRingList.Font = New System.Drawing.Font("Tahoma", 14.25!)
        Me.boxRingList.ForeColor = System.Drawing.Color.White
        Me.boxRingList.Location = New System.Drawing.Point(0, 0)
        Me.boxRingList.Name = "boxRingList"
        Me.boxRingList.Padding = New System.Windows.Forms.Padding(10, 0, 0, 0)
        Me.boxRingList.Size = New System.Drawing.Size(616, 29)
        Me.boxRingList.TabIndex = 66
        Me.boxRingList.Text = "Ring users' list"
        Me.boxRingList.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        'RingList1
        Me.RingList1.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.RingList1.Enabled = False
        Me.RingList1.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Me.RingList1.Location = New System.Drawing.Point(30, 37)
        Me.RingList1.Name = "RingList1"
        Me.RingList1.Size = New System.Drawing.Size(557, 239)
        Me.RingList1.TabIndex = 0
        'TabPage4
        Me.TabPage4.BackColor = System.Drawing.Color.WhiteSmoke
        Me.TabPage4.Controls.Add(Me.boxInput1)
        Me.TabPage4.Controls.Add(Me.Panel10)
        Me.TabPage4.Controls.Add(Me.PanelEventi)
        Me.TabPage4.ImageIndex = 3
        Me.TabPage4.Location = New System.Drawing.Point(19, 4)
        Me.TabPage4.Name = "TabPage4"
        Me.TabPage4.Padding = New System.Windows.Forms.Padding(10)
        Me.TabPage4.Size = New System.Drawing.Size(644, 447)
        Me.TabPage4.TabIndex = 4
        Me.TabPage4.ToolTipText = "Input Alarms"
        'boxInput1
        Me.boxInput1.BackColor = System.Drawing.SystemColors.MenuHighlight
        Me.boxInput1.Font = New System.Drawing.Font("Tahoma", 14.25!)
        Me.boxInput1.ForeColor = System.Drawing.Color.White
        Me.boxInput1.Location = New System.Drawing.Point(12, 3)
        Me.boxInput1.Name = "boxInput1"
        Me.boxInput1.Padding = New System.Windows.Forms.Padding(10, 0, 0, 0)
        Me.boxInput1.Size = New System.Drawing.Size(616, 29)
        Me.boxInput1.TabIndex = 66
        Me.boxInput1.Text = "INPUT 1 EVENTS (available only if external temperature sensor is disable)"
        Me.boxInput1.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        'Panel10
        Me.Panel10.BackColor = System.Drawing.SystemColors.Control
        Me.Panel10.Controls.Add(Me.In2delay)
        Me.Panel10.Controls.Add(Me.boxInput2)
        Me.Panel10.Controls.Add(Me.NumericIn2delay)
        Me.Panel10.Controls.Add(Me.PictureBox10)
        Me.Panel10.Controls.Add(Me.Sms2close)
        Me.Panel10.Controls.Add(Me.In2opened)
        Me.Panel10.Controls.Add(Me.Sms2open)
        Me.Panel10.Controls.Add(Me.PictureBox11)
        Me.Panel10.Controls.Add(Me.In2closed)
        Me.Panel10.Location = New System.Drawing.Point(12, 228)
        Me.Panel10.Margin = New System.Windows.Forms.Padding(3, 3, 3, 14)
        Me.Panel10.Name = "Panel10"
        Me.Panel10.Size = New System.Drawing.Size(616, 204)
        Me.Panel10.TabIndex = 69
        'In2delay
        Me.In2delay.AutoSize = True
        Me.In2delay.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold)
        Me.In2delay.Location = New System.Drawing.Point(500, 83)
        Me.In2delay.Name = "In2delay"
        Me.In2delay.Size = New System.Drawing.Size(99, 16)
        Me.In2delay.TabIndex = 14
        Me.In2delay.Text = "Delay seconds"
        'boxInput2
        Me.boxInput2.BackColor = System.Drawing.SystemColors.MenuHighlight
        Me.boxInput2.Dock = System.Windows.Forms.DockStyle.Top
        Me.boxInput2.Font = New System.Drawing.Font("Tahoma", 14.25!)
        Me.boxInput2.ForeColor = System.Drawing.Color.White
        Me.boxInput2.Location = New System.Drawing.Point(0, 0)
        Me.boxInput2.Name = "boxInput2"
        Me.boxInput2.Padding = New System.Windows.Forms.Padding(10, 0, 0, 0)
        Me.boxInput2.Size = New System.Drawing.Size(616, 29)
        Me.boxInput2.TabIndex = 66
        Me.boxInput2.Text = "INPUT 2 EVENTS"
        Me.boxInput2.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        'NumericIn2delay
        Me.NumericIn2delay.DecimalPlaces = 1
        Me.NumericIn2delay.Font = New System.Drawing.Font("Arial", 20.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.NumericIn2delay.Increment = New Decimal(New Integer() {1, 0, 0, 65536})
        Me.NumericIn2delay.Location = New System.Drawing.Point(503, 102)
        Me.NumericIn2delay.Maximum = New Decimal(New Integer() {255, 0, 0, 65536})
        Me.NumericIn2delay.Minimum = New Decimal(New Integer() {2, 0, 0, 65536})
        Me.NumericIn2delay.Name = "NumericIn2delay"
        Me.NumericIn2delay.Size = New System.Drawing.Size(96, 39)
        Me.NumericIn2delay.TabIndex = 13
        Me.NumericIn2delay.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.NumericIn2delay.Value = New Decimal(New Integer() {2, 0, 0, 0})
        'PictureBox10
        Me.PictureBox10.Image = My.Resources.Resources.Project11
        Me.PictureBox10.Location = New System.Drawing.Point(26, 54)
        Me.PictureBox10.Name = "PictureBox10"
        Me.PictureBox10.Size = New System.Drawing.Size(77, 31)
        Me.PictureBox10.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.PictureBox10.TabIndex = 6
        Me.PictureBox10.TabStop = False
        'Sms2close
        Me.Sms2close.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Sms2close.Location = New System.Drawing.Point(109, 54)
        Me.Sms2close.MaxLength = 120
        Me.Sms2close.Multiline = True
        Me.Sms2close.Name = "Sms2close"
        Me.Sms2close.ScrollBars = System.Windows.Forms.ScrollBars.Both
        Me.Sms2close.Size = New System.Drawing.Size(364, 50)
        Me.Sms2close.TabIndex = 0
        'In2opened
        Me.In2opened.AutoSize = True
        Me.In2opened.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Me.In2opened.Location = New System.Drawing.Point(106, 122)
        Me.In2opened.Name = "In2opened"
        Me.In2opened.Size = New System.Drawing.Size(321, 13)
        Me.In2opened.TabIndex = 5
        Me.In2opened.Text = "When contact has been OPENED, send the following sms:"
        'Sms2open
        Me.Sms2open.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Sms2open.Location = New System.Drawing.Point(109, 138)
        Me.Sms2open.MaxLength = 120
        Me.Sms2open.Multiline = True
        Me.Sms2open.Name = "Sms2open"
        Me.Sms2open.ScrollBars = System.Windows.Forms.ScrollBars.Both
        Me.Sms2open.Size = New System.Drawing.Size(364, 50)
        Me.Sms2open.TabIndex = 1
        'PictureBox11
        Me.PictureBox11.Image = My.Resources.Resources.Project12
        Me.PictureBox11.Location = New System.Drawing.Point(26, 138)
        Me.PictureBox11.Name = "PictureBox11"
        Me.PictureBox11.Size = New System.Drawing.Size(77, 31)
        Me.PictureBox11.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.PictureBox11.TabIndex = 7
        Me.PictureBox11.TabStop = False
        'In2closed
        Me.In2closed.AutoSize = True
        Me.In2closed.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Me.In2closed.Location = New System.Drawing.Point(106, 38)
        Me.In2closed.Name = "In2closed"
        Me.In2closed.Size = New System.Drawing.Size(321, 13)
        Me.In2closed.TabIndex = 3
        Me.In2closed.Text = "When contact has been CLOSED, send the following sms:"
        'PanelEventi
        Me.PanelEventi.BackColor = System.Drawing.SystemColors.Control
        Me.PanelEventi.Controls.Add(Me.In1delay)
        Me.PanelEventi.Controls.Add(Me.NumericIn1delay)
        Me.PanelEventi.Controls.Add(Me.PictureBox5)
        Me.PanelEventi.Controls.Add(Me.Sms1close)
        Me.PanelEventi.Controls.Add(Me.In1opened)
        Me.PanelEventi.Controls.Add(Me.Sms1open)
        Me.PanelEventi.Controls.Add(Me.PictureBox8)
        Me.PanelEventi.Controls.Add(Me.In1closed)
        Me.PanelEventi.Location = New System.Drawing.Point(12, 4)
        Me.PanelEventi.Margin = New System.Windows.Forms.Padding(3, 3, 3, 11)
        Me.PanelEventi.Name = "PanelEventi"
        Me.PanelEventi.Size = New System.Drawing.Size(616, 210)
        Me.PanelEventi.TabIndex = 68
        'In1delay
        Me.In1delay.AutoSize = True
        Me.In1delay.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold)
        Me.In1delay.Location = New System.Drawing.Point(500, 84)
        Me.In1delay.Name = "In1delay"
        Me.In1delay.Size = New System.Drawing.Size(99, 16)
        Me.In1delay.TabIndex = 75
        Me.In1delay.Text = "Delay seconds"
        'NumericIn1delay
        Me.NumericIn1delay.DecimalPlaces = 1
        Me.NumericIn1delay.Font = New System.Drawing.Font("Arial", 20.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.NumericIn1delay.Increment = New Decimal(New Integer() {1, 0, 0, 65536})
        Me.NumericIn1delay.Location = New System.Drawing.Point(503, 103)
        Me.NumericIn1delay.Maximum = New Decimal(New Integer() {255, 0, 0, 65536})
        Me.NumericIn1delay.Minimum = New Decimal(New Integer() {2, 0, 0, 65536})
        Me.NumericIn1delay.Name = "NumericIn1delay"
        Me.NumericIn1delay.Size = New System.Drawing.Size(96, 39)
        Me.NumericIn1delay.TabIndex = 74
        Me.NumericIn1delay.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.NumericIn1delay.Value = New Decimal(New Integer() {2, 0, 0, 0})
        'PictureBox5
        Me.PictureBox5.Image = My.Resources.Resources.Project11
        Me.PictureBox5.Location = New System.Drawing.Point(26, 55)
        Me.PictureBox5.Name = "PictureBox5"
        Me.PictureBox5.Size = New System.Drawing.Size(77, 31)
        Me.PictureBox5.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.PictureBox5.TabIndex = 72
        Me.PictureBox5.TabStop = False
        'Sms1close
        Me.Sms1close.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Sms1close.Location = New System.Drawing.Point(109, 55)
        Me.Sms1close.MaxLength = 120
        Me.Sms1close.Multiline = True
        Me.Sms1close.Name = "Sms1close"
        Me.Sms1close.ScrollBars = System.Windows.Forms.ScrollBars.Both
        Me.Sms1close.Size = New System.Drawing.Size(364, 50)
        Me.Sms1close.TabIndex = 68
        'In1opened
        Me.In1opened.AutoSize = True
        Me.In1opened.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Me.In1opened.Location = New System.Drawing.Point(106, 123)
        Me.In1opened.Name = "In1opened"
        Me.In1opened.Size = New System.Drawing.Size(321, 13)
        Me.In1opened.TabIndex = 71
        Me.In1opened.Text = "When contact has been OPENED, send the following sms:"
        'Sms1open
        Me.Sms1open.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Sms1open.Location = New System.Drawing.Point(109, 139)
        Me.Sms1open.MaxLength = 120
        Me.Sms1open.Multiline = True
        Me.Sms1open.Name = "Sms1open"
        Me.Sms1open.ScrollBars = System.Windows.Forms.ScrollBars.Both
        Me.Sms1open.Size = New System.Drawing.Size(364, 50)
        Me.Sms1open.TabIndex = 69
        'PictureBox8
        Me.PictureBox8.Image = My.Resources.Resources.Project12
        Me.PictureBox8.Location = New System.Drawing.Point(26, 139)
        Me.PictureBox8.Name = "PictureBox8"
        Me.PictureBox8.Size = New System.Drawing.Size(77, 31)
        Me.PictureBox8.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.PictureBox8.TabIndex = 73
        Me.PictureBox8.TabStop = False
        'In1closed
        Me.In1closed.AutoSize = True
        Me.In1closed.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Me.In1closed.Location = New System.Drawing.Point(106, 39)
        Me.In1closed.Name = "In1closed"
        Me.In1closed.Size = New System.Drawing.Size(321, 13)
        Me.In1closed.TabIndex = 70
        Me.In1closed.Text = "When contact has been CLOSED, send the following sms:"
        'TabPage5
        Me.TabPage5.BackColor = System.Drawing.Color.WhiteSmoke
        Me.TabPage5.Controls.Add(Me.Panel11)
        Me.TabPage5.Controls.Add(Me.Panel12)
        Me.TabPage5.ImageIndex = 6
        Me.TabPage5.Location = New System.Drawing.Point(19, 4)
        Me.TabPage5.Name = "TabPage5"
        Me.TabPage5.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage5.Size = New System.Drawing.Size(644, 447)
        Me.TabPage5.TabIndex = 5
        'Panel11
        Me.Panel11.BackColor = System.Drawing.SystemColors.Control
        Me.Panel11.Controls.Add(Me.labeload)
        Me.Panel11.Controls.Add(Me.labelsave)
        Me.Panel11.Controls.Add(Me.ButtonSave)
        Me.Panel11.Controls.Add(Me.boxTools)
        Me.Panel11.Controls.Add(Me.ButtonLoad)
        Me.Panel11.Controls.Add(Me.labelreset)
        Me.Panel11.Controls.Add(Me.ButtonFactory)
        Me.Panel11.Controls.Add(Me.labelfactory)
        Me.Panel11.Controls.Add(Me.ButtonReset)
        Me.Panel11.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Me.Panel11.Location = New System.Drawing.Point(12, 152)
        Me.Panel11.Margin = New System.Windows.Forms.Padding(3, 3, 3, 14)
        Me.Panel11.Name = "Panel11"
        Me.Panel11.Size = New System.Drawing.Size(616, 280)
        Me.Panel11.TabIndex = 70
        'labeload
        Me.labeload.AutoSize = True
        Me.labeload.Location = New System.Drawing.Point(107, 167)
        Me.labeload.Name = "labeload"
        Me.labeload.Size = New System.Drawing.Size(99, 13)
        Me.labeload.TabIndex = 68
        Me.labeload.Text = "Factory settings"
        'labelsave
        Me.labelsave.AutoSize = True
        Me.labelsave.Location = New System.Drawing.Point(107, 100)
        Me.labelsave.Name = "labelsave"
        Me.labelsave.Size = New System.Drawing.Size(99, 13)
        Me.labelsave.TabIndex = 67
        Me.labelsave.Text = "Factory settings"
        'ButtonSave
        Me.ButtonSave.Image = My.Resources.Resources.disk
        Me.ButtonSave.Location = New System.Drawing.Point(53, 82)
        Me.ButtonSave.Name = "ButtonSave"
        Me.ButtonSave.Size = New System.Drawing.Size(48, 48)
        Me.ButtonSave.TabIndex = 63
        Me.ButtonSave.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        Me.ButtonSave.UseVisualStyleBackColor = True
        'boxTools
        Me.boxTools.BackColor = System.Drawing.SystemColors.MenuHighlight
        Me.boxTools.Dock = System.Windows.Forms.DockStyle.Top
        Me.boxTools.Font = New System.Drawing.Font("Tahoma", 14.25!)
        Me.boxTools.ForeColor = System.Drawing.Color.White
        Me.boxTools.Location = New System.Drawing.Point(0, 0)
        Me.boxTools.Name = "boxTools"
        Me.boxTools.Padding = New System.Windows.Forms.Padding(10, 0, 0, 0)
        Me.boxTools.Size = New System.Drawing.Size(616, 29)
        Me.boxTools.TabIndex = 66
        Me.boxTools.Text = "Administrators' list for all alarm inputs"
        Me.boxTools.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        'ButtonLoad
        Me.ButtonLoad.Image = My.Resources.Resources.folder_table
        Me.ButtonLoad.Location = New System.Drawing.Point(53, 149)
        Me.ButtonLoad.Name = "ButtonLoad"
        Me.ButtonLoad.Size = New System.Drawing.Size(48, 48)
        Me.ButtonLoad.TabIndex = 62
        Me.ButtonLoad.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.ButtonLoad.UseVisualStyleBackColor = True
        'labelreset
        Me.labelreset.AutoSize = True
        Me.labelreset.Location = New System.Drawing.Point(403, 167)
        Me.labelreset.Name = "labelreset"
        Me.labelreset.Size = New System.Drawing.Size(80, 13)
        Me.labelreset.TabIndex = 9
        Me.labelreset.Text = "Reset device"
        'ButtonFactory
        Me.ButtonFactory.Image = My.Resources.Resources.factory
        Me.ButtonFactory.Location = New System.Drawing.Point(349, 82)
        Me.ButtonFactory.Name = "ButtonFactory"
        Me.ButtonFactory.Size = New System.Drawing.Size(48, 48)
        Me.ButtonFactory.TabIndex = 6
        Me.ButtonFactory.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        Me.ButtonFactory.UseVisualStyleBackColor = True
        'labelfactory
        Me.labelfactory.AutoSize = True
        Me.labelfactory.Location = New System.Drawing.Point(406, 100)
        Me.labelfactory.Name = "labelfactory"
        Me.labelfactory.Size = New System.Drawing.Size(99, 13)
        Me.labelfactory.TabIndex = 8
        Me.labelfactory.Text = "Factory settings"
        'ButtonReset
        Me.ButtonReset.Image = My.Resources.Resources.processor
        Me.ButtonReset.Location = New System.Drawing.Point(349, 149)
        Me.ButtonReset.Name = "ButtonReset"
        Me.ButtonReset.Size = New System.Drawing.Size(48, 48)
        Me.ButtonReset.TabIndex = 6
        Me.ButtonReset.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.ButtonReset.UseVisualStyleBackColor = True
        'Panel12
        Me.Panel12.BackColor = System.Drawing.SystemColors.Control
        Me.Panel12.Controls.Add(Me.labeltext)
        Me.Panel12.Controls.Add(Me.PictureBox7)
        Me.Panel12.Controls.Add(Me.Labelnumber)
        Me.Panel12.Controls.Add(Me.boxCredit)
        Me.Panel12.Controls.Add(Me.ComboBoxCmode)
        Me.Panel12.Controls.Add(Me.labelcredit)
        Me.Panel12.Controls.Add(Me.TextBoxCreditNum)
        Me.Panel12.Controls.Add(Me.TextBoxCreditText)
        Me.Panel12.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Me.Panel12.Location = New System.Drawing.Point(12, 4)
        Me.Panel12.Margin = New System.Windows.Forms.Padding(3, 3, 3, 11)
        Me.Panel12.Name = "Panel12"
        Me.Panel12.Size = New System.Drawing.Size(616, 134)
        Me.Panel12.TabIndex = 69
        'labeltext
        Me.labeltext.AutoSize = True
        Me.labeltext.Location = New System.Drawing.Point(458, 60)
        Me.labeltext.Name = "labeltext"
        Me.labeltext.Size = New System.Drawing.Size(94, 13)
        Me.labeltext.TabIndex = 7
        Me.labeltext.Text = "Credit sms text"
        'PictureBox7
        Me.PictureBox7.Image = My.Resources.Resources.money
        Me.PictureBox7.Location = New System.Drawing.Point(32, 70)
        Me.PictureBox7.Name = "PictureBox7"
        Me.PictureBox7.Size = New System.Drawing.Size(32, 32)
        Me.PictureBox7.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.PictureBox7.TabIndex = 3
        Me.PictureBox7.TabStop = False
        'Labelnumber
        Me.Labelnumber.AutoSize = True
        Me.Labelnumber.Location = New System.Drawing.Point(324, 60)
        Me.Labelnumber.Name = "Labelnumber"
        Me.Labelnumber.Size = New System.Drawing.Size(88, 13)
        Me.Labelnumber.TabIndex = 6
        Me.Labelnumber.Text = "Credit number"
        'boxCredit
        Me.boxCredit.BackColor = System.Drawing.SystemColors.MenuHighlight
        Me.boxCredit.Dock = System.Windows.Forms.DockStyle.Top
        Me.boxCredit.Font = New System.Drawing.Font("Tahoma", 14.25!)
        Me.boxCredit.ForeColor = System.Drawing.Color.White
        Me.boxCredit.Location = New System.Drawing.Point(0, 0)
        Me.boxCredit.Name = "boxCredit"
        Me.boxCredit.Padding = New System.Windows.Forms.Padding(10, 0, 0, 0)
        Me.boxCredit.Size = New System.Drawing.Size(616, 29)
        Me.boxCredit.TabIndex = 66
        Me.boxCredit.Text = "Credit function (only with prepaid card)"
        Me.boxCredit.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        'ComboBoxCmode
        Me.ComboBoxCmode.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBoxCmode.FormattingEnabled = True
        Me.ComboBoxCmode.Items.AddRange(New Object() {"Disabled", "with command (*123#)", "with call", "with SMS"})
        Me.ComboBoxCmode.Location = New System.Drawing.Point(70, 76)
        Me.ComboBoxCmode.Name = "ComboBoxCmode"
        Me.ComboBoxCmode.Size = New System.Drawing.Size(241, 21)
        Me.ComboBoxCmode.TabIndex = 0
        'labelcredit
        Me.labelcredit.AutoSize = True
        Me.labelcredit.Location = New System.Drawing.Point(88, 60)
        Me.labelcredit.Name = "labelcredit"
        Me.labelcredit.Size = New System.Drawing.Size(128, 13)
        Me.labelcredit.TabIndex = 5
        Me.labelcredit.Text = "Credit mode (CMODE)"
        'TextBoxCreditNum
        Me.TextBoxCreditNum.Location = New System.Drawing.Point(327, 76)
        Me.TextBoxCreditNum.Name = "TextBoxCreditNum"
        Me.TextBoxCreditNum.Size = New System.Drawing.Size(128, 21)
        Me.TextBoxCreditNum.TabIndex = 1
        'TextBoxCreditText
        Me.TextBoxCreditText.Location = New System.Drawing.Point(461, 76)
        Me.TextBoxCreditText.Name = "TextBoxCreditText"
        Me.TextBoxCreditText.Size = New System.Drawing.Size(128, 21)
        Me.TextBoxCreditText.TabIndex = 2
        'TabPage6
        Me.TabPage6.BackColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.TabPage6.Controls.Add(Me.PanelSaving)
        Me.TabPage6.Location = New System.Drawing.Point(19, 4)
        Me.TabPage6.Name = "TabPage6"
        Me.TabPage6.Size = New System.Drawing.Size(644, 447)
        Me.TabPage6.TabIndex = 6
        Me.TabPage6.Text = "TabPage6"
        'PanelSaving
        Me.PanelSaving.BackColor = System.Drawing.SystemColors.Control
        Me.PanelSaving.Controls.Add(Me.LabelProgress)
        Me.PanelSaving.Controls.Add(Me.ProgressBar1)
        Me.PanelSaving.Location = New System.Drawing.Point(10, 165)
        Me.PanelSaving.Name = "PanelSaving"
        Me.PanelSaving.Size = New System.Drawing.Size(619, 114)
        Me.PanelSaving.TabIndex = 68
        'LabelProgress
        Me.LabelProgress.BackColor = System.Drawing.SystemColors.MenuHighlight
        Me.LabelProgress.Dock = System.Windows.Forms.DockStyle.Top
        Me.LabelProgress.Font = New System.Drawing.Font("Microsoft Sans Serif", 15.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelProgress.ForeColor = System.Drawing.Color.White
        Me.LabelProgress.Location = New System.Drawing.Point(0, 0)
        Me.LabelProgress.Name = "LabelProgress"
        Me.LabelProgress.Padding = New System.Windows.Forms.Padding(10, 0, 0, 0)
        Me.LabelProgress.Size = New System.Drawing.Size(619, 29)
        Me.LabelProgress.TabIndex = 66
        Me.LabelProgress.Text = "Saving..."
        Me.LabelProgress.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        'TableLayoutPanel2
        Me.TableLayoutPanel2.AutoSize = True
        Me.TableLayoutPanel2.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.TableLayoutPanel2.ColumnCount = 1
        Me.TableLayoutPanel2.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TableLayoutPanel2.Controls.Add(Me.RadioButton1, 0, 0)
        Me.TableLayoutPanel2.Controls.Add(Me.RadioButton5, 0, 4)
        Me.TableLayoutPanel2.Controls.Add(Me.RadioButton2, 0, 1)
        Me.TableLayoutPanel2.Controls.Add(Me.RadioButton4, 0, 2)
        Me.TableLayoutPanel2.Controls.Add(Me.RadioButton3, 0, 3)
        Me.TableLayoutPanel2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TableLayoutPanel2.Location = New System.Drawing.Point(3, 8)
        Me.TableLayoutPanel2.Name = "TableLayoutPanel2"
        Me.TableLayoutPanel2.RowCount = 5
        Me.TableLayoutPanel2.RowStyles.Add(New System.Windows.Forms.RowStyle())
        Me.TableLayoutPanel2.RowStyles.Add(New System.Windows.Forms.RowStyle())
        Me.TableLayoutPanel2.RowStyles.Add(New System.Windows.Forms.RowStyle())
        Me.TableLayoutPanel2.RowStyles.Add(New System.Windows.Forms.RowStyle())
        Me.TableLayoutPanel2.RowStyles.Add(New System.Windows.Forms.RowStyle())
        Me.TableLayoutPanel2.Size = New System.Drawing.Size(146, 270)
        Me.TableLayoutPanel2.TabIndex = 4
        'RadioButton1
        Me.RadioButton1.Appearance = System.Windows.Forms.Appearance.Button
        Me.RadioButton1.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Me.RadioButton1.Image = My.Resources.Resources.administrator
        Me.RadioButton1.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.RadioButton1.Location = New System.Drawing.Point(3, 3)
        Me.RadioButton1.Name = "RadioButton1"
        Me.RadioButton1.Size = New System.Drawing.Size(140, 48)
        Me.RadioButton1.TabIndex = 1
        Me.RadioButton1.Text = "Administrators"
        Me.RadioButton1.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.RadioButton1.UseVisualStyleBackColor = True
        'RadioButton5
        Me.RadioButton5.Anchor = System.Windows.Forms.AnchorStyles.Top
        Me.RadioButton5.Appearance = System.Windows.Forms.Appearance.Button
        Me.RadioButton5.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Me.RadioButton5.Image = My.Resources.Resources.legend
        Me.RadioButton5.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.RadioButton5.Location = New System.Drawing.Point(3, 219)
        Me.RadioButton5.Name = "RadioButton5"
        Me.RadioButton5.Size = New System.Drawing.Size(140, 48)
        Me.RadioButton5.TabIndex = 5
        Me.RadioButton5.Text = "Advanced"
        Me.RadioButton5.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.RadioButton5.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.RadioButton5.UseVisualStyleBackColor = True
        'RadioButton2
        Me.RadioButton2.Appearance = System.Windows.Forms.Appearance.Button
        Me.RadioButton2.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Me.RadioButton2.Image = My.Resources.Resources.phoneheat
        Me.RadioButton2.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.RadioButton2.Location = New System.Drawing.Point(3, 57)
        Me.RadioButton2.Name = "RadioButton2"
        Me.RadioButton2.Size = New System.Drawing.Size(140, 48)
        Me.RadioButton2.TabIndex = 2
        Me.RadioButton2.Text = "Temperature"
        Me.RadioButton2.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.RadioButton2.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.RadioButton2.UseVisualStyleBackColor = True
        'RadioButton4
        Me.RadioButton4.Anchor = System.Windows.Forms.AnchorStyles.Top
        Me.RadioButton4.Appearance = System.Windows.Forms.Appearance.Button
        Me.RadioButton4.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Me.RadioButton4.Image = My.Resources.Resources.phoneinput
        Me.RadioButton4.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.RadioButton4.Location = New System.Drawing.Point(3, 111)
        Me.RadioButton4.Name = "RadioButton4"
        Me.RadioButton4.Size = New System.Drawing.Size(140, 48)
        Me.RadioButton4.TabIndex = 3
        Me.RadioButton4.Text = "Inputs events"
        Me.RadioButton4.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.RadioButton4.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.RadioButton4.UseVisualStyleBackColor = True
        'RadioButton3
        Me.RadioButton3.Anchor = System.Windows.Forms.AnchorStyles.Top
        Me.RadioButton3.Appearance = System.Windows.Forms.Appearance.Button
        Me.RadioButton3.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Me.RadioButton3.Image = My.Resources.Resources.phonecall
        Me.RadioButton3.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.RadioButton3.Location = New System.Drawing.Point(3, 165)
        Me.RadioButton3.Name = "RadioButton3"
        Me.RadioButton3.Size = New System.Drawing.Size(140, 48)
        Me.RadioButton3.TabIndex = 4
        Me.RadioButton3.Text = "Ring mode"
        Me.RadioButton3.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.RadioButton3.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.RadioButton3.UseVisualStyleBackColor = True
        'PrintForm1
        Me.PrintForm1.DocumentName = "document"
        Me.PrintForm1.Form = Me
        Me.PrintForm1.PrintAction = System.Drawing.Printing.PrintAction.PrintToPrinter
        Me.PrintForm1.PrinterSettings = CType(resources.GetObject("PrintForm1.PrinterSettings"), System.Drawing.Printing.PrinterSettings)
        Me.PrintForm1.PrintFileName = Nothing
        'PrintDialog1
        Me.PrintDialog1.AllowPrintToFile = False
        Me.PrintDialog1.UseEXDialog = True
        'Timer2
        Me.Timer2.Interval = 500
        'Form1
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackgroundImage = My.Resources.Resources.GraficaSoftware_evdenia
        Me.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.ClientSize = New System.Drawing.Size(794, 568)
        Me.Controls.Add(Me.PanelPrincipale)
        Me.Controls.Add(Me.MenuStrip1)
        Me.DoubleBuffered = True
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MainMenuStrip = Me.MenuStrip1
        Me.MaximizeBox = False
        Me.MaximumSize = New System.Drawing.Size(802, 602)
        Me.Name = "Form1"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.MenuStrip1.ResumeLayout(False)
        Me.MenuStrip1.PerformLayout()
        Me.PanelProgressbar.ResumeLayout(False)
        Me.PanelProgressbar.PerformLayout()
        Me.StatusStrip1.ResumeLayout(False)
        Me.StatusStrip1.PerformLayout()
        Me.PanelPrincipale.ResumeLayout(False)
        Me.PanelComandi.ResumeLayout(False)
        Me.TableLayoutPanel3.ResumeLayout(False)
        Me.TableLayoutPanel3.PerformLayout()
        Me.PanelControlli.ResumeLayout(False)
        Me.TabControl1.ResumeLayout(False)
        Me.TabPage1.ResumeLayout(False)
        Me.Panel2.ResumeLayout(False)
        Me.Panel2.PerformLayout()
        Me.PanelPassword.ResumeLayout(False)
        Me.PanelPassword.PerformLayout()
        CType(Me.PictureBox6, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabPage2.ResumeLayout(False)
        Me.TabPage2.PerformLayout()
        Me.PanelTermostato.ResumeLayout(False)
        Me.PanelTermostato.PerformLayout()
        Me.Panel5.ResumeLayout(False)
        CType(Me.NumericFrost, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel3.ResumeLayout(False)
        CType(Me.NumericAuto, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox3, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel4.ResumeLayout(False)
        Me.Panel4.PerformLayout()
        Me.TableLayoutPanel1.ResumeLayout(False)
        Me.PanelSensor2.ResumeLayout(False)
        Me.PanelSensor2.PerformLayout()
        CType(Me.Calibration2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PanelSensor1.ResumeLayout(False)
        Me.PanelSensor1.PerformLayout()
        CType(Me.Calibration1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabPage3.ResumeLayout(False)
        Me.Panel13.ResumeLayout(False)
        Me.Panel13.PerformLayout()
        CType(Me.NumericPulseDelay, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PanelRing.ResumeLayout(False)
        Me.TabPage4.ResumeLayout(False)
        Me.Panel10.ResumeLayout(False)
        Me.Panel10.PerformLayout()
        CType(Me.NumericIn2delay, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox10, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox11, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PanelEventi.ResumeLayout(False)
        Me.PanelEventi.PerformLayout()
        CType(Me.NumericIn1delay, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox5, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox8, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabPage5.ResumeLayout(False)
        Me.Panel11.ResumeLayout(False)
        Me.Panel11.PerformLayout()
        Me.Panel12.ResumeLayout(False)
        Me.Panel12.PerformLayout()
        CType(Me.PictureBox7, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabPage6.ResumeLayout(False)
        Me.PanelSaving.ResumeLayout(False)
        Me.TableLayoutPanel2.ResumeLayout(False)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

End Class
