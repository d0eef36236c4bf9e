Option Explicit On
Option Strict Off
Imports System.Math
Imports System.Management


Partial Public Class CodeRechner
    Inherits System.Windows.Forms.Form

#Region "TRANSPONDER-CODIERUNG"
    'MIFARE-Classic
    'MIFARE-Desfire
    'Leserausgaben
    Public Sub ButtonRechnen_Click() Handles ButtonRechnen.Click
    End Sub
#End Region

#Region "Formular Schließen"
    ''' <summary>
    ''' * Beenden des Programms
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    Public Sub CodeRechner_FormClosing(sender As Object, e As FormClosingEventArgs) Handles Me.FormClosing
        ' Any runtime error in this handler jumps to L2, which ends the application without
        ' asking. A failure while saving settings therefore never blocks closing.
        On Error GoTo L2
        ' Settings are saved before any prompt, so they are kept even when the user cancels the
        ' close.
        Settings.Close()              'Einstellungen übernehmen und anwenden
        My.Settings.Save()            'Einstellungen Speichern
        Eistellungen_speichern()      'Einstellungen Speichern
        ' The tray menu and timer1Mode stay off while the prompt is open. Both are switched back
        ' on when the close is cancelled.
        NotifyIconMenuStrip.Enabled = False
        timer1Mode = False
        Dim rowliste As Integer = Liste.TabelleListe.RowCount
        Titel = "Programm beenden"
        Typ = 17 + 272
        ' There is no prompt when VMInst is set, or when Allgemeine_Warnungen = 1 and the list is
        ' hidden or has at most one row. With warnings = 1 and more rows, the prompt at L0 is
        ' shown. With any other warning value, a hidden list gives the short prompt and a visible
        ' list falls through to L0.
        If VMInst Then GoTo L1
        If My.Settings.Allgemeine_Warnungen = 1 And Liste.Visible = False Then GoTo L1
        If My.Settings.Allgemeine_Warnungen = 1 And Liste.Visible = True And rowliste <= 1 Then GoTo L1
        If My.Settings.Allgemeine_Warnungen = 1 And Liste.Visible = True And rowliste > 1 Then GoTo L0
        If Liste.Visible = False Then
            ' Titel, Meldung and Typ are set as fields before MSG_Box is called, and Schaltfläche
            ' is read after it.
            Meldung = "Zwischenablage löschen und das Programm beenden?"
            MSG_Box()
            ' Schaltfläche 2 cancels the close. Any other value reaches L3 without setting
            ' e.Cancel, so the close goes ahead.
            If Schaltfläche = 2 Then
                e.Cancel = True
                NotifyIconMenuStrip.Enabled = True
                timer1Mode = True
            End If
            GoTo L3
        End If

L0:
1000:
        Meldung = "Zwischenablage löschen, alle Fenster schließen und das Programm beenden?"
        MSG_Box()
        If Schaltfläche = 2 Then
            e.Cancel = True
            NotifyIconMenuStrip.Enabled = True
            timer1Mode = True
        End If
        GoTo L3
' Labels fall through: L1 continues into L2 and L3, so hiding the tray icon is always followed by
' Application.Exit. Only GoTo L3 skips the exit.
L1:
1500:
        NotifyIcon.Visible = False
L2:
1800:
        timer1Mode = False
        Application.Exit()
L3:
2000:
        timer1Mode = True
    End Sub
#End Region

#Region "Leser"
    ''' <summary>
    ''' * Leser Eintragen 1
    ''' </summary>
    Public Sub ComboBox1Leser_ItemAdd()
        ComboBox1Leser.Items.Add(LUNI)
        ComboBox1Leser.Items.Add(LMC)
        ComboBox1Leser.Items.Add(LMD)
    End Sub

    ''' <summary>
    ''' * Nach der Leserwahl
    ''' </summary>
    Public Sub ComboBox1Leser_SelectedIndexChanged()
        ' An out-of-range StandardEM falls back to hex10, index 0. The range check stops at 9, so
        ' SV_SI can never be the default format. StandardMC and StandardMD fall back to index 0 in
        ' the same way, with a range of 0 to 2.
        If My.Settings.StandardEM < 0 Then StandardEM = hex10
        If My.Settings.StandardEM > 9 Then StandardEM = hex10
        If My.Settings.StandardEM = 0 Then StandardEM = hex10
        If My.Settings.StandardEM = 1 Then StandardEM = IK2
        If My.Settings.StandardEM = 2 Then StandardEM = IK3IS
        If My.Settings.StandardEM = 3 Then StandardEM = ZKCodierung
        If My.Settings.StandardEM = 4 Then StandardEM = ZXUA
        If My.Settings.StandardEM = 5 Then StandardEM = HEX8
        If My.Settings.StandardEM = 6 Then StandardEM = HTS
        If My.Settings.StandardEM = 7 Then StandardEM = DormaXS
        If My.Settings.StandardEM = 8 Then StandardEM = Wiegand34
        If My.Settings.StandardEM = 9 Then StandardEM = Wiegand32
        If My.Settings.StandardMC < 0 Then StandardMC = MSB
        If My.Settings.StandardMC > 2 Then StandardMC = MSB
        If My.Settings.StandardMC = 0 Then StandardMC = MSB
        If My.Settings.StandardMC = 1 Then StandardMC = LSB
        If My.Settings.StandardMC = 2 Then StandardMC = ISMC
        If My.Settings.StandardMD < 0 Then StandardMD = MSBMD
        If My.Settings.StandardMD > 2 Then StandardMD = MSBMD
        If My.Settings.StandardMD = 0 Then StandardMD = MSBMD
        If My.Settings.StandardMD = 1 Then StandardMD = LSBMD
        If My.Settings.StandardMD = 2 Then StandardMD = ISMD

        ' After a reader change the code list holds only the default format. The full list is
        ' built in ComboBox2Code_DropDown.
        ComboBox2Code.Items.Clear()
        ComboBox2Code.Text = Nothing
        ' SelectedItem Is LMD compares references, so the reader items must be the very string
        ' objects added in ComboBox1Leser_ItemAdd. An equal string from elsewhere would match none
        ' of the three branches.
        If ComboBox1Leser.SelectedItem Is LMD Then
            ComboBox2Code.Items.Add(StandardMD)
            ComboBox2Code.SelectedIndex = 0
            Farben_AusgabeTexte1()
        End If
        If ComboBox1Leser.SelectedItem Is LMC Then
            ComboBox2Code.Items.Add(StandardMC)
            ComboBox2Code.SelectedIndex = 0
            Farben_AusgabeTexte1()
        End If

        ' LUNI uses Farben_AusgabeTexte3 because Farben_AusgabeTexte1 colours only the two MIFARE
        ' readers.
        If ComboBox1Leser.SelectedItem Is LUNI Then
            ComboBox2Code.Items.Add(StandardEM)
            ComboBox2Code.SelectedIndex = 0
            Farben_AusgabeTexte3()
        End If

        TextBoxEingabe.Text = Nothing
        TextBoxH10.Text = Nothing
        TextBoxIK2n.Text = Nothing
        TextBoxIK3n.Text = Nothing
        TextBoxZKn.Text = Nothing
        TextBoxIK2x.Text = Nothing
        TextBoxIK3x.Text = Nothing
        TextBoxZKx.Text = Nothing
        TextBoxZXUA.Text = Nothing
        TextBoxH8.Text = Nothing
        TextBoxHTS.Text = Nothing
        TextBoxDorma.Text = Nothing
        TextBoxW34.Text = Nothing
        TextBoxW32.Text = Nothing
        TextBoxW26.Text = Nothing
        TextBoxTM.Text = Nothing
        TextBoxMSB.Text = Nothing
        TextBoxLSB.Text = Nothing
        TextBoxISMC.Text = Nothing
        TextBoxMSBMD.Text = Nothing
        TextBoxLSBMD.Text = Nothing
        TextBoxISMD.Text = Nothing
        TextBoxSV_SI.Text = Nothing
        TextBoxEingabe.Focus()
        Timer1.Enabled = False
        TextBoxEingabe.ResetText()
        TextBoxEingabe.BackColor = SystemColors.ButtonHighlight
        Visible = True
    End Sub

    Private Sub ComboBox1Leser_DropDown(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Timer1.Enabled = False
    End Sub

    Private Sub ComboBox1Leser_DropDownClosed(ByVal sender As System.Object, ByVal e As System.EventArgs)
        ' Refills the code list for the newly chosen reader and keeps the current format if it
        ' exists there.
        ComboBox2Code_DropDown()
        ComboBox1Leser.AutoSize = True
        TextBoxEingabe.Focus()
        Timer1.Enabled = False
        TextBoxEingabe.BackColor = SystemColors.ButtonHighlight
    End Sub
#End Region

#Region "Code"
    ''' <summary>
    ''' * Codeauswahl
    ''' </summary>
    Public Sub ComboBox2Code_DropDown()
        Timer1.Enabled = False
        ' The selection is saved before Items.Clear, which drops it, and is restored below by
        ' string value. A value that is not in the new list leaves nothing selected.
        ComBox2Sel = ComboBox2Code.SelectedItem

        ComboBox2Code.Items.Clear()
        ComboBox2Code.Text = Nothing

        If ComboBox1Leser.SelectedItem Is LMD Then
            Farben_AusgabeTexte1()
            ComboBox2Code.Items.Add(MSBMD)
            ComboBox2Code.Items.Add(LSBMD)
            ComboBox2Code.Items.Add(ISMD)

            If ComBox2Sel = MSBMD Then ComboBox2Code.SelectedIndex = 0
            If ComBox2Sel = LSBMD Then ComboBox2Code.SelectedIndex = 1
            If ComBox2Sel = ISMD Then ComboBox2Code.SelectedIndex = 2

        End If

        If ComboBox1Leser.SelectedItem Is LMC Then
            Farben_AusgabeTexte1()
            ComboBox2Code.Items.Add(MSB)
            ComboBox2Code.Items.Add(LSB)
            ComboBox2Code.Items.Add(ISMC)

            If ComBox2Sel = MSB Then ComboBox2Code.SelectedIndex = 0
            If ComBox2Sel = LSB Then ComboBox2Code.SelectedIndex = 1
            If ComBox2Sel = ISMC Then ComboBox2Code.SelectedIndex = 2

        End If

        If ComboBox1Leser.SelectedItem Is LUNI Then

            ' For LUNI this only resets the two combo box colours. The output fields are coloured
            ' by Farben_AusgabeTexte2 at the end.
            Farben_AusgabeTexte1()
            ComboBox2Code.Items.Add(hex10)
            ComboBox2Code.Items.Add(IK2)
            ComboBox2Code.Items.Add(IK3IS)
            ComboBox2Code.Items.Add(ZKCodierung)
            ComboBox2Code.Items.Add(ZXUA)
            ComboBox2Code.Items.Add(HEX8)
            ComboBox2Code.Items.Add(HTS)
            ComboBox2Code.Items.Add(DormaXS)
            ComboBox2Code.Items.Add(Wiegand34)
            ComboBox2Code.Items.Add(Wiegand32)
            ComboBox2Code.Items.Add(SV_SI)

            ' These checks use string equality, so if two format names were identical, the later
            ' If would win.
            If ComBox2Sel = hex10 Then ComboBox2Code.SelectedIndex = 0
            If ComBox2Sel = IK2 Then ComboBox2Code.SelectedIndex = 1
            If ComBox2Sel = IK3IS Then ComboBox2Code.SelectedIndex = 2
            If ComBox2Sel = ZKCodierung Then ComboBox2Code.SelectedIndex = 3
            If ComBox2Sel = ZXUA Then ComboBox2Code.SelectedIndex = 4
            If ComBox2Sel = HEX8 Then ComboBox2Code.SelectedIndex = 5
            If ComBox2Sel = HTS Then ComboBox2Code.SelectedIndex = 6
            If ComBox2Sel = DormaXS Then ComboBox2Code.SelectedIndex = 7
            If ComBox2Sel = Wiegand34 Then ComboBox2Code.SelectedIndex = 8
            If ComBox2Sel = Wiegand32 Then ComboBox2Code.SelectedIndex = 9
            If ComBox2Sel = SV_SI Then ComboBox2Code.SelectedIndex = 10

        End If
        Farben_AusgabeTexte2()
    End Sub

    Private Sub ComboBox2Code_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Farben_AusgabeTexte2()
        TextBoxEingabe.Text = Nothing
        TextBoxEingabe.Focus()
        Timer1.Enabled = False
        TextBoxEingabe.BackColor = SystemColors.ButtonHighlight
    End Sub
    Private Sub ComboBox2Code_DropDownClosed(ByVal sender As System.Object, ByVal e As System.EventArgs)
        TextBoxEingabe.Focus()
        Timer1.Enabled = False
        TextBoxEingabe.BackColor = SystemColors.ButtonHighlight
    End Sub
#End Region

#Region "Ausgabebereich"
    ''' <summary>
    ''' * Farben einstellen 1 für die Ausgabenfelder
    ''' </summary>
    Public Sub Farben_AusgabeTexte1()
        ComboBox1Leser.BackColor = f_weis
        ComboBox2Code.BackColor = f_weis


        ' For each MIFARE reader its own three fields are white and the other reader's fields are
        ' rosa. IK3n and IK3x differ between the readers: rosa for LMD, yellow for LMC.
        If ComboBox1Leser.SelectedItem Is LMD Then
            TextBoxH10.BackColor = f_rosa
            TextBoxIK2n.BackColor = f_gelb
            TextBoxIK3n.BackColor = f_rosa
            TextBoxZKn.BackColor = f_gelb
            TextBoxIK2x.BackColor = f_gelb
            TextBoxIK3x.BackColor = f_rosa
            TextBoxZKx.BackColor = f_gelb
            TextBoxZXUA.BackColor = f_rosa
            TextBoxH8.BackColor = f_Pink
            TextBoxHTS.BackColor = f_Pink
            TextBoxDorma.BackColor = f_Pink
            TextBoxW34.BackColor = f_Pink
            TextBoxW32.BackColor = f_Pink
            TextBoxW26.BackColor = f_Pink
            TextBoxTM.BackColor = f_Pink
            TextBoxSV_SI.BackColor = f_rosa
            TextBoxMSB.BackColor = f_rosa
            TextBoxLSB.BackColor = f_rosa
            TextBoxISMC.BackColor = f_rosa
            TextBoxMSBMD.BackColor = f_weis
            TextBoxLSBMD.BackColor = f_weis
            TextBoxISMD.BackColor = f_weis
        End If
        If ComboBox1Leser.SelectedItem Is LMC Then
            TextBoxH10.BackColor = f_rosa
            TextBoxIK2n.BackColor = f_gelb
            TextBoxIK3n.BackColor = f_gelb
            TextBoxZKn.BackColor = f_gelb
            TextBoxIK2x.BackColor = f_gelb
            TextBoxIK3x.BackColor = f_gelb
            TextBoxZKx.BackColor = f_gelb
            TextBoxZXUA.BackColor = f_rosa
            TextBoxH8.BackColor = f_Pink
            TextBoxHTS.BackColor = f_Pink
            TextBoxDorma.BackColor = f_Pink
            TextBoxW34.BackColor = f_Pink
            TextBoxW32.BackColor = f_Pink
            TextBoxW26.BackColor = f_Pink
            TextBoxTM.BackColor = f_Pink
            TextBoxSV_SI.BackColor = f_rosa
            TextBoxMSB.BackColor = f_weis
            TextBoxLSB.BackColor = f_weis
            TextBoxISMC.BackColor = f_weis
            TextBoxMSBMD.BackColor = f_rosa
            TextBoxLSBMD.BackColor = f_rosa
            TextBoxISMD.BackColor = f_rosa
        End If
    End Sub

    ''' <summary>
    ''' * Farben einstellen 2 für die Ausgabenfelder
    ''' </summary>
    Public Sub Farben_AusgabeTexte2()
        ' Only LUNI is recoloured here. H8, HTS, Dorma, W34, W32, W26, TM and the MIFARE fields
        ' keep their previous colour.
        If ComboBox1Leser.SelectedItem Is LUNI Then
            ' One of these six formats turns the nine listed fields white; any other format turns
            ' the same nine fields rosa.
            If ComboBox2Code.Text = hex10 Or ComboBox2Code.Text = IK2 _
            Or ComboBox2Code.Text = IK3IS Or ComboBox2Code.Text = ZKCodierung _
            Or ComboBox2Code.Text = ZXUA Or ComboBox2Code.Text = SV_SI Then
                TextBoxH10.BackColor = f_weis
                TextBoxIK2n.BackColor = f_weis
                TextBoxIK3n.BackColor = f_weis
                TextBoxZKn.BackColor = f_weis
                TextBoxIK2x.BackColor = f_weis
                TextBoxIK3x.BackColor = f_weis
                TextBoxZKx.BackColor = f_weis
                TextBoxZXUA.BackColor = f_weis
                TextBoxSV_SI.BackColor = f_weis
            Else
                TextBoxH10.BackColor = f_rosa
                TextBoxIK2n.BackColor = f_rosa
                TextBoxIK3n.BackColor = f_rosa
                TextBoxZKn.BackColor = f_rosa
                TextBoxIK2x.BackColor = f_rosa
                TextBoxIK3x.BackColor = f_rosa
                TextBoxZKx.BackColor = f_rosa
                TextBoxZXUA.BackColor = f_rosa
                TextBoxSV_SI.BackColor = f_rosa
            End If
        End If

    End Sub

    ''' <summary>
    ''' * Farben einstellen 3 für die Ausgabenfelder
    ''' </summary>
    Public Sub Farben_AusgabeTexte3()
        ' All LUNI output fields become white and all six MIFARE fields pink. Farben_AusgabeTexte2
        ' may later turn nine of them rosa.
        If ComboBox1Leser.SelectedItem Is LUNI Then
            TextBoxH10.BackColor = f_weis
            TextBoxIK2n.BackColor = f_weis
            TextBoxIK3n.BackColor = f_weis
            TextBoxZKn.BackColor = f_weis
            TextBoxIK2x.BackColor = f_weis
            TextBoxIK3x.BackColor = f_weis
            TextBoxZKx.BackColor = f_weis
            TextBoxZXUA.BackColor = f_weis
            TextBoxH8.BackColor = f_weis
            TextBoxHTS.BackColor = f_weis
            TextBoxDorma.BackColor = f_weis
            TextBoxW34.BackColor = f_weis
            TextBoxW32.BackColor = f_weis
            TextBoxW26.BackColor = f_weis
            TextBoxTM.BackColor = f_weis
            TextBoxSV_SI.BackColor = f_weis
            TextBoxMSB.BackColor = f_Pink
            TextBoxLSB.BackColor = f_Pink
            TextBoxISMC.BackColor = f_Pink
            TextBoxMSBMD.BackColor = f_Pink
            TextBoxLSBMD.BackColor = f_Pink
            TextBoxISMD.BackColor = f_Pink

        End If
    End Sub
#End Region

End Class
