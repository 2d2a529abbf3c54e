Imports LorvoRia.Class_Enum

Partial Public Class Class_LP
    ''' <summary>
    ''' Element indexes of the year stem and the year branch.
    ''' </summary>
    Public Enum eNumberMapType
        HP_ELEMENT_4 = 4
        EP_ELEMENT_4 = 8
    End Enum

    ''' <summary>
    ''' Writes the chart and its luck pillars, and fills LPdata: column 1 the starting ages, 2 the
    ''' stems and 3 the branches of the luck pillars.
    ''' </summary>
    Private Sub DisplayPillar(ByVal EngineUsed As Engine)
        Dim StartingAge As Integer = EngineUsed.Get_LuckPillar_Parameter(0, eLuckPillarParameterType.StartingAge)
        LPdata.Re_Initialize()
        mAnalysisStr = mAnalysisStr & "--== Chart ==--" & vbCrLf & Module_Shared.Display4PChart(EngineUsed, eChartType.eType_C) & Module_Shared.DisplayLPChart(EngineUsed)
        For i As Integer = 1 To EngineUsed.Get_LuckPillar_Parameter(0, eLuckPillarParameterType.MaxCount)
            LPdata(1.0) = StartingAge + 10 * (i - 1)
            LPdata(2.0) = EngineUsed.Get_LuckPillar_Parameter(i, eLuckPillarParameterType.Heavenly)
            LPdata(3.0) = EngineUsed.Get_LuckPillar_Parameter(i, eLuckPillarParameterType.Earthly)
        Next
    End Sub

    ''' <summary>
    ''' Checks a stem and branch pair against each pillar of the chart. Column 1 to 4 of the list
    ''' (hour, day, month, year) collects codes: HC stem combination, HX stem clash, EC branch
    ''' combination, EX branch clash or punishment. The predictions are read from those codes.
    ''' </summary>
    Private Sub ComputeCombinationClashes(ByVal H_Element As Integer, ByVal E_Element As Integer, ByVal EngineUsed As Engine)
        Dim Punishments() As ePunishmentType = {ePunishmentType.Ungrateful_Punishment, ePunishmentType.Bully_Punishment, ePunishmentType.Uncivilized_Punishment, ePunishmentType.Self_punishment, ePunishmentType.Destruction, ePunishmentType.Harm_6}
        Dim P4Infor As New List_Class
        Dim Pair, Found As String
        For p As Integer = 1 To 4
            Dim Stem As Integer = EngineUsed.Element(p)
            Dim Branch As Integer = EngineUsed.Element(p + 4)
            Pair = ConvertHEtoChinese(H_Element, ePillarBranchType.Heavenly) & " / " & ConvertHEtoChinese(Stem, ePillarBranchType.Heavenly)
            Found = ""
            If Heavenly_CombinationResultantElementType_2Combo(H_Element, Stem) <> eElementNatureType.NoElement Then
                Found = Found & "HC " & Pair & " combine into " & Get_ElementNatureString(Heavenly_CombinationResultantElementType_2Combo(H_Element, Stem)) & vbCrLf
            End If
            If Heavenly_Earthly_Clash_2Combo(H_Element, Stem, ePillarBranchType.Heavenly) Then
                Found = Found & "HX " & Pair & " clash" & vbCrLf
            End If
            Pair = ConvertHEtoChinese(E_Element, ePillarBranchType.Earthly) & " / " & ConvertHEtoChinese(Branch, ePillarBranchType.Earthly)
            ' A chart whose date the calendar does not hold has no branches (-1) to check.
            If E_Element >= 0 And Branch >= 0 Then
                If Earthly_CombinationResultantElementType_6HE_2COMBO(E_Element, Branch, EngineUsed) <> 0 Or Earthly_CombinationResultantElementType_3HE_2COMBO(E_Element, Branch) <> 0 Then
                    Found = Found & "EC " & Pair & " combine" & vbCrLf
                End If
                If Heavenly_Earthly_Clash_2Combo(E_Element, Branch, ePillarBranchType.Earthly) Then
                    Found = Found & "EX " & Pair & " clash" & vbCrLf
                End If
                For Each Punishment As ePunishmentType In Punishments
                    If Three_Persecuting_Clashes_2Combo(Punishment, E_Element, Branch) Then
                        Found = Found & "EX " & Pair & " " & Punishment.ToString().Replace("_", " ") & vbCrLf
                    End If
                Next
            End If
            For Each Code As String In Split(Found, vbCrLf)
                If Code <> "" Then
                    P4Infor(p) = Code
                    mAnalysisStr = mAnalysisStr & "(" & PillarNames(p - 1) & ") " & Code & vbCrLf
                End If
            Next
        Next
        DisplayGeneralPredictions(P4Infor)
        DisplayAdvancePredictions(P4Infor)
        DisplayExpertPredictions(H_Element, E_Element, EngineUsed)
    End Sub
End Class
