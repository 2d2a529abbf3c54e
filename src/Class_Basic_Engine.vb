' Builds a chart from a gender, birth date and birth time set through the enum-keyed default
' property. compute reads the date's record from Class_Binary10kCalendarModule and adds eight
' pillar values and twelve hidden stems to the base element store. It then derives a direction,
' ten luck pillars, the Houses of Life and Conception, and a life-cycle stage and strength for six
' positions. The getters only return what the last successful compute stored, so the three inputs
' must be set before compute. Nothing is filled in when the record lookup fails.
Partial Public Class Class_Basic_Engine
    Inherits Class_Basic_Element
    ''' <summary>
    ''' These three inputs are set through engineproperty and read by ComputeChart; origgen is
    ''' compared with eGender values to choose the direction.
    ''' </summary>
    Dim origgen As Integer
    Dim origbirthdate As Date
    ''' <summary>
    ''' Holds the birth time as an hhmm number, such as 1430 for 14:30, which is how
    ''' GetHourAnimalType's ranges read it.
    ''' </summary>
    Dim origbirthtime As Double
    ''' <summary>
    ''' ComputeChart sets this to +1 or -1; it is left unchanged when origgen matches neither
    ''' gender.
    ''' </summary>
    Public mFwdCycle As Integer
    Public mDaysFromSeasonMarker As Integer
    ''' <summary>
    ''' Slots 0 to 9 hold luck pillars 1 to 10, stepped from the month pillar: lps is wrapped into
    ''' 1..10 and lpb into 1..12.
    ''' </summary>
    Dim lpb(9), lps(9) As String 'luck pillar
    ''' <summary>
    ''' DetermineHouseofLife fills two columns by two rows through the two-index setter;
    ''' getHouseofLifeConception returns this same instance.
    ''' </summary>
    Dim HouseArray As New List_Class
    ''' <summary>
    ''' Slot 0 is unused; slots 1 to 6 are hour, day, month, year, House of Life and House of
    ''' Conception, matching the Select in the two getters.
    ''' </summary>
    Dim DM_LifeCycleStage_Description(6) As Class_Enum.eLifeCycleofTenHeavenlyStem
    Dim DM_LifeCycleStage_Strength(6) As Class_Enum.eLifeCycleStrength
    Public Function getHouseofLifeConception() As List_Class
        getHouseofLifeConception = HouseArray
    End Function
    ''' <summary>
    ''' An unlisted location returns the enum's default value, and so does every slot until a
    ''' compute succeeds.
    ''' </summary>
    Public Function getLIfeCycleStage(PillarType As Class_Enum.ePillarLocation) As Class_Enum.eLifeCycleofTenHeavenlyStem
        Select Case PillarType
            Case Is = Class_Enum.ePillarLocation.eHourPillar
                getLIfeCycleStage = DM_LifeCycleStage_Description(1)
            Case Is = Class_Enum.ePillarLocation.eDayPillar
                getLIfeCycleStage = DM_LifeCycleStage_Description(2)
            Case Is = Class_Enum.ePillarLocation.eMonthPillar
                getLIfeCycleStage = DM_LifeCycleStage_Description(3)
            Case Is = Class_Enum.ePillarLocation.eYearPillar
                getLIfeCycleStage = DM_LifeCycleStage_Description(4)
            Case Is = Class_Enum.ePillarLocation.eHouseofLife
                getLIfeCycleStage = DM_LifeCycleStage_Description(5)
            Case Is = Class_Enum.ePillarLocation.eHouseofConception
                getLIfeCycleStage = DM_LifeCycleStage_Description(6)

        End Select

    End Function
    Public Function getLIfeCycleStrength(PillarType As Class_Enum.ePillarLocation) As Class_Enum.eLifeCycleStrength
        Select Case PillarType
            Case Is = Class_Enum.ePillarLocation.eHourPillar
                getLIfeCycleStrength = DM_LifeCycleStage_Strength(1)
            Case Is = Class_Enum.ePillarLocation.eDayPillar
                getLIfeCycleStrength = DM_LifeCycleStage_Strength(2)
            Case Is = Class_Enum.ePillarLocation.eMonthPillar
                getLIfeCycleStrength = DM_LifeCycleStage_Strength(3)
            Case Is = Class_Enum.ePillarLocation.eYearPillar
                getLIfeCycleStrength = DM_LifeCycleStage_Strength(4)
            Case Is = Class_Enum.ePillarLocation.eHouseofLife
                getLIfeCycleStrength = DM_LifeCycleStage_Strength(5)
            Case Is = Class_Enum.ePillarLocation.eHouseofConception
                getLIfeCycleStrength = DM_LifeCycleStage_Strength(6)

        End Select
    End Function

    ''' <summary>
    ''' An enum argument binds here rather than to the Integer overload. Unlisted keys read back as
    ''' 0 and are ignored on set. Values are converted from Object when stored, so an unconvertible
    ''' value fails here rather than in compute.
    ''' </summary>
    Default Public Property engineproperty(ByVal index As Class_Enum.eProperty) As Object

        Get
            Select Case index
                Case Class_Enum.eProperty.GenderType
                    engineproperty = origgen
                Case Class_Enum.eProperty.Birthdate
                    engineproperty = origbirthdate
                Case Class_Enum.eProperty.Birthtime
                    engineproperty = origbirthtime
                Case Else
                    engineproperty = 0
            End Select
        End Get
        Set(ByVal value As Object)
            Select Case index
                Case Class_Enum.eProperty.GenderType
                    origgen = value
                Case Class_Enum.eProperty.Birthdate
                    origbirthdate = value
                Case Class_Enum.eProperty.Birthtime
                    origbirthtime = value
            End Select
        End Set
    End Property
    ''' <summary>
    ''' An Integer index 1 to 12 reads the hidden stem, as the base class's default property does.
    ''' </summary>
    Default Public ReadOnly Property engineproperty(ByVal index As Integer) As Object
        Get
            Return HiddenElement(index)
        End Get
    End Property
    ''' <summary>
    ''' StartingAge is the day count divided by 3, rounded on conversion to Integer: 10 days give 3
    ''' and 14 days give 5. It needs mFwdCycle from compute. Heavenly and Earthly take indexnumber 1
    ''' to 10, and any other type returns 0.
    ''' </summary>
    Public Function Get_LuckPillar_Parameter(indexnumber As Integer, LP_type As Class_Enum.eLuckPillarParameterType) As Integer
        If LP_type = Class_Enum.eLuckPillarParameterType.StartingAge Then
            Get_LuckPillar_Parameter = FindDaysFromSeasonMarker(origbirthdate, mFwdCycle) / 3
        ElseIf LP_type = Class_Enum.eLuckPillarParameterType.Heavenly Then
            Get_LuckPillar_Parameter = lps(indexnumber - 1)
        ElseIf LP_type = Class_Enum.eLuckPillarParameterType.Earthly Then
            Get_LuckPillar_Parameter = lpb(indexnumber - 1)
        ElseIf LP_type = Class_Enum.eLuckPillarParameterType.MaxCount Then
            Get_LuckPillar_Parameter = 10
        End If
    End Function
    ''' <summary>
    ''' Offsets 0, 3, 6 and 9 give the hour, day, month and year pillars three consecutive slots
    ''' each, in the order ComputeChart adds hidden stems. indexnumber runs 1 to 3.
    ''' </summary>
    Public Function GetHidden_Element(indexnumber As Integer, pillartype As Class_Enum.ePillarLocation) As Integer
        ' An Integer argument binds to the read-only Integer overload, so this reads hidden slots,
        ' not the inputs. For example, day pillar with index 2 reads slot 5. An unlisted pillar
        ' returns 0.
        If pillartype = Class_Enum.ePillarLocation.eHourPillar Then
            GetHidden_Element = Me.engineproperty(indexnumber)
        ElseIf pillartype = Class_Enum.ePillarLocation.eDayPillar Then
            GetHidden_Element = Me.engineproperty(3 + indexnumber)
        ElseIf pillartype = Class_Enum.ePillarLocation.eMonthPillar Then
            GetHidden_Element = Me.engineproperty(6 + indexnumber)
        ElseIf pillartype = Class_Enum.ePillarLocation.eYearPillar Then
            GetHidden_Element = Me.engineproperty(9 + indexnumber)
        End If
    End Function
    ''' <summary>
    ''' Indices 1 to 4 are stems and 5 to 8 are branches, following ComputeChart's add order, so
    ''' each half uses its own string function.
    ''' </summary>
    Public Function getchart_main_elementstr(ByVal index As Double) As String
        If index <= 4 Then Return Get_H_ElementString(Element(index))
        Return Get_E_ElementString(Element(index))
    End Function

    ''' <summary>
    ''' Steps run in dependency order: pillars first, because the hidden stems read the branches;
    ''' then the direction before the luck pillars; then the Houses before life-cycle slots 5 and 6
    ''' read HouseArray.
    ''' </summary>
    Private Sub ComputeChart()
        Dim i, j As Integer
        Dim CalendarFile As New Class_Binary10kCalendarModule
        Dim HiddenStemList As Class_Basic_List
        Dim Record As Class_Binary10kCalendarModule.DataRecord
        Record = New Class_Binary10kCalendarModule.DataRecord()
        ' When ReadRecord fails, nothing below runs and every derived field keeps its earlier
        ' value.
        If CalendarFile.ReadRecord(origbirthdate, Record) Then
            'pillar elements
            Call AddElement(Get_Hour_Element(origbirthtime, Record.dayS, Class_Enum.ePillarBranchType.Heavenly))
            Call AddElement(Record.dayS)
            Call AddElement(Record.monthS)
            Call AddElement(Record.yearS)
            Call AddElement(Get_Hour_Element(origbirthtime, Record.dayS, Class_Enum.ePillarBranchType.Earthly))
            Call AddElement(Record.dayB)
            Call AddElement(Record.monthB)
            Call AddElement(Record.yearB)

            ' Exactly three values are added per branch whatever the list holds. A row past the
            ' list's size reads back as -1, and the fixed count keeps GetHidden_Element's offsets
            ' of 3 aligned.
            For i = 5 To 8 'hidden elements
                HiddenStemList = Get_HiddenStem(Element(i))
                For j = 1 To 3
                    Call AddHiddenElement(HiddenStemList(1.0, j))

                Next j
                HiddenStemList.Re_Initialize()
            Next i
            'find the basic lifestyle
            If isYang(Record.yearS, Class_Enum.ePillarBranchType.Heavenly) Then
                ' With a yang year stem, female runs backward (-1) and male forward (+1); a yin
                ' year stem swaps them.
                If origgen = eGender.Female Then mFwdCycle = -1
                If origgen = eGender.Male Then mFwdCycle = 1
            Else
                If origgen = eGender.Female Then mFwdCycle = 1
                If origgen = eGender.Male Then mFwdCycle = -1
            End If
            mDaysFromSeasonMarker = FindDaysFromSeasonMarker(origbirthdate, mFwdCycle)
            'calculate the luck pillar
            For i = 0 To 9
                ' Pillar n is the month stem and branch stepped n places in the cycle direction,
                ' and one wrap suffices because the step is at most 10. Forward from stem 9:
                ' pillar 1 is 10, pillar 2 is 11 - 10 = 1. Backward from branch 1: pillar 1 is 0 +
                ' 12 = 12.
                lps(i) = Record.monthS + mFwdCycle * (i + 1)
                If lps(i) > 10 Then lps(i) -= 10
                If lps(i) <= 0 Then lps(i) += 10
                lpb(i) = Record.monthB + mFwdCycle * (i + 1)
                If lpb(i) > 12 Then lpb(i) -= 12
                If lpb(i) <= 0 Then lpb(i) += 12
            Next i
            'Find the House of Conception/Life

            Call DetermineHouseofLife()

            For i = 1 To 4
                ' Slot i pairs the day stem with branch Element(4 + i), so slot 1 uses the hour
                ' branch and slot 4 the year branch.
                DM_LifeCycleStage_Description(i) = TenHeavelyStemLifeCycleStage(Element(2), Element(4 + i))
                DM_LifeCycleStage_Strength(i) = TenHeavelyStemLifeCycleStrength(DM_LifeCycleStage_Description(i))

            Next i
            'House of Life & Conception
            DM_LifeCycleStage_Description(5) = TenHeavelyStemLifeCycleStage(Element(2), HouseArray(1.0, 2.0))
            DM_LifeCycleStage_Strength(5) = TenHeavelyStemLifeCycleStrength(DM_LifeCycleStage_Description(5))
            DM_LifeCycleStage_Description(6) = TenHeavelyStemLifeCycleStage(Element(2), HouseArray(2.0, 2.0))
            DM_LifeCycleStage_Strength(6) = TenHeavelyStemLifeCycleStrength(DM_LifeCycleStage_Description(6))

        Else
            Exit Sub
        End If
    End Sub
    ''' <summary>
    ''' Column 1 is the House of Life and column 2 the House of Conception; row 1 holds the stem and
    ''' row 2 the branch. Life counts from the month and hour branches, and its stem follows the
    ''' year stem as the month stems do.
    ''' </summary>
    Private Sub DetermineHouseofLife()
        ' Adding 24 keeps the result non-negative, because Mod keeps the dividend's sign; 0 then
        ' becomes 12. Month branch 12 and hour branch 12 give 8 - 24 = -16, Mod 12 = -4, +24 = 20,
        ' Mod 12 = 8.
        Dim LifeBranch As Integer = ((8 - Element(7) - Element(5)) Mod 12 + 24) Mod 12
        If LifeBranch = 0 Then LifeBranch = 12
        ' Year stem 1 with LifeBranch 4 gives (0 * 2 + 2 + 13 Mod 12) Mod 10 + 1 = 4; the final
        ' Mod 10 + 1 keeps the stem within 1..10.
        HouseArray(1.0, 1.0) = (((Element(4) - 1) Mod 5) * 2 + 2 + (LifeBranch + 9) Mod 12) Mod 10 + 1
        HouseArray(1.0, 2.0) = LifeBranch
        ' Conception moves the month stem on by one and the month branch on by three. Stem 10
        ' gives 1, and branch 12 gives 14 Mod 12 + 1 = 3.
        HouseArray(2.0, 1.0) = Element(3) Mod 10 + 1
        HouseArray(2.0, 2.0) = (Element(7) + 2) Mod 12 + 1
    End Sub
    ''' <summary>
    ''' Set gender, birth date and birth time before calling this.
    ''' </summary>
    Public Sub compute()
        ComputeChart()

    End Sub
    ''' <summary>
    ''' Earthly returns the hour branch. Heavenly folds the day stem into 1..5 and adds twice
    ''' (folded stem - 1) to the branch, wrapping once past 10. Day stem 7 folds to 2, and at 1430
    ''' (branch 8) gives 2 + 8 = 10. Any other BranchType returns 0.
    ''' </summary>
    Private Function Get_Hour_Element(birthHour As Double, DayHeavenStem As Integer, BranchType As Class_Enum.ePillarBranchType) As Integer
        Dim Day_H_Stem As Integer = DayHeavenStem
        Dim newMonth_h As Integer = 0
        If Day_H_Stem >= 6 Then Day_H_Stem -= 5
        If BranchType = Class_Enum.ePillarBranchType.Earthly Then
            Return GetHourAnimalType(birthHour)
        ElseIf BranchType = Class_Enum.ePillarBranchType.Heavenly Then
            newMonth_h = (Day_H_Stem - 1) * 2 + GetHourAnimalType(birthHour)
            ' Births at 2300-2359 share branch 1 with 0000-0059 but take a stem two places later;
            ' day stem 1 at 2330 gives 0 + 1 + 2 = 3.
            If isLateRate(birthHour) Then newMonth_h += 2
            If newMonth_h > 10 Then newMonth_h -= 10
            Return newMonth_h
        End If
    End Function
    ''' <summary>
    ''' Two-hour bands run from odd hours, and both 0000-0059 and 2300-2359 map to 1. The Double
    ''' argument becomes a String here and Val reads it back. Values in no band, such as 60 to 99,
    ''' return -1.
    ''' </summary>
    Private Function GetHourAnimalType(Hour As String) As Integer
        Dim HourValue As Double = Val(Hour)
        If HourValue >= 0 And HourValue <= 59 Then Return 1
        If HourValue >= 100 And HourValue <= 259 Then Return 2
        If HourValue >= 300 And HourValue <= 459 Then Return 3
        If HourValue >= 500 And HourValue <= 659 Then Return 4
        If HourValue >= 700 And HourValue <= 859 Then Return 5
        If HourValue >= 900 And HourValue <= 1059 Then Return 6
        If HourValue >= 1100 And HourValue <= 1259 Then Return 7
        If HourValue >= 1300 And HourValue <= 1459 Then Return 8
        If HourValue >= 1500 And HourValue <= 1659 Then Return 9
        If HourValue >= 1700 And HourValue <= 1859 Then Return 10
        If HourValue >= 1900 And HourValue <= 2059 Then Return 11
        If HourValue >= 2100 And HourValue <= 2259 Then Return 12
        If HourValue >= 2300 And HourValue <= 2359 Then Return 1
        Return -1
    End Function
    Private Function isLateRate(Hour As String) As Boolean
        Dim HourValue As Double = Val(Hour)
        isLateRate = False
        If HourValue >= 2300 And HourValue <= 2359 Then Return True
    End Function
    ''' <summary>
    ''' Each stem gets a starting offset. Odd stems count stages forward through (branch + offset)
    ''' Mod 12, even stems backward, with 0 as Birth either way. For stem 1, branch 12 gives Birth
    ''' and branch 1 gives Bath. For stem 2, branch 7 gives Birth and branch 6 gives Bath.
    ''' </summary>
    Private Function TenHeavelyStemLifeCycleStage(H_Element As Integer, E_Element As Integer) As Class_Enum.eLifeCycleofTenHeavenlyStem
        Dim StartOffset As Integer
        ' NA remains only when the sum is negative, since Mod keeps the sign and no case then
        ' matches.
        TenHeavelyStemLifeCycleStage = Class_Enum.eLifeCycleofTenHeavenlyStem.NA
        Select Case H_Element
            Case 1
                StartOffset = 0
            Case 3
                StartOffset = 9
            Case 5
                StartOffset = 9
            Case 7
                StartOffset = 6
            Case 9
                StartOffset = 3
            Case 2
                StartOffset = 5
            Case 4
                StartOffset = 2
            Case 6
                StartOffset = 2
            Case 8
                StartOffset = 11
            Case 10
                StartOffset = 8
        End Select
        If H_Element = 1 Or H_Element = 3 Or H_Element = 5 Or H_Element = 7 Or H_Element = 9 Then
            Select Case (E_Element + StartOffset) Mod 12
                Case 0
                    Return Class_Enum.eLifeCycleofTenHeavenlyStem.Birth
                Case 1
                    Return Class_Enum.eLifeCycleofTenHeavenlyStem.Bath
                Case 2
                    Return Class_Enum.eLifeCycleofTenHeavenlyStem.Attire
                Case 3
                    Return Class_Enum.eLifeCycleofTenHeavenlyStem.Coming_of_Age
                Case 4
                    Return Class_Enum.eLifeCycleofTenHeavenlyStem.Prosperity_Peak
                Case 5
                    Return Class_Enum.eLifeCycleofTenHeavenlyStem.Ageing
                Case 6
                    Return Class_Enum.eLifeCycleofTenHeavenlyStem.Sickness
                Case 7
                    Return Class_Enum.eLifeCycleofTenHeavenlyStem.Death
                Case 8
                    Return Class_Enum.eLifeCycleofTenHeavenlyStem.Grave
                Case 9
                    Return Class_Enum.eLifeCycleofTenHeavenlyStem.Repose
                Case 10
                    Return Class_Enum.eLifeCycleofTenHeavenlyStem.Conception
                Case 11
                    Return Class_Enum.eLifeCycleofTenHeavenlyStem.Nurture
            End Select
        Else
            Select Case (E_Element + StartOffset) Mod 12
                Case 0
                    Return Class_Enum.eLifeCycleofTenHeavenlyStem.Birth
                Case 11
                    Return Class_Enum.eLifeCycleofTenHeavenlyStem.Bath
                Case 10
                    Return Class_Enum.eLifeCycleofTenHeavenlyStem.Attire
                Case 9
                    Return Class_Enum.eLifeCycleofTenHeavenlyStem.Coming_of_Age
                Case 8
                    Return Class_Enum.eLifeCycleofTenHeavenlyStem.Prosperity_Peak
                Case 7
                    Return Class_Enum.eLifeCycleofTenHeavenlyStem.Ageing
                Case 6
                    Return Class_Enum.eLifeCycleofTenHeavenlyStem.Sickness
                Case 5
                    Return Class_Enum.eLifeCycleofTenHeavenlyStem.Death
                Case 4
                    Return Class_Enum.eLifeCycleofTenHeavenlyStem.Grave
                Case 3
                    Return Class_Enum.eLifeCycleofTenHeavenlyStem.Repose
                Case 2
                    Return Class_Enum.eLifeCycleofTenHeavenlyStem.Conception
                Case 1
                    Return Class_Enum.eLifeCycleofTenHeavenlyStem.Nurture
            End Select

        End If
        Exit Function
    End Function
    ''' <summary>
    ''' Birth, Coming_of_Age and Prosperity_Peak are Strong; Ageing and Grave are Average; every
    ''' other stage, NA included, is Weak.
    ''' </summary>
    Private Function TenHeavelyStemLifeCycleStrength(StageLifeCycle As Class_Enum.eLifeCycleofTenHeavenlyStem) As Class_Enum.eLifeCycleStrength
        If (StageLifeCycle = Class_Enum.eLifeCycleofTenHeavenlyStem.Coming_of_Age) Or (StageLifeCycle = Class_Enum.eLifeCycleofTenHeavenlyStem.Prosperity_Peak) Or (StageLifeCycle = Class_Enum.eLifeCycleofTenHeavenlyStem.Birth) Then
            Return Class_Enum.eLifeCycleStrength.Strong
        ElseIf (StageLifeCycle = Class_Enum.eLifeCycleofTenHeavenlyStem.Ageing) Or (StageLifeCycle = Class_Enum.eLifeCycleofTenHeavenlyStem.Grave) Then
            Return Class_Enum.eLifeCycleStrength.Average
        Else
            Return Class_Enum.eLifeCycleStrength.Weak
        End If
    End Function

End Class
