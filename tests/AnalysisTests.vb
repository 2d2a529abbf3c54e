Public Class AnalysisTests
    <Fact>
    Public Sub BirthDestroyCycleNamesHowAStandsToB()
        Assert.Equal(eBirthDestroy.BirthElement, BirthDestroyCycle(eElementNatureType.Wood, eElementNatureType.Water))
        Assert.Equal(eBirthDestroy.DestroyByTargetElement, BirthDestroyCycle(eElementNatureType.Wood, eElementNatureType.Metal))
        Assert.Equal(eBirthDestroy.DrainByTargetElement, BirthDestroyCycle(eElementNatureType.Water, eElementNatureType.Wood))
        Assert.Equal(eBirthDestroy.DestroyTargetElement, BirthDestroyCycle(eElementNatureType.Water, eElementNatureType.Fire))
        Assert.Equal(eBirthDestroy.ControlElement, BirthDestroyCycle(eElementNatureType.Earth, eElementNatureType.Earth))
        Assert.Equal(eBirthDestroy.none, BirthDestroyCycle(eElementNatureType.NoElement, eElementNatureType.Earth))
    End Sub

    <Fact>
    Public Sub ElementsOfStemsBranchesAndNames()
        Assert.Equal(eElementNatureType.Water, Get_ElementNature(10, ePillarBranchType.Heavenly))
        Assert.Equal(eElementNatureType.Earth, Get_ElementNature(11, ePillarBranchType.Earthly))
        Assert.Equal(eElementNatureType.Metal, Get_ElementNature("7"))
        Assert.Equal(eElementNatureType.Fire, Get_ElementNature("Fire"))
        Assert.Equal("", Get_H_ElementString(11))
    End Sub

    <Fact>
    Public Sub SeasonStrengthRisesInAFavourableSeason()
        ' 甲 born in 酉 month, 23 days after 白露 where Metal rules: destroyed and out of season.
        Dim Autumn As New Class_Season
        Autumn.Compute(Chart("10/1/1949", "1430", -1))
        Assert.Equal(CInt(eStrength.VeryWeak), Autumn.GetDMeStrength())
        ' 甲 born in 寅 month, 6 days after 立春 where Earth rules: Wood destroys it, in season.
        Dim Spring As New Class_Season
        Spring.Compute(Chart("2/10/2024", "0830", 1))
        Assert.Equal(CInt(eStrength.Strong), Spring.GetDMeStrength())
        Assert.True(BornInFavourableSeason(1, 3))
        Assert.False(BornInFavourableSeason(1, 10))
    End Sub

    <Fact>
    Public Sub TenGodsAndStarsOfTheChart()
        Dim Gods As New Class_God
        Gods.Compute(Chart("10/1/1949", "1430", -1))
        Assert.Equal({CInt(e10Gods.DirectOfficer), CInt(e10Gods.Friends), CInt(e10Gods.DirectResource), CInt(e10Gods.DirectWealth)}, Gods.d10GodChart4P.Skip(1).Take(4).Select(Function(God) CInt(God)))
        Assert.Equal(e10Gods.HurtingOfficer, Gods.d10GodChart4H(2))
        Assert.Equal(e10Gods.none, Gods.d10GodChart4H(5))
        Assert.Contains("Nobleman Star", Gods.GetAnalysisResult())
    End Sub

    <Fact>
    Public Sub HeavenVoidMarksThePillarsOfTheVoidBranches()
        ' 甲子 day: 戌 and 亥 are void. 2/10/2024 is 甲辰 day (戌 group leaves 寅卯 void) with a 寅 month.
        Dim Void As New Class_HV
        Void.Compute(Chart("10/1/1949", "1430", -1))
        Assert.Equal({False, False, False, False}, Void.mHVList.Skip(1))
        Void.Compute(Chart("2/10/2024", "0830", 1))
        Assert.Equal({False, False, True, False}, Void.mHVList.Skip(1))
        Assert.Contains("Void branches: 寅 卯", Void.GetAnalysisResult())
    End Sub
End Class
