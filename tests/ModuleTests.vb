''' <summary>
''' Exercises the module forms and the calculation classes behind them. The forms get their people
''' from the name list file, and a MessageBoxes instance collects the text of every message box they
''' raise. Its Texts list grows across calls to Run, so one instance can check several prompts in
''' order. The class-level tests call Class_Deities12, Class_Combination, Basic_DateCheckClash_Class
''' and Class_FrameFinder directly on the charts of Person A and Person B.
''' </summary>
Public Class ModuleTests
    <Fact>
    Public Sub ModulesWithoutNamesSaySo()
        WriteNameList()
        Dim Boxes As New MessageBoxes
        ' Each form is shown inside Run because showing it with an empty list raises a message
        ' box.
        For Each Module_ As Form In New Form() {New Form_LPModule, New Form_ParentsHealthModule, New Form_Marriage, New Form_X_FrameFinder, New Form_CreateLifeExcelSheet}
            Boxes.Run(Sub() Module_.Show())
            Module_.Close()
        Next
        ' Exactly one message per form, five in all, and all of them the same.
        Assert.Equal(Enumerable.Repeat("No name defined", 5), Boxes.Texts)
    End Sub

    <Fact>
    Public Sub ParentsHealthListsTheYearsOfDestructionOnTheResourceElement()
        WriteNameList(PersonA, PersonB)
        Dim Boxes As New MessageBoxes
        Using Form As New Form_ParentsHealthModule
            Form.Show()
            ' The start year defaults to the current year.
            Assert.Equal(CStr(Today.Year), Form.TextBox_StartYear.Text)
            Boxes.Run(Sub() Form.Button_Compute.PerformClick())
            Assert.Equal({"Please make a selection"}, Boxes.Texts)
            ' 甲 of Person A is born of Water, its 子 day branch, which a 酉 year destroys.
            Form.List_NameList.SetSelected(0, True)
            Form.TextBox_NumberofYears.Text = "10"
            Form.Button_Compute.PerformClick()
            ' Over ten years the only clash year listed is 2029.
            Assert.Equal("-===== List of Clash Years ====-" & vbCrLf & "2029", Form.TextBox_Summary.Text)
            Form.Button_CopytoClipboard.PerformClick()
            Assert.Equal(Form.TextBox_Summary.Text, Clipboard.GetText())
            ' Debug mode adds the person's details and the exact date of each destruction to the
            ' summary.
            Form.CheckBox_DebugMode.Checked = True
            Form.Button_Compute.PerformClick()
            Assert.Contains("Person DOB  : 10/1/1949", Form.TextBox_Summary.Text)
            Assert.Contains("--==== Destruction ===--" & vbCrLf & "5/5/2029", Form.TextBox_Summary.Text)
            Form.Button_ClearAll.PerformClick()
            Assert.Equal(0, Form.List_NameList.SelectedItems.Count)
        End Using
    End Sub

    <Fact>
    Public Sub MarriageFindsGoodDaysHoursAndChecksADay()
        WriteNameList(PersonA, PersonB)
        Using Form As New Form_Marriage
            Form.Show()
            Form.List_NameList.SetSelected(0, True)
            Form.List_NameList.SetSelected(1, True)
            Form.Button_Compute.PerformClick()
            ' Split one date per line, dropping the empty entries that a trailing CRLF leaves.
            Dim Days() As String = Form.TextBox_Summary.Text.Split({vbCrLf}, StringSplitOptions.RemoveEmptyEntries)
            Assert.NotEmpty(Days)
            ' Good hours clash with neither 丑 (Person A) nor 辰 (Person B): 未 and 戌 are left out.
            Assert.Equal(10, Form.TextBox_SummaryHour.Lines.Count(Function(Line) Line <> ""))
            Assert.DoesNotContain("未 (1300-1500)", Form.TextBox_SummaryHour.Text)
            For Each Day As String In Days
                Dim Check As New Class_Deities12
                ' Every day found must count as the eleventh deity, "Opening".
                Assert.StartsWith("(11)Opening", Check.ComputeADay(Day))
            Next
            Form.TextBox_Summary.Select(0, Days(0).Length)
            ' The double-click handler is private, so it is invoked through reflection with a
            ' left-button double-click while the first day is selected. It copies that day into
            ' the particular-day box and computes it.
            Form.GetType().GetMethod("TextBox_Summary_MouseDoubleClick", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(Form, {Form.TextBox_Summary, New MouseEventArgs(MouseButtons.Left, 2, 0, 0, 0)})
            Assert.Equal(Days(0), Form.TextBox_ParticularDay.Text)
            Assert.StartsWith("(11)Opening", Form.TextBox_ParticularDayResult.Text)
            Form.CheckBox_DebugMode.Checked = True
            Form.Button_Compute.PerformClick()
            Assert.Contains("--== Good Days ==--", Form.TextBox_Summary.Text)
        End Using
    End Sub

    <Fact>
    Public Sub MarriageLimitsTheSelection()
        ' Seven people with identical data. WriteNameList turns each "|" into a tab.
        WriteNameList(Enumerable.Range(1, 7).Select(Function(i) "P" & i & "|1/1/1980|1200|0").ToArray())
        Dim Boxes As New MessageBoxes
        Using Form As New Form_Marriage
            Form.Show()
            Boxes.Run(Sub() Form.Button_Compute.PerformClick())
            For i As Integer = 0 To 6
                Form.List_NameList.SetSelected(i, True)
            Next
            ' The first run had nothing selected and this one has all seven, so the two messages
            ' are recorded in that order.
            Boxes.Run(Sub() Form.Button_Compute.PerformClick())
        End Using
        Assert.Equal({"Please make a selection", "Selection cannot exceed 6 person"}, Boxes.Texts)
    End Sub

    <Fact>
    Public Sub ElementXBoldsTheClashDays()
        WriteNameList(PersonA)
        Dim Boxes As New MessageBoxes
        Using Form As New Form_X_FrameFinder
            Form.Show()
            Form.List_NameList.SelectedIndex = 0
            Assert.Equal("辛   甲   癸   己", Form.Label_HStem.Text)
            Assert.Equal("未   子   酉   丑", Form.Label_EBranch.Text)
            Boxes.Run(Sub() Form.Button_Compute.PerformClick())
            Assert.Equal({"Pls select at least 1"}, Boxes.Texts)
            ' A 午 day clashes the 子 day branch: every twelfth day.
            Form.CheckBox6.Checked = True
            Form.TextBox_StartYear.Text = "2024"
            Form.Button_Compute.PerformClick()
            ' 2/10/2024 is a 辰 day, so two days later, 2/12, is a 午 day and one of the bolded
            ' clash dates.
            Assert.Equal(61, Form.MC.BoldedDates.Length)
            Assert.Contains(#2/12/2024#, Form.MC.BoldedDates)
            ' Before any date is picked, the label shows the deity of today.
            Assert.StartsWith(New Class_Deities12().ComputeADay(CStr(Today)), Form.Label_DeityMeaning.Text)
            Form.MC.SetDate(#2/10/2024#)
            ' Setting the calendar date updates the label to that day's deity.
            Assert.StartsWith("(03)Full", Form.Label_DeityMeaning.Text)
        End Using
    End Sub

    <Fact>
    Public Sub DeityOfADayCountsTheDayBranchFromTheMonthBranch()
        ' 2/10/2024 is a 甲辰 day in a 寅 month, the third deity; 2/8/2024 (壬寅) the first.
        Assert.Equal("(03)Full" & vbCrLf & vbTab & "甲丙甲" & vbCrLf & vbTab & "辰寅辰" & vbCrLf, New Class_Deities12().ComputeADay("2/10/2024"))
        Assert.StartsWith("(01)Establishment", New Class_Deities12().ComputeADay("2/8/2024"))
    End Sub

    <Fact>
    Public Sub ClashAndPunishmentPairs()
        Dim Rules As New Class_Combination
        ' The same index pair, 1 and 7, counts as a clash for both earthly branches and heavenly
        ' stems, while 1 and 2 do not clash.
        Assert.True(Rules.Heavenly_Earthly_Clash_2Combo(1, 7, ePillarBranchType.Earthly))
        Assert.False(Rules.Heavenly_Earthly_Clash_2Combo(1, 2, ePillarBranchType.Earthly))
        Assert.True(Rules.Heavenly_Earthly_Clash_2Combo(1, 7, ePillarBranchType.Heavenly))
        ' Destruction holds for the pair 10 and 1 but not for 7 and 1.
        Assert.True(Rules.Three_Persecuting_Clashes_2Combo(ePunishmentType.Destruction, 10, 1))
        Assert.False(Rules.Three_Persecuting_Clashes_2Combo(ePunishmentType.Destruction, 7, 1))
    End Sub

    <Fact>
    Public Sub DateCheckKeepsOnlyDaysWhereEveryPersonClashes()
        Dim Check As New Basic_DateCheckClash_Class
        ' Each Init adds one person. A result day must clash with every person added this way.
        Check.Init("10/1/1949", "1430", -1)
        Check.Init("2/10/2024", "0830", 1)
        Check.SetPillarCheckOption(ePillarProperty.EarthlyBranch_Day, True)
        Check.SetClashTypeCheckOption(ePunishmentType.Normal_Clash, True)
        Check.SetIncrementalRate(eIncrementalRate.eRate_Daily)
        Check.SetYearsToProcess(1)
        Check.SetStartingTestDate("01/01/2024")
        ' An empty string means no day in the year matched.
        Check.Compute_Basic_DateCheckClass()
        ' 子 and 辰 day branches are clashed by 午 and 戌 days, never by the same day.
        Assert.Equal("", Check.Get_Basic_DateCheckClass_Result_inlineformat())
    End Sub

    <Fact>
    Public Sub InlineFormatSplitsIntoColumnOne()
        ' Each "*"-terminated date becomes a row of column 1, counted from 1.
        Dim Dates As List_Class = reFormat_to_List("1/2/2024*1/14/2024*")
        Assert.Equal(2, Dates.GetArrayCount(1))
        Assert.Equal("1/14/2024", Dates(1, 2))
        ' Empty input gives no rows.
        Assert.Equal(0, reFormat_to_List("").GetArrayCount(1))
    End Sub

    <Fact>
    Public Sub FrameFinderKeepsDaysThatCompleteTheFrame()
        Dim Person As Engine = Chart("10/1/1949", "1430", -1)
        Dim Finder As New Class_FrameFinder
        ' 子 is in the chart: a 申 or 辰 day completes the water frame with it only when both are
        ' there, and a 亥 or 丑 day completes 亥子丑 with the 丑 year.
        Finder.SetFrameOptionEnabled(eElementNatureType.Water)
        Finder.Compute(Person)
        Assert.NotEqual(0.0, Finder.GetDayCount(1))
        For i As Integer = 1 To Finder.GetDayCount(1)
            ' Each returned date is charted at noon and checked for Element(6) = 12 and the frame
            ' type "3HUI Water".
            Assert.Equal(12, Chart(Finder.GetDateString(1, i), "1200", 1).Element(6))
            Assert.Equal("3HUI Water", Finder.GetDateFrameType(1, i))
        Next
    End Sub
End Class
