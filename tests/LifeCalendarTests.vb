Public Class LifeCalendarTests
    ''' <summary>
    ''' Reads the stand-in's saved workbook: sheet number, then "row,column" to value.
    ''' </summary>
    Private Shared Function ReadWorkbook(ByVal FilePath As String) As Dictionary(Of Integer, Dictionary(Of String, String))
        Dim Sheets As New Dictionary(Of Integer, Dictionary(Of String, String))
        For Each Line As String In IO.File.ReadLines(FilePath)
            If Line.StartsWith("[Sheet") Then
                Sheets(Sheets.Count + 1) = New Dictionary(Of String, String)
            ElseIf Line <> "" Then
                Dim Parts() As String = Line.Split(ControlChars.Tab)
                Sheets(Sheets.Count)(Parts(0) & "," & Parts(1)) = Parts(2)
            End If
        Next
        Return Sheets
    End Function

    <Fact>
    Public Sub PrepareLifeCalendarFillsTheWorkbook()
        WriteNameList(PersonA)
        Dim Workbook As String = IO.Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "sample.xls")
        Dim Template As String = IO.File.ReadAllText(Workbook)
        ' Dates are still typed month/day/year where the short date is written with dashes.
        Dim Dashes As Globalization.CultureInfo = Globalization.CultureInfo.GetCultureInfo("en-US").Clone()
        Dashes.DateTimeFormat.ShortDatePattern = "MM-dd-yyyy"
        Dashes.DateTimeFormat.DateSeparator = "-"
        Dim Kept As Globalization.CultureInfo = Threading.Thread.CurrentThread.CurrentCulture
        Dim Boxes As New MessageBoxes
        Using Form As New Form_CreateLifeExcelSheet
            Form.Show()
            Boxes.Run(Sub() Form.Button_CreateLifeExcelSheet.PerformClick())
            Assert.Equal({"Please make a selection"}, Boxes.Texts)
            Assert.Equal(Template, IO.File.ReadAllText(Workbook))
            Form.List_NameList.SelectedIndex = 0
            Threading.Thread.CurrentThread.CurrentCulture = Dashes
            Try
                Form.Button_CreateLifeExcelSheet.PerformClick()
            Finally
                Threading.Thread.CurrentThread.CurrentCulture = Kept
            End Try
            Assert.True(Form.IsDisposed)
        End Using
        Dim Sheets = ReadWorkbook(Workbook)
        Assert.Equal(10, Sheets.Count)
        Dim Main = Sheets(1)
        ' Stems in row 3 and branches in row 6, columns 2, 5, 8 and 11: 辛未 甲子 癸酉 己丑.
        Assert.Equal({"辛", "甲", "癸", "己", "未", "子", "酉", "丑"}, {Main("3,2"), Main("3,5"), Main("3,8"), Main("3,11"), Main("6,2"), Main("6,5"), Main("6,8"), Main("6,11")})
        ' Hidden stems of 未 (己 丁 乙) in row 7, middle first, and their gods in row 8.
        Assert.Equal({"丁", "己", "乙"}, {Main("7,1"), Main("7,2"), Main("7,3")})
        Assert.Equal({"伤官", "正财", "劫财"}, {Main("8,1"), Main("8,2"), Main("8,3")})
        Assert.Equal({"正官", "正印", "正财"}, {Main("2,2"), Main("2,8"), Main("2,11")})
        ' Luck pillar 1 (甲戌 from age 2) in column 9, pillar 9 (壬午 from 82) in column 1.
        Assert.Equal({"2", "7", "比肩", "甲", "戌", "辛戊丁"}, {Main("10,9"), Main("13,9"), Main("11,9"), Main("12,9"), Main("14,9"), Main("15,9")})
        Assert.Equal({"82", "壬", "午"}, {Main("10,1"), Main("12,1"), Main("14,1")})
        Assert.Equal({"1951 辛卯", "1960 庚子", "2031 辛亥"}, {Main("18,9"), Main("27,9"), Main("18,1")})
        For Sheet As Integer = 2 To 10
            Assert.Equal("甲", Sheets(Sheet)("3,5"))
            Assert.Equal(Main("12," & (11 - Sheet)), Sheets(Sheet)("3,15"))
        Next
        ' Each day takes eight rows from row 10: date, gods, stems, branches, hidden stems and gods.
        Dim Line = Sheets(2)
        Assert.Equal({"02/05/1951", "5", "2", "1951"}, {Line("18,2"), Line("18,11"), Line("18,8"), Line("18,5")})
        Assert.Equal({"丙", "庚", "辛"}, {Line("20,11"), Line("20,8"), Line("20,5")})
        Assert.Equal({"子", "寅", "卯"}, {Line("21,11"), Line("21,8"), Line("21,5")})
        Assert.Equal({"食神", "七杀", "正官"}, {Line("19,11"), Line("19,8"), Line("19,5")})
        Assert.Equal("癸", Line("22,11"))
        Assert.Equal("正印", Line("23,11"))
        ' The last sheet runs the ten years of luck pillar 9, up to the day before its end.
        Assert.Equal("02/04/2031", Sheets(10)("10,2"))
        Assert.Contains("02/03/2041", Sheets(10).Values)
        Assert.DoesNotContain("02/04/2041", Sheets(10).Values)
    End Sub

    <Fact>
    Public Sub TenGodsOfADateAgainstTheChart()
        Dim Person As Engine = Chart("10/1/1949", "1430", -1)
        Dim Day As Engine = Chart("2/10/2024", "1200", 1)
        ' 甲 against 甲 day master, 丙 month stem; 辰 holds 戊 乙 癸.
        Assert.Equal("比肩", Get10Gods(Person, Day, 2, eLanguageType.eLanguageType_Chinese))
        Assert.Equal("EG", Get10Gods(Person, Day, 3, eLanguageType.eLanguageType_English))
        Assert.Equal("IW", Get10GodsHidden(Person, Day, 6, 1, eLanguageType.eLanguageType_English))
        Assert.Equal(10, Get_HiddenElement(Day, 6, 3))
        Assert.Equal("", Get10GodsHidden(Person, Day, 5, 3, eLanguageType.eLanguageType_Chinese))
    End Sub
End Class
