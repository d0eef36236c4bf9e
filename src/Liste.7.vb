Imports System.Security
Imports System.IO
Imports System.Text
Imports System.Drawing.Printing
Imports Microsoft.VisualBasic.FileIO.FileSystem
Imports Microsoft.VisualBasic.Devices

Partial Public Class Liste
    Inherits System.Windows.Forms.Form

    Private Sub ExportAlsIK2ToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles ExportAlsIK2ToolStripMenuItem.Click
        ' Bringe den Inhalt einer ggf. noch in einer Tabellenzelle liegenden Eingabe zur Wirkung
        TabelleListe_Cell_EndEdit()
        ' Leec sei die -Liste
        If TabelleListe.RowCount = 1 Then
            Leere_Liste()
        Else
            TabelleListe.ClipboardCopyMode = DataGridViewClipboardCopyMode.EnableWithoutHeaderText
            My.Computer.Clipboard.Clear()


            Dim Zwischenablage As String = ""

            ' The No element is the row's position in the grid, not a cell value. Reordering rows
            ' renumbers the keys, e.g. the third key row exports as <No>3</No>.
            For iZähler As Integer = 1 To (TabelleListe.RowCount - 1)
                Dim X1 As String = iZähler.ToString                                                   ' -Nummer
                ' Every key row needs values in columns 1, 2, 3 and 8. An empty cell has no value,
                ' and ToString then raises an exception that is not handled here.
                Dim Col1 As String = TabelleListe.Rows(iZähler).Cells(1).Value.ToString            ' GlobalNo (ID)
                Dim Col8 As String = TabelleListe.Rows(iZähler).Cells(8).Value.ToString            ' {WinFEM} Keycode
                Dim X2 As String = TabelleListe.Rows(iZähler).Cells(2).Value.ToString              ' Translation
                Dim X2clean As String = ""
                ' The name is free text, so characters such as & and < are escaped for the XML.
                X2clean = Utf8AlsAnsi(SecurityElement.Escape(X2))
                Dim X3 As String = TabelleListe.Rows(iZähler).Cells(3).Value.ToString              ' Pincode

                Zwischenablage = Zwischenablage & ("<AKey><No>" & X1 & "</No><GlobalNo>" & Col1 & "</GlobalNo><Keycode>" & Col8 & "</Keycode><KeyText>" & X2clean & "</KeyText><Pincode>" & X3 & "</Pincode><AlwaysValid>True</AlwaysValid></AKey>")


            Next

            ' ISFormat False marks this list as carrying Keycode from column 8. The other export
            ' writes True and takes ISKeycode from column 23. SetDataObject without the copy flag
            ' ties the data to this process, which is why MSG_BOX1 says quitting the main program
            ' clears the clipboard.
            Clipboard.SetDataObject("<Keys><ISFormat>False</ISFormat>" & Zwischenablage & "</Keys>")
            MSG_BOX1()
        End If

    End Sub
    Private Sub ExportAlsIK3ISToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles ExportAlsIK3ISToolStripMenuItem.Click
        ' Bringe den Inhalt einer ggf. noch in einer Tabellenzelle liegenden Eingabe zur Wirkung
        TabelleListe_Cell_EndEdit()
        ' Leec sei die -Liste
        If TabelleListe.RowCount = 1 Then
            Leere_Liste()
        Else
            TabelleListe.ClipboardCopyMode = DataGridViewClipboardCopyMode.EnableWithoutHeaderText
            My.Computer.Clipboard.Clear()

            Dim Zwischenablage As String = ""

            For iZähler As Integer = 1 To (TabelleListe.RowCount - 1)
                Dim Col1 As String = TabelleListe.Rows(iZähler).Cells(1).Value.ToString            ' GlobalNo (ID)
                Dim X1 As String = iZähler.ToString                                                ' Nummer
                Dim X2 As String = TabelleListe.Rows(iZähler).Cells(2).Value.ToString              ' Translation
                Dim X2clean As String = ""
                X2clean = Utf8AlsAnsi(SecurityElement.Escape(X2))
                ' Apart from this column and the ISFormat flag, the layout matches the Keycode
                ' export.
                Dim Col23 As String = TabelleListe.Rows(iZähler).Cells(23).Value.ToString          ' {Winfem} ISKeycode
                Dim X3 As String = TabelleListe.Rows(iZähler).Cells(3).Value.ToString              ' Pincode

                Zwischenablage = Zwischenablage & ("<AKey><No>" & X1 & "</No><GlobalNo>" & Col1 & "</GlobalNo><ISKeycode>" & Col23 & "</ISKeycode><KeyText>" & X2clean & "</KeyText><Pincode>" & X3 & "</Pincode><AlwaysValid>True</AlwaysValid></AKey>")


            Next

            Clipboard.SetDataObject("<Keys><ISFormat>True</ISFormat>" & Zwischenablage & "</Keys>")
            MSG_BOX1()
        End If
    End Sub
    Private Sub NachPanelConfigExportierenMenuItem_Click(sender As Object, e As EventArgs) Handles NachPanelConfigExportierenMenuItem.Click
        ' Bringe den Inhalt einer ggf. noch in einer Tabellenzelle liegenden Eingabe zur Wirkung
        TabelleListe_Cell_EndEdit()

        ' <No>|<GlobalNo>|<ISKeycode>|<Pincode>
        ' 4|20||12345
        ' Leer darf nur die ISKeycode sein, die GlobalNo darf nicht leer sein.
        ' Die ISKeycodes müssen Groß geschrieben werden.
        ' Der Trenner ist der senkrechte Strich
        ' Hinweis1: In GlobalNo darf nur und immer eine Zahl stehen
        ' Hinweis2: GlobalNo ist die IDent-Key Nummer

        ' Leer sei die Panel-Config-Export Liste
        If TabelleListe.RowCount = 1 Then
            Leere_Liste()
        Else

            FileName = "Datenträgerliste"

            SaveFileDialog.RestoreDirectory = True
            SaveFileDialog.AddExtension = True
            SaveFileDialog.Filter = ("*.txt" & "|" & "*.txt")
            SaveFileDialog.FilterIndex = 1
            SaveFileDialog.InitialDirectory = Environment.GetFolderPath(Environment.SpecialFolder.DesktopDirectory)

            SaveFileDialog.FileName = FileName
            If SaveFileDialog.ShowDialog = DialogResult.OK Then
                Dim FileInfo As New System.IO.FileInfo(SaveFileDialog.FileName)
                SaveFileDialog.InitialDirectory = FileInfo.DirectoryName
                SaveFileDialog.FileName = FileInfo.Name
                Dim Rück As String = "\"
                ' A directory name ending in a backslash, such as a drive root, gets no extra
                ' separator. "C:\" plus "a.txt" gives "C:\a.txt", while "C:\Daten" gets the
                ' backslash added.
                Dim RückX As String = StrReverse(FileInfo.DirectoryName)
                Dim Rück1 As String = Mid(RückX, 1, 1)
                If Rück1 = "\" Then
                    Rück = ""
                End If

1000:
                ' Any error from here on, in opening or in writing, jumps to the access-error
                ' message at 2000.
                On Error GoTo 2000
                ' False overwrites an existing file. Code page 1252 writes one byte per character,
                ' so characters outside that code page are not kept as they are.
                Dim FILE_1 As New System.IO.StreamWriter(FileInfo.DirectoryName & Rück & FileInfo.Name, False, Encoding.GetEncoding(1252))

                ' Gehe alle Einträge der Liste Panel-Config-Export durch und greife die gewünschten Einträge:
                ' Alles nur noch einzeln mit kleinen X-en
                For iZähler As Integer = 1 To (TabelleListe.RowCount - 1)

                    Dim Zwischenablage As String = ""
                    Dim X1 As String = TabelleListe.Rows(iZähler).Cells(1).Value.ToString            ' GlobalNo (ID)
                    Dim X2 As String = TabelleListe.Rows(iZähler).Cells(2).Value.ToString            ' Translation
                    Dim X3 As String = TabelleListe.Rows(iZähler).Cells(3).Value.ToString         ' Pincode
                    ' Column 23 is written third, between the text of column 2 and the pincode of
                    ' column 3.
                    Dim X4 As String = TabelleListe.Rows(iZähler).Cells(23).Value.ToString         ' CoreboxNo
                    ' Die Elemte in die Zwischenablage-Sring packen
                    Zwischenablage = X1 & "|" & X2 & "|" & X4 & "|" & X3 ' ISfoBox-Export-Reihenfolge 
                    ' Jetzt in die Datei stellen -----------------------------------------------------------------
                    FILE_1.WriteLine(Zwischenablage)

                Next

                FILE_1.Close()
            Else
                ' Cancelling leaves without any message.
                Exit Sub
            End If
            CodeRechner.Meldung = "Importdatei für IQ PanelControl" & vbCr & "wurde kompatibel zur Winfem Advanced Exportdatei erstellt."
            CodeRechner.Typ = vbInformation
            CodeRechner.Titel = "Info"
            CodeRechner.Msg_Box()
            ' Keeps the success path from running into the error message below.
            Exit Sub

2000:
            CodeRechner.Meldung = "Kein  Scheibzugriff möglich, Datei in anderem Programm geöffnet?"
            CodeRechner.Typ = vbCritical + vbOKOnly
            CodeRechner.Titel = "Fehler!"
            CodeRechner.Msg_Box()
        End If
2900:
    End Sub
    Private Function Utf8AlsAnsi(ByVal str_Translation As String) As String
        ' The UTF-8 bytes are read back with the system ANSI code page. ASCII text is unchanged,
        ' but under code page 1252 "ü" (bytes C3 BC) becomes the two characters "Ã¼". The result
        ' depends on the code page of the machine running it.
        Dim utf8Bytes() As Byte = System.Text.Encoding.UTF8.GetBytes(str_Translation) ' String einlesen
        Dim utf8 As String = System.Text.Encoding.Default.GetString(utf8Bytes)        ' als utf8 in die Zwischenablage schicken
        Return utf8
    End Function
    Private Function Leere_Liste() As String
        Dim Zwischenablage As String = ""

        CodeRechner.Meldung = "Die Datenträgerliste ist leer, es gibt nichts zu tun!"
        CodeRechner.Typ = vbInformation
        CodeRechner.Titel = "Info"
        CodeRechner.Msg_Box()

        Return Zwischenablage
    End Function
    Private Function MSG_BOX1() As String
        CodeRechner.Meldung = "Alle Datenträger wurden in die Zwischenablage kopiert und können durch Rechtsklick auf Datenträger unter IDENT-KEY in WINFEM Advanced importiert werden." & vbCr & vbCr &
                              "Hinweis:" & vbCr &
                              "Wichtig ist in der Liste die (Datenträger-) Nummer VOR dem Namen;" & vbCr &
                              "ist eine Datenträgernummer in WINFEM Advanced schon vorhanden wird dieser Datenträger nicht importiert!" & vbCr &
                              "Nummer und Name können in der Liste nachträglich noch editiert werden." & vbCr & vbCr &
                              "Der Inhalt der Zwischenablage bleibt beim Schließen der Liste erhalten, ein Beenden des Hauptprogramms löscht die Zwischenablage."

        CodeRechner.Typ = vbInformation
        CodeRechner.Titel = "Info"
        CodeRechner.Msg_Box()

        Return ""
    End Function
    Private Function MSG_BOX2() As String
        CodeRechner.Meldung = "Die Datei wurde erstellt."
        CodeRechner.Typ = vbInformation
        CodeRechner.Titel = "Info"
        CodeRechner.Msg_Box()

        Return ""
    End Function
    Private Sub MenüInfo_Click() Handles InfoToolStripMenuItem.Click

        TabelleListe_Cell_EndEdit()
        ' The main form and this list are both disabled while Info is shown.
        CodeRechner.Counter.Visible = 0
        CodeRechner.Enabled = 0
        Enabled = 0
        Info.Show()
        CodeRechner.TextBoxEingabe.BackColor = SystemColors.ButtonHighlight
    End Sub
    Private Sub SeiteEinrichtenToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles SeiteEinrichtenToolStripMenuItem.Click
        ' Bringe den Inhalt einer ggf. noch in einer Tabellenzelle liegenden Eingabe zur Wirkung
        TabelleListe_Cell_EndEdit()

        PageSetupDialog1.Document = PrintDoc
        If PageSetupDialog1.ShowDialog() = DialogResult.OK Then
            PrintDoc.PrinterSettings = PageSetupDialog1.PrinterSettings
            PrintDoc.DefaultPageSettings = PageSetupDialog1.PageSettings
            PrintPreviewDialog1.Invalidate()
            ' Converts the margins by a factor of 2.54, from thousandths of an inch to hundredths
            ' of a millimetre, e.g. 100 becomes 254. These converted values are the ones saved to
            ' the settings.
            PageSetupDialog1.PageSettings.Margins = PrinterUnitConvert.Convert(PageSetupDialog1.PageSettings.Margins, PrinterUnit.ThousandthsOfAnInch, PrinterUnit.HundredthsOfAMillimeter)
            My.Settings.LiRand = PageSetupDialog1.PageSettings.Margins.Left
            My.Settings.ReRand = PageSetupDialog1.PageSettings.Margins.Right
            My.Settings.ObRand = PageSetupDialog1.PageSettings.Margins.Top
            My.Settings.UnRand = PageSetupDialog1.PageSettings.Margins.Bottom
            My.Settings.Blattformat = PageSetupDialog1.PageSettings.Landscape
            PrintDoc.DefaultPageSettings.Landscape = PageSetupDialog1.PageSettings.Landscape
            My.Settings.Save()
            ' Runs after the new page settings are in place, so the width warning reflects the new
            ' paper size and margins.
            SpaltenBreitenErmitteln()
        End If
    End Sub
    Private Sub DruckerAuswählenToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles DruckerAuswählenToolStripMenuItem.Click
        ' Bringe den Inhalt einer ggf. noch in einer Tabellenzelle liegenden Eingabe zur Wirkung
        TabelleListe_Cell_EndEdit()

        PrintDialog1.Document = PrintDoc
        PrintDialog1.PrinterSettings = PrintDoc.PrinterSettings
        ' Mono's print dialog and preview leave their own print controller in PrintDoc, so that a
        ' later preview prints or a later print only previews; each puts back the one it found.
        Dim Druckablauf As PrintController = PrintDoc.PrintController
        ' Both outcomes reassign the settings and rerun the width check, so the warning row stays
        ' in step with the printer that is set.
        If PrintDialog1.ShowDialog = DialogResult.OK Then
            PrintDoc.PrinterSettings = PrintDialog1.PrinterSettings
            SpaltenBreitenErmitteln()
        Else
            PrintDoc.PrinterSettings = PrintDialog1.PrinterSettings
            SpaltenBreitenErmitteln()
        End If
        PrintDoc.PrintController = Druckablauf
    End Sub
    Private Sub Btn_Vorschau_Click(sender As Object, e As EventArgs) Handles VorschauToolStripMenuItem.Click

        ' Any error during preview ends the handler without a message.
        On Error GoTo 3000

        ' Bringe den Inhalt einer ggf. noch in einer Tabellenzelle liegenden Eingabe zur Wirkung
        TabelleListe_Cell_EndEdit()

        If TabelleListe.RowCount = 1 Then
            Leere_Liste()
        Else

            PrintPreviewDialog1.WindowState = FormWindowState.Maximized
            PrintPreviewDialog1.Document = PrintDoc
            Dim Druckablauf As PrintController = PrintDoc.PrintController ' for Mono, as in DruckerAuswählen
            PrintPreviewDialog1.ShowDialog()
            PrintDoc.PrintController = Druckablauf
        End If

        Exit Sub

3000:
        Exit Sub

    End Sub
    Private Sub Btn_Drucken_Click(sender As Object, e As EventArgs) Handles DruckenToolStripMenuItem.Click
        ' Bringe den Inhalt einer ggf. noch in einer Tabellenzelle liegenden Eingabe zur Wirkung
        TabelleListe_Cell_EndEdit()

        If TabelleListe.RowCount = 1 Then
            Leere_Liste()
        Else
            ' Print raises PrintPage once per page until HasMorePages is False.
            PrintDoc.Print()
        End If
    End Sub
    Sub SpaltenBreitenErmitteln()

        Dim SpaltenItem As String
        Dim SpaltenBreite As Integer
        Dim grafikobjekt As Graphics

        ' Bringe den Inhalt einer ggf. noch in einer Tabellenzelle liegenden Eingabe zur Wirkung
        TabelleListe_Cell_EndEdit()

        grafikobjekt = TabelleListe.CreateGraphics
        ' The list is rebuilt on each call and must end with one entry per grid column, in column
        ' order.
        SpaltenBreiten.Clear()

        DGVDruckbreite = 0

        ' With auto size, the width is the widest of the header text and all cell texts; otherwise
        ' it is the on-screen column width. ZellPadding is added in both cases.
        If SpaltenAutoSize Then

            ' Die Breite jeder Spalte ermitteln, als Ausgangswert dienen die ColumnHeader-Texte
            ' indem abschließend zu jeder Spalte cellpadding addiert wird
            Dim Spalten As Integer

            For Spalten = 0 To TabelleListe.Columns.Count - 1
                If Not TabelleListe.Columns(Spalten).Visible Then
                    SpaltenBreite = 0
                Else
                    SpaltenItem = TabelleListe.Columns(Spalten).HeaderText

                    ' MeasureString returns a Single, which is rounded to Integer on assignment.
                    SpaltenBreite = grafikobjekt.MeasureString(SpaltenItem, TabelleListe.Font).Width + ZellPadding
                End If
                SpaltenBreiten.Add(SpaltenBreite) 'die Breite des Spaltenkopftextes

                Dim Zeilen As Integer

                For Zeilen = 0 To TabelleListe.Rows.Count - 1
                    If Not TabelleListe.Columns(Spalten).Visible Then
                        SpaltenBreite = 0
                    Else
                        SpaltenItem = TabelleListe.Rows(Zeilen).Cells(Spalten).Value.ToString
                        ' A column with a format string must hold numeric text in every row, row 0
                        ' included; CDbl raises an exception otherwise.
                        If TabelleListe.Columns(Spalten).DefaultCellStyle.Format.ToString <> String.Empty Then
                            SpaltenItem = CDbl(SpaltenItem).ToString(TabelleListe.Columns(Spalten).DefaultCellStyle.Format.ToString)
                        End If

                        ' die Breite aktueller Datenzelle (ggf. formatiert) ermitteln
                        SpaltenBreite = grafikobjekt.MeasureString(SpaltenItem, TabelleListe.Font).Width + ZellPadding

                        If SpaltenBreiten.Item(Spalten) < SpaltenBreite Then
                            SpaltenBreiten.Item(Spalten) = SpaltenBreite  ' die neu ermittelte Breite eintragen
                        End If
                    End If
                Next

                ' Hidden columns add 0 here.
                DGVDruckbreite = DGVDruckbreite + SpaltenBreiten.Item(Spalten)
            Next
        Else
            Dim Spalten As Integer

            For Spalten = 0 To TabelleListe.Columns.Count - 1
                If Not TabelleListe.Columns(Spalten).Visible Then
                    SpaltenBreite = 0
                Else
                    SpaltenBreite = TabelleListe.Columns(Spalten).Width + ZellPadding
                End If
                SpaltenBreiten.Add(SpaltenBreite)
                DGVDruckbreite = DGVDruckbreite + SpaltenBreite
            Next
        End If

        ' Bounds.Width is in hundredths of an inch. Seitenbreite, Druckbereich and Druckbreite are
        ' shown to the user in mm by Druckbreite_Warnung.
        Seitenbreite = CInt(PrintDoc.DefaultPageSettings.Bounds.Width * ZollFaktor / 10)
        ' The margins are subtracted without ZollFaktor, so they must already be in the unit that
        ' Bounds.Width * ZollFaktor yields. SeiteEinrichten stores them converted to hundredths of
        ' a millimetre.
        Druckbereich = CInt(((PrintDoc.DefaultPageSettings.Bounds.Width * ZollFaktor) - (PrintDoc.DefaultPageSettings.Margins.Left + PrintDoc.DefaultPageSettings.Margins.Right)) / 10)
        Druckbreite = CInt(DGVDruckbreite * ZollFaktor / 10)
        ' Warnung(Farbwechsel) ob die Listenbreite nicht in den Druckbereich passt
        If TabelleListe.Visible = True And TabelleListe.RowCount > 0 Then
            ' Only updated while the grid is visible and holds row 0; otherwise row 0 and the menu
            ' item keep their previous state.
            If Druckbereich < Druckbreite Then
                ' Red on row 0 is the flag that Druckbreite_Warnung checks, so changing this
                ' colour here silences that message.
                TabelleListe.Rows(0).DefaultCellStyle.BackColor = Color.Red
                InfoMenuItem.Visible = True
                InfoMenuItem.BackColor = Color.Red
            Else
                TabelleListe.Rows(0).DefaultCellStyle.BackColor = Color.White
                InfoMenuItem.Visible = False
                InfoMenuItem.BackColor = SystemColors.Control
            End If
        End If
        grafikobjekt.Dispose()
    End Sub
    Private Sub DruckenZeilenMarkieren_Click(sender As Object, e As EventArgs) Handles DruckenZeilenMarkieren.Click
        ' Bringe den Inhalt einer ggf. noch in einer Tabellenzelle liegenden Eingabe zur Wirkung
        TabelleListe_Cell_EndEdit()

        If DruckenZeilenMarkieren.CheckState = CheckState.Checked Then
            Zellenfärber = True
        Else
            Zellenfärber = False
        End If
    End Sub
    Private Sub FarbeAuswählenToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles FarbeAuswählenToolStripMenuItem.Click
        ' Bringe den Inhalt einer ggf. noch in einer Tabellenzelle liegenden Eingabe zur Wirkung
        TabelleListe_Cell_EndEdit()

        If ColorDialog1.ShowDialog() = DialogResult.OK Then
            ' Picking a colour also ticks the menu item and turns colouring on, so the item and
            ' the flag stay in agreement.
            DruckenZeilenMarkieren.CheckState = CheckState.Checked
            RowColorAlternate = ColorDialog1.Color
            Zellenfärber = True
        End If
    End Sub
    Private Sub AusdruckZentrieren_Click(sender As Object, e As EventArgs) Handles AusdruckZentrieren.Click
        ' Bringe den Inhalt einer ggf. noch in einer Tabellenzelle liegenden Eingabe zur Wirkung
        TabelleListe_Cell_EndEdit()

        If AusdruckZentrieren.CheckState = CheckState.Checked Then
            HZentrieren = True
        Else
            HZentrieren = False
        End If
    End Sub
    Sub PrintDoc_PrintPage(ByVal sender As Object, ByVal e As System.Drawing.Printing.PrintPageEventArgs) _
        Handles PrintDoc.PrintPage

        ' Bringe den Inhalt einer ggf. noch in einer Tabellenzelle liegenden Eingabe zur Wirkung
        TabelleListe_Cell_EndEdit()

        ' An error ends the page without a message. HasMorePages then stays False, so the job
        ' ends.
        On Error GoTo 6000

        Dim CellRect As Rectangle = New Rectangle
        ' NoClip: under Mono the printer graphics clip text in device pixels and drop every cell text.
        Dim CellFormat As New StringFormat(StringFormatFlags.NoClip)
        Dim LeftMargin As Decimal
        Dim RightMargin As Decimal
        Dim TopMargin As Decimal
        Dim BottomMargin As Decimal
        Dim DruckerWidth As Integer
        Dim DruckerHeight As Decimal
        Dim LastZeile As Integer
        Dim LastSpalte As Integer
        Dim Praefix As String
        Dim TextX As Integer

        e.Graphics.SmoothingMode = Drawing2D.SmoothingMode.AntiAlias
        e.Graphics.TextRenderingHint = Drawing.Text.TextRenderingHint.AntiAlias

        Dim grafikobjekt As Graphics = TabelleListe.CreateGraphics

        ' "Bg" has a capital and a descender, so its height covers a full text line; ZellPadding
        ' is added on top.
        TextHöhe = CInt(grafikobjekt.MeasureString("Bg", TabelleListe.Font).Height + ZellPadding)

        ' Page bounds and the printer Graphics both use hundredths of an inch. The margins are
        ' divided by ZollFaktor rounded to a whole number.
        With PrintDoc.DefaultPageSettings                                                   ' left Margin
            LeftMargin = CInt(.Margins.Left / CInt(ZollFaktor))
            RightMargin = CInt(.Margins.Right / CInt(ZollFaktor))
            TopMargin = CInt(.Margins.Top / CInt(ZollFaktor))
            BottomMargin = CInt(.Margins.Bottom / CInt(ZollFaktor))

            'druckbarer Bereich
            DruckerWidth = CInt(CDec(.Bounds.Width) - (LeftMargin + RightMargin))
            DruckerHeight = CInt(CDec(.Bounds.Height) - (TopMargin + BottomMargin))

        End With

        If HZentrieren = True Then
            ' Shifts the start so the table's centre meets the centre of the printable width. For
            ' margin 50, width 700 and table 500: 50 + 350 - 250 = 150. A table wider than
            ' DruckerWidth starts left of the margin.
            LeftMargin = CInt(CDbl(LeftMargin) + (CDbl(DruckerWidth) / 2) - (CDbl(DGVDruckbreite) / 2))
        End If

        'Aktuelle Druckposition
        Dim CurrentX As Integer = CInt(LeftMargin)  ' linker Rand
        Dim CurrentY As Integer = CInt(TopMargin)  ' oberer Rand

        If TabelleListe.AllowUserToAddRows = True Then
            ' The blank row for new entries is the last grid row and is not printed.
            LastZeile = TabelleListe.Rows.Count - 2 'Last Zeile immer 2 oder mehr und abhängig von AllowuserToAddRows
        Else
            LastZeile = TabelleListe.Rows.Count - 1
        End If
        LastSpalte = TabelleListe.Columns.Count - 1

        'Für die Textausrichtung, (StringAlignment.Near = oben links) 
        CellFormat.Alignment = StringAlignment.Near 'horizontal
        CellFormat.LineAlignment = StringAlignment.Center 'vertikal

        ' Drucken der Kopfdaten
        DruckZeile = 0
        CurrentX = CInt(LeftMargin)
        CurrentY = CInt(TopMargin)
        ' Each page prints at least one row, because the fit test runs only after a row is drawn.
        ' Rows then continue while the next row's bottom stays inside the printable height.
        Do
            DruckSpalte = 0
            Do
                ' Printing starts at grid row DGVZeilenIndex, so row 0 prints only on the first
                ' page, read from the grid like any other row.
                Praefix = TabelleListe.Rows(DruckZeile + DGVZeilenIndex).Cells(DruckSpalte).Value.ToString
                CellRect = New Rectangle(CurrentX, CurrentY, SpaltenBreiten.Item(DruckSpalte), TextHöhe)
                ' Hidden columns draw nothing and do not move CurrentX.
                If Not TabelleListe.Columns(DruckSpalte).Visible Then
                    ' Das Einzige, was wir tun, ist die Breite aller nicht sichtbaren Spalten auf Null zu setzen
                    ' siehe SubSpaltenBreitenErmitteln()
                Else
                    If TabelleListe.Columns(DruckSpalte).DefaultCellStyle.Format.ToString <> String.Empty Then
                        Praefix = CDbl(Praefix).ToString(TabelleListe.Columns(DruckSpalte).DefaultCellStyle.Format.ToString)
                    End If

                    ' if gefärbt wird hier die Hintergundfarbe der Rechtecke festgelegt

                    If Zellenfärber Then
                        ' Colour follows the grid row index, so the pattern continues across page
                        ' breaks. The first row on a page gets HeaderColor when its index is even.
                        If (DGVZeilenIndex + DruckZeile) Mod 2 = 0 Then
                            If DruckZeile = 0 Then
                                e.Graphics.FillRectangle(New System.Drawing.SolidBrush(HeaderColor), CellRect) 'kopfzeile
                            Else 'alternativfarbe
                                e.Graphics.FillRectangle(New System.Drawing.SolidBrush(RowColorAlternate), CellRect)
                            End If
                        Else 'alternativfarbe
                            e.Graphics.FillRectangle(New System.Drawing.SolidBrush(RowColor), CellRect) ' zeilenfarbe
                        End If
                    End If

                    If DruckeGitternetzlinien Then   ' Zellen umrahmen
                        e.Graphics.DrawRectangle(Pens.Black, CellRect.X, CellRect.Y, CellRect.Width, CellRect.Height)
                    End If


                    ' Centres the text in its column. For a column 120 wide and text 40 wide, the
                    ' text starts 40 to the right of CurrentX.
                    TextX = CInt(CurrentX + (SpaltenBreiten.Item(DruckSpalte) / 2) - (grafikobjekt.MeasureString(Praefix, TabelleListe.Font).Width / 2))

                    CellRect = New Rectangle(TextX, CurrentY, SpaltenBreiten.Item(DruckSpalte), TextHöhe)

                    e.Graphics.DrawString(Praefix, TabelleListe.Font, Brushes.Black, CellRect, CellFormat)
                    CurrentX = CurrentX + SpaltenBreiten.Item(DruckSpalte)
                End If
3000:
                DruckSpalte = DruckSpalte + 1
            Loop While DruckSpalte <= LastSpalte
            CurrentX = CInt(LeftMargin)
            CurrentY = CurrentY + TextHöhe
            DruckZeile = DruckZeile + 1
        Loop While DruckZeile + DGVZeilenIndex <= LastZeile AndAlso (DruckerHeight + TopMargin) >= (CurrentY + TextHöhe)

        ' Sammelt e.HasMorePages  From      ' Prüft, ob die Zeilenanzahl überschritte ist
        If (DruckZeile + DGVZeilenIndex > LastZeile) Then
            ' Resets the paging state so the next preview or print starts at row 0 again.
            e.HasMorePages = False
            DGVZeilenIndex = 0
            DruckSpalte = 0
            DruckZeile = 0
        Else
            e.HasMorePages = True
            ' The next page continues with the first row not yet printed.
            DGVZeilenIndex = DruckZeile + DGVZeilenIndex
        End If

        grafikobjekt.Dispose()
        Exit Sub

6000:
        ' The next preview or print starts at row 0 again.
        DGVZeilenIndex = 0
        Exit Sub

    End Sub
    Sub Druckbreite_Warnung() Handles TabelleListe.CellDoubleClick
        ' Bringe den Inhalt einer ggf. noch in einer Tabellenzelle liegenden Eingabe zur Wirkung
        TabelleListe_Cell_EndEdit()
        If TabelleListe.RowCount = 1 Then
            Exit Sub
        Else
            ' Runs on a double-click anywhere, but the message appears only when row 0 is red and
            ' the current cell is in row 0.
            If TabelleListe.Rows(0).DefaultCellStyle.BackColor <> Color.Red Then
                Exit Sub
            ElseIf TabelleListe.CurrentCell.RowIndex = 0 Then
                MsgBox("Das Blatt des Zieldokumentes hat wegen des angegebenen Papieformates und der Ausrichtung eine Seitenbreite von " & _
                       CStr(Seitenbreite) & " mm." & vbCr & _
                       "Aufgrund dessen und der eingestelten Seitenränder ergibt sich in der Breite ein maximaler Druckbereich von " & _
                       CStr(Druckbereich) & " mm." & vbCr & vbCr & _
                       "Letzterer wird durch die ausgewählten Spalten mit einer benötigten Druckbreite von " & _
                       CStr(Druckbreite) & " mm erheblich überschritten!" & vbCr & vbCr & _
                       "Alles, was in der Breite nicht auf die Seite passt, wird gnadenlos an den Blatträndern abgeschnnitten!" & vbCr & vbCr & _
                       "Exportiere besser nach Excel, verringe die Spalten oder verkleine wenigstens den Rand!")
            End If
        End If
    End Sub
    Private Sub InfoMenuItem_Click(sender As Object, e As EventArgs) Handles InfoMenuItem.Click
        ' Bringe den Inhalt einer ggf. noch in einer Tabellenzelle liegenden Eingabe zur Wirkung
        TabelleListe_Cell_EndEdit()

        ' The message still needs the current cell to be in row 0.
        Druckbreite_Warnung()

    End Sub
    Private Sub TabelleListe_Cell_EndEdit()
        ' Sub zur Unterstützung der Löschmarkierung
        ' Eine b.z.w. unsere ins Visier genommene DataGridView darf nicht im Edit-Modus stehen

        TabelleListe.EndEdit()  ' Wir müssen die Tabelle dazu bringen, das Edit zu beenden
        ' Commits a pending cell edit so exports and printing read the typed value. As a side
        ' effect, every caller also clears the user's selection.
        TabelleListe.ClearSelection() ' Alle Selektionen löschen

    End Sub
End Class
