Partial Public Class Class_FrameFinder
    ''' <summary>
    ''' Keeps the person's eight elements, in HiddenElementList and UsablePersonElement column 1.
    ''' </summary>
    Private Sub QualityPersonData(ByVal EngineUsed As Engine)
        HiddenElementList.Re_Initialize()
        UsablePersonElement.Re_Initialize()
        For i As Integer = 1 To 8
            HiddenElementList(1.0) = EngineUsed.Element(i)
            UsablePersonElement(1.0) = EngineUsed.Element(i)
        Next
    End Sub

    ''' <summary>
    ''' Gathers the days from today over mMaxYeartoProcess years whose day stem and branch clash
    ''' with none of the person's stems and branches: the date in column 1 of ListofDatesToCheck,
    ''' its day branch in column 2.
    ''' </summary>
    Private Sub Resolve_NonclashDates(ByVal EngineUsed As Engine)
        Dim TestDate As Date = Date.Today
        ListofDatesToCheck.Re_Initialize()
        Do While TestDate < Date.Today.AddYears(mMaxYeartoProcess)
            Dim DateText As String = DateToText(TestDate)
            Dim Clash As Boolean = False
            DateEngine.Init(DateText, "1200", eGender.Male)
            DateEngine.compute()
            For i As Integer = 1 To 4
                If CombClass.Heavenly_Earthly_Clash_2Combo(UsablePersonElement(1, i), DateEngine.Element(2), Class_Enum.ePillarBranchType.Heavenly) Then Clash = True
                If CombClass.Heavenly_Earthly_Clash_2Combo(UsablePersonElement(1, i + 4), DateEngine.Element(6), Class_Enum.ePillarBranchType.Earthly) Then Clash = True
            Next
            If Not Clash Then
                ListofDatesToCheck(1.0) = DateText
                ListofDatesToCheck(2.0) = DateEngine.Element(6)
            End If
            TestDate = TestDate.AddDays(1)
        Loop
        AnalysisOutputStr = AnalysisOutputStr & "Days without a clash: " & ListofDatesToCheck.GetArrayCount(1) & vbCrLf
    End Sub

    ''' <summary>
    ''' Keeps the non-clash days whose branch, with the chart's branches, completes the chosen
    ''' frame, three-harmony (3HE) or seasonal (3HUI): dates in Listof3DDates column 1, frame types
    ''' in column 2.
    ''' </summary>
    Private Sub Compute_NonclashDates(ByVal EngineUsed As Engine)
        Listof3DDates.Re_Initialize()
        AnalysisOutputStr = AnalysisOutputStr & "Frame: " & Get_ElementNatureString(FrametoCheck) & vbCrLf
        For i As Integer = 1 To ListofDatesToCheck.GetArrayCount(1)
            Dim DayBranch As Integer = ListofDatesToCheck(2, i)
            For Each FrameName As String In {"3HE", "3HUI"}
                Dim Members As Integer = 0
                Dim DayNeeded As Boolean = False
                For Branch As Integer = 1 To 12
                    Dim Required As Boolean = If(FrameName = "3HE", CombClass.isElementRequiredFor_3HE_Frame(Branch, FrametoCheck), CombClass.isElementRequiredFor_3HUI_Frame(Branch, FrametoCheck))
                    Dim InChart As Boolean = False
                    For j As Integer = 5 To 8
                        If UsablePersonElement(1, j) = Branch Then InChart = True
                    Next
                    If Required And (InChart Or Branch = DayBranch) Then Members += 1
                    If Required And Branch = DayBranch And Not InChart Then DayNeeded = True
                Next
                If Members = 3 And DayNeeded Then
                    Listof3DDates(1.0) = ListofDatesToCheck(1, i)
                    Listof3DDates(2.0) = FrameName & " " & Get_ElementNatureString(FrametoCheck)
                    AnalysisOutputStr = AnalysisOutputStr & ListofDatesToCheck(1, i) & vbTab & FrameName & vbCrLf
                End If
            Next
        Next
    End Sub
End Class
