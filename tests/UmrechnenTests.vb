''' <summary>
''' Drives the main window's conversion as a user does, all on the UI thread through Run. The shared
''' Umrechnen helper picks reader, code type and input and then presses compute. Tests then check
''' the derived fields, round trips back to HEX10, input errors, rows added to an open list, the
''' duplicate alarm and the PIN generator. The constructor resets the shared state, since every test
''' uses the same forms and settings.
''' </summary>
Public Class UmrechnenTests
    Public Sub New()
        ProgrammStarten()
        Run(Sub()
                If Forms.Liste.Visible Then Forms.Liste.Hide()
                Einstellungen.ListeÖffnen = 0
                Einstellungen.Dublettenalarm = 0
                ' The PIN test's third click returns the generator to this off state.
                Forms.CodeRechner.BT_Pin.Text = Forms.CodeRechner.offTXT
                Forms.CodeRechner.ComboBox1Leser_SelectedIndexChanged()
            End Sub)
        Meldungen.Clear()
    End Sub

    ''' <summary>
    ''' Must run on the UI thread, so callers wrap it in Run. The reader is chosen before the code
    ''' type, and the drop-down handler runs in between, in the order a user's clicks raise them.
    ''' </summary>
    Friend Shared Sub Umrechnen(Leser As String, Codetyp As String, Eingabe As String)
        Dim CR = Forms.CodeRechner
        CR.ComboBox1Leser.SelectedItem = Leser
        CR.ComboBox2Code_DropDown()
        CR.ComboBox2Code.SelectedItem = Codetyp
        CR.TextBoxEingabe.Text = Eingabe
        CR.ButtonRechnen.PerformClick()
    End Sub

    <Fact>
    Public Sub Uni_HEX10_füllt_alle_Felder_und_IK2_rechnet_zurück()
        Run(Sub()
                Dim CR = Forms.CodeRechner
                ' For 0123ABCDEF, IK2 is byte 01 written as 001 followed by 23ABCDEF = 598461935
                ' as ten digits. IK3 is the whole value, 4893429231. ZK writes each hex digit as
                ' two decimal digits. SV_SI and LSB reverse the bytes. W34 equals 2 × 598461935 +
                ' 1.
                Umrechnen(CR.LUNI, CR.hex10, "0123abcdef")
                Assert.Equal("0123ABCDEF", CR.TextBoxH10.Text)
                Assert.Equal("0010598461935", CR.TextBoxIK2n.Text)
                Assert.Equal("0598461935", CR.TextBoxIK2x.Text)
                Assert.Equal("0004893429231", CR.TextBoxIK3n.Text)
                Assert.Equal("00010203101112131415", CR.TextBoxZKn.Text)
                Assert.Equal("F7B3D5C480", CR.TextBoxZXUA.Text)
                Assert.Equal("EFCDAB2301", CR.TextBoxSV_SI.Text.Replace("-", ""))
                Assert.Equal("23ABCDEF", CR.TextBoxH8.Text)
                Assert.Equal("EFCDAB23", CR.TextBoxLSB.Text)
                Assert.Equal("01196923871", CR.TextBoxW34.Text)
                Dim IK2 = CR.TextBoxIK2n.Text
                ' Each derived format must convert back to the same HEX10.
                Umrechnen(CR.LUNI, CR.IK2, IK2)
                Assert.Equal("0123ABCDEF", CR.TextBoxH10.Text)
                For Each Typ In {CR.IK3IS, CR.ZKCodierung, CR.ZXUA, CR.SV_SI}
                    Dim Feld = If(Typ = CR.IK3IS, CR.TextBoxIK3n, If(Typ = CR.ZKCodierung, CR.TextBoxZKn, If(Typ = CR.ZXUA, CR.TextBoxZXUA, CR.TextBoxSV_SI))).Text
                    Umrechnen(CR.LUNI, Typ, Feld)
                    Assert.Equal("0123ABCDEF", CR.TextBoxH10.Text)
                Next
            End Sub)
    End Sub

    <Fact>
    Public Sub Mifare_Leser_rechnen_hin_und_zurück()
        Run(Sub()
                Dim CR = Forms.CodeRechner
                ' ISMC is the MSB 04A21B3C read as decimal, 77732668, padded to ten digits; LSB is
                ' the byte-reversed form.
                Umrechnen(CR.LMC, CR.MSB, "04A21B3C")
                Assert.Equal("3C1BA204", CR.TextBoxLSB.Text)
                Assert.Equal("0077732668", CR.TextBoxISMC.Text)
                Umrechnen(CR.LMC, CR.LSB, "3C1BA204")
                Assert.Equal("04A21B3C", CR.TextBoxMSB.Text)
                ' Leading zeros may be left out of the input.
                Umrechnen(CR.LMC, CR.ISMC, "77732668")
                Assert.Equal("04A21B3C", CR.TextBoxMSB.Text)
                ' Ein IS-Code mit höchstens 10 Stellen ist in IK3, IS Classic und IS DesFire gleich.
                Assert.Equal(CLng(CR.TextBoxISMC.Text), CLng(CR.TextBoxIK3n.Text))
                Assert.Equal(CLng(CR.TextBoxISMC.Text), CLng(CR.TextBoxISMD.Text))

                ' DesFire uses seven bytes; ISMD is their decimal value, 1304137767415424, padded
                ' to 17 digits.
                Umrechnen(CR.LMD, CR.MSBMD, "04A21B3C5D6E80")
                Assert.Equal("806E5D3C1BA204", CR.TextBoxLSBMD.Text)
                Assert.Equal("01304137767415424", CR.TextBoxISMD.Text)
                Umrechnen(CR.LMD, CR.ISMD, CR.TextBoxISMD.Text)
                Assert.Equal("04A21B3C5D6E80", CR.TextBoxMSBMD.Text)
                Umrechnen(CR.LMD, CR.LSBMD, "806E5D3C1BA204")
                Assert.Equal("04A21B3C5D6E80", CR.TextBoxMSBMD.Text)
            End Sub)
    End Sub

    <Fact>
    Public Sub Falsche_Eingaben_melden_einen_Fehler_und_leeren_die_Felder()
        Run(Sub()
                Dim CR = Forms.CodeRechner
                ' The cases are non-hex text, empty input, eleven digits, an IK2 leading part of
                ' 256 (above one byte), and IK3 and W34 values of 2^40 and 2^34.
                For Each Fall In {({CR.hex10, "xyz"}), ({CR.hex10, ""}), ({CR.hex10, "0123456789A"}), ({CR.IK2, "2560000000000"}),
                                  ({CR.IK3IS, "1099511627776"}), ({CR.ZKCodierung, "16"}), ({CR.Wiegand34, "17179869184"})}
                    ' Cleared for each case so Assert.Single sees only that case's messages.
                    Meldungen.Clear()
                    Umrechnen(CR.LUNI, Fall(0), Fall(1))
                    Assert.Equal("", CR.TextBoxH10.Text)
                    Assert.Single(Meldungen, Function(m) m.StartsWith("Eingabefehler"))
                Next
            End Sub)
    End Sub

    <Fact>
    Public Sub Mit_offener_Liste_werden_Zeilen_nummeriert_und_benannt()
        Run(Sub()
                Dim CR = Forms.CodeRechner
                ' With the list open, each conversion adds a row numbered from 1 and named
                ' Benutzer 001, 002 and so on, and the input field is emptied; four rows means the
                ' header plus three.
                CR.MenüListeEinblenden_Click()
                For Each Code In {"0000000001", "0000000002", "0000000003"}
                    Umrechnen(CR.LUNI, CR.hex10, Code)
                Next
                Dim Tabelle = Forms.Liste.TabelleListe
                Assert.Equal(4, Tabelle.RowCount)
                For Zeile = 1 To 3
                    Assert.Equal(CStr(Zeile), CStr(Tabelle.Rows(Zeile).Cells("Nr").Value))
                    Assert.Equal("Benutzer 00" & Zeile, CStr(Tabelle.Rows(Zeile).Cells("Name_").Value))
                    Assert.Equal("000000000" & Zeile, CStr(Tabelle.Rows(Zeile).Cells("HEX10").Value))
                Next
                Assert.Equal("", CR.TextBoxEingabe.Text)
            End Sub)
    End Sub

    <Fact>
    Public Sub Dublettenalarm_verhindert_oder_erfragt_doppelte_Codes()
        Run(Sub()
                Dim CR = Forms.CodeRechner
                CR.MenüListeEinblenden_Click()
                ' Mode 1 drops the repeat; mode 2 asks, where No drops it and Yes adds it. Two
                ' Dublettenalarm messages are recorded in all.
                Einstellungen.DubletteCode = 1
                Einstellungen.Dublettenalarm = 1
                Umrechnen(CR.LUNI, CR.hex10, "00000000AA")
                Umrechnen(CR.LUNI, CR.hex10, "00000000AA")
                Assert.Equal(2, Forms.Liste.TabelleListe.RowCount)
                Einstellungen.Dublettenalarm = 2
                Antworten.Enqueue(DialogResult.No)
                Umrechnen(CR.LUNI, CR.hex10, "00000000AA")
                Assert.Equal(2, Forms.Liste.TabelleListe.RowCount)
                Antworten.Enqueue(DialogResult.Yes)
                Umrechnen(CR.LUNI, CR.hex10, "00000000AA")
                Assert.Equal(3, Forms.Liste.TabelleListe.RowCount)
                Assert.Equal(2, Meldungen.Where(Function(m) m.StartsWith("Dublettenalarm")).Count())
                ' Reset because later tests share the settings object.
                Einstellungen.DubletteCode = 0
            End Sub)
    End Sub

    <Fact>
    Public Sub PIN_Generator_würfelt_gerade_PINs_oder_nimmt_die_Endziffern_eines_Formats()
        Run(Sub()
                Dim CR = Forms.CodeRechner
                ' The first click turns the generator on; with 5 digits, each PIN has four digits
                ' and an even last digit, checked over twenty conversions.
                CR.BT_Pin.PerformClick()
                Assert.Equal(CR.onTXT, CR.BT_Pin.Text)
                CR.NumericUpDownGen.Value = 5
                For i = 1 To 20
                    Umrechnen(CR.LUNI, CR.hex10, "0123ABCDEF")
                    Assert.Matches("^[0-9]{4}[02468]$", CR.TextBoxPin.Text)
                Next
                ' The second click sets auto, so the PIN comes from the chosen format: here the
                ' last five digits of IK2 0010598461935, which are 61935.
                CR.BT_Pin.PerformClick()
                Assert.Equal(CR.autoTXT, CR.BT_Pin.Text)
                CR.CB_Pin_Gen.SelectedItem = CR.IK2
                Umrechnen(CR.LUNI, CR.hex10, "0123ABCDEF")
                Assert.Equal("61935", CR.TextBoxPin.Text)
                CR.BT_Pin.PerformClick()
                Assert.Equal(CR.offTXT, CR.BT_Pin.Text)
            End Sub)
    End Sub
End Class
