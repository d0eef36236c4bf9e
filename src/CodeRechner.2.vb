' Startup and shutdown of the code calculator's main form, plus its shared field tables. Load runs
' its body only once. It opens the Warten window, disables the form, detects Excel, and writes
' first-start date markers to the registry. It then checks the licence and applies one of three
' control layouts according to the licence type. Finally it restores window size, checkbox states
' and combo box entries from My.Settings. Shown runs after Load to re-enable the form and close
' Warten. Excel_Version_Ermitteln first asks Excel itself for its version and falls back to the
' registry.
Imports Microsoft.Office.Interop

Partial Public Class CodeRechner
    Inherits Form

    ''' <summary>
    ''' Used for both MinimumSize and MaximumSize in Load, so the window height is fixed at 596 in
    ''' either layout.
    ''' </summary>
    Public CR_Höhe As Integer = 596 'Gesamte Höhe, Konstante
    Public CR_BreiteKlein As Integer = 478 'Kleine Breite, Konstante
    Public CR_BreiteGross As Integer = 528 'Große Breite, Konstante
    ''' <summary>
    ''' Evaluated at construction from the two fields above, giving 528 - 478 = 50, the extra width
    ''' of the wide layout.
    ''' </summary>
    Public CR_BreiteDiff As Integer = CR_BreiteGross - CR_BreiteKlein
    Public CodeRechnerXdiff As Decimal = 0
    Public ListeXdiff As Decimal = 0

    ''' <summary>
    ''' Holds the fixed 32-character hex strings appended by Offline_Blacklist_Adder.
    ''' </summary>
    Dim BList As New ArrayList
    ''' <summary>
    ''' Appends the eleven strings in this order. It does not clear BList first, and an ArrayList
    ''' accepts repeated entries.
    ''' </summary>
    Private Sub Offline_Blacklist_Adder()
        BList.Add("797B2380BB83EBB2BBBC11C9D9E6463F")
        BList.Add("6E73C11BEB04647129F3B131F4E3A6CA")
        BList.Add("C5504B1ADF0770B4A0FB95177ED39333")
        BList.Add("60D3BF27769086285F893A7BF4DBDA55")
        BList.Add("03A0CBC5EDE4A053C17F68607193B7C6")
        BList.Add("327ED28B090441CC4DE9848290934C41")
        BList.Add("D14625EB51CA406E6ACCD6368B0A0369")
        BList.Add("81F176EB1AFCD3CCD42F88EE2D9474F0")
        BList.Add("164B7F6CDDDFC59B6B4EDCA63E8330EF")
        BList.Add("93026858E73DC426C91FE4A8B0D20636")
        BList.Add("1DB18E6989A603547CEC8B2845564A7E")
    End Sub

    ''' <summary>
    ''' These names carry their own leading backslash, so they can be concatenated directly onto a
    ''' folder path such as sPath, which has no trailing separator.
    ''' </summary>
    Public FN2 As String = "\Code-Rechner.ini"
    Public FN3 As String = "\Code-Rechner.liz"
    Public FN4 As String = "\onlineversion.txt"
    Public VMUser As String
    Public VMInst As Boolean = False
    Public Userinfo As String
    ''' <summary>
    ''' Display texts for reader families and code formats. Load adds ten of them to CB_Pin_Gen.
    ''' </summary>
    Public LUNI As String = "Uni, EM41xx, IK2, IK3"
    Public LMC As String = "Mifare-Classic"
    Public LMD As String = "Mifare-DesF./Ultral.,Legic Adv.,NTAG,NFC"
    Public hex10 As String = "HEX10"
    Public IK2 As String = "IK2"
    Public IK3IS As String = "IK3/IS"
    Public ZKCodierung As String = "ZK/Codierung"
    Public ZXUA As String = "ZX/UA"
    Public HEX8 As String = "HEX8, COMLock"
    Public HTS As String = "Hitag, HTS"
    Public DormaXS As String = "DormaXS"
    Public Wiegand34 As String = "TelenotX, ACTICON, Wiegand34"
    Public Wiegand32 As String = "Wiegand32"
    Public Wiegand26 As String = "Wiegand26"
    Public TimeMaster As String = "TimeMaster"
    Public SV_SI As String = "Scanvest ScanIdent"
    Public MSB As String = "MSB Mifare Classic"
    Public LSB As String = "LSB Mifare Classic"
    Public ISMC As String = "IS Mifare Classic"
    Public MSBMD As String = "MSB Mifare DesFire, Legic (Advanced)"
    Public LSBMD As String = "LSB Mifare DesFire,  Legic(Advanced)"
    Public ISMD As String = "IS Mifare DesFire, Legic (Advanced)"

    Dim f_weis As Color = SystemColors.ButtonHighlight
    Dim f_rosa As Color = Color.MistyRose
    Dim f_gelb As Color = Color.LightGoldenrodYellow
    Dim f_Pink As Color = Color.LightPink

    ''' <summary>
    ''' nitim and nitimer are Decimal, not Integer, so arithmetic on them stays in Decimal.
    ''' </summary>
    Dim nitim As Decimal = 3 ' Startvariable für den Timer3
    Dim nitimer As Decimal = 0 ' Counterstartvariable für den Timer3
    ''' <summary>
    ''' Taken once when the form object is built, so it holds the date part only. Load writes it to
    ''' the registry as a first-start marker.
    ''' </summary>
    Dim toda As Date = Today()

    Dim sPath As String = Application.StartupPath

    Dim timer1Mode As Boolean = True

    ''' <summary>
    ''' Internal column keys, numbered 0 to 25. UeberschriftN below is the visible header for the
    ''' same index N.
    ''' </summary>
    Dim Spalte0 As String = "Lfd"
    Dim Spalte1 As String = "Nr"
    Dim Spalte2 As String = "Name_"
    Dim Spalte3 As String = "Pin"
    Dim Spalte4 As String = "HEX10"
    Dim Spalte5 As String = "IK3_10"
    Dim Spalte6 As String = "IK3"
    Dim Spalte7 As String = "IK2_10"
    Dim Spalte8 As String = "IK2"
    Dim Spalte9 As String = "ZK_16"
    Dim Spalte10 As String = "ZK"
    Dim Spalte11 As String = "ZXUA"
    Dim Spalte12 As String = "SV_SI"
    Dim Spalte13 As String = "HEX8"
    Dim Spalte14 As String = "HTS"
    Dim Spalte15 As String = "Dorma"
    Dim Spalte16 As String = "W34"
    Dim Spalte17 As String = "W32"
    Dim Spalte18 As String = "W26"
    Dim Spalte19 As String = "TM"
    Dim Spalte20 As String = "ISMC"
    Dim Spalte21 As String = "MSBMC"
    Dim Spalte22 As String = "LSBMC"
    Dim Spalte23 As String = "ISMD"
    Dim Spalte24 As String = "MSBMD"
    Dim Spalte25 As String = "LSBMD"

    ''' <summary>
    ''' Field initialisers run in declaration order, so Spalte1 and Spalte3 already hold their texts
    ''' here. Moving these lines above the Spalte block would copy Nothing instead.
    ''' </summary>
    Public DubZelle_Nr As String = Spalte1
    Public DubZelle_Pin As String = Spalte3

    ''' <summary>
    ''' Maps each code format to the key of its column. For IK2, IK3 and ZK the short-form columns
    ''' are used (Spalte8, Spalte6, Spalte10), not the long ones. Wiegand26 (Spalte18) and
    ''' TimeMaster (Spalte19) have no entry here.
    ''' </summary>
    Public DubCollZelle_hex10 As String = Spalte4
    Public DubCollZelle_IK2 As String = Spalte8
    Public DubCollZelle_IK3 As String = Spalte6
    Public DubCollZelle_ZK As String = Spalte10
    Public DubCollZelle_ZXUA As String = Spalte11
    Public DubCollZelle_SV_SI As String = Spalte12
    Public DubCollZelle_HEX8 As String = Spalte13
    Public DubCollZelle_HTS As String = Spalte14
    Public DubCollZelle_Dorma As String = Spalte15
    Public DubCollZelle_Wiegand34 As String = Spalte16
    Public DubCollZelle_Wiegand32 As String = Spalte17
    Public DubCollZelle_ISMC As String = Spalte20
    Public DubCollZelle_MSBMC As String = Spalte21
    Public DubCollZelle_LSBMC As String = Spalte22
    Public DubCollZelle_ISMD As String = Spalte23
    Public DubCollZelle_MSBMD As String = Spalte24
    Public DubCollZelle_LSBMD As String = Spalte25

    ''' <summary>
    ''' Header texts in the same 0 to 25 order as the Spalte keys. For example, Spalte5 "IK3_10" is
    ''' shown as "IK3 10-stellig".
    ''' </summary>
    Public Ueberschrift0 As String = "Lfd."
    Public Ueberschrift1 As String = "Nr."
    Public Ueberschrift2 As String = "Name"
    Public Ueberschrift3 As String = "Pin"
    Public Ueberschrift4 As String = "HEX10"
    Public Ueberschrift5 As String = "IK3 10-stellig"
    Public Ueberschrift6 As String = "IK3/IS"
    Public Ueberschrift7 As String = "IK2 10-stellig"
    Public Ueberschrift8 As String = "IK2"
    Public Ueberschrift9 As String = "ZK 16-stellig"
    Public Ueberschrift10 As String = "ZK/Codierung"
    Public Ueberschrift11 As String = "ZX/UA"
    Public Ueberschrift12 As String = "ScanIdent"
    Public Ueberschrift13 As String = "HEX8"
    Public Ueberschrift14 As String = "HTS"
    Public Ueberschrift15 As String = "Dorma"
    Public Ueberschrift16 As String = "Wiegand34"
    Public Ueberschrift17 As String = "Wiegand32"
    Public Ueberschrift18 As String = "Wiegand26"
    Public Ueberschrift19 As String = "TimeMaster"
    Public Ueberschrift20 As String = "IS M.Cl."
    Public Ueberschrift21 As String = "MSB M.Cl."
    Public Ueberschrift22 As String = "LSB M.Cl."
    Public Ueberschrift23 As String = "IS Mifare Desfire"
    Public Ueberschrift24 As String = "MSB Mifare Desfire"
    Public Ueberschrift25 As String = "LSB M.D./Salto ROM"



    Public offTXT As String = "aus"  'Textausgabe Off = Anzeige = aus
    Public onTXT As String = "ein"   'Textausgabe On = eingeschaltet = ein
    Public autoTXT As String = "von" 'Textausgabe autoloadValue = von

    ''' <summary>
    ''' Static locals keep their value between calls on the same form instance. That is what lets
    ''' Geladen guard the rest of this method.
    ''' </summary>
    Private Sub CodeRechner_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ' Mono raises Load again when ShowInTaskbar recreates the window; the start runs once.
        Static Geladen As Boolean
        If Geladen Then Exit Sub
        Geladen = True
        ' Mono raises Draw for an owner-drawn balloon, which nothing handles, so no tooltip showed;
        ' Windows ignores OwnerDraw for a balloon and draws it itself.
        ToolTip1.OwnerDraw = False

        ' Warten stays open and the form stays disabled until MyBase_Shown re-enables the form and
        ' closes Warten. This holds even when Load leaves early through the VM branch.
        Warten.Show()
        Me.Enabled = False
        Me.CenterToScreen()
        ' Runs before the licence checks, so xlVerDec and xlIsInst are set before any later step
        ' of this method.
        Excel_Version_Ermitteln()
        ' Registry key and value names used for the two first-start markers below.
        Dim Registruserdorn As String = "valritix-cr"
        Dim Registruservalvula As String = "Valve"
        Dim Registruservalvulainst As String = "inst"
        Dim Registruservalvulaback As String = "backup"

        im = "ne"

        ' Discards any in-memory setting changes and rereads the persisted values before
        ' Einstellungen_laden and the licence branches read them.
        My.Settings.Reload()
        t = "sch"
        CenterToScreen()
        Me.Hide()

        ' Both flags on Liste are reset to False at every start, whatever state they were left in.
        Liste.HZentrieren = False
        Liste.Zellenfärber = False

        ' CreateSubKey creates the key only if it is missing. The read-only OpenSubKey then tests
        ' for the value. The value is written only when absent, so it keeps the date of the first
        ' start and later starts leave it unchanged.
        My.Computer.Registry.CurrentUser.CreateSubKey(Registruserdorn)
        If My.Computer.Registry.CurrentUser.OpenSubKey(Registruserdorn).GetValue(Registruservalvulainst) Is Nothing Then
            ' A second OpenSubKey with writable = True is needed, because a key opened read-only
            ' rejects SetValue.
            My.Computer.Registry.CurrentUser.OpenSubKey(Registruserdorn, True).SetValue(Registruservalvulainst, toda)
        End If

        ' Same first-start pattern as above, under a second key and value name, so both markers
        ' receive the same date on first start.
        My.Computer.Registry.CurrentUser.CreateSubKey(Registruservalvula)
        If My.Computer.Registry.CurrentUser.OpenSubKey(Registruservalvula).GetValue(Registruservalvulaback) Is Nothing Then
            My.Computer.Registry.CurrentUser.OpenSubKey(Registruservalvula, True).SetValue(Registruservalvulaback, toda)
        End If

        er = "eer"

        ' Sets the state that the LD = "yes" test just below reads.
        Lizenzdatei_testen()
        '----Normalversion/Vollversion--------
        If LD = "yes" Then
            ' Test_VM sets VMInst. Only when VMInst is True does the licence file get deleted.
            Test_VM()
            If VMInst = True Then
                Lizenzdatei_Löschen()
                ' Leaving here skips settings loading, the licence layouts and all control setup.
                ' The form keeps its designer state until Shown enables it.
                Exit Sub
            Else
                ' Blacklist and Lizenz_ermitteln run in this order, only for a licence file and
                ' only outside a VM.
                Blacklist()
                Lizenz_ermitteln()
            End If
        End If

        '-------Einstellungen laden---------------
        Einstellungen_laden()

        '------Lizenzzuordnung----------
        liz = My.Settings.Lizenztyp

        ' The trial check runs only for licence type 0. The two type-0 branches below then choose
        ' on dater.
        If liz = 0 Then
            '------ Testzeitraum abrufen --------'
            Testzeitraum30Tage()
        End If

        ' Must run before ComboBox1Leser.SelectedIndex = 0 further down. That assignment throws if
        ' the list has no items.
        ComboBox1Leser_ItemAdd()

        '---------------Standardversion--------------
        If liz = 0 And dater < 0 Or liz = 0 And dater = 0 Then
            '               optionaler Menüstatus        
            Einstellungen.Enabled = True
            ' And binds tighter than Or, so this branch runs for liz = 0 with dater <= 0, for
            ' example dater = -5 or 0. Type 0 with dater > 0 goes to the expired branch below. A
            ' liz outside 0, 1 and 2 matches none of the three branches, and the controls keep
            ' their designer state.
            Standards.Enabled = True
            MenüListeEinblenden.Enabled = True
            ExternImportierenToolStripMenuItem.Enabled = True
            '               Listeninhalt      
            LabelExport.Enabled = True
            LabelLfdNr.Enabled = True
            LabelNr.Enabled = True
            LabelName.Enabled = True
            TextBoxNr.Enabled = True
            TextBoxName.Enabled = True
            ButtonLöschenNr.Enabled = True
            ButtonLöschenName.Enabled = True
            LabelPin.Enabled = True
            TextBoxPin.Enabled = True
            CBPinX.Enabled = True

            ButtonLöschenPin.Enabled = True
            LabelGenerator.Enabled = True
            LabelGerade.Enabled = True
            BT_Pin.Enabled = True
            NumericUpDownGen.Enabled = True
            ButtonZeileLöschen.Enabled = True
            ButtonListeLöschen.Enabled = True
            '               Lizenzmenü
            LizenzToolStripMenuItem.Visible = True
            EinstellungenMI.Enabled = True
            ListeEinblendenMI.Enabled = True
            ExternImportMI.Enabled = True
            TrayIconMI.Enabled = True
            '               Popup-Meldung      
            Titel = "Lizenzinfo"
            Typ = vbInformation ' 64
            ' Built with the + operator. The Messagefiller texts are spliced into fixed sentences,
            ' and each vbCr starts a new line of the message.
            Meldung = "               Standardversion!" + vbCr + vbCr +
                      "               Das Programm wurde ohne funktionserweiternde" + vbCr +
                      "               Lizenz gestartet und läuft" + Messagefiller1 + Messagefiller2 + " Demomodus!" + vbCr + vbCr +
                      "               Einige Funktionen sind" + Messagefiller3 + " verfügbar." + vbCr +
                      "               Das betrifft z.B. den Import, das Öffnen + Drucken " + vbCr +
                      "               der Liste und das Speichern von Einstellungen." + vbCr + vbCr +
                      "               Mit einer Spende kann der Funktionsumfang" + vbCr +
                      "               der Software dauerhaft erweitert werden." + vbCr +
                      "               Infos und Freischaltung im Hilfe-Menü unter Lizenz." + vbCr + vbCr +
                      "               Das entfernt auch diesen Hinweis."
            ' Titel, Typ and Meldung are all assigned just before this call.
            Msg_Box()
        End If

        '------------Standardversion abgelaufen------------
        If liz = 0 And dater > 0 Then
            '                   Einstellungen ohne Updatesuche als Standard
            My.Settings.Allgemeine_Warnungen = 0
            ' These values overwrite the persisted settings. The rest of Load reads them right
            ' away. CheckBox = 0 selects the narrow 478 layout, IK2 = 1 leaves only the IK2
            ' checkbox checked, and NumUpDown = 20 sets the number of input fields.
            My.Settings.ListeÖffnen = 0
            My.Settings.CheckBox = 0
            My.Settings.AutoCursor = 1
            My.Settings.NumUpDown = 20

            My.Settings.Lfd = 1
            My.Settings.Nr = 1
            My.Settings.Name = 1
            My.Settings.PinX = 0

            My.Settings.Hex10 = 0
            My.Settings.IK2 = 1
            My.Settings.IK3 = 0
            My.Settings.ZK = 0

            My.Settings.IK2_10 = 0
            My.Settings.IK3_10 = 0
            My.Settings.ZK_16 = 0
            My.Settings.ZXUA = 0

            My.Settings.Hex8 = 0
            My.Settings.HTS = 0
            My.Settings.Dorma = 0
            My.Settings.W34 = 0
            My.Settings.W32 = 0
            My.Settings.W26 = 0
            My.Settings.TM = 0
            My.Settings.SV_SI = 0
            My.Settings.SV_Minus = 0

            My.Settings.MSBMC = 0
            My.Settings.LSBMC = 0
            My.Settings.ISMC = 0
            My.Settings.MSBMD = 0
            My.Settings.LSBMD = 0
            My.Settings.ISMD = 0
            My.Settings.CSV_Erweiterung = "csv"
            My.Settings.CSV_Trenner = ";"
            My.Settings.NotifyIconShow = 1

            '-------------------------------
            My.Settings.Updates = 0

            My.Settings.StandardEM = 0
            My.Settings.Standard_xxx = 0
            My.Settings.StandardMC = 0
            My.Settings.StandardMD = 0
            '-------------dublettenalarm----------
            My.Settings.Dublettenalarm = 0

            My.Settings.DubletteNr = 0
            My.Settings.DubletteCode = 0
            My.Settings.DublettePin = 0
            My.Settings.Autofocus = 0
            ' Save persists the forced values, so the next start loads them even before this
            ' branch runs again.
            My.Settings.Save()

            ' Called after My.Settings.Save, so it works on the values already forced above.
            Einstellungen_speichern()
            '-----------Menüzugriff der klassischen Standardversion------------

            Einstellungen.Enabled = False
            Standards.Enabled = False
            MenüListeEinblenden.Enabled = False
            ExternImportierenToolStripMenuItem.Enabled = False


            'Listeninhalt
            LabelExport.Enabled = False
            LabelLfdNr.Enabled = False
            LabelNr.Enabled = False
            LabelName.Enabled = False
            TextBoxNr.Enabled = False
            TextBoxName.Enabled = False
            ButtonLöschenNr.Enabled = False
            ButtonLöschenName.Enabled = False
            LabelPin.Enabled = False
            TextBoxPin.Enabled = False
            CBPinX.Enabled = False
            ButtonLöschenPin.Enabled = False

            LabelGenerator.Enabled = False
            LabelGerade.Enabled = False
            BT_Pin.Enabled = False
            NumericUpDownGen.Enabled = False
            ' CBGerade and CB_Pin_Gen are disabled only in this branch. The other two branches
            ' never set them back to True.
            CBGerade.Enabled = False
            CB_Pin_Gen.Enabled = False
            ButtonZeileLöschen.Enabled = False
            ButtonListeLöschen.Enabled = False
            'Lizenzmenü
            LizenzToolStripMenuItem.Visible = True
            EinstellungenMI.Enabled = False
            ListeEinblendenMI.Enabled = False
            ExternImportMI.Enabled = False
            CBLfdNr.Enabled = False
            CBNrX.Enabled = False
            CBNameX.Enabled = False
            CBPinX.Enabled = False

            CBH10.Visible = False
            CBIK2n.Visible = False
            CBIK3n.Visible = False
            CBZKn.Visible = False
            LabelKurzeVariante.Visible = False
            CBIK2x.Visible = False
            CBIK3x.Visible = False
            CBZKx.Visible = False
            CBZXUA.Visible = False
            CBH8.Visible = False
            CBHTS.Visible = False
            CBDorma.Visible = False
            CBW34.Visible = False
            CBW32.Visible = False
            CBW26.Visible = False
            CBTM.Visible = False
            CBSV_SI.Visible = False
            CBSV_Minus.Visible = False
            LabelSV_Minus.Visible = False
            LineShape1.Visible = False
            LineShape2.Visible = False
            CBTM.Visible = False
            CBMSB.Visible = False
            CBLSB.Visible = False
            CBISMC.Visible = False
            CBMSBMD.Visible = False
            CBLSBMD.Visible = False
            CBISMD.Visible = False

            TrayIconMI.Enabled = False

            'Popup-Meldung

            Titel = "Lizenzinfo"
            Typ = vbInformation ' 64
            Meldung = "               Standardversion!" + vbCr + vbCr +
                      "               Das Programm wurde ohne funktions-" + vbCr +
                      "               erweiternde Lizenz gestartet." + vbCr + vbCr +
                      "               Der Testzeitraum von 30 Tagen ist abgelaufen!" + vbCr +
                      "               Einige Funktionen sind nicht verfügbar." + vbCr + vbCr +
                      "               Mit einer Spende kann der Funktionsumfang der" + vbCr +
                      "               Software erweitert werden." + vbCr +
                      "               Infos und Freischaltung im Hilfe-Menü unter Lizenz." + vbCr + vbCr +
                      "               Das entfernt auch diesen Hinweis."
            ' Shown after every control above has been locked, so the dialog appears over the
            ' restricted layout.
            Msg_Box()
        End If

        '----------Standard Endversion und Spenden------------
        If liz = 1 Or liz = 2 Then
            '                 optionaler Menüstatus  
            Einstellungen.Enabled = True
            ' Licence types 1 and 2 share this layout. It enables the same controls as the
            ' non-expired type-0 branch but shows no message.
            Standards.Enabled = True
            MenüListeEinblenden.Enabled = True
            ExternImportierenToolStripMenuItem.Enabled = True
            '               Listeninhalt       
            LabelExport.Enabled = True
            LabelLfdNr.Enabled = True
            LabelNr.Enabled = True
            LabelName.Enabled = True
            TextBoxNr.Enabled = True
            TextBoxName.Enabled = True
            ButtonLöschenNr.Enabled = True
            ButtonLöschenName.Enabled = True
            LabelPin.Enabled = True
            TextBoxPin.Enabled = True
            CBPinX.Enabled = True
            ButtonLöschenPin.Enabled = True

            LabelGenerator.Enabled = True
            LabelGerade.Enabled = True
            BT_Pin.Enabled = True
            NumericUpDownGen.Enabled = True
            ButtonZeileLöschen.Enabled = True
            ButtonListeLöschen.Enabled = True
            'Lizenzmenü
            LizenzToolStripMenuItem.Visible = False
            EinstellungenMI.Enabled = True
            ListeEinblendenMI.Enabled = True
            ExternImportMI.Enabled = True
            TrayIconMI.Enabled = True
        End If

        '------------------Standardvariablen-----------------------------

        If My.Settings.Updates = 1 Then
            ' Runs only when the Updates setting is 1. The expired branch has forced it to 0 by
            ' this point.
            AutomatischeUpdateSuche()
        End If

        If My.Settings.CheckBox = 0 Then
            ' Equal minimum and maximum sizes stop the user from resizing the window. The narrow
            ' width also hides all format checkboxes.
            MaximumSize = New Size(CR_BreiteKlein, CR_Höhe)
            MinimumSize = New Size(CR_BreiteKlein, CR_Höhe)
            Size = New Size(CR_BreiteKlein, CR_Höhe)

            LabelLfdNr.Visible = False
            CBLfdNr.Visible = False

            CBNrX.Visible = False
            CBNameX.Visible = False
            CBPinX.Visible = False

            CBH10.Visible = False
            CBIK2n.Visible = False
            CBIK3n.Visible = False
            CBZKn.Visible = False

            CBIK2x.Visible = False
            CBIK3x.Visible = False
            CBZKx.Visible = False
            LabelKurzeVariante.Visible = False
            CBZXUA.Visible = False
            CBH8.Visible = False
            CBHTS.Visible = False
            CBDorma.Visible = False
            CBW34.Visible = False
            CBW32.Visible = False
            CBW26.Visible = False
            CBTM.Visible = False
            CBSV_SI.Visible = False
            CBSV_Minus.Visible = False
            LabelSV_Minus.Visible = False

            LineShape1.Visible = False
            LineShape2.Visible = False
            CBMSB.Visible = False
            CBLSB.Visible = False
            CBISMC.Visible = False
            CBMSBMD.Visible = False
            CBLSBMD.Visible = False
            CBISMD.Visible = False
        Else
            'Größe anpassen

            MinimumSize = New Size(CR_BreiteGross, CR_Höhe)
            MaximumSize = New Size(CR_BreiteGross, CR_Höhe)
            Size = New Size(CR_BreiteGross, CR_Höhe)

            LabelLfdNr.Visible = True
            CBLfdNr.Visible = True

            CBNrX.Visible = True
            CBNameX.Visible = True
            CBPinX.Visible = True

            CBH10.Visible = True
            CBIK2n.Visible = True
            CBIK3n.Visible = True
            CBZKn.Visible = True

            CBIK2x.Visible = True
            CBIK3x.Visible = True
            CBZKx.Visible = True
            LabelKurzeVariante.Visible = True
            CBZXUA.Visible = True
            CBH8.Visible = True
            CBHTS.Visible = True
            CBDorma.Visible = True
            CBW34.Visible = True
            CBW32.Visible = True
            CBW26.Visible = True
            CBTM.Visible = True
            CBSV_SI.Visible = True
            CBSV_Minus.Visible = True
            LabelSV_Minus.Visible = True

            LineShape1.Visible = True
            LineShape2.Visible = True
            CBMSB.Visible = True
            CBLSB.Visible = True
            CBISMC.Visible = True
            CBMSBMD.Visible = True
            CBLSBMD.Visible = True
            CBISMD.Visible = True
        End If

        ' Exactly one of the two IK2 text boxes is visible. Setting 0 shows the short box (n), any
        ' other value shows the long 10-digit box (x). IK3 and ZK follow the same rule below.
        If My.Settings.IK2_10 = 0 Then
            TextBoxIK2n.Visible = True
            TextBoxIK2x.Visible = False
        Else
            TextBoxIK2n.Visible = False
            TextBoxIK2x.Visible = True
        End If

        If My.Settings.IK3_10 = 0 Then
            TextBoxIK3n.Visible = True
            TextBoxIK3x.Visible = False
        Else
            TextBoxIK3n.Visible = False
            TextBoxIK3x.Visible = True
        End If

        If My.Settings.ZK_16 = 0 Then
            TextBoxZKn.Visible = True
            TextBoxZKx.Visible = False
        Else
            TextBoxZKn.Visible = False
            TextBoxZKx.Visible = True
        End If

        ' NumUpDown is 20 when the expired branch forced it.
        itim = My.Settings.NumUpDown 'Anzahl der Eingabefelder im Code Rechner

        'Setzen der Checkbox Statuswerten'-----------------------------------------

        CBLfdNr.CheckState = My.Settings.Lfd
        CBNrX.CheckState = My.Settings.Nr
        CBNameX.CheckState = My.Settings.Name
        CBPinX.CheckState = My.Settings.PinX

        CBH10.CheckState = My.Settings.Hex10
        CBIK2n.CheckState = My.Settings.IK2
        CBIK3n.CheckState = My.Settings.IK3
        CBZKn.CheckState = My.Settings.ZK

        CBIK2x.CheckState = My.Settings.IK2_10
        CBIK3x.CheckState = My.Settings.IK3_10
        CBZKx.CheckState = My.Settings.ZK_16

        CBZXUA.CheckState = My.Settings.ZXUA
        CBH8.CheckState = My.Settings.Hex8
        CBHTS.CheckState = My.Settings.HTS
        CBDorma.CheckState = My.Settings.Dorma
        CBW34.CheckState = My.Settings.W34
        CBW32.CheckState = My.Settings.W32
        CBW26.CheckState = My.Settings.W26
        CBTM.CheckState = My.Settings.TM
        CBSV_SI.CheckState = My.Settings.SV_SI
        CBSV_Minus.CheckState = My.Settings.SV_Minus

        CBMSB.CheckState = My.Settings.MSBMC
        CBLSB.CheckState = My.Settings.LSBMC
        CBISMC.CheckState = My.Settings.ISMC

        CBMSBMD.CheckState = My.Settings.MSBMD
        CBLSBMD.CheckState = My.Settings.LSBMD
        CBISMD.CheckState = My.Settings.ISMD

        ' Counter starts empty on every start.
        Counter.Text = ""

        ' Reads the checkbox on the Settings form, not My.Settings.AutoCursor directly. My.Forms
        ' creates that form's default instance if it does not exist yet.
        If My.Forms.Settings.AutoCursor.CheckState = CheckState.Checked Then
            Counter.Visible = True
        Else
            Counter.Visible = False
        End If

        ' 1 shows the tray icon. Any other value, including the forced 1 of the expired branch,
        ' follows this test.
        If My.Settings.NotifyIconShow = 1 Then
            NotifyIcon.Visible = True
        Else
            NotifyIcon.Visible = False
        End If

        ' Selects the first reader entry, which ComboBox1Leser_ItemAdd added earlier in Load.
        ComboBox1Leser.SelectedIndex = 0
        Farben_AusgabeTexte2()

        'Pin Generator Standard Eintrag
        CB_Pin_Gen.Items.Add(IK2)
        CB_Pin_Gen.Items.Add(IK3IS)
        CB_Pin_Gen.Items.Add(ZKCodierung)
        CB_Pin_Gen.Items.Add(DormaXS)
        CB_Pin_Gen.Items.Add(Wiegand34)
        CB_Pin_Gen.Items.Add(Wiegand32)
        CB_Pin_Gen.Items.Add(Wiegand26)
        CB_Pin_Gen.Items.Add(TimeMaster)
        CB_Pin_Gen.Items.Add(ISMC)
        CB_Pin_Gen.Items.Add(ISMD)
        ' Index 1 is the second item added, IK3IS, so the pin generator starts on IK3/IS.
        CB_Pin_Gen.SelectedIndex = 1
    End Sub

    ''' <summary>
    ''' Fires after Load once the form is first displayed. It undoes the disabled state and the wait
    ''' window set up at the start of Load.
    ''' </summary>
    Public Sub MyBase_Shown(sender As Object, e As EventArgs) Handles MyBase.Shown
        'Setzen der Standardvariablen, welche nach Einstellungsänderungen geladen werden

        TextBoxEingabe.BackColor = SystemColors.ButtonHighlight

        ' This runs after Load, so Counter ends up visible whatever the AutoCursor test in Load
        ' chose.
        Counter.Visible = True

        Timer1.Enabled = False

        ' The clipboard is emptied at every start.
        My.Computer.Clipboard.Clear()

        ' Re-enabled before the focus call, because a disabled form's text box cannot take focus.
        Me.Enabled = True
        TextBoxEingabe.ResetText()
        TextBoxEingabe.Focus()
        Warten.Close()
    End Sub

    ''' <summary>
    ''' Sets xlVerDec and xlIsInst. Path one asks Excel through COM. Any error there jumps to path
    ''' two, which reads the registry. An error in path two ends the method with both values
    ''' untouched.
    ''' </summary>
    Private Sub Excel_Version_Ermitteln()
        Dim xlApp2 As Excel.Application
        Dim lApp As String
        Dim EV2 As String
        Dim IP2 As Integer
        Dim HV As String

        On Error GoTo L0
        xlApp2 = New Excel.Application
        lApp = "."
        HV = xlApp2.Version
        ' Example: Version "16.0" is padded to "00000016.0". InStr from position 4 finds the dot
        ' at position 9, so Mid takes 8 characters and gives "00000016".
        EV2 = HV.PadLeft(10, CChar("0"))
        IP2 = InStr(4, EV2, lApp, CompareMethod.Text)
        ' If no dot follows position 3, InStr returns 0, the length becomes -1, and Mid raises an
        ' error. That sends control to the registry path.
        Dim RestPunktPos As Integer = IP2 - 1
        xlVerDec = Mid(EV2, 1, RestPunktPos)
        ' Only the variable's reference is dropped here.
        xlApp2 = Nothing

        ' Set only after the version string was taken successfully, so an error above leaves
        ' xlIsInst as it was.
        xlIsInst = True

        ' Skips the registry fallback when the COM path succeeded.
        GoTo L2

L0:     'ErrHandler1: 2. Methode über die Registry
100:
        ' Clears the error still being handled. Without it, an error in the fallback below would
        ' not reach the new handler L1.
        On Error GoTo -1

        On Error GoTo L1

        Dim regKey As String = "\Excel.Application\CurVer"
        Dim curVerKey As Microsoft.Win32.RegistryKey = Nothing

        curVerKey = Microsoft.Win32.Registry.ClassesRoot.OpenSubKey(regKey, False)
        If curVerKey IsNot Nothing Then
            ' The default value has the form "Excel.Application.16". Everything after the last dot
            ' gives "16", without the zero padding of the COM path.
            HV = curVerKey.GetValue(String.Empty).ToString
            xlVerDec = HV.Substring(HV.LastIndexOf(".") + 1)
            xlIsInst = True
            ' When the key is missing, control falls through to L1, and xlVerDec and xlIsInst stay
            ' unchanged.
            GoTo L2
        End If

L1:     'ErrHandler2:
200:
300:
' Common exit for both paths and for errors in the registry fallback.
L2:
2000:
    End Sub

End Class
