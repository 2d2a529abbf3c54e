''' <summary>
''' Derives ten-god labels and named stars for a chart held by an Engine, then renders them as a
''' text report. Compute reads stems from Element(1 to 4) and branches from Element(5 to 8). It maps
''' each stem and hidden stem through Identify10G against the day stem Element(2), then runs the
''' is... predicates over the stems and branches and passes each hit to AddStar. The predicates are
''' fixed lookup tables over stem numbers 1 to 10 and branch numbers 1 to 12. Results stay in the
''' god arrays, dStarChart and AnalyzeResult, which GetAnalysisResult returns, and each Compute
''' rebuilds them.
''' </summary>
Public Class Class_God
#Region "Private and Public Variable"
    Private ListArr As New List_Class
    ''' <summary>
    ''' Report text from the most recent Compute; empty until Compute has run.
    ''' </summary>
    Private AnalyzeResult As String = ""
    ''' <summary>
    ''' Compute writes indices 1 to 4, one ten god per stem in Element order; slots 5 to 8 are
    ''' cleared by the constructor and never written by Compute.
    ''' </summary>
    Public d10GodChart4P(8) As Class_Enum.e10Gods   'Main Chart array
    ''' <summary>
    ''' Hidden-stem gods stored at index (pillar - 1) * 3 + slot, so pillar 1 uses 1 to 3 and pillar
    ''' 4 uses 10 to 12; index 0 is not used.
    ''' </summary>
    Public d10GodChart4H(12) As Class_Enum.e10Gods  'Hidden Chart Array

    ''' <summary>
    ''' 1-based list of distinct stars found by Compute; dStarCount tells how many entries from
    ''' index 1 are valid, and index 0 is left out of every search and write.
    ''' </summary>
    Private dStarChart(16) As Class_Enum.eStars
    Private dStarCount As Integer
#End Region

#Region "10 Gods"
    ''' <summary>
    ''' Returns the ten god of stem Element as seen from day stem DM, both numbered 1 to 10, chosen
    ''' by the offset from DM modulo 10. The ten offsets are distinct, so at most one If fires. A
    ''' negative Element, a DM outside 1 to 10 or an Element above 10 matches no test and leaves
    ''' none.
    ''' </summary>
    Public Function Identify10G(ByVal DM As Integer, ByVal Element As Integer) As Class_Enum.e10Gods
        Identify10G = Class_Enum.e10Gods.none
        If Element < 0 Then
            Exit Function
        ElseIf Element = 10 Then
            Element = 0
        End If

        ' Odd day stem: its partner is the next stem, offset 1, which is RobWealth, and each later
        ' pair runs indirect-style before direct-style. Example DM = 1, Element = 5: (1 + 4) Mod
        ' 10 = 5, so IndirectWealth.
        If DM = 1 Or DM = 3 Or DM = 5 Or DM = 7 Or DM = 9 Then
            If (DM Mod 10) = Element Then Identify10G = Class_Enum.e10Gods.Friends
            If (DM + 1) Mod 10 = Element Then Identify10G = Class_Enum.e10Gods.RobWealth
            If (DM + 2) Mod 10 = Element Then Identify10G = Class_Enum.e10Gods.EatingGod
            If (DM + 3) Mod 10 = Element Then Identify10G = Class_Enum.e10Gods.HurtingOfficer
            If (DM + 4) Mod 10 = Element Then Identify10G = Class_Enum.e10Gods.IndirectWealth
            If (DM + 5) Mod 10 = Element Then Identify10G = Class_Enum.e10Gods.DirectWealth
            If (DM + 6) Mod 10 = Element Then Identify10G = Class_Enum.e10Gods.SevenKilling
            If (DM + 7) Mod 10 = Element Then Identify10G = Class_Enum.e10Gods.DirectOfficer
            If (DM + 8) Mod 10 = Element Then Identify10G = Class_Enum.e10Gods.InDirectResource
            If (DM + 9) Mod 10 = Element Then Identify10G = Class_Enum.e10Gods.DirectResource
        ElseIf DM = 2 Or DM = 4 Or DM = 6 Or DM = 8 Or DM = 10 Then
            If (DM + 9) Mod 10 = Element Then Identify10G = Class_Enum.e10Gods.RobWealth
            If DM Mod 10 = Element Then Identify10G = Class_Enum.e10Gods.Friends
            If (DM + 1) Mod 10 = Element Then Identify10G = Class_Enum.e10Gods.HurtingOfficer
            If (DM + 2) Mod 10 = Element Then Identify10G = Class_Enum.e10Gods.EatingGod
            If (DM + 3) Mod 10 = Element Then Identify10G = Class_Enum.e10Gods.DirectWealth
            If (DM + 4) Mod 10 = Element Then Identify10G = Class_Enum.e10Gods.IndirectWealth
            If (DM + 5) Mod 10 = Element Then Identify10G = Class_Enum.e10Gods.DirectOfficer
            If (DM + 6) Mod 10 = Element Then Identify10G = Class_Enum.e10Gods.SevenKilling
            If (DM + 7) Mod 10 = Element Then Identify10G = Class_Enum.e10Gods.DirectResource
            If (DM + 8) Mod 10 = Element Then Identify10G = Class_Enum.e10Gods.InDirectResource
        End If
        Exit Function
    End Function

    ''' <summary>
    ''' Two-letter code used in the report; none and any unlisted value give --.
    ''' </summary>
    Public Function Translate10GodtoString(ByVal Index As Class_Enum.e10Gods) As String
        Select Case Index
            Case Class_Enum.e10Gods.EatingGod
                Translate10GodtoString = "EG"
            Case Class_Enum.e10Gods.HurtingOfficer
                Translate10GodtoString = "HO"
            Case Class_Enum.e10Gods.IndirectWealth
                Translate10GodtoString = "IW"
            Case Class_Enum.e10Gods.DirectWealth
                Translate10GodtoString = "DW"
            Case Class_Enum.e10Gods.SevenKilling
                Translate10GodtoString = "7K"
            Case Class_Enum.e10Gods.DirectOfficer
                Translate10GodtoString = "DO"
            Case Class_Enum.e10Gods.InDirectResource
                Translate10GodtoString = "IR"
            Case Class_Enum.e10Gods.DirectResource
                Translate10GodtoString = "DR"
            Case Class_Enum.e10Gods.Friends
                Translate10GodtoString = "FD"
            Case Class_Enum.e10Gods.RobWealth
                Translate10GodtoString = "RW"
            Case Else
                Translate10GodtoString = "--"
        End Select
        Exit Function
    End Function

    ''' <summary>
    ''' Chinese name of each ten god; none and any unlisted value give an empty string rather than a
    ''' placeholder.
    ''' </summary>
    Public Function Translate10GodtoChineseString(ByVal Index As Class_Enum.e10Gods) As String
        Select Case Index
            Case Class_Enum.e10Gods.EatingGod
                Translate10GodtoChineseString = "食神"
            Case Class_Enum.e10Gods.HurtingOfficer
                Translate10GodtoChineseString = "伤官"
            Case Class_Enum.e10Gods.IndirectWealth
                Translate10GodtoChineseString = "偏财"
            Case Class_Enum.e10Gods.DirectWealth
                Translate10GodtoChineseString = "正财"
            Case Class_Enum.e10Gods.SevenKilling
                Translate10GodtoChineseString = "七杀"
            Case Class_Enum.e10Gods.DirectOfficer
                Translate10GodtoChineseString = "正官"
            Case Class_Enum.e10Gods.InDirectResource
                Translate10GodtoChineseString = "偏印"
            Case Class_Enum.e10Gods.DirectResource
                Translate10GodtoChineseString = "正印"
            Case Class_Enum.e10Gods.Friends
                Translate10GodtoChineseString = "比肩"
            Case Class_Enum.e10Gods.RobWealth
                Translate10GodtoChineseString = "劫财"
            Case Else
                Translate10GodtoChineseString = ""
        End Select
        Exit Function
    End Function
#End Region

#Region "Shen Sha List"
    ''' <summary>
    ''' Each day stem has two qualifying branches, and all ten stems are covered, so only a DM
    ''' outside 1 to 10 returns False for every branch.
    ''' </summary>
    Public Function isNobleMan(ByVal DM As Integer, ByVal BranchElement As Integer) As Boolean
        'Check to see if its a Noble Man
        isNobleMan = False
        If DM = 1 Or DM = 5 Or DM = 7 Then
            Select Case BranchElement
                Case 2, 8 : isNobleMan = True
            End Select
        ElseIf DM = 2 Or DM = 6 Then
            If BranchElement = 1 Then
                isNobleMan = True
            ElseIf BranchElement = 9 Then
                isNobleMan = True
            End If
        ElseIf DM = 3 Or DM = 4 Then
            Select Case BranchElement
                Case 12, 10 : isNobleMan = True
            End Select
        ElseIf DM = 9 Or DM = 10 Then
            Select Case BranchElement
                Case 4, 6 : isNobleMan = True
            End Select
        ElseIf DM = 8 Then
            Select Case BranchElement
                Case 3, 7 : isNobleMan = True
            End Select
        End If
    End Function

    ''' <summary>
    ''' One stem-to-branch table is applied to both the day stem and the year stem, so a match
    ''' through either gives True. Compute passes DM and Element(4). Example Day = 3, Year = 1:
    ''' branch 9 matches through the day stem and branch 6 through the year stem.
    ''' </summary>
    Public Function isIntelligentStar(ByVal Day As Integer, ByVal Year As Integer, ByVal Element As Integer) As Boolean
        isIntelligentStar = False
        ''check Day Stem
        If Day = 1 And Element = 6 Then isIntelligentStar = True
        If Day = 2 And Element = 7 Then isIntelligentStar = True
        If (Day = 3 Or Day = 5) And Element = 9 Then isIntelligentStar = True
        If (Day = 4 Or Day = 6) And Element = 10 Then isIntelligentStar = True
        If Day = 7 And Element = 12 Then isIntelligentStar = True
        If Day = 8 And Element = 1 Then isIntelligentStar = True
        If Day = 9 And Element = 3 Then isIntelligentStar = True
        If Day = 10 And Element = 4 Then isIntelligentStar = True
        'Check Year Stem
        If Year = 1 And Element = 6 Then isIntelligentStar = True
        If Year = 2 And Element = 7 Then isIntelligentStar = True
        If (Year = 3 Or Year = 5) And Element = 9 Then isIntelligentStar = True
        If (Year = 4 Or Year = 6) And Element = 10 Then isIntelligentStar = True
        If Year = 7 And Element = 12 Then isIntelligentStar = True
        If Year = 8 And Element = 1 Then isIntelligentStar = True
        If Year = 9 And Element = 3 Then isIntelligentStar = True
        If Year = 10 And Element = 4 Then isIntelligentStar = True
        Exit Function
    End Function

    ''' <summary>
    ''' Compute calls this twice per chart: with the four stems as Heavenly and with the four
    ''' branches as Earthly, both against the month branch Element(7).
    ''' </summary>
    Public Function isHeavenlyVirtueNoble(ByVal month As Integer, ByVal Element As Integer, ByVal PillarType As Class_Enum.ePillarBranchType) As Boolean
        'Month Pillar Branch Only
        isHeavenlyVirtueNoble = False
        ' PillarType picks the table. Months 1, 4, 7 and 10 can only match an earthly Element, and
        ' the other eight months can only match a heavenly one. Any other PillarType returns False.
        If PillarType = Class_Enum.ePillarBranchType.Earthly Then
            If month = 1 And Element = 6 Then isHeavenlyVirtueNoble = True
            If month = 4 And Element = 9 Then isHeavenlyVirtueNoble = True
            If month = 7 And Element = 12 Then isHeavenlyVirtueNoble = True
            If month = 10 And Element = 3 Then isHeavenlyVirtueNoble = True
        ElseIf PillarType = Class_Enum.ePillarBranchType.Heavenly Then
            If month = 3 And Element = 4 Then isHeavenlyVirtueNoble = True
            If month = 5 And Element = 9 Then isHeavenlyVirtueNoble = True
            If month = 6 And Element = 8 Then isHeavenlyVirtueNoble = True
            If month = 8 And Element = 1 Then isHeavenlyVirtueNoble = True
            If month = 9 And Element = 10 Then isHeavenlyVirtueNoble = True
            If month = 11 And Element = 3 Then isHeavenlyVirtueNoble = True
            If month = 12 And Element = 2 Then isHeavenlyVirtueNoble = True
            If month = 2 And Element = 7 Then isHeavenlyVirtueNoble = True
        End If
        Exit Function
    End Function

    ''' <summary>
    ''' Groups the month branch into the trines 3-7-11, 9-1-5, 12-4-8 and 6-10-2, each tied to one
    ''' stem. Only Heavenly is handled; an Earthly PillarType always returns False.
    ''' </summary>
    Public Function isMonthlyVirtueStar(ByVal month As Integer, ByVal Element As Integer, ByVal PillarType As Class_Enum.ePillarBranchType) As Boolean
        isMonthlyVirtueStar = False
        If PillarType = Class_Enum.ePillarBranchType.Heavenly Then
            If (month = 3 Or month = 7 Or month = 11) And Element = 3 Then isMonthlyVirtueStar = True 'Haoyin
            If (month = 9 Or month = 1 Or month = 5) And Element = 9 Then isMonthlyVirtueStar = True 'houyin
            If (month = 12 Or month = 4 Or month = 8) And Element = 1 Then isMonthlyVirtueStar = True 'baoyin
            If (month = 6 Or month = 10 Or month = 2) And Element = 7 Then isMonthlyVirtueStar = True 'baoyin
        End If
        Exit Function
    End Function

    ''' <summary>
    ''' Day branch and year branch each vote: the trine holding either one names the branch that
    ''' qualifies. Example Day = 1, Year = 6, Element = 3: day branch 1 is in 9-1-5, which targets
    ''' 3, so True even though year branch 6 would need 12.
    ''' </summary>
    Public Function isTravellingHorseStar(ByVal Day As Integer, ByVal Year As Integer, ByVal Element As Integer) As Boolean
        isTravellingHorseStar = False
        'Check from the Day Branch
        If (Day = 3 Or Day = 7 Or Day = 11) And Element = 9 Then isTravellingHorseStar = True 'horse-Tiger
        If (Day = 9 Or Day = 1 Or Day = 5) And Element = 3 Then isTravellingHorseStar = True 'monkey-snake
        If (Day = 12 Or Day = 4 Or Day = 8) And Element = 6 Then isTravellingHorseStar = True 'pig-rabbit
        If (Day = 6 Or Day = 10 Or Day = 2) And Element = 12 Then isTravellingHorseStar = True 'tiger-Horse

        'check from the year branch
        If (Year = 3 Or Year = 7 Or Year = 11) And Element = 9 Then isTravellingHorseStar = True 'horse-Tiger
        If (Year = 9 Or Year = 1 Or Year = 5) And Element = 3 Then isTravellingHorseStar = True 'monkey-snake
        If (Year = 12 Or Year = 4 Or Year = 8) And Element = 6 Then isTravellingHorseStar = True 'pig-rabbit
        If (Year = 6 Or Year = 10 Or Year = 2) And Element = 12 Then isTravellingHorseStar = True 'tiger-Horse
        Exit Function
    End Function

    ''' <summary>
    ''' Same day-or-year trine scheme as isTravellingHorseStar, with a different target branch for
    ''' each trine.
    ''' </summary>
    Public Function isFlowerofRomanceStar(ByVal Day As Integer, ByVal Year As Integer, ByVal Element As Integer) As Boolean
        ' 3,7,11 --> 4   9,1,5 --> 10   6,10,2 -->7    12,4,8 -->1
        isFlowerofRomanceStar = False
        If (Day = 3 Or Day = 7 Or Day = 11) And Element = 4 Then isFlowerofRomanceStar = True
        If (Day = 9 Or Day = 1 Or Day = 5) And Element = 10 Then isFlowerofRomanceStar = True
        If (Day = 6 Or Day = 10 Or Day = 2) And Element = 7 Then isFlowerofRomanceStar = True
        If (Day = 12 Or Day = 4 Or Day = 8) And Element = 1 Then isFlowerofRomanceStar = True

        If (Year = 3 Or Year = 7 Or Year = 11) And Element = 4 Then isFlowerofRomanceStar = True
        If (Year = 9 Or Year = 1 Or Year = 5) And Element = 10 Then isFlowerofRomanceStar = True
        If (Year = 6 Or Year = 10 Or Year = 2) And Element = 7 Then isFlowerofRomanceStar = True
        If (Year = 12 Or Year = 4 Or Year = 8) And Element = 1 Then isFlowerofRomanceStar = True
        Exit Function
    End Function

    ''' <summary>
    ''' Groups day and year branches into runs of three consecutive numbers, with 12-1-2 wrapping
    ''' round, and tests the branch just after each run. Example Year = 1, Element = 3: 1 is in
    ''' 12-1-2, so True.
    ''' </summary>
    Public Function isSolitaryStar(ByVal Day As Integer, ByVal Year As Integer, ByVal Element As Integer) As Boolean
        ' 3-5 --> 6   6-8 --> 9   9-11 --> 12   12-2 -- >3
        isSolitaryStar = False
        If (Day = 3 Or Day = 4 Or Day = 5) And Element = 6 Then isSolitaryStar = True
        If (Day = 6 Or Day = 7 Or Day = 8) And Element = 9 Then isSolitaryStar = True
        If (Day = 9 Or Day = 10 Or Day = 11) And Element = 12 Then isSolitaryStar = True
        If (Day = 12 Or Day = 1 Or Day = 2) And Element = 3 Then isSolitaryStar = True

        If (Year = 3 Or Year = 4 Or Year = 5) And Element = 6 Then isSolitaryStar = True
        If (Year = 6 Or Year = 7 Or Year = 8) And Element = 9 Then isSolitaryStar = True
        If (Year = 9 Or Year = 10 Or Year = 11) And Element = 12 Then isSolitaryStar = True
        If (Year = 12 Or Year = 1 Or Year = 2) And Element = 3 Then isSolitaryStar = True
        Exit Function
    End Function

    ''' <summary>
    ''' Uses the same three-branch runs as isSolitaryStar but tests the branch just before each run,
    ''' so 12-1-2 targets 11 and 3-5 targets 2.
    ''' </summary>
    Public Function isLonelyStar(ByVal Day As Integer, ByVal Year As Integer, ByVal Element As Integer) As Boolean
        ' 3-5 --> 2   6-8 --> 5   9-11 --> 8   12-2 -- >11
        isLonelyStar = False
        If (Day = 3 Or Day = 4 Or Day = 5) And Element = 2 Then isLonelyStar = True
        If (Day = 6 Or Day = 7 Or Day = 8) And Element = 5 Then isLonelyStar = True
        If (Day = 9 Or Day = 10 Or Day = 11) And Element = 8 Then isLonelyStar = True
        If (Day = 12 Or Day = 1 Or Day = 2) And Element = 11 Then isLonelyStar = True

        If (Year = 3 Or Year = 4 Or Year = 5) And Element = 2 Then isLonelyStar = True
        If (Year = 6 Or Year = 7 Or Year = 8) And Element = 5 Then isLonelyStar = True
        If (Year = 9 Or Year = 10 Or Year = 11) And Element = 8 Then isLonelyStar = True
        If (Year = 12 Or Year = 1 Or Year = 2) And Element = 11 Then isLonelyStar = True
        Exit Function
    End Function

    ''' <summary>
    ''' Only the day stem is read; each stem maps to one or two branches. Stems 3 and 5 share branch
    ''' 7, and stems 4 and 6 share branches 6 and 8. A stem outside 1 to 10 returns False.
    ''' </summary>
    Public Function isSwordStar(ByVal Day As Integer, ByVal Element As Integer) As Boolean
        isSwordStar = False
        If Day = 1 And Element = 4 Then isSwordStar = True
        If Day = 2 And (Element = 3 Or Element = 5) Then isSwordStar = True
        If (Day = 3 Or Day = 5) And Element = 7 Then isSwordStar = True
        If Day = 4 And (Element = 6 Or Element = 8) Then isSwordStar = True
        If Day = 5 And Element = 7 Then isSwordStar = True
        If Day = 6 And (Element = 6 Or Element = 8) Then isSwordStar = True
        If Day = 7 And Element = 10 Then isSwordStar = True
        If Day = 8 And (Element = 9 Or Element = 11) Then isSwordStar = True
        If Day = 9 And Element = 1 Then isSwordStar = True
        If Day = 10 And (Element = 12 Or Element = 2) Then isSwordStar = True
    End Function

    ''' <summary>
    ''' Only the day stem is checked, with one branch for each stem. Stems 3 and 5 share branch 6,
    ''' and stems 4 and 6 share branch 7.
    ''' </summary>
    Public Function isProsperityStar(ByVal Day As Integer, ByVal Element As Integer) As Boolean
        isProsperityStar = False
        If Day = 1 And Element = 3 Then isProsperityStar = True
        If Day = 2 And Element = 4 Then isProsperityStar = True
        If (Day = 3 Or Day = 5) And Element = 6 Then isProsperityStar = True
        If Day = 4 And Element = 7 Then isProsperityStar = True
        If Day = 5 And Element = 6 Then isProsperityStar = True
        If Day = 6 And Element = 7 Then isProsperityStar = True
        If Day = 7 And Element = 9 Then isProsperityStar = True
        If Day = 8 And Element = 10 Then isProsperityStar = True
        If Day = 9 And Element = 12 Then isProsperityStar = True
        If Day = 10 And Element = 1 Then isProsperityStar = True
    End Function

    ''' <summary>
    ''' Only the day stem is read. The stem pairs 1-2 and 5-6 share one branch each, while stems 3,
    ''' 4 and 7 to 10 each have their own.
    ''' </summary>
    Public Function isPeachBlossomStar(ByVal Day As Integer, ByVal Element As Integer) As Boolean
        'Day Pillar
        isPeachBlossomStar = False
        If (Day = 1 Or Day = 2) And Element = 7 Then isPeachBlossomStar = True
        If Day = 3 And Element = 3 Then isPeachBlossomStar = True
        If Day = 4 And Element = 8 Then isPeachBlossomStar = True
        If (Day = 5 Or Day = 6) And Element = 5 Then isPeachBlossomStar = True
        If Day = 7 And Element = 11 Then isPeachBlossomStar = True
        If Day = 8 And Element = 10 Then isPeachBlossomStar = True
        If Day = 9 And Element = 1 Then isPeachBlossomStar = True
        If Day = 10 And Element = 9 Then isPeachBlossomStar = True
    End Function

    ''' <summary>
    ''' Keyed on the branch under test: each case names one value that the day or the year argument
    ''' must equal. Branches 1 and 2 have no case and always give False. Example Element = 8 is True
    ''' when either argument is 3.
    ''' </summary>
    Public Function isShootingStar(ByVal Day As Integer, ByVal Year As Integer, ByVal Element As Integer) As Boolean
        isShootingStar = False
        Select Case Element
            Case 3
                If Day = 9 Or Year = 9 Then isShootingStar = True
            Case 4
                If Day = 8 Or Year = 8 Then isShootingStar = True
            Case 5
                If Day = 7 Or Year = 7 Then isShootingStar = True
            Case 6
                If Day = 5 Or Year = 5 Then isShootingStar = True
            Case 7
                If Day = 6 Or Year = 6 Then isShootingStar = True
            Case 8
                If Day = 3 Or Year = 3 Then isShootingStar = True
            Case 9
                If Day = 4 Or Year = 4 Then isShootingStar = True
            Case 10
                If Day = 1 Or Year = 1 Then isShootingStar = True
            Case 11
                If Day = 2 Or Year = 2 Then isShootingStar = True
            Case 12
                If Day = 10 Or Year = 10 Then isShootingStar = True
        End Select
    End Function

    ''' <summary>
    ''' Only branches 3, 6, 9 and 12 can qualify; each is paired with one trine, and a match on the
    ''' day or the year argument is enough. Example Element = 6 with Year = 5 is True.
    ''' </summary>
    Public Function isRobbingStar(ByVal Day As Integer, ByVal Year As Integer, ByVal Element As Integer) As Boolean
        isRobbingStar = False
        Select Case Element
            Case 3
                If Day = 2 Or Year = 2 Or Day = 6 Or Year = 6 Or Day = 10 Or Year = 10 Then isRobbingStar = True
            Case 6
                If Day = 1 Or Year = 1 Or Day = 5 Or Year = 5 Or Day = 9 Or Year = 9 Then isRobbingStar = True
            Case 9
                If Day = 4 Or Year = 4 Or Day = 8 Or Year = 8 Or Day = 12 Or Year = 12 Then isRobbingStar = True
            Case 12
                If Day = 3 Or Year = 3 Or Day = 7 Or Year = 7 Or Day = 11 Or Year = 11 Then isRobbingStar = True
        End Select
    End Function

    ''' <summary>
    ''' Same four target branches as isRobbingStar, but each is paired with a different trine, so
    ''' Element = 6 here needs 3, 7 or 11 in the day or year argument.
    ''' </summary>
    Public Function isDeathStar(ByVal Day As Integer, ByVal Year As Integer, ByVal Element As Integer) As Boolean
        isDeathStar = False
        Select Case Element
            Case 3
                If Day = 4 Or Year = 4 Or Day = 8 Or Year = 8 Or Day = 12 Or Year = 12 Then isDeathStar = True
            Case 6
                If Day = 3 Or Year = 3 Or Day = 7 Or Year = 7 Or Day = 11 Or Year = 11 Then isDeathStar = True
            Case 9
                If Day = 2 Or Year = 2 Or Day = 6 Or Year = 6 Or Day = 10 Or Year = 10 Then isDeathStar = True
            Case 12
                If Day = 1 Or Year = 1 Or Day = 5 Or Year = 5 Or Day = 9 Or Year = 9 Then isDeathStar = True
        End Select
    End Function

    ''' <summary>
    ''' Returns CommonStar or No_Star instead of a Boolean. A branch matches when the day or year
    ''' argument sits two branches before it, wrapping at 12: Element 1 needs 11, and Element 3
    ''' needs 1.
    ''' </summary>
    Public Function isMourningStar(ByVal Day As Integer, ByVal Year As Integer, ByVal Element As Integer) As Class_Enum.eStars
        isMourningStar = Class_Enum.eStars.No_Star
        Select Case Element
            Case 1
                If Day = 11 Or Year = 11 Then isMourningStar = Class_Enum.eStars.CommonStar
            Case 2
                If Day = 12 Or Year = 12 Then isMourningStar = Class_Enum.eStars.CommonStar
            Case 3
                If Day = 1 Or Year = 1 Then isMourningStar = Class_Enum.eStars.CommonStar
            Case 4
                If Day = 2 Or Year = 2 Then isMourningStar = Class_Enum.eStars.CommonStar
            Case 5
                If Day = 3 Or Year = 3 Then isMourningStar = Class_Enum.eStars.CommonStar
            Case 6
                If Day = 4 Or Year = 4 Then isMourningStar = Class_Enum.eStars.CommonStar
            Case 7
                If Day = 5 Or Year = 5 Then isMourningStar = Class_Enum.eStars.CommonStar
            Case 8
                If Day = 6 Or Year = 6 Then isMourningStar = Class_Enum.eStars.CommonStar
            Case 9
                If Day = 7 Or Year = 7 Then isMourningStar = Class_Enum.eStars.CommonStar
            Case 10
                If Day = 8 Or Year = 8 Then isMourningStar = Class_Enum.eStars.CommonStar
            Case 11
                If Day = 9 Or Year = 9 Then isMourningStar = Class_Enum.eStars.CommonStar
            Case 12
                If Day = 10 Or Year = 10 Then isMourningStar = Class_Enum.eStars.CommonStar
        End Select
    End Function
#End Region

#Region "Compute"
    ''' <summary>
    ''' Fills the ten gods of the four stems and the twelve hidden stems against the day master
    ''' Element(2), finds the stars among the chart's stems and branches, and writes the report.
    ''' </summary>
    Public Sub Compute(ByVal EngineUsed As Engine)
        ' Element(1 to 4) are the stems and Element(5 to 8) the branches of the same pillars in
        ' the same order, so 2 and 6 form the day pillar, 7 is the month branch and 8 the year
        ' branch.
        Dim DM As Integer = EngineUsed.Element(2)
        Dim DayBranch As Integer = EngineUsed.Element(6)
        Dim YearBranch As Integer = EngineUsed.Element(8)
        Dim MonthBranch As Integer = EngineUsed.Element(7)
        Dim i, j As Integer

        ' Clearing slots 1 to 16 and zeroing dStarCount before any AddStar call keeps stars from
        ' an earlier Compute out of this report.
        System.Array.Clear(dStarChart, 1, 16)
        dStarCount = 0
        ' Plain assignment, not append, so the report restarts on every call.
        AnalyzeResult = vbCrLf & "--= Ten Gods =--" & vbCrLf
        For i = 1 To 4
            d10GodChart4P(i) = Identify10G(DM, EngineUsed.Element(i))
            AnalyzeResult = AnalyzeResult & PillarNames(i - 1) & ": " & EngineUsed.Element_Chinese(i) & " " & Translate10GodtoString(d10GodChart4P(i)) & "   Hidden:"
            ' Each pillar has three hidden-stem slots. Example pillar i = 2, slot j = 3 lands at
            ' (2 - 1) * 3 + 3 = 6.
            For j = 1 To 3
                Dim Hidden As Integer = EngineUsed.GetHidden_Element(j, i)
                d10GodChart4H((i - 1) * 3 + j) = Identify10G(DM, Hidden)
                ' Only positive hidden values reach the report text; a slot at zero or below still
                ' gets an entry in d10GodChart4H from Identify10G.
                If Hidden > 0 Then
                    AnalyzeResult = AnalyzeResult & " " & ConvertHEtoChinese(Hidden, Class_Enum.ePillarBranchType.Heavenly) & " " & Translate10GodtoString(d10GodChart4H((i - 1) * 3 + j))
                End If
            Next
            AnalyzeResult = AnalyzeResult & vbCrLf
        Next

        ' Stem pass: only the two month-based stars can come from stems, and both are read against
        ' the month branch.
        For i = 1 To 4
            If isHeavenlyVirtueNoble(MonthBranch, EngineUsed.Element(i), Class_Enum.ePillarBranchType.Heavenly) Then AddStar(Class_Enum.eStars.Heavenly_Virtue_Noble)
            If isMonthlyVirtueStar(MonthBranch, EngineUsed.Element(i), Class_Enum.ePillarBranchType.Heavenly) Then AddStar(Class_Enum.eStars.Monthly_Virtue_Star)
        Next
        ' Branch pass. Each predicate gets the branch under test as its last argument; the
        ' stem-keyed tests take DM and the trine-keyed tests take the day and year branches.
        ' AddStar drops repeats, so a star hit by several pillars, or by both passes as
        ' Heavenly_Virtue_Noble can be, is listed once.
        For i = 5 To 8
            Dim Branch As Integer = EngineUsed.Element(i)
            If isNobleMan(DM, Branch) Then AddStar(Class_Enum.eStars.Nobleman_Star)
            ' Element(4) is the year stem, the second key that isIntelligentStar reads alongside
            ' DM.
            If isIntelligentStar(DM, EngineUsed.Element(4), Branch) Then AddStar(Class_Enum.eStars.Intelligence_Star)
            If isHeavenlyVirtueNoble(MonthBranch, Branch, Class_Enum.ePillarBranchType.Earthly) Then AddStar(Class_Enum.eStars.Heavenly_Virtue_Noble)
            If isTravellingHorseStar(DayBranch, YearBranch, Branch) Then AddStar(Class_Enum.eStars.Sky_Horse)
            If isSolitaryStar(DayBranch, YearBranch, Branch) Then AddStar(Class_Enum.eStars.Solitary_Star)
            If isLonelyStar(DayBranch, YearBranch, Branch) Then AddStar(Class_Enum.eStars.Lonely_Star)
            If isSwordStar(DM, Branch) Then AddStar(Class_Enum.eStars.Sword_Star)
            If isProsperityStar(DM, Branch) Then AddStar(Class_Enum.eStars.Prosperity_Star)
            If isFlowerofRomanceStar(DayBranch, YearBranch, Branch) Then AddStar(Class_Enum.eStars.Flower_of_Romance_Star)
            If isPeachBlossomStar(DM, Branch) Then AddStar(Class_Enum.eStars.Peach_Blossom_Star)
            If isShootingStar(DayBranch, YearBranch, Branch) Then AddStar(Class_Enum.eStars.Shooting_Star)
            ' isMourningStar returns an eStars value, so it is compared with CommonStar rather
            ' than tested as a Boolean.
            If isMourningStar(DayBranch, YearBranch, Branch) = Class_Enum.eStars.CommonStar Then AddStar(Class_Enum.eStars.Mourning_Star)
        Next

        AnalyzeResult = AnalyzeResult & vbCrLf & "--= Stars =--" & vbCrLf
        ' Stars print in first-found order: stem hits first, then branch hits from Element(5) to
        ' Element(8), with each branch following the order of the tests above.
        For i = 1 To dStarCount
            ' Enum names become report text by swapping underscores for spaces, so Sky_Horse
            ' prints as Sky Horse.
            AnalyzeResult = AnalyzeResult & dStarChart(i).ToString().Replace("_", " ") & vbCrLf
        Next
        If dStarCount = 0 Then AnalyzeResult = AnalyzeResult & "None" & vbCrLf
    End Sub

    ''' <summary>
    ''' Each star is listed once.
    ''' </summary>
    Private Sub AddStar(ByVal Star As Class_Enum.eStars)
        ' Searches only slots 1 to dStarCount. With dStarCount = 0 the range is empty and IndexOf
        ' returns -1, so the first star is always added. Compute can pass at most 13 distinct
        ' stars, which fits within the 16 slots.
        If System.Array.IndexOf(dStarChart, Star, 1, dStarCount) >= 0 Then Exit Sub
        dStarCount = dStarCount + 1
        dStarChart(dStarCount) = Star
    End Sub
#End Region

#Region "Utilities subroutines"
    ''' <summary>
    ''' Clears from index 1, matching the 1-based use of every array; index 0 keeps its default
    ''' value.
    ''' </summary>
    Public Sub New()
        System.Array.Clear(dStarChart, 1, 16)
        System.Array.Clear(d10GodChart4P, 1, 8)
        System.Array.Clear(d10GodChart4H, 1, 12)
        dStarCount = 0
        ListArr.SetBlankStr("xxx")
    End Sub

    ''' <summary>
    ''' Returns the text built by the last Compute, or an empty string before any Compute.
    ''' </summary>
    Public Function GetAnalysisResult() As String
        GetAnalysisResult = AnalyzeResult
    End Function
#End Region
End Class
