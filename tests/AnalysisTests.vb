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
        ' The hour line reads the hour pillar's stage: 甲 is at Grave in 未.
        Assert.Contains("(Hour)  Life will be smooth at old age", Autumn.GetAnalysisResult())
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
        ' 甲 prospers in 寅; a 子 month's heavenly virtue is the branch 巳.
        Gods.Compute(Chart("2/10/2024", "0830", 1))
        Assert.Contains("Prosperity Star", Gods.GetAnalysisResult())
        Assert.True(Gods.isHeavenlyVirtueNoble(1, 6, ePillarBranchType.Earthly))
        Assert.False(Gods.isHeavenlyVirtueNoble(1, 4, ePillarBranchType.Heavenly))
    End Sub

    <Fact>
    Public Sub ElementCountsKeepMainAndHiddenStemsApart()
        Dim Person As Engine = Chart("10/1/1949", "1430", -1)
        Dim Season As New Class_Season
        Season.Compute(Person)
        Dim Counts As New Class_Favourable
        Counts.Compute(Person, Season)
        ' Stems 辛 甲 癸 己 and hidden stems 己丁乙 癸 辛 己癸辛.
        Assert.Equal({1, 2, 3}, {Counts.GetElementCount(eElementNatureType.Metal, ePillarType.Main), Counts.GetElementCount(eElementNatureType.Metal, ePillarType.Hidden), Counts.GetElementCount(eElementNatureType.Metal, ePillarType.Total)})
    End Sub

    <Fact>
    Public Sub KuaNumberCountsEarlyMonthsInThePreviousYear()
        ' February 2000 counts as 1999: 9 + 9 = 18, 1 + 8 = 9, and a man's Kua is 10 - 9.
        Dim Kua As New Class_Kua
        Kua.Compute(Chart("2/1/2000", "1200", 1))
        Assert.Contains("Kua Number: 1" & vbCrLf, Kua.GetAnalysisResult())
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
