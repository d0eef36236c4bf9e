Partial Class CodeRechner
    Inherits System.Windows.Forms.Form

    'Hinweis: Die folgende Prozedur ist für den Windows Form-Designer erforderlich.
    'Das Bearbeiten ist mit dem Windows Form-Designer möglich.  
    'Das Bearbeiten mit dem Code-Editor ist nicht möglich.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(CodeRechner))
        Me.Label12 = New System.Windows.Forms.Label()
        Me.TextBoxTM = New System.Windows.Forms.TextBox()
        Me.ButtonZeileLöschen = New System.Windows.Forms.Button()
        Me.ButtonListeLöschen = New System.Windows.Forms.Button()
        Me.LabelExport = New System.Windows.Forms.Label()
        Me.TextBoxNr = New System.Windows.Forms.TextBox()
        Me.LabelNr = New System.Windows.Forms.Label()
        Me.TextBoxName = New System.Windows.Forms.TextBox()
        Me.LabelName = New System.Windows.Forms.Label()
        Me.CodeAusgabe = New System.Windows.Forms.Label()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.TextBoxLSB = New System.Windows.Forms.TextBox()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.TextBoxMSB = New System.Windows.Forms.TextBox()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.TextBoxW26 = New System.Windows.Forms.TextBox()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.TextBoxW32 = New System.Windows.Forms.TextBox()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.TextBoxW34 = New System.Windows.Forms.TextBox()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.TextBoxDorma = New System.Windows.Forms.TextBox()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.TextBoxH8 = New System.Windows.Forms.TextBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Timer1 = New System.Windows.Forms.Timer(Me.components)
        Me.TextBoxZKn = New System.Windows.Forms.TextBox()
        Me.TextBoxIK3n = New System.Windows.Forms.TextBox()
        Me.TextBoxIK2n = New System.Windows.Forms.TextBox()
        Me.TextBoxH10 = New System.Windows.Forms.TextBox()
        Me.ButtonRechnen = New System.Windows.Forms.Button()
        Me.TextBoxEingabe = New System.Windows.Forms.TextBox()
        Me.LabelEingabe = New System.Windows.Forms.Label()
        Me.LabelCode = New System.Windows.Forms.Label()
        Me.MenüDatei = New System.Windows.Forms.ToolStripMenuItem()
        Me.ProgrammBeenden = New System.Windows.Forms.ToolStripMenuItem()
        Me.LabelLeser = New System.Windows.Forms.Label()
        Me.ComboBox2Code = New System.Windows.Forms.ComboBox()
        Me.MenüHilfe = New System.Windows.Forms.ToolStripMenuItem()
        Me.HilfeToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.LizenzToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.LizenzierungMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.FaEvvitixToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.SeriennummerAnfordernToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.FaEvvitixToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.LizenzdateiLöschen = New System.Windows.Forms.ToolStripMenuItem()
        Me.HomepageToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.DownloadseiteToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.NachUpdateSuchenToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.MenüInfo = New System.Windows.Forms.ToolStripMenuItem()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.MenüOption = New System.Windows.Forms.ToolStripMenuItem()
        Me.Einstellungen = New System.Windows.Forms.ToolStripMenuItem()
        Me.Standards = New System.Windows.Forms.ToolStripMenuItem()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.ComboBox1Leser = New System.Windows.Forms.ComboBox()
        Me.Menü1 = New System.Windows.Forms.MenuStrip()
        Me.MenüDummy = New System.Windows.Forms.ToolStripMenuItem()
        Me.MenüExtras = New System.Windows.Forms.ToolStripMenuItem()
        Me.MenüListeEinblenden = New System.Windows.Forms.ToolStripMenuItem()
        Me.ExternImportierenToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ButtonLöschenNr = New System.Windows.Forms.Button()
        Me.ButtonLöschenName = New System.Windows.Forms.Button()
        Me.ButtonLöschenEingabe = New System.Windows.Forms.Button()
        Me.CBNameX = New System.Windows.Forms.CheckBox()
        Me.CBNrX = New System.Windows.Forms.CheckBox()
        Me.CBTM = New System.Windows.Forms.CheckBox()
        Me.CBLfdNr = New System.Windows.Forms.CheckBox()
        Me.LabelLfdNr = New System.Windows.Forms.Label()
        Me.CBH10 = New System.Windows.Forms.CheckBox()
        Me.CBIK2n = New System.Windows.Forms.CheckBox()
        Me.CBIK3n = New System.Windows.Forms.CheckBox()
        Me.CBZKn = New System.Windows.Forms.CheckBox()
        Me.CBH8 = New System.Windows.Forms.CheckBox()
        Me.CBLSB = New System.Windows.Forms.CheckBox()
        Me.CBDorma = New System.Windows.Forms.CheckBox()
        Me.CBMSB = New System.Windows.Forms.CheckBox()
        Me.CBW34 = New System.Windows.Forms.CheckBox()
        Me.CBW26 = New System.Windows.Forms.CheckBox()
        Me.CBW32 = New System.Windows.Forms.CheckBox()
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.TextBoxMSBMD = New System.Windows.Forms.TextBox()
        Me.TextBoxISMD = New System.Windows.Forms.TextBox()
        Me.TextBoxLSBMD = New System.Windows.Forms.TextBox()
        Me.TextBoxHTS = New System.Windows.Forms.TextBox()
        Me.TextBoxISMC = New System.Windows.Forms.TextBox()
        Me.TextBoxZXUA = New System.Windows.Forms.TextBox()
        Me.TextBoxZKx = New System.Windows.Forms.TextBox()
        Me.TextBoxIK3x = New System.Windows.Forms.TextBox()
        Me.TextBoxIK2x = New System.Windows.Forms.TextBox()
        Me.LabelKurzeVariante = New System.Windows.Forms.Label()
        Me.TextBoxSV_SI = New System.Windows.Forms.TextBox()
        Me.TextBoxDummi = New System.Windows.Forms.TextBox()
        Me.ClipboardText = New System.Windows.Forms.Label()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.Label15 = New System.Windows.Forms.Label()
        Me.CBMSBMD = New System.Windows.Forms.CheckBox()
        Me.Label16 = New System.Windows.Forms.Label()
        Me.CBISMD = New System.Windows.Forms.CheckBox()
        Me.Label17 = New System.Windows.Forms.Label()
        Me.CBLSBMD = New System.Windows.Forms.CheckBox()
        Me.Label18 = New System.Windows.Forms.Label()
        Me.NotifyIcon = New System.Windows.Forms.NotifyIcon(Me.components)
        Me.NotifyIconMenuStrip = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.CodeRechnerMI = New System.Windows.Forms.ToolStripMenuItem()
        Me.ListeEinblendenMI = New System.Windows.Forms.ToolStripMenuItem()
        Me.ExternImportMI = New System.Windows.Forms.ToolStripMenuItem()
        Me.EinstellungenMI = New System.Windows.Forms.ToolStripMenuItem()
        Me.TrayIconMI = New System.Windows.Forms.ToolStripMenuItem()
        Me.Trenner1 = New System.Windows.Forms.ToolStripSeparator()
        Me.HomepageMI = New System.Windows.Forms.ToolStripMenuItem()
        Me.DownloadseiteMI = New System.Windows.Forms.ToolStripMenuItem()
        Me.UpdateMI = New System.Windows.Forms.ToolStripMenuItem()
        Me.ÜberMI = New System.Windows.Forms.ToolStripMenuItem()
        Me.Trenner2 = New System.Windows.Forms.ToolStripSeparator()
        Me.BeendenMI = New System.Windows.Forms.ToolStripMenuItem()
        Me.Label19 = New System.Windows.Forms.Label()
        Me.CBHTS = New System.Windows.Forms.CheckBox()
        Me.CBISMC = New System.Windows.Forms.CheckBox()
        Me.Label20 = New System.Windows.Forms.Label()
        Me.CBZXUA = New System.Windows.Forms.CheckBox()
        Me.Label21 = New System.Windows.Forms.Label()
        Me.CBIK2x = New System.Windows.Forms.CheckBox()
        Me.CBIK3x = New System.Windows.Forms.CheckBox()
        Me.CBZKx = New System.Windows.Forms.CheckBox()
        Me.ShapeContainer2 = New Microsoft.VisualBasic.PowerPacks.ShapeContainer()
        Me.Timer2 = New System.Windows.Forms.Timer(Me.components)
        Me.CBPinX = New System.Windows.Forms.CheckBox()
        Me.ButtonLöschenPin = New System.Windows.Forms.Button()
        Me.TextBoxPin = New System.Windows.Forms.TextBox()
        Me.LabelPin = New System.Windows.Forms.Label()
        Me.LabelGenerator = New System.Windows.Forms.Label()
        Me.NumericUpDownGen = New System.Windows.Forms.NumericUpDown()
        Me.CB_Pin_Gen = New System.Windows.Forms.ComboBox()
        Me.CBGerade = New System.Windows.Forms.CheckBox()
        Me.LabelGerade = New System.Windows.Forms.Label()
        Me.BT_Pin = New System.Windows.Forms.Button()
        Me.Counter = New System.Windows.Forms.Label()
        Me.CBSV_SI = New System.Windows.Forms.CheckBox()
        Me.Label25 = New System.Windows.Forms.Label()
        Me.CBSV_Minus = New System.Windows.Forms.CheckBox()
        Me.LabelSV_Minus = New System.Windows.Forms.Label()
        Me.ShapeContainer1 = New Microsoft.VisualBasic.PowerPacks.ShapeContainer()
        Me.LineShape2 = New Microsoft.VisualBasic.PowerPacks.LineShape()
        Me.LineShape1 = New Microsoft.VisualBasic.PowerPacks.LineShape()
        Me.BackgroundWorker1 = New System.ComponentModel.BackgroundWorker()
        Me.Menü1.SuspendLayout()
        Me.NotifyIconMenuStrip.SuspendLayout()
        CType(Me.NumericUpDownGen, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.Label12.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label12.Location = New System.Drawing.Point(231, 322)
        Me.Label12.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(72, 15)
        Me.Label12.TabIndex = 0
        Me.Label12.Text = "TimeMaster:"
        '
        'TextBoxTM
        '
        Me.TextBoxTM.BackColor = System.Drawing.SystemColors.ButtonHighlight
        Me.TextBoxTM.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.TextBoxTM.Location = New System.Drawing.Point(311, 317)
        Me.TextBoxTM.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBoxTM.Name = "TextBoxTM"
        Me.TextBoxTM.ReadOnly = True
        Me.TextBoxTM.Size = New System.Drawing.Size(138, 23)
        Me.TextBoxTM.TabIndex = 45
        Me.TextBoxTM.TabStop = False
        Me.TextBoxTM.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.ToolTip1.SetToolTip(Me.TextBoxTM, "Doppelklick für Kopieren in Zwischenablage")
        '
        'ButtonZeileLöschen
        '
        Me.ButtonZeileLöschen.BackColor = System.Drawing.SystemColors.Control
        Me.ButtonZeileLöschen.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.ButtonZeileLöschen.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.ButtonZeileLöschen.Location = New System.Drawing.Point(11, 168)
        Me.ButtonZeileLöschen.Margin = New System.Windows.Forms.Padding(4)
        Me.ButtonZeileLöschen.Name = "ButtonZeileLöschen"
        Me.ButtonZeileLöschen.Size = New System.Drawing.Size(185, 23)
        Me.ButtonZeileLöschen.TabIndex = 4
        Me.ButtonZeileLöschen.Text = "letzte Zeile löschen"
        Me.ButtonZeileLöschen.UseVisualStyleBackColor = False
        '
        'ButtonListeLöschen
        '
        Me.ButtonListeLöschen.BackColor = System.Drawing.SystemColors.Control
        Me.ButtonListeLöschen.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.ButtonListeLöschen.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.ButtonListeLöschen.Location = New System.Drawing.Point(11, 197)
        Me.ButtonListeLöschen.Margin = New System.Windows.Forms.Padding(4)
        Me.ButtonListeLöschen.Name = "ButtonListeLöschen"
        Me.ButtonListeLöschen.Size = New System.Drawing.Size(185, 23)
        Me.ButtonListeLöschen.TabIndex = 5
        Me.ButtonListeLöschen.Text = "gesamte Liste löschen"
        Me.ButtonListeLöschen.UseVisualStyleBackColor = False
        '
        'LabelExport
        '
        Me.LabelExport.AutoSize = True
        Me.LabelExport.BackColor = System.Drawing.Color.WhiteSmoke
        Me.LabelExport.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.LabelExport.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.LabelExport.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.LabelExport.Location = New System.Drawing.Point(12, 148)
        Me.LabelExport.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.LabelExport.Name = "LabelExport"
        Me.LabelExport.Size = New System.Drawing.Size(95, 17)
        Me.LabelExport.TabIndex = 0
        Me.LabelExport.Text = "Für Export-Liste:"
        '
        'TextBoxNr
        '
        Me.TextBoxNr.AcceptsReturn = True
        Me.TextBoxNr.BackColor = System.Drawing.SystemColors.ButtonHighlight
        Me.TextBoxNr.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.TextBoxNr.Location = New System.Drawing.Point(12, 276)
        Me.TextBoxNr.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBoxNr.Name = "TextBoxNr"
        Me.TextBoxNr.Size = New System.Drawing.Size(160, 23)
        Me.TextBoxNr.TabIndex = 6
        '
        'LabelNr
        '
        Me.LabelNr.AutoSize = True
        Me.LabelNr.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.LabelNr.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.LabelNr.Location = New System.Drawing.Point(12, 258)
        Me.LabelNr.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.LabelNr.Name = "LabelNr"
        Me.LabelNr.Size = New System.Drawing.Size(26, 15)
        Me.LabelNr.TabIndex = 0
        Me.LabelNr.Text = "Nr.:"
        '
        'TextBoxName
        '
        Me.TextBoxName.AcceptsReturn = True
        Me.TextBoxName.BackColor = System.Drawing.SystemColors.ButtonHighlight
        Me.TextBoxName.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.TextBoxName.Location = New System.Drawing.Point(12, 320)
        Me.TextBoxName.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBoxName.Name = "TextBoxName"
        Me.TextBoxName.Size = New System.Drawing.Size(160, 23)
        Me.TextBoxName.TabIndex = 8
        '
        'LabelName
        '
        Me.LabelName.AutoSize = True
        Me.LabelName.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.LabelName.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.LabelName.Location = New System.Drawing.Point(12, 302)
        Me.LabelName.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.LabelName.Name = "LabelName"
        Me.LabelName.Size = New System.Drawing.Size(42, 15)
        Me.LabelName.TabIndex = 0
        Me.LabelName.Text = "Name:"
        '
        'CodeAusgabe
        '
        Me.CodeAusgabe.AutoSize = True
        Me.CodeAusgabe.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Underline)
        Me.CodeAusgabe.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.CodeAusgabe.Location = New System.Drawing.Point(309, 34)
        Me.CodeAusgabe.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.CodeAusgabe.Name = "CodeAusgabe"
        Me.CodeAusgabe.Size = New System.Drawing.Size(56, 15)
        Me.CodeAusgabe.TabIndex = 0
        Me.CodeAusgabe.Text = "Ausgabe:"
        Me.CodeAusgabe.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.ToolTip1.SetToolTip(Me.CodeAusgabe, resources.GetString("CodeAusgabe.ToolTip"))
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.Label11.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label11.Location = New System.Drawing.Point(274, 427)
        Me.Label11.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(29, 15)
        Me.Label11.TabIndex = 0
        Me.Label11.Text = "LSB:"
        '
        'TextBoxLSB
        '
        Me.TextBoxLSB.BackColor = System.Drawing.SystemColors.ButtonHighlight
        Me.TextBoxLSB.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.TextBoxLSB.Location = New System.Drawing.Point(311, 423)
        Me.TextBoxLSB.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBoxLSB.Name = "TextBoxLSB"
        Me.TextBoxLSB.ReadOnly = True
        Me.TextBoxLSB.Size = New System.Drawing.Size(138, 23)
        Me.TextBoxLSB.TabIndex = 47
        Me.TextBoxLSB.TabStop = False
        Me.TextBoxLSB.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.ToolTip1.SetToolTip(Me.TextBoxLSB, "Doppelklick für Kopieren in Zwischenablage")
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.Label10.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label10.Location = New System.Drawing.Point(269, 405)
        Me.Label10.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(34, 15)
        Me.Label10.TabIndex = 0
        Me.Label10.Text = "MSB:"
        '
        'TextBoxMSB
        '
        Me.TextBoxMSB.BackColor = System.Drawing.SystemColors.ButtonHighlight
        Me.TextBoxMSB.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.TextBoxMSB.Location = New System.Drawing.Point(311, 401)
        Me.TextBoxMSB.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBoxMSB.Name = "TextBoxMSB"
        Me.TextBoxMSB.ReadOnly = True
        Me.TextBoxMSB.Size = New System.Drawing.Size(138, 23)
        Me.TextBoxMSB.TabIndex = 46
        Me.TextBoxMSB.TabStop = False
        Me.TextBoxMSB.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.ToolTip1.SetToolTip(Me.TextBoxMSB, "Doppelklick für Kopieren in Zwischenablage")
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.Label9.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label9.Location = New System.Drawing.Point(231, 300)
        Me.Label9.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(72, 15)
        Me.Label9.TabIndex = 0
        Me.Label9.Text = "Wiegand 26:"
        '
        'TextBoxW26
        '
        Me.TextBoxW26.BackColor = System.Drawing.SystemColors.ButtonHighlight
        Me.TextBoxW26.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.TextBoxW26.Location = New System.Drawing.Point(311, 295)
        Me.TextBoxW26.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBoxW26.Name = "TextBoxW26"
        Me.TextBoxW26.ReadOnly = True
        Me.TextBoxW26.Size = New System.Drawing.Size(138, 23)
        Me.TextBoxW26.TabIndex = 44
        Me.TextBoxW26.TabStop = False
        Me.TextBoxW26.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.ToolTip1.SetToolTip(Me.TextBoxW26, "Doppelklick für Kopieren in Zwischenablage")
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.Label8.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label8.Location = New System.Drawing.Point(231, 278)
        Me.Label8.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(72, 15)
        Me.Label8.TabIndex = 0
        Me.Label8.Text = "Wiegand 32:"
        '
        'TextBoxW32
        '
        Me.TextBoxW32.BackColor = System.Drawing.SystemColors.ButtonHighlight
        Me.TextBoxW32.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.TextBoxW32.Location = New System.Drawing.Point(311, 273)
        Me.TextBoxW32.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBoxW32.Name = "TextBoxW32"
        Me.TextBoxW32.ReadOnly = True
        Me.TextBoxW32.Size = New System.Drawing.Size(138, 23)
        Me.TextBoxW32.TabIndex = 43
        Me.TextBoxW32.TabStop = False
        Me.TextBoxW32.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.ToolTip1.SetToolTip(Me.TextBoxW32, "Doppelklick für Kopieren in Zwischenablage")
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.Label7.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label7.Location = New System.Drawing.Point(151, 256)
        Me.Label7.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(152, 15)
        Me.Label7.TabIndex = 0
        Me.Label7.Text = "TelenotX,ACTICON,WEG 34:"
        '
        'TextBoxW34
        '
        Me.TextBoxW34.BackColor = System.Drawing.SystemColors.ButtonHighlight
        Me.TextBoxW34.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.TextBoxW34.Location = New System.Drawing.Point(311, 251)
        Me.TextBoxW34.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBoxW34.Name = "TextBoxW34"
        Me.TextBoxW34.ReadOnly = True
        Me.TextBoxW34.Size = New System.Drawing.Size(138, 23)
        Me.TextBoxW34.TabIndex = 42
        Me.TextBoxW34.TabStop = False
        Me.TextBoxW34.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.ToolTip1.SetToolTip(Me.TextBoxW34, "Doppelklick für Kopieren in Zwischenablage")
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.Label6.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label6.Location = New System.Drawing.Point(244, 234)
        Me.Label6.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(59, 15)
        Me.Label6.TabIndex = 0
        Me.Label6.Text = "DormaXS:"
        '
        'TextBoxDorma
        '
        Me.TextBoxDorma.BackColor = System.Drawing.SystemColors.ButtonHighlight
        Me.TextBoxDorma.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.TextBoxDorma.Location = New System.Drawing.Point(311, 229)
        Me.TextBoxDorma.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBoxDorma.Name = "TextBoxDorma"
        Me.TextBoxDorma.ReadOnly = True
        Me.TextBoxDorma.Size = New System.Drawing.Size(138, 23)
        Me.TextBoxDorma.TabIndex = 41
        Me.TextBoxDorma.TabStop = False
        Me.TextBoxDorma.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.ToolTip1.SetToolTip(Me.TextBoxDorma, "Doppelklick für Kopieren in Zwischenablage")
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.Label5.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label5.Location = New System.Drawing.Point(209, 190)
        Me.Label5.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(94, 15)
        Me.Label5.TabIndex = 0
        Me.Label5.Text = "HEX8,COMLock:"
        '
        'TextBoxH8
        '
        Me.TextBoxH8.BackColor = System.Drawing.SystemColors.ButtonHighlight
        Me.TextBoxH8.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.TextBoxH8.Location = New System.Drawing.Point(311, 185)
        Me.TextBoxH8.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBoxH8.Name = "TextBoxH8"
        Me.TextBoxH8.ReadOnly = True
        Me.TextBoxH8.Size = New System.Drawing.Size(138, 23)
        Me.TextBoxH8.TabIndex = 39
        Me.TextBoxH8.TabStop = False
        Me.TextBoxH8.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.ToolTip1.SetToolTip(Me.TextBoxH8, "Doppelklick für Kopieren in Zwischenablage")
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.Label4.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label4.Location = New System.Drawing.Point(230, 124)
        Me.Label4.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(73, 15)
        Me.Label4.TabIndex = 0
        Me.Label4.Text = "ZK / Codier.:"
        '
        'Timer1
        '
        Me.Timer1.Interval = 1000
        '
        'TextBoxZKn
        '
        Me.TextBoxZKn.BackColor = System.Drawing.SystemColors.ButtonHighlight
        Me.TextBoxZKn.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.TextBoxZKn.Location = New System.Drawing.Point(311, 119)
        Me.TextBoxZKn.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBoxZKn.Name = "TextBoxZKn"
        Me.TextBoxZKn.ReadOnly = True
        Me.TextBoxZKn.Size = New System.Drawing.Size(138, 23)
        Me.TextBoxZKn.TabIndex = 36
        Me.TextBoxZKn.TabStop = False
        Me.TextBoxZKn.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.ToolTip1.SetToolTip(Me.TextBoxZKn, "Doppelklick für Kopieren in Zwischenablage")
        '
        'TextBoxIK3n
        '
        Me.TextBoxIK3n.BackColor = System.Drawing.SystemColors.ButtonHighlight
        Me.TextBoxIK3n.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.TextBoxIK3n.Location = New System.Drawing.Point(311, 75)
        Me.TextBoxIK3n.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBoxIK3n.Name = "TextBoxIK3n"
        Me.TextBoxIK3n.ReadOnly = True
        Me.TextBoxIK3n.Size = New System.Drawing.Size(138, 23)
        Me.TextBoxIK3n.TabIndex = 34
        Me.TextBoxIK3n.TabStop = False
        Me.TextBoxIK3n.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.ToolTip1.SetToolTip(Me.TextBoxIK3n, "Doppelklick für Kopieren in Zwischenablage")
        '
        'TextBoxIK2n
        '
        Me.TextBoxIK2n.BackColor = System.Drawing.SystemColors.ButtonHighlight
        Me.TextBoxIK2n.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.TextBoxIK2n.Location = New System.Drawing.Point(311, 97)
        Me.TextBoxIK2n.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBoxIK2n.Name = "TextBoxIK2n"
        Me.TextBoxIK2n.ReadOnly = True
        Me.TextBoxIK2n.Size = New System.Drawing.Size(138, 23)
        Me.TextBoxIK2n.TabIndex = 32
        Me.TextBoxIK2n.TabStop = False
        Me.TextBoxIK2n.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.ToolTip1.SetToolTip(Me.TextBoxIK2n, "Doppelklick für Kopieren in Zwischenablage")
        '
        'TextBoxH10
        '
        Me.TextBoxH10.BackColor = System.Drawing.SystemColors.ButtonHighlight
        Me.TextBoxH10.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.TextBoxH10.Location = New System.Drawing.Point(311, 53)
        Me.TextBoxH10.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBoxH10.Name = "TextBoxH10"
        Me.TextBoxH10.ReadOnly = True
        Me.TextBoxH10.Size = New System.Drawing.Size(138, 23)
        Me.TextBoxH10.TabIndex = 31
        Me.TextBoxH10.TabStop = False
        Me.TextBoxH10.Tag = ""
        Me.TextBoxH10.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.ToolTip1.SetToolTip(Me.TextBoxH10, "Doppelklick für Kopieren in Zwischenablage")
        '
        'ButtonRechnen
        '
        Me.ButtonRechnen.BackColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.ButtonRechnen.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.ButtonRechnen.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.ButtonRechnen.Location = New System.Drawing.Point(11, 522)
        Me.ButtonRechnen.Margin = New System.Windows.Forms.Padding(4)
        Me.ButtonRechnen.Name = "ButtonRechnen"
        Me.ButtonRechnen.Size = New System.Drawing.Size(185, 23)
        Me.ButtonRechnen.TabIndex = 18
        Me.ButtonRechnen.Text = "Umrechnen"
        Me.ButtonRechnen.UseVisualStyleBackColor = False
        '
        'TextBoxEingabe
        '
        Me.TextBoxEingabe.AcceptsReturn = True
        Me.TextBoxEingabe.BackColor = System.Drawing.SystemColors.ButtonHighlight
        Me.TextBoxEingabe.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.TextBoxEingabe.Location = New System.Drawing.Point(12, 493)
        Me.TextBoxEingabe.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBoxEingabe.Name = "TextBoxEingabe"
        Me.TextBoxEingabe.Size = New System.Drawing.Size(160, 23)
        Me.TextBoxEingabe.TabIndex = 16
        Me.ToolTip1.SetToolTip(Me.TextBoxEingabe, "Doppelklick zum Einfügen aus Zwischenablage")
        '
        'LabelEingabe
        '
        Me.LabelEingabe.AutoSize = True
        Me.LabelEingabe.BackColor = System.Drawing.Color.WhiteSmoke
        Me.LabelEingabe.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.LabelEingabe.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.LabelEingabe.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.LabelEingabe.Location = New System.Drawing.Point(12, 472)
        Me.LabelEingabe.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.LabelEingabe.Name = "LabelEingabe"
        Me.LabelEingabe.Size = New System.Drawing.Size(54, 17)
        Me.LabelEingabe.TabIndex = 0
        Me.LabelEingabe.Text = "Eingabe:"
        '
        'LabelCode
        '
        Me.LabelCode.AutoSize = True
        Me.LabelCode.BackColor = System.Drawing.Color.WhiteSmoke
        Me.LabelCode.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.LabelCode.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.LabelCode.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.LabelCode.Location = New System.Drawing.Point(12, 91)
        Me.LabelCode.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.LabelCode.Name = "LabelCode"
        Me.LabelCode.Size = New System.Drawing.Size(123, 17)
        Me.LabelCode.TabIndex = 0
        Me.LabelCode.Text = "Codetyp / Eingabe in:"
        Me.LabelCode.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'MenüDatei
        '
        Me.MenüDatei.DoubleClickEnabled = True
        Me.MenüDatei.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ProgrammBeenden})
        Me.MenüDatei.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.MenüDatei.Name = "MenüDatei"
        Me.MenüDatei.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.MenüDatei.Size = New System.Drawing.Size(46, 20)
        Me.MenüDatei.Text = "Datei"
        '
        'ProgrammBeenden
        '
        Me.ProgrammBeenden.Name = "ProgrammBeenden"
        Me.ProgrammBeenden.Size = New System.Drawing.Size(180, 22)
        Me.ProgrammBeenden.Text = "Programm Beenden"
        '
        'LabelLeser
        '
        Me.LabelLeser.AutoSize = True
        Me.LabelLeser.BackColor = System.Drawing.Color.WhiteSmoke
        Me.LabelLeser.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.LabelLeser.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.LabelLeser.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.LabelLeser.Location = New System.Drawing.Point(12, 34)
        Me.LabelLeser.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.LabelLeser.Name = "LabelLeser"
        Me.LabelLeser.Size = New System.Drawing.Size(201, 17)
        Me.LabelLeser.TabIndex = 0
        Me.LabelLeser.Text = "HID-USB-Leser-/ Datenträgerformat:"
        Me.LabelLeser.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'ComboBox2Code
        '
        Me.ComboBox2Code.AllowDrop = True
        Me.ComboBox2Code.BackColor = System.Drawing.SystemColors.ButtonHighlight
        Me.ComboBox2Code.Cursor = System.Windows.Forms.Cursors.Hand
        Me.ComboBox2Code.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBox2Code.DropDownWidth = 206
        Me.ComboBox2Code.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.ComboBox2Code.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.ComboBox2Code.ForeColor = System.Drawing.SystemColors.WindowText
        Me.ComboBox2Code.FormattingEnabled = True
        Me.ComboBox2Code.Location = New System.Drawing.Point(12, 111)
        Me.ComboBox2Code.Margin = New System.Windows.Forms.Padding(4)
        Me.ComboBox2Code.Name = "ComboBox2Code"
        Me.ComboBox2Code.Size = New System.Drawing.Size(200, 23)
        Me.ComboBox2Code.TabIndex = 3
        Me.ComboBox2Code.Tag = ""
        '
        'MenüHilfe
        '
        Me.MenüHilfe.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.HilfeToolStripMenuItem, Me.LizenzToolStripMenuItem, Me.HomepageToolStripMenuItem, Me.DownloadseiteToolStripMenuItem, Me.NachUpdateSuchenToolStripMenuItem, Me.MenüInfo})
        Me.MenüHilfe.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.MenüHilfe.Name = "MenüHilfe"
        Me.MenüHilfe.Size = New System.Drawing.Size(44, 20)
        Me.MenüHilfe.Text = "Hilfe"
        '
        'HilfeToolStripMenuItem
        '
        Me.HilfeToolStripMenuItem.Name = "HilfeToolStripMenuItem"
        Me.HilfeToolStripMenuItem.Size = New System.Drawing.Size(243, 22)
        Me.HilfeToolStripMenuItem.Text = "Hilfe anzeigen"
        '
        'LizenzToolStripMenuItem
        '
        Me.LizenzToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.LizenzierungMenuItem, Me.FaEvvitixToolStripMenuItem, Me.LizenzdateiLöschen})
        Me.LizenzToolStripMenuItem.Name = "LizenzToolStripMenuItem"
        Me.LizenzToolStripMenuItem.Size = New System.Drawing.Size(243, 22)
        Me.LizenzToolStripMenuItem.Text = "Lizenz zur Funktionserweiterung"
        '
        'LizenzierungMenuItem
        '
        Me.LizenzierungMenuItem.Name = "LizenzierungMenuItem"
        Me.LizenzierungMenuItem.Size = New System.Drawing.Size(261, 22)
        Me.LizenzierungMenuItem.Text = "Lizenzdaten eingeben"
        '
        'FaEvvitixToolStripMenuItem
        '
        Me.FaEvvitixToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.SeriennummerAnfordernToolStripMenuItem, Me.FaEvvitixToolStripMenuItem1})
        Me.FaEvvitixToolStripMenuItem.Name = "FaEvvitixToolStripMenuItem"
        Me.FaEvvitixToolStripMenuItem.Size = New System.Drawing.Size(261, 22)
        Me.FaEvvitixToolStripMenuItem.Text = "Lizenzdaten anfordern"
        '
        'SeriennummerAnfordernToolStripMenuItem
        '
        Me.SeriennummerAnfordernToolStripMenuItem.Name = "SeriennummerAnfordernToolStripMenuItem"
        Me.SeriennummerAnfordernToolStripMenuItem.Size = New System.Drawing.Size(246, 22)
        Me.SeriennummerAnfordernToolStripMenuItem.Text = "Lizenz durch Spende (Standard)  "
        '
        'FaEvvitixToolStripMenuItem1
        '
        Me.FaEvvitixToolStripMenuItem1.Name = "FaEvvitixToolStripMenuItem1"
        Me.FaEvvitixToolStripMenuItem1.Size = New System.Drawing.Size(246, 22)
        Me.FaEvvitixToolStripMenuItem1.Text = "Mitarbeiter der EVVITIX GmbH"
        '
        'LizenzdateiLöschen
        '
        Me.LizenzdateiLöschen.Name = "LizenzdateiLöschen"
        Me.LizenzdateiLöschen.Size = New System.Drawing.Size(261, 22)
        Me.LizenzdateiLöschen.Text = "Fehlerhafte( !!! ) Lizenzdatei löschen"
        '
        'HomepageToolStripMenuItem
        '
        Me.HomepageToolStripMenuItem.Name = "HomepageToolStripMenuItem"
        Me.HomepageToolStripMenuItem.Size = New System.Drawing.Size(243, 22)
        Me.HomepageToolStripMenuItem.Text = "Homepage"
        '
        'DownloadseiteToolStripMenuItem
        '
        Me.DownloadseiteToolStripMenuItem.Name = "DownloadseiteToolStripMenuItem"
        Me.DownloadseiteToolStripMenuItem.Size = New System.Drawing.Size(243, 22)
        Me.DownloadseiteToolStripMenuItem.Text = "Downloadseite"
        '
        'NachUpdateSuchenToolStripMenuItem
        '
        Me.NachUpdateSuchenToolStripMenuItem.Name = "NachUpdateSuchenToolStripMenuItem"
        Me.NachUpdateSuchenToolStripMenuItem.Size = New System.Drawing.Size(243, 22)
        Me.NachUpdateSuchenToolStripMenuItem.Text = "Nach Update Suchen"
        '
        'MenüInfo
        '
        Me.MenüInfo.Name = "MenüInfo"
        Me.MenüInfo.Size = New System.Drawing.Size(243, 22)
        Me.MenüInfo.Text = "Info über Code-Rechner"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.BackColor = System.Drawing.SystemColors.InactiveBorder
        Me.Label3.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label3.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.Label3.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label3.Location = New System.Drawing.Point(256, 80)
        Me.Label3.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(48, 17)
        Me.Label3.TabIndex = 0
        Me.Label3.Text = "IK3 / IS:"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.Label2.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label2.Location = New System.Drawing.Point(277, 102)
        Me.Label2.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(26, 15)
        Me.Label2.TabIndex = 0
        Me.Label2.Text = "IK2:"
        '
        'MenüOption
        '
        Me.MenüOption.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.Einstellungen, Me.Standards})
        Me.MenüOption.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.MenüOption.Name = "MenüOption"
        Me.MenüOption.Size = New System.Drawing.Size(69, 20)
        Me.MenüOption.Text = "Optionen"
        '
        'Einstellungen
        '
        Me.Einstellungen.Name = "Einstellungen"
        Me.Einstellungen.Size = New System.Drawing.Size(216, 22)
        Me.Einstellungen.Text = "Einstellungen"
        '
        'Standards
        '
        Me.Standards.ImageTransparentColor = System.Drawing.SystemColors.Control
        Me.Standards.Name = "Standards"
        Me.Standards.Size = New System.Drawing.Size(216, 22)
        Me.Standards.Text = "Standardwerte laden (alles)"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.Label1.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label1.Location = New System.Drawing.Point(259, 58)
        Me.Label1.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(44, 15)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "HEX10:"
        '
        'ComboBox1Leser
        '
        Me.ComboBox1Leser.AllowDrop = True
        Me.ComboBox1Leser.BackColor = System.Drawing.SystemColors.ButtonHighlight
        Me.ComboBox1Leser.Cursor = System.Windows.Forms.Cursors.Hand
        Me.ComboBox1Leser.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBox1Leser.DropDownWidth = 227
        Me.ComboBox1Leser.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.ComboBox1Leser.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.ComboBox1Leser.ForeColor = System.Drawing.SystemColors.WindowText
        Me.ComboBox1Leser.FormattingEnabled = True
        Me.ComboBox1Leser.Location = New System.Drawing.Point(12, 57)
        Me.ComboBox1Leser.Margin = New System.Windows.Forms.Padding(4)
        Me.ComboBox1Leser.Name = "ComboBox1Leser"
        Me.ComboBox1Leser.Size = New System.Drawing.Size(200, 23)
        Me.ComboBox1Leser.TabIndex = 2
        Me.ComboBox1Leser.Tag = ""
        '
        'Menü1
        '
        Me.Menü1.BackColor = System.Drawing.SystemColors.Control
        Me.Menü1.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.Menü1.GripStyle = System.Windows.Forms.ToolStripGripStyle.Visible
        Me.Menü1.ImageScalingSize = New System.Drawing.Size(20, 20)
        Me.Menü1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.MenüDummy, Me.MenüDatei, Me.MenüExtras, Me.MenüOption, Me.MenüHilfe})
        Me.Menü1.Location = New System.Drawing.Point(0, 0)
        Me.Menü1.Name = "Menü1"
        Me.Menü1.RenderMode = System.Windows.Forms.ToolStripRenderMode.System
        Me.Menü1.Size = New System.Drawing.Size(512, 24)
        Me.Menü1.TabIndex = 1
        Me.Menü1.Text = "MenuStrip1"
        '
        'MenüDummy
        '
        Me.MenüDummy.AccessibleRole = System.Windows.Forms.AccessibleRole.None
        Me.MenüDummy.AutoSize = False
        Me.MenüDummy.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.MenüDummy.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.None
        Me.MenüDummy.Enabled = False
        Me.MenüDummy.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.MenüDummy.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.MenüDummy.Name = "MenüDummy"
        Me.MenüDummy.Size = New System.Drawing.Size(4, 20)
        '
        'MenüExtras
        '
        Me.MenüExtras.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.MenüListeEinblenden, Me.ExternImportierenToolStripMenuItem})
        Me.MenüExtras.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.MenüExtras.Name = "MenüExtras"
        Me.MenüExtras.Size = New System.Drawing.Size(46, 20)
        Me.MenüExtras.Text = "Tools"
        '
        'MenüListeEinblenden
        '
        Me.MenüListeEinblenden.Name = "MenüListeEinblenden"
        Me.MenüListeEinblenden.ShowShortcutKeys = False
        Me.MenüListeEinblenden.Size = New System.Drawing.Size(212, 22)
        Me.MenüListeEinblenden.Text = "Liste für Export einblenden"
        '
        'ExternImportierenToolStripMenuItem
        '
        Me.ExternImportierenToolStripMenuItem.Name = "ExternImportierenToolStripMenuItem"
        Me.ExternImportierenToolStripMenuItem.Size = New System.Drawing.Size(212, 22)
        Me.ExternImportierenToolStripMenuItem.Text = "Externe Daten importieren"
        '
        'ButtonLöschenNr
        '
        Me.ButtonLöschenNr.BackgroundImage = CType(resources.GetObject("ButtonLöschenNr.BackgroundImage"), System.Drawing.Image)
        Me.ButtonLöschenNr.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.ButtonLöschenNr.Cursor = System.Windows.Forms.Cursors.Hand
        Me.ButtonLöschenNr.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.ButtonLöschenNr.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.ButtonLöschenNr.Location = New System.Drawing.Point(170, 275)
        Me.ButtonLöschenNr.Margin = New System.Windows.Forms.Padding(4)
        Me.ButtonLöschenNr.Name = "ButtonLöschenNr"
        Me.ButtonLöschenNr.Size = New System.Drawing.Size(25, 25)
        Me.ButtonLöschenNr.TabIndex = 7
        Me.ButtonLöschenNr.UseVisualStyleBackColor = False
        '
        'ButtonLöschenName
        '
        Me.ButtonLöschenName.BackgroundImage = CType(resources.GetObject("ButtonLöschenName.BackgroundImage"), System.Drawing.Image)
        Me.ButtonLöschenName.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        Me.ButtonLöschenName.Cursor = System.Windows.Forms.Cursors.Hand
        Me.ButtonLöschenName.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.ButtonLöschenName.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.ButtonLöschenName.Location = New System.Drawing.Point(170, 319)
        Me.ButtonLöschenName.Margin = New System.Windows.Forms.Padding(4)
        Me.ButtonLöschenName.Name = "ButtonLöschenName"
        Me.ButtonLöschenName.Size = New System.Drawing.Size(25, 25)
        Me.ButtonLöschenName.TabIndex = 9
        Me.ButtonLöschenName.UseVisualStyleBackColor = False
        '
        'ButtonLöschenEingabe
        '
        Me.ButtonLöschenEingabe.BackgroundImage = CType(resources.GetObject("ButtonLöschenEingabe.BackgroundImage"), System.Drawing.Image)
        Me.ButtonLöschenEingabe.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.ButtonLöschenEingabe.Cursor = System.Windows.Forms.Cursors.Hand
        Me.ButtonLöschenEingabe.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.ButtonLöschenEingabe.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.ButtonLöschenEingabe.Location = New System.Drawing.Point(171, 492)
        Me.ButtonLöschenEingabe.Margin = New System.Windows.Forms.Padding(4)
        Me.ButtonLöschenEingabe.Name = "ButtonLöschenEingabe"
        Me.ButtonLöschenEingabe.Size = New System.Drawing.Size(25, 25)
        Me.ButtonLöschenEingabe.TabIndex = 17
        Me.ButtonLöschenEingabe.UseVisualStyleBackColor = False
        '
        'CBNameX
        '
        Me.CBNameX.AutoSize = True
        Me.CBNameX.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.CBNameX.Cursor = System.Windows.Forms.Cursors.Hand
        Me.CBNameX.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.CBNameX.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.CBNameX.Location = New System.Drawing.Point(198, 325)
        Me.CBNameX.Margin = New System.Windows.Forms.Padding(4)
        Me.CBNameX.Name = "CBNameX"
        Me.CBNameX.Size = New System.Drawing.Size(15, 14)
        Me.CBNameX.TabIndex = 0
        Me.CBNameX.TabStop = False
        Me.CBNameX.UseVisualStyleBackColor = True
        '
        'CBNrX
        '
        Me.CBNrX.AutoSize = True
        Me.CBNrX.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.CBNrX.Cursor = System.Windows.Forms.Cursors.Hand
        Me.CBNrX.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.CBNrX.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.CBNrX.Location = New System.Drawing.Point(198, 281)
        Me.CBNrX.Margin = New System.Windows.Forms.Padding(4)
        Me.CBNrX.Name = "CBNrX"
        Me.CBNrX.Size = New System.Drawing.Size(15, 14)
        Me.CBNrX.TabIndex = 0
        Me.CBNrX.TabStop = False
        Me.CBNrX.UseVisualStyleBackColor = True
        '
        'CBTM
        '
        Me.CBTM.AutoSize = True
        Me.CBTM.Cursor = System.Windows.Forms.Cursors.Hand
        Me.CBTM.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.CBTM.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.CBTM.Location = New System.Drawing.Point(484, 323)
        Me.CBTM.Margin = New System.Windows.Forms.Padding(4)
        Me.CBTM.Name = "CBTM"
        Me.CBTM.Size = New System.Drawing.Size(15, 14)
        Me.CBTM.TabIndex = 0
        Me.CBTM.TabStop = False
        Me.CBTM.UseVisualStyleBackColor = True
        '
        'CBLfdNr
        '
        Me.CBLfdNr.AutoSize = True
        Me.CBLfdNr.Cursor = System.Windows.Forms.Cursors.Hand
        Me.CBLfdNr.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.CBLfdNr.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.CBLfdNr.Location = New System.Drawing.Point(90, 233)
        Me.CBLfdNr.Margin = New System.Windows.Forms.Padding(4)
        Me.CBLfdNr.Name = "CBLfdNr"
        Me.CBLfdNr.Size = New System.Drawing.Size(15, 14)
        Me.CBLfdNr.TabIndex = 0
        Me.CBLfdNr.TabStop = False
        Me.CBLfdNr.UseVisualStyleBackColor = True
        '
        'LabelLfdNr
        '
        Me.LabelLfdNr.AutoSize = True
        Me.LabelLfdNr.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.LabelLfdNr.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.LabelLfdNr.Location = New System.Drawing.Point(12, 233)
        Me.LabelLfdNr.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.LabelLfdNr.Name = "LabelLfdNr"
        Me.LabelLfdNr.Size = New System.Drawing.Size(78, 15)
        Me.LabelLfdNr.TabIndex = 0
        Me.LabelLfdNr.Text = "Laufende Nr.:"
        Me.LabelLfdNr.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'CBH10
        '
        Me.CBH10.AllowDrop = True
        Me.CBH10.AutoSize = True
        Me.CBH10.Cursor = System.Windows.Forms.Cursors.Hand
        Me.CBH10.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.CBH10.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.CBH10.Location = New System.Drawing.Point(484, 59)
        Me.CBH10.Margin = New System.Windows.Forms.Padding(4)
        Me.CBH10.Name = "CBH10"
        Me.CBH10.Size = New System.Drawing.Size(15, 14)
        Me.CBH10.TabIndex = 0
        Me.CBH10.TabStop = False
        Me.CBH10.UseVisualStyleBackColor = True
        '
        'CBIK2n
        '
        Me.CBIK2n.AutoSize = True
        Me.CBIK2n.Cursor = System.Windows.Forms.Cursors.Hand
        Me.CBIK2n.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.CBIK2n.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.CBIK2n.Location = New System.Drawing.Point(484, 103)
        Me.CBIK2n.Margin = New System.Windows.Forms.Padding(4)
        Me.CBIK2n.Name = "CBIK2n"
        Me.CBIK2n.Size = New System.Drawing.Size(15, 14)
        Me.CBIK2n.TabIndex = 0
        Me.CBIK2n.TabStop = False
        Me.CBIK2n.UseVisualStyleBackColor = True
        '
        'CBIK3n
        '
        Me.CBIK3n.AutoSize = True
        Me.CBIK3n.Cursor = System.Windows.Forms.Cursors.Hand
        Me.CBIK3n.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.CBIK3n.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.CBIK3n.Location = New System.Drawing.Point(484, 81)
        Me.CBIK3n.Margin = New System.Windows.Forms.Padding(4)
        Me.CBIK3n.Name = "CBIK3n"
        Me.CBIK3n.Size = New System.Drawing.Size(15, 14)
        Me.CBIK3n.TabIndex = 0
        Me.CBIK3n.TabStop = False
        Me.CBIK3n.UseVisualStyleBackColor = True
        '
        'CBZKn
        '
        Me.CBZKn.AutoSize = True
        Me.CBZKn.Cursor = System.Windows.Forms.Cursors.Hand
        Me.CBZKn.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.CBZKn.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.CBZKn.Location = New System.Drawing.Point(484, 125)
        Me.CBZKn.Margin = New System.Windows.Forms.Padding(4)
        Me.CBZKn.Name = "CBZKn"
        Me.CBZKn.Size = New System.Drawing.Size(15, 14)
        Me.CBZKn.TabIndex = 0
        Me.CBZKn.TabStop = False
        Me.CBZKn.UseVisualStyleBackColor = True
        '
        'CBH8
        '
        Me.CBH8.AutoSize = True
        Me.CBH8.Cursor = System.Windows.Forms.Cursors.Hand
        Me.CBH8.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.CBH8.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.CBH8.Location = New System.Drawing.Point(484, 191)
        Me.CBH8.Margin = New System.Windows.Forms.Padding(4)
        Me.CBH8.Name = "CBH8"
        Me.CBH8.Size = New System.Drawing.Size(15, 14)
        Me.CBH8.TabIndex = 0
        Me.CBH8.TabStop = False
        Me.CBH8.UseVisualStyleBackColor = True
        '
        'CBLSB
        '
        Me.CBLSB.AutoSize = True
        Me.CBLSB.Cursor = System.Windows.Forms.Cursors.Hand
        Me.CBLSB.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.CBLSB.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.CBLSB.Location = New System.Drawing.Point(484, 427)
        Me.CBLSB.Margin = New System.Windows.Forms.Padding(4)
        Me.CBLSB.Name = "CBLSB"
        Me.CBLSB.Size = New System.Drawing.Size(15, 14)
        Me.CBLSB.TabIndex = 0
        Me.CBLSB.TabStop = False
        Me.CBLSB.UseVisualStyleBackColor = True
        '
        'CBDorma
        '
        Me.CBDorma.AutoSize = True
        Me.CBDorma.Cursor = System.Windows.Forms.Cursors.Hand
        Me.CBDorma.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.CBDorma.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.CBDorma.Location = New System.Drawing.Point(484, 235)
        Me.CBDorma.Margin = New System.Windows.Forms.Padding(4)
        Me.CBDorma.Name = "CBDorma"
        Me.CBDorma.Size = New System.Drawing.Size(15, 14)
        Me.CBDorma.TabIndex = 0
        Me.CBDorma.TabStop = False
        Me.CBDorma.UseVisualStyleBackColor = True
        '
        'CBMSB
        '
        Me.CBMSB.AutoSize = True
        Me.CBMSB.Cursor = System.Windows.Forms.Cursors.Hand
        Me.CBMSB.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.CBMSB.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.CBMSB.Location = New System.Drawing.Point(484, 406)
        Me.CBMSB.Margin = New System.Windows.Forms.Padding(4)
        Me.CBMSB.Name = "CBMSB"
        Me.CBMSB.Size = New System.Drawing.Size(15, 14)
        Me.CBMSB.TabIndex = 0
        Me.CBMSB.TabStop = False
        Me.CBMSB.UseVisualStyleBackColor = True
        '
        'CBW34
        '
        Me.CBW34.AutoSize = True
        Me.CBW34.Cursor = System.Windows.Forms.Cursors.Hand
        Me.CBW34.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.CBW34.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.CBW34.Location = New System.Drawing.Point(484, 257)
        Me.CBW34.Margin = New System.Windows.Forms.Padding(4)
        Me.CBW34.Name = "CBW34"
        Me.CBW34.Size = New System.Drawing.Size(15, 14)
        Me.CBW34.TabIndex = 0
        Me.CBW34.TabStop = False
        Me.CBW34.UseVisualStyleBackColor = True
        '
        'CBW26
        '
        Me.CBW26.AutoSize = True
        Me.CBW26.Cursor = System.Windows.Forms.Cursors.Hand
        Me.CBW26.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.CBW26.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.CBW26.Location = New System.Drawing.Point(484, 301)
        Me.CBW26.Margin = New System.Windows.Forms.Padding(4)
        Me.CBW26.Name = "CBW26"
        Me.CBW26.Size = New System.Drawing.Size(15, 14)
        Me.CBW26.TabIndex = 0
        Me.CBW26.TabStop = False
        Me.CBW26.UseVisualStyleBackColor = True
        '
        'CBW32
        '
        Me.CBW32.AutoSize = True
        Me.CBW32.Cursor = System.Windows.Forms.Cursors.Hand
        Me.CBW32.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.CBW32.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.CBW32.Location = New System.Drawing.Point(484, 279)
        Me.CBW32.Margin = New System.Windows.Forms.Padding(4)
        Me.CBW32.Name = "CBW32"
        Me.CBW32.Size = New System.Drawing.Size(15, 14)
        Me.CBW32.TabIndex = 0
        Me.CBW32.TabStop = False
        Me.CBW32.UseVisualStyleBackColor = True
        '
        'ToolTip1
        '
        Me.ToolTip1.AutoPopDelay = 5000
        Me.ToolTip1.BackColor = System.Drawing.Color.Yellow
        Me.ToolTip1.InitialDelay = 600
        Me.ToolTip1.IsBalloon = True
        Me.ToolTip1.OwnerDraw = True
        Me.ToolTip1.ReshowDelay = 100
        '
        'TextBoxMSBMD
        '
        Me.TextBoxMSBMD.BackColor = System.Drawing.SystemColors.ButtonHighlight
        Me.TextBoxMSBMD.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.TextBoxMSBMD.Location = New System.Drawing.Point(311, 499)
        Me.TextBoxMSBMD.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBoxMSBMD.Name = "TextBoxMSBMD"
        Me.TextBoxMSBMD.ReadOnly = True
        Me.TextBoxMSBMD.Size = New System.Drawing.Size(138, 23)
        Me.TextBoxMSBMD.TabIndex = 49
        Me.TextBoxMSBMD.TabStop = False
        Me.TextBoxMSBMD.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.ToolTip1.SetToolTip(Me.TextBoxMSBMD, "Doppelklick für Kopieren in Zwischenablage")
        '
        'TextBoxISMD
        '
        Me.TextBoxISMD.BackColor = System.Drawing.SystemColors.ButtonHighlight
        Me.TextBoxISMD.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.TextBoxISMD.Location = New System.Drawing.Point(311, 477)
        Me.TextBoxISMD.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBoxISMD.Name = "TextBoxISMD"
        Me.TextBoxISMD.ReadOnly = True
        Me.TextBoxISMD.Size = New System.Drawing.Size(138, 23)
        Me.TextBoxISMD.TabIndex = 51
        Me.TextBoxISMD.TabStop = False
        Me.TextBoxISMD.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.ToolTip1.SetToolTip(Me.TextBoxISMD, "Doppelklick für Kopieren in Zwischenablage")
        '
        'TextBoxLSBMD
        '
        Me.TextBoxLSBMD.BackColor = System.Drawing.SystemColors.ButtonHighlight
        Me.TextBoxLSBMD.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.TextBoxLSBMD.Location = New System.Drawing.Point(311, 521)
        Me.TextBoxLSBMD.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBoxLSBMD.Name = "TextBoxLSBMD"
        Me.TextBoxLSBMD.ReadOnly = True
        Me.TextBoxLSBMD.Size = New System.Drawing.Size(138, 23)
        Me.TextBoxLSBMD.TabIndex = 50
        Me.TextBoxLSBMD.TabStop = False
        Me.TextBoxLSBMD.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.ToolTip1.SetToolTip(Me.TextBoxLSBMD, "Doppelklick für Kopieren in Zwischenablage")
        '
        'TextBoxHTS
        '
        Me.TextBoxHTS.BackColor = System.Drawing.SystemColors.ButtonHighlight
        Me.TextBoxHTS.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.TextBoxHTS.Location = New System.Drawing.Point(311, 207)
        Me.TextBoxHTS.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBoxHTS.Name = "TextBoxHTS"
        Me.TextBoxHTS.ReadOnly = True
        Me.TextBoxHTS.Size = New System.Drawing.Size(138, 23)
        Me.TextBoxHTS.TabIndex = 40
        Me.TextBoxHTS.TabStop = False
        Me.TextBoxHTS.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.ToolTip1.SetToolTip(Me.TextBoxHTS, "Doppelklick für Kopieren in Zwischenablage")
        '
        'TextBoxISMC
        '
        Me.TextBoxISMC.BackColor = System.Drawing.SystemColors.ButtonHighlight
        Me.TextBoxISMC.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.TextBoxISMC.Location = New System.Drawing.Point(311, 379)
        Me.TextBoxISMC.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBoxISMC.Name = "TextBoxISMC"
        Me.TextBoxISMC.ReadOnly = True
        Me.TextBoxISMC.Size = New System.Drawing.Size(138, 23)
        Me.TextBoxISMC.TabIndex = 48
        Me.TextBoxISMC.TabStop = False
        Me.TextBoxISMC.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.ToolTip1.SetToolTip(Me.TextBoxISMC, "Doppelklick für Kopieren in Zwischenablage")
        '
        'TextBoxZXUA
        '
        Me.TextBoxZXUA.BackColor = System.Drawing.SystemColors.ButtonHighlight
        Me.TextBoxZXUA.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.TextBoxZXUA.Location = New System.Drawing.Point(311, 141)
        Me.TextBoxZXUA.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBoxZXUA.Name = "TextBoxZXUA"
        Me.TextBoxZXUA.ReadOnly = True
        Me.TextBoxZXUA.Size = New System.Drawing.Size(138, 23)
        Me.TextBoxZXUA.TabIndex = 38
        Me.TextBoxZXUA.TabStop = False
        Me.TextBoxZXUA.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.ToolTip1.SetToolTip(Me.TextBoxZXUA, "Doppelklick für Kopieren in Zwischenablage")
        '
        'TextBoxZKx
        '
        Me.TextBoxZKx.BackColor = System.Drawing.SystemColors.ButtonHighlight
        Me.TextBoxZKx.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.TextBoxZKx.Location = New System.Drawing.Point(311, 119)
        Me.TextBoxZKx.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBoxZKx.Name = "TextBoxZKx"
        Me.TextBoxZKx.ReadOnly = True
        Me.TextBoxZKx.Size = New System.Drawing.Size(138, 23)
        Me.TextBoxZKx.TabIndex = 37
        Me.TextBoxZKx.TabStop = False
        Me.TextBoxZKx.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.ToolTip1.SetToolTip(Me.TextBoxZKx, "Doppelklick für Kopieren in Zwischenablage")
        Me.TextBoxZKx.Visible = False
        '
        'TextBoxIK3x
        '
        Me.TextBoxIK3x.BackColor = System.Drawing.SystemColors.ButtonHighlight
        Me.TextBoxIK3x.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.TextBoxIK3x.Location = New System.Drawing.Point(311, 75)
        Me.TextBoxIK3x.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBoxIK3x.Name = "TextBoxIK3x"
        Me.TextBoxIK3x.ReadOnly = True
        Me.TextBoxIK3x.Size = New System.Drawing.Size(138, 23)
        Me.TextBoxIK3x.TabIndex = 35
        Me.TextBoxIK3x.TabStop = False
        Me.TextBoxIK3x.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.ToolTip1.SetToolTip(Me.TextBoxIK3x, "Doppelklick für Kopieren in Zwischenablage")
        Me.TextBoxIK3x.Visible = False
        '
        'TextBoxIK2x
        '
        Me.TextBoxIK2x.BackColor = System.Drawing.SystemColors.ButtonHighlight
        Me.TextBoxIK2x.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.TextBoxIK2x.Location = New System.Drawing.Point(311, 98)
        Me.TextBoxIK2x.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBoxIK2x.Name = "TextBoxIK2x"
        Me.TextBoxIK2x.ReadOnly = True
        Me.TextBoxIK2x.Size = New System.Drawing.Size(138, 23)
        Me.TextBoxIK2x.TabIndex = 33
        Me.TextBoxIK2x.TabStop = False
        Me.TextBoxIK2x.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.ToolTip1.SetToolTip(Me.TextBoxIK2x, "Doppelklick für Kopieren in Zwischenablage")
        Me.TextBoxIK2x.Visible = False
        '
        'LabelKurzeVariante
        '
        Me.LabelKurzeVariante.AutoSize = True
        Me.LabelKurzeVariante.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Underline)
        Me.LabelKurzeVariante.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.LabelKurzeVariante.Location = New System.Drawing.Point(444, 26)
        Me.LabelKurzeVariante.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.LabelKurzeVariante.Name = "LabelKurzeVariante"
        Me.LabelKurzeVariante.Size = New System.Drawing.Size(57, 30)
        Me.LabelKurzeVariante.TabIndex = 0
        Me.LabelKurzeVariante.Text = "IK2/3 - 10" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "ZK - 16"
        Me.LabelKurzeVariante.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.ToolTip1.SetToolTip(Me.LabelKurzeVariante, resources.GetString("LabelKurzeVariante.ToolTip"))
        '
        'TextBoxSV_SI
        '
        Me.TextBoxSV_SI.BackColor = System.Drawing.SystemColors.ButtonHighlight
        Me.TextBoxSV_SI.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.TextBoxSV_SI.Location = New System.Drawing.Point(311, 163)
        Me.TextBoxSV_SI.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBoxSV_SI.Name = "TextBoxSV_SI"
        Me.TextBoxSV_SI.ReadOnly = True
        Me.TextBoxSV_SI.Size = New System.Drawing.Size(138, 23)
        Me.TextBoxSV_SI.TabIndex = 194
        Me.TextBoxSV_SI.TabStop = False
        Me.TextBoxSV_SI.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.ToolTip1.SetToolTip(Me.TextBoxSV_SI, "Doppelklick für Kopieren in Zwischenablage")
        '
        'TextBoxDummi
        '
        Me.TextBoxDummi.AcceptsReturn = True
        Me.TextBoxDummi.BackColor = System.Drawing.SystemColors.ButtonHighlight
        Me.TextBoxDummi.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.TextBoxDummi.Location = New System.Drawing.Point(12, 493)
        Me.TextBoxDummi.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBoxDummi.Name = "TextBoxDummi"
        Me.TextBoxDummi.Size = New System.Drawing.Size(160, 23)
        Me.TextBoxDummi.TabIndex = 198
        Me.ToolTip1.SetToolTip(Me.TextBoxDummi, "Doppelklick zum Einfügen aus Zwischenablage")
        '
        'ClipboardText
        '
        Me.ClipboardText.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ClipboardText.AutoSize = True
        Me.ClipboardText.BackColor = System.Drawing.SystemColors.Control
        Me.ClipboardText.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.ClipboardText.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.ClipboardText.Location = New System.Drawing.Point(1021, 6)
        Me.ClipboardText.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.ClipboardText.Name = "ClipboardText"
        Me.ClipboardText.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.ClipboardText.Size = New System.Drawing.Size(0, 15)
        Me.ClipboardText.TabIndex = 191
        Me.ClipboardText.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.BackColor = System.Drawing.Color.WhiteSmoke
        Me.Label13.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Label13.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.Label13.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label13.Location = New System.Drawing.Point(367, 34)
        Me.Label13.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(69, 17)
        Me.Label13.TabIndex = 0
        Me.Label13.Text = "Uni/IK2/IK3"
        Me.Label13.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'Label14
        '
        Me.Label14.AutoSize = True
        Me.Label14.BackColor = System.Drawing.Color.WhiteSmoke
        Me.Label14.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Label14.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.Label14.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label14.Location = New System.Drawing.Point(354, 358)
        Me.Label14.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(82, 17)
        Me.Label14.TabIndex = 0
        Me.Label14.Text = "Mifare Classic"
        Me.Label14.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'Label15
        '
        Me.Label15.AutoSize = True
        Me.Label15.BackColor = System.Drawing.Color.WhiteSmoke
        Me.Label15.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Label15.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.Label15.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label15.Location = New System.Drawing.Point(261, 456)
        Me.Label15.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(175, 17)
        Me.Label15.TabIndex = 0
        Me.Label15.Text = "Mifare Desfire,  Legic Advanced"
        Me.Label15.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'CBMSBMD
        '
        Me.CBMSBMD.AutoSize = True
        Me.CBMSBMD.Cursor = System.Windows.Forms.Cursors.Hand
        Me.CBMSBMD.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.CBMSBMD.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.CBMSBMD.Location = New System.Drawing.Point(484, 506)
        Me.CBMSBMD.Margin = New System.Windows.Forms.Padding(4)
        Me.CBMSBMD.Name = "CBMSBMD"
        Me.CBMSBMD.Size = New System.Drawing.Size(15, 14)
        Me.CBMSBMD.TabIndex = 0
        Me.CBMSBMD.TabStop = False
        Me.CBMSBMD.UseVisualStyleBackColor = True
        '
        'Label16
        '
        Me.Label16.AutoSize = True
        Me.Label16.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.Label16.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label16.Location = New System.Drawing.Point(269, 503)
        Me.Label16.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(34, 15)
        Me.Label16.TabIndex = 0
        Me.Label16.Text = "MSB:"
        '
        'CBISMD
        '
        Me.CBISMD.AutoSize = True
        Me.CBISMD.Cursor = System.Windows.Forms.Cursors.Hand
        Me.CBISMD.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.CBISMD.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.CBISMD.Location = New System.Drawing.Point(484, 486)
        Me.CBISMD.Margin = New System.Windows.Forms.Padding(4)
        Me.CBISMD.Name = "CBISMD"
        Me.CBISMD.Size = New System.Drawing.Size(15, 14)
        Me.CBISMD.TabIndex = 0
        Me.CBISMD.TabStop = False
        Me.CBISMD.UseVisualStyleBackColor = True
        '
        'Label17
        '
        Me.Label17.AutoSize = True
        Me.Label17.BackColor = System.Drawing.SystemColors.InactiveBorder
        Me.Label17.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label17.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.Label17.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label17.Location = New System.Drawing.Point(283, 481)
        Me.Label17.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(21, 17)
        Me.Label17.TabIndex = 0
        Me.Label17.Text = "IS:"
        '
        'CBLSBMD
        '
        Me.CBLSBMD.AutoSize = True
        Me.CBLSBMD.Cursor = System.Windows.Forms.Cursors.Hand
        Me.CBLSBMD.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.CBLSBMD.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.CBLSBMD.Location = New System.Drawing.Point(484, 527)
        Me.CBLSBMD.Margin = New System.Windows.Forms.Padding(4)
        Me.CBLSBMD.Name = "CBLSBMD"
        Me.CBLSBMD.Size = New System.Drawing.Size(15, 14)
        Me.CBLSBMD.TabIndex = 0
        Me.CBLSBMD.TabStop = False
        Me.CBLSBMD.UseVisualStyleBackColor = True
        '
        'Label18
        '
        Me.Label18.AutoSize = True
        Me.Label18.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Label18.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.Label18.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label18.Location = New System.Drawing.Point(218, 525)
        Me.Label18.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(85, 15)
        Me.Label18.TabIndex = 0
        Me.Label18.Text = "SaltoROM,LSB:"
        '
        'NotifyIcon
        '
        Me.NotifyIcon.ContextMenuStrip = Me.NotifyIconMenuStrip
        Me.NotifyIcon.Icon = CType(resources.GetObject("NotifyIcon.Icon"), System.Drawing.Icon)
        Me.NotifyIcon.Tag = ""
        Me.NotifyIcon.Text = "Code-Rechner"
        '
        'NotifyIconMenuStrip
        '
        Me.NotifyIconMenuStrip.Font = New System.Drawing.Font("Segoe UI", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.NotifyIconMenuStrip.ImageScalingSize = New System.Drawing.Size(20, 20)
        Me.NotifyIconMenuStrip.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.CodeRechnerMI, Me.ListeEinblendenMI, Me.ExternImportMI, Me.EinstellungenMI, Me.TrayIconMI, Me.Trenner1, Me.HomepageMI, Me.DownloadseiteMI, Me.UpdateMI, Me.ÜberMI, Me.Trenner2, Me.BeendenMI})
        Me.NotifyIconMenuStrip.LayoutStyle = System.Windows.Forms.ToolStripLayoutStyle.HorizontalStackWithOverflow
        Me.NotifyIconMenuStrip.Name = "NotifyIconMenuStrip"
        Me.NotifyIconMenuStrip.ShowItemToolTips = False
        Me.NotifyIconMenuStrip.Size = New System.Drawing.Size(254, 256)
        '
        'CodeRechnerMI
        '
        Me.CodeRechnerMI.Font = New System.Drawing.Font("Segoe UI", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CodeRechnerMI.Name = "CodeRechnerMI"
        Me.CodeRechnerMI.Size = New System.Drawing.Size(253, 24)
        Me.CodeRechnerMI.Text = "Code-Rechner"
        '
        'ListeEinblendenMI
        '
        Me.ListeEinblendenMI.Enabled = False
        Me.ListeEinblendenMI.Font = New System.Drawing.Font("Segoe UI", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ListeEinblendenMI.Name = "ListeEinblendenMI"
        Me.ListeEinblendenMI.Size = New System.Drawing.Size(253, 24)
        Me.ListeEinblendenMI.Text = "Liste einblenden"
        '
        'ExternImportMI
        '
        Me.ExternImportMI.Enabled = False
        Me.ExternImportMI.Font = New System.Drawing.Font("Segoe UI", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ExternImportMI.Name = "ExternImportMI"
        Me.ExternImportMI.Size = New System.Drawing.Size(253, 24)
        Me.ExternImportMI.Text = "Externe Daten importieren"
        '
        'EinstellungenMI
        '
        Me.EinstellungenMI.Enabled = False
        Me.EinstellungenMI.Font = New System.Drawing.Font("Segoe UI", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.EinstellungenMI.Name = "EinstellungenMI"
        Me.EinstellungenMI.Size = New System.Drawing.Size(253, 24)
        Me.EinstellungenMI.Text = "Einstellungen"
        '
        'TrayIconMI
        '
        Me.TrayIconMI.Font = New System.Drawing.Font("Segoe UI", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TrayIconMI.Name = "TrayIconMI"
        Me.TrayIconMI.Size = New System.Drawing.Size(253, 24)
        Me.TrayIconMI.Text = "Tray Icon deaktivieren"
        '
        'Trenner1
        '
        Me.Trenner1.Name = "Trenner1"
        Me.Trenner1.Size = New System.Drawing.Size(250, 6)
        '
        'HomepageMI
        '
        Me.HomepageMI.Font = New System.Drawing.Font("Segoe UI", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.HomepageMI.Name = "HomepageMI"
        Me.HomepageMI.Size = New System.Drawing.Size(253, 24)
        Me.HomepageMI.Text = "Homepage"
        '
        'DownloadseiteMI
        '
        Me.DownloadseiteMI.Font = New System.Drawing.Font("Segoe UI", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DownloadseiteMI.Name = "DownloadseiteMI"
        Me.DownloadseiteMI.Size = New System.Drawing.Size(253, 24)
        Me.DownloadseiteMI.Text = "Downloadseite"
        '
        'UpdateMI
        '
        Me.UpdateMI.Font = New System.Drawing.Font("Segoe UI", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.UpdateMI.Name = "UpdateMI"
        Me.UpdateMI.Size = New System.Drawing.Size(253, 24)
        Me.UpdateMI.Text = "Nach Updates Suchen"
        '
        'ÜberMI
        '
        Me.ÜberMI.Font = New System.Drawing.Font("Segoe UI", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ÜberMI.Name = "ÜberMI"
        Me.ÜberMI.Size = New System.Drawing.Size(253, 24)
        Me.ÜberMI.Text = "Über..."
        '
        'Trenner2
        '
        Me.Trenner2.Name = "Trenner2"
        Me.Trenner2.Size = New System.Drawing.Size(250, 6)
        '
        'BeendenMI
        '
        Me.BeendenMI.Font = New System.Drawing.Font("Segoe UI", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BeendenMI.Name = "BeendenMI"
        Me.BeendenMI.Size = New System.Drawing.Size(253, 24)
        Me.BeendenMI.Text = "Beenden"
        '
        'Label19
        '
        Me.Label19.AutoSize = True
        Me.Label19.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.Label19.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label19.Location = New System.Drawing.Point(240, 212)
        Me.Label19.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(63, 15)
        Me.Label19.TabIndex = 0
        Me.Label19.Text = "Hitag HTS:"
        '
        'CBHTS
        '
        Me.CBHTS.AutoSize = True
        Me.CBHTS.Cursor = System.Windows.Forms.Cursors.Hand
        Me.CBHTS.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.CBHTS.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.CBHTS.Location = New System.Drawing.Point(484, 213)
        Me.CBHTS.Margin = New System.Windows.Forms.Padding(4)
        Me.CBHTS.Name = "CBHTS"
        Me.CBHTS.Size = New System.Drawing.Size(15, 14)
        Me.CBHTS.TabIndex = 0
        Me.CBHTS.TabStop = False
        Me.CBHTS.UseVisualStyleBackColor = True
        '
        'CBISMC
        '
        Me.CBISMC.AutoSize = True
        Me.CBISMC.Cursor = System.Windows.Forms.Cursors.Hand
        Me.CBISMC.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.CBISMC.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.CBISMC.Location = New System.Drawing.Point(484, 384)
        Me.CBISMC.Margin = New System.Windows.Forms.Padding(4)
        Me.CBISMC.Name = "CBISMC"
        Me.CBISMC.Size = New System.Drawing.Size(15, 14)
        Me.CBISMC.TabIndex = 0
        Me.CBISMC.TabStop = False
        Me.CBISMC.UseVisualStyleBackColor = True
        '
        'Label20
        '
        Me.Label20.AutoSize = True
        Me.Label20.BackColor = System.Drawing.SystemColors.InactiveBorder
        Me.Label20.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label20.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.Label20.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label20.Location = New System.Drawing.Point(283, 383)
        Me.Label20.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label20.Name = "Label20"
        Me.Label20.Size = New System.Drawing.Size(21, 17)
        Me.Label20.TabIndex = 0
        Me.Label20.Text = "IS:"
        '
        'CBZXUA
        '
        Me.CBZXUA.AutoSize = True
        Me.CBZXUA.Cursor = System.Windows.Forms.Cursors.Hand
        Me.CBZXUA.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.CBZXUA.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.CBZXUA.Location = New System.Drawing.Point(484, 147)
        Me.CBZXUA.Margin = New System.Windows.Forms.Padding(4)
        Me.CBZXUA.Name = "CBZXUA"
        Me.CBZXUA.Size = New System.Drawing.Size(15, 14)
        Me.CBZXUA.TabIndex = 0
        Me.CBZXUA.TabStop = False
        Me.CBZXUA.UseVisualStyleBackColor = True
        '
        'Label21
        '
        Me.Label21.AutoSize = True
        Me.Label21.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.Label21.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label21.Location = New System.Drawing.Point(258, 146)
        Me.Label21.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label21.Name = "Label21"
        Me.Label21.Size = New System.Drawing.Size(45, 15)
        Me.Label21.TabIndex = 0
        Me.Label21.Text = "ZX/UA:"
        '
        'CBIK2x
        '
        Me.CBIK2x.AutoSize = True
        Me.CBIK2x.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.CBIK2x.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.CBIK2x.Location = New System.Drawing.Point(463, 103)
        Me.CBIK2x.Margin = New System.Windows.Forms.Padding(4)
        Me.CBIK2x.Name = "CBIK2x"
        Me.CBIK2x.Size = New System.Drawing.Size(15, 14)
        Me.CBIK2x.TabIndex = 0
        Me.CBIK2x.TabStop = False
        Me.CBIK2x.UseVisualStyleBackColor = True
        '
        'CBIK3x
        '
        Me.CBIK3x.AutoSize = True
        Me.CBIK3x.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.CBIK3x.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.CBIK3x.Location = New System.Drawing.Point(463, 81)
        Me.CBIK3x.Margin = New System.Windows.Forms.Padding(4)
        Me.CBIK3x.Name = "CBIK3x"
        Me.CBIK3x.Size = New System.Drawing.Size(15, 14)
        Me.CBIK3x.TabIndex = 0
        Me.CBIK3x.TabStop = False
        Me.CBIK3x.UseVisualStyleBackColor = True
        '
        'CBZKx
        '
        Me.CBZKx.AutoSize = True
        Me.CBZKx.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.CBZKx.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.CBZKx.Location = New System.Drawing.Point(463, 125)
        Me.CBZKx.Margin = New System.Windows.Forms.Padding(4)
        Me.CBZKx.Name = "CBZKx"
        Me.CBZKx.Size = New System.Drawing.Size(15, 14)
        Me.CBZKx.TabIndex = 0
        Me.CBZKx.TabStop = False
        Me.CBZKx.UseVisualStyleBackColor = True
        '
        'ShapeContainer2
        '
        Me.ShapeContainer2.Location = New System.Drawing.Point(3, 3)
        Me.ShapeContainer2.Margin = New System.Windows.Forms.Padding(0)
        Me.ShapeContainer2.Name = "ShapeContainer2"
        Me.ShapeContainer2.Size = New System.Drawing.Size(424, 272)
        Me.ShapeContainer2.TabIndex = 214
        Me.ShapeContainer2.TabStop = False
        '
        'Timer2
        '
        Me.Timer2.Interval = 1000
        '
        'CBPinX
        '
        Me.CBPinX.AutoSize = True
        Me.CBPinX.Cursor = System.Windows.Forms.Cursors.Hand
        Me.CBPinX.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.CBPinX.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.CBPinX.Location = New System.Drawing.Point(198, 369)
        Me.CBPinX.Margin = New System.Windows.Forms.Padding(4)
        Me.CBPinX.Name = "CBPinX"
        Me.CBPinX.Size = New System.Drawing.Size(15, 14)
        Me.CBPinX.TabIndex = 0
        Me.CBPinX.TabStop = False
        Me.CBPinX.UseVisualStyleBackColor = True
        '
        'ButtonLöschenPin
        '
        Me.ButtonLöschenPin.BackgroundImage = CType(resources.GetObject("ButtonLöschenPin.BackgroundImage"), System.Drawing.Image)
        Me.ButtonLöschenPin.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        Me.ButtonLöschenPin.Cursor = System.Windows.Forms.Cursors.Hand
        Me.ButtonLöschenPin.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.ButtonLöschenPin.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.ButtonLöschenPin.Location = New System.Drawing.Point(170, 363)
        Me.ButtonLöschenPin.Margin = New System.Windows.Forms.Padding(4)
        Me.ButtonLöschenPin.Name = "ButtonLöschenPin"
        Me.ButtonLöschenPin.Size = New System.Drawing.Size(25, 25)
        Me.ButtonLöschenPin.TabIndex = 11
        Me.ButtonLöschenPin.UseVisualStyleBackColor = False
        '
        'TextBoxPin
        '
        Me.TextBoxPin.AcceptsReturn = True
        Me.TextBoxPin.BackColor = System.Drawing.SystemColors.ButtonHighlight
        Me.TextBoxPin.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.TextBoxPin.Location = New System.Drawing.Point(12, 364)
        Me.TextBoxPin.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBoxPin.Name = "TextBoxPin"
        Me.TextBoxPin.Size = New System.Drawing.Size(160, 23)
        Me.TextBoxPin.TabIndex = 10
        '
        'LabelPin
        '
        Me.LabelPin.AutoSize = True
        Me.LabelPin.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.LabelPin.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.LabelPin.Location = New System.Drawing.Point(12, 346)
        Me.LabelPin.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.LabelPin.Name = "LabelPin"
        Me.LabelPin.Size = New System.Drawing.Size(27, 15)
        Me.LabelPin.TabIndex = 0
        Me.LabelPin.Text = "Pin:"
        '
        'LabelGenerator
        '
        Me.LabelGenerator.AutoSize = True
        Me.LabelGenerator.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.LabelGenerator.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.LabelGenerator.Location = New System.Drawing.Point(12, 390)
        Me.LabelGenerator.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.LabelGenerator.Name = "LabelGenerator"
        Me.LabelGenerator.Size = New System.Drawing.Size(128, 15)
        Me.LabelGenerator.TabIndex = 0
        Me.LabelGenerator.Text = "Pin-Generator    Stellen"
        '
        'NumericUpDownGen
        '
        Me.NumericUpDownGen.AllowDrop = True
        Me.NumericUpDownGen.BackColor = System.Drawing.SystemColors.ButtonHighlight
        Me.NumericUpDownGen.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!)
        Me.NumericUpDownGen.Location = New System.Drawing.Point(95, 409)
        Me.NumericUpDownGen.Margin = New System.Windows.Forms.Padding(4)
        Me.NumericUpDownGen.Maximum = New Decimal(New Integer() {8, 0, 0, 0})
        Me.NumericUpDownGen.Minimum = New Decimal(New Integer() {3, 0, 0, 0})
        Me.NumericUpDownGen.MinimumSize = New System.Drawing.Size(50, 0)
        Me.NumericUpDownGen.Name = "NumericUpDownGen"
        Me.NumericUpDownGen.Size = New System.Drawing.Size(50, 21)
        Me.NumericUpDownGen.TabIndex = 13
        Me.NumericUpDownGen.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.NumericUpDownGen.Value = New Decimal(New Integer() {6, 0, 0, 0})
        '
        'CB_Pin_Gen
        '
        Me.CB_Pin_Gen.AllowDrop = True
        Me.CB_Pin_Gen.BackColor = System.Drawing.SystemColors.ButtonHighlight
        Me.CB_Pin_Gen.Cursor = System.Windows.Forms.Cursors.Hand
        Me.CB_Pin_Gen.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CB_Pin_Gen.DropDownWidth = 201
        Me.CB_Pin_Gen.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.CB_Pin_Gen.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.CB_Pin_Gen.ForeColor = System.Drawing.SystemColors.WindowText
        Me.CB_Pin_Gen.FormattingEnabled = True
        Me.CB_Pin_Gen.Location = New System.Drawing.Point(12, 438)
        Me.CB_Pin_Gen.Margin = New System.Windows.Forms.Padding(4)
        Me.CB_Pin_Gen.MaxDropDownItems = 9
        Me.CB_Pin_Gen.Name = "CB_Pin_Gen"
        Me.CB_Pin_Gen.Size = New System.Drawing.Size(200, 23)
        Me.CB_Pin_Gen.TabIndex = 15
        Me.CB_Pin_Gen.Tag = ""
        Me.CB_Pin_Gen.Visible = False
        '
        'CBGerade
        '
        Me.CBGerade.AutoSize = True
        Me.CBGerade.Checked = True
        Me.CBGerade.CheckState = System.Windows.Forms.CheckState.Checked
        Me.CBGerade.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.CBGerade.Location = New System.Drawing.Point(177, 412)
        Me.CBGerade.Margin = New System.Windows.Forms.Padding(4)
        Me.CBGerade.Name = "CBGerade"
        Me.CBGerade.Size = New System.Drawing.Size(15, 14)
        Me.CBGerade.TabIndex = 14
        Me.CBGerade.UseVisualStyleBackColor = True
        Me.CBGerade.Visible = False
        '
        'LabelGerade
        '
        Me.LabelGerade.AutoSize = True
        Me.LabelGerade.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.LabelGerade.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.LabelGerade.Location = New System.Drawing.Point(144, 390)
        Me.LabelGerade.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.LabelGerade.Name = "LabelGerade"
        Me.LabelGerade.Size = New System.Drawing.Size(73, 15)
        Me.LabelGerade.TabIndex = 0
        Me.LabelGerade.Text = "   nur gerade"
        Me.LabelGerade.Visible = False
        '
        'BT_Pin
        '
        Me.BT_Pin.BackColor = System.Drawing.SystemColors.Control
        Me.BT_Pin.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Bold)
        Me.BT_Pin.ForeColor = System.Drawing.Color.Crimson
        Me.BT_Pin.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.BT_Pin.Location = New System.Drawing.Point(24, 408)
        Me.BT_Pin.Margin = New System.Windows.Forms.Padding(4)
        Me.BT_Pin.Name = "BT_Pin"
        Me.BT_Pin.Size = New System.Drawing.Size(54, 23)
        Me.BT_Pin.TabIndex = 12
        Me.BT_Pin.Text = "aus"
        Me.BT_Pin.UseVisualStyleBackColor = False
        '
        'Counter
        '
        Me.Counter.AutoSize = True
        Me.Counter.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.Counter.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Counter.Location = New System.Drawing.Point(126, 472)
        Me.Counter.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Counter.Name = "Counter"
        Me.Counter.Size = New System.Drawing.Size(74, 15)
        Me.Counter.TabIndex = 11
        Me.Counter.Text = "Count Down"
        Me.Counter.UseMnemonic = False
        '
        'CBSV_SI
        '
        Me.CBSV_SI.AutoSize = True
        Me.CBSV_SI.Cursor = System.Windows.Forms.Cursors.Hand
        Me.CBSV_SI.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.CBSV_SI.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.CBSV_SI.Location = New System.Drawing.Point(484, 169)
        Me.CBSV_SI.Margin = New System.Windows.Forms.Padding(4)
        Me.CBSV_SI.Name = "CBSV_SI"
        Me.CBSV_SI.Size = New System.Drawing.Size(15, 14)
        Me.CBSV_SI.TabIndex = 192
        Me.CBSV_SI.TabStop = False
        Me.CBSV_SI.UseVisualStyleBackColor = True
        '
        'Label25
        '
        Me.Label25.AutoSize = True
        Me.Label25.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.Label25.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label25.Location = New System.Drawing.Point(238, 168)
        Me.Label25.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label25.Name = "Label25"
        Me.Label25.Size = New System.Drawing.Size(65, 15)
        Me.Label25.TabIndex = 193
        Me.Label25.Text = "ScanIdend:"
        '
        'CBSV_Minus
        '
        Me.CBSV_Minus.AutoSize = True
        Me.CBSV_Minus.Cursor = System.Windows.Forms.Cursors.Hand
        Me.CBSV_Minus.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.CBSV_Minus.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.CBSV_Minus.Location = New System.Drawing.Point(463, 169)
        Me.CBSV_Minus.Margin = New System.Windows.Forms.Padding(4)
        Me.CBSV_Minus.Name = "CBSV_Minus"
        Me.CBSV_Minus.Size = New System.Drawing.Size(15, 14)
        Me.CBSV_Minus.TabIndex = 195
        Me.CBSV_Minus.TabStop = False
        Me.CBSV_Minus.UseVisualStyleBackColor = True
        '
        'LabelSV_Minus
        '
        Me.LabelSV_Minus.AutoSize = True
        Me.LabelSV_Minus.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Underline)
        Me.LabelSV_Minus.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.LabelSV_Minus.Location = New System.Drawing.Point(455, 346)
        Me.LabelSV_Minus.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.LabelSV_Minus.Name = "LabelSV_Minus"
        Me.LabelSV_Minus.Size = New System.Drawing.Size(47, 15)
        Me.LabelSV_Minus.TabIndex = 197
        Me.LabelSV_Minus.Text = "incl. ""-"""
        '
        'ShapeContainer1
        '
        Me.ShapeContainer1.Location = New System.Drawing.Point(0, 0)
        Me.ShapeContainer1.Margin = New System.Windows.Forms.Padding(0)
        Me.ShapeContainer1.Name = "ShapeContainer1"
        Me.ShapeContainer1.Shapes.AddRange(New Microsoft.VisualBasic.PowerPacks.Shape() {Me.LineShape2, Me.LineShape1})
        Me.ShapeContainer1.Size = New System.Drawing.Size(512, 557)
        Me.ShapeContainer1.TabIndex = 208
        Me.ShapeContainer1.TabStop = False
        '
        'LineShape2
        '
        Me.LineShape2.Name = "LineShape2"
        Me.LineShape2.X1 = 469
        Me.LineShape2.X2 = 469
        Me.LineShape2.Y1 = 49
        Me.LineShape2.Y2 = 133
        '
        'LineShape1
        '
        Me.LineShape1.Name = "LineShape1"
        Me.LineShape1.X1 = 469
        Me.LineShape1.X2 = 469
        Me.LineShape1.Y1 = 175
        Me.LineShape1.Y2 = 350
        '
        'CodeRechner
        '
        Me.AcceptButton = Me.ButtonRechnen
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.AutoScroll = True
        Me.AutoSize = True
        Me.AutoValidate = System.Windows.Forms.AutoValidate.EnableAllowFocusChange
        Me.BackColor = System.Drawing.SystemColors.Control
        Me.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.ClientSize = New System.Drawing.Size(512, 557)
        Me.Controls.Add(Me.TextBoxH10)
        Me.Controls.Add(Me.TextBoxIK3n)
        Me.Controls.Add(Me.TextBoxIK3x)
        Me.Controls.Add(Me.TextBoxIK2n)
        Me.Controls.Add(Me.TextBoxZKn)
        Me.Controls.Add(Me.TextBoxZXUA)
        Me.Controls.Add(Me.TextBoxISMD)
        Me.Controls.Add(Me.TextBoxMSBMD)
        Me.Controls.Add(Me.TextBoxISMC)
        Me.Controls.Add(Me.TextBoxMSB)
        Me.Controls.Add(Me.TextBoxSV_SI)
        Me.Controls.Add(Me.TextBoxH8)
        Me.Controls.Add(Me.TextBoxHTS)
        Me.Controls.Add(Me.TextBoxDorma)
        Me.Controls.Add(Me.TextBoxW34)
        Me.Controls.Add(Me.TextBoxW32)
        Me.Controls.Add(Me.TextBoxW26)
        Me.Controls.Add(Me.TextBoxTM)
        Me.Controls.Add(Me.CBLSB)
        Me.Controls.Add(Me.CBISMC)
        Me.Controls.Add(Me.CBMSB)
        Me.Controls.Add(Me.CBLSBMD)
        Me.Controls.Add(Me.CBISMD)
        Me.Controls.Add(Me.CBMSBMD)
        Me.Controls.Add(Me.Label14)
        Me.Controls.Add(Me.Label20)
        Me.Controls.Add(Me.Label10)
        Me.Controls.Add(Me.Label11)
        Me.Controls.Add(Me.TextBoxLSBMD)
        Me.Controls.Add(Me.CodeAusgabe)
        Me.Controls.Add(Me.Label13)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.CBZKx)
        Me.Controls.Add(Me.CBIK3x)
        Me.Controls.Add(Me.CBIK2x)
        Me.Controls.Add(Me.CBSV_Minus)
        Me.Controls.Add(Me.LabelSV_Minus)
        Me.Controls.Add(Me.CBH10)
        Me.Controls.Add(Me.CBW32)
        Me.Controls.Add(Me.CBW26)
        Me.Controls.Add(Me.CBW34)
        Me.Controls.Add(Me.CBDorma)
        Me.Controls.Add(Me.CBH8)
        Me.Controls.Add(Me.CBZKn)
        Me.Controls.Add(Me.CBIK3n)
        Me.Controls.Add(Me.CBIK2n)
        Me.Controls.Add(Me.CBTM)
        Me.Controls.Add(Me.CBHTS)
        Me.Controls.Add(Me.CBZXUA)
        Me.Controls.Add(Me.CBSV_SI)
        Me.Controls.Add(Me.Label18)
        Me.Controls.Add(Me.Label16)
        Me.Controls.Add(Me.LabelKurzeVariante)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.Label6)
        Me.Controls.Add(Me.Label7)
        Me.Controls.Add(Me.Label8)
        Me.Controls.Add(Me.Label9)
        Me.Controls.Add(Me.Label12)
        Me.Controls.Add(Me.Label19)
        Me.Controls.Add(Me.Label21)
        Me.Controls.Add(Me.Label25)
        Me.Controls.Add(Me.TextBoxLSB)
        Me.Controls.Add(Me.Label15)
        Me.Controls.Add(Me.Label17)
        Me.Controls.Add(Me.CBLfdNr)
        Me.Controls.Add(Me.ButtonLöschenEingabe)
        Me.Controls.Add(Me.CB_Pin_Gen)
        Me.Controls.Add(Me.ButtonRechnen)
        Me.Controls.Add(Me.TextBoxEingabe)
        Me.Controls.Add(Me.TextBoxDummi)
        Me.Controls.Add(Me.CBGerade)
        Me.Controls.Add(Me.LabelPin)
        Me.Controls.Add(Me.NumericUpDownGen)
        Me.Controls.Add(Me.BT_Pin)
        Me.Controls.Add(Me.CBNameX)
        Me.Controls.Add(Me.CBNrX)
        Me.Controls.Add(Me.CBPinX)
        Me.Controls.Add(Me.LabelEingabe)
        Me.Controls.Add(Me.Counter)
        Me.Controls.Add(Me.LabelGerade)
        Me.Controls.Add(Me.LabelGenerator)
        Me.Controls.Add(Me.ComboBox1Leser)
        Me.Controls.Add(Me.LabelExport)
        Me.Controls.Add(Me.ButtonListeLöschen)
        Me.Controls.Add(Me.LabelLfdNr)
        Me.Controls.Add(Me.TextBoxName)
        Me.Controls.Add(Me.TextBoxNr)
        Me.Controls.Add(Me.TextBoxPin)
        Me.Controls.Add(Me.LabelNr)
        Me.Controls.Add(Me.LabelName)
        Me.Controls.Add(Me.LabelCode)
        Me.Controls.Add(Me.ButtonLöschenPin)
        Me.Controls.Add(Me.ClipboardText)
        Me.Controls.Add(Me.ButtonZeileLöschen)
        Me.Controls.Add(Me.ButtonLöschenNr)
        Me.Controls.Add(Me.ButtonLöschenName)
        Me.Controls.Add(Me.LabelLeser)
        Me.Controls.Add(Me.ComboBox2Code)
        Me.Controls.Add(Me.Menü1)
        Me.Controls.Add(Me.TextBoxIK2x)
        Me.Controls.Add(Me.TextBoxZKx)
        Me.Controls.Add(Me.ShapeContainer1)
        Me.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.KeyPreview = True
        Me.MainMenuStrip = Me.Menü1
        Me.Margin = New System.Windows.Forms.Padding(4)
        Me.MaximizeBox = False
        Me.MaximumSize = New System.Drawing.Size(528, 596)
        Me.MinimumSize = New System.Drawing.Size(528, 596)
        Me.Name = "CodeRechner"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Code-Rechner"
        Me.Menü1.ResumeLayout(False)
        Me.Menü1.PerformLayout()
        Me.NotifyIconMenuStrip.ResumeLayout(False)
        CType(Me.NumericUpDownGen, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
End Class
