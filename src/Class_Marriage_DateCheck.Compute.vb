Partial Public Class Class_Marriage_DateCheck
    ''' <summary>
    ''' Element indexes of the year branch and the hour branch.
    ''' </summary>
    Public Enum eElementType
        E_H = 5
        E_Y = 8
    End Enum

    ''' <summary>
    ''' True when the stems clash or the branches clash; a pair holding -1 is skipped.
    ''' </summary>
    Private Function CheckforClashes(ByVal Person_H_Element As Integer, ByVal Date_H_Element As Integer, _
                                     ByVal Person_E_Element As Integer, ByVal Date_E_Element As Integer) As Boolean
        Return ComModule.Heavenly_Earthly_Clash_2Combo(Person_H_Element, Date_H_Element, ePillarBranchType.Heavenly) Or
            ComModule.Heavenly_Earthly_Clash_2Combo(Person_E_Element, Date_E_Element, ePillarBranchType.Earthly)
    End Function

    ''' <summary>
    ''' True when the branch clashes with no person's year branch.
    ''' </summary>
    Private Function NoPersonClashes(ByVal Date_E_Element As Integer) As Boolean
        For Index As Integer = 1 To mPersonIndexCount
            If CheckforClashes(-1, -1, PersonEngine(Index).Element(eElementType.E_Y), Date_E_Element) Then Return False
        Next
        Return True
    End Function

    ''' <summary>
    ''' Walks the days from today over the years to process. A good day passes every option that is
    ''' on: its year (Year), month (Month) and day (Day) branches clash with no person's year
    ''' branch, its day branch gives birth to its day stem (Hour, the day support), and its deity is
    ''' enabled. The good days go into mListofBestDays column 1; the hour branches that clash with
    ''' no person's year branch go into ListofGoodHour column 1.
    ''' </summary>
    Public Sub Compute_M_DateCheckClass()
        Dim Calendar As New Class_Binary10kCalendarModule
        Dim Record As New Class_Binary10kCalendarModule.DataRecord
        Dim TestDate As Date = Date.Today
        mListofBestDays.Re_Initialize()
        ListofGoodHour.Re_Initialize()
        mAnalysisResults = "-----=== MARRIAGE DATE CHECK ===-----" & vbCrLf & vbCrLf
        For Index As Integer = 1 To mPersonIndexCount
            PersonEngine(Index).compute()
            mAnalysisResults = mAnalysisResults & "Person DOB: " & PersonEngine(Index).mDOB & "  TOB: " & PersonEngine(Index).mTOB & _
                "  Gender: " & PersonEngine(Index).mGender & "  Year branch: " & PersonEngine(Index).Element_Chinese(eElementType.E_Y) & vbCrLf
        Next
        mAnalysisResults = mAnalysisResults & "Options: Year " & OptionEnabled(eProperty.Year) & ", Month " & OptionEnabled(eProperty.Month) & _
            ", Day " & OptionEnabled(eProperty.Day) & ", Day support " & OptionEnabled(eProperty.Hour) & ", Deities:"
        For Deity As Integer = 1 To 12
            If DeitiesOption(Deity) Then mAnalysisResults = mAnalysisResults & " " & GetDeitiesDescription(Deity)
        Next
        mAnalysisResults = mAnalysisResults & vbCrLf & vbCrLf & "--== Good Days ==--" & vbCrLf

        Do While TestDate < Date.Today.AddYears(mMaxYearToProcess)
            Dim DateText As String = DateToText(TestDate)
            DateEngine.Init(DateText, "1200", eGender.Male)
            DateEngine.compute()
            Calendar.ReadRecord(TestDate, Record)
            Dim Good As Boolean = DeitiesOption(Record.Diety12)
            If OptionEnabled(eProperty.Year) And Not NoPersonClashes(DateEngine.Element(8)) Then Good = False
            If OptionEnabled(eProperty.Month) And Not NoPersonClashes(DateEngine.Element(7)) Then Good = False
            If OptionEnabled(eProperty.Day) And Not NoPersonClashes(DateEngine.Element(6)) Then Good = False
            If OptionEnabled(eProperty.Hour) AndAlso BirthDestroyCycle(Get_ElementNature(DateEngine.Element(2), ePillarBranchType.Heavenly), _
                Get_ElementNature(DateEngine.Element(6), ePillarBranchType.Earthly)) <> eBirthDestroy.BirthElement Then Good = False
            If Good Then
                mListofBestDays(1.0) = DateText
                mAnalysisResults = mAnalysisResults & DateText & vbTab & GetDeitiesDescription(Record.Diety12) & vbTab & _
                    DateEngine.Element_Chinese(2) & DateEngine.Element_Chinese(6) & " " & DateEngine.Element_Chinese(3) & DateEngine.Element_Chinese(7) & " " & _
                    DateEngine.Element_Chinese(4) & DateEngine.Element_Chinese(8) & vbCrLf
            End If
            TestDate = TestDate.AddDays(1)
        Loop

        mAnalysisResults = mAnalysisResults & vbCrLf & "--== Good Hours ==--" & vbCrLf
        For Branch As Integer = 1 To 12
            If NoPersonClashes(Branch) Then
                ListofGoodHour(1.0) = Branch
                mAnalysisResults = mAnalysisResults & Get_E_ElementHourString(Branch) & vbCrLf
            End If
        Next
    End Sub
End Class
