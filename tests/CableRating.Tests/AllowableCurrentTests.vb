Imports CableRating

' Expected currents are worked out by hand from the tables in VypoctiA to VypoctiE:
' table factor × S ^ exponent × grouping factor × temperature factor, rounded to whole amperes.
Public Class AllowableCurrentTests
    <Fact>
    Public Sub CrossSection25GivesNineteenAmperes()
        Vychozi()
        ' The cross-section is written as "2,5" because the form converts it with the current
        ' culture, so these expectations assume a comma decimal separator.
        Vyber(F.CrossSectionCombo, "2,5")
        Assert.Equal("19", F.AllowableCurrentLabel.Text)
    End Sub

    <Fact>
    Public Sub MethodAUsesTheA1TableAndA21AboveTheSectionLimit()
        Vychozi()
        Vyber(F.InstallMethodCombo, "A1", F.CrossSectionCombo, "2,5")
        ' 11.2 × 2.5^0.6118 ≈ 19.6 rounds to 20, so this holds only while both correction factors
        ' stay at 1.
        Assert.Equal("20", F.AllowableCurrentLabel.Text)           ' 11.2 × 2.5^0.6118
        ' The "A2" text reaches the A2 or A2.1 table by comparing txtPR with 12.5. The expected
        ' 219 is A2.1: 10.19 × 150^0.6118 ≈ 218.5.
        Vyber(F.InstallMethodCombo, "A2", F.CrossSectionCombo, "150")
        Assert.Equal("219", F.AllowableCurrentLabel.Text)          ' A2.1: 10.19 × 150^0.6118
    End Sub

    <Fact>
    Public Sub MethodBHasItsOwnTablesForB1AndB2()
        Vychozi()
        Vyber(F.InstallMethodCombo, "B1", F.CrossSectionCombo, "2,5")
        Assert.Equal("24", F.AllowableCurrentLabel.Text)           ' 13.5 × 2.5^0.625
        Vyber(F.InstallMethodCombo, "B2")
        ' "B2" is not "B1", so it falls through to the second table: 13.1 × 1.733 ≈ 22.7.
        Assert.Equal("23", F.AllowableCurrentLabel.Text)           ' 13.1 × 2.5^0.6
    End Sub

    <Fact>
    Public Sub MethodCAppliesTheGroupingFactor()
        Vychozi()
        ' 15 × 2.5^0.625 ≈ 26.6, and the grouping factor 0.8 for codes "2" and "3" gives 21.3,
        ' shown as 21.
        Vyber(F.InstallMethodCombo, "C", F.ArrangementCombo, "2", F.cmbPoč, "3", F.CrossSectionCombo, "2,5")
        Assert.Equal("21", F.AllowableCurrentLabel.Text)           ' 15 × 2.5^0.625 × 0.8
    End Sub

    <Fact>
    Public Sub MethodDAppliesGroundTemperatureAndSoilResistivity()
        Vychozi()
        ' 17.6 × 95^0.551 ≈ 216.4, then × 0.89 ≈ 192.6 and × 1.18 for soil "1" ≈ 227.3.
        Vyber(F.InstallMethodCombo, "D", F.CrossSectionCombo, "95", F.cmbModpor, "1")
        Assert.Equal("227", F.AllowableCurrentLabel.Text)          ' 17.6 × 95^0.551 × 0.89 × 1.18
    End Sub

    <Fact>
    Public Sub MethodEReadsItsTable()
        Vychozi()
        Vyber(F.InstallMethodCombo, "E", F.cmbPZV, "3", F.CrossSectionCombo, "50")
        Assert.Equal("153", F.AllowableCurrentLabel.Text)          ' copper, PVC, 3 conductors, 50 mm²: key 1129
    End Sub
End Class
