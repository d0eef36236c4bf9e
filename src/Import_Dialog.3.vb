' Handles the import dialog's own controls and how control returns to the main calculator window
' when the dialog closes. Picking a file type in DateiTypCB drives one handler. That handler
' resets the calculator's column choices, greys out every input, and then re-enables only the
' controls that type needs. ImportDurchlaufen decides whether that handler replaces the message
' box text. DateiTypComboBox_DropDownClosed rebuilds the type list whenever its text is empty, and
' the delete button relies on this to return the dialog to its start state. Closing the form
' clears and recolours the calculator's fields, restores its lists and settings, and arranges
' CodeRechner and Liste on screen depending on how many rows the list holds.
Imports System.IO
Imports Microsoft.VisualBasic.ControlChars

Partial Public Class Import_Dialog
    Inherits System.Windows.Forms.Form

#Region "FormClosing"
    ''' <summary>
    ''' Runs on every close and undoes the import's effect on CodeRechner: its fields are emptied
    ''' and recoloured, its reader and code lists are refilled with the standard choices, and its
    ''' menus are enabled again before the windows are placed.
    ''' </summary>
    Private Sub Me_FormClosing() Handles Me.FormClosing

        CodeRechner.TextBoxNr.Text = ""
        CodeRechner.TextBoxName.Text = ""
        CodeRechner.TextBoxPin.Text = ""
        CodeRechner.TextBoxEingabe.Text = ""
        CodeRechner.TextBoxH10.Text = ""
        CodeRechner.TextBoxIK2x.Text = ""
        CodeRechner.TextBoxIK3x.Text = ""
        CodeRechner.TextBoxZKx.Text = ""
        CodeRechner.TextBoxIK2n.Text = ""
        CodeRechner.TextBoxIK3n.Text = ""
        CodeRechner.TextBoxZKn.Text = ""
        CodeRechner.TextBoxZXUA.Text = ""
        CodeRechner.TextBoxH8.Text = ""
        CodeRechner.TextBoxHTS.Text = ""
        CodeRechner.TextBoxDorma.Text = ""
        CodeRechner.TextBoxW34.Text = ""
        CodeRechner.TextBoxW32.Text = ""
        CodeRechner.TextBoxW26.Text = ""
        CodeRechner.TextBoxTM.Text = ""
        CodeRechner.TextBoxSV_SI.Text = ""
        CodeRechner.TextBoxMSB.Text = ""
        CodeRechner.TextBoxLSB.Text = ""
        CodeRechner.TextBoxISMC.Text = ""
        CodeRechner.TextBoxMSBMD.Text = ""
        CodeRechner.TextBoxLSBMD.Text = ""
        CodeRechner.TextBoxISMD.Text = ""

        'Standart-Farben für die Eingabe-Boxen
        CodeRechner.ComboBox1Leser.ForeColor = SystemColors.WindowText
        CodeRechner.ComboBox2Code.ForeColor = SystemColors.WindowText
        CodeRechner.TextBoxNr.ForeColor = SystemColors.WindowText
        CodeRechner.TextBoxName.ForeColor = SystemColors.WindowText
        CodeRechner.TextBoxPin.ForeColor = SystemColors.WindowText
        CodeRechner.TextBoxEingabe.ForeColor = SystemColors.WindowText
        CodeRechner.TextBoxH10.ForeColor = SystemColors.WindowText
        CodeRechner.TextBoxIK2x.ForeColor = SystemColors.WindowText
        CodeRechner.TextBoxIK3x.ForeColor = SystemColors.WindowText
        CodeRechner.TextBoxZKx.ForeColor = SystemColors.WindowText
        CodeRechner.TextBoxIK2n.ForeColor = SystemColors.WindowText
        CodeRechner.TextBoxIK3n.ForeColor = SystemColors.WindowText
        CodeRechner.TextBoxZKn.ForeColor = SystemColors.WindowText
        CodeRechner.TextBoxZXUA.ForeColor = SystemColors.WindowText
        CodeRechner.TextBoxH8.ForeColor = SystemColors.WindowText
        CodeRechner.TextBoxHTS.ForeColor = SystemColors.WindowText
        CodeRechner.TextBoxDorma.ForeColor = SystemColors.WindowText
        CodeRechner.TextBoxW34.ForeColor = SystemColors.WindowText
        CodeRechner.TextBoxW32.ForeColor = SystemColors.WindowText
        CodeRechner.TextBoxW26.ForeColor = SystemColors.WindowText
        CodeRechner.TextBoxTM.ForeColor = SystemColors.WindowText
        CodeRechner.TextBoxSV_SI.ForeColor = SystemColors.WindowText
        CodeRechner.TextBoxMSB.ForeColor = SystemColors.WindowText
        CodeRechner.TextBoxLSB.ForeColor = SystemColors.WindowText
        CodeRechner.TextBoxISMC.ForeColor = SystemColors.WindowText
        CodeRechner.TextBoxMSBMD.ForeColor = SystemColors.WindowText
        CodeRechner.TextBoxLSBMD.ForeColor = SystemColors.WindowText
        CodeRechner.TextBoxISMD.ForeColor = SystemColors.WindowText
        CodeRechner.TextBoxEingabe.ForeColor = SystemColors.WindowText

        'Hintergrundfarben des Eingabefeldes wieder einstellen
        CodeRechner.TextBoxEingabe.Show()
        CodeRechner.TextBoxEingabe.ResetText()
        CodeRechner.TextBoxEingabe.BackColor = SystemColors.ButtonHighlight
        ' The reader list is emptied and refilled before Standard_Format is picked, and its
        ' SelectedIndexChanged handler is then called directly. ComboBox2Code_DropDown runs before
        ' Standard_Typ is selected, so whatever that handler loads into the code list is in place
        ' when the selection is made.
        CodeRechner.ComboBox1Leser.Items.Clear()
        CodeRechner.ComboBox1Leser_ItemAdd()
        CodeRechner.ComboBox1Leser.SelectedItem = Standard_Format
        CodeRechner.ComboBox1Leser_SelectedIndexChanged()
        CodeRechner.ComboBox2Code_DropDown()
        CodeRechner.ComboBox2Code.SelectedItem = Standard_Typ
        CodeRechner.Farben_AusgabeTexte2()

        My.Settings.Dublettenalarm = DuplettenalarmStatus
        CodeRechner.BT_Pin.Text = PinGeneratorStatus

        'Menuleiste wieder einblenden, Fenster anzeigen, Timer für die Suche anhalten und Counter einblenden
        CodeRechner.CodeRechnerMI.Enabled = True
        CodeRechner.ListeEinblendenMI.Enabled = True
        CodeRechner.EinstellungenMI.Enabled = True
        CodeRechner.ShowInTaskbar = True
        ' Mono recreates the controls in reverse stacking order here, so TextBoxDummi covered the
        ' input field and the text box the PIN digits' arrows; bringing each to the front from the
        ' last to the first restores the order.
        For Each Element As Control In CodeRechner.NumericUpDownGen.Controls.Cast(Of Control)().Concat(CodeRechner.Controls.Cast(Of Control)()).Reverse().ToList() : Element.BringToFront() : Next
        Liste.ShowInTaskbar = True
        CodeRechner.Timer1.Enabled = False
        CodeRechner.Counter.Visible = True
        ' The calculator stays disabled while the windows are moved and sized. It is enabled again
        ' just before focus is set, since a disabled form cannot give focus to its text box.
        CodeRechner.Enabled = False
        CodeRechner.WindowState = FormWindowState.Normal
        ' With more than one row in the list, the two windows are laid side by side. Liste takes
        ' the calculator's height and the rest of the working area's width, e.g. 1920 minus a
        ' 600-pixel calculator leaves 1320. Liste is placed right of the calculator less
        ' ListeXdiff, while the calculator moves left by CodeRechnerXdiff.
        If Liste.TabelleListe.Rows.Count > 1 Then
            Liste.WindowState = FormWindowState.Normal
            Liste.Height = CodeRechner.Height
            Liste.Width = My.Computer.Screen.WorkingArea.Width - CodeRechner.Width
            Liste.Location = New Point(CodeRechner.Size.Width - CodeRechner.ListeXdiff, 0)
            Liste.BringToFront()
            Liste.Enabled = True
            CodeRechner.Location = New Point(-CodeRechner.CodeRechnerXdiff, 0)
        Else
            ' Mono ignores Close on a disabled form; ExternImport disabled the list.
            Liste.Enabled = True
            Liste.Close()
            ' Centres the calculator in the working area. The divisions yield Doubles that are
            ' converted to Integer with banker's rounding, e.g. a width of 1920 and a form width
            ' of 601 give 960 − 300.5 = 659.5, which becomes 660.
            CodeRechner.Location = New Point(My.Computer.Screen.WorkingArea.Width / 2 - CodeRechner.Width / 2, My.Computer.Screen.WorkingArea.Height / 2 - CodeRechner.Height / 2)
        End If

        CodeRechner.Enabled = True
        CodeRechner.BringToFront()
        CodeRechner.TextBoxEingabe.Focus()

    End Sub
#End Region

#Region "Mitteilungslog kopieren"
    ''' <summary>
    ''' Saves the message log as a text file the user chooses, framed by a header line with
    ''' StartTime and a footer line with EndTime. Cancelling the dialog writes nothing.
    ''' </summary>
    Private Sub LogCopyButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles LogCopyButton.Click
        'Es wird ein Datei-Dialog geöffnet
        Liste.FileName = DateiNameLog
        Liste.SaveFileDialog.DefaultExt = "txt"
        Liste.SaveFileDialog.RestoreDirectory = True
        Liste.SaveFileDialog.AddExtension = False 'Dateiendung wird nicht automatisch angehängt
        Liste.SaveFileDialog.Filter = OFD_Filter4
        Liste.SaveFileDialog.FilterIndex = 1
        Liste.SaveFileDialog.InitialDirectory = System.Environment.GetFolderPath(Environment.SpecialFolder.DesktopDirectory)
        Liste.SaveFileDialog.FileName = Liste.FileName
        If (Liste.SaveFileDialog.ShowDialog() = System.Windows.Forms.DialogResult.OK) Then

            ' The chosen folder and name are written back to the dialog, though InitialDirectory
            ' is set to the desktop again at the start of each click.
            Dim fi As FileInfo = New FileInfo(Liste.SaveFileDialog.FileName)
            Liste.SaveFileDialog.InitialDirectory = fi.DirectoryName
            Liste.SaveFileDialog.FileName = fi.Name

            Dim TrennerFlip, TrennerFlipX As String

            'Es wird logisch abgefragt, ob der Dateipfad mit einem "\" endet. Wenn nicht, wird der definierte, logische Trenner "\" angehängt.
            TrennerFlip = "\"
            ' Reversing the directory name puts its last character first, so Mid(…, 1, 1) tests
            ' whether the path ends in a backslash. A folder such as C:\Logs gets one appended,
            ' while a drive root such as C:\, whose DirectoryName already ends in one, gets none,
            ' so the joined path never has a doubled separator.
            TrennerFlipX = StrReverse(fi.DirectoryName)
            If Mid(TrennerFlipX, 1, 1) = "\" Then
                TrennerFlip = ""
            End If

            Dim Mitteilung As String = MitteilungenTextBox.Text
            ' Append is False, so an existing file of that name is overwritten, and the text is
            ' written with Encoding.Default.
            Dim tw As TextWriter = New StreamWriter(fi.DirectoryName + TrennerFlip + fi.Name, False, System.Text.Encoding.Default)
            tw.WriteLine(ProtokollStart + StartTime + " Uhr")
            tw.WriteLine(Mitteilung)
            tw.WriteLine(ProtokollEnde + EndTime + ProtokollUhr)
            tw.WriteLine("") 'Sicherheitshalber eine weitere, leere Zeile hinzufügen
            tw.Close()
        End If
    End Sub
#End Region

#Region "Liste löschen"
    ''' <summary>
    ''' Empties the imported list and resets the dialog to its start state. The list window is
    ''' hidden, the calculator's reader and code lists and the column text boxes are cleared, and
    ''' the error and warning counters go back to zero before the list itself is cleared.
    ''' </summary>
    Private Sub AllesLösschenButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles AllesLösschenButton.Click
        Liste.WindowState = FormWindowState.Minimized 'Liste ausblenden
        Liste.ShowInTaskbar = False
        CodeRechner.ComboBox1Leser.Items.Clear()
        CodeRechner.ComboBox2Code.Items.Clear()
        PinTB.Text = ""
        NameTB.Text = ""
        NummerTB.Text = ""
        ImportErrorAufgetreten = 0
        ImportErrorZaehler = 0
        ImportWarnungAufgetreten = 0
        ImportWarnungZähler = 0
        Liste.AllesLöschenToolStripMenuItem_Click()

        'Schalter wieder in Grundstellung bringen:
        '-----------------------------------------
        DateiTypCB.Items.Clear()
        DateiTypCB.Text = ""
        DateiTypCB.Enabled = True

        DateiTypComboBox_DropDownClosed()

        AllesLösschenButton.Enabled = False
        LogCopyButton.Enabled = False
        ' Set last, so the greeting stands whatever the type handler wrote while the list was
        ' rebuilt.
        MitteilungenTextBox.Text = Begruessung1 'Begrüßung in log ausgeben
    End Sub
#End Region

#Region "CodeRechner löschen"
    ''' <summary>
    ''' Brings the calculator's column checkboxes back to their default, with only the running
    ''' number checked, and mirrors each state in My.Settings as 1 or 0. Save persists the values,
    ''' so the default survives a restart. It is called at the start of every file type change.
    ''' </summary>
    Private Sub CodeRechner_Bereinigen()
        'Einstellung der CheckBoxen für die Löschung wieder auf Standard bringen ("Laufende Nummer" sichtbar / alle anderen unsichtbar)
        CodeRechner.CBLfdNr.CheckState = CheckState.Checked
        My.Settings.Lfd = 1

        CodeRechner.CBNrX.CheckState = CheckState.Unchecked
        My.Settings.Nr = 0

        CodeRechner.CBNameX.CheckState = CheckState.Unchecked
        My.Settings.Name = 0

        CodeRechner.CBPinX.CheckState = CheckState.Unchecked
        My.Settings.PinX = 0

        CodeRechner.CBH10.CheckState = CheckState.Unchecked
        My.Settings.Hex10 = 0

        CodeRechner.CBIK2x.CheckState = CheckState.Unchecked
        My.Settings.IK2_10 = 0
        CodeRechner.CBIK2n.CheckState = CheckState.Unchecked
        My.Settings.IK2 = 0

        CodeRechner.CBIK3x.CheckState = CheckState.Unchecked
        My.Settings.IK3_10 = 0
        CodeRechner.CBIK3n.CheckState = CheckState.Unchecked
        My.Settings.IK3 = 0

        CodeRechner.CBZKx.CheckState = CheckState.Unchecked
        My.Settings.ZK_16 = 0
        CodeRechner.CBZKn.CheckState = CheckState.Unchecked
        My.Settings.ZK = 0

        CodeRechner.CBZXUA.CheckState = CheckState.Unchecked
        My.Settings.ZXUA = 0

        CodeRechner.CBH8.CheckState = CheckState.Unchecked
        My.Settings.Hex8 = 0

        CodeRechner.CBHTS.CheckState = CheckState.Unchecked
        My.Settings.HTS = 0

        CodeRechner.CBDorma.CheckState = CheckState.Unchecked
        My.Settings.Dorma = 0
        CodeRechner.CBW34.CheckState = CheckState.Unchecked
        My.Settings.W34 = 0
        CodeRechner.CBW32.CheckState = CheckState.Unchecked
        My.Settings.W32 = 0
        CodeRechner.CBW26.CheckState = CheckState.Unchecked
        My.Settings.W26 = 0

        CodeRechner.CBTM.CheckState = CheckState.Unchecked
        My.Settings.TM = 0

        CodeRechner.CBSV_SI.CheckState = CheckState.Unchecked
        My.Settings.SV_SI = 0

        CodeRechner.CBMSB.CheckState = CheckState.Unchecked
        My.Settings.MSBMC = 0
        CodeRechner.CBLSB.CheckState = CheckState.Unchecked
        My.Settings.LSBMC = 0
        CodeRechner.CBISMC.CheckState = CheckState.Unchecked
        My.Settings.ISMC = 0

        CodeRechner.CBMSBMD.CheckState = CheckState.Unchecked
        My.Settings.MSBMD = 0

        CodeRechner.CBLSBMD.CheckState = CheckState.Unchecked
        My.Settings.LSBMD = 0

        CodeRechner.CBISMD.CheckState = CheckState.Unchecked
        My.Settings.ISMD = 0

        My.Settings.Save()

    End Sub
#End Region

#Region "Import Dialog"
    ''' <summary>
    ''' Refills the separator list in a fixed order, so the indexes chosen below match positions 0
    ''' to 5; the seventh entry, TZ7, is never selected here. TAB and Space are stored in the
    ''' settings as those literal words rather than through TZ constants. If the stored separator
    ''' matches none of the tests, no index is assigned.
    ''' </summary>
    Private Sub Trennzeichen_Laden()
        TrennzeichenCB.Items.Clear()
        TrennzeichenCB.Items.Add(TZ1Text)
        TrennzeichenCB.Items.Add(TZ2Text)
        TrennzeichenCB.Items.Add(TZ3Text)
        TrennzeichenCB.Items.Add(TZ4Text)
        TrennzeichenCB.Items.Add(TZ5Text)
        TrennzeichenCB.Items.Add(TZ6Text)
        TrennzeichenCB.Items.Add(TZ7)

        If My.Settings.CSV_Trenner = TZ1 Then TrennzeichenCB.SelectedIndex = 0
        If My.Settings.CSV_Trenner = TZ2 Then TrennzeichenCB.SelectedIndex = 1
        If My.Settings.CSV_Trenner = TZ3 Then TrennzeichenCB.SelectedIndex = 2
        If My.Settings.CSV_Trenner = "TAB" Then TrennzeichenCB.SelectedIndex = 3
        If My.Settings.CSV_Trenner = "Space" Then TrennzeichenCB.SelectedIndex = 4
        If My.Settings.CSV_Trenner = TZ6 Then TrennzeichenCB.SelectedIndex = 5

    End Sub
#End Region

    ''' <summary>
    ''' Despite its name, this handler is wired to KeyUp, so F1 opens the calculator's help when the
    ''' key is released.
    ''' </summary>
    Public Sub Form_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyUp
        If e.KeyCode = Keys.F1 Then
            CodeRechner.HilfeToolStripMenuItem_Click()
        End If

    End Sub

#Region "Beim Auswahlliste: anklicken"
    ''' <summary>
    ''' Opens the list on a single click and clears ImportDurchlaufen, which lets the type handler
    ''' write its explanatory text into the message box again.
    ''' </summary>
    Private Sub DateiTypComboBox_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles DateiTypCB.Click
        DateiTypCB.DroppedDown = True
        ImportDurchlaufen = 0
    End Sub
#End Region

#Region "Wenn Auswahlliste ausgeklappt wird"
    ''' <summary>
    ''' When the list is opened while the gray placeholder is shown, the placeholder is removed so
    ''' it cannot be picked as a type.
    ''' </summary>
    Private Sub DateiTypComboBox_DropDown(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles DateiTypCB.DropDown
        'Kopfzeile aus Listauswahl herausnehmen, sobald der Anwender mit einer Dateneingabe beginnt 
        If DateiTypCB.Text = StartText Then
            DateiTypCB.Items.Remove(StartText)
            DateiTypCB.ForeColor = SystemColors.WindowText
        End If
    End Sub
#End Region

#Region "Bereinigung, wenn keine aktive Listauswahl besteht"
    ''' <summary>
    ''' Rebuilds the type list only when nothing is selected. Selecting index 0 shows the
    ''' placeholder in gray and, because the index changes from none to 0, raises
    ''' SelectedIndexChanged and so runs the type handler.
    ''' </summary>
    Public Sub DateiTypComboBox_DropDownClosed() Handles DateiTypCB.DropDownClosed
        If DateiTypCB.Text = "" Then
            DateiTypCB.Items.Clear()
            DateiTypCB.ForeColor = SystemColors.GrayText
            DateiTypCB.Items.Add(StartText)

            ' The Excel entry is added only when xlIsInst is set, so it shifts every later entry
            ' by one; the handlers therefore compare the selected item, not its index. StartText
            ' holds index 0 until DateiTypComboBox_DropDown removes it.
            If CodeRechner.xlIsInst Then
                DateiTypCB.Items.Add(excel)
            End If

            DateiTypCB.Items.Add(csv)
            DateiTypCB.Items.Add(txt)
            DateiTypCB.Items.Add(winfem)
            DateiTypCB.Items.Add(winfemZwA)
            DateiTypCB.SelectedIndex = 0
        End If
    End Sub
#End Region

#Region "Wenn der Anwender die Listauswahl verläßt"
    ''' <summary>
    ''' Leaving the type list with an empty text puts the placeholder back; with a selection in
    ''' place, it does nothing.
    ''' </summary>
    Private Sub DateiTypComboBox_LostFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles DateiTypCB.LostFocus
        DateiTypComboBox_DropDownClosed()
    End Sub
#End Region

#Region "Wenn der Anwender eine Auswahl trifft"
    ' Mono raises no TextChanged when the selection of a DropDownList changes, so SelectedIndexChanged runs it too.
    Private Sub DateiTypComboBox_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles DateiTypCB.TextChanged, DateiTypCB.SelectedIndexChanged

        ' Every change, including the one raised by rebuilding the list, first resets the
        ' calculator's column choices and clears the clipboard. Because both events are handled,
        ' one selection can run this body twice, and each run starts by greying out every input
        ' again.
        CodeRechner_Bereinigen()
        Clipboard.Clear()

        ' Message text is replaced only while ImportDurchlaufen is 0; any other value leaves the
        ' current log in place.
        If ImportDurchlaufen = 0 Then
            ' File types are compared with Is, by object reference, so they match only the very
            ' objects added in DateiTypComboBox_DropDownClosed. The placeholder is compared by
            ' value with =.
            If DateiTypCB.Text = StartText Or DateiTypCB.SelectedItem Is txt Then
                MitteilungenTextBox.Text = DialogText0_1 + Chr(13) + Chr(10) + Chr(13) + Chr(10) + DialogText5_1
            Else
                MitteilungenTextBox.Text = DialogText0_1
            End If

            ' For Excel this replaces the text set just above.
            If DateiTypCB.SelectedItem Is excel Then
                MitteilungenTextBox.Text = DialogText0_1 + Chr(13) + Chr(10) + Chr(13) + Chr(10) + DialogText0_2
            End If
        End If

        Trennzeichen_Laden()

        'Felder ausgrauen
        CodeCB.DropDownStyle = ComboBoxStyle.DropDownList

        ErsteZeileCheckBox.Enabled = False
        ErsteZeileTB.Enabled = False
        ErsteZeileTB.Text = ""
        NummerTB.Enabled = False
        NameTB.Enabled = False
        PinTB.Enabled = False
        CodeCheckBox.Enabled = False
        CodeTB.Enabled = False
        CodeTB.Text = ""

        ErsteZeileCheckBox.CheckState = CheckState.Unchecked
        CodeCheckBox.CheckState = CheckState.Unchecked
        NummerCheckBox.CheckState = CheckState.Unchecked
        NameCheckBox.CheckState = CheckState.Unchecked
        PinCheckBox.CheckState = CheckState.Unchecked

        NummerCheckBox.Enabled = False
        NameCheckBox.Enabled = False
        PinCheckBox.Enabled = False

        ImportStartButton.Enabled = False

        DateiTB.ForeColor = SystemColors.GrayText
        DateiTB.Text = DateiText

        TrennzeichenCB.Enabled = False

        CodeCB.Enabled = False
        CodeCB.BackColor = SystemColors.Control

        ' An empty type text still fills CodeCB with the full code list, though the box stays
        ' disabled.
        If DateiTypCB.Text = "" Then
            CodeCB.Items.Clear()
            CodeCB_DropDownItemAdd_All()
        End If

        ' Excel, CSV and text files all enable the file box and the open button and offer every
        ' code type.
        If DateiTypCB.SelectedItem Is excel Or DateiTypCB.SelectedItem Is csv Or DateiTypCB.SelectedItem Is txt Then
            DateiTB.Enabled = True
            DateiTB.BackColor = SystemColors.Window
            ÖffnenButton.Enabled = True

            DateiTypCB.ForeColor = SystemColors.WindowText
            CodeCB.Items.Clear()
            CodeCB_DropDownItemAdd_All()
        End If

        ' The placeholder and the Winfem clipboard both disable file selection. Only the clipboard
        ' goes on to enable the code list and the column checkboxes.
        If DateiTypCB.Text = StartText Or DateiTypCB.SelectedItem Is winfemZwA Then 'Winfem ZwA
            DateiTB.Enabled = False
            DateiTB.BackColor = SystemColors.Control
            ÖffnenButton.Enabled = False

            If DateiTypCB.Text = StartText Then
                DateiTypCB.ForeColor = SystemColors.GrayText
                CodeCheckBox.CheckState = CheckState.Unchecked
                ImportStartButton.Enabled = False

                NummerCheckBox.Enabled = False
                NameCheckBox.Enabled = False
                PinCheckBox.Enabled = False

                If ImportDurchlaufen = 0 Then
                    MitteilungenTextBox.Text = Begruessung1
                End If
            Else

                ' The clipboard import needs no file. It enables the code list with the Winfem
                ' clipboard codes, checks the code checkbox, and enables the column checkboxes and
                ' the start button.
                CodeCB.Items.Clear()
                CodeCB.DropDownStyle = ComboBoxStyle.DropDownList
                CodeCB.Enabled = True
                CodeCB.BackColor = SystemColors.Window
                CodeCB_DropDownItemAdd_Winfem_ZWA()

                DateiTypCB.ForeColor = SystemColors.WindowText
                CodeCheckBox.CheckState = CheckState.Checked
                CodeTB.Enabled = False
                NameCheckBox.Enabled = True
                PinCheckBox.Enabled = True

                ImportStartButton.Enabled = True
                NummerCheckBox.Enabled = True

                If ImportDurchlaufen = 0 Then
                    MitteilungenTextBox.Text = WinfemZwA_Text _
                        + Chr(13) + Chr(10) + Chr(13) + Chr(10) + DialogText9
                End If

            End If

        End If

        ' Only the Winfem file keeps the reader and code boxes of the main window filled. Every
        ' other type clears them.
        If DateiTypCB.SelectedItem Is winfem Then 'Winfem ZwA Codetyp
            ' The Winfem file enables file selection but keeps the code list disabled while
            ' filling it with all codes.
            CodeCB.Items.Clear()
            CodeCB.DropDownStyle = ComboBoxStyle.DropDownList
            CodeCB.Enabled = False
            CodeCB.BackColor = SystemColors.Control
            CodeCB.Items.Clear()
            CodeCB_DropDownItemAdd_All()

            DateiTB.Enabled = True
            DateiTB.BackColor = SystemColors.Window
            ÖffnenButton.Enabled = True
        Else
            '------------------Hier sind die Boxen, die in Datei geladen werden, resetet, da ich sonst nicht auf Winfem als Datei Import umschalten kann
            CodeRechner.ComboBox1Leser.Items.Clear()
            CodeRechner.ComboBox2Code.Items.Clear()
        End If

    End Sub
#End Region

#Region "Wenn die Dateiauswahl verlassen wird"
    ''' <summary>
    ''' Restores the gray placeholder when the box is left empty, so the box never shows as blank.
    ''' </summary>
    Sub DateiTB_LostFocus() Handles DateiTB.LostFocus
        If DateiTB.Text = "" Then
            DateiTB.ForeColor = SystemColors.GrayText
            DateiTB.Text = DateiText
        End If
    End Sub
#End Region

#Region "Wenn die Dateiauswahl angeklickt wird"
    ''' <summary>
    ''' A single click opens the file dialog only while the placeholder is showing; once a path is
    ''' in the box, a click just places the cursor.
    ''' </summary>
    Sub DateiTB_Click() Handles DateiTB.Click
        If DateiTB.Text = DateiText Then
            ÖffnenButton_Click()
        End If
    End Sub
#End Region

#Region "Wenn die Dateiauswahl doppelt angeklickt wird"
    ''' <summary>
    ''' A double click always opens the file dialog, also to replace a path already chosen.
    ''' </summary>
    Sub DateiTB_DoubleClick() Handles DateiTB.DoubleClick
        ÖffnenButton_Click()
    End Sub
#End Region

#Region "Tooltip für Dateieinstellung im Import"
    ''' <summary>
    ''' The tooltip repeats the full text, so a long path cut off by the box width can still be
    ''' read.
    ''' </summary>
    Private Sub DateiTB_TextChanged() Handles DateiTB.TextChanged
        ToolTip1.SetToolTip(DateiTB, DateiTB.Text)
    End Sub
#End Region

End Class
