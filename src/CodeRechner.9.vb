' Checks whether a newer release exists: a small version file is downloaded to sPath & FN4, its
' first line is cut into version parts, and the result is compared with the running assembly's
' version. The update routines pass data only through shared form fields (ver21–ver24, verWWW,
' verMe, verMeInfo), so Version_downloaden must run before Versionen_bestimmen. Msg_Box likewise
' reads Meldung, Typ and Titel and stores the pressed button in Schaltfläche. The remaining
' handlers attach help tooltips, open help on F1 and release designer components.
Imports System.Drawing.Drawing2D
Imports System.Drawing.Text
Imports System.Management
Imports Microsoft.VisualBasic
Imports System.IO
Imports Code_Rechner.CodeRechner

Partial Public Class CodeRechner
    Inherits System.Windows.Forms.Form

    '_________________________________________________________________________
    '_________________________________________________________________________

    'Wird vom Windows Form-Designer benötigt.

    '1.  AutomatischeUpdateSuche()
    '2.  Version_downloaden()
    '3.  Versionen_bestimmen()


    Private Sub AutomatischeUpdateSuche()

        Version_downloaden()
        Versionen_bestimmen()

        ' The handler is set only after both calls, so they handle their own errors, and any
        ' failure here just skips the prompt.
        On Error GoTo 4000

        Dim verHaupt As Decimal = ver21

        ' verWWW is -1 when the file could not be read, and verMe is built from digits, so a
        ' failed download never triggers the prompt.
        If verMe < verWWW Then
            Titel = "Frage , Aktualisieren von Version: " & My.Application.Info.Version.ToString & "?"
            Typ = MsgBoxStyle.OkCancel + MsgBoxStyle.Question + MsgBoxStyle.DefaultButton2

            ' verHaupt drops leading zeros of the three-digit major part, e.g. "001" is shown as
            ' 1.
            Meldung = "Es ist eine neue Version: " & verHaupt & "." & ver22 & "." & ver23 & "." & ver24 & " verfügbar," & vbCr & "wollen Sie den Start abbrechen und die" & vbCr & "Downloadseite aufrufen?"
            Msg_Box()
            ' Any other result also ends at 4000, and startup continues.
            If Schaltfläche = vbOK Then
                GoTo 2500
            ElseIf Schaltfläche = vbCancel Then
                GoTo 4000
            End If

            GoTo 4000
2500:
            ' After the download page is opened, End terminates the whole application at once.
            DownloadseiteToolStripMenuItem_Click()
            End


        End If

4000:

    End Sub
    '_________________________________________________________________________
    Sub Version_downloaden()
        'https://msdn.microsoft.com/de-de/library/d0bftkak.aspx
        System.Net.ServicePointManager.SecurityProtocol = System.Net.SecurityProtocolType.Tls12

        ' Each source is tried in turn, and a failure jumps to the next label. The arguments are
        ' an empty user name, password "r", no progress UI, a 2000 ms timeout and overwriting of
        ' an existing file.
        On Error GoTo 200

        My.Computer.Network.DownloadFile(
          "https://download.example/get_file.php?id=33983386&vnr=541542",
          sPath & FN4,
          "",
          "r", False, 2000, True)
        GoTo 2000
200:
        ' On Error GoTo -1 clears the error still being handled; without it a second failure
        ' inside this handler would not reach the next label.
        On Error GoTo -1
        On Error GoTo 500

        My.Computer.Network.DownloadFile(
          "https://download-mirror.example/get_file.php?id=33983386&vnr=541542",
          sPath & FN4,
          "",
          "r", False, 2000, True)
        GoTo 2000
500:
        On Error GoTo -1
        On Error GoTo 1000

        My.Computer.Network.DownloadFile(
          "https://www.updates.example/get_file.php?id=33983386&vnr=541542",
          sPath & FN4,
          "",
          "r", False, 2000, True)
        GoTo 2000
1000:
        On Error GoTo -1
        On Error GoTo 1500

        My.Computer.Network.DownloadFile(
         "https://files.example/005892/57/bilder/version.gif", sPath & FN4, "", "r", False, 2000, True)
        GoTo 2000

1500:
        On Error GoTo -1
        On Error GoTo 2000

        ' When every source fails, an empty file is written, so Versionen_bestimmen finds no first
        ' line and sets verWWW to -1.
        Dim leereDatei As New StreamWriter(sPath & FN4)
        leereDatei.Close()
        GoTo 2000

2000:
        On Error GoTo -1
        On Error GoTo 3000

3000:
        ' Reached on every path, including a failing StreamWriter.
        Got_Focus()

    End Sub
    '_________________________________________________________________________
    Sub Versionen_bestimmen()

        On Error GoTo 1000

        ' Any read or conversion error, including a missing first line, jumps to 1000.
        Dim tmpFile As String() = System.IO.File.ReadAllLines(sPath & FN4)

        ver1 = tmpFile(0)

        ' Mid is 1-based: characters 9–11 hold the three-digit major part and characters 13, 15
        ' and 17 single digits, e.g. "001","2","3","4" concatenate to "001234" and verWWW becomes
        ' 1234.
        ver21 = Mid(ver1, 9, 3)
        ver22 = Mid(ver1, 13, 1)
        ver23 = Mid(ver1, 15, 1)
        ver24 = Mid(ver1, 17, 1)

        verWWW = CDec(ver21 & ver22 & ver23 & ver24)


        GoTo 2000

1000:

        verWWW = -1

2000:


        Dim ver31 As String = My.Application.Info.Version.ToString.PadLeft(9, "0"c)
        Dim ver41 As String = Mid(ver31, 1, 3)
        Dim ver42 As String = Mid(ver31, 5, 1)
        Dim ver43 As String = Mid(ver31, 7, 1)
        Dim ver44 As String = Mid(ver31, 9, 1)

        verMe = CDec(ver41 & ver42 & ver43 & ver44)
        verMeInfo = ver41 & "." & ver42 & "." & ver43 & "." & ver44

        ' The own version is computed even when the file was unreadable; a failing delete is
        ' ignored by jumping to 3000.
        On Error GoTo -1
        On Error GoTo 3000
        'Versions-Datei löschen
        My.Computer.FileSystem.DeleteFile(sPath & FN4, Microsoft.VisualBasic.FileIO.UIOption.OnlyErrorDialogs, Microsoft.VisualBasic.FileIO.RecycleOption.DeletePermanently)
3000:

    End Sub
    '_________________________________________________________________________


    Private Sub CodeRechner_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        ' F1 opens the help, like the menu entry.
        If e.KeyCode = Keys.F1 Then HilfeToolStripMenuItem_Click()
    End Sub


    Private Sub CodeAusgabe_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles CodeAusgabe.Click
        ' The legend is attached on click, so hovering afterwards explains the output's background
        ' colours from most to least reliable.
        ToolTip1.SetToolTip(Me.CodeAusgabe, "Weis:            Immer richtig, sofern tatsächlich ein" & vbCr & _
                            "                      vollständiger Datenträgercode und kein," & vbCr & _
                            "                      aus welchem Grund auch immer, verkürzter" & vbCr & _
                            "                      Datenträgercode eingegeben wird." & vbCr & _
                            vbCr & _
                            "Gelb              Korrekt für Honeywell MB-Zentralen," & vbCr & _
                            "                      ansonsten eher unwahrscheinlich." & vbCr & _
                            vbCr & _
                            "Hellrosa:       Eher unwarscheinlich, dass das!" & vbCr & _
                            "                      Ergebnis korrekt ist." & vbCr & _
                            vbCr & _
                            "Dunkelrosa: Höchstwahrscheinlich nicht korrekt.")
    End Sub
    '_________________________________________________________________________
    Private Sub LabelKurzeVariante_click(ByVal sender As Object, ByVal e As System.EventArgs) Handles LabelKurzeVariante.Click
        ToolTip1.SetToolTip(Me.LabelKurzeVariante, "Auswahl für die gekürzte Ausgabe in der Textbox und in der Liste." & vbCr & _
                            "In der Liste sind immer beide Varianten enthalten:" & vbCr & _
                            vbCr & _
                            "IK2 = 10 - stellig(statt 13 Stellen)" & vbCr & _
                            "IK3 = 10 - stellig(statt 13 Stellen)" & vbCr & _
                            "ZK = 16 - stellig(statt 20 Stellen)")
    End Sub


    Sub Msg_Box()
        ' vbMsgBoxSetForeground brings the box to the front, and the result is kept in
        ' Schaltfläche for the caller.
        Schaltfläche = MsgBox(Meldung, Typ + vbMsgBoxSetForeground, Titel)
    End Sub

    'Das Formular überschreibt den Löschvorgang, um die Komponentenliste zu bereinigen.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            ' Finally makes sure the base form is disposed even if a component throws.
            MyBase.Dispose(disposing)
        End Try
    End Sub


End Class
