' Calculates an allowable current and shows it as a whole number in AllowableCurrentLabel, with
' one routine for each of the A, B, C and D cases. Each routine joins the texts of txtMat, txtIz
' and txtPZV into a three-character key. It uses that key to pick a coefficient sngKat and an
' exponent sngK from a table, then computes sngKat × cross-section ^ sngK. The result is
' multiplied by correction factors from CableCalculation, which is always used in the same order:
' set its inputs, call a method, then read CorrectionFactor. Because both calls report through
' that one CorrectionFactor property, each value is copied into a local before the next call.
Partial Public Class CableCurrentForm
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Three tables are possible: one for the exact text "A1", and otherwise one chosen by whether
    ''' txtPR is below 12.5. After the table lookup the grouping factor and the temperature factor
    ''' are applied.
    ''' </summary>
    Private Sub VypoctiA()             '------------------------------------ Oddělovač -------------------------------------
        ' intIz is an Integer, so the final product is rounded to a whole number before it is
        ' shown.
        Dim intIz As Integer, strKat As String, sngKat As Single, sngK As Single, sngKu As Single, sngCInt As Single
        Dim sngCNap As Single, sngIzpr As Single

        Try
            ' The label is cleared first, so any early Exit Sub or exception leaves it blank
            ' rather than showing a result from an earlier run.
            AllowableCurrentLabel.Text = ""

            ' The key is plain string concatenation, so texts "1", "2" and "1" give "121". Each
            ' table lists only the eight keys made of the digits 1 and 2. An empty or longer box
            ' gives a key of another length, which falls to Case Else.
            strKat = txtMat.Text & txtIz.Text & txtPZV.Text

            ' Only the exact text "A1" selects the first table; any other text, empty included,
            ' goes to the txtPR test.
            Select Case InstallMethodCombo.Text              '----------------- UKLADANI (ODSTUPNOVANI) --------------
                Case "A1"
                    Select Case strKat
                        Case "111"
                            sngKat = 11.2
                            sngK = 0.6118
                        Case "121"
                            sngKat = 14.9
                            sngK = 0.611
                        Case "112"
                            sngKat = 10.4
                            sngK = 0.605
                        Case "122"
                            sngKat = 13.34
                            sngK = 0.611
                        Case "211"
                            sngKat = 8.61
                            sngK = 0.616
                        Case "221"
                            sngKat = 11.6
                            sngK = 0.615
                        Case "212"
                            sngKat = 7.94
                            sngK = 0.612
                        Case "222"
                            sngKat = 10.9
                            sngK = 0.605
                        ' After this message the calculation ends, so the label stays empty and
                        ' shows no 0 A.
                        Case Else
                            MsgBox("Došlo k neočekávané chybě.", MsgBoxStyle.Critical, "Chyba")
                            Exit Sub
                    End Select
                Case Else
                    ' Multiplying the text by 1 makes VB convert it to a number using current
                    ' culture rules. Non-numeric text throws and is handled by Catch. A value of
                    ' exactly 12.5 takes the A2.1 table.
                    If txtPR.Text * 1 < 12.5 Then               '------- A2
                        Select Case strKat
                            Case "111"
                                sngKat = 10.8
                                sngK = 0.6015
                            Case "121"
                                sngKat = 14.46
                                sngK = 0.598
                            Case "112"
                                sngKat = 10.1
                                sngK = 0.592
                            Case "122"
                                sngKat = 12.95
                                sngK = 0.598
                            Case "211"
                                sngKat = 8.361
                                sngK = 0.6025
                            Case "221"
                                sngKat = 11.26
                                sngK = 0.602
                            Case "212"
                                sngKat = 7.712
                                sngK = 0.5984
                            Case "222"
                                sngKat = 10.58
                                sngK = 0.592
                            Case Else
                                MsgBox("Došlo k neočekávané chybě.", MsgBoxStyle.Critical, "Chyba")
                                Exit Sub
                        End Select
                    Else                      '----------------------- A2.1 (A2K)
                        Select Case strKat
                            Case "111"
                                sngKat = 10.19
                                sngK = 0.6118
                            Case "121"
                                sngKat = 13.56
                                sngK = 0.611
                            Case "112"
                                sngKat = 9.462
                                sngK = 0.605
                            Case "122"
                                sngKat = 12.14
                                sngK = 0.611
                            Case "211"
                                sngKat = 7.84
                                sngK = 0.616
                            Case "221"
                                sngKat = 10.56
                                sngK = 0.615
                            Case "212"
                                sngKat = 7.225
                                sngK = 0.612
                            Case "222"
                                sngKat = 9.92
                                sngK = 0.605
                            Case Else
                                MsgBox("Došlo k neočekávané chybě.", MsgBoxStyle.Critical, "Chyba")
                                Exit Sub
                        End Select

                    End If

            End Select

            ' Power law on the cross-section. Example: A1 with key "111" and cross-section 10
            ' gives 11.2 × 10^0.6118 ≈ 11.2 × 4.091 ≈ 45.82 before correction.
            sngIzpr = sngKat * (CrossSectionCombo.Text * 1) ^ sngK

            '----------------------------------------------------------------------------------------------------------------
            ' PŘEPOČTOVÝ SOUČINITEL PODLE USPOŘÁDÁNÍ A POČTU SEDUPENÝCH KABELŮ
            '----------------------------------------------------------------------------------------------------------------

            CableCalculation.GroupCodeFirst = ArrangementCombo.Text
            ' Both group codes must be set before Usporadani is called; the cmbPoč text is passed
            ' through unchanged.
            CableCalculation.GroupCodeSecond = cmbPoč.Text
            CableCalculation.Usporadani()
            ' CorrectionFactor is read again after TeploVzduch, so the grouping factor is saved in
            ' sngCNap now.
            sngCNap = CableCalculation.CorrectionFactor

            '----------------------------------------------------------------------------------------------------------------
            ' PŘEPOČTOVÝ SOUČINITEL PODLE TEPELNÉHO ODPORU A TEPLOTY
            '----------------------------------------------------------------------------------------------------------------

            CableCalculation.CurrentValue = txtIz.Text
            CableCalculation.CurrentValueSuffix = txtTO.Text
            CableCalculation.TeploVzduch()
            sngCInt = CableCalculation.CorrectionFactor

            '----------------------------------------------------------------------------------------------------------------

            sngKu = sngCInt * sngCNap
            ' Implicit Single-to-Integer conversion rounds to the nearest whole number, with
            ' halves going to the even number. Example: 45.82 × 0.8 = 36.66, so 37 is shown.
            intIz = sngIzpr * sngKu
            AllowableCurrentLabel.Text = intIz
            '----------------------------------------------------------------------------------------------------------------
        Catch
            ' Any failure in the Try block ends up here, for example non-numeric text in
            ' CrossSectionCombo or txtPR. The label stays empty because it was cleared at the
            ' start.
            MsgBox("Došlo k neočekávané chybě č. " & Err.Number, MsgBoxStyle.Critical, "Chyba")
        End Try
    End Sub


    '------------------------------------ Oddělovač -------------------------------------

    Private Sub VypoctiB()
        ' Same flow as VypoctiA, with two tables: the exact text "B1" uses the first, and every
        ' other text uses the second. txtPR is not consulted.
        Dim intIz As Integer, strKat As String, sngKat As Single, sngK As Single, sngKu As Single, sngCInt As Single
        Dim sngCNap As Single, sngIzpr As Single

        Try
            AllowableCurrentLabel.Text = ""

            strKat = txtMat.Text & txtIz.Text & txtPZV.Text

            Select Case InstallMethodCombo.Text              '---------------- UKLADANI (ODSTUPNOVANI) -------------
                ' A plain string comparison, so text such as "b1" or " B1" takes the second table.
                Case "B1"
                    Select Case strKat
                        Case "111"
                            sngKat = 13.5
                            sngK = 0.625
                        Case "121"
                            sngKat = 17.76
                            sngK = 0.625
                        Case "112"
                            sngKat = 11.84
                            sngK = 0.628
                        Case "122"
                            sngKat = 15.62
                            sngK = 0.6252
                        Case "211"
                            sngKat = 10.51
                            sngK = 0.6254
                        Case "221"
                            sngKat = 13.95
                            sngK = 0.627
                        Case "212"
                            sngKat = 9.265
                            sngK = 0.627
                        Case "222"
                            sngKat = 12.3
                            sngK = 0.63
                        Case Else
                            MsgBox("Došlo k neočekávané chybě.", MsgBoxStyle.Critical, "Chyba")
                            Exit Sub
                    End Select
                Case Else
                    ' Every install method text other than "B1" reaches this single table.
                    Select Case strKat
                        Case "111"
                            sngKat = 13.1
                            sngK = 0.6
                        Case "121"
                            sngKat = 17.25
                            sngK = 0.6
                        Case "112"
                            sngKat = 11.65
                            sngK = 0.6005
                        Case "122"
                            sngKat = 15.17
                            sngK = 0.6
                        Case "211"
                            sngKat = 10.24
                            sngK = 0.5994
                        Case "221"
                            sngKat = 13.5
                            sngK = 0.603
                        Case "212"
                            sngKat = 9.03
                            sngK = 0.601
                        Case "222"
                            sngKat = 11.95
                            sngK = 0.605
                        Case Else
                            MsgBox("Došlo k neočekávané chybě.", MsgBoxStyle.Critical, "Chyba")
                            Exit Sub
                    End Select
            End Select

            ' Example: B1 with key "111" and cross-section 10 gives 13.5 × 10^0.625 ≈ 13.5 × 4.217
            ' ≈ 56.93 before correction.
            sngIzpr = sngKat * (CrossSectionCombo.Text * 1) ^ sngK

            '----------------------------------------------------------------------------------------------------------------
            ' PŘEPOČTOVÝ SOUČINITEL PODLE USPOŘÁDÁNÍ A POČTU SEDUPENÝCH KABELŮ
            '----------------------------------------------------------------------------------------------------------------

            CableCalculation.GroupCodeFirst = ArrangementCombo.Text
            ' The grouping inputs are set and consumed in the same order as in VypoctiA.
            CableCalculation.GroupCodeSecond = cmbPoč.Text
            CableCalculation.Usporadani()
            sngCNap = CableCalculation.CorrectionFactor

            '----------------------------------------------------------------------------------------------------------------
            ' PŘEPOČTOVÝ SOUČINITEL PODLE TEPELNÉHO ODPORU A TEPLOTY
            '----------------------------------------------------------------------------------------------------------------

            CableCalculation.CurrentValue = txtIz.Text
            CableCalculation.CurrentValueSuffix = txtTO.Text
            CableCalculation.TeploVzduch()
            ' The temperature factor is read immediately after TeploVzduch.
            sngCInt = CableCalculation.CorrectionFactor

            '----------------------------------------------------------------------------------------------------------------

            sngKu = sngCInt * sngCNap
            ' The rounding is the same as in VypoctiA: the product of the two factors and the base
            ' current is rounded to an Integer.
            intIz = sngIzpr * sngKu
            AllowableCurrentLabel.Text = intIz
            '----------------------------------------------------------------------------------------------------------------
        Catch
            ' The label stays blank after a failure because it was cleared before the Try body did
            ' any work.
            MsgBox("Došlo k neočekávané chybě č. " & Err.Number, MsgBoxStyle.Critical, "Chyba")
        End Try
    End Sub

    '------------------------------------ Oddělovač -------------------------------------

    Private Sub VypoctiC()
        ' Same flow as VypoctiA, but InstallMethodCombo is not read. The table depends only on
        ' whether txtPR is below 6.5.
        Dim intIz As Integer, strKat As String, sngKat As Single, sngK As Single, sngKu As Single, sngCInt As Single
        Dim sngCNap As Single, sngIzpr As Single

        Try
            AllowableCurrentLabel.Text = ""

            strKat = txtMat.Text & txtIz.Text & txtPZV.Text

            ' txtPR exactly 6.5 takes the second table. Key "111" has the same values (15, 0.625)
            ' in both tables, so for that key the split changes nothing.
            If txtPR.Text * 1 < 6.5 Then               '---------------- PR do 6,5 --------------
                Select Case strKat
                    Case "111"
                        sngKat = 15
                        sngK = 0.625
                    Case "121"
                        sngKat = 18.77
                        sngK = 0.628
                    Case "112"
                        sngKat = 13.5
                        sngK = 0.625
                    Case "122"
                        sngKat = 17
                        sngK = 0.623
                    Case "211"
                        sngKat = 11.6
                        sngK = 0.625
                    Case "221"
                        sngKat = 14.8
                        sngK = 0.625
                    Case "212"
                        sngKat = 10.5
                        sngK = 0.625
                    Case "222"
                        sngKat = 13.5
                        sngK = 0.625
                    Case Else
                        MsgBox("Došlo k neočekávané chybě.", MsgBoxStyle.Critical, "Chyba")
                        Exit Sub
                End Select
            Else                                       '---------------- PR nad 6,5 --------------
                ' Keys here share the same layout as the first table, but most coefficients and
                ' exponents differ.
                Select Case strKat
                    Case "111"
                        sngKat = 15
                        sngK = 0.625
                    Case "121"
                        sngKat = 17
                        sngK = 0.65
                    Case "112"
                        sngKat = 12.4
                        sngK = 0.635
                    Case "122"
                        sngKat = 15.4
                        sngK = 0.635
                    Case "211"
                        sngKat = 10.55
                        sngK = 0.64
                    Case "221"
                        sngKat = 12.6
                        sngK = 0.648
                    Case "212"
                        sngKat = 9.536
                        sngK = 0.6324
                    Case "222"
                        sngKat = 11.5
                        sngK = 0.639
                    Case Else
                        MsgBox("Došlo k neočekávané chybě.", MsgBoxStyle.Critical, "Chyba")
                        Exit Sub
                End Select
            End If

            ' Example: txtPR below 6.5 with key "121" and cross-section 10 gives 18.77 × 10^0.628
            ' ≈ 18.77 × 4.246 ≈ 79.7 before correction.
            sngIzpr = sngKat * (CrossSectionCombo.Text * 1) ^ sngK

            '----------------------------------------------------------------------------------------------------------------
            ' PŘEPOČTOVÝ SOUČINITEL PODLE USPOŘÁDÁNÍ A POČTU SEDUPENÝCH KABELŮ
            '----------------------------------------------------------------------------------------------------------------

            CableCalculation.GroupCodeFirst = ArrangementCombo.Text
            CableCalculation.GroupCodeSecond = cmbPoč.Text
            CableCalculation.Usporadani()
            ' The grouping factor is copied out before the temperature call reuses
            ' CorrectionFactor.
            sngCNap = CableCalculation.CorrectionFactor

            '----------------------------------------------------------------------------------------------------------------
            ' PŘEPOČTOVÝ SOUČINITEL PODLE TEPELNÉHO ODPORU A TEPLOTY
            '----------------------------------------------------------------------------------------------------------------

            CableCalculation.CurrentValue = txtIz.Text
            CableCalculation.CurrentValueSuffix = txtTO.Text
            CableCalculation.TeploVzduch()
            ' Like A and B, this routine uses TeploVzduch for the temperature factor.
            sngCInt = CableCalculation.CorrectionFactor

            '----------------------------------------------------------------------------------------------------------------

            sngKu = sngCInt * sngCNap
            intIz = sngIzpr * sngKu
            ' The label shows the rounded Integer result.
            AllowableCurrentLabel.Text = intIz
            '----------------------------------------------------------------------------------------------------------------
        Catch
            ' The same catch-all as the other routines applies.
            MsgBox("Došlo k neočekávané chybě č. " & Err.Number, MsgBoxStyle.Critical, "Chyba")
        End Try
    End Sub

    '------------------------------------ Oddělovač -------------------------------------

    Private Sub VypoctiD()
        ' Unlike A to C, this routine uses one table, TeploZem instead of TeploVzduch, and a third
        ' factor sngKPo taken from cmbModpor. It also limits cmbPoč to 6 before computing.
        Dim intIz As Integer, strKat As String, sngKat As Single, sngK As Single, sngKPo As Single, sngKu As Single, sngCInt As Single
        Dim sngCNap As Single, sngIzpr As Single

        Try

            If cmbPoč.Text * 1 > 6.5 Then
                MsgBox("Pro uložení D lze zvolit jen do 6-ti seskupených kabelů.", MsgBoxStyle.Exclamation, "Informace")
                cmbPoč.Text = "6"
            End If

            AllowableCurrentLabel.Text = ""

            ' The key is built the same way as in the other routines, from the same three boxes.
            strKat = txtMat.Text & txtIz.Text & txtPZV.Text

            ' The table is chosen by the key alone; InstallMethodCombo and txtPR are not read
            ' here.
            Select Case strKat                       'TEPELNÝ ODPOR IZOLACE (TEPLOTA 20 ° C)
                Case "111"
                    sngKat = 17.6
                    sngK = 0.551
                Case "121"
                    sngKat = 20.8
                    sngK = 0.548
                Case "112"
                    sngKat = 14.6
                    sngK = 0.55
                Case "122"
                    sngKat = 17.3
                    sngK = 0.549
                Case "211"
                    sngKat = 13.5
                    sngK = 0.551
                Case "221"
                    sngKat = 15.8
                    sngK = 0.55
                Case "212"
                    sngKat = 11.3
                    sngK = 0.55
                Case "222"
                    sngKat = 13.3
                    sngK = 0.551
                Case Else
                    MsgBox("Došlo k neočekávané chybě.", MsgBoxStyle.Critical, "Chyba")
                    Exit Sub
            End Select

            ' Example: key "111" with cross-section 10 gives 17.6 × 10^0.551 ≈ 17.6 × 3.556 ≈ 62.6
            ' before correction.
            sngIzpr = sngKat * (CrossSectionCombo.Text * 1) ^ sngK

            '----------------------------------------------------------------------------------------------------------------
            ' PŘEPOČTOVÝ SOUČINITEL PODLE USPOŘÁDÁNÍ A POČTU SEDUPENÝCH KABELŮ
            '----------------------------------------------------------------------------------------------------------------

            CableCalculation.GroupCodeFirst = ArrangementCombo.Text
            CableCalculation.GroupCodeSecond = cmbPoč.Text
            CableCalculation.Usporadani()
            sngCNap = CableCalculation.CorrectionFactor

            '----------------------------------------------------------------------------------------------------------------
            ' PŘEPOČTOVÝ SOUČINITEL PODLE TEPELNÉHO ODPORU A TEPLOTY
            '----------------------------------------------------------------------------------------------------------------

            CableCalculation.CurrentValue = txtIz.Text
            CableCalculation.CurrentValueSuffix = txtTO.Text
            ' TeploZem takes the same two inputs that TeploVzduch takes in the other routines, and
            ' its result is read the same way.
            CableCalculation.TeploZem()
            sngCInt = CableCalculation.CorrectionFactor

            '----------------------------------------------------------------------------------------------------------------

            If cmbModpor.Text = "0,7" Then sngKPo = 1.56
            If cmbModpor.Text = "1" Then sngKPo = 1.18
            If cmbModpor.Text = "1,5" Then sngKPo = 1.1
            If cmbModpor.Text = "2" Then sngKPo = 1.05
            If cmbModpor.Text = "2,5" Then sngKPo = 1
            If cmbModpor.Text = "3" Then sngKPo = 0.96

            ' Three factors are multiplied here instead of two. Example: 62.6 × 0.9 × 0.8 × 1.18 ≈
            ' 53.2, which rounds to 53.
            sngKu = sngCInt * sngCNap * sngKPo
            intIz = sngIzpr * sngKu

            AllowableCurrentLabel.Text = intIz
            '----------------------------------------------------------------------------------------------------------------
        Catch
            ' Failures from any step, including the cmbPoč check, are reported here with
            ' Err.Number.
            MsgBox("Došlo k neočekávané chybě č. " & Err.Number, MsgBoxStyle.Critical, "Chyba")
        End Try
    End Sub


End Class
