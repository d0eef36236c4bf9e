' Declares the controls and state of a Windows Forms import dialog. Its public fields hold German
' display texts, separator choices and their labels, file-dialog titles and filters, column
' positions, and counters for a running import. The constructor only calls InitializeComponent.
' That call must finish before any control field below is touched, because the controls do not
' exist until it runs. Every field except a few file variables, the three code counters and
' CodeZeile is Public or Friend, so code outside the form can set defaults or read results
' directly.
Imports System.IO

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class Import_Dialog
    Inherits System.Windows.Forms.Form

    'Wird vom Windows Form-Designer benötigt.
    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' The shape fields use the PowerPacks library. ShapeContainer1 hosts the line and rectangle
    ''' shapes on the form surface. WithEvents lets Handles clauses attach to their events.
    ''' </summary>
    Friend WithEvents ShapeContainer1 As Microsoft.VisualBasic.PowerPacks.ShapeContainer
    Friend WithEvents LineShape1 As Microsoft.VisualBasic.PowerPacks.LineShape
    Friend WithEvents RectangleShape1 As Microsoft.VisualBasic.PowerPacks.RectangleShape
    Friend WithEvents TrennzeichenLabel As System.Windows.Forms.Label
    Friend WithEvents DatenPositionenLabel As System.Windows.Forms.Label
    ''' <summary>
    ''' Each text box here has a check box with a matching name prefix (Name, Pin, Nummer,
    ''' ErsteZeile, Code). Rename both members of a pair together to keep that pairing readable.
    ''' </summary>
    Friend WithEvents NameTB As System.Windows.Forms.TextBox
    Friend WithEvents PinTB As System.Windows.Forms.TextBox
    Friend WithEvents ErsteZeileLabel As System.Windows.Forms.Label
    Friend WithEvents NummerTB As System.Windows.Forms.TextBox
    Friend WithEvents ErsteZeileTB As System.Windows.Forms.TextBox
    Friend WithEvents ErsteZeileCheckBox As System.Windows.Forms.CheckBox
    Friend WithEvents NummerCheckBox As System.Windows.Forms.CheckBox
    Friend WithEvents PinCheckBox As System.Windows.Forms.CheckBox
    Friend WithEvents NameCheckBox As System.Windows.Forms.CheckBox
    Friend WithEvents CodeCheckBox As System.Windows.Forms.CheckBox
    Friend WithEvents CodeCB As System.Windows.Forms.ComboBox
    Friend WithEvents ImportStartButton As System.Windows.Forms.Button
    Friend WithEvents ZeilenLabel As System.Windows.Forms.Label
    Friend WithEvents CodeTB As System.Windows.Forms.TextBox
    ''' <summary>
    ''' The OFD_Titel and OFD_Filter strings further down use the Title and Filter formats of this
    ''' dialog type.
    ''' </summary>
    Friend WithEvents OpenFileDialog1 As System.Windows.Forms.OpenFileDialog
    Friend WithEvents InfoLabel As System.Windows.Forms.Label
    Friend WithEvents DateiTypCB As System.Windows.Forms.ComboBox
    Friend WithEvents ToolTip1 As System.Windows.Forms.ToolTip
    ''' <summary>
    ''' The System.IO import at the top lets this and other IO types be named unqualified. Here the
    ''' type is still written fully qualified.
    ''' </summary>
    Friend WithEvents FileSystemWatcher1 As System.IO.FileSystemWatcher
    Friend WithEvents TrennzeichenCB As System.Windows.Forms.ComboBox
    Friend WithEvents LineShape2 As Microsoft.VisualBasic.PowerPacks.LineShape
    Friend WithEvents LineShape4 As Microsoft.VisualBasic.PowerPacks.LineShape
    Friend WithEvents RectangleShape3 As Microsoft.VisualBasic.PowerPacks.RectangleShape
    Friend WithEvents LineShape3 As Microsoft.VisualBasic.PowerPacks.LineShape
    Friend WithEvents RectangleShape2 As Microsoft.VisualBasic.PowerPacks.RectangleShape
    Friend WithEvents RectangleShape4 As Microsoft.VisualBasic.PowerPacks.RectangleShape
    Friend WithEvents CodetypLabel As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    ''' <summary>
    ''' DateiTB is a Label despite its suffix, so it shows a path or hint but accepts no typing.
    ''' </summary>
    Friend WithEvents DateiTB As System.Windows.Forms.Label
    Friend WithEvents MitteilungenTextBox As System.Windows.Forms.TextBox
    Friend WithEvents LogCopyButton As System.Windows.Forms.Button
    ''' <summary>
    ''' The identifier contains "ö". VB allows Unicode letters in names, so keep the exact spelling
    ''' when referring to it.
    ''' </summary>
    Friend WithEvents AllesLösschenButton As System.Windows.Forms.Button

    ''' <summary>
    ''' These are Object-typed and have no initializer, so they stay Nothing until a caller assigns
    ''' them. Any use of them is late-bound.
    ''' </summary>
    Public Standard_Format As Object      'Vorbelegung Ziel-Dateiformat
    Public Standard_Typ As Object   'Vorbelegung/-einstellung zu übergebender Typ
    ''' <summary>
    ''' Integer fields default to 0, so without an assignment this reads as the "on" state its
    ''' comment describes.
    ''' </summary>
    Public DuplettenalarmStatus As Integer     ' = 0 ein, = 1 aus
    ''' <summary>
    ''' This is declared as String, so it starts as Nothing rather than any digit. Comparisons with
    ''' it are string comparisons.
    ''' </summary>
    Public PinGeneratorStatus As String     ' = 0 ein, = 1 aus

    ''' <summary>
    ''' These display strings double as selection keys. If a selected combo item is compared with
    ''' one of them, the text must match exactly, so changing a wording here changes what matches.
    ''' </summary>
    Public excel As String = "Excel Tabelle"    'String für Auswahl
    Public csv As String = "Textdatei mit Trennzeichen (*.txt, *.csv)"     'String für Auswahl
    Public txt As String = "Textdatei (einfache Liste) (*.txt)"     'String für Auswahl
    Public winfem As String = "Winfem Exportdatei (*.txt)"    'String für Auswahl
    Public winfemZwA As String = "Winfem-Zwischenablage"    'String für Auswahl

    ''' <summary>
    ''' Both fields lack an As clause, so they are Object fields that hold a String. Option Infer
    ''' applies only to locals, not fields.
    ''' </summary>
    Public IK3_Auto_EXP = "Automatische Erkennung IS"  'String für Auswahl
    Public IK2_3_Auto_ZWA = "IK2 und Automatische Erkennung IS" 'muss sich unterscheiden, da in ComboBox sortiert wird und gleiche ja nicht angezeigt werden

    'Trennzeichen-Einstellung, bzw. Trennzeichen
    Public TZ1 As String = "."                     'Trennzeichen 1
    ''' <summary>
    ''' Field initializers run in declaration order, so TZ1 is already set when TZ1Text is built.
    ''' For example, TZ1Text becomes ". (Punkt)". Reassigning TZ1 later does not update TZ1Text.
    ''' </summary>
    Public TZ1Text As String = TZ1 + " (Punkt)"    'Trennzeichen 1 Anzeigetext
    Public TZ2 As String = ","                     'Trennzeichen 2
    Public TZ2Text As String = TZ2 + " (Komma)"    'Trennzeichen 2 Anzeigetext
    Public TZ3 As String = ";"                     'Trennzeichen 3
    Public TZ3Text As String = TZ3 + " (Semikolon)"   'Trennzeichen 3 Anzeigetext
    ''' <summary>
    ''' The tab character cannot be seen in a list, so its display text is spelled out instead of
    ''' being built from TZ4.
    ''' </summary>
    Public TZ4 As String = vbTab                    'Trennzeichen 4
    Public TZ4Text As String = "TAB (ASCII 009)"   'Trennzeichen 4 Anzeigetext
    ''' <summary>
    ''' With a space as the separator, TZ5Text begins with a blank followed by " (Leerzeichen)".
    ''' </summary>
    Public TZ5 As String = " "                     'Trennzeichen 5
    Public TZ5Text As String = TZ5 + " (Leerzeichen)"    'Trennzeichen 5 Anzeigetext
    Public TZ6 As String = "|"                     'Trennzeichen 6
    Public TZ6Text As String = TZ6 + " (Strich)"   'Trennzeichen 6 Anzeigetext
    ''' <summary>
    ''' Unlike TZ1 to TZ6, TZ7 is a descriptive phrase rather than a single separator character, and
    ''' its display text is not derived from it.
    ''' </summary>
    Public TZ7 As String = "Eigenes Trennzeichen"  'Trennzeichen 7
    Public TZ7Text As String = ""                  'Trennzeichen 7 Anzeigetext

    ''' <summary>
    ''' These per-instance counters start at zero and are private to the form.
    ''' </summary>
    Private IS_IK3_Zaehler As Integer = 0       'Zählvariablen für Erkennung welcher induktiver Code angegeben wurde
    Private IS_MC_Zaehler As Integer = 0
    Private IS_MD_Zaehler As Integer = 0

    ''' <summary>
    ''' The text is joined with &amp; and line continuations when the form instance is constructed.
    ''' vbCrLf gives CR+LF line breaks, so a doubled vbCrLf leaves a blank line in a multiline
    ''' control.
    ''' </summary>
    Public Begruessung1 As String = "Wählen Sie zu Beginn das Quellformat." & vbCrLf & vbCrLf & "Für einen Import aus Excel-Tabellen muss" & _
                                    " Microsoft Excel installiert sein! Dann ist Excel auch auswählbar." & vbCrLf & "Alternativ können Sie einfache Textdateien oder auch " & _
                                    "Textdateien mit Trennzeichen verwenden (*.csv und *.txt)." & vbCrLf & vbCrLf & _
                                    "Es wird im Verlauf immer versucht Fehler abzufangen, machen Sie aber möglichst nur korrekte Angaben."

    ''' <summary>
    ''' The same placeholder text serves as both the combo box preset and a text supplement, so a
    ''' selection equal to it means nothing has been chosen yet.
    ''' </summary>
    Public StartText As String = "Bitte auswählen..." 'Vorbelegung der ComboBoxen und Textergänzung
    Public DateiText As String = "Bitte noch Datei angeben. Zum Durchsuchen doppelt oder rechts auf den Button klicken -->"    'Vorbelegung und Ergänzung Datei / Pfad
    Public DialogText0_1 As String = "Wählen Sie noch eine Datei aus."
    ''' <summary>
    ''' This is one string with four vbCrLf-separated paragraphs.
    ''' </summary>
    Public DialogText0_2 As String = "Abhängig von der Excel-Version sind *.csv, *.xls und *.xlsx Dateien möglich (*.xlsx ab Excel/Office 2003 oder neuer)." & vbCrLf & _
                                     "Für CSV ist zu beachten, dass der Feldtrenner / das Trennzeichen hier nicht eingestellt werden kann sondern vom Betriebsystem und Excel vorgegeben ist und ein Import durch ein falsches Trennzeichen fehlerhaft ist." & vbCrLf & _
                                     "Vorgabe ist das Listentrennzeichen in den Region- und Spracheinstelungen von Windows, dort kann es auch geändert werden." & vbCrLf & _
                                    "Alternativ öffnen Sie die Datei in einem Textprogramm, ermitteln selbst das Trennzeichen und verwenden als Dateityp/Format: Textatei mit Trennzeichen."
    'Import Dialog-Texte
    Public DialogText1 As String = "Datei wurde ausgewählt."
    Public DialogText2 As String = "Der Codetyp ist noch einzustellen."
    Public DialogText3 As String = "Prüfen Sie das Trennzeichen (Feld- / Zellentrenner) und passen Sie es gegebenenfalls an." & vbCrLf & _
                                    "Vorgabe bzw. Standard für das Trennzezeichen ist das in den Einstellung für den Export hinterlegte." & vbCrLf & _
                                    "Wichtig! Das Trennzeichen darf im Text, wie z.B. im Namen nicht vorkommen, da es beim Import die nachfolgende Zelle markiert und somit zu falschen Ergebnissen führt!"
    Public DialogText5_1 As String = "Es werden nur einfache Textlisten mit 1 Code je Zeile unterstützt, beginnend ab der 1. Zeile und ohne Überschrift / Text."
    'Ergänzungstexte für erkanntes Format
    Public TXT_Angabe_1 As String = "Es wurde "
    Public TXT_Auto_Angegeben As String = "automatische Erkennung angegeben."
    Public TXT_IK3_Angegeben As String = "IK3 / IS angegeben."
    Public TXT_IS_Mifare_Classic_Angegeben As String = "IS für Mifare Classic angegeben."
    Public TXT_IS_Mifare_DesFire_Angegeben As String = "IS für Mifare DesFire angegeben."
    'Ergänzungstexte für verringertes Format
    Public TXT_Textergaenzung_0 As String = "Der IS-Codetyp konnte nicht weiter eingegrenzt werden."
    Public TXT_Textergaenzung_1 As String = "Der IS-Codetyp wurde auf IK3 / IS für UNI, Proximity, EM41xx oder ähnlich eingegrenzt."
    Public TXT_Textergaenzung_2 As String = "Der IS-Codetyp wurde auf Mifare Classic oder ähnlich eingegrenzt."
    Public TXT_Textergaenzung_3 As String = "Der IS-Codetyp wurde auf Mifare DesFire, Legic Advanced, NFC oder ähnlich eingegrenzt."

    Public DialogText7 As String = "Die Datei wird bei der aktuellen Auswahl nicht unterstützt."
    Public DialogText8 As String = "Ändern Sie den Dateityp entsprechend oder versuchen Sie eine andere Datei."

    ''' <summary>
    ''' WinfemZwA_Text and DialogText6 share the same closing rule-of-thumb paragraphs, stored
    ''' twice. Wording changes must be made in both.
    ''' </summary>
    Public WinfemZwA_Text As String = "Kopieren Sie jetzt Ihre Daten in die Zwischenablage." & vbCrLf & vbCrLf & _
                                    "Die automatische Erkennung des Codetyps ermittelt echte IK2-Codes problemlos und fehlerfrei, aber:" & vbCrLf & _
                                    "Für IK3/IS sollte der Codetyp möglichst immer angegeben werden, ansonsten wird versucht diesen an Hand seiner Länge zu erkennen." & vbCrLf & _
                                    "Falsche Angaben führen zu Fehlern, im Zweifelsfall auf automatische Erkennung belassen!" & vbCrLf & vbCrLf & _
                                    "Falls die Erkennung nicht eindeutig war und mehrere IS Listespalten angezeigt werden, hilft nachfolgende Faustregel:" & vbCrLf & _
                                    "- 3 gleiche IS-Codes (ohne Nullen bis zu 10-stellig) deuten auf Mifare Classic oder ähnlich hin." & vbCrLf & _
                                    "- 2 gleiche IS-Codes (ohne Nullen  bis zu 12 - 13-stellig für Uni, Prox. und Mifare DesFire ) deuten auf UNI, Proximity, IK2/IK3 oder ähnlich hin." & vbCrLf & _
                                    "-  Absolut ungleiche IS-Codes (ohne Nullen bis zu 17-stellig für Mifare DesFire, Legic Advanced, NFC...) deuten auf Mifare DesFire, Legic Advanced, NFC, NTAG oder ähnlich hin." & vbCrLf & vbCrLf & _
                                    "Sie können außerdem zum Datenträgercode noch zusätliche importierbare Daten auswählen."
    Public DialogText4 As String = "Zusätzlich kann noch angegeben werden, ob Überschriften und damit zu ignorierende Zeilen vorhanden sind," & vbCrLf & _
                                    "ob die Spaltenposition des zu importierenden Codes von der 1. Spalte (A) abweicht und" & vbCrLf & _
                                    "ob weitere Spalten (mit Angabe der Position) importiert werden sollen."
    ''' <summary>
    ''' The text is assembled once per instance from eleven concatenated pieces.
    ''' </summary>
    Public DialogText6 As String = "Es wird immer ein IS kompatibler Code übergeben." & vbCrLf & _
                                    "Der Codetyp sollte möglichst angegeben werden, ansonsten wird versucht diesen an Hand seiner Länge zu erkennen." & vbCrLf & _
                                    "Falsche Angaben führen zu Fehlern, im Zweifelsfall auf automatische Erkennung belassen!" & vbCrLf & vbCrLf & _
                                    "Falls die Erkennung nicht eindeutig war und mehrere IS Listespalten angezeigt werden, hilft nachfolgende Faustregel:" & vbCrLf & _
                                    "- 3 gleiche IS-Codes (ohne Nullen bis zu 10-stellig) deuten auf Mifare Classic oder ähnlich hin." & vbCrLf & _
                                    "- 2 gleiche IS-Codes (ohne Nullen  bis zu 12 - 13-stellig für Uni, Prox. und Mifare DesFire ) deuten auf UNI, Proximity, IK2/IK3 oder ähnlich hin." & vbCrLf & _
                                    "-  Absolut ungleiche IS-Codes (ohne Nullen bis zu 17-stellig für Mifare DesFire, Legic Advanced, NFC...) deuten auf Mifare DesFire, Legic Advanced, NFC, NTAG oder ähnlich hin." & vbCrLf & vbCrLf & _
                                    "Sie können außerdem zum Datenträgercode noch zusätliche importierbare Daten auswählen."

    Public BitteWarten As String = "Einen Moment bitte..."
    Public DialogText9 As String = "Der Importvorgang kann jetzt gestartet werden."
    ''' <summary>
    ''' The two button captions are alternatives for the idle state and the running state.
    ''' </summary>
    Public StartButton_Text1 As String = "Import starten"
    Public StartButton_Text2 As String = "Import läuft, Bitte warten..."

    'Variablen Definition für OpenFileDialog
    Private OFD_Titel As String
    Private FileDir As String
    Private Trenner As String
    Private FileNameX As String
    Private FileExt As String
    Public OFD_Titel1 As String = "Excel-Datei öffnen (*.xls, (*.csv))"     'Dialogtitelbeschriftung Excel 2002 (Version 11)
    Public OFD_Titel2 As String = "Excel-Datei öffnen (*.xls, *.xlsx, (*.csv))"  'Dialogtitelbeschriftung Excel 2003 (Version 12 bis 14) und nachfolgende Versionen
    Public OFD_Titel3 As String = "Textdatei mit Trennzeichen öffnen (*.csv;*.txt)"     'Dialogtitelbeschriftung CSV-Datei mit einfachem Trennzeichen und Texterkennung
    Public OFD_Titel4 As String = "Einfache Liste in Textdatei öffnen (*.txt; *.*)" 'Dialogtitelbeschriftung Textdatei mit einfacher Liste
    Public OFD_Titel5 As String = "Winfem Exportdatei öffnen (*.txt)"    'Dialogtitelbeschriftung von Winfem Exportdateien
    '   https://docs.microsoft.com/en-us/dotnet/visual-basic/developing-apps/programming-computer-resources/how-to-open-a-file-by-using-a-dialog-box
    Public OFD_Filter1 As String = "Excel (*.xls = 2002, Version 11 oder älter, (*.csv))|*.xls;*.csv|Excel 2002, Version 11 oder älter (*.xls)|*.xls|Datei mit Trennzeichen (*.csv)|*.csv"
    ''' <summary>
    ''' OFD_Filter2 holds 8 segments, giving 4 choices. The first choice combines all three
    ''' extensions.
    ''' </summary>
    Public OFD_Filter2 As String = "Excel alle Versionen (*.xls, *.xlsx, (*.csv))|*.xlsx;*.xls;*.csv|Excel 2003, Version 12 oder neuer (*.xlsx)|*.xlsx|Excel 2002, Version 11 oder älter (*.xls)|*.xls|Datei mit Trennzeichen (*.csv)|*.csv"
    ''' <summary>
    ''' OFD_Filter3 has 6 segments, giving 3 choices. The second and third choices use the bare
    ''' patterns "*.csv" and "*.txt" as their own descriptions.
    ''' </summary>
    Public OFD_Filter3 As String = "Textdatei mit Trennzeichen (*.csv;*.txt) |*.csv;*.txt|*.csv|*.csv|*.txt|*.txt"
    ''' <summary>
    ''' OFD_Filter4 offers 2 choices. The second, "*.*", lets any file be picked.
    ''' </summary>
    Public OFD_Filter4 As String = "Textdatei (*.txt)|*.txt|Alle Dateien (*.*)|*.*"
    ''' <summary>
    ''' OFD_Filter5 has a single pair, giving one choice.
    ''' </summary>
    Public OFD_Filter5 As String = "Winfem Exportdatei (*.txt)|*.txt"

    'Import Dialog-Texte
    Public ZwAFormat_Text As String = "Zwischenablage enhält keine gültigen Daten!"
    Public ZwAIK2 As String = "IK2 Codes"      'Variable für IK2-Codes als zu importierenden Datenträger
    Public ZwAIK3 As String = "IK3 / IS kompatiblen Codes"      'Variable für IK3-Codes als zu importierenden Datenträger
    Public DateiZwA_Text As String = " Winfem-Zwischenablage"
    ''' <summary>
    ''' ZwAErkannt1 and ZwAErkannt2 wrap a middle part. For example, ZwAErkannt1 &amp; ZwAIK2 &amp;
    ''' ZwAErkannt2 reads "Es wurde ein Datensatz mit IK2 Codes ermittelt.".
    ''' </summary>
    Public ZwAErkannt1 As String = "Es wurde ein Datensatz mit "
    Public ZwAErkannt2 As String = " ermittelt."
    'Ergänzungstexte für verringertes Format
    Public ZwA_Textergaenzung_0 As String = "Der IS-Codetyp konnte nicht weiter eingegrenzt werden."
    Public ZwA_Textergaenzung_1 As String = "Der IS-Codetyp wurde auf IK3 / IS für UNI, Proximity, EM41xx oder ähnlich eingegrenzt."
    Public ZwA_Textergaenzung_2 As String = "Der IS-Codetyp wurde auf Mifare Classic oder ähnlich eingegrenzt."
    Public ZwA_Textergaenzung_3 As String = "Der IS-Codetyp wurde auf Mifare DesFire, Legic Advanced, NFC oder ähnlich eingegrenzt."
    'Ergänzungstexte für Zwischenablage erkanntes Format
    Public ZwA_IK2_Angegeben As String = "IK2 angegeben."
    Public ZwA_IK3_Angegeben As String = "IK3 / IS angegeben."
    Public ZwA_IS_Mifare_Classic_Angegeben As String = "IS für Mifare Classic angegeben."
    Public ZwA_IS_Mifare_DesFire_Angegeben As String = "IS für Mifare DesFire angegeben."


    'Variablen für Trennung der Spalten
    Public CodeSpalteAlpha As String        'Alpha-Variable für 2,3,4-stellige Spaltenangabe A(A)-ZZZZ
    Public NummerSpalteAlpha As String
    Public NameSpalteAlpha As String
    Public PinSpalteAlpha As String
    Public CodeSpalteNumeric As Integer         'Numerische-Variable für 1,2,3,4-stellige Spaltenangabe 1-9999
    Public NummerSpalteNumeric As Integer
    Public NameSpalteNumeric As Integer
    Public PinSpalteNumeric As Integer
    ''' <summary>
    ''' CodeZeile is private and defaults to 0.
    ''' </summary>
    Private CodeZeile As Integer


    ''' <summary>
    ''' Counts are kept as Decimal, so arithmetic with Integer operands widens to Decimal. These
    ''' values are not reset anywhere in this class, so a second run on the same instance starts
    ''' from the previous totals unless they are reset first.
    ''' </summary>
    Public ImportDurchlaufen As Decimal = 0    'Variable in der mitgezählt wird, wieviele Einträge bereits importiert wurden
    Public DurchlaufZaehler As Decimal = 0     'Variable für Anzahl bisheriger Codes
    Public AnzahlImport As Decimal = 0         'Variable für Gesamtzahl des Imports
    ''' <summary>
    ''' Decimal is also used for these yes/no markers, with 0 meaning nothing has occurred.
    ''' </summary>
    Public ImportErrorAufgetreten As Decimal = 0       'Variable ob Fehler aufgetreten ist
    Public ImportErrorZaehler As Decimal = 0     'Variable für Anzahl der aufgetretenen Fehler
    Public ImportWarnungAufgetreten As Decimal = 0     'Variable ob Duplettenwarnung aufgetreten ist
    Public ImportWarnungZähler As Decimal = 0    'Variable für Anzahl Duplettenwarnungen
    Public ImportTextWarnFuell As String = ""
    Public ImportTextWarnung As String = "Warnung! Es wurde ein nicht eindeutiger "

    Public ImportText0_1 As String = "Auszulesende Datei: "
    Public ImportText0_2 As String = "Es wird nicht auf doppelte Einträge geprüft!"
    Public ImportText0_3 As String = "Import gestartet."

    ''' <summary>
    ''' _11 is the singular text and _21 the plural. Both begin with a space so a count can be
    ''' prefixed directly, as in 1 &amp; ImportIgnoreText_11 giving "1 Zeile übersprungen.".
    ''' </summary>
    Public ImportIgnoreText_11 As String = " Zeile übersprungen."
    Public ImportIgnoreText_21 As String = " Zeilen übersprungen."
    ''' <summary>
    ''' The _11 and _12 variants differ only in "Zeile" (line) versus "Datensatz" (record). The same
    ''' split applies to ImportText2_11 and _12 and to ImportText81 and 82.
    ''' </summary>
    Public ImportText1_11 As String = "Datenträgercode aus Zeile "
    Public ImportText1_12 As String = "Datenträgercode aus Datensatz "
    Public ImportText1_2 As String = " importiert."
    Public ImportText2_11 As String = "Fehler aufgetreten! Es wurde möglicherweise kein Datenträgercode aus Zeile "
    Public ImportText2_12 As String = "Fehler aufgetreten! Es wurde möglicherweise kein Datenträgercode aus Datensatz "
    Public ImportText2_2 As String = " importiert."
    Public ImportText4 As String = "Importvorgang beendet."
    ''' <summary>
    ''' The three parts interleave two counts. For example, "Es sind " &amp; 2 &amp; " Fehler und "
    ''' &amp; 1 &amp; " Warnungen aufgetreten." is followed by the two hint lines in ImportText5_3.
    ''' </summary>
    Public ImportText5_1 As String = "Es sind "
    Public ImportText5_2 As String = " Fehler und "
    Public ImportText5_3 As String = " Warnungen aufgetreten." & vbCrLf & _
                                   "Evtl. war der zu importierende Code zu lang, wurde vorher der richtige Codtyp eingestellt?" & vbCrLf & _
                                   "Vergleichen Sie bitte abschließend die erzeugte Exportliste mit dem Quelldokument."
    Public ImportText10 As String = "Sollten sie jetzt noch benötigte Spalten vermissen, können diese nach Schließen des Import-Dialoges im Hauptfenster nachträglich aktiviert werden."
    ''' <summary>
    ''' This is a summary template. ImportText6 &amp; 8 &amp; ImportText7 &amp; 10 &amp;
    ''' ImportText81 gives "Es wurden aus 8 von 10 Zeilen Daten importiert.".
    ''' </summary>
    Public ImportText6 As String = "Es wurden aus "
    Public ImportText7 As String = " von "
    Public ImportText81 As String = " Zeilen Daten importiert."
    Public ImportText82 As String = " Datensätzen Daten importiert."
    Public DialogText13 As String = "Importvorgang abgebrochen."

    ''' <summary>
    ''' These two texts are the error messages for wrong settings and for a file in the wrong export
    ''' format.
    ''' </summary>
    Public ImportRechnenErrorText_1 As String = "Ihre Angaben waren fehlerhaft."
    Public ImportRechnenErrorText_2 As String = "Fehler, das ist keine Winfem Exportdatei."

    'Variable für Protokolldatei / Log
    Public DateiNameLog As String = "Protokoll"
    ''' <summary>
    ''' Both names share a single As String clause, so both are String and both start as Nothing.
    ''' </summary>
    Public StartTime, EndTime As String
    ''' <summary>
    ''' ProtokollUhr starts with a space so it can be appended straight after a time value.
    ''' </summary>
    Public ProtokollStart As String = "Protokoll Start: "
    Public ProtokollEnde As String = "Protokoll Ende: "
    Public ProtokollUhr As String = " Uhr"

    ''' <summary>
    ''' Instance field initializers run after the implicit base constructor and before
    ''' InitializeComponent, so every text field above is already set when the controls are created.
    ''' Code that touches controls must come after this call.
    ''' </summary>
    Public Sub New()
        InitializeComponent()
    End Sub

End Class
