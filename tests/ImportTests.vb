Imports System.IO

Public Class ImportTests
    ''' <summary>
    ''' One temp folder holds every file these tests write; CreateDirectory in the constructor does
    ''' nothing when it already exists.
    ''' </summary>
    Private ReadOnly Ordner As String = Path.Combine(Path.GetTempPath(), "CodeRechnerImport")

    Public Sub New()
        ' Runs before each test, as xUnit makes a new instance per test: the list window is
        ' closed, Liste_Kopfzeile is called and Meldungen is emptied.
        ProgrammStarten()
        Directory.CreateDirectory(Ordner)
        Run(Sub()
                If Forms.Liste.Visible Then Forms.Liste.Close()
                Forms.CodeRechner.Liste_Kopfzeile()
            End Sub)
        Meldungen.Clear()
    End Sub

    ' Opens the import dialog from the menu, chooses the source type and, for a file, the file.
    Private Function Öffnen(Quelle As Func(Of Code_Rechner.Import_Dialog, String), Optional Datei As String = Nothing) As Code_Rechner.Import_Dialog
        Return Run(Function()
                       Forms.CodeRechner.ExternImportierenToolStripMenuItem.PerformClick()
                       Dim D = Forms.Import_Dialog
                       ' Raises the dropdown event before the item is set and calls DropDownClosed
                       ' after it, the order a user's pick produces.
                       Auslösen(D.DateiTypCB, "OnDropDown")
                       D.DateiTypCB.SelectedItem = Quelle(D)
                       D.DateiTypComboBox_DropDownClosed()
                       If Datei IsNot Nothing Then
                           ' Queued before the click that opens the file, as Protokoll is queued
                           ' before LogCopyButton below.
                           Dateinamen.Enqueue(Datei)
                           D.ÖffnenButton.PerformClick()
                       End If
                       Return D
                   End Function)
    End Function

    ' Chooses the code type and the columns (first row, code, Nr, Name; or only the Nr and Name boxes
    ' where the source has fixed columns), starts the import and returns the list's rows as "Nr|Name|HEX10".
    Private Function Importieren(D As Code_Rechner.Import_Dialog, Codetyp As String, Optional Spalten As String() = Nothing, Optional NrUndName As Boolean = False) As String()
        Return Run(Function()
                       Auslösen(D.CodeCB, "OnDropDown")
                       D.CodeCB.SelectedItem = Codetyp
                       Auslösen(D.CodeCB, "OnDropDownClosed")
                       If Spalten IsNot Nothing Then
                           ' CSV sources take column numbers, for example {"2", "3", "1", "2"}:
                           ' data from row 2, code in column 3, Nr in 1 and Name in 2. Excel
                           ' sources take column letters.
                           D.ErsteZeileCheckBox.Checked = True : D.ErsteZeileTB.Text = Spalten(0)
                           D.CodeCheckBox.Checked = True : D.CodeTB.Text = Spalten(1)
                       End If
                       If Spalten IsNot Nothing Or NrUndName Then
                           Klicken(D.NummerCheckBox)
                           Klicken(D.NameCheckBox)
                       End If
                       If Spalten IsNot Nothing Then
                           D.NummerTB.Text = Spalten(2)
                           D.NameTB.Text = Spalten(3)
                       End If
                       D.ImportStartButton.PerformClick()
                       Dim T = Forms.Liste.TabelleListe
                       ' Row 0 is not returned; each later row gives one string, so the expected
                       ' arrays list only the imported rows.
                       Return Enumerable.Range(1, T.RowCount - 1).Select(Function(z) CStr(T.Rows(z).Cells("Nr").Value) & "|" & CStr(T.Rows(z).Cells("Name_").Value) & "|" & CStr(T.Rows(z).Cells("HEX10").Value)).ToArray()
                   End Function)
    End Function

    Private Sub Schließen(D As Code_Rechner.Import_Dialog)
        Run(Sub() D.ImportEndeButton.PerformClick())
    End Sub

    ''' <summary>
    ''' The CSV and Excel tests write these same values into their sources, so a correct import
    ''' gives back exactly these three rows.
    ''' </summary>
    Private ReadOnly Erwartet As String() = {"7|Anna|00000000AA", "8|Bert|00000000BB", "9|Carl|00000000CC"}

    ''' <summary>
    ''' The first argument is the index chosen in TrennzeichenCB, the second the character written
    ''' between the fields; the two must belong together for the lines to split.
    ''' </summary>
    <Theory>
    <InlineData(2, ";")>
    <InlineData(5, "|")>
    <InlineData(4, " ")>
    Public Sub CSV_Datei_mit_Trennzeichen_importiert_Nr_Name_und_Code(Trennzeichen As Integer, Zeichen As String)
        Dim Datei As String = Path.Combine(Ordner, "liste" & Trennzeichen & ".csv")
        File.WriteAllLines(Datei, {String.Join(Zeichen, "Nr", "Name", "Code"), String.Join(Zeichen, "7", "Anna", "00000000AA"),
                                   String.Join(Zeichen, "8", "Bert", "00000000BB"), String.Join(Zeichen, "9", "Carl", "00000000CC")})
        Dim D = Öffnen(Function(Dialog) Dialog.csv, Datei)
        Run(Sub()
                D.TrennzeichenCB.SelectedIndex = Trennzeichen
                Auslösen(D.TrennzeichenCB, "OnDropDownClosed")
                ' No code format chosen yet: leaving the separator or closing the code list keeps Start off.
                Auslösen(D.TrennzeichenCB, "OnLeave")
                Auslösen(D.CodeCB, "OnDropDownClosed")
                ' StartText is what CodeCB shows while no code format has been chosen.
                Assert.Equal(D.StartText, D.CodeCB.Text)
                Assert.False(D.ImportStartButton.Enabled)
            End Sub)
        Assert.Equal(Erwartet, Importieren(D, Forms.CodeRechner.hex10, {"2", "3", "1", "2"}))
        Schließen(D)
    End Sub

    <Fact>
    Public Sub Excel_Tabelle_wird_eingelesen()
        Dim Datei As String = Path.Combine(Ordner, "liste.xlsx")
        Dim Mappe = New Microsoft.Office.Interop.Excel.Application().Workbooks.Add()
        Dim Blatt As Microsoft.Office.Interop.Excel.Worksheet = Mappe.Worksheets(1)
        For Zeile = 0 To 3
            Dim Werte = If(Zeile = 0, {"Nr", "Name", "Code"}, Erwartet(Zeile - 1).Split("|"c))
            For Spalte = 0 To 2
                ' Writes through Cells and the default Range setter; SaveAs then stores the sheet
                ' as text, which Open reads back for the dialog.
                Blatt.Cells(Zeile + 1, Spalte + 1) = Werte(Spalte)
            Next
        Next
        Mappe.SaveAs(Datei)
        Dim D = Öffnen(Function(Dialog) Dialog.excel, Datei)
        Assert.Equal(Erwartet, Importieren(D, Forms.CodeRechner.hex10, {"2", "C", "A", "B"}))
        Schließen(D)
        ' A sheet whose used area starts lower down, with an empty name cell: every row is read.
        Mappe = New Microsoft.Office.Interop.Excel.Application().Workbooks.Add()
        Blatt = Mappe.Worksheets(1)
        For Zeile = 0 To 2
            Dim Werte = Erwartet(Zeile).Split("|"c)
            ' Rows 3 to 5 are filled, with the name cell of row 4 left empty; the import is told
            ' that data starts in row 3.
            Blatt.Cells(Zeile + 3, 1) = Werte(0)
            If Zeile <> 1 Then Blatt.Cells(Zeile + 3, 2) = Werte(1)
            Blatt.Cells(Zeile + 3, 3) = Werte(2)
        Next
        Mappe.SaveAs(Datei)
        ' Reset again so the rows read back come only from the second import.
        Run(Sub() Forms.CodeRechner.Liste_Kopfzeile())
        D = Öffnen(Function(Dialog) Dialog.excel, Datei)
        ' The empty name becomes "Benutzer 008", built from the row's Nr 8 in three digits.
        Assert.Equal({Erwartet(0), "8|Benutzer 008|00000000BB", Erwartet(2)}, Importieren(D, Forms.CodeRechner.hex10, {"3", "C", "A", "B"}))
        Schließen(D)
    End Sub

    <Fact>
    Public Sub Textliste_meldet_falsche_Zeile_und_importiert_die_anderen()
        Dim Datei As String = Path.Combine(Ordner, "codes.txt")
        File.WriteAllLines(Datei, {"00000000AA", "xyz", "00000000CC"})
        Dim D = Öffnen(Function(Dialog) Dialog.txt, Datei)
        Assert.Equal({"1|Benutzer 001|00000000AA", "2|Benutzer 002|00000000CC"}, Importieren(D, Forms.CodeRechner.hex10))
        Run(Sub()
                Assert.Equal(1D, D.ImportErrorZaehler)
                Assert.Contains(D.ImportText2_11 & "2" & D.ImportText2_2, D.MitteilungenTextBox.Text)
            End Sub)
        Dim Protokoll As String = Path.Combine(Ordner, "protokoll.txt")
        ' Deleted first, so the assert reads only what LogCopyButton writes.
        File.Delete(Protokoll)
        Dateinamen.Enqueue(Protokoll)
        Run(Sub() D.LogCopyButton.PerformClick())
        Assert.Contains("Datenträgercode aus Zeile 3 importiert.", File.ReadAllText(Protokoll))
        Schließen(D)
        Run(Sub()
                Assert.True(Forms.CodeRechner.Enabled)
                Assert.Equal(FormWindowState.Normal, Forms.CodeRechner.WindowState)
                ' After the dialog closes, the main window must be enabled, in normal size and
                ' offering three readers; HEX10 is then chosen for the conversion below.
                Assert.Equal(3, Forms.CodeRechner.ComboBox1Leser.Items.Count)
                Forms.CodeRechner.ComboBox2Code_DropDown()
                Forms.CodeRechner.ComboBox2Code.SelectedItem = Forms.CodeRechner.hex10
            End Sub)
        ' Afterwards the main window converts a code typed into the input field's place.
        Tippen(Forms.CodeRechner.TextBoxEingabe, "0123ABCDEF")
        Run(Sub()
                Forms.CodeRechner.ButtonRechnen.PerformClick()
                ' 0010598461935 is 001 for the top byte 01 followed by 0598461935 for the low four
                ' bytes 23ABCDEF.
                Assert.Equal("0010598461935", Forms.CodeRechner.TextBoxIK2n.Text)
            End Sub)
    End Sub

    <Fact>
    Public Sub Winfem_Datei_mit_automatischer_IS_Erkennung_wählt_die_IS_Spalten_jedes_Mal_neu()
        Dim Datei As String = Path.Combine(Ordner, "winfem.txt")
        ' The third field is the code in decimal: 170 and 187 are hex AA and BB, hence 00000000AA
        ' and 00000000BB.
        File.WriteAllLines(Datei, {"7|Anna|170|1111", "8|Bert|187|2222"})
        Dim D = Öffnen(Function(Dialog) Dialog.winfem, Datei)
        Assert.Equal({"7|Anna|00000000AA", "8|Bert|00000000BB"}, Importieren(D, D.IK3_Auto_EXP, NrUndName:=True))
        Run(Sub() Assert.Equal({True, False, False}, {Forms.CodeRechner.CBISMC.Checked, Forms.CodeRechner.CBIK3n.Checked, Forms.CodeRechner.CBISMD.Checked}))
        Schließen(D)
        Run(Sub() Forms.CodeRechner.Liste_Kopfzeile())
        ' 1099511627775 is 2^40 − 1, hex FFFFFFFFFF. With it, the automatic detection picks IK3n
        ' instead of ISMC, which shows the earlier import's choice is not kept.
        File.WriteAllLines(Datei, {"7|Anna|1099511627775|1111"})
        D = Öffnen(Function(Dialog) Dialog.winfem, Datei)
        Assert.Equal({"7|Anna|FFFFFFFFFF"}, Importieren(D, D.IK3_Auto_EXP, NrUndName:=True))
        Run(Sub() Assert.Equal({False, True, False}, {Forms.CodeRechner.CBISMC.Checked, Forms.CodeRechner.CBIK3n.Checked, Forms.CodeRechner.CBISMD.Checked}))
        Schließen(D)
    End Sub

    <Fact>
    Public Sub Winfem_Zwischenablage_erkennt_das_IK2_Format()
        Dim D = Öffnen(Function(Dialog) Dialog.winfemZwA)
        ' Keycode 0000000000170 and 0000000000187 again give AA and BB, and the entity &amp; in
        ' KeyText comes out as a plain "&".
        Run(Sub() Clipboard.SetText("<Keys><ISFormat>False</ISFormat>" &
                                    "<AKey><No>1</No><GlobalNo>7</GlobalNo><Keycode>0000000000170</Keycode><KeyText>Anna &amp; Co</KeyText><Pincode>1111</Pincode><AlwaysValid>True</AlwaysValid></AKey>" &
                                    "<AKey><No>2</No><GlobalNo>8</GlobalNo><Keycode>0000000000187</Keycode><KeyText>Bert</KeyText><Pincode>2222</Pincode><AlwaysValid>True</AlwaysValid></AKey></Keys>"))
        Assert.Equal({"7|Anna & Co|00000000AA", "8|Bert|00000000BB"}, Importieren(D, D.IK2_3_Auto_ZWA, NrUndName:=True))
        Schließen(D)
    End Sub
End Class
