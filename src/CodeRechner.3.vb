' Converts a card number typed in one of several code formats into every other format, and can add
' the result as a row to the list window. Eingabe_lesen parses the input into the shared
' Kartennummer field. Ausgaben_berechnen formats that one value into all output boxes.
' Pin_erzeugen and Dublette_erlaubt then read those boxes, so they must run after it, in the order
' ButtonRechnen_Click calls them. The reader chosen in ComboBox1Leser decides which code types
' ComboBox2Code offers and how the output boxes are coloured. Closing the form saves the settings
' and may ask before the program ends.
Option Explicit On
Option Strict Off
Imports System.Math
Imports System.Management


Partial Public Class CodeRechner
    Inherits System.Windows.Forms.Form

#Region "TRANSPONDER-CODIERUNG"
    ''' <summary>
    ''' Die Kartennummer (bis 56 Bit), aus der alle Ausgabefelder berechnet werden.
    ''' </summary>
    Private Kartennummer As ULong
    ''' <summary>
    ''' One instance is reused for every PIN digit drawn in Pin_erzeugen.
    ''' </summary>
    Private ReadOnly Zufall As New Random()

    ''' <summary>
    ''' * Umrechnen: prüft die Eingabe für den gewählten Codetyp, berechnet alle Ausgabefelder,
    ''' setzt den PIN und trägt das Ergebnis in die geöffnete Liste ein. Fehler und Dubletten
    ''' meldet es während eines Imports an Import_Dialog statt mit einer Meldung.
    ''' </summary>
    Public Sub ButtonRechnen_Click() Handles ButtonRechnen.Click
        Timer1.Enabled = False
        TextBoxEingabe.BackColor = SystemColors.ButtonHighlight
        ' The input is trimmed and uppercased first, so lowercase hex digits and surrounding
        ' spaces are accepted. On False, Kartennummer may hold a partly built value, which is why
        ' the boxes are emptied rather than filled.
        If Not Eingabe_lesen(TextBoxEingabe.Text.Trim().ToUpper(), ComboBox2Code.Text) Then
            Ausgaben_berechnen(False)
            Beep()
            ' During an import, the error is only flagged on Import_Dialog instead of opening a
            ' message box.
            If Import_Dialog.Visible Then
                Import_Dialog.ImportErrorAufgetreten = 1
            Else
                Meldung = "Die Eingabe """ & TextBoxEingabe.Text & """ ist kein gültiger Code vom Typ """ & ComboBox2Code.Text & """" & vbCr &
                          "(leer, unzulässige Zeichen oder zu lang)."
                Titel = "Eingabefehler"
                Typ = vbExclamation
                Msg_Box()
            End If
            TextBoxEingabe.Focus()
            Exit Sub
        End If
        ' The outputs must be filled first, because Pin_erzeugen (in the autoTXT case) and
        ' Dublette_erlaubt both read the output boxes.
        Ausgaben_berechnen(True)
        Pin_erzeugen()

        ' With the list hidden, no row is added here. With the list visible, the row is added only
        ' if the duplicate check allows it; otherwise every field stays filled so the entry can be
        ' corrected.
        If Liste.Visible = False Then
            ' MenüListeEinblenden_Click öffnet die Liste und trägt das berechnete Ergebnis ein.
            If My.Settings.ListeÖffnen = 1 Then MenüListeEinblenden_Click()
        ElseIf Dublette_erlaubt() Then
            ' A typed number resets the counter, so numbering continues from it. Typing 41 stores
            ' entry 41 and leaves nrcount at 42 after the increment below.
            If IsNumeric(TextBoxNr.Text) Then My.Settings.nrcount = CInt(TextBoxNr.Text)
            If TextBoxNr.Text = "" Then TextBoxNr.Text = My.Settings.nrcount.ToString
            ' The default name pads the number to three digits: Nr 7 gives "Benutzer 007".
            If TextBoxName.Text = "" Then TextBoxName.Text = "Benutzer " & TextBoxNr.Text.PadLeft(3, "0"c)
            Liste_fuellen()
            ' The inputs are cleared only after Liste_fuellen has read them, ready for the next
            ' card.
            TextBoxName.Text = ""
            TextBoxNr.Text = ""
            TextBoxPin.Text = ""
            TextBoxEingabe.Text = ""
            My.Settings.nrcount = My.Settings.nrcount + 1
            My.Settings.Save()
            ' Scrolls so the row just added at the end is visible.
            Liste.TabelleListe.FirstDisplayedScrollingRowIndex = Liste.TabelleListe.RowCount - 1
        End If
        TextBoxEingabe.Focus()
    End Sub

    ''' <summary>
    ''' Liest die Eingabe als Code des Typs Codetyp in die Kartennummer. Falsch ist sie, wenn sie
    ''' leer ist, andere Zeichen enthält, zu lang ist oder den Zahlenbereich des Typs übersteigt.
    ''' </summary>
    Private Function Eingabe_lesen(Eingabe As String, Codetyp As String) As Boolean
        ' ScanIdent input may be typed with dashes, as its output box shows it. Removing them
        ' first lets "12-34-56-78-9A" pass the ten-digit limit.
        If Codetyp = SV_SI Then Eingabe = Eingabe.Replace("-", "")
        Dim Stellen As Integer
        Dim Hexadezimal As Boolean = True
        ' Stellen is the maximum digit count for the type, and Hexadezimal picks the allowed
        ' character set. Any type text not listed returns False.
        Select Case Codetyp
            Case hex10, ZXUA, SV_SI : Stellen = 10
            Case HEX8, HTS, MSB, LSB : Stellen = 8
            Case MSBMD, LSBMD : Stellen = 14
            Case IK2, IK3IS : Stellen = 13 : Hexadezimal = False
            Case ZKCodierung : Stellen = 20 : Hexadezimal = False
            Case DormaXS, Wiegand32, ISMC : Stellen = 10 : Hexadezimal = False
            Case Wiegand34 : Stellen = 11 : Hexadezimal = False
            Case ISMD : Stellen = 17 : Hexadezimal = False
            Case Else : Return False
        End Select
        If Eingabe = "" Or Eingabe.Length > Stellen Then Return False
        ' Like with "[!...]" matches when at least one character lies outside the set, so a single
        ' stray character rejects the input.
        If Hexadezimal And Eingabe Like "*[!0-9A-F]*" Then Return False
        If Not Hexadezimal And Eingabe Like "*[!0-9]*" Then Return False
        ' Hex inputs have at most 14 digits and decimal ones at most 17, so both fit in a ULong. A
        ' 20-digit ZK input could exceed that range, so it gets 0 here and is decoded pair by pair
        ' below.
        Dim Wert As ULong = If(Hexadezimal, Convert.ToUInt64(Eingabe, 16), If(Codetyp = ZKCodierung, 0UL, CULng(Eingabe)))

        ' Turns the read value back into the card number that Ausgaben_berechnen formats, undoing
        ' the transformation that produced this format. hex10, HEX8, MSB and MSBMD take the value
        ' unchanged through Case Else.
        Select Case Codetyp
            Case ZXUA : Kartennummer = Spiegeln(Wert, 40)
            Case SV_SI : Kartennummer = Bytes_drehen(Wert, 5)
            Case HTS : Kartennummer = Spiegeln(Wert, 32)
            Case LSB : Kartennummer = Bytes_drehen(Wert, 4)
            Case LSBMD : Kartennummer = Bytes_drehen(Wert, 7)
            Case IK2
                ' 3 Stellen Versionsbyte, dann 10 Stellen für die unteren 32 Bit
                Dim Lang As String = Eingabe.PadLeft(13, "0"c)
                ' Example: "11234567890" pads to "0011234567890", giving version 1 and rest
                ' 1234567890. Kartennummer is then 4294967296 + 1234567890 = 5529535186.
                Dim Versionsbyte As ULong = CULng(Lang.Substring(0, 3))
                Dim Rest As ULong = CULng(Lang.Substring(3))
                If Versionsbyte > 255 Or Rest > &HFFFFFFFFUL Then Return False
                Kartennummer = (Versionsbyte << 32) Or Rest
            Case ZKCodierung
                ' Je zwei Stellen 00 bis 15 sind eine Hex-Ziffer.
                Dim Lang As String = Eingabe.PadLeft(20, "0"c)
                Kartennummer = 0
                ' Ten pairs give ten hex digits, which is 40 bits. For example,
                ' "00010203040506070809" yields 0x0123456789, and a pair such as 16 fails.
                For i As Integer = 0 To 18 Step 2
                    Dim Ziffer As Integer = CInt(Lang.Substring(i, 2))
                    If Ziffer > 15 Then Return False
                    Kartennummer = (Kartennummer << 4) Or CULng(Ziffer)
                Next
            ' Each decimal type is limited to the bit width its output uses: 40 bits for IK3IS, 32
            ' for DormaXS and ISMC, 34 for Wiegand34 and 56 for ISMD. Larger values fail rather
            ' than being cut down.
            Case IK3IS : If Wert > &HFFFFFFFFFFUL Then Return False Else Kartennummer = Wert
            Case DormaXS : If Wert > &HFFFFFFFFUL Then Return False Else Kartennummer = Bytes_drehen(Wert, 4)
            Case ISMC : If Wert > &HFFFFFFFFUL Then Return False Else Kartennummer = Wert
            ' The shift removes the trailing parity bit, and the 32-bit mask removes the leading
            ' one, which is now at bit 32.
            Case Wiegand34 : If Wert > &H3FFFFFFFFUL Then Return False Else Kartennummer = (Wert >> 1) And &HFFFFFFFFUL
            ' The same applies with 30 data bits: bit 0 and the original bit 31 are dropped.
            Case Wiegand32 : If Wert > &HFFFFFFFFUL Then Return False Else Kartennummer = (Wert >> 1) And &H3FFFFFFFUL
            Case ISMD : If Wert > &HFFFFFFFFFFFFFFUL Then Return False Else Kartennummer = Wert
            Case Else : Kartennummer = Wert
        End Select
        Return True
    End Function

    ''' <summary>
    ''' Füllt alle Ausgabefelder aus der Kartennummer V oder leert sie. Die Formel jedes Feldes
    ''' steht neben seinem Wert und als Tabelle in der README.
    ''' </summary>
    Private Sub Ausgaben_berechnen(Füllen As Boolean)
        ' Each format uses only the low 56, 40, 32 or 24 bits, so one card number feeds formats of
        ' different widths. For example, 0x0123456789 shows as 23456789 in HEX8.
        Dim V56 As ULong = Kartennummer And &HFFFFFFFFFFFFFFUL
        Dim V40 As ULong = Kartennummer And &HFFFFFFFFFFUL
        Dim V32 As ULong = Kartennummer And &HFFFFFFFFUL
        Dim V24 As ULong = Kartennummer And &HFFFFFFUL
        Dim H10 As String = Hex(V40).PadLeft(10, "0"c)
        ' The byte order is reversed, so 0x0102030405 gives "0504030201".
        Dim SV As String = Hex(Bytes_drehen(V40, 5)).PadLeft(10, "0"c)
        ' With the setting enabled, "0504030201" becomes "05-04-03-02-01", the form Eingabe_lesen
        ' strips again.
        If My.Settings.SV_Minus = 1 Then SV = Mid(SV, 1, 2) + "-" + Mid(SV, 3, 2) + "-" + Mid(SV, 5, 2) + "-" + Mid(SV, 7, 2) + "-" + Mid(SV, 9, 2)
        ' Werte and Felder are paired by position. Each holds 19 entries, so any format added to
        ' one must go in at the same index in the other.
        Dim Werte As String() = {
            H10, ' HEX10: V mod 2^40 als 10 Hex-Ziffern
            (V40 >> 32).ToString("000") & V32.ToString("0000000000"), ' IK2: Bits 32-39 als 3 Dezimalstellen, dann V mod 2^32 als 10 Dezimalstellen
            V40.ToString("0000000000000"), ' IK3/IS: V mod 2^40 als 13 Dezimalstellen
            String.Concat(H10.Select(Function(Ziffer) Convert.ToInt32(Ziffer.ToString(), 16).ToString("00"))), ' ZK: jede Hex-Ziffer von HEX10 als 00 bis 15
            Hex(Spiegeln(V40, 40)).PadLeft(10, "0"c), ' ZX/UA: die 40 Bit von HEX10 rückwärts
            SV, ' ScanIdent: die 5 Bytes von HEX10 rückwärts
            Hex(V32).PadLeft(8, "0"c), ' HEX8: V mod 2^32 als 8 Hex-Ziffern
            Hex(Spiegeln(V32, 32)).PadLeft(8, "0"c), ' HTS: die 32 Bit von HEX8 rückwärts
            Bytes_drehen(V32, 4).ToString("0000000000"), ' DormaXS: die 4 Bytes von HEX8 rückwärts, dezimal
            Wiegand(V32, 32).ToString("00000000000"), ' Wiegand34: Rahmen um 32 Datenbits, dezimal
            Wiegand(Kartennummer And &H3FFFFFFFUL, 30).ToString("0000000000"), ' Wiegand32: Rahmen um 30 Datenbits, dezimal
            Wiegand(V24, 24).ToString("00000000"), ' Wiegand26: Rahmen um 24 Datenbits, dezimal
            V24.ToString("00000000"), ' TimeMaster: V mod 2^24 als 8 Dezimalstellen
            Hex(V32).PadLeft(8, "0"c), ' MSB Mifare Classic: UID V mod 2^32, höchstes Byte zuerst
            Hex(Bytes_drehen(V32, 4)).PadLeft(8, "0"c), ' LSB Mifare Classic: dieselben 4 Bytes rückwärts
            V32.ToString("0000000000"), ' IS Mifare Classic: V mod 2^32 als 10 Dezimalstellen
            Hex(V56).PadLeft(14, "0"c), ' MSB DesFire: UID V mod 2^56, höchstes Byte zuerst
            Hex(Bytes_drehen(V56, 7)).PadLeft(14, "0"c), ' LSB DesFire: dieselben 7 Bytes rückwärts
            V56.ToString("00000000000000000")} ' IS DesFire: V mod 2^56 als 17 Dezimalstellen
        Dim Felder As TextBox() = {TextBoxH10, TextBoxIK2n, TextBoxIK3n, TextBoxZKn, TextBoxZXUA, TextBoxSV_SI, TextBoxH8, TextBoxHTS, TextBoxDorma,
                                   TextBoxW34, TextBoxW32, TextBoxW26, TextBoxTM, TextBoxMSB, TextBoxLSB, TextBoxISMC, TextBoxMSBMD, TextBoxLSBMD, TextBoxISMD}
        For i As Integer = 0 To Felder.Length - 1
            ' With Füllen False every box is emptied; ButtonRechnen_Click uses this after invalid
            ' input.
            Felder(i).Text = If(Füllen, Werte(i), "")
        Next
        ' Kurze Varianten: die letzten 10 (IK2, IK3) bzw. 16 (ZK) Stellen
        TextBoxIK2x.Text = Strings.Right(TextBoxIK2n.Text, 10)
        ' These are taken from the box text, not recomputed, so they are empty whenever the long
        ' boxes are.
        TextBoxIK3x.Text = Strings.Right(TextBoxIK3n.Text, 10)
        TextBoxZKx.Text = Strings.Right(TextBoxZKn.Text, 16)
    End Sub

    ' Die unteren Bits in umgekehrter Reihenfolge
    Private Function Spiegeln(Wert As ULong, Bits As Integer) As ULong
        ' Takes the lowest Bits bits, the lowest first, and shifts each into Ergebnis. Spiegeln(1,
        ' 40) gives 0x8000000000, and bits above Bits are ignored.
        Dim Ergebnis As ULong = 0
        For i As Integer = 1 To Bits
            Ergebnis = (Ergebnis << 1) Or (Wert And 1UL)
            Wert >>= 1
        Next
        Return Ergebnis
    End Function

    ' Die unteren Bytes in umgekehrter Reihenfolge
    Private Function Bytes_drehen(Wert As ULong, Anzahl As Integer) As ULong
        ' Moves the lowest byte to the top each round. Bytes_drehen(0x0102030405, 5) gives
        ' 0x0504030201, and higher bytes are ignored.
        Dim Ergebnis As ULong = 0
        For i As Integer = 1 To Anzahl
            Ergebnis = (Ergebnis << 8) Or (Wert And &HFFUL)
            Wert >>= 8
        Next
        Return Ergebnis
    End Function

    ' Wiegand-Rahmen: gerade Parität über die obere Hälfte der Datenbits, die Datenbits, ungerade Parität über die untere Hälfte
    Private Function Wiegand(Daten As ULong, Bits As Integer) As ULong
        ' The result has Bits + 2 bits: the leading parity bit at position Bits + 1, the data
        ' above bit 0, and the trailing parity bit at bit 0. For Daten 0 with 24 bits, Gerade is 0
        ' and Ungerade is 1, so the result is 1. For Daten 1, the low half has one set bit, so
        ' Ungerade is 0 and the result is 2.
        Dim Hälfte As Integer = Bits \ 2
        Dim Gerade As ULong = CULng(Einsen(Daten >> Hälfte) Mod 2)
        ' Mod binds tighter than the minus sign, so this is 1 minus the parity of the low half,
        ' which makes the count of ones, including this bit, odd.
        Dim Ungerade As ULong = CULng(1 - Einsen(Daten And ((1UL << Hälfte) - 1UL)) Mod 2)
        Return (Gerade << (Bits + 1)) Or (Daten << 1) Or Ungerade
    End Function

    ''' <summary>
    ''' Counts set bits by writing the value in binary and counting the '1' characters. Every caller
    ''' here passes at most 32 bits, so CLng does not overflow.
    ''' </summary>
    Private Function Einsen(Wert As ULong) As Integer
        Return Convert.ToString(CLng(Wert), 2).Count(Function(Bit) Bit = "1"c)
    End Function

    ''' <summary>
    ''' PIN nach BT_Pin: "aus" lässt den getippten PIN, "ein" würfelt NumericUpDownGen Ziffern (mit
    ''' "nur gerade" eine gerade Zahl), "von" nimmt die letzten NumericUpDownGen Ziffern des in
    ''' CB_Pin_Gen gewählten Formats.
    ''' </summary>
    Private Sub Pin_erzeugen()
        ' In the onTXT branch, a value of 0 would yield an empty PIN.
        Dim Stellen As Integer = CInt(NumericUpDownGen.Value)
        If BT_Pin.Text = onTXT Then
            Dim Pin As String = ""
            For i As Integer = 1 To Stellen
                Pin &= Zufall.Next(10).ToString()
            Next
            ' The last random digit is replaced with 0, 2, 4, 6 or 8, so the PIN as a number is
            ' even.
            If CBGerade.CheckState = CheckState.Checked Then Pin = Pin.Substring(0, Stellen - 1) & (Zufall.Next(5) * 2).ToString()
            TextBoxPin.Text = Pin
        ElseIf BT_Pin.Text = autoTXT Then
            ' Needs the output boxes already filled. With 4 digits and "0123456789" in the chosen
            ' box, the PIN is "6789"; a shorter box text is taken whole.
            TextBoxPin.Text = Strings.Right(Ausgabefeld(CB_Pin_Gen.Text).Text, Stellen)
        End If
    End Sub

    ''' <summary>
    ''' Maps a code type to the box that shows it. Any text not listed, ISMD included, yields
    ''' TextBoxISMD, so the function never returns Nothing.
    ''' </summary>
    Private Function Ausgabefeld(Format As String) As TextBox
        Select Case Format
            Case hex10 : Return TextBoxH10
            Case IK2 : Return TextBoxIK2n
            Case IK3IS : Return TextBoxIK3n
            Case ZKCodierung : Return TextBoxZKn
            Case ZXUA : Return TextBoxZXUA
            Case HEX8 : Return TextBoxH8
            Case HTS : Return TextBoxHTS
            Case DormaXS : Return TextBoxDorma
            Case Wiegand34 : Return TextBoxW34
            Case Wiegand32 : Return TextBoxW32
            Case Wiegand26 : Return TextBoxW26
            Case TimeMaster : Return TextBoxTM
            Case SV_SI : Return TextBoxSV_SI
            Case MSB : Return TextBoxMSB
            Case LSB : Return TextBoxLSB
            Case ISMC : Return TextBoxISMC
            Case MSBMD : Return TextBoxMSBMD
            Case LSBMD : Return TextBoxLSBMD
            Case Else : Return TextBoxISMD
        End Select
    End Function

    ''' <summary>
    ''' Maps a code type to the name of the list column that holds it, for the duplicate check. Any
    ''' type not listed, ISMD included, yields DubCollZelle_ISMD.
    ''' </summary>
    Private Function Dublettenspalte(Format As String) As String
        Select Case Format
            Case hex10 : Return DubCollZelle_hex10
            Case IK2 : Return DubCollZelle_IK2
            Case IK3IS : Return DubCollZelle_IK3
            Case ZKCodierung : Return DubCollZelle_ZK
            Case ZXUA : Return DubCollZelle_ZXUA
            Case SV_SI : Return DubCollZelle_SV_SI
            Case HEX8 : Return DubCollZelle_HEX8
            Case HTS : Return DubCollZelle_HTS
            Case DormaXS : Return DubCollZelle_Dorma
            Case Wiegand34 : Return DubCollZelle_Wiegand34
            Case Wiegand32 : Return DubCollZelle_Wiegand32
            Case MSB : Return DubCollZelle_MSBMC
            Case LSB : Return DubCollZelle_LSBMC
            Case ISMC : Return DubCollZelle_ISMC
            Case MSBMD : Return DubCollZelle_MSBMD
            Case LSBMD : Return DubCollZelle_LSBMD
            Case Else : Return DubCollZelle_ISMD
        End Select
    End Function

    ''' <summary>
    ''' Dublettenalarm (0 aus, 1 nur Signalton, 2 Nachfrage) für Nr, Code und PIN gegen die Liste.
    ''' Während eines Imports wird statt zu fragen eine Warnung gesetzt und die Zeile eingetragen.
    ''' </summary>
    Private Function Dublette_erlaubt() As Boolean
        ' With the alarm switched off, every entry is allowed and the list is not scanned.
        If My.Settings.Dublettenalarm = 0 Then Return True
        ' An empty Nr is compared as nrcount, the same number ButtonRechnen_Click would assign.
        Dim Nummer As String = If(TextBoxNr.Text = "", My.Settings.nrcount.ToString, TextBoxNr.Text)
        Dim Codespalte As String = Dublettenspalte(ComboBox2Code.Text)
        ' Compares the formatted text from the output box, so Ausgaben_berechnen must already have
        ' run for this card.
        Dim Code As String = Ausgabefeld(ComboBox2Code.Text).Text
        Dim Gefunden As Boolean = False
        ' The scan starts at row 1, so row 0 is never compared. All rows are scanned even after a
        ' match.
        For Zeile As Integer = 1 To Liste.TabelleListe.RowCount - 1
            With Liste.TabelleListe.Rows(Zeile)
                If My.Settings.DubletteNr = 1 AndAlso CStr(.Cells(DubZelle_Nr).Value) = Nummer Then Gefunden = True
                If My.Settings.DubletteCode = 1 AndAlso CStr(.Cells(Codespalte).Value) = Code Then Gefunden = True
                ' An empty PIN never counts as a duplicate.
                If My.Settings.DublettePin = 1 AndAlso TextBoxPin.Text <> "" AndAlso CStr(.Cells(DubZelle_Pin).Value) = TextBoxPin.Text Then Gefunden = True
            End With
        Next
        If Not Gefunden Then Return True
        Beep()
        ' During an import, a duplicate only sets the warning flag, and the row is still added.
        If Import_Dialog.Visible Then
            Import_Dialog.ImportWarnungAufgetreten = 1
            Return True
        End If
        ' Setting 1 refuses the entry after the beep, without asking.
        If My.Settings.Dublettenalarm = 1 Then Return False
        Meldung = "Nummer, Code oder PIN stehen schon in der Liste (Dublette)." & vbCr & "Trotzdem eintragen?"
        Titel = "Dublettenalarm"
        Typ = vbYesNo + vbQuestion
        Msg_Box()
        Return Schaltfläche = vbYes
    End Function
#End Region

#Region "Formular Schließen"
    ''' <summary>
    ''' * Beenden des Programms
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    Public Sub CodeRechner_FormClosing(sender As Object, e As FormClosingEventArgs) Handles Me.FormClosing
        ' Any runtime error in this handler jumps to L2, which ends the application.
        On Error GoTo L2
        Settings.Close()              'Einstellungen übernehmen und anwenden
        My.Settings.Save()            'Einstellungen Speichern
        Einstellungen_speichern()      'Einstellungen Speichern
        NotifyIconMenuStrip.Enabled = False
        timer1Mode = False
        ' Rows are counted before any question, to decide below whether the list holds entries
        ' beyond the first row.
        Dim rowliste As Integer = Liste.TabelleListe.RowCount
        Titel = "Programm beenden"
        Typ = 17 + 272
        ' When VMInst is set, the program ends without asking.
        If VMInst Then GoTo L1
        ' With Allgemeine_Warnungen at 1, the program asks only when the list is visible and has
        ' more than one row. With any other setting it always asks: the first message if the list
        ' is hidden, otherwise the L0 message by falling through.
        If My.Settings.Allgemeine_Warnungen = 1 And Liste.Visible = False Then GoTo L1
        If My.Settings.Allgemeine_Warnungen = 1 And Liste.Visible = True And rowliste <= 1 Then GoTo L1
        If My.Settings.Allgemeine_Warnungen = 1 And Liste.Visible = True And rowliste > 1 Then GoTo L0
        If Liste.Visible = False Then
            Meldung = "Zwischenablage löschen und das Programm beenden?"
            MSG_Box()
            ' vbCancel cancels the close. Any other value reaches L3 without setting
            ' e.Cancel, so the close goes ahead.
            If Schaltfläche = vbCancel Then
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
        If Schaltfläche = vbCancel Then
            e.Cancel = True
            NotifyIconMenuStrip.Enabled = True
            timer1Mode = True
        End If
        GoTo L3
' Hides the tray icon before the application exits.
L1:
1500:
        NotifyIcon.Visible = False
' Also reached through On Error, so a failure while saving still exits.
L2:
1800:
        timer1Mode = False
        Application.Exit()
' Reached after a question, whether the close was cancelled or not.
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
        ' Later handlers compare SelectedItem with Is, which tests object identity, so these items
        ' must be the very objects added here.
        ComboBox1Leser.Items.Add(LUNI)
        ComboBox1Leser.Items.Add(LMC)
        ComboBox1Leser.Items.Add(LMD)
    End Sub

    ''' <summary>
    ''' * Nach der Leserwahl
    ''' </summary>
    Public Sub ComboBox1Leser_SelectedIndexChanged() Handles ComboBox1Leser.SelectedIndexChanged
        ' An out-of-range StandardEM falls back to hex10, index 0; the range is 0 to 10. StandardMC
        ' and StandardMD fall back to index 0 in the same way, with a range of 0 to 2.
        If My.Settings.StandardEM < 0 Then StandardEM = hex10
        If My.Settings.StandardEM > 10 Then StandardEM = hex10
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
        If My.Settings.StandardEM = 10 Then StandardEM = SV_SI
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

        ' Only the default type is added, so the box shows it at once; ComboBox2Code_DropDown
        ' swaps in the full list when the box is opened.
        ComboBox2Code.Items.Clear()
        ComboBox2Code.Text = Nothing
        If ComboBox1Leser.SelectedItem Is LMD Then
            ComboBox2Code.Items.Add(StandardMD)
            ' Setting SelectedIndex raises ComboBox2Code_SelectedIndexChanged, which recolours the
            ' boxes and clears the input.
            ComboBox2Code.SelectedIndex = 0
            Farben_AusgabeTexte1()
        End If
        If ComboBox1Leser.SelectedItem Is LMC Then
            ComboBox2Code.Items.Add(StandardMC)
            ComboBox2Code.SelectedIndex = 0
            Farben_AusgabeTexte1()
        End If

        If ComboBox1Leser.SelectedItem Is LUNI Then
            ComboBox2Code.Items.Add(StandardEM)
            ComboBox2Code.SelectedIndex = 0
            ' The LUNI reader colours all its own boxes white and the other readers' boxes pink.
            Farben_AusgabeTexte3()
        End If

        ' Only the boxes are emptied; Kartennummer keeps its last value until the next
        ' calculation.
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

    Private Sub ComboBox1Leser_DropDown(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ComboBox1Leser.DropDown
        Timer1.Enabled = False
    End Sub

    Private Sub ComboBox1Leser_DropDownClosed(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ComboBox1Leser.DropDownClosed
        ' Rebuilds ComboBox2Code right away with every type of the newly chosen reader.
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
    Public Sub ComboBox2Code_DropDown() Handles ComboBox2Code.DropDown
        Timer1.Enabled = False
        ' The selection is saved before Clear, because Clear drops it. It is restored only if the
        ' same type appears in the new list; otherwise the box stays empty.
        ComBox2Sel = ComboBox2Code.SelectedItem

        ComboBox2Code.Items.Clear()
        ComboBox2Code.Text = Nothing

        If ComboBox1Leser.SelectedItem Is LMD Then
            Farben_AusgabeTexte1()
            ComboBox2Code.Items.Add(MSBMD)
            ComboBox2Code.Items.Add(LSBMD)
            ComboBox2Code.Items.Add(ISMD)

            ' The indices follow the Items.Add order above. For LUNI, that order matches the
            ' StandardEM numbering 0 to 10 in ComboBox1Leser_SelectedIndexChanged, and for the
            ' other readers it matches the numbering 0 to 2.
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

            ' For LUNI, Farben_AusgabeTexte1 only resets the two combo boxes, and
            ' Farben_AusgabeTexte2 below colours the ten-digit group.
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
        ' Runs for every reader but changes colours only for LUNI.
        Farben_AusgabeTexte2()
    End Sub

    Private Sub ComboBox2Code_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ComboBox2Code.SelectedIndexChanged
        ' Recolours for the new type and clears the input, since a code typed for the old type may
        ' not suit the new one.
        Farben_AusgabeTexte2()
        TextBoxEingabe.Text = Nothing
        TextBoxEingabe.Focus()
        Timer1.Enabled = False
        TextBoxEingabe.BackColor = SystemColors.ButtonHighlight
    End Sub
    Private Sub ComboBox2Code_DropDownClosed(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ComboBox2Code.DropDownClosed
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
        ' Only the LMD and LMC readers change box colours here: boxes of the chosen reader's own
        ' family turn white and the rest are coloured. Any other reader leaves the boxes as they
        ' are.
        ComboBox1Leser.BackColor = f_weis
        ComboBox2Code.BackColor = f_weis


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
        ' Only for LUNI: the ten-digit group turns white when the chosen type belongs to it and
        ' pink otherwise. The eight-digit and Wiegand boxes are not touched, so they keep the
        ' colour Farben_AusgabeTexte3 set.
        If ComboBox1Leser.SelectedItem Is LUNI Then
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
        ' Used when LUNI is chosen: every box of that reader turns white, and the boxes of the
        ' other two readers turn pink.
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
