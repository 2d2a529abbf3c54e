''' <summary>
''' Helpers shared by the engine, the analysis classes and the forms. Stems are numbered 1 to 10
''' (甲 to 癸) and branches 1 to 12 (子 to 亥); dates are text in month/day/year order.
''' </summary>
Public Module Module_Shared
    Private Const HeavenlyStems As String = "甲乙丙丁戊己庚辛壬癸"
    Private Const EarthlyBranches As String = "子丑寅卯辰巳午未申酉戌亥"
    Private ReadOnly HeavenlyPinYin() As String = {"Jia", "Yi", "Bing", "Ding", "Wu", "Ji", "Geng", "Xin", "Ren", "Gui"}
    Private ReadOnly EarthlyPinYin() As String = {"Zi", "Chou", "Yin", "Mao", "Chen", "Si", "Wu", "Wei", "Shen", "You", "Xu", "Hai"}
    ''' <summary>
    ''' Hidden stems of branches 1 to 12, main stem first.
    ''' </summary>
    Private ReadOnly HiddenStems()() As Integer = {
        New Integer() {10}, New Integer() {6, 10, 8}, New Integer() {1, 3, 5}, New Integer() {2},
        New Integer() {5, 2, 10}, New Integer() {3, 5, 7}, New Integer() {4, 6}, New Integer() {6, 4, 2},
        New Integer() {7, 9, 5}, New Integer() {8}, New Integer() {5, 8, 4}, New Integer() {9, 1}}

    ''' <summary>
    ''' The calendar data file, shipped beside the program.
    ''' </summary>
    Public PC_Binary10kData_File_Path As String = IO.Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "Calendar10k.bin")

    Public Function Get_HiddenStem(ByVal Branch As Integer) As List_Class
        Dim Stems As New List_Class
        If Branch >= 1 And Branch <= 12 Then
            For Each Stem As Integer In HiddenStems(Branch - 1)
                Stems(1.0) = Stem
            Next
        End If
        Return Stems
    End Function

    Public Function isYang(ByVal value As Integer, ByVal BranchType As ePillarBranchType) As Boolean
        Return value Mod 2 = 1
    End Function

    Public Function ConvertHEtoChinese(ByVal value As Integer, ByVal BranchType As ePillarBranchType) As String
        If BranchType = ePillarBranchType.Heavenly And value >= 1 And value <= 10 Then Return HeavenlyStems(value - 1)
        If BranchType = ePillarBranchType.Earthly And value >= 1 And value <= 12 Then Return EarthlyBranches(value - 1)
        Return ""
    End Function

    Public Function ConvertHEtoHanYuPinYin(ByVal value As Integer, ByVal BranchType As ePillarBranchType) As String
        If BranchType = ePillarBranchType.Heavenly And value >= 1 And value <= 10 Then Return HeavenlyPinYin(value - 1)
        If BranchType = ePillarBranchType.Earthly And value >= 1 And value <= 12 Then Return EarthlyPinYin(value - 1)
        Return ""
    End Function

    ''' <summary>
    ''' A part of "m/d/yyyy". Text with no slash is read as a bare year.
    ''' </summary>
    Public Function getDateComponentStr(ByVal DateStr As String, ByVal Component As eDateComponent) As String
        Dim parts() As String = Trim(DateStr).Split("/"c)
        If parts.Length = 1 Then
            If Component = eDateComponent.eYear Then Return parts(0)
            Return ""
        End If
        If Component = eDateComponent.eMonth Then Return parts(0)
        If Component = eDateComponent.eDay Then Return parts(1)
        If parts.Length > 2 Then Return Split(parts(2), " ")(0)
        Return ""
    End Function

    Public Function getDateComponent(ByVal DateStr As String, ByVal Component As eDateComponent) As Integer
        Return CInt(Val(getDateComponentStr(DateStr, Component)))
    End Function

    Public Function IsNumericOnly(ByVal Text As String) As Boolean
        For Each c As Char In Text
            If Not Char.IsDigit(c) Then Return False
        Next
        Return True
    End Function

    ''' <summary>
    ''' Days from BirthDate to the next season-start day (Direction 1), or back to the last one
    ''' (Direction -1, 0 on the day itself), read from the calendar's SeasonFullFlag. The count stops
    ''' at the ends of the calendar.
    ''' </summary>
    Public Function FindDaysFromSeasonMarker(ByVal BirthDate As Date, ByVal Direction As Integer) As Integer
        Dim Calendar As New Class_Binary10kCalendarModule
        Dim Record As New Class_Binary10kCalendarModule.DataRecord
        Dim Days As Integer = If(Direction = 1, 1, 0)
        If Direction <> 1 Then Direction = -1
        Dim Day As Date = BirthDate.Date.AddDays(Direction * Days)
        Do While Day >= #2/19/1912# And Day <= #12/31/2049#
            If Not Calendar.ReadRecord(Day, Record) Then Exit Do
            If Record.SeasonFullFlag Then Exit Do
            Days += 1
            Day = Day.AddDays(Direction)
        Loop
        Return Days
    End Function

    Public Function FindDaysFromStartSeasonMarker(ByVal DateStr As String) As Integer
        Return FindDaysFromSeasonMarker(CDate(DateStr), -1)
    End Function
End Module
