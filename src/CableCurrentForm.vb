' Lets the user choose a cable's installation method, conductor material, insulation, loaded
' conductors, cross-section, ambient temperature, soil resistivity, arrangement and number of
' grouped circuits, and recalculates whenever any of these selections changes. Six of the
' SelectedIndexChanged handlers first store a numeric code for the choice in a companion text box.
' Every SelectedIndexChanged handler then calls Vypocti, which runs kontrola to correct
' incompatible choices, shows or hides the warning icon, and starts TimVyp. The TimVyp tick calls
' the VypoctiA to VypoctiE routine that matches the method, then calls doschranky, while TimBar
' advances Bar and shows the result labels once it fills. Menu items and images show reference
' tables in Czech message boxes or open documents through Process.Start.
Partial Public Class CableCurrentForm
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Opens the same document as imgUloz_Click, so the two paths must be changed together.
    ''' </summary>
    Private Sub mnuUloz_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuUloz.Click
        Process.Start("c:\MIBEVEL\TORLALIX\JK\ulozeni.pdf")
    End Sub

    Private Sub mnuPrumer_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuPrumer.Click
        ' Each diameter is that of a round solid conductor, d = 2·√(A/π). For 1,5 mm2 that is
        ' 2·√(1.5/3.1416) ≈ 1.38 mm, and for 95 mm2 it is ≈ 11.0 mm.
        MsgBox("Průřez 1,5 mm2 = 1,38 mm v průměru" & vbNewLine & _
               "Průřez 2,5 mm2 = 1,78 mm v průměru" & vbNewLine & _
               "Průřez 4 mm2 = 2,26 mm v průměru" & vbNewLine & _
               "Průřez 6 mm2 = 2,76 mm v průměru" & vbNewLine & _
               "Průřez 10 mm2 = 3,57 mm v průměru" & vbNewLine & _
               "Průřez 16 mm2 = 4,5 mm v průměru" & vbNewLine & _
               "Průřez 25 mm2 = 5,64 mm v průměru" & vbNewLine & _
               "Průřez 35 mm2 = 6,68 mm v průměru" & vbNewLine & _
               "Průřez 50 mm2 = 7,98 mm v průměru" & vbNewLine & _
               "Průřez 70 mm2 = 9,44 mm v průměru" & vbNewLine & _
               "Průřez 95 mm2 = 11 mm v průměru" & vbNewLine & _
               "Průřez 120 mm2 = 12,36 mm v průměru" & vbNewLine & _
               "Průřez 150 mm2 = 13,82 mm v průměru" & vbNewLine & _
                "Průřez 185 mm2 = 15,34 mm v průměru" & vbNewLine & _
               "Průřez 240 mm2 = 17,48 mm v průměru" & vbNewLine & _
               "Průřez 300 mm2 = 19,54 mm v průměru", vbInformation, "Průřez - průměr")
    End Sub

    Private Sub mnuUsporadani_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuUsporadani.Click
        ' The arrangements listed for each method match what kontrola accepts: only 1 for A, B and
        ' D, then 1, 2 and 3 for C, and 1, 4 and 5 for E.
        MsgBox("1 - Svazek ve vzduchu, na povrchu, zapuštěný nebo uzavřený (uložení A, B, C, D, E)" & vbNewLine & _
        vbNewLine & _
        "2 - Jednoduchá vrstva na stěně, podlaze nebo na neperforované lávce (uložení C)" & vbNewLine & _
        vbNewLine & _
        "3 - Jednoduchá vrstva upevněná přímo pod dřevěným stropem (uložení C)" & vbNewLine & _
        vbNewLine & _
        "4 - Jednoduchá vrstva na perforované vodorovné nebo svislé lávce (uložení E)" & vbNewLine & _
        vbNewLine & _
        "5 - Jednoduchá vrstva na kabelových žebřících nebo distančních příchytkách (uložení E)" & vbNewLine & _
        vbNewLine & _
        "Písmeno V za číslem znamená kabely seskupené VOLNĚ - mezera mezi kabely je alespoň jako průměr kabelu." & vbNewLine & _
        vbNewLine & _
        "Je-li vodorovný odstup mezi kabely větší než 2krát jejich vnější průměr, lze považovat kabely za nesekupené. Do počtu obvodů zadejte 1." & vbNewLine & _
        vbNewLine & _
        "ČSN 33 2000-5-523 (z r. 2003) čl. 523.4:" & vbNewLine & _
        "Jestliže se v důsledku známých provozních podmínek předpokládá, že kabel nepovede větší proud než 30 % proudu, který by odpovídal jeho maximálnímu zatížení v seskupení, není nutné s tímto kabelem pro účel určení redukčního součinitele seskupení počítat.", vbInformation, "Uspořádání seskupených kabelů")
    End Sub

    Private Sub mnuCSN_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuCSN.Click
        Process.Start("c:\MIBEVEL\TORLALIX\JK\infoZcsn52.pdf")
    End Sub

    Private Sub mnuZavri_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuZavri.Click
        Close()
    End Sub

    Private Sub InstallMethodCombo_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles InstallMethodCombo.KeyUp
        ' Releasing any key discards the typed text and restores A2 with its code 2, so this combo
        ' cannot be filled in by typing. The pair has to agree with the position mapping in the
        ' SelectedIndexChanged handler.
        InstallMethodCombo.Text = "A2"
        txtUloz.Text = "2"
    End Sub

    Private Sub InstallMethodCombo_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles InstallMethodCombo.SelectedIndexChanged
        ' The code is the 1-based position of the selected item, so D gives 6 and E gives 7, which
        ' are the values Vypocti and kontrola test. The Integer is converted implicitly to text,
        ' and with no selection (index -1) the code becomes "0".
        txtUloz.Text = InstallMethodCombo.SelectedIndex + 1
        Vypocti()
        ' cmbModpor can be changed only while method D is selected. For every other method it is
        ' disabled and keeps its last value.
        If InstallMethodCombo.Text = "D" Then
            cmbModpor.Enabled = True
        Else
            cmbModpor.Enabled = False
        End If
    End Sub

    Private Sub cmbMat_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles cmbMat.KeyUp
        ' Like the other KeyUp handlers, this resets the text and the code together: copper pairs
        ' with code 1.
        cmbMat.Text = "měď"
        txtMat.Text = "1"
    End Sub

    Private Sub cmbMat_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbMat.SelectedIndexChanged
        txtMat.Text = cmbMat.SelectedIndex + 1
        Vypocti()
    End Sub


    Private Sub cmbIz_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles cmbIz.KeyUp
        cmbIz.Text = "PVC"
        txtIz.Text = "1"
    End Sub

    Private Sub cmbIz_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbIz.SelectedIndexChanged
        ' The mapping goes by text, not position, so XLPE and EPR share code 2. Text outside these
        ' four values leaves the previous code in txtIz.
        If cmbIz.Text = "PVC" Then
            txtIz.Text = "1"
        ElseIf cmbIz.Text = "XLPE" Then
            txtIz.Text = "2"
        ElseIf cmbIz.Text = "EPR" Then
            txtIz.Text = "2"
        ElseIf cmbIz.Text = "G" Then
            txtIz.Text = "3"
        End If

        Vypocti()
    End Sub

    Private Sub cmbPZV_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles cmbPZV.KeyUp
        ' The text and the code differ here: the first entry, "2" loaded conductors, has code 1.
        cmbPZV.Text = "2"
        txtPZV.Text = "1"
    End Sub

    Private Sub cmbPZV_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbPZV.SelectedIndexChanged
        ' Vypocti tests cmbPZV.Text ("2"), not this code.
        txtPZV.Text = cmbPZV.SelectedIndex + 1

        Vypocti()
    End Sub

    Private Sub CrossSectionCombo_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles CrossSectionCombo.KeyUp
        ' Uses a decimal comma, and the first entry pairs with code 1.
        CrossSectionCombo.Text = "1,5"
        txtPR.Text = "1"
    End Sub

    Private Sub CrossSectionCombo_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CrossSectionCombo.SelectedIndexChanged
        ' Vypocti's thresholds compare this position code, not the mm2 value.
        txtPR.Text = CrossSectionCombo.SelectedIndex + 1

        Vypocti()
    End Sub

    Private Sub cmbTO_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles cmbTO.KeyUp
        ' Pairs "30" with code 5, so 30 is the fifth entry. Vypocti reads the temperature from
        ' cmbTO.Text, not from this code.
        cmbTO.Text = "30"
        txtTO.Text = "5"
    End Sub

    Private Sub cmbTO_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbTO.SelectedIndexChanged
        txtTO.Text = cmbTO.SelectedIndex + 1

        Vypocti()
    End Sub

    Private Sub cmbModpor_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles cmbModpor.KeyUp
        ' No code box is kept for this combo, so its text is the only value.
        cmbModpor.Text = "0,7"
    End Sub

    Private Sub cmbModpor_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbModpor.SelectedIndexChanged
        Vypocti()
    End Sub

    Private Sub ArrangementCombo_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles ArrangementCombo.KeyUp
        ArrangementCombo.Text = "1"
    End Sub

    Private Sub ArrangementCombo_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ArrangementCombo.SelectedIndexChanged
        Vypocti()
    End Sub

    Private Sub cmbPoč_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles cmbPoč.KeyUp
        cmbPoč.Text = "1"
    End Sub

    Private Sub cmbPoč_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbPoč.SelectedIndexChanged
        Vypocti()
    End Sub

    ''' <summary>
    ''' Resets the result display, re-evaluates the warning rules, and only arms TimVyp. The
    ''' calculation itself runs later, on the tick.
    ''' </summary>
    Private Sub Vypocti()
        ' Corrections happen before the rules below, so the warnings judge the corrected
        ' selection.
        kontrola()
        ' A conversion error, such as non-numeric text in txtPR, cmbTO or txtUloz, falls into the
        ' empty Catch. The remaining rules and the start of TimVyp are then skipped, and the
        ' results stay hidden.
        Try
            ' The labels stay hidden until TimBar_Tick shows them again.
            ResultLabel.Visible = False
            ResultLabel.Text = ""
            PowerInLabel.Visible = False
            ' The icon is hidden first and shown again if any rule below matches, so the rules act
            ' as a logical OR. They must stay identical to the ones in imgNamitka_Click.
            imgNamitka.Visible = False

            ' Multiplying by 1 forces the text to a number. With position codes, 5.5 means the
            ' sixth cross-section entry or later. And, unlike AndAlso, evaluates every operand, so
            ' a conversion failure throws even when another condition is false.
            If 1 * txtPR.Text > 5.5 And cmbPZV.Text = "2" And cmbMat.Text = "měď" Then '- výstraha, když je průřez větší než 10 mm2, 2 zatížené vodiče, materiál je měď
                imgNamitka.Visible = True
            End If
            If 1 * txtPR.Text > 6.5 And cmbPZV.Text = "2" And cmbMat.Text = "hliník" Then '- výstraha, když je průřez větší než 16 mm2, 2 zatížené vodiče, materiál je hliník
                imgNamitka.Visible = True
            End If
            ' Below 1.8 only code 1, the first cross-section entry, triggers this rule.
            If 1 * txtPR.Text < 1.8 And cmbMat.Text = "hliník" Then '- výstraha, když je průřez menší než 2,5 mm2, materiál je hliník
                imgNamitka.Visible = True
            End If
            ' Code 6 is method D, whose base temperature is 20 rather than 30. For D, the two
            ' rules below flag anything other than exactly 20; for example, "25" with code 6
            ' matches the last rule.
            If 1 * cmbTO.Text < 30 And txtUloz.Text <> 6 Then '- výstraha, když je teplota okolí menší než základní (A1, A2, B1, B2, C, E) - základní teplota okolního vzduchu 30°C
                imgNamitka.Visible = True
            End If
            If 1 * cmbTO.Text < 20 And txtUloz.Text = 6 Then '- výstraha, když je teplota okolí menší než základní (D) - základní teplota země 20°C
                imgNamitka.Visible = True
            End If
            If 1 * cmbTO.Text > 20 And txtUloz.Text = 6 Then '- výstraha, když je teplota okolí větší než základní (D) - základní teplota země 20°C
                imgNamitka.Visible = True
            End If

            ' Several Vypocti calls made before the tick collapse into a single calculation.
            TimVyp.Enabled = True
        Catch
        End Try
    End Sub

    ''' <summary>
    ''' Because of the If/ElseIf chain, each call corrects at most one conflict. For example, G
    ''' insulation with method C and aluminium first switches the method to E, and aluminium stays
    ''' until a later call.
    ''' </summary>
    Private Sub kontrola()
        If cmbIz.Text = "G" And InstallMethodCombo.Text <> "E" Then
            MsgBox("Pokud zvolíte izolaci pláště G (gumu), pak lze zvolit jen uložení E a materiál jádra měď.", vbExclamation, "Porzor")
            ' The combo text and its code are set together. Code 7 is E and matches the position
            ' used by InstallMethodCombo_SelectedIndexChanged.
            InstallMethodCombo.Text = "E"
            txtUloz.Text = "7"
        ElseIf cmbIz.Text = "G" And cmbMat.Text <> "měď" Then
            MsgBox("Pokud zvolíte izolaci pláště G (gumu), pak lze zvolit jen uložení E a materiál jádra měď.", vbExclamation, "Porzor")
            cmbMat.Text = "měď"
            txtMat.Text = "1"
        ElseIf InstallMethodCombo.Text = "D" And Val(cmbPoč.Text) > 6 Then '- Při uložení D lze zadat max 6 kabelů, jinak na to nejsou tabulky
            MsgBox("Pokud zvolíte uložení D, pak nelze zadat více než 6 seskupených kabelů.", vbExclamation, "Porzor")
            cmbPoč.Text = "6"
        Else
            ' The A check is skipped when the arrangement is empty. The B, C, E and D checks below
            ' compare the empty text with "1" and therefore flag it.
            If Len(ArrangementCombo.Text) > 0 Then
                'Způsoby uložení A1 a A2 mají pro uspořádání 1
                If (InstallMethodCombo.Text = "A1" Or InstallMethodCombo.Text = "A2") And ArrangementCombo.Text <> "1" Then
                    MsgBox("Pokud zvolíte uložení A, pak lze zadat jen uspořádání 1.", vbExclamation, "Porzor")
                    ArrangementCombo.Text = "1"
                    ' Leaving here also skips the button toggling at the end, as every other
                    ' correction branch does.
                    Exit Sub
                End If
            End If
            'Způsobu uložení B1 a B2 mají pro uspořádání 1
            If (InstallMethodCombo.Text = "B1" Or InstallMethodCombo.Text = "B2") And ArrangementCombo.Text <> "1" Then
                MsgBox("Pokud zvolíte uložení B, pak lze zadat jen uspořádání 1.", vbExclamation, "Porzor")
                ArrangementCombo.Text = "1"
                'Způsob uložení C má k dispozici uspořádání 1, 2, 2-V, 3, 3-V
            ElseIf InstallMethodCombo.Text = "C" And ArrangementCombo.Text <> "1" And ArrangementCombo.Text <> "2" And ArrangementCombo.Text <> "2 - V" And ArrangementCombo.Text <> "3" And ArrangementCombo.Text <> "3 - V" Then
                MsgBox("Pokud zvolíte uložení C, pak lze zadat jen uspořádání 1 nebo 2 nebo 3.", vbExclamation, "Porzor")
                ArrangementCombo.Text = "1"
                'Způsob uložení E má k dispozici uspořádání 1, 4, 4-V, 5, 5-V)
            ElseIf InstallMethodCombo.Text = "E" And ArrangementCombo.Text <> "1" And ArrangementCombo.Text <> "4" And ArrangementCombo.Text <> "4 - V" And ArrangementCombo.Text <> "5" And ArrangementCombo.Text <> "5 - V" Then
                MsgBox("Pokud zvolíte uložení E, pak lze zadat jen uspořádání 1 nebo 4 nebo 5.", vbExclamation, "Porzor")
                ArrangementCombo.Text = "1"
                'Způsob uložení D je jen v uspořádání 1
            ElseIf InstallMethodCombo.Text = "D" And ArrangementCombo.Text <> "1" Then
                MsgBox("Pokud zvolíte uložení D, pak lze zadat jen uspořádání 1.", vbExclamation, "Porzor")
                ArrangementCombo.Text = "1"
            ElseIf cmbIz.Text = "XLPE" Or cmbIz.Text = "EPR" Then
                cmdgG.Enabled = False
                cmdgF1.Enabled = False
                cmdgF.Enabled = False
                cmdE2733.Enabled = False
                cmdIJIT.Enabled = False
                cmdIJITM.Enabled = False
                cmdVykon.Enabled = False
            Else
                cmdgG.Enabled = True
                cmdgF1.Enabled = True
                cmdgF.Enabled = True
                cmdE2733.Enabled = True
                cmdIJIT.Enabled = True
                cmdIJITM.Enabled = True
                cmdVykon.Enabled = True
            End If
        End If

    End Sub

    Private Sub imgUloz_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles imgUloz.Click
        Process.Start("c:\MIBEVEL\TORLALIX\JK\ulozeni.pdf")
    End Sub

    Private Sub imgIz_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles imgIz.Click
        ' The checks are separate Ifs on the text. XLPE and EPR share one message, and any other
        ' text shows nothing.
        If cmbIz.Text = "PVC" Then
            MsgBox("Kabely s izolací PVC:" & vbNewLine & vbNewLine & _
                    "CYKY, 1-CYKY, AYKY, 1-AYKY" & vbNewLine & vbNewLine & _
                    "Šnůry s izolací PVC:" & vbNewLine & vbNewLine & _
                    "CYSY" & vbNewLine & vbNewLine & _
                    "Základní teplota okolního vzduchu: 30 °C" & vbNewLine & _
                    "Nejvyšší dovolená provozní teplota: 70 °C" & vbNewLine & _
                    "Nejvyšší dovolená teplota při přetížení: 120 °C", vbInformation, "PVC")
        End If
        If cmbIz.Text = "XLPE" Or cmbIz.Text = "EPR" Then
            MsgBox("Kabely s izolací XLPE (zesíťovaný polyetylén)" & vbNewLine & vbNewLine & _
                    "Kabely s izolací EPR (etylenpropylenová pryž)" & vbNewLine & vbNewLine & _
                    "Základní teplota okolního vzduchu: 30 °C" & vbNewLine & _
                    "Nejvyšší dovolená provozní teplota: 90 °C" & vbNewLine & _
                    "Nejvyšší dovolená teplota při přetížení: 120 (130) °C", vbInformation, "XLPE, EPR")
        End If
        If cmbIz.Text = "G" Then
            MsgBox("Kabely s izolací G (guma, pryž, kaučuk):" & vbNewLine & vbNewLine & _
                    "CGGU, CGAZ, CGEU, CGBG, CGNU, CGDU" & vbNewLine & vbNewLine & _
                    "Šňůry s izolací G (guma, pryž, kaučuk):" & vbNewLine & vbNewLine & _
                    "CGLG, CGSG, CGSU, CGTG, CGTU" & vbNewLine & vbNewLine & _
                    "Základní teplota okolního vzduchu: 30 °C" & vbNewLine & _
                    "Nejvyšší dovolená provozní teplota: 60 °C" & vbNewLine & _
                    "Nejvyšší dovolená teplota při přetížení: 120 °C", vbInformation, "G")
        End If
    End Sub

    Private Sub imgZem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles imgZem.Click
        ' The listed values are the soil resistivity choices; cmbModpor_KeyUp restores the 0,7
        ' entry.
        MsgBox("0,7 - vlhká půda, běžná půda v ČR" & vbNewLine & _
        "1 - mírně zvlhlá půda" & vbNewLine & _
        "2 - suchá půda, řídké deště" & vbNewLine & _
        "2,5 - suchá půda, velmi řídké deště", vbInformation, "Měrný tepelný odpor")
    End Sub

    ''' <summary>
    ''' This text is repeated in mnuUsporadani_Click, so both copies must be kept in sync.
    ''' </summary>
    Private Sub imgUSP_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles imgUSP.Click
        MsgBox("1 - Svazek ve vzduchu, na povrchu, zapuštěný nebo uzavřený (uložení A, B, C, D, E)" & vbNewLine & _
         vbNewLine & _
         "2 - Jednoduchá vrstva na stěně, podlaze nebo na neperforované lávce (uložení C)" & vbNewLine & _
         vbNewLine & _
         "3 - Jednoduchá vrstva upevněná přímo pod dřevěným stropem (uložení C)" & vbNewLine & _
         vbNewLine & _
         "4 - Jednoduchá vrstva na perforované vodorovné nebo svislé lávce (uložení E)" & vbNewLine & _
         vbNewLine & _
         "5 - Jednoduchá vrstva na kabelových žebřících nebo distančních příchytkách (uložení E)" & vbNewLine & _
         vbNewLine & _
         "Písmeno V za číslem znamená kabely seskupené VOLNĚ - mezera mezi kabely je alespoň jako průměr kabelu." & vbNewLine & _
         vbNewLine & _
         "Je-li vodorovný odstup mezi kabely větší než 2krát jejich vnější průměr, lze považovat kabely za nesekupené. Do počtu obvodů zadejte 1." & vbNewLine & _
         vbNewLine & _
         "ČSN 33 2000-5-523 (z r. 2003) čl. 523.4:" & vbNewLine & _
         "Jestliže se v důsledku známých provozních podmínek předpokládá, že kabel nepovede větší proud než 30 % proudu, který by odpovídal jeho maximálnímu zatížení v seskupení, není nutné s tímto kabelem pro účel určení redukčního součinitele seskupení počítat.", vbInformation, "Uspořádání seskupených kabelů")
    End Sub

    ''' <summary>
    ''' Each rule that matches shows its own box, so several may appear one after another. The icon
    ''' is visible only when Vypocti found at least one match.
    ''' </summary>
    Private Sub imgNamitka_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles imgNamitka.Click

        If 1 * txtPR.Text > 5.5 And cmbPZV.Text = "2" And cmbMat.Text = "měď" Then
            MsgBox("Průřez nad 10 mm2 mědi a jen dva zatížené vodiče." & vbNewLine & _
                   "Výpočet nebude přesný.", MsgBoxStyle.Exclamation, "POZOR!")
        End If
        If 1 * txtPR.Text > 6.5 And cmbPZV.Text = "2" And cmbMat.Text = "hliník" Then
            MsgBox("Průřez nad 16 mm2 hliníku a jen dva zatížené vodiče." & vbNewLine & _
                   "Výpočet nebude přesný.", MsgBoxStyle.Exclamation, "POZOR!")
        End If

        If 1 * txtPR.Text < 1.8 And cmbMat.Text = "hliník" Then
            MsgBox("Hliník menší než 2,5 mm2.", MsgBoxStyle.Exclamation, "POZOR!")
        End If
        If 1 * cmbTO.Text < 30 And txtUloz.Text <> 6 Then
            MsgBox("Teplota okolí je pod základní hodnotou.", MsgBoxStyle.Exclamation, "POZOR!")
        End If
        If 1 * cmbTO.Text < 20 And txtUloz.Text = 6 Then
            MsgBox("Teplota země je pod základní hodnotou.", MsgBoxStyle.Exclamation, "POZOR!")
        End If
        If 1 * cmbTO.Text > 20 And txtUloz.Text = 6 Then
            MsgBox("Teplota země je nad základní hodnotou.", MsgBoxStyle.Exclamation, "POZOR!")
        End If
    End Sub

    Private Sub TimVyp_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TimVyp.Tick
        ' The timer disables itself first, so each time Vypocti arms it produces exactly one run.
        TimVyp.Enabled = False

        ' A1 and A2 share one routine, as do B1 and B2. Text outside the seven methods runs none
        ' of them, but doschranky is still called.
        If InstallMethodCombo.Text = "A1" Then VypoctiA()
        If InstallMethodCombo.Text = "A2" Then VypoctiA()
        If InstallMethodCombo.Text = "B1" Then VypoctiB()
        If InstallMethodCombo.Text = "B2" Then VypoctiB()
        If InstallMethodCombo.Text = "C" Then VypoctiC()
        If InstallMethodCombo.Text = "D" Then VypoctiD()
        If InstallMethodCombo.Text = "E" Then VypoctiE()

        doschranky()
    End Sub

    Private Sub TimBar_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TimBar.Tick
        ' Starting from 0, fifty ticks reach 100. The test is exact equality.
        Bar.Value = Bar.Value + 2

        If Bar.Value = 100 Then
            Bar.Value = 0
            TimBar.Enabled = False
            ' Shows the labels hidden by Vypocti, then calls doschranky again after the call
            ' already made in TimVyp_Tick.
            ResultLabel.Visible = True
            PowerInLabel.Visible = True
            doschranky()
        End If
    End Sub

End Class
