Imports Excel = Microsoft.Office.Interop.Excel
#Disable Warning BC42016 ' Implizite Konvertierung von "Integer" in "Char". Option Strict Off erforderlich.

Partial Public Class Liste
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Exports TabelleListe to a new Excel workbook. Only columns whose setting is 1 are written,
    ''' each with a fixed width. Row 1 is bold, and every cell is text and centred. The workbook is
    ''' saved to the path chosen in SaveFileDialog, and the user is offered to open it. Failures
    ''' jump to one of three labels, each of which shows a message, closes the workbook, quits Excel
    ''' and ends at 2900.
    ''' </summary>
    Private Sub Menü_ExcelAuswahl_Click(sender As Object, e As EventArgs) Handles ExcelAuswahlToolStripMenuItem.Click
        Dim WorkBook As Excel.Workbook

        TabelleListe_Cell_EndEdit()


        ' Excel failing to start lands at 2000 as well.
        On Error GoTo 2000
        Dim xlApp As New Excel.Application 'Excel starten
        ' A grid with a single row is treated as empty, and the export stops before the save
        ' dialog.
        If TabelleListe.RowCount = 1 Then 'Wenn keine Zeilen, dann Kein Export möglich
            Leere_Liste()
            xlApp.Quit()
            GoTo 2900 'Abbruch
        End If

        'Meldung Excelversion
        ExcelversionErmitteln()

        ' If the dialog is cancelled, the code goes straight to the end and no file is written.
        If SaveFileDialog.ShowDialog() = DialogResult.OK Then 'Ablageort?

            SaveDialogPfadUndDateiname() 'SaveDialog Pfad und Dateinamen auswerten

            ExcelArbeitsblattErstellen() 'Neue Arbeitsmappe erstellen
            WorkBook = xlApp.Workbooks.Add

            'Anzahl gebrauchter Variablen
            Code_Rechner.ErstellungExcel.Label1.Text = "Definiere Variablen..."
            ' Progress only rises, from 20 to 93 while building and 100 at the end, on the
            ' ErstellungExcel form.
            Code_Rechner.ErstellungExcel.ProgressBar1.Value = 20
            Dim xlSheet As Excel.Worksheet
            ' Z_Anzahl is the last sheet row, since grid rows 0 to RowCount-1 go to sheet rows 1
            ' to RowCount.
            Dim Z_Anzahl As Integer = TabelleListe.RowCount
            Dim V_Anzahl As Integer = 0

            ' V_Anzahl must equal the number of blocks below that write, or the bold and text
            ' ranges end before or after the data. Each flag is read as 1 = on, 0 = off. A flag
            ' with any other value neither writes nor advances ZA2, which shifts all later blocks
            ' by one grid column.
            If My.Settings.Lfd = 1 Then V_Anzahl += 1
            If My.Settings.Nr = 1 Then V_Anzahl += 1
            If My.Settings.Name = 1 Then V_Anzahl += 1
            If My.Settings.PinX = 1 Then V_Anzahl += 1
            If My.Settings.Hex10 = 1 Then V_Anzahl += 1
            If My.Settings.IK3_10 = 1 Then V_Anzahl += 1
            If My.Settings.IK3 = 1 Then V_Anzahl += 1
            If My.Settings.IK2_10 = 1 Then V_Anzahl += 1
            If My.Settings.IK2 = 1 Then V_Anzahl += 1
            If My.Settings.ZK_16 = 1 Then V_Anzahl += 1
            If My.Settings.ZK = 1 Then V_Anzahl += 1
            If My.Settings.ZXUA = 1 Then V_Anzahl += 1
            If My.Settings.SV_SI = 1 Then V_Anzahl += 1
            If My.Settings.Hex8 = 1 Then V_Anzahl += 1
            If My.Settings.HTS = 1 Then V_Anzahl += 1
            If My.Settings.Dorma = 1 Then V_Anzahl += 1
            If My.Settings.W34 = 1 Then V_Anzahl += 1
            If My.Settings.W32 = 1 Then V_Anzahl += 1
            If My.Settings.W26 = 1 Then V_Anzahl += 1
            If My.Settings.TM = 1 Then V_Anzahl += 1
            If My.Settings.ISMC = 1 Then V_Anzahl += 1
            If My.Settings.MSBMC = 1 Then V_Anzahl += 1
            If My.Settings.LSBMC = 1 Then V_Anzahl += 1
            If My.Settings.ISMD = 1 Then V_Anzahl += 1
            If My.Settings.MSBMD = 1 Then V_Anzahl += 1
            If My.Settings.LSBMD = 1 Then V_Anzahl += 1

            'Bereiche für Kopfzeile und alle Zeilen festlegen
            Code_Rechner.ErstellungExcel.Label1.Text = "Konvertiere Variablen..."
            Code_Rechner.ErstellungExcel.ProgressBar1.Value = 25
            Dim Spaltenname As String = ConvertToLetter(V_Anzahl)
            Dim Name_Spalten As String = "A1:" & Spaltenname & "1"
            ' For example, if ConvertToLetter gives "E" and the grid has 10 rows, the header range
            ' is "A1:E1" and the whole range is "A1:E10".
            Dim Name_Spalten_Z As String = "A1:" & Spaltenname & Z_Anzahl
            Code_Rechner.ErstellungExcel.Label1.Text = "Generiere Arbeitsblatt..."
            Code_Rechner.ErstellungExcel.ProgressBar1.Value = 30
            xlSheet = CType(WorkBook.Worksheets(1), Excel.Worksheet)
            Code_Rechner.ErstellungExcel.ProgressBar1.Value = 44
            ' Only row 1 is bold, and it holds grid row 0.
            xlSheet.Range(Name_Spalten).Font.Bold = True
            Code_Rechner.ErstellungExcel.ProgressBar1.Value = 57
            ' The text format "@" is set before any value is written, so Excel keeps each code
            ' string as typed, with leading zeros and long digit strings left intact instead of
            ' turned into numbers. Applying it after filling would not restore values Excel had
            ' already converted.
            xlSheet.Range(Name_Spalten_Z).NumberFormat = "@"
            xlSheet.Range(Name_Spalten_Z).VerticalAlignment = Excel.XlVAlign.xlVAlignCenter
            Code_Rechner.ErstellungExcel.ProgressBar1.Value = 71
            xlSheet.Range(Name_Spalten_Z).HorizontalAlignment = Excel.XlVAlign.xlVAlignCenter

            Code_Rechner.ErstellungExcel.Label1.Text = "Fülle Arbeitsblatt..."
            Code_Rechner.ErstellungExcel.ProgressBar1.Value = 84
            Dim Spaltenindex As Integer = 0 'Spaltenindex der vorhandenen Zellen

            'Abweichende benötigte Spalten und Reihenfolge
            ' ZA2 is the grid column being read. The blocks below follow the grid's column order,
            ' Lfd first and LSBMD last, so moving, adding or removing a block shifts every later
            ' column unless the grid changes the same way.
            Dim ZA As Integer = 0
            Dim ZA2 As Integer = 0
            ' 0-based sheet column of the next written block; Cells.Item gets it +1.
            Dim SchreibIndex As Integer = 0
            Dim Zelle_akt As String
            'Ausgewählte Spalten und in gewünschter Reihenfolge kopieren
            'mit Vorgaben aus gesetzten Import-Check-Feldern unter Einstellungen
            'Lfd
            If My.Settings.Lfd = 1 Then
                ' Spaltenindex 0 gives Chr(65) = "A", so the first written column is "A1". There
                ' are 26 flags, so at most 26 columns are written, which ends at "Z", and a single
                ' letter always suffices.
                Zelle_akt = Chr(Spaltenindex + 65) & 1
                ' The width is set through the row-1 cell but applies to the whole column,
                ' measured in characters of the standard font.
                xlSheet.Range(Zelle_akt).ColumnWidth = 6
                For ZA = 0 To TabelleListe.RowCount - 1 'Aktuelle Zeile
                    ' DataGridView.Item takes the column first and the row second, so ZA2 picks
                    ' the grid column and ZA the grid row. Excel's Cells.Item takes the row first
                    ' and counts from 1, hence the +1 on both. Grid row 0 lands in sheet row 1,
                    ' the row made bold as the header.
                    xlSheet.Cells.Item(ZA + 1, SchreibIndex + 1) = TabelleListe.Item(ZA2, ZA).Value.ToString
                Next
                ' SchreibIndex and Spaltenindex rise together and only for written columns, so the
                ' letter and the 1-based sheet column always match. For example, the third written
                ' column is "C" and Cells column 3.
                SchreibIndex += 1
                ZA2 += 1
                Spaltenindex += 1
            End If
            'Ansonsten Spalte sowieso überspringen und Index weiterzählen 
            If My.Settings.Lfd = 0 Then
                ' ZA2 advances even when this column is switched off, so the n-th block always
                ' reads grid column n. SchreibIndex and Spaltenindex stay put, so the next written
                ' column closes the gap in the sheet. Without this, every later block would read
                ' its left neighbour's data.
                SchreibIndex += 0 : ZA2 += 1 : Spaltenindex += 0
            End If
            'Nr
            'Ausgewählte Spalten und in gewünschter Reihenfolge kopieren
            'mit Vorgaben aus gesetzten Import-Check-Feldern unter Einstellungen
            If My.Settings.Nr = 1 Then
                Zelle_akt = Chr(Spaltenindex + 65) & 1
                xlSheet.Range(Zelle_akt).ColumnWidth = 6
                For ZA = 0 To TabelleListe.RowCount - 1 'Aktuelle Zeile
                    xlSheet.Cells.Item(ZA + 1, SchreibIndex + 1) = TabelleListe.Item(ZA2, ZA).Value.ToString
                Next
                SchreibIndex += 1
                ZA2 += 1
                Spaltenindex += 1
            End If
            'Ansonsten Spalte sowieso überspringen und Index weiterzählen 
            If My.Settings.Nr = 0 Then
                SchreibIndex += 0 : ZA2 += 1 : Spaltenindex += 0
            End If
            'Name
            'Ausgewählte Spalten und in gewünschter Reihenfolge kopieren
            'mit Vorgaben aus gesetzten Import-Check-Feldern unter Einstellungen
            If My.Settings.Name = 1 Then
                Zelle_akt = Chr(Spaltenindex + 65) & 1
                xlSheet.Range(Zelle_akt).ColumnWidth = 24
                For ZA = 0 To TabelleListe.RowCount - 1 'Aktuelle Zeile
                    xlSheet.Cells.Item(ZA + 1, SchreibIndex + 1) = TabelleListe.Item(ZA2, ZA).Value.ToString
                Next
                SchreibIndex += 1
                ZA2 += 1
                Spaltenindex += 1
            End If
            'Ansonsten Spalte sowieso überspringen und Index weiterzählen 
            If My.Settings.Name = 0 Then
                SchreibIndex += 0 : ZA2 += 1 : Spaltenindex += 0
            End If
            'Pin-X-Bezifferung
            'Ausgewählte Spalten und in gewünschter Reihenfolge kopieren
            'mit Vorgaben aus gesetzten Import-Check-Feldern unter Einstellungen
            If My.Settings.PinX = 1 Then
                Zelle_akt = Chr(Spaltenindex + 65) & 1
                xlSheet.Range(Zelle_akt).ColumnWidth = 12
                For ZA = 0 To TabelleListe.RowCount - 1 'Aktuelle Zeile
                    xlSheet.Cells.Item(ZA + 1, SchreibIndex + 1) = TabelleListe.Item(ZA2, ZA).Value.ToString
                Next
                SchreibIndex += 1
                ZA2 += 1
                Spaltenindex += 1
            End If
            'Ansonsten Spalte sowieso überspringen und Index weiterzählen 
            If My.Settings.PinX = 0 Then
                SchreibIndex += 0 : ZA2 += 1 : Spaltenindex += 0
            End If
            'Hex 10Bit
            'Ausgewählte Spalten und in gewünschter Reihenfolge kopieren
            'mit Vorgaben aus gesetzten Import-Check-Feldern unter Einstellungen
            If My.Settings.Hex10 = 1 Then
                Zelle_akt = Chr(Spaltenindex + 65) & 1
                xlSheet.Range(Zelle_akt).ColumnWidth = 13
                For ZA = 0 To TabelleListe.RowCount - 1 'Aktuelle Zeile
                    xlSheet.Cells.Item(ZA + 1, SchreibIndex + 1) = TabelleListe.Item(ZA2, ZA).Value.ToString
                Next
                SchreibIndex += 1
                ZA2 += 1
                Spaltenindex += 1
            End If
            'Ansonsten Spalte sowieso überspringen und Index weiterzählen 
            If My.Settings.Hex10 = 0 Then
                SchreibIndex += 0 : ZA2 += 1 : Spaltenindex += 0
            End If
            'IK3 (10-bit)
            'Ausgewählte Spalten und in gewünschter Reihenfolge kopieren
            'mit Vorgaben aus gesetzten Import-Check-Feldern unter Einstellungen
            If My.Settings.IK3_10 = 1 Then
                Zelle_akt = Chr(Spaltenindex + 65) & 1
                xlSheet.Range(Zelle_akt).ColumnWidth = 13
                For ZA = 0 To TabelleListe.RowCount - 1 'Aktuelle Zeile
                    xlSheet.Cells.Item(ZA + 1, SchreibIndex + 1) = TabelleListe.Item(ZA2, ZA).Value.ToString
                Next
                SchreibIndex += 1
                ZA2 += 1
                Spaltenindex += 1
            End If
            'Ansonsten Spalte sowieso überspringen und Index weiterzählen 
            If My.Settings.IK3_10 = 0 Then
                SchreibIndex += 0 : ZA2 += 1 : Spaltenindex += 0
            End If
            'IK3 12-bit
            'Ausgewählte Spalten und in gewünschter Reihenfolge kopieren
            'mit Vorgaben aus gesetzten Import-Check-Feldern unter Einstellungen
            If My.Settings.IK3 = 1 Then
                Zelle_akt = Chr(Spaltenindex + 65) & 1
                xlSheet.Range(Zelle_akt).ColumnWidth = 17
                For ZA = 0 To TabelleListe.RowCount - 1 'Aktuelle Zeile
                    xlSheet.Cells.Item(ZA + 1, SchreibIndex + 1) = TabelleListe.Item(ZA2, ZA).Value.ToString
                Next
                SchreibIndex += 1
                ZA2 += 1
                Spaltenindex += 1
            End If
            'Ansonsten Spalte sowieso überspringen und Index weiterzählen 
            If My.Settings.IK3 = 0 Then
                SchreibIndex += 0 : ZA2 += 1 : Spaltenindex += 0
            End If
            'IK2 (10-bit)
            'Ausgewählte Spalten und in gewünschter Reihenfolge kopieren
            'mit Vorgaben aus gesetzten Import-Check-Feldern unter Einstellungen
            If My.Settings.IK2_10 = 1 Then
                Zelle_akt = Chr(Spaltenindex + 65) & 1
                xlSheet.Range(Zelle_akt).ColumnWidth = 13
                For ZA = 0 To TabelleListe.RowCount - 1 'Aktuelle Zeile
                    xlSheet.Cells.Item(ZA + 1, SchreibIndex + 1) = TabelleListe.Item(ZA2, ZA).Value.ToString
                Next
                SchreibIndex += 1
                ZA2 += 1
                Spaltenindex += 1
            End If
            'Ansonsten Spalte sowieso überspringen und Index weiterzählen 
            If My.Settings.IK2_10 = 0 Then
                SchreibIndex += 0 : ZA2 += 1 : Spaltenindex += 0
            End If
            'IK2 (12-bit)
            'Ausgewählte Spalten und in gewünschter Reihenfolge kopieren
            'mit Vorgaben aus gesetzten Import-Check-Feldern unter Einstellungen
            If My.Settings.IK2 = 1 Then
                Zelle_akt = Chr(Spaltenindex + 65) & 1
                xlSheet.Range(Zelle_akt).ColumnWidth = 17
                For ZA = 0 To TabelleListe.RowCount - 1 'Aktuelle Zeile
                    xlSheet.Cells.Item(ZA + 1, SchreibIndex + 1) = TabelleListe.Item(ZA2, ZA).Value.ToString
                Next
                SchreibIndex += 1
                ZA2 += 1
                Spaltenindex += 1
            End If
            'Ansonsten Spalte sowieso überspringen und Index weiterzählen 
            If My.Settings.IK2 = 0 Then
                SchreibIndex += 0 : ZA2 += 1 : Spaltenindex += 0
            End If
            'ZK (16-bit)
            'Ausgewählte Spalten und in gewünschter Reihenfolge kopieren
            'mit Vorgaben aus gesetzten Import-Check-Feldern unter Einstellungen
            If My.Settings.ZK_16 = 1 Then
                Zelle_akt = Chr(Spaltenindex + 65) & 1
                xlSheet.Range(Zelle_akt).ColumnWidth = 22
                For ZA = 0 To TabelleListe.RowCount - 1 'Aktuelle Zeile
                    xlSheet.Cells.Item(ZA + 1, SchreibIndex + 1) = TabelleListe.Item(ZA2, ZA).Value.ToString
                Next
                SchreibIndex += 1
                ZA2 += 1
                Spaltenindex += 1
            End If
            'Ansonsten Spalte sowieso überspringen und Index weiterzählen 
            If My.Settings.ZK_16 = 0 Then
                SchreibIndex += 0 : ZA2 += 1 : Spaltenindex += 0
            End If
            'ZK (24-bit)
            'Ausgewählte Spalten und in gewünschter Reihenfolge kopieren
            'mit Vorgaben aus gesetzten Import-Check-Feldern unter Einstellungen
            If My.Settings.ZK = 1 Then
                Zelle_akt = Chr(Spaltenindex + 65) & 1
                xlSheet.Range(Zelle_akt).ColumnWidth = 26
                For ZA = 0 To TabelleListe.RowCount - 1 'Aktuelle Zeile
                    xlSheet.Cells.Item(ZA + 1, SchreibIndex + 1) = TabelleListe.Item(ZA2, ZA).Value.ToString
                Next
                SchreibIndex += 1
                ZA2 += 1
                Spaltenindex += 1
            End If
            'Ansonsten Spalte sowieso überspringen und Index weiterzählen 
            If My.Settings.ZK = 0 Then
                SchreibIndex += 0 : ZA2 += 1 : Spaltenindex += 0
            End If
            'ZXUA
            'Ausgewählte Spalten und in gewünschter Reihenfolge kopieren
            'mit Vorgaben aus gesetzten Import-Check-Feldern unter Einstellungen
            If My.Settings.ZXUA = 1 Then
                Zelle_akt = Chr(Spaltenindex + 65) & 1
                xlSheet.Range(Zelle_akt).ColumnWidth = 13
                For ZA = 0 To TabelleListe.RowCount - 1 'Aktuelle Zeile
                    xlSheet.Cells.Item(ZA + 1, SchreibIndex + 1) = TabelleListe.Item(ZA2, ZA).Value.ToString
                Next
                SchreibIndex += 1
                ZA2 += 1
                Spaltenindex += 1
            End If
            'Ansonsten Spalte sowieso überspringen und Index weiterzählen 
            If My.Settings.ZXUA = 0 Then
                SchreibIndex += 0 : ZA2 += 1 : Spaltenindex += 0
            End If
            'SV-SI 
            'Ausgewählte Spalten und in gewünschter Reihenfolge kopieren
            'mit Vorgaben aus gesetzten Import-Check-Feldern unter Einstellungen
            If My.Settings.SV_SI = 1 Then
                Zelle_akt = Chr(Spaltenindex + 65) & 1
                xlSheet.Range(Zelle_akt).ColumnWidth = 14
                For ZA = 0 To TabelleListe.RowCount - 1 'Aktuelle Zeile
                    xlSheet.Cells.Item(ZA + 1, SchreibIndex + 1) = TabelleListe.Item(ZA2, ZA).Value.ToString
                Next
                SchreibIndex += 1
                ZA2 += 1
                Spaltenindex += 1
            End If
            'Ansonsten Spalte sowieso überspringen und Index weiterzählen 
            If My.Settings.SV_SI = 0 Then
                SchreibIndex += 0 : ZA2 += 1 : Spaltenindex += 0
            End If
            'Hex 8Bit
            'Ausgewählte Spalten und in gewünschter Reihenfolge kopieren
            'mit Vorgaben aus gesetzten Import-Check-Feldern unter Einstellungen
            If My.Settings.Hex8 = 1 Then
                Zelle_akt = Chr(Spaltenindex + 65) & 1
                xlSheet.Range(Zelle_akt).ColumnWidth = 11
                For ZA = 0 To TabelleListe.RowCount - 1 'Aktuelle Zeile
                    xlSheet.Cells.Item(ZA + 1, SchreibIndex + 1) = TabelleListe.Item(ZA2, ZA).Value.ToString
                Next
                SchreibIndex += 1
                ZA2 += 1
                Spaltenindex += 1
            End If
            'Ansonsten Spalte sowieso überspringen und Index weiterzählen 
            If My.Settings.Hex8 = 0 Then
                SchreibIndex += 0 : ZA2 += 1 : Spaltenindex += 0
            End If
            'HTS
            'Ausgewählte Spalten und in gewünschter Reihenfolge kopieren
            'mit Vorgaben aus gesetzten Import-Check-Feldern unter Einstellungen
            If My.Settings.HTS = 1 Then
                Zelle_akt = Chr(Spaltenindex + 65) & 1
                xlSheet.Range(Zelle_akt).ColumnWidth = 11
                For ZA = 0 To TabelleListe.RowCount - 1 'Aktuelle Zeile
                    xlSheet.Cells.Item(ZA + 1, SchreibIndex + 1) = TabelleListe.Item(ZA2, ZA).Value.ToString
                Next
                SchreibIndex += 1
                ZA2 += 1
                Spaltenindex += 1
            End If
            'Ansonsten Spalte sowieso überspringen und Index weiterzählen 
            If My.Settings.HTS = 0 Then
                SchreibIndex += 0 : ZA2 += 1 : Spaltenindex += 0
            End If
            'Dorma
            'Ausgewählte Spalten und in gewünschter Reihenfolge kopieren
            'mit Vorgaben aus gesetzten Import-Check-Feldern unter Einstellungen
            If My.Settings.Dorma = 1 Then
                Zelle_akt = Chr(Spaltenindex + 65) & 1
                xlSheet.Range(Zelle_akt).ColumnWidth = 12
                For ZA = 0 To TabelleListe.RowCount - 1 'Aktuelle Zeile
                    xlSheet.Cells.Item(ZA + 1, SchreibIndex + 1) = TabelleListe.Item(ZA2, ZA).Value.ToString
                Next
                SchreibIndex += 1
                ZA2 += 1
                Spaltenindex += 1
            End If
            'Ansonsten Spalte sowieso überspringen und Index weiterzählen 
            If My.Settings.Dorma = 0 Then
                SchreibIndex += 0 : ZA2 += 1 : Spaltenindex += 0
            End If
            'Weinmann 34-bit
            'Ausgewählte Spalten und in gewünschter Reihenfolge kopieren
            'mit Vorgaben aus gesetzten Import-Check-Feldern unter Einstellungen
            If My.Settings.W34 = 1 Then
                Zelle_akt = Chr(Spaltenindex + 65) & 1
                xlSheet.Range(Zelle_akt).ColumnWidth = 13
                For ZA = 0 To TabelleListe.RowCount - 1 'Aktuelle Zeile
                    xlSheet.Cells.Item(ZA + 1, SchreibIndex + 1) = TabelleListe.Item(ZA2, ZA).Value.ToString
                Next
                SchreibIndex += 1
                ZA2 += 1
                Spaltenindex += 1
            End If
            'Ansonsten Spalte sowieso überspringen und Index weiterzählen 
            If My.Settings.W34 = 0 Then
                SchreibIndex += 0 : ZA2 += 1 : Spaltenindex += 0
            End If
            'Weinmann 32-bit
            'Ausgewählte Spalten und in gewünschter Reihenfolge kopieren
            'mit Vorgaben aus gesetzten Import-Check-Feldern unter Einstellungen
            If My.Settings.W32 = 1 Then
                Zelle_akt = Chr(Spaltenindex + 65) & 1
                xlSheet.Range(Zelle_akt).ColumnWidth = 13
                For ZA = 0 To TabelleListe.RowCount - 1 'Aktuelle Zeile
                    xlSheet.Cells.Item(ZA + 1, SchreibIndex + 1) = TabelleListe.Item(ZA2, ZA).Value.ToString
                Next
                SchreibIndex += 1
                ZA2 += 1
                Spaltenindex += 1
            End If
            'Ansonsten Spalte sowieso überspringen und Index weiterzählen 
            If My.Settings.W32 = 0 Then
                SchreibIndex += 0 : ZA2 += 1 : Spaltenindex += 0
            End If
            'Weinmann 26-bit
            'Ausgewählte Spalten und in gewünschter Reihenfolge kopieren
            'mit Vorgaben aus gesetzten Import-Check-Feldern unter Einstellungen
            If My.Settings.W26 = 1 Then
                Zelle_akt = Chr(Spaltenindex + 65) & 1
                xlSheet.Range(Zelle_akt).ColumnWidth = 12
                For ZA = 0 To TabelleListe.RowCount - 1 'Aktuelle Zeile
                    xlSheet.Cells.Item(ZA + 1, SchreibIndex + 1) = TabelleListe.Item(ZA2, ZA).Value.ToString
                Next
                SchreibIndex += 1
                ZA2 += 1
                Spaltenindex += 1
            End If
            'Ansonsten Spalte sowieso überspringen und Index weiterzählen 
            If My.Settings.W26 = 0 Then
                SchreibIndex += 0 : ZA2 += 1 : Spaltenindex += 0
            End If
            'TM
            'Ausgewählte Spalten und in gewünschter Reihenfolge kopieren
            'mit Vorgaben aus gesetzten Import-Check-Feldern unter Einstellungen
            If My.Settings.TM = 1 Then
                Zelle_akt = Chr(Spaltenindex + 65) & 1
                xlSheet.Range(Zelle_akt).ColumnWidth = 12
                For ZA = 0 To TabelleListe.RowCount - 1 'Aktuelle Zeile
                    xlSheet.Cells.Item(ZA + 1, SchreibIndex + 1) = TabelleListe.Item(ZA2, ZA).Value.ToString
                Next
                SchreibIndex += 1
                ZA2 += 1
                Spaltenindex += 1
            End If
            'Ansonsten Spalte sowieso überspringen und Index weiterzählen 
            If My.Settings.TM = 0 Then
                SchreibIndex += 0 : ZA2 += 1 : Spaltenindex += 0
            End If
            'ISMC
            'Ausgewählte Spalten und in gewünschter Reihenfolge kopieren
            'mit Vorgaben aus gesetzten Import-Check-Feldern unter Einstellungen
            If My.Settings.ISMC = 1 Then
                Zelle_akt = Chr(Spaltenindex + 65) & 1
                xlSheet.Range(Zelle_akt).ColumnWidth = 17
                For ZA = 0 To TabelleListe.RowCount - 1 'Aktuelle Zeile
                    xlSheet.Cells.Item(ZA + 1, SchreibIndex + 1) = TabelleListe.Item(ZA2, ZA).Value.ToString
                Next
                SchreibIndex += 1
                ZA2 += 1
                Spaltenindex += 1
            End If
            'Ansonsten Spalte sowieso überspringen und Index weiterzählen 
            If My.Settings.ISMC = 0 Then
                SchreibIndex += 0 : ZA2 += 1 : Spaltenindex += 0
            End If
            'MSBMC
            'Ausgewählte Spalten und in gewünschter Reihenfolge kopieren
            'mit Vorgaben aus gesetzten Import-Check-Feldern unter Einstellungen
            If My.Settings.MSBMC = 1 Then
                Zelle_akt = Chr(Spaltenindex + 65) & 1
                xlSheet.Range(Zelle_akt).ColumnWidth = 11
                For ZA = 0 To TabelleListe.RowCount - 1 'Aktuelle Zeile
                    xlSheet.Cells.Item(ZA + 1, SchreibIndex + 1) = TabelleListe.Item(ZA2, ZA).Value.ToString
                Next
                SchreibIndex += 1
                ZA2 += 1
                Spaltenindex += 1
            End If
            'Ansonsten Spalte sowieso überspringen und Index weiterzählen 
            If My.Settings.MSBMC = 0 Then
                SchreibIndex += 0 : ZA2 += 1 : Spaltenindex += 0
            End If
            'LSBMC
            'Ausgewählte Spalten und in gewünschter Reihenfolge kopieren
            'mit Vorgaben aus gesetzten Import-Check-Feldern unter Einstellungen
            If My.Settings.LSBMC = 1 Then
                Zelle_akt = Chr(Spaltenindex + 65) & 1
                xlSheet.Range(Zelle_akt).ColumnWidth = 11
                For ZA = 0 To TabelleListe.RowCount - 1 'Aktuelle Zeile
                    xlSheet.Cells.Item(ZA + 1, SchreibIndex + 1) = TabelleListe.Item(ZA2, ZA).Value.ToString
                Next
                SchreibIndex += 1
                ZA2 += 1
                Spaltenindex += 1
            End If
            'Ansonsten Spalte sowieso überspringen und Index weiterzählen 
            If My.Settings.LSBMC = 0 Then
                SchreibIndex += 0 : ZA2 += 1 : Spaltenindex += 0
            End If
            'ISMD
            'Ausgewählte Spalten und in gewünschter Reihenfolge kopieren
            'mit Vorgaben aus gesetzten Import-Check-Feldern unter Einstellungen
            If My.Settings.ISMD = 1 Then
                Zelle_akt = Chr(Spaltenindex + 65) & 1
                xlSheet.Range(Zelle_akt).ColumnWidth = 22
                For ZA = 0 To TabelleListe.RowCount - 1 'Aktuelle Zeile
                    xlSheet.Cells.Item(ZA + 1, SchreibIndex + 1) = TabelleListe.Item(ZA2, ZA).Value.ToString
                Next
                SchreibIndex += 1
                ZA2 += 1
                Spaltenindex += 1
            End If
            'Ansonsten Spalte sowieso überspringen und Index weiterzählen 
            If My.Settings.ISMD = 0 Then
                SchreibIndex += 0 : ZA2 += 1 : Spaltenindex += 0
            End If
            'MSBMD
            'Ausgewählte Spalten und in gewünschter Reihenfolge kopieren
            'mit Vorgaben aus gesetzten Import-Check-Feldern unter Einstellungen
            If My.Settings.MSBMD = 1 Then
                Zelle_akt = Chr(Spaltenindex + 65) & 1
                xlSheet.Range(Zelle_akt).ColumnWidth = 18
                For ZA = 0 To TabelleListe.RowCount - 1 'Aktuelle Zeile
                    xlSheet.Cells.Item(ZA + 1, SchreibIndex + 1) = TabelleListe.Item(ZA2, ZA).Value.ToString
                Next
                SchreibIndex += 1
                ZA2 += 1
                Spaltenindex += 1
            End If
            'Ansonsten Spalte sowieso überspringen und Index weiterzählen 
            If My.Settings.MSBMD = 0 Then
                SchreibIndex += 0 : ZA2 += 1 : Spaltenindex += 0
            End If
            'LSBMD
            'Ausgewählte Spalten und in gewünschter Reihenfolge kopieren
            'mit Vorgaben aus gesetzten Import-Check-Feldern unter Einstellungen
            If My.Settings.LSBMD = 1 Then
                Zelle_akt = Chr(Spaltenindex + 65) & 1
                xlSheet.Range(Zelle_akt).ColumnWidth = 18
                For ZA = 0 To TabelleListe.RowCount - 1 'Aktuelle Zeile
                    xlSheet.Cells.Item(ZA + 1, SchreibIndex + 1) = TabelleListe.Item(ZA2, ZA).Value.ToString
                Next
                SchreibIndex += 1
                ZA2 += 1
                Spaltenindex += 1
            End If
            'Ansonsten Spalte sowieso überspringen und Index weiterzählen 
            If My.Settings.LSBMD = 0 Then
                SchreibIndex += 0 : ZA2 += 1 : Spaltenindex += 0
            End If


            Code_Rechner.ErstellungExcel.Label1.Text = "Speichere Datei..."
            Code_Rechner.ErstellungExcel.ProgressBar1.Value = 93

            ' From here on, any failure jumps to 2100, the save message, instead of the general
            ' message at 2000. This also covers Close and Quit below.
            On Error GoTo 2100
            ' The same FileDir & Trenner & FileName path is used for saving, for the success
            ' message and for opening the file, so all three must stay in step.
            WorkBook.SaveAs(FileDir & Trenner & FileName.ToString) 'Datei abspeichern

            WorkBook.Close()
            xlApp.UserControl = True
            xlApp.Quit() 'Schließt Excel ohne Abfrage
            ' Both are closed now, so a handler below does not close them again.
            WorkBook = Nothing : xlApp = Nothing
            Code_Rechner.ErstellungExcel.ProgressBar1.Value = 100
            Code_Rechner.ErstellungExcel.Close()

            Code_Rechner.CodeRechner.Meldung = "Erfolgreich exportiert nach: " & FileDir & Trenner & FileName.ToString & vbCr & vbCr & "Möchten Sie die eben erzeugte Datei öffnen?"
            Code_Rechner.CodeRechner.Titel = "Export komplett"
            Code_Rechner.CodeRechner.Typ = vbYesNo + vbQuestion
            Code_Rechner.CodeRechner.Msg_Box()
            Select Case Code_Rechner.CodeRechner.Schaltfläche
                ' Any other answer than vbYes ends without opening the file.
                Case Is = vbYes 'Ja
                    ' Only the open attempt goes to 2200, so a failure here gives the preview
                    ' message, not the save message.
                    On Error GoTo 2200
                    System.Diagnostics.Process.Start(FileDir & Trenner & FileName.ToString)
            End Select


        Else : xlApp.Quit() : GoTo 2900 'Abbruch
        End If
        ' Skips the error handlers once the export has finished or the user has answered.
        GoTo 2900 'Programmende

2000:    'Error
        ' The progress form is closed first in every handler, the same as on success.
        Code_Rechner.ErstellungExcel.Close()

        Code_Rechner.CodeRechner.Meldung = "Unbekander Fehler!" & vbCr & "Möglicherweise kein Microsoft Excel installiert," & vbCr & "Installiertes Office oder Excel erforderlich!"
        Code_Rechner.CodeRechner.Typ = vbCritical
        Code_Rechner.CodeRechner.Titel = "Fehler!"
        Code_Rechner.CodeRechner.Msg_Box()
        If WorkBook IsNot Nothing Then WorkBook.Close()
        If xlApp IsNot Nothing Then xlApp.UserControl = True
        If xlApp IsNot Nothing Then xlApp.Quit() 'Schließt Excel ohne Abfrage
        ' Each handler ends by jumping to 2900 so it never falls through into the next handler.
        GoTo 2900
2100:    'Error
        Code_Rechner.ErstellungExcel.Close()
        ' The main form is moved behind other windows before the message, so an Excel prompt the
        ' message refers to is not covered by it.
        Code_Rechner.CodeRechner.SendToBack()
        Code_Rechner.CodeRechner.Meldung = "Abruch durch Benutzer, keine Administratorrechte oder nicht erlaubte Sonderzeichen im Dateiname!" & vbCr & vbCr & "(Datei schon geöffnet oder Systemordner (C:\) anstelle von " & vbCr & "Eigene Dateien od. Desktop als Speicherpfad ausgewählt?)" & vbCr & vbCr & "Hinweis:" & vbCr & "Bei Abbruch eines Überschreibens einer vorandenen Datei versucht Excel nachfolgend trotzdem zu speichern. Da das Infofenster nicht in der Taskleiste angezeigt wird und der Coderechner dieses überdecken kann und solange auch nicht reagiert, werden jetzt alle Fenster kurz minimiert. Sollte die Speicherabfrage nicht auffindbar sein, weitere Fenster minimieren oder Excel über den Taskmanager beenden."
        Code_Rechner.CodeRechner.Typ = vbCritical
        Code_Rechner.CodeRechner.Titel = "Fehler!"
        Code_Rechner.CodeRechner.Msg_Box()
        ' Both windows are minimized while the workbook is closed and Excel quits, as the message
        ' has just told the user, and set back to Normal afterwards.
        WindowState = FormWindowState.Minimized
        Code_Rechner.CodeRechner.WindowState = FormWindowState.Minimized
        If WorkBook IsNot Nothing Then WorkBook.Close()
        If xlApp IsNot Nothing Then xlApp.UserControl = True
        If xlApp IsNot Nothing Then xlApp.Quit() 'Schließt Excel ohne Abfrage
        WindowState = FormWindowState.Normal
        Code_Rechner.CodeRechner.WindowState = FormWindowState.Normal
        GoTo 2900
2200:    'Error
        Code_Rechner.ErstellungExcel.Close()

        Code_Rechner.CodeRechner.Meldung = "Exceltabelle konnte nicht zur Vorschau geöffnet werden!"
        Code_Rechner.CodeRechner.Typ = vbCritical
        Code_Rechner.CodeRechner.Titel = "Fehler!"
        Code_Rechner.CodeRechner.Msg_Box()
        If WorkBook IsNot Nothing Then WorkBook.Close()
        If xlApp IsNot Nothing Then xlApp.UserControl = True
        If xlApp IsNot Nothing Then xlApp.Quit() 'Schließt Excel ohne Abfrage
        GoTo 2900
2900:    'Programmende

    End Sub

End Class
#Enable Warning BC42016 ' Implizite Konvertierung von "Integer" in "Char". Option Strict Off erforderlich.
