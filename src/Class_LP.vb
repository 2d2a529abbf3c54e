' Builds a text report on how luck periods and single years interact with a chart held in an
' Engine. Each public Compute method appends to the shared mAnalysisStr: it shows the chart, then
' calls ComputeCombinationClashes with a heavenly and an earthly value for each period or year
' checked, and two of them end with a fixed list of punishment meanings. The yearly methods first
' set up the private DateEngine for a fixed 05/05 date in the chosen year and read its stem and
' branch. GetResult_LuckPillarAnalysis hands back the collected text and clears it, so output from
' several Compute calls piles up until then. The prediction helpers turn per-pillar lists of HC,
' HX, EC and EX tags into fixed prediction lines.
Imports LorvoRia.Class_Enum

Partial Public Class Class_LP
    Inherits Class_Combination
    Private mAnalysisStr As String
    ''' <summary>
    ''' Kept apart from the caller's Engine. Both yearly methods re-Init and compute it on every
    ''' call, so it holds only the last year checked.
    ''' </summary>
    Private DateEngine As New Engine
    Dim P4data As New List_Class
    ''' <summary>
    ''' Read by Compute_LuckPllar as one entry per luck period: slot 1 is the starting age, and
    ''' slots 2 and 3 are the heavenly and earthly values passed to the clash check.
    ''' </summary>
    Dim LPdata As New List_Class

    Dim EXData As New List_Class
    Dim P4Hidden As New List_Class
    Dim ExtHidden As New List_Class

    ''' <summary>
    ''' Returns everything appended since the last call and then empties the buffer, so a second
    ''' call with no new Compute in between returns an empty string.
    ''' </summary>
    Public Function GetResult_LuckPillarAnalysis() As String
        GetResult_LuckPillarAnalysis = mAnalysisStr
        mAnalysisStr = ""
    End Function

    ''' <summary>
    ''' DisplayPillar runs first so the chart heads the text. Each luck period then gets a header
    ''' with its age span, start to start plus 9 (7 gives 7 to 16, with Str adding a leading space),
    ''' followed by that period's clash check. The definitions are written once at the end, and with
    ''' no periods only the chart and definitions appear.
    ''' </summary>
    Public Sub Compute_LuckPllar(ByVal EngineUsed As Engine)

        'Display the 4 Pillar
        'Display the Luck Pillar
        'Cycle - compute the clash
        'Display meaning of clash.

        'Display result
        Dim i As Integer
        Call DisplayPillar(EngineUsed)
        For i = 1 To LPdata.GetArrayCount(1)
            mAnalysisStr = mAnalysisStr & vbCrLf & "-"
            mAnalysisStr = mAnalysisStr & " Age: " & LPdata(1, i) & "  to  " & Str(LPdata(1, i) + 9)
            mAnalysisStr = mAnalysisStr & vbCrLf & "-" & vbCrLf
            ComputeCombinationClashes(CInt(LPdata(2, i)), CInt(LPdata(3, i)), EngineUsed)
        Next i
        Call ShowDefinitions()
    End Sub

    Public Sub Compute_YearlyLuck(ByVal EngineUsed As Engine, ByVal YeartoCheck As String)

        ' An empty year means the current calendar year; any other text is used as given, with no
        ' check that it is a year.
        If YeartoCheck = "" Then
            YeartoCheck = CStr(Date.Today.Year)
        End If
        ' Uses a fixed 05/05 date at noon in the chosen year, with 0 as the last argument. compute
        ' must follow Init before Element is read.
        DateEngine.Init("05/05/" & YeartoCheck, "12:00:00", 0)
        DateEngine.compute()
        Call DisplayPillar(EngineUsed)

        mAnalysisStr &= vbCrLf & "-= Calculating Year: " & YeartoCheck.ToString() & vbCrLf

        ' The stem and branch stored under the index-4 entries of DateEngine are checked against
        ' the chart. Text is appended with &=, so repeated calls keep adding to the report until
        ' it is fetched.
        ComputeCombinationClashes(DateEngine.Element(eNumberMapType.HP_ELEMENT_4), DateEngine.Element(eNumberMapType.EP_ELEMENT_4), EngineUsed)
        Call ShowDefinitions()

    End Sub

    ''' <summary>
    ''' Checks one luck period and one year together. YearCheck is a Double joined into the date
    ''' string, so 2024 gives "05/05/2024". Unlike Compute_YearlyLuck, the chart's gender is passed
    ''' to DateEngine.Init, and no definitions list is appended.
    ''' </summary>
    Public Sub Compute_Luck_YearlyLuck(ByVal EngineUsed As Engine, ByVal LP_Helement As Integer, ByVal LP_Eelement As Integer, ByVal YearCheck As Double)

        DateEngine.Init("05/05/" & YearCheck, "12:00:00", CInt(EngineUsed(eProperty.GenderType)))
        DateEngine.compute()

        mAnalysisStr = mAnalysisStr & " ---=== Compute LP and Year Module ===--" & vbCrLf & vbCrLf
        ' The rows form a small table: a title row, then the stems row extended by two
        ' tab-separated cells (luck period, then year), then the branches row extended the same
        ' way.
        mAnalysisStr = mAnalysisStr & Module_Shared.Display4PChart(EngineUsed, eChartType.eType_Title_PLY)
        mAnalysisStr = mAnalysisStr & Module_Shared.Display4PChart(EngineUsed, eChartType.eType_C_OnlyHeavenStems)
        mAnalysisStr = mAnalysisStr & vbTab & ConvertHEtoChinese(LP_Helement, ePillarBranchType.Heavenly)
        mAnalysisStr = mAnalysisStr & vbTab & DateEngine.Element_Chinese(eNumberMapType.HP_ELEMENT_4) & vbCrLf

        mAnalysisStr = mAnalysisStr & Module_Shared.Display4PChart(EngineUsed, eChartType.eType_C_OnlyEarthlyBranches)
        mAnalysisStr = mAnalysisStr & vbTab & ConvertHEtoChinese(LP_Eelement, ePillarBranchType.Earthly)
        mAnalysisStr = mAnalysisStr & vbTab & DateEngine.Element_Chinese(eNumberMapType.EP_ELEMENT_4) & vbCrLf
        mAnalysisStr = mAnalysisStr & " ---=======================--" & vbCrLf & vbCrLf


        mAnalysisStr = mAnalysisStr & "-= ==================-" & vbCrLf
        mAnalysisStr = mAnalysisStr & "  Checking Luck Period " & vbCrLf
        mAnalysisStr = mAnalysisStr & "-= ==================-" & vbCrLf
        ' Two separate clash checks run, one with the luck-period values and one with the year
        ' values, each under its own banner.
        ComputeCombinationClashes(LP_Helement, LP_Eelement, EngineUsed)

        mAnalysisStr = mAnalysisStr & "-= ==================-" & vbCrLf
        mAnalysisStr = mAnalysisStr & "  Checking Year Period " & vbCrLf
        mAnalysisStr = mAnalysisStr & "-= ==================-" & vbCrLf
        ComputeCombinationClashes(DateEngine.Element(eNumberMapType.HP_ELEMENT_4), DateEngine.Element(eNumberMapType.EP_ELEMENT_4), EngineUsed)

        ComputeHouseElements(EngineUsed)

    End Sub

    Private Sub ComputeHouseElements(ByVal EngineUsed As Engine)

    End Sub
    ''' <summary>
    ''' Appends a fixed glossary of six punishment types, each followed by a blank line. It is
    ''' called at the end of Compute_LuckPllar and Compute_YearlyLuck.
    ''' </summary>
    Private Sub ShowDefinitions()
        mAnalysisStr = mAnalysisStr & vbCrLf & vbCrLf & "-= Meaning of Punishments =-" & vbCrLf
        mAnalysisStr = mAnalysisStr & "*Bully Punishment     : During the punishment, the grievances are always base on sacrificial acts from either party. For example, person had lent a huge sum of money to help someone in a needy Situation and the borrower refuse to pay back and turn against the lender." & vbCrLf & vbCrLf
        mAnalysisStr = mAnalysisStr & "*Destruction Punishment :When destruction occurs among the Branches, it usually results in injury, surgery or separations or break ups in partnership or relationships." & vbCrLf & vbCrLf
        mAnalysisStr = mAnalysisStr & "*Harm Punishment :Harms among the Branches usually denote sudden bad new, betrayal, hidden illnesses, hidden problems. " & vbCrLf & vbCrLf
        mAnalysisStr = mAnalysisStr & "*Self Punishment :The only type of punishment that is not cause by external party is the Self Punishment. This is usually the fault of the person himself, he had either over committed himself and could not deliver on time or lack of discipline to be timely for payment or handling over of project. " & vbCrLf & vbCrLf
        mAnalysisStr = mAnalysisStr & "*Uncivilized Punishment :This form of punishment usually carries the feeling of outraging one’s modesty. It is intimidating and can be humiliating. This form of punishment can range from verbal abuse to sexual abuse. " & vbCrLf & vbCrLf
        mAnalysisStr = mAnalysisStr & "*Ungrateful Punishment: During the punishment, a person can be a victim of an issue he did not commit, wrongful blames or short change for the efforts that he has put in." & vbCrLf & vbCrLf

    End Sub
   
    ''' <summary>
    ''' P4Infor holds one list of tag strings per pillar: slot 4 year, 3 month, 2 day and 1 hour,
    ''' going by the flags each loop sets. A match is the two letters anywhere in an entry, ignoring
    ''' case. Empty lists leave every flag False, and the start and end banners are still written.
    ''' </summary>
    Private Sub DisplayGeneralPredictions(ByVal P4Infor As List_Class)
        Dim i As Integer
        Dim hasHCYear As Boolean = False
        Dim hasEXDay As Boolean = False

        Dim hasHCHour As Boolean = False
        Dim hasEXHour As Boolean = False

        Dim hasHCMonth As Boolean = False
        Dim hasEXMonth As Boolean = False

        Dim hasHCDay As Boolean = False
        Dim hasEXYear As Boolean = False

        'Predictions:
        'a. Changes in thinking or personal views or behaviour 
        'b. Fluctuation in relationship with siblings or partnerships 
        'c. Changes in work environment or working relationship 
        'd. Moving house or traveling 
        'e. Renovation or purchase of property 
        'f. Changes in personal health 
        'g. Changes in love or relationship matters 
        'h. Changes in position or status 
        'i. Changes with staff or subordinates 
        'j. Changes with regards to children, giving birth 

        For i = 1 To P4Infor.GetArrayCount(4)
            ' HC and EC both set hasHCYear, and HX and EX both set hasEXYear, so heavenly and
            ' earthly tags of the same kind land in one flag. The month, day and hour loops pair
            ' the tags the same way.
            If InStr(P4Infor(4, i), "HC", CompareMethod.Text) > 0 Then
                hasHCYear = True
            End If
            If InStr(P4Infor(4, i), "HX", CompareMethod.Text) > 0 Then
                hasEXYear = True
            End If
            If InStr(P4Infor(4, i), "EC", CompareMethod.Text) > 0 Then
                hasHCYear = True
            End If
            If InStr(P4Infor(4, i), "EX", CompareMethod.Text) > 0 Then
                hasEXYear = True
            End If

        Next i

        For i = 1 To P4Infor.GetArrayCount(3)
            If InStr(P4Infor(3, i), "HC", CompareMethod.Text) > 0 Then
                hasHCMonth = True
            End If
            If InStr(P4Infor(3, i), "HX", CompareMethod.Text) > 0 Then
                hasEXMonth = True
            End If
            If InStr(P4Infor(3, i), "EC", CompareMethod.Text) > 0 Then
                hasHCMonth = True
            End If
            If InStr(P4Infor(3, i), "EX", CompareMethod.Text) > 0 Then
                hasEXMonth = True
            End If
        Next i

        For i = 1 To P4Infor.GetArrayCount(2)
            If InStr(P4Infor(2, i), "HC", CompareMethod.Text) > 0 Then
                hasHCDay = True
            End If
            If InStr(P4Infor(2, i), "HX", CompareMethod.Text) > 0 Then
                hasEXDay = True
            End If
            If InStr(P4Infor(2, i), "EC", CompareMethod.Text) > 0 Then
                hasHCDay = True
            End If
            If InStr(P4Infor(2, i), "EX", CompareMethod.Text) > 0 Then
                hasEXDay = True
            End If
        Next i

        For i = 1 To P4Infor.GetArrayCount(1)
            If InStr(P4Infor(1, i), "HC", CompareMethod.Text) > 0 Then
                hasHCHour = True
            End If
            If InStr(P4Infor(1, i), "HX", CompareMethod.Text) > 0 Then
                hasEXHour = True
            End If
            If InStr(P4Infor(1, i), "EC", CompareMethod.Text) > 0 Then
                hasHCHour = True
            End If
            If InStr(P4Infor(1, i), "EX", CompareMethod.Text) > 0 Then
                hasEXHour = True
            End If
        Next i
        mAnalysisStr = mAnalysisStr & vbCrLf & vbCrLf
        mAnalysisStr = mAnalysisStr & " ---=== Start of General Predictions ===--" & vbCrLf
        ' Only the year has separate text for the two flag kinds; month, day and hour print the
        ' same lines whichever kind matched. Example: a year list holding "EX" and a day list
        ' holding "hc" give the property line and the three day lines.
        If hasHCYear Then
            mAnalysisStr = mAnalysisStr & "(Year) Moving house or traveling" & vbCrLf
        End If

        If hasEXYear Then
            mAnalysisStr = mAnalysisStr & "(Year) Renovation or purchase of property" & vbCrLf
        End If

        If hasHCMonth Or hasEXMonth Then
            mAnalysisStr = mAnalysisStr & _
                "(Month) Changes in thinking or personal views or behaviour " & vbCrLf & _
                "(Month) Fluctuation in relationship with siblings or partnerships " & vbCrLf & _
                "(Month) Changes in working relationship " & vbCrLf
        End If

        If hasHCDay Or hasEXDay Then
            mAnalysisStr = mAnalysisStr & _
            "(Day) Changes in personal health " & vbCrLf & _
            "(Day) Fluctuation in relationship with siblings or partnerships " & vbCrLf & _
            "(Day)  Changes in love or relationship matters " & vbCrLf
        End If
        If hasHCHour Or hasEXHour Then
            mAnalysisStr = mAnalysisStr & _
            "(Hour) Changes in work environment or work " & vbCrLf & _
            "(Hour) Changes in position or status " & vbCrLf & _
            "(Hour) Changes with staff or subordinates " & vbCrLf & _
            "(Hour)  Changes with regards to children, giving birth " & vbCrLf

        End If
       
        mAnalysisStr = mAnalysisStr & " ---=== End of General Predictions ===--" & vbCrLf
    End Sub

    ''' <summary>
    ''' Keeps a separate flag for each of the four tags on each pillar, using the same slot order as
    ''' DisplayGeneralPredictions. The only line written between the banners needs both an HC and an
    ''' EC tag in the day list, whether in one entry or in two.
    ''' </summary>
    Private Sub DisplayAdvancePredictions(ByVal P4Infor As List_Class)
        Dim hasYearHC As Boolean = False
        Dim hasYearHX As Boolean = False

        Dim hasYearEC As Boolean = False
        Dim hasYearEX As Boolean = False

        Dim hasMonthHC As Boolean = False
        Dim hasMonthHX As Boolean = False
        Dim hasMonthEC As Boolean = False
        Dim hasMonthEX As Boolean = False

        Dim hasDayHC As Boolean = False
        Dim hasDayHX As Boolean = False
        Dim hasDayEC As Boolean = False
        Dim hasDayEX As Boolean = False

        Dim hasHourHC As Boolean = False
        Dim hasHourHX As Boolean = False
        Dim hasHourEC As Boolean = False
        Dim hasHourEX As Boolean = False

        Dim i As Integer
        For i = 1 To P4Infor.GetArrayCount(4)
            If InStr(P4Infor(4, i), "HC", CompareMethod.Text) > 0 Then
                hasYearHC = True
            End If
            If InStr(P4Infor(4, i), "HX", CompareMethod.Text) > 0 Then
                hasYearHX = True
            End If
            If InStr(P4Infor(4, i), "EC", CompareMethod.Text) > 0 Then
                hasYearEC = True
            End If
            If InStr(P4Infor(4, i), "EX", CompareMethod.Text) > 0 Then
                hasYearEX = True
            End If

        Next i

        For i = 1 To P4Infor.GetArrayCount(3)
            If InStr(P4Infor(3, i), "HC", CompareMethod.Text) > 0 Then
                hasMonthHC = True
            End If
            If InStr(P4Infor(3, i), "HX", CompareMethod.Text) > 0 Then
                hasMonthHX = True
            End If
            If InStr(P4Infor(3, i), "EC", CompareMethod.Text) > 0 Then
                hasMonthEC = True
            End If
            If InStr(P4Infor(3, i), "EX", CompareMethod.Text) > 0 Then
                hasMonthEX = True
            End If
        Next i

        For i = 1 To P4Infor.GetArrayCount(2)
            If InStr(P4Infor(2, i), "HC", CompareMethod.Text) > 0 Then
                hasDayHC = True
            End If
            If InStr(P4Infor(2, i), "HX", CompareMethod.Text) > 0 Then
                hasDayHX = True
            End If
            If InStr(P4Infor(2, i), "EC", CompareMethod.Text) > 0 Then
                hasDayEC = True
            End If
            If InStr(P4Infor(2, i), "EX", CompareMethod.Text) > 0 Then
                hasDayEX = True
            End If
        Next i

        For i = 1 To P4Infor.GetArrayCount(1)
            If InStr(P4Infor(1, i), "HC", CompareMethod.Text) > 0 Then
                hasHourHC = True
            End If
            If InStr(P4Infor(1, i), "HX", CompareMethod.Text) > 0 Then
                hasHourHX = True
            End If
            If InStr(P4Infor(1, i), "EC", CompareMethod.Text) > 0 Then
                hasHourEC = True
            End If
            If InStr(P4Infor(1, i), "EX", CompareMethod.Text) > 0 Then
                hasHourEX = True
            End If
        Next i

        mAnalysisStr = mAnalysisStr & vbCrLf & vbCrLf
        mAnalysisStr = mAnalysisStr & " ---=== Start of Advance Predictions ===--" & vbCrLf
        If hasDayHC And hasDayEC Then
            mAnalysisStr = mAnalysisStr & "(Day) H&E combined - Sure result in relationships, marriage or affair. " & vbCrLf & _
                " If married, advise person to go into partnership to " & _
                " prevent the affair from happening." & vbCrLf
        End If


        mAnalysisStr = mAnalysisStr & " ---=== End of Advance Predictions ===--" & vbCrLf
    End Sub
    ''' <summary>
    ''' Compares the given heavenly value with entry (1, 1) of the chart's house of life conception
    ''' data, and the earthly value with entry (1, 2), using Heavenly_Earthly_Clash_2Combo with the
    ''' matching branch type. foundClash is overwritten between the two checks, so they are
    ''' independent, and neither, either or both warning lines can appear between the banners.
    ''' </summary>
    Private Sub DisplayExpertPredictions(ByVal H_Element As Integer, ByVal E_Element As Integer, ByVal EngineUsed As Engine)
        Dim foundClash As Boolean = False
        Dim c As Integer = 0

        mAnalysisStr = mAnalysisStr & " ---=== Start of Expert Predictions ===--" & vbCrLf
        foundClash = Heavenly_Earthly_Clash_2Combo(H_Element, CInt(EngineUsed.getHouseofLifeConception()(1, 1)), ePillarBranchType.Heavenly)
        If foundClash Then
            mAnalysisStr = mAnalysisStr & "(H. LIFE) Heaven Clash occur! Sign of danger, possible accident or injuries" & vbCrLf
        End If
        foundClash = Heavenly_Earthly_Clash_2Combo(E_Element, CInt(EngineUsed.getHouseofLifeConception()(1, 2)), ePillarBranchType.Earthly)
        If foundClash Then
            mAnalysisStr = mAnalysisStr & "(H. LIFE) Earth Clash occur! Sign of danger, possible accident or injuries" & vbCrLf
        End If

        mAnalysisStr = mAnalysisStr & " ---=== End of Expert Predictions ===--" & vbCrLf
    End Sub
   
End Class
