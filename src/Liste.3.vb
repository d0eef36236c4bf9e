Option Explicit On
Option Strict On
Imports System.IO.File

Partial Public Class Liste
    Inherits System.Windows.Forms.Form

    Private Sub ExcelversionErmitteln()
        'Ermittlung der installierten Excel-Version. (Message-Box zur Signalisation
        'der aktuell unbekannten Fehlersituation, falls kein Excel installiert sein sollte.)
        On Error GoTo L0
        'Voreinstellung des Dateinamens
        FileName = "Datenträgerliste"
        'Voreinstellung des Directorys
        SaveFileDialog.DefaultExt = ""
        SaveFileDialog.InitialDirectory = System.Environment.GetFolderPath(Environment.SpecialFolder.DesktopDirectory)
        SaveFileDialog.FileName = FileName
        If Not CodeRechner.xlIsInst Then
            ' Without an installed Excel the same fallback is used as for a runtime error: a
            ' notice, then the .xlsx filter.
            GoTo L0
        Else
            'Dateiformat filtern nach Version.
            If CodeRechner.xlVerDec < 12 Then
                SaveFileDialog.Filter = "*.xls|*.xls"
            Else
                SaveFileDialog.Filter = "*.xlsx|*.xlsx"
            End If
            ' Skips the error block so that the version-based filter is kept.
            GoTo L1
        End If
L0: '1000:
        CodeRechner.Meldung = "Unbekander Fehler!" & ControlChars.Cr & "Möglicherweise kein Microsoft Excel installiert," & ControlChars.Cr & "Versuche jetzt trotzdem im Open XML Format zu speichern."
        CodeRechner.Typ = vbCritical
        CodeRechner.Titel = "Fehler!"
        CodeRechner.Msg_Box()
        SaveFileDialog.Filter = "*.xlsx|*.xlsx"
L1: '2000:
    End Sub
    Private Sub SaveDialogPfadUndDateiname() 'Zuweisung des Directorys und Dateinames aus der Benutzer-Eingabe

        ' This must run after the dialog holds a chosen path. The FileInfo constructor throws on
        ' an empty FileName.
        Dim retr As New System.IO.FileInfo(SaveFileDialog.FileName)

        SaveFileDialog.InitialDirectory = retr.DirectoryName
        SaveFileDialog.FileName = retr.Name

        Trenner = "\" 'Das allg. Verzeichnis-Trenn-Zeichen festlegen

        ' Reversing the directory puts its last character first. It lets the code detect a
        ' directory that already ends in a separator.
        revString = StrReverse(retr.DirectoryName)
        Tester = Mid(revString, 1, 1) 'Ggfs. fehleingegebenen Trenner am Ende des Verzeichnisses ermitteln

        ' A root such as "C:\" already ends in a backslash, so Trenner becomes empty and the
        ' separator is not doubled. "C:\Daten" keeps Trenner "\".
        If Tester = "\" Then Trenner = "" 'Vorhandenen Trenner am Ende des Verzeichnisses ausscheiden.

        FileDir = retr.DirectoryName 'Für Save-Dialog benötigt
        FileName = retr.Name 'Für Save-Dialog benötigt
    End Sub
    Private Sub ExcelArbeitsblattErstellen()
        'erstelleMicrosoftOfficeExcelApplicationComObject:
        Dim xlAPP As New Microsoft.Office.Interop.Excel.Application 'erstelleVariabelTypMicrosoftOfficeExcelApplicationUndInitialisiereDiesenVariabelMitWert
        ErstellungExcel.ProgressBar1.Value = 0 'Laufleiste
        ErstellungExcel.Show() 'LadeForm
        ErstellungExcel.Label1.Text = "Bitte warten, Exceltabelle wird generiert..." 'DefiniereVariabelTypString
        ErstellungExcel.ProgressBar1.Value = 4 'Laufleiste
        ErstellungExcel.Label1.Text = "Starte Excel im Hintergrund..." 'DefiniereVariabelTypString
        ErstellungExcel.ProgressBar1.Value = 8 'Laufleiste
        ' This suppresses Excel's own prompts, such as overwrite confirmations, so the automation
        ' cannot stop at a dialog.
        xlAPP.DisplayAlerts = False ' Meldungen werden NIE angezeigt, sondern können vom Code als Standard gewählt werden!
        ErstellungExcel.ProgressBar1.Value = 16 'Laufleiste
        Dim xlWB As Microsoft.Office.Interop.Excel.Workbook = xlAPP.Workbooks.Add 'erstelleVariabelTypMicrosoftOfficeExcelWorkbookUndInitialisiereDiesenVariabelMitWert ' Nach öffnen der neuen Excel-Instanz, gleich eine neue Excel-Datei erzeugen.
        ' Nothing else uses this instance, so its workbook is closed and Excel quit again.
        xlWB.Close()
        xlAPP.Quit()
    End Sub

#Region "Menü"
    Private Sub MouseOverMenü0() Handles Menü2.MouseMove
        ' The window is raised only when the Autofocus setting is 1.
        If My.Settings.Autofocus = 1 Then Me.BringToFront()
        ' Hovering a menu commits pending cell edits, so a menu command works on the values shown
        ' in the grid.
        TabelleListe_Cell_EndEdit()
    End Sub
    Private Sub MouseOverMenü1(ByVal sender As Object, ByVal e As System.EventArgs) Handles DateiToolStripMenuItem.MouseHover
        If My.Settings.Autofocus = 1 Then Me.BringToFront()
        TabelleListe_Cell_EndEdit()
    End Sub
    Private Sub MouseOverMenü2() Handles ToolsToolStripMenuItem.MouseHover
        If My.Settings.Autofocus = 1 Then Me.BringToFront()
        TabelleListe_Cell_EndEdit()
    End Sub
    Private Sub MouseOverMenü3() Handles BearbeitenToolStripMenuItem.MouseHover
        If My.Settings.Autofocus = 1 Then Me.BringToFront()
        TabelleListe_Cell_EndEdit()
    End Sub
    Private Sub MouseOverMenü4() Handles MenuDummy.MouseMove
        If My.Settings.Autofocus = 1 Then Me.BringToFront()
        TabelleListe_Cell_EndEdit()
    End Sub
#End Region

#Region "Liste"
    Private Sub MouseOverListe() Handles TabelleListe.MouseMove
        If My.Settings.Autofocus = 1 Then Me.BringToFront()
    End Sub
    Private Sub MehrereZeilenLöschenToolStripMenuItem_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles MehrereZeilenLöschenToolStripMenuItem.Click
        Dim a, i, j, p, l, Start, Endl, AnzahlZeilenAlt, AnzahlZeilenNew, w, Zeile, Spalte, Spaltenanzahl As Integer
        'Var:
        Dim Start1, Start2 As Integer
        Dim Title, Titel As String
        Dim Frage1, Frage2 As String
        Dim Ergebnis As String
        Dim Meldung As String
        'Def:
        TabelleListe_Cell_EndEdit() 'Datenaustausch erzwingen!
        ' Any runtime error from here on, such as CInt overflowing on a numeric string too large
        ' for Integer, ends in the generic input error at L8.
        On Error GoTo L8
        ' This is the highest column index, so the loops 0 To Spaltenanzahl cover every column.
        Spaltenanzahl = (TabelleListe.ColumnCount - 1) 'Ermitteln, wieviel Spalten, wir in der 1. Zeile haben, um dann alle hinzuschreiben.
        AnzahlZeilenAlt = TabelleListe.RowCount
        ' With one row or none the command ends without any prompt or message.
        If AnzahlZeilenAlt > 1 Then
2000:       Meldung = "Erste Laufende Nummer der zu löschenden Zeilen eingeben:"
            Titel = "Löschen, erste Zeile"
            Frage1 = ""
            Ergebnis = InputBox(Meldung, Titel, Frage1)
            If Ergebnis = "" Then GoTo L9
            If Not IsNumeric(Ergebnis) Then GoTo L2
            Start = CInt(Ergebnis) 'Ergebnis hat irgend einen Wert, mit dem wir weiter arbeiten müssen. (Dieser wurde eben geprüft)

            ' 0 is accepted, so row 0 itself can be selected for deletion.
            If Start < 0 Then GoTo L8 ' Fehlerbehandlung, bei Eingabe von Zeilennummern kleiner Null!
            ' The running number equals the row index, so valid input runs from 0 to RowCount-1.
            ' With 8 rows the highest accepted value is 7.
            If (Start + 1) > AnzahlZeilenAlt Then GoTo L8 ' Fehlerbehandlung, bei Zeilennummern größer als in der DB vorhanden.
            '-----------------------------------------------------------------
            If My.Settings.Allgemeine_Warnungen = 1 Then GoTo L1
            For l = 0 To Spaltenanzahl
                TabelleListe.Rows(Start).Cells(l).Style.BackColor = Color.Red
            Next
            '-----------------------------------------------------------------
L1:         Meldung = "Letzte Laufende Nummer der zu löschenden Zeilen eingeben:"
            Titel = "Löschen, letzte Zeile"
            Frage2 = ""
            Ergebnis = InputBox(Meldung, Titel, Frage2)
            ' An empty second input, also from Cancel, undoes the highlight of the first row
            ' before leaving.
            If Ergebnis = "" Then
                '-----------------------------------------------------------------
                For l = 0 To Spaltenanzahl
                    TabelleListe.Rows(Start).Cells(l).Style.BackColor = Color.White
                Next
                '-----------------------------------------------------------------
                GoTo L9
            End If
            If Not IsNumeric(Ergebnis) Then GoTo L3
            If Ergebnis = "" Then GoTo L3
            Endl = CInt(Ergebnis) 'Ergebnis hat irgend einen Wert, mit dem wir weiter arbeiten müssen. (Dieser wurde eben geprüft)
            'Ergebnis hat irgend einen Wert, mit dem wir weiter arbeiten müssen
            If Endl < 0 Then GoTo L8 ' Fehlerbehandlung, bei Eingabe von Zeilennummern kleiner Null!
            If (Endl + 1) > AnzahlZeilenAlt Then GoTo L8 ' Fehlerbehandlung, bei Zeilennummern größer als in der DB vorhanden.

L1a:        If Start = Endl Then GoTo L4
            '-----------------------------------------------------------------
            If My.Settings.Allgemeine_Warnungen = 1 Then GoTo 2150
            ' Start1 is the lower bound and Start2 the higher one. The cancel branches under L5
            ' and L6 use the same pair to remove the red highlight, so they must be set before
            ' those are reached.
            If Start > Endl Then 'Sortieren!
                Start1 = Endl
                Start2 = Start
            End If
            If Start < Endl Then 'Sortieren!
                Start1 = Start
                Start2 = Endl
            End If
            For p = Start1 To Start2
                For l = 0 To Spaltenanzahl
                    TabelleListe.Rows(p).Cells(l).Style.BackColor = Color.Red
                Next
            Next
            '-----------------------------------------------------------------
2150:       If Start > Endl Then GoTo L5
            If Start < Endl Then GoTo L6
            GoTo L10
        Else
            GoTo L10
        End If
L2:
        '------------------------------------------------------------------
2200:   CodeRechner.Meldung = "Es sind nur Ziffern größer 0 erlaubt!" & ControlChars.Cr & " Freilassen ist auch möglich."
        CodeRechner.Typ = vbCritical
        CodeRechner.Titel = "Fehler bei der Eingabe"
        CodeRechner.Msg_Box()
        '------------------------------------------------------------------
        GoTo 2000
L3:
        '------------------------------------------------------------------
2250:   CodeRechner.Meldung = "Es sind nur Ziffern größer 0 erlaubt!" & ControlChars.Cr & " Freilassen ist auch möglich."
        CodeRechner.Typ = vbCritical
        CodeRechner.Titel = "Fehler bei der Eingabe"
        CodeRechner.Msg_Box()
        '------------------------------------------------------------------
        GoTo L1
L4: '--------------------- Wenn die 1. Zeile gleich der letzten Zeile ist:
        '2400:
        '-----------------------------------------------------------------
        If My.Settings.Allgemeine_Warnungen = 1 Then GoTo 2405
        Meldung = "Achtung, Das Löschen lässt sich nicht rückgängig machen!" & vbCr & "Alle angegebenen Zeilen werden gelöscht," & vbCr & "und alle nachfolgenden Zeilen rücken hoch!"
        Titel = "Warnung"
        CodeRechner.Meldung = Meldung
        CodeRechner.Typ = vbOKCancel + vbQuestion + vbDefaultButton2
        CodeRechner.Titel = Titel
        CodeRechner.Msg_Box()
        ' Button value 2 cancels: the highlight is reset and nothing is deleted.
        If CodeRechner.Schaltfläche = vbCancel Then
            '-----------------------------------------------------------------
            For l = 0 To Spaltenanzahl
                TabelleListe.Rows(Start).Cells(l).Style.BackColor = Color.White
            Next
            '-----------------------------------------------------------------
            GoTo L10
        End If

2405:   Zeile = Endl
        ' Start equals Endl here, so exactly one row is removed.
        TabelleListe.Rows.Remove(TabelleListe.Rows(Zeile))
        AnzahlZeilenNew = TabelleListe.Rows.Count
        ' With only row 0 left there is nothing to renumber.
        If AnzahlZeilenNew = 1 Then GoTo L10 ' "Lfd" sollte nur in Zeile 0 sein. Zeile 1 und darüber löschen!
        Zeile = (AnzahlZeilenNew - 1) 'Letzte Zeile
        ' Row 0 keeps its value; rows 1 to Count-1 get their own index as running number. For
        ' example, 10 rows minus rows 3 to 5 leave 7 rows, and rows 1..6 get 1..6.
        For w = 1 To Zeile
            TabelleListe.Rows(w).Cells("Lfd").Value = w
        Next w
        GoTo L10 'Ins Menü zurück!
L5: '-------------------- Wenn die 1. Zeile größer als die letzte Zeile ist wird umsortiert.
        '-----------------------------------------------------------------
2410:   If My.Settings.Allgemeine_Warnungen = 1 Then GoTo 2415
        Meldung = "Achtung, Das Löschen lässt sich nicht rückgängig machen!" & vbCr & "Alle angegebenen Zeilen werden gelöscht," & vbCr & "und alle nachfolgenden Zeilen rücken hoch!"
        Titel = "Warnung"
        CodeRechner.Meldung = Meldung
        CodeRechner.Typ = vbOKCancel + vbQuestion + vbDefaultButton2
        CodeRechner.Titel = Titel
        CodeRechner.Msg_Box()
        If CodeRechner.Schaltfläche = vbCancel Then
            '-----------------------------------------------------------------
            For p = Start1 To Start2
                For l = 0 To Spaltenanzahl
                    TabelleListe.Rows(p).Cells(l).Style.BackColor = Color.White
                Next
            Next
            '-----------------------------------------------------------------
            GoTo L10
        End If
        '-----------------------------------------------------------------
2415:   j = Start
        ' Rows are removed from the highest index down, so each removal leaves the indices still
        ' to be removed unchanged. For example, Start 5 and Endl 3 remove rows 5, 4 and 3 in that
        ' order.
        For i = Start To Endl Step -1
            TabelleListe.Rows.Remove(TabelleListe.Rows(i))
        Next i
        AnzahlZeilenNew = TabelleListe.Rows.Count
        If AnzahlZeilenNew = 1 Then GoTo L10 ' "Lfd" sollte nur in Zeile 0 sein. Zeile 1 und darüber löschen!
        Zeile = (AnzahlZeilenNew - 1) 'Letzte Zeile
        For w = 1 To Zeile
            TabelleListe.Rows(w).Cells("Lfd").Value = w
        Next w
        Exit Sub 'Ins Menü zurück!
L6:
        '-----------------------------------------------------------------
2420:   If My.Settings.Allgemeine_Warnungen = 1 Then GoTo 2425
        Meldung = "Achtung, Das Löschen lässt sich nicht rückgängig machen!" & vbCr & "Alle angegebenen Zeilen werden gelöscht," & vbCr & "und alle nachfolgenden Zeilen rücken hoch!"
        Titel = "Warnung"
        CodeRechner.Meldung = Meldung
        CodeRechner.Typ = vbOKCancel + vbQuestion + vbDefaultButton2
        CodeRechner.Titel = Titel
        CodeRechner.Msg_Box()
        If CodeRechner.Schaltfläche = vbCancel Then
            '-----------------------------------------------------------------
            For p = Start1 To Start2
                For l = 0 To Spaltenanzahl
                    TabelleListe.Rows(p).Cells(l).Style.BackColor = Color.White
                Next
            Next
            '-----------------------------------------------------------------
            GoTo L10
        End If
        '-----------------------------------------------------------------
2425:   j = Endl
        ' Same downward order as in the reversed case: removing upward would shift the later rows
        ' and delete the wrong ones.
        For i = Endl To Start Step -1
            TabelleListe.Rows.Remove(TabelleListe.Rows(i))
        Next i
        AnzahlZeilenNew = TabelleListe.Rows.Count
        If AnzahlZeilenNew = 1 Then GoTo L10 ' "Lfd" sollte nur in Zeile 0 sein. Zeile 1 und darüber löschen!
        Zeile = (AnzahlZeilenNew - 1) 'Letzte Zeile
        For w = 1 To Zeile
            TabelleListe.Rows(w).Cells("Lfd").Value = w
        Next w
        Exit Sub 'Ins Menü zurück!
L8: '------------------- Fehlerbehandlung unbekannter Art.
        '2500:
        '------------------------------------------------------------------
        CodeRechner.Meldung = "Irgend etwas bei deinen Eingaben stimmt nicht!" & vbCr & vbCr & "Es sind nur Ziffern im Bereich der tatsächlichen (laufenden) Zeilennummern erlaubt!"
        CodeRechner.Typ = vbCritical
        CodeRechner.Titel = "Fehler bei der Eingabe"
        CodeRechner.Msg_Box()
        '------------------------------------------------------------------
        Exit Sub 'Ins Menü zurück!
L9: '-------------------- Fehlerbehandlung bei Abbruch! 
        '2550:
        '-----------------------------------------------------------------
        If My.Settings.Allgemeine_Warnungen = 1 Then GoTo L10
        Meldung = "Abbruch durch Benutzer," & vbCr & "oder mindestens ein Eingabefeld war leer!" & vbCr & "Es gibt somit nichts zu tun."
        Titel = "Abbruch"
        CodeRechner.Meldung = Meldung
        CodeRechner.Typ = vbOKOnly
        CodeRechner.Titel = Titel
        CodeRechner.Msg_Box()
        '-----------------------------------------------------------------
L10:    '2600:
    End Sub
#End Region

End Class
