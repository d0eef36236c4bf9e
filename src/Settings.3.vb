' Keeps the checkbox choices in the settings dialog in a valid combination, and restores the main
' window's tray icon when the dialog is cancelled. The six separator boxes act as a one-of-six
' group, and the CSV and TXT boxes act as a one-of-two group: checking one clears the others, and
' clearing the last checked box checks it again. Three pairs of boxes make each x box require its
' n box. The duplicate-check option and its three type boxes keep each other in step through one
' shared helper. The tray icon follows its checkbox as soon as it changes, so cancelling has to
' read My.Settings back onto CodeRechner.NotifyIcon.
Option Explicit On

Imports Microsoft.Office.Interop

Partial Public Class Settings
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Cancel undoes the live tray-icon preview set by CBNotifyIcon_CheckedChanged, then closes the
    ''' dialog and shows CodeRechner.Counter again.
    ''' </summary>
    Private Sub Abbrechen_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Abbrechen.Click
        ' Only the stored values 1 and 0 are handled; any other value leaves the icon as the
        ' preview last set it.
        If My.Settings.NotifyIconShow = 1 Then CodeRechner.NotifyIcon.Visible = True
        If My.Settings.NotifyIconShow = 0 Then CodeRechner.NotifyIcon.Visible = False
        Me.Close()
        CodeRechner.Counter.Visible = True
    End Sub
    ''' <summary>
    ''' Makes the six separator boxes behave like radio buttons, with CBPunkt as the box being kept.
    ''' </summary>
    Private Sub CBPunkt_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CBPunkt.CheckStateChanged
        ' Each Unchecked assignment raises that box's own CheckStateChanged handler; CBPunkt is
        ' still checked at that point, so none of those handlers re-checks itself.
        If CBPunkt.CheckState = CheckState.Checked Then
            CBKomma.CheckState = CheckState.Unchecked
            CBSemikolon.CheckState = CheckState.Unchecked
            CBTab.CheckState = CheckState.Unchecked
            CBLeer.CheckState = CheckState.Unchecked
            CBStrich.CheckState = CheckState.Unchecked
        End If
        ' If the user clicks the checked CBPunkt, all six boxes end up unchecked and it is checked
        ' again, so the click has no net effect; the re-check runs this handler again, which only
        ' clears boxes that are already clear.
        If CBPunkt.CheckState = CheckState.Unchecked And CBKomma.CheckState = CheckState.Unchecked And CBSemikolon.CheckState = CheckState.Unchecked And CBTab.CheckState = CheckState.Unchecked And CBLeer.CheckState = CheckState.Unchecked And CBStrich.CheckState = CheckState.Unchecked Then CBPunkt.CheckState = CheckState.Checked
    End Sub
    ''' <summary>
    ''' Applies the same one-of-six rule as CBPunkt_CheckedChanged, with CBKomma as the box kept.
    ''' </summary>
    Private Sub CBKomma_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CBKomma.CheckStateChanged
        If CBKomma.CheckState = CheckState.Checked Then
            CBPunkt.CheckState = CheckState.Unchecked
            CBSemikolon.CheckState = CheckState.Unchecked
            CBTab.CheckState = CheckState.Unchecked
            CBLeer.CheckState = CheckState.Unchecked
            CBStrich.CheckState = CheckState.Unchecked
        End If
        If CBKomma.CheckState = CheckState.Unchecked And CBPunkt.CheckState = CheckState.Unchecked And CBSemikolon.CheckState = CheckState.Unchecked And CBTab.CheckState = CheckState.Unchecked And CBLeer.CheckState = CheckState.Unchecked And CBStrich.CheckState = CheckState.Unchecked Then CBKomma.CheckState = CheckState.Checked
    End Sub
    ''' <summary>
    ''' Applies the same one-of-six rule, with CBSemikolon as the box kept.
    ''' </summary>
    Private Sub CBSemikolon_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CBSemikolon.CheckStateChanged
        If CBSemikolon.CheckState = CheckState.Checked Then
            CBPunkt.CheckState = CheckState.Unchecked
            CBKomma.CheckState = CheckState.Unchecked
            CBTab.CheckState = CheckState.Unchecked
            CBLeer.CheckState = CheckState.Unchecked
            CBStrich.CheckState = CheckState.Unchecked
        End If
        If CBSemikolon.CheckState = CheckState.Unchecked And CBPunkt.CheckState = CheckState.Unchecked And CBKomma.CheckState = CheckState.Unchecked And CBTab.CheckState = CheckState.Unchecked And CBLeer.CheckState = CheckState.Unchecked And CBStrich.CheckState = CheckState.Unchecked Then CBSemikolon.CheckState = CheckState.Checked
    End Sub
    ''' <summary>
    ''' Applies the same one-of-six rule, with CBTab as the box kept.
    ''' </summary>
    Private Sub CBTab_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CBTab.CheckStateChanged
        If CBTab.CheckState = CheckState.Checked Then
            CBPunkt.CheckState = CheckState.Unchecked
            CBKomma.CheckState = CheckState.Unchecked
            CBSemikolon.CheckState = CheckState.Unchecked
            CBLeer.CheckState = CheckState.Unchecked
            CBStrich.CheckState = CheckState.Unchecked
        End If
        If CBTab.CheckState = CheckState.Unchecked And CBPunkt.CheckState = CheckState.Unchecked And CBKomma.CheckState = CheckState.Unchecked And CBSemikolon.CheckState = CheckState.Unchecked And CBLeer.CheckState = CheckState.Unchecked And CBStrich.CheckState = CheckState.Unchecked Then CBTab.CheckState = CheckState.Checked
    End Sub
    ''' <summary>
    ''' Applies the same one-of-six rule, with CBLeer as the box kept.
    ''' </summary>
    Private Sub CBLeer_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CBLeer.CheckStateChanged
        If CBLeer.CheckState = CheckState.Checked Then
            CBPunkt.CheckState = CheckState.Unchecked
            CBKomma.CheckState = CheckState.Unchecked
            CBSemikolon.CheckState = CheckState.Unchecked
            CBTab.CheckState = CheckState.Unchecked
            CBStrich.CheckState = CheckState.Unchecked
        End If
        If CBLeer.CheckState = CheckState.Unchecked And CBPunkt.CheckState = CheckState.Unchecked And CBKomma.CheckState = CheckState.Unchecked And CBSemikolon.CheckState = CheckState.Unchecked And CBTab.CheckState = CheckState.Unchecked And CBStrich.CheckState = CheckState.Unchecked Then CBLeer.CheckState = CheckState.Checked
    End Sub
    ''' <summary>
    ''' Applies the same one-of-six rule, with CBStrich as the box kept.
    ''' </summary>
    Private Sub CBStrich_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CBStrich.CheckStateChanged
        If CBStrich.CheckState = CheckState.Checked Then
            CBPunkt.CheckState = CheckState.Unchecked
            CBKomma.CheckState = CheckState.Unchecked
            CBSemikolon.CheckState = CheckState.Unchecked
            CBTab.CheckState = CheckState.Unchecked
            CBLeer.CheckState = CheckState.Unchecked
        End If
        If CBStrich.CheckState = CheckState.Unchecked And CBPunkt.CheckState = CheckState.Unchecked And CBKomma.CheckState = CheckState.Unchecked And CBSemikolon.CheckState = CheckState.Unchecked And CBTab.CheckState = CheckState.Unchecked And CBLeer.CheckState = CheckState.Unchecked Then CBStrich.CheckState = CheckState.Checked
    End Sub
    ''' <summary>
    ''' CBCSV and CBTXT form a two-box group, so exactly one of them stays checked.
    ''' </summary>
    Private Sub CBCSV_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CBCSV.CheckStateChanged
        If CBCSV.CheckState = CheckState.Checked Then CBTXT.CheckState = CheckState.Unchecked
        ' Clearing the only checked box re-checks it, so the user can change the file type only by
        ' checking the other box.
        If CBCSV.CheckState = CheckState.Unchecked And CBTXT.CheckState = CheckState.Unchecked Then CBCSV.CheckState = CheckState.Checked
    End Sub
    Private Sub CBTXT_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CBTXT.CheckStateChanged
        If CBTXT.CheckState = CheckState.Checked Then CBCSV.CheckState = CheckState.Unchecked
        If CBTXT.CheckState = CheckState.Unchecked And CBCSV.CheckState = CheckState.Unchecked Then CBTXT.CheckState = CheckState.Checked
    End Sub
    ''' <summary>
    ''' Shows or hides the tray icon at once as a preview; Abbrechen_Click restores it from
    ''' My.Settings.
    ''' </summary>
    Private Sub CBNotifyIcon_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CBNotifyIcon.CheckedChanged
        If CBNotifyIcon.CheckState = CheckState.Checked Then CodeRechner.NotifyIcon.Visible = True
        If CBNotifyIcon.CheckState = CheckState.Unchecked Then CodeRechner.NotifyIcon.Visible = False
    End Sub
    ''' <summary>
    ''' Checking CBIK2x also checks CBIK2n, so x can never be on while n is off.
    ''' </summary>
    Private Sub CBIK2x_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CBIK2x.CheckedChanged
        If CBIK2x.CheckState = CheckState.Checked Then CBIK2n.CheckState = CheckState.Checked
    End Sub
    Private Sub CBIK2n_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CBIK2n.CheckedChanged
        ' Clearing CBIK2n clears CBIK2x; clearing CBIK2x alone leaves CBIK2n as it is.
        If CBIK2n.CheckState = CheckState.Unchecked Then CBIK2x.CheckState = CheckState.Unchecked
    End Sub
    ''' <summary>
    ''' Applies the same rule as the IK2 pair: checking CBIK3x checks CBIK3n, and clearing CBIK3n
    ''' clears CBIK3x.
    ''' </summary>
    Private Sub CBIK3x_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CBIK3x.CheckedChanged
        If CBIK3x.CheckState = CheckState.Checked Then CBIK3n.CheckState = CheckState.Checked
    End Sub
    Private Sub CBIK3n_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CBIK3n.CheckedChanged
        If CBIK3n.CheckState = CheckState.Unchecked Then CBIK3x.CheckState = CheckState.Unchecked
    End Sub
    ''' <summary>
    ''' Applies the same rule for the ZK pair: CBZKx requires CBZKn.
    ''' </summary>
    Private Sub CBZKx_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CBZKx.CheckedChanged
        If CBZKx.CheckState = CheckState.Checked Then CBZKn.CheckState = CheckState.Checked
    End Sub
    Private Sub CBZKn_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CBZKn.CheckedChanged
        If CBZKn.CheckState = CheckState.Unchecked Then CBZKx.CheckState = CheckState.Unchecked
    End Sub

    '        Dublettenprüfung
    Private Sub DublettenAlarmAus_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles _
    DublettenAlarmAus.CheckedChanged
        ' Each of the three Unchecked assignments raises that box's CheckedChanged handler and so
        ' runs Checker_Dubletten_Typen, while the remaining type boxes may still be checked.
        If DublettenAlarmAus.Checked = True Then
            CB_DublNr.CheckState = CheckState.Unchecked
            CB_DublCode.CheckState = CheckState.Unchecked
            CB_DublPin.CheckState = CheckState.Unchecked
            ' Returning here skips the fallback below, which would otherwise check CB_DublCode
            ' again right after it was cleared.
            Exit Sub
        End If
        ' When this option is cleared and no type is selected, CB_DublCode becomes the default;
        ' that runs Checker_Dubletten_Typen, which sees one box checked and this option off, and
        ' so changes nothing.
        If CB_DublNr.CheckState = CheckState.Unchecked And _
            CB_DublCode.CheckState = CheckState.Unchecked And _
            CB_DublPin.CheckState = CheckState.Unchecked Then _
            CB_DublCode.CheckState = CheckState.Checked
    End Sub
    ''' <summary>
    ''' All three type boxes hand off to the same helper, so the rule lives in one place.
    ''' </summary>
    Private Sub CB_DublNr_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CB_DublNr.CheckedChanged
        Checker_Dubletten_Typen()
    End Sub
    Private Sub CB_DublCode_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CB_DublCode.CheckedChanged
        Checker_Dubletten_Typen()
    End Sub
    Private Sub CB_DublPin_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CB_DublPin.CheckedChanged
        Checker_Dubletten_Typen()
    End Sub
    ''' <summary>
    ''' Ties the type boxes to the duplicate mode: if no type is selected, DublettenAlarmAus is
    ''' checked; if a type is selected while DublettenAlarmAus is on, DublettenAlarmEinMitFrage is
    ''' checked instead. For example, ticking CB_DublPin while the check is off takes the Else
    ''' branch and checks DublettenAlarmEinMitFrage.
    ''' </summary>
    Private Sub Checker_Dubletten_Typen()
        If CB_DublNr.CheckState = CheckState.Unchecked And
              CB_DublCode.CheckState = CheckState.Unchecked And
              CB_DublPin.CheckState = CheckState.Unchecked Then
            DublettenAlarmAus.Checked = True
        Else
            If DublettenAlarmAus.Checked Then DublettenAlarmEinMitFrage.Checked = True
        End If
    End Sub
End Class
