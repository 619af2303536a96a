<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Friend Class frm_Main
#Region "Windows Form Designer generated code "
	<System.Diagnostics.DebuggerNonUserCode()> Public Sub New()
		MyBase.New()
		'This call is required by the Windows Form Designer.
		InitializeComponent()
	End Sub
	'Form overrides dispose to clean up the component list.
	<System.Diagnostics.DebuggerNonUserCode()> Protected Overloads Overrides Sub Dispose(ByVal Disposing As Boolean)
		If Disposing Then
			If Not components Is Nothing Then
				components.Dispose()
			End If
		End If
		MyBase.Dispose(Disposing)
	End Sub
	'Required by the Windows Form Designer
	Private components As System.ComponentModel.IContainer
	Public WithEvents cmdAusgang8 As System.Windows.Forms.Button
	Public WithEvents cmdAusgang7 As System.Windows.Forms.Button
	Public WithEvents cmdAusgang6 As System.Windows.Forms.Button
	Public WithEvents cmdAusgang5 As System.Windows.Forms.Button
	Public WithEvents cmdAusgang4 As System.Windows.Forms.Button
	Public WithEvents cmdAusgang3 As System.Windows.Forms.Button
	Public WithEvents cmdAusgang2 As System.Windows.Forms.Button
	Public WithEvents cmdAusgang1 As System.Windows.Forms.Button
	Public WithEvents mnuBeenden As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents mnuProgramm As System.Windows.Forms.ToolStripMenuItem
	Public WithEvents mnuAusgang1 As System.Windows.Forms.ToolStripMenuItem
	Public WithEvents mnuAusgang2 As System.Windows.Forms.ToolStripMenuItem
	Public WithEvents mnuAusgang3 As System.Windows.Forms.ToolStripMenuItem
	Public WithEvents mnuAusgang4 As System.Windows.Forms.ToolStripMenuItem
	Public WithEvents mnuAusgang5 As System.Windows.Forms.ToolStripMenuItem
	Public WithEvents mnuAusgang6 As System.Windows.Forms.ToolStripMenuItem
	Public WithEvents mnuAusgang7 As System.Windows.Forms.ToolStripMenuItem
	Public WithEvents mnuAusgang8 As System.Windows.Forms.ToolStripMenuItem
	Public WithEvents mnuAusgänge As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents mnuProduktinformationen As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents mnuHilfeAnzeigen As System.Windows.Forms.ToolStripMenuItem
	Public WithEvents mnuInfo As System.Windows.Forms.ToolStripMenuItem
	Public WithEvents MainMenu1 As System.Windows.Forms.MenuStrip
	'NOTE: The following procedure is required by the Windows Form Designer
	'It can be modified using the Windows Form Designer.
	'Do not modify it using the code editor.
	<System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frm_Main))
        Me.cmdAusgang8 = New System.Windows.Forms.Button
        Me.cmdAusgang7 = New System.Windows.Forms.Button
        Me.cmdAusgang6 = New System.Windows.Forms.Button
        Me.cmdAusgang5 = New System.Windows.Forms.Button
        Me.cmdAusgang4 = New System.Windows.Forms.Button
        Me.cmdAusgang3 = New System.Windows.Forms.Button
        Me.cmdAusgang2 = New System.Windows.Forms.Button
        Me.cmdAusgang1 = New System.Windows.Forms.Button
        Me.MainMenu1 = New System.Windows.Forms.MenuStrip
        Me.mnuProgramm = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuProgrammKonfigurieren = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuEinstellungenAktualisieren = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuBeenden = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuAusgänge = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuAusgang1 = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuAusgang2 = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuAusgang3 = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuAusgang4 = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuAusgang5 = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuAusgang6 = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuAusgang7 = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuAusgang8 = New System.Windows.Forms.ToolStripMenuItem
        Me.mnu_All_Outputs = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuInfo = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuHilfeAnzeigen = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuProduktinformationen = New System.Windows.Forms.ToolStripMenuItem
        Me.ts_Menu = New System.Windows.Forms.ToolStrip
        Me.ts_Produktinformationen = New System.Windows.Forms.ToolStripButton
        Me.ts_Hilfe = New System.Windows.Forms.ToolStripButton
        Me.ts_Config = New System.Windows.Forms.ToolStripButton
        Me.ts_Beenden = New System.Windows.Forms.ToolStripButton
        Me.sts_Main = New System.Windows.Forms.StatusStrip
        Me.sts_DateTime = New System.Windows.Forms.ToolStripStatusLabel
        Me.tmr_Uhrzeit = New System.Windows.Forms.Timer(Me.components)
        Me.gb_COM = New System.Windows.Forms.GroupBox
        Me.LED_COM = New System.Windows.Forms.Button
        Me.cbo_Stopbits = New System.Windows.Forms.ComboBox
        Me.lblStopbits = New System.Windows.Forms.Label
        Me.cbo_COM = New System.Windows.Forms.ComboBox
        Me.lbl_Parity = New System.Windows.Forms.Label
        Me.cbo_Baudrate = New System.Windows.Forms.ComboBox
        Me.lbl_Databits = New System.Windows.Forms.Label
        Me.cbo_Paritaet = New System.Windows.Forms.ComboBox
        Me.lbl_Baudrate = New System.Windows.Forms.Label
        Me.cbo_Databits = New System.Windows.Forms.ComboBox
        Me.lbl_COM = New System.Windows.Forms.Label
        Me.cbo_Port = New System.Windows.Forms.ComboBox
        Me.cmd_All_Outputs = New System.Windows.Forms.Button
        Me.cbo_Adresse = New System.Windows.Forms.ComboBox
        Me.lbl_Adresse = New System.Windows.Forms.Label
        Me.lbl_Port = New System.Windows.Forms.Label
        Me.cmd_COM = New System.Windows.Forms.Button
        Me.cmd_Beenden = New System.Windows.Forms.Button
        Me.cmd_Hilfe = New System.Windows.Forms.Button
        Me.Label1 = New System.Windows.Forms.Label
        Me.MainMenu1.SuspendLayout()
        Me.ts_Menu.SuspendLayout()
        Me.sts_Main.SuspendLayout()
        Me.gb_COM.SuspendLayout()
        Me.SuspendLayout()
        '
        'cmdAusgang8
        '
        Me.cmdAusgang8.BackColor = System.Drawing.Color.Red
        Me.cmdAusgang8.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdAusgang8.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdAusgang8.Location = New System.Drawing.Point(864, 288)
        Me.cmdAusgang8.Name = "cmdAusgang8"
        Me.cmdAusgang8.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdAusgang8.Size = New System.Drawing.Size(96, 33)
        Me.cmdAusgang8.TabIndex = 18
        Me.cmdAusgang8.Text = "Ausgang 8"
        Me.cmdAusgang8.UseVisualStyleBackColor = False
        '
        'cmdAusgang7
        '
        Me.cmdAusgang7.BackColor = System.Drawing.Color.Red
        Me.cmdAusgang7.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdAusgang7.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdAusgang7.Location = New System.Drawing.Point(744, 288)
        Me.cmdAusgang7.Name = "cmdAusgang7"
        Me.cmdAusgang7.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdAusgang7.Size = New System.Drawing.Size(96, 33)
        Me.cmdAusgang7.TabIndex = 17
        Me.cmdAusgang7.Text = "Ausgang 7"
        Me.cmdAusgang7.UseVisualStyleBackColor = False
        '
        'cmdAusgang6
        '
        Me.cmdAusgang6.BackColor = System.Drawing.Color.Red
        Me.cmdAusgang6.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdAusgang6.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdAusgang6.Location = New System.Drawing.Point(624, 288)
        Me.cmdAusgang6.Name = "cmdAusgang6"
        Me.cmdAusgang6.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdAusgang6.Size = New System.Drawing.Size(96, 33)
        Me.cmdAusgang6.TabIndex = 16
        Me.cmdAusgang6.Text = "Ausgang 6"
        Me.cmdAusgang6.UseVisualStyleBackColor = False
        '
        'cmdAusgang5
        '
        Me.cmdAusgang5.BackColor = System.Drawing.Color.Red
        Me.cmdAusgang5.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdAusgang5.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdAusgang5.Location = New System.Drawing.Point(504, 288)
        Me.cmdAusgang5.Name = "cmdAusgang5"
        Me.cmdAusgang5.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdAusgang5.Size = New System.Drawing.Size(96, 33)
        Me.cmdAusgang5.TabIndex = 15
        Me.cmdAusgang5.Text = "Ausgang 5"
        Me.cmdAusgang5.UseVisualStyleBackColor = False
        '
        'cmdAusgang4
        '
        Me.cmdAusgang4.BackColor = System.Drawing.Color.Red
        Me.cmdAusgang4.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdAusgang4.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdAusgang4.Location = New System.Drawing.Point(384, 288)
        Me.cmdAusgang4.Name = "cmdAusgang4"
        Me.cmdAusgang4.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdAusgang4.Size = New System.Drawing.Size(96, 33)
        Me.cmdAusgang4.TabIndex = 14
        Me.cmdAusgang4.Text = "Ausgang 4"
        Me.cmdAusgang4.UseVisualStyleBackColor = False
        '
        'cmdAusgang3
        '
        Me.cmdAusgang3.BackColor = System.Drawing.Color.Red
        Me.cmdAusgang3.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdAusgang3.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdAusgang3.Location = New System.Drawing.Point(264, 288)
        Me.cmdAusgang3.Name = "cmdAusgang3"
        Me.cmdAusgang3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdAusgang3.Size = New System.Drawing.Size(96, 33)
        Me.cmdAusgang3.TabIndex = 13
        Me.cmdAusgang3.Text = "Ausgang 3"
        Me.cmdAusgang3.UseVisualStyleBackColor = False
        '
        'cmdAusgang2
        '
        Me.cmdAusgang2.BackColor = System.Drawing.Color.Red
        Me.cmdAusgang2.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdAusgang2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdAusgang2.Location = New System.Drawing.Point(144, 288)
        Me.cmdAusgang2.Name = "cmdAusgang2"
        Me.cmdAusgang2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdAusgang2.Size = New System.Drawing.Size(96, 33)
        Me.cmdAusgang2.TabIndex = 12
        Me.cmdAusgang2.Text = "Ausgang 2"
        Me.cmdAusgang2.UseVisualStyleBackColor = False
        '
        'cmdAusgang1
        '
        Me.cmdAusgang1.BackColor = System.Drawing.Color.Red
        Me.cmdAusgang1.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdAusgang1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdAusgang1.Location = New System.Drawing.Point(24, 288)
        Me.cmdAusgang1.Name = "cmdAusgang1"
        Me.cmdAusgang1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdAusgang1.Size = New System.Drawing.Size(96, 33)
        Me.cmdAusgang1.TabIndex = 11
        Me.cmdAusgang1.Text = "Ausgang 1"
        Me.cmdAusgang1.UseVisualStyleBackColor = False
        '
        'MainMenu1
        '
        Me.MainMenu1.BackColor = System.Drawing.SystemColors.Control
        Me.MainMenu1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuProgramm, Me.mnuAusgänge, Me.mnuInfo})
        Me.MainMenu1.Location = New System.Drawing.Point(0, 0)
        Me.MainMenu1.Name = "MainMenu1"
        Me.MainMenu1.Size = New System.Drawing.Size(994, 24)
        Me.MainMenu1.TabIndex = 47
        '
        'mnuProgramm
        '
        Me.mnuProgramm.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuProgrammKonfigurieren, Me.mnuEinstellungenAktualisieren, Me.mnuBeenden})
        Me.mnuProgramm.Name = "mnuProgramm"
        Me.mnuProgramm.Size = New System.Drawing.Size(76, 20)
        Me.mnuProgramm.Text = "Programm"
        '
        'mnuProgrammKonfigurieren
        '
        Me.mnuProgrammKonfigurieren.Image = CType(resources.GetObject("mnuProgrammKonfigurieren.Image"), System.Drawing.Image)
        Me.mnuProgrammKonfigurieren.Name = "mnuProgrammKonfigurieren"
        Me.mnuProgrammKonfigurieren.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.C), System.Windows.Forms.Keys)
        Me.mnuProgrammKonfigurieren.Size = New System.Drawing.Size(258, 22)
        Me.mnuProgrammKonfigurieren.Text = "PC Control konfigurieren"
        '
        'mnuEinstellungenAktualisieren
        '
        Me.mnuEinstellungenAktualisieren.Image = CType(resources.GetObject("mnuEinstellungenAktualisieren.Image"), System.Drawing.Image)
        Me.mnuEinstellungenAktualisieren.Name = "mnuEinstellungenAktualisieren"
        Me.mnuEinstellungenAktualisieren.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.A), System.Windows.Forms.Keys)
        Me.mnuEinstellungenAktualisieren.Size = New System.Drawing.Size(258, 22)
        Me.mnuEinstellungenAktualisieren.Text = "Einstellungen aktualisieren"
        '
        'mnuBeenden
        '
        Me.mnuBeenden.Image = CType(resources.GetObject("mnuBeenden.Image"), System.Drawing.Image)
        Me.mnuBeenden.Name = "mnuBeenden"
        Me.mnuBeenden.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.Q), System.Windows.Forms.Keys)
        Me.mnuBeenden.Size = New System.Drawing.Size(258, 22)
        Me.mnuBeenden.Text = "Programm beenden"
        '
        'mnuAusgänge
        '
        Me.mnuAusgänge.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuAusgang1, Me.mnuAusgang2, Me.mnuAusgang3, Me.mnuAusgang4, Me.mnuAusgang5, Me.mnuAusgang6, Me.mnuAusgang7, Me.mnuAusgang8, Me.mnu_All_Outputs})
        Me.mnuAusgänge.Name = "mnuAusgänge"
        Me.mnuAusgänge.Size = New System.Drawing.Size(72, 20)
        Me.mnuAusgänge.Text = "Ausgänge"
        '
        'mnuAusgang1
        '
        Me.mnuAusgang1.Name = "mnuAusgang1"
        Me.mnuAusgang1.ShortcutKeyDisplayString = ""
        Me.mnuAusgang1.ShortcutKeys = System.Windows.Forms.Keys.F1
        Me.mnuAusgang1.Size = New System.Drawing.Size(175, 22)
        Me.mnuAusgang1.Text = "Ausgang 1"
        '
        'mnuAusgang2
        '
        Me.mnuAusgang2.Name = "mnuAusgang2"
        Me.mnuAusgang2.ShortcutKeyDisplayString = ""
        Me.mnuAusgang2.ShortcutKeys = System.Windows.Forms.Keys.F2
        Me.mnuAusgang2.Size = New System.Drawing.Size(175, 22)
        Me.mnuAusgang2.Text = "Ausgang 2"
        '
        'mnuAusgang3
        '
        Me.mnuAusgang3.Name = "mnuAusgang3"
        Me.mnuAusgang3.ShortcutKeyDisplayString = ""
        Me.mnuAusgang3.ShortcutKeys = System.Windows.Forms.Keys.F3
        Me.mnuAusgang3.Size = New System.Drawing.Size(175, 22)
        Me.mnuAusgang3.Text = "Ausgang 3"
        '
        'mnuAusgang4
        '
        Me.mnuAusgang4.Name = "mnuAusgang4"
        Me.mnuAusgang4.ShortcutKeyDisplayString = ""
        Me.mnuAusgang4.ShortcutKeys = System.Windows.Forms.Keys.F4
        Me.mnuAusgang4.Size = New System.Drawing.Size(175, 22)
        Me.mnuAusgang4.Text = "Ausgang 4"
        '
        'mnuAusgang5
        '
        Me.mnuAusgang5.Name = "mnuAusgang5"
        Me.mnuAusgang5.ShortcutKeyDisplayString = ""
        Me.mnuAusgang5.ShortcutKeys = System.Windows.Forms.Keys.F5
        Me.mnuAusgang5.Size = New System.Drawing.Size(175, 22)
        Me.mnuAusgang5.Text = "Ausgang 5"
        '
        'mnuAusgang6
        '
        Me.mnuAusgang6.Name = "mnuAusgang6"
        Me.mnuAusgang6.ShortcutKeyDisplayString = ""
        Me.mnuAusgang6.ShortcutKeys = System.Windows.Forms.Keys.F6
        Me.mnuAusgang6.Size = New System.Drawing.Size(175, 22)
        Me.mnuAusgang6.Text = "Ausgang 6"
        '
        'mnuAusgang7
        '
        Me.mnuAusgang7.Name = "mnuAusgang7"
        Me.mnuAusgang7.ShortcutKeyDisplayString = ""
        Me.mnuAusgang7.ShortcutKeys = System.Windows.Forms.Keys.F7
        Me.mnuAusgang7.Size = New System.Drawing.Size(175, 22)
        Me.mnuAusgang7.Text = "Ausgang 7"
        '
        'mnuAusgang8
        '
        Me.mnuAusgang8.Name = "mnuAusgang8"
        Me.mnuAusgang8.ShortcutKeyDisplayString = ""
        Me.mnuAusgang8.ShortcutKeys = System.Windows.Forms.Keys.F8
        Me.mnuAusgang8.Size = New System.Drawing.Size(175, 22)
        Me.mnuAusgang8.Text = "Ausgang 8"
        '
        'mnu_All_Outputs
        '
        Me.mnu_All_Outputs.Name = "mnu_All_Outputs"
        Me.mnu_All_Outputs.ShortcutKeys = System.Windows.Forms.Keys.F10
        Me.mnu_All_Outputs.Size = New System.Drawing.Size(175, 22)
        Me.mnu_All_Outputs.Text = "Alle Ausgänge"
        '
        'mnuInfo
        '
        Me.mnuInfo.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuHilfeAnzeigen, Me.mnuProduktinformationen})
        Me.mnuInfo.Name = "mnuInfo"
        Me.mnuInfo.Size = New System.Drawing.Size(40, 20)
        Me.mnuInfo.Text = "Info"
        '
        'mnuHilfeAnzeigen
        '
        Me.mnuHilfeAnzeigen.Image = CType(resources.GetObject("mnuHilfeAnzeigen.Image"), System.Drawing.Image)
        Me.mnuHilfeAnzeigen.Name = "mnuHilfeAnzeigen"
        Me.mnuHilfeAnzeigen.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.H), System.Windows.Forms.Keys)
        Me.mnuHilfeAnzeigen.Size = New System.Drawing.Size(281, 22)
        Me.mnuHilfeAnzeigen.Text = "Hilfe anzeigen"
        '
        'mnuProduktinformationen
        '
        Me.mnuProduktinformationen.Image = CType(resources.GetObject("mnuProduktinformationen.Image"), System.Drawing.Image)
        Me.mnuProduktinformationen.Name = "mnuProduktinformationen"
        Me.mnuProduktinformationen.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.I), System.Windows.Forms.Keys)
        Me.mnuProduktinformationen.Size = New System.Drawing.Size(281, 22)
        Me.mnuProduktinformationen.Text = "Produktinformationen anzeigen"
        '
        'ts_Menu
        '
        Me.ts_Menu.BackColor = System.Drawing.SystemColors.Control
        Me.ts_Menu.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ts_Produktinformationen, Me.ts_Hilfe, Me.ts_Config, Me.ts_Beenden})
        Me.ts_Menu.Location = New System.Drawing.Point(0, 24)
        Me.ts_Menu.Name = "ts_Menu"
        Me.ts_Menu.Size = New System.Drawing.Size(994, 25)
        Me.ts_Menu.TabIndex = 48
        Me.ts_Menu.Text = "ToolStrip1"
        '
        'ts_Produktinformationen
        '
        Me.ts_Produktinformationen.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.ts_Produktinformationen.Image = CType(resources.GetObject("ts_Produktinformationen.Image"), System.Drawing.Image)
        Me.ts_Produktinformationen.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ts_Produktinformationen.Name = "ts_Produktinformationen"
        Me.ts_Produktinformationen.Size = New System.Drawing.Size(23, 22)
        Me.ts_Produktinformationen.Text = "Produktinformationen anzeigen"
        '
        'ts_Hilfe
        '
        Me.ts_Hilfe.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.ts_Hilfe.Image = CType(resources.GetObject("ts_Hilfe.Image"), System.Drawing.Image)
        Me.ts_Hilfe.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ts_Hilfe.Name = "ts_Hilfe"
        Me.ts_Hilfe.Size = New System.Drawing.Size(23, 22)
        Me.ts_Hilfe.Text = "Hilfe anzeigen"
        '
        'ts_Config
        '
        Me.ts_Config.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.ts_Config.Image = CType(resources.GetObject("ts_Config.Image"), System.Drawing.Image)
        Me.ts_Config.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ts_Config.Name = "ts_Config"
        Me.ts_Config.Size = New System.Drawing.Size(23, 22)
        Me.ts_Config.Text = "PC Control konfigurieren"
        '
        'ts_Beenden
        '
        Me.ts_Beenden.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.ts_Beenden.Image = CType(resources.GetObject("ts_Beenden.Image"), System.Drawing.Image)
        Me.ts_Beenden.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ts_Beenden.Name = "ts_Beenden"
        Me.ts_Beenden.Size = New System.Drawing.Size(23, 22)
        Me.ts_Beenden.Text = "Programm beenden"
        '
        'sts_Main
        '
        Me.sts_Main.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.sts_DateTime})
        Me.sts_Main.Location = New System.Drawing.Point(0, 347)
        Me.sts_Main.Name = "sts_Main"
        Me.sts_Main.Size = New System.Drawing.Size(994, 22)
        Me.sts_Main.TabIndex = 53
        Me.sts_Main.Text = "StatusStrip1"
        '
        'sts_DateTime
        '
        Me.sts_DateTime.Name = "sts_DateTime"
        Me.sts_DateTime.Size = New System.Drawing.Size(106, 17)
        Me.sts_DateTime.Text = "01.01.2015 00:00:00"
        '
        'tmr_Uhrzeit
        '
        Me.tmr_Uhrzeit.Enabled = True
        '
        'gb_COM
        '
        Me.gb_COM.Controls.Add(Me.Label1)
        Me.gb_COM.Controls.Add(Me.LED_COM)
        Me.gb_COM.Controls.Add(Me.cbo_Stopbits)
        Me.gb_COM.Controls.Add(Me.lblStopbits)
        Me.gb_COM.Controls.Add(Me.cbo_COM)
        Me.gb_COM.Controls.Add(Me.lbl_Parity)
        Me.gb_COM.Controls.Add(Me.cbo_Baudrate)
        Me.gb_COM.Controls.Add(Me.lbl_Databits)
        Me.gb_COM.Controls.Add(Me.cbo_Paritaet)
        Me.gb_COM.Controls.Add(Me.lbl_Baudrate)
        Me.gb_COM.Controls.Add(Me.cbo_Databits)
        Me.gb_COM.Controls.Add(Me.lbl_COM)
        Me.gb_COM.Location = New System.Drawing.Point(24, 64)
        Me.gb_COM.Name = "gb_COM"
        Me.gb_COM.Size = New System.Drawing.Size(168, 208)
        Me.gb_COM.TabIndex = 102
        Me.gb_COM.TabStop = False
        Me.gb_COM.Text = "COM-Port"
        '
        'LED_COM
        '
        Me.LED_COM.BackColor = System.Drawing.Color.Red
        Me.LED_COM.Cursor = System.Windows.Forms.Cursors.Default
        Me.LED_COM.Enabled = False
        Me.LED_COM.ForeColor = System.Drawing.SystemColors.ControlText
        Me.LED_COM.Location = New System.Drawing.Point(88, 16)
        Me.LED_COM.Name = "LED_COM"
        Me.LED_COM.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LED_COM.Size = New System.Drawing.Size(64, 24)
        Me.LED_COM.TabIndex = 1
        Me.LED_COM.UseVisualStyleBackColor = False
        '
        'cbo_Stopbits
        '
        Me.cbo_Stopbits.ItemHeight = 13
        Me.cbo_Stopbits.Items.AddRange(New Object() {"1", "2"})
        Me.cbo_Stopbits.Location = New System.Drawing.Point(88, 176)
        Me.cbo_Stopbits.Name = "cbo_Stopbits"
        Me.cbo_Stopbits.Size = New System.Drawing.Size(64, 21)
        Me.cbo_Stopbits.Sorted = True
        Me.cbo_Stopbits.TabIndex = 6
        Me.cbo_Stopbits.Text = "1"
        '
        'lblStopbits
        '
        Me.lblStopbits.AutoSize = True
        Me.lblStopbits.Location = New System.Drawing.Point(16, 184)
        Me.lblStopbits.Name = "lblStopbits"
        Me.lblStopbits.Size = New System.Drawing.Size(48, 13)
        Me.lblStopbits.TabIndex = 0
        Me.lblStopbits.Text = "Stopbits:"
        '
        'cbo_COM
        '
        Me.cbo_COM.FormattingEnabled = True
        Me.cbo_COM.ItemHeight = 13
        Me.cbo_COM.Location = New System.Drawing.Point(88, 48)
        Me.cbo_COM.Name = "cbo_COM"
        Me.cbo_COM.Size = New System.Drawing.Size(64, 21)
        Me.cbo_COM.TabIndex = 2
        Me.cbo_COM.Text = "COM2"
        '
        'lbl_Parity
        '
        Me.lbl_Parity.AutoSize = True
        Me.lbl_Parity.Location = New System.Drawing.Point(16, 152)
        Me.lbl_Parity.Name = "lbl_Parity"
        Me.lbl_Parity.Size = New System.Drawing.Size(40, 13)
        Me.lbl_Parity.TabIndex = 0
        Me.lbl_Parity.Text = "Parität:"
        '
        'cbo_Baudrate
        '
        Me.cbo_Baudrate.ItemHeight = 13
        Me.cbo_Baudrate.Items.AddRange(New Object() {"300", "4800", "9600", "19200", "38400 ", "57600", "115200"})
        Me.cbo_Baudrate.Location = New System.Drawing.Point(88, 80)
        Me.cbo_Baudrate.Name = "cbo_Baudrate"
        Me.cbo_Baudrate.Size = New System.Drawing.Size(64, 21)
        Me.cbo_Baudrate.TabIndex = 3
        Me.cbo_Baudrate.Text = "115200"
        '
        'lbl_Databits
        '
        Me.lbl_Databits.AutoSize = True
        Me.lbl_Databits.Location = New System.Drawing.Point(16, 120)
        Me.lbl_Databits.Name = "lbl_Databits"
        Me.lbl_Databits.Size = New System.Drawing.Size(55, 13)
        Me.lbl_Databits.TabIndex = 0
        Me.lbl_Databits.Text = "Datenbits:"
        '
        'cbo_Paritaet
        '
        Me.cbo_Paritaet.ItemHeight = 13
        Me.cbo_Paritaet.Items.AddRange(New Object() {"Even", "None", "Odd"})
        Me.cbo_Paritaet.Location = New System.Drawing.Point(88, 144)
        Me.cbo_Paritaet.Name = "cbo_Paritaet"
        Me.cbo_Paritaet.Size = New System.Drawing.Size(64, 21)
        Me.cbo_Paritaet.TabIndex = 5
        Me.cbo_Paritaet.Text = "None"
        '
        'lbl_Baudrate
        '
        Me.lbl_Baudrate.AutoSize = True
        Me.lbl_Baudrate.Location = New System.Drawing.Point(16, 88)
        Me.lbl_Baudrate.Name = "lbl_Baudrate"
        Me.lbl_Baudrate.Size = New System.Drawing.Size(53, 13)
        Me.lbl_Baudrate.TabIndex = 0
        Me.lbl_Baudrate.Text = "Baudrate:"
        '
        'cbo_Databits
        '
        Me.cbo_Databits.ItemHeight = 13
        Me.cbo_Databits.Items.AddRange(New Object() {"5", "7", "8"})
        Me.cbo_Databits.Location = New System.Drawing.Point(88, 112)
        Me.cbo_Databits.Name = "cbo_Databits"
        Me.cbo_Databits.Size = New System.Drawing.Size(64, 21)
        Me.cbo_Databits.Sorted = True
        Me.cbo_Databits.TabIndex = 4
        Me.cbo_Databits.Text = "8"
        '
        'lbl_COM
        '
        Me.lbl_COM.AutoSize = True
        Me.lbl_COM.Location = New System.Drawing.Point(16, 56)
        Me.lbl_COM.Name = "lbl_COM"
        Me.lbl_COM.Size = New System.Drawing.Size(67, 13)
        Me.lbl_COM.TabIndex = 0
        Me.lbl_COM.Text = "Schnittstelle:"
        '
        'cbo_Port
        '
        Me.cbo_Port.FormattingEnabled = True
        Me.cbo_Port.Items.AddRange(New Object() {"PORTA", "PORTB", "PORTC", "PORTD", "PORTE", "PORTF", "PORTG", "PORTH", "PORTJ"})
        Me.cbo_Port.Location = New System.Drawing.Point(336, 144)
        Me.cbo_Port.Name = "cbo_Port"
        Me.cbo_Port.Size = New System.Drawing.Size(121, 21)
        Me.cbo_Port.TabIndex = 107
        Me.cbo_Port.Text = "PORTA"
        '
        'cmd_All_Outputs
        '
        Me.cmd_All_Outputs.BackColor = System.Drawing.Color.Red
        Me.cmd_All_Outputs.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmd_All_Outputs.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmd_All_Outputs.Location = New System.Drawing.Point(864, 232)
        Me.cmd_All_Outputs.Name = "cmd_All_Outputs"
        Me.cmd_All_Outputs.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmd_All_Outputs.Size = New System.Drawing.Size(96, 33)
        Me.cmd_All_Outputs.TabIndex = 19
        Me.cmd_All_Outputs.Text = "Alle Ausgänge"
        Me.cmd_All_Outputs.UseVisualStyleBackColor = False
        '
        'cbo_Adresse
        '
        Me.cbo_Adresse.FormattingEnabled = True
        Me.cbo_Adresse.Items.AddRange(New Object() {"1", "2", "3", "4", "5", "6", "7", "8", "9", "10", "11", "12", "13", "14", "15", "16"})
        Me.cbo_Adresse.Location = New System.Drawing.Point(208, 144)
        Me.cbo_Adresse.Name = "cbo_Adresse"
        Me.cbo_Adresse.Size = New System.Drawing.Size(121, 21)
        Me.cbo_Adresse.TabIndex = 109
        Me.cbo_Adresse.Text = "1"
        '
        'lbl_Adresse
        '
        Me.lbl_Adresse.AutoSize = True
        Me.lbl_Adresse.Location = New System.Drawing.Point(208, 120)
        Me.lbl_Adresse.Name = "lbl_Adresse"
        Me.lbl_Adresse.Size = New System.Drawing.Size(87, 13)
        Me.lbl_Adresse.TabIndex = 110
        Me.lbl_Adresse.Text = "RS-485 Adresse:"
        '
        'lbl_Port
        '
        Me.lbl_Port.AutoSize = True
        Me.lbl_Port.Location = New System.Drawing.Point(336, 120)
        Me.lbl_Port.Name = "lbl_Port"
        Me.lbl_Port.Size = New System.Drawing.Size(29, 13)
        Me.lbl_Port.TabIndex = 111
        Me.lbl_Port.Text = "Port:"
        '
        'cmd_COM
        '
        Me.cmd_COM.Location = New System.Drawing.Point(208, 80)
        Me.cmd_COM.Name = "cmd_COM"
        Me.cmd_COM.Size = New System.Drawing.Size(120, 23)
        Me.cmd_COM.TabIndex = 112
        Me.cmd_COM.Text = "COM-Port öffnen"
        Me.cmd_COM.UseVisualStyleBackColor = True
        '
        'cmd_Beenden
        '
        Me.cmd_Beenden.Location = New System.Drawing.Point(464, 80)
        Me.cmd_Beenden.Name = "cmd_Beenden"
        Me.cmd_Beenden.Size = New System.Drawing.Size(120, 23)
        Me.cmd_Beenden.TabIndex = 113
        Me.cmd_Beenden.Text = "&Ende"
        Me.cmd_Beenden.UseVisualStyleBackColor = True
        '
        'cmd_Hilfe
        '
        Me.cmd_Hilfe.Location = New System.Drawing.Point(336, 80)
        Me.cmd_Hilfe.Name = "cmd_Hilfe"
        Me.cmd_Hilfe.Size = New System.Drawing.Size(120, 23)
        Me.cmd_Hilfe.TabIndex = 114
        Me.cmd_Hilfe.Text = "&Hilfe"
        Me.cmd_Hilfe.UseVisualStyleBackColor = True
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(16, 24)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(40, 13)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "Status:"
        '
        'frm_Main
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.SystemColors.Control
        Me.ClientSize = New System.Drawing.Size(994, 369)
        Me.Controls.Add(Me.cmd_Hilfe)
        Me.Controls.Add(Me.cmd_Beenden)
        Me.Controls.Add(Me.cmd_COM)
        Me.Controls.Add(Me.lbl_Port)
        Me.Controls.Add(Me.lbl_Adresse)
        Me.Controls.Add(Me.cbo_Adresse)
        Me.Controls.Add(Me.cmd_All_Outputs)
        Me.Controls.Add(Me.cbo_Port)
        Me.Controls.Add(Me.gb_COM)
        Me.Controls.Add(Me.sts_Main)
        Me.Controls.Add(Me.ts_Menu)
        Me.Controls.Add(Me.cmdAusgang8)
        Me.Controls.Add(Me.cmdAusgang7)
        Me.Controls.Add(Me.cmdAusgang6)
        Me.Controls.Add(Me.cmdAusgang5)
        Me.Controls.Add(Me.cmdAusgang4)
        Me.Controls.Add(Me.cmdAusgang3)
        Me.Controls.Add(Me.cmdAusgang2)
        Me.Controls.Add(Me.cmdAusgang1)
        Me.Controls.Add(Me.MainMenu1)
        Me.Cursor = System.Windows.Forms.Cursors.Default
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Location = New System.Drawing.Point(4, 42)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frm_Main"
        Me.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Version {0}.{1:00}"
        Me.MainMenu1.ResumeLayout(False)
        Me.MainMenu1.PerformLayout()
        Me.ts_Menu.ResumeLayout(False)
        Me.ts_Menu.PerformLayout()
        Me.sts_Main.ResumeLayout(False)
        Me.sts_Main.PerformLayout()
        Me.gb_COM.ResumeLayout(False)
        Me.gb_COM.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

	End Sub
	Friend WithEvents ts_Menu As System.Windows.Forms.ToolStrip
	Friend WithEvents ts_Produktinformationen As System.Windows.Forms.ToolStripButton
	Friend WithEvents ts_Hilfe As System.Windows.Forms.ToolStripButton
	Friend WithEvents ts_Beenden As System.Windows.Forms.ToolStripButton
	Friend WithEvents ts_Config As System.Windows.Forms.ToolStripButton
    Friend WithEvents mnuProgrammKonfigurieren As System.Windows.Forms.ToolStripMenuItem
	Friend WithEvents mnuEinstellungenAktualisieren As System.Windows.Forms.ToolStripMenuItem
	Friend WithEvents sts_Main As System.Windows.Forms.StatusStrip
	Friend WithEvents sts_DateTime As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents tmr_Uhrzeit As System.Windows.Forms.Timer
	Friend WithEvents gb_COM As System.Windows.Forms.GroupBox
	Friend WithEvents cbo_Stopbits As System.Windows.Forms.ComboBox
	Friend WithEvents lblStopbits As System.Windows.Forms.Label
	Friend WithEvents cbo_COM As System.Windows.Forms.ComboBox
	Friend WithEvents lbl_Parity As System.Windows.Forms.Label
	Friend WithEvents cbo_Baudrate As System.Windows.Forms.ComboBox
	Friend WithEvents lbl_Databits As System.Windows.Forms.Label
	Friend WithEvents cbo_Paritaet As System.Windows.Forms.ComboBox
	Friend WithEvents lbl_Baudrate As System.Windows.Forms.Label
	Friend WithEvents cbo_Databits As System.Windows.Forms.ComboBox
	Friend WithEvents lbl_COM As System.Windows.Forms.Label
    Friend WithEvents cbo_Port As System.Windows.Forms.ComboBox
    Public WithEvents cmd_All_Outputs As System.Windows.Forms.Button
	Friend WithEvents mnu_All_Outputs As System.Windows.Forms.ToolStripMenuItem
	Friend WithEvents cbo_Adresse As System.Windows.Forms.ComboBox
	Friend WithEvents lbl_Adresse As System.Windows.Forms.Label
	Friend WithEvents lbl_Port As System.Windows.Forms.Label
	Friend WithEvents cmd_COM As System.Windows.Forms.Button
    Friend WithEvents cmd_Beenden As System.Windows.Forms.Button
	Friend WithEvents cmd_Hilfe As System.Windows.Forms.Button
    Public WithEvents LED_COM As System.Windows.Forms.Button
	Friend WithEvents Label1 As System.Windows.Forms.Label
#End Region 
End Class
