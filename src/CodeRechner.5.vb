' Handles part of the main form's behaviour: an auto-cursor countdown that returns focus to the
' input box TextBoxEingabe, the clear buttons, the resets after menus close, restoring defaults,
' and the checkboxes that choose which columns Liste shows. Timer1 counts iTimer up to
' My.Settings.NumUpDown while TextBoxEingabe is red. When the count is reached, it focuses the
' box. Losing focus or activating the form starts the countdown, and focusing or clicking the box
' stops it. Each checkbox handler follows the same order: copy the CheckState into My.Settings,
' toggle the matching Liste column, clear and refocus the input, save the settings, then recompute
' the column widths. Paired n/x checkboxes keep this rule: x checked implies n checked.
Imports System.Runtime.InteropServices
Imports System.Threading
Imports System.Management
Imports Microsoft.Win32


Partial Public Class CodeRechner
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Each tick paints the input box red as a visible warning and advances the countdown by one.
    ''' The counter text treats each tick as one second.
    ''' </summary>
    Private Sub Timer1_Tick(sender As Object, e As EventArgs) Handles Timer1.Tick
        TextBoxEingabe.BackColor = System.Drawing.Color.Red

        ' The limit is read again on every tick, so a value changed in the settings applies to a
        ' countdown already running.
        itim = My.Settings.NumUpDown
        iTimer += 1
        ' Example: with NumUpDown = 20, the fifth tick gives iTimer = 5 and shows 15 seconds left.
        Counter.Text = "(Setze Cursor in " & itim - iTimer & "s)"
        ' The countdown ends only on exact equality. At that point the timer stops, the counter is
        ' cleared, and iTimer goes back to 0 so the next countdown starts fresh.
        If iTimer = itim Then
            Timer1.Enabled = False
            Counter.Text = ""
            iTimer = 0
            TextBoxEingabe.Focus()
            TextBoxEingabe.BackColor = System.Drawing.SystemColors.ButtonHighlight
        End If
    End Sub

    ''' <summary>
    ''' The four clear buttons each empty their own text box and put the cursor straight back into
    ''' it.
    ''' </summary>
    Private Sub ButtonLöschenNr_Click(sender As Object, e As EventArgs) Handles ButtonLöschenNr.Click
        TextBoxNr.ResetText()
        TextBoxNr.Focus()
    End Sub

    Private Sub ButtonLöschenPin_Click(sender As Object, e As EventArgs) Handles ButtonLöschenPin.Click
        TextBoxPin.ResetText()
        TextBoxPin.Focus()
    End Sub

    Private Sub ButtonLöschenName_Click(sender As Object, e As EventArgs) Handles ButtonLöschenName.Click
        TextBoxName.ResetText()
        TextBoxName.Focus()
    End Sub

    Private Sub ButtonLöschenEingabe_Click(sender As Object, e As EventArgs) Handles ButtonLöschenEingabe.Click
        TextBoxEingabe.ResetText()
        TextBoxEingabe.Focus()
    End Sub

    ''' <summary>
    ''' Despite the name, this runs on Click: clicking into the input box cancels any running
    ''' countdown and removes the red warning colour.
    ''' </summary>
    Private Sub TextBoxEingabe_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBoxEingabe.Click
        Timer1.Enabled = False
        TextBoxEingabe.BackColor = System.Drawing.SystemColors.ButtonHighlight
    End Sub

    ''' <summary>
    ''' When the input box loses focus, a countdown may start to bring the cursor back.
    ''' </summary>
    Private Sub TextBoxEingabe_LostFocus(sender As Object, e As EventArgs) Handles TextBoxEingabe.LostFocus

        ' While the import dialog is open, no countdown may run; the dialog is kept in front
        ' instead.
        If Import_Dialog.Visible = True Then
            Timer1.Enabled = False
            TextBoxEingabe.BackColor = System.Drawing.SystemColors.ButtonHighlight
            Import_Dialog.BringToFront()
            Exit Sub
        End If

        ' A countdown starts only if AutoCursor is nonzero, focus did not move to one of the
        ' program's other windows, and timer1Mode is True.
        If My.Settings.AutoCursor = 0 Then Exit Sub
        If (Form.ActiveForm Is Import_Dialog Or Form.ActiveForm Is Liste Or Form.ActiveForm Is Settings) Then Exit Sub
        If timer1Mode = True Then Timer1.Enabled = True

    End Sub

    ''' <summary>
    ''' Gaining focus ends any countdown: the timer stops, the counter text is cleared, and iTimer
    ''' is reset so a later countdown restarts from the full value.
    ''' </summary>
    Private Sub TextBoxEingabe_GotFokus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBoxEingabe.GotFocus
        Timer1.Enabled = False
        TextBoxEingabe.BackColor = System.Drawing.SystemColors.ButtonHighlight
        Counter.Text = ""
        TextBoxEingabe.Focus()
        iTimer = 0
    End Sub

    ''' <summary>
    ''' Runs whenever the main form is activated and decides whether to start a countdown.
    ''' </summary>
    Private Sub Got_Focus() Handles Me.Activated

        ' Same guard as in LostFocus: the open import dialog stays on top and no countdown runs.
        If Import_Dialog.Visible = True Then
            Timer1.Enabled = False
            TextBoxEingabe.Focus()
            TextBoxEingabe.BackColor = System.Drawing.SystemColors.ButtonHighlight
            Import_Dialog.BringToFront()
            Exit Sub
        End If

        BringToFront()

        ' If the cursor is already in the input box, there is nothing to count down to.
        If TextBoxEingabe.Focused = True Then Exit Sub

        If My.Settings.AutoCursor = 0 Then Exit Sub

        ' Unlike LostFocus, this path does not check timer1Mode, so activation alone can start the
        ' countdown when AutoCursor is on.
        If (Form.ActiveForm Is Liste Or Form.ActiveForm Is Settings) Then
            Exit Sub
        End If

        Timer1.Enabled = True

    End Sub

    ''' <summary>
    ''' After any of the three menus closes, the cursor returns to an empty input box. The explicit
    ''' timer stop also covers the case where the box already had focus, because Focus() then raises
    ''' no GotFocus.
    ''' </summary>
    Private Sub MenüDatei_DropDownClosed(sender As Object, e As EventArgs) Handles MenüDatei.DropDownClosed
        TextBoxEingabe.Focus()
        Timer1.Enabled = False
        TextBoxEingabe.ResetText()
        TextBoxEingabe.BackColor = System.Drawing.SystemColors.ButtonHighlight
    End Sub

    Private Sub MenüExtras_DropDownClosed(sender As Object, e As EventArgs) Handles MenüExtras.DropDownClosed
        TextBoxEingabe.Focus()
        Timer1.Enabled = False
        TextBoxEingabe.ResetText()
        TextBoxEingabe.BackColor = System.Drawing.SystemColors.ButtonHighlight
    End Sub

    Private Sub MenüHilfe_DropDownClosed(sender As Object, e As EventArgs) Handles MenüHilfe.DropDownClosed
        TextBoxEingabe.Focus()
        Timer1.Enabled = False
        TextBoxEingabe.ResetText()
        TextBoxEingabe.BackColor = System.Drawing.SystemColors.ButtonHighlight
    End Sub

    ''' <summary>
    ''' While Settings is shown, the main form, Liste and the tray icon menu are disabled so that no
    ''' other edits run in parallel. The counter label is hidden.
    ''' </summary>
    Private Sub MenüEinstellungen_Click() Handles Einstellungen.Click
        Counter.Visible = False
        Me.Enabled = False
        Liste.Enabled = False
        NotifyIconMenuStrip.Enabled = False
        Settings.Show()
        TextBoxEingabe.BackColor = System.Drawing.SystemColors.ButtonHighlight
    End Sub

    ''' <summary>
    ''' Asks for confirmation before restoring defaults. Msg_Box reads the shared fields Meldung,
    ''' Titel and Typ and returns the pressed button in Schaltfläche.
    ''' </summary>
    Private Sub MenüStandards_Click(sender As Object, e As EventArgs) Handles Standards.Click

        Meldung = "Alle Standartwerte des Programms tatsächlich wieder herstellen?"
        Titel = "Sicherheitsanfrage"
        ' DefaultButton2 makes Cancel the default button, so pressing Enter does not reset
        ' everything.
        Typ = MsgBoxStyle.OkCancel + MsgBoxStyle.Question + MsgBoxStyle.DefaultButton2

        Msg_Box()
        ' Only vbCancel skips the reset. Any other value in Schaltfläche falls through to
        ' Standards_Herstellen.
        If Schaltfläche = vbOK Then
        ElseIf Schaltfläche = vbCancel Then
            GoTo B899
        End If

        Standards_Herstellen()
' Both paths end here with the cursor in an empty input box and no countdown running.
B899:
        TextBoxEingabe.Focus()
        Timer1.Enabled = False
        TextBoxEingabe.ResetText()
        TextBoxEingabe.BackColor = System.Drawing.SystemColors.ButtonHighlight
    End Sub

    ''' <summary>
    ''' Restores the factory state in one pass. It empties all output and person fields, resets the
    ''' combo boxes, writes the default settings and saves them, syncs the checkboxes and Liste
    ''' columns to those settings, and fixes the form at its small size.
    ''' </summary>
    Private Sub Standards_Herstellen()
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
        TextBoxSV_SI.Text = Nothing
        TextBoxMSB.Text = Nothing
        TextBoxLSB.Text = Nothing
        TextBoxISMC.Text = Nothing
        TextBoxMSBMD.Text = Nothing
        TextBoxLSBMD.Text = Nothing
        TextBoxISMD.Text = Nothing
        TextBoxSV_SI.Text = Nothing
        TextBoxName.Text = Nothing
        TextBoxPin.Text = Nothing
        TextBoxNr.Text = Nothing

        ' The code combo box is rebuilt to hold hex10 alone, so index 0 always exists when it is
        ' selected.
        ComboBox1Leser.SelectedIndex = 0
        ComboBox2Code.Items.Clear()
        ComboBox2Code.Items.Add(hex10)
        ComboBox2Code.SelectedIndex = 0


        ' Farben_AusgabeTexte3 is called after the output boxes are emptied.
        Farben_AusgabeTexte3()

        Counter.Visible = True


        ' With AutoCursor = 1 and NumUpDown = 20, the countdown is on by default and lasts 20
        ' ticks.
        My.Settings.Allgemeine_Warnungen = 0
        My.Settings.ListeÖffnen = 0
        My.Settings.CheckBox = 0
        My.Settings.AutoCursor = 1
        My.Settings.NumUpDown = 20
        My.Settings.NotifyIconShow = 1

        ' By default only the Lfd, Nr, Name and IK2 columns are enabled. Every other code format
        ' is off.
        My.Settings.Lfd = 1
        My.Settings.Nr = 1
        My.Settings.Name = 1
        My.Settings.PinX = 0
        My.Settings.Hex10 = 0
        My.Settings.IK2 = 1
        My.Settings.IK3 = 0
        My.Settings.ZK = 0
        My.Settings.IK2_10 = 0
        My.Settings.IK3_10 = 0
        My.Settings.ZK_16 = 0
        My.Settings.ZXUA = 0
        My.Settings.Hex8 = 0
        My.Settings.HTS = 0
        My.Settings.Dorma = 0
        My.Settings.W34 = 0
        My.Settings.W32 = 0
        My.Settings.W26 = 0
        My.Settings.TM = 0
        My.Settings.SV_SI = 0
        My.Settings.SV_Minus = 0
        My.Settings.MSBMC = 0
        My.Settings.LSBMC = 0
        My.Settings.ISMC = 0
        My.Settings.MSBMD = 0
        My.Settings.LSBMD = 0
        My.Settings.ISMD = 0
        My.Settings.Dublettenalarm = 0
        My.Settings.Autofocus = 0
        My.Settings.CSV_Trenner = ";"
        My.Settings.CSV_Erweiterung = "csv"
        My.Settings.StandardEM = 0
        My.Settings.Standard_xxx = 0
        My.Settings.StandardMC = 0
        My.Settings.StandardMD = 0
        My.Settings.Updates = 0

        My.Settings.NotifyIconShow = 1
        My.Settings.DubletteNr = 0
        My.Settings.DubletteCode = 0
        My.Settings.DublettePin = 0
        My.Settings.ListenSpaltenSortierung = 0

        ' The settings are saved through My.Settings.Save and also passed to
        ' Einstellungen_speichern.
        My.Settings.Save()
        Einstellungen_speichern()

        ' Setting CheckState from code does not raise the checkboxes' Click events. That is why
        ' the matching Liste columns are set explicitly further down instead of by the handlers.
        LabelLfdNr.Visible = False
        CBLfdNr.CheckState = CheckState.Checked
        CBLfdNr.Visible = False

        CBNrX.CheckState = CheckState.Checked
        CBNrX.Visible = False

        CBNameX.CheckState = CheckState.Checked
        CBNameX.Visible = False

        CBPinX.CheckState = CheckState.Unchecked
        CBPinX.Visible = False

        ' The Pin button shows its off state in bold crimson.
        BT_Pin.Text = offTXT
        BT_Pin.Text = offTXT
        BT_Pin.ForeColor = System.Drawing.Color.Crimson
        BT_Pin.Font = New Font(BT_Pin.Font, FontStyle.Bold)


        ' The Pin box becomes editable by hand again, and the PIN generator controls are disabled
        ' or hidden, with the length reset to 6.
        TextBoxPin.ReadOnly = False
        TextBoxPin.Text = Nothing
        TextBoxPin.Enabled = True
        NumericUpDownGen.Enabled = False
        CB_Pin_Gen.Visible = False
        CBGerade.CheckState = CheckState.Unchecked
        CBGerade.Visible = False
        LabelGerade.Visible = False
        NumericUpDownGen.Value = 6

        CBH10.CheckState = CheckState.Unchecked
        CBIK2n.CheckState = CheckState.Checked
        CBIK3n.CheckState = CheckState.Unchecked
        CBZKn.CheckState = CheckState.Unchecked
        CBZXUA.CheckState = CheckState.Unchecked
        CBH8.CheckState = CheckState.Unchecked
        CBHTS.CheckState = CheckState.Unchecked
        CBDorma.CheckState = CheckState.Unchecked
        CBW34.CheckState = CheckState.Unchecked
        CBW32.CheckState = CheckState.Unchecked
        CBW26.CheckState = CheckState.Unchecked
        CBTM.CheckState = CheckState.Unchecked

        CBSV_SI.CheckState = CheckState.Unchecked
        CBSV_Minus.CheckState = CheckState.Unchecked

        CBMSB.CheckState = CheckState.Unchecked
        CBLSB.CheckState = CheckState.Unchecked
        CBISMC.CheckState = CheckState.Unchecked

        CBMSBMD.CheckState = CheckState.Unchecked
        CBLSBMD.CheckState = CheckState.Unchecked
        CBISMD.CheckState = CheckState.Unchecked

        ' The x variant checkboxes and their label are hidden. Their settings (IK2_10, IK3_10,
        ' ZK_16) were already set to 0 above.
        CBIK2x.Visible = False
        CBIK3x.Visible = False
        CBZKx.Visible = False
        LabelKurzeVariante.Visible = False

        ' The column visibility must match the settings written above. Otherwise Liste would show
        ' columns the settings call off.
        Liste.Lfd.Visible = True
        Liste.Nr.Visible = True
        Liste.Name_.Visible = True
        Liste.Pin.Visible = False
        Liste.Hex10.Visible = False
        Liste.IK3_10.Visible = False
        Liste.IK3.Visible = False
        Liste.IK2_10.Visible = False
        Liste.IK2.Visible = True
        Liste.ZK_16.Visible = False
        Liste.ZK.Visible = False
        Liste.ZXUA.Visible = False
        Liste.Hex8.Visible = False
        Liste.HTS.Visible = False
        Liste.Dorma.Visible = False
        Liste.W34.Visible = False
        Liste.W32.Visible = False
        Liste.W26.Visible = False
        Liste.TM.Visible = False
        Liste.SV_SI.Visible = False
        Liste.MSBMC.Visible = False
        Liste.LSBMC.Visible = False
        Liste.ISMC.Visible = False
        Liste.MSBMD.Visible = False
        Liste.LSBMD.Visible = False
        Liste.ISMD.Visible = False

        ' Column widths are recomputed only after all visibility changes, because they depend on
        ' which columns are shown.
        Liste.SpaltenBreitenErmitteln()

        ' Setting Size, MaximumSize and MinimumSize to the same values locks the form at the small
        ' width.
        Me.Size = New System.Drawing.Size(CR_BreiteKlein, CR_Höhe)
        Me.MaximumSize = New System.Drawing.Size(CR_BreiteKlein, CR_Höhe)
        Me.MinimumSize = New System.Drawing.Size(CR_BreiteKlein, CR_Höhe)

    End Sub

    ''' <summary>
    ''' Pattern used by every checkbox handler below. The CheckState is stored as a number in the
    ''' setting. The column is hidden only for Unchecked, so any other state shows it. Then the
    ''' input is reset, the settings are saved, and the widths are recomputed for the new set of
    ''' columns.
    ''' </summary>
    Sub CBLfdNr_Click() Handles CBLfdNr.Click

        My.Settings.Lfd = CBLfdNr.CheckState

        If My.Settings.Lfd = CheckState.Unchecked Then
            Liste.Lfd.Visible = False
        Else
            Liste.Lfd.Visible = True
        End If

        TextBoxEingabe.Focus()
        Timer1.Enabled = False
        TextBoxEingabe.ResetText()
        TextBoxEingabe.BackColor = System.Drawing.SystemColors.ButtonHighlight

        My.Settings.Save()
        Einstellungen_speichern()
        Liste.SpaltenBreitenErmitteln()

    End Sub

    ''' <summary>
    ''' Same pattern for the Nr column.
    ''' </summary>
    Sub CBNrX_Click() Handles CBNrX.Click

        My.Settings.Nr = CBNrX.CheckState

        If My.Settings.Nr = CheckState.Unchecked Then
            Liste.Nr.Visible = False
        Else
            Liste.Nr.Visible = True
        End If

        TextBoxEingabe.Focus()
        Timer1.Enabled = False
        TextBoxEingabe.ResetText()
        TextBoxEingabe.BackColor = System.Drawing.SystemColors.ButtonHighlight

        My.Settings.Save()
        Einstellungen_speichern()
        Liste.SpaltenBreitenErmitteln()

    End Sub

    ''' <summary>
    ''' Same pattern for the Name_ column.
    ''' </summary>
    Sub CBNameX__Click() Handles CBNameX.Click

        My.Settings.Name = CBNameX.CheckState

        If My.Settings.Name = CheckState.Unchecked Then
            Liste.Name_.Visible = False
        Else
            Liste.Name_.Visible = True
        End If

        TextBoxEingabe.Focus()
        Timer1.Enabled = False
        TextBoxEingabe.ResetText()
        TextBoxEingabe.BackColor = System.Drawing.SystemColors.ButtonHighlight

        My.Settings.Save()
        Einstellungen_speichern()
        Liste.SpaltenBreitenErmitteln()

    End Sub

    ''' <summary>
    ''' Same pattern for the Pin column.
    ''' </summary>
    Sub CBPinX__Click() Handles CBPinX.Click

        My.Settings.PinX = CBPinX.CheckState

        If My.Settings.PinX = CheckState.Unchecked Then
            Liste.Pin.Visible = False
        Else
            Liste.Pin.Visible = True
        End If

        TextBoxEingabe.Focus()
        Timer1.Enabled = False
        TextBoxEingabe.ResetText()
        TextBoxEingabe.BackColor = System.Drawing.SystemColors.ButtonHighlight

        My.Settings.Save()
        Einstellungen_speichern()
        Liste.SpaltenBreitenErmitteln()

    End Sub

    ''' <summary>
    ''' Same pattern for the Hex10 column.
    ''' </summary>
    Sub CBH10__Click() Handles CBH10.Click

        My.Settings.Hex10 = CBH10.CheckState
        If My.Settings.Hex10 = CheckState.Unchecked Then
            Liste.Hex10.Visible = False
        Else
            Liste.Hex10.Visible = True
        End If

        TextBoxEingabe.Focus()
        Timer1.Enabled = False
        TextBoxEingabe.ResetText()
        TextBoxEingabe.BackColor = System.Drawing.SystemColors.ButtonHighlight

        My.Settings.Save()
        Einstellungen_speichern()
        Liste.SpaltenBreitenErmitteln()
    End Sub

    ''' <summary>
    ''' Unchecking IK2n also turns off the IK2x variant: its checkbox, setting and column. The n
    ''' text box is shown again, so IK2x can never stay on without IK2n.
    ''' </summary>
    Sub CBIK2n__Click() Handles CBIK2n.Click

        My.Settings.IK2 = CBIK2n.CheckState

        If CBIK2n.CheckState = CheckState.Unchecked Then

            Liste.IK2.Visible = False
            ' This assignment raises no Click on CBIK2x, so its setting and column are updated by
            ' hand in the next lines.
            CBIK2x.CheckState = CheckState.Unchecked
            My.Settings.IK2_10 = CBIK2x.CheckState
            Liste.IK2_10.Visible = False
            TextBoxIK2n.Visible = True
            TextBoxIK2x.Visible = False

        Else
            Liste.IK2.Visible = True
        End If

        TextBoxEingabe.Focus()
        Timer1.Enabled = False
        TextBoxEingabe.ResetText()
        TextBoxEingabe.BackColor = System.Drawing.SystemColors.ButtonHighlight

        ' Here the settings are saved before the widths are recomputed and before
        ' Einstellungen_speichern runs.
        My.Settings.Save()
        Liste.SpaltenBreitenErmitteln()
        Einstellungen_speichern()

    End Sub

    ''' <summary>
    ''' Checking IK2x forces IK2n on and swaps the n text box for the x one. Example: checking IK2x
    ''' while IK2n is off leaves IK2 = 1, IK2_10 = 1, and both columns visible.
    ''' </summary>
    Sub CBIK2x__Click() Handles CBIK2x.Click

        My.Settings.IK2_10 = CBIK2x.CheckState

        If CBIK2x.CheckState = CheckState.Unchecked Then

            Liste.IK2_10.Visible = False
            TextBoxIK2n.Visible = True
            TextBoxIK2x.Visible = False

        Else

            Liste.IK2_10.Visible = True
            CBIK2n.CheckState = CheckState.Checked
            ' IK2 is written as 1 directly, because changing CBIK2n.CheckState from code does not
            ' run its Click handler.
            My.Settings.IK2 = 1
            Liste.IK2.Visible = True
            TextBoxIK2n.Visible = False
            TextBoxIK2x.Visible = True

        End If

        TextBoxEingabe.Focus()
        Timer1.Enabled = False
        TextBoxEingabe.ResetText()
        TextBoxEingabe.BackColor = System.Drawing.SystemColors.ButtonHighlight

        My.Settings.Save()
        Liste.SpaltenBreitenErmitteln()
        Einstellungen_speichern()

    End Sub

    ''' <summary>
    ''' Mirrors CBIK2n for IK3. Unchecking IK3n hides both IK3 columns and clears the IK3x checkbox
    ''' and its setting.
    ''' </summary>
    Sub CBIK3n__Click() Handles CBIK3n.Click

        My.Settings.IK3 = CBIK3n.CheckState

        If (My.Settings.IK3 = CheckState.Unchecked) Then

            Liste.IK3.Visible = False
            Liste.IK3_10.Visible = False

            ' Setting CheckState from code does not raise CBIK3x's Click, so IK3_10 is copied over
            ' here by hand.
            CBIK3x.CheckState = CheckState.Unchecked
            My.Settings.IK3_10 = CBIK3x.CheckState

            TextBoxIK3n.Visible = True
            TextBoxIK3x.Visible = False

        Else
            Liste.IK3.Visible = True
        End If

        TextBoxEingabe.Focus()
        Timer1.Enabled = False
        TextBoxEingabe.ResetText()
        TextBoxEingabe.BackColor = System.Drawing.SystemColors.ButtonHighlight

        My.Settings.Save()
        Einstellungen_speichern()
        Liste.SpaltenBreitenErmitteln()

    End Sub

    ''' <summary>
    ''' Mirrors CBIK2x for IK3. Checking IK3x forces IK3n on and shows the x text box instead of the
    ''' n one.
    ''' </summary>
    Sub CBIK3x__Click() Handles CBIK3x.Click
        My.Settings.IK3_10 = CBIK3x.CheckState

        If My.Settings.IK3_10 = CheckState.Unchecked Then
            Liste.IK3_10.Visible = False
            TextBoxIK3n.Visible = True
            TextBoxIK3x.Visible = False
        Else
            Liste.IK3_10.Visible = True
            CBIK3n.CheckState = CheckState.Checked
            ' The setting is taken from the checkbox just forced to Checked, so IK3 becomes the
            ' Checked value.
            My.Settings.IK3 = CBIK3n.CheckState
            Liste.IK3.Visible = True
            TextBoxIK3n.Visible = False
            TextBoxIK3x.Visible = True
        End If

        TextBoxEingabe.Focus()
        Timer1.Enabled = False
        TextBoxEingabe.ResetText()
        TextBoxEingabe.BackColor = System.Drawing.SystemColors.ButtonHighlight

        My.Settings.Save()
        Einstellungen_speichern()
        Liste.SpaltenBreitenErmitteln()

    End Sub

    ''' <summary>
    ''' Mirrors CBIK2n for ZK. Unchecking ZKn also clears ZKx, hides both ZK columns, and shows the
    ''' n text box again.
    ''' </summary>
    Sub CBZKn__Click() Handles CBZKn.Click
        My.Settings.ZK = CBZKn.CheckState

        If My.Settings.ZK = CheckState.Unchecked Then
            Liste.ZK.Visible = False
            Liste.ZK_16.Visible = False

            CBZKx.CheckState = CheckState.Unchecked
            My.Settings.ZK_16 = CBZKx.CheckState

            TextBoxZKn.Visible = True
            TextBoxZKx.Visible = False
        Else
            Liste.ZK.Visible = True
        End If

        TextBoxEingabe.Focus()
        Timer1.Enabled = False
        TextBoxEingabe.ResetText()
        TextBoxEingabe.BackColor = System.Drawing.SystemColors.ButtonHighlight

        My.Settings.Save()
        Einstellungen_speichern()
        Liste.SpaltenBreitenErmitteln()

    End Sub

    ''' <summary>
    ''' Mirrors CBIK2x for ZK. Checking ZKx forces ZKn on, shows both columns, and swaps to the x
    ''' text box.
    ''' </summary>
    Sub CBZKx__Click() Handles CBZKx.Click
        My.Settings.ZK_16 = CBZKx.CheckState

        If My.Settings.ZK_16 = CheckState.Unchecked Then
            Liste.ZK_16.Visible = False
            TextBoxZKn.Visible = True
            TextBoxZKx.Visible = False
        Else
            Liste.ZK_16.Visible = True
            CBZKn.CheckState = CheckState.Checked
            My.Settings.ZK = CBZKn.CheckState
            Liste.ZK.Visible = True
            TextBoxZKn.Visible = False
            TextBoxZKx.Visible = True
        End If

        TextBoxEingabe.Focus()
        Timer1.Enabled = False
        TextBoxEingabe.ResetText()
        TextBoxEingabe.BackColor = System.Drawing.SystemColors.ButtonHighlight

        My.Settings.Save()
        Einstellungen_speichern()
        Liste.SpaltenBreitenErmitteln()

    End Sub

    ''' <summary>
    ''' Same simple pattern as CBLfdNr for the ZXUA column.
    ''' </summary>
    Sub CBZXUA__Click() Handles CBZXUA.Click

        My.Settings.ZXUA = CBZXUA.CheckState

        If My.Settings.ZXUA = CheckState.Unchecked Then
            Liste.ZXUA.Visible = False
        Else
            Liste.ZXUA.Visible = True
        End If

        TextBoxEingabe.Focus()
        Timer1.Enabled = False
        TextBoxEingabe.ResetText()
        TextBoxEingabe.BackColor = System.Drawing.SystemColors.ButtonHighlight

        My.Settings.Save()
        Einstellungen_speichern()
        Liste.SpaltenBreitenErmitteln()

    End Sub

    ''' <summary>
    ''' Same simple pattern for the Hex8 column.
    ''' </summary>
    Sub CBH8__Click() Handles CBH8.Click

        My.Settings.Hex8 = CBH8.CheckState

        If My.Settings.Hex8 = CheckState.Unchecked Then
            Liste.Hex8.Visible = False
        Else
            Liste.Hex8.Visible = True
        End If

        TextBoxEingabe.Focus()
        Timer1.Enabled = False
        TextBoxEingabe.ResetText()
        TextBoxEingabe.BackColor = System.Drawing.SystemColors.ButtonHighlight

        My.Settings.Save()
        Einstellungen_speichern()
        Liste.SpaltenBreitenErmitteln()

    End Sub

    ''' <summary>
    ''' Same simple pattern for the HTS column. The width recalculation comes last, so it sees the
    ''' final column set.
    ''' </summary>
    Sub CBHTS__Click() Handles CBHTS.Click

        My.Settings.HTS = CBHTS.CheckState

        If My.Settings.HTS = CheckState.Unchecked Then
            Liste.HTS.Visible = False
        Else
            Liste.HTS.Visible = True
        End If

        TextBoxEingabe.Focus()
        Timer1.Enabled = False
        TextBoxEingabe.ResetText()
        TextBoxEingabe.BackColor = System.Drawing.SystemColors.ButtonHighlight

        My.Settings.Save()
        Einstellungen_speichern()
        Liste.SpaltenBreitenErmitteln()

    End Sub

End Class
