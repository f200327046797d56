Imports CableRating
Imports CableRating.CableCalculation

' The rules of CableCalculation, each run as the form runs it: the inputs set where the form
' sets them (the module's variables or the form's own controls), the result read back.
Public Class CableCalculationTests
    <Fact>
    Public Sub ParentFolderComesFromTheScriptingRuntime()
        ' The expected values follow GetParentFolderName. Trailing separators are trimmed before
        ' the last one is found, so "C:\MIBEVEL\KSW\" loses KSW, and an empty path has no
        ' separator and gives "".
        Assert.Equal("C:\MIBEVEL", nadrazenaSlozka("C:\MIBEVEL\KSW\"))
        Assert.Equal("/tmp/a", nadrazenaSlozka("/tmp/a/b/"))
        Assert.Equal("", nadrazenaSlozka(""))
    End Sub

    <Fact>
    Public Sub GroupingFactorReadsPlainAndLooseKeysAndKeepsItForAnUnknownOne()
        Assert.Equal(0.7, Skupina("3", "4"))
        Assert.Equal(0.86, Skupina("4 - V", "6"))
        ' An unknown pair shows the "Chyba" box and leaves CorrectionFactor at 0.86 from the
        ' previous lookup, so a caller must read it straight after each call.
        Assert.Equal({"Chyba"}, Okna(Sub() Skupina("9", "9"), ms:=0))
        Assert.Equal(0.86, CorrectionFactor)
    End Sub

    <Fact>
    Public Sub TemperatureFactorsHaveARubberRowOnlyInAir()
        ' Row "3" column "1" exists only in the air table. The ground lookup of the same pair
        ' errors and leaves the 1.29 from the air call.
        Assert.Equal(0.82, Teplota("3", "7", AddressOf TeploVzduch))
        Assert.Equal(0.85, Teplota("2", "7", AddressOf TeploZem))
        Assert.Equal(1.29, Teplota("3", "1", AddressOf TeploVzduch))
        Assert.Equal({"Chyba"}, Okna(Sub() Teplota("3", "1", AddressOf TeploZem), ms:=0))
        Assert.Equal(1.29, CorrectionFactor)
    End Sub

    <Fact>
    Public Sub RubberDoublesTheTemperatureTermAbove30Degrees()
        Vychozi()
        ' At 40 °C the rubber variant doubles 0.05 to 0.1, while at 20 °C both give -0.05, so the
        ' doubling applies only above 30.
        Vyber(F.cmbTO, "40")
        PJPTeplo()
        Assert.Equal(0.05F, pubPJPTeplo)
        PJPTeploG()
        Assert.Equal(0.1F, pubPJPTeplo)
        Vyber(F.cmbTO, "20")
        PJPTeplo()
        Assert.Equal(-0.05F, pubPJPTeplo)
        PJPTeploG()
        Assert.Equal(-0.05F, pubPJPTeplo)
    End Sub

    <Fact>
    Public Sub RatingSeriesPickTheNearestRating()
        ' 969 gives 800 and 975 gives 1000, so the step up lies between them rather than at the
        ' midpoint 900.
        Assert.Equal(1000, Rada("975", AddressOf RadaPojV))
        Assert.Equal(800, Rada("969", AddressOf RadaPojV))
        Assert.Equal(32, Rada("30,0", AddressOf RadaPojV))
        ' The same 30 A gives 32 in one series and 25 in the other, so each series has its own
        ' steps.
        Assert.Equal(25, Rada("30,0", AddressOf RadaIJIT))
        Assert.Equal(13, Rada("12,0", AddressOf RadaIJIT))
        Assert.Equal(35, Rada("33,0", AddressOf RadaPojM))
        Assert.Equal(25, Rada("32,9", AddressOf RadaPojM))
        For Each serie In New Action() {AddressOf RadaPojV, AddressOf RadaPojM, AddressOf RadaIJIT}
            Assert.Equal(0, Rada("1,9", serie))
        Next
        ' Non-numeric text shows the error box, and the rating read afterwards is 0, the same as
        ' after the 1,9 loop.
        Assert.Equal({"Chyba"}, Okna(Sub() Rada("x", AddressOf RadaPojV), ms:=0))
        Assert.Equal(0, pubPJPInPoRade)
    End Sub

    <Fact>
    Public Sub FuseFactorsStepWithTheCrossSection()
        Vychozi()
        Vyber(F.cmbPZV, "3")
        ' The results come back in the order G, F1, F, and each factor changes at its own
        ' cross-section.
        Assert.Equal({0.81F, 0.91F, 0.9F}, Pojistky("10"))
        Assert.Equal({0.87F, 0.91F, 0.9F}, Pojistky("16"))
        Assert.Equal({0.87F, 0.95F, 0.9F}, Pojistky("35"))
        Assert.Equal({0.87F, 0.95F, 0.96F}, Pojistky("95"))
        Assert.Equal({0.9F, 1.0F, 1.0F}, Pojistky("120"))
        ' Other insulation asks for the cable type: Yes gives 1, No gives 0.94 below 4 mm².
        Vyber(F.cmbIz, "XLPE", F.CrossSectionCombo, "2,5")
        Assert.Equal({"Dotaz"}, Okna(AddressOf SetFuseFactorG, ano:=True, ms:=0))
        Assert.Equal(1.0F, FuseFactorG)
        Okna(AddressOf SetFuseFactorG, ms:=0)
        Assert.Equal(0.94F, FuseFactorG)
    End Sub

    <Fact>
    Public Sub DeviceFactorsRiseAtTheirCurrentThresholds()
        Vychozi()
        F.AllowableCurrentLabel.Text = "36"
        SetFuseFactorE2733Zp()
        SetIjitFactor()
        Assert.Equal(0.8F, FuseFactorE2733)
        Assert.Equal(0.92F, IjitFactor)
        F.AllowableCurrentLabel.Text = "37"
        SetFuseFactorE2733Zp()
        ' This compares as Double to five decimals, because 0.9F widened to Double is not exactly
        ' 0.9.
        Assert.Equal(0.9, FuseFactorE2733, 5)
        F.AllowableCurrentLabel.Text = "50"
        SetIjitFactor()
        Assert.Equal(0.97F, IjitFactor)
    End Sub

    <Fact>
    Public Sub PermissibleInputIsCappedAtTheAllowableCurrent()
        Vychozi()
        Vyber(F.cmbTO, "55")
        Assert.Equal("8", F.AllowableCurrentLabel.Text)
        ' The capped 8 is formatted with "0.0", so under a comma culture it reads "8,0".
        Okna(Sub() Klikni(F.cmdVykon))
        Assert.Equal("Ir = 8,0 A", F.ResultLabel.Text)         ' (0.9 + 0.125) × 8 = 8.2 is cut to 8
    End Sub

    ''' <summary>
    ''' Both grouping codes are set before Usporadani runs, the same order the form uses.
    ''' </summary>
    Private Function Skupina(prvni As String, druhy As String) As Object
        GroupCodeFirst = prvni
        GroupCodeSecond = druhy
        Usporadani()
        Return CorrectionFactor
    End Function

    ''' <summary>
    ''' The row and column go into CurrentValue and CurrentValueSuffix before the chosen table
    ''' method runs, and the result is read from CorrectionFactor.
    ''' </summary>
    Private Function Teplota(radek As String, sloupec As String, tabulka As Action) As Object
        CurrentValue = radek
        CurrentValueSuffix = sloupec
        tabulka()
        Return CorrectionFactor
    End Function

    Private Function Rada(proud As String, serie As Action) As Integer
        CurrentValue = proud
        serie()
        Return pubPJPInPoRade
    End Function

    ''' <summary>
    ''' The cross-section is set first because all three fuse factors step with it.
    ''' </summary>
    Private Function Pojistky(prurez As String) As Single()
        Vyber(F.CrossSectionCombo, prurez)
        SetFuseFactorG()
        SetFuseFactorF1()
        SetFuseFactorF()
        Return {FuseFactorG, FuseFactorF1, FuseFactorF}
    End Function
End Class
