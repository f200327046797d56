' Computes a protective-device rating from the allowable current shown in AllowableCurrentLabel,
' for whichever device button the user clicks, and copies a text summary of the inputs and the
' result to the clipboard. Each click handler repaints the device buttons sky blue, marks its own
' button yellow and clears the result labels. It then adds a device factor to pubPJPTeplo, scales
' the allowable current by that sum, caps the result at that current and rounds it into
' PermissibleInput. Most handlers then write CurrentValue, call a Rada routine and only afterwards
' read pubPJPInPoRade, so those shared fields depend on that order. doschranky later reads the
' yellow button and ResultLabel.Visible, and ShowFuseValuesA and ShowFuseValuesB reuse
' PermissibleInput from the last calculation.
Partial Public Class CableCurrentForm
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Resets all seven device buttons to sky blue, so a click handler can then mark just its own
    ''' button yellow; doschranky picks the device name by finding the yellow button.
    ''' </summary>
    Private Sub barvatlacitek()
        cmdgG.BackColor = Color.SkyBlue
        cmdgF1.BackColor = Color.SkyBlue
        cmdgF.BackColor = Color.SkyBlue
        cmdE2733.BackColor = Color.SkyBlue
        cmdIJIT.BackColor = Color.SkyBlue
        cmdIJITM.BackColor = Color.SkyBlue
        cmdVykon.BackColor = Color.SkyBlue
    End Sub

    Private Sub cmdE2733_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdE2733.Click
        Try
            ' Repainting first leaves only this button yellow, which is how doschranky later tells
            ' which device produced the result.
            barvatlacitek()
            cmdE2733.BackColor = Color.Yellow
            ' Both result labels are hidden and emptied before calculating, so an error caught
            ' below leaves no stale value, and doschranky drops the device line while ResultLabel
            ' is hidden.
            ResultLabel.Visible = False
            ResultLabel.Text = ""
            PowerInLabel.Visible = False
            PowerInLabel.Text = ""
            ' Yes selects the normal factor (SetFuseFactorE2733) and No the delayed one
            ' (SetFuseFactorE2733Zp).
            Dim vysledek = MsgBox("Normální - odpovězte ANO" & vbNewLine & "Zpožděná - odpovězte NE", MsgBoxStyle.Question + MsgBoxStyle.YesNo, "Dotaz")
            If vysledek = MsgBoxResult.Yes Then
                Call SetFuseFactorE2733()
            Else
                Call SetFuseFactorE2733Zp()
            End If
            ' Multiplying by 1 converts the label text to a number through late binding. Allowable
            ' currents up to 17 A get a factor reduced by 10%, e.g. 0.8 becomes 0.72.
            If 1 * AllowableCurrentLabel.Text <= 17 Then FuseFactorE2733 = FuseFactorE2733 * 0.9
            Call PJPTeplo()
            'PermissibleInput sečíst a vypočítat
            PermissibleInput = (FuseFactorE2733 + pubPJPTeplo) * (1 * AllowableCurrentLabel.Text)
            ' A summed factor above 1 would exceed the allowable current, so the result is capped
            ' at it; e.g. 1.1 × 20 = 22 becomes 20.
            If PermissibleInput > (1 * AllowableCurrentLabel.Text) Then PermissibleInput = AllowableCurrentLabel.Text
            ' Rounds to one decimal and stores the formatted value back, so the label and
            ' CurrentValue get e.g. 16.4 instead of a long fraction.
            PermissibleInput = Format(Val(PermissibleInput), "0.0")
            PowerInLabel.Text = "(" & PermissibleInput & " A)"
            ' CurrentValue is written before RadaPojM runs and pubPJPInPoRade is read only after
            ' it returns. This handler uses RadaPojM, while the gG, gF and gF1 handlers use
            ' RadaPojV.
            CurrentValue = PermissibleInput
            Call RadaPojM()
            ResultLabel.Text = "In = " & pubPJPInPoRade & " A"
            TimBar.Enabled = True
        Catch
            ' Any exception in the sequence ends here with the error number shown, and the result
            ' labels stay hidden and empty.
            MsgBox("Došlo k neočekávané chybě č. " & Err.Number, MsgBoxStyle.Critical, "Chyba")
        End Try
    End Sub

    Private Sub cmdgF_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdgF.Click
        Try
            barvatlacitek()
            cmdgF.BackColor = Color.Yellow
            ResultLabel.Visible = False
            ResultLabel.Text = ""
            PowerInLabel.Visible = False
            PowerInLabel.Text = ""
            ' Same sequence as the E27/E33 handler, but with no Yes/No prompt and no reduction for
            ' small currents.
            Call SetFuseFactorF()
            Call PJPTeplo()
            'PermissibleInput sečíst a vypočítat
            PermissibleInput = (FuseFactorF + pubPJPTeplo) * (1 * AllowableCurrentLabel.Text)
            If PermissibleInput > (1 * AllowableCurrentLabel.Text) Then PermissibleInput = AllowableCurrentLabel.Text
            PermissibleInput = Format(Val(PermissibleInput), "0.0")
            PowerInLabel.Text = "(" & PermissibleInput & " A)"
            CurrentValue = PermissibleInput
            Call RadaPojV()
            ResultLabel.Text = "In = " & pubPJPInPoRade & " A"
            TimBar.Enabled = True
        Catch
            MsgBox("Došlo k neočekávané chybě č. " & Err.Number, MsgBoxStyle.Critical, "Chyba")
        End Try
    End Sub

    Private Sub cmdgF1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdgF1.Click
        Try
            barvatlacitek()
            cmdgF1.BackColor = Color.Yellow
            ResultLabel.Visible = False
            ResultLabel.Text = ""
            PowerInLabel.Visible = False
            PowerInLabel.Text = ""
            Call SetFuseFactorF1()
            Call PJPTeplo()
            ' The factor is cut by 9% for allowable currents up to 17 A. Here the cut comes after
            ' PJPTeplo, not before it.
            If 1 * AllowableCurrentLabel.Text <= 17 Then FuseFactorF1 = FuseFactorF1 * 0.91
            'PermissibleInput sečíst a vypočítat
            PermissibleInput = (FuseFactorF1 + pubPJPTeplo) * (1 * AllowableCurrentLabel.Text)
            If PermissibleInput > (1 * AllowableCurrentLabel.Text) Then PermissibleInput = AllowableCurrentLabel.Text
            PermissibleInput = Format(Val(PermissibleInput), "0.0")
            PowerInLabel.Text = "(" & PermissibleInput & " A)"
            CurrentValue = PermissibleInput
            Call RadaPojV()
            ResultLabel.Text = "In = " & pubPJPInPoRade & " A"
            TimBar.Enabled = True
        Catch
            MsgBox("Došlo k neočekávané chybě č. " & Err.Number, MsgBoxStyle.Critical, "Chyba")
        End Try
    End Sub

    Private Sub cmdgG_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdgG.Click
        Try
            barvatlacitek()
            cmdgG.BackColor = Color.Yellow
            ResultLabel.Visible = False
            ResultLabel.Text = ""
            PowerInLabel.Visible = False
            PowerInLabel.Text = ""
            Call SetFuseFactorG()
            ' Threshold is 18 A with a 7% cut: at 18 A a factor of 0.8 becomes 0.744, while at 19
            ' A it stays 0.8.
            If 1 * AllowableCurrentLabel.Text <= 18 Then FuseFactorG = FuseFactorG * 0.93
            ' When the cmbIz text is exactly "G", PJPTeploG supplies pubPJPTeplo instead of
            ' PJPTeplo; both feed the same sum below.
            If cmbIz.Text = "G" Then
                Call PJPTeploG()
            Else
                Call PJPTeplo()
            End If
            'PermissibleInput sečíst a vypočítat
            PermissibleInput = (FuseFactorG + pubPJPTeplo) * (1 * AllowableCurrentLabel.Text)
            If PermissibleInput > (1 * AllowableCurrentLabel.Text) Then PermissibleInput = AllowableCurrentLabel.Text
            PermissibleInput = Format(Val(PermissibleInput), "0.0")
            PowerInLabel.Text = "(" & PermissibleInput & " A)"
            CurrentValue = PermissibleInput
            Call RadaPojV()
            ResultLabel.Text = "In = " & pubPJPInPoRade & " A"
            TimBar.Enabled = True
        Catch
            MsgBox("Došlo k neočekávané chybě č. " & Err.Number, MsgBoxStyle.Critical, "Chyba")
        End Try
    End Sub

    Private Sub cmdIJIT_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdIJIT.Click
        Try
            barvatlacitek()
            cmdIJIT.BackColor = Color.Yellow
            ResultLabel.Visible = False
            ResultLabel.Text = ""
            PowerInLabel.Visible = False
            PowerInLabel.Text = ""
            Call SetIjitFactor()
            Call PJPTeplo()
            'PermissibleInput sečíst a vypočítat
            PermissibleInput = (IjitFactor + pubPJPTeplo) * (1 * AllowableCurrentLabel.Text)
            If PermissibleInput > (1 * AllowableCurrentLabel.Text) Then PermissibleInput = AllowableCurrentLabel.Text
            PermissibleInput = Format(Val(PermissibleInput), "0.0")
            PowerInLabel.Text = "(" & PermissibleInput & " A)"
            CurrentValue = PermissibleInput
            ' IJIT results go through RadaIJIT rather than RadaPojV or RadaPojM.
            Call RadaIJIT()
            ResultLabel.Text = "In = " & pubPJPInPoRade & " A"
            TimBar.Enabled = True
        Catch
            MsgBox("Došlo k neočekávané chybě č. " & Err.Number, MsgBoxStyle.Critical, "Chyba")
        End Try
    End Sub

    Private Sub cmdIJITM_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdIJITM.Click
        Try
            barvatlacitek()
            cmdIJITM.BackColor = Color.Yellow
            ResultLabel.Visible = False
            ResultLabel.Text = ""
            PowerInLabel.Visible = False
            PowerInLabel.Text = ""
            Call SetIjitFactorM()
            ' Same "G" branch as the gG handler, choosing which routine sets pubPJPTeplo.
            If cmbIz.Text = "G" Then
                Call PJPTeploG()
            Else
                Call PJPTeplo()
            End If
            'PermissibleInput sečíst a vypočítat
            PermissibleInput = (IjitFactorM + pubPJPTeplo) * (1 * AllowableCurrentLabel.Text)
            If PermissibleInput > (1 * AllowableCurrentLabel.Text) Then PermissibleInput = AllowableCurrentLabel.Text
            PermissibleInput = Format(Val(PermissibleInput), "0.0")
            ' Unlike the other handlers, there is no CurrentValue/Rada step here. ResultLabel
            ' shows PermissibleInput itself with the "Ir" prefix, and PowerInLabel stays empty.
            ResultLabel.Text = "Ir = " & PermissibleInput & " A"
            TimBar.Enabled = True
        Catch
            MsgBox("Došlo k neočekávané chybě č. " & Err.Number, MsgBoxStyle.Critical, "Chyba")
        End Try
    End Sub

    ''' <summary>
    ''' Lists up to three fuse ratings built from PermissibleInput as left by the last click
    ''' handler. Each rating is a fixed multiple passed through a Rada routine. CurrentValue and
    ''' pubPJPInPoRade are overwritten for each entry, so afterwards CurrentValue holds the last
    ''' multiple, not the cable result.
    ''' </summary>
    Private Sub ShowFuseValuesA()
        On Error GoTo Chyba
        lblPPoj.Text = " "
        Dim PV2, PV32, PV100 As Object
        'gGA
        PV2 = PermissibleInput * 1.8
        ' Format returns text; the comparisons with 100 below convert it back to a number through
        ' late binding.
        PV2 = Format(PV2, "0.0")
        Dim In2GGA, PrIn2GGA
        In2GGA = "(" & PV2 & " A)"
        CurrentValue = PV2
        Call RadaPojV()
        PrIn2GGA = "Pojistka gG, gF1 - max. In = " & pubPJPInPoRade & " A"
        'gFA
        PV32 = PermissibleInput * 2.5
        PV32 = Format(PV32, "0.0")
        Dim In32GFA, PrIn32GFA
        In32GFA = "(" & PV32 & " A)"
        CurrentValue = PV32
        Call RadaPojV()
        PrIn32GFA = "Pojistka gF - max. In = " & pubPJPInPoRade & " A"
        'E27,E33
        PV100 = PermissibleInput * 3
        PV100 = Format(PV100, "0.0")
        Dim In100, PrIn100
        In100 = "(" & PV100 & " A)"
        CurrentValue = PV100
        Call RadaPojM()
        PrIn100 = "Pojistka E27, E33 - max. In = " & pubPJPInPoRade & " A"
        'Vysledek
        If PV2 < 100 Then lblPPoj.Text = PrIn2GGA & "  " & In2GGA
        If PV32 < 100 Then lblPPoj.Text = lblPPoj.Text & vbNewLine & PrIn32GFA & "  " & In32GFA
        If PV100 < 100 Then lblPPoj.Text = lblPPoj.Text & vbNewLine & PrIn100 & "  " & In100
        ' lblPPoj starts as a single space, so a length under 10 means no entry was added, and the
        ' fallback message replaces it.
        If Len(lblPPoj.Text) < 10 Then lblPPoj.Text = "Hodnoty pojistek jsou vypočteny jen pokud jejich In nepřesáhne 100 A."
        Exit Sub
Chyba:
        ' Reached through On Error for any failure above; lblPPoj keeps whatever was built before
        ' the error.
        MsgBox("Došlo k neočekávané chybě č. " & Err.Number, MsgBoxStyle.Critical, "Chyba")
    End Sub

    ''' <summary>
    ''' Same layout and 100 A rule as ShowFuseValuesA, but with the multiples 2.3, 3.2 and 3.75. A
    ''' PermissibleInput of 20 gives 46.0, 64.0 and 75.0 A, all under 100, so all three lines
    ''' appear.
    ''' </summary>
    Private Sub ShowFuseValuesB()
        On Error GoTo Chyba
        lblPPoj.Text = " "
        Dim PV2, PV32, PV100 As Object
        'IJIT
        PV2 = PermissibleInput * 2.3
        PV2 = Format(PV2, "0.0")
        Dim In2IJIT, PrIn2IJIT
        In2IJIT = "(" & PV2 & " A)"
        CurrentValue = PV2
        Call RadaPojV()
        PrIn2IJIT = "Pojistka gG - max. In = " & pubPJPInPoRade & " A"
        'IJITM
        PV32 = PermissibleInput * 3.2
        PV32 = Format(PV32, "0.0")
        Dim In32IJITM, PrIn32IJITM
        In32IJITM = "(" & PV32 & " A)"
        CurrentValue = PV32
        Call RadaPojV()
        PrIn32IJITM = "Pojistka gF - max. In = " & pubPJPInPoRade & " A"
        'E27,E33
        PV100 = PermissibleInput * 3.75
        PV100 = Format(PV100, "0.0")
        Dim In100, PrIn100
        In100 = "(" & PV100 & " A)"
        CurrentValue = PV100
        Call RadaPojM()
        PrIn100 = "Pojistka E27, E33 - max. In = " & pubPJPInPoRade & " A"
        'Vysledek
        If PV2 < 100 Then lblPPoj.Text = PrIn2IJIT & "  " & In2IJIT
        If PV32 < 100 Then lblPPoj.Text = lblPPoj.Text & vbNewLine & PrIn32IJITM & "  " & In32IJITM
        If PV100 < 100 Then lblPPoj.Text = lblPPoj.Text & vbNewLine & PrIn100 & "  " & In100
        If Len(lblPPoj.Text) < 10 Then lblPPoj.Text = "Hodnoty pojistek jsou vypočteny jen pokud jejich In nepřesáhne 100 A."
        Exit Sub
Chyba:
        MsgBox("Došlo k neočekávané chybě č. " & Err.Number, MsgBoxStyle.Critical, "Chyba")
    End Sub

    ''' <summary>
    ''' Runs once: the timer disables itself on the first tick, then restores the window and gives
    ''' it focus.
    ''' </summary>
    Private Sub TimStart_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TimStart.Tick
        TimStart.Enabled = False
        WindowState = FormWindowState.Normal
        Focus()
    End Sub

    ''' <summary>
    ''' Builds a multi-line text of every input selection and the displayed result, puts it on the
    ''' clipboard, and briefly shows imgSCHR through TimSchr.
    ''' </summary>
    Private Sub doschranky()
        Try
            Clipboard.Clear()
            Dim MOPOR, Pistky As String
            Dim ConsString As String = ""
            Dim UspText As String = ""
            ' The arrangement text is matched exactly, including the " - V" variants. Any other
            ' value leaves UspText empty, so only the raw combo text is copied.
            If ArrangementCombo.Text = "1" Then
                UspText = " (svazek ve vzduchu, na povrchu, zapuštěný nebo uzavřený)"
            End If
            If ArrangementCombo.Text = "2" Then
                UspText = " (jednoduchá vrstva na stěně, podlaze nebo na neperforované lávce - kabely seskupené těsně u sebe)"
            End If
            If ArrangementCombo.Text = "3" Then
                UspText = " (jednoduchá vrstva upevněná přímo pod dřevěným stropem - kabely seskupené těsně u sebe)"
            End If
            If ArrangementCombo.Text = "4" Then
                UspText = " (jednoduchá vrstva na perforované vodorovné nebo svislé lávce - kabely seskupené těsně u sebe)"
            End If
            If ArrangementCombo.Text = "5" Then
                UspText = " (jednoduchá vrstva na kabelových žebřících nebo distančních příchytkách - kabely seskupené těsně u sebe)"
            End If
            If ArrangementCombo.Text = "2 - V" Then
                UspText = " (jednoduchá vrstva na stěně, podlaze nebo na neperforované lávce - kabely seskupené volně)"
            End If
            If ArrangementCombo.Text = "3 - V" Then
                UspText = " (jednoduchá vrstva upevněná přímo pod dřevěným stropem - kabely seskupené volně)"
            End If
            If ArrangementCombo.Text = "4 - V" Then
                UspText = " (jednoduchá vrstva na perforované vodorovné nebo svislé lávce - kabely seskupené volně)"
            End If
            If ArrangementCombo.Text = "5 - V" Then
                UspText = " (jednoduchá vrstva na kabelových žebřících nebo distančních příchytkách - kabely seskupené volně)"
            End If
            ' The device name comes from whichever button is yellow. If several were yellow, the
            ' later checks win, but barvatlacitek normally leaves only one.
            If cmdIJIT.BackColor = Color.Yellow Then ConsString = "Instalační jistič"
            If cmdIJITM.BackColor = Color.Yellow Then ConsString = "Motorový spouštěč"
            If cmdVykon.BackColor = Color.Yellow Then ConsString = "Výkonový jistič"
            If cmdgG.BackColor = Color.Yellow Then ConsString = "Pojistka gG"
            If cmdgF.BackColor = Color.Yellow Then ConsString = "Pojistka gF"
            If cmdgF1.BackColor = Color.Yellow Then ConsString = "Pojistka gF1"
            If cmdE2733.BackColor = Color.Yellow Then ConsString = "Pojistka E27, E33"
            ConsString = ConsString & "          " & ResultLabel.Text & "         " & PowerInLabel.Text
            ' A hidden ResultLabel means no result is on display, so the whole device line is
            ' dropped.
            If ResultLabel.Visible = False Then ConsString = ""
            ' The cmbModpor line is added only while that combo is enabled; otherwise MOPOR is
            ' empty and nothing is inserted after the installation method.
            If cmbModpor.Enabled = True Then
                MOPOR = vbNewLine & "Měrný tepelný odpor půdy: " & cmbModpor.Text & " K.m/W"
            Else
                MOPOR = ""
            End If
            Pistky = "Uložení: " & InstallMethodCombo.Text & MOPOR & vbNewLine & _
                "Materiál jader: " & cmbMat.Text & vbNewLine & _
                "Izolace pláště: " & cmbIz.Text & vbNewLine & _
                "Počet zatížených vodičů: " & cmbPZV.Text & vbNewLine & _
                "Průřez vodičů: " & CrossSectionCombo.Text & " mm2" & vbNewLine & _
                "Teplota okolí: " & cmbTO.Text & " °C" & vbNewLine & _
                "Uspořádání: " & ArrangementCombo.Text & UspText & vbNewLine & _
                "Počet seskupených kabelů: " & cmbPoč.Text & vbNewLine & vbNewLine & _
                "Dovolený proud: " & AllowableCurrentLabel.Text & " A" & vbNewLine & vbNewLine & ConsString & vbNewLine & _
                vbNewLine
            ' Cleared again just before setting, so the clipboard holds only this text. The catch
            ' block also clears it, so a failed copy leaves nothing stale.
            Clipboard.Clear()
            Clipboard.SetText(Pistky)
            ' TimSchr hides imgSCHR again on its first tick.
            TimSchr.Enabled = True
            imgSCHR.Visible = True
        Catch
            Clipboard.Clear()
            MsgBox(Err.Description, MsgBoxStyle.Exclamation, "Chyba")
        End Try
    End Sub

    ''' <summary>
    ''' Runs once: stops itself and hides the indicator that doschranky showed.
    ''' </summary>
    Private Sub TimSchr_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TimSchr.Tick
        TimSchr.Enabled = False
        imgSCHR.Visible = False
    End Sub

    Private Sub CableCurrentForm_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Call overKEY()
    End Sub

    Private Sub mnuLicence_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuLicence.Click
        Call Licence()
    End Sub
End Class
