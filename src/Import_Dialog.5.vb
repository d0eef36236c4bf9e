' Drives the import dialog's code-system choice and its column-selection controls. When the code
' dropdown closes, CodeCB_DropDownClosed first resets the column checkboxes to fit the selected
' file type. It then configures the CodeRechner form: it calls CodeRechner_Bereinigen, refills its
' reader list, picks a reader in ComboBox1Leser, calls ComboBox2Code_DropDown, selects the
' matching code and usually ticks and "clicks" that code's checkbox. The Nummer, Name and Pin
' checkboxes copy their state into CodeRechner's CBNrX, CBNameX and CBPinX, and Name and Pin also
' write My.Settings. The KeyPress handlers filter what can be typed into the column boxes, and the
' MouseDown handlers empty the clipboard.
Partial Public Class Import_Dialog
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Runs on every close of the dropdown, even when the user picked nothing. If the text is empty
    ''' or still StartText, the list is refilled through CodeCB_DropDownItemAdd_All. Otherwise the
    ''' file-type block resets the column controls. The CodeRechner setup below runs in both cases.
    ''' </summary>
    Private Sub CodeCB_DropDownClosed() Handles CodeCB.DropDownClosed
        ' The text is compared by content. Is compares object references, so each Is test in this
        ' handler matches only the very string or object instance that was added to the list.
        If CodeCB.Text <> StartText And CodeCB.Text <> "" Then

            ' Excel: every column checkbox is enabled and unchecked, and the Nummer, Name and Pin
            ' boxes are disabled. Unchecking ErsteZeileCheckBox and CodeCheckBox raises
            ' CheckedChanged only if they were checked, which then sets ErsteZeileTB to "1" and
            ' CodeTB to "1". The Nummer, Name and Pin handlers react to Click, which a CheckState
            ' assignment does not raise. So CodeRechner's CBNrX, CBNameX and CBPinX and
            ' My.Settings keep their previous values here.
            If DateiTypCB.SelectedItem Is excel Then
                MitteilungenTextBox.Text = DialogText4 & vbNewLine & vbNewLine & DialogText9 'Exel 1. Reihe ist meistens Kopfzeile
                ImportStartButton.Enabled = True
                ErsteZeileCheckBox.Enabled = True
                ErsteZeileCheckBox.CheckState = CheckState.Unchecked
                ErsteZeileTB.Enabled = False
                NummerCheckBox.Enabled = True
                NummerCheckBox.CheckState = CheckState.Unchecked
                NummerTB.Enabled = False
                NameCheckBox.Enabled = True
                NameCheckBox.CheckState = CheckState.Unchecked
                NameTB.Enabled = False
                PinCheckBox.Enabled = True
                PinCheckBox.CheckState = CheckState.Unchecked
                PinTB.Enabled = False
                CodeCheckBox.Enabled = True
                CodeCheckBox.CheckState = CheckState.Unchecked
            End If

            ' Same reset as the Excel branch, but skipped when the separator text equals TZ7. The
            ' plain And evaluates both operands, which has no side effect here.
            If DateiTypCB.SelectedItem Is csv And TrennzeichenCB.Text <> TZ7 Then 'csv 1. Reihe ist meistens Kopfzeile außer bei WinClockexport
                MitteilungenTextBox.Text = DialogText4 & vbNewLine & vbNewLine & DialogText9
                ImportStartButton.Enabled = True
                ErsteZeileCheckBox.Enabled = True
                ErsteZeileCheckBox.CheckState = CheckState.Unchecked
                ErsteZeileTB.Enabled = False
                NummerCheckBox.Enabled = True
                NummerCheckBox.CheckState = CheckState.Unchecked
                NummerTB.Enabled = False
                NameCheckBox.Enabled = True
                NameCheckBox.CheckState = CheckState.Unchecked
                NameTB.Enabled = False
                PinCheckBox.Enabled = True
                PinCheckBox.CheckState = CheckState.Unchecked
                PinTB.Enabled = False
                CodeCheckBox.Enabled = True
                CodeCheckBox.CheckState = CheckState.Unchecked
                ' Runs the separator handler after the reset, so anything it changes is applied on
                ' top of these defaults and not overwritten by them.
                TrennCB_TextChanged()
            End If

            ' For txt, only the message and the start button change; the column checkboxes keep
            ' whatever state they already had.
            If DateiTypCB.SelectedItem Is txt Then 'bei TXT sind immer alle Codes und Caption sowieso gecheckt und disabled 
                MitteilungenTextBox.Text = DialogText9
                ImportStartButton.Enabled = True
            End If
        Else
            ' An empty or StartText selection enables nothing; the list is only repopulated.
            CodeCB_DropDownItemAdd_All()
        End If

        ' These three calls come before any selection below, so the readers have been added to
        ' ComboBox1Leser before a SelectedItem assignment looks for one.
        CodeRechner_Bereinigen()
        CodeRechner.ComboBox1Leser_ItemAdd()
        CodeRechner.Liste_Kopfzeile()

        'Liste Codesystemen nach IK3 Auto oder IK2 R3.4 Auto filtern
        If CodeCB.SelectedItem Is IK2_3_Auto_ZWA Then
            CodeRechner.ComboBox1Leser.Items.Clear()
            CodeRechner.ComboBox2Code.Items.Clear()
        End If

        ' Unlike the branches that follow, this one sets reader LMD and code ISMD but ticks no
        ' checkbox and calls no click handler.
        If CodeCB.SelectedItem Is IK3_Auto_EXP Then
            CodeRechner.ComboBox1Leser.SelectedItem = CodeRechner.LMD
            ' Invoked after the reader is set and before the code is selected, the same order as
            ' in every branch below.
            CodeRechner.ComboBox2Code_DropDown()
            CodeRechner.ComboBox2Code.SelectedItem = CodeRechner.ISMD
        End If

        ' From here each branch follows one pattern: set the reader, call ComboBox2Code_DropDown,
        ' select the code, check its checkbox, then call that checkbox's click handler directly.
        ' The direct call is needed because setting CheckState does not raise Click. Reader LUNI
        ' is used for hex10 through SV_SI.
        If CodeCB.SelectedItem Is CodeRechner.hex10 Then
            CodeRechner.ComboBox1Leser.SelectedItem = CodeRechner.LUNI
            CodeRechner.ComboBox2Code_DropDown()
            CodeRechner.ComboBox2Code.SelectedItem = CodeRechner.hex10
            CodeRechner.CBH10.CheckState = CheckState.Checked
            CodeRechner.CBH10__Click()
        End If


        If CodeCB.SelectedItem Is CodeRechner.IK2 Then
            CodeRechner.ComboBox1Leser.SelectedItem = CodeRechner.LUNI
            CodeRechner.ComboBox2Code_DropDown()
            CodeRechner.ComboBox2Code.SelectedItem = CodeRechner.IK2
            CodeRechner.CBIK2n.CheckState = CheckState.Checked
            CodeRechner.CBIK2n__Click()
        End If

        If CodeCB.SelectedItem Is CodeRechner.IK3IS Then
            CodeRechner.ComboBox1Leser.SelectedItem = CodeRechner.LUNI
            CodeRechner.ComboBox2Code_DropDown()
            CodeRechner.ComboBox2Code.SelectedItem = CodeRechner.IK3IS
            CodeRechner.CBIK3n.CheckState = CheckState.Checked
            CodeRechner.CBIK3n__Click()
        End If

        If CodeCB.SelectedItem Is CodeRechner.ZKCodierung Then
            CodeRechner.ComboBox1Leser.SelectedItem = CodeRechner.LUNI
            CodeRechner.ComboBox2Code_DropDown()
            CodeRechner.ComboBox2Code.SelectedItem = CodeRechner.ZKCodierung
            CodeRechner.CBZKn.CheckState = CheckState.Checked
            CodeRechner.CBZKn__Click()
        End If

        If CodeCB.SelectedItem Is CodeRechner.ZXUA Then
            CodeRechner.ComboBox1Leser.SelectedItem = CodeRechner.LUNI
            CodeRechner.ComboBox2Code_DropDown()
            CodeRechner.ComboBox2Code.SelectedItem = CodeRechner.ZXUA
            CodeRechner.CBZXUA.CheckState = CheckState.Checked
            CodeRechner.CBZXUA__Click()
        End If

        If CodeCB.SelectedItem Is CodeRechner.HEX8 Then
            CodeRechner.ComboBox1Leser.SelectedItem = CodeRechner.LUNI
            CodeRechner.ComboBox2Code_DropDown()
            CodeRechner.ComboBox2Code.SelectedItem = CodeRechner.HEX8
            CodeRechner.CBH8.CheckState = CheckState.Checked
            CodeRechner.CBH8__Click()
        End If

        If CodeCB.SelectedItem Is CodeRechner.HTS Then
            CodeRechner.ComboBox1Leser.SelectedItem = CodeRechner.LUNI
            CodeRechner.ComboBox2Code_DropDown()
            CodeRechner.ComboBox2Code.SelectedItem = CodeRechner.HTS
            CodeRechner.CBHTS.CheckState = CheckState.Checked
            CodeRechner.CBHTS__Click()
        End If

        If CodeCB.SelectedItem Is CodeRechner.DormaXS Then
            CodeRechner.ComboBox1Leser.SelectedItem = CodeRechner.LUNI
            CodeRechner.ComboBox2Code_DropDown()
            CodeRechner.ComboBox2Code.SelectedItem = CodeRechner.DormaXS
            CodeRechner.CBDorma.CheckState = CheckState.Checked
            CodeRechner.CBDorma__Click()
        End If

        If CodeCB.SelectedItem Is CodeRechner.Wiegand34 Then
            CodeRechner.ComboBox1Leser.SelectedItem = CodeRechner.LUNI
            CodeRechner.ComboBox2Code_DropDown()
            CodeRechner.ComboBox2Code.SelectedItem = CodeRechner.Wiegand34
            CodeRechner.CBW34.CheckState = CheckState.Checked
            CodeRechner.CBW34__Click()
        End If

        If CodeCB.SelectedItem Is CodeRechner.Wiegand32 Then
            CodeRechner.ComboBox1Leser.SelectedItem = CodeRechner.LUNI
            CodeRechner.ComboBox2Code_DropDown()
            CodeRechner.ComboBox2Code.SelectedItem = CodeRechner.Wiegand32
            CodeRechner.CBW32.CheckState = CheckState.Checked
            CodeRechner.CBW32__Click()
        End If

        If CodeCB.SelectedItem Is CodeRechner.SV_SI Then
            CodeRechner.ComboBox1Leser.SelectedItem = CodeRechner.LUNI
            CodeRechner.ComboBox2Code_DropDown()
            CodeRechner.ComboBox2Code.SelectedItem = CodeRechner.SV_SI
            CodeRechner.CBSV_SI.CheckState = CheckState.Checked
            CodeRechner.CBSV_SI__Click()
        End If

        ' MSB, LSB and ISMC use reader LMC instead of LUNI.
        If CodeCB.SelectedItem Is CodeRechner.MSB Then
            CodeRechner.ComboBox1Leser.SelectedItem = CodeRechner.LMC
            CodeRechner.ComboBox2Code_DropDown()
            CodeRechner.ComboBox2Code.SelectedItem = CodeRechner.MSB
            CodeRechner.CBMSB.CheckState = CheckState.Checked
            CodeRechner.CBMSB__Click()
        End If

        If CodeCB.SelectedItem Is CodeRechner.LSB Then
            CodeRechner.ComboBox1Leser.SelectedItem = CodeRechner.LMC
            CodeRechner.ComboBox2Code_DropDown()
            CodeRechner.ComboBox2Code.SelectedItem = CodeRechner.LSB
            CodeRechner.CBLSB.CheckState = CheckState.Checked
            CodeRechner.CBLSB__Click()
        End If

        If CodeCB.SelectedItem Is CodeRechner.ISMC Then
            CodeRechner.ComboBox1Leser.SelectedItem = CodeRechner.LMC
            CodeRechner.ComboBox2Code_DropDown()
            CodeRechner.ComboBox2Code.SelectedItem = CodeRechner.ISMC
            CodeRechner.CBISMC.CheckState = CheckState.Checked
            CodeRechner.CBISMC__Click()
        End If

        ' MSBMD, LSBMD and ISMD use reader LMD.
        If CodeCB.SelectedItem Is CodeRechner.MSBMD Then
            CodeRechner.ComboBox1Leser.SelectedItem = CodeRechner.LMD
            CodeRechner.ComboBox2Code_DropDown()
            CodeRechner.ComboBox2Code.SelectedItem = CodeRechner.MSBMD
            CodeRechner.CBMSBMD.CheckState = CheckState.Checked
            CodeRechner.CBMSBMD__Click()
        End If

        If CodeCB.SelectedItem Is CodeRechner.LSBMD Then
            CodeRechner.ComboBox1Leser.SelectedItem = CodeRechner.LMD
            CodeRechner.ComboBox2Code_DropDown()
            CodeRechner.ComboBox2Code.SelectedItem = CodeRechner.LSBMD
            CodeRechner.CBLSBMD.CheckState = CheckState.Checked
            CodeRechner.CBLSBMD__Click()
        End If

        If CodeCB.SelectedItem Is CodeRechner.ISMD Then
            CodeRechner.ComboBox1Leser.SelectedItem = CodeRechner.LMD
            CodeRechner.ComboBox2Code_DropDown()
            CodeRechner.ComboBox2Code.SelectedItem = CodeRechner.ISMD
            CodeRechner.CBISMD.CheckState = CheckState.Checked
            CodeRechner.CBISMD__Click()
        End If

    End Sub

    ''' <summary>
    ''' The text box holds the first data row. Checked means row 2, skipping one header row;
    ''' unchecked means row 1 with the box locked. The Excel and csv reset also triggers this
    ''' handler when it unchecks a checked box.
    ''' </summary>
    Private Sub ÜberschriftCheckBox_CheckedChanged(sender As Object, e As EventArgs) Handles ErsteZeileCheckBox.CheckedChanged
        If ErsteZeileCheckBox.CheckState = CheckState.Checked Then
            ErsteZeileTB.Enabled = True
            ErsteZeileTB.Text = "2"
        Else
            ErsteZeileTB.Enabled = False
            ErsteZeileTB.Text = "1"
        End If
    End Sub

    ''' <summary>
    ''' Checked empties CodeTB so the user must type a column; unchecked locks it at "1".
    ''' </summary>
    Private Sub CodeCheckBox_CheckedChanged(sender As Object, e As EventArgs) Handles CodeCheckBox.CheckedChanged
        If CodeCheckBox.CheckState = CheckState.Checked Then
            CodeTB.Enabled = True
            CodeTB.Text = ""
        Else
            CodeTB.Enabled = False
            CodeTB.Text = "1"
        End If
    End Sub

    ''' <summary>
    ''' Wired to Click, not CheckedChanged. CheckBox toggles its state before raising Click, so
    ''' CheckState here is already the new value. It is mirrored to CBNrX first, and CBNrX_Click
    ''' runs last, after the text box has been enabled or disabled.
    ''' </summary>
    Private Sub NummerCheckBox_CheckedChanged(sender As Object, e As EventArgs) Handles NummerCheckBox.Click
        CodeRechner.CBNrX.CheckState = NummerCheckBox.CheckState
        If NummerCheckBox.CheckState = CheckState.Unchecked Then
            NummerTB.Enabled = False
        Else
            ' The Winfem file and clipboard have fixed columns; the checkbox can be checked but the
            ' column box stays disabled.
            If DateiTypCB.SelectedItem Is winfem Or DateiTypCB.SelectedItem Is winfemZwA Then 'txt Datei
                NummerTB.Enabled = False
            Else
                NummerTB.Enabled = True
            End If
        End If
        CodeRechner.CBNrX_Click()
    End Sub

    ''' <summary>
    ''' Same flow as the Nummer handler, plus My.Settings.Name: 0 when unchecked, 1 when checked.
    ''' For winfem and winfemZwA the checked path does not write the setting, so it keeps its
    ''' earlier value.
    ''' </summary>
    Private Sub NameCheckBox_CheckedChanged(sender As Object, e As EventArgs) Handles NameCheckBox.Click
        CodeRechner.CBNameX.CheckState = NameCheckBox.CheckState
        If NameCheckBox.CheckState = CheckState.Unchecked Then
            My.Settings.Name = 0
            NameTB.Enabled = False
        Else
            If DateiTypCB.SelectedItem Is winfem Or DateiTypCB.SelectedItem Is winfemZwA Then 'txt Datei
                NameTB.Enabled = False
            Else
                My.Settings.Name = 1
                NameTB.Enabled = True
            End If
        End If
        CodeRechner.CBNameX__Click()
    End Sub

    ''' <summary>
    ''' Mirrors the Name handler with My.Settings.PinX. Here too, a checked box under winfem or
    ''' winfemZwA leaves PinX unchanged.
    ''' </summary>
    Private Sub PinCheckBox_CheckedChanged(sender As Object, e As EventArgs) Handles PinCheckBox.Click
        CodeRechner.CBPinX.CheckState = PinCheckBox.CheckState
        If PinCheckBox.CheckState = CheckState.Unchecked Then
            My.Settings.PinX = 0
            PinTB.Enabled = False
        Else
            If DateiTypCB.SelectedItem Is winfem Or DateiTypCB.SelectedItem Is winfemZwA Then 'txt Datei
                PinTB.Enabled = False
            Else
                My.Settings.PinX = 1
                PinTB.Enabled = True
            End If
        End If
        CodeRechner.CBPinX__Click()
    End Sub

    ''' <summary>
    ''' Allows only the digits 0–9 (codes 48–57) and backspace (8). Any other key is marked handled
    ''' and discarded; for example "a" (97) is rejected, and so is "-" (45).
    ''' </summary>
    Private Sub ErsteZeileTB_KeyPress(sender As Object, e As KeyPressEventArgs) Handles ErsteZeileTB.KeyPress
        Dim AscI As Integer
        AscI = Asc(e.KeyChar)
        If (AscI < 48 OrElse AscI > 57) AndAlso AscI <> 8 Then
            e.Handled = True
        End If
    End Sub

    ''' <summary>
    ''' The Not(...) condition is true for a digit, a–z (97–122) or A–Z (65–90), and backspace is
    ''' also let through. Everything else is discarded. Lowercase letters pass the filter and are
    ''' then turned into capitals, so typing "c" (99) puts "C" into the box.
    ''' </summary>
    Private Sub CodeTB_KeyPress(sender As Object, e As KeyPressEventArgs) Handles CodeTB.KeyPress
        Dim AscI As Integer
        AscI = Asc(e.KeyChar)
        If Not ((AscI < 48 OrElse AscI > 57) AndAlso (AscI < 97 OrElse AscI > 122) AndAlso (AscI < 65 OrElse AscI > 90)) OrElse AscI = 8 Then

        Else
            e.Handled = True
        End If
        If Char.IsLower(e.KeyChar) Then
            e.KeyChar = Char.ToUpper(e.KeyChar)
        End If
    End Sub

    ''' <summary>
    ''' Same alphanumeric filter and upper-casing as CodeTB_KeyPress.
    ''' </summary>
    Private Sub NummerTB_KeyPress(sender As Object, e As KeyPressEventArgs) Handles NummerTB.KeyPress
        Dim AscI As Integer
        AscI = Asc(e.KeyChar)
        If Not ((AscI < 48 OrElse AscI > 57) AndAlso (AscI < 97 OrElse AscI > 122) AndAlso (AscI < 65 OrElse AscI > 90)) OrElse AscI = 8 Then

        Else
            e.Handled = True
        End If
        If Char.IsLower(e.KeyChar) Then
            e.KeyChar = Char.ToUpper(e.KeyChar)
        End If
    End Sub

    ''' <summary>
    ''' Same alphanumeric filter and upper-casing as CodeTB_KeyPress.
    ''' </summary>
    Private Sub NameTB_KeyPress(sender As Object, e As KeyPressEventArgs) Handles NameTB.KeyPress
        Dim AscI As Integer
        AscI = Asc(e.KeyChar)
        If Not ((AscI < 48 OrElse AscI > 57) AndAlso (AscI < 97 OrElse AscI > 122) AndAlso (AscI < 65 OrElse AscI > 90)) OrElse AscI = 8 Then

        Else
            e.Handled = True
        End If
        If Char.IsLower(e.KeyChar) Then
            e.KeyChar = Char.ToUpper(e.KeyChar)
        End If
    End Sub

    ''' <summary>
    ''' Same alphanumeric filter and upper-casing as CodeTB_KeyPress.
    ''' </summary>
    Private Sub PinTB_KeyPress(sender As Object, e As KeyPressEventArgs) Handles PinTB.KeyPress
        Dim AscI As Integer
        AscI = Asc(e.KeyChar)
        If Not ((AscI < 48 OrElse AscI > 57) AndAlso (AscI < 97 OrElse AscI > 122) AndAlso (AscI < 65 OrElse AscI > 90)) OrElse AscI = 8 Then

        Else
            e.Handled = True
        End If
        If Char.IsLower(e.KeyChar) Then
            e.KeyChar = Char.ToUpper(e.KeyChar)
        End If
    End Sub

    ''' <summary>
    ''' Runs on any mouse button press in the box, not only a completed click. It empties the whole
    ''' system clipboard, so text copied in other programs is lost, and a later paste into this box
    ''' has nothing to insert.
    ''' </summary>
    Private Sub ErsteZeileTB_Click(sender As Object, e As MouseEventArgs) Handles ErsteZeileTB.MouseDown
        Clipboard.Clear()
    End Sub

    ''' <summary>
    ''' Same clipboard clearing as for ErsteZeileTB.
    ''' </summary>
    Private Sub CodeTB_Click(sender As Object, e As MouseEventArgs) Handles CodeTB.MouseDown
        Clipboard.Clear()
    End Sub

    ''' <summary>
    ''' Same clipboard clearing as for ErsteZeileTB.
    ''' </summary>
    Private Sub NummerTB_Click(sender As Object, e As MouseEventArgs) Handles NummerTB.MouseDown
        Clipboard.Clear()
    End Sub

    ''' <summary>
    ''' Same clipboard clearing as for ErsteZeileTB.
    ''' </summary>
    Private Sub NameTB_Click(sender As Object, e As MouseEventArgs) Handles NameTB.MouseDown
        Clipboard.Clear()
    End Sub

    ''' <summary>
    ''' Same clipboard clearing as for ErsteZeileTB.
    ''' </summary>
    Private Sub PinTB_Click(sender As Object, e As MouseEventArgs) Handles PinTB.MouseDown
        Clipboard.Clear()
    End Sub


End Class
