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

    ''' <summary>
    ''' A date as "m/d/yyyy", whatever the culture.
    ''' </summary>
    Public Function DateToText(ByVal Day As Date) As String
        Return Day.Month & "/" & Day.Day & "/" & Day.Year
    End Function

    Public Function FindDaysFromStartSeasonMarker(ByVal DateStr As String) As Integer
        Return FindDaysFromSeasonMarker(CDate(DateStr), -1)
    End Function

    Private ReadOnly ElementNames() As String = {"Wood", "Fire", "Earth", "Metal", "Water"}
    Private ReadOnly BranchElements() As eElementNatureType = {
        eElementNatureType.Water, eElementNatureType.Earth, eElementNatureType.Wood, eElementNatureType.Wood,
        eElementNatureType.Earth, eElementNatureType.Fire, eElementNatureType.Fire, eElementNatureType.Earth,
        eElementNatureType.Metal, eElementNatureType.Metal, eElementNatureType.Earth, eElementNatureType.Water}
    Private ReadOnly Colours() As String = {"Green, Teal", "Red, Orange, Purple", "Yellow, Beige, Brown", "White, Gold, Silver, Grey", "Black, Blue"}
    Private ReadOnly AnimalNames() As String = {"Rat", "Ox", "Tiger", "Rabbit", "Dragon", "Snake", "Horse", "Goat", "Monkey", "Rooster", "Dog", "Pig"}
    ''' <summary>
    ''' Names of pillars 1 to 4, at indexes 0 to 3.
    ''' </summary>
    Public ReadOnly PillarNames() As String = {"Hour", "Day", "Month", "Year"}
    Private Const AnimalChinese As String = "鼠牛虎兔龙蛇马羊猴鸡狗猪"
    Private ReadOnly NameList_File_Path As String = IO.Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "NameList.txt")
    Private ReadOnly TodayList_File_Path As String = IO.Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "TodayList.txt")

#Region "Elements"
    ''' <summary>
    ''' Stems 1 and 2 are Wood, 3 and 4 Fire and so on; branches follow their season.
    ''' </summary>
    Public Function Get_ElementNature(ByVal value As Integer, ByVal BranchType As ePillarBranchType) As eElementNatureType
        If BranchType = ePillarBranchType.Heavenly And value >= 1 And value <= 10 Then Return (value + 1) \ 2
        If BranchType = ePillarBranchType.Earthly And value >= 1 And value <= 12 Then Return BranchElements(value - 1)
        Return eElementNatureType.NoElement
    End Function

    ''' <summary>
    ''' Takes an element name, or a stem number as text.
    ''' </summary>
    Public Function Get_ElementNature(ByVal Text As String) As eElementNatureType
        If IsNumeric(Text) Then Return Get_ElementNature(CInt(Text), ePillarBranchType.Heavenly)
        Return Convert_to_eElementNaturetype(Text)
    End Function

    Public Function Get_H_ElementString(ByVal Stem As Integer) As String
        Return Get_ElementNatureString(Get_ElementNature(Stem, ePillarBranchType.Heavenly))
    End Function

    Public Function Get_E_ElementString(ByVal Branch As Integer) As String
        Return Get_ElementNatureString(Get_ElementNature(Branch, ePillarBranchType.Earthly))
    End Function

    Public Function Get_ElementNatureString(ByVal Element As eElementNatureType) As String
        If Element < eElementNatureType.Wood Or Element > eElementNatureType.Water Then Return ""
        Return ElementNames(Element - 1)
    End Function

    Public Function Convert_to_eElementNaturetype(ByVal Text As String) As eElementNatureType
        Return Array.IndexOf(ElementNames, Trim(Text)) + 1
    End Function

    ''' <summary>
    ''' How element A stands to element B: born of B, destroyed by B, drained by B (A gives birth
    ''' to B), destroying B, or the same element (ControlElement).
    ''' </summary>
    Public Function BirthDestroyCycle(ByVal A As eElementNatureType, ByVal B As eElementNatureType) As eBirthDestroy
        If A = eElementNatureType.NoElement Or B = eElementNatureType.NoElement Then Return eBirthDestroy.none
        If A = B Then Return eBirthDestroy.ControlElement
        If B Mod 5 + 1 = A Then Return eBirthDestroy.BirthElement
        If (B + 1) Mod 5 + 1 = A Then Return eBirthDestroy.DestroyByTargetElement
        If A Mod 5 + 1 = B Then Return eBirthDestroy.DrainByTargetElement
        Return eBirthDestroy.DestroyTargetElement
    End Function

    ''' <summary>
    ''' The season of the month branch holds the day master's element or the element that gives
    ''' birth to it.
    ''' </summary>
    Public Function BornInFavourableSeason(ByVal DayStem As Integer, ByVal MonthBranch As Integer) As Boolean
        Select Case BirthDestroyCycle(Get_ElementNature(DayStem, ePillarBranchType.Heavenly), Get_ElementNature(MonthBranch, ePillarBranchType.Earthly))
            Case eBirthDestroy.BirthElement, eBirthDestroy.ControlElement
                Return True
        End Select
        Return False
    End Function

    Public Function sGetColourTypes(ByVal Element As eElementNatureType) As String
        If Get_ElementNatureString(Element) = "" Then Return ""
        Return Get_ElementNatureString(Element) & ": " & Colours(Element - 1)
    End Function

    Public Function Get_Celestrial_Animal(ByVal Branch As Integer, ByVal Language As eLanguageType) As String
        If Branch < 1 Or Branch > 12 Then Return ""
        If Language = eLanguageType.eLanguageType_Chinese Then Return AnimalChinese(Branch - 1)
        Return AnimalNames(Branch - 1)
    End Function

    ''' <summary>
    ''' The branch with its two clock hours, such as "子 (2300-0100)".
    ''' </summary>
    Public Function Get_E_ElementHourString(ByVal Branch As Integer) As String
        Dim StartHour As Integer = (Branch * 2 + 21) Mod 24
        Return ConvertHEtoChinese(Branch, ePillarBranchType.Earthly) & " (" & Format(StartHour, "00") & "00-" & Format((StartHour + 2) Mod 24, "00") & "00)"
    End Function

    Public Function ConvertLifeCycleStagetoString(ByVal Stage As eLifeCycleofTenHeavenlyStem) As String
        Return Stage.ToString().Replace("_", " ")
    End Function

    Public Function ConvertLifeCycleStrengthtoString(ByVal Strength As eLifeCycleStrength) As String
        Return Strength.ToString()
    End Function
#End Region

#Region "Ten gods of a date"
    Private ReadOnly TenGods As New Class_God

    Public Function Get_HiddenElement(ByVal EngineUsed As Engine, ByVal BranchIndex As Integer, ByVal HiddenIndex As Integer) As Integer
        Return CInt(Get_HiddenStem(EngineUsed.Element(BranchIndex))(1, HiddenIndex))
    End Function

    ''' <summary>
    ''' The ten god of the date's stem Element(Index) against the person's day master.
    ''' </summary>
    Public Function Get10Gods(ByVal Person As Engine, ByVal DateUsed As Engine, ByVal Index As Integer, ByVal Language As eLanguageType) As String
        Return Translate10God(TenGods.Identify10G(Person.Element(2), DateUsed.Element(Index)), Language)
    End Function

    Public Function Get10GodsHidden(ByVal Person As Engine, ByVal DateUsed As Engine, ByVal BranchIndex As Integer, ByVal HiddenIndex As Integer, ByVal Language As eLanguageType) As String
        Return Translate10God(TenGods.Identify10G(Person.Element(2), Get_HiddenElement(DateUsed, BranchIndex, HiddenIndex)), Language)
    End Function

    Private Function Translate10God(ByVal God As e10Gods, ByVal Language As eLanguageType) As String
        If Language = eLanguageType.eLanguageType_Chinese Then Return TenGods.Translate10GodtoChineseString(God)
        Return TenGods.Translate10GodtoString(God)
    End Function
#End Region

#Region "Chart text"
    Public Function Display4PChart(ByVal EngineUsed As Engine, ByVal ChartType As eChartType) As String
        Select Case ChartType
            Case eChartType.eType_C_OnlyHeavenStems
                Return PillarLine(EngineUsed, 1, False)
            Case eChartType.eType_C_OnlyEarthlyBranches
                Return PillarLine(EngineUsed, 5, False)
            Case eChartType.eType_Title_PLY
                Return "Hour" & vbTab & "Day" & vbTab & "Month" & vbTab & "Year" & vbTab & "Luck" & vbTab & "Year" & vbCrLf
            Case eChartType.eType_H
                Return PillarLine(EngineUsed, 1, True) & vbCrLf & PillarLine(EngineUsed, 5, True) & vbCrLf
        End Select
        Return PillarLine(EngineUsed, 1, False) & vbCrLf & PillarLine(EngineUsed, 5, False) & vbCrLf
    End Function

    ''' <summary>
    ''' Four elements from First on (hour, day, month, year), joined by tabs.
    ''' </summary>
    Private Function PillarLine(ByVal EngineUsed As Engine, ByVal First As Integer, ByVal PinYin As Boolean) As String
        Dim Line(3) As String
        For i As Integer = 0 To 3
            Line(i) = If(PinYin, EngineUsed.Element_HanYuPinYin(First + i), EngineUsed.Element_Chinese(First + i))
        Next
        Return Join(Line, vbTab)
    End Function

    ''' <summary>
    ''' The luck pillars with their starting ages, one line each for ages, stems and branches.
    ''' </summary>
    Public Function DisplayLPChart(ByVal EngineUsed As Engine) As String
        Dim Count As Integer = EngineUsed.Get_LuckPillar_Parameter(0, eLuckPillarParameterType.MaxCount)
        Dim StartingAge As Integer = EngineUsed.Get_LuckPillar_Parameter(0, eLuckPillarParameterType.StartingAge)
        Dim Ages(Count - 1), Stems(Count - 1), Branches(Count - 1) As String
        For i As Integer = 1 To Count
            Ages(i - 1) = CStr(StartingAge + 10 * (i - 1))
            Stems(i - 1) = ConvertHEtoChinese(EngineUsed.Get_LuckPillar_Parameter(i, eLuckPillarParameterType.Heavenly), ePillarBranchType.Heavenly)
            Branches(i - 1) = ConvertHEtoChinese(EngineUsed.Get_LuckPillar_Parameter(i, eLuckPillarParameterType.Earthly), ePillarBranchType.Earthly)
        Next
        Return vbCrLf & "--== Luck Pillars ==--" & vbCrLf & Join(Ages, vbTab) & vbCrLf & Join(Stems, vbTab) & vbCrLf & Join(Branches, vbTab) & vbCrLf
    End Function

    Public Function DisplayInformation() As String
        Return vbCrLf & vbCrLf & "--== Information ==--" & vbCrLf & "DM 4 Chart ver " & Application.ProductVersion & ", PC Version" & vbCrLf &
            "Visit Website for more information: http://chartsite.example/home" & vbCrLf & "Written by Alex Porter, 2008" & vbCrLf
    End Function

    ''' <summary>
    ''' Splits the "d1*d2*" inline format into column 1.
    ''' </summary>
    Public Function reFormat_to_List(ByVal Text As String) As List_Class
        Dim Result As New List_Class
        For Each Item As String In Split(Text, "*")
            If Item <> "" Then Result(1.0) = Item
        Next
        Return Result
    End Function
#End Region

#Region "Name list"
    ''' <summary>
    ''' The name list is a plain file beside the program, one person a line: name, date of birth,
    ''' time of birth and gender list index (0 Male, 1 Female), separated by tabs. In the list,
    ''' columns 1 and 2 hold the name, 3 the date, 4 the time and 5 the gender index.
    ''' </summary>
    Public Sub NameList_Read(ByVal NameList As List_Class, ByVal Names As ListBox)
        ReadList(NameList_File_Path, NameList)
        Names.Items.Clear()
        For i As Integer = 1 To NameList.GetArrayCount(eNameListRow.Name)
            Names.Items.Add(NameList(eNameListColumn.Name, i))
        Next
    End Sub

    ''' <summary>
    ''' Row 1 holds the TODAY person, in the same columns as the name list.
    ''' </summary>
    Public Sub TodayList_Read(ByVal TodayList As List_Class)
        ReadList(TodayList_File_Path, TodayList)
    End Sub

    Private Sub ReadList(ByVal FilePath As String, ByVal List As List_Class)
        List.Re_Initialize()
        If Not IO.File.Exists(FilePath) Then Exit Sub
        For Each Line As String In IO.File.ReadAllLines(FilePath)
            Dim Parts() As String = Line.Split(ControlChars.Tab)
            If Parts.Length < 4 Then Continue For
            List(1.0) = Parts(0)
            For Column As Integer = 0 To 3
                List(Column + 2.0) = Parts(Column)
            Next
        Next
    End Sub

    Private Sub WriteList(ByVal FilePath As String, ByVal List As List_Class, ByVal SkipRow As Integer)
        Dim Lines As New List(Of String)
        For i As Integer = 1 To List.GetArrayCount(1)
            If i <> SkipRow Then Lines.Add(List(2, i) & vbTab & List(3, i) & vbTab & List(4, i) & vbTab & List(5, i))
        Next
        IO.File.WriteAllLines(FilePath, Lines)
    End Sub

    ''' <summary>
    ''' eNameList asks for the name and adds the person, or gives a name already in the list the new
    ''' details; eToday stores the selected person as the TODAY person.
    ''' </summary>
    Public Sub NameList_Add(ByVal NameList As List_Class, ByVal Names As ListBox, ByVal DOB As String, ByVal TOB As String, ByVal GenderIndex As Integer, ByVal FileType As eFileType)
        If FileType = eFileType.eToday Then
            If Names.Text <> "" Then IO.File.WriteAllText(TodayList_File_Path, Names.Text & vbTab & DOB & vbTab & TOB & vbTab & GenderIndex & vbCrLf)
            Exit Sub
        End If
        Dim Name As String = Trim(InputBox("Name of the person", "Add Name"))
        If Name = "" Then Exit Sub
        Dim Row As Integer = Namelist_GetCorrespondingIndex_from_mList(NameList, Name)
        If Row = 0 Then
            NameList(1.0) = Name
            NameList(2.0) = Name
            NameList(3.0) = DOB
            NameList(4.0) = TOB
            NameList(5.0) = GenderIndex
        Else
            NameList(eNameListColumn.DateofBirth, Row) = DOB
            NameList(eNameListColumn.TimeofReading, Row) = TOB
            NameList(eNameListColumn.Gender, Row) = GenderIndex
        End If
        WriteList(NameList_File_Path, NameList, 0)
        NameList_Read(NameList, Names)
        Namelist_Hightlight(Names, Name)
    End Sub

    Public Sub NameList_Delete(ByVal NameList As List_Class, ByVal Names As ListBox)
        Dim Row As Integer = Namelist_GetCorrespondingIndex_from_mList(NameList, Names.Text)
        If Row = 0 Then Exit Sub
        WriteList(NameList_File_Path, NameList, Row)
        NameList_Read(NameList, Names)
    End Sub

    ''' <summary>
    ''' The row of the name in the list, ignoring case; 0 when it is not there.
    ''' </summary>
    Public Function Namelist_GetCorrespondingIndex_from_mList(ByVal NameList As List_Class, ByVal Name As Object) As Integer
        For i As Integer = 1 To NameList.GetArrayCount(eNameListRow.Name)
            If StrComp(CStr(NameList(eNameListColumn.Name, i)), CStr(Name), CompareMethod.Text) = 0 Then Return i
        Next
        Return 0
    End Function

    Public Sub Namelist_Hightlight(ByVal Names As ListBox, ByVal Name As Object)
        Dim Index As Integer = Names.FindStringExact(CStr(Name))
        If Index >= 0 Then Names.SelectedIndex = Index
    End Sub
#End Region
End Module
