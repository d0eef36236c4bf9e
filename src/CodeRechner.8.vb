Imports System.IO
Imports Microsoft.VisualBasic
Imports System.text
Imports System.Net
Imports System.Security.Cryptography
Imports System.Media
Imports System.Management
Partial Public Class CodeRechner
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Saves the program's settings to a file, checks a license file against a hash built from the
    ''' machine's BIOS serial and system UUID, checks the BIOS for virtual-machine markers,
    ''' downloads and applies a key blacklist, checks a registry-based trial period, and runs a
    ''' manual update check. The routines share form-level state: the path sPath with the file names
    ''' FN2 (settings) and FN3 (license), the flag LD, the string toktok, the list BList and the
    ''' counter wwwTester. User messages are built by setting Meldung, Titel and Typ and then
    ''' calling Msg_Box. Lizenz_ermitteln hashes toktok, which Lizenzdatei_testen assembles, and
    ''' Blacklist fills BList, which Auswertung_Blacklist then reads and clears. Errors are routed
    ''' with On Error GoTo to labels that hold the fallback outcome, usually a license type of 0.
    ''' </summary>
    Sub Einstellungen_speichern()
        On Error GoTo 1000
        ' Creates or overwrites the settings file and writes one setting per line, so the order of
        ' the WriteLine calls is the file format; anything that reads this file back must use the
        ' same order.
        Dim DateiWriter3 As New System.IO.StreamWriter(sPath & FN2)
        ' Clamps NumUpDown to the range 1 to 180 before it is written, so 0 becomes 1 and 250
        ' becomes 180.
        If My.Settings.NumUpDown < 1 Then My.Settings.NumUpDown = 1
        If My.Settings.NumUpDown > 180 Then My.Settings.NumUpDown = 180

200:    If Not IsNumeric(My.Settings.NumUpDown) Then My.Settings.NumUpDown = 20

500:    DateiWriter3.WriteLine(My.Settings.Allgemeine_Warnungen)
        DateiWriter3.WriteLine(My.Settings.ListeÖffnen)
        DateiWriter3.WriteLine(My.Settings.CheckBox)
        DateiWriter3.WriteLine(My.Settings.AutoCursor)
        DateiWriter3.WriteLine(My.Settings.NumUpDown)
        DateiWriter3.WriteLine(My.Settings.Lfd)
        DateiWriter3.WriteLine(My.Settings.Nr)
        DateiWriter3.WriteLine(My.Settings.Name)
        DateiWriter3.WriteLine(My.Settings.Hex10)
        DateiWriter3.WriteLine(My.Settings.IK2)
        DateiWriter3.WriteLine(My.Settings.IK3)
        DateiWriter3.WriteLine(My.Settings.ZK)
        DateiWriter3.WriteLine(My.Settings.Hex8)
        DateiWriter3.WriteLine(My.Settings.Dorma)
        DateiWriter3.WriteLine(My.Settings.W34)
        DateiWriter3.WriteLine(My.Settings.W32)
        DateiWriter3.WriteLine(My.Settings.W26)
        DateiWriter3.WriteLine(My.Settings.TM)
        DateiWriter3.WriteLine(My.Settings.MSBMC)
        DateiWriter3.WriteLine(My.Settings.LSBMC)
        DateiWriter3.WriteLine(My.Settings.MSBMD)
        DateiWriter3.WriteLine(My.Settings.LSBMD)
        DateiWriter3.WriteLine(My.Settings.ISMD)
        DateiWriter3.WriteLine(My.Settings.CSV_Erweiterung)
        DateiWriter3.WriteLine(My.Settings.CSV_Trenner)
        DateiWriter3.WriteLine(My.Settings.NotifyIconShow)
        DateiWriter3.WriteLine(My.Settings.StandardEM)
        DateiWriter3.WriteLine(My.Settings.Standard_xxx)
        DateiWriter3.WriteLine(My.Settings.StandardMC)
        DateiWriter3.WriteLine(My.Settings.StandardMD)
        DateiWriter3.WriteLine(My.Settings.Updates)
        DateiWriter3.WriteLine(My.Settings.ZXUA)
        DateiWriter3.WriteLine(My.Settings.HTS)
        DateiWriter3.WriteLine(My.Settings.ISMC)
        DateiWriter3.WriteLine(My.Settings.IK2_10)
        DateiWriter3.WriteLine(My.Settings.IK3_10)
        DateiWriter3.WriteLine(My.Settings.ZK_16)
        DateiWriter3.WriteLine(My.Settings.Dublettenalarm)
        DateiWriter3.WriteLine(My.Settings.PinX)
        DateiWriter3.WriteLine(My.Settings.Autofocus)
        DateiWriter3.WriteLine(My.Settings.SV_SI)
        DateiWriter3.WriteLine(My.Settings.SV_Minus)
        DateiWriter3.WriteLine(My.Settings.DubletteNr)
        DateiWriter3.WriteLine(My.Settings.DubletteCode)
        DateiWriter3.WriteLine(My.Settings.DublettePin)
        DateiWriter3.WriteLine(My.Settings.ListenSpaltenSortierung)

        ' Close flushes the buffered lines to disk; until it runs, the file can stay empty or
        ' incomplete.
        DateiWriter3.Close()

1000:
    End Sub
    ''' <summary>
    ''' Sets LD to "yes" only when the first line of the license file has exactly 41 characters; its
    ''' content is checked in Lizenz_ermitteln. toktok is assembled from t, im and er before the
    ''' error handler is set.
    ''' </summary>
    Private Sub Lizenzdatei_testen()
        toktok = t & im & er
        ' A missing or unreadable file jumps to 100 and is treated like a wrong length: LD becomes
        ' "no", and license type 0 is saved.
        On Error GoTo 100
        Dim DateiReader As StreamReader
        DateiReader = My.Computer.FileSystem.OpenTextFileReader(sPath & FN3)
        Dim AktuelleLinie As String = DateiReader.ReadLine()
        DateiReader.Close()


        ' 41 matches the layout that Lizenz_ermitteln reads: 2 hash characters, a 3-character type
        ' code, 30 more hash characters and 6 extra characters (2+3+30+6=41). An empty file gives
        ' no line, and the Length call then fails into label 100.
        If AktuelleLinie.Length = 41 Then
            LD = "yes"
            GoTo 200
        End If

100:    LD = "no"
        My.Settings.Lizenztyp = 0
        My.Settings.Save()

200:    'Lizenztyp ist schnitt = 1; komplett = 2

    End Sub
    ''' <summary>
    ''' Reads the BIOS version and serial number through WMI. If either one contains any of the four
    ''' marker words, VMInst is set, the license type is reset, the license and settings files are
    ''' deleted and the form closes. VMInst is only ever set to True here.
    ''' </summary>
    Private Sub Test_VM()
        On Error GoTo 1000
        Dim Mypart As String = ""
        Dim Query As New SelectQuery("Win32_bios")
        Dim Search As New ManagementObjectSearcher(Query)
        Dim Info As ManagementObject
        ' When WMI returns several BIOS instances, the value from the last one is kept.
        For Each Info In Search.Get()
            Mypart = Info("version").ToString
        Next

        Dim Mypart2 As String = ""
        Dim Query2 As New SelectQuery("Win32_bios")
        Dim Search2 As New ManagementObjectSearcher(Query2)
        Dim Info2 As ManagementObject
        For Each Info2 In Search2.Get()
            Mypart2 = Info2("serialnumber").ToString
        Next

        Dim Myparts() As String = New String() {Mypart2, Mypart}
        Dim Res As Int32
        Dim MyArray() As String = New String() {"vmware", "xen", "Version", "Parallels"}
        Dim a, b As Integer
        ' The loops are 1-based and index with a-1 and b-1, giving 2 values × 4 markers = 8 InStr
        ' checks. InStr returns 0 when the marker is absent, so Res > 0 means it was found.
        For a = 1 To (Myparts.Length)
            For b = 1 To MyArray.Length
                ' CompareMethod.Text makes the match ignore case, so "VMware" matches "vmware".
                Res = InStr(Myparts(a - 1), MyArray(b - 1), CompareMethod.Text)
                If Res > 0 Then VMInst = True
            Next
        Next

        If VMInst = True Then
            MsgBox("Die lizenzierte Programmversion unterstützt keine virtuelle Umgebungen." & vbCr & _
                   "Das Programm wird jetzt beendet und die Lizenz enfernt.")
            My.Settings.Lizenztyp = 0
            My.Settings.Save()
            ' Both files are deleted permanently, without using the recycle bin. A failure here
            ' jumps to the end of the method and skips the remaining steps, including Me.Close.
            My.Computer.FileSystem.DeleteFile(sPath & FN3, _
                              Microsoft.VisualBasic.FileIO.UIOption.OnlyErrorDialogs, _
                              Microsoft.VisualBasic.FileIO.RecycleOption.DeletePermanently)
            My.Computer.FileSystem.DeleteFile(sPath & FN2, _
                              Microsoft.VisualBasic.FileIO.UIOption.OnlyErrorDialogs, _
                              Microsoft.VisualBasic.FileIO.RecycleOption.DeletePermanently)
            Me.Close()
        End If

1000: End Sub
    ' Returns the serial number of the last Win32_BIOS instance, an empty string if none is found,
    ' or "Error" if anything fails; callers test for that text.
    Function Bios_ID() As String
        On Error GoTo 1000
        Dim HD As String = ""
        Dim SearchItems As New SelectQuery("Win32_bios")
        Dim Search As New ManagementObjectSearcher(SearchItems)
        Dim MO As ManagementObject
        For Each MO In Search.Get()
            HD = MO("serialnumber").ToString
        Next
        Return HD
1000:   Return "Error"
    End Function
    ''' <summary>
    ''' Works like Bios_ID but reads the UUID from Win32_ComputerSystemProduct, returning "Error" on
    ''' any failure.
    ''' </summary>
    Function UU_ID() As String
        On Error GoTo 1000
        Dim UUID As String = ""
        Dim SELECT_B As ManagementObjectSearcher = New ManagementObjectSearcher("root\CIMV2", "SELECT * FROM Win32_ComputerSystemProduct")
        Dim Mp As ManagementObject
        For Each Mp In SELECT_B.Get()
            UUID = Mp("UUID").ToString
        Next
        Return UUID
1000:   Return "Error"
    End Function
    ''' <summary>
    ''' Rebuilds the expected license hash from this machine's data and compares it with the stored
    ''' line. A match with type code "128" saves license type 2, a match with "256" saves type 1,
    ''' and every other outcome saves 0 and shows an error.
    ''' </summary>
    Sub Lizenz_ermitteln()
        ' Any failure, such as a missing license file, goes to 9000, where the license is reset
        ' and the error message is shown.
        On Error GoTo 9000
        Dim DateiReader As StreamReader =
            My.Computer.FileSystem.OpenTextFileReader(sPath & FN3)
        Dim AktuelleLinie As String = DateiReader.ReadLine
        DateiReader.Close()

2000:   Dim MD5_A As New MD5CryptoServiceProvider
        Dim MD5_B As New MD5CryptoServiceProvider
        Dim MD5_C As New MD5CryptoServiceProvider
        Dim MD5_D As New MD5CryptoServiceProvider
        Dim MD5_E As New MD5CryptoServiceProvider

        Dim Biosnumber As String = Bios_ID()
        ' The "Error" text from either lookup aborts to 9000, so a hash is never built from a
        ' failed lookup.
        If Biosnumber = "Error" Then GoTo 9000

        Dim UUnumber As String = UU_ID()
        If UUnumber = "Error" Then GoTo 9000

        Dim Seriennummer As String = ""
        Dim HDSN As String = ""
        Dim dataHDSN() As Byte
        Dim targetDATAHDSN() As Byte
        Dim i As Int32
        ' Each MD5 digest has 16 bytes and is turned into 32 uppercase hex characters. Hex drops a
        ' leading zero, so single digits are padded; for example, byte 10 becomes "A" and then
        ' "0A".
        dataHDSN = System.Text.Encoding.ASCII.GetBytes(Biosnumber)
        targetDATAHDSN = MD5_A.ComputeHash(dataHDSN)
        For i = 0 To targetDATAHDSN.Length - 1
            HDSN = Hex(targetDATAHDSN(i))
            If Len(HDSN) = 1 Then
                HDSN = "0" & HDSN
            End If
            Seriennummer &= HDSN
        Next

        Dim UUID As String = ""
        Dim tmpUUIDHEX As String = ""
        Dim dataUUID() As Byte
        Dim targetDataUUID() As Byte
        Dim a As Int32
        dataUUID = System.Text.Encoding.ASCII.GetBytes(UUnumber)
        targetDataUUID = MD5_B.ComputeHash(dataUUID)
        For a = 0 To targetDataUUID.Length - 1
            tmpUUIDHEX = Hex(targetDataUUID(a))
            If Len(tmpUUIDHEX) = 1 Then
                tmpUUIDHEX = "0" & tmpUUIDHEX
            End If
            UUID &= (tmpUUIDHEX)
        Next

        Dim Auftrag As String = ""
        Dim tmpAuftragHEX As String = ""
        Dim dataAuftrag() As Byte
        Dim targetdataAuftrag() As Byte
        Dim b As Int32
        ' toktok is hashed the same way, giving the fourth part of the combined input.
        dataAuftrag = System.Text.Encoding.ASCII.GetBytes(toktok)
        targetdataAuftrag = MD5_C.ComputeHash(dataAuftrag)
        For b = 0 To targetdataAuftrag.Length - 1
            tmpAuftragHEX = Hex(targetdataAuftrag(b))
            If Len(tmpAuftragHEX) = 1 Then
                tmpAuftragHEX = "0" & tmpAuftragHEX
            End If
            Auftrag &= (tmpAuftragHEX)
        Next

        Dim Ziffer6bis35 As String = ""
        ' Characters 3 to 5 pick the license type. "128" skips the extra hash, so Ziffer6bis35
        ' stays empty, and "256" hashes the extra characters. Any other code also jumps to 5000,
        ' fails both comparisons below and ends at 9000.
        If Mid(AktuelleLinie, 3, 3) = "128" Then GoTo 5000
        If Mid(AktuelleLinie, 3, 3) = "256" Then GoTo 3500
        GoTo 5000

3500:   Dim tmpZiffer6bis35 As String = ""
        Dim dataZiffer6bis35() As Byte
        Dim targetDataZiffer6bis35() As Byte
        Dim d, e As Int32
        ' Mid(…, 36, 6) takes the six characters after the 35-character prefix.
        dataZiffer6bis35 = System.Text.Encoding.ASCII.GetBytes(Mid(AktuelleLinie, 36, 6))
        targetDataZiffer6bis35 = MD5_D.ComputeHash(dataZiffer6bis35)
        For d = 0 To targetDataZiffer6bis35.Length - 1
            tmpZiffer6bis35 = Hex(targetDataZiffer6bis35(d))
            If Len(tmpZiffer6bis35) = 1 Then
                tmpZiffer6bis35 = "0" & tmpZiffer6bis35
            End If
            Ziffer6bis35 &= (tmpZiffer6bis35)
        Next

5000:   Dim Hash As String = ""
        Dim Hash2 As String = ""
        Dim data() As Byte
        Dim targetData() As Byte
        Dim aZ As Int32
        ' The input joins the BIOS hash, the UUID hash, the optional extra hash and the toktok
        ' hash, which is 96 or 128 hex characters. Changing this order changes every resulting
        ' key.
        data = System.Text.Encoding.ASCII.GetBytes(Seriennummer & UUID & Ziffer6bis35 & Auftrag)
        targetData = MD5_E.ComputeHash(data)
        For aZ = 0 To targetData.Length - 1
            Hash2 = Hex(targetData(aZ))
            If Len(Hash2) = 1 Then
                Hash2 = "0" & Hash2
            End If
            Hash &= (Hash2)
        Next

        ' Characters 1–2 and 6–35 of the stored line together make 32 characters, which are
        ' compared with the 32-character Hash. The type code in between is left out of the
        ' comparison.
        If Hash = Mid(AktuelleLinie, 1, 2) & Mid(AktuelleLinie, 6, 30) And Mid(AktuelleLinie, 3, 3) = "128" Then
            My.Settings.Lizenztyp = 2
            My.Settings.Save()
            GoTo 10000
        End If

        If Hash = Mid(AktuelleLinie, 1, 2) & Mid(AktuelleLinie, 6, 30) And Mid(AktuelleLinie, 3, 3) = "256" Then
            My.Settings.Lizenztyp = 1
            My.Settings.Save()
            GoTo 10000
        End If

9000:   My.Settings.Lizenztyp = 0
        My.Settings.Save()
        Meldung = "Die gespeicherte Lizenz passt nicht mehr zum System oder wurde manipuliert bzw. der Rechner oder das Betriebssystem wurde stark verändert! Fordern sie eine neue Lizenz an."
        Titel = "Lizenzfehler"
        Typ = 16
        Msg_Box()

10000:
    End Sub
    ''' <summary>
    ''' Disables the main form and the list, then opens the entry form with Show. Show does not
    ''' wait, so both stay disabled until something enables them again.
    ''' </summary>
    Private Sub LizenzEingeben_Click() Handles LizenzierungMenuItem.Click
        Me.Enabled = False
        Liste.Enabled = False
        Lizenzeingabe.Show()
    End Sub
    ''' <summary>
    ''' The license type and the defaults are reset before the file is deleted. If the delete fails,
    ''' for example because there is no file, the jump to 400 skips the info message, but the reset
    ''' has already happened.
    ''' </summary>
    Sub Lizenzdatei_Löschen() Handles LizenzdateiLöschen.Click
        On Error GoTo 400
        My.Settings.Lizenztyp = 0
        My.Settings.Save()
        Standards_Herstellen()
        My.Computer.FileSystem.DeleteFile(sPath & FN3, _
                          Microsoft.VisualBasic.FileIO.UIOption.OnlyErrorDialogs, _
                          Microsoft.VisualBasic.FileIO.RecycleOption.DeletePermanently)
        Titel = "Info"
        Meldung = "Die gespeicherte Lizenz wurde gelöscht."
        Typ = 64
        Msg_Box()
400:
    End Sub
    ''' <summary>
    ''' Tries up to three mirrors for the primary list file "eins", then downloads a second file
    ''' "zwei". wwwTester records what succeeded: +1 for any primary mirror and +2 for the second
    ''' file.
    ''' </summary>
    Private Sub Blacklist()
        wwwTester = 0
        Dim eins As String = "Code-Rechner.cb1"
        Dim zwei As String = "Code-Rechner.cb2"

        ServicePointManager.SecurityProtocol = SecurityProtocolType.Tls12

        On Error GoTo 500
        ' Passes a user name and password, no progress dialog, a 2000 ms timeout and overwrite
        ' enabled; a failure moves on to the next mirror.
        My.Computer.Network.DownloadFile("https://www.download-mirror1.example/get_file.php?id=00000000&vnr=000000", _
                                         sPath & "\" & eins, "", "r", False, 2000, True)
        GoTo 1500
500:
        ' On Error GoTo -1 clears the active error so that the next On Error takes effect; without
        ' it, a failure inside this handler would not reach the next label.
        On Error GoTo -1
        On Error GoTo 1000
        My.Computer.Network.DownloadFile("https://download-mirror2.example/get_file.php?id=00000000&vnr=000000", _
                                         sPath & "\" & eins, "", "r", False, 2000, True)
        GoTo 1500
1000:
        On Error GoTo -1
        On Error GoTo 2000
        ' If the third mirror also fails, control jumps to 2000 and skips the +1, so wwwTester
        ' stays 0.
        My.Computer.Network.DownloadFile("https://download-mirror3.example/get_file.php?id=00000000&vnr=000000", _
                                         sPath & "\" & eins, "", "r", False, 2000, True)
1500:
        wwwTester += 1
2000:
        On Error GoTo -1
        On Error GoTo 3500
        My.Computer.Network.DownloadFile("https://files.download-mirror.example/blacklist.gif", _
                                         sPath & "\" & zwei, "", "r", False, 2000, True)
        wwwTester += 2
        ' A value of 0+2=2 means only the second file arrived, so it is renamed to the primary
        ' name to be read below. A value of 1+2=3 means both arrived, and the second copy is
        ' deleted.
        If wwwTester = 2 Then
            My.Computer.FileSystem.RenameFile(sPath & "\" & zwei, eins)
        Else
            My.Computer.FileSystem.DeleteFile(sPath & "\" & zwei, _
                                  Microsoft.VisualBasic.FileIO.UIOption.OnlyErrorDialogs, _
                                  Microsoft.VisualBasic.FileIO.RecycleOption.DeletePermanently)
        End If

3500:
        ' If the second download fails, wwwTester keeps 0 or 1, and whatever primary file is
        ' present gets read.
        On Error GoTo -1
        On Error GoTo 4000
        ' Each line of the file is added to BList as one key, and the file is deleted after
        ' reading.
        Dim lines() As String = System.IO.File.ReadAllLines(sPath & "\" & eins)
        For j As Integer = 0 To lines.Length - 1
            BList.Add(lines(j))
        Next
        My.Computer.FileSystem.DeleteFile(sPath & "\" & eins, _
                              Microsoft.VisualBasic.FileIO.UIOption.OnlyErrorDialogs, _
                              Microsoft.VisualBasic.FileIO.RecycleOption.DeletePermanently)

        Auswertung_Blacklist()
        GoTo 5000

4000:
        ' No readable list file: wwwTester is set to 4, Offline_Blacklist_Adder runs, and then the
        ' evaluation runs.
        wwwTester = 4
        Offline_Blacklist_Adder()
        Auswertung_Blacklist()
5000:
    End Sub
    ''' <summary>
    ''' Formats the first 35 characters of the license line as seven groups of five and derives a
    ''' key from them. Each BList entry is compared with that key.
    ''' </summary>
    Private Sub Auswertung_Blacklist()
        ' Resume Next lets every step run even if an earlier one failed, for example when the
        ' license file cannot be read.
        On Error Resume Next

        Dim DateiReader As StreamReader
        DateiReader = My.Computer.FileSystem.OpenTextFileReader(sPath & FN3)
        Dim ALLine As String = DateiReader.ReadLine
        DateiReader.Close()

        ' A 41-character line gives 7 groups × 5 = 35 characters plus 6 hyphens, such as
        ' "AAAAA-…-GGGGG". The last six characters are not used.
        Dim HSL_KL As String = Mid(ALLine, 1, 5) & "-" _
                               & Mid(ALLine, 6, 5) & "-" _
                               & Mid(ALLine, 11, 5) & "-" _
                               & Mid(ALLine, 16, 5) & "-" _
                               & Mid(ALLine, 21, 5) & "-" _
                               & Mid(ALLine, 26, 5) & "-" _
                               & Mid(ALLine, 31, 5)

        Dim MD5_A As New MD5CryptoServiceProvider
        Dim MD5_B As New MD5CryptoServiceProvider
        Dim MD5_C As New MD5CryptoServiceProvider
        Dim MD5_D As New MD5CryptoServiceProvider

        Dim PJK As String = ""
        Dim PJKHEX As String = ""
        Dim dataPJK() As Byte
        Dim targetPJKDATA() As Byte
        Dim A1 As Int32
        dataPJK = System.Text.Encoding.ASCII.GetBytes(HSL_KL)
        targetPJKDATA = MD5_A.ComputeHash(dataPJK)
        For A1 = 0 To targetPJKDATA.Length - 1
            PJKHEX = Hex(targetPJKDATA(A1))
            If Len(PJKHEX) = 1 Then
                PJKHEX = "0" & PJKHEX
            End If
            PJK &= (PJKHEX)
        Next

        Dim VALRITIX As String = ""
        Dim VALRITIXHEX As String = ""
        Dim dataVALRITIX() As Byte
        Dim targetVALRITIX() As Byte
        Dim A2 As Int32
        dataVALRITIX = System.Text.Encoding.ASCII.GetBytes("valritix")
        targetVALRITIX = MD5_B.ComputeHash(dataVALRITIX)
        For A2 = 0 To targetVALRITIX.Length - 1
            VALRITIXHEX = Hex(targetVALRITIX(A2))
            If Len(VALRITIXHEX) = 1 Then
                VALRITIXHEX = "0" & VALRITIXHEX
            End If
            VALRITIX &= (VALRITIXHEX)
        Next

        Dim XXLAINE As String = ""
        Dim XXLAINEHEX As String = ""
        Dim dataXXLAINE() As Byte
        Dim targetXXLAINE() As Byte
        Dim A3 As Int32
        dataXXLAINE = System.Text.Encoding.ASCII.GetBytes("<BLACKLIST_SALT>")
        targetXXLAINE = MD5_C.ComputeHash(dataXXLAINE)
        For A3 = 0 To targetXXLAINE.Length - 1
            XXLAINEHEX = Hex(targetXXLAINE(A3))
            If Len(XXLAINEHEX) = 1 Then
                XXLAINEHEX = "0" & XXLAINEHEX
            End If
            XXLAINE &= (XXLAINEHEX)
        Next

        Dim key As String = ""
        Dim keyhex As String = ""
        Dim dataschluessel() As Byte
        Dim targetschluessel() As Byte
        ' Three 32-character hex strings (96 characters) are joined and hashed again, giving a
        ' 32-character uppercase key in the same form as the list entries.
        dataschluessel = System.Text.Encoding.ASCII.GetBytes(PJK & VALRITIX & XXLAINE)
        targetschluessel = MD5_D.ComputeHash(dataschluessel)
        Dim A4 As Int32
        For A4 = 0 To targetschluessel.Length - 1
            keyhex = Hex(targetschluessel(A4))
            If Len(keyhex) = 1 Then
                keyhex = "0" & keyhex
            End If
            key &= (keyhex)
        Next

        ' Every entry is checked, and the loop does not stop on a match, so a key listed twice
        ' resets the license and shows the message twice.
        For i As Integer = 0 To BList.Count - 1
            If CStr(BList(i)) = key Then

                My.Settings.Lizenztyp = 0
                My.Settings.Save()
                Standards_Herstellen()

                My.Computer.FileSystem.DeleteFile(sPath & FN3, _
                                  Microsoft.VisualBasic.FileIO.UIOption.OnlyErrorDialogs, _
                                  Microsoft.VisualBasic.FileIO.RecycleOption.DeletePermanently)
                LD = "no"
                Typ = 16
                Titel = "Illegale Lizenz endeckt!"
                Meldung = "Sie verwenden eine gesperrte Seriennummer!" & vbCr & vbCr _
                          & HSL_KL & vbCr & vbCr _
                          & "Ihre Lizenz wurde gelöscht und die erweiterten Funktionen deaktiviert." & vbCr
                Msg_Box()
            End If
        Next
        ' Clearing BList makes the next Blacklist run start from an empty list.
        BList.Clear()
    End Sub
    ''' <summary>
    ''' Reads the install date from the registry and computes the end date (install + 29 days) and
    ''' the days left. A missing or unequal backup value, or too many days left, marks tampering.
    ''' </summary>
    Private Sub Testzeitraum30Tage()
        On Error GoTo 1000
        Manipulator = My.Settings.Testzeitraum_Manipulator
        ' A missing key or a value that is not a date throws, which jumps to 1000 and sets
        ' Manipulator to 1.
        inst = CDate(My.Computer.Registry.CurrentUser.OpenSubKey("valritix-cr").GetValue("inst"))
        ende = inst.AddDays(29)
        dater = Date.Compare(toda, ende)
        ' Counts the days from toda to ende, plus one. Installed today gives 29+1=30. A result
        ' above 31 needs an install date after tomorrow, so it is treated as tampering.
        anzahltage = (DateDiff("d", toda, ende, FirstDayOfWeek.Sunday, FirstWeekOfYear.Jan1) + 1)
        Messagefiller1 = " noch maximal " & CStr(anzahltage) & " Tag(-e)" & vbCr & "               "
        Messagefiller2 = "im 30-tägigen"
        Messagefiller3 = " nur noch " & " bis zum " & vbCr & "               " & CStr(ende) & ""

        If anzahltage > 31 Then Manipulator = 1

50:
        ' Overwrites both registry values with fixed texts, sets dater to 1 and saves the flag in
        ' the settings. On later runs Manipulator is loaded as 1 and this branch runs again.
        If Manipulator = 1 Then
            My.Computer.Registry.CurrentUser.OpenSubKey("valritix-cr", True).SetValue("inst", "12.12,1999 12:00:00")
            My.Computer.Registry.CurrentUser.OpenSubKey("Valve", True).SetValue("backup", "01.01.0001 00:00:00")
            dater = 1
            My.Settings.Testzeitraum_Manipulator = Manipulator
            My.Settings.Save()
            GoTo 2000
        End If

        ' The install value must match the backup value under the second key. A mismatch or a
        ' missing key goes through 1000 into the tampering branch at 50.
        If My.Computer.Registry.CurrentUser.OpenSubKey("valritix-cr").GetValue("inst").ToString =
            My.Computer.Registry.CurrentUser.OpenSubKey("valve").GetValue("backup").ToString Then
            Manipulator = 0
        Else
            GoTo 1000
        End If
        GoTo 2000

1000:   Manipulator = 1
        GoTo 50

2000:
    End Sub
    ''' <summary>
    ''' Both menu items run the blacklist check before the update search.
    ''' </summary>
    Private Sub NachUpdateSuchenToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles NachUpdateSuchenToolStripMenuItem.Click, UpdateMI.Click
        Blacklist()
        ManuelleUpdateSuche()
    End Sub
    Public Sub ManuelleUpdateSuche()
        On Error GoTo 3000
        Dim Verszahl As Decimal

        Version_downloaden()
        Versionen_bestimmen()
        ' A negative verWWW means the remote version could not be determined, and the error
        ' message at 3000 is shown.
        If verWWW < 0 Then GoTo 3000

        Verszahl = ver21
        ' Verszahl and ver22 to ver24 form the displayed version "a.b.c.d".
        If verMe < verWWW Then
            Titel = "Frage , Aktualisieren von Version: " & My.Application.Info.Version.ToString & "?"
            Typ = 33
            Meldung = " Es ist eine neue Version: " & Verszahl & "." & ver22 & "." & ver23 & "." & ver24 & " verfügbar, wollen Sie Code-Rechner beenden und die Downloadseite aufrufen?"
            Msg_Box()
            ' Schaltfläche holds the button that was clicked: 1 opens the download page and then
            ' End stops the application at once, and 2 does nothing more.
            If Schaltfläche = 1 Then GoTo 2500
            If Schaltfläche = 2 Then GoTo 4000
        Else
            Titel = "Updateinfo"
            Typ = 64
            Meldung = "Sie verwenden die aktuellste Version: " & My.Application.Info.Version.ToString
            Msg_Box()
        End If

        GoTo 4000
2500:   DownloadseiteToolStripMenuItem_Click()
        End
        GoTo 4000

3000:   Titel = "Updatefehler"
        ' Reached through any error in this method or through a negative verWWW.
        Typ = 48
        Meldung = "Die Updatesuche ist fehlgeschlagen." & vbCr _
                  & "Versuchen Sie es später noch einmal oder schauen Sie auf der Homepage nach."
        Msg_Box()

4000:
    End Sub
End Class
