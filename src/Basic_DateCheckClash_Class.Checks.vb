Partial Public Class Basic_DateCheckClash_Class
    ''' <summary>
    ''' The pillar options, in the order of ePillarProperty: stems 1 to 4, branches 5 to 8.
    ''' </summary>
    Public Enum eChart
        H_Hour = 1
        H_Day = 2
        H_Month = 3
        H_Year = 4
        E_Hour = 5
        E_Day = 6
        E_Month = 7
        E_Year = 8
    End Enum

    Public Sub SetPillarCheckOption(ByVal Index As ePillarProperty, ByVal value As Boolean)
        Option_PillarCheck_Enable(Index) = value
    End Sub

    ''' <summary>
    ''' Checks each person's enabled pillars against each date's pillar.
    ''' </summary>
    Private Sub Check_Pillar_Normal(ByVal CheckPunishmentType As ePunishmentType)
        CheckDates(CheckPunishmentType, False)
    End Sub

    ''' <summary>
    ''' Checks each person's pillars that hold the resource element, the element that gives birth
    ''' to the day master, against each date's pillar.
    ''' </summary>
    Private Sub Check_Pillar_Based_on_ResourceElement(ByVal CheckPunishmentType As ePunishmentType)
        CheckDates(CheckPunishmentType, True)
    End Sub

    ''' <summary>
    ''' Walks the dates from the starting test date over the years to process, a day, a month or a
    ''' year at a time (a year when no rate is set). The date's day, month or year pillar is compared
    ''' as the step is. A date where every person clashes goes into ListofClashDays, one column per
    ''' year from the starting date.
    ''' </summary>
    Private Sub CheckDates(ByVal CheckPunishmentType As ePunishmentType, ByVal ResourceElement As Boolean)
        Dim StartDate As Date = CDate(mStartingDateofTest)
        Dim TestDate As Date = StartDate
        Dim DatePillar As Integer = 4
        Dim YearColumn As Integer = 1
        If mIncrementaldayrate = eIncrementalRate.eRate_Daily Then DatePillar = 2
        If mIncrementaldayrate = eIncrementalRate.eRate_Monthly Then DatePillar = 3
        Do While TestDate < StartDate.AddYears(mMaxYearToProcess)
            If TestDate >= StartDate.AddYears(YearColumn) Then YearColumn += 1
            Dim DateText As String = DateToText(TestDate)
            DateEngine.Init(DateText, "1200", 0)
            DateEngine.compute()
            For PersonIndex As Integer = 1 To mPersonIndexCount
                PersonClashFlag(PersonIndex) = False
                For Pillar As Integer = 1 To 8
                    Dim Person As Engine = PersonEngine(PersonIndex)
                    Dim Wanted As Boolean = Option_PillarCheck_Enable(Pillar)
                    If ResourceElement Then
                        Wanted = BirthDestroyCycle(Get_ElementNature(Person.Element(2), ePillarBranchType.Heavenly),
                            Get_ElementNature(Person.Element(Pillar), If(Pillar <= 4, ePillarBranchType.Heavenly, ePillarBranchType.Earthly))) = eBirthDestroy.BirthElement
                    End If
                    If Wanted AndAlso If(Pillar <= 4,
                        CheckforClashes(Person.Element(Pillar), DateEngine.Element(DatePillar), -1, -1, CheckPunishmentType),
                        CheckforClashes(-1, -1, Person.Element(Pillar), DateEngine.Element(DatePillar + 4), CheckPunishmentType)) Then
                        PersonClashFlag(PersonIndex) = True
                    End If
                Next
            Next
            If mPersonIndexCount > 0 AndAlso isAllClashFlagTrue() Then
                ListofClashDays(CheckPunishmentType)(YearColumn) = DateText
            End If
            If mIncrementaldayrate = eIncrementalRate.eRate_Daily Then
                TestDate = TestDate.AddDays(1)
            ElseIf mIncrementaldayrate = eIncrementalRate.eRate_Monthly Then
                TestDate = TestDate.AddMonths(1)
            Else
                TestDate = TestDate.AddYears(1)
            End If
        Loop
    End Sub

    ''' <summary>
    ''' Lists the years of the clash dates of every punishment type, each year once.
    ''' </summary>
    Private Sub ConsolidateClashYears()
        Dim Years As New List(Of String)
        For Index3 As Integer = 1 To cMAX_PUNISHMENT_TO_HANDLE
            For Index1 As Integer = 1 To mMaxYearToProcess
                For Index2 As Integer = 1 To ListofClashDays(Index3).GetArrayCount(Index1)
                    Dim ClashYear As String = getDateComponentStr(ListofClashDays(Index3)(Index1, Index2), eDateComponent.eYear)
                    If Not Years.Contains(ClashYear) Then Years.Add(ClashYear)
                Next
            Next
        Next
        Years.Sort()
        mAnalysisResults = "-===== List of Clash Years ====-" & vbCrLf & Join(Years.ToArray(), vbCrLf)
    End Sub
End Class
