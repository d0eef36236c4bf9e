' Prepares the import form by resetting the main calculator window. On load it first stores that
' window's selected reader format, code type, duplicate-alarm setting and PIN button text, then
' clears its lists, combo boxes and input and result fields, and finally resets this form's own
' controls to their starting state. The form loads minimized and is restored, centered and brought
' forward only once shown, while the end button simply closes it.
Partial Public Class Import_Dialog
    Inherits System.Windows.Forms.Form

    Private Sub Me_Load() Handles MyBase.Load

        ' Stays minimized while the reset below runs; Me_Shown switches it back to the normal
        ' state.
        Me.WindowState = FormWindowState.Minimized

        ' Read before the combo boxes are emptied further down, since after Items.Clear the
        ' previous selections would no longer be available.
        Standard_Format = CodeRechner.ComboBox1Leser.SelectedItem
        Standard_Typ = CodeRechner.ComboBox2Code.SelectedItem

        DuplettenalarmStatus = My.Settings.Dublettenalarm
        PinGeneratorStatus = CodeRechner.BT_Pin.Text

        'Form auf alten Zustand zurücksetzen: 
        CodeRechner_Bereinigen()
        CodeRechner.Liste_Reorganisieren()
        CodeRechner.Liste_Kopfzeile()

        CodeRechner.ComboBox1Leser.Items.Clear()
        CodeRechner.ComboBox2Code.Items.Clear()

        CodeRechner.TextBoxNr.Text = "" 'Grunddaten ausblenden
        CodeRechner.TextBoxName.Text = ""
        CodeRechner.TextBoxPin.Text = ""

        CodeRechner.TextBoxEingabe.Text = ""
        CodeRechner.TextBoxH10.Text = ""
        CodeRechner.TextBoxIK2x.Text = "" '1(-2.)
        CodeRechner.TextBoxIK3x.Text = "" '1(*2.)
        CodeRechner.TextBoxZKx.Text = ""
        CodeRechner.TextBoxIK2n.Text = "" 'Langbahncode
        CodeRechner.TextBoxIK3n.Text = ""
        CodeRechner.TextBoxZKn.Text = ""
        CodeRechner.TextBoxZXUA.Text = ""
        CodeRechner.TextBoxH8.Text = ""
        CodeRechner.TextBoxHTS.Text = ""

        CodeRechner.TextBoxDorma.Text = "" 'Endresultate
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

        LogCopyButton.Enabled = False
        ImportStartButton.Enabled = False
        ImportStartButton.Text = StartButton_Text1

        DateiTypCB.Items.Clear()
        DateiTypCB.ForeColor = SystemColors.GrayText
        DateiTypCB.Items.Add(StartText)
        ' Because the Excel entry is optional, the list positions of all entries after the
        ' placeholder shift by one depending on whether it is present.
        If CodeRechner.xlIsInst = True Then DateiTypCB.Items.Add(excel) 'Excel Modul wenn verfügbar
        DateiTypCB.Items.Add(csv)
        DateiTypCB.Items.Add(txt)
        DateiTypCB.Items.Add(winfem)
        DateiTypCB.Items.Add(winfemZwA)
        DateiTypCB.SelectedIndex = 0
        ' The handler is called directly so its logic runs for the placeholder selection just as
        ' if the user had closed the list.
        Call DateiTypComboBox_DropDownClosed()


        Call Trennzeichen_Laden()

        ErsteZeileTB.Text = ""
        CodeTB.Text = ""
        TrennzeichenCB.Enabled = False 'Erst Aktivieren wenn eine Datei geschitzt wurde.
        DateiTB.ForeColor = SystemColors.GrayText
        DateiTB.Text = DateiText
        MitteilungenTextBox.Text = Begruessung1

    End Sub

    Private Sub Me_Shown() Handles Me.Shown

        Me.WindowState = FormWindowState.Normal
        Me.TopMost = True 'Muss 1*hier und 1* im Designer sein!!!
        Me.CenterToScreen()
        Me.TopMost = False 'für Gesecheiten mit anderen Fenstern!!
        Me.BringToFront()
        Me.Focus()

    End Sub

    Private Sub ImportEndeButton_Click(sender As Object, e As EventArgs) Handles ImportEndeButton.Click
        Me.Close()
    End Sub

End Class
