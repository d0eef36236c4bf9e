Partial Class Import_Dialog
    Inherits System.Windows.Forms.Form

    'Das Formular überschreibt den Löschvorgang, um die Komponentenliste zu bereinigen.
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

    'Hinweis: Die folgende Prozedur ist für den Windows Form-Designer erforderlich.
    'Das Bearbeiten ist mit dem Windows Form-Designer möglich.  
    'Das Bearbeiten mit dem Code-Editor ist nicht möglich.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Me.DateiTypLabel = New System.Windows.Forms.Label()
        Me.DateiLabel = New System.Windows.Forms.Label()
        Me.ÖffnenButton = New System.Windows.Forms.Button()
        Me.ImportEndeButton = New System.Windows.Forms.Button()
        Me.QuelleLabel = New System.Windows.Forms.Label()
        Me.ShapeContainer1 = New Microsoft.VisualBasic.PowerPacks.ShapeContainer()
        Me.LineShape2 = New Microsoft.VisualBasic.PowerPacks.LineShape()
        Me.LineShape4 = New Microsoft.VisualBasic.PowerPacks.LineShape()
        Me.RectangleShape3 = New Microsoft.VisualBasic.PowerPacks.RectangleShape()
        Me.LineShape3 = New Microsoft.VisualBasic.PowerPacks.LineShape()
        Me.RectangleShape2 = New Microsoft.VisualBasic.PowerPacks.RectangleShape()
        Me.RectangleShape4 = New Microsoft.VisualBasic.PowerPacks.RectangleShape()
        Me.LineShape1 = New Microsoft.VisualBasic.PowerPacks.LineShape()
        Me.RectangleShape1 = New Microsoft.VisualBasic.PowerPacks.RectangleShape()
        Me.TrennzeichenLabel = New System.Windows.Forms.Label()
        Me.DatenPositionenLabel = New System.Windows.Forms.Label()
        Me.NameTB = New System.Windows.Forms.TextBox()
        Me.PinTB = New System.Windows.Forms.TextBox()
        Me.ErsteZeileLabel = New System.Windows.Forms.Label()
        Me.NummerTB = New System.Windows.Forms.TextBox()
        Me.ErsteZeileTB = New System.Windows.Forms.TextBox()
        Me.ErsteZeileCheckBox = New System.Windows.Forms.CheckBox()
        Me.NummerCheckBox = New System.Windows.Forms.CheckBox()
        Me.PinCheckBox = New System.Windows.Forms.CheckBox()
        Me.NameCheckBox = New System.Windows.Forms.CheckBox()
        Me.CodeCheckBox = New System.Windows.Forms.CheckBox()
        Me.CodeCB = New System.Windows.Forms.ComboBox()
        Me.ImportStartButton = New System.Windows.Forms.Button()
        Me.ZeilenLabel = New System.Windows.Forms.Label()
        Me.CodeTB = New System.Windows.Forms.TextBox()
        Me.OpenFileDialog1 = New System.Windows.Forms.OpenFileDialog()
        Me.InfoLabel = New System.Windows.Forms.Label()
        Me.DateiTypCB = New System.Windows.Forms.ComboBox()
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.FileSystemWatcher1 = New System.IO.FileSystemWatcher()
        Me.TrennzeichenCB = New System.Windows.Forms.ComboBox()
        Me.CodetypLabel = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.DateiTB = New System.Windows.Forms.Label()
        Me.MitteilungenTextBox = New System.Windows.Forms.TextBox()
        Me.LogCopyButton = New System.Windows.Forms.Button()
        Me.AllesLösschenButton = New System.Windows.Forms.Button()
        CType(Me.FileSystemWatcher1,System.ComponentModel.ISupportInitialize).BeginInit
        Me.SuspendLayout
        '
        'DateiTypLabel
        '
        Me.DateiTypLabel.AutoSize = true
        Me.DateiTypLabel.Location = New System.Drawing.Point(10, 35)
        Me.DateiTypLabel.Name = "DateiTypLabel"
        Me.DateiTypLabel.Size = New System.Drawing.Size(87, 13)
        Me.DateiTypLabel.TabIndex = 0
        Me.DateiTypLabel.Text = "Dateityp, Format:"
        '
        'DateiLabel
        '
        Me.DateiLabel.AutoSize = true
        Me.DateiLabel.Location = New System.Drawing.Point(10, 62)
        Me.DateiLabel.Name = "DateiLabel"
        Me.DateiLabel.Size = New System.Drawing.Size(99, 13)
        Me.DateiLabel.TabIndex = 0
        Me.DateiLabel.Text = "Ausgewählte Datei:"
        '
        'ÖffnenButton
        '
        Me.ÖffnenButton.BackColor = System.Drawing.SystemColors.Control
        Me.ÖffnenButton.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.ÖffnenButton.Cursor = System.Windows.Forms.Cursors.Hand
        Me.ÖffnenButton.Enabled = false
        Me.ÖffnenButton.FlatAppearance.BorderColor = System.Drawing.Color.Gray
        Me.ÖffnenButton.FlatAppearance.MouseDownBackColor = System.Drawing.Color.FromArgb(CType(CType(225,Byte),Integer), CType(CType(225,Byte),Integer), CType(CType(225,Byte),Integer))
        Me.ÖffnenButton.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(240,Byte),Integer), CType(CType(240,Byte),Integer), CType(CType(240,Byte),Integer))
        Me.ÖffnenButton.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.ÖffnenButton.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.ÖffnenButton.ForeColor = System.Drawing.SystemColors.WindowText
        Me.ÖffnenButton.Location = New System.Drawing.Point(573, 59)
        Me.ÖffnenButton.Name = "ÖffnenButton"
        Me.ÖffnenButton.Size = New System.Drawing.Size(30, 20)
        Me.ÖffnenButton.TabIndex = 4
        Me.ÖffnenButton.Text = "***"
        Me.ÖffnenButton.TextImageRelation = System.Windows.Forms.TextImageRelation.TextAboveImage
        Me.ÖffnenButton.UseVisualStyleBackColor = false
        '
        'ImportEndeButton
        '
        Me.ImportEndeButton.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.ImportEndeButton.Location = New System.Drawing.Point(462, 532)
        Me.ImportEndeButton.Name = "ImportEndeButton"
        Me.ImportEndeButton.Size = New System.Drawing.Size(152, 23)
        Me.ImportEndeButton.TabIndex = 1
        Me.ImportEndeButton.Text = "Schließen"
        Me.ImportEndeButton.UseVisualStyleBackColor = true
        '
        'QuelleLabel
        '
        Me.QuelleLabel.AutoSize = true
        Me.QuelleLabel.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold)
        Me.QuelleLabel.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.QuelleLabel.Location = New System.Drawing.Point(10, 9)
        Me.QuelleLabel.Name = "QuelleLabel"
        Me.QuelleLabel.Size = New System.Drawing.Size(43, 13)
        Me.QuelleLabel.TabIndex = 1
        Me.QuelleLabel.Text = "Quelle"
        '
        'ShapeContainer1
        '
        Me.ShapeContainer1.Location = New System.Drawing.Point(0, 0)
        Me.ShapeContainer1.Margin = New System.Windows.Forms.Padding(0)
        Me.ShapeContainer1.Name = "ShapeContainer1"
        Me.ShapeContainer1.Shapes.AddRange(New Microsoft.VisualBasic.PowerPacks.Shape() {Me.LineShape2, Me.LineShape4, Me.RectangleShape3, Me.LineShape3, Me.RectangleShape2, Me.RectangleShape4, Me.LineShape1, Me.RectangleShape1})
        Me.ShapeContainer1.Size = New System.Drawing.Size(616, 557)
        Me.ShapeContainer1.TabIndex = 14
        Me.ShapeContainer1.TabStop = false
        '
        'LineShape2
        '
        Me.LineShape2.BorderColor = System.Drawing.SystemColors.ActiveCaption
        Me.LineShape2.Name = "LineShape2"
        Me.LineShape2.SelectionColor = System.Drawing.Color.Transparent
        Me.LineShape2.X1 = 3
        Me.LineShape2.X2 = 612
        Me.LineShape2.Y1 = 167
        Me.LineShape2.Y2 = 167
        '
        'LineShape4
        '
        Me.LineShape4.BorderColor = System.Drawing.SystemColors.ActiveCaption
        Me.LineShape4.Name = "LineShape4"
        Me.LineShape4.SelectionColor = System.Drawing.Color.Transparent
        Me.LineShape4.X1 = 3
        Me.LineShape4.X2 = 612
        Me.LineShape4.Y1 = 386
        Me.LineShape4.Y2 = 386
        '
        'RectangleShape3
        '
        Me.RectangleShape3.BorderColor = System.Drawing.SystemColors.ActiveCaption
        Me.RectangleShape3.Location = New System.Drawing.Point(3, 228)
        Me.RectangleShape3.Name = "RectangleShape3"
        Me.RectangleShape3.SelectionColor = System.Drawing.Color.Transparent
        Me.RectangleShape3.Size = New System.Drawing.Size(609, 131)
        '
        'LineShape3
        '
        Me.LineShape3.BorderColor = System.Drawing.SystemColors.ActiveCaption
        Me.LineShape3.Name = "LineShape3"
        Me.LineShape3.SelectionColor = System.Drawing.Color.Transparent
        Me.LineShape3.X1 = 3
        Me.LineShape3.X2 = 612
        Me.LineShape3.Y1 = 251
        Me.LineShape3.Y2 = 251
        '
        'RectangleShape2
        '
        Me.RectangleShape2.BorderColor = System.Drawing.SystemColors.ActiveCaption
        Me.RectangleShape2.Location = New System.Drawing.Point(3, 142)
        Me.RectangleShape2.Name = "RectangleShape2"
        Me.RectangleShape2.SelectionColor = System.Drawing.Color.Transparent
        Me.RectangleShape2.Size = New System.Drawing.Size(609, 82)
        '
        'RectangleShape4
        '
        Me.RectangleShape4.BorderColor = System.Drawing.SystemColors.ActiveCaption
        Me.RectangleShape4.Location = New System.Drawing.Point(3, 363)
        Me.RectangleShape4.Name = "RectangleShape4"
        Me.RectangleShape4.SelectionColor = System.Drawing.Color.Transparent
        Me.RectangleShape4.Size = New System.Drawing.Size(609, 166)
        '
        'LineShape1
        '
        Me.LineShape1.BorderColor = System.Drawing.SystemColors.ActiveCaption
        Me.LineShape1.Name = "LineShape1"
        Me.LineShape1.SelectionColor = System.Drawing.Color.Transparent
        Me.LineShape1.X1 = 3
        Me.LineShape1.X2 = 612
        Me.LineShape1.Y1 = 26
        Me.LineShape1.Y2 = 26
        '
        'RectangleShape1
        '
        Me.RectangleShape1.AccessibleRole = System.Windows.Forms.AccessibleRole.Default
        Me.RectangleShape1.BorderColor = System.Drawing.SystemColors.ActiveCaption
        Me.RectangleShape1.Location = New System.Drawing.Point(3, 3)
        Me.RectangleShape1.Name = "RectangleShape1"
        Me.RectangleShape1.SelectionColor = System.Drawing.Color.Transparent
        Me.RectangleShape1.Size = New System.Drawing.Size(609, 135)
        '
        'TrennzeichenLabel
        '
        Me.TrennzeichenLabel.AutoSize = true
        Me.TrennzeichenLabel.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.TrennzeichenLabel.Location = New System.Drawing.Point(10, 88)
        Me.TrennzeichenLabel.Name = "TrennzeichenLabel"
        Me.TrennzeichenLabel.Size = New System.Drawing.Size(75, 13)
        Me.TrennzeichenLabel.TabIndex = 0
        Me.TrennzeichenLabel.Text = "Trennzeichen:"
        '
        'DatenPositionenLabel
        '
        Me.DatenPositionenLabel.AutoSize = true
        Me.DatenPositionenLabel.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold)
        Me.DatenPositionenLabel.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.DatenPositionenLabel.Location = New System.Drawing.Point(11, 233)
        Me.DatenPositionenLabel.Name = "DatenPositionenLabel"
        Me.DatenPositionenLabel.Size = New System.Drawing.Size(322, 13)
        Me.DatenPositionenLabel.TabIndex = 15
        Me.DatenPositionenLabel.Text = "Spaltenposition,  sowie zusätzlich importierbare Spalten"
        '
        'NameTB
        '
        Me.NameTB.Enabled = false
        Me.NameTB.Location = New System.Drawing.Point(133, 309)
        Me.NameTB.Name = "NameTB"
        Me.NameTB.Size = New System.Drawing.Size(106, 20)
        Me.NameTB.TabIndex = 14
        '
        'PinTB
        '
        Me.PinTB.Enabled = false
        Me.PinTB.Location = New System.Drawing.Point(133, 333)
        Me.PinTB.Name = "PinTB"
        Me.PinTB.Size = New System.Drawing.Size(106, 20)
        Me.PinTB.TabIndex = 16
        '
        'ErsteZeileLabel
        '
        Me.ErsteZeileLabel.AutoSize = true
        Me.ErsteZeileLabel.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.ErsteZeileLabel.Location = New System.Drawing.Point(10, 180)
        Me.ErsteZeileLabel.Name = "ErsteZeileLabel"
        Me.ErsteZeileLabel.Size = New System.Drawing.Size(333, 13)
        Me.ErsteZeileLabel.TabIndex = 0
        Me.ErsteZeileLabel.Text = "Überschriften / Textzeilen vorhanden? (Textfelder führen zu Fehlern!)"
        '
        'NummerTB
        '
        Me.NummerTB.Enabled = false
        Me.NummerTB.Location = New System.Drawing.Point(133, 283)
        Me.NummerTB.Name = "NummerTB"
        Me.NummerTB.Size = New System.Drawing.Size(106, 20)
        Me.NummerTB.TabIndex = 12
        '
        'ErsteZeileTB
        '
        Me.ErsteZeileTB.Enabled = false
        Me.ErsteZeileTB.Location = New System.Drawing.Point(133, 199)
        Me.ErsteZeileTB.Name = "ErsteZeileTB"
        Me.ErsteZeileTB.Size = New System.Drawing.Size(106, 20)
        Me.ErsteZeileTB.TabIndex = 8
        '
        'ErsteZeileCheckBox
        '
        Me.ErsteZeileCheckBox.AutoSize = true
        Me.ErsteZeileCheckBox.Enabled = false
        Me.ErsteZeileCheckBox.Location = New System.Drawing.Point(13, 201)
        Me.ErsteZeileCheckBox.Name = "ErsteZeileCheckBox"
        Me.ErsteZeileCheckBox.Size = New System.Drawing.Size(111, 17)
        Me.ErsteZeileCheckBox.TabIndex = 7
        Me.ErsteZeileCheckBox.Text = "1. relevante Zeile:"
        Me.ErsteZeileCheckBox.UseVisualStyleBackColor = true
        '
        'NummerCheckBox
        '
        Me.NummerCheckBox.AutoSize = true
        Me.NummerCheckBox.Enabled = false
        Me.NummerCheckBox.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.NummerCheckBox.Location = New System.Drawing.Point(13, 285)
        Me.NummerCheckBox.Name = "NummerCheckBox"
        Me.NummerCheckBox.Size = New System.Drawing.Size(68, 17)
        Me.NummerCheckBox.TabIndex = 11
        Me.NummerCheckBox.Text = "Nummer:"
        Me.NummerCheckBox.UseVisualStyleBackColor = true
        '
        'PinCheckBox
        '
        Me.PinCheckBox.AutoSize = true
        Me.PinCheckBox.Enabled = false
        Me.PinCheckBox.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.PinCheckBox.Location = New System.Drawing.Point(13, 335)
        Me.PinCheckBox.Name = "PinCheckBox"
        Me.PinCheckBox.Size = New System.Drawing.Size(44, 17)
        Me.PinCheckBox.TabIndex = 15
        Me.PinCheckBox.Text = "Pin:"
        Me.PinCheckBox.UseVisualStyleBackColor = true
        '
        'NameCheckBox
        '
        Me.NameCheckBox.AutoSize = true
        Me.NameCheckBox.Enabled = false
        Me.NameCheckBox.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.NameCheckBox.Location = New System.Drawing.Point(13, 311)
        Me.NameCheckBox.Name = "NameCheckBox"
        Me.NameCheckBox.Size = New System.Drawing.Size(57, 17)
        Me.NameCheckBox.TabIndex = 13
        Me.NameCheckBox.Text = "Name:"
        Me.NameCheckBox.UseVisualStyleBackColor = true
        '
        'CodeCheckBox
        '
        Me.CodeCheckBox.AutoSize = true
        Me.CodeCheckBox.Enabled = false
        Me.CodeCheckBox.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.CodeCheckBox.Location = New System.Drawing.Point(13, 259)
        Me.CodeCheckBox.Name = "CodeCheckBox"
        Me.CodeCheckBox.Size = New System.Drawing.Size(113, 17)
        Me.CodeCheckBox.TabIndex = 9
        Me.CodeCheckBox.Text = "Datenträger-Code:"
        Me.CodeCheckBox.UseVisualStyleBackColor = true
        '
        'CodeCB
        '
        Me.CodeCB.AllowDrop = true
        Me.CodeCB.BackColor = System.Drawing.SystemColors.Control
        Me.CodeCB.Cursor = System.Windows.Forms.Cursors.Hand
        Me.CodeCB.Enabled = false
        Me.CodeCB.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.CodeCB.FormattingEnabled = true
        Me.CodeCB.Location = New System.Drawing.Point(132, 112)
        Me.CodeCB.Name = "CodeCB"
        Me.CodeCB.Size = New System.Drawing.Size(472, 21)
        Me.CodeCB.TabIndex = 6
        '
        'ImportStartButton
        '
        Me.ImportStartButton.Enabled = false
        Me.ImportStartButton.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.ImportStartButton.Location = New System.Drawing.Point(2, 532)
        Me.ImportStartButton.Name = "ImportStartButton"
        Me.ImportStartButton.Size = New System.Drawing.Size(153, 23)
        Me.ImportStartButton.TabIndex = 17
        Me.ImportStartButton.Text = "Import-Vorgang starten"
        Me.ImportStartButton.UseVisualStyleBackColor = true
        '
        'ZeilenLabel
        '
        Me.ZeilenLabel.AutoSize = true
        Me.ZeilenLabel.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold)
        Me.ZeilenLabel.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.ZeilenLabel.Location = New System.Drawing.Point(10, 149)
        Me.ZeilenLabel.Name = "ZeilenLabel"
        Me.ZeilenLabel.Size = New System.Drawing.Size(86, 13)
        Me.ZeilenLabel.TabIndex = 0
        Me.ZeilenLabel.Text = "Zeilenposition"
        '
        'CodeTB
        '
        Me.CodeTB.Enabled = false
        Me.CodeTB.Location = New System.Drawing.Point(133, 257)
        Me.CodeTB.Name = "CodeTB"
        Me.CodeTB.Size = New System.Drawing.Size(106, 20)
        Me.CodeTB.TabIndex = 10
        '
        'OpenFileDialog1
        '
        Me.OpenFileDialog1.AutoUpgradeEnabled = false
        Me.OpenFileDialog1.FileName = "OpenFileDialog1"
        '
        'InfoLabel
        '
        Me.InfoLabel.AutoSize = true
        Me.InfoLabel.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold)
        Me.InfoLabel.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.InfoLabel.Location = New System.Drawing.Point(10, 368)
        Me.InfoLabel.Name = "InfoLabel"
        Me.InfoLabel.Size = New System.Drawing.Size(93, 13)
        Me.InfoLabel.TabIndex = 34
        Me.InfoLabel.Text = "Infos, Protokoll"
        '
        'DateiTypCB
        '
        Me.DateiTypCB.AllowDrop = true
        Me.DateiTypCB.Cursor = System.Windows.Forms.Cursors.Hand
        Me.DateiTypCB.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.DateiTypCB.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.DateiTypCB.ForeColor = System.Drawing.SystemColors.WindowText
        Me.DateiTypCB.FormattingEnabled = true
        Me.DateiTypCB.Location = New System.Drawing.Point(132, 32)
        Me.DateiTypCB.Name = "DateiTypCB"
        Me.DateiTypCB.Size = New System.Drawing.Size(471, 21)
        Me.DateiTypCB.TabIndex = 2
        '
        'FileSystemWatcher1
        '
        Me.FileSystemWatcher1.EnableRaisingEvents = true
        Me.FileSystemWatcher1.SynchronizingObject = Me
        '
        'TrennzeichenCB
        '
        Me.TrennzeichenCB.AllowDrop = true
        Me.TrennzeichenCB.Cursor = System.Windows.Forms.Cursors.Hand
        Me.TrennzeichenCB.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.TrennzeichenCB.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.TrennzeichenCB.ForeColor = System.Drawing.SystemColors.WindowText
        Me.TrennzeichenCB.FormattingEnabled = true
        Me.TrennzeichenCB.Location = New System.Drawing.Point(132, 85)
        Me.TrennzeichenCB.Name = "TrennzeichenCB"
        Me.TrennzeichenCB.Size = New System.Drawing.Size(471, 21)
        Me.TrennzeichenCB.TabIndex = 5
        '
        'CodetypLabel
        '
        Me.CodetypLabel.AutoSize = true
        Me.CodetypLabel.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.CodetypLabel.Location = New System.Drawing.Point(10, 115)
        Me.CodetypLabel.Name = "CodetypLabel"
        Me.CodetypLabel.Size = New System.Drawing.Size(49, 13)
        Me.CodetypLabel.TabIndex = 36
        Me.CodetypLabel.Text = "Codetyp:"
        '
        'Label1
        '
        Me.Label1.AutoSize = true
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.Label1.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label1.Location = New System.Drawing.Point(330, 233)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(266, 13)
        Me.Label1.TabIndex = 37
        Me.Label1.Text = "(Angabe in Ziffern (1...) oder Buchstaben (A...) möglich)"
        '
        'DateiTB
        '
        Me.DateiTB.AutoSize = true
        Me.DateiTB.BackColor = System.Drawing.SystemColors.Control
        Me.DateiTB.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.DateiTB.Enabled = false
        Me.DateiTB.ForeColor = System.Drawing.SystemColors.GrayText
        Me.DateiTB.Location = New System.Drawing.Point(132, 59)
        Me.DateiTB.MinimumSize = New System.Drawing.Size(442, 20)
        Me.DateiTB.Name = "DateiTB"
        Me.DateiTB.Size = New System.Drawing.Size(442, 20)
        Me.DateiTB.TabIndex = 39
        Me.DateiTB.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'MitteilungenTextBox
        '
        Me.MitteilungenTextBox.BackColor = System.Drawing.SystemColors.Control
        Me.MitteilungenTextBox.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.MitteilungenTextBox.Location = New System.Drawing.Point(12, 388)
        Me.MitteilungenTextBox.MaximumSize = New System.Drawing.Size(599, 138)
        Me.MitteilungenTextBox.MinimumSize = New System.Drawing.Size(599, 138)
        Me.MitteilungenTextBox.Multiline = true
        Me.MitteilungenTextBox.Name = "MitteilungenTextBox"
        Me.MitteilungenTextBox.ReadOnly = true
        Me.MitteilungenTextBox.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.MitteilungenTextBox.Size = New System.Drawing.Size(599, 138)
        Me.MitteilungenTextBox.TabIndex = 40
        Me.MitteilungenTextBox.Text = "Beispieltext"&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)&"huhu"
        '
        'LogCopyButton
        '
        Me.LogCopyButton.Enabled = false
        Me.LogCopyButton.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.LogCopyButton.Location = New System.Drawing.Point(309, 532)
        Me.LogCopyButton.Name = "LogCopyButton"
        Me.LogCopyButton.Size = New System.Drawing.Size(152, 23)
        Me.LogCopyButton.TabIndex = 41
        Me.LogCopyButton.Text = "Protokoll speichern"
        Me.LogCopyButton.UseVisualStyleBackColor = true
        '
        'AllesLösschenButton
        '
        Me.AllesLösschenButton.Enabled = false
        Me.AllesLösschenButton.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.AllesLösschenButton.Location = New System.Drawing.Point(156, 532)
        Me.AllesLösschenButton.Name = "AllesLösschenButton"
        Me.AllesLösschenButton.Size = New System.Drawing.Size(152, 23)
        Me.AllesLösschenButton.TabIndex = 42
        Me.AllesLösschenButton.Text = "Alles Lösschen / Neustart"
        Me.AllesLösschenButton.UseVisualStyleBackColor = true
        '
        'Import_Dialog
        '
        Me.AcceptButton = Me.ImportStartButton
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6!, 13!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(616, 557)
        Me.Controls.Add(Me.AllesLösschenButton)
        Me.Controls.Add(Me.LogCopyButton)
        Me.Controls.Add(Me.MitteilungenTextBox)
        Me.Controls.Add(Me.DateiTB)
        Me.Controls.Add(Me.DatenPositionenLabel)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.CodetypLabel)
        Me.Controls.Add(Me.TrennzeichenCB)
        Me.Controls.Add(Me.InfoLabel)
        Me.Controls.Add(Me.CodeTB)
        Me.Controls.Add(Me.ZeilenLabel)
        Me.Controls.Add(Me.ImportStartButton)
        Me.Controls.Add(Me.CodeCB)
        Me.Controls.Add(Me.CodeCheckBox)
        Me.Controls.Add(Me.NameCheckBox)
        Me.Controls.Add(Me.PinCheckBox)
        Me.Controls.Add(Me.NummerCheckBox)
        Me.Controls.Add(Me.ErsteZeileCheckBox)
        Me.Controls.Add(Me.NummerTB)
        Me.Controls.Add(Me.ErsteZeileTB)
        Me.Controls.Add(Me.NameTB)
        Me.Controls.Add(Me.PinTB)
        Me.Controls.Add(Me.ErsteZeileLabel)
        Me.Controls.Add(Me.TrennzeichenLabel)
        Me.Controls.Add(Me.ÖffnenButton)
        Me.Controls.Add(Me.QuelleLabel)
        Me.Controls.Add(Me.DateiTypCB)
        Me.Controls.Add(Me.ImportEndeButton)
        Me.Controls.Add(Me.DateiLabel)
        Me.Controls.Add(Me.DateiTypLabel)
        Me.Controls.Add(Me.ShapeContainer1)
        Me.KeyPreview = true
        Me.MaximizeBox = false
        Me.MaximumSize = New System.Drawing.Size(632, 596)
        Me.MinimizeBox = false
        Me.MinimumSize = New System.Drawing.Size(632, 596)
        Me.Name = "Import_Dialog"
        Me.ShowIcon = false
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Import-Dialog"
        Me.TopMost = true
        CType(Me.FileSystemWatcher1,System.ComponentModel.ISupportInitialize).EndInit
        Me.ResumeLayout(false)
        Me.PerformLayout

End Sub
    Friend WithEvents DateiTypLabel As System.Windows.Forms.Label
    Friend WithEvents DateiLabel As System.Windows.Forms.Label
    Friend WithEvents ÖffnenButton As System.Windows.Forms.Button
    Friend WithEvents ImportEndeButton As System.Windows.Forms.Button
    Friend WithEvents QuelleLabel As System.Windows.Forms.Label
End Class
