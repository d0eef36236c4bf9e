Imports System.IO

Public Class HauptfensterTests
    Public Sub New()
        ' Runs before each test, since xUnit builds a new instance per test.
        ProgrammStarten()
    End Sub

    <Fact>
    Public Sub Spaltenkästchen_zeigt_die_Listenspalte_und_speichert_die_Einstellung()
        Run(Sub()
                Dim CR = Forms.CodeRechner
                CR.MenüListeEinblenden_Click()
                Dim Ini As String = Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "Code-Rechner.ini")
                Dim Vorher As Boolean = CR.CBZXUA.Checked
                ' Clicks twice, to the opposite state and back, so the box ends as it was found.
                ' Each click must show or hide the ZXUA column of Liste and write 1 or 0 at index
                ' 31 of the ini file.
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
                ' 0123ABCDEF is hex. Its low four bytes, 23ABCDEF, are 598461935, expected as
                ' 0598461935 in IK2x and ISMC. ZXUA's F7B3D5C480 is the 40-bit value with its bits
                ' in reverse order: bytes EF CD AB 23 01 mirrored give F7 B3 D5 C4 80.
                UmrechnenTests.Umrechnen(CR.LUNI, CR.hex10, "0123ABCDEF")
                Klicken(CR.TextBoxIK2x, Doppelt:=True)
                Assert.Equal("0598461935", Clipboard.GetText())
                Klicken(CR.TextBoxISMC, Doppelt:=True)
                Assert.Equal("0598461935", Clipboard.GetText())
                Klicken(CR.TextBoxZXUA, Doppelt:=True)
                Assert.Equal("F7B3D5C480", Clipboard.GetText())
            End Sub)
    End Sub

    <Fact>
    Public Sub Schweben_über_einem_Ergebnisfeld_zeigt_seinen_Tooltip()
        Dim CR = Run(Function() Forms.CodeRechner)
        ' Xvfb has no window manager, so no form is active; ShowAlways stands in for the active main window.
        Dim Stelle As Point = Run(Function()
                                      CR.ToolTip1.ShowAlways = True
                                      CR.BringToFront()
                                      Return CR.TextBoxH10.PointToScreen(New Point(20, 5))
                                  End Function)
        Try
            ' Moves the pointer to the corner first so it enters the field from outside, then
            ' rests on it for 1.5 s so the tooltip can appear.
            Process.Start("xdotool", $"mousemove 0 0 sleep 0.5 mousemove {Stelle.X} {Stelle.Y} sleep 1.5").WaitForExit()
            Dim Bild As New Bitmap(400, 80)
            Using Zeichnung = Graphics.FromImage(Bild)
                Zeichnung.CopyFromScreen(Stelle, Point.Empty, Bild.Size)
            End Using
            Dim Gelb As New List(Of Point), Schrift As Integer
            For X = 0 To Bild.Width - 1
                For Y = 0 To Bild.Height - 1
                    Dim Farbe = Bild.GetPixel(X, Y)
                    ' Tooltip yellow means red and green above 240 and blue below 40; more than
                    ' 500 such points means the box is on screen.
                    If Farbe.R > 240 AndAlso Farbe.G > 240 AndAlso Farbe.B < 40 Then Gelb.Add(New Point(X, Y))
                Next
            Next
            Assert.True(Gelb.Count > 500, $"kein gelber Tooltip ({Gelb.Count} Punkte)")
            ' Text in the yellow box: dark points between its yellow ones.
            For X = Gelb.Min(Function(P) P.X) To Gelb.Max(Function(P) P.X)
                For Y = Gelb.Min(Function(P) P.Y) To Gelb.Max(Function(P) P.Y)
                    If Bild.GetPixel(X, Y).GetBrightness() < 0.3 Then Schrift += 1
                Next
            Next
            Assert.True(Schrift > 50, $"Tooltip ohne Text ({Schrift} Punkte)")
        Finally
            ' Moves the pointer away and turns ShowAlways off again even when an assert failed.
            Process.Start("xdotool", "mousemove 0 0").WaitForExit()
            Run(Sub() CR.ToolTip1.ShowAlways = False)
        End Try
    End Sub
End Class
