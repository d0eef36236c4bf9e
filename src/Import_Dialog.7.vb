' Imports records into CodeRechner, either from a pipe-separated text file (Winfem_Sub) or from
' tagged text on the clipboard (WinfemZwA_Sub). Both first set CodeRechner's reader combo, code
' combo and code-type checkboxes to match the choice in CodeCB. Then, for each record, they fill
' CodeRechner's input text boxes and call ButtonRechnen_Click. The flags ImportErrorAufgetreten
' and ImportWarnungAufgetreten are reset before each call and read after it, and the import
' counters are reset at the start of each run. Every outcome is appended to MitteilungenTextBox,
' and two helpers convert between column numbers and spreadsheet-style letters.
Imports System.IO

Partial Public Class Import_Dialog
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Imports the file FileDir &amp; Trenner &amp; FileNameX one line at a time. In the auto mode
    ''' it also decides afterwards which code-type checkboxes stay checked.
    ''' </summary>
    Private Sub Winfem_Sub()
        ' Any runtime error jumps to 4000, appends ImportRechnenErrorText_2 and ends the whole
        ' import, so no later line is processed. A line with fewer than three fields raises such
        ' an error when column 3 is indexed.
        On Error GoTo 4000

        ' In auto mode nothing is preset here; the checkboxes are chosen after the loop from the
        ' code lengths that were seen.
        If Me.CodeCB.SelectedItem = IK3_Auto_EXP Then
            MitteilungenTextBox.Text = MitteilungenTextBox.Text & vbCrLf & TXT_Angabe_1 & TXT_Auto_Angegeben
        End If

        ' In every branch the reader is selected first and ComboBox2Code_DropDown runs before the
        ' code item is selected; WinfemZwA_Sub uses the same order.
        If Me.CodeCB.SelectedItem = CodeRechner.IK3IS Then
            CodeRechner.ComboBox1Leser.SelectedItem = CodeRechner.LUNI
            CodeRechner.ComboBox2Code_DropDown()
            CodeRechner.ComboBox2Code.SelectedItem = CodeRechner.IK3IS
            CodeRechner.CBIK3n.CheckState = CheckState.Checked
            CodeRechner.CBIK3n__Click()
            MitteilungenTextBox.Text = MitteilungenTextBox.Text & vbCrLf & TXT_Angabe_1 & TXT_IK3_Angegeben
        End If


        If Me.CodeCB.SelectedItem = CodeRechner.ISMC Then
            CodeRechner.ComboBox1Leser.SelectedItem = CodeRechner.LMC
            CodeRechner.ComboBox2Code_DropDown()
            CodeRechner.ComboBox2Code.SelectedItem = CodeRechner.ISMC
            MitteilungenTextBox.Text = MitteilungenTextBox.Text & vbCrLf & TXT_Angabe_1 & TXT_IS_Mifare_Classic_Angegeben
            CodeRechner.CBISMC.CheckState = CheckState.Checked
            CodeRechner.CBISMC__Click()
        End If

        If Me.CodeCB.SelectedItem = CodeRechner.ISMD Then
            CodeRechner.ComboBox1Leser.SelectedItem = CodeRechner.LMD
            CodeRechner.ComboBox2Code_DropDown()
            CodeRechner.ComboBox2Code.SelectedItem = CodeRechner.ISMD
            MitteilungenTextBox.Text = MitteilungenTextBox.Text & vbCrLf & TXT_Angabe_1 & TXT_IS_Mifare_DesFire_Angegeben
            CodeRechner.CBISMD.CheckState = CheckState.Checked
            CodeRechner.CBISMD__Click()
        End If

        Dim strFILEPATH As String = FileDir & Trenner & FileNameX
        ' The file is read twice, once to count lines and once with Encoding.Default to get their
        ' text; the loop uses the count as its upper bound.
        Dim Line = File.ReadLines(strFILEPATH).Count
        Dim Zeilen_Inhalt() As String
        Zeilen_Inhalt = File.ReadAllLines(strFILEPATH, System.Text.Encoding.Default)
        ' The Line = 0 test keeps an empty file from indexing element 0 of an empty array.
        Dim TextLaenge As Integer = If(Line = 0, 0, Len(Zeilen_Inhalt(0)))

        ' An empty file, or an empty first line, ends the import silently with no message, even if
        ' later lines hold data.
        If TextLaenge = 0 Or Line = 0 Then 'Programm beenden wenn Datei leer!
            GoTo 5000
        End If

        Dim D As String = "|"
        ' Column numbers are 1-based and the split array is 0-based, hence the "- 1" below.
        CodeSpalteNumeric = 3   '3.Spalte
        NummerSpalteNumeric = 1   '1.Spalte 
        NameSpalteNumeric = 2   '2.Spalte
        PinSpalteNumeric = 4     '4.Spalte
        AnzahlImport = 0
        ImportErrorZaehler = 0

        ImportWarnungZähler = 0
        IS_IK3_Zaehler = 0
        IS_MC_Zaehler = 0
        IS_MD_Zaehler = 0
        Dim intText() As String

        ' Example: the line "7|Name|123456789|42" splits into "7", "Name", "123456789", "42", so
        ' the code is "123456789" and, when the boxes are checked, the number is "7" and the PIN
        ' is "42".
        For ZeilenNr = 1 To Line
            ImportErrorAufgetreten = 0
            ImportWarnungAufgetreten = 0
            intText = Zeilen_Inhalt(ZeilenNr - 1).Split(CChar(D))
            CodeRechner.TextBoxEingabe.Text = intText(CodeSpalteNumeric - 1)

            If NummerCheckBox.CheckState = CheckState.Checked Then
                CodeRechner.TextBoxNr.Text = intText(NummerSpalteNumeric - 1)
            End If

            If NameCheckBox.CheckState = CheckState.Checked Then
                CodeRechner.TextBoxName.Text = intText(NameSpalteNumeric - 1)
            End If


            If PinCheckBox.CheckState = CheckState.Checked Then
                CodeRechner.TextBoxPin.Text = intText(PinSpalteNumeric - 1)
            End If

            ' Code length tally: 1–8 characters count for ISMC, 9–13 for IK3, 14–17 for ISMD. An
            ' empty code, or one of 18 or more characters, is counted nowhere; the example code
            ' above has 9 characters and counts for IK3.
            If Me.CodeCB.SelectedItem = IK3_Auto_EXP Then
                Dim eingabeX As String
                eingabeX = CodeRechner.TextBoxEingabe.Text
                If eingabeX.Length > 0 And eingabeX.ToString.Length < 9 Then
                    IS_MC_Zaehler += 1
                End If
                If eingabeX.Length > 8 And eingabeX.ToString.Length < 14 Then
                    IS_IK3_Zaehler += 1
                End If
                If eingabeX.Length > 13 And eingabeX.ToString.Length < 18 Then
                    IS_MD_Zaehler += 1
                End If
            End If

            ' Runs CodeRechner's calculation on the filled text boxes; the two flags reset at the
            ' top of the loop are read right after it.
            CodeRechner.ButtonRechnen_Click()

            ' A warning stores its text in ImportTextWarnFuell so it prefixes this line's success
            ' message.
            If ImportWarnungAufgetreten = 1 Then
                ImportWarnungAufgetreten = 0
                ImportTextWarnFuell = ImportTextWarnung
                ImportWarnungZähler += 1
            End If


            ' Each line ends up in exactly one of two counters: AnzahlImport for success,
            ' ImportErrorZaehler for failure.
            If ImportErrorAufgetreten = 1 Then
                GoTo 1000
            Else
                AnzahlImport += 1
                MitteilungenTextBox.Text = MitteilungenTextBox.Text & vbCrLf & ImportTextWarnFuell & ImportText1_11 & ZeilenNr & ImportText1_2
                ImportTextWarnFuell = ""
                ImportErrorAufgetreten = 0
                GoTo 2000
            End If
1000:
            ' On failure the line's warning count stays incremented, but its warning text is
            ' dropped so it cannot prefix the next line's message.
            ImportErrorZaehler += 1
            MitteilungenTextBox.Text = MitteilungenTextBox.Text & vbCrLf & ImportText2_11 & ZeilenNr & ImportText2_2
            ImportTextWarnFuell = ""
2000:
            ' Moves the caret to the end and scrolls, keeping the latest message visible during
            ' long imports.
            MitteilungenTextBox.SelectionStart = MitteilungenTextBox.Text.Length
            MitteilungenTextBox.ScrollToCaret()
        Next ZeilenNr

        ' If exactly one length class was seen, only its checkbox stays checked; with none or
        ' several classes, all three stay checked and TXT_Textergaenzung_0 is reported.
        If Me.CodeCB.SelectedItem = IK3_Auto_EXP Then
            CodeRechner.CBIK3n.CheckState = CheckState.Checked
            CodeRechner.CBISMC.CheckState = CheckState.Checked
            CodeRechner.CBISMD.CheckState = CheckState.Checked
            Dim TextAusgabe As String
            TextAusgabe = TXT_Textergaenzung_0
            If IS_MC_Zaehler = 0 And IS_IK3_Zaehler > 0 And IS_MD_Zaehler = 0 Then
                CodeRechner.CBISMC.CheckState = CheckState.Unchecked
                CodeRechner.CBISMD.CheckState = CheckState.Unchecked
                TextAusgabe = TXT_Textergaenzung_1
            End If

            If IS_MC_Zaehler > 0 And IS_IK3_Zaehler = 0 And IS_MD_Zaehler = 0 Then
                CodeRechner.CBIK3n.CheckState = CheckState.Unchecked
                CodeRechner.CBISMD.CheckState = CheckState.Unchecked
                TextAusgabe = TXT_Textergaenzung_2
            End If
            If IS_MC_Zaehler = 0 And IS_IK3_Zaehler = 0 And IS_MD_Zaehler > 0 Then
                CodeRechner.CBIK3n.CheckState = CheckState.Unchecked
                CodeRechner.CBISMC.CheckState = CheckState.Unchecked
                TextAusgabe = TXT_Textergaenzung_3
            End If
            ' The click handlers run after all three states are set, so CodeRechner acts on the
            ' final combination.
            CodeRechner.CBIK3n__Click()
            CodeRechner.CBISMC__Click()
            CodeRechner.CBISMD__Click()

            MitteilungenTextBox.Text = MitteilungenTextBox.Text & vbCrLf & TextAusgabe
        End If
        GoTo 5000
4000:
        MitteilungenTextBox.Text = MitteilungenTextBox.Text & vbCrLf & ImportRechnenErrorText_2
5000:
    End Sub
    ''' <summary>
    ''' Imports records from clipboard text in which each record holds GlobalNo, Keycode, KeyText
    ''' and Pincode elements in that order. The tag names are searched without angle brackets.
    ''' </summary>
    Private Sub WinfemZwA_Sub()
        On Error GoTo 4000
        Dim iC_long, TagPosition As Long
        Dim i_pos As Integer
        Dim IS_Format As Boolean
        DurchlaufZaehler = 0
        AnzahlImport = 0
        ImportErrorZaehler = 0
        ImportWarnungZähler = 0
        Dim i_FormatText, inhalt As String
        i_FormatText = ZwAFormat_Text
        ' Clipboard text is read here for format detection and again for parsing. Positions found
        ' in one read are applied to fresh reads, so the clipboard must not change during the
        ' import.
        inhalt = Clipboard.GetText()

        ' The reader list is rebuilt before any reader is selected from it.
        CodeRechner.ComboBox1Leser.Items.Clear()
        CodeRechner.ComboBox1Leser_ItemAdd()

        IS_IK3_Zaehler = 0
        IS_MC_Zaehler = 0
        IS_MD_Zaehler = 0

        If Me.CodeCB.SelectedItem = IK2_3_Auto_ZWA Then
            ' Format detection relies on where "False" or "True" first appears: it must start
            ' exactly at character 17. "False" selects IK2 and needs "<Keycode>"; "True" selects
            ' the IS format and needs "<ISKeycode>". At most one of the two can start at 17.
            If InStr(1, inhalt, "False") = 17 And InStr(1, inhalt, "<Keycode>") <> 0 Then
                i_FormatText = ZwAIK2
                CodeRechner.ComboBox1Leser.SelectedItem = CodeRechner.LUNI
                CodeRechner.ComboBox2Code_DropDown()
                CodeRechner.ComboBox2Code.SelectedItem = CodeRechner.IK2
                IS_Format = False
                CodeRechner.CBIK2n.CheckState = CheckState.Checked
                CodeRechner.CBIK2n__Click()
                MitteilungenTextBox.Text = MitteilungenTextBox.Text & vbCrLf & ZwAErkannt1 & i_FormatText & ZwAErkannt2
            End If

            If InStr(1, inhalt, "True") = 17 And InStr(1, inhalt, "<ISKeycode>") <> 0 Then
                i_FormatText = ZwAIK3
                CodeRechner.ComboBox1Leser.SelectedItem = CodeRechner.LMD
                CodeRechner.ComboBox2Code_DropDown()
                CodeRechner.ComboBox2Code.SelectedItem = CodeRechner.ISMD
                IS_Format = True
                MitteilungenTextBox.Text = MitteilungenTextBox.Text & vbCrLf & ZwAErkannt1 & i_FormatText & ZwAErkannt2
            End If

            ' If neither format matched, the format text is reported and control goes to 4000, so
            ' ImportRechnenErrorText_1 is appended as well.
            If i_FormatText = ZwAFormat_Text Then
                MitteilungenTextBox.Text = MitteilungenTextBox.Text & vbCrLf & i_FormatText
                GoTo 4000
            End If
        End If

        If Me.CodeCB.SelectedItem = CodeRechner.IK2 Then
            CodeRechner.ComboBox1Leser.SelectedItem = CodeRechner.LUNI
            CodeRechner.ComboBox2Code_DropDown()
            CodeRechner.ComboBox2Code.SelectedItem = CodeRechner.IK2
            IS_Format = False
            CodeRechner.CBIK2n.CheckState = CheckState.Checked
            CodeRechner.CBIK2n__Click()
            MitteilungenTextBox.Text = MitteilungenTextBox.Text & vbCrLf & ZwAErkannt1 & ZwA_IK2_Angegeben
        End If

        If Me.CodeCB.SelectedItem = CodeRechner.IK3IS Then
            CodeRechner.ComboBox1Leser.SelectedItem = CodeRechner.LUNI
            CodeRechner.ComboBox2Code_DropDown()
            CodeRechner.ComboBox2Code.SelectedItem = CodeRechner.IK3IS
            IS_Format = True
            CodeRechner.CBIK3n.CheckState = CheckState.Checked
            CodeRechner.CBIK3n__Click()
            MitteilungenTextBox.Text = MitteilungenTextBox.Text & vbCrLf & ZwAErkannt1 & ZwA_IK3_Angegeben
        End If

        If Me.CodeCB.SelectedItem = CodeRechner.ISMC Then
            CodeRechner.ComboBox1Leser.SelectedItem = CodeRechner.LMC
            CodeRechner.ComboBox2Code_DropDown()
            CodeRechner.ComboBox2Code.SelectedItem = CodeRechner.ISMC
            IS_Format = True
            MitteilungenTextBox.Text = MitteilungenTextBox.Text & vbCrLf & ZwAErkannt1 & ZwA_IS_Mifare_Classic_Angegeben
            CodeRechner.CBISMC.CheckState = CheckState.Checked
            CodeRechner.CBISMC__Click()
        End If

        If Me.CodeCB.SelectedItem = CodeRechner.ISMD Then
            CodeRechner.ComboBox1Leser.SelectedItem = CodeRechner.LMD
            CodeRechner.ComboBox2Code_DropDown()
            CodeRechner.ComboBox2Code.SelectedItem = CodeRechner.ISMD
            IS_Format = True
            MitteilungenTextBox.Text = MitteilungenTextBox.Text & vbCrLf & ZwAErkannt1 & ZwA_IS_Mifare_DesFire_Angegeben
            CodeRechner.CBISMD.CheckState = CheckState.Checked
            CodeRechner.CBISMD__Click()
        End If

        ' i_pos starts at 0, so the first search begins at character 1.
        Dim inhalt_text As String = Clipboard.GetText()
        Dim TagGlobalNo As String = "GlobalNo>"
        Dim TagKeycode As String = "Keycode>"
        Dim TagKeyText As String = "KeyText>"
        Dim TagPincode As String = "Pincode>"
        Dim TagEnde As String = "</"

        Do
            ImportErrorAufgetreten = 0
            ImportWarnungAufgetreten = 0

            ' Every record contributes two matches, <GlobalNo> and </GlobalNo>. iC_long counts the
            ' matches, so odd counts are opening tags and are parsed, and even counts (closing
            ' tags) are skipped. The loop ends when InStr returns 0.
            i_pos = InStr(i_pos + 1, inhalt_text, TagGlobalNo, CompareMethod.Text)
            If i_pos > 0 Then
                iC_long += 1
            End If

            If iC_long Mod 2 = 1 Then
                ' Values start right after the tag name, which is 9 characters for "GlobalNo>" and
                ' 8 for the others, and end at the next "</". Example: in
                ' "<GlobalNo>12</GlobalNo>", i_pos is 2, the value starts at 11, "</" is at 13,
                ' and Mid returns 2 characters, "12".
                TagPosition = InStr(i_pos + 9, Clipboard.GetText(), TagEnde, 0)
                If NummerCheckBox.CheckState = CheckState.Checked Then
                    CodeRechner.TextBoxNr.Text = Mid$(Clipboard.GetText(), i_pos + 9, TagPosition - (i_pos + 9))
                End If

                ' Each tag search starts where the previous one stopped and is case-sensitive.
                ' "Keycode>" also matches inside "ISKeycode>". If a tag is missing, InStr returns
                ' 0, the next InStr call with start 0 raises an error, and control goes to 4000,
                ' ending the import.
                TagPosition = InStr(TagPosition, Clipboard.GetText(), TagKeycode, CompareMethod.Binary)
                CodeRechner.TextBoxEingabe.Text = Mid$(Clipboard.GetText(), TagPosition + 8, InStr(TagPosition + 8, Clipboard.GetText(), TagEnde, 0) - (TagPosition + 8))

                TagPosition = InStr(TagPosition, Clipboard.GetText(), TagKeyText, CompareMethod.Binary)
                If NameCheckBox.CheckState = CheckState.Checked Then
                    ' The name is re-decoded: its characters are turned back into ANSI bytes and
                    ' read as UTF-8, which turns text like "Ã¼" back into "ü", and XML escapes
                    ' such as "&amp;" become their characters. Only the name gets this treatment.
                    CodeRechner.TextBoxName.Text = Net.WebUtility.HtmlDecode(AnsiAlsUtf8(Mid$(Clipboard.GetText(), TagPosition + 8, InStr(TagPosition + 8, Clipboard.GetText(), TagEnde, 0) - (TagPosition + 8))))
                End If

                TagPosition = InStr(TagPosition, Clipboard.GetText(), TagPincode, CompareMethod.Binary)
                If PinCheckBox.CheckState = CheckState.Checked Then
                    CodeRechner.TextBoxPin.Text = Mid$(Clipboard.GetText(), TagPosition + 8, InStr(TagPosition + 8, Clipboard.GetText(), TagEnde, 0) - (TagPosition + 8))
                End If

                ' The length tally runs only for the IS format in auto mode; its ranges are the
                ' same as in Winfem_Sub.
                If Me.CodeCB.SelectedItem = IK2_3_Auto_ZWA And IS_Format = True Then
                    Dim eingabe As String

                    eingabe = CodeRechner.TextBoxEingabe.Text
                    If eingabe.Length > 0 And eingabe.Length < 9 Then
                        IS_MC_Zaehler += 1
                    End If
                    If eingabe.Length > 8 And eingabe.Length < 14 Then
                        IS_IK3_Zaehler += 1
                    End If
                    If eingabe.Length > 13 And eingabe.Length < 18 Then
                        IS_MD_Zaehler += 1
                    End If
                End If

                CodeRechner.ButtonRechnen_Click()
                ' DurchlaufZaehler numbers the records in the messages, counting successes and
                ' failures alike.
                DurchlaufZaehler += 1

                If ImportWarnungAufgetreten = 1 Then
                    ImportTextWarnFuell = ImportTextWarnung
                    ImportWarnungZähler += 1
                    ImportWarnungAufgetreten = 0
                End If
                If ImportErrorAufgetreten = 1 Then
                    GoTo 1000
                Else
                    AnzahlImport += 1

                    MitteilungenTextBox.Text = MitteilungenTextBox.Text & vbCrLf & ImportTextWarnFuell & ImportText1_12 & DurchlaufZaehler & ImportText1_2
                    ImportTextWarnFuell = ""
                    ImportErrorAufgetreten = 0
                    GoTo 2000
                End If
1000:
                ImportErrorZaehler += 1
                MitteilungenTextBox.Text = MitteilungenTextBox.Text & vbCrLf & ImportText2_12 & DurchlaufZaehler & ImportText2_2
                ImportTextWarnFuell = ""
2000:
                MitteilungenTextBox.SelectionStart = MitteilungenTextBox.Text.Length
                MitteilungenTextBox.ScrollToCaret()
            End If
        Loop While i_pos <> 0
        ' Same rule as in Winfem_Sub: a single seen length class keeps only its checkbox checked,
        ' otherwise all three stay checked.
        If Me.CodeCB.SelectedItem = IK2_3_Auto_ZWA And IS_Format = True Then
            CodeRechner.CBIK3n.CheckState = CheckState.Checked
            CodeRechner.CBISMC.CheckState = CheckState.Checked
            CodeRechner.CBISMD.CheckState = CheckState.Checked
            Dim TextAusgabe As String
            TextAusgabe = ZwA_Textergaenzung_0
            If IS_MC_Zaehler = 0 And IS_IK3_Zaehler > 0 And IS_MD_Zaehler = 0 Then
                CodeRechner.CBISMC.CheckState = CheckState.Unchecked
                CodeRechner.CBISMD.CheckState = CheckState.Unchecked
                TextAusgabe = ZwA_Textergaenzung_1
            End If
            If IS_MC_Zaehler > 0 And IS_IK3_Zaehler = 0 And IS_MD_Zaehler = 0 Then
                CodeRechner.CBIK3n.CheckState = CheckState.Unchecked
                CodeRechner.CBISMD.CheckState = CheckState.Unchecked
                TextAusgabe = ZwA_Textergaenzung_2
            End If
            If IS_MC_Zaehler = 0 And IS_IK3_Zaehler = 0 And IS_MD_Zaehler > 0 Then
                CodeRechner.CBIK3n.CheckState = CheckState.Unchecked
                CodeRechner.CBISMC.CheckState = CheckState.Unchecked
                TextAusgabe = ZwA_Textergaenzung_3
            End If
            CodeRechner.CBIK3n__Click()
            CodeRechner.CBISMC__Click()
            CodeRechner.CBISMD__Click()

            MitteilungenTextBox.Text = MitteilungenTextBox.Text & vbCrLf & TextAusgabe
        End If
        GoTo 5000
4000:
        ' Reached both on runtime errors and on an unrecognised format.
        MitteilungenTextBox.Text = MitteilungenTextBox.Text & vbCrLf & ImportRechnenErrorText_1
5000:
    End Sub
    ''' <summary>
    ''' Reinterprets text as UTF-8 by encoding it with Encoding.Default first. Where
    ''' Encoding.Default is itself UTF-8, as on .NET Core, the text comes back unchanged. Byte
    ''' sequences that are not valid UTF-8 decode to the replacement character.
    ''' </summary>
    Private Function AnsiAlsUtf8(ByVal str_Translation As String) As String
        Dim b() As Byte = _
                System.Text.Encoding.Default.GetBytes(str_Translation)
        Dim str As String = _
        System.Text.Encoding.UTF8.GetString(b)
        Return (str)
    End Function

    ''' <summary>
    ''' Turns a 1-based column number into letters, valid for 1–702 (A to ZZ). Example: 28 gives
    ''' iAlpha = 27 \ 26 = 1 and iRemainder = 2, so the result is "AB". 52 gives iAlpha 1 and
    ''' remainder 26, so "AZ". 0 gives an empty string.
    ''' </summary>
    Function ConvertToLetter(ByVal iCol As Integer) As String
        Dim iAlpha As Integer
        Dim iRemainder As Integer
        Dim strColLetter As String

        strColLetter = ""
        ' Subtracting 1 first makes multiples of 26 map to "Z" rather than rolling over: 26 gives
        ' iAlpha 0 and remainder 26.
        iAlpha = (iCol - 1) \ 26
        iRemainder = iCol - (iAlpha * 26)

        If iAlpha > 0 Then
            strColLetter = Chr(iAlpha + 64)
        End If
        If iRemainder > 0 Then
            strColLetter = strColLetter & Chr(iRemainder + 64)
        End If
        Return strColLetter
    End Function

    ''' <summary>
    ''' Inverse of ConvertToLetter for one or two uppercase letters. Example: "AB" gives (65 − 64) *
    ''' 26 + (66 − 64) = 28. Longer strings use only their first and last letters, and an empty
    ''' string makes Asc raise an error.
    ''' </summary>
    Function ConvertLetterToNumber(ByVal strBuchstaben As String) As Integer
        Dim iAlpha As Integer
        Dim iRemainder As Integer

        If Len(strBuchstaben) = 1 Then
            iRemainder = Asc(strBuchstaben) - 64
        Else
            iAlpha = (Asc(Strings.Left(strBuchstaben, 1)) - 64) * 26
            iRemainder = iAlpha + Asc(Strings.Right(strBuchstaben, 1)) - 64
        End If
        ConvertLetterToNumber = iRemainder
    End Function

End Class
