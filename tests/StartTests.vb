''' <summary>
''' Starts the program once and checks the startup message about the standard version and the 30-day
''' demo mode, then a visible, enabled main window with three readers and LUNI selected.
''' </summary>
Public Class StartTests
    <Fact>
    Public Sub Start_im_Testzeitraum_zeigt_Hinweis_und_Hauptfenster()
        ProgrammStarten()
        Assert.Contains(Startmeldungen, Function(m) m.Contains("Standardversion!") And m.Contains("30-tägigen Demomodus"))
        Run(Sub()
                Dim CR = Forms.CodeRechner
                Assert.True(CR.Visible And CR.Enabled)
                Assert.Equal(3, CR.ComboBox1Leser.Items.Count)
                Assert.Equal(CR.LUNI, CR.ComboBox1Leser.SelectedItem)
                Assert.True(CR.TextBoxEingabe.Visible And CR.ButtonRechnen.Visible And CR.TextBoxH10.Visible)
            End Sub)
    End Sub
End Class
