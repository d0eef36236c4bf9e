''' <summary>
''' Runs an info dialog. When shown, it picks a status image and places itself over the window in
''' use: the main window, the import dialog or the list. It keeps itself inside the screen's working
''' area and fills the version, license and contact labels. While it is open the tray menu is
''' disabled. Closing enables the other windows again and resets the main window's input box.
''' </summary>
Public Class Info
    Private Sub MeLoad() Handles MyBase.Load
    End Sub
    'Info-Form Anpassung
    Sub Me_Shown() Handles Me.Shown
        ' CodeRechner.wwwTester selects one of five resource images; a value outside 0 to 4 leaves
        ' the picture as designed.
        If CodeRechner.wwwTester = 0 Then
            PictureBox1.Image = My.Resources.blau
        End If
        If CodeRechner.wwwTester = 1 Then
            PictureBox1.Image = My.Resources.gelb
        End If
        If CodeRechner.wwwTester = 2 Then
            PictureBox1.Image = My.Resources.orange
        End If
        If CodeRechner.wwwTester = 3 Then
            PictureBox1.Image = My.Resources.grün
        End If
        If CodeRechner.wwwTester = 4 Then
            PictureBox1.Image = My.Resources.rot
        End If

        ' The tray menu stays disabled while the dialog is open; Info_FormClosing enables
        ' CodeRechner.NotifyIconMenuStrip again.
        CodeRechner.NotifyIcon.ContextMenuStrip.Enabled = False
        'Nutzung die Info von Hauptfenster oder vom Listen-Fenster ?
        If Not (CodeRechner.Visible = False Or CodeRechner.WindowState = FormWindowState.Minimized Or CodeRechner.Aktive_Form = "Liste") Then
            GoTo Listen_Nutzung
        End If
        ' If neither the list nor the import dialog is visible and unminimized, there is no window
        ' to center on, so the dialog goes to screen center and skips to the labels.
        If (Liste.Visible = False Or Liste.WindowState = FormWindowState.Minimized) Then
            If Import_Dialog.Visible = False Or Import_Dialog.WindowState = FormWindowState.Minimized Then
                Me.CenterToScreen()
                GoTo Ende
            End If
        End If

        Dim ScreenBreite As Integer = My.Computer.Screen.WorkingArea.Width 'verfügbare Fläche (ohne Taskleiste)
        Dim ScreenHoehe As Integer = My.Computer.Screen.WorkingArea.Height
        Dim e_Breite As Integer = Me.Size.Width
        Dim e_Hoehe As Integer = Me.Size.Height
        Dim e_linksMin As Integer = 0
        Dim e_linksMax As Integer = ScreenBreite - e_Breite
        Dim e_obenMin As Integer = 0
        Dim e_obenMax As Integer = ScreenHoehe - e_Hoehe
        Dim mehrenenAdaptionL As Integer = 0
        Dim mehrenenAdaptionH As Integer = 0

        Dim neuX As Integer
        Dim neuY As Integer
        ' The import dialog wins over the list when both are shown; a minimized import dialog
        ' falls through to the list.
        If Import_Dialog.Visible = True And (Import_Dialog.WindowState = FormWindowState.Normal Or Import_Dialog.WindowState = FormWindowState.Maximized) Then
            ' The / operator yields Double, rounded on assignment; e.g. dialog at X 100 and 600
            ' wide, this form 400 wide: 100 + 300 - 200 = 200.
            neuX = Import_Dialog.Location.X + Import_Dialog.Width / 2 - Me.Width / 2
            neuY = Import_Dialog.Location.Y + Import_Dialog.Height / 2 - Me.Height / 2
        Else
            neuX = Liste.Location.X + Liste.Width / 2 - Me.Width / 2
            neuY = Liste.Location.Y + Liste.Height / 2 - Me.Height / 2
        End If

        ' Positions past the right or bottom edge are pulled back and negative ones set to 0; e.g.
        ' working width 1920 and form width 400 give e_linksMax 1520, so neuX 1700 becomes 1520.
        mehrenenAdaptionH = neuY
        mehrenenAdaptionL = neuX
        If neuX > e_linksMax Then mehrenenAdaptionL = e_linksMax
        If neuY > e_obenMax Then mehrenenAdaptionH = e_obenMax
        If e_linksMin > neuX Then mehrenenAdaptionL = e_linksMin
        If e_obenMin > neuY Then mehrenenAdaptionH = e_obenMin

        Me.Location = New Point(mehrenenAdaptionL, mehrenenAdaptionH)

        GoTo Ende
Listen_Nutzung:

        ScreenBreite = My.Computer.Screen.WorkingArea.Width 'verfügbare Fläche (ohne Taskleiste)
        ScreenHoehe = My.Computer.Screen.WorkingArea.Height
        e_Breite = Me.Size.Width
        e_Hoehe = Me.Size.Height
        e_linksMin = 0
        e_linksMax = ScreenBreite - e_Breite
        e_obenMin = 0
        e_obenMax = ScreenHoehe - e_Hoehe
        mehrenenAdaptionL = 0
        mehrenenAdaptionH = 0

        ' Same centering and clamping as above, but around the main window.
        Dim nX As Integer = CodeRechner.Location.X + CodeRechner.Width / 2 - Me.Width / 2
        Dim nY As Integer = CodeRechner.Location.Y + CodeRechner.Height / 2 - Me.Height / 2

        mehrenenAdaptionH = nY
        mehrenenAdaptionL = nX
        If nX > e_linksMax Then mehrenenAdaptionL = e_linksMax
        If nY > e_obenMax Then mehrenenAdaptionH = e_obenMax
        If e_linksMin > nX Then mehrenenAdaptionL = e_linksMin
        If e_obenMin > nY Then mehrenenAdaptionH = e_obenMin

        Me.Location = New Point(mehrenenAdaptionL, mehrenenAdaptionH)
Ende:
        Label2.Text = "Version: " & My.Application.Info.Version.ToString
        ' Lizenztyp 0, 1 or 2 selects the license text; any other value leaves Label3 empty.
        Dim Lizenz As Decimal = My.Settings.Lizenztyp
        Dim Versionstext As String = ""
        Select Case Lizenz
            Case 0         'Standartversion ohne Lizenz
                Versionstext = "Standardversion" & vbCr & "ohne funktionserweiternde Lizenz"
            Case 1          'erweiterte Version mit Mandantenlizenz
                Versionstext = "Lizensierte erweiterte Version " & vbCr & "Lizensiert für: Muster GmbH, 01234 Beispielstadt"

            Case 2          'erweiterte Version mit Einzelplatzlizenz
                Versionstext = "Lizensierte erweiterte Version" & vbCr & "Einzelplatzlizenz"
        End Select

        Label3.Text = Versionstext

        ' The year range ends at the current year, read each time the dialog is shown.
        Label4.Text = "Programm zur einfachen Umrechnung" & Chr(13) & "oder zur tabellarischen Zusammenstellung" & Chr(13) & "von Datenträgercodes." & Chr(13) & Chr(13) & "© Max Mustermann, 2016 - " & DateTime.Now.Year

        Label5.Text = "kontakt@beispiel.example"
        Label6.Text = "http://www.beispiel.example/"
    End Sub

    ''' <summary>
    ''' Enables the other windows and the tray menu, stops Timer1 and clears the input box;
    ''' CodeRechner comes to front last so it ends above the list.
    ''' </summary>
    Public Sub Info_FormClosing(sender As Object, e As System.Windows.Forms.FormClosingEventArgs) Handles MyBase.FormClosing
        Import_Dialog.Enabled = True
        CodeRechner.NotifyIconMenuStrip.Enabled = True
        Liste.Enabled = True
        Liste.BringToFront()
        CodeRechner.Timer1.Enabled = False
        CodeRechner.TextBoxEingabe.ResetText()
        CodeRechner.TextBoxEingabe.BackColor = System.Drawing.SystemColors.ButtonHighlight
        CodeRechner.Counter.Visible = True
        CodeRechner.TextBoxEingabe.Focus()
        CodeRechner.Enabled = True
        CodeRechner.BringToFront()
    End Sub

    ''' <summary>
    ''' Close also runs Info_FormClosing, restoring the other windows.
    ''' </summary>
    Private Sub Label6_Click(sender As Object, e As EventArgs) Handles Label6.Click
        System.Diagnostics.Process.Start("http://www.beispiel.example")
        Me.Close()
    End Sub
    ''' <summary>
    ''' Hovering shows the label blue and bold; leaving makes it black and underlined, so it reads
    ''' as a link.
    ''' </summary>
    Private Sub MouseOverLabel5() Handles Label5.MouseMove
        Label5.ForeColor = Color.Blue

        Label5.Font = New Font(Label5.Font, FontStyle.Bold)
    End Sub
    Private Sub MouseLeaveLabel5() Handles Label5.MouseLeave
        Label5.ForeColor = Color.Black

        Label5.Font = New Font(Label5.Font, FontStyle.Underline)
    End Sub
    Private Sub MouseOverLabel6() Handles Label6.MouseMove
        Label6.ForeColor = Color.Blue

        Label6.Font = New Font(Label6.Font, FontStyle.Bold)
    End Sub
    Private Sub MouseLeaveLabel6() Handles Label6.MouseLeave
        Label6.ForeColor = Color.Black

        Label6.Font = New Font(Label6.Font, FontStyle.Underline)
    End Sub
    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click
        Me.Close()
    End Sub
    ''' <summary>
    ''' Builds a mailto URI from the recipient and the non-empty subject and body; body line breaks
    ''' become %0d and %0a, e.g. subject "A" and body "x"+CR+"y" give "?subject=A&amp;body=x%0dy".
    ''' </summary>
    Private Sub NeueNachricht(ByVal sRecipient As String, Optional ByVal sSubject As String = "", Optional ByVal sBody As String = "")
        Dim sAllParam As String = String.Empty
        'Betreff
        If sSubject.Length > 0 Then
            'Parameter anfügen
            AddMailParam(sAllParam, "subject=" & sSubject)
        End If
        'Nachricht
        If sBody.Length > 0 Then
            'Parameter anfügen
            AddMailParam(sAllParam, "body=" & sBody.Replace(vbCr, "%0d").Replace(vbLf, "%0a"))
        End If
        Process.Start("mailto: " & sRecipient & sAllParam)
    End Sub
    ''' <summary>
    ''' The first parameter starts the query with ?, later ones are joined with &amp;.
    ''' </summary>
    Private Sub AddMailParam(ByRef sAllParam As String, ByVal sParam As String)
        If sAllParam = String.Empty Then
            'erster Parameter "?" anführen
            sAllParam = "?" & sParam
        Else
            sAllParam = sAllParam & "&" & sParam
        End If
    End Sub

    ''' <summary>
    ''' The empty body is skipped, so only the subject is added; the input box is reset before
    ''' Close, which also runs Info_FormClosing.
    ''' </summary>
    Private Sub Email_Click(sender As System.Object, e As System.EventArgs) Handles Label5.Click
        NeueNachricht("kontakt@beispiel.example", "CodeRechner, Frage", "")
        CodeRechner.Timer1.Enabled = False
        CodeRechner.TextBoxEingabe.ResetText()
        CodeRechner.TextBoxEingabe.BackColor = System.Drawing.SystemColors.ButtonHighlight
        CodeRechner.TextBoxEingabe.Focus()
        CodeRechner.Enabled = True
        Liste.Enabled = True
        Me.Close()
    End Sub
End Class
