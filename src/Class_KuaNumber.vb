' Works out a Kua number from a birth date and gender and turns it into a short text report of the
' group, trigram and four directions for that number. The constructor fills a table indexed by Kua
' number, 1 to 9 with 5 left blank; each row holds four directions, a group, an element, a trigram
' and a colour taken from the element. Compute reduces the birth year to one digit with SumDigits,
' adjusts it by gender and remaps 5, then reads that table row to build the report.
' GetAnalysisResult returns the report, so Compute has to run first.
Imports LorvoRia.Class_Enum

Public Class Class_Kua


    'External Fuction 
    Private mvarGender As Integer
    Public Sub Gender(ByVal vData As Integer)
        mvarGender = vData
    End Sub
    ''' <summary>
    ''' Empty until Compute has run.
    ''' </summary>
    Public Function GetAnalysisResult() As String
        GetAnalysisResult = mAnalysisStr
    End Function

''' <summary>
''' Init must run before KuaDirection is written, since the array starts as Nothing; it gives slots
''' 0 to 4, of which 1 to 4 are used.
''' </summary>
Private Structure KuaInfo
    Public KuaDirection() As String ' 1. SUCCESS, 2 Health, 3 Relationship, 4 Personal Development
    Public KuaGroup As String
    Public KuaElement As eElementNatureType
    Public KuaTrigram As String
    Public KuaColour As String
    Public Sub Init()
        ReDim KuaDirection(4)
    End Sub
End Structure

    ''' <summary>
    ''' Indexed directly by Kua number. Only rows 1 to 9 get Init, so rows 0 and 10 keep a Nothing
    ''' direction array. Row 5 is initialised but never filled, since Compute turns 5 into 8 or 2
    ''' for male and female.
    ''' </summary>
    Private K_Direction(10) As KuaInfo
    Private Kua As Integer = 0
    Private mAnalysisStr As String = ""
    ''' <summary>
    ''' East-group rows (1, 3, 4, 9) use only North, South, East and SouthEast, and West-group rows
    ''' (2, 6, 7, 8) use only the other four. Each row orders its directions as listed on
    ''' KuaDirection, so row 1 gives SouthEast for success.
    ''' </summary>
    Public Sub New()
        Dim i As Integer
        '** Initialize the ARRAY
        For i = 1 To 9

            K_Direction(i).Init()

        Next i
        'East Group
        K_Direction(1).KuaDirection(1) = "SouthEast"
        K_Direction(1).KuaDirection(2) = "East"
        K_Direction(1).KuaDirection(3) = "South"
        K_Direction(1).KuaDirection(4) = "North"
        K_Direction(1).KuaElement = eElementNatureType.Water
        K_Direction(1).KuaGroup = "East"
        K_Direction(1).KuaTrigram = "Kan"
        K_Direction(1).KuaColour = sGetColourTypes(eElementNatureType.Water)

        'West Group
        K_Direction(2).KuaDirection(1) = "NorthEast"
        K_Direction(2).KuaDirection(2) = "West"
        K_Direction(2).KuaDirection(3) = "NorthWest"
        K_Direction(2).KuaDirection(4) = "SouthWest"
        K_Direction(2).KuaElement = eElementNatureType.Earth
        K_Direction(2).KuaGroup = "West"
        K_Direction(2).KuaTrigram = "Kun"
        K_Direction(2).KuaColour = sGetColourTypes(eElementNatureType.Earth)

        'East Group
        K_Direction(3).KuaDirection(1) = "South"
        K_Direction(3).KuaDirection(2) = "North"
        K_Direction(3).KuaDirection(3) = "SouthEast"
        K_Direction(3).KuaDirection(4) = "East"
        K_Direction(3).KuaElement = eElementNatureType.Wood
        K_Direction(3).KuaGroup = "East"
        K_Direction(3).KuaTrigram = "Chen"
        K_Direction(3).KuaColour = sGetColourTypes(eElementNatureType.Wood)

        'East Group
        K_Direction(4).KuaDirection(1) = "North"
        K_Direction(4).KuaDirection(2) = "South"
        K_Direction(4).KuaDirection(3) = "East"
        K_Direction(4).KuaDirection(4) = "SouthEast"
        K_Direction(4).KuaElement = eElementNatureType.Wood
        K_Direction(4).KuaGroup = "East"
        K_Direction(4).KuaTrigram = "Sun"
        K_Direction(4).KuaColour = sGetColourTypes(eElementNatureType.Wood)

        'WesT Group
        K_Direction(6).KuaDirection(1) = "West"
        K_Direction(6).KuaDirection(2) = "NorthEast"
        K_Direction(6).KuaDirection(3) = "SouthWest"
        K_Direction(6).KuaDirection(4) = "NorthWest"
        K_Direction(6).KuaElement = eElementNatureType.Metal
        K_Direction(6).KuaGroup = "West"
        K_Direction(6).KuaTrigram = "Chien"
        K_Direction(6).KuaColour = sGetColourTypes(eElementNatureType.Metal)

        'WesT Group
        K_Direction(7).KuaDirection(1) = "NorthWest"
        K_Direction(7).KuaDirection(2) = "SouthWest"
        K_Direction(7).KuaDirection(3) = "NorthEast"
        K_Direction(7).KuaDirection(4) = "West"
        K_Direction(7).KuaElement = eElementNatureType.Metal
        K_Direction(7).KuaGroup = "West"
        K_Direction(7).KuaTrigram = "Tui"
        K_Direction(7).KuaColour = sGetColourTypes(eElementNatureType.Metal)

        'WesT Group
        K_Direction(8).KuaDirection(1) = "SouthWest"
        K_Direction(8).KuaDirection(2) = "NorthWest"
        K_Direction(8).KuaDirection(3) = "West"
        K_Direction(8).KuaDirection(4) = "NorthEast"
        K_Direction(8).KuaElement = eElementNatureType.Earth
        K_Direction(8).KuaGroup = "West"
        K_Direction(8).KuaTrigram = "Ken"
        K_Direction(8).KuaColour = sGetColourTypes(eElementNatureType.Earth)

        'East Group
        K_Direction(9).KuaDirection(1) = "East"
        K_Direction(9).KuaDirection(2) = "SouthEast"
        K_Direction(9).KuaDirection(3) = "North"
        K_Direction(9).KuaDirection(4) = "South"
        K_Direction(9).KuaElement = eElementNatureType.Fire
        K_Direction(9).KuaGroup = "East"
        K_Direction(9).KuaTrigram = "Li"
        K_Direction(9).KuaColour = sGetColourTypes(eElementNatureType.Fire)

    End Sub

    ''' <summary>
    ''' Years below 10 are returned as they are; otherwise only the last two digits of the year are
    ''' used.
    ''' </summary>
    Private Function SumDigits(ByVal InputDate As String, ByVal offset As eOffSetYear) As Integer
        Dim mYear As Integer
        Dim mMonth As Integer
        Dim Digits As String
        Dim t As Integer
        mYear = getDateComponent(InputDate, eDateComponent.eYear)
        mMonth = getDateComponent(InputDate, eDateComponent.eMonth)

        If mYear < 10 Then
            SumDigits = mYear
        Else
            'add together the two digit parts of the year until you get one digit
            'for 1958: 5+8 = 13, 1+3 = 4
            Digits = CStr(mYear)
            ' The start position is the year's length minus 1, so Mid reads the last two
            ' characters: 1958 gives t = 58, and 850 gives 50.
            t = Val(Mid(CStr(mYear), Len(Trim(CStr(Val(mYear)))) - 1, 2))
            'if we are in the first months of the year
            'subtract 1 from the year calculated
            If mMonth >= 1 And mMonth <= 3 Then
                ' Only OffsetYear moves January to March back one year, and a year ending in 00 goes
                ' back to 99. The second pass in Compute uses DoNotOffSetYear, so the sum is not
                ' lowered twice.
                If offset = eOffSetYear.OffsetYear Then
                    ' Example: February 1958 turns 58 into 57, which sums to 12 and then to 3,
                    ' instead of 4.
                    t = (t + 99) Mod 100
                End If
            End If
            Digits = Trim(Str(t))
            ' t is below 100 and any sum of two digits is at most 18, so adding the first two
            ' characters on each pass is enough; t = 0 returns 0.
            While Len(Digits) > 1
                t = Val(Mid(Digits, 1, 1)) + Val(Mid(Digits, 2, 1))
                Digits = Trim(Str(t))
            End While
            SumDigits = Val(Digits)
        End If
    End Function

    ''' <summary>
    ''' Male: Kua = 10 minus the digit sum, so a sum of 4 gives 6, row Chien in the West group.
    ''' Female: 5 is added and the total goes back through SumDigits as a date string with
    ''' DoNotOffSetYear, so the result depends on the year getDateComponent reads from it. Any other
    ''' gender keeps the raw sum.
    ''' </summary>
    Public Sub Compute(ByVal EngineUsed As Engine)
        Dim SumDate As Integer
        SumDate = SumDigits(EngineUsed.mDOB, eOffSetYear.OffsetYear)
        If EngineUsed.mGender = eGenderType.Male Then
            SumDate = 10 - SumDate
        ElseIf EngineUsed.mGender = eGenderType.Female Then
            SumDate = SumDate + 5
            SumDate = SumDigits(CStr(SumDate), eOffSetYear.DoNotOffSetYear)
        End If
        Kua = SumDate
        ' For a gender other than male or female, Kua stays 5 and the report reads the empty row
        ' 5.
        If Kua = 5 Then
            Select Case EngineUsed.mGender
                Case eGenderType.Male
                    Kua = 8
                Case eGenderType.Female
                    Kua = 2
            End Select
        End If
        mAnalysisStr = vbCrLf & vbCrLf & mAnalysisStr
        ' This line starts the text afresh, so each Compute replaces the previous report.
        mAnalysisStr = "--= Kua Number =--" & vbCrLf
        mAnalysisStr = mAnalysisStr & "Kua Number: " & CStr(Kua) & vbCrLf
        mAnalysisStr = mAnalysisStr & "--Group: " & K_Direction(Kua).KuaGroup & vbCrLf
        mAnalysisStr = mAnalysisStr & "--Trigram: " & K_Direction(Kua).KuaTrigram & vbCrLf
        mAnalysisStr = mAnalysisStr & "--Sheng Chi (Success Direction):" & K_Direction(Kua).KuaDirection(1) & vbCrLf
        mAnalysisStr = mAnalysisStr & "--Tien Yi (Health Direction):" & K_Direction(Kua).KuaDirection(2) & vbCrLf
        mAnalysisStr = mAnalysisStr & "--Nien Yin (Relationship Direction):" & K_Direction(Kua).KuaDirection(3) & vbCrLf
        mAnalysisStr = mAnalysisStr & "--Fu Wei (Personal Development):" & K_Direction(Kua).KuaDirection(4) & vbCrLf
    End Sub

End Class
