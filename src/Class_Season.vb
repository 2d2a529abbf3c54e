''' <summary>
''' Rates how strongly the Day Master is supported by the birth season and builds a plain-text
''' report around that rating. Compute must be called before either getter. It reads the Day Master
''' and season elements from the Engine, counts days from the season marker, maps those days to a
''' real season element through RetreiveRealSeasonElement, and compares the two with the
''' birth/destroy cycle to set the strength. It then appends chart, house-of-life and life-stage
''' text, first through ComputeLifeCycleStageDefinition and then through ComputeHouseofLifeMeaning,
''' which add to the same SeasonAnalysisStr. Nothing in the class clears that text, so calling
''' Compute again on one instance appends a second report after the first.
''' </summary>
Public Class Class_Season
    ''' <summary>
    ''' Result of Compute, returned by GetDMeStrength. Compute resets it to NoSeason first, and it
    ''' stays NoSeason when the birth/destroy comparison matches none of the four handled outcomes.
    ''' </summary>
    Private CalculateSeasonStrength As Class_Enum.eStrength = Class_Enum.eStrength.NoSeason
    ''' <summary>
    ''' The report is built only by appending. It starts empty, and GetAnalysisResult returns it as
    ''' it stands.
    ''' </summary>
    Private SeasonAnalysisStr As String = ""
    ''' <summary>
    ''' Replaced in Compute by the engine's conception table. It is read as (row, column) with rows
    ''' 1 and 2; column 1 is printed as heavenly stems and column 2 as earthly branches.
    ''' </summary>
    Private HouseArray As New List_Class
    ''' <summary>
    ''' Set in Compute from the date of birth. RetreiveRealSeasonElement reads this field, so it
    ''' must be set before that function is called.
    ''' </summary>
    Private DaysFromSeasonMarker As Integer
    ''' <summary>
    ''' Stem index returned by RetreiveRealSeasonElement. Compute uses it for the strength
    ''' comparison and for the "in abundance" report line.
    ''' </summary>
    Private RealSeasonElement As Integer

    ' Retrieve the real Season Element
    Private Function RetreiveRealSeasonElement(ByVal EngineUsed As Engine) As Integer
        ' Looks up the season element Element(7) and picks a stem index by how far the birth day
        ' lies past the season marker. The bands are 0..5, 6..15 and 16 or more, or 0..7, 8..15
        ' and 16 or more, or just up to 15 and above 15. For example, season 3 with 10 days gives
        ' 3, and season 5 with 20 days gives 5. A value outside 1..12 matches no case, and the
        ' function returns the Integer default of 0.
        Select Case EngineUsed.Element(7)
            ' Three bands: up to day 5, days 6 to 15, and day 16 onward. A zero or negative count
            ' falls into the first band.
            Case (3)
                If DaysFromSeasonMarker <= 5 Then
                    Return 5
                ElseIf DaysFromSeasonMarker <= 15 Then
                    Return 3
                Else
                    Return 1
                End If
            ' Only two bands here, split at day 15. For example, day 15 gives 1 and day 16 gives
            ' 2.
            Case (4)
                If DaysFromSeasonMarker <= 15 Then
                    Return 1
                Else
                    Return 2
                End If
            ' These three bands split at day 7 instead of day 5. For example, day 7 gives 2, day 8
            ' gives 10, and day 16 gives 5.
            Case (5)
                If DaysFromSeasonMarker <= 7 Then
                    Return 2
                ElseIf DaysFromSeasonMarker <= 15 Then
                    Return 10
                Else
                    Return 5
                End If
            Case (6)
                If DaysFromSeasonMarker <= 5 Then
                    Return 5
                ElseIf DaysFromSeasonMarker <= 15 Then
                    Return 7
                Else
                    Return 4
                End If
            Case (7)
                If DaysFromSeasonMarker <= 15 Then
                    Return 6
                Else
                    Return 4
                End If
            Case (8)
                If DaysFromSeasonMarker <= 7 Then
                    Return 4
                ElseIf DaysFromSeasonMarker <= 15 Then
                    Return 2
                Else
                    Return 6
                End If
            ' Same 5/15 split as season 3. For example, day 6 gives 9 and day 30 gives 7.
            Case (9)
                If DaysFromSeasonMarker <= 5 Then
                    Return 5
                ElseIf DaysFromSeasonMarker <= 15 Then
                    Return 9
                Else
                    Return 7
                End If
            Case (10)
                If DaysFromSeasonMarker <= 15 Then
                    Return 7
                Else
                    Return 8
                End If
            Case (11)
                If DaysFromSeasonMarker <= 7 Then
                    Return 8
                ElseIf DaysFromSeasonMarker <= 15 Then
                    Return 3
                Else
                    Return 5
                End If
            Case (12)
                If DaysFromSeasonMarker <= 15 Then
                    Return 1
                Else
                    Return 9
                End If
            ' Season 1 has no day bands, so it gives 9 whatever DaysFromSeasonMarker holds.
            Case (1)
                Return 9
            ' Split at day 7 and day 15. For example, day 3 gives 10, day 12 gives 8 and day 20
            ' gives 6.
            Case (2)
                If DaysFromSeasonMarker <= 7 Then
                    Return 10
                ElseIf DaysFromSeasonMarker <= 15 Then
                    Return 8
                Else
                    Return 6
                End If
        End Select
    End Function

    ''' <summary>
    ''' Returns all text appended so far. This is empty until Compute has run, and after several
    ''' calls it holds every report one after another.
    ''' </summary>
    Public Function GetAnalysisResult() As String
        Return SeasonAnalysisStr
    End Function

    ''' <summary>
    ''' Returns the eStrength value converted to Integer. It is NoSeason until Compute has run.
    ''' </summary>
    Public Function GetDMeStrength() As Integer
        Return CalculateSeasonStrength
    End Function

    ''' <summary>
    ''' The order of steps matters. The day count is needed by the real-season lookup, the lookup
    ''' result is needed by the strength comparison, and the strength is needed by the report text.
    ''' The two private report routines are called last so that their sections follow the chart.
    ''' </summary>
    Public Sub Compute(ByVal EngineUsed As Engine)
        Dim DMe As Class_Enum.eElementNatureType
        Dim DMBirthDestroy As Class_Enum.eBirthDestroy
        Dim DayBirthDestroy As Class_Enum.eElementNatureType
        Dim DMelem As Integer
        Dim Selem As Integer
        Dim Cnt As Integer

        ' Only the strength is reset here; SeasonAnalysisStr keeps any earlier text.
        CalculateSeasonStrength = Class_Enum.eStrength.NoSeason
        DMelem = EngineUsed.Element(2) 'Get the Day Master Element
        Selem = EngineUsed.Element(7) 'Get the Season Element

        ' This must run before RetreiveRealSeasonElement, which reads the field instead of taking
        ' the count as an argument.
        DaysFromSeasonMarker = Module_Shared.FindDaysFromStartSeasonMarker(EngineUsed.mDOB)
        ' A stem index from the table above, read as a heavenly stem on the next lines and in the
        ' report text.
        RealSeasonElement = RetreiveRealSeasonElement(EngineUsed) 'Retrieve the Real Season Element

        ' Both the Day Master and the real season element are converted as heavenly stems, so that
        ' BirthDestroyCycle compares two element natures of the same kind.
        DMe = Module_Shared.Get_ElementNature(DMelem, Class_Enum.ePillarBranchType.Heavenly)
        DayBirthDestroy = Module_Shared.Get_ElementNature(RealSeasonElement, Class_Enum.ePillarBranchType.Heavenly)
        ' The outcome is kept in DMBirthDestroy, but the ElseIf branches below call
        ' BirthDestroyCycle again with the same arguments.
        DMBirthDestroy = Module_Shared.BirthDestroyCycle(DMe, DayBirthDestroy)
        ' Outcome table: Birth gives VeryStrong in a favourable season and Strong otherwise.
        ' Control gives Strong or Weak. DestroyByTarget gives Weak or VeryWeak. DrainByTarget
        ' gives Strong or Weak. Any other outcome leaves NoSeason.
        If DMBirthDestroy = Class_Enum.eBirthDestroy.BirthElement Then
            If Module_Shared.BornInFavourableSeason(DMelem, Selem) = False Then
                CalculateSeasonStrength = Class_Enum.eStrength.Strong
            Else
                CalculateSeasonStrength = Class_Enum.eStrength.VeryStrong
            End If
        ElseIf Module_Shared.BirthDestroyCycle(DMe, DayBirthDestroy) = Class_Enum.eBirthDestroy.ControlElement Then
            If Module_Shared.BornInFavourableSeason(DMelem, Selem) Then
                CalculateSeasonStrength = Class_Enum.eStrength.Strong
            Else
                CalculateSeasonStrength = Class_Enum.eStrength.Weak
            End If
        ElseIf Module_Shared.BirthDestroyCycle(DMe, DayBirthDestroy) = Class_Enum.eBirthDestroy.DestroyByTargetElement Then
            If Module_Shared.BornInFavourableSeason(DMelem, Selem) Then
                CalculateSeasonStrength = Class_Enum.eStrength.Weak
            Else
                CalculateSeasonStrength = Class_Enum.eStrength.VeryWeak
            End If
        ElseIf Module_Shared.BirthDestroyCycle(DMe, DayBirthDestroy) = Class_Enum.eBirthDestroy.DrainByTargetElement Then
            If Module_Shared.BornInFavourableSeason(DMelem, Selem) Then
                CalculateSeasonStrength = Class_Enum.eStrength.Strong
            Else
                CalculateSeasonStrength = Class_Enum.eStrength.Weak
            End If
        End If

        ' The report opens with the person's details from the engine, followed by a blank line.
        SeasonAnalysisStr = SeasonAnalysisStr & "Person Name: " & EngineUsed.mName & ControlChars.NewLine
        SeasonAnalysisStr = SeasonAnalysisStr & "Person Gender : " & EngineUsed.mGender & ControlChars.NewLine
        SeasonAnalysisStr = SeasonAnalysisStr & "Person DOB  : " & EngineUsed.mDOB & ControlChars.NewLine
        SeasonAnalysisStr = SeasonAnalysisStr & "Person TOB: " & EngineUsed.mTOB & ControlChars.NewLine
        SeasonAnalysisStr = SeasonAnalysisStr & ControlChars.NewLine
        ' The celestial animal is taken from Element(8) and always shown in English.
        SeasonAnalysisStr = SeasonAnalysisStr & "Celestial Animal : " & Module_Shared.Get_Celestrial_Animal(EngineUsed.Element(8), Class_Enum.eLanguageType.eLanguageType_English) & ControlChars.NewLine
        ' Shows the Day Master element name followed by the engine's Chinese form in brackets.
        SeasonAnalysisStr = SeasonAnalysisStr _
        & "Day Master Element: " & Module_Shared.Get_H_ElementString(DMelem) _
        & " (" & EngineUsed.Element_Chinese(2) _
        & ")" & vbCrLf
        ' Uses the real season element from the day-band lookup, not the plain season element
        ' Selem.
        SeasonAnalysisStr = SeasonAnalysisStr & "Born in the " & DaysFromSeasonMarker & "th Day where " & Module_Shared.Get_H_ElementString(RealSeasonElement) & " is in abundance" & vbCrLf
        ' NoSeason adds no strength sentence, but the line break that follows is still appended.
        Select Case CalculateSeasonStrength
            Case Class_Enum.eStrength.VeryStrong
                SeasonAnalysisStr = SeasonAnalysisStr & "DM born in Season, very strong"
            Case Class_Enum.eStrength.Strong
                SeasonAnalysisStr = SeasonAnalysisStr & "DM born in Season, strong"
            Case Class_Enum.eStrength.Weak
                SeasonAnalysisStr = SeasonAnalysisStr & "DM NOT born in Season, Weak"
            Case Class_Enum.eStrength.VeryWeak
                SeasonAnalysisStr = SeasonAnalysisStr & "DM NOT born in Season, Very Weak"
        End Select
        SeasonAnalysisStr = SeasonAnalysisStr & vbCrLf
        ' The Day Master's heavenly element and Element(6)'s earthly element are each turned into
        ' a name and then into a nature, so that two kinds of index can be compared. Only a
        ' BirthElement result writes the "supported" line.
        If Module_Shared.BirthDestroyCycle( _
                                Module_Shared.Convert_to_eElementNaturetype( _
                                Module_Shared.Get_H_ElementString(EngineUsed.Element(2))), _
                                Module_Shared.Convert_to_eElementNaturetype( _
                                Module_Shared.Get_E_ElementString(EngineUsed.Element(6)))) = Class_Enum.eBirthDestroy.BirthElement Then
            SeasonAnalysisStr = SeasonAnalysisStr & "DM Pillar Supported" & ControlChars.NewLine
        End If
        ' The first count is the one computed in this class; the second is the engine's own
        ' mDaysFromSeasonMarker. Both are shown side by side.
        SeasonAnalysisStr = SeasonAnalysisStr & "Days from Start Season Marker: " & DaysFromSeasonMarker & ControlChars.NewLine
        SeasonAnalysisStr = SeasonAnalysisStr & "Days from Season Marker: " & EngineUsed.mDaysFromSeasonMarker & ControlChars.NewLine
        SeasonAnalysisStr = SeasonAnalysisStr & "Forward : " & EngineUsed.mFwdCycle & ControlChars.NewLine

        SeasonAnalysisStr = SeasonAnalysisStr & ControlChars.NewLine & ControlChars.NewLine
        SeasonAnalysisStr = SeasonAnalysisStr & "--== Your Chart ==--" & ControlChars.NewLine
        ' The four-pillar chart is drawn as chart type C, followed by the luck-pillar chart.
        SeasonAnalysisStr = SeasonAnalysisStr & Module_Shared.Display4PChart(EngineUsed, Class_Enum.eChartType.eType_C)
        SeasonAnalysisStr = SeasonAnalysisStr & Module_Shared.DisplayLPChart(EngineUsed)
        SeasonAnalysisStr = SeasonAnalysisStr & ControlChars.NewLine & "--==House of Life==--" & ControlChars.NewLine

        ' Rows 1 and 2 of the conception table are printed in two lines: column 1 as heavenly
        ' stems, then column 2 as earthly branches.
        HouseArray = EngineUsed.getHouseofLifeConception
        Cnt = 1
        SeasonAnalysisStr = SeasonAnalysisStr & "Life Conception" & vbCrLf
        While Cnt <= 2
            SeasonAnalysisStr = SeasonAnalysisStr & Module_Shared.ConvertHEtoChinese(HouseArray(Cnt, 1), Class_Enum.ePillarBranchType.Heavenly) & "    "
            Cnt = Cnt + 1
        End While
        SeasonAnalysisStr = SeasonAnalysisStr & vbCrLf

        Cnt = 1
        While Cnt <= 2
            SeasonAnalysisStr = SeasonAnalysisStr & Module_Shared.ConvertHEtoChinese(HouseArray(Cnt, 2), Class_Enum.ePillarBranchType.Earthly) & "    "
            Cnt = Cnt + 1
        End While
        SeasonAnalysisStr = SeasonAnalysisStr & vbCrLf

        ' Two aligned lines follow, each covering indices 1 to 4: first the life-cycle stage
        ' names, then their strengths.
        SeasonAnalysisStr = SeasonAnalysisStr & vbCrLf & "--==12 Stem Life Cycle and Strength==--" & vbCrLf
        Cnt = 1
        While Cnt <= 4
            SeasonAnalysisStr = SeasonAnalysisStr & Module_Shared.ConvertLifeCycleStagetoString(EngineUsed.getLIfeCycleStage(Cnt)) & "   "
            Cnt = Cnt + 1
        End While
        SeasonAnalysisStr = SeasonAnalysisStr & vbCrLf

        Cnt = 1
        While Cnt <= 4
            SeasonAnalysisStr = SeasonAnalysisStr & Module_Shared.ConvertLifeCycleStrengthtoString(EngineUsed.getLIfeCycleStrength(Cnt)) & "   "
            Cnt = Cnt + 1
        End While
        SeasonAnalysisStr = SeasonAnalysisStr & vbCrLf & vbCrLf

        ' Both routines append, so the life-stage meanings always come before the house-of-life
        ' section.
        ComputeLifeCycleStageDefinition(EngineUsed)
        ComputeHouseofLifeMeaning(EngineUsed)

    End Sub

    ''' <summary>
    ''' Appends the house-of-life readings. Each check tests the house branch (1, 2) or the
    ''' conception row 2 against chart elements through Class_Combination or Class_God, and a hit
    ''' adds fixed sentences. Flags are reused from check to check.
    ''' </summary>
    Private Sub ComputeHouseofLifeMeaning(ByVal EngineUsed As Engine)
        Dim ClashCombination As New Class_Combination
        Dim Index As Integer
        Dim God As New Class_God
        Dim HouseHiddenStems As List_Class
        ' Assigning Nothing to a Boolean gives False. Both flags hold the results of each pair of
        ' checks below in turn.
        Dim FirstFound As Boolean = Nothing
        Dim SecondFound As Boolean = Nothing

        ' With an Hour property of 0, the whole section, including its banner, is left out, and
        ' the report ends after the life-stage meanings.
        If EngineUsed(Class_Enum.eProperty.Hour) = 0 Then
            Exit Sub
        End If

        SeasonAnalysisStr = SeasonAnalysisStr & vbCrLf & vbCrLf & "--====================--" & vbCrLf
        SeasonAnalysisStr = SeasonAnalysisStr & "--== House of Life Deciphered ==--" & vbCrLf
        SeasonAnalysisStr = SeasonAnalysisStr & "--====================--" & vbCrLf
        ' A clash between the house branch and either Element(6) or Element(8), both tested as
        ' earthly branches, writes the single "Clashed" line.
        FirstFound = ClashCombination.Heavenly_Earthly_Clash_2Combo( _
            EngineUsed.getHouseofLifeConception(1, 2), _
            EngineUsed.Element(6), _
            Class_Enum.ePillarBranchType.Earthly _
        )
        SecondFound = ClashCombination.Heavenly_Earthly_Clash_2Combo( _
            EngineUsed.getHouseofLifeConception(1, 2), _
            EngineUsed.Element(8), _
            Class_Enum.ePillarBranchType.Earthly _
        )
        If FirstFound Or SecondFound Then
            SeasonAnalysisStr = SeasonAnalysisStr & "(Clashed) Possible short lived, weak, poverty" & vbCrLf
        End If
        ' A Robbing or Death star found from Element(6), Element(8) and the house branch writes
        ' one "sickly" line.
        FirstFound = God.isRobbingStar( _
            EngineUsed.Element(6), _
            EngineUsed.Element(8), _
            EngineUsed.getHouseofLifeConception(1, 2) _
        )
        SecondFound = God.isDeathStar( _
            EngineUsed.Element(6), _
            EngineUsed.Element(8), _
            EngineUsed.getHouseofLifeConception(1, 2) _
        )
        If FirstFound Or SecondFound Then
            SeasonAnalysisStr = SeasonAnalysisStr & "(Rob/Death Star) Sickly" & vbCrLf
            ' The extra child-birth line is written only when GenderType is -1.
            If EngineUsed(Class_Enum.eProperty.GenderType) = -1 Then
                SeasonAnalysisStr = SeasonAnalysisStr & "(Rob/Death Star) Woman have in child birth difficulty" & vbCrLf
            End If

        End If


        ' A Lonely or Solitary star writes all three loneliness lines together.
        FirstFound = God.isLonelyStar( _
            EngineUsed.Element(6), _
            EngineUsed.Element(8), _
            EngineUsed.getHouseofLifeConception(1, 2) _
        )
        SecondFound = God.isSolitaryStar( _
            EngineUsed.Element(6), _
            EngineUsed.Element(8), _
            EngineUsed.getHouseofLifeConception(1, 2) _
        )
        If FirstFound Or SecondFound Then
            SeasonAnalysisStr = SeasonAnalysisStr & "(Lonely/Solitary) Loneliness" & vbCrLf
            SeasonAnalysisStr = SeasonAnalysisStr & "(Lonely/Solitary) Difficulty in marriage" & vbCrLf
            SeasonAnalysisStr = SeasonAnalysisStr & "(Lonely/Solitary) Woman may become nun" & vbCrLf
        End If

        ' FirstFound must keep this travelling-horse result until the combined check further
        ' down. Assigning it again before that point changes the combined reading.
        FirstFound = God.isTravellingHorseStar(EngineUsed.Element(6), EngineUsed.Element(8), EngineUsed.getHouseofLifeConception(1, 2))
        If FirstFound Then
            ' The two extra lines need the house-of-life stage to be Coming_of_Age. The Migration
            ' line is written for any travelling-horse match.
            If EngineUsed.getLIfeCycleStage(Class_Enum.ePillarLocation.eHouseofLife) = Class_Enum.eLifeCycleofTenHeavenlyStem.Coming_of_Age Then
                SeasonAnalysisStr = SeasonAnalysisStr & "(Tra. Horse) Unlikely to be the legal wife" & vbCrLf
                SeasonAnalysisStr = SeasonAnalysisStr & "(Tra. Horse) Flirt" & vbCrLf
            End If
            SeasonAnalysisStr = SeasonAnalysisStr & "(Tra. Horse) Migration" & vbCrLf
        End If

        ' A Flower of Romance star is tested with the same three arguments as the other star
        ' checks.
        SecondFound = God.isFlowerofRomanceStar( _
            EngineUsed.Element(6), _
            EngineUsed.Element(8), _
            EngineUsed.getHouseofLifeConception(1, 2) _
        )
        If SecondFound Then
            SeasonAnalysisStr = SeasonAnalysisStr & "(Flower Rom.) Romantic and Flirtatious" & vbCrLf
            SeasonAnalysisStr = SeasonAnalysisStr & "(Flower Rom.) Heaven void can mellow the effect" & vbCrLf
        End If

        ' The combined lines need both stars. They repeat Migration, so a chart with both stars
        ' gets that line twice.
        If FirstFound And SecondFound Then
            SeasonAnalysisStr = SeasonAnalysisStr & "(Flower R + Tra Hrs) Problem in love affair" & vbCrLf
            SeasonAnalysisStr = SeasonAnalysisStr & "(Flower R + Tra Hrs) Migration" & vbCrLf
            SeasonAnalysisStr = SeasonAnalysisStr & "(Flower R + Tra Hrs) Woman may have miscarriage" & vbCrLf
        End If

        ' The hidden stems of the house-of-life branch are each classed against the Day Master.
        ' Either wealth god makes the loop write the wealth line, so both flags start cleared.
        FirstFound = False
        SecondFound = False
        ' Hidden stems are read from row 1 of the returned list, from 1 to its count. If the count
        ' is zero, the loop body never runs and no wealth line is written.
        HouseHiddenStems = Module_Shared.Get_HiddenStem(EngineUsed.getHouseofLifeConception(1, 2))
        For Index = 1 To HouseHiddenStems.GetArrayCount(1)
            If God.Identify10G(EngineUsed.Element(2), _
                               HouseHiddenStems(1, Index)) = Class_Enum.e10Gods.DirectWealth Then
                FirstFound = True
            End If
            If God.Identify10G(EngineUsed.Element(2), _
                               HouseHiddenStems(1, Index)) = Class_Enum.e10Gods.IndirectWealth Then
                SecondFound = True
            End If
            ' This test sits inside the loop and the flags are not cleared between stems. The
            ' wealth line is therefore written for the first matching stem and again for every
            ' later one. For example, with three hidden stems and Direct Wealth at index 1, the
            ' line appears three times.
            If FirstFound Or SecondFound Then
                SeasonAnalysisStr = SeasonAnalysisStr & "(Wealth Star) Wealthy" & vbCrLf
            End If
        Next

        ' The line is written when the house branch equals Element(7), the value Compute treats as
        ' the season element.
        If EngineUsed.getHouseofLifeConception(1, 2) = EngineUsed.Element(7) Then
            SeasonAnalysisStr = SeasonAnalysisStr & "(Duplicating) Knowledgeable and Decision Maker" & vbCrLf
        End If

        ' Unlike the star checks, the noble-man test takes only the Day Master element and the
        ' house branch.
        FirstFound = God.isNobleMan( _
            EngineUsed.Element(2), _
            EngineUsed.getHouseofLifeConception(1, 2) _
        )
        ' A noble-man match is reported only when the house of life is at Birth or Coming_of_Age.
        ' SecondFound is cleared first so that an earlier result cannot carry into this check.
        If FirstFound = True Then
            SecondFound = False
            If EngineUsed.getLIfeCycleStage(Class_Enum.ePillarLocation.eHouseofLife) = Class_Enum.eLifeCycleofTenHeavenlyStem.Birth Then
                SecondFound = True
            End If
            If EngineUsed.getLIfeCycleStage(Class_Enum.ePillarLocation.eHouseofLife) = Class_Enum.eLifeCycleofTenHeavenlyStem.Coming_of_Age Then
                SecondFound = True
            End If
            If SecondFound = True Then
                SeasonAnalysisStr = SeasonAnalysisStr & "(Nobleman) Learned and Intelligent Person" & vbCrLf
            End If
        End If


        ' Both clashes are required here: Element(3) against conception (2, 1) as heavenly stems,
        ' and Element(7) against conception (2, 2) as earthly branches.
        FirstFound = ClashCombination.Heavenly_Earthly_Clash_2Combo( _
            EngineUsed.Element(3), _
            EngineUsed.getHouseofLifeConception(2, 1), _
            Class_Enum.ePillarBranchType.Heavenly _
        )
        SecondFound = ClashCombination.Heavenly_Earthly_Clash_2Combo( _
            EngineUsed.Element(7), _
            EngineUsed.getHouseofLifeConception(2, 2), _
            Class_Enum.ePillarBranchType.Earthly _
        )
        If FirstFound And SecondFound Then
            SeasonAnalysisStr = SeasonAnalysisStr & "(Conception Clash) Ophan at young age" & vbCrLf
        End If


        ' Either clash is enough here. Element(7) against (2, 2) repeats the second test above, so
        ' whenever the earlier line is written, this one is written as well.
        FirstFound = ClashCombination.Heavenly_Earthly_Clash_2Combo( _
            EngineUsed.Element(7), _
            EngineUsed.getHouseofLifeConception(2, 2), _
            Class_Enum.ePillarBranchType.Earthly _
        )
        SecondFound = ClashCombination.Heavenly_Earthly_Clash_2Combo( _
            EngineUsed.Element(8), _
            EngineUsed.getHouseofLifeConception(2, 2), _
            Class_Enum.ePillarBranchType.Earthly _
        )
        If FirstFound Or SecondFound Then
            SeasonAnalysisStr = SeasonAnalysisStr & "(Conception Clash) Ophan at young age" & vbCrLf
        End If

        ' Closing banner; it is written only when the Hour check above let the section run.
        SeasonAnalysisStr = SeasonAnalysisStr & "--== End of House of Life ==--" & vbCrLf
    End Sub

    ''' <summary>
    ''' For each of the year, month, day and hour pillars, the life-cycle stage is compared with the
    ''' twelve named stages, and a matching stage appends one fixed sentence. Each If calls
    ''' getLIfeCycleStage again rather than keeping the value. Entries begin with a line break
    ''' instead of ending with one, so the last entry has no trailing break. A stage that matches
    ''' none of the twelve adds nothing for that pillar.
    ''' </summary>
    Private Sub ComputeLifeCycleStageDefinition(ByVal EngineUsed As Engine)
        SeasonAnalysisStr = SeasonAnalysisStr & "--== Meaning of the 12 Life Stages ==--" & vbCrLf
        ' Year pillar entries, each prefixed "(Year)".
        If EngineUsed.getLIfeCycleStage(Class_Enum.ePillarLocation.eYearPillar) = Class_Enum.eLifeCycleofTenHeavenlyStem.Birth Then
            SeasonAnalysisStr = SeasonAnalysisStr & vbCrLf & "(Year)  Parents are passionate, Will excel at young age"
        End If
        If EngineUsed.getLIfeCycleStage(Class_Enum.ePillarLocation.eYearPillar) = Class_Enum.eLifeCycleofTenHeavenlyStem.Bath Then
            SeasonAnalysisStr = SeasonAnalysisStr & vbCrLf & "(Year)  Adopted"
        End If
        If EngineUsed.getLIfeCycleStage(Class_Enum.ePillarLocation.eYearPillar) = Class_Enum.eLifeCycleofTenHeavenlyStem.Attire Then
            SeasonAnalysisStr = SeasonAnalysisStr & vbCrLf & "(Year)  Born in a wealthy family, receive care from parents"
        End If
        If EngineUsed.getLIfeCycleStage(Class_Enum.ePillarLocation.eYearPillar) = Class_Enum.eLifeCycleofTenHeavenlyStem.Coming_of_Age Then
            SeasonAnalysisStr = SeasonAnalysisStr & vbCrLf & "(Year)  Parents are hardworking, born in the middle class family"
        End If
        If EngineUsed.getLIfeCycleStage(Class_Enum.ePillarLocation.eYearPillar) = Class_Enum.eLifeCycleofTenHeavenlyStem.Prosperity_Peak Then
            SeasonAnalysisStr = SeasonAnalysisStr & vbCrLf & "(Year)  Born in a reputable family, Unlikely to be the eldest, either 2nd or 3rd child, Independent-will to take reisk"
        End If
        If EngineUsed.getLIfeCycleStage(Class_Enum.ePillarLocation.eYearPillar) = Class_Enum.eLifeCycleofTenHeavenlyStem.Ageing Then
            SeasonAnalysisStr = SeasonAnalysisStr & vbCrLf & "(Year)  At birth, parents luck are declining, Life will be difficult at young age"
        End If
        If EngineUsed.getLIfeCycleStage(Class_Enum.ePillarLocation.eYearPillar) = Class_Enum.eLifeCycleofTenHeavenlyStem.Sickness Then
            SeasonAnalysisStr = SeasonAnalysisStr & vbCrLf & "(Year)  Born untimely when parents are poor, Parents are weak and have sickness, Weak health at young age"
        End If
        If EngineUsed.getLIfeCycleStage(Class_Enum.ePillarLocation.eYearPillar) = Class_Enum.eLifeCycleofTenHeavenlyStem.Death Then
            SeasonAnalysisStr = SeasonAnalysisStr & vbCrLf & "(Year)  Relationship with parents not close, Lack of enerygy to strive further"
        End If
        If EngineUsed.getLIfeCycleStage(Class_Enum.ePillarLocation.eYearPillar) = Class_Enum.eLifeCycleofTenHeavenlyStem.Grave Then
            SeasonAnalysisStr = SeasonAnalysisStr & vbCrLf & "(Year)  Born in a home when the family is undergoing a transistional period, Going through a period of hardship at young age"
        End If
        If EngineUsed.getLIfeCycleStage(Class_Enum.ePillarLocation.eYearPillar) = Class_Enum.eLifeCycleofTenHeavenlyStem.Repose Then
            SeasonAnalysisStr = SeasonAnalysisStr & vbCrLf & "(Year)  Free form parents control, Decisive and independent"
        End If
        If EngineUsed.getLIfeCycleStage(Class_Enum.ePillarLocation.eYearPillar) = Class_Enum.eLifeCycleofTenHeavenlyStem.Conception Then
            SeasonAnalysisStr = SeasonAnalysisStr & vbCrLf & "(Year)  Family going through a smooth transition at time of birth"
        End If
        If EngineUsed.getLIfeCycleStage(Class_Enum.ePillarLocation.eYearPillar) = Class_Enum.eLifeCycleofTenHeavenlyStem.Nurture Then
            SeasonAnalysisStr = SeasonAnalysisStr & vbCrLf & "(Year)  Adopted parents, or possible adopted child, Good relationship with parents"
        End If


        ' Month pillar entries, each prefixed "(Month)". They use the same twelve stages in the
        ' same order as the year block.
        If EngineUsed.getLIfeCycleStage(Class_Enum.ePillarLocation.eMonthPillar) = Class_Enum.eLifeCycleofTenHeavenlyStem.Birth Then
            SeasonAnalysisStr = SeasonAnalysisStr & vbCrLf & "(Month)  Likely to be the eldest in the family, Receive support from elders"
        End If
        If EngineUsed.getLIfeCycleStage(Class_Enum.ePillarLocation.eMonthPillar) = Class_Enum.eLifeCycleofTenHeavenlyStem.Bath Then
            SeasonAnalysisStr = SeasonAnalysisStr & vbCrLf & "(Month)  Seperation from Spouse"
        End If
        If EngineUsed.getLIfeCycleStage(Class_Enum.ePillarLocation.eMonthPillar) = Class_Enum.eLifeCycleofTenHeavenlyStem.Attire Then
            SeasonAnalysisStr = SeasonAnalysisStr & vbCrLf & "(Month)  Has empathy on others, particularly amoung brothers and sisters, Willing to sacrifice for benefits of others, Will enjoy better life on reaching middle age"
        End If
        If EngineUsed.getLIfeCycleStage(Class_Enum.ePillarLocation.eMonthPillar) = Class_Enum.eLifeCycleofTenHeavenlyStem.Coming_of_Age Then
            SeasonAnalysisStr = SeasonAnalysisStr & vbCrLf & "(Month)  Independent, career starts off at mid age, Better off at old age"
        End If
        If EngineUsed.getLIfeCycleStage(Class_Enum.ePillarLocation.eMonthPillar) = Class_Enum.eLifeCycleofTenHeavenlyStem.Prosperity_Peak Then
            SeasonAnalysisStr = SeasonAnalysisStr & vbCrLf & "(Month)  Egoistic, independant, Not willing to work under superior, Seperation from family"
        End If
        If EngineUsed.getLIfeCycleStage(Class_Enum.ePillarLocation.eMonthPillar) = Class_Enum.eLifeCycleofTenHeavenlyStem.Ageing Then
            SeasonAnalysisStr = SeasonAnalysisStr & vbCrLf & "(Month)  Luck is not favourable at mid age, Wife have worries for husband's career"
        End If
        If EngineUsed.getLIfeCycleStage(Class_Enum.ePillarLocation.eMonthPillar) = Class_Enum.eLifeCycleofTenHeavenlyStem.Sickness Then
            SeasonAnalysisStr = SeasonAnalysisStr & vbCrLf & "(Month)  Pessimistic, inferior complex, Frequent headaches"
        End If
        If EngineUsed.getLIfeCycleStage(Class_Enum.ePillarLocation.eMonthPillar) = Class_Enum.eLifeCycleofTenHeavenlyStem.Death Then
            SeasonAnalysisStr = SeasonAnalysisStr & vbCrLf & "(Month)  Career going downhill at mid-age, Receive no support from friends or siblings"
        End If
        If EngineUsed.getLIfeCycleStage(Class_Enum.ePillarLocation.eMonthPillar) = Class_Enum.eLifeCycleofTenHeavenlyStem.Grave Then
            SeasonAnalysisStr = SeasonAnalysisStr & vbCrLf & "(Month)  Not close to parents or sublings, Capable of fund management"
        End If
        If EngineUsed.getLIfeCycleStage(Class_Enum.ePillarLocation.eMonthPillar) = Class_Enum.eLifeCycleofTenHeavenlyStem.Repose Then
            SeasonAnalysisStr = SeasonAnalysisStr & vbCrLf & "(Month)  Desire to challenge and dare to face consequences, Loneliness"
        End If
        If EngineUsed.getLIfeCycleStage(Class_Enum.ePillarLocation.eMonthPillar) = Class_Enum.eLifeCycleofTenHeavenlyStem.Conception Then
            SeasonAnalysisStr = SeasonAnalysisStr & vbCrLf & "(Month)  Easily adapted into working society at middle age, Desire to change jobs"
        End If
        If EngineUsed.getLIfeCycleStage(Class_Enum.ePillarLocation.eMonthPillar) = Class_Enum.eLifeCycleofTenHeavenlyStem.Nurture Then
            SeasonAnalysisStr = SeasonAnalysisStr & vbCrLf & "(Month)  Possibl entanglement with opposite sex, Injury to self at mid-age"
        End If


        ' Day pillar entries, each prefixed "(Day)".
        If EngineUsed.getLIfeCycleStage(Class_Enum.ePillarLocation.eDayPillar) = Class_Enum.eLifeCycleofTenHeavenlyStem.Birth Then
            SeasonAnalysisStr = SeasonAnalysisStr & vbCrLf & "(Day)  Loving Couple, Enjoying pleasant life with the family"
        End If
        If EngineUsed.getLIfeCycleStage(Class_Enum.ePillarLocation.eDayPillar) = Class_Enum.eLifeCycleofTenHeavenlyStem.Bath Then
            SeasonAnalysisStr = SeasonAnalysisStr & vbCrLf & "(Day)  Possible seperations from parents"
        End If
        If EngineUsed.getLIfeCycleStage(Class_Enum.ePillarLocation.eDayPillar) = Class_Enum.eLifeCycleofTenHeavenlyStem.Attire Then
            SeasonAnalysisStr = SeasonAnalysisStr & vbCrLf & "(Day)  Possible attainment to fame, Smooth flow in Career and society"
        End If
        If EngineUsed.getLIfeCycleStage(Class_Enum.ePillarLocation.eDayPillar) = Class_Enum.eLifeCycleofTenHeavenlyStem.Coming_of_Age Then
            SeasonAnalysisStr = SeasonAnalysisStr & vbCrLf & "(Day)  Possibility of taking over family business, Adopted child, Excel in society"
        End If
        If EngineUsed.getLIfeCycleStage(Class_Enum.ePillarLocation.eDayPillar) = Class_Enum.eLifeCycleofTenHeavenlyStem.Prosperity_Peak Then
            SeasonAnalysisStr = SeasonAnalysisStr & vbCrLf & "(Day)  Does not give up easily, Willing to strife until the end"
        End If
        If EngineUsed.getLIfeCycleStage(Class_Enum.ePillarLocation.eDayPillar) = Class_Enum.eLifeCycleofTenHeavenlyStem.Ageing Then
            SeasonAnalysisStr = SeasonAnalysisStr & vbCrLf & "(Day)  Romance not blissful, Difficulty in having a spouse/partner, Marriage Delayed"
        End If
        If EngineUsed.getLIfeCycleStage(Class_Enum.ePillarLocation.eDayPillar) = Class_Enum.eLifeCycleofTenHeavenlyStem.Sickness Then
            SeasonAnalysisStr = SeasonAnalysisStr & vbCrLf & "(Day)  Spouse has weak health, Possible seperation with loved ones"
        End If
        If EngineUsed.getLIfeCycleStage(Class_Enum.ePillarLocation.eDayPillar) = Class_Enum.eLifeCycleofTenHeavenlyStem.Death Then
            SeasonAnalysisStr = SeasonAnalysisStr & vbCrLf & "(Day)  Relationship with spouse affected, Both parties are not ambitious"
        End If
        If EngineUsed.getLIfeCycleStage(Class_Enum.ePillarLocation.eDayPillar) = Class_Enum.eLifeCycleofTenHeavenlyStem.Grave Then
            SeasonAnalysisStr = SeasonAnalysisStr & vbCrLf & "(Day)  Not stable at jobs-frequent movement, Woman-may miss their opportunity in marriage"
        End If
        If EngineUsed.getLIfeCycleStage(Class_Enum.ePillarLocation.eDayPillar) = Class_Enum.eLifeCycleofTenHeavenlyStem.Repose Then
            SeasonAnalysisStr = SeasonAnalysisStr & vbCrLf & "(Day)  Resort to drink and sex, Bad Temper"
        End If
        If EngineUsed.getLIfeCycleStage(Class_Enum.ePillarLocation.eDayPillar) = Class_Enum.eLifeCycleofTenHeavenlyStem.Conception Then
            SeasonAnalysisStr = SeasonAnalysisStr & vbCrLf & "(Day)  Health will be weak at mid-age, Wife likes to gossip"
        End If
        If EngineUsed.getLIfeCycleStage(Class_Enum.ePillarLocation.eDayPillar) = Class_Enum.eLifeCycleofTenHeavenlyStem.Nurture Then
            SeasonAnalysisStr = SeasonAnalysisStr & vbCrLf & "(Day)  Infatuation, Deeply in love and tendency to rush into marriage"
        End If


        ' Hour pillar entries, each prefixed "(Hour)". These are written even when the Hour
        ' property is 0, unlike the house-of-life section.
        If EngineUsed.getLIfeCycleStage(Class_Enum.ePillarLocation.eHourPillar) = Class_Enum.eLifeCycleofTenHeavenlyStem.Birth Then
            SeasonAnalysisStr = SeasonAnalysisStr & vbCrLf & "(Hour)  Have Fillial Children, Support from children at old age"
        End If
        If EngineUsed.getLIfeCycleStage(Class_Enum.ePillarLocation.eHourPillar) = Class_Enum.eLifeCycleofTenHeavenlyStem.Bath Then
            SeasonAnalysisStr = SeasonAnalysisStr & vbCrLf & "(Hour)  Unheaval at old age, Loneliness, Seperated from children"
        End If
        If EngineUsed.getLIfeCycleStage(Class_Enum.ePillarLocation.eHourPillar) = Class_Enum.eLifeCycleofTenHeavenlyStem.Attire Then
            SeasonAnalysisStr = SeasonAnalysisStr & vbCrLf & "(Hour)  Children will excel, Enjoy old age"
        End If
        If EngineUsed.getLIfeCycleStage(Class_Enum.ePillarLocation.eHourPillar) = Class_Enum.eLifeCycleofTenHeavenlyStem.Coming_of_Age Then
            SeasonAnalysisStr = SeasonAnalysisStr & vbCrLf & "(Hour)  Peaceful life at old age, receive support from children"
        End If
        If EngineUsed.getLIfeCycleStage(Class_Enum.ePillarLocation.eHourPillar) = Class_Enum.eLifeCycleofTenHeavenlyStem.Prosperity_Peak Then
            SeasonAnalysisStr = SeasonAnalysisStr & vbCrLf & "(Hour)  Good and strong character, Produce children with strong character"
        End If
        If EngineUsed.getLIfeCycleStage(Class_Enum.ePillarLocation.eHourPillar) = Class_Enum.eLifeCycleofTenHeavenlyStem.Ageing Then
            SeasonAnalysisStr = SeasonAnalysisStr & vbCrLf & "(Hour)  Not close to children, child are weak and sickly"
        End If
        If EngineUsed.getLIfeCycleStage(Class_Enum.ePillarLocation.eHourPillar) = Class_Enum.eLifeCycleofTenHeavenlyStem.Sickness Then
            SeasonAnalysisStr = SeasonAnalysisStr & vbCrLf & "(Hour)  Sickly at old age, Problematic at old age"
        End If
        If EngineUsed.getLIfeCycleStage(Class_Enum.ePillarLocation.eHourPillar) = Class_Enum.eLifeCycleofTenHeavenlyStem.Death Then
            SeasonAnalysisStr = SeasonAnalysisStr & vbCrLf & "(Hour)  Not cloes to Off-Springs, Difficulty to conceive"
        End If
        If EngineUsed.getLIfeCycleStage(Class_Enum.ePillarLocation.eHourPillar) = Class_Enum.eLifeCycleofTenHeavenlyStem.Grave Then
            SeasonAnalysisStr = SeasonAnalysisStr & vbCrLf & "(Hour)  Life will be smooth at old age, not close to off-springs"
        End If
        If EngineUsed.getLIfeCycleStage(Class_Enum.ePillarLocation.eHourPillar) = Class_Enum.eLifeCycleofTenHeavenlyStem.Repose Then
            SeasonAnalysisStr = SeasonAnalysisStr & vbCrLf & "(Hour)  More subtle at old age, Unable to nurture strict discipline on off-spring"
        End If
        If EngineUsed.getLIfeCycleStage(Class_Enum.ePillarLocation.eHourPillar) = Class_Enum.eLifeCycleofTenHeavenlyStem.Conception Then
            SeasonAnalysisStr = SeasonAnalysisStr & vbCrLf & "(Hour)  Children unable to take over assets, Sexual desire-woman high probability to conceive"
        End If
        If EngineUsed.getLIfeCycleStage(Class_Enum.ePillarLocation.eHourPillar) = Class_Enum.eLifeCycleofTenHeavenlyStem.Nurture Then
            SeasonAnalysisStr = SeasonAnalysisStr & vbCrLf & "(Hour)  Children will be filial. Receive attention from children at old age"
        End If
    End Sub
End Class    'Class Class_Season
