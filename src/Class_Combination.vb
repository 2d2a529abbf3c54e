''' <summary>
''' Answers lookup questions about pairs and triples of numbered stems (1 to 10) and branches (1 to
''' 12): which element a combination forms, whether a clash or punishment pair is present, and
''' whether a number belongs to a frame group. Most checks mark their inputs in a Boolean array
''' indexed 0 to 12 and test fixed index sets. Argument order therefore does not matter, and a
''' repeated input marks only one slot. Only Earthly_CombinationResultantElementType_6HE_2COMBO
''' reads anything beyond its arguments, the Engine passed in. Inputs above 12, or below 0 where
''' nothing checks for it, throw IndexOutOfRangeException.
''' </summary>
Public Class Class_Combination
    Private mEngineUsed As Engine
    Private HeavenArray As List_Class
    Private BranchArray As List_Class
    Private AnalyzeResult As String

    Public Sub New()
        HeavenArray = New List_Class()
        BranchArray = New List_Class()
        HeavenArray.SetBlankStr("---")
        BranchArray.SetBlankStr("---")


    End Sub

    Public Function GetAnalysisResult() As String
        GetAnalysisResult = AnalyzeResult
    End Function

    ''' <summary>
    ''' Stems whose numbers differ by 5 combine, in either order, so (7, 2) gives Metal; (7, 3) or a
    ''' stem paired with itself gives NoElement.
    ''' </summary>
    Public Function Heavenly_CombinationResultantElementType_2Combo(ByVal H_Element1 As Integer, ByVal H_Element2 As Integer) As Class_Enum.eElementNatureType

        Select Case H_Element1
            Case 1
                If H_Element2 = 6 Then Return Class_Enum.eElementNatureType.Earth
            Case 6
                If H_Element2 = 1 Then Return Class_Enum.eElementNatureType.Earth
            Case 2
                If H_Element2 = 7 Then Return Class_Enum.eElementNatureType.Metal
            Case 7
                If H_Element2 = 2 Then Return Class_Enum.eElementNatureType.Metal
            Case 3
                If H_Element2 = 8 Then Return Class_Enum.eElementNatureType.Water
            Case 8
                If H_Element2 = 3 Then Return Class_Enum.eElementNatureType.Water
            Case 4
                If H_Element2 = 9 Then Return Class_Enum.eElementNatureType.Wood
            Case 9
                If H_Element2 = 4 Then Return Class_Enum.eElementNatureType.Wood
            Case 5
                If H_Element2 = 10 Then Return Class_Enum.eElementNatureType.Fire
            Case 10
                If H_Element2 = 5 Then Return Class_Enum.eElementNatureType.Fire
        End Select

        Return Class_Enum.eElementNatureType.NoElement


    End Function

    ''' <summary>
    ''' A group is three consecutive branches, with 12-1-2 wrapping round, and all three must be
    ''' present, so (3, 3, 4) forms nothing. When no group matches, the function ends without a
    ''' Return and yields the enum's zero value.
    ''' </summary>
    Public Function Earthly_CombinationResultantElementType_3HUI_3COMBO(ByVal E_Element1 As Integer, ByVal E_Element2 As Integer, ByVal E_Element3 As Integer) As Class_Enum.eElementNatureType
        Dim ElementPresent(0 To 12) As Boolean

        ' A new Boolean array already starts all False; Clear resets indexes 1 to 12, and the
        ' group tests never read index 0.
        Array.Clear(ElementPresent, 1, 12)
        ElementPresent(E_Element1) = True
        ElementPresent(E_Element2) = True
        ElementPresent(E_Element3) = True


        If ElementPresent(3) And ElementPresent(4) And ElementPresent(5) Then Return Class_Enum.eElementNatureType.Wood
        If ElementPresent(6) And ElementPresent(7) And ElementPresent(8) Then Return Class_Enum.eElementNatureType.Fire
        If ElementPresent(9) And ElementPresent(10) And ElementPresent(11) Then Return Class_Enum.eElementNatureType.Metal
        If ElementPresent(12) And ElementPresent(1) And ElementPresent(2) Then Return Class_Enum.eElementNatureType.Water


    End Function

    ''' <summary>
    ''' A group is three branches 4 apart, such as 9, 1 and 5, in any order. All three must be
    ''' present, and no match yields the enum's zero value.
    ''' </summary>
    Public Function Earthly_CombinationResultantElementType_3HE_3COMBO(ByVal E_Element1 As Integer, ByVal E_Element2 As Integer, ByVal E_Element3 As Integer) As Class_Enum.eElementNatureType
        Dim ElementPresent(0 To 12) As Boolean

        Array.Clear(ElementPresent, 1, 12)
        ElementPresent(E_Element1) = True
        ElementPresent(E_Element2) = True
        ElementPresent(E_Element3) = True

        If ElementPresent(9) And ElementPresent(1) And ElementPresent(5) Then Return Class_Enum.eElementNatureType.Water
        If ElementPresent(3) And ElementPresent(7) And ElementPresent(11) Then Return Class_Enum.eElementNatureType.Fire
        If ElementPresent(6) And ElementPresent(10) And ElementPresent(2) Then Return Class_Enum.eElementNatureType.Metal
        If ElementPresent(12) And ElementPresent(4) And ElementPresent(8) Then Return Class_Enum.eElementNatureType.Wood

    End Function

    ''' <summary>
    ''' Finds two members of a 3HE group only when the group's middle branch (1, 7, 10 or 4) is one
    ''' of them, and returns the code that isElementRequiredFor_3HE_Frame uses for that group. (5,
    ''' 1) gives 5 and (7, 11) gives 2, but (9, 5) gives 0 because 1 is missing. No match returns
    ''' Integer 0.
    ''' </summary>
    Public Function Earthly_CombinationResultantElementType_3HE_2COMBO(ByVal E_Element1 As Integer, ByVal E_Element2 As Integer) As Integer
        Dim ElementPresent(0 To 12) As Boolean

        Array.Clear(ElementPresent, 1, 12)
        ElementPresent(E_Element1) = True
        ElementPresent(E_Element2) = True

        If ElementPresent(1) And (ElementPresent(9) Or ElementPresent(5)) Then Return 5
        If ElementPresent(7) And (ElementPresent(3) Or ElementPresent(11)) Then Return 2
        If ElementPresent(10) And (ElementPresent(6) Or ElementPresent(2)) Then Return 4
        If ElementPresent(4) And (ElementPresent(8) Or ElementPresent(12)) Then Return 1

    End Function

    ''' <summary>
    ''' Maps a pair to a code and keeps the code only if one of the engine's pillars 1 to 4 has an
    ''' element nature with that number; (2, 1) gives 3, returned only if some Get_ElementNature
    ''' result equals 3, and otherwise 0.
    ''' </summary>
    Public Function Earthly_CombinationResultantElementType_6HE_2COMBO(ByVal E_Element1 As Integer, ByVal E_Element2 As Integer, ByVal EngineUsed As Engine) As Integer
        Dim ElementPresent(0 To 12) As Boolean
        Dim resultant As Integer
        Dim x As Integer
        Dim pillarElements(0 To 4) As Class_Enum.eElementNatureType
        Dim mresult As Boolean

        Array.Clear(ElementPresent, 1, 12)
        ElementPresent(E_Element1) = True
        ElementPresent(E_Element2) = True

        ' Two distinct inputs can match at most one of these lines, so no later line overwrites a
        ' match; an unmatched or repeated pair leaves resultant at 0.
        If ElementPresent(1) And ElementPresent(2) Then resultant = 3
        If ElementPresent(3) And ElementPresent(12) Then resultant = 1
        If ElementPresent(4) And ElementPresent(11) Then resultant = 2
        If ElementPresent(5) And ElementPresent(10) Then resultant = 4
        If ElementPresent(6) And ElementPresent(9) Then resultant = 5
        If ElementPresent(8) And ElementPresent(7) Then resultant = 2

        ' Index 0 of pillarElements is never set or read, and each Element value is turned into
        ' text before the nature lookup.
        For x = 1 To 4
            pillarElements(x) = Module_Shared.Get_ElementNature(CStr(EngineUsed.Element(x)))
        Next

        mresult = False

        For x = 1 To 4
            ' The match compares against the enum's integer value.
            If resultant = CInt(pillarElements(x)) Then mresult = True
        Next

        If mresult Then Return resultant 'give some tolerance

        Return 0
    End Function


    ''' <summary>
    ''' Negative inputs return False before any indexing, and 0 is accepted but matches nothing. A
    ''' heavenly stem clashes with the stems 4 away counting round 10, so 1 clashes with 5 and with
    ''' 7. An earthly branch clashes with the branch 6 away, so 1 clashes with 7.
    ''' </summary>
    Public Function Heavenly_Earthly_Clash_2Combo(ByVal Element1 As Integer, ByVal Element2 As Integer, ByVal BranchType As Class_Enum.ePillarBranchType) As Boolean
        Dim ElementPresent(0 To 12) As Boolean
        If Element1 < 0 Or Element2 < 0 Then
            Return False
        End If


        Array.Clear(ElementPresent, 1, 12)
        ' This default means that an unmatched pair, or a BranchType other than the two tested,
        ' returns False.
        Heavenly_Earthly_Clash_2Combo = False
        ElementPresent(Element1) = True
        ElementPresent(Element2) = True

        If BranchType = Class_Enum.ePillarBranchType.Heavenly Then
            If ElementPresent(3) And ElementPresent(7) Then Return True
            If ElementPresent(4) And ElementPresent(8) Then Return True
            If ElementPresent(7) And ElementPresent(1) Then Return True
            If ElementPresent(8) And ElementPresent(2) Then Return True

            If ElementPresent(1) And ElementPresent(5) Then Return True
            If ElementPresent(2) And ElementPresent(6) Then Return True
            If ElementPresent(5) And ElementPresent(9) Then Return True
            If ElementPresent(6) And ElementPresent(10) Then Return True
            If ElementPresent(9) And ElementPresent(3) Then Return True
            If ElementPresent(10) And ElementPresent(4) Then Return True

        ElseIf BranchType = Class_Enum.ePillarBranchType.Earthly Then
            If ElementPresent(1) And ElementPresent(7) Then Return True
            If ElementPresent(2) And ElementPresent(8) Then Return True
            If ElementPresent(9) And ElementPresent(3) Then Return True
            If ElementPresent(10) And ElementPresent(4) Then Return True
            If ElementPresent(5) And ElementPresent(11) Then Return True
            If ElementPresent(12) And ElementPresent(6) Then Return True
        End If


    End Function

    ''' <summary>
    ''' Each PunishmentType tests its own branch set, and a pair with no match falls off the end and
    ''' returns False. Outside Self_punishment, two equal branches mark one slot and never match.
    ''' </summary>
    Public Function Three_Persecuting_Clashes_2Combo(ByVal PunishmentType As Class_Enum.ePunishmentType, ByVal E_Element1 As Integer, ByVal E_Element2 As Integer) As Boolean
        Dim ElementPresent(0 To 12) As Boolean

        Array.Clear(ElementPresent, 1, 12)
        ElementPresent(E_Element1) = True
        ElementPresent(E_Element2) = True

        If PunishmentType = Class_Enum.ePunishmentType.Ungrateful_Punishment Then
            ' Any two of 3, 6 and 9 count, and the Bully set below works the same way with 2, 8
            ' and 11.
            If ElementPresent(3) And (ElementPresent(6) Or ElementPresent(9)) Then Return True
            If ElementPresent(6) And ElementPresent(9) Then Return True
        End If

        If PunishmentType = Class_Enum.ePunishmentType.Bully_Punishment Then
            If ElementPresent(8) And (ElementPresent(2) Or ElementPresent(11)) Then Return True
            If ElementPresent(2) And ElementPresent(11) Then Return True
        End If

        If PunishmentType = Class_Enum.ePunishmentType.Uncivilized_Punishment Then
            If ElementPresent(1) And ElementPresent(4) Then Return True
        End If

        If PunishmentType = Class_Enum.ePunishmentType.Self_punishment Then
            ' Only a branch paired with itself counts, and only 5, 7, 10 or 12, so (7, 7) is True
            ' and (3, 3) is False.
            If E_Element1 = E_Element2 Then
                If ElementPresent(5) Or ElementPresent(7) Or ElementPresent(10) Or ElementPresent(12) Then Return True
            End If
        End If
        If PunishmentType = Class_Enum.ePunishmentType.Destruction Then
            If ElementPresent(1) And ElementPresent(10) Then Return True
            If ElementPresent(7) And ElementPresent(4) Then Return True
            If ElementPresent(9) And ElementPresent(6) Then Return True
            If ElementPresent(3) And ElementPresent(12) Then Return True
            If ElementPresent(5) And ElementPresent(2) Then Return True
            If ElementPresent(11) And ElementPresent(8) Then Return True
        End If
        If PunishmentType = Class_Enum.ePunishmentType.Harm_6 Then
            If ElementPresent(1) And ElementPresent(8) Then Return True
            If ElementPresent(3) And ElementPresent(6) Then Return True
            If ElementPresent(9) And ElementPresent(12) Then Return True
            If ElementPresent(2) And ElementPresent(7) Then Return True
            If ElementPresent(4) And ElementPresent(5) Then Return True
            If ElementPresent(10) And ElementPresent(11) Then Return True
        End If

    End Function

    ''' <summary>
    ''' Lists the months, numbered 1 to 12, in which each element is accepted: Fire spans 3 to 8,
    ''' Wood 12 to 5 and Water 9 to 2, wrapping past 12. Any other element, or a month outside its
    ''' list, returns False.
    ''' </summary>
    Private Function isSeasonApproved(ByVal ResultantElement As Class_Enum.eElementNatureType, ByVal month As Integer) As Boolean

        Select Case ResultantElement
            Case Class_Enum.eElementNatureType.Earth
                If month = 6 Or month = 7 Or month = 8 Then Return True
            Case Class_Enum.eElementNatureType.Fire
                If month = 6 Or month = 7 Or month = 8 Or month = 3 Or month = 4 Or month = 5 Then Return True
            Case Class_Enum.eElementNatureType.Wood
                If month = 12 Or month = 1 Or month = 2 Or month = 3 Or month = 4 Or month = 5 Then Return True
            Case Class_Enum.eElementNatureType.Water
                If month = 12 Or month = 1 Or month = 2 Or month = 9 Or month = 10 Or month = 11 Then Return True
            Case Class_Enum.eElementNatureType.Metal
                If month = 9 Or month = 10 Or month = 11 Then Return True

        End Select


    End Function

    ''' <summary>
    ''' The frame codes match those returned by Earthly_CombinationResultantElementType_3HE_2COMBO,
    ''' and each code accepts exactly the three branches of its group, so code 5 accepts 1, 9 and 5.
    ''' Any other branch or code returns False.
    ''' </summary>
    Public Function isElementRequiredFor_3HE_Frame(ByVal E_Element1 As Integer, ByVal FrameType As Integer) As Boolean

        Select Case FrameType
            Case 5 'earth
                If E_Element1 = 1 Or E_Element1 = 9 Or E_Element1 = 5 Then Return True
            Case 2 'fire
                If E_Element1 = 7 Or E_Element1 = 3 Or E_Element1 = 11 Then Return True
            Case 4 'metal
                If E_Element1 = 10 Or E_Element1 = 6 Or E_Element1 = 2 Then Return True
            Case 1 'wood
                If E_Element1 = 4 Or E_Element1 = 8 Or E_Element1 = 12 Then Return True
            Case Else
                Return False
        End Select


    End Function
    'chart frame  earth 5  fire 2  metal 4 wood 1
    'HE seq,... earth 5  fire 2  metal 4 wood 1
    'HUI seq, earth 5  fire 2  metal 4 wood 1
    Public Function isElementRequiredFor_3HUI_Frame(ByVal E_Element1 As Integer, ByVal FrameType As Integer) As Boolean

        ' Uses the same codes for the consecutive groups of
        ' Earthly_CombinationResultantElementType_3HUI_3COMBO, so code 5 accepts 12, 1 and 2.
        Select Case FrameType
            Case 5 'earth
                If E_Element1 = 12 Or E_Element1 = 1 Or E_Element1 = 2 Then Return True
            Case 2  'fire
                If E_Element1 = 6 Or E_Element1 = 7 Or E_Element1 = 8 Then Return True
            Case 4 'metal
                If E_Element1 = 9 Or E_Element1 = 10 Or E_Element1 = 11 Then Return True

            Case 1 'wood
                If E_Element1 = 3 Or E_Element1 = 4 Or E_Element1 = 5 Then Return True

            Case Else
                Return False
        End Select


    End Function

    ''' <summary>
    ''' Accepts the two stems, 5 apart, of one stem combination; code 3 exists only here and takes 1
    ''' and 6, the pair that Heavenly_CombinationResultantElementType_2Combo returns as Earth.
    ''' </summary>
    Public Function isElementRequiredFor_Heavenly_StemCombination(ByVal H_Element1 As Integer, ByVal FrameType As Integer) As Boolean

        Select Case FrameType
            Case 5
                If H_Element1 = 3 Or H_Element1 = 8 Then Return True
            Case 2
                If H_Element1 = 5 Or H_Element1 = 10 Then Return True
            Case 4
                If H_Element1 = 2 Or H_Element1 = 7 Then Return True
            Case 1
                If H_Element1 = 4 Or H_Element1 = 9 Then Return True
            Case 3
                If H_Element1 = 1 Or H_Element1 = 6 Then Return True
            Case Else
                Return False
        End Select


    End Function

End Class
