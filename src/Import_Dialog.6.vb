' Runs the import dialog's start action: it checks the row and column inputs, locks the settings
' controls, and calls one reader for the chosen source: clipboard (WinfemZwA_Sub), Excel workbook,
' delimited text, plain text or Winfem_Sub. Each reader copies one record's fields into
' CodeRechner's input boxes and calls ButtonRechnen_Click. It clears the shared flags
' ImportErrorAufgetreten and ImportWarnungAufgetreten before each call and reads them after it,
' turning them into counters and one log line per row in MitteilungenTextBox. After the reader
' returns, the handler appends a summary, clears CodeRechner's fields, reorganises the list and
' places the dialog and the list side by side.
Imports Microsoft.Office.Interop
Imports System.Runtime.InteropServices

Partial Public Class Import_Dialog
    Inherits System.Windows.Forms.Form

    Sub ImportStartButton_Click(sender As Object, e As EventArgs) Handles ImportStartButton.Click

        ' The first-row box must be filled whenever it is enabled. Otherwise the handler beeps and
        ' returns before any control or counter is changed.
        If ErsteZeileTB.Enabled = True AndAlso ErsteZeileTB.Text = "" Then
            My.Computer.Audio.PlaySystemSound(System.Media.SystemSounds.Beep)
            Exit Sub
        End If

        ' A column box is required only when it is enabled and its checkbox is ticked. An unticked
        ' column may stay empty.
        If CodeTB.Enabled = True AndAlso CodeCheckBox.CheckState = CheckState.Checked AndAlso CodeTB.Text = "" Then
            My.Computer.Audio.PlaySystemSound(System.Media.SystemSounds.Beep)
            Exit Sub
        End If
        If NummerTB.Enabled = True AndAlso NummerCheckBox.CheckState = CheckState.Checked AndAlso NummerTB.Text = "" Then
            My.Computer.Audio.PlaySystemSound(System.Media.SystemSounds.Beep)
            Exit Sub
        End If
        If NameTB.Enabled = True AndAlso NameCheckBox.CheckState = CheckState.Checked AndAlso NameTB.Text = "" Then
            My.Computer.Audio.PlaySystemSound(System.Media.SystemSounds.Beep)
            Exit Sub
        End If
        If PinTB.Enabled = True AndAlso PinCheckBox.CheckState = CheckState.Checked AndAlso PinTB.Text = "" Then
            My.Computer.Audio.PlaySystemSound(System.Media.SystemSounds.Beep)
            Exit Sub
        End If

        ' The clipboard source needs text on the clipboard. The item is compared by reference
        ' (Is), so only the exact combo item object matches.
        If DateiTypCB.SelectedItem Is winfemZwA AndAlso System.Windows.Forms.Clipboard.ContainsText = False Then
            My.Computer.Audio.PlaySystemSound(System.Media.SystemSounds.Beep)
            Exit Sub
        End If

        MitteilungenTextBox.Text = ""
        ' The first assignment empties the box, then the wait text replaces the whole content.
        MitteilungenTextBox.Text = BitteWarten
        MitteilungenTextBox.Focus()
        ' StartTime is a display string made of the weekday name, today's date and the current
        ' time, joined by commas.
        StartTime = System.DateTime.Now.ToString("dddd") & ", " & DateTime.Today & ", " & TimeString()

        ' If the list window is hidden, CodeRechner's menu handler is called to show it before any
        ' rows are calculated.
        If My.Forms.Liste.Visible = False Then
            My.Forms.CodeRechner.MenüListeEinblenden_Click()
        End If

        ' Resets the run state so that flags and a leftover warning prefix from an earlier run do
        ' not affect the first row. The readers reset the counters again themselves.
        ImportErrorAufgetreten = 0
        ImportErrorZaehler = 0
        ImportWarnungAufgetreten = 0
        ImportWarnungZähler = 0
        ImportTextWarnFuell = ""

        ' All input settings are locked so they cannot change while a reader is still using them.
        ' This handler never unlocks them afterwards; only ImportEndeButton is enabled again at
        ' the end.
        DateiTypCB.Enabled = False
        DateiTB.Enabled = False
        ÖffnenButton.Enabled = False
        TrennzeichenCB.Enabled = False
        CodeCB.Enabled = False
        ErsteZeileCheckBox.Enabled = False
        ErsteZeileTB.Enabled = False
        NummerCheckBox.Enabled = False
        NummerTB.Enabled = False
        NameCheckBox.Enabled = False
        NameTB.Enabled = False
        PinCheckBox.Enabled = False
        PinTB.Enabled = False
        CodeCheckBox.Enabled = False
        CodeTB.Enabled = False
        ImportEndeButton.Enabled = False
        ' The button shows StartButton_Text2 for the run and gets StartButton_Text1 back once the
        ' run is finished.
        ImportStartButton.Text = StartButton_Text2

        ' Before any row is calculated, the Dublettenalarm setting is set to 0 and CodeRechner's
        ' BT_Pin caption is set to offTXT.
        My.Settings.Dublettenalarm = 0
        My.Forms.CodeRechner.BT_Pin.Text = My.Forms.CodeRechner.offTXT

        Dim DateInfo As String

        ' The log header names the source: a fixed clipboard label, or the path typed in DateiTB.
        If DateiTypCB.SelectedItem Is winfemZwA Then
            DateInfo = DateiZwA_Text
        Else
            DateInfo = DateiTB.Text
        End If

        MitteilungenTextBox.Text = ImportText0_1 & DateInfo & vbCrLf & ImportText0_2 & vbCrLf & ImportText0_3 & vbCrLf

        Dim WinfemText As String

        ' WinfemText picks the wording for the summary line. For the clipboard source the reader
        ' also runs here. The other sources are tested by separate Ifs below, so exactly one
        ' reader runs for the selected item.
        If DateiTypCB.SelectedItem Is winfemZwA Then
            WinfemText = ImportText82
            WinfemZwA_Sub()
        Else
            WinfemText = ImportText81
        End If

        If DateiTypCB.SelectedItem Is excel Then
            Excel_Sub()
        End If

        If DateiTypCB.SelectedItem Is csv Then
            CSV_Sub()
        End If

        If DateiTypCB.SelectedItem Is txt Then
            TXT_Sub()
        End If

        If DateiTypCB.SelectedItem Is winfem Then
            Winfem_Sub()
        End If


        ' Set after the reader returns, even when the reader left early without importing
        ' anything.
        ImportDurchlaufen = 1

        ' The second number printed is the number of rows attempted, AnzahlImport +
        ' ImportErrorZaehler. For example, 8 good rows and 2 errors print 8 and 10. Rows with a
        ' warning are included in AnzahlImport, and the warning count appears only in the Else
        ' branch.
        If ImportErrorZaehler = 0 And ImportWarnungZähler = 0 Then
            MitteilungenTextBox.Text = MitteilungenTextBox.Text & vbCrLf & vbCrLf & ImportText4 & vbCrLf & ImportText6 & AnzahlImport & ImportText7 & AnzahlImport + ImportErrorZaehler & WinfemText & vbCrLf & vbCrLf & ImportText10
        Else
            MitteilungenTextBox.Text = MitteilungenTextBox.Text & vbCrLf & vbCrLf & ImportText4 & vbCrLf & ImportText6 & AnzahlImport & ImportText7 & AnzahlImport + ImportErrorZaehler & WinfemText & vbCrLf & ImportText5_1 & ImportErrorZaehler & ImportText5_2 & ImportWarnungZähler & ImportText5_3 & vbCrLf & vbCrLf & ImportText10
        End If

        ' Moving the caret to the end and scrolling keeps the summary visible.
        MitteilungenTextBox.SelectionStart = MitteilungenTextBox.Text.Length
        MitteilungenTextBox.ScrollToCaret()

        EndTime = System.DateTime.Now.ToString("dddd") & ", " & DateTime.Today & ", " & TimeString()

        ' Empties CodeRechner's combo boxes and all its input and result boxes, so the last
        ' imported row is not left in the calculator.
        My.Forms.CodeRechner.ComboBox1Leser.Items.Clear()
        My.Forms.CodeRechner.ComboBox2Code.Items.Clear()

        My.Forms.CodeRechner.TextBoxNr.Text = ""
        My.Forms.CodeRechner.TextBoxName.Text = ""
        My.Forms.CodeRechner.TextBoxPin.Text = ""
        My.Forms.CodeRechner.TextBoxEingabe.Text = ""
        My.Forms.CodeRechner.TextBoxH10.Text = ""
        My.Forms.CodeRechner.TextBoxIK2x.Text = ""
        My.Forms.CodeRechner.TextBoxIK3x.Text = ""
        My.Forms.CodeRechner.TextBoxZKx.Text = ""
        My.Forms.CodeRechner.TextBoxIK2n.Text = ""
        My.Forms.CodeRechner.TextBoxIK3n.Text = ""
        My.Forms.CodeRechner.TextBoxZKn.Text = ""
        My.Forms.CodeRechner.TextBoxZXUA.Text = ""
        My.Forms.CodeRechner.TextBoxH8.Text = ""
        My.Forms.CodeRechner.TextBoxHTS.Text = ""
        My.Forms.CodeRechner.TextBoxDorma.Text = ""
        My.Forms.CodeRechner.TextBoxW34.Text = ""
        My.Forms.CodeRechner.TextBoxW32.Text = ""
        My.Forms.CodeRechner.TextBoxW26.Text = ""
        My.Forms.CodeRechner.TextBoxTM.Text = ""
        My.Forms.CodeRechner.TextBoxSV_SI.Text = ""
        My.Forms.CodeRechner.TextBoxMSB.Text = ""
        My.Forms.CodeRechner.TextBoxLSB.Text = ""
        My.Forms.CodeRechner.TextBoxISMC.Text = ""
        My.Forms.CodeRechner.TextBoxMSBMD.Text = ""
        My.Forms.CodeRechner.TextBoxLSBMD.Text = ""
        My.Forms.CodeRechner.TextBoxISMD.Text = ""
        My.Forms.CodeRechner.TextBoxEingabe.Text = ""

        Me.BringToFront()

        ' Start stays disabled after a run. Only log copy, clear-all and end are offered next,
        ' with focus on log copy.
        ImportStartButton.Text = StartButton_Text1
        ImportStartButton.Enabled = False
        LogCopyButton.Enabled = True
        AllesLösschenButton.Enabled = True
        ImportEndeButton.Enabled = True
        LogCopyButton.Focus()

        ' The list is reorganised once, after all rows have been added, and not after each row.
        My.Forms.CodeRechner.Liste_Reorganisieren()

        ' Places the dialog at the left edge, shifted by CodeRechnerXdiff. The list takes the rest
        ' of the working area's width to its right, at the same height.
        Location = New Point(CInt(-My.Forms.CodeRechner.CodeRechnerXdiff), 0)

        ' The list takes the dialog's height and the rest of the working area's width. For
        ' example, a 1920-pixel working area and a 600-pixel dialog give a list 1320 pixels wide.
        My.Forms.Liste.Height = Me.Height
        My.Forms.Liste.Width = My.Computer.Screen.WorkingArea.Width - Me.Width
        ' The list's X position is the dialog width minus ListeXdiff, at the top edge of the
        ' screen.
        My.Forms.Liste.Location = New Point(CInt(Size.Width - My.Forms.CodeRechner.ListeXdiff), 0)
        My.Forms.Liste.WindowState = FormWindowState.Normal
        My.Forms.Liste.ShowInTaskbar = True
    End Sub

    ''' <summary>
    ''' Reads the first worksheet of the chosen workbook, one row per card, from ErsteZeileTB down
    ''' to the last row of UsedRange inclusive. As in CSV_Sub, a runtime error stops the rest of the
    ''' import and logs one message; the workbook is closed and Excel quit either way.
    ''' </summary>
    Private Sub Excel_Sub()
        ' Excel is started through COM interop. On Error is set only after Open and Worksheets(1),
        ' so a failure while opening the file is not handled by label 4000.
        Dim APP As New Excel.Application()
        Dim WBX As Excel.Workbook
        Dim WSX As Excel.Worksheet

        WBX = APP.Workbooks.Open(FileDir & Trenner & FileNameX)
        WSX = DirectCast(WBX.Worksheets(1), Excel.Worksheet)
        On Error GoTo 4000

        Dim CodeAdressTextX As String
        Dim NummerAdressTextX As String
        Dim NameAdressTextX As String
        Dim PinAdressTextX As String


        ' Column letters are cleared for this run. A numeric entry is converted with
        ' ConvertToLetter, and any other text, such as "B", is used as a column letter exactly as
        ' typed.
        CodeSpalteAlpha = ""
        NummerSpalteAlpha = ""
        NameSpalteAlpha = ""
        PinSpalteAlpha = ""
        ' CodeZeile receives the row text by implicit conversion. The checks at the start of the
        ' handler ensure the box is not empty.
        CodeZeile = ErsteZeileTB.Text

        If IsNumeric(CodeTB.Text) = False Then
            CodeSpalteAlpha = CodeTB.Text
        Else
            CodeSpalteAlpha = ConvertToLetter(CodeTB.Text)
        End If

        If NummerCheckBox.CheckState = CheckState.Checked Then
            If IsNumeric(NummerTB.Text) = False Then
                NummerSpalteAlpha = NummerTB.Text
            Else
                NummerSpalteAlpha = ConvertToLetter(NummerTB.Text)
            End If
        End If

        If NameCheckBox.CheckState = CheckState.Checked Then
            If IsNumeric(NameTB.Text) = False Then
                NameSpalteAlpha = NameTB.Text
            Else
                NameSpalteAlpha = ConvertToLetter(NameTB.Text)
            End If
        End If

        If PinCheckBox.CheckState = CheckState.Checked Then
            If IsNumeric(PinTB.Text) = False Then
                PinSpalteAlpha = PinTB.Text
            Else
                PinSpalteAlpha = ConvertToLetter(PinTB.Text)
            End If
        End If

        AnzahlImport = 0
        ImportErrorZaehler = 0
        ImportWarnungZähler = 0

        ' Logs how many leading rows are skipped, with singular wording for exactly one row. For
        ' example, a first row of 4 logs 3 skipped rows.
        If CodeZeile = 2 Then
            MitteilungenTextBox.Text = MitteilungenTextBox.Text & vbCrLf & CodeZeile - 1 & ImportIgnoreText_11
        End If
        If CodeZeile > 2 Then
            MitteilungenTextBox.Text = MitteilungenTextBox.Text & vbCrLf & CodeZeile - 1 & ImportIgnoreText_21
        End If

        ' The last used row is UsedRange.Row + Rows.Count - 1. For example, a used range that
        ' starts at row 3 and has 10 rows ends at row 12. The bound is inclusive.
        For z As Integer = CodeZeile To WSX.UsedRange.Row + WSX.UsedRange.Rows.Count - 1
            ImportErrorAufgetreten = 0
            ImportWarnungAufgetreten = 0

            CodeAdressTextX = CodeSpalteAlpha & CStr(z)

            ' A code cell whose displayed text is empty counts as an error row; it is not skipped
            ' silently.
            If WSX(CodeAdressTextX).Text = "" Then
                GoTo ImportError
            Else

                ' The code takes the cell's raw Value, not its formatted Text. The optional
                ' columns are converted with CStr.
                My.Forms.CodeRechner.TextBoxEingabe.Text = WSX(CodeAdressTextX).Value.ToString

                If NummerCheckBox.CheckState = CheckState.Checked Then
                    NummerAdressTextX = NummerSpalteAlpha & CStr(z)
                    My.Forms.CodeRechner.TextBoxNr.Text = CStr(WSX(NummerAdressTextX).Value)
                End If

                If NameCheckBox.CheckState = CheckState.Checked Then
                    NameAdressTextX = NameSpalteAlpha & CStr(z)
                    My.Forms.CodeRechner.TextBoxName.Text = CStr(WSX(NameAdressTextX).Value)
                End If

                If PinCheckBox.CheckState = CheckState.Checked Then
                    PinAdressTextX = PinSpalteAlpha & CStr(z)
                    My.Forms.CodeRechner.TextBoxPin.Text = CStr(WSX(PinAdressTextX).Value)
                End If

                My.Forms.CodeRechner.ButtonRechnen_Click()

                ' A warning only sets a prefix for this row's success line. If the same row then
                ' fails, the warning is still counted but the prefix is dropped in the error
                ' block.
                If ImportWarnungAufgetreten = 1 Then
                    ImportTextWarnFuell = ImportTextWarnung
                    ImportWarnungZähler += 1
                    ImportWarnungAufgetreten = 0
                End If

                If ImportErrorAufgetreten = 1 Then
                    GoTo ImportError
                End If

                AnzahlImport += 1
                MitteilungenTextBox.Text = MitteilungenTextBox.Text & vbCrLf & ImportTextWarnFuell & ImportText1_11 & z & ImportText1_2
                ImportTextWarnFuell = ""
                ImportErrorAufgetreten = 0

                ' Jumps over the error block, which sits inside the loop body.
                GoTo ImportWeiter

            End If
ImportError:

            ImportErrorZaehler += 1
            MitteilungenTextBox.Text = MitteilungenTextBox.Text & vbCrLf & ImportText2_11 & z & ImportText2_2
            ImportTextWarnFuell = ""


ImportWeiter:
            MitteilungenTextBox.SelectionStart = MitteilungenTextBox.Text.Length
            MitteilungenTextBox.ScrollToCaret()
        Next
        ' After a normal finish the code skips the runtime-error message.
        GoTo 5000

4000: 'Errors in den Berechnungen!!!
        ' Reached from any runtime error after Open. The rest of the rows are not processed, but
        ' the rows already logged keep their entries and counts.
        MitteilungenTextBox.Text = MitteilungenTextBox.Text & vbCrLf & ImportRechnenErrorText_1
5000:
        ' Closes the workbook and, after setting UserControl, quits the Excel instance started
        ' above. This happens both after a normal finish and after an error.
        WBX.Close()
        APP.UserControl = True
        APP.Quit()
    End Sub

    ''' <summary>
    ''' Reads a delimited text file in the system default ANSI encoding and splits each line, from
    ''' the first data row on, on a single delimiter character. The chosen columns go into
    ''' CodeRechner as in Excel_Sub. Any runtime error, including a line with too few fields, jumps
    ''' to 4000 and ends the import with one message.
    ''' </summary>
    Private Sub CSV_Sub()

        Dim TrennerAnzahl As Long
        Dim TrennerPosition As Integer

        Dim SplitWort As String

        On Error GoTo 4000

        Dim DateiPfad As String = String.Concat(FileDir, Trenner, FileNameX)
        ' The file is read twice: once only to count its lines, and once into an array that the
        ' loop indexes from zero.
        Dim MeineFileLinesX As Integer = System.IO.File.ReadLines(DateiPfad).Count()
        Dim zeilenX As String() = IO.File.ReadAllLines(DateiPfad, System.Text.Encoding.Default)

        ' An empty file, or an empty first line, ends the method without any log entry.
        If MeineFileLinesX = 0 OrElse Len(zeilenX(0)) = 0 Then
            GoTo 5000
        End If

        CodeZeile = ErsteZeileTB.Text
        ' SplitWort starts as the combo text. A known list item is replaced by its TZ character,
        ' so a character typed into the box is used directly.
        SplitWort = TrennzeichenCB.Text

        If TrennzeichenCB.SelectedItem Is TZ1Text Then
            SplitWort = TZ1
        End If
        If TrennzeichenCB.SelectedItem Is TZ2Text Then
            SplitWort = TZ2
        End If
        If TrennzeichenCB.SelectedItem Is TZ3Text Then
            SplitWort = TZ3
        End If
        If TrennzeichenCB.SelectedItem Is TZ4Text Then
            SplitWort = TZ4
        End If
        If TrennzeichenCB.SelectedItem Is TZ5Text Then
            SplitWort = TZ5
        End If
        If TrennzeichenCB.SelectedItem Is TZ6Text Then
            SplitWort = TZ6
        End If

        ' Stops silently on TZ7 or its label, or when the delimiter is not exactly one character
        ' long. CChar in the split needs a single character.
        If SplitWort = TZ7 Or SplitWort = TZ7Text Or Not Len(SplitWort) = 1 Then
            GoTo 5000
        End If

        ' Counts delimiter occurrences in the first line with a case-insensitive InStr. Each
        ' search starts one past the last hit, so "a;b;c" with ";" finds positions 2 and 4, giving
        ' a count of 2.
        Dim MeinText1 As String = zeilenX(0)
        Dim MeinVergleich1 As Microsoft.VisualBasic.CompareMethod = Microsoft.VisualBasic.CompareMethod.Text
        Dim MeinTextEnde1 As String = SplitWort
        Do
            TrennerPosition = InStr(TrennerPosition + 1, MeinText1, MeinTextEnde1, MeinVergleich1)
            If TrennerPosition > 0 Then
                TrennerAnzahl += 1
            End If
        Loop Until TrennerPosition = 0

        ' Column numbers are 1-based. Letters are converted with ConvertLetterToNumber and numbers
        ' are used as typed; the split array is indexed with column - 1.
        CodeSpalteNumeric = 0

        If IsNumeric(CodeTB.Text) = False Then
            CodeSpalteNumeric = ConvertLetterToNumber(CodeTB.Text)
        Else
            CodeSpalteNumeric = CodeTB.Text
        End If

        NummerSpalteNumeric = 0
        If NummerCheckBox.CheckState = CheckState.Checked Then
            If IsNumeric(NummerTB.Text) = False Then
                NummerSpalteNumeric = ConvertLetterToNumber(NummerTB.Text)
            Else
                NummerSpalteNumeric = NummerTB.Text
            End If
        End If

        NameSpalteNumeric = 0
        If NameCheckBox.CheckState = CheckState.Checked Then
            If IsNumeric(NameTB.Text) = False Then
                NameSpalteNumeric = ConvertLetterToNumber(NameTB.Text)
            Else
                NameSpalteNumeric = NameTB.Text
            End If
        End If

        PinSpalteNumeric = 0
        If PinCheckBox.CheckState = CheckState.Checked Then
            If IsNumeric(PinTB.Text) = False Then
                PinSpalteNumeric = ConvertLetterToNumber(PinTB.Text)
            Else
                PinSpalteNumeric = PinTB.Text
            End If
        End If

        Dim MeinSplitArrayX As String()

        AnzahlImport = 0
        ImportErrorZaehler = 0
        ImportWarnungZähler = 0

        If CodeZeile = 2 Then
            MitteilungenTextBox.Text = MitteilungenTextBox.Text & vbCrLf & CodeZeile - 1 & ImportIgnoreText_11
        End If
        If CodeZeile > 2 Then
            MitteilungenTextBox.Text = MitteilungenTextBox.Text & vbCrLf & CodeZeile - 1 & ImportIgnoreText_21
        End If

        For z As Integer = CodeZeile To MeineFileLinesX
            ImportErrorAufgetreten = 0
            ImportWarnungAufgetreten = 0

            ' The split has no quote handling, so a delimiter inside a field also splits that
            ' field. A configured column beyond the last field raises an error, which goes to
            ' 4000.
            MeinSplitArrayX = zeilenX(z - 1).Split(CChar(SplitWort))
            My.Forms.CodeRechner.TextBoxEingabe.Text = MeinSplitArrayX(CodeSpalteNumeric - 1)

            If NummerCheckBox.CheckState = CheckState.Checked Then
                My.Forms.CodeRechner.TextBoxNr.Text = MeinSplitArrayX(NummerSpalteNumeric - 1)
            End If
            If NameCheckBox.CheckState = CheckState.Checked Then
                My.Forms.CodeRechner.TextBoxName.Text = MeinSplitArrayX(NameSpalteNumeric - 1)
            End If
            If PinCheckBox.CheckState = CheckState.Checked Then
                My.Forms.CodeRechner.TextBoxPin.Text = MeinSplitArrayX(PinSpalteNumeric - 1)
            End If

            My.Forms.CodeRechner.ButtonRechnen_Click()

            If ImportWarnungAufgetreten = 1 Then
                ImportWarnungAufgetreten = 0
                ImportTextWarnFuell = ImportTextWarnung
                ImportWarnungZähler += 1
            End If

            ' An error flag set by the calculation sends the row to the error block at 1000; the
            ' loop does not stop.
            If ImportErrorAufgetreten = 1 Then
                GoTo 1000
            End If

            AnzahlImport += 1

            MitteilungenTextBox.Text = MitteilungenTextBox.Text & vbCrLf & ImportTextWarnFuell & ImportText1_11 & z & ImportText1_2
            ImportTextWarnFuell = ""
            ImportErrorAufgetreten = 0

            ' Skips the error block. Both paths then end at 2000, which scrolls the log to its
            ' end.
            GoTo 2000
1000:

            ImportErrorZaehler += 1
            MitteilungenTextBox.Text = MitteilungenTextBox.Text & vbCrLf & ImportText2_11 & z & ImportText2_2
            ImportTextWarnFuell = ""
2000:
            MitteilungenTextBox.SelectionStart = MitteilungenTextBox.Text.Length
            MitteilungenTextBox.ScrollToCaret()
        Next

        ' After the last line the code jumps past the runtime-error message.
        GoTo 5000

4000: 'Errors in den Berechnungen!!!
        ' One message for a runtime error anywhere in the method. Rows after the failing one are
        ' not imported.
        MitteilungenTextBox.Text = MitteilungenTextBox.Text & vbCrLf & ImportRechnenErrorText_1
5000:

    End Sub

    ''' <summary>
    ''' Imports a plain text file with one code per line and no columns. Every line from the first
    ''' is used, whatever ErsteZeileTB says, so no skipped-row message is logged.
    ''' </summary>
    Private Sub TXT_Sub()
        On Error GoTo 4000

        Dim DateiPfad As String = String.Concat(FileDir, Trenner, FileNameX)
        Dim MeineFileLinesX As Integer = System.IO.File.ReadLines(DateiPfad).Count()
        Dim zeilenX As String() = IO.File.ReadAllLines(DateiPfad, System.Text.Encoding.Default)

        ' Only an empty file or an empty first line ends the import early. Empty lines further
        ' down still go to the calculator.
        If MeineFileLinesX = 0 OrElse Len(zeilenX(0)) = 0 Then
            GoTo 5000
        End If

        AnzahlImport = 0
        ImportErrorZaehler = 0
        ImportWarnungZähler = 0

        ' z is the 1-based line number used in the log, and z - 1 is the array index.
        For z As Integer = 1 To MeineFileLinesX

            ImportErrorAufgetreten = 0
            ImportWarnungAufgetreten = 0

            ' The whole line, including any spaces, becomes the calculator input.
            My.Forms.CodeRechner.TextBoxEingabe.Text = zeilenX(z - 1)
            My.Forms.CodeRechner.ButtonRechnen_Click()

            If ImportWarnungAufgetreten = 1 Then
                ImportWarnungAufgetreten = 0
                ImportTextWarnFuell = ImportTextWarnung
                ImportWarnungZähler += 1
            End If

            ' Error and warning handling follow the same pattern as CSV_Sub: a warning only
            ' prefixes this row's success line, and an error adds to the error count instead.
            If ImportErrorAufgetreten = 1 Then
                GoTo 1000
            End If

            AnzahlImport += 1
            MitteilungenTextBox.Text = MitteilungenTextBox.Text & vbCrLf & ImportTextWarnFuell & ImportText1_11 & z & ImportText1_2
            ImportTextWarnFuell = ""
            ImportErrorAufgetreten = 0

            GoTo 2000
1000:
            ImportErrorZaehler += 1
            MitteilungenTextBox.Text = MitteilungenTextBox.Text & vbCrLf & ImportText2_11 & z & ImportText2_2
            ImportTextWarnFuell = ""


2000:
            MitteilungenTextBox.SelectionStart = MitteilungenTextBox.Text.Length
            MitteilungenTextBox.ScrollToCaret()
        Next
        GoTo 5000

4000: 'Errors in den Berechnungen!!!
        ' Any runtime error in the read or the loop ends the import here with one message.
        MitteilungenTextBox.Text = MitteilungenTextBox.Text & vbCrLf & ImportRechnenErrorText_1
5000:

    End Sub

End Class
