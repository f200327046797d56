Imports CableRating

''' <summary>
''' Tests that drive the shared default form through Pomoc. Most tests first call Vychozi so that
''' each one starts from the same combo values, whatever the test before it left behind.
''' </summary>
Public Class FormJobTests
    <Fact>
    Public Sub RubberInsulationAllowsOnlyMethodEAndCopper()
        Vychozi()
        ' Vyber returns the captions of the message boxes that appeared. Choosing "G" shows a
        ' single "Porzor" box and forces method E, with the hidden field set to "7".
        Assert.Equal({"Porzor"}, Vyber(F.cmbIz, "G"))
        Assert.Equal("E", F.InstallMethodCombo.Text)
        Assert.Equal("7", F.txtUloz.Text)
        ' With "G" insulation still selected, aluminium is rejected with a box, and both the combo
        ' and txtMat go back to copper.
        Assert.Equal({"Porzor"}, Vyber(F.cmbMat, "hliník"))
        Assert.Equal("měď", F.cmbMat.Text)
        Assert.Equal("1", F.txtMat.Text)
    End Sub

    <Fact>
    Public Sub XlpeDisablesTheDeviceButtons()
        Vychozi()
        Dim tlacitka As Button() = {F.cmdgG, F.cmdgF1, F.cmdgF, F.cmdE2733, F.cmdIJIT, F.cmdIJITM, F.cmdVykon}
        Vyber(F.cmbIz, "XLPE")
        Assert.All(tlacitka, Sub(b) Assert.False(b.Enabled))
        Vyber(F.cmbIz, "PVC")
        Assert.All(tlacitka, Sub(b) Assert.True(b.Enabled))
    End Sub

    <Fact>
    Public Sub ArrangementThatTheMethodDoesNotAllowIsResetToOne()
        ' Each pair is an installation method and an arrangement it rejects. The form shows one
        ' box and puts the arrangement back to "1".
        For Each pripad In {({"A2", "2"}), ({"B1", "3"}), ({"C", "4"}), ({"E", "2"}), ({"D", "5"})}
            Vychozi()
            Vyber(F.InstallMethodCombo, pripad(0))
            Assert.Equal({"Porzor"}, Vyber(F.ArrangementCombo, pripad(1)))
            Assert.Equal("1", F.ArrangementCombo.Text)
        Next
        Vychozi()
        ' Both choices are made in one call, in order. Method C accepts "2 - V", so no box appears
        ' and the choice stays.
        Assert.Empty(Vyber(F.InstallMethodCombo, "C", F.ArrangementCombo, "2 - V"))
        Assert.Equal("2 - V", F.ArrangementCombo.Text)
    End Sub

    <Fact>
    Public Sub MethodDTakesAtMostSixCables()
        Vychozi()
        Vyber(F.InstallMethodCombo, "D")
        ' Under method D, a count of 9 is clamped to 6 and a box is shown.
        Assert.Equal({"Porzor"}, Vyber(F.cmbPoč, "9"))
        Assert.Equal("6", F.cmbPoč.Text)
    End Sub

    <Fact>
    Public Sub WarningIconListsEachMatchingRule()
        Vychozi()
        Vyber(F.CrossSectionCombo, "25")
        ' At 25 mm² one rule matches. Lowering the ambient temperature to 25 adds a second rule,
        ' and clicking the icon then shows one box per match.
        Assert.Equal({"POZOR!"}, Okna(Sub() Klikni(F.imgNamitka)))
        Vyber(F.cmbTO, "25")
        Assert.Equal({"POZOR!", "POZOR!"}, Okna(Sub() Klikni(F.imgNamitka)))
    End Sub

    ' 10 mm² copper PVC in A2 allows 43 A; each device adds its factor to the temperature term
    ' (0 at 30 °C), multiplies by 43 and picks the rating from its series.
    <Theory>
    <InlineData("cmdgG", False, "In = 35 A", "(34,0 A)")>
    <InlineData("cmdgF", False, "In = 35 A", "(37,8 A)")>
    <InlineData("cmdgF1", False, "In = 40 A", "(38,3 A)")>
    <InlineData("cmdE2733", True, "In = 35 A", "(39,6 A)")>
    <InlineData("cmdE2733", False, "In = 35 A", "(38,7 A)")>
    <InlineData("cmdIJIT", False, "In = 40 A", "(39,6 A)")>
    <InlineData("cmdIJITM", False, "Ir = 43,0 A", "")>
    <InlineData("cmdVykon", False, "Ir = 38,7 A", "")>
    Public Sub DeviceButtonRatesTheProtection(tlacitko As String, normalni As Boolean, vysledek As String, proud As String)
        Vychozi()
        Vyber(F.CrossSectionCombo, "10")
        Assert.Equal("43", F.AllowableCurrentLabel.Text)
        ' For E27/E33 a "Dotaz" box appears. With normalni it is answered Yes, giving 39,6 A. When
        ' it is closed instead, the result is 38,7 A.
        Dim titulky = Okna(Sub() Klikni(F.Controls(tlacitko)), normalni)
        Assert.Equal(vysledek, F.ResultLabel.Text)
        Assert.Equal(proud, F.PowerInLabel.Text)
        Assert.Equal(If(tlacitko = "cmdE2733", {"Dotaz"}, {}), titulky)
    End Sub

    ' At 1,5 mm² (14 A) gG, gF1 and E27/E33 cut their factor to 93 %, 91 % and 90 %.
    <Fact>
    Public Sub SmallCurrentsCutTheFuseFactor()
        Vychozi()
        Assert.Equal("14", F.AllowableCurrentLabel.Text)
        Dim proudy As New List(Of String)
        For Each tlacitko As Button In {F.cmdgG, F.cmdgF1, F.cmdE2733}
            ' Yes is passed so that the E27/E33 question is answered the same way every time.
            Okna(Sub() Klikni(tlacitko), True)
            proudy.Add(F.PowerInLabel.Text)
        Next
        Assert.Equal({"(10,3 A)", "(11,3 A)", "(11,6 A)"}, proudy)
    End Sub

    <Fact>
    Public Sub SummaryGoesToTheClipboard()
        Vychozi()
        Vyber(F.InstallMethodCombo, "D", F.CrossSectionCombo, "4")
        ' Selecting D and 4 mm² is enough for the form to have copied the summary by the time
        ' Vyber returns.
        Dim text = Clipboard.GetText()
        Assert.Contains("Uložení: D" & vbNewLine & "Měrný tepelný odpor půdy: 0,7 K.m/W", text)
        Assert.Contains("Průřez vodičů: 4 mm2", text)
        Assert.Contains("Dovolený proud: 52 A", text)          ' 17.6 × 4^0.551 × 0.89 × 1.56
    End Sub

    <Fact>
    Public Sub HelpTextsAnswerTheirMenusAndIcons()
        Vychozi()
        ' Each click adds one caption, in click order. The arrangement menu and its icon open the
        ' same text.
        Assert.Equal({"Průřez - průměr", "Uspořádání seskupených kabelů", "Uspořádání seskupených kabelů", "PVC", "Měrný tepelný odpor"},
                     Okna(Sub()
                              Klikni(F.mnuPrumer)
                              Klikni(F.mnuUsporadani)
                              Klikni(F.imgUSP)
                              Klikni(F.imgIz)
                              Klikni(F.imgZem)
                          End Sub))
        ' After EPR is chosen, the insulation icon shows the shared XLPE/EPR text instead of PVC.
        Vyber(F.cmbIz, "EPR")
        Assert.Equal({"XLPE, EPR"}, Okna(Sub() Klikni(F.imgIz)))
    End Sub

    <Fact>
    Public Sub TypedKeyResetsTheComboToItsDefault()
        Vychozi()
        Vyber(F.CrossSectionCombo, "6")
        ' OnKeyUp is protected, so it is raised through reflection. Typing a key resets the combo
        ' to "1,5" and txtPR to "1".
        Okna(Sub() GetType(Control).GetMethod("OnKeyUp", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(F.CrossSectionCombo, {New KeyEventArgs(Keys.D7)}))
        Assert.Equal("1,5", F.CrossSectionCombo.Text)
        Assert.Equal("1", F.txtPR.Text)
    End Sub

    <Fact>
    Public Sub MenuShowsTheLicenceOwnerAndCloses()
        Assert.Equal({"Vlastník licence"}, Okna(Sub() Klikni(F.mnuLicence)))
        Dim formular As New CableCurrentForm()
        ' A separate instance is closed here so that the shared form F stays usable for the other
        ' tests.
        Okna(Sub() Klikni(formular.mnuZavri))
        Assert.True(formular.IsDisposed)
    End Sub

    <Fact>
    Public Sub FileExTellsWhetherAFileExists()
        ' GetTempFileName creates an empty file, so FileEx reports 1. After the file is deleted,
        ' it reports 0.
        Dim soubor = IO.Path.GetTempFileName()
        Assert.Equal(1, LicenceCheck.FileEx(soubor))
        IO.File.Delete(soubor)
        Assert.Equal(0, LicenceCheck.FileEx(soubor))
    End Sub
End Class
