''' <summary>
''' Shows the machine's BIOS ID and UUID, read from CodeRechner when the window loads, so the user
''' can request a license. Email_Click puts both values into a mailto message body, so it relies on
''' the Load handler having filled the Biosid and serial fields first. Every way of closing the
''' window stops CodeRechner.Timer1, clears and refocuses its input box, and re-enables CodeRechner
''' and Liste. The PayPal button only opens a payment page in the default browser.
''' </summary>
Public Class Lizenz

    Dim Biosid As String
    Dim serial As String
    Private Sub Lizenz_anzeigen(sender As Object, e As EventArgs) Handles MyBase.Load 'Lizenz-Fenster
        ' Any runtime error while reading the IDs jumps to the same failure display as an "Error"
        ' result.
        On Error GoTo 4500
        Biosid = CodeRechner.Bios_ID
        ' "Error" is the failure marker; the empty Then branch lets a BIOS failure fall through to
        ' label 4500 without reading the UUID.
        If Biosid = "Error" Then
        Else
            serial = CodeRechner.UU_ID
            If serial = "Error" Then
                GoTo 4500
            End If
            TextBox2.Text = Biosid
            TextBox3.Text = serial
            ' Skips the failure block when both IDs were read.
            GoTo 5000
        End If
4500:   TextBox2.Text = "Fehler!"
        TextBox3.Text = "Fehler!"
        MsgBox("Es ist nicht möglich die für die Lizenz nötigen rechnerspezifischen Daten auszulesen. Versuchen Sie es noch einmal mit Administratorrechten. Sollte auch das fehlschlagen, ist Ihr Windows 10 fehlerhaft und es kann keine Lizenz angefordert werden.")
5000:
    End Sub
    Private Sub OK_Click(sender As Object, e As EventArgs) Handles OK.Click 'close am OK-Button
        CodeRechner.Timer1.Enabled() = False 'Timer aus
        CodeRechner.TextBoxEingabe.ResetText()
        CodeRechner.TextBoxEingabe.BackColor = System.Drawing.SystemColors.ButtonHighlight
        CodeRechner.TextBoxEingabe.Focus()
        CodeRechner.Enabled() = True
        Liste.Enabled() = True
        Me.Close() 'Info geht zu
    End Sub
    ''' <summary>
    ''' Runs on every close, including Me.Close from OK and Email, so closing with the window's X
    ''' button also restores CodeRechner and Liste.
    ''' </summary>
    Public Sub CodeRechner_FormClosing(sender As Object, e As FormClosingEventArgs) Handles Me.FormClosing 'Lizenzanforderung aufheben
        CodeRechner.Timer1.Enabled() = False 'Timer aus
        CodeRechner.TextBoxEingabe.ResetText()
        CodeRechner.TextBoxEingabe.BackColor = System.Drawing.SystemColors.ButtonHighlight
        CodeRechner.TextBoxEingabe.Focus()
        CodeRechner.Enabled() = True
        Liste.Enabled() = True
    End Sub

    Private Sub NeueNachricht(sRecipient As String, Optional sSubject As String = "", Optional sBody As String = "") 'Email senden
        Dim sParam As String = ""
        ' Each part is added only when non-empty, so with no subject and no body the URI holds
        ' just the recipient.
        If sSubject.Length > 0 Then
            AddMailParam(sParam, "subject=" & sSubject)
        End If

        If sBody.Length > 0 Then
            ' Replacing LF first turns vbNewLine (CR+LF) into %0d%0a, keeping line breaks intact
            ' inside the mailto URI.
            AddMailParam(sParam, "body=" & sBody.Replace(vbLf, "%0a").Replace(vbCr, "%0d"))
        End If

        Process.Start("mailto: " & sRecipient & sParam)
    End Sub

    ''' <summary>
    ''' The first parameter gets "?" and later ones "&amp;", so subject then body gives
    ''' ?subject=...&amp;body=....
    ''' </summary>
    Private Sub AddMailParam(ByRef sAllParam As String, sParam As String) 'Email senden
        If sAllParam = String.Empty Then
            sAllParam = "?" & sParam
        Else
            sAllParam = sAllParam & "&" & sParam
        End If
    End Sub

    Private Sub Email_Click(sender As Object, e As EventArgs) Handles Email.Click
        ' The body uses the Biosid and serial fields as read at load, not the text boxes.
        NeueNachricht("lizenz@spendenpost.example", "CodeRechner Lizenz", "BIOS-ID:" & vbNewLine & Biosid & vbNewLine & vbNewLine & "PC-UUID:" & vbNewLine & serial & vbNewLine & vbNewLine & "Vor und Nachname:" & vbNewLine & "..." & vbNewLine & vbNewLine & "PayPal-Adresse:" & vbNewLine & "..." & vbNewLine)
        CodeRechner.Timer1.Enabled() = False 'Timer aus
        CodeRechner.TextBoxEingabe.ResetText()
        CodeRechner.TextBoxEingabe.BackColor = System.Drawing.SystemColors.ButtonHighlight
        CodeRechner.TextBoxEingabe.Focus()
        CodeRechner.Enabled() = True
        Liste.Enabled() = True
        Me.Close()
    End Sub

    Private Sub Paypalbutton_Click(sender As Object, e As EventArgs) Handles PayPalbutton.Click
        Process.Start("https://www.paypal.me/spendenkonto/10")
    End Sub
End Class
