' Exports the rows of the TabelleListe grid into a new Excel workbook through COM interop, then
' saves it under the path chosen in SaveFileDialog and offers to open it. While the sheet is
' built, the ErstellungExcel form shows progress text and a progress bar. Errors are routed by
' switching On Error targets: 2000 covers starting Excel and building the sheet, 2100 covers
' saving and closing, and 2200 covers opening the saved file. Each handler reports through
' CodeRechner and shuts down whatever workbook or Excel instance is still referenced. All paths,
' successful or not, end at label 2900.
Imports Excel = Microsoft.Office.Interop.Excel
Partial Public Class Liste
    Inherits System.Windows.Forms.Form

#Region "Menü Datei"
    ''' <summary>
    ''' The grid is read row by row, and the first grid row lands in the bold title row of the
    ''' sheet.
    ''' </summary>
    Private Sub Menü_ExcelKomplettSchmal_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ExcelKomplettSchmalToolStripMenuItem.Click
        ' Eingabe prüfen
        TabelleListe_Cell_EndEdit()
        ' Until the save, any failure lands at 2000, whose message assumes Excel is missing. This
        ' includes Excel failing to start.
        On Error GoTo 2000
        ' Excel is started before any check. Every early exit below must therefore call Quit, or
        ' an invisible Excel process stays running.
        Dim Objekt_ExcelListe As New Excel.Application
        Dim Mappe_ExcelListe As Excel.Workbook
        ' A grid with a single row is not exported: Leere_Liste is called and Excel is closed
        ' before jumping to the exit.
        If TabelleListe.RowCount = 1 Then Call Leere_Liste() : Objekt_ExcelListe.Quit() : GoTo 2900
        Call ExcelversionErmitteln()
        ' Speicherort bestimmen 
        If SaveFileDialog.ShowDialog() = DialogResult.OK Then
            ' The SaveAs call further down builds its target from FileDir, Trenner and FileName,
            ' so these must be set by the time the sheet is saved.
            Call SaveDialogPfadUndDateiname()
            ' Erstellungs-Formular anzeigen 
            Call ExcelArbeitsblattErstellen()
            With ErstellungExcel
                ' Aktualisieren-Label und Balken ggf. ändern 
                ' Zellen-Zeilen / Spalten und Zel-Format bzw- Ausrichtung festlegen 
                .Label1.Text = "Definiere Variablen..."
                .ProgressBar1.Value = 20
                Dim XLS_WKS As Excel.Worksheet
                Dim XLS_Zeilen As Integer = TabelleListe.RowCount
                Dim XLS_Spalten As Integer = TabelleListe.ColumnCount
                .Label1.Text = "Konvertiere Variablen..."
                .ProgressBar1.Value = 25
                ' XLS_Format_Title covers the first row and XLS_Format covers the whole grid. For
                ' example, if ConvertToLetter yields "Z" for 26 columns and the grid has 10 rows,
                ' the ranges are "A1:Z1" and "A1:Z10".
                Dim XLS_Buchstabe As String = ConvertToLetter(XLS_Spalten)
                Dim XLS_Format_Title As String = "A1:" & XLS_Buchstabe & "1"
                Dim XLS_Format As String = "A1:" & XLS_Buchstabe & XLS_Zeilen
                .Label1.Text = "Generiere Arbeitsblatt..."
                .ProgressBar1.Value = 30
                Mappe_ExcelListe = Objekt_ExcelListe.Workbooks.Add()
                ' ExcelzellenFormatieren: 
                XLS_WKS = Mappe_ExcelListe.Worksheets(1)
                .ProgressBar1.Value = 44
                XLS_WKS.Range(XLS_Format_Title).Font.Bold = True
                .ProgressBar1.Value = 59
                ' The text format "@" is applied before any value is written, so cell contents are
                ' kept exactly as shown in the grid instead of being reinterpreted as numbers by
                ' Excel.
                XLS_WKS.Range(XLS_Format).NumberFormat = "@"
                XLS_WKS.Range(XLS_Format).VerticalAlignment = Excel.XlVAlign.xlVAlignCenter
                .ProgressBar1.Value = 73
                XLS_WKS.Range(XLS_Format).HorizontalAlignment = Excel.XlHAlign.xlHAlignCenter
                .Label1.Text = "Arangiere Zellen..."
                .ProgressBar1.Value = 87
                ' Columns A to Z are each bound by position to one display setting. An unchecked
                ' setting gives width 0, which hides that column in Excel, though its cells are
                ' still filled by the loop below.
                XLS_WKS.Range("A1").ColumnWidth = If(My.Settings.Lfd = CheckState.Unchecked, 0, 6)
                XLS_WKS.Range("B1").ColumnWidth = If(My.Settings.Nr = CheckState.Unchecked, 0, 6)
                XLS_WKS.Range("C1").ColumnWidth = If(My.Settings.Name = CheckState.Unchecked, 0, 24)
                XLS_WKS.Range("D1").ColumnWidth = If(My.Settings.PinX = CheckState.Unchecked, 0, 12)
                XLS_WKS.Range("E1").ColumnWidth = If(My.Settings.Hex10 = CheckState.Unchecked, 0, 13)
                XLS_WKS.Range("F1").ColumnWidth = If(My.Settings.IK3_10 = CheckState.Unchecked, 0, 13)
                XLS_WKS.Range("G1").ColumnWidth = If(My.Settings.IK3 = CheckState.Unchecked, 0, 17)
                XLS_WKS.Range("H1").ColumnWidth = If(My.Settings.IK2_10 = CheckState.Unchecked, 0, 13)
                XLS_WKS.Range("I1").ColumnWidth = If(My.Settings.IK2 = CheckState.Unchecked, 0, 17)
                XLS_WKS.Range("J1").ColumnWidth = If(My.Settings.ZK_16 = CheckState.Unchecked, 0, 22)
                XLS_WKS.Range("K1").ColumnWidth = If(My.Settings.ZK = CheckState.Unchecked, 0, 26)
                XLS_WKS.Range("L1").ColumnWidth = If(My.Settings.ZXUA = CheckState.Unchecked, 0, 13)
                XLS_WKS.Range("M1").ColumnWidth = If(My.Settings.SV_SI = CheckState.Unchecked, 0, 14)
                XLS_WKS.Range("N1").ColumnWidth = If(My.Settings.Hex8 = CheckState.Unchecked, 0, 11)
                XLS_WKS.Range("O1").ColumnWidth = If(My.Settings.HTS = CheckState.Unchecked, 0, 11)
                XLS_WKS.Range("P1").ColumnWidth = If(My.Settings.Dorma = CheckState.Unchecked, 0, 12)
                XLS_WKS.Range("Q1").ColumnWidth = If(My.Settings.W34 = CheckState.Unchecked, 0, 13)
                XLS_WKS.Range("R1").ColumnWidth = If(My.Settings.W32 = CheckState.Unchecked, 0, 13)
                XLS_WKS.Range("S1").ColumnWidth = If(My.Settings.W26 = CheckState.Unchecked, 0, 12)
                XLS_WKS.Range("T1").ColumnWidth = If(My.Settings.TM = CheckState.Unchecked, 0, 12)
                XLS_WKS.Range("U1").ColumnWidth = If(My.Settings.MSBMC = CheckState.Unchecked, 0, 17)
                XLS_WKS.Range("V1").ColumnWidth = If(My.Settings.LSBMC = CheckState.Unchecked, 0, 11)
                XLS_WKS.Range("W1").ColumnWidth = If(My.Settings.ISMC = CheckState.Unchecked, 0, 11)
                XLS_WKS.Range("X1").ColumnWidth = If(My.Settings.MSBMD = CheckState.Unchecked, 0, 22)
                XLS_WKS.Range("Y1").ColumnWidth = If(My.Settings.LSBMD = CheckState.Unchecked, 0, 18)
                XLS_WKS.Range("Z1").ColumnWidth = If(My.Settings.ISMD = CheckState.Unchecked, 0, 18)
                .Label1.Text = "Fülle Arbeitsblatt..."
                .ProgressBar1.Value = 93
                Dim RowCounter As Integer
                Dim ColumnCounter As Integer
                ' The grid indexer takes (column, row) and is zero-based, while Excel Cells takes
                ' (row, column) and is one-based, hence the +1 on both. A cell whose Value is
                ' Nothing fails on ToString and sends control to 2000.
                For RowCounter = 0 To TabelleListe.RowCount - 1
                    For ColumnCounter = 0 To TabelleListe.ColumnCount - 1
                        XLS_WKS.Cells(RowCounter + 1, ColumnCounter + 1) = TabelleListe(ColumnCounter, RowCounter).Value.ToString
                    Next
                Next
                .Label1.Text = "Speichere Datei..."
                .ProgressBar1.Value = 100
                ' The progress form is closed before saving. The handlers call Close on it again
                ' regardless.
                .Close()
            End With
            ' From here on, save and close failures get their own message instead of the "Excel
            ' missing" text of 2000.
            On Error GoTo 2100
            Mappe_ExcelListe.SaveAs(FileDir & Trenner & FileName.ToString)
            Mappe_ExcelListe.Close()
            Objekt_ExcelListe.UserControl = True
            Objekt_ExcelListe.Quit()
            ' Both are closed now, so a handler below does not close them again.
            Mappe_ExcelListe = Nothing : Objekt_ExcelListe = Nothing
            With CodeRechner
                .Meldung = "Erfolgreich exportiert nach: " & FileDir & Trenner & FileName.ToString & ControlChars.Cr _
                & ControlChars.Cr & "Möchten Sie die eben erzeugte Datei öffnen?"
                .Titel = "Export komplett"
                ' The style flags are added together. Schaltfläche then holds the button the user
                ' pressed, compared against vbYes.
                .Typ = vbYesNo + vbQuestion
                .Msg_Box()
                If .Schaltfläche = vbYes Then
                    ' Process.Start opens the saved file with whatever application is registered
                    ' for its extension. Only a failure of this call reaches 2200.
                    On Error GoTo 2200
                    Process.Start(FileDir & Trenner & FileName.ToString)
                End If
            End With
        Else : Objekt_ExcelListe.Quit() : GoTo 2900
        End If
        ' The successful path jumps over all handlers to the common exit.
        GoTo 2900
2000:   ' Bei Fehler 2000 = Abbruch 
        ErstellungExcel.Close()
        CodeRechner.Meldung = "Unbekander Fehler!" & Chr(13) & "Möglicherweise kein Microsoft Excel installiert," & Chr(13) _
        & "Installiertes Office oder Excel erforderlich!"
        CodeRechner.Typ = vbCritical
        CodeRechner.Titel = "Fehler!"
        CodeRechner.Msg_Box()
        ' Either reference may still be Nothing if the failure happened before Workbooks.Add or
        ' during New Excel.Application. The checks skip cleanup of objects that were never
        ' created.
        If Mappe_ExcelListe IsNot Nothing Then Mappe_ExcelListe.Close()
        If Objekt_ExcelListe IsNot Nothing Then Objekt_ExcelListe.UserControl = True
        If Objekt_ExcelListe IsNot Nothing Then Objekt_ExcelListe.Quit()
        GoTo 2900
2100:
        ' Bei Fehler 2100 = Abbruch 
        ErstellungExcel.Close()
        CodeRechner.SendToBack()  ' Msg-Box des Speicherns nicht im Vordergrund
        ' This handler is reached by a failure in SaveAs or Close, for example when the target
        ' file is locked or the folder is not writable.
        CodeRechner.Meldung = "Abruch durch Benutzer, keine Administratorrechte oder nicht erlaubte Sonderzeichen im Dateiname!" _
                              & ControlChars.Cr & ControlChars.Cr & "(Datei schon geöffnet oder Systemordner (C:\) anstelle von " _
                              & ControlChars.Cr & "Eigene Dateien od. Desktop als Speicherpfad ausgewählt?)" _
                              & ControlChars.Cr & ControlChars.Cr & "Hinweis:" & ControlChars.Cr & "Bei Abbruch eines Überschreibens einer vorandenen Datei versucht Excel nachfolgend trotzdem zu speichern. Da das Infofenster nicht in der Taskleiste angezeigt wird und der Coderechner dieses überdecken kann und solange auch nicht reagiert, werden jetzt alle Fenster kurz minimiert. Sollte die Speicherabfrage nicht auffindbar sein, weitere Fenster minimieren oder Excel über den Taskmanager beenden."
        CodeRechner.Typ = vbCritical
        CodeRechner.Titel = "Fehler!"
        CodeRechner.Msg_Box()
        ' Both windows are minimized while the workbook is closed and Excel quits, so an Excel
        ' prompt hidden behind them can be reached. Afterwards, both are restored to normal size.
        Me.WindowState = FormWindowState.Minimized
        CodeRechner.WindowState = FormWindowState.Minimized
        If Mappe_ExcelListe IsNot Nothing Then Mappe_ExcelListe.Close()
        If Objekt_ExcelListe IsNot Nothing Then Objekt_ExcelListe.UserControl = True
        If Objekt_ExcelListe IsNot Nothing Then Objekt_ExcelListe.Quit()
        Me.WindowState = FormWindowState.Normal
        CodeRechner.WindowState = FormWindowState.Normal
        GoTo 2900
2200:
        ' Bei Fehler 2200 = Abbruch 
        ErstellungExcel.Close()
        ' By this point the workbook was already saved and both references were set to Nothing, so
        ' the cleanup checks below do nothing.
        CodeRechner.Meldung = "Exceltabelle konnte nicht zur Vorschau geöffnet werden!"
        CodeRechner.Typ = vbCritical
        CodeRechner.Titel = "Fehler!"
        CodeRechner.Msg_Box()
        If Mappe_ExcelListe IsNot Nothing Then Mappe_ExcelListe.Close()
        If Objekt_ExcelListe IsNot Nothing Then Objekt_ExcelListe.UserControl = True
        If Objekt_ExcelListe IsNot Nothing Then Objekt_ExcelListe.Quit()
        GoTo 2900
2900:
        ' The single exit point shared by the success path, the cancel path and every error
        ' handler.
        Exit Sub
    End Sub

#End Region
End Class
