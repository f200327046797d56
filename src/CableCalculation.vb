''' <summary>
''' Results come back only through these public variables, and the Set routines read controls on
''' CableCurrentForm directly. The form must therefore hold its inputs before any of them runs, and a failed
''' lookup leaves the earlier value in place.
''' </summary>
Module CableCalculation
    Public pubSoubor As String
    Public pubPlocha As Single 'sdílená proměnná
    Public CableInput As String
    Public pubJKkabel As String
    Public ElementType As String
    Public pubJKkabelSmall As String
    Public pubZkratyOK As Integer
    Public GroupCodeFirst As String
    Public GroupCodeSecond As String

    ''' <summary>
    ''' Declared without a type, so this holds an Object and every use of it is late-bound.
    ''' TeploVzduch and TeploZem join it with CurrentValueSuffix as text to build a lookup key.
    ''' RadaPojV, RadaPojM and RadaIJIT compare it with numbers instead. The caller must set it to
    ''' the right kind of value before each call.
    ''' </summary>
    Public CurrentValue
    Public CurrentValueSuffix
    ''' <summary>
    ''' Usporadani, TeploVzduch and TeploZem all write their result here, so each call overwrites
    ''' the previous one. Read the value before calling the next of these routines.
    ''' </summary>
    Public CorrectionFactor
    Public PermissibleInput
    ''' <summary>
    ''' Only PJPTeplo and PJPTeploG write this. Both keep the previous value when cmbTO holds text
    ''' outside their list.
    ''' </summary>
    Public pubPJPTeplo As Single
    ''' <summary>
    ''' Each Set routine below writes one of these factors. The Fuse factors are chosen from txtMat,
    ''' txtIz, txtPZV and CrossSectionCombo. IjitFactorM and PowerBreakerFactor come from txtPR.
    ''' IjitFactor comes from txtIz and AllowableCurrentLabel.
    ''' </summary>
    Public FuseFactorG As Single
    Public FuseFactorF1 As Single
    Public FuseFactorF As Single
    Public PowerBreakerFactor As Single
    Public FuseFactorE2733 As Single
    Public IjitFactorM As Single
    Public IjitFactor As Single
    Public Resistance As Single
    ''' <summary>
    ''' RadaPojV, RadaPojM and RadaIJIT all share this result, so only the output of the last one
    ''' called survives.
    ''' </summary>
    Public pubPJPInPoRade As Integer
    Public pubIkona As Integer
    ''' <summary>
    ''' The initializer runs when the module is first used. It takes one clipboard snapshot that
    ''' nothing here refreshes.
    ''' </summary>
    Public schranka As IDataObject = Clipboard.GetDataObject()

    Public pubPrip0 As String
    Public pubPrip1 As String
    Public pubPrip2 As String
    Public pubPrip3 As String
    Public pubPrip4 As String
    Public pubPRVEK As String
    Public pubStorno As Integer
    Public pubPresnost As String


    ''' <summary>
    ''' The last character is dropped before asking for the parent, so a path with a trailing
    ''' separator such as a\b\c\ becomes a\b\c, and the result is a\b.
    ''' </summary>
    Public Function nadrazenaSlozka(ByVal Soubor As String) As String 'ale vrací i hodnotu "" :o)
        On Error GoTo L0
        Dim fso As Object
        ' The Scripting runtime is created late-bound. If it cannot be created, the error path
        ' returns an empty string.
        fso = CreateObject("Scripting.FileSystemObject")
        ' An empty or Nothing argument makes the Left length negative. Left raises an error for
        ' that, so the function returns an empty string rather than failing.
        nadrazenaSlozka = fso.GetParentFolderName(Left(Soubor, Len(Soubor) - 1))
        Exit Function
L0:
        nadrazenaSlozka = ""
    End Function

    Public Sub Usporadani()
        On Error GoTo L0

        ' The two parts are joined with no separator. The key "112" therefore comes from "1" with
        ' "12", and also from "11" with "2". The table only works when GroupCodeFirst is the
        ' single leading character. String.Concat treats Nothing as empty, so two unset parts give
        ' "" and reach Case Else.
        Select Case String.Concat(GroupCodeFirst, GroupCodeSecond)
            ' Only the second parts 1, 2, 3, 4, 6, 9, 12, 16 and 20 have entries. A key such as
            ' "15" or "18" falls to Case Else.
            Case "11"
                CorrectionFactor = 1
            Case "12"
                CorrectionFactor = 0.8
            Case "13"
                CorrectionFactor = 0.7
            Case "14"
                CorrectionFactor = 0.65
            Case "16"
                CorrectionFactor = 0.55
            Case "19"
                CorrectionFactor = 0.5
            Case "112"
                CorrectionFactor = 0.45
            Case "116"
                CorrectionFactor = 0.4
            Case "120"
                CorrectionFactor = 0.4
            Case "21"
                CorrectionFactor = 1
            Case "22"
                CorrectionFactor = 0.85
            Case "23"
                CorrectionFactor = 0.8
            Case "24"
                CorrectionFactor = 0.75
            Case "26"
                CorrectionFactor = 0.7
            Case "29"
                CorrectionFactor = 0.7
            Case "212"
                CorrectionFactor = 0.7
            Case "216"
                CorrectionFactor = 0.7
            Case "220"
                CorrectionFactor = 0.7
            ' Keys with " - V" exist only for first parts 2 to 5. A key starting with "1 - V"
            ' therefore reaches Case Else. Example: "4 - V6" gives 0.86.
            Case "2 - V1"
                CorrectionFactor = 1
            Case "2 - V2"
                CorrectionFactor = 0.95
            Case "2 - V3"
                CorrectionFactor = 0.9
            Case "2 - V4"
                CorrectionFactor = 0.9
            Case "2 - V6"
                CorrectionFactor = 0.9
            Case "2 - V9"
                CorrectionFactor = 0.9
            Case "2 - V12"
                CorrectionFactor = 0.9
            Case "2 - V16"
                CorrectionFactor = 0.9
            Case "2 - V20"
                CorrectionFactor = 0.9
            Case "31"
                CorrectionFactor = 0.95
            Case "32"
                CorrectionFactor = 0.8
            Case "33"
                CorrectionFactor = 0.7
            Case "34"
                CorrectionFactor = 0.7
            Case "36"
                CorrectionFactor = 0.65
            Case "39"
                CorrectionFactor = 0.6
            Case "312"
                CorrectionFactor = 0.6
            Case "316"
                CorrectionFactor = 0.6
            Case "320"
                CorrectionFactor = 0.6
            Case "3 - V1"
                CorrectionFactor = 0.95
            Case "3 - V2"
                CorrectionFactor = 0.85
            Case "3 - V3"
                CorrectionFactor = 0.85
            Case "3 - V4"
                CorrectionFactor = 0.85
            Case "3 - V6"
                CorrectionFactor = 0.85
            Case "3 - V9"
                CorrectionFactor = 0.85
            Case "3 - V12"
                CorrectionFactor = 0.85
            Case "3 - V16"
                CorrectionFactor = 0.85
            Case "3 - V20"
                CorrectionFactor = 0.85
            Case "41"
                CorrectionFactor = 1
            Case "42"
                CorrectionFactor = 0.88
            Case "43"
                CorrectionFactor = 0.8
            Case "44"
                CorrectionFactor = 0.77
            Case "46"
                CorrectionFactor = 0.73
            Case "49"
                CorrectionFactor = 0.7
            Case "412"
                CorrectionFactor = 0.7
            Case "416"
                CorrectionFactor = 0.7
            Case "420"
                CorrectionFactor = 0.7
            Case "4 - V1"
                CorrectionFactor = 1
            Case "4 - V2"
                CorrectionFactor = 0.95
            Case "4 - V3"
                CorrectionFactor = 0.92
            Case "4 - V4"
                CorrectionFactor = 0.9
            Case "4 - V6"
                CorrectionFactor = 0.86
            Case "4 - V9"
                CorrectionFactor = 0.8
            Case "4 - V12"
                CorrectionFactor = 0.8
            Case "4 - V16"
                CorrectionFactor = 0.8
            Case "4 - V20"
                CorrectionFactor = 0.8
            Case "51"
                CorrectionFactor = 1
            Case "52"
                CorrectionFactor = 0.85
            Case "53"
                CorrectionFactor = 0.8
            Case "54"
                CorrectionFactor = 0.78
            Case "56"
                CorrectionFactor = 0.76
            Case "59"
                CorrectionFactor = 0.74
            Case "512"
                CorrectionFactor = 0.74
            Case "516"
                CorrectionFactor = 0.74
            Case "520"
                CorrectionFactor = 0.74
            Case "5 - V1"
                CorrectionFactor = 1
            Case "5 - V2"
                CorrectionFactor = 0.99
            Case "5 - V3"
                CorrectionFactor = 0.99
            Case "5 - V4"
                CorrectionFactor = 0.98
            Case "5 - V6"
                CorrectionFactor = 0.96
            Case "5 - V9"
                CorrectionFactor = 0.95
            Case "5 - V12"
                CorrectionFactor = 0.95
            Case "5 - V16"
                CorrectionFactor = 0.95
            Case "5 - V20"
                CorrectionFactor = 0.95
            ' An unmatched key only shows a message. CorrectionFactor keeps whatever an earlier
            ' routine stored, so the caller cannot tell a miss from a hit.
            Case Else
                MsgBox("Došlo k neočekávané chybě.", MsgBoxStyle.Critical, "Chyba")
        End Select

        Exit Sub
' Reached only on a runtime error. An unknown key goes through Case Else above and never comes
' here.
L0:
        MsgBox("Došlo k neočekávané chybě při stanovení koeficientu pro seskupené obvody.", MsgBoxStyle.Critical, "Chyba")
    End Sub

    Public Sub TeploVzduch()
        On Error GoTo L0
        ' The key is the text of CurrentValue followed by CurrentValueSuffix. Example: 3 and 10
        ' give "310", which is 0.41. Only first parts 1 to 3 and suffixes 1 to 10 have entries.
        Select Case CurrentValue & CurrentValueSuffix

            Case "11"
                CorrectionFactor = 1.22
            Case "12"
                CorrectionFactor = 1.17
            Case "13"
                CorrectionFactor = 1.12
            Case "14"
                CorrectionFactor = 1.06
            Case "15"
                ' Within each group the factor falls as the suffix rises. Group 1 reaches 1 at
                ' suffix 5.
                CorrectionFactor = 1
            Case "16"
                CorrectionFactor = 0.94
            Case "17"
                CorrectionFactor = 0.87
            Case "18"
                CorrectionFactor = 0.79
            Case "19"
                CorrectionFactor = 0.71
            Case "110"
                CorrectionFactor = 0.61
            Case "21"
                CorrectionFactor = 1.15
            Case "22"
                CorrectionFactor = 1.12
            Case "23"
                CorrectionFactor = 1.08
            Case "24"
                CorrectionFactor = 1.04
            Case "25"
                CorrectionFactor = 1
            Case "26"
                CorrectionFactor = 0.96
            Case "27"
                CorrectionFactor = 0.91
            Case "28"
                CorrectionFactor = 0.87
            Case "29"
                CorrectionFactor = 0.82
            Case "210"
                CorrectionFactor = 0.76
            Case "31"
                CorrectionFactor = 1.29
            Case "32"
                CorrectionFactor = 1.22
            Case "33"
                CorrectionFactor = 1.15
            Case "34"
                CorrectionFactor = 1.08
            Case "35"
                CorrectionFactor = 1
            Case "36"
                CorrectionFactor = 0.91
            Case "37"
                CorrectionFactor = 0.82
            Case "38"
                CorrectionFactor = 0.71
            Case "39"
                CorrectionFactor = 0.58
            Case "310"
                CorrectionFactor = 0.41

            ' As in Usporadani, a miss only warns and leaves CorrectionFactor unchanged.
            Case Else
                MsgBox("Došlo k neočekávané chybě.", MsgBoxStyle.Critical, "Chyba")
        End Select

        Exit Sub
L0:
        MsgBox("Došlo k neočekávané chybě při stanovení koeficientu dle teploty prostředí.", MsgBoxStyle.Critical, "Chyba")
    End Sub

    Public Sub TeploZem()
        On Error GoTo L0
        ' Same key scheme as TeploVzduch, but with a separate table. Only first parts 1 and 2
        ' exist here, and 1 is reached at suffix 3 rather than 5. A key such as "31" is valid in
        ' TeploVzduch but falls to Case Else here.
        Select Case CurrentValue & CurrentValueSuffix

            Case "11"
                CorrectionFactor = 1.1
            Case "12"
                CorrectionFactor = 1.05
            Case "13"
                CorrectionFactor = 1
            Case "14"
                CorrectionFactor = 0.95
            Case "15"
                CorrectionFactor = 0.89
            Case "16"
                CorrectionFactor = 0.84
            Case "17"
                CorrectionFactor = 0.77
            Case "18"
                CorrectionFactor = 0.71
            Case "19"
                CorrectionFactor = 0.63
            Case "110"
                CorrectionFactor = 0.55
            Case "21"
                CorrectionFactor = 1.07
            Case "22"
                CorrectionFactor = 1.04
            Case "23"
                CorrectionFactor = 1
            Case "24"
                CorrectionFactor = 0.96
            Case "25"
                CorrectionFactor = 0.93
            Case "26"
                CorrectionFactor = 0.89
            Case "27"
                CorrectionFactor = 0.85
            Case "28"
                CorrectionFactor = 0.8
            Case "29"
                CorrectionFactor = 0.76
            Case "210"
                CorrectionFactor = 0.71

            ' A miss keeps the old CorrectionFactor, the same as in the other two lookups.
            Case Else
                MsgBox("Došlo k neočekávané chybě.", MsgBoxStyle.Critical, "Chyba")
        End Select

        Exit Sub
L0:
        MsgBox("Došlo k neočekávané chybě při stanovení koeficientu dle teploty prostředí.", MsgBoxStyle.Critical, "Chyba")
    End Sub

    Public Sub PJPTeplo()

        On Error GoTo L0
        ' Exact text comparison. Only the ten strings "10" to "55" in steps of 5 match. Text such
        ' as " 30" or "30.0" sets nothing and leaves pubPJPTeplo unchanged, with no message.
        If CableCurrentForm.cmbTO.Text = "10" Then pubPJPTeplo = -0.08
        If CableCurrentForm.cmbTO.Text = "15" Then pubPJPTeplo = -0.065
        If CableCurrentForm.cmbTO.Text = "20" Then pubPJPTeplo = -0.05
        If CableCurrentForm.cmbTO.Text = "25" Then pubPJPTeplo = -0.025
        If CableCurrentForm.cmbTO.Text = "30" Then pubPJPTeplo = 0
        If CableCurrentForm.cmbTO.Text = "35" Then pubPJPTeplo = 0.025
        If CableCurrentForm.cmbTO.Text = "40" Then pubPJPTeplo = 0.05
        If CableCurrentForm.cmbTO.Text = "45" Then pubPJPTeplo = 0.075
        If CableCurrentForm.cmbTO.Text = "50" Then pubPJPTeplo = 0.1
        If CableCurrentForm.cmbTO.Text = "55" Then pubPJPTeplo = 0.125

        Exit Sub
L0:
        MsgBox("Došlo k neočekávané chybě č. " & Err.Number, MsgBoxStyle.Critical, "Chyba")

    End Sub

    Public Sub PJPTeploG()

        On Error GoTo L0
        If CableCurrentForm.cmbTO.Text = "10" Then pubPJPTeplo = -0.08
        If CableCurrentForm.cmbTO.Text = "15" Then pubPJPTeplo = -0.065
        If CableCurrentForm.cmbTO.Text = "20" Then pubPJPTeplo = -0.05
        If CableCurrentForm.cmbTO.Text = "25" Then pubPJPTeplo = -0.025
        If CableCurrentForm.cmbTO.Text = "30" Then pubPJPTeplo = 0
        ' From 30 upward this table rises by 0.05 per step of 5, twice the 0.025 of PJPTeplo,
        ' while the values below 30 are the same. Example: "45" gives 0.075 in PJPTeplo but 0.15
        ' here.
        If CableCurrentForm.cmbTO.Text = "35" Then pubPJPTeplo = 0.05
        If CableCurrentForm.cmbTO.Text = "40" Then pubPJPTeplo = 0.1
        If CableCurrentForm.cmbTO.Text = "45" Then pubPJPTeplo = 0.15
        If CableCurrentForm.cmbTO.Text = "50" Then pubPJPTeplo = 0.2
        If CableCurrentForm.cmbTO.Text = "55" Then pubPJPTeplo = 0.25

        Exit Sub
L0:
        MsgBox("Došlo k neočekávané chybě č. " & Err.Number, MsgBoxStyle.Critical, "Chyba")

    End Sub

    Public Sub RadaPojV()
        On Error GoTo L0
        ' The branches are tested from the top down, so the first threshold reached decides the
        ' result. Each threshold sits a little below its output, so a value just under a series
        ' step rounds up. Example: 97 is at least 95 and gives 100, while 94 falls to the next
        ' test, at least 77, and gives 80.
        If CurrentValue >= 970 Then
            pubPJPInPoRade = 1000
        ElseIf CurrentValue >= 770 Then
            pubPJPInPoRade = 800
        ElseIf CurrentValue >= 610 Then
            pubPJPInPoRade = 630
        ElseIf CurrentValue >= 550 Then
            pubPJPInPoRade = 560
        ElseIf CurrentValue >= 490 Then
            pubPJPInPoRade = 500
        ElseIf CurrentValue >= 445 Then
            pubPJPInPoRade = 450
        ElseIf CurrentValue >= 420 Then
            pubPJPInPoRade = 425
        ElseIf CurrentValue >= 390 Then
            pubPJPInPoRade = 400
        ElseIf CurrentValue >= 345 Then
            pubPJPInPoRade = 350
        ElseIf CurrentValue >= 312 Then
            pubPJPInPoRade = 315
        ElseIf CurrentValue >= 295 Then
            pubPJPInPoRade = 300
        ElseIf CurrentValue >= 275 Then
            pubPJPInPoRade = 280
        ElseIf CurrentValue >= 245 Then
            pubPJPInPoRade = 250
        ElseIf CurrentValue >= 220 Then
            pubPJPInPoRade = 225
        ElseIf CurrentValue >= 195 Then
            pubPJPInPoRade = 200
        ElseIf CurrentValue >= 155 Then
            pubPJPInPoRade = 160
        ElseIf CurrentValue >= 120 Then
            pubPJPInPoRade = 125
        ElseIf CurrentValue >= 95 Then
            pubPJPInPoRade = 100
        ElseIf CurrentValue >= 77 Then
            pubPJPInPoRade = 80
        ElseIf CurrentValue >= 60 Then
            pubPJPInPoRade = 63
        ElseIf CurrentValue >= 48 Then
            pubPJPInPoRade = 50
        ElseIf CurrentValue >= 38 Then
            pubPJPInPoRade = 40
        ElseIf CurrentValue >= 34 Then
            pubPJPInPoRade = 35
        ElseIf CurrentValue >= 30 Then
            pubPJPInPoRade = 32
        ElseIf CurrentValue >= 24 Then
            pubPJPInPoRade = 25
        ElseIf CurrentValue >= 19 Then
            pubPJPInPoRade = 20
        ElseIf CurrentValue >= 15 Then
            pubPJPInPoRade = 16
        ElseIf CurrentValue >= 12 Then
            ' Example: 12.5 gives 12 here but 13 in RadaIJIT. Each of the three routines has its
            ' own series.
            pubPJPInPoRade = 12
        ElseIf CurrentValue >= 9 Then
            pubPJPInPoRade = 10
        ElseIf CurrentValue >= 6 Then
            pubPJPInPoRade = 6
        ElseIf CurrentValue >= 4 Then
            pubPJPInPoRade = 4
        ElseIf CurrentValue >= 2 Then
            pubPJPInPoRade = 2
        Else
            ' Values below 2, including negatives, give 0. Anything of 970 or more is capped at
            ' 1000.
            pubPJPInPoRade = 0
        End If
        Exit Sub
L0:
        MsgBox("Došlo k neočekávané chybě č. " & Err.Number, MsgBoxStyle.Critical, "Chyba")
    End Sub

    Public Sub RadaPojM()
        On Error GoTo L0
        ' This series stops at 80, so 500 gives 80 here but 500 in RadaPojV.
        If CurrentValue >= 77 Then
            pubPJPInPoRade = 80
        ElseIf CurrentValue >= 60 Then
            pubPJPInPoRade = 63
        ElseIf CurrentValue >= 48 Then
            pubPJPInPoRade = 50
        ElseIf CurrentValue >= 33 Then
            ' The threshold is 33 here and 34 in RadaPojV, so 33 gives 35 here but 32 there.
            pubPJPInPoRade = 35
        ElseIf CurrentValue >= 24 Then
            pubPJPInPoRade = 25
        ElseIf CurrentValue >= 19 Then
            pubPJPInPoRade = 20
        ElseIf CurrentValue >= 15 Then
            pubPJPInPoRade = 16
        ElseIf CurrentValue >= 9 Then
            pubPJPInPoRade = 10
        ElseIf CurrentValue >= 6 Then
            pubPJPInPoRade = 6
        ElseIf CurrentValue >= 4 Then
            pubPJPInPoRade = 4
        ElseIf CurrentValue >= 2 Then
            pubPJPInPoRade = 2
        Else
            pubPJPInPoRade = 0
        End If

        Exit Sub
L0:
        MsgBox("Došlo k neočekávané chybě č. " & Err.Number, MsgBoxStyle.Critical, "Chyba")

    End Sub

    Public Sub RadaIJIT()
        On Error GoTo L0
        ' Capped at 125. Example: 31 gives 32 here, while RadaPojV gives 32 only from 30 and
        ' RadaPojM gives 25.
        If CurrentValue >= 120 Then
            pubPJPInPoRade = 125
        ElseIf CurrentValue >= 95 Then
            pubPJPInPoRade = 100
        ElseIf CurrentValue >= 77 Then
            pubPJPInPoRade = 80
        ElseIf CurrentValue >= 60 Then
            pubPJPInPoRade = 63
        ElseIf CurrentValue >= 48 Then
            pubPJPInPoRade = 50
        ElseIf CurrentValue >= 38 Then
            pubPJPInPoRade = 40
        ElseIf CurrentValue >= 31 Then
            pubPJPInPoRade = 32
        ElseIf CurrentValue >= 24 Then
            pubPJPInPoRade = 25
        ElseIf CurrentValue >= 19 Then
            pubPJPInPoRade = 20
        ElseIf CurrentValue >= 15 Then
            pubPJPInPoRade = 16
        ElseIf CurrentValue >= 12 Then
            ' Example: 12 gives 13 here and 12 in RadaPojV. In RadaPojM, 12 is below 15 but at
            ' least 9, so it gives 10.
            pubPJPInPoRade = 13
        ElseIf CurrentValue >= 9 Then
            pubPJPInPoRade = 10
        ElseIf CurrentValue >= 6 Then
            pubPJPInPoRade = 6
        ElseIf CurrentValue >= 4 Then
            pubPJPInPoRade = 4
        ElseIf CurrentValue >= 2 Then
            pubPJPInPoRade = 2
        Else
            pubPJPInPoRade = 0
        End If

        Exit Sub
L0:
        MsgBox("Došlo k neočekávané chybě č. " & Err.Number, MsgBoxStyle.Critical, "Chyba")

    End Sub

    Public Sub SetFuseFactorG()
        'pokud mám druhý kroužek je koef 0,81 nebo 0,8
        'pokud mám první kroužek je koef 0,79 nebo 0,8
        On Error GoTo L0

        ' The key joins three text fields. Example: txtMat "2", txtIz "1", txtPZV "2" give "212".
        ' Any other combination, including empty fields, goes to Case Else and its Yes/No prompt.
        Select Case CableCurrentForm.txtMat.Text & CableCurrentForm.txtIz.Text & CableCurrentForm.txtPZV.Text
            Case "111"
                FuseFactorG = 0.79
            Case "112"
                FuseFactorG = 0.81
                ' The multiplication converts the CrossSectionCombo text to a number. Non-numeric text raises
                ' an error, shows the message and leaves FuseFactorG as it was. The second
                ' test must come after the first so that above 100 the larger factor wins: 150
                ' gives 0.9.
                If CableCurrentForm.CrossSectionCombo.Text * 1 > 12 Then FuseFactorG = 0.87
                If CableCurrentForm.CrossSectionCombo.Text * 1 > 100 Then FuseFactorG = 0.9
            Case "211"
                FuseFactorG = 0.8
            ' Only one threshold applies here. Example: section 25 gives 0.88, and exactly 20
            ' stays at 0.81 because the test is strictly greater.
            Case "212"
                FuseFactorG = 0.81
                If CableCurrentForm.CrossSectionCombo.Text * 1 > 20 Then FuseFactorG = 0.88
            Case Else
                ' Yes gives 1 outright. No falls back to txtPR, which is a different control from
                ' CrossSectionCombo, with 3.5 as the boundary.
                If vbYes = MsgBox("CGAZ, CGBG, CGNU, CGDU, nebo CGEU - odpovězte ANO" & vbCr & "CGGU, CGSG, CGSU, CGTG, nebo CGTU - odpovězte NE" & vbCr & "(Výpočet neplatí pro CGLG)", MsgBoxStyle.YesNo + MsgBoxStyle.Question, "Dotaz") Then
                    FuseFactorG = 1
                ElseIf CableCurrentForm.txtPR.Text * 1 < 3.5 Then
                    FuseFactorG = 0.94
                Else
                    FuseFactorG = 1
                End If
        End Select
        Exit Sub
L0:
        MsgBox("Došlo k neočekávané chybě č. " & Err.Number, MsgBoxStyle.Critical, "Chyba")

    End Sub

    Public Sub SetFuseFactorF1()
        On Error GoTo L0

        ' Same three-field key as SetFuseFactorG. Here, though, an unknown key sets 1 without
        ' asking the user.
        Select Case CableCurrentForm.txtMat.Text & CableCurrentForm.txtIz.Text & CableCurrentForm.txtPZV.Text
            Case "111"
                FuseFactorF1 = 0.89
            Case "112"
                FuseFactorF1 = 0.91
                ' The order rule of SetFuseFactorG applies here too: 120 first takes 0.95,
                ' then 1.
                If CableCurrentForm.CrossSectionCombo.Text * 1 > 30 Then FuseFactorF1 = 0.95
                If CableCurrentForm.CrossSectionCombo.Text * 1 > 100 Then FuseFactorF1 = 1
            Case "211"
                FuseFactorF1 = 0.9
            Case "212"
                FuseFactorF1 = 0.91
                ' Strict comparisons. Section 40 stays at 0.91, 50 gives 0.95 and 200 gives 1.
                If CableCurrentForm.CrossSectionCombo.Text * 1 > 40 Then FuseFactorF1 = 0.95
                If CableCurrentForm.CrossSectionCombo.Text * 1 > 160 Then FuseFactorF1 = 1
            Case Else
                FuseFactorF1 = 1
        End Select
        Exit Sub
L0:
        MsgBox("Došlo k neočekávané chybě č. " & Err.Number, MsgBoxStyle.Critical, "Chyba")

    End Sub

    Public Sub SetFuseFactorF()
        On Error GoTo L0

        ' Same key and order rule as SetFuseFactorF1, with different thresholds.
        Select Case CableCurrentForm.txtMat.Text & CableCurrentForm.txtIz.Text & CableCurrentForm.txtPZV.Text
            Case "111"
                FuseFactorF = 0.88
            Case "112"
                FuseFactorF = 0.9
                ' Example: 90 gives 0.96. Exactly 100 also stays at 0.96, because the second test
                ' needs more than 100.
                If CableCurrentForm.CrossSectionCombo.Text * 1 > 80 Then FuseFactorF = 0.96
                If CableCurrentForm.CrossSectionCombo.Text * 1 > 100 Then FuseFactorF = 1
            Case "211"
                FuseFactorF = 0.9
            Case "212"
                FuseFactorF = 0.88
                ' In "212" the base of 0.88 is lower than the 0.9 of "112". Section 60 stays at
                ' 0.88, and 61 gives 0.94.
                If CableCurrentForm.CrossSectionCombo.Text * 1 > 60 Then FuseFactorF = 0.94
                If CableCurrentForm.CrossSectionCombo.Text * 1 > 160 Then FuseFactorF = 1
            Case Else
                FuseFactorF = 1
        End Select
        Exit Sub
L0:
        MsgBox("Došlo k neočekávané chybě č. " & Err.Number, MsgBoxStyle.Critical, "Chyba")

    End Sub

    Public Sub SetFuseFactorE2733()
        On Error GoTo L0

        ' The four listed keys all give 0.92, and CrossSectionCombo is not read. The Select only
        ' separates these keys from all others.
        Select Case CableCurrentForm.txtMat.Text & CableCurrentForm.txtIz.Text & CableCurrentForm.txtPZV.Text
            Case "111"
                FuseFactorE2733 = 0.92
            Case "112"
                FuseFactorE2733 = 0.92
            Case "211"
                FuseFactorE2733 = 0.92
            Case "212"
                FuseFactorE2733 = 0.92
            ' Unknown keys give 1 here. In SetFuseFactorE2733Zp they give 0.87 before scaling.
            Case Else
                FuseFactorE2733 = 1
        End Select
        Exit Sub
L0:
        MsgBox("Došlo k neočekávané chybě č. " & Err.Number, MsgBoxStyle.Critical, "Chyba")

    End Sub

    Public Sub SetFuseFactorE2733Zp()
        'zpřesnění pro Iz >= 37A
        On Error GoTo L0

        ' Writes the same FuseFactorE2733 as SetFuseFactorE2733, so whichever of the two runs last
        ' sets the value. Below 37 this routine gives 0.8 or 0.87, which replaces the 0.92 or 1 of
        ' the other routine.
        Select Case CableCurrentForm.txtMat.Text & CableCurrentForm.txtIz.Text & CableCurrentForm.txtPZV.Text
            Case "111"
                FuseFactorE2733 = 0.8
            Case "112"
                FuseFactorE2733 = 0.8
            Case "211"
                FuseFactorE2733 = 0.8
            Case "212"
                FuseFactorE2733 = 0.8
            Case Else
                FuseFactorE2733 = 0.87
        End Select
        ' The scaling follows the Select, so it applies to both branches: 0.8 becomes 0.9 and 0.87
        ' becomes about 0.979. The AllowableCurrentLabel text must be numeric, or the error path leaves the
        ' unscaled value in place.
        If CableCurrentForm.AllowableCurrentLabel.Text * 1 >= 37 Then FuseFactorE2733 = FuseFactorE2733 * 1.125
        Exit Sub

L0:
        MsgBox("Došlo k neočekávané chybě č. " & Err.Number, MsgBoxStyle.Critical, "Chyba")

    End Sub

    Public Sub SetIjitFactorM()
        On Error GoTo L0
        ' Exact text comparisons on txtPR. Example: "2" gives 0.7 and "3" gives 0.8.
        If CableCurrentForm.txtPR.Text = "1" Then IjitFactorM = 0.7
        If CableCurrentForm.txtPR.Text = "2" Then IjitFactorM = 0.7
        If CableCurrentForm.txtPR.Text = "3" Then IjitFactorM = 0.8
        ' This catch-all assigns 1 to every other text, including empty text, so the factor never
        ' keeps a value from an earlier call.
        If CableCurrentForm.txtPR.Text <> "1" AndAlso CableCurrentForm.txtPR.Text <> "2" AndAlso CableCurrentForm.txtPR.Text <> "3" Then IjitFactorM = 1

        Exit Sub
L0:
        MsgBox("Došlo k neočekávané chybě č. " & Err.Number, MsgBoxStyle.Critical, "Chyba")

    End Sub

    Public Sub SetPowerBreakerFactor()
        On Error GoTo L0
        ' The texts "1" to "5" all give 0.9. The separate tests give the same result as one
        ' combined check.
        If CableCurrentForm.txtPR.Text = "1" Then PowerBreakerFactor = 0.9
        If CableCurrentForm.txtPR.Text = "2" Then PowerBreakerFactor = 0.9
        If CableCurrentForm.txtPR.Text = "3" Then PowerBreakerFactor = 0.9
        If CableCurrentForm.txtPR.Text = "4" Then PowerBreakerFactor = 0.9
        If CableCurrentForm.txtPR.Text = "5" Then PowerBreakerFactor = 0.9
        ' Any other text gives 1, including "6", "" and padded forms such as " 1", because the
        ' comparison is on text, not numbers.
        If CableCurrentForm.txtPR.Text <> "1" AndAlso CableCurrentForm.txtPR.Text <> "2" AndAlso CableCurrentForm.txtPR.Text <> "3" AndAlso CableCurrentForm.txtPR.Text <> "4" AndAlso CableCurrentForm.txtPR.Text <> "5" Then PowerBreakerFactor = 1

        Exit Sub
L0:
        MsgBox("Došlo k neočekávané chybě č. " & Err.Number, MsgBoxStyle.Critical, "Chyba")

    End Sub

    Public Sub SetIjitFactor()
        On Error GoTo L0
        ' Only txtIz exactly "1" takes the first branch. Every other text, empty included, uses
        ' the Case Else values.
        Select Case CableCurrentForm.txtIz.Text
            Case "1"
                IjitFactor = 0.92
                ' The base of 0.92 is already stored before the label is converted. Non-numeric
                ' label text therefore ends in the error message with 0.92 in place. At 50 or more
                ' the value becomes 0.97; for example 49.9 keeps 0.92 and 50 gives 0.97.
                If CableCurrentForm.AllowableCurrentLabel.Text * 1 >= 50 Then IjitFactor = 0.97
            ' Same pattern as the first branch: 0.95 by default, and 1 once the label reaches 50.
            Case Else
                IjitFactor = 0.95
                If CableCurrentForm.AllowableCurrentLabel.Text * 1 >= 50 Then IjitFactor = 1
        End Select
        Exit Sub
L0:
        MsgBox("Došlo k neočekávané chybě č. " & Err.Number, MsgBoxStyle.Critical, "Chyba")

    End Sub


End Module
