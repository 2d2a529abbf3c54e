''' <summary>
''' Counts the five elements across an Engine's four main entries and twelve indexed entries and
''' turns the counts into a text report: totals, missing, excess and needed elements, then
''' favourable and unfavourable colours. Compute fills the three count arrays, then builds the
''' report from them and from the strength that the Class_Season argument reports; GetAnalysisResult
''' returns the text. Counts and text accumulate across Compute calls until ResetValues runs, which
''' the constructor also does.
''' </summary>
Public Class Class_Favourable


    ''' <summary>
    ''' Report text; written by Compute, cleared by ResetValues, read through GetAnalysisResult.
    ''' </summary>
    Private AnalyzeResult As String ' get result from here 
    ''' <summary>
    ''' Declared with upper bound 5, so each array has slots 0 to 5: slots 1 to 5 hold Wood to Water
    ''' by eElementNatureType value, and slot 0 catches anything classed as NoElement.
    ''' </summary>
    Dim MainElementCount(5) As Double
    Dim HiddenElementCount(5) As Double
    Dim TotalElementCount(5) As Double

    Sub New()
        ' Starting from ResetValues gives empty text and zeroed slots 1 to 5.
        ResetValues()
    End Sub

    Public Function GetAnalysisResult() As String
        ' Returns whatever text has accumulated; empty until Compute runs.
        Return AnalyzeResult
    End Function

    Public Sub ResetValues()
        AnalyzeResult = ""
        ' Clears slots 1 to 5 only; slot 0 keeps whatever it held, and no line of Compute's report
        ' reads it.
        Array.Clear(MainElementCount, 1, 5)
        Array.Clear(HiddenElementCount, 1, 5)
        Array.Clear(TotalElementCount, 1, 5)
    End Sub

    ''' <summary>
    ''' Picks the array by comparing PillarType with the ePillarType values and returns 0 for any
    ''' other number; the Double count is converted to Integer on return. A vData outside 0 to 5
    ''' raises an index error.
    ''' </summary>
    Public Function GetElementCount(ByVal vData As Class_Enum.eElementNatureType, ByVal PillarType As Integer) As Integer
        If PillarType = Class_Enum.ePillarType.Main Then
            Return MainElementCount(vData)
        ElseIf PillarType = Class_Enum.ePillarType.Hidden Then
            Return HiddenElementCount(vData)
        ElseIf PillarType = Class_Enum.ePillarType.Total Then
            Return TotalElementCount(vData)
        End If

        Return 0
    End Function

    ''' <summary>
    ''' Needs both arguments set. Main and hidden counts are added to what the arrays already hold,
    ''' so a second call without ResetValues doubles them, while totals are recomputed from those
    ''' sums.
    ''' </summary>
    Public Sub Compute(ByVal EngineUsed As Engine, ByVal SeasonUsed As Class_Season)
        Dim f_printedinfo As Boolean = False
        Dim i As Integer

        For i = 1 To 4    ' n pillars
            Dim PillarElement As Class_Enum.eElementNatureType
            ' Each main entry is classified as Heavenly and adds one to its element's slot.
            PillarElement = Get_ElementNature(EngineUsed.Element(i), Class_Enum.ePillarBranchType.Heavenly)
            MainElementCount(PillarElement) = MainElementCount(PillarElement) + 1
        Next

        For i = 1 To 12 ' hidden ke
            Dim PillarElement As Class_Enum.eElementNatureType
            ' Uses the Engine's default indexer with 1 to 12, again classified as Heavenly.
            PillarElement = Get_ElementNature(EngineUsed(i), Class_Enum.ePillarBranchType.Heavenly)
            HiddenElementCount(PillarElement) = HiddenElementCount(PillarElement) + 1
        Next

        For i = 1 To 5  ' combined
            ' Example: Wood with 1 main and 3 hidden gives a total of 4, which later lists Wood
            ' under excess and not under need.
            TotalElementCount(i) = MainElementCount(i) + HiddenElementCount(i)
        Next

        ' Prefixes two line breaks to the text already held; the new report is then appended after
        ' it.
        AnalyzeResult = vbCrLf & vbCrLf & AnalyzeResult
        AnalyzeResult = AnalyzeResult & vbCrLf & "--= Total Element Count =--" & vbCrLf
        ' Str puts a leading space before a non-negative number, so a count of 4 prints as " 4".
        AnalyzeResult = AnalyzeResult & "Total Element Count(Wood) :" & Str(GetElementCount(Class_Enum.eElementNatureType.Wood, Class_Enum.ePillarType.Total)) & vbCrLf
        AnalyzeResult = AnalyzeResult & "Total Element Count(Fire) :" & Str(GetElementCount(Class_Enum.eElementNatureType.Fire, Class_Enum.ePillarType.Total)) & vbCrLf
        AnalyzeResult = AnalyzeResult & "Total Element Count(Earth) :" & Str(GetElementCount(Class_Enum.eElementNatureType.Earth, Class_Enum.ePillarType.Total)) & vbCrLf
        AnalyzeResult = AnalyzeResult & "Total Element Count(Metal) :" & Str(GetElementCount(Class_Enum.eElementNatureType.Metal, Class_Enum.ePillarType.Total)) & vbCrLf
        AnalyzeResult = AnalyzeResult & "Total Element Count(Water) :" & Str(GetElementCount(Class_Enum.eElementNatureType.Water, Class_Enum.ePillarType.Total)) & vbCrLf & vbCrLf

        AnalyzeResult = AnalyzeResult & vbCrLf & "--= Missing Elements=--" & vbCrLf
        ' An element is missing when its total is 0; f_printedinfo allows the None line only when
        ' no element qualified.
        For i = 1 To 5
            If GetElementCount(i, Class_Enum.ePillarType.Total) = 0 Then
                AnalyzeResult = AnalyzeResult & Get_ElementNatureString(i) & " Element" & vbCrLf
                f_printedinfo = True
            End If
        Next
        If Not f_printedinfo Then
            AnalyzeResult = AnalyzeResult & "None" & vbCrLf
        End If

        AnalyzeResult = AnalyzeResult & vbCrLf & "--= Excess Elements=--" & vbCrLf
        ' Excess means a total above 3, that is 4 or more; unlike the missing section, an empty
        ' result prints nothing under the heading.
        For i = 1 To 5
            If GetElementCount(i, Class_Enum.ePillarType.Total) > 3 Then
                AnalyzeResult = AnalyzeResult & Str(GetElementCount(i, Class_Enum.ePillarType.Total)) & " x " & Get_ElementNatureString(i) & " Element" & vbCrLf
            End If
        Next

        AnalyzeResult = AnalyzeResult & vbCrLf & "--= In need of the following Elements =--" & vbCrLf
        ' Need means a total below 2, so a missing element with total 0 is listed here too, as " 0
        ' x " followed by its name.
        For i = 1 To 5
            If GetElementCount(i, Class_Enum.ePillarType.Total) < 2 Then
                AnalyzeResult = AnalyzeResult & Str(GetElementCount(i, Class_Enum.ePillarType.Total)) & " x " & Get_ElementNatureString(i) & " Element" & vbCrLf
            End If
        Next

        AnalyzeResult = AnalyzeResult & vbCrLf & "--= Favourable Colours =--" & vbCrLf
        ' Unfavourable lines are gathered separately and appended after the favourable ones inside
        ' each strength branch.
        Dim Unfavourable As String = "--= Unfavourable Colours =--" & vbCrLf

        ' For Strong or VeryStrong, colours depend on the element of the second main entry, found
        ' through Get_H_ElementString and Get_ElementNature. Each case names all five elements
        ' once, three favourable and two unfavourable, the element itself always unfavourable:
        ' with Water, Wood, Earth and Fire are favourable and Water and Metal unfavourable.
        If SeasonUsed.GetDMeStrength = Class_Enum.eStrength.Strong Or SeasonUsed.GetDMeStrength = Class_Enum.eStrength.VeryStrong Then 'Dme Strong
            ' If the element matches no case, no colour lines are added, but the Unfavourable
            ' heading is still appended.
            Select Case Get_ElementNature(Get_H_ElementString(EngineUsed.Element(2)))
                Case Class_Enum.eElementNatureType.Water
                    AnalyzeResult = AnalyzeResult & sGetColourTypes(Class_Enum.eElementNatureType.Wood) & vbCrLf
                    AnalyzeResult = AnalyzeResult & sGetColourTypes(Class_Enum.eElementNatureType.Earth) & vbCrLf
                    AnalyzeResult = AnalyzeResult & sGetColourTypes(Class_Enum.eElementNatureType.Fire) & vbCrLf
                    Unfavourable = Unfavourable & sGetColourTypes(Class_Enum.eElementNatureType.Water) & vbCrLf
                    Unfavourable = Unfavourable & sGetColourTypes(Class_Enum.eElementNatureType.Metal) & vbCrLf

                Case Class_Enum.eElementNatureType.Wood
                    AnalyzeResult = AnalyzeResult & sGetColourTypes(Class_Enum.eElementNatureType.Metal) & vbCrLf
                    AnalyzeResult = AnalyzeResult & sGetColourTypes(Class_Enum.eElementNatureType.Earth) & vbCrLf
                    AnalyzeResult = AnalyzeResult & sGetColourTypes(Class_Enum.eElementNatureType.Fire) & vbCrLf
                    Unfavourable = Unfavourable & sGetColourTypes(Class_Enum.eElementNatureType.Wood) & vbCrLf
                    Unfavourable = Unfavourable & sGetColourTypes(Class_Enum.eElementNatureType.Water) & vbCrLf


                Case Class_Enum.eElementNatureType.Fire
                    AnalyzeResult = AnalyzeResult & sGetColourTypes(Class_Enum.eElementNatureType.Metal) & vbCrLf
                    AnalyzeResult = AnalyzeResult & sGetColourTypes(Class_Enum.eElementNatureType.Earth) & vbCrLf
                    AnalyzeResult = AnalyzeResult & sGetColourTypes(Class_Enum.eElementNatureType.Water) & vbCrLf
                    Unfavourable = Unfavourable & sGetColourTypes(Class_Enum.eElementNatureType.Wood) & vbCrLf
                    Unfavourable = Unfavourable & sGetColourTypes(Class_Enum.eElementNatureType.Fire) & vbCrLf


                Case Class_Enum.eElementNatureType.Earth
                    AnalyzeResult = AnalyzeResult & sGetColourTypes(Class_Enum.eElementNatureType.Wood) & vbCrLf
                    AnalyzeResult = AnalyzeResult & sGetColourTypes(Class_Enum.eElementNatureType.Metal) & vbCrLf
                    AnalyzeResult = AnalyzeResult & sGetColourTypes(Class_Enum.eElementNatureType.Water) & vbCrLf
                    Unfavourable = Unfavourable & sGetColourTypes(Class_Enum.eElementNatureType.Earth) & vbCrLf
                    Unfavourable = Unfavourable & sGetColourTypes(Class_Enum.eElementNatureType.Fire) & vbCrLf


                Case Class_Enum.eElementNatureType.Metal
                    AnalyzeResult = AnalyzeResult & sGetColourTypes(Class_Enum.eElementNatureType.Wood) & vbCrLf
                    AnalyzeResult = AnalyzeResult & sGetColourTypes(Class_Enum.eElementNatureType.Fire) & vbCrLf
                    AnalyzeResult = AnalyzeResult & sGetColourTypes(Class_Enum.eElementNatureType.Water) & vbCrLf
                    Unfavourable = Unfavourable & sGetColourTypes(Class_Enum.eElementNatureType.Earth) & vbCrLf
                    Unfavourable = Unfavourable & sGetColourTypes(Class_Enum.eElementNatureType.Metal) & vbCrLf

            End Select
            AnalyzeResult = AnalyzeResult & vbCrLf & Unfavourable & vbCrLf
        End If

        ' For Weak or VeryWeak the split is two favourable and three unfavourable, the element
        ' itself always favourable: with Water, Water and Metal are favourable and Wood, Earth and
        ' Fire unfavourable. For any other strength neither branch runs and the report ends at the
        ' Favourable Colours heading.
        If SeasonUsed.GetDMeStrength = Class_Enum.eStrength.Weak Or SeasonUsed.GetDMeStrength = Class_Enum.eStrength.VeryWeak Then 'Dme Weak
            Select Case Get_ElementNature(Get_H_ElementString(EngineUsed.Element(2)))
                Case Class_Enum.eElementNatureType.Water
                    AnalyzeResult = AnalyzeResult & sGetColourTypes(Class_Enum.eElementNatureType.Water) & vbCrLf
                    AnalyzeResult = AnalyzeResult & sGetColourTypes(Class_Enum.eElementNatureType.Metal) & vbCrLf
                    Unfavourable = Unfavourable & sGetColourTypes(Class_Enum.eElementNatureType.Wood) & vbCrLf
                    Unfavourable = Unfavourable & sGetColourTypes(Class_Enum.eElementNatureType.Earth) & vbCrLf
                    Unfavourable = Unfavourable & sGetColourTypes(Class_Enum.eElementNatureType.Fire) & vbCrLf

                Case Class_Enum.eElementNatureType.Wood
                    AnalyzeResult = AnalyzeResult & sGetColourTypes(Class_Enum.eElementNatureType.Wood) & vbCrLf
                    AnalyzeResult = AnalyzeResult & sGetColourTypes(Class_Enum.eElementNatureType.Water) & vbCrLf
                    Unfavourable = Unfavourable & sGetColourTypes(Class_Enum.eElementNatureType.Metal) & vbCrLf
                    Unfavourable = Unfavourable & sGetColourTypes(Class_Enum.eElementNatureType.Earth) & vbCrLf
                    Unfavourable = Unfavourable & sGetColourTypes(Class_Enum.eElementNatureType.Fire) & vbCrLf

                Case Class_Enum.eElementNatureType.Fire
                    AnalyzeResult = AnalyzeResult & sGetColourTypes(Class_Enum.eElementNatureType.Wood) & vbCrLf
                    AnalyzeResult = AnalyzeResult & sGetColourTypes(Class_Enum.eElementNatureType.Fire) & vbCrLf
                    Unfavourable = Unfavourable & sGetColourTypes(Class_Enum.eElementNatureType.Metal) & vbCrLf
                    Unfavourable = Unfavourable & sGetColourTypes(Class_Enum.eElementNatureType.Earth) & vbCrLf
                    Unfavourable = Unfavourable & sGetColourTypes(Class_Enum.eElementNatureType.Water) & vbCrLf


                Case Class_Enum.eElementNatureType.Earth
                    AnalyzeResult = AnalyzeResult & sGetColourTypes(Class_Enum.eElementNatureType.Earth) & vbCrLf
                    AnalyzeResult = AnalyzeResult & sGetColourTypes(Class_Enum.eElementNatureType.Fire) & vbCrLf
                    Unfavourable = Unfavourable & sGetColourTypes(Class_Enum.eElementNatureType.Metal) & vbCrLf
                    Unfavourable = Unfavourable & sGetColourTypes(Class_Enum.eElementNatureType.Wood) & vbCrLf
                    Unfavourable = Unfavourable & sGetColourTypes(Class_Enum.eElementNatureType.Water) & vbCrLf

                Case Class_Enum.eElementNatureType.Metal
                    AnalyzeResult = AnalyzeResult & sGetColourTypes(Class_Enum.eElementNatureType.Metal) & vbCrLf
                    AnalyzeResult = AnalyzeResult & sGetColourTypes(Class_Enum.eElementNatureType.Earth) & vbCrLf
                    Unfavourable = Unfavourable & sGetColourTypes(Class_Enum.eElementNatureType.Fire) & vbCrLf
                    Unfavourable = Unfavourable & sGetColourTypes(Class_Enum.eElementNatureType.Wood) & vbCrLf
                    Unfavourable = Unfavourable & sGetColourTypes(Class_Enum.eElementNatureType.Water) & vbCrLf

            End Select
            AnalyzeResult = AnalyzeResult & vbCrLf & Unfavourable & vbCrLf

        End If

    End Sub

End Class
