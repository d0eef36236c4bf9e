Partial Public Class CodeRechner
    Inherits Form


    ''' <summary>
    ''' Reads the settings file at sPath &amp; FN2 into My.Settings, one value per line. Each value
    ''' is checked against its own range, and a value that is out of range or cannot be read is
    ''' replaced by a fixed default. Einstellungen_Testen runs before the file is opened. If the
    ''' file cannot be read, or Einstellungen_Testen fails, no numbered label has run yet, so Erl()
    ''' is 0. No handler block matches that, and the settings already in My.Settings are saved as
    ''' they are.
    ''' </summary>
    Public Sub Einstellungen_laden()
        ' Any line below that fails, such as a missing file, a missing line or text that CInt
        ' cannot convert, jumps to L46 instead of ending the method.
        On Error GoTo L46
        ' Überprüfung vorhandener (alter) Einstellungen
        Einstellungen_Testen()

        ' Set to 1 whenever a value from the file is replaced by its default.
        Dim AE As Integer = 0

        ' sPath and FN2 are joined as plain text, so sPath must end with a path separator. Line n
        ' of the file, counted from 0, feeds the setting read from ww(n). The order is fixed, and
        ' 46 lines, indices 0 to 45, are read.
        Dim ww() As String = IO.File.ReadAllLines(sPath & FN2)
4000:
        ' Erl() reports the most recent numbered label. A failure anywhere in this block, such as
        ' an index past the end of the file or a line CInt rejects like an empty one, is therefore
        ' reported as 4000 and handled by the block for 4000 below.
        Dim iAWW As Integer = CInt(ww(0))
        ' Flags accept only 0 or 1. Any other number is replaced by the default and marked in AE.
        If (iAWW < 0 Or iAWW > 1) Then
            iAWW = 0
            ' AE is set only by the range checks. A value replaced in the handler leaves AE
            ' unchanged.
            AE = 1
        End If
        ' The setting is written only after the range check, so this block never passes an
        ' out-of-range number to My.Settings.
        My.Settings.Allgemeine_Warnungen = iAWW
' Resume target for a failure in the 4000 block. Resuming here skips the range check and the
' assignment, which the handler has already replaced, and reading continues with ww(1).
L0:
4001:

        Dim iLÖ As Integer = CInt(ww(1))
        If (iLÖ < 0 Or iLÖ > 1) Then
            iLÖ = 0
            AE = 1
        End If
        My.Settings.ListeÖffnen = iLÖ
L1:
4002:
        Dim iCB As Integer = CInt(ww(2))
        If (iCB < 0 Or iCB > 1) Then
            iCB = 0
            AE = 1
        End If
        My.Settings.CheckBox = iCB
L2:
4003:
        Dim iAc As Integer = CInt(ww(3))
        If (iAc < 0 Or iAc > 1) Then
            iAc = 1
            AE = 1
        End If
        My.Settings.AutoCursor = iAc
L3:
4004:
        Dim iFA As Integer = CInt(ww(4))
        ' The allowed range is 1 to 180. For example, 0 or 200 both become 20.
        If (iFA < 1 Or iFA > 180) Then
            iFA = 20
            AE = 1
        End If
        My.Settings.NumUpDown = iFA
L4:
4005:
        ' Both kinds of bad input give the same result for this setting. A line reading 2 fails
        ' the range check and becomes 1 with AE set. A line reading abc makes CInt fail, and the
        ' handler block for 4005 also stores 1.
        Dim iLfd As Integer = CInt(ww(5))
        If (iLfd < 0 Or iLfd > 1) Then
            iLfd = 1
            AE = 1
        End If
        My.Settings.Lfd = iLfd
L5:
4006:
        Dim iNr As Integer = CInt(ww(6))
        If (iNr < 0 Or iNr > 1) Then
            iNr = 1
            AE = 1
        End If
        My.Settings.Nr = iNr
L6:
4007:
        Dim iName As Integer = CInt(ww(7))
        If (iName < 0 Or iName > 1) Then
            iName = 1
            AE = 1
        End If
        My.Settings.Name = iName
L7:
4008:
        Dim iHex10 As Integer = CInt(ww(8))
        If (iHex10 < 0 Or iHex10 > 1) Then
            iHex10 = 0
            AE = 1
        End If
        My.Settings.Hex10 = iHex10
L8:
4009:
        Dim iIK2 As Integer = CInt(ww(9))
        If (iIK2 < 0 Or iIK2 > 1) Then
            iIK2 = 1
            AE = 1
        End If
        My.Settings.IK2 = iIK2
L9:
4010:
        ' This block repeats the same check-then-assign pattern. Only the line index, the numbered
        ' label, the resume label, the default and, for some settings, the upper bound differ from
        ' block to block.
        Dim iIK3 As Integer = CInt(ww(10))
        If (iIK3 < 0 Or iIK3 > 1) Then
            iIK3 = 0
            AE = 1
        End If
        My.Settings.IK3 = iIK3
L10:
4011:
        Dim iZK As Integer = CInt(ww(11))
        If (iZK < 0 Or iZK > 1) Then
            iZK = 0
            AE = 1
        End If
        My.Settings.ZK = iZK
L11:
4012:
        Dim iHex8 As Integer = CInt(ww(12))
        If (iHex8 < 0 Or iHex8 > 1) Then
            iHex8 = 0
            AE = 1
        End If
        My.Settings.Hex8 = iHex8
L12:
4013:
        Dim iDorma As Integer = CInt(ww(13))
        If (iDorma < 0 Or iDorma > 1) Then
            iDorma = 0
            AE = 1
        End If
        My.Settings.Dorma = iDorma
L13:
4014:
        Dim i34 As Integer = CInt(ww(14))
        If (i34 < 0 Or i34 > 1) Then
            i34 = 0
            AE = 1
        End If
        My.Settings.W34 = i34
L14:
4015:
        Dim i32 As Integer = CInt(ww(15))
        If (i32 < 0 Or i32 > 1) Then
            i32 = 0
            AE = 1
        End If
        My.Settings.W32 = i32
L15:
4016:
        Dim i26 As Integer = CInt(ww(16))
        If (i26 < 0 Or i26 > 1) Then
            i26 = 0
            AE = 1
        End If
        My.Settings.W26 = i26
L16:
4017:
        Dim iTM As Integer = CInt(ww(17))
        If (iTM < 0 Or iTM > 1) Then
            iTM = 0
            AE = 1
        End If
        My.Settings.TM = iTM
L17:
4018:
        Dim iMSBMC As Integer = CInt(ww(18))
        If (iMSBMC < 0 Or iMSBMC > 1) Then
            iMSBMC = 0
            AE = 1
        End If
        My.Settings.MSBMC = iMSBMC
L18:
4019:
        Dim iLSBMC As Integer = CInt(ww(19))
        If (iLSBMC < 0 Or iLSBMC > 1) Then
            iLSBMC = 0
            AE = 1
        End If
        My.Settings.LSBMC = iLSBMC
L19:
4020:
        Dim iMSBMD As Integer = CInt(ww(20))
        If (iMSBMD < 0 Or iMSBMD > 1) Then
            iMSBMD = 0
            AE = 1
        End If
        My.Settings.MSBMD = iMSBMD
L20:
4021:
        Dim iLSBMD As Integer = CInt(ww(21))
        If (iLSBMD < 0 Or iLSBMD > 1) Then
            iLSBMD = 0
            AE = 1
        End If
        My.Settings.LSBMD = iLSBMD
L21:
4022:
        Dim iISMD As Integer = CInt(ww(22))
        If (iISMD < 0 Or iISMD > 1) Then
            iISMD = 0
            AE = 1
        End If
        My.Settings.ISMD = iISMD
L22:
4023:
        ' This line is not converted, so the only way it fails is a missing line.
        Dim iCSV_Erweiterung As String = ww(23)
        ' Only "csv" and "txt" are kept. Any other text, including a value with surrounding
        ' spaces, becomes "csv".
        If (iCSV_Erweiterung = "csv" Or iCSV_Erweiterung = "txt") Then
            iCSV_Erweiterung = iCSV_Erweiterung
        Else
            iCSV_Erweiterung = "csv"
            AE = 1
        End If
        My.Settings.CSV_Erweiterung = iCSV_Erweiterung
L23:
4024:
        ' As with the extension, only a missing line can fail here, because the text is compared
        ' and not converted.
        Dim iCSV_Trenner As String = ww(24)
        ' The separator line holds either the character itself or the words "TAB" or "Space".
        ' Anything else becomes ";".
        If (iCSV_Trenner = "." Or iCSV_Trenner = "," Or iCSV_Trenner = ";" Or iCSV_Trenner = "TAB" Or iCSV_Trenner = "Space" Or iCSV_Trenner = "|") Then
            iCSV_Trenner = iCSV_Trenner
        Else
            iCSV_Trenner = ";"
            AE = 1
        End If
        My.Settings.CSV_Trenner = iCSV_Trenner
L24:
4025:
        Dim iNotifyIconShow As Integer = CInt(ww(25))
        If (iNotifyIconShow < 0 Or iNotifyIconShow > 1) Then
            iNotifyIconShow = 1
            AE = 1
        End If
        My.Settings.NotifyIconShow = iNotifyIconShow
L25:
4026:
        Dim iStandardEM As Integer = CInt(ww(26))
        ' This choice allows 0 to 10, wider than the 0 or 1 flags around it.
        If (iStandardEM < 0 Or iStandardEM > 10) Then
            iStandardEM = 0
            AE = 1
        End If
        My.Settings.StandardEM = iStandardEM
L26:
4027:
        Dim iStandardxxx As Integer = CInt(ww(27))
        ' This choice allows 0 to 4, with default 0.
        If (iStandardxxx < 0 Or iStandardxxx > 4) Then
            iStandardxxx = 0
            AE = 1
        End If
        My.Settings.Standard_xxx = iStandardxxx
L27:
4028:
        Dim iStandardMC As Integer = CInt(ww(28))
        ' This choice allows 0 to 2. StandardMD below uses the same range.
        If (iStandardMC < 0 Or iStandardMC > 2) Then
            iStandardMC = 0
            AE = 1
        End If
        My.Settings.StandardMC = iStandardMC
L28:
4029:
        Dim iStandardMD As Integer = CInt(ww(29))
        If (iStandardMD < 0 Or iStandardMD > 2) Then
            iStandardMD = 0
            AE = 1
        End If
        My.Settings.StandardMD = iStandardMD
L29:
4030:
        ' When the file has fewer lines, each index past its end fails in turn and goes to the
        ' handler separately. A 30-line file, for example, gives ww(0) to ww(29) their file
        ' values, and ww(30) to ww(45) each get their default through their own handler block.
        Dim iUpdates As Integer = CInt(ww(30))
        If (iUpdates < 0 Or iUpdates > 1) Then
            iUpdates = 0
            AE = 1
        End If
        My.Settings.Updates = iUpdates
L30:
4031:
        Dim iZXUA As Integer = CInt(ww(31))
        If (iZXUA < 0 Or iZXUA > 1) Then
            iZXUA = 0
            AE = 1
        End If
        My.Settings.ZXUA = iZXUA
L31:
4032:
        Dim iHTS As Integer = CInt(ww(32))
        If (iHTS < 0 Or iHTS > 1) Then
            iHTS = 0
            AE = 1
        End If
        My.Settings.HTS = iHTS
L32:
4033:
        Dim iISMC As Integer = CInt(ww(33))
        If (iISMC < 0 Or iISMC > 1) Then
            iISMC = 0
            AE = 1
        End If
        My.Settings.ISMC = iISMC
L33:
4034:
        Dim iIK2_10 As Integer = CInt(ww(34))
        If (iIK2_10 < 0 Or iIK2_10 > 1) Then
            iIK2_10 = 0
            AE = 1
        End If
        My.Settings.IK2_10 = iIK2_10
L34:
4035:
        Dim iIK3_10 As Integer = CInt(ww(35))
        If (iIK3_10 < 0 Or iIK3_10 > 1) Then
            iIK3_10 = 0
            AE = 1
        End If
        My.Settings.IK3_10 = iIK3_10
L35:
4036:
        Dim iZK_16 As Integer = CInt(ww(36))
        If (iZK_16 < 0 Or iZK_16 > 1) Then
            iZK_16 = 0
            AE = 1
        End If
        My.Settings.ZK_16 = iZK_16
L36:
4037:
        Dim iDublettenalarm As Integer = CInt(ww(37))
        ' This setting has three states, 0 to 2, unlike the 0 or 1 flags before and after it.
        If (iDublettenalarm < 0 Or iDublettenalarm > 2) Then
            iDublettenalarm = 0
            AE = 1
        End If
        My.Settings.Dublettenalarm = iDublettenalarm
L37:
4038:
        Dim iPinX As Integer = CInt(ww(38))
        If (iPinX < 0 Or iPinX > 1) Then
            iPinX = 0
            AE = 1
        End If
        My.Settings.PinX = iPinX
L38:
4039:
        Dim iAutofocus As Integer = CInt(ww(39))
        If (iAutofocus < 0 Or iAutofocus > 1) Then
            iAutofocus = 0
            AE = 1
        End If
        My.Settings.Autofocus = iAutofocus
L39:
4040:
        Dim iSV_SI As Integer = CInt(ww(40))
        If (iSV_SI < 0 Or iSV_SI > 1) Then
            iSV_SI = 0
            AE = 1
        End If
        My.Settings.SV_SI = iSV_SI
L40:
4041:
        Dim iSV_Minus As Integer = CInt(ww(41))
        If (iSV_Minus < 0 Or iSV_Minus > 1) Then
            iSV_Minus = 0
            AE = 1
        End If
        My.Settings.SV_Minus = iSV_Minus
L41:
4042:
        Dim iDubletteNr As Integer = CInt(ww(42))
        If (iDubletteNr < 0 Or iDubletteNr > 1) Then
            iDubletteNr = 0
            AE = 1
        End If
        My.Settings.DubletteNr = iDubletteNr
L42:
4043:
        Dim iDubletteCode As Integer = CInt(ww(43))
        If (iDubletteCode < 0 Or iDubletteCode > 1) Then
            iDubletteCode = 0
            AE = 1
        End If
        My.Settings.DubletteCode = iDubletteCode
L43:
4044:
        Dim iDublettePin As Integer = CInt(ww(44))
        If (iDublettePin < 0 Or iDublettePin > 1) Then
            iDublettePin = 0
            AE = 1
        End If
        My.Settings.DublettePin = iDublettePin
L44:
4045:
        ' Adding a setting after this one needs several parts. It needs file line ww(46), a new
        ' numbered label before its block, a resume label after it, and a handler block that tests
        ' that number and resumes at that label. The 4046 label and the GoTo L47 must then come
        ' after the new block.
        Dim iListenSpaltenSortierung As Integer = CInt(ww(45))
        If (iListenSpaltenSortierung < 0 Or iListenSpaltenSortierung > 1) Then
            iListenSpaltenSortierung = 0
            AE = 1
        End If
        My.Settings.ListenSpaltenSortierung = iListenSpaltenSortierung
L45:
4046:
        ' Skips over the handler so that its blocks run only when an error has occurred.
        GoTo L47
' This handler finds the failed value by its line number (Erl), writes that value's default into
' the settings and resumes at the label just after its normal assignment, so the remaining lines
' are still read and a later failure comes here again.
L46:
5000:
        ' Überprüfen auf NULL-Wert unter Einstellungen im Kopie-Übernahmemodus

        If Erl() = 4000 Then
            ' These defaults must stay equal to the fallbacks in the range checks above. For
            ' example, AutoCursor, Lfd, Nr, Name, IK2 and NotifyIconShow fall back to 1 and
            ' NumUpDown to 20 in both places.
            My.Settings.Allgemeine_Warnungen = 0
            iAWW = 0
            ' Resume clears the error and continues after the failed block. On Error GoTo L46
            ' stays active, so a failure in a later block is caught again.
            Resume L0
        End If
        ' The blocks are tested in order and each matching one ends in Resume, so one error gets
        ' at most one replacement.
        If Erl() = 4001 Then
            My.Settings.ListeÖffnen = 0
            iLÖ = 0
            Resume L1
        End If
        If Erl() = 4002 Then
            My.Settings.CheckBox = 0
            iCB = 0
            Resume L2
        End If
        If Erl() = 4003 Then
            My.Settings.AutoCursor = 1
            iAc = 1
            Resume L3
        End If
        If Erl() = 4004 Then
            My.Settings.NumUpDown = 20
            iFA = 20
            Resume L4
        End If
        If Erl() = 4005 Then
            My.Settings.Lfd = 1
            iLfd = 1
            Resume L5
        End If
        If Erl() = 4006 Then
            My.Settings.Nr = 1
            iNr = 1
            Resume L6
        End If
        If Erl() = 4007 Then
            My.Settings.Name = 1
            iName = 1
            Resume L7
        End If
        If Erl() = 4008 Then
            My.Settings.Hex10 = 0
            iHex10 = 0
            Resume L8
        End If
        If Erl() = 4009 Then
            My.Settings.IK2 = 1
            iIK2 = 1
            Resume L9
        End If
        If Erl() = 4010 Then
            My.Settings.IK3 = 0
            iIK3 = 0
            Resume L10
        End If
        If Erl() = 4011 Then
            My.Settings.ZK = 0
            iZK = 0
            Resume L11
        End If
        If Erl() = 4012 Then
            My.Settings.Hex8 = 0
            iHex8 = 0
            Resume L12
        End If
        If Erl() = 4013 Then
            My.Settings.Dorma = 0
            iDorma = 0
            Resume L13
        End If
        If Erl() = 4014 Then
            My.Settings.W34 = 0
            i34 = 0
            Resume L14
        End If
        If Erl() = 4015 Then
            My.Settings.W32 = 0
            i32 = 0
            Resume L15
        End If
        If Erl() = 4016 Then
            My.Settings.W26 = 0
            i26 = 0
            Resume L16
        End If
        If Erl() = 4017 Then
            My.Settings.TM = 0
            iTM = 0
            Resume L17
        End If
        If Erl() = 4018 Then
            My.Settings.MSBMC = 0
            iMSBMC = 0
            Resume L18
        End If
        If Erl() = 4019 Then
            My.Settings.LSBMC = 0
            iLSBMC = 0
            Resume L19
        End If
        If Erl() = 4020 Then
            My.Settings.MSBMD = 0
            iMSBMD = 0
            Resume L20
        End If
        If Erl() = 4021 Then
            My.Settings.LSBMD = 0
            iLSBMD = 0
            Resume L21
        End If
        If Erl() = 4022 Then
            My.Settings.ISMD = 0
            iISMD = 0
            Resume L22
        End If
        ' A text value fails only when its line is missing. It is then replaced, and reading
        ' resumes at the matching label.
        If (Erl() <> 4023 Or iCSV_Erweiterung = "csv" Or iCSV_Erweiterung = "txt") Then
            ' When Erl() is not 4023, the condition is already true. This assignment changes
            ' nothing, and control falls on to the next check. When Erl() is 4023, ww(23) failed
            ' before iCSV_Erweiterung was assigned, so it still holds Nothing. VB compares Nothing
            ' as an empty string, neither text test matches, and the Else branch stores the
            ' default.
            iCSV_Erweiterung = iCSV_Erweiterung
        Else
            My.Settings.CSV_Erweiterung = "csv"
            iCSV_Erweiterung = "csv"
            Resume L23
        End If
        ' The separator follows the same pattern. On 4024, iCSV_Trenner is still Nothing, so ";"
        ' is stored and reading resumes at L24.
        If (Erl() <> 4024 Or iCSV_Trenner = "." Or iCSV_Trenner = "," Or iCSV_Trenner = ";" Or iCSV_Trenner = "TAB" Or iCSV_Trenner = "Space" Or iCSV_Trenner = "|") Then
            iCSV_Trenner = iCSV_Trenner
        Else
            My.Settings.CSV_Trenner = ";"
            iCSV_Trenner = ";"
            Resume L24
        End If
        If Erl() = 4025 Then
            My.Settings.NotifyIconShow = 1
            iNotifyIconShow = 1
            Resume L25
        End If
        If Erl() = 4026 Then
            My.Settings.StandardEM = 0
            iStandardEM = 0
            Resume L26
        End If
        If Erl() = 4027 Then
            My.Settings.Standard_xxx = 0
            iStandardxxx = 0
            Resume L27
        End If
        If Erl() = 4028 Then
            My.Settings.StandardMC = 0
            iStandardMC = 0
            Resume L28
        End If
        If Erl() = 4029 Then
            My.Settings.StandardMD = 0
            iStandardMD = 0
            Resume L29
        End If
        If Erl() = 4030 Then
            My.Settings.Updates = 0
            iUpdates = 0
            Resume L30
        End If
        If Erl() = 4031 Then
            My.Settings.ZXUA = 0
            iZXUA = 0
            Resume L31
        End If
        If Erl() = 4032 Then
            My.Settings.HTS = 0
            iHTS = 0
            Resume L32
        End If
        If Erl() = 4033 Then
            My.Settings.ISMC = 0
            iISMC = 0
            Resume L33
        End If
        If Erl() = 4034 Then
            My.Settings.IK2_10 = 0
            iIK2_10 = 0
            Resume L34
        End If
        If Erl() = 4035 Then
            My.Settings.IK3_10 = 0
            iIK3_10 = 0
            Resume L35
        End If
        If Erl() = 4036 Then
            My.Settings.ZK_16 = 0
            iZK_16 = 0
            Resume L36
        End If
        If Erl() = 4037 Then
            My.Settings.Dublettenalarm = 0
            iDublettenalarm = 0
            Resume L37
        End If
        If Erl() = 4038 Then
            My.Settings.PinX = 0
            iPinX = 0
            Resume L38
        End If
        If Erl() = 4039 Then
            My.Settings.Autofocus = 0
            iAutofocus = 0
            Resume L39
        End If
        If Erl() = 4040 Then
            My.Settings.SV_SI = 0
            iSV_SI = 0
            Resume L40
        End If
        If Erl() = 4041 Then
            My.Settings.SV_Minus = 0
            iSV_Minus = 0
            Resume L41
        End If
        If Erl() = 4042 Then
            My.Settings.DubletteNr = 0
            iDubletteNr = 0
            Resume L42
        End If
        If Erl() = 4043 Then
            My.Settings.DubletteCode = 0
            iDubletteCode = 0
            Resume L43
        End If
        If Erl() = 4044 Then
            My.Settings.DublettePin = 0
            iDublettePin = 0
            Resume L44
        End If
        If Erl() = 4045 Then
            My.Settings.ListenSpaltenSortierung = 0
            iListenSpaltenSortierung = 0
            ' Resuming at L45 reaches the 4046 label and its jump to L47, so a failure on the last
            ' line still ends with the save.
            Resume L45
        End If

' Reached after the last line is read, or when the handler flags no value. The settings are saved
' before Einstellungen_speichern runs.
L47:
7000:
        ' Save runs on every path that reaches L47. This includes a failed file read, where no
        ' value was loaded and the existing settings are written back unchanged. When this point
        ' is reached from the handler without a Resume, an error raised in Save or in
        ' Einstellungen_speichern is not caught by L46 and passes to the caller.
        My.Settings.Save()

        ' Einstellungen_speichern is called after Save, so it sees the values just loaded or
        ' defaulted.
        Einstellungen_speichern()
    End Sub
End Class
