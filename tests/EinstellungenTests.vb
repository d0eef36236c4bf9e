Imports System.IO

''' <summary>
''' xUnit makes a new instance for each test, so each test calls ProgrammStarten and starts with an
''' empty Meldungen, which the license test searches.
''' </summary>
Public Class EinstellungenTests
    Public Sub New()
        ProgrammStarten()
        Meldungen.Clear()
    End Sub

    ''' <summary>
    ''' Saves one choice as a user would: reader LUNI, the radio button that Auswahl picks from the
    ''' settings form, Übernahme checked and CBZX set to ZXUA, then OK_Speichern.
    ''' </summary>
    Private Sub Speichern(Auswahl As Func(Of Code_Rechner.Settings, RadioButton), ZXUA As Boolean)
        Run(Sub()
                Dim CR = Forms.CodeRechner
                CR.ComboBox1Leser.SelectedItem = CR.LUNI
                CR.Einstellungen.PerformClick()
                Dim S = Forms.Settings
                Auswahl(S).Checked = True
                S.Übernahme.Checked = True
                S.CBZX.Checked = ZXUA
                S.OK_Speichern.PerformClick()
            End Sub)
    End Sub

    <Fact>
    Public Sub OK_speichert_die_Einstellungen_und_Einstellungen_laden_liest_sie_zurück()
        ' RadioButton7 must put Wiegand34 in the code box and write 8 at index 26 of the ini file
        ' (its 27th line); loading turns that 8 into StandardEM 8.
        Speichern(Function(S) S.RadioButton7, True)
        Run(Sub()
                Dim CR = Forms.CodeRechner
                Assert.Equal(CR.Wiegand34, CR.ComboBox2Code.Text)
                Assert.True(CR.Enabled)
                Assert.Equal("8", File.ReadAllLines(Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "Code-Rechner.ini"))(26))
                ' Zeroed before loading, so the 8 and 1 asserted afterwards can only come from the
                ' file.
                Einstellungen.StandardEM = 0
                Einstellungen.ZXUA = 0
                CR.Einstellungen_laden()
                Assert.Equal(8D, Einstellungen.StandardEM)
                Assert.Equal(1, Einstellungen.ZXUA)
            End Sub)
        ' Scanvest is the last default format and must not fall back to HEX10 when a reader is chosen.
        Speichern(Function(S) S.RadioButton17, False)
        Run(Sub()
                Dim CR = Forms.CodeRechner
                ' Called directly to replay a reader change; with Scanvest saved as the standard,
                ' the code box must show SV_SI.
                CR.ComboBox1Leser_SelectedIndexChanged()
                Assert.Equal(CR.SV_SI, CR.ComboBox2Code.Text)
            End Sub)
        ' Saves RadioButton1 last, so the shared ini file does not keep the Scanvest choice for
        ' tests that run after this one.
        Speichern(Function(S) S.RadioButton1, False)
    End Sub

    <Fact>
    Public Sub Einstellungen_laden_setzt_für_unlesbare_oder_fehlende_Zeilen_den_Standard_und_liest_weiter()
        Dim Datei As String = Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "Code-Rechner.ini")
        ' Saves first so the file holds every line before some are altered; Vorher keeps the
        ' original for the Finally block.
        Run(Sub() Forms.CodeRechner.Einstellungen_speichern())
        Dim Vorher As String() = File.ReadAllLines(Datei)
        Try
            Dim Zeilen As String() = CType(Vorher.Clone(), String())
            ' Indexes 4 and 31 get unreadable text, while 10 and 32 get a valid 1. Every value set
            ' before loading differs from the one expected, so NumUpDown 20 and ZXUA 0 show that
            ' the bad lines fell back to defaults, while IK3 and HTS still read 1 from later
            ' lines.
            Zeilen(4) = "x" : Zeilen(10) = "1" : Zeilen(31) = "y" : Zeilen(32) = "1"
            File.WriteAllLines(Datei, Zeilen)
            Run(Sub()
                    Einstellungen.NumUpDown = 5 : Einstellungen.IK3 = 0 : Einstellungen.ZXUA = 1 : Einstellungen.HTS = 0
                    Forms.CodeRechner.Einstellungen_laden()
                End Sub)
            Assert.Equal(20D, Einstellungen.NumUpDown)
            Assert.Equal(1, Einstellungen.IK3)
            Assert.Equal(0, Einstellungen.ZXUA)
            Assert.Equal(1, Einstellungen.HTS)
            ' A file from an older version ends early: the missing lines get their defaults.
            File.WriteAllLines(Datei, Vorher.Take(40))
            Run(Sub()
                    Einstellungen.SV_SI = 1
                    Forms.CodeRechner.Einstellungen_laden()
                End Sub)
            Assert.Equal(0, Einstellungen.SV_SI)
            ' Loading wrote the file out again, now with 46 lines where 40 were read.
            Assert.Equal(46, File.ReadAllLines(Datei).Length)
            ' No readable file at all (a folder in its place): loading keeps the settings.
            File.Delete(Datei) : Directory.CreateDirectory(Datei)
            Run(Sub() Forms.CodeRechner.Einstellungen_laden())
            Assert.Equal(0, Einstellungen.SV_SI)
        Finally
            If Directory.Exists(Datei) Then Directory.Delete(Datei)
            File.WriteAllLines(Datei, Vorher)
            Run(Sub() Forms.CodeRechner.Einstellungen_laden())
        End Try
    End Sub

    <Fact>
    Public Sub Lizenzeingabe_speichert_die_Zeile_die_Prüfung_lehnt_sie_hier_ab_und_Löschen_entfernt_sie()
        Dim Datei As String = Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "Code-Rechner.liz")
        Dim Zeile As String = "AB128CDEF0123456789ABCDEF0123456789012345"
        Try
            Run(Sub()
                    Forms.CodeRechner.LizenzierungMenuItem.PerformClick()
                    Dim L = Forms.Lizenzeingabe
                    L.TextBoxLizenz.Text = Zeile.Substring(0, 40)
                    L.OK.PerformClick()
                    Assert.False(File.Exists(Datei))
                    ' Cuts the line into eight groups of five plus a last group of one character
                    ' (i = 8 starts at index 40), joined with "-". OK strips the hyphens, so the
                    ' 41 characters are saved.
                    L.TextBoxLizenz.Text = String.Join("-", Enumerable.Range(0, 9).Select(Function(i) Zeile.Substring(i * 5, If(i = 8, 1, 5))))
                    L.OK.PerformClick()
                    Assert.True(Forms.CodeRechner.Enabled)
                End Sub)
            Assert.Equal(Zeile, File.ReadAllLines(Datei)(0))
            Assert.Contains(Meldungen, Function(m) m.Contains("nächsten Programmstart"))
            ' The stored line is checked here and refused: Lizenztyp stays 0 and a message
            ' starting with "Lizenzfehler" is shown.
            Run(Sub() Forms.CodeRechner.Lizenz_ermitteln())
            Assert.Equal(0D, Einstellungen.Lizenztyp)
            Assert.Contains(Meldungen, Function(m) m.StartsWith("Lizenzfehler"))
            Run(Sub() Forms.CodeRechner.LizenzdateiLöschen.PerformClick())
            Assert.False(File.Exists(Datei))
            Assert.Contains("Info: Die gespeicherte Lizenz wurde gelöscht.", Meldungen)
        Finally
            File.Delete(Datei)
        End Try
    End Sub

    <Fact>
    Public Sub Lizenzanforderung_für_Mitarbeiter_und_Info_geben_die_Fenster_wieder_frei()
        Run(Sub()
                ' The request window opens with the main window disabled and the donation part
                ' hidden by Evvitix_Load. Its OK, and likewise closing Info, must enable the main
                ' window again.
                Forms.CodeRechner.FaEvvitixToolStripMenuItem1.PerformClick()
                Dim E = Forms.Evvitix
                Assert.Equal("Fehler!", E.TextBox2.Text)
                Assert.False(E.PayPalbutton.Visible)
                Assert.False(Forms.CodeRechner.Enabled)
                E.OK.PerformClick()
                Assert.True(Forms.CodeRechner.Enabled)
                Forms.CodeRechner.MenüInfo.PerformClick()
                Assert.NotNull(Forms.Info.PictureBox1.Image)
                Forms.Info.Close()
                Assert.True(Forms.CodeRechner.Enabled)
            End Sub)
    End Sub
End Class
