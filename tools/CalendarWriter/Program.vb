''' <summary>
''' Writes the calendar data file (src/Calendar10k.bin) through Class_Binary10kCalendarModule's
''' own WriteRecord: one record a day from 2/19/1912 to 12/31/2049, each at 00:00. Year and month
''' pillars change at the solar terms (the year at 315 degrees of sun longitude, each month at the
''' next 30 degrees), judged at the end of the day in China time (UTC+8).
''' Run: xvfb-run -a mono tools/CalendarWriter/bin/Debug/net48/CalendarWriter.exe src/Calendar10k.bin
''' </summary>
Module Program
    Sub Main(ByVal args() As String)
        Dim FilePath As String = args(0)
        Dim Writer As New Class_Binary10kCalendarModule
        Dim Lunar As New Globalization.ChineseLunisolarCalendar
        Dim Day As Date = #2/19/1912#
        If IO.File.Exists(FilePath) Then IO.File.Delete(FilePath)
        Do While Day <= #12/31/2049#
            Dim Record As New Class_Binary10kCalendarModule.DataRecord
            ' The day runs from 16:00 UTC of the day before to 16:00 UTC of this day.
            Dim StartLongitude As Double = SunLongitude(Day.AddHours(-8))
            Dim EndLongitude As Double = SunLongitude(Day.AddHours(16))
            Dim MonthIndex As Integer = Int(((EndLongitude - 315 + 360) Mod 360) / 30) ' 0 is the tiger month
            Dim SolarYear As Integer = Day.Year
            If Day.Month <= 2 And MonthIndex >= 10 Then SolarYear -= 1
            Dim DayIndex As Integer = ((Day - #10/1/1949#).Days Mod 60 + 60) Mod 60 ' 0 is 甲子
            Record.dayS = DayIndex Mod 10 + 1
            Record.dayB = DayIndex Mod 12 + 1
            Record.yearS = (SolarYear - 4) Mod 10 + 1
            Record.yearB = (SolarYear - 4) Mod 12 + 1
            Record.monthS = (((Record.yearS - 1) Mod 5) * 2 + 2 + MonthIndex) Mod 10 + 1
            Record.monthB = (MonthIndex + 2) Mod 12 + 1
            Record.Diety12 = (Record.dayB - Record.monthB + 12) Mod 12 + 1
            Record.Clashanimal = (Record.dayB + 5) Mod 12 + 1
            Record.SeasonFullFlag = Int(((StartLongitude - 315 + 360) Mod 360) / 30) <> MonthIndex
            Record.SeasonMidFlag = Int(StartLongitude / 30) <> Int(EndLongitude / 30)

            Dim LunarYear As Integer = Lunar.GetYear(Day)
            Dim LunarMonth As Integer = Lunar.GetMonth(Day)
            Dim LeapMonth As Integer = Lunar.GetLeapMonth(LunarYear)
            If LeapMonth > 0 And LunarMonth >= LeapMonth Then
                Record.LunarDblMonthFlag = (LunarMonth = LeapMonth)
                LunarMonth -= 1
            End If
            Record.Lunardate = LunarMonth & "/" & Lunar.GetDayOfMonth(Day) & "/" & LunarYear

            Writer.WriteRecord(FilePath, Day, Record)
            Day = Day.AddDays(1)
        Loop
        ' Byte 0 is the format version that ReadRecord checks.
        Using File As New IO.FileStream(FilePath, IO.FileMode.Open)
            File.WriteByte(2)
        End Using
    End Sub

    ''' <summary>
    ''' Apparent sun longitude in degrees at a UTC time, by the low-precision formula of the
    ''' Astronomical Almanac (about 0.01 degree).
    ''' </summary>
    Private Function SunLongitude(ByVal Utc As Date) As Double
        Dim n As Double = (Utc - #1/1/2000 12:00:00 PM#).TotalDays
        Dim L As Double = 280.46 + 0.9856474 * n
        Dim g As Double = (357.528 + 0.9856003 * n) * Math.PI / 180
        Dim Longitude As Double = (L + 1.915 * Math.Sin(g) + 0.02 * Math.Sin(2 * g)) Mod 360
        If Longitude < 0 Then Longitude += 360
        Return Longitude
    End Function
End Module
