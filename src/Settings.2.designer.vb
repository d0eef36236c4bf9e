Partial Class Settings
    Inherits System.Windows.Forms.Form

    'Hinweis: Die folgende Prozedur ist für den Windows Form-Designer erforderlich.
    'Das Bearbeiten ist mit dem Windows Form-Designer möglich. Das Bearbeiten mit dem Code-Editor ist nicht möglich.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Settings))
        Me.OK_Speichern = New System.Windows.Forms.Button()
        Me.Abbrechen = New System.Windows.Forms.Button()
        Me.Standardwerte = New System.Windows.Forms.Button()
        Me.Rückgängig = New System.Windows.Forms.Button()
        Me.Hilfe = New System.Windows.Forms.Label()
        Me.LineShape3 = New Microsoft.VisualBasic.PowerPacks.LineShape()
        Me.LineShape2 = New Microsoft.VisualBasic.PowerPacks.LineShape()
        Me.LineShape1 = New Microsoft.VisualBasic.PowerPacks.LineShape()
        Me.ShapeContainer1 = New Microsoft.VisualBasic.PowerPacks.ShapeContainer()
        Me.ShapeContainer3 = New Microsoft.VisualBasic.PowerPacks.ShapeContainer()
        Me.ShapeContainer4 = New Microsoft.VisualBasic.PowerPacks.ShapeContainer()
        Me.ShapeContainer5 = New Microsoft.VisualBasic.PowerPacks.ShapeContainer()
        Me.ShapeContainer6 = New Microsoft.VisualBasic.PowerPacks.ShapeContainer()
        Me.ShapeContainer7 = New Microsoft.VisualBasic.PowerPacks.ShapeContainer()
        Me.TABExportTextdatei = New System.Windows.Forms.TabPage()
        Me.CBStrich = New System.Windows.Forms.CheckBox()
        Me.Label39 = New System.Windows.Forms.Label()
        Me.Label27 = New System.Windows.Forms.Label()
        Me.Label35 = New System.Windows.Forms.Label()
        Me.Label28 = New System.Windows.Forms.Label()
        Me.CBPunkt = New System.Windows.Forms.CheckBox()
        Me.Label34 = New System.Windows.Forms.Label()
        Me.CBKomma = New System.Windows.Forms.CheckBox()
        Me.CBSemikolon = New System.Windows.Forms.CheckBox()
        Me.Label33 = New System.Windows.Forms.Label()
        Me.CBTab = New System.Windows.Forms.CheckBox()
        Me.CBLeer = New System.Windows.Forms.CheckBox()
        Me.Label32 = New System.Windows.Forms.Label()
        Me.CBCSV = New System.Windows.Forms.CheckBox()
        Me.CBTXT = New System.Windows.Forms.CheckBox()
        Me.Label31 = New System.Windows.Forms.Label()
        Me.Label29 = New System.Windows.Forms.Label()
        Me.Label30 = New System.Windows.Forms.Label()
        Me.TABCodeStandard = New System.Windows.Forms.TabPage()
        Me.RadioButton17 = New System.Windows.Forms.RadioButton()
        Me.RadioButton15 = New System.Windows.Forms.RadioButton()
        Me.SplitContainer2 = New System.Windows.Forms.SplitContainer()
        Me.RadioButton11 = New System.Windows.Forms.RadioButton()
        Me.RadioButton10 = New System.Windows.Forms.RadioButton()
        Me.Label43 = New System.Windows.Forms.Label()
        Me.RadioButton9 = New System.Windows.Forms.RadioButton()
        Me.RadioButton13 = New System.Windows.Forms.RadioButton()
        Me.Übernahme = New System.Windows.Forms.CheckBox()
        Me.RadioButton14 = New System.Windows.Forms.RadioButton()
        Me.Label44 = New System.Windows.Forms.Label()
        Me.RadioButton12 = New System.Windows.Forms.RadioButton()
        Me.RadioButton16 = New System.Windows.Forms.RadioButton()
        Me.Label41 = New System.Windows.Forms.Label()
        Me.RadioButton8 = New System.Windows.Forms.RadioButton()
        Me.RadioButton6 = New System.Windows.Forms.RadioButton()
        Me.RadioButton1 = New System.Windows.Forms.RadioButton()
        Me.RadioButton5 = New System.Windows.Forms.RadioButton()
        Me.RadioButton2 = New System.Windows.Forms.RadioButton()
        Me.RadioButton3 = New System.Windows.Forms.RadioButton()
        Me.RadioButton7 = New System.Windows.Forms.RadioButton()
        Me.RadioButton4 = New System.Windows.Forms.RadioButton()
        Me.TabAllgemein = New System.Windows.Forms.TabPage()
        Me.FlowLayoutPanel1 = New System.Windows.Forms.FlowLayoutPanel()
        Me.Label56 = New System.Windows.Forms.Label()
        Me.DublettenAlarmEinMitFrage = New System.Windows.Forms.RadioButton()
        Me.DublettenAlarmEinNurSummer = New System.Windows.Forms.RadioButton()
        Me.DublettenAlarmAus = New System.Windows.Forms.RadioButton()
        Me.CB_DublPin = New System.Windows.Forms.CheckBox()
        Me.CB_DublNr = New System.Windows.Forms.CheckBox()
        Me.CB_DublCode = New System.Windows.Forms.CheckBox()
        Me.Label53 = New System.Windows.Forms.Label()
        Me.Label55 = New System.Windows.Forms.Label()
        Me.Label54 = New System.Windows.Forms.Label()
        Me.Label52 = New System.Windows.Forms.Label()
        Me.Label50 = New System.Windows.Forms.Label()
        Me.AutoFokusCB = New System.Windows.Forms.CheckBox()
        Me.Label49 = New System.Windows.Forms.Label()
        Me.Label48 = New System.Windows.Forms.Label()
        Me.Label47 = New System.Windows.Forms.Label()
        Me.Label15 = New System.Windows.Forms.Label()
        Me.CBUpdate = New System.Windows.Forms.CheckBox()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.CBNotifyIcon = New System.Windows.Forms.CheckBox()
        Me.ÖffnenSetting = New System.Windows.Forms.CheckBox()
        Me.SetWarnCB = New System.Windows.Forms.CheckBox()
        Me.CheckBoxSetting = New System.Windows.Forms.CheckBox()
        Me.NumericUpDown1 = New System.Windows.Forms.NumericUpDown()
        Me.Label17 = New System.Windows.Forms.Label()
        Me.Label18 = New System.Windows.Forms.Label()
        Me.Label21 = New System.Windows.Forms.Label()
        Me.Label19 = New System.Windows.Forms.Label()
        Me.AutoCursor = New System.Windows.Forms.CheckBox()
        Me.AutofocusLabel = New System.Windows.Forms.Label()
        Me.EinstellungRegister = New System.Windows.Forms.TabControl()
        Me.TABListenspalte = New System.Windows.Forms.TabPage()
        Me.ShapeContainer2 = New Microsoft.VisualBasic.PowerPacks.ShapeContainer()
        Me.TabPage2 = New System.Windows.Forms.TabPage()
        Me.Label25 = New System.Windows.Forms.Label()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.LabelNr = New System.Windows.Forms.Label()
        Me.Label26 = New System.Windows.Forms.Label()
        Me.CBZKn = New System.Windows.Forms.CheckBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.CBIS = New System.Windows.Forms.CheckBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.CBIK3n = New System.Windows.Forms.CheckBox()
        Me.CBMSBMD = New System.Windows.Forms.CheckBox()
        Me.CBH8 = New System.Windows.Forms.CheckBox()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.CBMSB = New System.Windows.Forms.CheckBox()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.LabelName = New System.Windows.Forms.Label()
        Me.Label24 = New System.Windows.Forms.Label()
        Me.CBDorma = New System.Windows.Forms.CheckBox()
        Me.CBTM = New System.Windows.Forms.CheckBox()
        Me.CBLSB = New System.Windows.Forms.CheckBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.CBIK2n = New System.Windows.Forms.CheckBox()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.CBW34 = New System.Windows.Forms.CheckBox()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.Label23 = New System.Windows.Forms.Label()
        Me.CBNameX = New System.Windows.Forms.CheckBox()
        Me.CBW26 = New System.Windows.Forms.CheckBox()
        Me.CBLfdNr = New System.Windows.Forms.CheckBox()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.CBH10 = New System.Windows.Forms.CheckBox()
        Me.CBW32 = New System.Windows.Forms.CheckBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.CBNrX = New System.Windows.Forms.CheckBox()
        Me.Label22 = New System.Windows.Forms.Label()
        Me.Label38 = New System.Windows.Forms.Label()
        Me.CBLSBMD = New System.Windows.Forms.CheckBox()
        Me.CBHTS = New System.Windows.Forms.CheckBox()
        Me.Label16 = New System.Windows.Forms.Label()
        Me.Label36 = New System.Windows.Forms.Label()
        Me.CBISMC = New System.Windows.Forms.CheckBox()
        Me.CBZX = New System.Windows.Forms.CheckBox()
        Me.Label37 = New System.Windows.Forms.Label()
        Me.Label40 = New System.Windows.Forms.Label()
        Me.CBZKx = New System.Windows.Forms.CheckBox()
        Me.CBIK3x = New System.Windows.Forms.CheckBox()
        Me.CBIK2x = New System.Windows.Forms.CheckBox()
        Me.Label46 = New System.Windows.Forms.Label()
        Me.Label45 = New System.Windows.Forms.Label()
        Me.Label42 = New System.Windows.Forms.Label()
        Me.LabelPin = New System.Windows.Forms.Label()
        Me.CBPinX = New System.Windows.Forms.CheckBox()
        Me.CBSV_SI = New System.Windows.Forms.CheckBox()
        Me.Label20 = New System.Windows.Forms.Label()
        Me.CBSV_Minus = New System.Windows.Forms.CheckBox()
        Me.Label51 = New System.Windows.Forms.Label()
        Me.TabControl1 = New System.Windows.Forms.TabControl()
        Me.TABExportTextdatei.SuspendLayout()
        Me.TABCodeStandard.SuspendLayout()
        CType(Me.SplitContainer2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SplitContainer2.Panel1.SuspendLayout()
        Me.SplitContainer2.Panel2.SuspendLayout()
        Me.SplitContainer2.SuspendLayout()
        Me.TabAllgemein.SuspendLayout()
        CType(Me.NumericUpDown1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.EinstellungRegister.SuspendLayout()
        Me.TABListenspalte.SuspendLayout()
        Me.TabPage2.SuspendLayout()
        Me.TabControl1.SuspendLayout()
        Me.SuspendLayout()
        '
        'OK_Speichern
        '
        Me.OK_Speichern.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.OK_Speichern.Location = New System.Drawing.Point(12, 326)
        Me.OK_Speichern.Name = "OK_Speichern"
        Me.OK_Speichern.Size = New System.Drawing.Size(95, 23)
        Me.OK_Speichern.TabIndex = 100
        Me.OK_Speichern.Text = "OK"
        Me.OK_Speichern.UseVisualStyleBackColor = True
        '
        'Abbrechen
        '
        Me.Abbrechen.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.Abbrechen.Location = New System.Drawing.Point(330, 326)
        Me.Abbrechen.Name = "Abbrechen"
        Me.Abbrechen.Size = New System.Drawing.Size(95, 23)
        Me.Abbrechen.TabIndex = 103
        Me.Abbrechen.Text = "Abbrechen"
        Me.Abbrechen.UseVisualStyleBackColor = True
        '
        'Standardwerte
        '
        Me.Standardwerte.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.Standardwerte.Location = New System.Drawing.Point(118, 326)
        Me.Standardwerte.Name = "Standardwerte"
        Me.Standardwerte.Size = New System.Drawing.Size(95, 23)
        Me.Standardwerte.TabIndex = 101
        Me.Standardwerte.Text = "Standardwerte"
        Me.Standardwerte.UseVisualStyleBackColor = True
        '
        'Rückgängig
        '
        Me.Rückgängig.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.Rückgängig.Location = New System.Drawing.Point(224, 326)
        Me.Rückgängig.Name = "Rückgängig"
        Me.Rückgängig.Size = New System.Drawing.Size(95, 23)
        Me.Rückgängig.TabIndex = 102
        Me.Rückgängig.Text = "Rückgängig"
        Me.Rückgängig.UseVisualStyleBackColor = True
        '
        'Hilfe
        '
        Me.Hilfe.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.Hilfe.Location = New System.Drawing.Point(393, 4)
        Me.Hilfe.Name = "Hilfe"
        Me.Hilfe.Size = New System.Drawing.Size(44, 19)
        Me.Hilfe.TabIndex = 173
        Me.Hilfe.Text = "  Hilfe"
        '
        'LineShape3
        '
        Me.LineShape3.Name = "LineShape3"
        Me.LineShape3.X1 = 137
        Me.LineShape3.X2 = 137
        Me.LineShape3.Y1 = 8
        Me.LineShape3.Y2 = 123
        '
        'LineShape2
        '
        Me.LineShape2.Name = "LineShape2"
        Me.LineShape2.X1 = 83
        Me.LineShape2.X2 = 137
        Me.LineShape2.Y1 = 124
        Me.LineShape2.Y2 = 124
        '
        'LineShape1
        '
        Me.LineShape1.Name = "LineShape1"
        Me.LineShape1.X1 = 137
        Me.LineShape1.X2 = 153
        Me.LineShape1.Y1 = 8
        Me.LineShape1.Y2 = 8
        '
        'ShapeContainer1
        '
        Me.ShapeContainer1.Location = New System.Drawing.Point(3, 3)
        Me.ShapeContainer1.Margin = New System.Windows.Forms.Padding(0)
        Me.ShapeContainer1.Name = "ShapeContainer1"
        Me.ShapeContainer1.Shapes.AddRange(New Microsoft.VisualBasic.PowerPacks.Shape() {Me.LineShape3, Me.LineShape2, Me.LineShape1})
        Me.ShapeContainer1.Size = New System.Drawing.Size(424, 272)
        Me.ShapeContainer1.TabIndex = 214
        Me.ShapeContainer1.TabStop = False
        '
        'ShapeContainer3
        '
        Me.ShapeContainer3.Location = New System.Drawing.Point(3, 3)
        Me.ShapeContainer3.Margin = New System.Windows.Forms.Padding(0)
        Me.ShapeContainer3.Name = "ShapeContainer3"
        Me.ShapeContainer3.Size = New System.Drawing.Size(424, 272)
        Me.ShapeContainer3.TabIndex = 214
        Me.ShapeContainer3.TabStop = False
        '
        'ShapeContainer4
        '
        Me.ShapeContainer4.Location = New System.Drawing.Point(3, 3)
        Me.ShapeContainer4.Margin = New System.Windows.Forms.Padding(0)
        Me.ShapeContainer4.Name = "ShapeContainer4"
        Me.ShapeContainer4.Size = New System.Drawing.Size(424, 272)
        Me.ShapeContainer4.TabIndex = 214
        Me.ShapeContainer4.TabStop = False
        '
        'ShapeContainer5
        '
        Me.ShapeContainer5.Location = New System.Drawing.Point(3, 3)
        Me.ShapeContainer5.Margin = New System.Windows.Forms.Padding(0)
        Me.ShapeContainer5.Name = "ShapeContainer5"
        Me.ShapeContainer5.Size = New System.Drawing.Size(424, 272)
        Me.ShapeContainer5.TabIndex = 214
        Me.ShapeContainer5.TabStop = False
        '
        'ShapeContainer6
        '
        Me.ShapeContainer6.Location = New System.Drawing.Point(3, 3)
        Me.ShapeContainer6.Margin = New System.Windows.Forms.Padding(0)
        Me.ShapeContainer6.Name = "ShapeContainer6"
        Me.ShapeContainer6.Size = New System.Drawing.Size(424, 272)
        Me.ShapeContainer6.TabIndex = 214
        Me.ShapeContainer6.TabStop = False
        '
        'ShapeContainer7
        '
        Me.ShapeContainer7.Location = New System.Drawing.Point(3, 3)
        Me.ShapeContainer7.Margin = New System.Windows.Forms.Padding(0)
        Me.ShapeContainer7.Name = "ShapeContainer7"
        Me.ShapeContainer7.Size = New System.Drawing.Size(424, 272)
        Me.ShapeContainer7.TabIndex = 214
        Me.ShapeContainer7.TabStop = False
        '
        'TABExportTextdatei
        '
        Me.TABExportTextdatei.BackColor = System.Drawing.SystemColors.Control
        Me.TABExportTextdatei.Controls.Add(Me.CBStrich)
        Me.TABExportTextdatei.Controls.Add(Me.Label39)
        Me.TABExportTextdatei.Controls.Add(Me.Label27)
        Me.TABExportTextdatei.Controls.Add(Me.Label35)
        Me.TABExportTextdatei.Controls.Add(Me.Label28)
        Me.TABExportTextdatei.Controls.Add(Me.CBPunkt)
        Me.TABExportTextdatei.Controls.Add(Me.Label34)
        Me.TABExportTextdatei.Controls.Add(Me.CBKomma)
        Me.TABExportTextdatei.Controls.Add(Me.CBSemikolon)
        Me.TABExportTextdatei.Controls.Add(Me.Label33)
        Me.TABExportTextdatei.Controls.Add(Me.CBTab)
        Me.TABExportTextdatei.Controls.Add(Me.CBLeer)
        Me.TABExportTextdatei.Controls.Add(Me.Label32)
        Me.TABExportTextdatei.Controls.Add(Me.CBCSV)
        Me.TABExportTextdatei.Controls.Add(Me.CBTXT)
        Me.TABExportTextdatei.Controls.Add(Me.Label31)
        Me.TABExportTextdatei.Controls.Add(Me.Label29)
        Me.TABExportTextdatei.Controls.Add(Me.Label30)
        Me.TABExportTextdatei.Location = New System.Drawing.Point(4, 24)
        Me.TABExportTextdatei.Name = "TABExportTextdatei"
        Me.TABExportTextdatei.Padding = New System.Windows.Forms.Padding(3)
        Me.TABExportTextdatei.Size = New System.Drawing.Size(430, 291)
        Me.TABExportTextdatei.TabIndex = 4
        Me.TABExportTextdatei.Text = "Export CSV / TXT"
        '
        'CBStrich
        '
        Me.CBStrich.AutoSize = True
        Me.CBStrich.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CBStrich.Location = New System.Drawing.Point(6, 123)
        Me.CBStrich.Name = "CBStrich"
        Me.CBStrich.Size = New System.Drawing.Size(15, 14)
        Me.CBStrich.TabIndex = 207
        Me.CBStrich.UseVisualStyleBackColor = True
        '
        'Label39
        '
        Me.Label39.AutoSize = True
        Me.Label39.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Label39.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label39.Location = New System.Drawing.Point(27, 122)
        Me.Label39.MinimumSize = New System.Drawing.Size(125, 17)
        Me.Label39.Name = "Label39"
        Me.Label39.Size = New System.Drawing.Size(125, 17)
        Me.Label39.TabIndex = 208
        Me.Label39.Text = "Senkrechter Strich  (|)"
        '
        'Label27
        '
        Me.Label27.AutoSize = True
        Me.Label27.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label27.Location = New System.Drawing.Point(6, 3)
        Me.Label27.Name = "Label27"
        Me.Label27.Size = New System.Drawing.Size(73, 15)
        Me.Label27.TabIndex = 191
        Me.Label27.Text = "Feldtrenner"
        Me.Label27.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'Label35
        '
        Me.Label35.AutoSize = True
        Me.Label35.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label35.Location = New System.Drawing.Point(187, 41)
        Me.Label35.Name = "Label35"
        Me.Label35.Size = New System.Drawing.Size(29, 15)
        Me.Label35.TabIndex = 206
        Me.Label35.Text = ".TXT"
        '
        'Label28
        '
        Me.Label28.AutoSize = True
        Me.Label28.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label28.Location = New System.Drawing.Point(163, 3)
        Me.Label28.Name = "Label28"
        Me.Label28.Size = New System.Drawing.Size(107, 15)
        Me.Label28.TabIndex = 192
        Me.Label28.Text = "Dateierweiterung"
        Me.Label28.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'CBPunkt
        '
        Me.CBPunkt.AutoSize = True
        Me.CBPunkt.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CBPunkt.Location = New System.Drawing.Point(6, 23)
        Me.CBPunkt.Name = "CBPunkt"
        Me.CBPunkt.Size = New System.Drawing.Size(15, 14)
        Me.CBPunkt.TabIndex = 193
        Me.CBPunkt.UseVisualStyleBackColor = True
        '
        'Label34
        '
        Me.Label34.AutoSize = True
        Me.Label34.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label34.Location = New System.Drawing.Point(187, 22)
        Me.Label34.Name = "Label34"
        Me.Label34.Size = New System.Drawing.Size(31, 15)
        Me.Label34.TabIndex = 205
        Me.Label34.Text = ".CSV"
        '
        'CBKomma
        '
        Me.CBKomma.AutoSize = True
        Me.CBKomma.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CBKomma.Location = New System.Drawing.Point(6, 43)
        Me.CBKomma.Name = "CBKomma"
        Me.CBKomma.Size = New System.Drawing.Size(15, 14)
        Me.CBKomma.TabIndex = 194
        Me.CBKomma.UseVisualStyleBackColor = True
        '
        'CBSemikolon
        '
        Me.CBSemikolon.AutoSize = True
        Me.CBSemikolon.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CBSemikolon.Location = New System.Drawing.Point(6, 63)
        Me.CBSemikolon.Name = "CBSemikolon"
        Me.CBSemikolon.Size = New System.Drawing.Size(15, 14)
        Me.CBSemikolon.TabIndex = 195
        Me.CBSemikolon.UseVisualStyleBackColor = True
        '
        'Label33
        '
        Me.Label33.AutoSize = True
        Me.Label33.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Label33.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label33.Location = New System.Drawing.Point(27, 102)
        Me.Label33.MinimumSize = New System.Drawing.Size(125, 17)
        Me.Label33.Name = "Label33"
        Me.Label33.Size = New System.Drawing.Size(125, 17)
        Me.Label33.TabIndex = 204
        Me.Label33.Text = "Leerzeichen  ( )"
        '
        'CBTab
        '
        Me.CBTab.AutoSize = True
        Me.CBTab.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CBTab.Location = New System.Drawing.Point(6, 83)
        Me.CBTab.Name = "CBTab"
        Me.CBTab.Size = New System.Drawing.Size(15, 14)
        Me.CBTab.TabIndex = 196
        Me.CBTab.UseVisualStyleBackColor = True
        '
        'CBLeer
        '
        Me.CBLeer.AutoSize = True
        Me.CBLeer.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CBLeer.Location = New System.Drawing.Point(6, 103)
        Me.CBLeer.Name = "CBLeer"
        Me.CBLeer.Size = New System.Drawing.Size(15, 14)
        Me.CBLeer.TabIndex = 197
        Me.CBLeer.UseVisualStyleBackColor = True
        '
        'Label32
        '
        Me.Label32.AutoSize = True
        Me.Label32.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Label32.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label32.Location = New System.Drawing.Point(27, 82)
        Me.Label32.MinimumSize = New System.Drawing.Size(125, 17)
        Me.Label32.Name = "Label32"
        Me.Label32.Size = New System.Drawing.Size(125, 17)
        Me.Label32.TabIndex = 203
        Me.Label32.Text = "TAB  (ASCII 009)"
        '
        'CBCSV
        '
        Me.CBCSV.AutoSize = True
        Me.CBCSV.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CBCSV.Location = New System.Drawing.Point(166, 23)
        Me.CBCSV.Name = "CBCSV"
        Me.CBCSV.Size = New System.Drawing.Size(15, 14)
        Me.CBCSV.TabIndex = 198
        Me.CBCSV.UseVisualStyleBackColor = True
        '
        'CBTXT
        '
        Me.CBTXT.AutoSize = True
        Me.CBTXT.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CBTXT.Location = New System.Drawing.Point(166, 42)
        Me.CBTXT.Name = "CBTXT"
        Me.CBTXT.Size = New System.Drawing.Size(15, 14)
        Me.CBTXT.TabIndex = 199
        Me.CBTXT.UseVisualStyleBackColor = True
        '
        'Label31
        '
        Me.Label31.AutoSize = True
        Me.Label31.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Label31.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label31.Location = New System.Drawing.Point(27, 62)
        Me.Label31.MinimumSize = New System.Drawing.Size(125, 17)
        Me.Label31.Name = "Label31"
        Me.Label31.Size = New System.Drawing.Size(125, 17)
        Me.Label31.TabIndex = 202
        Me.Label31.Text = ";"
        '
        'Label29
        '
        Me.Label29.AutoSize = True
        Me.Label29.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Label29.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label29.Location = New System.Drawing.Point(27, 23)
        Me.Label29.MinimumSize = New System.Drawing.Size(125, 17)
        Me.Label29.Name = "Label29"
        Me.Label29.Size = New System.Drawing.Size(125, 17)
        Me.Label29.TabIndex = 200
        Me.Label29.Text = "."
        '
        'Label30
        '
        Me.Label30.AutoSize = True
        Me.Label30.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Label30.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label30.Location = New System.Drawing.Point(27, 43)
        Me.Label30.MinimumSize = New System.Drawing.Size(125, 17)
        Me.Label30.Name = "Label30"
        Me.Label30.Size = New System.Drawing.Size(125, 17)
        Me.Label30.TabIndex = 201
        Me.Label30.Text = ","
        '
        'TABCodeStandard
        '
        Me.TABCodeStandard.BackColor = System.Drawing.SystemColors.Control
        Me.TABCodeStandard.Controls.Add(Me.RadioButton17)
        Me.TABCodeStandard.Controls.Add(Me.RadioButton15)
        Me.TABCodeStandard.Controls.Add(Me.SplitContainer2)
        Me.TABCodeStandard.Controls.Add(Me.RadioButton16)
        Me.TABCodeStandard.Controls.Add(Me.Label41)
        Me.TABCodeStandard.Controls.Add(Me.RadioButton8)
        Me.TABCodeStandard.Controls.Add(Me.RadioButton6)
        Me.TABCodeStandard.Controls.Add(Me.RadioButton1)
        Me.TABCodeStandard.Controls.Add(Me.RadioButton5)
        Me.TABCodeStandard.Controls.Add(Me.RadioButton2)
        Me.TABCodeStandard.Controls.Add(Me.RadioButton3)
        Me.TABCodeStandard.Controls.Add(Me.RadioButton7)
        Me.TABCodeStandard.Controls.Add(Me.RadioButton4)
        Me.TABCodeStandard.Location = New System.Drawing.Point(4, 24)
        Me.TABCodeStandard.Name = "TABCodeStandard"
        Me.TABCodeStandard.Padding = New System.Windows.Forms.Padding(3)
        Me.TABCodeStandard.Size = New System.Drawing.Size(430, 291)
        Me.TABCodeStandard.TabIndex = 5
        Me.TABCodeStandard.Text = "Standard Eingabe"
        '
        'RadioButton17
        '
        Me.RadioButton17.AutoSize = True
        Me.RadioButton17.Location = New System.Drawing.Point(6, 269)
        Me.RadioButton17.Name = "RadioButton17"
        Me.RadioButton17.Size = New System.Drawing.Size(126, 19)
        Me.RadioButton17.TabIndex = 100006
        Me.RadioButton17.Text = "Scanvest ScanIdent"
        Me.RadioButton17.UseVisualStyleBackColor = True
        '
        'RadioButton15
        '
        Me.RadioButton15.AutoSize = True
        Me.RadioButton15.Location = New System.Drawing.Point(6, 169)
        Me.RadioButton15.Name = "RadioButton15"
        Me.RadioButton15.Size = New System.Drawing.Size(78, 19)
        Me.RadioButton15.TabIndex = 206
        Me.RadioButton15.Text = "Hitag HTS"
        Me.RadioButton15.UseVisualStyleBackColor = True
        '
        'SplitContainer2
        '
        Me.SplitContainer2.Location = New System.Drawing.Point(213, 0)
        Me.SplitContainer2.Name = "SplitContainer2"
        Me.SplitContainer2.Orientation = System.Windows.Forms.Orientation.Horizontal
        '
        'SplitContainer2.Panel1
        '
        Me.SplitContainer2.Panel1.Controls.Add(Me.RadioButton11)
        Me.SplitContainer2.Panel1.Controls.Add(Me.RadioButton10)
        Me.SplitContainer2.Panel1.Controls.Add(Me.Label43)
        Me.SplitContainer2.Panel1.Controls.Add(Me.RadioButton9)
        '
        'SplitContainer2.Panel2
        '
        Me.SplitContainer2.Panel2.Controls.Add(Me.RadioButton13)
        Me.SplitContainer2.Panel2.Controls.Add(Me.Übernahme)
        Me.SplitContainer2.Panel2.Controls.Add(Me.RadioButton14)
        Me.SplitContainer2.Panel2.Controls.Add(Me.Label44)
        Me.SplitContainer2.Panel2.Controls.Add(Me.RadioButton12)
        Me.SplitContainer2.Size = New System.Drawing.Size(217, 291)
        Me.SplitContainer2.SplitterDistance = 86
        Me.SplitContainer2.TabIndex = 209
        Me.SplitContainer2.TabStop = False
        '
        'RadioButton11
        '
        Me.RadioButton11.AutoSize = True
        Me.RadioButton11.Location = New System.Drawing.Point(6, 65)
        Me.RadioButton11.Name = "RadioButton11"
        Me.RadioButton11.Size = New System.Drawing.Size(34, 19)
        Me.RadioButton11.TabIndex = 203
        Me.RadioButton11.Text = "IS"
        Me.RadioButton11.UseVisualStyleBackColor = True
        '
        'RadioButton10
        '
        Me.RadioButton10.AutoSize = True
        Me.RadioButton10.Location = New System.Drawing.Point(6, 42)
        Me.RadioButton10.Name = "RadioButton10"
        Me.RadioButton10.Size = New System.Drawing.Size(44, 19)
        Me.RadioButton10.TabIndex = 202
        Me.RadioButton10.Text = "LSB"
        Me.RadioButton10.UseVisualStyleBackColor = True
        '
        'Label43
        '
        Me.Label43.AutoSize = True
        Me.Label43.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label43.Location = New System.Drawing.Point(3, 3)
        Me.Label43.Name = "Label43"
        Me.Label43.Size = New System.Drawing.Size(86, 13)
        Me.Label43.TabIndex = 206
        Me.Label43.Text = "Mifare Classic"
        '
        'RadioButton9
        '
        Me.RadioButton9.AutoSize = True
        Me.RadioButton9.Location = New System.Drawing.Point(6, 19)
        Me.RadioButton9.Name = "RadioButton9"
        Me.RadioButton9.Size = New System.Drawing.Size(49, 19)
        Me.RadioButton9.TabIndex = 201
        Me.RadioButton9.Text = "MSB"
        Me.RadioButton9.UseVisualStyleBackColor = True
        '
        'RadioButton13
        '
        Me.RadioButton13.AutoSize = True
        Me.RadioButton13.Location = New System.Drawing.Point(6, 76)
        Me.RadioButton13.Name = "RadioButton13"
        Me.RadioButton13.Size = New System.Drawing.Size(68, 19)
        Me.RadioButton13.TabIndex = 209
        Me.RadioButton13.Text = "LSB-MD"
        Me.RadioButton13.UseVisualStyleBackColor = True
        '
        'Übernahme
        '
        Me.Übernahme.AutoSize = True
        Me.Übernahme.Checked = True
        Me.Übernahme.CheckState = System.Windows.Forms.CheckState.Checked
        Me.Übernahme.Location = New System.Drawing.Point(6, 134)
        Me.Übernahme.Name = "Übernahme"
        Me.Übernahme.Size = New System.Drawing.Size(201, 64)
        Me.Übernahme.TabIndex = 100005
        Me.Übernahme.Text = "Beim Schließen der Einstellungen" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "sofort" &
    " voreinstellen." & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "(Ansonsten erst nach" &
    " Neustart" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "des Code-Rechner Pragramms" &
    ")"
        Me.Übernahme.UseVisualStyleBackColor = True
        '
        'RadioButton14
        '
        Me.RadioButton14.AutoSize = True
        Me.RadioButton14.Location = New System.Drawing.Point(6, 99)
        Me.RadioButton14.Name = "RadioButton14"
        Me.RadioButton14.Size = New System.Drawing.Size(58, 19)
        Me.RadioButton14.TabIndex = 208
        Me.RadioButton14.Text = "IS-MD"
        Me.RadioButton14.UseVisualStyleBackColor = True
        '
        'Label44
        '
        Me.Label44.AutoSize = True
        Me.Label44.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label44.Location = New System.Drawing.Point(3, 37)
        Me.Label44.Name = "Label44"
        Me.Label44.Size = New System.Drawing.Size(200, 13)
        Me.Label44.TabIndex = 207
        Me.Label44.Text = "NFC, Mifare-DESF./ Ultral., NTAG"
        '
        'RadioButton12
        '
        Me.RadioButton12.AutoSize = True
        Me.RadioButton12.Location = New System.Drawing.Point(6, 53)
        Me.RadioButton12.Name = "RadioButton12"
        Me.RadioButton12.Size = New System.Drawing.Size(73, 19)
        Me.RadioButton12.TabIndex = 204
        Me.RadioButton12.Text = "MSB-MD"
        Me.RadioButton12.UseVisualStyleBackColor = True
        '
        'RadioButton16
        '
        Me.RadioButton16.AutoSize = True
        Me.RadioButton16.Location = New System.Drawing.Point(6, 119)
        Me.RadioButton16.Name = "RadioButton16"
        Me.RadioButton16.Size = New System.Drawing.Size(60, 19)
        Me.RadioButton16.TabIndex = 14
        Me.RadioButton16.Text = "ZX/UA"
        Me.RadioButton16.UseVisualStyleBackColor = True
        '
        'Label41
        '
        Me.Label41.AutoSize = True
        Me.Label41.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label41.Location = New System.Drawing.Point(3, 3)
        Me.Label41.Name = "Label41"
        Me.Label41.Size = New System.Drawing.Size(132, 13)
        Me.Label41.TabIndex = 0
        Me.Label41.Text = "Uni, EM41xx, IK2, IK3"
        '
        'RadioButton8
        '
        Me.RadioButton8.AutoSize = True
        Me.RadioButton8.Location = New System.Drawing.Point(6, 244)
        Me.RadioButton8.Name = "RadioButton8"
        Me.RadioButton8.Size = New System.Drawing.Size(84, 19)
        Me.RadioButton8.TabIndex = 200
        Me.RadioButton8.Text = "Wiegand32"
        Me.RadioButton8.UseVisualStyleBackColor = True
        '
        'RadioButton6
        '
        Me.RadioButton6.AutoSize = True
        Me.RadioButton6.Location = New System.Drawing.Point(6, 194)
        Me.RadioButton6.Name = "RadioButton6"
        Me.RadioButton6.Size = New System.Drawing.Size(74, 19)
        Me.RadioButton6.TabIndex = 202
        Me.RadioButton6.Text = "DormaXS"
        Me.RadioButton6.UseVisualStyleBackColor = True
        '
        'RadioButton1
        '
        Me.RadioButton1.AutoSize = True
        Me.RadioButton1.Location = New System.Drawing.Point(6, 19)
        Me.RadioButton1.Name = "RadioButton1"
        Me.RadioButton1.Size = New System.Drawing.Size(62, 19)
        Me.RadioButton1.TabIndex = 10
        Me.RadioButton1.Text = "HEX 10"
        Me.RadioButton1.UseVisualStyleBackColor = True
        '
        'RadioButton5
        '
        Me.RadioButton5.AutoSize = True
        Me.RadioButton5.Location = New System.Drawing.Point(6, 144)
        Me.RadioButton5.Name = "RadioButton5"
        Me.RadioButton5.Size = New System.Drawing.Size(53, 19)
        Me.RadioButton5.TabIndex = 11
        Me.RadioButton5.Text = "HEX8"
        Me.RadioButton5.UseVisualStyleBackColor = True
        '
        'RadioButton2
        '
        Me.RadioButton2.AutoSize = True
        Me.RadioButton2.Location = New System.Drawing.Point(6, 44)
        Me.RadioButton2.Name = "RadioButton2"
        Me.RadioButton2.Size = New System.Drawing.Size(41, 19)
        Me.RadioButton2.TabIndex = 11
        Me.RadioButton2.Text = "IK2"
        Me.RadioButton2.UseVisualStyleBackColor = True
        '
        'RadioButton3
        '
        Me.RadioButton3.AutoSize = True
        Me.RadioButton3.Location = New System.Drawing.Point(6, 69)
        Me.RadioButton3.Name = "RadioButton3"
        Me.RadioButton3.Size = New System.Drawing.Size(61, 19)
        Me.RadioButton3.TabIndex = 12
        Me.RadioButton3.Text = "IK3 / IS"
        Me.RadioButton3.UseVisualStyleBackColor = True
        '
        'RadioButton7
        '
        Me.RadioButton7.AutoSize = True
        Me.RadioButton7.Location = New System.Drawing.Point(6, 219)
        Me.RadioButton7.Name = "RadioButton7"
        Me.RadioButton7.Size = New System.Drawing.Size(84, 19)
        Me.RadioButton7.TabIndex = 199
        Me.RadioButton7.Text = "Wiegand34"
        Me.RadioButton7.UseVisualStyleBackColor = True
        '
        'RadioButton4
        '
        Me.RadioButton4.AutoSize = True
        Me.RadioButton4.Location = New System.Drawing.Point(6, 94)
        Me.RadioButton4.Name = "RadioButton4"
        Me.RadioButton4.Size = New System.Drawing.Size(106, 19)
        Me.RadioButton4.TabIndex = 13
        Me.RadioButton4.Text = "ZK / Codierung"
        Me.RadioButton4.UseVisualStyleBackColor = True
        '
        'TabAllgemein
        '
        Me.TabAllgemein.BackColor = System.Drawing.SystemColors.Control
        Me.TabAllgemein.Controls.Add(Me.FlowLayoutPanel1)
        Me.TabAllgemein.Controls.Add(Me.Label56)
        Me.TabAllgemein.Controls.Add(Me.DublettenAlarmEinMitFrage)
        Me.TabAllgemein.Controls.Add(Me.DublettenAlarmEinNurSummer)
        Me.TabAllgemein.Controls.Add(Me.DublettenAlarmAus)
        Me.TabAllgemein.Controls.Add(Me.CB_DublPin)
        Me.TabAllgemein.Controls.Add(Me.CB_DublNr)
        Me.TabAllgemein.Controls.Add(Me.CB_DublCode)
        Me.TabAllgemein.Controls.Add(Me.Label53)
        Me.TabAllgemein.Controls.Add(Me.Label55)
        Me.TabAllgemein.Controls.Add(Me.Label54)
        Me.TabAllgemein.Controls.Add(Me.Label52)
        Me.TabAllgemein.Controls.Add(Me.Label50)
        Me.TabAllgemein.Controls.Add(Me.AutoFokusCB)
        Me.TabAllgemein.Controls.Add(Me.Label49)
        Me.TabAllgemein.Controls.Add(Me.Label48)
        Me.TabAllgemein.Controls.Add(Me.Label47)
        Me.TabAllgemein.Controls.Add(Me.Label15)
        Me.TabAllgemein.Controls.Add(Me.CBUpdate)
        Me.TabAllgemein.Controls.Add(Me.Label14)
        Me.TabAllgemein.Controls.Add(Me.CBNotifyIcon)
        Me.TabAllgemein.Controls.Add(Me.ÖffnenSetting)
        Me.TabAllgemein.Controls.Add(Me.SetWarnCB)
        Me.TabAllgemein.Controls.Add(Me.CheckBoxSetting)
        Me.TabAllgemein.Controls.Add(Me.NumericUpDown1)
        Me.TabAllgemein.Controls.Add(Me.Label17)
        Me.TabAllgemein.Controls.Add(Me.Label18)
        Me.TabAllgemein.Controls.Add(Me.Label21)
        Me.TabAllgemein.Controls.Add(Me.Label19)
        Me.TabAllgemein.Controls.Add(Me.AutoCursor)
        Me.TabAllgemein.Controls.Add(Me.AutofocusLabel)
        Me.TabAllgemein.Location = New System.Drawing.Point(4, 24)
        Me.TabAllgemein.Name = "TabAllgemein"
        Me.TabAllgemein.Padding = New System.Windows.Forms.Padding(3)
        Me.TabAllgemein.Size = New System.Drawing.Size(430, 291)
        Me.TabAllgemein.TabIndex = 0
        Me.TabAllgemein.Text = "Allgemein"
        '
        'FlowLayoutPanel1
        '
        Me.FlowLayoutPanel1.Location = New System.Drawing.Point(111, 151)
        Me.FlowLayoutPanel1.Name = "FlowLayoutPanel1"
        Me.FlowLayoutPanel1.Size = New System.Drawing.Size(8, 8)
        Me.FlowLayoutPanel1.TabIndex = 30
        '
        'Label56
        '
        Me.Label56.AutoSize = True
        Me.Label56.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Underline, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label56.Location = New System.Drawing.Point(241, 122)
        Me.Label56.Name = "Label56"
        Me.Label56.Size = New System.Drawing.Size(25, 15)
        Me.Label56.TabIndex = 29
        Me.Label56.Text = "für:"
        '
        'DublettenAlarmEinMitFrage
        '
        Me.DublettenAlarmEinMitFrage.AutoSize = True
        Me.DublettenAlarmEinMitFrage.Location = New System.Drawing.Point(8, 160)
        Me.DublettenAlarmEinMitFrage.Name = "DublettenAlarmEinMitFrage"
        Me.DublettenAlarmEinMitFrage.Size = New System.Drawing.Size(14, 13)
        Me.DublettenAlarmEinMitFrage.TabIndex = 28
        Me.DublettenAlarmEinMitFrage.TabStop = True
        Me.DublettenAlarmEinMitFrage.UseVisualStyleBackColor = True
        '
        'DublettenAlarmEinNurSummer
        '
        Me.DublettenAlarmEinNurSummer.AutoSize = True
        Me.DublettenAlarmEinNurSummer.Location = New System.Drawing.Point(8, 180)
        Me.DublettenAlarmEinNurSummer.Name = "DublettenAlarmEinNurSummer"
        Me.DublettenAlarmEinNurSummer.Size = New System.Drawing.Size(14, 13)
        Me.DublettenAlarmEinNurSummer.TabIndex = 27
        Me.DublettenAlarmEinNurSummer.TabStop = True
        Me.DublettenAlarmEinNurSummer.UseVisualStyleBackColor = True
        '
        'DublettenAlarmAus
        '
        Me.DublettenAlarmAus.AutoSize = True
        Me.DublettenAlarmAus.Location = New System.Drawing.Point(8, 140)
        Me.DublettenAlarmAus.Name = "DublettenAlarmAus"
        Me.DublettenAlarmAus.Size = New System.Drawing.Size(14, 13)
        Me.DublettenAlarmAus.TabIndex = 26
        Me.DublettenAlarmAus.TabStop = True
        Me.DublettenAlarmAus.UseVisualStyleBackColor = True
        '
        'CB_DublPin
        '
        Me.CB_DublPin.AutoSize = True
        Me.CB_DublPin.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.CB_DublPin.Location = New System.Drawing.Point(226, 160)
        Me.CB_DublPin.Name = "CB_DublPin"
        Me.CB_DublPin.Size = New System.Drawing.Size(15, 14)
        Me.CB_DublPin.TabIndex = 24
        Me.CB_DublPin.UseVisualStyleBackColor = True
        '
        'CB_DublNr
        '
        Me.CB_DublNr.AutoSize = True
        Me.CB_DublNr.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.CB_DublNr.Location = New System.Drawing.Point(226, 140)
        Me.CB_DublNr.Name = "CB_DublNr"
        Me.CB_DublNr.Size = New System.Drawing.Size(15, 14)
        Me.CB_DublNr.TabIndex = 22
        Me.CB_DublNr.UseVisualStyleBackColor = True
        '
        'CB_DublCode
        '
        Me.CB_DublCode.AutoSize = True
        Me.CB_DublCode.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.CB_DublCode.Location = New System.Drawing.Point(226, 180)
        Me.CB_DublCode.Name = "CB_DublCode"
        Me.CB_DublCode.Size = New System.Drawing.Size(15, 14)
        Me.CB_DublCode.TabIndex = 20
        Me.CB_DublCode.UseVisualStyleBackColor = True
        '
        'Label53
        '
        Me.Label53.AutoSize = True
        Me.Label53.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label53.Location = New System.Drawing.Point(242, 159)
        Me.Label53.Name = "Label53"
        Me.Label53.Size = New System.Drawing.Size(24, 15)
        Me.Label53.TabIndex = 25
        Me.Label53.Text = "Pin"
        '
        'Label55
        '
        Me.Label55.AutoSize = True
        Me.Label55.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label55.Location = New System.Drawing.Point(242, 139)
        Me.Label55.Name = "Label55"
        Me.Label55.Size = New System.Drawing.Size(55, 15)
        Me.Label55.TabIndex = 23
        Me.Label55.Text = "Nummer"
        '
        'Label54
        '
        Me.Label54.AutoSize = True
        Me.Label54.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label54.Location = New System.Drawing.Point(242, 179)
        Me.Label54.Name = "Label54"
        Me.Label54.Size = New System.Drawing.Size(95, 15)
        Me.Label54.TabIndex = 21
        Me.Label54.Text = "Datenträgercode"
        '
        'Label52
        '
        Me.Label52.AutoSize = True
        Me.Label52.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Underline, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label52.Location = New System.Drawing.Point(25, 122)
        Me.Label52.Name = "Label52"
        Me.Label52.Size = New System.Drawing.Size(92, 15)
        Me.Label52.TabIndex = 18
        Me.Label52.Text = "Dublettenalarm:"
        '
        'Label50
        '
        Me.Label50.AutoSize = True
        Me.Label50.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label50.Location = New System.Drawing.Point(26, 65)
        Me.Label50.Name = "Label50"
        Me.Label50.Size = New System.Drawing.Size(387, 15)
        Me.Label50.TabIndex = 16
        Me.Label50.Text = "Fenster automatisch aktiviert/fokusiert, wenn die Maus darüber schwebt"
        Me.Label50.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'AutoFokusCB
        '
        Me.AutoFokusCB.AutoSize = True
        Me.AutoFokusCB.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.AutoFokusCB.Location = New System.Drawing.Point(8, 66)
        Me.AutoFokusCB.Name = "AutoFokusCB"
        Me.AutoFokusCB.Size = New System.Drawing.Size(15, 14)
        Me.AutoFokusCB.TabIndex = 17
        Me.AutoFokusCB.UseVisualStyleBackColor = True
        '
        'Label49
        '
        Me.Label49.AutoSize = True
        Me.Label49.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label49.Location = New System.Drawing.Point(25, 159)
        Me.Label49.Name = "Label49"
        Me.Label49.Size = New System.Drawing.Size(163, 15)
        Me.Label49.TabIndex = 15
        Me.Label49.Text = "Ein, mit Warnung / Rückfrage"
        '
        'Label48
        '
        Me.Label48.AutoSize = True
        Me.Label48.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label48.Location = New System.Drawing.Point(25, 139)
        Me.Label48.Name = "Label48"
        Me.Label48.Size = New System.Drawing.Size(176, 15)
        Me.Label48.TabIndex = 13
        Me.Label48.Text = "Aus, doppelte Einträge  zulassen"
        '
        'Label47
        '
        Me.Label47.AutoSize = True
        Me.Label47.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label47.Location = New System.Drawing.Point(25, 179)
        Me.Label47.Name = "Label47"
        Me.Label47.Size = New System.Drawing.Size(185, 15)
        Me.Label47.TabIndex = 10
        Me.Label47.Text = "Ein, ohne Warnung, nur Signalton"
        '
        'Label15
        '
        Me.Label15.AutoSize = True
        Me.Label15.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label15.Location = New System.Drawing.Point(26, 234)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(390, 15)
        Me.Label15.TabIndex = 8
        Me.Label15.Text = "Automat. Updatesuche bei Programmstart (Internetverbind. erforderlich)"
        Me.Label15.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'CBUpdate
        '
        Me.CBUpdate.AutoSize = True
        Me.CBUpdate.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.CBUpdate.Location = New System.Drawing.Point(8, 235)
        Me.CBUpdate.Name = "CBUpdate"
        Me.CBUpdate.Size = New System.Drawing.Size(15, 14)
        Me.CBUpdate.TabIndex = 9
        Me.CBUpdate.UseVisualStyleBackColor = True
        '
        'Label14
        '
        Me.Label14.AutoSize = True
        Me.Label14.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label14.Location = New System.Drawing.Point(26, 214)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(104, 15)
        Me.Label14.TabIndex = 6
        Me.Label14.Text = "Tray Icon anzeigen"
        Me.Label14.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'CBNotifyIcon
        '
        Me.CBNotifyIcon.AutoSize = True
        Me.CBNotifyIcon.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.CBNotifyIcon.Location = New System.Drawing.Point(8, 215)
        Me.CBNotifyIcon.Name = "CBNotifyIcon"
        Me.CBNotifyIcon.Size = New System.Drawing.Size(15, 14)
        Me.CBNotifyIcon.TabIndex = 7
        Me.CBNotifyIcon.UseVisualStyleBackColor = True
        '
        'ÖffnenSetting
        '
        Me.ÖffnenSetting.AutoSize = True
        Me.ÖffnenSetting.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.ÖffnenSetting.Location = New System.Drawing.Point(8, 6)
        Me.ÖffnenSetting.Name = "ÖffnenSetting"
        Me.ÖffnenSetting.Size = New System.Drawing.Size(15, 14)
        Me.ÖffnenSetting.TabIndex = 1
        Me.ÖffnenSetting.Tag = ""
        Me.ÖffnenSetting.UseVisualStyleBackColor = True
        '
        'SetWarnCB
        '
        Me.SetWarnCB.AutoSize = True
        Me.SetWarnCB.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.SetWarnCB.Location = New System.Drawing.Point(8, 86)
        Me.SetWarnCB.Name = "SetWarnCB"
        Me.SetWarnCB.Size = New System.Drawing.Size(15, 14)
        Me.SetWarnCB.TabIndex = 3
        Me.SetWarnCB.UseVisualStyleBackColor = True
        '
        'CheckBoxSetting
        '
        Me.CheckBoxSetting.AutoSize = True
        Me.CheckBoxSetting.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.CheckBoxSetting.Location = New System.Drawing.Point(8, 26)
        Me.CheckBoxSetting.Name = "CheckBoxSetting"
        Me.CheckBoxSetting.Size = New System.Drawing.Size(15, 14)
        Me.CheckBoxSetting.TabIndex = 2
        Me.CheckBoxSetting.UseVisualStyleBackColor = True
        '
        'NumericUpDown1
        '
        Me.NumericUpDown1.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.NumericUpDown1.Location = New System.Drawing.Point(285, 46)
        Me.NumericUpDown1.Maximum = New Decimal(New Integer() {180, 0, 0, 0})
        Me.NumericUpDown1.Minimum = New Decimal(New Integer() {1, 0, 0, 0})
        Me.NumericUpDown1.Name = "NumericUpDown1"
        Me.NumericUpDown1.Size = New System.Drawing.Size(40, 19)
        Me.NumericUpDown1.TabIndex = 5
        Me.NumericUpDown1.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.NumericUpDown1.Value = New Decimal(New Integer() {20, 0, 0, 0})
        '
        'Label17
        '
        Me.Label17.AutoSize = True
        Me.Label17.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label17.Location = New System.Drawing.Point(26, 45)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(257, 15)
        Me.Label17.TabIndex = 0
        Me.Label17.Text = "Cursor automatisch in Eingabefald setzen nach:"
        Me.Label17.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'Label18
        '
        Me.Label18.AutoSize = True
        Me.Label18.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label18.Location = New System.Drawing.Point(26, 6)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(217, 15)
        Me.Label18.TabIndex = 0
        Me.Label18.Text = "Liste beim Rechnen automatisch öffnen"
        Me.Label18.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'Label21
        '
        Me.Label21.AutoSize = True
        Me.Label21.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label21.Location = New System.Drawing.Point(331, 45)
        Me.Label21.Name = "Label21"
        Me.Label21.Size = New System.Drawing.Size(59, 15)
        Me.Label21.TabIndex = 0
        Me.Label21.Text = "Sekunden"
        Me.Label21.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'Label19
        '
        Me.Label19.AutoSize = True
        Me.Label19.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label19.Location = New System.Drawing.Point(26, 26)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(244, 15)
        Me.Label19.TabIndex = 0
        Me.Label19.Text = "Checkboxen für Liste im Hauptfenster zeigen"
        Me.Label19.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'AutoCursor
        '
        Me.AutoCursor.AutoSize = True
        Me.AutoCursor.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.AutoCursor.Location = New System.Drawing.Point(8, 46)
        Me.AutoCursor.Name = "AutoCursor"
        Me.AutoCursor.Size = New System.Drawing.Size(15, 14)
        Me.AutoCursor.TabIndex = 4
        Me.AutoCursor.UseVisualStyleBackColor = True
        '
        'AutofocusLabel
        '
        Me.AutofocusLabel.AutoSize = True
        Me.AutofocusLabel.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.AutofocusLabel.Location = New System.Drawing.Point(26, 86)
        Me.AutofocusLabel.Name = "AutofocusLabel"
        Me.AutofocusLabel.Size = New System.Drawing.Size(332, 15)
        Me.AutofocusLabel.TabIndex = 0
        Me.AutofocusLabel.Text = "Die meisten Fehlermeldungen, Infos, Warnungen deaktivieren"
        '
        'EinstellungRegister
        '
        Me.EinstellungRegister.Controls.Add(Me.TabAllgemein)
        Me.EinstellungRegister.Controls.Add(Me.TABCodeStandard)
        Me.EinstellungRegister.Controls.Add(Me.TABListenspalte)
        Me.EinstellungRegister.Controls.Add(Me.TABExportTextdatei)
        Me.EinstellungRegister.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.EinstellungRegister.Location = New System.Drawing.Point(0, 1)
        Me.EinstellungRegister.Name = "EinstellungRegister"
        Me.EinstellungRegister.Padding = New System.Drawing.Point(0, 0)
        Me.EinstellungRegister.SelectedIndex = 0
        Me.EinstellungRegister.Size = New System.Drawing.Size(438, 319)
        Me.EinstellungRegister.SizeMode = System.Windows.Forms.TabSizeMode.FillToRight
        Me.EinstellungRegister.TabIndex = 172
        '
        'TABListenspalte
        '
        Me.TABListenspalte.BackColor = System.Drawing.SystemColors.Control
        Me.TABListenspalte.Controls.Add(Me.TabControl1)
        Me.TABListenspalte.Location = New System.Drawing.Point(4, 24)
        Me.TABListenspalte.Name = "TABListenspalte"
        Me.TABListenspalte.Size = New System.Drawing.Size(430, 291)
        Me.TABListenspalte.TabIndex = 6
        Me.TABListenspalte.Text = "Listenspalten"
        '
        'ShapeContainer2
        '
        Me.ShapeContainer2.Location = New System.Drawing.Point(3, 3)
        Me.ShapeContainer2.Margin = New System.Windows.Forms.Padding(0)
        Me.ShapeContainer2.Name = "ShapeContainer2"
        Me.ShapeContainer2.Size = New System.Drawing.Size(424, 285)
        Me.ShapeContainer2.TabIndex = 214
        Me.ShapeContainer2.TabStop = False
        '
        'TabPage2
        '
        Me.TabPage2.BackColor = System.Drawing.SystemColors.Control
        Me.TabPage2.Controls.Add(Me.Label51)
        Me.TabPage2.Controls.Add(Me.CBSV_Minus)
        Me.TabPage2.Controls.Add(Me.Label20)
        Me.TabPage2.Controls.Add(Me.CBSV_SI)
        Me.TabPage2.Controls.Add(Me.CBPinX)
        Me.TabPage2.Controls.Add(Me.LabelPin)
        Me.TabPage2.Controls.Add(Me.Label42)
        Me.TabPage2.Controls.Add(Me.Label45)
        Me.TabPage2.Controls.Add(Me.Label46)
        Me.TabPage2.Controls.Add(Me.CBIK2x)
        Me.TabPage2.Controls.Add(Me.CBIK3x)
        Me.TabPage2.Controls.Add(Me.CBZKx)
        Me.TabPage2.Controls.Add(Me.Label40)
        Me.TabPage2.Controls.Add(Me.Label37)
        Me.TabPage2.Controls.Add(Me.CBZX)
        Me.TabPage2.Controls.Add(Me.CBISMC)
        Me.TabPage2.Controls.Add(Me.Label36)
        Me.TabPage2.Controls.Add(Me.Label16)
        Me.TabPage2.Controls.Add(Me.CBHTS)
        Me.TabPage2.Controls.Add(Me.CBLSBMD)
        Me.TabPage2.Controls.Add(Me.Label38)
        Me.TabPage2.Controls.Add(Me.Label22)
        Me.TabPage2.Controls.Add(Me.CBNrX)
        Me.TabPage2.Controls.Add(Me.Label6)
        Me.TabPage2.Controls.Add(Me.Label1)
        Me.TabPage2.Controls.Add(Me.CBW32)
        Me.TabPage2.Controls.Add(Me.CBH10)
        Me.TabPage2.Controls.Add(Me.Label5)
        Me.TabPage2.Controls.Add(Me.CBLfdNr)
        Me.TabPage2.Controls.Add(Me.CBW26)
        Me.TabPage2.Controls.Add(Me.CBNameX)
        Me.TabPage2.Controls.Add(Me.Label23)
        Me.TabPage2.Controls.Add(Me.Label7)
        Me.TabPage2.Controls.Add(Me.Label10)
        Me.TabPage2.Controls.Add(Me.Label12)
        Me.TabPage2.Controls.Add(Me.CBW34)
        Me.TabPage2.Controls.Add(Me.Label11)
        Me.TabPage2.Controls.Add(Me.CBIK2n)
        Me.TabPage2.Controls.Add(Me.Label4)
        Me.TabPage2.Controls.Add(Me.CBLSB)
        Me.TabPage2.Controls.Add(Me.CBTM)
        Me.TabPage2.Controls.Add(Me.CBDorma)
        Me.TabPage2.Controls.Add(Me.Label24)
        Me.TabPage2.Controls.Add(Me.LabelName)
        Me.TabPage2.Controls.Add(Me.Label8)
        Me.TabPage2.Controls.Add(Me.CBMSB)
        Me.TabPage2.Controls.Add(Me.Label13)
        Me.TabPage2.Controls.Add(Me.CBH8)
        Me.TabPage2.Controls.Add(Me.CBMSBMD)
        Me.TabPage2.Controls.Add(Me.CBIK3n)
        Me.TabPage2.Controls.Add(Me.Label3)
        Me.TabPage2.Controls.Add(Me.CBIS)
        Me.TabPage2.Controls.Add(Me.Label2)
        Me.TabPage2.Controls.Add(Me.CBZKn)
        Me.TabPage2.Controls.Add(Me.Label26)
        Me.TabPage2.Controls.Add(Me.LabelNr)
        Me.TabPage2.Controls.Add(Me.Label9)
        Me.TabPage2.Controls.Add(Me.Label25)
        Me.TabPage2.Location = New System.Drawing.Point(4, 24)
        Me.TabPage2.Name = "TabPage2"
        Me.TabPage2.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage2.Size = New System.Drawing.Size(430, 302)
        Me.TabPage2.TabIndex = 0
        Me.TabPage2.Text = "TabPage2"
        '
        'Label25
        '
        Me.Label25.AutoSize = True
        Me.Label25.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label25.Location = New System.Drawing.Point(328, 175)
        Me.Label25.Name = "Label25"
        Me.Label25.Size = New System.Drawing.Size(16, 15)
        Me.Label25.TabIndex = 271
        Me.Label25.Text = "IS"
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label9.Location = New System.Drawing.Point(177, 206)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(66, 15)
        Me.Label9.TabIndex = 257
        Me.Label9.Text = "Wiegand26"
        '
        'LabelNr
        '
        Me.LabelNr.AutoSize = True
        Me.LabelNr.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelNr.Location = New System.Drawing.Point(28, 37)
        Me.LabelNr.Name = "LabelNr"
        Me.LabelNr.Size = New System.Drawing.Size(26, 15)
        Me.LabelNr.TabIndex = 264
        Me.LabelNr.Text = "Nr.:"
        '
        'Label26
        '
        Me.Label26.AutoSize = True
        Me.Label26.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label26.Location = New System.Drawing.Point(328, 141)
        Me.Label26.Name = "Label26"
        Me.Label26.Size = New System.Drawing.Size(31, 15)
        Me.Label26.TabIndex = 270
        Me.Label26.Text = "MSB"
        '
        'CBZKn
        '
        Me.CBZKn.AutoSize = True
        Me.CBZKn.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CBZKn.Location = New System.Drawing.Point(160, 71)
        Me.CBZKn.Name = "CBZKn"
        Me.CBZKn.Size = New System.Drawing.Size(15, 14)
        Me.CBZKn.TabIndex = 239
        Me.CBZKn.UseVisualStyleBackColor = True
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.Location = New System.Drawing.Point(177, 37)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(23, 15)
        Me.Label2.TabIndex = 250
        Me.Label2.Text = "IK2"
        '
        'CBIS
        '
        Me.CBIS.AutoSize = True
        Me.CBIS.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CBIS.Location = New System.Drawing.Point(311, 175)
        Me.CBIS.Name = "CBIS"
        Me.CBIS.Size = New System.Drawing.Size(15, 14)
        Me.CBIS.TabIndex = 269
        Me.CBIS.UseVisualStyleBackColor = True
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.Location = New System.Drawing.Point(177, 54)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(43, 15)
        Me.Label3.TabIndex = 251
        Me.Label3.Text = "IK3 / IS"
        '
        'CBIK3n
        '
        Me.CBIK3n.AutoSize = True
        Me.CBIK3n.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CBIK3n.Location = New System.Drawing.Point(160, 54)
        Me.CBIK3n.Name = "CBIK3n"
        Me.CBIK3n.Size = New System.Drawing.Size(15, 14)
        Me.CBIK3n.TabIndex = 238
        Me.CBIK3n.UseVisualStyleBackColor = True
        '
        'CBMSBMD
        '
        Me.CBMSBMD.AutoSize = True
        Me.CBMSBMD.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CBMSBMD.Location = New System.Drawing.Point(311, 141)
        Me.CBMSBMD.Name = "CBMSBMD"
        Me.CBMSBMD.Size = New System.Drawing.Size(15, 14)
        Me.CBMSBMD.TabIndex = 268
        Me.CBMSBMD.UseVisualStyleBackColor = True
        '
        'CBH8
        '
        Me.CBH8.AutoSize = True
        Me.CBH8.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CBH8.Location = New System.Drawing.Point(160, 121)
        Me.CBH8.Name = "CBH8"
        Me.CBH8.Size = New System.Drawing.Size(15, 14)
        Me.CBH8.TabIndex = 240
        Me.CBH8.UseVisualStyleBackColor = True
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label13.Location = New System.Drawing.Point(177, 20)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(41, 15)
        Me.Label13.TabIndex = 249
        Me.Label13.Text = "HEX10"
        '
        'CBMSB
        '
        Me.CBMSB.AutoSize = True
        Me.CBMSB.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CBMSB.Location = New System.Drawing.Point(311, 20)
        Me.CBMSB.Name = "CBMSB"
        Me.CBMSB.Size = New System.Drawing.Size(15, 14)
        Me.CBMSB.TabIndex = 245
        Me.CBMSB.UseVisualStyleBackColor = True
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label8.Location = New System.Drawing.Point(177, 189)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(69, 15)
        Me.Label8.TabIndex = 256
        Me.Label8.Text = "Wiegand 32"
        '
        'LabelName
        '
        Me.LabelName.AutoSize = True
        Me.LabelName.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelName.Location = New System.Drawing.Point(28, 54)
        Me.LabelName.Name = "LabelName"
        Me.LabelName.Size = New System.Drawing.Size(42, 15)
        Me.LabelName.TabIndex = 263
        Me.LabelName.Text = "Name:"
        '
        'Label24
        '
        Me.Label24.AutoSize = True
        Me.Label24.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label24.Location = New System.Drawing.Point(304, 110)
        Me.Label24.Name = "Label24"
        Me.Label24.Size = New System.Drawing.Size(127, 30)
        Me.Label24.TabIndex = 267
        Me.Label24.Text = "NFC, Mifare-DesFire /" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Ultralight., NTAG"
        Me.Label24.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'CBDorma
        '
        Me.CBDorma.AutoSize = True
        Me.CBDorma.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CBDorma.Location = New System.Drawing.Point(160, 155)
        Me.CBDorma.Name = "CBDorma"
        Me.CBDorma.Size = New System.Drawing.Size(15, 14)
        Me.CBDorma.TabIndex = 241
        Me.CBDorma.UseVisualStyleBackColor = True
        '
        'CBTM
        '
        Me.CBTM.AutoSize = True
        Me.CBTM.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CBTM.Location = New System.Drawing.Point(160, 223)
        Me.CBTM.Name = "CBTM"
        Me.CBTM.Size = New System.Drawing.Size(15, 14)
        Me.CBTM.TabIndex = 248
        Me.CBTM.UseVisualStyleBackColor = True
        '
        'CBLSB
        '
        Me.CBLSB.AutoSize = True
        Me.CBLSB.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CBLSB.Location = New System.Drawing.Point(311, 37)
        Me.CBLSB.Name = "CBLSB"
        Me.CBLSB.Size = New System.Drawing.Size(15, 14)
        Me.CBLSB.TabIndex = 246
        Me.CBLSB.UseVisualStyleBackColor = True
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.Location = New System.Drawing.Point(177, 71)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(70, 15)
        Me.Label4.TabIndex = 252
        Me.Label4.Text = "ZK / Codier."
        '
        'CBIK2n
        '
        Me.CBIK2n.AutoSize = True
        Me.CBIK2n.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CBIK2n.Location = New System.Drawing.Point(160, 37)
        Me.CBIK2n.Name = "CBIK2n"
        Me.CBIK2n.Size = New System.Drawing.Size(15, 14)
        Me.CBIK2n.TabIndex = 237
        Me.CBIK2n.UseVisualStyleBackColor = True
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label11.Location = New System.Drawing.Point(328, 37)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(26, 15)
        Me.Label11.TabIndex = 259
        Me.Label11.Text = "LSB"
        '
        'CBW34
        '
        Me.CBW34.AutoSize = True
        Me.CBW34.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CBW34.Location = New System.Drawing.Point(160, 172)
        Me.CBW34.Name = "CBW34"
        Me.CBW34.Size = New System.Drawing.Size(15, 14)
        Me.CBW34.TabIndex = 242
        Me.CBW34.UseVisualStyleBackColor = True
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label12.Location = New System.Drawing.Point(177, 223)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(69, 15)
        Me.Label12.TabIndex = 260
        Me.Label12.Text = "TimeMaster"
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label10.Location = New System.Drawing.Point(328, 20)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(31, 15)
        Me.Label10.TabIndex = 258
        Me.Label10.Text = "MSB"
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label7.Location = New System.Drawing.Point(177, 172)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(66, 15)
        Me.Label7.TabIndex = 255
        Me.Label7.Text = "Wiegand34"
        '
        'Label23
        '
        Me.Label23.AutoSize = True
        Me.Label23.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label23.Location = New System.Drawing.Point(304, 4)
        Me.Label23.Name = "Label23"
        Me.Label23.Size = New System.Drawing.Size(82, 15)
        Me.Label23.TabIndex = 266
        Me.Label23.Text = "Mifare Classic"
        Me.Label23.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'CBNameX
        '
        Me.CBNameX.AutoSize = True
        Me.CBNameX.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CBNameX.Location = New System.Drawing.Point(11, 54)
        Me.CBNameX.Name = "CBNameX"
        Me.CBNameX.Size = New System.Drawing.Size(15, 14)
        Me.CBNameX.TabIndex = 262
        Me.CBNameX.UseVisualStyleBackColor = True
        '
        'CBW26
        '
        Me.CBW26.AutoSize = True
        Me.CBW26.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CBW26.Location = New System.Drawing.Point(160, 206)
        Me.CBW26.Name = "CBW26"
        Me.CBW26.Size = New System.Drawing.Size(15, 14)
        Me.CBW26.TabIndex = 244
        Me.CBW26.UseVisualStyleBackColor = True
        '
        'CBLfdNr
        '
        Me.CBLfdNr.AutoSize = True
        Me.CBLfdNr.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CBLfdNr.Location = New System.Drawing.Point(11, 20)
        Me.CBLfdNr.Name = "CBLfdNr"
        Me.CBLfdNr.Size = New System.Drawing.Size(15, 14)
        Me.CBLfdNr.TabIndex = 247
        Me.CBLfdNr.UseVisualStyleBackColor = True
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.Location = New System.Drawing.Point(177, 121)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(99, 15)
        Me.Label5.TabIndex = 253
        Me.Label5.Text = "HEX8 / COMLock"
        '
        'CBH10
        '
        Me.CBH10.AutoSize = True
        Me.CBH10.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CBH10.Location = New System.Drawing.Point(160, 20)
        Me.CBH10.Name = "CBH10"
        Me.CBH10.Size = New System.Drawing.Size(15, 14)
        Me.CBH10.TabIndex = 236
        Me.CBH10.UseVisualStyleBackColor = True
        '
        'CBW32
        '
        Me.CBW32.AutoSize = True
        Me.CBW32.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CBW32.Location = New System.Drawing.Point(160, 189)
        Me.CBW32.Name = "CBW32"
        Me.CBW32.Size = New System.Drawing.Size(15, 14)
        Me.CBW32.TabIndex = 243
        Me.CBW32.UseVisualStyleBackColor = True
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(28, 20)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(40, 15)
        Me.Label1.TabIndex = 235
        Me.Label1.Text = "LfdNr."
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label6.Location = New System.Drawing.Point(177, 155)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(56, 15)
        Me.Label6.TabIndex = 254
        Me.Label6.Text = "DormaXS"
        '
        'CBNrX
        '
        Me.CBNrX.AutoSize = True
        Me.CBNrX.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CBNrX.Location = New System.Drawing.Point(11, 37)
        Me.CBNrX.Name = "CBNrX"
        Me.CBNrX.Size = New System.Drawing.Size(15, 14)
        Me.CBNrX.TabIndex = 261
        Me.CBNrX.UseVisualStyleBackColor = True
        '
        'Label22
        '
        Me.Label22.AutoSize = True
        Me.Label22.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label22.Location = New System.Drawing.Point(97, 4)
        Me.Label22.Name = "Label22"
        Me.Label22.Size = New System.Drawing.Size(165, 15)
        Me.Label22.TabIndex = 265
        Me.Label22.Text = "IK2, IK3, Uni, EM 42xx, Prox."
        Me.Label22.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'Label38
        '
        Me.Label38.AutoSize = True
        Me.Label38.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label38.Location = New System.Drawing.Point(328, 158)
        Me.Label38.Name = "Label38"
        Me.Label38.Size = New System.Drawing.Size(86, 15)
        Me.Label38.TabIndex = 273
        Me.Label38.Text = "Salto Rom, LSB"
        '
        'CBLSBMD
        '
        Me.CBLSBMD.AutoSize = True
        Me.CBLSBMD.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CBLSBMD.Location = New System.Drawing.Point(311, 158)
        Me.CBLSBMD.Name = "CBLSBMD"
        Me.CBLSBMD.Size = New System.Drawing.Size(15, 14)
        Me.CBLSBMD.TabIndex = 272
        Me.CBLSBMD.UseVisualStyleBackColor = True
        '
        'CBHTS
        '
        Me.CBHTS.AutoSize = True
        Me.CBHTS.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CBHTS.Location = New System.Drawing.Point(160, 138)
        Me.CBHTS.Name = "CBHTS"
        Me.CBHTS.Size = New System.Drawing.Size(15, 14)
        Me.CBHTS.TabIndex = 274
        Me.CBHTS.UseVisualStyleBackColor = True
        '
        'Label16
        '
        Me.Label16.AutoSize = True
        Me.Label16.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label16.Location = New System.Drawing.Point(177, 138)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(60, 15)
        Me.Label16.TabIndex = 275
        Me.Label16.Text = "Hitag HTS"
        '
        'Label36
        '
        Me.Label36.AutoSize = True
        Me.Label36.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label36.Location = New System.Drawing.Point(328, 54)
        Me.Label36.Name = "Label36"
        Me.Label36.Size = New System.Drawing.Size(16, 15)
        Me.Label36.TabIndex = 277
        Me.Label36.Text = "IS"
        '
        'CBISMC
        '
        Me.CBISMC.AutoSize = True
        Me.CBISMC.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CBISMC.Location = New System.Drawing.Point(311, 54)
        Me.CBISMC.Name = "CBISMC"
        Me.CBISMC.Size = New System.Drawing.Size(15, 14)
        Me.CBISMC.TabIndex = 276
        Me.CBISMC.UseVisualStyleBackColor = True
        '
        'CBZX
        '
        Me.CBZX.AutoSize = True
        Me.CBZX.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CBZX.Location = New System.Drawing.Point(160, 88)
        Me.CBZX.Name = "CBZX"
        Me.CBZX.Size = New System.Drawing.Size(15, 14)
        Me.CBZX.TabIndex = 278
        Me.CBZX.UseVisualStyleBackColor = True
        '
        'Label37
        '
        Me.Label37.AutoSize = True
        Me.Label37.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label37.Location = New System.Drawing.Point(177, 88)
        Me.Label37.Name = "Label37"
        Me.Label37.Size = New System.Drawing.Size(48, 15)
        Me.Label37.TabIndex = 279
        Me.Label37.Text = "ZX / UA"
        '
        'Label40
        '
        Me.Label40.AutoSize = True
        Me.Label40.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label40.Location = New System.Drawing.Point(8, 4)
        Me.Label40.Name = "Label40"
        Me.Label40.Size = New System.Drawing.Size(61, 15)
        Me.Label40.TabIndex = 280
        Me.Label40.Text = "allgemein"
        Me.Label40.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'CBZKx
        '
        Me.CBZKx.AutoSize = True
        Me.CBZKx.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CBZKx.Location = New System.Drawing.Point(141, 71)
        Me.CBZKx.Name = "CBZKx"
        Me.CBZKx.Size = New System.Drawing.Size(15, 14)
        Me.CBZKx.TabIndex = 283
        Me.CBZKx.UseVisualStyleBackColor = True
        '
        'CBIK3x
        '
        Me.CBIK3x.AutoSize = True
        Me.CBIK3x.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CBIK3x.Location = New System.Drawing.Point(141, 54)
        Me.CBIK3x.Name = "CBIK3x"
        Me.CBIK3x.Size = New System.Drawing.Size(15, 14)
        Me.CBIK3x.TabIndex = 282
        Me.CBIK3x.UseVisualStyleBackColor = True
        '
        'CBIK2x
        '
        Me.CBIK2x.AutoSize = True
        Me.CBIK2x.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CBIK2x.Location = New System.Drawing.Point(141, 37)
        Me.CBIK2x.Name = "CBIK2x"
        Me.CBIK2x.Size = New System.Drawing.Size(15, 14)
        Me.CBIK2x.TabIndex = 281
        Me.CBIK2x.UseVisualStyleBackColor = True
        '
        'Label46
        '
        Me.Label46.AutoSize = True
        Me.Label46.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label46.Location = New System.Drawing.Point(104, 37)
        Me.Label46.Name = "Label46"
        Me.Label46.Size = New System.Drawing.Size(34, 15)
        Me.Label46.TabIndex = 284
        Me.Label46.Text = "10 st."
        '
        'Label45
        '
        Me.Label45.AutoSize = True
        Me.Label45.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label45.Location = New System.Drawing.Point(104, 54)
        Me.Label45.Name = "Label45"
        Me.Label45.Size = New System.Drawing.Size(34, 15)
        Me.Label45.TabIndex = 285
        Me.Label45.Text = "10 st."
        '
        'Label42
        '
        Me.Label42.AutoSize = True
        Me.Label42.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label42.Location = New System.Drawing.Point(104, 71)
        Me.Label42.Name = "Label42"
        Me.Label42.Size = New System.Drawing.Size(34, 15)
        Me.Label42.TabIndex = 286
        Me.Label42.Text = "16 st."
        '
        'LabelPin
        '
        Me.LabelPin.AutoSize = True
        Me.LabelPin.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelPin.Location = New System.Drawing.Point(28, 71)
        Me.LabelPin.Name = "LabelPin"
        Me.LabelPin.Size = New System.Drawing.Size(27, 15)
        Me.LabelPin.TabIndex = 288
        Me.LabelPin.Text = "Pin:"
        '
        'CBPinX
        '
        Me.CBPinX.AutoSize = True
        Me.CBPinX.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CBPinX.Location = New System.Drawing.Point(11, 71)
        Me.CBPinX.Name = "CBPinX"
        Me.CBPinX.Size = New System.Drawing.Size(15, 14)
        Me.CBPinX.TabIndex = 287
        Me.CBPinX.UseVisualStyleBackColor = True
        '
        'CBSV_SI
        '
        Me.CBSV_SI.AutoSize = True
        Me.CBSV_SI.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CBSV_SI.Location = New System.Drawing.Point(160, 104)
        Me.CBSV_SI.Name = "CBSV_SI"
        Me.CBSV_SI.Size = New System.Drawing.Size(15, 14)
        Me.CBSV_SI.TabIndex = 289
        Me.CBSV_SI.UseVisualStyleBackColor = True
        '
        'Label20
        '
        Me.Label20.AutoSize = True
        Me.Label20.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label20.Location = New System.Drawing.Point(177, 103)
        Me.Label20.Name = "Label20"
        Me.Label20.Size = New System.Drawing.Size(59, 15)
        Me.Label20.TabIndex = 290
        Me.Label20.Text = "ScanIdent"
        '
        'CBSV_Minus
        '
        Me.CBSV_Minus.AutoSize = True
        Me.CBSV_Minus.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CBSV_Minus.Location = New System.Drawing.Point(141, 104)
        Me.CBSV_Minus.Name = "CBSV_Minus"
        Me.CBSV_Minus.Size = New System.Drawing.Size(15, 14)
        Me.CBSV_Minus.TabIndex = 291
        Me.CBSV_Minus.UseVisualStyleBackColor = True
        '
        'Label51
        '
        Me.Label51.AutoSize = True
        Me.Label51.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label51.Location = New System.Drawing.Point(16, 103)
        Me.Label51.Name = "Label51"
        Me.Label51.Size = New System.Drawing.Size(121, 15)
        Me.Label51.TabIndex = 292
        Me.Label51.Text = "Mit "" - "" Trennzeichen"
        '
        'TabControl1
        '
        Me.TabControl1.Controls.Add(Me.TabPage2)
        Me.TabControl1.Location = New System.Drawing.Point(-4, -22)
        Me.TabControl1.Name = "TabControl1"
        Me.TabControl1.SelectedIndex = 0
        Me.TabControl1.Size = New System.Drawing.Size(438, 330)
        Me.TabControl1.TabIndex = 0
        '
        'Settings
        '
        Me.AccessibleDescription = ""
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(436, 361)
        Me.Controls.Add(Me.Hilfe)
        Me.Controls.Add(Me.Rückgängig)
        Me.Controls.Add(Me.EinstellungRegister)
        Me.Controls.Add(Me.Standardwerte)
        Me.Controls.Add(Me.Abbrechen)
        Me.Controls.Add(Me.OK_Speichern)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.KeyPreview = True
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.MinimumSize = New System.Drawing.Size(452, 388)
        Me.Name = "Settings"
        Me.ShowIcon = False
        Me.Tag = ""
        Me.Text = "Einstellungen"
        Me.TopMost = True
        Me.TransparencyKey = System.Drawing.Color.Silver
        Me.TABExportTextdatei.ResumeLayout(False)
        Me.TABExportTextdatei.PerformLayout()
        Me.TABCodeStandard.ResumeLayout(False)
        Me.TABCodeStandard.PerformLayout()
        Me.SplitContainer2.Panel1.ResumeLayout(False)
        Me.SplitContainer2.Panel1.PerformLayout()
        Me.SplitContainer2.Panel2.ResumeLayout(False)
        Me.SplitContainer2.Panel2.PerformLayout()
        CType(Me.SplitContainer2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.SplitContainer2.ResumeLayout(False)
        Me.TabAllgemein.ResumeLayout(False)
        Me.TabAllgemein.PerformLayout()
        CType(Me.NumericUpDown1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.EinstellungRegister.ResumeLayout(False)
        Me.TABListenspalte.ResumeLayout(False)
        Me.TabPage2.ResumeLayout(False)
        Me.TabPage2.PerformLayout()
        Me.TabControl1.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
End Class
