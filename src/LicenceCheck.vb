''' <summary>
''' Decides at start-up whether the program runs licensed or as a counted demo. overKEY reads a
''' three-field licence file, recomputes a digit checksum of licensee plus serial with
''' fKontrolniSoucet, and on a match with a suitable serial stores the licensee in pubLicence.
''' Otherwise it marks the app unregistered and calls pocitadloKonce, which counts demo runs in the
''' registry and ends the process at the limit. Licence shows whatever pubLicence holds, so overKEY
''' must run first.
''' </summary>
Module LicenceCheck
    Public pubLicence As String

    ''' <summary>
    ''' Returns 1 when GetAttr can read the path's attributes and 0 when it raises, so a missing
    ''' file or bad path gives 0.
    ''' </summary>
    Public Function FileEx(ByVal Soubor As String) As Integer
        On Error GoTo L0
        Dim x As Integer
        Dim Atributy As Integer

        Atributy = 0
        x = GetAttr(Soubor)
        FileEx = 1

        Exit Function
L0:
        FileEx = 0
    End Function

    Public Sub overKEY()
        On Error GoTo Err:

        Dim cisloSouboru, InStrD As Integer
        Dim Licensee, Serial, KontrolniSoucet, lic As String
        cisloSouboru = FreeFile()
        Licensee = ""
        Serial = ""
        KontrolniSoucet = ""
        If FileEx("c:\MIBEVEL\KSW\licence.ksw") = 0 Then
            MsgBox("Chybná instalace licence.", 16, "KONEC")
            End
        End If
        FileOpen(cisloSouboru, "c:\MIBEVEL\KSW\licence.ksw", OpenMode.Input)
        ' The file must hold licensee, serial and checksum in this order.
        Input(cisloSouboru, Licensee)
        Input(cisloSouboru, Serial)
        Input(cisloSouboru, KontrolniSoucet)
        FileClose(cisloSouboru)

        lic = fKontrolniSoucet(Licensee & Serial)
        If KontrolniSoucet = lic Then
            ' Only tests that the serial contains the phrase, ignoring case; the position found is
            ' not used further.
            InStrD = InStrRev(Serial, "Jištění kabelů", , CompareMethod.Text)
            If InStrD > 0 Then
                pubLicence = Licensee
            Else
                pubLicence = "neregistrovaná aplikace"
                pocitadloKonce()
            End If
        Else
            pubLicence = "neregistrovaná aplikace"
            pocitadloKonce()
        End If

        ' Runs on both the licensed and demo paths, emptying these three values on each start.
        SaveSetting("Microsoft", "KS", "VYSLEDEK", "")
        SaveSetting("Microsoft", "KS", "ZDROJ", "")
        SaveSetting("Microsoft", "KS", "HOTOVO", "")
        Exit Sub
Err:
        MsgBox(Err.Description, 16, "Chyba")
        End
    End Sub

    Private Function fKontrolniSoucet(doKS As String) As String
        On Error GoTo Chyba

        Dim I As Long
        Dim KS, sucetText As String
        Dim sucet As Long
        sucet = 0
        ' Each character code is weighted by its zero-based index, so the first character never
        ' counts, e.g. "AC" gives 65*0 + 67*1 = 67.
        For I = 0 To Len(doKS) - 1
            sucet = sucet + (UCase(Asc(doKS(I))) * I)
        Next I
        sucetText = Convert.ToString(sucet)
        KS = ""
        For I = 0 To Len(sucetText) - 1
            ' Each digit d becomes 10 - d, so 0 yields "10"; for 67 this builds "43", reversed to
            ' "34".
            KS = KS & (10 - Val(sucetText(I)))
        Next
        fKontrolniSoucet = StrReverse(KS)
        Exit Function
Chyba:
        ' Any error gives "xxx", which then fails the comparison in overKEY.
        fKontrolniSoucet = "xxx"
    End Function

    Public Sub pocitadloKonce()
        On Error Resume Next
        Dim pocetSpusteniKonec, OstaToSpusteni As Integer
        Dim otoc As String
        pocetSpusteniKonec = 20
        otoc = "KSWjk"
        ' The stored value is the run count plus 1240; errors are skipped, so an unreadable value
        ' leaves the count at 0.
        OstaToSpusteni = GetSetting("Microsoft", "System", "win@#002" & otoc)
        If OstaToSpusteni > 0 Then OstaToSpusteni = OstaToSpusteni - 1240
        OstaToSpusteni = OstaToSpusteni + 1

        SaveSetting("Microsoft", "System", "win@#002" & otoc, OstaToSpusteni + 1240)

        ' Example: stored 1245 means 5 earlier runs; this run makes 6, saves 1246 and leaves 14.
        OstaToSpusteni = pocetSpusteniKonec - OstaToSpusteni

        ' Past 20 runs the difference turns negative, so the process ends here.
        If OstaToSpusteni < 0 Or OstaToSpusteni > pocetSpusteniKonec Then
            MsgBox("Licence je poškozená", 16, "Chyba")
            TvrdyKonec()
        End If

        If OstaToSpusteni = 0 Then
            MsgBox("Konec limitu demoverze. " & _
                   "O licenci můžete zažádat na:" & vbNewLine & vbNewLine & _
                   "www.mibevel.example" & vbNewLine & _
                   "info@mibevel.example" & vbNewLine & _
                   "Tel.: 555 010 203", _
                   MsgBoxStyle.Information, "Zbývá...")
            TvrdyKonec()
        End If
        MsgBox("Ještě máte " & OstaToSpusteni & " spuštění demoverze. " & _
                   "O licenci můžete zažádat na:" & vbNewLine & vbNewLine & _
                   "www.mibevel.example" & vbNewLine & _
                   "info@mibevel.example" & vbNewLine & _
                   "Tel.: 555 010 203", _
                   MsgBoxStyle.Information, "Zbývá...")
    End Sub

    Public Function Licence()
        On Error Resume Next
        MsgBox("Vlastník licence: " & vbNewLine & pubLicence, MsgBoxStyle.Information, "Vlastník licence")
    End Function


    ''' <summary>
    ''' End stops the whole process, so callers never continue past this call.
    ''' </summary>
    Private Function TvrdyKonec()
        On Error Resume Next
        End
    End Function

End Module
