' Collects up to ten people's charts, runs the selected punishment-type checks against them, and
' builds a text report in mAnalysisResults. Callers set options through the Set methods, add
' people with Init, then call Compute_Basic_DateCheckClass. That call logs the people and enabled
' options, computes each person's Engine, sends each enabled type to either the resource-element
' or the normal pillar check, and prints ListofClashDays year by year. The result getters then
' either return that log or overwrite it with a flattened list of every stored clash entry.
' CheckforClashes is the per-pair test, gated both by the requested type and by that type's enable
' flag.
Partial Public Class Basic_DateCheckClash_Class
    Inherits Class_Combination

    ''' <summary>
    ''' Sizes PersonEngine and PersonClashFlag; both are declared with upper bound 10, so slots 1 to
    ''' 10 hold people and slot 0 stays unused.
    ''' </summary>
    Private Const cMAX_cNO_OF_PERSON_TO_CHECK As Integer = 10
    ''' <summary>
    ''' Upper limit accepted by SetYearsToProcess; larger requests are ignored rather than clamped.
    ''' </summary>
    Private Const cMAX_YEAR_MODULE_CAN_HANDLE As Integer = 100
    Private Const cMAX_DAYS_PER_YEAR_CAN_HANDLE As Integer = 100

    ''' <summary>
    ''' Selects which pillar check Compute_Basic_DateCheckClass runs and which consolidation the
    ''' non-debug result getter uses.
    ''' </summary>
    Public Enum Basic_DateCheckClash_eFacilitiesType
        DetectBasicClashes = 1
        DetectResourceElement = 2
    End Enum

    ''' <summary>
    ''' One slot per punishment type, used as the upper bound of ListofClashDays and
    ''' Option_ClashTypeCheck_Enable; loops run 1 to 7, leaving index 0 unused.
    ''' Option_PillarCheck_Enable is sized 8 to match the 1 to cMAX_PUNISHMENT_TO_HANDLE + 1 loop in
    ''' Re_Initialize.
    ''' </summary>
    Public Const cMAX_PUNISHMENT_TO_HANDLE As Integer = 7
    '-----------------------------------------------------------------------------
    '-------- VARIABLES NEEDED TO PERFORM DATE CHECKING ON A PARTICULAR PERSON
    '-----------------------------------------------------------------------------
    Private DateEngine As New Engine
    Private HouseArray As New List_Class  'Store the no of the house  (1 -> 12)
    ''' <summary>
    ''' Clash entries per punishment type; each List_Class is read as (year index, entry index),
    ''' with GetArrayCount(year) giving the number of entries for that year. Fresh lists are created
    ''' only in Re_Initialize, not by Compute_Basic_DateCheckClass.
    ''' </summary>
    Private ListofClashDays(cMAX_PUNISHMENT_TO_HANDLE) As List_Class
    '-----------------------------------------------------------------------------
    '-------- VARIABLES NEEDED TO PERFORM OPTION PILLARCHECK
    '-----------------------------------------------------------------------------
    Private PersonEngine(cMAX_cNO_OF_PERSON_TO_CHECK) As Engine
    ''' <summary>
    ''' Per-person hit flags read by isAllClashFlagTrue and atleast_1_ClashFlagTrue, indexed the
    ''' same way as PersonEngine.
    ''' </summary>
    Private PersonClashFlag(cMAX_cNO_OF_PERSON_TO_CHECK) As Boolean
    ''' <summary>
    ''' Indexed by eChart values when Compute_Basic_DateCheckClass logs the enabled pillar options;
    ''' Re_Initialize clears slots 1 to 8.
    ''' </summary>
    Private Option_PillarCheck_Enable(8) As Boolean
    Private Option_PillarCheckList As New List_Class
    '-----------------------------------------------------------------------------
    '-------- VARIABLES NEEDED TO RUN PER ANALYZE OPTION
    '-----------------------------------------------------------------------------
    Private Option_ClashTypeCheck_Enable(cMAX_PUNISHMENT_TO_HANDLE) As Boolean
    ''' <summary>
    ''' Number of years, starting at index 1, that the print and consolidation loops walk in each
    ''' ListofClashDays list; defaults to 5 and is not reset by Re_Initialize.
    ''' </summary>
    Private mMaxYearToProcess As Integer = 5
    ''' <summary>
    ''' Count of people added through Init, which is also the highest filled PersonEngine slot;
    ''' Re_Initialize does not reset it.
    ''' </summary>
    Private mPersonIndexCount As Integer = 0
    ''' <summary>
    ''' Set to today's date by Re_Initialize; SetStartingTestDate overrides it.
    ''' </summary>
    Private mStartingDateofTest As String
    ''' <summary>
    ''' Shared output buffer: Compute_Basic_DateCheckClass writes the full log here and the
    ''' consolidation routines overwrite it, so what a getter returns depends on which of them ran
    ''' last.
    ''' </summary>
    Private mAnalysisResults As String
    ''' <summary>
    ''' Gates the per-hit lines CheckforClashes appends to the log; Re_Initialize sets it to False.
    ''' </summary>
    Private mOutputFlag As Boolean
    Private mIncrementaldayrate As eIncrementalRate

    ''' <summary>
    ''' Read by Compute_Basic_DateCheckClass and the non-debug getter; Re_Initialize resets it to
    ''' DetectBasicClashes, so SetFacilityOption must be called after any reset.
    ''' </summary>
    Private mFacilityOption As Basic_DateCheckClash_eFacilitiesType
    Public Sub SetFacilityOption(ByVal InputOption As Basic_DateCheckClash_eFacilitiesType)
        mFacilityOption = InputOption
    End Sub

    Public Sub SetIncrementalRate(ByVal rate As eIncrementalRate)
        mIncrementaldayrate = rate
    End Sub

    Public Sub SetStartingTestDate(ByVal data As String)
        mStartingDateofTest = data
    End Sub

    ''' <summary>
    ''' The enum value is used directly as the array index, so only values 0 to 7 are valid and
    ''' anything else throws IndexOutOfRangeException. Re_Initialize clears these flags, so set them
    ''' after a reset, not before.
    ''' </summary>
    Public Sub SetClashTypeCheckOption(ByVal Index As ePunishmentType, ByVal value As Boolean)
        Option_ClashTypeCheck_Enable(Index) = value
    End Sub

    ''' <summary>
    ''' In debug mode this returns whatever mAnalysisResults holds, normally the log from
    ''' Compute_Basic_DateCheckClass. Otherwise it first rebuilds the buffer through
    ''' ConsolidateClashYears or ConsolidateClashDates. ConsolidateClashDates replaces the log
    ''' entirely, so a later debug call returns the consolidated list and not the log.
    ''' </summary>
    Public Function Get_Basic_DateCheckClass_Result(ByVal DebugMode As Boolean) As String
        Dim outputresults As String = ""
        If DebugMode Then
            outputresults = mAnalysisResults
        Else
            If mFacilityOption = Basic_DateCheckClash_eFacilitiesType.DetectResourceElement Then
                ConsolidateClashYears()
            Else
                ConsolidateClashDates()
            End If
            outputresults = mAnalysisResults
        End If
        Return outputresults
    End Function

    ''' <summary>
    ''' Always rebuilds mAnalysisResults in the star-separated form, whatever the facility option,
    ''' and returns it.
    ''' </summary>
    Public Function Get_Basic_DateCheckClass_Result_inlineformat() As String
        ConsolidateClashDates_to_InlineFormat()
        Return mAnalysisResults
    End Function

    ''' <summary>
    ''' Values up to 100 are stored as given, including zero or negatives, which make the year loops
    ''' run no times; a value of 101 or more keeps the previous setting, which is 5 by default.
    ''' </summary>
    Public Sub SetYearsToProcess(ByVal value As Integer)
        If value <= cMAX_YEAR_MODULE_CAN_HANDLE Then
            mMaxYearToProcess = value
        End If
    End Sub

    ''' <summary>
    ''' Adds one person in the next free slot: the first call fills slot 1 and the tenth fills slot
    ''' 10, while an eleventh indexes past the array bound of 10 and throws.
    ''' </summary>
    Public Sub Init(ByVal DOB As String, _
                        ByVal TOB As String, _
                        ByVal Gender As Integer)
        mPersonIndexCount = mPersonIndexCount + 1
        PersonEngine(mPersonIndexCount) = New Engine
        PersonEngine(mPersonIndexCount).Init(DOB, TOB, Gender)
    End Sub

    ''' <summary>
    ''' Restores default options and fresh containers: empty ListofClashDays lists, blank Engines
    ''' for slots 1 to 10, and every pillar and clash-type flag off. mMaxYearToProcess,
    ''' mIncrementaldayrate and mPersonIndexCount keep their values.
    ''' </summary>
    Public Sub Re_Initialize()
        mAnalysisResults = ""
        mFacilityOption = Basic_DateCheckClash_eFacilitiesType.DetectBasicClashes
        ' The Date is converted implicitly to the string field, so the stored text follows the
        ' current culture's date format.
        mStartingDateofTest = Date.Now.Date
        Option_PillarCheckList.Re_Initialize()
        For Index As Integer = 1 To cMAX_PUNISHMENT_TO_HANDLE
            ListofClashDays(Index) = New List_Class
        Next
        For Index As Integer = 1 To cMAX_cNO_OF_PERSON_TO_CHECK
            PersonEngine(Index) = New Engine
        Next
        ' One loop covers both flag arrays: Index runs 1 to 8 and clears every pillar flag, while
        ' the inner test stops at 7 so that Option_ClashTypeCheck_Enable, whose upper bound is 7,
        ' is not overrun.
        For Index As Integer = 1 To cMAX_PUNISHMENT_TO_HANDLE + 1
            Option_PillarCheck_Enable(Index) = False
            If Index < cMAX_PUNISHMENT_TO_HANDLE + 1 Then
                Option_ClashTypeCheck_Enable(Index) = False
            End If
        Next
        mOutputFlag = False
    End Sub

    ''' <summary>
    ''' The constructor defers to Re_Initialize, so a new instance starts with the same defaults as
    ''' a reset one.
    ''' </summary>
    Public Sub New()
        Re_Initialize()
    End Sub

    ''' <summary>
    ''' Runs one full check and writes a log into mAnalysisResults, overwriting any earlier content.
    ''' It needs at least one Init call first; with none it records only the header and the
    ''' zero-count note. Options must be set beforehand because the logged option list and the
    ''' dispatch read the same flags.
    ''' </summary>
    Public Sub Compute_Basic_DateCheckClass()
        mAnalysisResults = "-----=== DATE CHECK MODULE STARTED ===-----" & vbCrLf
        mAnalysisResults += "-----=== Check for particular pillar ===-----" & vbCrLf
        mAnalysisResults += vbCrLf & vbCrLf
        If mPersonIndexCount = 0 Then
            mAnalysisResults = mAnalysisResults & "Person Index Count = 0"
            Exit Sub
        End If
        '----------------------------------------------------
        '--- PRINT OUT THE LIST OF PERSON TO BE CHECKED 
        '----------------------------------------------------
        mAnalysisResults = mAnalysisResults & "-----=== Data of person(s) to be checked ===----- " & vbCrLf
        ' The Double loop counter only takes whole values from 1 to mPersonIndexCount and is
        ' converted to an integer index when used on PersonEngine.
        For PersonIndex As Double = 1 To mPersonIndexCount
            mAnalysisResults = mAnalysisResults & "Person Name: " & PersonEngine(PersonIndex).mName & vbCrLf
            mAnalysisResults = mAnalysisResults & "Person Gender : " & PersonEngine(PersonIndex).mGender & vbCrLf
            mAnalysisResults = mAnalysisResults & "Person DOB  : " & PersonEngine(PersonIndex).mDOB & vbCrLf
            mAnalysisResults = mAnalysisResults & "Person TOB: " & PersonEngine(PersonIndex).mTOB & vbCrLf & vbCrLf
            mAnalysisResults = mAnalysisResults & vbCrLf
        Next
        '----------------------------------------------------
        '--- PRINT OUT THE LIST OF OPTION ENABLED
        '----------------------------------------------------
        mAnalysisResults = mAnalysisResults & "-----=== Option(s) enabled ===----- " & vbCrLf
        ' Only the eight eChart pillar flags are reported, in a fixed order.
        If Option_PillarCheck_Enable(eChart.H_Hour) = True Then
            mAnalysisResults = mAnalysisResults & "H.Hour Option Enabled" & vbCrLf
        End If
        If Option_PillarCheck_Enable(eChart.H_Day) = True Then
            mAnalysisResults = mAnalysisResults & "H.Day Option Enabled" & vbCrLf
        End If
        If Option_PillarCheck_Enable(eChart.H_Month) = True Then
            mAnalysisResults = mAnalysisResults & "H.Month Option Enabled" & vbCrLf
        End If
        If Option_PillarCheck_Enable(eChart.H_Year) = True Then
            mAnalysisResults = mAnalysisResults & "H.Year Option Enabled" & vbCrLf
        End If
        If Option_PillarCheck_Enable(eChart.E_Hour) = True Then
            mAnalysisResults = mAnalysisResults & "E.Hour Option Enabled" & vbCrLf
        End If
        If Option_PillarCheck_Enable(eChart.E_Day) = True Then
            mAnalysisResults = mAnalysisResults & "E.Day Option Enabled" & vbCrLf
        End If
        If Option_PillarCheck_Enable(eChart.E_Month) = True Then
            mAnalysisResults = mAnalysisResults & "E.Month Option Enabled" & vbCrLf
        End If
        If Option_PillarCheck_Enable(eChart.E_Year) = True Then
            mAnalysisResults = mAnalysisResults & "E.Year Option Enabled" & vbCrLf
        End If

        ' Clash-type flags are reported in a fixed order, which the dispatch and print sections
        ' below repeat.
        If Option_ClashTypeCheck_Enable(ePunishmentType.Normal_Clash) = True Then
            mAnalysisResults = mAnalysisResults & "Normal_Clash" & vbCrLf
        End If
        If Option_ClashTypeCheck_Enable(ePunishmentType.Ungrateful_Punishment) = True Then
            mAnalysisResults = mAnalysisResults & "Ungrateful_Punishment" & vbCrLf
        End If
        If Option_ClashTypeCheck_Enable(ePunishmentType.Bully_Punishment) = True Then
            mAnalysisResults = mAnalysisResults & "Bully_Punishment" & vbCrLf
        End If
        If Option_ClashTypeCheck_Enable(ePunishmentType.Uncivilized_Punishment) = True Then
            mAnalysisResults = mAnalysisResults & "Uncivilized_Punishment" & vbCrLf
        End If
        If Option_ClashTypeCheck_Enable(ePunishmentType.Self_punishment) = True Then
            mAnalysisResults = mAnalysisResults & "Self_punishment" & vbCrLf
        End If
        If Option_ClashTypeCheck_Enable(ePunishmentType.Destruction) = True Then
            mAnalysisResults = mAnalysisResults & "Destruction" & vbCrLf
        End If
        If Option_ClashTypeCheck_Enable(ePunishmentType.Harm_6) Then
            mAnalysisResults = mAnalysisResults & "Harm_6" & vbCrLf
        End If
        '----------------------------------------------------
        '--- COMPUTE THE CHART FOR DATE ENGINE AGAINST PERSON
        '----------------------------------------------------
        For PersonIndex As Double = 1 To mPersonIndexCount
            PersonEngine(PersonIndex).compute()
        Next

        ' The facility option picks one checking routine for the whole run, and each enabled clash
        ' type is passed to it in its own call.
        If mFacilityOption = Basic_DateCheckClash_eFacilitiesType.DetectResourceElement Then
            If Option_ClashTypeCheck_Enable(ePunishmentType.Normal_Clash) = True Then
                Check_Pillar_Based_on_ResourceElement(ePunishmentType.Normal_Clash)
            End If
            If Option_ClashTypeCheck_Enable(ePunishmentType.Ungrateful_Punishment) = True Then
                Check_Pillar_Based_on_ResourceElement(ePunishmentType.Ungrateful_Punishment)
            End If
            If Option_ClashTypeCheck_Enable(ePunishmentType.Bully_Punishment) = True Then
                Check_Pillar_Based_on_ResourceElement(ePunishmentType.Bully_Punishment)
            End If
            If Option_ClashTypeCheck_Enable(ePunishmentType.Uncivilized_Punishment) = True Then
                Check_Pillar_Based_on_ResourceElement(ePunishmentType.Uncivilized_Punishment)
            End If
            If Option_ClashTypeCheck_Enable(ePunishmentType.Self_punishment) = True Then
                Check_Pillar_Based_on_ResourceElement(ePunishmentType.Self_punishment)
            End If
            If Option_ClashTypeCheck_Enable(ePunishmentType.Destruction) = True Then
                Check_Pillar_Based_on_ResourceElement(ePunishmentType.Destruction)
            End If
            If Option_ClashTypeCheck_Enable(ePunishmentType.Harm_6) Then
                Check_Pillar_Based_on_ResourceElement(ePunishmentType.Harm_6)
            End If
        Else
            If Option_ClashTypeCheck_Enable(ePunishmentType.Normal_Clash) = True Then
                Check_Pillar_Normal(ePunishmentType.Normal_Clash)
            End If
            If Option_ClashTypeCheck_Enable(ePunishmentType.Ungrateful_Punishment) = True Then
                Check_Pillar_Normal(ePunishmentType.Ungrateful_Punishment)
            End If
            If Option_ClashTypeCheck_Enable(ePunishmentType.Bully_Punishment) = True Then
                Check_Pillar_Normal(ePunishmentType.Bully_Punishment)
            End If
            If Option_ClashTypeCheck_Enable(ePunishmentType.Uncivilized_Punishment) = True Then
                Check_Pillar_Normal(ePunishmentType.Uncivilized_Punishment)
            End If
            If Option_ClashTypeCheck_Enable(ePunishmentType.Self_punishment) = True Then
                Check_Pillar_Normal(ePunishmentType.Self_punishment)
            End If
            If Option_ClashTypeCheck_Enable(ePunishmentType.Destruction) = True Then
                Check_Pillar_Normal(ePunishmentType.Destruction)
            End If
            If Option_ClashTypeCheck_Enable(ePunishmentType.Harm_6) Then
                Check_Pillar_Normal(ePunishmentType.Harm_6)
            End If
        End If
        

        '----------------------------------------------------------------
        '----------- PRINT OUT THE CLASH DATE
        '----------------------------------------------------------------
        mAnalysisResults += "--==================================--" & vbCrLf
        mAnalysisResults += "--==== LIST OF COMMON CLASH DAYS ===--" & vbCrLf
        mAnalysisResults += "--==================================--" & vbCrLf & vbCrLf & vbCrLf
        If Option_ClashTypeCheck_Enable(ePunishmentType.Normal_Clash) = True Then
            mAnalysisResults += "--==== Normal Clash ===--" & vbCrLf
            ' Entries stored under a year above mMaxYearToProcess are not printed.
            For Index1 As Double = 1 To mMaxYearToProcess
                For Index2 As Double = 1 To ListofClashDays(ePunishmentType.Normal_Clash).GetArrayCount(Index1)
                    ' ListofClashDays(type)(year, n) reads the nth entry stored for that year
                    ' through the List_Class default indexer.
                    mAnalysisResults = mAnalysisResults & ListofClashDays(ePunishmentType.Normal_Clash)(Index1, Index2)
                    mAnalysisResults += vbCrLf
                Next
            Next
        End If
        If Option_ClashTypeCheck_Enable(ePunishmentType.Ungrateful_Punishment) = True Then
            ' Each later heading starts with a blank line that separates it from the section
            ' before.
            mAnalysisResults += vbCrLf & "--==== Ungrateful_Punishment ===--" & vbCrLf
            For Index1 As Double = 1 To mMaxYearToProcess
                For Index2 As Double = 1 To ListofClashDays(ePunishmentType.Ungrateful_Punishment).GetArrayCount(Index1)
                    mAnalysisResults = mAnalysisResults & ListofClashDays(ePunishmentType.Ungrateful_Punishment)(Index1, Index2)
                    mAnalysisResults += vbCrLf
                Next
            Next
        End If
        If Option_ClashTypeCheck_Enable(ePunishmentType.Bully_Punishment) = True Then
            mAnalysisResults += vbCrLf & "--==== Bully_Punishment ===--" & vbCrLf
            For Index1 As Double = 1 To mMaxYearToProcess
                For Index2 As Double = 1 To ListofClashDays(ePunishmentType.Bully_Punishment).GetArrayCount(Index1)
                    mAnalysisResults = mAnalysisResults & ListofClashDays(ePunishmentType.Bully_Punishment)(Index1, Index2)
                    mAnalysisResults += vbCrLf
                Next
            Next
        End If
        If Option_ClashTypeCheck_Enable(ePunishmentType.Uncivilized_Punishment) = True Then
            mAnalysisResults += vbCrLf & "--==== Uncivilized_Punishment ===--" & vbCrLf
            For Index1 As Double = 1 To mMaxYearToProcess
                For Index2 As Double = 1 To ListofClashDays(ePunishmentType.Uncivilized_Punishment).GetArrayCount(Index1)
                    mAnalysisResults = mAnalysisResults & ListofClashDays(ePunishmentType.Uncivilized_Punishment)(Index1, Index2)
                    mAnalysisResults += vbCrLf
                Next
            Next
        End If
        If Option_ClashTypeCheck_Enable(ePunishmentType.Self_punishment) = True Then
            mAnalysisResults += vbCrLf & "--==== Self_punishment ===--" & vbCrLf
            For Index1 As Double = 1 To mMaxYearToProcess
                For Index2 As Double = 1 To ListofClashDays(ePunishmentType.Self_punishment).GetArrayCount(Index1)
                    mAnalysisResults = mAnalysisResults & ListofClashDays(ePunishmentType.Self_punishment)(Index1, Index2)
                    mAnalysisResults += vbCrLf
                Next
            Next
        End If
        If Option_ClashTypeCheck_Enable(ePunishmentType.Destruction) = True Then
            mAnalysisResults += vbCrLf & "--==== Destruction ===--" & vbCrLf
            For Index1 As Double = 1 To mMaxYearToProcess
                For Index2 As Double = 1 To ListofClashDays(ePunishmentType.Destruction).GetArrayCount(Index1)
                    mAnalysisResults = mAnalysisResults & ListofClashDays(ePunishmentType.Destruction)(Index1, Index2)
                    mAnalysisResults += vbCrLf
                Next
            Next
        End If
        If Option_ClashTypeCheck_Enable(ePunishmentType.Harm_6) Then
            mAnalysisResults += vbCrLf & "--==== Harm_6 ===--" & vbCrLf
            For Index1 As Double = 1 To mMaxYearToProcess
                For Index2 As Double = 1 To ListofClashDays(ePunishmentType.Harm_6).GetArrayCount(Index1)
                    mAnalysisResults = mAnalysisResults & ListofClashDays(ePunishmentType.Harm_6)(Index1, Index2)
                    mAnalysisResults += vbCrLf
                Next
            Next
        End If
    End Sub

    ''' <summary>
    ''' Tests one person/date element pair for the requested punishment type and returns True on any
    ''' hit. A value of -1 on either side of a pair skips that pair. H pairs are tested only for
    ''' Normal_Clash, through Heavenly_Earthly_Clash_2Combo. E pairs are tested the same way for
    ''' Normal_Clash and through Three_Persecuting_Clashes_2Combo for the other six types. Each test
    ''' also needs the type's enable flag, so a disabled type returns False even when asked for
    ''' directly.
    ''' </summary>
    Private Function CheckforClashes(ByVal Person_H_Element As Integer, _
                                     ByVal Date_H_Element As Integer, _
                                     ByVal Person_E_Element As Integer, _
                                     ByVal Date_E_Element As Integer, _
                                     ByVal CheckPunishmentType As ePunishmentType _
                                     ) As Boolean
        ' No_Punishment returns before any test or logging.
        If CheckPunishmentType = ePunishmentType.No_Punishment Then
            Return False
        End If
        '----------------------------------
        '--- Check for clash
        '----------------------------------
        Dim CheckforClashes_H_Element_Flag As Boolean = True
        Dim CheckforClashes_E_Element_Flag As Boolean = True
        ' Example: Person_H 4, Date_H -1, Person_E 2, Date_E 7 with Bully_Punishment leaves only
        ' the E test, which calls Three_Persecuting_Clashes_2Combo(Bully_Punishment, 2, 7).
        If Person_H_Element = -1 Or Date_H_Element = -1 Then CheckforClashes_H_Element_Flag = False
        If Person_E_Element = -1 Or Date_E_Element = -1 Then CheckforClashes_E_Element_Flag = False
        Dim result As Boolean = False
        ' Normal_Clash is the only type that reaches both the H and the E test; if both hit, two
        ' log lines are written and the result is a single True.
        If CheckforClashes_H_Element_Flag = True Then
            If CheckPunishmentType = ePunishmentType.Normal_Clash And Option_ClashTypeCheck_Enable(ePunishmentType.Normal_Clash) = True Then
                If Heavenly_Earthly_Clash_2Combo(Person_H_Element, _
                                                 Date_H_Element, _
                                                 ePillarBranchType.Heavenly) = True Then
                    result = True
                    If mOutputFlag = True Then
                        mAnalysisResults = mAnalysisResults & "-- H Clash: H" & _
                            Person_H_Element & " <-> H" & Date_H_Element & " (Clash)" & vbCrLf
                    End If
                End If
            End If
        End If
        If CheckforClashes_E_Element_Flag = True Then
            If CheckPunishmentType = ePunishmentType.Normal_Clash And Option_ClashTypeCheck_Enable(ePunishmentType.Normal_Clash) = True Then
                If Heavenly_Earthly_Clash_2Combo(Person_E_Element, _
                                                 Date_E_Element, _
                                                 ePillarBranchType.Earthly) = True Then
                    result = True
                    If mOutputFlag = True Then
                        mAnalysisResults = mAnalysisResults & "-- E Clash: E" & _
                            Person_E_Element & " <-> E" & Date_E_Element & " (Clash)" & vbCrLf
                    End If
                End If
            End If

            ' The remaining branches differ only in type and log suffix; because
            ' CheckPunishmentType holds one value, at most one of them runs.
            If CheckPunishmentType = ePunishmentType.Bully_Punishment And Option_ClashTypeCheck_Enable(ePunishmentType.Bully_Punishment) = True Then
                If Three_Persecuting_Clashes_2Combo(ePunishmentType.Bully_Punishment, _
                                                    Person_E_Element, _
                                                    Date_E_Element) = True Then
                    result = True
                    ' The log line is written in two parts, the element pair and then the type
                    ' label, both under the same mOutputFlag test.
                    If mOutputFlag = True Then
                        mAnalysisResults = mAnalysisResults & "-- E Clash: E" & _
                            Person_E_Element & " <-> E" & Date_E_Element
                    End If
                    If mOutputFlag = True Then
                        mAnalysisResults += " (Bully Punishment)" & vbCrLf
                    End If
                End If
            End If

            If CheckPunishmentType = ePunishmentType.Destruction And Option_ClashTypeCheck_Enable(ePunishmentType.Destruction) = True Then
                If Three_Persecuting_Clashes_2Combo(ePunishmentType.Destruction, _
                                                    Person_E_Element, _
                                                    Date_E_Element) = True Then
                    result = True
                    If mOutputFlag = True Then
                        mAnalysisResults = mAnalysisResults & "-- E Clash: E" & _
                            Person_E_Element & " <-> E" & Date_E_Element
                    End If
                    If mOutputFlag = True Then
                        mAnalysisResults += " (Destruction)" & vbCrLf
                    End If
                End If
            End If

            If CheckPunishmentType = ePunishmentType.Harm_6 And Option_ClashTypeCheck_Enable(ePunishmentType.Harm_6) = True Then
                If Three_Persecuting_Clashes_2Combo(ePunishmentType.Harm_6, _
                                                    Person_E_Element, _
                                                    Date_E_Element) = True Then
                    result = True
                    If mOutputFlag = True Then
                        mAnalysisResults = mAnalysisResults & "-- E Clash: E" & _
                            Person_E_Element & " <-> E" & Date_E_Element
                    End If
                    If mOutputFlag = True Then
                        mAnalysisResults += " (Harm_6)" & vbCrLf
                    End If
                End If
            End If

            If CheckPunishmentType = ePunishmentType.Self_punishment And Option_ClashTypeCheck_Enable(ePunishmentType.Self_punishment) = True Then
                If Three_Persecuting_Clashes_2Combo(ePunishmentType.Self_punishment, _
                                                    Person_E_Element, _
                                                    Date_E_Element) = True Then
                    result = True
                    If mOutputFlag = True Then
                        mAnalysisResults = mAnalysisResults & "-- E Clash: E" & _
                            Person_E_Element & " <-> E" & Date_E_Element
                    End If
                    If mOutputFlag = True Then
                        mAnalysisResults += " (Self_Punishment)" & vbCrLf
                    End If
                End If
            End If

            If CheckPunishmentType = ePunishmentType.Uncivilized_Punishment And Option_ClashTypeCheck_Enable(ePunishmentType.Uncivilized_Punishment) = True Then
                If Three_Persecuting_Clashes_2Combo(ePunishmentType.Uncivilized_Punishment, _
                                                    Person_E_Element, _
                                                    Date_E_Element) = True Then
                    result = True
                    If mOutputFlag = True Then
                        mAnalysisResults = mAnalysisResults & "-- E Clash: E" & _
                            Person_E_Element & " <-> E" & Date_E_Element
                    End If
                    If mOutputFlag = True Then
                        mAnalysisResults += " (Uncivilized_Punishment)" & vbCrLf
                    End If
                End If
            End If

            If CheckPunishmentType = ePunishmentType.Ungrateful_Punishment And Option_ClashTypeCheck_Enable(ePunishmentType.Ungrateful_Punishment) = True Then
                If Three_Persecuting_Clashes_2Combo(ePunishmentType.Ungrateful_Punishment, _
                                                    Person_E_Element, _
                                                    Date_E_Element) = True Then
                    result = True
                    If mOutputFlag = True Then
                        mAnalysisResults = mAnalysisResults & "-- E Clash: E" & _
                            Person_E_Element & " <-> E" & Date_E_Element
                    End If
                    If mOutputFlag = True Then
                        mAnalysisResults += " (Ungrateful_Punishment)" & vbCrLf
                    End If
                End If
            End If
        End If
        Return result
    End Function

    ''' <summary>
    ''' True only if the flag of every added person is set; with no people the loop is empty and the
    ''' result is True.
    ''' </summary>
    Private Function isAllClashFlagTrue() As Boolean
        Dim result As Boolean = True
        For Index As Integer = 1 To mPersonIndexCount
            If PersonClashFlag(Index) = False Then Return False
        Next
        Return result
    End Function

    ''' <summary>
    ''' True as soon as the flag of one added person is set; with no people it returns False.
    ''' </summary>
    Private Function atleast_1_ClashFlagTrue() As Boolean
        Dim result As Boolean = False
        For Index As Integer = 1 To mPersonIndexCount
            If PersonClashFlag(Index) = True Then Return True
        Next
        Return result
    End Function

    ''' <summary>
    ''' Replaces the whole log with every stored entry of all seven type lists, one per line.
    ''' Disabled types are not filtered out here, so their lists contribute whatever they hold.
    ''' </summary>
    Private Sub ConsolidateClashDates()
        mAnalysisResults = "-===== List of Clash Dates ====-" & vbCrLf
        ' Type index is the outer loop, so all years of one type come before the next type.
        For Index3 As Integer = 1 To cMAX_PUNISHMENT_TO_HANDLE
            For Index1 As Integer = 1 To mMaxYearToProcess
                For Index2 As Integer = 1 To ListofClashDays(Index3).GetArrayCount(Index1)
                    mAnalysisResults = mAnalysisResults & ListofClashDays(Index3)(Index1, Index2) & vbCrLf
                Next
            Next
        Next
    End Sub

    ''' <summary>
    ''' Walks the lists the same way as ConsolidateClashDates, but with no header and a star after
    ''' each entry. Entries A and B give A*B*, and no entries give an empty string, so a caller
    ''' splitting on the star gets a final empty item.
    ''' </summary>
    Private Sub ConsolidateClashDates_to_InlineFormat()
        mAnalysisResults = ""
        For Index3 As Integer = 1 To cMAX_PUNISHMENT_TO_HANDLE
            For Index1 As Integer = 1 To mMaxYearToProcess
                For Index2 As Integer = 1 To ListofClashDays(Index3).GetArrayCount(Index1)
                    mAnalysisResults = mAnalysisResults & ListofClashDays(Index3)(Index1, Index2) & "*"
                Next
            Next
        Next
    End Sub

End Class
