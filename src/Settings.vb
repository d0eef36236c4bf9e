' Settings dialog that copies the stored My.Settings values into its check boxes, radio buttons
' and number box, and puts the main program window back into its working state when it closes.
' Load places the dialog centred over CodeRechner or Liste, clamped to the screen's working area.
' Shown then calls CodeRechner.Einstellungen_laden and fills the controls with
' Oberfläche_konfigurieren. Rückgängig repeats that pair, while Standardwerte only sets the
' controls and writes nothing to My.Settings. Closing reloads My.Settings from storage before
' CodeRechner reads it again.
Partial Public Class Settings
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Chooses the window to centre on: Liste when CodeRechner is hidden or minimized, or when
    ''' CodeRechner.Aktive_Form is "Liste", otherwise CodeRechner; if Liste is also hidden or
    ''' minimized the dialog is simply centred on the screen.
    ''' </summary>
    Private Sub MyBase_Load(ByVal sender As System.Object,
                            ByVal e As System.EventArgs) Handles MyBase.Load
        If CodeRechner.Visible = False Or
            CodeRechner.WindowState = FormWindowState.Minimized Then GoTo Liste

        If CodeRechner.Aktive_Form = "Liste" Then GoTo Liste
        GoTo Weiter
Liste:
        If Liste.Visible = False Or
            Liste.WindowState = FormWindowState.Minimized Then
            Me.CenterToScreen()
            GoTo 9999
        End If

        ' The allowed range for the top-left corner is 0 up to the working-area size minus the
        ' dialog size, so the dialog stays fully inside the working area when it fits.
        Dim scrWidthWF As Integer =
       My.Computer.Screen.WorkingArea.Width
        Dim scrHeightWF As Integer =
            My.Computer.Screen.WorkingArea.Height
        Dim scrWidth As Integer = Me.Size.Width
        Dim scrHeight As Integer = Me.Size.Height

        Dim scrWidthWF1 As Integer = 0
        Dim scrWidthWF2 As Integer = scrWidthWF - scrWidth

        Dim scrHeightWF1 As Integer = 0
        Dim scrHeightWF2 As Integer = scrHeightWF - scrHeight

        Dim Xu1 As Integer = 0
        Dim Xu2 As Integer = 0

        ' The "/" divisions produce Doubles that are rounded back to Integer. Example: Liste at
        ' X=100 and 800 wide with a 400-wide dialog gives 100 + 400 - 200 = 300.
        Dim X As Integer =
            Liste.Location.X + Liste.Width / 2 - Me.Width / 2
        Dim Y As Integer =
            Liste.Location.Y + Liste.Height / 2 - Me.Height / 2
        Xu2 = Y
        Xu1 = X
        ' Each axis is clamped against the untouched X or Y. Example: a working width of 1920 and
        ' a dialog 400 wide cap X at 1520, so a computed 1700 becomes 1520 and a computed -30
        ' becomes 0.
        If X > scrWidthWF2 Then Xu1 = scrWidthWF2
        If Y > scrHeightWF2 Then Xu2 = scrHeightWF2
        If scrWidthWF1 > X Then Xu1 = scrWidthWF1
        If scrHeightWF1 > Y Then Xu2 = scrHeightWF1
        Me.Location = New Point(Xu1, Xu2)
        GoTo 9999
' The variables were declared in the Liste branch, and the GoTo skipped their initializers, but
' they are in scope for the whole procedure. Every one is therefore reassigned here before use.
Weiter:
        scrWidthWF =
         My.Computer.Screen.WorkingArea.Width
        scrHeightWF =
            My.Computer.Screen.WorkingArea.Height
        scrWidth = Me.Size.Width
        scrHeight = Me.Size.Height
        scrWidthWF1 = 0
        scrWidthWF2 = scrWidthWF - scrWidth

        scrHeightWF1 = 0
        scrHeightWF2 = scrHeightWF - scrHeight

        Xu1 = 0
        Xu2 = 0

        ' Same centring and clamping as the Liste branch, but measured from CodeRechner's position
        ' and size.
        X = CodeRechner.Location.X + CodeRechner.Width /
            2 - Me.Width / 2
        Y = CodeRechner.Location.Y + CodeRechner.Height /
            2 - Me.Height / 2
        Xu2 = Y
        Xu1 = X
        If X > scrWidthWF2 Then Xu1 = scrWidthWF2
        If Y > scrHeightWF2 Then Xu2 = scrHeightWF2
        If scrWidthWF1 > X Then Xu1 = scrWidthWF1
        If scrHeightWF1 > Y Then Xu2 = scrHeightWF1
        Me.Location = New Point(Xu1, Xu2)
9999:
    End Sub

    ''' <summary>
    ''' If Einstellungen_laden raises an error, the handler calls Einstellungen_speichern instead.
    ''' The controls are filled from My.Settings on both paths.
    ''' </summary>
    Private Sub MyBase_Shown() Handles Me.Shown
        On Error GoTo 5000
        CodeRechner.Einstellungen_laden()
        GoTo 6000
5000:
        CodeRechner.Einstellungen_speichern()
6000:
        Oberfläche_konfigurieren()
    End Sub

    ''' <summary>
    ''' Copies each stored setting into its control. Any setting with a value outside the cases
    ''' handled here leaves its control as it was.
    ''' </summary>
    Private Sub Oberfläche_konfigurieren()
        ' A stored count below 1 is replaced by 20 in My.Settings itself, so the corrected value
        ' is kept if the settings are saved later. Assigning Value outside the control's
        ' Minimum..Maximum range raises ArgumentOutOfRangeException.
        If My.Settings.NumUpDown < 1 Then
            My.Settings.NumUpDown = 20
        End If
        NumericUpDown1.Value = My.Settings.NumUpDown
        If NumericUpDown1.Value < 1 Then NumericUpDown1.Value = 20

        ' Each setting is assigned straight to CheckState, so the stored number is used as the
        ' enum value: 0 gives Unchecked and 1 gives Checked.
        SetWarnCB.CheckState = My.Settings.Allgemeine_Warnungen
        ÖffnenSetting.CheckState =
            My.Settings.ListeÖffnen
        CheckBoxSetting.CheckState = My.Settings.CheckBox
        AutoCursor.CheckState = My.Settings.AutoCursor

        CBNotifyIcon.CheckState = My.Settings.NotifyIconShow
        CBUpdate.CheckState = My.Settings.Updates
        CBLfdNr.CheckState = My.Settings.Lfd
        CBNrX.CheckState = My.Settings.Nr
        CBNameX.CheckState = My.Settings.Name
        CBPinX.CheckState = My.Settings.PinX
        '-----------------------------------------------
        CBH10.CheckState = My.Settings.Hex10
        CBIK2n.CheckState = My.Settings.IK2
        CBIK3n.CheckState = My.Settings.IK3
        CBZKn.CheckState = My.Settings.ZK
        CBIK2x.CheckState = My.Settings.IK2_10
        CBIK3x.CheckState = My.Settings.IK3_10
        CBZKx.CheckState = My.Settings.ZK_16
        CBZX.CheckState = My.Settings.ZXUA
        CBH8.CheckState = My.Settings.Hex8
        CBHTS.CheckState = My.Settings.HTS
        CBDorma.CheckState = My.Settings.Dorma
        '-----------------------------------------------
        CBW34.CheckState = My.Settings.W34
        CBW32.CheckState = My.Settings.W32
        CBW26.CheckState = My.Settings.W26
        CBTM.CheckState = My.Settings.TM
        CBSV_SI.CheckState = My.Settings.SV_SI
        CBSV_Minus.CheckState = My.Settings.SV_Minus
        CBMSB.CheckState = My.Settings.MSBMC
        CBLSB.CheckState = My.Settings.LSBMC
        CBISMC.CheckState = My.Settings.ISMC
        CBMSBMD.CheckState = My.Settings.MSBMD
        CBLSBMD.CheckState = My.Settings.LSBMD
        CBIS.CheckState = My.Settings.ISMD
        '-----------------------------------------------
        If My.Settings.Dublettenalarm = 0 Then
            ' Dublettenalarm values 0, 1 and 2 each select exactly one of the three alarm buttons;
            ' any other value leaves all three untouched.
            DublettenAlarmAus.Checked = True
            DublettenAlarmEinNurSummer.Checked = False
            DublettenAlarmEinMitFrage.Checked = False
        End If
        '-----------------------------------------------
        If My.Settings.Dublettenalarm = 1 Then
            DublettenAlarmAus.Checked = False
            DublettenAlarmEinNurSummer.Checked = True
            DublettenAlarmEinMitFrage.Checked = False
        End If
        '-----------------------------------------------
        If My.Settings.Dublettenalarm = 2 Then
            DublettenAlarmAus.Checked = False
            DublettenAlarmEinNurSummer.Checked = False
            DublettenAlarmEinMitFrage.Checked = True
        End If
        '-----------------------------------------------
        If My.Settings.DubletteNr = 1 Then
            ' Only a stored 1 checks the box; 0 or any other number unchecks it. The same rule
            ' holds for DubletteCode and DublettePin below.
            CB_DublNr.CheckState = CheckState.Checked
        Else
            CB_DublNr.CheckState =
            CheckState.Unchecked
        End If
        '-----------------------------------------------

        If My.Settings.DubletteCode = 1 Then
            CB_DublCode.CheckState = CheckState.Checked
        Else
            CB_DublCode.CheckState =
            CheckState.Unchecked
        End If
        '-----------------------------------------------
        If My.Settings.DublettePin = 1 Then
            CB_DublPin.CheckState = CheckState.Checked
        Else
            CB_DublPin.CheckState =
            CheckState.Unchecked
        End If

        '-----------------------------------------------

        AutoFokusCB.CheckState = My.Settings.Autofocus

        ' All six separator boxes are cleared first, so at most one ends up checked. Tab and space
        ' are stored as the words "TAB" and "Space"; an unknown value leaves every box unchecked.
        CBPunkt.CheckState = CheckState.Unchecked
        CBKomma.CheckState = CheckState.Unchecked
        CBSemikolon.CheckState = CheckState.Unchecked
        CBTab.CheckState = CheckState.Unchecked
        CBLeer.CheckState = CheckState.Unchecked
        CBStrich.CheckState = CheckState.Unchecked
        If My.Settings.CSV_Trenner = "." Then _
            CBPunkt.CheckState = CheckState.Checked
        If My.Settings.CSV_Trenner = "," Then _
            CBKomma.CheckState = CheckState.Checked
        If My.Settings.CSV_Trenner = ";" Then _
            CBSemikolon.CheckState = CheckState.Checked
        If My.Settings.CSV_Trenner = "TAB" Then _
            CBTab.CheckState = CheckState.Checked
        If My.Settings.CSV_Trenner = "Space" Then _
            CBLeer.CheckState = CheckState.Checked
        If My.Settings.CSV_Trenner = "|" Then _
            CBStrich.CheckState = CheckState.Checked

        ' Extensions are stored without a dot and compared case-sensitively, so "CSV" would check
        ' neither box.
        CBCSV.CheckState = CheckState.Unchecked
        CBTXT.CheckState = CheckState.Unchecked
        If My.Settings.CSV_Erweiterung = "csv" Then _
            CBCSV.CheckState = CheckState.Checked
        If My.Settings.CSV_Erweiterung = "txt" Then _
            CBTXT.CheckState = CheckState.Checked

        '-------------------------------
        If My.Settings.StandardEM = 0 Then RadioButton1.Checked =
            True
        ' StandardEM maps 0 to 10 onto the buttons out of numeric order: for example 4 selects
        ' RadioButton16, 6 selects RadioButton15 and 10 selects RadioButton17. Values outside
        ' 0..10 change no button.
        If My.Settings.StandardEM = 1 Then RadioButton2.Checked =
            True
        If My.Settings.StandardEM = 2 Then RadioButton3.Checked =
            True
        If My.Settings.StandardEM = 3 Then RadioButton4.Checked =
            True
        If My.Settings.StandardEM = 4 Then RadioButton16.Checked =
            True
        If My.Settings.StandardEM = 5 Then RadioButton5.Checked =
            True
        If My.Settings.StandardEM = 6 Then RadioButton15.Checked =
            True
        If My.Settings.StandardEM = 7 Then RadioButton6.Checked =
            True
        If My.Settings.StandardEM = 8 Then RadioButton7.Checked =
            True
        If My.Settings.StandardEM = 9 Then RadioButton8.Checked =
            True
        If My.Settings.StandardEM = 10 Then RadioButton17.Checked =
            True
        '-------------------------------
        If My.Settings.StandardMC = 0 Then RadioButton9.Checked =
            True
        ' StandardMC 0..2 selects RadioButton9..11 and StandardMD 0..2 selects RadioButton12..14,
        ' in order.
        If My.Settings.StandardMC = 1 Then RadioButton10.Checked =
            True
        If My.Settings.StandardMC = 2 Then RadioButton11.Checked =
            True
        '-------------------------------
        If My.Settings.StandardMD = 0 Then RadioButton12.Checked =
            True
        If My.Settings.StandardMD = 1 Then RadioButton13.Checked =
            True
        If My.Settings.StandardMD = 2 Then RadioButton14.Checked =
            True
    End Sub

    Private Sub Settings_KeyDown(ByVal sender As Object,
                              ByVal e As System.Windows.Forms.KeyEventArgs) _
                              Handles Me.KeyDown
        ' F1 runs the same handler as the Hilfe menu entry.
        If e.KeyCode = Keys.F1 Then HilfeToolStripMenuItem_Click()
    End Sub

    ''' <summary>
    ''' Public, so other code can also run this restore sequence. It returns Liste and CodeRechner
    ''' to an enabled, interactive state.
    ''' </summary>
    Public Sub Settings_FormClosing(ByVal sender As Object,
                             ByVal e As System.Windows.Forms.FormClosingEventArgs _
                             ) Handles Me.FormClosing

        Liste.Enabled = True
        ' Reload reads the persisted values back, so any setting changed in memory but not saved
        ' is discarded before CodeRechner redraws its colours from them.
        My.Settings.Reload()
        CodeRechner.Farben_AusgabeTexte2()


        ' Only 1 shows the tray icon and only 0 hides it; any other value keeps the current
        ' visibility.
        If My.Settings.NotifyIconShow = 1 Then
            CodeRechner.NotifyIcon.Visible = True
        End If
        If My.Settings.NotifyIconShow = 0 Then
            CodeRechner.NotifyIcon.Visible = False
        End If
        ' Stops Timer1, clears and recolours the input box, shows the counter and focuses the
        ' input before re-enabling the main window and its tray menu.
        CodeRechner.Timer1.Enabled = False
        CodeRechner.TextBoxEingabe.ResetText()
        CodeRechner.TextBoxEingabe.BackColor = SystemColors.ButtonHighlight
        CodeRechner.Counter.Visible = True
        CodeRechner.TextBoxEingabe.Focus()
        CodeRechner.Enabled = True
        CodeRechner.BringToFront()
        CodeRechner.NotifyIconMenuStrip.Enabled = True
    End Sub

    ''' <summary>
    ''' Opens Hilfe.pdf from the program folder. Any failure to start it, such as a missing file or
    ''' no program to open it, jumps to the message at 200.
    ''' </summary>
    Private Sub HilfeToolStripMenuItem_Click() Handles Hilfe.Click
        On Error GoTo 200
        Dim CD As System.Diagnostics.ProcessStartInfo =
            New System.Diagnostics.ProcessStartInfo
        With CD
            .WorkingDirectory = Application.StartupPath
            .FileName = Application.StartupPath & "/Hilfe.pdf"
        End With
        Process.Start(CD)
        GoTo 300
200:
        ' Msg_Box takes no arguments, so Meldung, Titel and Typ are filled before it is called.
        CodeRechner.Meldung = "   Hilfedatei nicht gefunden" & vbCr &
            "                     oder" & vbCr & "kein Akrobat Reader installiert."
        CodeRechner.Titel = "Fehler"
        CodeRechner.Typ = vbCritical
        CodeRechner.Msg_Box()
300:
    End Sub

    Private Sub MouseOverHilfe() Handles Hilfe.MouseMove
        ' The Hilfe entry is highlighted while the mouse is over it and reset in MouseLeaveHilfe.
        Hilfe.BackColor = SystemColors.MenuHighlight
    End Sub

    Private Sub MouseLeaveHilfe() Handles Hilfe.MouseLeave
        Hilfe.BackColor = SystemColors.Control
    End Sub

    ''' <summary>
    ''' Reloads the settings through CodeRechner and refreshes every control. Unlike Shown, there is
    ''' no error handler here, so a failure in Einstellungen_laden reaches the caller.
    ''' </summary>
    Private Sub Rückgängig_und_neu_laden() Handles Rückgängig.Click
        CodeRechner.Einstellungen_laden()
        Oberfläche_konfigurieren()
        Übernahme.CheckState = CheckState.Checked
    End Sub

    ''' <summary>
    ''' Only the controls are reset; My.Settings keeps its values until something else stores the
    ''' controls' state. The selections match what Oberfläche_konfigurieren shows for value 0 or the
    ''' fallback: 20 in the number box, RadioButton1, 9 and 12, semicolon separator and the csv
    ''' extension.
    ''' </summary>
    Private Sub StandardwerteLadenToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Standardwerte.Click

        SetWarnCB.CheckState = CheckState.Unchecked
        ÖffnenSetting.CheckState = CheckState.Unchecked
        CheckBoxSetting.CheckState = CheckState.Unchecked
        AutoCursor.CheckState = CheckState.Checked

        NumericUpDown1.Value = 20
        CBLfdNr.CheckState = CheckState.Checked
        CBNrX.CheckState = CheckState.Checked
        CBNameX.CheckState = CheckState.Checked
        CBPinX.CheckState = CheckState.Unchecked
        CBH10.CheckState = CheckState.Unchecked
        CBIK2n.CheckState = CheckState.Checked
        CBIK3n.CheckState = CheckState.Unchecked
        CBZKn.CheckState = CheckState.Unchecked
        CBIK2x.CheckState = CheckState.Unchecked
        CBIK3x.CheckState = CheckState.Unchecked
        CBZKx.CheckState = CheckState.Unchecked
        CBZX.CheckState = CheckState.Unchecked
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
        CBIS.CheckState = CheckState.Unchecked
        '-----------------------------------------------
        DublettenAlarmAus.Checked = True
        DublettenAlarmEinNurSummer.Checked = False
        DublettenAlarmEinMitFrage.Checked = False
        CB_DublNr.CheckState = CheckState.Unchecked
        CB_DublCode.CheckState = CheckState.Unchecked
        CB_DublPin.CheckState = CheckState.Unchecked

        AutoFokusCB.CheckState = CheckState.Unchecked
        RadioButton1.Checked = True
        RadioButton9.Checked = True
        RadioButton12.Checked = True


        CBPunkt.CheckState = CheckState.Unchecked
        CBKomma.CheckState = CheckState.Unchecked
        CBSemikolon.CheckState = CheckState.Checked
        CBTab.CheckState = CheckState.Unchecked
        CBLeer.CheckState = CheckState.Unchecked
        CBStrich.CheckState = CheckState.Unchecked
        CBCSV.CheckState = CheckState.Checked
        CBTXT.CheckState = CheckState.Unchecked

        ' The tray icon box is checked by default, while the update box is left unchecked.
        CBNotifyIcon.CheckState = CheckState.Checked
        CBUpdate.CheckState = CheckState.Unchecked
        Übernahme.CheckState = CheckState.Checked
    End Sub
End Class
