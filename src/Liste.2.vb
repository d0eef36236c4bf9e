Partial Public Class Liste
    Inherits System.Windows.Forms.Form

    '################ Form-Load-Event ####################################
    Private Sub MyBaseLoad() Handles MyBase.Load

        'für verschiedene Formate
        txttrenn = My.Settings.CSV_Trenner
        ' Only these two names are mapped to characters. Any other setting value is used as the
        ' separator text unchanged.
        If txttrenn = "TAB" Then txttrenn = Chr(9)
        If txttrenn = "Space" Then txttrenn = Chr(32)
    End Sub

    '################ Fenster anzeigen: Excel-Menü, Druckränder und Position einstellen ####################################
    Private Sub MyBaseShown() Handles Me.Shown

        If CodeRechner.xlIsInst = True Then
            ExcelToolStripMenuItem.Enabled = True
        Else
            ExcelToolStripMenuItem.Enabled = False
        End If

        ' Reload picks up margins and page format saved since the form was last shown.
        My.Settings.Reload()

        'Ränder: Wenn 0, auf 250 setzen; ansonsten übernehmen
        If My.Settings.LiRand = 0 Then
            ' A stored margin of 0 counts as unset. PrintDocument margins are in hundredths of an
            ' inch, so 250 is 2.5 inches.
            PrintDoc.DefaultPageSettings.Margins.Left = 250
        Else : PrintDoc.DefaultPageSettings.Margins.Left = My.Settings.LiRand
        End If

        If My.Settings.ReRand = 0 Then
            PrintDoc.DefaultPageSettings.Margins.Right = 250
        Else : PrintDoc.DefaultPageSettings.Margins.Right = My.Settings.ReRand
        End If

        If My.Settings.ObRand = 0 Then
            PrintDoc.DefaultPageSettings.Margins.Top = 250
        Else : PrintDoc.DefaultPageSettings.Margins.Top = My.Settings.ObRand
        End If

        If My.Settings.UnRand = 0 Then
            PrintDoc.DefaultPageSettings.Margins.Bottom = 250
        Else : PrintDoc.DefaultPageSettings.Margins.Bottom = My.Settings.UnRand
        End If

        ' True prints in landscape, False in portrait.
        PrintDoc.DefaultPageSettings.Landscape = My.Settings.Blattformat

        ' Mono raises Shown inside Show(), before the caller has built row 0 and set the columns,
        ' so the widths are measured once that caller has finished.
        BeginInvoke(New MethodInvoker(AddressOf SpaltenBreitenErmitteln))

        'Form zentrieren, wenn Import_Dialog nicht sichtbar und Hauptfenster minimiert
        If (Not Import_Dialog.Visible) Then
            ' The form is centered only when the import dialog is hidden and the main window is
            ' minimized. Otherwise its position is left as is.
            If CodeRechner.WindowState = FormWindowState.Minimized Then
                Me.CenterToScreen()
            End If
        End If
    End Sub

    '################ Was passiert, wenn Fokus gesetzt wird (um das Fenster, wenn es hinter dem HauptFenster liegt, aktivieren) ####################################
    Private Sub Got_Focus() Handles Me.Activated

        ' Keeps the import dialog above the list while it is open, so activating the list does not
        ' cover it.
        If Import_Dialog.Visible = True Then
            Import_Dialog.BringToFront()
        Else : Me.BringToFront()
        End If
    End Sub

    '################ Ereignis beim Schließen des Fensters ####################################
    Public Sub Liste_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing

        TabelleListe_Cell_EndEdit()

        Dim zeile As Integer = TabelleListe.RowCount

        ' With warnings set to 1 and only the header row present, the form closes without asking.
        ' The branch for more rows is empty, so it falls through to the question.
        If (My.Settings.Allgemeine_Warnungen = 1) And (zeile <= 1) Then
            Return            ' Liste noch leer, überflüssige fragen wg. Speichern weglassen 
            'bzw. zumindest aufpoppen lassen bei mehr als 1 Zeile
        ElseIf (My.Settings.Allgemeine_Warnungen = 1) And (zeile > 1) Then
        End If

        ' While the import dialog is open, the list closes without the question.
        If Import_Dialog.Visible = True Then
            Return
        Else
            CodeRechner.Meldung = "Die Liste Schließen?"
            CodeRechner.Titel = "Programm beenden"
            ' Read as MsgBoxStyle values, 1 is OKCancel, 32 the question icon, and 256 makes
            ' Cancel the default button.
            CodeRechner.Typ = vbOKCancel + vbDefaultButton2 + vbQuestion
            CodeRechner.Msg_Box()
            ' Only Cancel (2) keeps the window open.
            If CodeRechner.Schaltfläche = vbCancel Then
                e.Cancel = True '...die Form nicht schließen
                CodeRechner.NotifyIconMenuStrip.Enabled = True
            End If
        End If
    End Sub

    '################ Menü-Eintrag ProgrammBeenden im KontextMenü Click-Event ####################################
    Private Sub ProgrammBeendenToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ProgrammBeendenToolStripMenuItem.Click
        TabelleListe_Cell_EndEdit()
        CodeRechner.Close()
    End Sub

    '################ Liste schließen  Click-Event ####################################
    Private Sub ListeSchließen_Click() Handles ListeSchließen.Click
        TabelleListe_Cell_EndEdit()
        Me.Close()
    End Sub

    '################ Tastaturabfrage KeyDown-Event ####################################
    '#################F1 löst Aktion aus, wie das klicken des entsprechenden Befehls ####################################
    Private Sub Liste_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        TabelleListe_Cell_EndEdit()

        If e.KeyCode = Keys.F1 Then HilfeToolStripMenuItem_Click()
    End Sub

    '################ KontextMenü Hilfe-Eintrag Was bei klick passieren soll ####################################
    Private Sub HilfeToolStripMenuItem_Click() Handles HilfeToolStripMenuItem.Click
        TabelleListe_Cell_EndEdit()

        'Hilfe-Datei im Programmverzeichnis starten bzw. Fehlermeldung ausgeben
        On Error GoTo 200
        Dim HilfeDatei As New System.Diagnostics.ProcessStartInfo
        With HilfeDatei
            .WorkingDirectory = Application.StartupPath
            .FileName = (Application.StartupPath & "/Hilfe.pdf")
        End With
        System.Diagnostics.Process.Start(HilfeDatei)
        ' Skips the error message after a successful start.
        GoTo 300

200:
        CodeRechner.Meldung = "   Hilfedatei nicht gefunden" & vbCr & "                     oder" & vbCr & "kein Akrobat Reader installiert."
        CodeRechner.Titel = "Fehler"
        CodeRechner.Typ = vbCritical
        CodeRechner.Msg_Box()
300:
        On Error GoTo 0
    End Sub

    '################ KontextMenü Einstellungen-Eintrag beim klicken soll... ####################################
    Private Sub Einstellungen_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Einstellungen.Click
        TabelleListe_Cell_EndEdit()

        CodeRechner.Counter.Visible = False
        ' The list and the main window stay disabled while the settings window is shown.
        Me.Enabled = False
        CodeRechner.Enabled = False
        Settings.Show()
        CodeRechner.TextBoxEingabe.BackColor = System.Drawing.SystemColors.ButtonHighlight

    End Sub

    '################ KontextMenü unterpunkt Komplette Liste löschen (Public Sub) ####################################
    Public Sub AllesLöschenToolStripMenuItem_Click() Handles KompletteListeLöschenToolStripMenuItem.Click

        TabelleListe_Cell_EndEdit()

        Dim spaltenmax As Integer
        spaltenmax = TabelleListe.ColumnCount - 1
        Dim zeile As Integer = TabelleListe.RowCount
        Dim zeilen As Integer
        Dim cols As Integer
        Dim zeilenmax As Integer

        If zeile <= 1 Then
            GoTo löschen1                 ' Liste noch leer, nur Kopfzeile neu anlegen
        End If

        ' With warnings set to 1, or while the import dialog is open, the list is cleared without
        ' asking.
        If ((My.Settings.Allgemeine_Warnungen = 1) Or (Import_Dialog.Visible = True)) Then
            GoTo löschen1
        Else

            'Zeilen und hier mit FarbCode
            zeilenmax = zeile - 1

            '######## den Löschzeilen einen Hintergrund zuweisen######################
            For zeilen = 1 To zeilenmax
                For cols = 0 To spaltenmax
                    TabelleListe.Rows(zeilen).Cells(cols).Style.BackColor = Color.Red
                Next
            Next

            CodeRechner.Meldung = "Die Liste wirklich komplett und unwiederuflich löschen?"
            CodeRechner.Titel = "Sicherheitsanfrage"
            CodeRechner.Typ = vbOKCancel + vbDefaultButton2 + vbQuestion
            CodeRechner.Msg_Box()

            If CodeRechner.Schaltfläche = vbOK Then
                GoTo löschen1
            ElseIf CodeRechner.Schaltfläche = vbCancel Then
                '######## Wenn Nein gewählt wird, die Hintergründe wieder Weiß einfärben ########
                For zeilen = 1 To zeilenmax
                    For cols = 0 To spaltenmax
                        TabelleListe.Rows(zeilen).Cells(cols).Style.BackColor = Color.White
                    Next
                Next
                GoTo fokus1
            End If
        End If
löschen1:
        CodeRechner.Liste_Kopfzeile()
' Reached both after clearing and after No. In either case the input box is refocused and emptied
' and Timer1 is stopped.
fokus1:
        CodeRechner.TextBoxEingabe.Focus()
        CodeRechner.Timer1.Enabled = False
        CodeRechner.TextBoxEingabe.ResetText()
        CodeRechner.TextBoxEingabe.BackColor = System.Drawing.SystemColors.ButtonHighlight

    End Sub

    '################ KontextMenü unterpunkt Letzte Zeile löschen (Private Subs) ####################################
    Private Sub LetzteZeileLöschenToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles LetzteZeileLöschenToolStripMenuItem.Click

        TabelleListe_Cell_EndEdit()

        Dim spaltenmax As Integer
        spaltenmax = TabelleListe.ColumnCount - 1           ' letzte Spalte
        Dim zeile As Integer = TabelleListe.RowCount        ' letzte nutzbare Zeile
        Dim lz As Integer
        ' This is the index of the last row. With RowCount 5 the rows are 0 to 4, so lz is 4.
        lz = zeile - 1                                      ' "letzte Zeile" ist die vorige Zeile

        If zeile <= 1 Then Exit Sub                         ' Abbruch, wenn Tabellenzeile = 0 oder bereits gleich 1

        Dim cols As Integer

        If My.Settings.Allgemeine_Warnungen = 1 Then
            GoTo löschen
        Else

            '######## der voherigen Zeile einen Hintergrund zuweisen######################
            For cols = 0 To spaltenmax
                TabelleListe.Rows(lz).Cells(cols).Style.BackColor = Color.Red
            Next

            CodeRechner.Meldung = "Die letzte Zeile wirklich unwiederuflich löschen?"
            CodeRechner.Titel = "Sicherheitsanfrage"
            CodeRechner.Typ = vbOKCancel + vbDefaultButton2 + vbQuestion
            CodeRechner.Msg_Box()

            If CodeRechner.Schaltfläche = vbOK Then
                GoTo löschen
            ElseIf CodeRechner.Schaltfläche = vbCancel Then

                '######## Wenn Nein gewählt wird, den Hintergrund wieder Weiß einfärben ########
                For cols = 0 To spaltenmax
                    TabelleListe.Rows(zeile - 1).Cells(cols).Style.BackColor = Color.White
                Next
                Exit Sub
            End If
        End If

löschen:
        'Zeilencounter um "1" zurücksetzen
        zeile = zeile - 1
        ' Shrinking RowCount drops the last row. With RowCount 5 the count becomes 4 and row 4 is
        ' removed.
        TabelleListe.RowCount = zeile             ' Anzahl der Plätze in der Tabelle reduzieren
        If zeile = 1 Then Exit Sub          ' falls nur die Kopfzeile noch übrig ist Ende!

        ' Laufende Nummer eine Zahl zurück
        My.Settings.nrcount = My.Settings.nrcount - 1
        ' Keeps the running number from going below 1, however many rows are removed.
        If My.Settings.nrcount < 1 Then My.Settings.nrcount = 1        'falls versehentlich ein Wert < 1 passiert
        My.Settings.Save()

        'vorige Zeile zur Kontrolle nochmal rot markieren...
        If My.Settings.Allgemeine_Warnungen = 1 Then Exit Sub

        lz = zeile - 1

        '######## der letzten Zeile einen Hintergrund zuweisen######################
        For cols = 0 To spaltenmax
            TabelleListe.Rows(lz).Cells(cols).Style.BackColor = Color.Red
        Next

        CodeRechner.Meldung = "Die nächste (letzte) Zeile ebenfalls unwiederruflich löschen?"
        CodeRechner.Titel = "Sicherheitsanfrage"
        ' This is the same RetryCancel box as in the single-row delete. An answer of 4 means the
        ' newly marked row is deleted too.
        CodeRechner.Typ = vbRetryCancel + vbDefaultButton2 + vbQuestion
        CodeRechner.Msg_Box()

        ' Retry jumps back to the delete step, which removes the marked row without asking again.
        If CodeRechner.Schaltfläche = vbRetry Then

            GoTo löschen
        ElseIf CodeRechner.Schaltfläche = vbCancel Then

            '######## Wenn Nein gewählt wird, den Hintergrund wieder Weiß einfärben ########
            For cols = 0 To spaltenmax
                TabelleListe.Rows(zeile - 1).Cells(cols).Style.BackColor = Color.White
            Next
            Exit Sub
        Else : Exit Sub
        End If

    End Sub

    '################ KontextMenü unterpunkt Bestimmte Zeile löschen (Private Subs) ####################################
    Private Sub BestimmteZeileLöschenToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BestimmteZeileLöschenToolStripMenuItem.Click

        TabelleListe_Cell_EndEdit()

        ' Every runtime error in this routine, including a failed conversion or a bad index, lands
        ' on the input error message at label 2500.
        On Error GoTo 2500

        Dim spaltenmax As Integer
        spaltenmax = TabelleListe.ColumnCount - 1        ' letzte Spalte
        Dim Message As String
        Dim Titel As String
        Dim [Default] As String
        Dim zeile As Integer = TabelleListe.RowCount    ' letzte ANGELEGT Zeile
        Dim Löschen As String
        Dim Löschen2 As Integer
        Dim Zeilen As Integer
        Dim ziln As Integer

        If zeile <= 1 Then Exit Sub                     ' Abbruch, wenn nur eine Zeile ("Kopfzeile") vorhanden ist 

2200:
        Message = "Laufende Nummer der zu löschenden Zeile eingeben:"   ' Frage definieren
        Titel = "Einzelne Zeile löschen"                                ' Titel definieren
        [Default] = ""                                                  ' Eingabestandardwert setzen.

        ' Feld, Standardmäßig zentriert, darstellen.
        Löschen = InputBox(Message, Titel, [Default])    ' Eingabewert abfragen.

        If Löschen = "" Then                            ' Wenn keine Eingabe oder [AbbrechenButton]
            Exit Sub                                    ' Prozedur beenden.

        ElseIf IsNumeric(Löschen) Then                     ' Eingabe prüfen auf nummerischen Wert
            ' Input that passes IsNumeric but does not fit in an Integer raises an error here, and
            ' On Error sends it to the message at label 2500.
            Löschen2 = Löschen

            ' Row 0 is the header, so 0 is taken as cancel and the header is never deleted.
            If Löschen2 = 0 Then
                Exit Sub                                    ' bei Eingabe "0" wie "Abbrechen" beenden

            ElseIf Löschen2 < 0 Then
                GoTo 2500                             ' den Fehler-Exit aufrufen...

            ElseIf Löschen2 + 1 > zeile Then

                GoTo 2500

            End If

            If My.Settings.Allgemeine_Warnungen = 1 Then
                GoTo 2250
            End If

            '######## Hintergrund der Löschzeile auf Rot stellen ########

            For Zeilen = 0 To spaltenmax
                TabelleListe.Rows(Löschen2).Cells(Zeilen).Style.BackColor = Color.Red
            Next

            CodeRechner.Meldung = "Achtung, Das Löschen lässt sich nicht rückgängig machen!" & vbCr & "Die angegebene Zeile wird gelöscht," & vbCr & "und alle nachfolgenden Zeilen rücken hoch!"
            CodeRechner.Titel = "Warnung"
            CodeRechner.Typ = vbOKCancel + vbDefaultButton2 + vbQuestion
            CodeRechner.Msg_Box()
            If CodeRechner.Schaltfläche = vbOK Then

                GoTo 2250
            ElseIf CodeRechner.Schaltfläche = vbCancel Then
                '######## Wenn Nein gewählt wird, den Hintergrund der Löschzeile wieder weiß einfärben ########

                For Zeilen = 0 To spaltenmax
                    TabelleListe.Rows(Löschen2).Cells(Zeilen).Style.BackColor = Color.White
                Next

                GoTo 2600
            End If

2250:      '######## ohne Warnung löschen #######################
            ' Removing a row shifts all later rows up by one, so their Lfd values are out of step
            ' until the loop below.
            TabelleListe.Rows.Remove(TabelleListe.Rows(Löschen2))   'Löschen2 = Inputbox-Wert

            ziln = TabelleListe.Rows.Count

            ' Prüfen, ob überhaupt noch Restzeilen vorhanden sind!
            If ziln = 1 Then GoTo 2600     ' nur noch Kopf vorhanden

            ' Number of data rows, not counting the header.
            ziln = ziln - 1
            ' alle nachfolgenden positionen in der spalte "Laufende Nummer" eine Nummer nach oben setzen
            Dim ii As Integer = 1
            For ii = 1 To ziln                                              ' Anzahl = zeile minus Kopfzeile
                ' Renumbering keeps each row's Lfd equal to its row index. That is what lets the
                ' number typed into the input box be used directly as an index into Rows.
                TabelleListe.Rows(ii).Cells("Lfd").Value = ii               ' jede Zelle in die Spalte "Lfd" durchgehen
            Next

            ' With warnings set to 1 the routine loops straight back to the input box. It ends
            ' only on empty input, 0, Cancel or an error.
            If My.Settings.Allgemeine_Warnungen = 1 Then GoTo 2200

            CodeRechner.Meldung = "Eine weitere Zeile unwiederruflich löschen?"
            CodeRechner.Titel = "Sicherheitsanfrage"
            ' Read as MsgBoxStyle values, 4 + 1 makes 5, RetryCancel, with the second button as
            ' default. That is why the answer to repeat is compared with 4 (Retry) rather than 1.
            CodeRechner.Typ = vbRetryCancel + vbDefaultButton2 + vbQuestion
            CodeRechner.Msg_Box()

            If CodeRechner.Schaltfläche = vbRetry Then

                GoTo 2200
            ElseIf CodeRechner.Schaltfläche = vbCancel Then

                GoTo 2600
            End If
        ElseIf Löschen <> "" Then       '###### keine Ziffern eingegeben #######################################
            ' Non-numeric input shows an error and then asks again.
            GoTo 2400
        End If

2300:
        Exit Sub

2400:        '######## Wenn Buchstaben statt Zahlen eingegeben werden ###########

        CodeRechner.Meldung = "Es sind nur Ziffern erlaubt!"
        CodeRechner.Typ = vbCritical
        CodeRechner.Titel = "Fehler bei der Eingabe"
        CodeRechner.Msg_Box()
        GoTo 2200

        '######## Fehler-Ende wenn die eingegebene Zeilennummer größer ist, als die größte genutzte Zeile oder aktuelle Zeilennummer durch das Löschen irgendwie größer geworden ist ####################################
2500:
        CodeRechner.Meldung = "              Irgend etwas bei deinen Eingaben stimmt nicht," & vbCr & "bzw. es sind nur Ziffern im Bereich der tatsächlichen (laufenden) Zeilennummern erlaubt!"
        CodeRechner.Typ = vbCritical
        CodeRechner.Titel = "Fehler bei der Eingabe"
        CodeRechner.Msg_Box()
        Exit Sub
2600:
        Exit Sub

    End Sub

End Class
