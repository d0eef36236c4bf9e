Partial Class Liste
    Inherits System.Windows.Forms.Form

    'Hinweis: Die folgende Prozedur ist für den Windows Form-Designer erforderlich.
    'Das Bearbeiten ist mit dem Windows Form-Designer möglich.  
    'Das Bearbeiten mit dem Code-Editor ist nicht möglich.
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        Dim DataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle2 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Liste))
        Me.BearbeitenToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.LetzteZeileLöschenToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.BestimmteZeileLöschenToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.MehrereZeilenLöschenToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.KompletteListeLöschenToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolsToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ExcelToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ExcelAuswahlToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ExcelKomplettSchmalToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ExcelKomplettVollToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.MenüExportText = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem2 = New System.Windows.Forms.ToolStripMenuItem()
        Me.KomplettToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.NachWinfemExportierenZwischenablageToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ExportAlsIK2ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ExportAlsIK3ISToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.NachPanelConfigExportierenMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.TabelleListe = New System.Windows.Forms.DataGridView()
        Me.Lfd = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Nr = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Name_ = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Pin = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Hex10 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.IK3_10 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.IK3 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.IK2_10 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.IK2 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ZK_16 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ZK = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ZXUA = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.SV_SI = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Hex8 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.HTS = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Dorma = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.W34 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.W32 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.W26 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.TM = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ISMC = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.MSBMC = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.LSBMC = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ISMD = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.MSBMD = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.LSBMD = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Menü2 = New System.Windows.Forms.MenuStrip()
        Me.MenuDummy = New System.Windows.Forms.ToolStripMenuItem()
        Me.DateiToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.SeiteEinrichtenToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.DruckerAuswählenToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.DruckenZeilenMarkieren = New System.Windows.Forms.ToolStripMenuItem()
        Me.FarbeAuswählenToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.AusdruckZentrieren = New System.Windows.Forms.ToolStripMenuItem()
        Me.VorschauToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.DruckenToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.InfoMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripComboBox1 = New System.Windows.Forms.ToolStripSeparator()
        Me.ListeSchließen = New System.Windows.Forms.ToolStripMenuItem()
        Me.ProgrammBeendenToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.MenüOption = New System.Windows.Forms.ToolStripMenuItem()
        Me.Einstellungen = New System.Windows.Forms.ToolStripMenuItem()
        Me.HilfeToolStripMenuItem0 = New System.Windows.Forms.ToolStripMenuItem()
        Me.HilfeToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.InfoToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.PageSetupDialog1 = New System.Windows.Forms.PageSetupDialog()
        Me.PrintDialog1 = New System.Windows.Forms.PrintDialog()
        Me.ColorDialog1 = New System.Windows.Forms.ColorDialog()
        Me.PrintPreviewDialog1 = New System.Windows.Forms.PrintPreviewDialog()
        Me.SaveFileDialog = New System.Windows.Forms.SaveFileDialog()
        CType(Me.TabelleListe, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Menü2.SuspendLayout()
        Me.SuspendLayout()
        '
        'BearbeitenToolStripMenuItem
        '
        Me.BearbeitenToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.LetzteZeileLöschenToolStripMenuItem, Me.BestimmteZeileLöschenToolStripMenuItem, Me.MehrereZeilenLöschenToolStripMenuItem, Me.KompletteListeLöschenToolStripMenuItem})
        Me.BearbeitenToolStripMenuItem.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BearbeitenToolStripMenuItem.Name = "BearbeitenToolStripMenuItem"
        Me.BearbeitenToolStripMenuItem.Size = New System.Drawing.Size(75, 20)
        Me.BearbeitenToolStripMenuItem.Text = "Bearbeiten"
        '
        'LetzteZeileLöschenToolStripMenuItem
        '
        Me.LetzteZeileLöschenToolStripMenuItem.Name = "LetzteZeileLöschenToolStripMenuItem"
        Me.LetzteZeileLöschenToolStripMenuItem.Size = New System.Drawing.Size(206, 22)
        Me.LetzteZeileLöschenToolStripMenuItem.Text = "Letzte Zeile Löschen"
        '
        'BestimmteZeileLöschenToolStripMenuItem
        '
        Me.BestimmteZeileLöschenToolStripMenuItem.Name = "BestimmteZeileLöschenToolStripMenuItem"
        Me.BestimmteZeileLöschenToolStripMenuItem.Size = New System.Drawing.Size(206, 22)
        Me.BestimmteZeileLöschenToolStripMenuItem.Text = "Bestimmte Zeile Löschen"
        '
        'MehrereZeilenLöschenToolStripMenuItem
        '
        Me.MehrereZeilenLöschenToolStripMenuItem.Name = "MehrereZeilenLöschenToolStripMenuItem"
        Me.MehrereZeilenLöschenToolStripMenuItem.Size = New System.Drawing.Size(206, 22)
        Me.MehrereZeilenLöschenToolStripMenuItem.Text = "Mehrere Zeilen Löschen"
        '
        'KompletteListeLöschenToolStripMenuItem
        '
        Me.KompletteListeLöschenToolStripMenuItem.Name = "KompletteListeLöschenToolStripMenuItem"
        Me.KompletteListeLöschenToolStripMenuItem.Size = New System.Drawing.Size(206, 22)
        Me.KompletteListeLöschenToolStripMenuItem.Text = "Komplette Liste Löschen"
        '
        'ToolsToolStripMenuItem
        '
        Me.ToolsToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ExcelToolStripMenuItem, Me.MenüExportText, Me.NachWinfemExportierenZwischenablageToolStripMenuItem, Me.NachPanelConfigExportierenMenuItem})
        Me.ToolsToolStripMenuItem.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ToolsToolStripMenuItem.Name = "ToolsToolStripMenuItem"
        Me.ToolsToolStripMenuItem.Size = New System.Drawing.Size(46, 20)
        Me.ToolsToolStripMenuItem.Text = "Tools"
        '
        'ExcelToolStripMenuItem
        '
        Me.ExcelToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ExcelAuswahlToolStripMenuItem, Me.ExcelKomplettSchmalToolStripMenuItem, Me.ExcelKomplettVollToolStripMenuItem})
        Me.ExcelToolStripMenuItem.Name = "ExcelToolStripMenuItem"
        Me.ExcelToolStripMenuItem.Size = New System.Drawing.Size(372, 22)
        Me.ExcelToolStripMenuItem.Text = "In Exceltabelle exportieren"
        '
        'ExcelAuswahlToolStripMenuItem
        '
        Me.ExcelAuswahlToolStripMenuItem.Name = "ExcelAuswahlToolStripMenuItem"
        Me.ExcelAuswahlToolStripMenuItem.Size = New System.Drawing.Size(338, 22)
        Me.ExcelAuswahlToolStripMenuItem.Text = "entsprechend angehakter Auswahl"
        '
        'ExcelKomplettSchmalToolStripMenuItem
        '
        Me.ExcelKomplettSchmalToolStripMenuItem.Name = "ExcelKomplettSchmalToolStripMenuItem"
        Me.ExcelKomplettSchmalToolStripMenuItem.Size = New System.Drawing.Size(338, 22)
        Me.ExcelKomplettSchmalToolStripMenuItem.Text = "komplett (Nicht angehaktes mit Spaltenbreite = 0)"
        '
        'ExcelKomplettVollToolStripMenuItem
        '
        Me.ExcelKomplettVollToolStripMenuItem.Name = "ExcelKomplettVollToolStripMenuItem"
        Me.ExcelKomplettVollToolStripMenuItem.Size = New System.Drawing.Size(338, 22)
        Me.ExcelKomplettVollToolStripMenuItem.Text = "komplett (ohne Anpassung)"
        '
        'MenüExportText
        '
        Me.MenüExportText.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripMenuItem2, Me.KomplettToolStripMenuItem})
        Me.MenüExportText.Name = "MenüExportText"
        Me.MenüExportText.Size = New System.Drawing.Size(372, 22)
        Me.MenüExportText.Text = "In Textatei exportieren (TXT/CSV)"
        '
        'ToolStripMenuItem2
        '
        Me.ToolStripMenuItem2.Name = "ToolStripMenuItem2"
        Me.ToolStripMenuItem2.Size = New System.Drawing.Size(256, 22)
        Me.ToolStripMenuItem2.Text = "entsprechend angehakter Auswahl"
        '
        'KomplettToolStripMenuItem
        '
        Me.KomplettToolStripMenuItem.Name = "KomplettToolStripMenuItem"
        Me.KomplettToolStripMenuItem.Size = New System.Drawing.Size(256, 22)
        Me.KomplettToolStripMenuItem.Text = " komplett"
        '
        'NachWinfemExportierenZwischenablageToolStripMenuItem
        '
        Me.NachWinfemExportierenZwischenablageToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ExportAlsIK2ToolStripMenuItem, Me.ExportAlsIK3ISToolStripMenuItem})
        Me.NachWinfemExportierenZwischenablageToolStripMenuItem.Name = "NachWinfemExportierenZwischenablageToolStripMenuItem"
        Me.NachWinfemExportierenZwischenablageToolStripMenuItem.Size = New System.Drawing.Size(372, 22)
        Me.NachWinfemExportierenZwischenablageToolStripMenuItem.Text = "Nach WINFEM Advanced exportieren (Zwischenablage)"
        '
        'ExportAlsIK2ToolStripMenuItem
        '
        Me.ExportAlsIK2ToolStripMenuItem.Name = "ExportAlsIK2ToolStripMenuItem"
        Me.ExportAlsIK2ToolStripMenuItem.Size = New System.Drawing.Size(158, 22)
        Me.ExportAlsIK2ToolStripMenuItem.Text = "Export als IK2"
        '
        'ExportAlsIK3ISToolStripMenuItem
        '
        Me.ExportAlsIK3ISToolStripMenuItem.Name = "ExportAlsIK3ISToolStripMenuItem"
        Me.ExportAlsIK3ISToolStripMenuItem.Size = New System.Drawing.Size(158, 22)
        Me.ExportAlsIK3ISToolStripMenuItem.Text = "Export als IK3/IS"
        '
        'NachPanelConfigExportierenMenuItem
        '
        Me.NachPanelConfigExportierenMenuItem.Name = "NachPanelConfigExportierenMenuItem"
        Me.NachPanelConfigExportierenMenuItem.Size = New System.Drawing.Size(372, 22)
        Me.NachPanelConfigExportierenMenuItem.Text = "Nach IQ PanelControl exportieren (Winfem Export Datei)"
        '
        'TabelleListe
        '
        Me.TabelleListe.AllowDrop = True
        Me.TabelleListe.AllowUserToAddRows = False
        Me.TabelleListe.AllowUserToDeleteRows = False
        Me.TabelleListe.AllowUserToResizeColumns = False
        Me.TabelleListe.AllowUserToResizeRows = False
        Me.TabelleListe.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.TabelleListe.CellBorderStyle = System.Windows.Forms.DataGridViewCellBorderStyle.Raised
        DataGridViewCellStyle1.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle1.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle1.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!)
        DataGridViewCellStyle1.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle1.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle1.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle1.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.TabelleListe.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle1
        Me.TabelleListe.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.TabelleListe.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.Lfd, Me.Nr, Me.Name_, Me.Pin, Me.Hex10, Me.IK3_10, Me.IK3, Me.IK2_10, Me.IK2, Me.ZK_16, Me.ZK, Me.ZXUA, Me.SV_SI, Me.Hex8, Me.HTS, Me.Dorma, Me.W34, Me.W32, Me.W26, Me.TM, Me.ISMC, Me.MSBMC, Me.LSBMC, Me.ISMD, Me.MSBMD, Me.LSBMD})
        Me.TabelleListe.Cursor = System.Windows.Forms.Cursors.Arrow
        DataGridViewCellStyle2.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle2.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle2.ForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle2.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle2.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle2.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.TabelleListe.DefaultCellStyle = DataGridViewCellStyle2
        Me.TabelleListe.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TabelleListe.EditMode = System.Windows.Forms.DataGridViewEditMode.EditOnEnter
        Me.TabelleListe.Location = New System.Drawing.Point(0, 24)
        Me.TabelleListe.MultiSelect = False
        Me.TabelleListe.Name = "TabelleListe"
        Me.TabelleListe.Size = New System.Drawing.Size(412, 294)
        Me.TabelleListe.StandardTab = True
        Me.TabelleListe.TabIndex = 6
        Me.TabelleListe.TabStop = False
        '
        'Lfd
        '
        Me.Lfd.Frozen = True
        Me.Lfd.HeaderText = ""
        Me.Lfd.Name = "Lfd"
        Me.Lfd.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.Lfd.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.Lfd.Visible = False
        Me.Lfd.Width = 50
        '
        'Nr
        '
        Me.Nr.HeaderText = ""
        Me.Nr.Name = "Nr"
        Me.Nr.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.Nr.Visible = False
        Me.Nr.Width = 50
        '
        'Name_
        '
        Me.Name_.HeaderText = ""
        Me.Name_.Name = "Name_"
        Me.Name_.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.Name_.Visible = False
        Me.Name_.Width = 155
        '
        'Pin
        '
        Me.Pin.HeaderText = ""
        Me.Pin.Name = "Pin"
        Me.Pin.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.Pin.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.Pin.Visible = False
        Me.Pin.Width = 70
        '
        'Hex10
        '
        Me.Hex10.HeaderText = ""
        Me.Hex10.Name = "Hex10"
        Me.Hex10.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.Hex10.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.Hex10.Visible = False
        Me.Hex10.Width = 95
        '
        'IK3_10
        '
        Me.IK3_10.HeaderText = ""
        Me.IK3_10.Name = "IK3_10"
        Me.IK3_10.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.IK3_10.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.IK3_10.Visible = False
        '
        'IK3
        '
        Me.IK3.HeaderText = ""
        Me.IK3.Name = "IK3"
        Me.IK3.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.IK3.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.IK3.Visible = False
        Me.IK3.Width = 105
        '
        'IK2_10
        '
        Me.IK2_10.HeaderText = ""
        Me.IK2_10.Name = "IK2_10"
        Me.IK2_10.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.IK2_10.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.IK2_10.Visible = False
        '
        'IK2
        '
        Me.IK2.HeaderText = ""
        Me.IK2.Name = "IK2"
        Me.IK2.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.IK2.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.IK2.Visible = False
        Me.IK2.Width = 105
        '
        'ZK_16
        '
        Me.ZK_16.HeaderText = ""
        Me.ZK_16.Name = "ZK_16"
        Me.ZK_16.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.ZK_16.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.ZK_16.Visible = False
        Me.ZK_16.Width = 140
        '
        'ZK
        '
        Me.ZK.HeaderText = ""
        Me.ZK.Name = "ZK"
        Me.ZK.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.ZK.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.ZK.Visible = False
        Me.ZK.Width = 145
        '
        'ZXUA
        '
        Me.ZXUA.HeaderText = ""
        Me.ZXUA.Name = "ZXUA"
        Me.ZXUA.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.ZXUA.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.ZXUA.Visible = False
        Me.ZXUA.Width = 105
        '
        'SV_SI
        '
        Me.SV_SI.HeaderText = ""
        Me.SV_SI.Name = "SV_SI"
        Me.SV_SI.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.SV_SI.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.SV_SI.Visible = False
        '
        'Hex8
        '
        Me.Hex8.HeaderText = ""
        Me.Hex8.Name = "Hex8"
        Me.Hex8.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.Hex8.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.Hex8.Visible = False
        Me.Hex8.Width = 80
        '
        'HTS
        '
        Me.HTS.HeaderText = ""
        Me.HTS.Name = "HTS"
        Me.HTS.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.HTS.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.HTS.Visible = False
        '
        'Dorma
        '
        Me.Dorma.HeaderText = ""
        Me.Dorma.Name = "Dorma"
        Me.Dorma.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.Dorma.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.Dorma.Visible = False
        Me.Dorma.Width = 85
        '
        'W34
        '
        Me.W34.HeaderText = ""
        Me.W34.Name = "W34"
        Me.W34.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.W34.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.W34.Visible = False
        Me.W34.Width = 85
        '
        'W32
        '
        Me.W32.HeaderText = ""
        Me.W32.Name = "W32"
        Me.W32.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.W32.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.W32.Visible = False
        Me.W32.Width = 85
        '
        'W26
        '
        Me.W26.HeaderText = ""
        Me.W26.Name = "W26"
        Me.W26.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.W26.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.W26.Visible = False
        Me.W26.Width = 70
        '
        'TM
        '
        Me.TM.HeaderText = ""
        Me.TM.Name = "TM"
        Me.TM.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.TM.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.TM.Visible = False
        Me.TM.Width = 75
        '
        'ISMC
        '
        Me.ISMC.HeaderText = ""
        Me.ISMC.Name = "ISMC"
        Me.ISMC.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.ISMC.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.ISMC.Visible = False
        Me.ISMC.Width = 145
        '
        'MSBMC
        '
        Me.MSBMC.HeaderText = ""
        Me.MSBMC.Name = "MSBMC"
        Me.MSBMC.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.MSBMC.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.MSBMC.Visible = False
        Me.MSBMC.Width = 80
        '
        'LSBMC
        '
        Me.LSBMC.HeaderText = ""
        Me.LSBMC.Name = "LSBMC"
        Me.LSBMC.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.LSBMC.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.LSBMC.Visible = False
        Me.LSBMC.Width = 80
        '
        'ISMD
        '
        Me.ISMD.HeaderText = ""
        Me.ISMD.Name = "ISMD"
        Me.ISMD.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.ISMD.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.ISMD.Visible = False
        Me.ISMD.Width = 145
        '
        'MSBMD
        '
        Me.MSBMD.HeaderText = ""
        Me.MSBMD.Name = "MSBMD"
        Me.MSBMD.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.MSBMD.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.MSBMD.Visible = False
        Me.MSBMD.Width = 110
        '
        'LSBMD
        '
        Me.LSBMD.HeaderText = ""
        Me.LSBMD.Name = "LSBMD"
        Me.LSBMD.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.LSBMD.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.LSBMD.Visible = False
        Me.LSBMD.Width = 112
        '
        'Menü2
        '
        Me.Menü2.AllowDrop = True
        Me.Menü2.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Menü2.GripStyle = System.Windows.Forms.ToolStripGripStyle.Visible
        Me.Menü2.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.MenuDummy, Me.DateiToolStripMenuItem, Me.BearbeitenToolStripMenuItem, Me.ToolsToolStripMenuItem, Me.MenüOption, Me.HilfeToolStripMenuItem0})
        Me.Menü2.Location = New System.Drawing.Point(0, 0)
        Me.Menü2.Name = "Menü2"
        Me.Menü2.Size = New System.Drawing.Size(412, 24)
        Me.Menü2.TabIndex = 7
        Me.Menü2.Text = "MenuStrip1"
        '
        'MenuDummy
        '
        Me.MenuDummy.AutoSize = False
        Me.MenuDummy.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.None
        Me.MenuDummy.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.MenuDummy.Name = "MenuDummy"
        Me.MenuDummy.Size = New System.Drawing.Size(4, 20)
        '
        'DateiToolStripMenuItem
        '
        Me.DateiToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.SeiteEinrichtenToolStripMenuItem, Me.DruckerAuswählenToolStripMenuItem, Me.ToolStripMenuItem1, Me.VorschauToolStripMenuItem, Me.DruckenToolStripMenuItem, Me.InfoMenuItem, Me.ToolStripComboBox1, Me.ListeSchließen, Me.ProgrammBeendenToolStripMenuItem})
        Me.DateiToolStripMenuItem.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DateiToolStripMenuItem.Name = "DateiToolStripMenuItem"
        Me.DateiToolStripMenuItem.Size = New System.Drawing.Size(46, 20)
        Me.DateiToolStripMenuItem.Text = "Datei"
        '
        'SeiteEinrichtenToolStripMenuItem
        '
        Me.SeiteEinrichtenToolStripMenuItem.Name = "SeiteEinrichtenToolStripMenuItem"
        Me.SeiteEinrichtenToolStripMenuItem.Size = New System.Drawing.Size(228, 22)
        Me.SeiteEinrichtenToolStripMenuItem.Text = "Seite einrichten"
        '
        'DruckerAuswählenToolStripMenuItem
        '
        Me.DruckerAuswählenToolStripMenuItem.Name = "DruckerAuswählenToolStripMenuItem"
        Me.DruckerAuswählenToolStripMenuItem.Size = New System.Drawing.Size(228, 22)
        Me.DruckerAuswählenToolStripMenuItem.Text = "Drucker auswählen"
        '
        'ToolStripMenuItem1
        '
        Me.ToolStripMenuItem1.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.DruckenZeilenMarkieren, Me.AusdruckZentrieren})
        Me.ToolStripMenuItem1.Name = "ToolStripMenuItem1"
        Me.ToolStripMenuItem1.Size = New System.Drawing.Size(228, 22)
        Me.ToolStripMenuItem1.Text = "Ausdruck temporär anpassen"
        '
        'DruckenZeilenMarkieren
        '
        Me.DruckenZeilenMarkieren.CheckOnClick = True
        Me.DruckenZeilenMarkieren.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.FarbeAuswählenToolStripMenuItem})
        Me.DruckenZeilenMarkieren.Name = "DruckenZeilenMarkieren"
        Me.DruckenZeilenMarkieren.Size = New System.Drawing.Size(231, 22)
        Me.DruckenZeilenMarkieren.Text = "Zeilen abwechselnd einfärben"
        '
        'FarbeAuswählenToolStripMenuItem
        '
        Me.FarbeAuswählenToolStripMenuItem.Name = "FarbeAuswählenToolStripMenuItem"
        Me.FarbeAuswählenToolStripMenuItem.Size = New System.Drawing.Size(162, 22)
        Me.FarbeAuswählenToolStripMenuItem.Text = "Farbe auswählen"
        '
        'AusdruckZentrieren
        '
        Me.AusdruckZentrieren.CheckOnClick = True
        Me.AusdruckZentrieren.Name = "AusdruckZentrieren"
        Me.AusdruckZentrieren.Size = New System.Drawing.Size(231, 22)
        Me.AusdruckZentrieren.Text = "Horizontal mittig zentrieren"
        '
        'VorschauToolStripMenuItem
        '
        Me.VorschauToolStripMenuItem.Name = "VorschauToolStripMenuItem"
        Me.VorschauToolStripMenuItem.Size = New System.Drawing.Size(228, 22)
        Me.VorschauToolStripMenuItem.Text = "Vorschau"
        '
        'DruckenToolStripMenuItem
        '
        Me.DruckenToolStripMenuItem.Name = "DruckenToolStripMenuItem"
        Me.DruckenToolStripMenuItem.Size = New System.Drawing.Size(228, 22)
        Me.DruckenToolStripMenuItem.Text = "Drucken"
        '
        'InfoMenuItem
        '
        Me.InfoMenuItem.Name = "InfoMenuItem"
        Me.InfoMenuItem.Size = New System.Drawing.Size(228, 22)
        Me.InfoMenuItem.Text = "Info"
        Me.InfoMenuItem.Visible = False
        '
        'ToolStripComboBox1
        '
        Me.ToolStripComboBox1.Name = "ToolStripComboBox1"
        Me.ToolStripComboBox1.Size = New System.Drawing.Size(225, 6)
        '
        'ListeSchließen
        '
        Me.ListeSchließen.Name = "ListeSchließen"
        Me.ListeSchließen.Size = New System.Drawing.Size(228, 22)
        Me.ListeSchließen.Text = "Liste Schließen"
        '
        'ProgrammBeendenToolStripMenuItem
        '
        Me.ProgrammBeendenToolStripMenuItem.Name = "ProgrammBeendenToolStripMenuItem"
        Me.ProgrammBeendenToolStripMenuItem.Size = New System.Drawing.Size(228, 22)
        Me.ProgrammBeendenToolStripMenuItem.Text = "Programm beenden"
        '
        'MenüOption
        '
        Me.MenüOption.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.Einstellungen})
        Me.MenüOption.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.MenüOption.Name = "MenüOption"
        Me.MenüOption.Size = New System.Drawing.Size(69, 20)
        Me.MenüOption.Text = "Optionen"
        '
        'Einstellungen
        '
        Me.Einstellungen.Name = "Einstellungen"
        Me.Einstellungen.Size = New System.Drawing.Size(224, 22)
        Me.Einstellungen.Text = "Code-Rechner Einstellungen"
        '
        'HilfeToolStripMenuItem0
        '
        Me.HilfeToolStripMenuItem0.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.HilfeToolStripMenuItem, Me.InfoToolStripMenuItem})
        Me.HilfeToolStripMenuItem0.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.HilfeToolStripMenuItem0.Name = "HilfeToolStripMenuItem0"
        Me.HilfeToolStripMenuItem0.Size = New System.Drawing.Size(44, 20)
        Me.HilfeToolStripMenuItem0.Text = "Hilfe"
        '
        'HilfeToolStripMenuItem
        '
        Me.HilfeToolStripMenuItem.Name = "HilfeToolStripMenuItem"
        Me.HilfeToolStripMenuItem.Size = New System.Drawing.Size(201, 22)
        Me.HilfeToolStripMenuItem.Text = "Hilfe anzeigen"
        '
        'InfoToolStripMenuItem
        '
        Me.InfoToolStripMenuItem.Name = "InfoToolStripMenuItem"
        Me.InfoToolStripMenuItem.Size = New System.Drawing.Size(201, 22)
        Me.InfoToolStripMenuItem.Text = "Info über Code-Rechner"
        '
        'PageSetupDialog1
        '
        '
        'PrintDialog1
        '
        Me.PrintDialog1.AllowPrintToFile = False
        '
        'ColorDialog1
        '
        '
        'PrintPreviewDialog1
        '
        Me.PrintPreviewDialog1.AutoScrollMargin = New System.Drawing.Size(0, 0)
        Me.PrintPreviewDialog1.AutoScrollMinSize = New System.Drawing.Size(0, 0)
        Me.PrintPreviewDialog1.ClientSize = New System.Drawing.Size(400, 300)
        Me.PrintPreviewDialog1.Enabled = True
        Me.PrintPreviewDialog1.Icon = CType(resources.GetObject("PrintPreviewDialog1.Icon"), System.Drawing.Icon)
        Me.PrintPreviewDialog1.Name = "PrintPreviewDialog1"
        Me.PrintPreviewDialog1.Visible = False
        '
        'Liste
        '
        Me.AllowDrop = True
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.AutoScroll = True
        Me.AutoSize = True
        Me.AutoValidate = System.Windows.Forms.AutoValidate.EnableAllowFocusChange
        Me.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.ClientSize = New System.Drawing.Size(412, 318)
        Me.Controls.Add(Me.TabelleListe)
        Me.Controls.Add(Me.Menü2)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.KeyPreview = True
        Me.MainMenuStrip = Me.Menü2
        Me.MaximumSize = New System.Drawing.Size(10000, 5000)
        Me.MinimumSize = New System.Drawing.Size(314, 120)
        Me.Name = "Liste"
        Me.ShowIcon = False
        Me.Text = "Exportliste"
        CType(Me.TabelleListe, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Menü2.ResumeLayout(False)
        Me.Menü2.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

End Class
