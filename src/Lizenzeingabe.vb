Public Class Lizenzeingabe

    ''' <summary>
    ''' Speichert die erhaltenen Lizenzdaten als erste Zeile der Lizenzdatei. Lizenzdatei_testen
    ''' nimmt nur eine Zeile von 41 Zeichen an; Binde- und Leerzeichen zwischen den Gruppen entfallen.
    ''' Geprüft wird die Lizenz erst beim nächsten Programmstart.
    ''' </summary>
    Private Sub OK_Click(sender As Object, e As EventArgs) Handles OK.Click
        Dim Lizenzzeile As String = TextBoxLizenz.Text.Replace("-", "").Replace(" ", "").Trim()
        CodeRechner.Titel = "Lizenzeingabe"
        If Lizenzzeile.Length <> 41 Then
            CodeRechner.Meldung = "Die Lizenzdaten müssen 41 Zeichen lang sein (ohne Binde- und Leerzeichen)." & vbCr &
                                  "Eingegeben wurden " & Lizenzzeile.Length & " Zeichen."
            CodeRechner.Typ = 48
            CodeRechner.Msg_Box()
            Exit Sub
        End If
        On Error GoTo 1000
        System.IO.File.WriteAllText(Application.StartupPath & CodeRechner.FN3, Lizenzzeile & vbCrLf)
        CodeRechner.Meldung = "Die Lizenzdaten wurden gespeichert und werden beim nächsten Programmstart geprüft."
        CodeRechner.Typ = 64
        CodeRechner.Msg_Box()
        Me.Close()
        Exit Sub
1000:   CodeRechner.Meldung = "Die Lizenzdatei konnte nicht geschrieben werden." & vbCr & Err.Description
        CodeRechner.Typ = 16
        CodeRechner.Msg_Box()
    End Sub

    Private Sub Abbrechen_Click(sender As Object, e As EventArgs) Handles Abbrechen.Click
        Me.Close()
    End Sub

    Private Sub Lizenzeingabe_FormClosing(sender As Object, e As FormClosingEventArgs) Handles Me.FormClosing
        CodeRechner.Timer1.Enabled = False
        CodeRechner.Enabled = True
        Liste.Enabled = True
        CodeRechner.TextBoxEingabe.Focus()
    End Sub
End Class
