Imports System.IO

Public Class HauptfensterTests
    Public Sub New()
        ProgrammStarten()
    End Sub

    <Fact>
    Public Sub Spaltenkästchen_zeigt_die_Listenspalte_und_speichert_die_Einstellung()
        Run(Sub()
                Dim CR = Forms.CodeRechner
                CR.MenüListeEinblenden_Click()
                Dim Ini As String = Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "Code-Rechner.ini")
                Dim Vorher As Boolean = CR.CBZXUA.Checked
                For Each Ein In {Not Vorher, Vorher}
                    Klicken(CR.CBZXUA)
                    Assert.Equal(Ein, Forms.Liste.ZXUA.Visible)
                    Assert.Equal(If(Ein, "1", "0"), File.ReadAllLines(Ini)(31))
                Next
            End Sub)
    End Sub

    <Fact>
    Public Sub Doppelklick_kopiert_ein_Ergebnis_in_die_Zwischenablage()
        Run(Sub()
                Dim CR = Forms.CodeRechner
                UmrechnenTests.Umrechnen(CR.LUNI, CR.hex10, "0123ABCDEF")
                Klicken(CR.TextBoxIK2x, Doppelt:=True)
                Assert.Equal("0598461935", Clipboard.GetText())
                Klicken(CR.TextBoxISMC, Doppelt:=True)
                Assert.Equal("0598461935", Clipboard.GetText())
                Klicken(CR.TextBoxZXUA, Doppelt:=True)
                Assert.Equal("F7B3D5C480", Clipboard.GetText())
            End Sub)
    End Sub
End Class
