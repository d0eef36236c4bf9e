' Handles the settings-menu checkboxes, double-click copy and paste for the result text boxes,
' mouse-over focusing, the tray icon menu and a check of the settings file for the CodeRechner
' form. Each checkbox handler copies its check state into My.Settings and shows or hides the Liste
' member with the matching name. It then empties the input box, saves the settings and calls
' Liste.SpaltenBreitenErmitteln. The tray menu shares Timer2 and the counter nitimer: leaving the
' menu starts a tick count, hovering over it resets the count, and reaching nitim hides the menu.
' Most handlers here stop Timer1, and closing the tray menu restarts it.
Imports System
Imports System.Drawing
Imports System.Windows.Forms
Imports System.IO
Imports System.Security.Permissions
Imports Microsoft.VisualBasic
Imports Microsoft.VisualBasic.DateAndTime
Imports System.Threading.Thread
Imports System.Deployment.Application
Imports System.Drawing.Drawing2D
Imports System.Runtime.InteropServices
Imports System.Numerics
Imports Microsoft.VisualBasic.FileIO
Imports Microsoft.VisualBasic.ApplicationServices.ApplicationBase
Imports System.Math
Imports System.String
Partial Public Class CodeRechner
    Inherits Form

#Region "Hauptformular-Menüeinträge-Code anwendbar machen"


#Region "Liste Einstellmenü-CheckBox-Handler"


    ''' <summary>
    ''' CheckState converts to Unchecked=0, Checked=1 and Indeterminate=2. This handler hides its
    ''' Liste member only for 0, so any non-zero state, Indeterminate included, shows it. The W34,
    ''' W32, W26, TM and SV_SI handlers below follow the same If/Else form.
    ''' </summary>
    Public Sub CBDorma__Click() Handles CBDorma.Click

        My.Settings.Dorma = CBDorma.CheckState
        If My.Settings.Dorma = 0 Then
            Liste.Dorma.Visible = False
        Else
            Liste.Dorma.Visible = True

        End If


        ' This block recurs in nearly every handler of this file: focus returns to TextBoxEingabe,
        ' Timer1 stops, and the box is emptied and set back to ButtonHighlight. Any partly typed
        ' input is therefore discarded after a settings change.
        TextBoxEingabe.Focus()
        Timer1.Enabled = False
        TextBoxEingabe.ResetText()
        TextBoxEingabe.BackColor = SystemColors.ButtonHighlight

        ' The settings are saved before Liste.SpaltenBreitenErmitteln runs. That call comes after
        ' the Visible change, so it works on the new visibility.
        Call My.Settings.Save()
        Call Einstellungen_speichern()
        Call Liste.SpaltenBreitenErmitteln()
    End Sub

    ''' <summary>
    ''' Same sequence as the handler above, mapping CBW34 to My.Settings.W34 and Liste.W34.
    ''' </summary>
    Public Sub CBW34__Click() Handles CBW34.Click

        My.Settings.W34 = CBW34.CheckState
        If My.Settings.W34 = 0 Then
            Liste.W34.Visible = False
        Else
            Liste.W34.Visible = True

        End If


        TextBoxEingabe.Focus()
        Timer1.Enabled = False
        TextBoxEingabe.ResetText()
        TextBoxEingabe.BackColor = SystemColors.ButtonHighlight

        Call My.Settings.Save()
        Call Einstellungen_speichern()
        Call Liste.SpaltenBreitenErmitteln()
    End Sub

    Public Sub CBW32__Click() Handles CBW32.Click

        My.Settings.W32 = CBW32.CheckState
        If My.Settings.W32 = 0 Then
            Liste.W32.Visible = False
        Else
            Liste.W32.Visible = True

        End If


        TextBoxEingabe.Focus()
        Timer1.Enabled = False
        TextBoxEingabe.ResetText()
        TextBoxEingabe.BackColor = SystemColors.ButtonHighlight

        Call My.Settings.Save()
        Call Einstellungen_speichern()
        Call Liste.SpaltenBreitenErmitteln()
    End Sub

    Public Sub CBW26__Click() Handles CBW26.Click

        My.Settings.W26 = CBW26.CheckState
        If My.Settings.W26 = 0 Then
            Liste.W26.Visible = False
        Else
            Liste.W26.Visible = True

        End If

        TextBoxEingabe.Focus()
        Timer1.Enabled = False
        TextBoxEingabe.ResetText()
        TextBoxEingabe.BackColor = SystemColors.ButtonHighlight

        Call My.Settings.Save()
        Call Einstellungen_speichern()
        Call Liste.SpaltenBreitenErmitteln()
    End Sub

    Public Sub CBTM__Click() Handles CBTM.Click

        My.Settings.TM = CBTM.CheckState
        If My.Settings.TM = 0 Then
            Liste.TM.Visible = False
        Else
            Liste.TM.Visible = True

        End If

        TextBoxEingabe.Focus()
        Timer1.Enabled = False
        TextBoxEingabe.ResetText()
        TextBoxEingabe.BackColor = SystemColors.ButtonHighlight

        Call My.Settings.Save()
        Call Einstellungen_speichern()
        Call Liste.SpaltenBreitenErmitteln()
    End Sub

    Public Sub CBSV_SI__Click() Handles CBSV_SI.Click

        My.Settings.SV_SI = CBSV_SI.CheckState
        If My.Settings.SV_SI = 0 Then
            Liste.SV_SI.Visible = False
        Else
            Liste.SV_SI.Visible = True

        End If

        TextBoxEingabe.Focus()
        Timer1.Enabled = False
        TextBoxEingabe.ResetText()
        TextBoxEingabe.BackColor = SystemColors.ButtonHighlight

        Call My.Settings.Save()
        Call Einstellungen_speichern()
        Call Liste.SpaltenBreitenErmitteln()
    End Sub

    ''' <summary>
    ''' Unlike the other checkbox handlers, this one changes no Liste member. It saves the new state
    ''' with My.Settings.Save and then rewrites the text already shown in TextBoxSV_SI.
    ''' </summary>
    Public Sub CBSV_Minus__Click() Handles CBSV_Minus.Click

        My.Settings.SV_Minus = CBSV_Minus.CheckState
        TextBoxEingabe.Focus()
        Timer1.Enabled = False
        TextBoxEingabe.ResetText()
        TextBoxEingabe.BackColor = SystemColors.ButtonHighlight

        Call My.Settings.Save()

        ' The direction is chosen from the current text length, not from the new check state. A
        ' 10-character value gains dashes and anything else loses its separators. Example:
        ' "1234567890" becomes "12-34-56-78-90".
        If TextBoxSV_SI.TextLength = 10 Then
            TextBoxSV_SI.Text = Mid(TextBoxSV_SI.Text, 1, 2) + "-" + Mid(TextBoxSV_SI.Text, 3, 2) + "-" + Mid(TextBoxSV_SI.Text, 5, 2) + "-" + Mid(TextBoxSV_SI.Text, 7, 2) + "-" + Mid(TextBoxSV_SI.Text, 9, 2)
        Else
            ' Takes two-character groups starting at positions 1, 4, 7, 10 and 13, which skips the
            ' dash at every third position of a 14-character dashed value, so "12-34-56-78-90"
            ' becomes "1234567890". Mid returns an empty string when the start lies past the end,
            ' so shorter text just yields fewer groups.
            TextBoxSV_SI.Text = Mid(TextBoxSV_SI.Text, 1, 2) + Mid(TextBoxSV_SI.Text, 4, 2) + Mid(TextBoxSV_SI.Text, 7, 2) + Mid(TextBoxSV_SI.Text, 10, 2) + Mid(TextBoxSV_SI.Text, 13, 2)
        End If


        Call Einstellungen_speichern()
        Call Liste.SpaltenBreitenErmitteln()
    End Sub

    ''' <summary>
    ''' Here the values 0 and 1 are tested separately, so Indeterminate (2) leaves Liste.MSBMC
    ''' unchanged instead of showing it. The setting name differs from the checkbox name: CBMSB
    ''' writes MSBMC.
    ''' </summary>
    Public Sub CBMSB__Click() Handles CBMSB.Click

        My.Settings.MSBMC = CBMSB.CheckState
        If My.Settings.MSBMC = 0 Then
            Liste.MSBMC.Visible = False
        End If
        If My.Settings.MSBMC = 1 Then
            Liste.MSBMC.Visible = True

        End If


        TextBoxEingabe.Focus()
        Timer1.Enabled = False
        TextBoxEingabe.ResetText()
        TextBoxEingabe.BackColor = SystemColors.ButtonHighlight

        Call My.Settings.Save()
        Call Einstellungen_speichern()
        Call Liste.SpaltenBreitenErmitteln()
    End Sub

    ''' <summary>
    ''' Same two-test pattern; CBLSB writes My.Settings.LSBMC and toggles Liste.LSBMC.
    ''' </summary>
    Public Sub CBLSB__Click() Handles CBLSB.Click

        My.Settings.LSBMC = CBLSB.CheckState
        If My.Settings.LSBMC = 0 Then
            Liste.LSBMC.Visible = False
        End If
        If My.Settings.LSBMC = 1 Then
            Liste.LSBMC.Visible = True

        End If


        TextBoxEingabe.Focus()
        Timer1.Enabled = False
        TextBoxEingabe.ResetText()
        TextBoxEingabe.BackColor = SystemColors.ButtonHighlight

        Call My.Settings.Save()
        Call Einstellungen_speichern()
        Call Liste.SpaltenBreitenErmitteln()
    End Sub

    ''' <summary>
    ''' Same two-test pattern for CBISMC, My.Settings.ISMC and Liste.ISMC.
    ''' </summary>
    Public Sub CBISMC__Click() Handles CBISMC.Click

        My.Settings.ISMC = CBISMC.CheckState
        If My.Settings.ISMC = 0 Then
            Liste.ISMC.Visible = False
        End If
        If My.Settings.ISMC = 1 Then
            Liste.ISMC.Visible = True

        End If


        TextBoxEingabe.Focus()
        Timer1.Enabled = False
        TextBoxEingabe.ResetText()
        TextBoxEingabe.BackColor = SystemColors.ButtonHighlight

        Call My.Settings.Save()
        Call Einstellungen_speichern()
        Call Liste.SpaltenBreitenErmitteln()
    End Sub

    ''' <summary>
    ''' Same two-test pattern; CBMSBMD writes My.Settings.MSBMD and toggles Liste.MSBMD.
    ''' </summary>
    Public Sub CBMSBMD__Click() Handles CBMSBMD.Click

        My.Settings.MSBMD = CBMSBMD.CheckState
        If My.Settings.MSBMD = 0 Then
            Liste.MSBMD.Visible = False
        End If
        If My.Settings.MSBMD = 1 Then
            Liste.MSBMD.Visible = True

        End If


        TextBoxEingabe.Focus()
        Timer1.Enabled = False
        TextBoxEingabe.ResetText()
        TextBoxEingabe.BackColor = SystemColors.ButtonHighlight

        Call My.Settings.Save()
        Call Einstellungen_speichern()
        Call Liste.SpaltenBreitenErmitteln()
    End Sub

    ''' <summary>
    ''' Same two-test pattern; CBLSBMD writes My.Settings.LSBMD and toggles Liste.LSBMD.
    ''' </summary>
    Public Sub CBLSBMD__Click() Handles CBLSBMD.Click

        My.Settings.LSBMD = CBLSBMD.CheckState
        If My.Settings.LSBMD = 0 Then
            Liste.LSBMD.Visible = False
        End If
        If My.Settings.LSBMD = 1 Then
            Liste.LSBMD.Visible = True

        End If

        TextBoxEingabe.Focus()
        Timer1.Enabled = False
        TextBoxEingabe.ResetText()
        TextBoxEingabe.BackColor = SystemColors.ButtonHighlight

        Call My.Settings.Save()
        Call Einstellungen_speichern()
        Call Liste.SpaltenBreitenErmitteln()
    End Sub

    ''' <summary>
    ''' Same two-test pattern for CBISMD, My.Settings.ISMD and Liste.ISMD.
    ''' </summary>
    Public Sub CBISMD__Click() Handles CBISMD.Click

        My.Settings.ISMD = CBISMD.CheckState
        If My.Settings.ISMD = 0 Then
            Liste.ISMD.Visible = False
        End If
        If My.Settings.ISMD = 1 Then
            Liste.ISMD.Visible = True

        End If

        TextBoxEingabe.Focus()
        Timer1.Enabled = False
        TextBoxEingabe.ResetText()
        TextBoxEingabe.BackColor = SystemColors.ButtonHighlight

        Call My.Settings.Save()
        Call Einstellungen_speichern()
        Call Liste.SpaltenBreitenErmitteln()
    End Sub

#End Region


#Region "TextBox in Zwischenablage kopieren"

    ''' <summary>
    ''' Copies the box's text to the clipboard on double-click. Clipboard.SetText throws for an
    ''' empty string and can throw while another process holds the clipboard. On Error GoTo 2000
    ''' then jumps straight to the end, so for an empty box the input box is not reset.
    ''' </summary>
    Private Sub TextBoxH10_DoubleClick(sender As Object, e As EventArgs) Handles TextBoxH10.DoubleClick
        On Error GoTo 2000
        ' Clear runs before SetText, so a failing SetText leaves the clipboard empty rather than
        ' holding its previous content.
        My.Computer.Clipboard.Clear()
        My.Computer.Clipboard.SetText(Me.TextBoxH10.Text)
        TextBoxEingabe.Focus()
        Timer1.Enabled = False
        TextBoxEingabe.ResetText()
        TextBoxEingabe.BackColor = SystemColors.ButtonHighlight
2000:
    End Sub
    ''' <summary>
    ''' Same copy pattern as TextBoxH10, for TextBoxIK2n; each double-click handler that follows
    ''' differs only in its source text box.
    ''' </summary>
    Private Sub TextBoxIK2n_DoubleClick(sender As Object, e As EventArgs) Handles TextBoxIK2n.DoubleClick
        On Error GoTo 2000
        My.Computer.Clipboard.Clear()
        My.Computer.Clipboard.SetText(Me.TextBoxIK2n.Text)
        TextBoxEingabe.Focus()
        Timer1.Enabled = False
        TextBoxEingabe.ResetText()
        TextBoxEingabe.BackColor = SystemColors.ButtonHighlight
2000:
    End Sub

    Private Sub TextBoxIK2x_DoubleClick(sender As Object, e As EventArgs) Handles TextBoxIK2x.DoubleClick
        On Error GoTo 2000
        My.Computer.Clipboard.Clear()
        My.Computer.Clipboard.SetText(Me.TextBoxIK2x.Text)
        TextBoxEingabe.Focus()
        Timer1.Enabled = False
        TextBoxEingabe.ResetText()
        TextBoxEingabe.BackColor = SystemColors.ButtonHighlight
2000:
    End Sub

    Private Sub TextBoxIK3n_DoubleClick(sender As Object, e As EventArgs) Handles TextBoxIK3n.DoubleClick
        On Error GoTo 2000
        My.Computer.Clipboard.Clear()
        My.Computer.Clipboard.SetText(Me.TextBoxIK3n.Text)
        TextBoxEingabe.Focus()
        Timer1.Enabled = False
        TextBoxEingabe.ResetText()
        TextBoxEingabe.BackColor = SystemColors.ButtonHighlight
2000:
    End Sub

    Private Sub TextBoxIK3x_DoubleClick(sender As Object, e As EventArgs) Handles TextBoxIK3x.DoubleClick
        On Error GoTo 2000
        My.Computer.Clipboard.Clear()
        My.Computer.Clipboard.SetText(Me.TextBoxIK3x.Text)
        TextBoxEingabe.Focus()
        Timer1.Enabled = False
        TextBoxEingabe.ResetText()
        TextBoxEingabe.BackColor = SystemColors.ButtonHighlight
2000:
    End Sub

    Private Sub TextBoxZKn_DoubleClick(sender As Object, e As EventArgs) Handles TextBoxZKn.DoubleClick
        On Error GoTo 2000
        My.Computer.Clipboard.Clear()
        My.Computer.Clipboard.SetText(Me.TextBoxZKn.Text)
        TextBoxEingabe.Focus()
        Timer1.Enabled = False
        TextBoxEingabe.ResetText()
        TextBoxEingabe.BackColor = SystemColors.ButtonHighlight
2000:
    End Sub

    Private Sub TextBoxZKx_DoubleClick(sender As Object, e As EventArgs) Handles TextBoxZKx.DoubleClick
        On Error GoTo 2000
        My.Computer.Clipboard.Clear()
        My.Computer.Clipboard.SetText(Me.TextBoxZKx.Text)
        TextBoxEingabe.Focus()
        Timer1.Enabled = False
        TextBoxEingabe.ResetText()
        TextBoxEingabe.BackColor = SystemColors.ButtonHighlight
2000:
    End Sub

    Private Sub TextBoxZXUA_DoubleClick(sender As Object, e As EventArgs) Handles TextBoxZXUA.DoubleClick
        On Error GoTo 2000
        My.Computer.Clipboard.Clear()
        My.Computer.Clipboard.SetText(Me.TextBoxZXUA.Text)
        TextBoxEingabe.Focus()
        Timer1.Enabled = False
        TextBoxEingabe.ResetText()
        TextBoxEingabe.BackColor = SystemColors.ButtonHighlight
2000:
    End Sub

    Private Sub TextBoxH8_DoubleClick(sender As Object, e As EventArgs) Handles TextBoxH8.DoubleClick
        On Error GoTo 2000
        My.Computer.Clipboard.Clear()
        My.Computer.Clipboard.SetText(Me.TextBoxH8.Text)
        TextBoxEingabe.Focus()
        Timer1.Enabled = False
        TextBoxEingabe.ResetText()
        TextBoxEingabe.BackColor = SystemColors.ButtonHighlight
2000:
    End Sub

    ''' <summary>
    ''' The copy handlers from here to TextBoxISMD also match the TextBoxH10 pattern, each reading
    ''' its own box.
    ''' </summary>
    Private Sub TextBoxHTS_DoubleClick(sender As Object, e As EventArgs) Handles TextBoxHTS.DoubleClick

        On Error GoTo 2000
        My.Computer.Clipboard.Clear()
        My.Computer.Clipboard.SetText(Me.TextBoxHTS.Text)
        TextBoxEingabe.Focus()
        Timer1.Enabled = False
        TextBoxEingabe.ResetText()
        TextBoxEingabe.BackColor = SystemColors.ButtonHighlight
2000:
    End Sub

    Private Sub TextBoxDorma_DoubleClick(sender As Object, e As EventArgs) Handles TextBoxDorma.DoubleClick

        On Error GoTo 2000
        My.Computer.Clipboard.Clear()
        My.Computer.Clipboard.SetText(Me.TextBoxDorma.Text)
        TextBoxEingabe.Focus()
        Timer1.Enabled = False
        TextBoxEingabe.ResetText()
        TextBoxEingabe.BackColor = SystemColors.ButtonHighlight
2000:
    End Sub

    Private Sub TextBoxW34_DoubleClick(sender As Object, e As EventArgs) Handles TextBoxW34.DoubleClick

        On Error GoTo 2000
        My.Computer.Clipboard.Clear()
        My.Computer.Clipboard.SetText(Me.TextBoxW34.Text)
        TextBoxEingabe.Focus()
        Timer1.Enabled = False
        TextBoxEingabe.ResetText()
        TextBoxEingabe.BackColor = SystemColors.ButtonHighlight
2000:
    End Sub

    Private Sub TextBoxW32_DoubleClick(sender As Object, e As EventArgs) Handles TextBoxW32.DoubleClick

        On Error GoTo 2000
        My.Computer.Clipboard.Clear()
        My.Computer.Clipboard.SetText(Me.TextBoxW32.Text)
        TextBoxEingabe.Focus()
        Timer1.Enabled = False
        TextBoxEingabe.ResetText()
        TextBoxEingabe.BackColor = SystemColors.ButtonHighlight
2000:
    End Sub

    Private Sub TextBoxW26_DoubleClick(sender As Object, e As EventArgs) Handles TextBoxW26.DoubleClick

        On Error GoTo 2000
        My.Computer.Clipboard.Clear()
        My.Computer.Clipboard.SetText(Me.TextBoxW26.Text)
        TextBoxEingabe.Focus()
        Timer1.Enabled = False
        TextBoxEingabe.ResetText()
        TextBoxEingabe.BackColor = SystemColors.ButtonHighlight
2000:
    End Sub

    Private Sub TextBoxTM_DoubleClick(sender As Object, e As EventArgs) Handles TextBoxTM.DoubleClick

        On Error GoTo 2000
        My.Computer.Clipboard.Clear()
        My.Computer.Clipboard.SetText(Me.TextBoxTM.Text)
        TextBoxEingabe.Focus()
        Timer1.Enabled = False
        TextBoxEingabe.ResetText()
        TextBoxEingabe.BackColor = SystemColors.ButtonHighlight
2000:
    End Sub

    Private Sub TextBoxSV_SI_DoubleClick(sender As Object, e As EventArgs) Handles TextBoxSV_SI.DoubleClick

        On Error GoTo 2000
        My.Computer.Clipboard.Clear()
        My.Computer.Clipboard.SetText(Me.TextBoxSV_SI.Text)
        TextBoxEingabe.Focus()
        Timer1.Enabled = False
        TextBoxEingabe.ResetText()
        TextBoxEingabe.BackColor = SystemColors.ButtonHighlight
2000:
    End Sub

    Private Sub TextBoxMSB_DoubleClick(sender As Object, e As EventArgs) Handles TextBoxMSB.DoubleClick

        On Error GoTo 2000
        My.Computer.Clipboard.Clear()
        My.Computer.Clipboard.SetText(Me.TextBoxMSB.Text)
        TextBoxEingabe.Focus()
        Timer1.Enabled = False
        TextBoxEingabe.ResetText()
        TextBoxEingabe.BackColor = SystemColors.ButtonHighlight
2000:
    End Sub

    Private Sub TextBoxLSB_DoubleClick(sender As Object, e As EventArgs) Handles TextBoxLSB.DoubleClick

        On Error GoTo 2000
        My.Computer.Clipboard.Clear()
        My.Computer.Clipboard.SetText(Me.TextBoxLSB.Text)
        TextBoxEingabe.Focus()
        Timer1.Enabled = False
        TextBoxEingabe.ResetText()
        TextBoxEingabe.BackColor = SystemColors.ButtonHighlight
2000:
    End Sub

    Private Sub TextBoxISMC_DoubleClick(sender As Object, e As EventArgs) Handles TextBoxISMC.DoubleClick

        On Error GoTo 2000
        My.Computer.Clipboard.Clear()
        My.Computer.Clipboard.SetText(Me.TextBoxISMC.Text)
        TextBoxEingabe.Focus()
        Timer1.Enabled = False
        TextBoxEingabe.ResetText()
        TextBoxEingabe.BackColor = SystemColors.ButtonHighlight
2000:
    End Sub

    Private Sub TextBoxMSBMD_DoubleClick(sender As Object, e As EventArgs) Handles TextBoxMSBMD.DoubleClick

        On Error GoTo 2000
        My.Computer.Clipboard.Clear()
        My.Computer.Clipboard.SetText(Me.TextBoxMSBMD.Text)
        TextBoxEingabe.Focus()
        Timer1.Enabled = False
        TextBoxEingabe.ResetText()
        TextBoxEingabe.BackColor = SystemColors.ButtonHighlight
2000:
    End Sub

    Private Sub TextBoxLSBMD_DoubleClick(sender As Object, e As EventArgs) Handles TextBoxLSBMD.DoubleClick

        On Error GoTo 2000
        My.Computer.Clipboard.Clear()
        My.Computer.Clipboard.SetText(Me.TextBoxLSBMD.Text)
        TextBoxEingabe.Focus()
        Timer1.Enabled = False
        TextBoxEingabe.ResetText()
        TextBoxEingabe.BackColor = SystemColors.ButtonHighlight
2000:
    End Sub

    Private Sub TextBoxISMD_DoubleClick(sender As Object, e As EventArgs) Handles TextBoxISMD.DoubleClick

        On Error GoTo 2000
        My.Computer.Clipboard.Clear()
        My.Computer.Clipboard.SetText(Me.TextBoxISMD.Text)
        TextBoxEingabe.Focus()
        Timer1.Enabled = False
        TextBoxEingabe.ResetText()
        TextBoxEingabe.BackColor = SystemColors.ButtonHighlight
2000:
    End Sub

    ''' <summary>
    ''' Works in the opposite direction: double-clicking the input box replaces its text with the
    ''' clipboard text. Clipboard.GetText returns an empty string when the clipboard holds no text.
    ''' No error handler is set here, so an exception from clipboard access is not caught.
    ''' </summary>
    Private Sub TextBoxEingabe_DoubleClick(sender As Object, e As EventArgs) Handles TextBoxEingabe.DoubleClick

        TextBoxEingabe.Text = Clipboard.GetText()
        ' Stops Timer1 and restores the highlight colour like the copy handlers, but keeps the
        ' pasted text instead of resetting it.
        Timer1.Enabled = False
        TextBoxEingabe.BackColor = SystemColors.ButtonHighlight
    End Sub

#End Region


    ''' <summary>
    ''' Shows Lizenzeingabe modelessly. There is no Handles clause, so it runs only when attached
    ''' with AddHandler or called directly.
    ''' </summary>
    Private Sub SeriennummerToolStripMenuItem_LizEingShow(sender As Object, e As EventArgs)
        Lizenzeingabe.Show()

    End Sub

    Private Sub SeriennummerAnfordernToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles SeriennummerAnfordernToolStripMenuItem.Click

        ' Show is modeless, so this form and Liste are disabled first to block their input while
        ' Lizenz is open. They stay disabled until something sets Enabled back to True.
        Me.Enabled = False
        Liste.Enabled = False
        Lizenz.Show()
    End Sub

    Private Sub FaEvvitixToolStripMenuItem1_Click(sender As Object, e As EventArgs) Handles FaEvvitixToolStripMenuItem1.Click

        ' Same disabling pattern as the serial-number entry, here before showing the Evvitix form.
        Me.Enabled = False
        Liste.Enabled = False
        Evvitix.Show()
    End Sub

#Region "Mouse over-Menü Focus"
    ''' <summary>
    ''' With the Autofocus setting at 1, moving the mouse over the form brings it to the front.
    ''' MouseMove fires on each movement, so BringToFront is called repeatedly while the pointer
    ''' moves.
    ''' </summary>
    Private Sub MouseOverFenster() Handles Me.MouseMove
        If My.Settings.Autofocus = 1 Then Call BringToFront()
    End Sub

    Private Sub MouseOverMenü0() Handles Menü1.MouseMove
        If My.Settings.Autofocus = 1 Then Call BringToFront()
    End Sub

    ''' <summary>
    ''' The four top menu entries use MouseHover, which fires after the pointer rests, while the
    ''' form, Menü1 and MenüDummy react to every MouseMove.
    ''' </summary>
    Private Sub MouseOverMenü1() Handles MenüDatei.MouseHover
        If My.Settings.Autofocus = 1 Then Call BringToFront()
    End Sub

    Private Sub MouseOverMenü2() Handles MenüOption.MouseHover
        If My.Settings.Autofocus = 1 Then Call BringToFront()
    End Sub

    Private Sub MouseOverMenü3() Handles MenüExtras.MouseHover
        If My.Settings.Autofocus = 1 Then Call BringToFront()
    End Sub

    Private Sub MouseOverMenü4() Handles MenüHilfe.MouseHover
        If My.Settings.Autofocus = 1 Then Call BringToFront()
    End Sub

    Private Sub MouseOverMenü5() Handles MenüDummy.MouseMove
        If My.Settings.Autofocus = 1 Then Call BringToFront()
    End Sub
#End Region


#Region "NotifyIcon"

    ''' <summary>
    ''' Timer1 is paused while the tray menu is open and resumed when it closes. Closing also stops
    ''' the auto-hide countdown and zeroes nitimer, so the next opening starts a fresh count.
    ''' </summary>
    Private Sub NotifyIconMenuShow() Handles NotifyIconMenuStrip.Opening
        Timer1.Enabled = False
    End Sub
    Private Sub NotifyIconMenuUnShow() Handles NotifyIconMenuStrip.Closing
        Timer1.Enabled = True
        Timer2.Enabled = False
        nitimer = 0
    End Sub

    ''' <summary>
    ''' A plain click on the tray icon opens the menu at the pointer, not only the usual
    ''' right-click. Location is first set to Nothing, which for a Point means (0,0).
    ''' </summary>
    Private Sub NotifyIconMouseclick() Handles NotifyIcon.MouseClick
        NotifyIcon.ContextMenuStrip.Location = Nothing
        NotifyIcon.ContextMenuStrip.Show(Cursor.Position.X, Cursor.Position.Y)
    End Sub

    ''' <summary>
    ''' Moving over the tray icon while its menu is open starts the auto-hide countdown; with the
    ''' menu closed nothing happens.
    ''' </summary>
    Private Sub NotifyIconMouseleave() Handles NotifyIcon.MouseMove
        If NotifyIconMenuStrip.Visible = True Then Timer2.Enabled = True
    End Sub

    ''' <summary>
    ''' The pointer leaving the open menu also starts the countdown, so the menu closes by itself
    ''' once it is abandoned.
    ''' </summary>
    Private Sub NotifyIconMenuStripMouseleave() Handles NotifyIconMenuStrip.MouseLeave
        If NotifyIconMenuStrip.Visible = True Then Timer2.Enabled = True

    End Sub

    ''' <summary>
    ''' Resting the pointer on the menu cancels the countdown and resets nitimer, so the menu stays
    ''' open while it is in use.
    ''' </summary>
    Private Sub NotifyIconMouseHover() Handles NotifyIconMenuStrip.MouseHover
        Timer2.Enabled = False
        nitimer = 0
    End Sub

    ''' <summary>
    ''' Ticks of Timer2 count up to nitim; with nitim = 5 the menu hides on the fifth tick, five
    ''' Timer2 intervals after the countdown began. The test is equality, so hiding and resetting
    ''' happen exactly when the count reaches nitim.
    ''' </summary>
    Private Sub Timer2Tick(sender As Object, e As EventArgs) Handles Timer2.Tick
        ' nitimer is reset whenever the countdown stops, so each countdown starts from 0.
        nitimer += 1
        If nitimer = nitim Then
            NotifyIcon.ContextMenuStrip.Hide()
            Timer2.Enabled = False
            nitimer = 0
            ' After an automatic hide, focus returns to TextBoxEingabe and Aktive_Form is set to
            ' "Code-Rechner".
            TextBoxEingabe.Focus()
            Aktive_Form = "Code-Rechner"
        End If

    End Sub

    ''' <summary>
    ''' A double-click on the tray icon does the same as the CodeRechner menu entry.
    ''' </summary>
    Private Sub NotifyIconMenuCodeRechnerDoubleClickMI() Handles NotifyIcon.MouseDoubleClick
        NotifyIconMenuCodeRechnerMI()
    End Sub

    Private Sub NotifyIconMenuCodeRechnerMI() Handles CodeRechnerMI.Click

        ' Restores, activates, shows and raises the form, so it comes back whether it was
        ' minimized, hidden or behind other windows.
        If Me.WindowState = FormWindowState.Minimized Then Me.WindowState = FormWindowState.Normal     ' Restore if minimized
        Me.Activate()                                     ' Activate form
        Me.Visible = True
        Me.BringToFront()
    End Sub

    Private Sub NotifyIconMenuListeEinblendenMI(sender As Object, e As EventArgs) Handles ListeEinblendenMI.Click
        ' This and the following tray entries forward to the matching main-menu handlers, so both
        ' menus share one implementation.
        Call MenüListeEinblenden_Click()
    End Sub
    Private Sub ExternImportMI_Click(sender As Object, e As EventArgs) Handles ExternImportMI.Click, ExternImportierenToolStripMenuItem.Click
        Call ExternImport()

    End Sub


    Private Sub NotifyIconMenuEinstellungenMI(sender As Object, e As EventArgs) Handles EinstellungenMI.Click
        Call MenüEinstellungen_Click()
    End Sub

    Private Sub NotifyIconMenuÜberMI(sender As Object, e As EventArgs) Handles ÜberMI.Click
        Call MenüInfo_Click()
    End Sub
    Private Sub NotifyIconMenuHomepageMI(sender As Object, e As EventArgs) Handles HomepageMI.Click
        Call HomepageToolStripMenuItem_Click()
    End Sub
    Private Sub NotifyIconMenuDownloadsMI(sender As Object, e As EventArgs) Handles DownloadseiteMI.Click
        Call DownloadseiteToolStripMenuItem_Click()
    End Sub
    ''' <summary>
    ''' Hides the tray icon and stores NotifyIconShow = 0, then saves the settings both ways, as the
    ''' checkbox handlers do.
    ''' </summary>
    Private Sub NotifyIcon_Disable() Handles TrayIconMI.Click
        NotifyIcon.Visible = False
        My.Settings.NotifyIconShow = 0

        Call My.Settings.Save()
        Call Einstellungen_speichern()
    End Sub
    Private Sub NotifyIconMenuBeendenMI(sender As Object, e As EventArgs) Handles BeendenMI.Click
        Call MenüBeenden_Click()
    End Sub
#End Region


#Region "Einstellungen 'Versionskontrolle'."
    ''' <summary>
    ''' Reads the file at sPath + FN2 and accesses its first line. Any error jumps to 3000, where
    ''' Einstellungen_speichern is called; this covers a missing or unreadable file and an empty
    ''' file, where F(0) is out of range. The path is plain concatenation, so sPath must end with a
    ''' separator or FN2 must start with one.
    ''' </summary>
    Private Sub Einstellungen_Testen()
        On Error GoTo 3000

        Dim str2 As String
        Dim F As String()
        F = System.IO.File.ReadAllLines(sPath + FN2)

        str2 = F(0)
        ' Exit Sub keeps a successful read from falling through into the save at 3000.
        Exit Sub
3000:
        Call Einstellungen_speichern()
4000:
    End Sub
#End Region

#End Region

End Class
