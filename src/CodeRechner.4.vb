Partial Public Class CodeRechner
    Inherits Form

#Region "Controls Form Code"

#Region "Textbox PIN_Feld"
    Private Sub TextBoxPin_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TextBoxPin.KeyPress
        Dim PIN_Eingabe_1 As Integer = Asc(e.KeyChar)

        ' Only digits 0-9 (48-57), Backspace (8) and Ctrl+V (22) pass. And binds tighter than Or,
        ' so the inner test reads (digit) Or Backspace. Every other key is swallowed by setting
        ' Handled.
        If Not (PIN_Eingabe_1 >= 48 And PIN_Eingabe_1 <= 57 Or PIN_Eingabe_1 = 8) And PIN_Eingabe_1 <> 22 Then
            'Tastatur eingabe ist komplett gesperrt.
            'Ausnahme: Nummern von 0 - 9 sind zulässig. Zulässig ist auch die rücktaste Backspace - Feld kann editiert werden

            e.Handled = True
        End If
    End Sub

#End Region

#Region "Generieren (Min - Max)"

    Private Sub ComboBoxPin_GenDropDownClosed(ByVal sender As Object, ByVal e As System.EventArgs) Handles CB_Pin_Gen.DropDownClosed
        TextBoxEingabe.Focus()
        ' This is the reset used after most actions: focus goes back to the input box, Timer1 is
        ' turned off and the box background is restored.
        Timer1.Enabled = False
        TextBoxEingabe.BackColor = SystemColors.ButtonHighlight
    End Sub


#End Region
#Region "Autogenerierter PIN ON / AUTO / OFF Button"
    Public Sub Button_Pin_Click() Handles BT_Pin.Click
        'Button Funktion für Pin auto toggle abhängig vom aktuellen Zustand

        If BT_Pin.Text = offTXT Then
            ' The cycle is off to on to auto to off; any other text leaves the button unchanged,
            ' and TextChanged then applies the matching layout.
            BT_Pin.Text = onTXT
        ElseIf BT_Pin.Text = onTXT Then
            BT_Pin.Text = autoTXT
        ElseIf BT_Pin.Text = autoTXT Then
            BT_Pin.Text = offTXT
        Else
            'etwas ganz anderes
        End If

        'nur fokus auf textboxeingabe und timer1 stoppen + farbe zurücksetzen eingabetextbox
        TextBoxEingabe.Focus()
        Timer1.Enabled = False
        TextBoxEingabe.BackColor = SystemColors.ButtonHighlight

    End Sub

    Public Sub Button_Pin_TextChanged() Handles BT_Pin.TextChanged
        'wenn text button PIN ist on

        If BT_Pin.Text = onTXT Then
            ' In on mode the PIN box is read-only and cleared, CBGerade is shown and checked again
            ' each time, and the min/max generator is enabled.
            BT_Pin.ForeColor = Color.Green
            BT_Pin.Font = New Font(BT_Pin.Font, FontStyle.Bold)

            TextBoxPin.ReadOnly = True
            TextBoxPin.BackColor = SystemColors.ButtonHighlight
            TextBoxPin.Text = ""

            CB_Pin_Gen.Visible = False
            NumericUpDownGen.Enabled = True
            CBGerade.Visible = True
            CBGerade.CheckState = CheckState.Checked
            LabelGerade.Visible = True

            ' wenn text button PIN ist auto 
        ElseIf BT_Pin.Text = autoTXT Then
            ' In auto mode the generator combo box is shown, the even option is hidden, and the
            ' PIN box stays read-only.
            BT_Pin.ForeColor = Color.DodgerBlue
            BT_Pin.Font = New Font(BT_Pin.Font, FontStyle.Bold)

            TextBoxPin.ReadOnly = True
            TextBoxPin.BackColor = SystemColors.ButtonHighlight
            TextBoxPin.Text = Nothing

            CB_Pin_Gen.Visible = True
            ' SelectedIndex 1 requires at least two entries in CB_Pin_Gen; otherwise it throws
            ' ArgumentOutOfRangeException.
            CB_Pin_Gen.SelectedIndex = 1
            NumericUpDownGen.Enabled = True
            CBGerade.Visible = False
            LabelGerade.Visible = False

            ' wenn text button PIN ist off / sonst
        ElseIf BT_Pin.Text = offTXT Then
            ' In off mode the PIN can be typed by hand, and all generator controls are hidden or
            ' disabled.
            BT_Pin.ForeColor = Color.Crimson
            BT_Pin.Font = New Font(BT_Pin.Font, FontStyle.Bold)

            TextBoxPin.ReadOnly = False
            TextBoxPin.Text = Nothing

            CB_Pin_Gen.Visible = False
            NumericUpDownGen.Enabled = False
            CBGerade.Visible = False
            LabelGerade.Visible = False

        Else
            'irgendetwas ganz anderes

        End If
        'fokus aud TextboxEingabe, Timer1 anhalten, Farbe einstellen

        TextBoxEingabe.Focus()
        Timer1.Enabled = False
        TextBoxEingabe.BackColor = SystemColors.ButtonHighlight

    End Sub

    'Änderung der Zahlen in den NumericUpDown Feldern min/Max
    Public Sub NumericUpDownGen_ValueChanged() Handles NumericUpDownGen.ValueChanged
        TextBoxEingabe.Focus()
        Timer1.Enabled = False
        TextBoxEingabe.BackColor = SystemColors.ButtonHighlight
    End Sub
    Private Sub NumericUpDownGen_Mouse_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles NumericUpDownGen.MouseClick
        NumericUpDownGen_ValueChanged()
    End Sub

#End Region
#End Region

    Private Sub CodeAusgabeMouseover(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CodeAusgabe.MouseMove
        ' This runs on every MouseMove and creates a new Font each time; on leave the text is
        ' underlined, which is its resting style.
        CodeAusgabe.Font = New System.Drawing.Font(CodeAusgabe.Font, System.Drawing.FontStyle.Bold)
    End Sub
    Private Sub CodeAusgabeMouseleave(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CodeAusgabe.MouseLeave
        CodeAusgabe.Font = New System.Drawing.Font(CodeAusgabe.Font, System.Drawing.FontStyle.Underline)
    End Sub

    Private Sub Label10_16Mouseover(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles LabelKurzeVariante.MouseMove
        LabelKurzeVariante.Font = New System.Drawing.Font(LabelKurzeVariante.Font, System.Drawing.FontStyle.Bold)
    End Sub
    Private Sub Label10_16Mouseleave(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles LabelKurzeVariante.MouseLeave
        LabelKurzeVariante.Font = New System.Drawing.Font(LabelKurzeVariante.Font, System.Drawing.FontStyle.Underline)
    End Sub

#Region "Liste Öffnen Hinzufügen Beenden"
    'Liste öffnen
    Public Sub MenüListeEinblenden_Click() Handles MenüListeEinblenden.Click
        ' When the list is already visible, none of the positioning, header or filling runs; only
        ' the restore and BringToFront at the end take effect.
        If Liste.Visible = True Then
            'nothing
        Else

            'veränderte Einstellungen wieder zurücksetzen
            My.Settings.Reload()
            ' The main form is pushed left by CodeRechnerXdiff and Liste is placed to its right at
            ' width - ListeXdiff, both at the top edge.
            Location = New Point(Convert.ToInt32(-CodeRechnerXdiff), 0)
            Liste.Show()

            If Me.WindowState = FormWindowState.Normal Then
                Liste.Height = Me.Height
                ' In normal window state Liste takes the full form height and the rest of the
                ' working area width beside the form.
                Liste.Width = My.Computer.Screen.WorkingArea.Width - Me.Width
            Else
                ' Otherwise Liste gets two thirds of the working area. For example, a height of
                ' 1040 gives 693.33, which CInt rounds to 693.
                Liste.Height = CInt(My.Computer.Screen.WorkingArea.Height / 3 * 2)
                Liste.Width = CInt(My.Computer.Screen.WorkingArea.Width / 3 * 2)
            End If

            Liste.Location = New Point(Convert.ToInt32(Me.Size.Width - ListeXdiff), 0)
            ' Liste_Kopfzeile clears every row and resets nrcount to 1, so each time the list is
            ' opened from hidden all earlier entries are gone; the TextBoxNr check below runs
            ' after this reset and can override it.
            Liste_Kopfzeile()
            Liste_Reorganisieren()
            TextBoxEingabe.Focus()
            Timer1.Enabled = False
            TextBoxEingabe.BackColor = SystemColors.ButtonHighlight

            'überprüft ob textboxnr leer ist, wenn nicht leer dann wert aus textboxnr in die settings nrcount übernehmen
            If TextBoxNr.Text <> "" Then
                ' CInt throws if TextBoxNr holds non-numeric text; no error handler is active at
                ' this point.
                My.Settings.nrcount = CInt(TextBoxNr.Text)
            End If
            'überprüft ob textbox ik3n leer ist, wenn nicht dann nur wenn
            If TextBoxIK3n.Text <> "" Then
                'überprüft ob textboxnr leer ist, dann wird der wert aus settings nrcount eingesetzt
                If TextBoxNr.Text = "" Then
                    TextBoxNr.Text = My.Settings.nrcount.ToString
                End If

                'überprüft textboxname und ergänzt bei Fehler den Standard Text, also sind falsche eingaben nicht möglich
                If TextBoxName.Text = "" Then
                    ' The number is padded to three digits, so 7 becomes "Benutzer 007"; 1234
                    ' stays as is.
                    TextBoxName.Text = "Benutzer " & (TextBoxNr.Text.PadLeft(3, "0"c))
                End If
                'ruft sub Liste_füllen auf
                Liste_fuellen()

                'nachdem alles in die Liste übernommen wurde
                'werden einige textboxen geleert, die restlichen hintergrund felder werden während der übernahme gefüllt
                TextBoxName.Text = ""
                TextBoxNr.Text = ""
                TextBoxPin.Text = ""
                TextBoxEingabe.Text = ""

                'generiert mit erhöhung des count einen neuen standard benutzer namen/nummer, sonst nichts
                If Liste.Visible = True Then
                    ' Liste was shown above, so in this branch the counter is advanced for the
                    ' next default name and number.
                    My.Settings.nrcount = My.Settings.nrcount + 1
                End If
                My.Settings.Save()

                'Zum scrollen in die Liste für jedes Klick des Menü punktes öffnet liste automatisch am Ende des Eintrags 


                On Error GoTo -1
                ' GoTo -1 clears any pending error state first; if scrolling to the last row
                ' fails, the jump simply skips it.
                On Error GoTo nooffenerbereich
                Liste.TabelleListe.FirstDisplayedScrollingRowIndex = (Liste.TabelleListe.RowCount - 1)
nooffenerbereich:
899:
            End If

            'Prüfung ins eingabe Feld Textbox Eingabe das nutzdaten enthalten sind ist während der Ausgabe bereits Standartmäßig eingebaut.
        End If

1000:
        ' While the import dialog is open, a minimized Liste is left minimized, since ExternImport
        ' minimized it on purpose.
        If Import_Dialog.Visible = True Then
        Else
            If Liste.WindowState = FormWindowState.Minimized Then
                Liste.WindowState = FormWindowState.Normal
            End If
        End If

        ' This runs in both cases, so an already open list is only brought to the front.
        Liste.Visible = True
        Liste.BringToFront()
2000:
    End Sub

    'Kopfzeile wird gesetzt und geschrieben, wenn die Liste geöffnet wird. 
    'Numeriut die Zeile 1 mit eins da die Kopfzeile automatisch immer eine Zeile ist, so wird in die Kopfzeile nach arkel 1 eingefügt.
    Public Sub Liste_Kopfzeile()
        'Neue Zeile sicherstellen ab der Zeile 1 sonst "Zeile 0 ist Kopfzeile"

        Liste.TabelleListe.Rows.Clear()

        '-------------------------------------------------------------------
        Liste.TabelleListe.Columns(0).Name = Spalte0
        Liste.TabelleListe.Columns(1).Name = Spalte1
        Liste.TabelleListe.Columns(2).Name = Spalte2
        Liste.TabelleListe.Columns(3).Name = Spalte3
        Liste.TabelleListe.Columns(4).Name = Spalte4
        Liste.TabelleListe.Columns(5).Name = Spalte5
        Liste.TabelleListe.Columns(6).Name = Spalte6
        Liste.TabelleListe.Columns(7).Name = Spalte7
        Liste.TabelleListe.Columns(8).Name = Spalte8
        Liste.TabelleListe.Columns(9).Name = Spalte9
        Liste.TabelleListe.Columns(10).Name = Spalte10
        Liste.TabelleListe.Columns(11).Name = Spalte11
        Liste.TabelleListe.Columns(12).Name = Spalte12
        Liste.TabelleListe.Columns(13).Name = Spalte13
        Liste.TabelleListe.Columns(14).Name = Spalte14
        Liste.TabelleListe.Columns(15).Name = Spalte15
        Liste.TabelleListe.Columns(16).Name = Spalte16
        Liste.TabelleListe.Columns(17).Name = Spalte17
        Liste.TabelleListe.Columns(18).Name = Spalte18
        Liste.TabelleListe.Columns(19).Name = Spalte19
        Liste.TabelleListe.Columns(20).Name = Spalte20
        Liste.TabelleListe.Columns(21).Name = Spalte21
        Liste.TabelleListe.Columns(22).Name = Spalte22
        Liste.TabelleListe.Columns(23).Name = Spalte23
        Liste.TabelleListe.Columns(24).Name = Spalte24
        Liste.TabelleListe.Columns(25).Name = Spalte25

        'Angabe neuer Zeile mit Index
        Dim index As Integer = Liste.TabelleListe.Rows.Add
        Dim rue As DataGridViewRow = Liste.TabelleListe.Rows.Item(index)

        'Texstil festl.
        Liste.TabelleListe.Rows(0).DefaultCellStyle = New System.Windows.Forms.DataGridViewCellStyle() With {.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold)}

        'Inhalt zuweissen
        rue.Cells.Item(Spalte0).Value = Ueberschrift0
        ' Cells are looked up by the column names set above, so those names must be assigned first
        ' and each SpalteN must stay distinct.
        rue.Cells.Item(Spalte1).Value = Ueberschrift1
        rue.Cells.Item(Spalte2).Value = Ueberschrift2
        rue.Cells.Item(Spalte3).Value = Ueberschrift3
        rue.Cells.Item(Spalte4).Value = Ueberschrift4
        rue.Cells.Item(Spalte5).Value = Ueberschrift5
        rue.Cells.Item(Spalte6).Value = Ueberschrift6
        rue.Cells.Item(Spalte7).Value = Ueberschrift7
        rue.Cells.Item(Spalte8).Value = Ueberschrift8
        rue.Cells.Item(Spalte9).Value = Ueberschrift9
        rue.Cells.Item(Spalte10).Value = Ueberschrift10
        rue.Cells.Item(Spalte11).Value = Ueberschrift11
        rue.Cells.Item(Spalte12).Value = Ueberschrift12
        rue.Cells.Item(Spalte13).Value = Ueberschrift13
        rue.Cells.Item(Spalte14).Value = Ueberschrift14
        rue.Cells.Item(Spalte15).Value = Ueberschrift15
        rue.Cells.Item(Spalte16).Value = Ueberschrift16
        rue.Cells.Item(Spalte17).Value = Ueberschrift17
        rue.Cells.Item(Spalte18).Value = Ueberschrift18
        rue.Cells.Item(Spalte19).Value = Ueberschrift19
        rue.Cells.Item(Spalte20).Value = Ueberschrift20
        rue.Cells.Item(Spalte21).Value = Ueberschrift21
        rue.Cells.Item(Spalte22).Value = Ueberschrift22
        rue.Cells.Item(Spalte23).Value = Ueberschrift23
        rue.Cells.Item(Spalte24).Value = Ueberschrift24
        rue.Cells.Item(Spalte25).Value = Ueberschrift25

        'Schreibschütz Richtungen
        Liste.TabelleListe.Rows(0).ReadOnly = True
        ' The header row and the running-number column are read-only and frozen, so they stay in
        ' view while scrolling.
        Liste.TabelleListe.Columns(0).ReadOnly = True

        Liste.TabelleListe.Rows(0).Frozen = True
        Liste.TabelleListe.Columns(0).Frozen = True

        'nrcount auf generierung und übertragung wird wieder auf 1 gestzt, wenn liste keine einträge Enthält 
        My.Settings.nrcount = 1
        ' Every rebuild of the header restarts numbering at 1 and saves it at once.
        My.Settings.Save()
    End Sub
    'füllt die Liste welche Werte wann ermittelt werden ist nicht an dieser stelle bestimmt, entspricht der reihenfolge der spalten in den settings fentsrterstellen 
    Public Sub Liste_fuellen()
        'Neue Zeile sicherstellen ab der Zeile 1 sonst "Zeile 0 ist Kopfzeile"
        Dim index As Integer = Liste.TabelleListe.Rows.Add
        Dim rue As DataGridViewRow = Liste.TabelleListe.Rows.Item(index)

        'Texstil festleg für inhalt, intensität muss nicht explizit angegeben werden hier
        Liste.TabelleListe.Rows(1).DefaultCellStyle = New System.Windows.Forms.DataGridViewCellStyle() With {.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular)}

        'Inhalt zuweissen
        rue.Cells.Item(Spalte0).Value = Liste.TabelleListe.RowCount - 1
        rue.Cells.Item(Spalte1).Value = TextBoxNr.Text
        rue.Cells.Item(Spalte2).Value = TextBoxName.Text
        rue.Cells.Item(Spalte3).Value = TextBoxPin.Text
        rue.Cells.Item(Spalte4).Value = TextBoxH10.Text
        rue.Cells.Item(Spalte5).Value = TextBoxIK3x.Text
        rue.Cells.Item(Spalte6).Value = TextBoxIK3n.Text
        rue.Cells.Item(Spalte7).Value = TextBoxIK2x.Text
        rue.Cells.Item(Spalte8).Value = TextBoxIK2n.Text
        rue.Cells.Item(Spalte9).Value = TextBoxZKx.Text
        rue.Cells.Item(Spalte10).Value = TextBoxZKn.Text
        rue.Cells.Item(Spalte11).Value = TextBoxZXUA.Text
        rue.Cells.Item(Spalte12).Value = TextBoxSV_SI.Text
        rue.Cells.Item(Spalte13).Value = TextBoxH8.Text
        rue.Cells.Item(Spalte14).Value = TextBoxHTS.Text
        rue.Cells.Item(Spalte15).Value = TextBoxDorma.Text
        rue.Cells.Item(Spalte16).Value = TextBoxW34.Text
        rue.Cells.Item(Spalte17).Value = TextBoxW32.Text
        rue.Cells.Item(Spalte18).Value = TextBoxW26.Text
        rue.Cells.Item(Spalte19).Value = TextBoxTM.Text
        rue.Cells.Item(Spalte20).Value = TextBoxISMC.Text
        rue.Cells.Item(Spalte21).Value = TextBoxMSB.Text
        rue.Cells.Item(Spalte22).Value = TextBoxLSB.Text
        rue.Cells.Item(Spalte23).Value = TextBoxISMD.Text
        rue.Cells.Item(Spalte24).Value = TextBoxMSBMD.Text
        rue.Cells.Item(Spalte25).Value = TextBoxLSBMD.Text

    End Sub
    'ändert die Spalten der Ablage Liste ein/aus Blenden bzw. Separieren der Spalten in den Einstellungen
    Public Sub Liste_Reorganisieren()

        'Lfd.
        If My.Settings.Lfd = 0 Then
            ' Each column flag works the same way: 0 hides the column and any other value shows
            ' it. Columns are addressed by member, not by SpalteN index.
            Liste.Lfd.Visible = False
        Else
            Liste.Lfd.Visible = True
        End If
        'Nr.
        If My.Settings.Nr = 0 Then
            Liste.Nr.Visible = False
        Else
            Liste.Nr.Visible = True
        End If
        'Name
        If My.Settings.Name = 0 Then
            Liste.Name_.Visible = False
        Else
            Liste.Name_.Visible = True
        End If
        'Pin
        If My.Settings.PinX = 0 Then
            Liste.Pin.Visible = False
        Else
            Liste.Pin.Visible = True
        End If

        'Hex10
        If My.Settings.Hex10 = 0 Then
            Liste.Hex10.Visible = False
        Else
            Liste.Hex10.Visible = True
        End If

        'IK2
        If My.Settings.IK2 = 0 Then
            Liste.IK2.Visible = False
        Else
            Liste.IK2.Visible = True
        End If

        'IK3
        If My.Settings.IK3 = 0 Then
            Liste.IK3.Visible = False
        Else
            Liste.IK3.Visible = True
        End If

        'ZK
        If My.Settings.ZK = 0 Then
            Liste.ZK.Visible = False
        Else
            Liste.ZK.Visible = True
        End If

        'IK2_10
        If My.Settings.IK2_10 = 0 Then
            Liste.IK2_10.Visible = False
        Else
            Liste.IK2_10.Visible = True
        End If

        'IK3_10
        If My.Settings.IK3_10 = 0 Then
            Liste.IK3_10.Visible = False
        Else
            Liste.IK3_10.Visible = True
        End If

        'ZK_16
        If My.Settings.ZK_16 = 0 Then
            Liste.ZK_16.Visible = False
        Else
            Liste.ZK_16.Visible = True
        End If

        'ZXUA
        If My.Settings.ZXUA = 0 Then
            Liste.ZXUA.Visible = False
        Else
            Liste.ZXUA.Visible = True
        End If


        'Hex8
        If My.Settings.Hex8 = 0 Then
            Liste.Hex8.Visible = False
        Else
            Liste.Hex8.Visible = True
        End If


        'HTS
        If My.Settings.HTS = 0 Then
            Liste.HTS.Visible = False
        Else
            Liste.HTS.Visible = True
        End If

        'Doma
        If My.Settings.Dorma = 0 Then
            Liste.Dorma.Visible = False
        Else
            Liste.Dorma.Visible = True
        End If

        'W34
        If My.Settings.W34 = 0 Then
            Liste.W34.Visible = False
        Else
            Liste.W34.Visible = True
        End If

        'W32
        If My.Settings.W32 = 0 Then
            Liste.W32.Visible = False
        Else
            Liste.W32.Visible = True
        End If

        'W26
        If My.Settings.W26 = 0 Then
            Liste.W26.Visible = False
        Else
            Liste.W26.Visible = True
        End If

        'TM
        If My.Settings.TM = 0 Then
            Liste.TM.Visible = False
        Else
            Liste.TM.Visible = True
        End If

        'SV/SI
        If My.Settings.SV_SI = 0 Then
            Liste.SV_SI.Visible = False
        Else
            Liste.SV_SI.Visible = True
        End If

        '6 Zeichen S
        'MSBMC
        If My.Settings.MSBMC = 0 Then
            Liste.MSBMC.Visible = False
        Else
            Liste.MSBMC.Visible = True
        End If

        'LSBMC
        If My.Settings.LSBMC = 0 Then
            Liste.LSBMC.Visible = False
        Else
            Liste.LSBMC.Visible = True
        End If

        'ISMC
        If My.Settings.ISMC = 0 Then
            Liste.ISMC.Visible = False
        Else
            Liste.ISMC.Visible = True
        End If

        '6 Zeichen D
        'MSBMD
        If My.Settings.MSBMD = 0 Then
            Liste.MSBMD.Visible = False
        Else
            Liste.MSBMD.Visible = True
        End If

        'LSBMD
        If My.Settings.LSBMD = 0 Then
            Liste.LSBMD.Visible = False
        Else
            Liste.LSBMD.Visible = True
        End If

        'ISMD
        If My.Settings.ISMD = 0 Then
            Liste.ISMD.Visible = False
        Else
            Liste.ISMD.Visible = True
        End If

    End Sub

#End Region


#Region "Liste Löschen Import"
    'Import Formular wird geöffnet, form wird vor dem laden mit einer meldung aufgehalten um sicherzustellen das liste komplett gelöscht ist. 
    Private Sub ExternImport()

        Dim ListenZeilenAnzahl As Integer = Liste.TabelleListe.RowCount()
        'Zum vergleich sicherstellen das die Csv Datei, die importiert werden soll mit den aktuell angezeigten Spalten und Zeilen übereinstimmt. 

        'Variable für Überprüfung der grösse der aktuellen zur anzahl der zu importierenden Spalten ermitteln Feste überschrift bleibt hier, und liest sich aus globaler festlegung aus!!

        If ListenZeilenAnzahl > 1 Then
            ' RowCount above 1 means data rows exist besides the header; import is only allowed on
            ' an empty list.
            Meldung = "Bitte zuerst die Liste schließen oder Inhalt der Liste löschen."
            Typ = vbInformation
            Titel = "Abruch"
            Msg_Box()
        Else
            ' weiter zum Import
            Timer1.Enabled = False
            Timer1.Enabled = False
            TextBoxEingabe.BackColor = SystemColors.ButtonHighlight
            ' The main form and Liste are disabled, minimized and removed from the taskbar, so
            ' only Import_Dialog can be used while it is open.
            Me.Enabled = False 'Sicheres MessageBox Style2 Sperren
            Me.WindowState = FormWindowState.Minimized 'Sicheres MessageBox Style2 Sperren
            Me.ShowInTaskbar = False 'Sicheres MessageBox Style2 Sperren
            CodeRechnerMI.Enabled = False
            ListeEinblendenMI.Enabled = False
            EinstellungenMI.Enabled = False

            Liste.Enabled = False
            Liste.WindowState = FormWindowState.Minimized 'Sicheres MessageBox Style2
            Liste.ShowInTaskbar = False 'Sicheres MessageBox Style2

            Import_Dialog.Show()
        End If
    End Sub
#End Region

#Region "Liste letzte Zeile Löschen"
    'letzte zeile von der liste löschen
    Private Sub ButtonZeileLöschen_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonZeileLöschen.Click
        ' RowCount includes the header row at index 0, so a value of 1 or less means there is no
        ' data row to delete.
        Dim Zeilen As Integer = Liste.TabelleListe.RowCount
        Dim index3 As Integer = Zeilen - 1
        Dim MesgX As Integer = Liste.TabelleListe.ColumnCount - 1
        Dim i, index As Integer

        'form muss vorhanden sein und das Rowcount muss größer 1 sein
        If Zeilen <= 1 Then
            'nothing
        Else

            'Meldungen an-/ausschalten
            If My.Settings.Allgemeine_Warnungen = 1 Then

            Else
                'fargebung zeile rot
                For index = 0 To MesgX
                    ' The row is marked red before the question, so the user sees which row will
                    ' go.
                    Liste.TabelleListe.Rows(index3).Cells(index).Style.BackColor = Color.Red
                Next

                Meldung = "Die letzte Zeile wirklich unwiederuflich löschen?"
                Titel = "Sicherheitsanfrage"
                ' DefaultButton2 puts the focus on Cancel, so pressing Enter does not delete.
                Typ = vbOKCancel + vbQuestion + vbDefaultButton2
                Msg_Box()

                'Auswertung der Messagebox
                If Schaltfläche = vbOK Then
                    GoTo ldtr
                Else
                    If Schaltfläche = vbCancel Then
                        'Fargen zurück
                        For i = 0 To MesgX
                            Liste.TabelleListe.Rows(Zeilen - 1).Cells(i).Style.BackColor = Color.White
                        Next
                        GoTo cndt
                    Else
                    End If
                End If
            End If

' Reached by OK, by Retry, or straight through when warnings are off; each pass removes exactly
' one row.
ldtr:       'Abarbeitung OK

            'Die lezte Zeile löschen
            Zeilen = Zeilen - 1
            ' Lowering RowCount by one drops the last row; with warnings off (setting 1), one
            ' click removes one row and then stops at the check below.
            Liste.TabelleListe.RowCount = (Zeilen)

            'nrcount bei Löschvorgang runterzählen
            My.Settings.nrcount = (My.Settings.nrcount - 1)
            'nur den wert 1 als minimum zulassen
            If My.Settings.nrcount < 1 Then My.Settings.nrcount = 1
            My.Settings.Save()
            'wenn alle zeilen gelöscht
            If Zeilen = 1 Then
                ' Only the header row remains, so there is nothing more to offer for deletion.
                GoTo cndt
            End If

            'Sicherheitsmeldung zur nächsten Zeile
            If My.Settings.Allgemeine_Warnungen = 1 Then
                GoTo cndt 'Abstellen der Sicherheitsmeldung

            Else
                'fargebung zeile rot
                index3 = Zeilen - 1
                For index = 0 To MesgX
                    Liste.TabelleListe.Rows(index3).Cells(index).Style.BackColor = Color.Red
                Next

                Meldung = "Die nächste (letzte) Zeile ebenfalls unwiederruflich löschen?"
                Titel = "Sicherheitsanfrage"
                ' Retry means "delete this one too" and jumps back to ldtr; DefaultButton2 makes
                ' Cancel the default, so pressing Enter keeps the row.
                Typ = vbRetryCancel + vbQuestion + vbDefaultButton2
                Msg_Box()

                'Auswertung der Messagebox
                If Schaltfläche = vbRetry Then
                    GoTo ldtr
                Else
                    If Schaltfläche = vbCancel Then
                        Dim i2 As Integer
                        'Fargen von durch Cancelvorgang ungelöschter zeile auf Ursprungsfarbe zurücksetzen
                        For i2 = 0 To MesgX
                            ' The row kept by Cancel is set back to white, not to any earlier
                            ' colour.
                            Liste.TabelleListe.Rows(Zeilen - 1).Cells(i2).Style.BackColor = Color.White
                        Next
                    Else
                    End If
                End If
            End If
        End If
cndt:   'Abarbeitung Abbrechen
        TextBoxEingabe.Focus()
        Timer1.Enabled = False
        TextBoxEingabe.BackColor = SystemColors.ButtonHighlight
    End Sub
    Private Sub ButtonListeLöschen_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonListeLöschen.Click
        Call Liste.AllesLöschenToolStripMenuItem_Click()
    End Sub

#End Region


    Private Sub MenüBeenden_Click() Handles ProgrammBeenden.Click
        TextBoxEingabe.Focus()
        Timer1.Enabled = False
        ' The input is cleared before Close, so no leftover text is carried into closing.
        TextBoxEingabe.ResetText()
        TextBoxEingabe.BackColor = SystemColors.ButtonHighlight
        Me.Close()
    End Sub

#Region "Homepage - Info und Hilfedateien"
    Public Sub HilfeToolStripMenuItem_Click() Handles HilfeToolStripMenuItem.Click
        'PDF Datei mit Hilfefunktion laden
        On Error GoTo 200

        Dim pInfo = New ProcessStartInfo
        With pInfo
            .WorkingDirectory = Application.StartupPath
            ' The help file is expected next to the executable under the name Hilfe.pdf.
            .FileName = Application.StartupPath & "/Hilfe.pdf"
        End With

        ' With the default shell execute, the PDF opens in whatever program is associated with it;
        ' a missing file or no handler raises an error that jumps to label 200.
        Process.Start(pInfo)

        TextBoxEingabe.Focus()
        Timer1.Enabled = False
        TextBoxEingabe.ResetText()
        TextBoxEingabe.BackColor = SystemColors.ButtonHighlight
        Exit Sub

200:
        ' Both causes share one message because the handler cannot tell them apart.
        Meldung = "   Hilfedatei nicht gefunden" & vbCr & "                     oder" & vbCr & "kein Akrobat Reader installiert."
        Titel = "Fehler"
        Typ = vbOKOnly + vbCritical
        Msg_Box()

        TextBoxEingabe.Focus()
        Timer1.Enabled = False
        TextBoxEingabe.ResetText()
        TextBoxEingabe.BackColor = SystemColors.ButtonHighlight
300:
    End Sub
    Public Sub HomepageToolStripMenuItem_Click() Handles HomepageToolStripMenuItem.Click
        Process.Start("http://www.valritix.npage.de")
    End Sub
    Public Sub DownloadseiteToolStripMenuItem_Click() Handles DownloadseiteToolStripMenuItem.Click
        Process.Start("http://www.valritix.npage.de/cr-downloads.html")
    End Sub

    Private Sub MenüInfo_Click() Handles MenüInfo.Click
        ' The Info window is shown modeless, so the other windows are disabled to keep input on
        ' it.
        Counter.Visible = False 'Sicheres MessageBox Style2

        Me.Enabled = False
        Liste.Enabled = False 'Sicheres MessageBox Style2
        Import_Dialog.Enabled = False
        Info.Show()
        TextBoxEingabe.BackColor = SystemColors.ButtonHighlight
    End Sub

#End Region
End Class
