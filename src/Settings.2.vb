' Saves the settings dialog when OK_Speichern is clicked and applies the result at once to the
' open CodeRechner and Liste forms. Each checkbox, radio group and numeric control is first
' written into My.Settings. CodeRechner's matching checkboxes are then mirrored, and its size and
' control visibility, along with Liste's column visibility, are set from those stored values. The
' order matters: settings are written before the visibility blocks read them back, and Save runs
' before CodeRechner.Einstellungen_speichern. If Übernahme is checked, CodeRechner's code list is
' then reduced to the default code of the selected reader, and the dialog closes.
Partial Public Class Settings
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' The steps run in a fixed order: capture controls, mirror checkboxes to CodeRechner, resize
    ''' and re-dock, persist, optionally set the default code, then close. Later blocks read
    ''' My.Settings rather than the controls, so the capture step must come first.
    ''' </summary>
    Private Sub Speicher_Click(sender As Object, e As EventArgs) Handles OK_Speichern.Click

        My.Settings.NumUpDown = NumericUpDown1.Value
        ' CInt(CheckState) stores Unchecked as 0, Checked as 1 and Indeterminate as 2. The checks
        ' further down test only 0 and 1, so a value of 2 leaves the dependent control as it was.
        My.Settings.Allgemeine_Warnungen = CInt(SetWarnCB.CheckState)
        My.Settings.ListeÖffnen = CInt(ÖffnenSetting.CheckState)
        ' The CheckBox setting chooses CodeRechner's narrow or wide layout in the blocks that test
        ' My.Settings.CheckBox below.
        My.Settings.CheckBox = CInt(CheckBoxSetting.CheckState)
        My.Settings.AutoCursor = CInt(AutoCursor.CheckState)
        ' Counter follows AutoCursor right away, and the same test runs again before saving. An
        ' Indeterminate AutoCursor matches neither branch and leaves Counter unchanged.
        If AutoCursor.CheckState = CheckState.Checked Then
            CodeRechner.Counter.Visible = True
        End If
        If AutoCursor.CheckState = CheckState.Unchecked Then
            CodeRechner.Counter.Visible = False
        End If

        ' Each of these column flags is read back below to show or hide the Liste column of the
        ' same name, for example Hex10 = 1 makes Liste.Hex10 visible.
        My.Settings.Lfd = CInt(CBLfdNr.CheckState)
        My.Settings.Nr = CInt(CBNrX.CheckState)
        My.Settings.Name = CInt(CBNameX.CheckState)
        My.Settings.PinX = CInt(CBPinX.CheckState)
        My.Settings.Hex10 = CInt(CBH10.CheckState)
        My.Settings.IK2 = CInt(CBIK2n.CheckState)
        My.Settings.IK3 = CInt(CBIK3n.CheckState)
        My.Settings.ZK = CInt(CBZKn.CheckState)
        ' IK2_10, IK3_10 and ZK_16 do more than toggle a column: they also choose which of two
        ' CodeRechner text boxes is shown for that code.
        My.Settings.IK2_10 = CInt(CBIK2x.CheckState)
        My.Settings.IK3_10 = CInt(CBIK3x.CheckState)
        My.Settings.ZK_16 = CInt(CBZKx.CheckState)
        My.Settings.ZXUA = CInt(CBZX.CheckState)
        My.Settings.Hex8 = CInt(CBH8.CheckState)
        My.Settings.HTS = CInt(CBHTS.CheckState)
        My.Settings.Dorma = CInt(CBDorma.CheckState)
        My.Settings.W34 = CInt(CBW34.CheckState)
        My.Settings.W32 = CInt(CBW32.CheckState)
        My.Settings.W26 = CInt(CBW26.CheckState)
        My.Settings.TM = CInt(CBTM.CheckState)
        My.Settings.SV_SI = CInt(CBSV_SI.CheckState)

        ' SV_Minus is stored and mirrored to CodeRechner.CBSV_Minus, but no Liste column is
        ' toggled from it below.
        My.Settings.SV_Minus = CInt(CBSV_Minus.CheckState)

        ' The MC and MD groups each drive a Liste column and also correspond to the codes offered
        ' under the LMC and LMD readers in the Übernahme part.
        My.Settings.MSBMC = CInt(CBMSB.CheckState)
        My.Settings.LSBMC = CInt(CBLSB.CheckState)
        My.Settings.ISMC = CInt(CBISMC.CheckState)
        My.Settings.MSBMD = CInt(CBMSBMD.CheckState)
        My.Settings.LSBMD = CInt(CBLSBMD.CheckState)
        ' The control CBIS feeds the ISMD setting and is mirrored onto CodeRechner.CBISMD, so the
        ' names do not line up one to one.
        My.Settings.ISMD = CInt(CBIS.CheckState)

        ' NotifyIconShow is applied to CodeRechner.NotifyIcon further down. Updates is only stored
        ' here.
        My.Settings.NotifyIconShow = CInt(CBNotifyIcon.CheckState)
        My.Settings.Updates = CInt(CBUpdate.CheckState)

        ' Dublettenalarm gets 0, 1 or 2 from three options. If none is checked the old value
        ' stays, and because later checks overwrite earlier ones, the highest checked option would
        ' win.
        If DublettenAlarmAus.Checked = True Then
            My.Settings.Dublettenalarm = 0
        End If
        If DublettenAlarmEinNurSummer.Checked = True Then
            My.Settings.Dublettenalarm = 1
        End If
        If DublettenAlarmEinMitFrage.Checked = True Then
            My.Settings.Dublettenalarm = 2
        End If

        ' The duplicate-check fields and Autofocus are only stored. Nothing in this handler
        ' applies them to another form.
        My.Settings.DubletteNr = CInt(CB_DublNr.CheckState)
        My.Settings.DubletteCode = CInt(CB_DublCode.CheckState)
        My.Settings.DublettePin = CInt(CB_DublPin.CheckState)
        My.Settings.Autofocus = CInt(AutoFokusCB.CheckState)

        ' StandardEM takes an index from 0 to 10, but the buttons are not in numeric order:
        ' RadioButton16 gives 4, RadioButton15 gives 6 and RadioButton17 gives 10. The index picks
        ' the code item used under the LUNI reader below, for example 4 gives ZXUA and 10 gives
        ' SV_SI.
        If RadioButton1.Checked = True Then : My.Settings.StandardEM = 0 : End If
        If RadioButton2.Checked = True Then : My.Settings.StandardEM = 1 : End If
        If RadioButton3.Checked = True Then : My.Settings.StandardEM = 2 : End If
        If RadioButton4.Checked = True Then : My.Settings.StandardEM = 3 : End If
        If RadioButton16.Checked = True Then : My.Settings.StandardEM = 4 : End If
        If RadioButton5.Checked = True Then : My.Settings.StandardEM = 5 : End If
        If RadioButton15.Checked = True Then : My.Settings.StandardEM = 6 : End If
        If RadioButton6.Checked = True Then : My.Settings.StandardEM = 7 : End If
        If RadioButton7.Checked = True Then : My.Settings.StandardEM = 8 : End If
        If RadioButton8.Checked = True Then : My.Settings.StandardEM = 9 : End If
        If RadioButton17.Checked = True Then : My.Settings.StandardEM = 10 : End If

        ' StandardMC 0, 1 and 2 select MSB, LSB and ISMC for the LMC reader in the Übernahme part.
        If RadioButton9.Checked = True Then : My.Settings.StandardMC = 0 : End If
        If RadioButton10.Checked = True Then : My.Settings.StandardMC = 1 : End If
        If RadioButton11.Checked = True Then : My.Settings.StandardMC = 2 : End If

        ' StandardMD 0, 1 and 2 select MSBMD, LSBMD and ISMD for the LMD reader in the Übernahme
        ' part.
        If RadioButton12.Checked = True Then : My.Settings.StandardMD = 0 : End If
        If RadioButton13.Checked = True Then : My.Settings.StandardMD = 1 : End If
        If RadioButton14.Checked = True Then : My.Settings.StandardMD = 2 : End If

        ' The separator is stored as a character, except tab and space, which are stored as the
        ' words "TAB" and "Space". If several boxes are checked the last one tested wins, and if
        ' none is checked the previous value stays.
        If CBPunkt.CheckState = CheckState.Checked Then : My.Settings.CSV_Trenner = "." : End If
        If CBKomma.CheckState = CheckState.Checked Then : My.Settings.CSV_Trenner = "," : End If
        If CBSemikolon.CheckState = CheckState.Checked Then : My.Settings.CSV_Trenner = ";" : End If
        If CBTab.CheckState = CheckState.Checked Then : My.Settings.CSV_Trenner = "TAB" : End If
        If CBLeer.CheckState = CheckState.Checked Then : My.Settings.CSV_Trenner = "Space" : End If
        If CBStrich.CheckState = CheckState.Checked Then : My.Settings.CSV_Trenner = "|" : End If
        ' The extension is stored without a leading dot, as "csv" or "txt"; with neither box
        ' checked the old value remains.
        If CBCSV.CheckState = CheckState.Checked Then : My.Settings.CSV_Erweiterung = "csv" : End If
        If CBTXT.CheckState = CheckState.Checked Then : My.Settings.CSV_Erweiterung = "txt" : End If

        ' These lines copy each dialog checkbox onto CodeRechner's checkbox of the same role. Two
        ' pairs differ in name, CBZX to CBZXUA and CBIS to CBISMD. CBLfdNr is saved but not
        ' mirrored here.
        CodeRechner.CBNrX.CheckState = (CBNrX.CheckState)
        CodeRechner.CBNameX.CheckState = (CBNameX.CheckState)
        CodeRechner.CBPinX.CheckState = (CBPinX.CheckState)
        CodeRechner.CBH10.CheckState = (CBH10.CheckState)
        CodeRechner.CBIK2n.CheckState = (CBIK2n.CheckState)
        CodeRechner.CBIK3n.CheckState = (CBIK3n.CheckState)
        CodeRechner.CBZKn.CheckState = (CBZKn.CheckState)
        CodeRechner.CBIK2x.CheckState = (CBIK2x.CheckState)
        CodeRechner.CBIK3x.CheckState = (CBIK3x.CheckState)
        CodeRechner.CBZKx.CheckState = (CBZKx.CheckState)
        CodeRechner.CBZXUA.CheckState = (CBZX.CheckState)
        CodeRechner.CBH8.CheckState = (CBH8.CheckState)
        CodeRechner.CBHTS.CheckState = (CBHTS.CheckState)
        CodeRechner.CBDorma.CheckState = (CBDorma.CheckState)
        CodeRechner.CBW34.CheckState = (CBW34.CheckState)
        CodeRechner.CBW32.CheckState = (CBW32.CheckState)
        CodeRechner.CBW26.CheckState = (CBW26.CheckState)
        CodeRechner.CBTM.CheckState = (CBTM.CheckState)
        CodeRechner.CBSV_SI.CheckState = (CBSV_SI.CheckState)
        CodeRechner.CBSV_Minus.CheckState = (CBSV_Minus.CheckState)
        CodeRechner.CBMSB.CheckState = (CBMSB.CheckState)
        CodeRechner.CBLSB.CheckState = (CBLSB.CheckState)
        CodeRechner.CBISMC.CheckState = (CBISMC.CheckState)
        CodeRechner.CBMSBMD.CheckState = (CBMSBMD.CheckState)
        CodeRechner.CBLSBMD.CheckState = (CBLSBMD.CheckState)
        CodeRechner.CBISMD.CheckState = (CBIS.CheckState)

        ' CheckBox = 0 selects the narrow layout. Setting Size, MaximumSize and MinimumSize to the
        ' same width and height fixes CodeRechner at that size, and every column checkbox and its
        ' labels are hidden.
        If My.Settings.CheckBox = 0 Then
            CodeRechner.Size = New Size(CodeRechner.CR_BreiteKlein, CodeRechner.CR_Höhe)
            CodeRechner.MaximumSize = New Size(CodeRechner.CR_BreiteKlein, CodeRechner.CR_Höhe)
            CodeRechner.MinimumSize = New Size(CodeRechner.CR_BreiteKlein, CodeRechner.CR_Höhe)

            CodeRechner.CBNrX.Visible = False
            CodeRechner.CBNameX.Visible = False
            CodeRechner.CBPinX.Visible = False
            CodeRechner.LabelLfdNr.Visible = False
            CodeRechner.CBLfdNr.Visible = False
            CodeRechner.CBH10.Visible = False
            CodeRechner.CBIK2n.Visible = False
            CodeRechner.CBIK3n.Visible = False
            CodeRechner.CBZKn.Visible = False
            CodeRechner.CBIK2x.Visible = False
            CodeRechner.CBIK3x.Visible = False
            CodeRechner.CBZKx.Visible = False
            CodeRechner.LabelKurzeVariante.Visible = False
            CodeRechner.CBZXUA.Visible = False
            CodeRechner.CBH8.Visible = False
            CodeRechner.CBHTS.Visible = False
            CodeRechner.CBDorma.Visible = False
            CodeRechner.CBW34.Visible = False
            CodeRechner.CBW32.Visible = False
            CodeRechner.CBW26.Visible = False
            CodeRechner.CBTM.Visible = False
            CodeRechner.CBSV_SI.Visible = False
            CodeRechner.CBSV_Minus.Visible = False

            ' The SV_Minus label and both line shapes are switched with the checkboxes, so the
            ' separating lines only appear in the wide layout.
            CodeRechner.LabelSV_Minus.Visible = False
            CodeRechner.LineShape1.Visible = False
            CodeRechner.LineShape2.Visible = False

            CodeRechner.CBMSB.Visible = False
            CodeRechner.CBLSB.Visible = False
            CodeRechner.CBISMC.Visible = False
            CodeRechner.CBMSBMD.Visible = False
            CodeRechner.CBLSBMD.Visible = False
            CodeRechner.CBISMD.Visible = False

        End If

        ' CheckBox = 1 selects the wide layout, built from CR_BreiteGross, and shows the same
        ' controls. A stored value of 2 (Indeterminate) matches neither block, so the layout stays
        ' as it was.
        If My.Settings.CheckBox = 1 Then
            CodeRechner.Size = New Size(CodeRechner.CR_BreiteGross, CodeRechner.CR_Höhe)
            CodeRechner.MaximumSize = New Size(CodeRechner.CR_BreiteGross, CodeRechner.CR_Höhe)
            CodeRechner.MinimumSize = New Size(CodeRechner.CR_BreiteGross, CodeRechner.CR_Höhe)

            CodeRechner.CBNrX.Visible = True
            CodeRechner.CBNameX.Visible = True
            CodeRechner.CBPinX.Visible = True
            CodeRechner.LabelLfdNr.Visible = True
            CodeRechner.CBLfdNr.Visible = True
            CodeRechner.CBH10.Visible = True
            CodeRechner.CBIK2n.Visible = True
            CodeRechner.CBIK3n.Visible = True
            CodeRechner.CBZKn.Visible = True
            CodeRechner.CBIK2x.Visible = True
            CodeRechner.CBIK3x.Visible = True
            CodeRechner.CBZKx.Visible = True
            CodeRechner.LabelKurzeVariante.Visible = True
            CodeRechner.CBZXUA.Visible = True
            CodeRechner.CBH8.Visible = True
            CodeRechner.CBHTS.Visible = True
            CodeRechner.CBDorma.Visible = True
            CodeRechner.CBW34.Visible = True
            CodeRechner.CBW32.Visible = True
            CodeRechner.CBW26.Visible = True
            CodeRechner.CBTM.Visible = True
            CodeRechner.CBSV_SI.Visible = True
            CodeRechner.CBSV_Minus.Visible = True

            CodeRechner.LabelSV_Minus.Visible = True
            CodeRechner.LineShape1.Visible = True
            CodeRechner.LineShape2.Visible = True

            CodeRechner.CBMSB.Visible = True
            CodeRechner.CBLSB.Visible = True
            CodeRechner.CBISMC.Visible = True
            CodeRechner.CBMSBMD.Visible = True
            CodeRechner.CBLSBMD.Visible = True
            CodeRechner.CBISMD.Visible = True

        End If

        ' Liste's columns are shown or hidden from the just-stored flags. Only 0 and 1 are
        ' handled, so an Indeterminate checkbox (2) keeps the column's current visibility.
        If My.Settings.Lfd = 0 Then : Liste.Lfd.Visible = False : End If
        If My.Settings.Lfd = 1 Then : Liste.Lfd.Visible = True : End If

        If My.Settings.Nr = 0 Then : Liste.Nr.Visible = False : End If
        If My.Settings.Nr = 1 Then : Liste.Nr.Visible = True : End If

        ' The Name setting controls the Liste column Name_, with a trailing underscore.
        If My.Settings.Name = 0 Then : Liste.Name_.Visible = False : End If
        If My.Settings.Name = 1 Then : Liste.Name_.Visible = True : End If

        If My.Settings.PinX = 0 Then : Liste.Pin.Visible = False : End If
        If My.Settings.PinX = 1 Then : Liste.Pin.Visible = True : End If

        If My.Settings.Hex10 = 0 Then : Liste.Hex10.Visible = False : End If
        If My.Settings.Hex10 = 1 Then : Liste.Hex10.Visible = True : End If

        If My.Settings.IK2 = 0 Then : Liste.IK2.Visible = False : End If
        If My.Settings.IK2 = 1 Then : Liste.IK2.Visible = True : End If

        If My.Settings.IK3 = 0 Then : Liste.IK3.Visible = False : End If
        If My.Settings.IK3 = 1 Then : Liste.IK3.Visible = True : End If

        If My.Settings.ZK = 0 Then : Liste.ZK.Visible = False : End If
        If My.Settings.ZK = 1 Then : Liste.ZK.Visible = True : End If

        ' IK2_10 chooses between CodeRechner's two IK2 text boxes. A value of 0 shows TextBoxIK2n
        ' and hides TextBoxIK2x and the Liste column, and 1 does the reverse, so for either value
        ' exactly one box is visible.
        If My.Settings.IK2_10 = 0 Then
            CodeRechner.TextBoxIK2n.Visible = True
            CodeRechner.TextBoxIK2x.Visible = False
            Liste.IK2_10.Visible = False
        End If
        If My.Settings.IK2_10 = 1 Then
            Liste.IK2_10.Visible = True
            CodeRechner.TextBoxIK2n.Visible = False
            CodeRechner.TextBoxIK2x.Visible = True
        End If


        ' Same two-way switch for the IK3 text boxes and the Liste column IK3_10.
        If My.Settings.IK3_10 = 0 Then
            CodeRechner.TextBoxIK3n.Visible = True
            CodeRechner.TextBoxIK3x.Visible = False
            Liste.IK3_10.Visible = False
        End If
        If My.Settings.IK3_10 = 1 Then
            CodeRechner.TextBoxIK3n.Visible = False
            CodeRechner.TextBoxIK3x.Visible = True
            Liste.IK3_10.Visible = True
        End If


        ' Same two-way switch for the ZK text boxes and the Liste column ZK_16.
        If My.Settings.ZK_16 = 0 Then
            CodeRechner.TextBoxZKn.Visible = True
            CodeRechner.TextBoxZKx.Visible = False
            Liste.ZK_16.Visible = False
        End If
        If My.Settings.ZK_16 = 1 Then
            CodeRechner.TextBoxZKn.Visible = False
            CodeRechner.TextBoxZKx.Visible = True
            Liste.ZK_16.Visible = True
        End If

        ' The remaining flags toggle only Liste columns, each by the same 0-hides, 1-shows rule.
        If My.Settings.ZXUA = 0 Then : Liste.ZXUA.Visible = False : End If
        If My.Settings.ZXUA = 1 Then : Liste.ZXUA.Visible = True : End If

        If My.Settings.Hex8 = 0 Then : Liste.Hex8.Visible = False : End If
        If My.Settings.Hex8 = 1 Then : Liste.Hex8.Visible = True : End If

        If My.Settings.HTS = 0 Then : Liste.HTS.Visible = False : End If
        If My.Settings.HTS = 1 Then : Liste.HTS.Visible = True : End If

        If My.Settings.Dorma = 0 Then : Liste.Dorma.Visible = False : End If
        If My.Settings.Dorma = 1 Then : Liste.Dorma.Visible = True : End If

        If My.Settings.W34 = 0 Then : Liste.W34.Visible = False : End If
        If My.Settings.W34 = 1 Then : Liste.W34.Visible = True : End If

        If My.Settings.W32 = 0 Then : Liste.W32.Visible = False : End If
        If My.Settings.W32 = 1 Then : Liste.W32.Visible = True : End If

        If My.Settings.W26 = 0 Then : Liste.W26.Visible = False : End If
        If My.Settings.W26 = 1 Then : Liste.W26.Visible = True : End If

        If My.Settings.TM = 0 Then : Liste.TM.Visible = False : End If
        If My.Settings.TM = 1 Then : Liste.TM.Visible = True : End If

        If My.Settings.SV_SI = 0 Then : Liste.SV_SI.Visible = False : End If
        If My.Settings.SV_SI = 1 Then : Liste.SV_SI.Visible = True : End If

        If My.Settings.MSBMC = 0 Then : Liste.MSBMC.Visible = False : End If
        If My.Settings.MSBMC = 1 Then : Liste.MSBMC.Visible = True : End If

        If My.Settings.LSBMC = 0 Then : Liste.LSBMC.Visible = False : End If
        If My.Settings.LSBMC = 1 Then : Liste.LSBMC.Visible = True : End If

        If My.Settings.ISMC = 0 Then : Liste.ISMC.Visible = False : End If
        If My.Settings.ISMC = 1 Then : Liste.ISMC.Visible = True : End If

        If My.Settings.MSBMD = 0 Then : Liste.MSBMD.Visible = False : End If
        If My.Settings.MSBMD = 1 Then : Liste.MSBMD.Visible = True : End If

        If My.Settings.LSBMD = 0 Then : Liste.LSBMD.Visible = False : End If
        If My.Settings.LSBMD = 1 Then : Liste.LSBMD.Visible = True : End If

        If My.Settings.ISMD = 0 Then : Liste.ISMD.Visible = False : End If
        If My.Settings.ISMD = 1 Then : Liste.ISMD.Visible = True : End If

        ' Re-docks Liste when both forms sit at the top edge and Liste's X equals the docked
        ' position from before CodeRechner grew by CR_BreiteDiff. CodeRechner.Size.Width already
        ' holds the new width here. Example with ListeXdiff 10 and CR_BreiteDiff 200: new width
        ' 600, Liste at 390 (600-10-200) matches; it moves to X 590 and its width becomes the
        ' screen working-area width minus 600.
        If CodeRechner.DesktopLocation.Y = 0 And Liste.DesktopLocation.Y = 0 And Liste.DesktopLocation.X = CodeRechner.Size.Width - CodeRechner.ListeXdiff - CodeRechner.CR_BreiteDiff Then 'bei Breitenänderung CodeRechner
            Liste.Width = My.Computer.Screen.WorkingArea.Width - CodeRechner.Width
            Liste.Location = New System.Drawing.Point(CodeRechner.Size.Width - CodeRechner.ListeXdiff, 0)
        End If

        ' Mirror case for when CodeRechner shrank by CR_BreiteDiff: the old docked X was the new
        ' width minus ListeXdiff plus CR_BreiteDiff. If Liste is not at either docked spot, or the
        ' width did not change, neither test matches and Liste is left in place.
        If CodeRechner.DesktopLocation.Y = 0 And Liste.DesktopLocation.Y = 0 And Liste.DesktopLocation.X = CodeRechner.Size.Width - CodeRechner.ListeXdiff + CodeRechner.CR_BreiteDiff Then 'bei Breitenänderung CodeRechner
            Liste.Width = My.Computer.Screen.WorkingArea.Width - CodeRechner.Width
            Liste.Location = New System.Drawing.Point(CodeRechner.Size.Width - CodeRechner.ListeXdiff, 0)
        End If

        ' Counter visibility is set again from AutoCursor after the layout changes, with the same
        ' rule as at the start.
        If AutoCursor.CheckState = CheckState.Checked Then
            CodeRechner.Counter.Visible = True
        End If
        If AutoCursor.CheckState = CheckState.Unchecked Then
            CodeRechner.Counter.Visible = False
        End If

        ' The tray icon follows CBNotifyIcon. An Indeterminate state leaves the icon's visibility
        ' unchanged.
        If CBNotifyIcon.CheckState = CheckState.Checked Then
            CodeRechner.NotifyIcon.Visible = True
        End If
        If CBNotifyIcon.CheckState = CheckState.Unchecked Then
            CodeRechner.NotifyIcon.Visible = False
        End If

        ' My.Settings is persisted first, so CodeRechner.Einstellungen_speichern is called only
        ' after the new values are already written.
        My.Settings.Save()
        CodeRechner.Einstellungen_speichern()

        ' With Übernahme checked, CodeRechner's code list is replaced by the single default code
        ' for the selected reader. Each block clears the items and the text, adds one item and
        ' selects index 0. The reader is compared by reference with Is, and if it is none of LUNI,
        ' LMC or LMD nothing changes.
        If Übernahme.CheckState = CheckState.Checked Then

            ' Only one LUNI block can match, because StandardEM holds a single value. For example
            ' StandardEM = 4 with LUNI selected leaves ZXUA as the only item.
            If My.Settings.StandardEM = 0 And CodeRechner.ComboBox1Leser.SelectedItem Is CodeRechner.LUNI Then
                CodeRechner.ComboBox2Code.Items.Clear()
                CodeRechner.ComboBox2Code.Text = Nothing
                CodeRechner.ComboBox2Code.Items.Add(CodeRechner.hex10) : CodeRechner.ComboBox2Code.SelectedIndex = 0
            End If

            If My.Settings.StandardEM = 1 And CodeRechner.ComboBox1Leser.SelectedItem Is CodeRechner.LUNI Then
                CodeRechner.ComboBox2Code.Items.Clear()
                CodeRechner.ComboBox2Code.Text = Nothing
                CodeRechner.ComboBox2Code.Items.Add(CodeRechner.IK2) : CodeRechner.ComboBox2Code.SelectedIndex = 0
            End If

            If My.Settings.StandardEM = 2 And CodeRechner.ComboBox1Leser.SelectedItem Is CodeRechner.LUNI Then
                CodeRechner.ComboBox2Code.Items.Clear()
                CodeRechner.ComboBox2Code.Text = Nothing
                CodeRechner.ComboBox2Code.Items.Add(CodeRechner.IK3IS) : CodeRechner.ComboBox2Code.SelectedIndex = 0
            End If

            If My.Settings.StandardEM = 3 And CodeRechner.ComboBox1Leser.SelectedItem Is CodeRechner.LUNI Then
                CodeRechner.ComboBox2Code.Items.Clear()
                CodeRechner.ComboBox2Code.Text = Nothing
                CodeRechner.ComboBox2Code.Items.Add(CodeRechner.ZKCodierung) : CodeRechner.ComboBox2Code.SelectedIndex = 0
            End If

            If My.Settings.StandardEM = 4 And CodeRechner.ComboBox1Leser.SelectedItem Is CodeRechner.LUNI Then
                CodeRechner.ComboBox2Code.Items.Clear()
                CodeRechner.ComboBox2Code.Text = Nothing
                CodeRechner.ComboBox2Code.Items.Add(CodeRechner.ZXUA) : CodeRechner.ComboBox2Code.SelectedIndex = 0
            End If

            If My.Settings.StandardEM = 5 And CodeRechner.ComboBox1Leser.SelectedItem Is CodeRechner.LUNI Then
                CodeRechner.ComboBox2Code.Items.Clear()
                CodeRechner.ComboBox2Code.Text = Nothing
                CodeRechner.ComboBox2Code.Items.Add(CodeRechner.HEX8) : CodeRechner.ComboBox2Code.SelectedIndex = 0
            End If

            If My.Settings.StandardEM = 6 And CodeRechner.ComboBox1Leser.SelectedItem Is CodeRechner.LUNI Then
                CodeRechner.ComboBox2Code.Items.Clear()
                CodeRechner.ComboBox2Code.Text = Nothing
                CodeRechner.ComboBox2Code.Items.Add(CodeRechner.HTS) : CodeRechner.ComboBox2Code.SelectedIndex = 0
            End If

            If My.Settings.StandardEM = 7 And CodeRechner.ComboBox1Leser.SelectedItem Is CodeRechner.LUNI Then
                CodeRechner.ComboBox2Code.Items.Clear()
                CodeRechner.ComboBox2Code.Text = Nothing
                CodeRechner.ComboBox2Code.Items.Add(CodeRechner.DormaXS) : CodeRechner.ComboBox2Code.SelectedIndex = 0
            End If

            ' Index 8 gives Wiegand34 and 9 gives Wiegand32; these follow the StandardEM values
            ' set by RadioButton7 and RadioButton8 above.
            If My.Settings.StandardEM = 8 And CodeRechner.ComboBox1Leser.SelectedItem Is CodeRechner.LUNI Then
                CodeRechner.ComboBox2Code.Items.Clear()
                CodeRechner.ComboBox2Code.Text = Nothing
                CodeRechner.ComboBox2Code.Items.Add(CodeRechner.Wiegand34) : CodeRechner.ComboBox2Code.SelectedIndex = 0
            End If

            If My.Settings.StandardEM = 9 And CodeRechner.ComboBox1Leser.SelectedItem Is CodeRechner.LUNI Then
                CodeRechner.ComboBox2Code.Items.Clear()
                CodeRechner.ComboBox2Code.Text = Nothing
                CodeRechner.ComboBox2Code.Items.Add(CodeRechner.Wiegand32) : CodeRechner.ComboBox2Code.SelectedIndex = 0
            End If

            If My.Settings.StandardEM = 10 And CodeRechner.ComboBox1Leser.SelectedItem Is CodeRechner.LUNI Then
                CodeRechner.ComboBox2Code.Items.Clear()
                CodeRechner.ComboBox2Code.Text = Nothing
                CodeRechner.ComboBox2Code.Items.Add(CodeRechner.SV_SI) : CodeRechner.ComboBox2Code.SelectedIndex = 0
            End If
            '------------------------------------------------------------- ab hier MC Leser --------------------------------------------------------------
            If My.Settings.StandardMC = 0 And CodeRechner.ComboBox1Leser.SelectedItem Is CodeRechner.LMC Then
                ' Under the LMC reader, StandardMC 0, 1 or 2 leaves MSB, LSB or ISMC as the only
                ' selectable code.
                CodeRechner.ComboBox2Code.Items.Clear()
                CodeRechner.ComboBox2Code.Text = Nothing
                CodeRechner.ComboBox2Code.Items.Add(CodeRechner.MSB) : CodeRechner.ComboBox2Code.SelectedIndex = 0
            End If

            If My.Settings.StandardMC = 1 And CodeRechner.ComboBox1Leser.SelectedItem Is CodeRechner.LMC Then
                CodeRechner.ComboBox2Code.Items.Clear()
                CodeRechner.ComboBox2Code.Text = Nothing
                CodeRechner.ComboBox2Code.Items.Add(CodeRechner.LSB) : CodeRechner.ComboBox2Code.SelectedIndex = 0
            End If

            If My.Settings.StandardMC = 2 And CodeRechner.ComboBox1Leser.SelectedItem Is CodeRechner.LMC Then
                CodeRechner.ComboBox2Code.Items.Clear()
                CodeRechner.ComboBox2Code.Text = Nothing
                CodeRechner.ComboBox2Code.Items.Add(CodeRechner.ISMC) : CodeRechner.ComboBox2Code.SelectedIndex = 0
            End If

            '-------------------------------------------------------------- Ende MC-Leser -------------------------------------------------------------

            '------- MDX ----

            If My.Settings.StandardMD = 0 And CodeRechner.ComboBox1Leser.SelectedItem Is CodeRechner.LMD Then
                ' Under the LMD reader, StandardMD 0, 1 or 2 leaves MSBMD, LSBMD or ISMD as the
                ' only selectable code.
                CodeRechner.ComboBox2Code.Items.Clear()
                CodeRechner.ComboBox2Code.Text = Nothing
                CodeRechner.ComboBox2Code.Items.Add(CodeRechner.MSBMD) : CodeRechner.ComboBox2Code.SelectedIndex = 0
            End If

            If My.Settings.StandardMD = 1 And CodeRechner.ComboBox1Leser.SelectedItem Is CodeRechner.LMD Then
                CodeRechner.ComboBox2Code.Items.Clear()
                CodeRechner.ComboBox2Code.Text = Nothing
                CodeRechner.ComboBox2Code.Items.Add(CodeRechner.LSBMD) : CodeRechner.ComboBox2Code.SelectedIndex = 0
            End If

            If My.Settings.StandardMD = 2 And CodeRechner.ComboBox1Leser.SelectedItem Is CodeRechner.LMD Then
                CodeRechner.ComboBox2Code.Items.Clear()
                CodeRechner.ComboBox2Code.Text = Nothing
                CodeRechner.ComboBox2Code.Items.Add(CodeRechner.ISMD) : CodeRechner.ComboBox2Code.SelectedIndex = 0
            End If

            '-------------------------------------------------------------- Ende MDX -------------------------------------------------------------
        End If
        ' The dialog closes whether or not Übernahme was checked, after all settings have been
        ' stored and applied.
        Me.Close()
    End Sub


End Class
