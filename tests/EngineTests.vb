''' <summary>
''' Checks the calendar reader, the chart engine and the list class against a few births whose
''' pillars are known. Pillar turns a stem number and a branch number into their two Chinese
''' characters, so each expectation reads as the pillar itself. Most tests build an Engine with
''' Chart from a date string, a time string and a gender flag, where -1 is passed for a woman and 1
''' for a man. They then read back pillars, luck pillars, starting ages and hidden stems.
''' </summary>
Public Class EngineTests
    ''' <summary>
    ''' Stems go through the heavenly table and branches through the earthly one, so one number
    ''' gives different characters in the two halves of the pair.
    ''' </summary>
    Private Shared Function Pillar(ByVal Stem As Integer, ByVal Branch As Integer) As String
        Return ConvertHEtoChinese(Stem, ePillarBranchType.Heavenly) & ConvertHEtoChinese(Branch, ePillarBranchType.Earthly)
    End Function

    <Fact>
    Public Sub CalendarRecordsHoldThePillarsAndLunarDate()
        Dim Calendar As New Class_Binary10kCalendarModule
        Dim Record As New Class_Binary10kCalendarModule.DataRecord
        ' The same Record is reused for each read, so every successful ReadRecord overwrites the
        ' fields the previous one filled.
        Assert.True(Calendar.ReadRecord(#10/1/1949#, Record))
        Assert.Equal({"甲子", "癸酉", "己丑"}, {Pillar(Record.dayS, Record.dayB), Pillar(Record.monthS, Record.monthB), Pillar(Record.yearS, Record.yearB)})
        Assert.True(Calendar.ReadRecord(#2/10/2024#, Record))
        Assert.Equal({"甲辰", "丙寅", "甲辰"}, {Pillar(Record.dayS, Record.dayB), Pillar(Record.monthS, Record.monthB), Pillar(Record.yearS, Record.yearB)})
        Assert.Equal("1/1/2024", Record.Lunardate)
        ' The time of day does not move a date to the next record.
        Assert.True(Calendar.ReadRecord(#2/10/2024 1:00:00 PM#, Record))
        Assert.Equal("甲辰", Pillar(Record.dayS, Record.dayB))
        ' Dates before the first record and past the last have none.
        Assert.False(Calendar.ReadRecord(#1/15/1912#, Record))
        Assert.False(Calendar.ReadRecord(#1/1/2050#, Record))
        ' The file is closed again after each look.
        Assert.True(Calendar.isExists(PC_Binary10kData_File_Path))
        ' Opening with FileShare.None throws if any other handle on the file is still open, so
        ' this line passes only when ReadRecord has let go of it.
        Using Alone As New IO.FileStream(PC_Binary10kData_File_Path, IO.FileMode.Open, IO.FileAccess.Read, IO.FileShare.None)
        End Using
    End Sub

    <Fact>
    Public Sub HourPillarFollowsTheDayStemAndThe23HourRule()
        Dim Afternoon As Engine = Chart("10/1/1949", "1430", -1)
        Assert.Equal("辛未", Pillar(Afternoon.Element(1), Afternoon.Element(5)))
        ' 0030 and 2330 fall in the same 子 hour but get different stems: 2330 counts toward the
        ' next day, 乙丑, whose 子 hour stem is 丙 instead of 甲.
        Assert.Equal("甲子", Pillar(Chart("10/1/1949", "0030", 1).Element(1), Chart("10/1/1949", "0030", 1).Element(5)))
        Assert.Equal("丙子", Pillar(Chart("10/1/1949", "2330", 1).Element(1), Chart("10/1/1949", "2330", 1).Element(5)))
        ' A time written with colons and seconds must give the same 辛未 as the plain 1430.
        Assert.Equal("辛未", Pillar(Chart("10/1/1949", "14:30:00", 1).Element(1), Chart("10/1/1949", "14:30:00", 1).Element(5)))
    End Sub

    <Fact>
    Public Sub LifeStagesFollowEachDayMastersCycle()
        ' 癸 is born in 卯: a 癸酉 day with a 卯 hour.
        Assert.Equal(eLifeCycleofTenHeavenlyStem.Birth, Chart("10/10/1949", "0600", 1).getLIfeCycleStage(ePillarLocation.eHourPillar))
    End Sub

    <Fact>
    Public Sub ListDeletesOneItemAndRemovesDuplicates()
        Dim List As New List_Class
        List(1.0) = "A"
        List(2.0) = "B"
        List.DeleteArrayItem(1, 1)
        Assert.Equal(0.0, List.GetArrayCount(1))
        Assert.Equal("B", List(2, 1))
        Dim Same As New List_Class
        Same(1.0) = "A"
        Same(1.0) = "A"
        Same(1.0) = "A"
        Same.RemoveDuplicateItems()
        Assert.Equal(1.0, Same.GetArrayCount(1))
        Assert.Equal("A", Same(1, 1))
    End Sub

    <Fact>
    Public Sub LuckPillarsRunByGenderAndYearStem()
        ' 1949 is a yin year: a woman's pillars run forward from 癸酉, a man's backward.
        Dim Woman As Engine = Chart("10/1/1949", "1430", -1)
        Dim Man As Engine = Chart("10/1/1949", "1430", 1)
        Assert.Equal("甲戌", Pillar(Woman.Get_LuckPillar_Parameter(1, eLuckPillarParameterType.Heavenly), Woman.Get_LuckPillar_Parameter(1, eLuckPillarParameterType.Earthly)))
        Assert.Equal("壬申", Pillar(Man.Get_LuckPillar_Parameter(1, eLuckPillarParameterType.Heavenly), Man.Get_LuckPillar_Parameter(1, eLuckPillarParameterType.Earthly)))
        ' 2024 is a yang year: a man's run forward from 丙寅.
        Dim Boy As Engine = Chart("2/10/2024", "0830", 1)
        Assert.Equal("丁卯", Pillar(Boy.Get_LuckPillar_Parameter(1, eLuckPillarParameterType.Heavenly), Boy.Get_LuckPillar_Parameter(1, eLuckPillarParameterType.Earthly)))
    End Sub

    <Fact>
    Public Sub StartingAgeIsADayCountToTheSeasonMarkerOverThree()
        ' 立春 2024 fell on 2/4: six days back from 2/10 and about 24 days on to 惊蛰 (3/5).
        Assert.Equal(6, FindDaysFromSeasonMarker(#2/10/2024#, -1))
        Assert.Equal(24, FindDaysFromSeasonMarker(#2/10/2024#, 1))
        ' Starting age is the day count divided by three: a woman counts back 6 days (6 / 3 = 2),
        ' a man forward 24 days (24 / 3 = 8).
        Assert.Equal(2, Chart("2/10/2024", "0830", -1).Get_LuckPillar_Parameter(0, eLuckPillarParameterType.StartingAge))
        Assert.Equal(8, Chart("2/10/2024", "0830", 1).Get_LuckPillar_Parameter(0, eLuckPillarParameterType.StartingAge))
    End Sub

    <Fact>
    Public Sub HiddenStemsFillTheChartMainStemFirst()
        ' Branch 2 (丑) yields 己 癸 辛 as 6, 10, 8, main stem first, while branch 1 (子) holds only
        ' one.
        Assert.Equal({6, 10, 8}, Enumerable.Range(1, 3).Select(Function(i) CInt(Get_HiddenStem(2)(1, i))))
        Assert.Equal(1, Get_HiddenStem(1).GetArrayCount(1))
        ' 辛未 hour, 甲子 day, 癸酉 month, 己丑 year.
        Dim Person As Engine = Chart("10/1/1949", "1430", -1)
        ' Items 1 to 12 are hidden stems, three slots per pillar from hour to year, with -1 in
        ' empty slots: 未 gives 6 4 2, 子 gives 10, 酉 gives 8, and 丑 gives 6 10 8.
        Assert.Equal({6, 4, 2, 10, -1, -1, 8, -1, -1, 6, 10, 8}, Enumerable.Range(1, 12).Select(Function(i) CInt(Person(i))))
        ' Slot 2 of the hour pillar is 丁 (4), the second of 未's hidden stems.
        Assert.Equal(4, Person.GetHidden_Element(2, ePillarLocation.eHourPillar))
        Assert.Equal(-1, Person(eProperty.GenderType))
    End Sub
End Class
