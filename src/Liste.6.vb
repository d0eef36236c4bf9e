' Exports the TabelleListe grid of the Liste form in three ways. One handler copies every cell
' into a new Excel workbook through COM interop and saves it where the user chooses. Two handlers
' write delimited text files in Windows-1252: one with all columns and a header line, one with
' only the columns whose My.Settings flag equals 1. Each handler first calls
' TabelleListe_Cell_EndEdit, treats a grid with a single row as empty and calls Leere_Liste, and
' reports through the shared CodeRechner fields Meldung, Titel and Typ followed by Msg_Box. Errors
' go through On Error GoTo to labelled handlers at the end of each method, and ConvertToLetter
' supplies the last column letter for the Excel ranges.
Imports System.IO
Imports System.Reflection
Imports excel = Microsoft.Office.Interop.Excel

Partial Public Class Liste
    Inherits Form

    ''' <summary>
    ''' Excel is started before the empty check and the save dialog, so the empty-grid and cancel
    ''' paths must quit that instance themselves. The steps run in this order: version lookup, save
    ''' dialog, workbook build, cell fill, SaveAs, close and quit, then an optional open of the
    ''' saved file. How far the code got decides the handler: failures before SaveAs go to
    ''' ERR_ExcelFenster, failures from SaveAs on go to ERR_SpeicherFenster.
    ''' </summary>
    Private Sub Menü_ExcelKomplettVoll_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ExcelKomplettVollToolStripMenuItem.Click

        ' oBook stays Nothing until Workbooks.Add runs, and the handlers test for Nothing before
        ' closing it, so an early failure skips the close.
        Dim oBook As excel.Workbook
        Dim oSheet As excel.Worksheet

        Dim i As Integer
        Dim j As Integer
        Dim iRowCount As Integer
        Dim iColCount As Integer
        Dim strStartRange As String
        Dim strEndRange As String
        Dim Spaltenbuchstabe As String

        TabelleListe_Cell_EndEdit()

        ' Excel failing to start lands at ERR_ExcelFenster as well.
        On Error GoTo ERR_ExcelFenster

        Dim oApp As New excel.Application

        ' A grid with exactly one row counts as having nothing to export; the Excel instance
        ' created just above is quit before jumping to Ende.
        If TabelleListe.RowCount = 1 Then : Call Leere_Liste() : oApp.Quit() : GoTo Ende

        End If

        ExcelversionErmitteln()

StartExcelSpeichern:

        On Error GoTo ERR_ExcelFenster

        ' Everything up to the handler labels runs only when the user confirms the dialog; on
        ' cancel the Else branch quits Excel.
        If SaveFileDialog.ShowDialog() = System.Windows.Forms.DialogResult.OK Then
            SaveDialogPfadUndDateiname()

            '-----------------------------------------------------
            ExcelArbeitsblattErstellen()
            '------------------------------------------------------------------------------------------
            Dim misValue As Object = System.Reflection.Missing.Value

            ErstellungExcel.Label1.Text = "Definiere Variablen..."
            ErstellungExcel.ProgressBar1.Value = 20
            ' Both counts come straight from the grid and fix the size of the formatted ranges and
            ' of the fill loop below.
            iRowCount = TabelleListe.RowCount()
            iColCount = TabelleListe.ColumnCount()
            ErstellungExcel.Label1.Text = "Konvertiere Variablen..."
            ErstellungExcel.ProgressBar1.Value = 25
            'konvertiert 1 -> A ..  27 -> AA 28 -> AB für Kolummen
            Spaltenbuchstabe = ConvertToLetter(iColCount)


            ' With 26 columns and 10 rows, ConvertToLetter gives "Z", so the header range is A1:Z1
            ' and the body range A1:Z10; the body range starts at row 1 and so also covers the
            ' header row.
            strStartRange = "A1:" & Spaltenbuchstabe & "1"

            strEndRange = "A1:" & Spaltenbuchstabe & iRowCount
            ErstellungExcel.Label1.Text = "Generiere Arbeitsblatt..."
            ErstellungExcel.ProgressBar1.Value = 30

            oBook = oApp.Workbooks.Add(misValue)
            ' Worksheets(1) is the first sheet of the workbook just added, and all formatting and
            ' values go there.
            oSheet = oBook.Worksheets(1)
            ' The bold range is sheet row 1, which the fill loop gives to the grid's first row; no
            ' separate line of HeaderText is written in this export.
            ErstellungExcel.ProgressBar1.Value = 45
            'Header fetter machen---------------------------------------------------------------
            oSheet.Range(strStartRange, Missing.Value).Font.Bold = True

            ErstellungExcel.ProgressBar1.Value = 60
            ' The text format "@" is applied before any value is written, so Excel keeps each
            ' string as entered, for example leading zeros, instead of converting it to a number.
            oSheet.Range(strEndRange, Missing.Value).NumberFormat = "@" 'Spalte wird als Text formatiert
            oSheet.Range(strEndRange, Missing.Value).VerticalAlignment = excel.XlVAlign.xlVAlignCenter
            ErstellungExcel.ProgressBar1.Value = 75
            oSheet.Range(strEndRange, Missing.Value).HorizontalAlignment = excel.XlHAlign.xlHAlignCenter
            'Breite Cells -------------------------------------------------------------
            ErstellungExcel.Label1.Text = "Arangiere Zellen..."
            ErstellungExcel.ProgressBar1.Value = 90
            ' Widths are fixed per letter from A to Z regardless of iColCount. Each statement is
            ' independent, so their order does not matter, and any column past Z keeps Excel's
            ' default width.
            oSheet.Range("A1", Missing.Value).ColumnWidth = 6
            oSheet.Range("B1", Missing.Value).ColumnWidth = 6
            oSheet.Range("C1", Missing.Value).ColumnWidth = 24
            oSheet.Range("D1", Missing.Value).ColumnWidth = 12
            oSheet.Range("E1", Missing.Value).ColumnWidth = 13
            oSheet.Range("F1", Missing.Value).ColumnWidth = 13
            oSheet.Range("G1", Missing.Value).ColumnWidth = 17
            oSheet.Range("H1", Missing.Value).ColumnWidth = 13
            oSheet.Range("I1", Missing.Value).ColumnWidth = 17
            oSheet.Range("J1", Missing.Value).ColumnWidth = 22
            oSheet.Range("K1", Missing.Value).ColumnWidth = 26
            oSheet.Range("L1", Missing.Value).ColumnWidth = 13
            oSheet.Range("T1", Missing.Value).ColumnWidth = 14
            oSheet.Range("M1", Missing.Value).ColumnWidth = 11
            oSheet.Range("N1", Missing.Value).ColumnWidth = 11
            oSheet.Range("O1", Missing.Value).ColumnWidth = 12
            oSheet.Range("P1", Missing.Value).ColumnWidth = 13
            oSheet.Range("Q1", Missing.Value).ColumnWidth = 13
            oSheet.Range("R1", Missing.Value).ColumnWidth = 12
            oSheet.Range("S1", Missing.Value).ColumnWidth = 12
            oSheet.Range("W1", Missing.Value).ColumnWidth = 17
            oSheet.Range("U1", Missing.Value).ColumnWidth = 11
            oSheet.Range("V1", Missing.Value).ColumnWidth = 11
            oSheet.Range("Z1", Missing.Value).ColumnWidth = 22
            oSheet.Range("X1", Missing.Value).ColumnWidth = 18
            oSheet.Range("Y1", Missing.Value).ColumnWidth = 18
            '-------------------------------------------------------------------------------
            ErstellungExcel.Label1.Text = "Fülle Arbeitsblatt..."
            ErstellungExcel.ProgressBar1.Value = 93
            ' Arbeitstabelle füllen
            For i = 0 To TabelleListe.RowCount - 1
                For j = 0 To TabelleListe.ColumnCount - 1
                    ' Grid cell (column j, row i) goes to sheet cell (i + 1, j + 1), because
                    ' Excel's Cells takes row first and counts from 1. A cell whose Value is
                    ' Nothing makes ToString raise an error, which sends control to
                    ' ERR_ExcelFenster and ends the export.
                    oSheet.Cells(i + 1, j + 1) = TabelleListe(j, i).Value.ToString()
                Next j
            Next i
            ErstellungExcel.Label1.Text = "Speichere Datei..."
            ErstellungExcel.ProgressBar1.Value = 100
            ' The progress window is closed before saving, and each handler closes it again.
            ErstellungExcel.Close()

            ' From here on, a failure is reported as a save problem rather than as missing Excel.
            ' The target path FileDir & Trenner & FileName is reused unchanged in the success
            ' message and for opening the file.
            On Error GoTo ERR_SpeicherFenster
            ' xlNoChange keeps the workbook's access mode; all other SaveAs arguments are left to
            ' Excel by passing Missing.Value.
            oBook.SaveAs(FileDir & Trenner & FileName.ToString(), Missing.Value, Missing.Value, Missing.Value, Missing.Value, Missing.Value, excel.XlSaveAsAccessMode.xlNoChange, Missing.Value, Missing.Value, Missing.Value, Missing.Value, Missing.Value)


            oBook.Close(Missing.Value, Missing.Value, Missing.Value)
            oApp.UserControl = True
            oApp.Quit()
            ' Both are closed now, so a handler below does not close them again.
            oBook = Nothing : oApp = Nothing

            CodeRechner.Meldung = "Erfolgreich exportiert nach: " & FileDir & Trenner & FileName.ToString & vbCr & vbCr & "Möchten Sie die eben erzeugte Datei öffnen?"
            CodeRechner.Titel = "Export komplett"
            CodeRechner.Typ = vbYesNo + vbQuestion
            CodeRechner.Msg_Box()

            ' Only the Yes answer read from CodeRechner.Schaltfläche opens the file; any other
            ' answer goes straight to Ende.
            If CodeRechner.Schaltfläche = System.Windows.Forms.DialogResult.Yes Then
                ' If the file cannot be opened, only handler 2200 runs; the workbook and Excel are
                ' already closed then.
                On Error GoTo 2200
                ' Process.Start with a file path hands the file to the program associated with its
                ' extension rather than to the closed Excel instance.
                System.Diagnostics.Process.Start(FileDir & Trenner & FileName.ToString)
            End If
            ' Jumps over the handler blocks, which sit inside the If and would otherwise run next.
            GoTo Ende
' Reached by any error before SaveAs, including a failure to create Excel. The book is closed and
' the application quit only if those references are still set.
ERR_ExcelFenster:
2000:
            ErstellungExcel.Close()
            CodeRechner.Meldung = "Unbekander Fehler!" & vbCr & "Möglicherweise kein Microsoft Excel installiert," & vbCr & "Installiertes Office oder Excel erforderlich!"
            CodeRechner.Typ = vbCritical
            CodeRechner.Titel = "Fehler!"
            CodeRechner.Msg_Box()
            If oBook IsNot Nothing Then oBook.Close(Missing.Value, Missing.Value, Missing.Value)
            If oApp IsNot Nothing Then oApp.UserControl = True
            If oApp IsNot Nothing Then oApp.Quit()
            Exit Sub
' Reached when SaveAs fails. The message text tells the user that both windows will now be
' minimized.
ERR_SpeicherFenster:
2100:
            ErstellungExcel.Close()
            CodeRechner.SendToBack()
            CodeRechner.Meldung = "Abruch durch Benutzer, keine Administratorrechte oder nicht erlaubte Sonderzeichen im Dateiname!" & vbCr & vbCr & "(Datei schon geöffnet oder Systemordner (C:\) anstelle von " & vbCr & "Eigene Dateien od. Desktop als Speicherpfad ausgewählt?)" & vbCr & vbCr & "Hinweis:" & vbCr & "Bei Abbruch eines Überschreibens einer vorandenen Datei " & "versucht Excel nachfolgend trotzdem zu speichern. Da das " & "Infofenster nicht in der Taskleiste angezeigt wird und der " & "Coderechner dieses überdecken kann und solange auch nicht " & "reagiert, werden jetzt alle Fenster kurz minimiert. Sollte die " & "Speicherabfrage nicht auffindbar sein, weitere Fenster minimieren " & "oder Excel über den Taskmanager beenden."
            CodeRechner.Typ = vbCritical
            CodeRechner.Titel = "Fehler!"
            CodeRechner.Msg_Box()
            ' This form and CodeRechner stay minimized while the workbook is closed and Excel
            ' quit, so a prompt that Excel raises during Close is not hidden behind them; both are
            ' restored afterwards.
            WindowState = FormWindowState.Minimized
            CodeRechner.WindowState = FormWindowState.Minimized
            If oBook IsNot Nothing Then oBook.Close(Missing.Value, Missing.Value, Missing.Value)
            If oApp IsNot Nothing Then oApp.UserControl = True
            If oApp IsNot Nothing Then oApp.Quit()
            WindowState = FormWindowState.Normal
            CodeRechner.WindowState = FormWindowState.Normal
            Exit Sub
2200:
            ' Reached only from Process.Start, after the workbook and Excel are already released.
            ErstellungExcel.Close()
            CodeRechner.Meldung = "Exceltabelle konnte nicht zur Vorschau geöffnet werden!"
            CodeRechner.Typ = vbCritical
            CodeRechner.Titel = "Fehler!"
            CodeRechner.Msg_Box()
            If oBook IsNot Nothing Then oBook.Close(Missing.Value, Missing.Value, Missing.Value)
            If oApp IsNot Nothing Then oApp.UserControl = True
            If oApp IsNot Nothing Then oApp.Quit()
            Exit Sub
        Else
            ' The dialog was cancelled, so the Excel instance started at the top is quit and
            ' nothing else is created.
            oApp.Quit()
            GoTo Ende
        End If
Ende:
2900:

    End Sub



    ''' <summary>
    ''' Turns a 1-based column count into Excel column letters. The first letter comes from Int(iCol
    ''' / 27) and the second from iCol minus 26 times that value. Traced: 26 gives 0 and 26, so "Z";
    ''' 27 gives 1 and 1, so "AA"; 28 gives "AB"; 52 gives 1 and 26, so "AZ". A part equal to zero
    ''' adds no letter, so 0 yields an empty string.
    ''' </summary>
    Function ConvertToLetter(ByVal iCol As Integer) As String
        'Rechnet Spaltennummer in Buchstaben um
        Dim iAlpha As Integer
        Dim iRemainder As Integer
        Dim Spaltenbuchstabe As String

        Spaltenbuchstabe = ""

        ' Int rounds down, so 26 / 27 ≈ 0.96 becomes 0 and no first letter is produced.
        iAlpha = Int(iCol / 27)
        iRemainder = iCol - (iAlpha * 26)

        If iAlpha > 0 Then
            ' Chr(n + 64) maps 1 to "A" and 26 to "Z".
            Spaltenbuchstabe = Chr(iAlpha + 64)
        End If

        If iRemainder > 0 Then
            Spaltenbuchstabe = Spaltenbuchstabe & Chr(iRemainder + 64)
        End If

        ConvertToLetter = Spaltenbuchstabe
    End Function

    ''' <summary>
    ''' Writes every column of every grid row to a delimited text file, preceded by one line of
    ''' column header texts. Values are joined with txttrenn and each line ends with
    ''' Environment.NewLine. The whole file is built in memory in strTemp and written in one call,
    ''' so nothing is written when the dialog is cancelled.
    ''' </summary>
    Private Sub MenüExportText_komplett_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles KomplettToolStripMenuItem.Click
        Dim strTemp As String

        TabelleListe_Cell_EndEdit()

        On Error GoTo ERR_TEXTDatei

        If TabelleListe.RowCount = 1 Then : Call Leere_Liste() : GoTo Ende

        End If

        ' The dialog is reset on every call, so settings left by the Excel export or the other
        ' text export do not carry over.
        FileName = "Datenträgerliste"
        SaveFileDialog.DefaultExt = ""
        SaveFileDialog.RestoreDirectory = True
        SaveFileDialog.AddExtension = False
        SaveFileDialog.Filter = "*.csv|*.csv|*.txt|*.txt"
        ' CSV_Erweiterung selects the preselected filter and the default extension; any value
        ' other than "csv" or "txt" leaves DefaultExt empty and FilterIndex unchanged.
        If My.Settings.CSV_Erweiterung = "csv" Then
            SaveFileDialog.FilterIndex = 1
            SaveFileDialog.DefaultExt = ".csv"
        End If
        If My.Settings.CSV_Erweiterung = "txt" Then
            SaveFileDialog.FilterIndex = 2
            SaveFileDialog.DefaultExt = ".txt"
        End If

        SaveFileDialog.InitialDirectory = Environment.GetFolderPath(Environment.SpecialFolder.DesktopDirectory) ' Desktop initial öffnen, ok
        SaveFileDialog.FileName = FileName


        If SaveFileDialog.ShowDialog() = System.Windows.Forms.DialogResult.OK Then

            Dim fiChoiceExportFile As System.IO.FileInfo
            fiChoiceExportFile = New System.IO.FileInfo(SaveFileDialog.FileName) ' ermitteln der Datei von Speichern unter
            ' The chosen folder and name are written back into the dialog, so its next use starts
            ' from them.
            SaveFileDialog.InitialDirectory = fiChoiceExportFile.DirectoryName 'ermittelt sich das merkwürdigerweise aus der Datei
            SaveFileDialog.FileName = fiChoiceExportFile.Name
            Dim strTrenn As String
            strTrenn = "\"
            Dim strV As String
            ' Reversing DirectoryName and taking the first character reads the path's last
            ' character. For a drive root such as C:\ it is already a backslash, so none is added;
            ' for C:\Daten the file goes to C:\Daten\ plus the name.
            strV = StrReverse(fiChoiceExportFile.DirectoryName)
            Dim strWv As String
            strWv = Mid(strV, 1, 1)
            If strWv = "\" Then strTrenn = ""


            strTemp = ""


            Dim col As DataGridViewColumn
            Dim row As DataGridViewRow
            Dim cell As DataGridViewCell
            Dim writer As TextWriter

            For Each col In TabelleListe.Columns
                strTemp = strTemp & col.HeaderText & txttrenn
            Next
            ' Removes the last character, which is the trailing separator when txttrenn is a
            ' single character.
            strTemp = strTemp.Substring(0, strTemp.Length - 1)
            strTemp = strTemp & System.Environment.NewLine

            For Each row In TabelleListe.Rows
                For Each cell In row.Cells
                    ' An empty cell still adds a separator, so every data line keeps the same
                    ' field count as the header line.
                    If cell.Value IsNot Nothing Then
                        strTemp = strTemp & cell.Value.ToString & txttrenn
                    Else
                        strTemp = strTemp & txttrenn
                    End If
                Next
                strTemp = strTemp.Substring(0, strTemp.Length - 1)
                strTemp = strTemp & System.Environment.NewLine
            Next

            ' The False argument overwrites an existing file instead of appending. Text is encoded
            ' as Windows-1252, so characters outside that code page cannot be stored exactly.
            writer = New StreamWriter(fiChoiceExportFile.DirectoryName & strTrenn & fiChoiceExportFile.Name.ToString(), False, System.Text.Encoding.GetEncoding("Windows-1252"))
            writer.Write(strTemp)
            writer.Close()
            'Speichern
        Else
            GoTo Ende
        End If

        ' MSG_BOX2 runs only after the file has been written and closed.
        Call MSG_BOX2()
        GoTo Ende
ERR_TEXTDatei:
2000:
        ' Every error in this method ends here, from building the text to opening or writing the
        ' file.
        CodeRechner.Meldung = "Kein Scheibzugriff möglich, Datei in anderem Programm geöffnet?"
        CodeRechner.Typ = vbCritical
        CodeRechner.Titel = "Fehler!"
        CodeRechner.Msg_Box()
        Exit Sub

Ende:
2900:

    End Sub

    ''' <summary>
    ''' Writes only the columns whose My.Settings flag equals 1, one line per grid row and with no
    ''' header line. Unlike the full export, each line is passed to the open writer as soon as it is
    ''' built.
    ''' </summary>
    Private Sub MenüExportText_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ToolStripMenuItem2.Click
        Dim writer As StreamWriter
        Dim strTrenn As String
        Dim strTemp As String
        Dim StrV As String
        Dim StrWv As String
        Dim i As Integer

        TabelleListe_Cell_EndEdit()

        On Error GoTo ERR_TEXTDatei

        If TabelleListe.RowCount = 1 Then : Call Leere_Liste() : GoTo Ende

        End If

        FileName = "Datenträgerliste"
        SaveFileDialog.DefaultExt = ""
        SaveFileDialog.RestoreDirectory = True
        SaveFileDialog.AddExtension = False
        SaveFileDialog.Filter = "*.csv|*.csv|*.txt|*.txt"
        If My.Settings.CSV_Erweiterung = "csv" Then
            SaveFileDialog.FilterIndex = 1
            SaveFileDialog.DefaultExt = ".csv"
        End If
        If My.Settings.CSV_Erweiterung = "txt" Then
            SaveFileDialog.FilterIndex = 2
            SaveFileDialog.DefaultExt = ".txt"
        End If

        SaveFileDialog.InitialDirectory = Environment.GetFolderPath(Environment.SpecialFolder.DesktopDirectory) ' Desktop initial öffnen, ok
        SaveFileDialog.FileName = FileName


        If SaveFileDialog.ShowDialog() = System.Windows.Forms.DialogResult.OK Then

            Dim fiChoiceExportFile As System.IO.FileInfo
            fiChoiceExportFile = New System.IO.FileInfo(SaveFileDialog.FileName) ' ermitteln der Datei von Speichern unter
            SaveFileDialog.InitialDirectory = fiChoiceExportFile.DirectoryName 'ermittelt sich das merkwürdigerweise aus der Datei
            SaveFileDialog.FileName = fiChoiceExportFile.Name
            strTrenn = "\"
            StrV = StrReverse(fiChoiceExportFile.DirectoryName)
            StrWv = Mid(StrV, 1, 1)
            If StrWv = "\" Then strTrenn = ""

            ' The writer is opened before the loop and written line by line, so a row that fails
            ' partway leaves the file open until the handler closes it.
            writer = New StreamWriter(fiChoiceExportFile.DirectoryName & strTrenn & fiChoiceExportFile.Name.ToString(), False, System.Text.Encoding.GetEncoding(1252))
            For i = 0 To TabelleListe.RowCount - 1
                strTemp = ""
                Dim strLfd As String = ""
                ' Each enabled column adds its value followed by txttrenn, so every line ends with
                ' a separator. A disabled column adds nothing, not an empty field, and a cell
                ' whose Value is Nothing raises an error that goes to ERR_TEXTDatei.
                If My.Settings.Lfd = 1 Then
                    strLfd = TabelleListe.Rows(i).Cells(0).Value.ToString & txttrenn
                End If
                Dim strNr As String = ""
                If My.Settings.Nr = 1 Then
                    strNr = TabelleListe.Rows(i).Cells(1).Value.ToString & txttrenn
                End If
                Dim strName As String = ""
                If My.Settings.Name = 1 Then
                    strName = TabelleListe.Rows(i).Cells(2).Value.ToString & txttrenn
                End If
                Dim strPin As String = ""
                If My.Settings.PinX = 1 Then
                    strPin = TabelleListe.Rows(i).Cells(3).Value.ToString & txttrenn
                End If
                Dim strHex10 As String = ""
                If My.Settings.Hex10 = 1 Then
                    strHex10 = TabelleListe.Rows(i).Cells(4).Value.ToString & txttrenn
                End If
                Dim strIk3_10 As String = ""
                If My.Settings.IK3_10 = 1 Then
                    strIk3_10 = TabelleListe.Rows(i).Cells(5).Value.ToString & txttrenn
                End If
                Dim strIk3 As String = ""
                If My.Settings.IK3 = 1 Then
                    strIk3 = TabelleListe.Rows(i).Cells(6).Value.ToString & txttrenn
                End If
                Dim strIk2_10 As String = ""
                If My.Settings.IK2_10 = 1 Then
                    strIk2_10 = TabelleListe.Rows(i).Cells(7).Value.ToString & txttrenn
                End If
                Dim strIk2 As String = ""
                If My.Settings.IK2 = 1 Then
                    strIk2 = TabelleListe.Rows(i).Cells(8).Value.ToString & txttrenn
                End If
                Dim strZk16 As String = ""
                If My.Settings.ZK_16 = 1 Then
                    strZk16 = TabelleListe.Rows(i).Cells(9).Value.ToString & txttrenn
                End If
                Dim strZk As String = ""
                If My.Settings.ZK = 1 Then
                    strZk = TabelleListe.Rows(i).Cells(10).Value.ToString & txttrenn
                End If
                Dim strZxua As String = ""
                If My.Settings.ZXUA = 1 Then
                    strZxua = TabelleListe.Rows(i).Cells(11).Value.ToString & txttrenn
                End If
                Dim strHEX8 As String = ""
                If My.Settings.Hex8 = 1 Then
                    strHEX8 = TabelleListe.Rows(i).Cells(13).Value.ToString & txttrenn
                End If
                Dim strHTS As String = ""
                If My.Settings.HTS = 1 Then
                    strHTS = TabelleListe.Rows(i).Cells(14).Value.ToString & txttrenn
                End If
                Dim strDorma As String = ""
                If My.Settings.Dorma = 1 Then
                    strDorma = TabelleListe.Rows(i).Cells(15).Value.ToString & txttrenn
                End If
                Dim StrW34 As String = ""
                If My.Settings.W34 = 1 Then
                    StrW34 = TabelleListe.Rows(i).Cells(16).Value.ToString & txttrenn
                End If
                Dim StrW32 As String = ""
                If My.Settings.W32 = 1 Then
                    StrW32 = TabelleListe.Rows(i).Cells(17).Value.ToString & txttrenn
                End If
                Dim StrW26 As String = ""
                If My.Settings.W26 = 1 Then
                    StrW26 = TabelleListe.Rows(i).Cells(18).Value.ToString & txttrenn
                End If
                Dim strTm As String = ""
                If My.Settings.TM = 1 Then
                    strTm = TabelleListe.Rows(i).Cells(19).Value.ToString & txttrenn
                End If
                Dim strSvSI As String = ""
                If My.Settings.SV_SI = 1 Then
                    ' SV_SI reads cell 12 even though it is tested after cell 19; its place in the
                    ' line is set by the concatenation below.
                    strSvSI = TabelleListe.Rows(i).Cells(12).Value.ToString & txttrenn
                End If
                Dim strISMC As String = ""
                If My.Settings.ISMC = 1 Then
                    strISMC = TabelleListe.Rows(i).Cells(20).Value.ToString & txttrenn
                End If
                Dim StrMSBMC As String = ""
                If My.Settings.MSBMC = 1 Then
                    StrMSBMC = TabelleListe.Rows(i).Cells(21).Value.ToString & txttrenn
                End If
                Dim StrLSBMC As String = ""
                If My.Settings.LSBMC = 1 Then
                    StrLSBMC = TabelleListe.Rows(i).Cells(22).Value.ToString & txttrenn
                End If
                Dim strISMD As String = ""
                If My.Settings.ISMD = 1 Then
                    strISMD = TabelleListe.Rows(i).Cells(23).Value.ToString & txttrenn
                End If
                Dim StrMSBMD As String = ""
                If My.Settings.MSBMD = 1 Then
                    StrMSBMD = TabelleListe.Rows(i).Cells(24).Value.ToString & txttrenn
                End If
                Dim StrLSBMD As String = ""
                If My.Settings.LSBMD = 1 Then
                    StrLSBMD = TabelleListe.Rows(i).Cells(25).Value.ToString & txttrenn
                End If

                ' The pieces are joined in cell order 0 to 25, so SV_SI (cell 12) sits between
                ' ZXUA (11) and Hex8 (13). Example: with only Nr and Name enabled and txttrenn
                ' ";", a row with 12 and Test becomes "12;Test;".
                strTemp = strLfd & strNr & strName & strPin & strHex10 & strIk3_10 & strIk3 & strIk2_10 _
                    & strIk2 & strZk16 & strZk & strZxua & strSvSI _
                    & strHEX8 & strHTS & strDorma & StrW34 & StrW32 & StrW26 _
                    & strTm & strISMC & StrMSBMC & StrLSBMC _
                    & strISMD & StrMSBMD & StrLSBMD

                ' WriteLine appends the line break, so no trailing separator is trimmed here,
                ' unlike in the full export.
                writer.WriteLine(strTemp)
            Next
            writer.Close()
            'Speichern
        Else
            GoTo Ende
        End If

        Call MSG_BOX2()
        GoTo Ende
ERR_TEXTDatei:
2000:
        ' An open file is closed, so it is not left locked.
        If writer IsNot Nothing Then writer.Close()
        ' The same write-access message as in the full export is shown for any error raised in
        ' this method.
        CodeRechner.Meldung = "Kein Scheibzugriff möglich, Datei in anderem Programm geöffnet?"
        CodeRechner.Typ = vbCritical
        CodeRechner.Titel = "Fehler!"
        CodeRechner.Msg_Box()
        Exit Sub

Ende:
2900:

    End Sub


End Class
