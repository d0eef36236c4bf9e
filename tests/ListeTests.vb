Imports System.IO

Public Class ListeTests
    ''' <summary>
    ''' Folder for the exported files; each export deletes its own target first, so a file from an
    ''' earlier run is never read back.
    ''' </summary>
    Private ReadOnly Ordner As String = Path.Combine(Path.GetTempPath(), "CodeRechnerTest")

    ''' <summary>
    ''' xUnit builds a new instance per test, so each test starts with the list shown and three
    ''' rows: Nr 11–13, Person 1–3, PINs 1001–1003 and HEX10 0000000001–0000000003.
    ''' </summary>
    Public Sub New()
        ProgrammStarten()
        Directory.CreateDirectory(Ordner)
        Run(Sub()
                Dim CR = Forms.CodeRechner
                If Not Forms.Liste.Visible Then CR.MenüListeEinblenden_Click()
                CR.Liste_Kopfzeile()
                ' Duplicate alarm and PIN generator are off, so each conversion adds its row and
                ' keeps the typed PIN.
                Einstellungen.Dublettenalarm = 0
                CR.BT_Pin.Text = CR.offTXT
                For i = 1 To 3
                    CR.TextBoxNr.Text = CStr(10 + i)
                    CR.TextBoxName.Text = "Person " & i
                    CR.TextBoxPin.Text = CStr(1000 + i)
                    UmrechnenTests.Umrechnen(CR.LUNI, CR.hex10, "000000000" & i)
                Next
            End Sub)
        ' Messages from setup must not count in the tests' checks of Meldungen.
        Meldungen.Clear()
    End Sub

    ' Runs a menu entry of the list that asks for a file, and answers the dialog with Name.
    Private Function Exportieren(Eintrag As ToolStripMenuItem, Name As String) As String
        Dim Datei As String = Path.Combine(Ordner, Name)
        File.Delete(Datei)
        ' Queued before the click, because the click blocks until the modal dialog closes; the
        ' timer on the UI thread enters the name and presses save.
        Dateinamen.Enqueue(Datei)
        ' The next message box then gets No instead of the default.
        Antworten.Enqueue(DialogResult.No)
        Run(Sub() Eintrag.PerformClick())
        Return Datei
    End Function

    <Fact>
    Public Sub Excel_Exporte_schreiben_Kopfzeile_und_drei_Zeilen()
        Dim L = Run(Function() Forms.Liste)
        ' All optional columns are switched off and then four are switched on, so the selection
        ' export holds exactly Lfd, Nr, Name and IK2; the .xlsx files are read back as
        ' tab-separated lines.
        For Each Spalte In {"Hex10", "IK3_10", "IK3", "IK2_10", "ZK_16", "ZK", "ZXUA", "SV_SI", "Hex8", "HTS", "Dorma", "W34", "W32", "W26", "TM", "ISMC", "MSBMC", "LSBMC", "ISMD", "MSBMD", "LSBMD", "PinX"}
            CallByName(Einstellungen, Spalte, CallType.Set, 0)
        Next
        Einstellungen.Lfd = 1 : Einstellungen.Nr = 1 : Einstellungen.Name = 1 : Einstellungen.IK2 = 1
        Dim Auswahl = File.ReadAllLines(Exportieren(L.ExcelAuswahlToolStripMenuItem, "auswahl.xlsx"))
        Assert.Equal({"Lfd." & vbTab & "Nr." & vbTab & "Name" & vbTab & "IK2",
                      "1" & vbTab & "11" & vbTab & "Person 1" & vbTab & "0000000000001",
                      "2" & vbTab & "12" & vbTab & "Person 2" & vbTab & "0000000000002",
                      "3" & vbTab & "13" & vbTab & "Person 3" & vbTab & "0000000000003"}, Auswahl)
        ' The complete exports keep Pin and HEX10 even though those settings are 0, and they have
        ' 26 fields per row.
        For Each Eintrag In {L.ExcelKomplettSchmalToolStripMenuItem, L.ExcelKomplettVollToolStripMenuItem}
            Dim Zeilen = File.ReadAllLines(Exportieren(Eintrag, Eintrag.Name & ".xlsx"))
            Assert.Equal(4, Zeilen.Length)
            Assert.StartsWith("Lfd." & vbTab & "Nr." & vbTab & "Name" & vbTab & "Pin" & vbTab & "HEX10", Zeilen(0))
            Assert.Equal(26, Zeilen(3).Split(CChar(vbTab)).Length)
            Assert.StartsWith("3" & vbTab & "13" & vbTab & "Person 3" & vbTab & "1003" & vbTab & "0000000003", Zeilen(3))
        Next
        Assert.DoesNotContain(Meldungen, Function(m) m.StartsWith("Fehler"))
    End Sub

    <Fact>
    Public Sub Textexporte_schreiben_die_Liste()
        Dim L = Run(Function() Forms.Liste)
        Einstellungen.CSV_Trenner = ";"
        Dim Komplett = File.ReadAllLines(Exportieren(L.KomplettToolStripMenuItem, "komplett.csv"))
        ' Five lines: one line before the header, then the header, then three rows.
        Assert.Equal(5, Komplett.Length)
        Assert.StartsWith("Lfd.;Nr.;Name;Pin;HEX10", Komplett(1))
        Assert.StartsWith("3;13;Person 3;1003;0000000003;", Komplett(4))
        Dim Auswahl = File.ReadAllLines(Exportieren(L.ToolStripMenuItem2, "auswahl.csv"))
        Assert.Equal(4, Auswahl.Length)
        Assert.Contains("Person 2", Auswahl(2))
        Assert.Equal(2, Meldungen.Where(Function(m) m.StartsWith("Info: Die Datei wurde erstellt.")).Count())
    End Sub

    <Fact>
    Public Sub Winfem_Zwischenablage_und_PanelConfig_enthalten_jede_Zeile()
        Run(Sub()
                Dim L = Forms.Liste
                ' A name edited in the list with characters that XML escapes.
                L.TabelleListe.Rows(3).Cells(2).Value = "Meier & Co <3>"
                ' The clipboard holds XML with ISFormat False, then one AKey per row carrying Lfd,
                ' Nr, the IK2 code, the name and the PIN.
                L.ExportAlsIK2ToolStripMenuItem.PerformClick()
                Dim IK2 As String = Clipboard.GetText()
                Assert.StartsWith("<Keys><ISFormat>False</ISFormat><AKey><No>1</No><GlobalNo>11</GlobalNo><Keycode>0000000000001</Keycode><KeyText>Person 1</KeyText><Pincode>1001</Pincode>", IK2)
                ' Each removed <AKey> shortens the text by six characters, so 18 / 6 = 3 entries.
                Assert.Equal(3, (IK2.Length - IK2.Replace("<AKey>", "").Length) \ 6)
                ' Parsing the XML and getting the edited name back shows that & and < were
                ' escaped.
                Assert.Equal("Meier & Co <3>", Xml.Linq.XElement.Parse(IK2).Elements("AKey").Last().Element("KeyText").Value)
                L.ExportAlsIK3ISToolStripMenuItem.PerformClick()
                Assert.Contains("<ISKeycode>00000000000000002</ISKeycode>", Clipboard.GetText())
                Assert.StartsWith("<Keys><ISFormat>True</ISFormat>", Clipboard.GetText())
                Assert.Equal("Meier & Co <3>", Xml.Linq.XElement.Parse(Clipboard.GetText()).Elements("AKey").Last().Element("KeyText").Value)
            End Sub)
        ' One line per row as Nr|Name|17-digit code|PIN, with the name unescaped.
        Dim Panel = File.ReadAllLines(Exportieren(Run(Function() Forms.Liste.NachPanelConfigExportierenMenuItem), "panel.txt"))
        Assert.Equal({"11|Person 1|00000000000000001|1001", "12|Person 2|00000000000000002|1002", "13|Meier & Co <3>|00000000000000003|1003"}, Panel)
    End Sub

    <Fact>
    Public Sub Zeilen_löschen_nummeriert_Lfd_neu()
        ' The input box gets 2, and the next two message boxes get OK and Cancel.
        Eingaben.Enqueue("2")
        Antworten.Enqueue(DialogResult.OK)
        Antworten.Enqueue(DialogResult.Cancel)
        Run(Sub()
                Dim T = Forms.Liste.TabelleListe
                Forms.Liste.BestimmteZeileLöschenToolStripMenuItem.PerformClick()
                ' The row with Lfd 2 (Nr 12) is gone and Lfd is renumbered, so Nr 13 now has Lfd
                ' 2; three rows means the header plus two.
                Assert.Equal(3, T.RowCount)
                Assert.Equal({"1|11", "2|13"}, {CStr(T.Rows(1).Cells("Lfd").Value) & "|" & CStr(T.Rows(1).Cells("Nr").Value), CStr(T.Rows(2).Cells("Lfd").Value) & "|" & CStr(T.Rows(2).Cells("Nr").Value)})
            End Sub)
        Antworten.Enqueue(DialogResult.OK)
        Antworten.Enqueue(DialogResult.Cancel)
        Run(Sub() Forms.Liste.LetzteZeileLöschenToolStripMenuItem.PerformClick())
        Assert.Equal(2, Run(Function() Forms.Liste.TabelleListe.RowCount))
        ' Clearing from the main window, confirmed with Yes, leaves only the header.
        Antworten.Enqueue(DialogResult.Yes)
        Run(Sub() Forms.CodeRechner.ButtonListeLöschen.PerformClick())
        Assert.Equal(1, Run(Function() Forms.Liste.TabelleListe.RowCount))
    End Sub

    <Fact>
    Public Sub Drucken_nach_der_Vorschau_erzeugt_ein_PDF_auf_dem_Standarddrucker()
        ' CUPS-PDF writes to ~/PDF of the printing user, as the passwd file names that home.
        Dim Heim As String = File.ReadAllLines("/etc/passwd").Select(Function(z) z.Split(":"c)).First(Function(f) f(0) = Environment.UserName)(5)
        Dim PDFOrdner As String = Path.Combine(Heim, "PDF")
        ' The count is zero if the folder is missing; only a PDF beyond this count passes.
        Dim Vorher As Integer = If(Directory.Exists(PDFOrdner), Directory.GetFiles(PDFOrdner, "*.pdf").Length, 0)
        Run(Sub()
                Forms.Liste.VorschauToolStripMenuItem.PerformClick()
                Forms.Liste.DruckenToolStripMenuItem.PerformClick()
            End Sub)
        ' Printing completes outside the program, so the folder is polled every 500 ms for up to
        ' 30 seconds.
        Dim Ende As Date = Now.AddSeconds(30)
        While Now < Ende AndAlso Not (Directory.Exists(PDFOrdner) AndAlso Directory.GetFiles(PDFOrdner, "*.pdf").Length > Vorher)
            Threading.Thread.Sleep(500)
        End While
        Assert.True(Directory.GetFiles(PDFOrdner, "*.pdf").Length > Vorher)
    End Sub
End Class
