''' <summary>
''' Reads a day's chart against a person's chart, for Form_Main's Today button.
''' </summary>
Public Class Class_Today
    Private AnalyzeResult As String = ""

    Public Function GetAnalysisResult() As String
        Return AnalyzeResult
    End Function

    ''' <summary>
    ''' Row NameIndex of the name list is the person. Gives the day's pillars, their ten gods
    ''' against the person's day master, and the day's stems and branches that clash with the
    ''' person's.
    ''' </summary>
    Public Sub compute(ByVal DateStr As String, ByVal NameList As List_Class, ByVal NameIndex As Integer)
        Dim Person As New Engine
        Dim Day As New Engine
        Dim Combination As New Class_Combination
        If NameIndex = 0 Then
            AnalyzeResult = "No TODAY person set"
            Exit Sub
        End If
        Person.Init(NameList(eNameListColumn.Name, NameIndex), NameList(eNameListColumn.DateofBirth, NameIndex), NameList(eNameListColumn.TimeofReading, NameIndex), If(Val(NameList(eNameListColumn.Gender, NameIndex)) = 0, eGender.Male, eGender.Female))
        Person.compute()
        Day.Init(DateStr, "1200", Person.mGender)
        Day.compute()

        AnalyzeResult = "--== Today " & DateStr & " for " & Person.mName & " ==--" & vbCrLf
        AnalyzeResult = AnalyzeResult & "Your chart:" & vbCrLf & Display4PChart(Person, eChartType.eType_C)
        AnalyzeResult = AnalyzeResult & "Today (day, month, year):" & vbCrLf
        For i As Integer = 2 To 4
            AnalyzeResult = AnalyzeResult & Day.Element_Chinese(i) & Day.Element_Chinese(i + 4) & "  " & Get10Gods(Person, Day, i, eLanguageType.eLanguageType_English) & vbCrLf
        Next
        AnalyzeResult = AnalyzeResult & vbCrLf & "--= Clashes with your chart =--" & vbCrLf
        For i As Integer = 2 To 4
            For p As Integer = 1 To 4
                If Combination.Heavenly_Earthly_Clash_2Combo(Day.Element(i), Person.Element(p), ePillarBranchType.Heavenly) Then
                    AnalyzeResult = AnalyzeResult & "Today's " & PillarNames(i - 1) & " stem " & Day.Element_Chinese(i) & " clashes your " & PillarNames(p - 1) & " stem " & Person.Element_Chinese(p) & vbCrLf
                End If
                If Combination.Heavenly_Earthly_Clash_2Combo(Day.Element(i + 4), Person.Element(p + 4), ePillarBranchType.Earthly) Then
                    AnalyzeResult = AnalyzeResult & "Today's " & PillarNames(i - 1) & " branch " & Day.Element_Chinese(i + 4) & " clashes your " & PillarNames(p - 1) & " branch " & Person.Element_Chinese(p + 4) & vbCrLf
                End If
            Next
        Next
    End Sub
End Class
