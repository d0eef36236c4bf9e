' Handles choosing the import file and the separator in the import dialog. The open button shows a
' file picker whose title and filter depend on the type chosen in DateiTypCB. It then checks the
' picked file's extension and either sets up the option controls, the code-format list and the
' message text for that type, or resets them all and reports an error through
' OpenFileDialog_Error. The TrennzeichenCB handlers keep the separator field either on one of six
' presets or on a free entry of exactly one character, and together with CodeCB they decide
' whether ImportStartButton is enabled. The CodeCB fill methods build a format list only when
' CodeCB's text is empty and preselect its first entry; for the full list that entry is the
' StartText placeholder, which the separator handlers treat as no format chosen.
Partial Public Class Import_Dialog
    Inherits System.Windows.Forms.Form

    ' MessageBox

    ' Dateipfad

    ' Dateititel

    ' Dateifilter

    '#### Procedure ####

    ' Button Öffnen
    Private Sub ÖffnenButton_Click() Handles ÖffnenButton.Click
        ' Any run-time error in this handler jumps to label 1000, which closes the dialog.
        On Error GoTo 1000

        ' The default extension and the previous file name are cleared, so each opening starts on
        ' the desktop with an empty name field.
        OpenFileDialog1.DefaultExt = ""
        OpenFileDialog1.InitialDirectory = Environment.GetFolderPath(Environment.SpecialFolder.Desktop)
        OpenFileDialog1.FileName = ""

        ' The type checks compare SelectedItem by reference with the excel, csv, txt and winfem
        ' items, so they match only those exact objects. In Excel mode, CodeRechner.xlVerDec below
        ' 12 picks title and filter set 1 and any other value picks set 2. If CodeRechner.xlIsInst
        ' is not True, OFD_Titel and the filter keep the values they had before.
        If DateiTypCB.SelectedItem Is excel Then
            If CodeRechner.xlIsInst = True Then
                If CodeRechner.xlVerDec < 12 Then
                    OFD_Titel = OFD_Titel1
                    OpenFileDialog1.Filter = OFD_Filter1
                Else
                    OFD_Titel = OFD_Titel2
                    OpenFileDialog1.Filter = OFD_Filter2
                End If
            End If
        End If

        If DateiTypCB.SelectedItem Is csv Then
            OFD_Titel = OFD_Titel3
            OpenFileDialog1.Filter = OFD_Filter3
        End If

        If DateiTypCB.SelectedItem Is txt Then
            OFD_Titel = OFD_Titel4
            OpenFileDialog1.Filter = OFD_Filter4
        End If

        If DateiTypCB.SelectedItem Is winfem Then
            OFD_Titel = OFD_Titel5
            OpenFileDialog1.Filter = OFD_Filter5
        End If

        ' OFD_Titel is set in at most one of the blocks above, so if no type matched, the title
        ' from the previous opening is shown again.
        OpenFileDialog1.Title = OFD_Titel
        ' Cancelling the picker leaves every control as it was, because all the work below runs
        ' only on OK.
        If OpenFileDialog1.ShowDialog() = Windows.Forms.DialogResult.OK Then

            ' FileInfo splits the picked path, and Extension keeps its dot. For example,
            ' "C:\Data\list.xlsx" gives DirectoryName "C:\Data", Name "list.xlsx" and Extension
            ' ".xlsx".
            Dim x As System.IO.FileInfo = New System.IO.FileInfo(OpenFileDialog1.FileName)
            FileDir = x.DirectoryName
            FileNameX = x.Name
            FileExt = x.Extension
            Trenner = "\"

            ' The last character of FileDir is found by reversing the string and taking its first
            ' character. A root folder such as "C:\" already ends in a backslash, so Trenner
            ' becomes empty and the rebuilt path is "C:\list.xlsx" rather than "C:\\list.xlsx".
            Dim reverseDir As String
            Dim Zeichen As String
            reverseDir = StrReverse(FileDir)
            Zeichen = Mid(reverseDir, 1, 1)
            If Zeichen = "\" Then
                Trenner = ""
            End If

            ' Excel mode accepts .xlsx, .xls and .csv. The first row and code position are fixed
            ' at "1" with their controls locked, and the separator stays disabled.
            If DateiTypCB.SelectedItem Is excel Then
                If FileExt = ".xlsx" Or FileExt = ".xls" Or FileExt = ".csv" Then
                    TrennzeichenCB.Enabled = False

                    ErsteZeileCheckBox.Enabled = False
                    ErsteZeileTB.Enabled = False
                    ErsteZeileTB.Text = "1"

                    CodeCheckBox.Enabled = False
                    CodeCheckBox.CheckState = CheckState.Unchecked
                    CodeTB.Enabled = False
                    CodeTB.Text = "1"

                    NummerCheckBox.Enabled = False
                    NummerTB.Enabled = False
                    NameCheckBox.Enabled = False
                    NameTB.Enabled = False
                    PinCheckBox.Enabled = False
                    PinTB.Enabled = False

                    ' DropDownList makes CodeCB selection-only. CodeCB_DropDownItemAdd_All fills
                    ' it only when CodeCB.Text is empty, then selects the StartText placeholder.
                    CodeCB.DropDownStyle = ComboBoxStyle.DropDownList
                    CodeCB.Items.Clear()
                    Call CodeCB_DropDownItemAdd_All()
                    CodeCB.Enabled = True
                    CodeCB.BackColor = SystemColors.Window

                    ' Start is switched off on every new file choice, whatever state it had for
                    ' the previous file.
                    ImportStartButton.Enabled = False

                    DateiTB.ForeColor = SystemColors.WindowText
                    DateiTB.Text = FileDir + Trenner + FileNameX
                    ToolTip1.SetToolTip(DateiTB, FileDir + Trenner + FileNameX)

                    MitteilungenTextBox.Text = DialogText1 + vbCrLf + vbCrLf +
                    DialogText2 + vbCrLf

                Else

                    ' For a rejected extension, the path is replaced by the grey DateiText
                    ' placeholder, every option is disabled and cleared, and CodeCB returns to a
                    ' grey, disabled, editable style, so no setting from an earlier valid file
                    ' survives. OpenFileDialog_Error then repeats the path reset and shows the
                    ' error text.
                    ToolTip1.RemoveAll()

                    DateiTB.ForeColor = SystemColors.GrayText
                    DateiTB.Text = DateiText

                    TrennzeichenCB.Enabled = False

                    ErsteZeileCheckBox.Enabled = False
                    ErsteZeileTB.Enabled = False
                    ErsteZeileTB.Text = ""

                    NummerCheckBox.Enabled = False
                    NummerTB.Enabled = False
                    NameCheckBox.Enabled = False
                    NameTB.Enabled = False
                    PinCheckBox.Enabled = False
                    PinTB.Enabled = False

                    CodeCheckBox.Enabled = False
                    CodeTB.Enabled = False
                    CodeTB.Text = ""

                    CodeCB.DropDownStyle = ComboBoxStyle.DropDown
                    CodeCB.Enabled = False
                    CodeCB.BackColor = SystemColors.Control

                    ImportStartButton.Enabled = False

                    OpenFileDialog1.FileName = ""
                    OpenFileDialog_Error()

                End If
            End If

            ' CSV mode also accepts .txt and is the only type that enables TrennzeichenCB here.
            ' Its message places DialogText3 between the two standard texts.
            If DateiTypCB.SelectedItem Is csv Then
                If FileExt = ".csv" Or FileExt = ".txt" Then
                    TrennzeichenCB.Enabled = True

                    ErsteZeileCheckBox.Enabled = False
                    ErsteZeileTB.Enabled = False
                    ErsteZeileTB.Text = "1"

                    CodeCheckBox.Enabled = False
                    CodeCheckBox.CheckState = CheckState.Unchecked
                    CodeTB.Enabled = False
                    CodeTB.Text = "1"

                    NummerCheckBox.Enabled = False
                    NummerTB.Enabled = False
                    NameCheckBox.Enabled = False
                    NameTB.Enabled = False
                    PinCheckBox.Enabled = False
                    PinTB.Enabled = False

                    CodeCB.DropDownStyle = ComboBoxStyle.DropDownList
                    CodeCB.Items.Clear()
                    Call CodeCB_DropDownItemAdd_All()
                    CodeCB.Enabled = True
                    CodeCB.BackColor = SystemColors.Window

                    ImportStartButton.Enabled = False

                    DateiTB.ForeColor = SystemColors.WindowText
                    DateiTB.Text = FileDir + Trenner + FileNameX
                    ToolTip1.SetToolTip(DateiTB, FileDir + Trenner + FileNameX)

                    MitteilungenTextBox.Text = DialogText1 + vbCrLf + vbCrLf +
                    DialogText3 + vbCrLf + vbCrLf +
                    DialogText2

                Else

                    ToolTip1.RemoveAll()

                    DateiTB.ForeColor = SystemColors.GrayText
                    DateiTB.Text = DateiText

                    TrennzeichenCB.Enabled = False

                    ErsteZeileCheckBox.Enabled = False
                    ErsteZeileTB.Enabled = False
                    ErsteZeileTB.Text = ""

                    NummerCheckBox.Enabled = False
                    NummerTB.Enabled = False
                    NameCheckBox.Enabled = False
                    NameTB.Enabled = False
                    PinCheckBox.Enabled = False
                    PinTB.Enabled = False

                    CodeCheckBox.Enabled = False
                    CodeTB.Enabled = False
                    CodeTB.Text = ""

                    CodeCB.DropDownStyle = ComboBoxStyle.DropDown
                    CodeCB.Enabled = False
                    CodeCB.BackColor = SystemColors.Control

                    ImportStartButton.Enabled = False

                    OpenFileDialog1.FileName = ""
                    OpenFileDialog_Error()

                End If
            End If

            ' Plain text mode makes no extension check, so any file the picker returns is accepted
            ' with the same locked settings as Excel mode.
            If DateiTypCB.SelectedItem Is txt Then
                TrennzeichenCB.Enabled = False

                ErsteZeileCheckBox.Enabled = False
                ErsteZeileTB.Enabled = False
                ErsteZeileTB.Text = "1"

                CodeCheckBox.Enabled = False
                CodeCheckBox.CheckState = CheckState.Unchecked
                CodeTB.Enabled = False
                CodeTB.Text = "1"

                NummerCheckBox.Enabled = False
                NummerTB.Enabled = False
                NameCheckBox.Enabled = False
                NameTB.Enabled = False
                PinCheckBox.Enabled = False
                PinTB.Enabled = False

                CodeCB.DropDownStyle = ComboBoxStyle.DropDownList
                CodeCB.Items.Clear()
                Call CodeCB_DropDownItemAdd_All()
                CodeCB.Enabled = True
                CodeCB.BackColor = SystemColors.Window

                ImportStartButton.Enabled = False

                DateiTB.ForeColor = SystemColors.WindowText
                DateiTB.Text = FileDir + Trenner + FileNameX
                ToolTip1.SetToolTip(DateiTB, FileDir + Trenner + FileNameX)

                MitteilungenTextBox.Text = DialogText1 + vbCrLf + vbCrLf +
                DialogText2 + vbCrLf

            End If

            ' Winfem mode requires a .txt file. Unlike the other modes, it loads the export format
            ' list, enables NummerCheckBox, NameCheckBox and PinCheckBox, forces CodeCheckBox on,
            ' and enables Start at once without a separator.
            If DateiTypCB.SelectedItem Is winfem Then
                If FileExt = ".txt" Then

                    Call CodeRechner_Bereinigen()

                    Call CodeCB_DropDownItemAdd_Winfem_Export()

                    ' Clearing the list before the fill makes sure
                    ' CodeCB_DropDownItemAdd_Winfem_Export, which acts only on empty text,
                    ' rebuilds it. That fill selects IK3_Auto_EXP at index 0 before
                    ' CodeCB_DropDownClosed is called.
                    CodeCB.Items.Clear()
                    CodeCB.Enabled = True
                    CodeCB.BackColor = SystemColors.Window
                    CodeCB.DropDownStyle = ComboBoxStyle.DropDownList

                    Call CodeCB_DropDownItemAdd_Winfem_Export()
                    Call CodeCB_DropDownClosed()

                    DateiTypCB.ForeColor = SystemColors.WindowText

                    TrennzeichenCB.Enabled = False

                    ErsteZeileCheckBox.Enabled = False
                    ErsteZeileCheckBox.CheckState = CheckState.Unchecked
                    ErsteZeileTB.Enabled = False
                    ErsteZeileTB.Text = ""

                    ' The three field check boxes start unchecked with their text boxes disabled,
                    ' so no field is selected by default.
                    NummerCheckBox.Enabled = True
                    NummerCheckBox.CheckState = CheckState.Unchecked
                    NummerTB.Enabled = False
                    NameCheckBox.Enabled = True
                    NameCheckBox.CheckState = CheckState.Unchecked
                    NameTB.Enabled = False
                    PinCheckBox.Enabled = True
                    PinCheckBox.CheckState = CheckState.Unchecked
                    PinTB.Enabled = False

                    CodeCheckBox.Enabled = False
                    ' CodeCheckBox is forced to checked but disabled, so the user cannot turn it
                    ' off in this mode.
                    CodeCheckBox.CheckState = CheckState.Checked
                    CodeTB.Enabled = False
                    CodeTB.Text = ""

                    ImportStartButton.Enabled = True

                    DateiTB.ForeColor = SystemColors.WindowText
                    DateiTB.Text = FileDir + Trenner + FileNameX
                    ToolTip1.SetToolTip(DateiTB, FileDir + Trenner + FileNameX)

                    MitteilungenTextBox.Text = DialogText1 + vbCrLf + vbCrLf +
                        DialogText6 + vbCrLf + vbCrLf +
                        DialogText9

                Else
                    ToolTip1.RemoveAll()

                    DateiTB.ForeColor = SystemColors.GrayText
                    DateiTB.Text = DateiText

                    TrennzeichenCB.Enabled = False

                    ErsteZeileCheckBox.Enabled = False
                    ErsteZeileTB.Enabled = False
                    ErsteZeileTB.Text = ""

                    NummerCheckBox.Enabled = False
                    NummerTB.Enabled = False
                    NameCheckBox.Enabled = False
                    NameTB.Enabled = False
                    PinCheckBox.Enabled = False
                    PinTB.Enabled = False

                    CodeCheckBox.Enabled = False
                    CodeCheckBox.CheckState = CheckState.Unchecked
                    CodeTB.Enabled = False
                    CodeTB.Text = ""

                    CodeCB.DropDownStyle = ComboBoxStyle.DropDown
                    CodeCB.Enabled = False
                    CodeCB.BackColor = SystemColors.Control

                    ImportStartButton.Enabled = False

                    OpenFileDialog1.FileName = ""
                    OpenFileDialog_Error()

                End If
            End If

        End If

        ' The normal path ends here, so the code at label 1000 runs only after a jump from On
        ' Error.
        Exit Sub

1000:
        ' Closing the form is the only recovery for any run-time error above.
        Close()

2000:
    End Sub

    ''' <summary>
    ''' Shared ending for a rejected extension: it resets the path box to the grey placeholder,
    ''' clears the picker's file name, shows DialogText7 and DialogText8 and beeps. Callers reset
    ''' the other controls before calling it.
    ''' </summary>
    Private Sub OpenFileDialog_Error()

        DateiTB.ForeColor = SystemColors.GrayText
        DateiTB.Text = DateiText
        OpenFileDialog1.FileName = ""
        MitteilungenTextBox.Text = DialogText7 + vbCrLf + DialogText8
        My.Computer.Audio.PlaySystemSound(System.Media.SystemSounds.Beep)

    End Sub

    ''' <summary>
    ''' The entry at index 6 switches the box to an editable DropDown with empty text, so a custom
    ''' separator can be typed. Any other selection switches back to DropDownList, so presets cannot
    ''' be edited.
    ''' </summary>
    Private Sub TrennCB_SelectedIndexChanged() Handles TrennzeichenCB.SelectedIndexChanged

        If TrennzeichenCB.SelectedIndex = 6 Then
            TrennzeichenCB.DropDownStyle = ComboBoxStyle.DropDown

            TrennzeichenCB.Text = ""
            ImportStartButton.Enabled = False
        Else
            TrennzeichenCB.DropDownStyle = ComboBoxStyle.DropDownList
        End If

    End Sub

    ''' <summary>
    ''' On a click, the TZ7 placeholder is removed, and while index 6 is selected, any text that is
    ''' not exactly one character is cleared. A typed single character such as ";" survives. Start
    ''' goes off whenever the text is cleared.
    ''' </summary>
    Private Sub TrennCB_Click() Handles TrennzeichenCB.Click

        If TrennzeichenCB.Text = TZ7 Then
            TrennzeichenCB.Text = ""
            ImportStartButton.Enabled = False
        End If

        If Not TrennzeichenCB.Text.Length = 1 Then
            If TrennzeichenCB.SelectedIndex = 6 Then
                TrennzeichenCB.Text = ""
                ImportStartButton.Enabled = False
            End If
        End If

    End Sub

    Private Sub TrennCB_DropDownClosed() Handles TrennzeichenCB.DropDownClosed

        ' Indices 0 to 5 map to a preset separator text (TZ1Text to TZ6Text). Start is enabled
        ' only once a code format other than the StartText placeholder is chosen.
        If TrennzeichenCB.SelectedIndex = 0 Then
            TrennzeichenCB.Text = TZ1Text
            If Not CodeCB.Text = StartText Then
                ImportStartButton.Enabled = True
            End If
        End If

        If TrennzeichenCB.SelectedIndex = 1 Then
            TrennzeichenCB.Text = TZ2Text
            If Not CodeCB.Text = StartText Then
                ImportStartButton.Enabled = True
            End If
        End If

        If TrennzeichenCB.SelectedIndex = 2 Then
            TrennzeichenCB.Text = TZ3Text
            If Not CodeCB.Text = StartText Then
                ImportStartButton.Enabled = True
            End If
        End If

        If TrennzeichenCB.SelectedIndex = 3 Then
            TrennzeichenCB.Text = TZ4Text
            If Not CodeCB.Text = StartText Then
                ImportStartButton.Enabled = True
            End If
        End If

        If TrennzeichenCB.SelectedIndex = 4 Then
            TrennzeichenCB.Text = TZ5Text
            If Not CodeCB.Text = StartText Then
                ImportStartButton.Enabled = True
            End If
        End If

        If TrennzeichenCB.SelectedIndex = 5 Then
            TrennzeichenCB.Text = TZ6Text
            If Not CodeCB.Text = StartText Then
                ImportStartButton.Enabled = True
            End If
        End If

        ' Closing on the custom entry empties the box for typing and keeps Start off until
        ' TrennCB_TextChanged accepts a single character.
        If TrennzeichenCB.SelectedIndex = 6 Then
            TrennzeichenCB.Text = ""
            ImportStartButton.Enabled = False
        End If

        ' Both Text and SelectedText are compared with TZ7, so the placeholder is cleared
        ' whichever of the two holds it.
        If TrennzeichenCB.Text = TZ7 Then
            TrennzeichenCB.Text = ""
            ImportStartButton.Enabled = False
        End If

        If TrennzeichenCB.SelectedText = TZ7 Then
            TrennzeichenCB.Text = ""
            ImportStartButton.Enabled = False
        End If

    End Sub

    ''' <summary>
    ''' Repeats the TrennCB_Click checks whenever the box gains focus, including by Tab, so the
    ''' placeholder and overlong custom text are also cleared without a mouse click.
    ''' </summary>
    Private Sub TrennCB_GotFocus() Handles TrennzeichenCB.GotFocus

        If TrennzeichenCB.Text = TZ7 Then
            TrennzeichenCB.Text = ""
            ImportStartButton.Enabled = False
        End If

        If Not TrennzeichenCB.Text.Length = 1 Then
            If TrennzeichenCB.SelectedIndex = 6 Then
                TrennzeichenCB.Text = ""
                ImportStartButton.Enabled = False
            End If
        End If

    End Sub

    ''' <summary>
    ''' TextUpdate fires on user edits, not on text set in code. While CodeCB still shows StartText,
    ''' nothing changes and Start keeps its previous state.
    ''' </summary>
    Private Sub TrennCB_TextChanged() Handles TrennzeichenCB.TextUpdate
        If Not CodeCB.Text = StartText Then

            ' A preset selection (index 0 to 5) enables Start whatever text the box shows.
            If TrennzeichenCB.SelectedIndex = 0 _
                Or TrennzeichenCB.SelectedIndex = 1 _
                Or TrennzeichenCB.SelectedIndex = 2 _
                Or TrennzeichenCB.SelectedIndex = 3 _
                Or TrennzeichenCB.SelectedIndex = 4 _
                Or TrennzeichenCB.SelectedIndex = 5 Then

                ImportStartButton.Enabled = True

            End If

            ' Free text, with no selection (index -1) or the custom entry (index 6), enables Start
            ' only at exactly one character. For example, typing "|" enables it, while "||" or an
            ' emptied box disables it.
            If TrennzeichenCB.SelectedIndex < 0 Or TrennzeichenCB.SelectedIndex > 5 Then

                If TrennzeichenCB.Text.Length = 1 Then
                    ImportStartButton.Enabled = True
                End If

                If TrennzeichenCB.Text.Length < 1 Then
                    ImportStartButton.Enabled = False
                End If

                If TrennzeichenCB.Text.Length > 1 Then
                    ImportStartButton.Enabled = False
                End If

            End If

            ' Checked last, so the TZ7 placeholder disables Start even where the length rule above
            ' enabled it.
            If TrennzeichenCB.Text = TZ7 Then
                ImportStartButton.Enabled = False
            End If

        End If

    End Sub

    ''' <summary>
    ''' An empty field is refilled with TZ7 so the user sees that no separator is set. Any other
    ''' text enables Start here, once a code format is chosen, without the length or format checks
    ''' done in TrennCB_TextChanged.
    ''' </summary>
    Private Sub TrennCB_Leave() Handles TrennzeichenCB.Leave

        If TrennzeichenCB.Text = "" Or TrennzeichenCB.Text = TZ7 Then
            TrennzeichenCB.Text = TZ7
            ImportStartButton.Enabled = False
        ElseIf Not CodeCB.Text = StartText Then
            ImportStartButton.Enabled = True
        End If

    End Sub

    ''' <summary>
    ''' Rebuilds the list only when CodeCB.Text is empty, so a format already chosen is kept. The
    ''' list is the StartText placeholder followed by 17 CodeRechner formats, with index 0 selected
    ''' and grey text to mark that no format is chosen yet.
    ''' </summary>
    Public Sub CodeCB_DropDownItemAdd_All()

        If CodeCB.Text = "" Then
            CodeCB.Items.Clear()
            CodeCB.ForeColor = SystemColors.GrayText
            CodeCB.Items.Add(StartText)
            CodeCB.Items.Add(CodeRechner.hex10)
            CodeCB.Items.Add(CodeRechner.IK2)
            CodeCB.Items.Add(CodeRechner.IK3IS)
            CodeCB.Items.Add(CodeRechner.ZKCodierung)
            CodeCB.Items.Add(CodeRechner.ZXUA)
            CodeCB.Items.Add(CodeRechner.HEX8)
            CodeCB.Items.Add(CodeRechner.HTS)
            CodeCB.Items.Add(CodeRechner.DormaXS)
            CodeCB.Items.Add(CodeRechner.Wiegand34)
            CodeCB.Items.Add(CodeRechner.Wiegand32)
            CodeCB.Items.Add(CodeRechner.SV_SI)
            CodeCB.Items.Add(CodeRechner.MSB)
            CodeCB.Items.Add(CodeRechner.LSB)
            CodeCB.Items.Add(CodeRechner.ISMC)
            CodeCB.Items.Add(CodeRechner.MSBMD)
            CodeCB.Items.Add(CodeRechner.LSBMD)
            CodeCB.Items.Add(CodeRechner.ISMD)
            CodeCB.SelectedIndex = 0
        End If

    End Sub

    ''' <summary>
    ''' Uses the same empty-text guard as CodeCB_DropDownItemAdd_All but builds four entries with no
    ''' placeholder. IK3_Auto_EXP is preselected and shown in normal text colour rather than grey.
    ''' </summary>
    Public Sub CodeCB_DropDownItemAdd_Winfem_Export()

        If CodeCB.Text = "" Then
            CodeCB.Items.Clear()
            CodeCB.ForeColor = SystemColors.WindowText
            CodeCB.Items.Add(IK3_Auto_EXP)
            CodeCB.Items.Add(CodeRechner.IK3IS)
            CodeCB.Items.Add(CodeRechner.ISMC)
            CodeCB.Items.Add(CodeRechner.ISMD)

            CodeCB.SelectedIndex = 0
        End If

    End Sub

    ''' <summary>
    ''' Five-entry variant of the Winfem list, with IK2_3_Auto_ZWA preselected. It uses the same
    ''' empty-text guard and normal text colour.
    ''' </summary>
    Public Sub CodeCB_DropDownItemAdd_Winfem_ZWA()

        If CodeCB.Text = "" Then
            CodeCB.Items.Clear()
            CodeCB.ForeColor = SystemColors.WindowText
            CodeCB.Items.Add(IK2_3_Auto_ZWA)
            CodeCB.Items.Add(CodeRechner.IK2)
            CodeCB.Items.Add(CodeRechner.IK3IS)
            CodeCB.Items.Add(CodeRechner.ISMC)
            CodeCB.Items.Add(CodeRechner.ISMD)

            CodeCB.SelectedIndex = 0
        End If

    End Sub

    ''' <summary>
    ''' Opening the list while the placeholder is shown removes StartText from the items and
    ''' restores normal colour, so the placeholder cannot be picked again. Every remaining entry
    ''' moves up one index.
    ''' </summary>
    Private Sub CodeCB_DropDown(sender As Object, e As EventArgs) Handles CodeCB.DropDown
        If CodeCB.Text = StartText Then
            CodeCB.Items.Remove(StartText)
            CodeCB.ForeColor = SystemColors.WindowText
        End If
    End Sub

End Class
