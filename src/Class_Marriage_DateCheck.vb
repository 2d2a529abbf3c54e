' Finds good hours on a date against up to six people's charts, and returns row 1 of
' mListofBestDays and ListofGoodHour through the result getters. People are added with either Init
' overload. GetListofGoodHoursForParticularDay rebuilds the shared DateEngine for each two-hour
' slot from 04:00 to 20:00 and drops a slot when CheckforClashes reports a hit for any person. A
' slot is kept when its main-element birth/destroy relation is BirthElement.
' Re_Initialize_M_DateCheckClass, which the constructor runs, also resets the base Deities12 state
' and the person count.
Partial Public Class Class_Marriage_DateCheck
    Inherits Class_Deities12

    ''' <summary>
    ''' PersonEngine has upper bound 6, so slots 1 to 6 hold people and a seventh Init indexes past
    ''' it and throws.
    ''' </summary>
    Private Const cNO_OF_PERSON_TO_CHECK As Integer = 6
    ''' <summary>
    ''' Caps SetYearsToProcess and sizes mListofGoodDays, whose slots 1 to 20 are recreated on every
    ''' reset.
    ''' </summary>
    Private Const cMAX_YEAR_MODULE_CAN_HANDLE As Integer = 20

    Private ComModule As New Class_Combination
    Private DateEngine As New Engine
    Private PersonEngine(cNO_OF_PERSON_TO_CHECK) As Engine

    Private OutputFlag As Boolean
    ''' <summary>
    ''' Indexed by eProperty in SetOption; the reset clears slots 1 to 4.
    ''' </summary>
    Private OptionEnabled(4) As Boolean
    Private mListofGoodDays(cMAX_YEAR_MODULE_CAN_HANDLE) As List_Class
    Private ListofGoodHour As New List_Class
    Private InitFlag(cNO_OF_PERSON_TO_CHECK) As Boolean
    Private mAnalysisResults As String
    Private mPersonIndexCount As Integer
    ''' <summary>
    ''' Stays 0 until SetYearsToProcess is called; the reset does not change it.
    ''' </summary>
    Private mMaxYearToProcess As Integer
    Private mListofBestDays As New List_Class

    Public Sub SetOption(ByVal Index As eProperty, ByVal value As Boolean)
        OptionEnabled(Index) = value
    End Sub

    Public Function GetAnalysisResult() As String
        Return mAnalysisResults
    End Function

    Public Function GetAnalysisDayResult() As String
        Dim Result As String = ""
        ' Only row 1 of mListofBestDays is read, one line per entry.
        For Index As Double = 1 To mListofBestDays.GetArrayCount(1)
            Result = Result & mListofBestDays(1, Index)
            Result += vbCrLf
        Next
        Return Result
    End Function

    Public Sub SetYearsToProcess(ByVal value As Integer)
        If value <= cMAX_YEAR_MODULE_CAN_HANDLE Then
            mMaxYearToProcess = value
        End If
    End Sub

    Public Function GetAnalysisHourResult() As String
        Dim Result As String = ""
        ' Each value in row 1 is converted to Integer and formatted by Get_E_ElementHourString,
        ' one per line; a non-numeric entry makes CInt throw.
        For Index As Integer = 1 To CInt(ListofGoodHour.GetArrayCount(1))
            Dim data As Integer = CInt(ListofGoodHour(1, Index))
            Result = Result & Get_E_ElementHourString(data) & vbCrLf
        Next
        Return Result
    End Function

    Public Sub Init(ByVal DOB As String, _
                    ByVal TOB As String, _
                    ByVal Gender As Integer)
        mPersonIndexCount = mPersonIndexCount + 1
        PersonEngine(mPersonIndexCount) = New Engine
        PersonEngine(mPersonIndexCount).Init(DOB, TOB, Gender)
    End Sub

    ''' <summary>
    ''' The slot ends up holding EngineUsed; the Engine created on the line before is overwritten at
    ''' once, and the passed engine is not re-initialized here.
    ''' </summary>
    Public Sub Init(ByVal EngineUsed As Engine)
        mPersonIndexCount = mPersonIndexCount + 1
        PersonEngine(mPersonIndexCount) = New Engine
        PersonEngine(mPersonIndexCount) = EngineUsed
    End Sub

    Public Sub Re_Initialize_M_DateCheckClass()
        mAnalysisResults = ""
        mListofBestDays.Re_Initialize()
        Re_Initialize_Deities12_Class()
        ListofGoodHour.Re_Initialize()
        For Index As Integer = 1 To 4
            OptionEnabled(Index) = False
        Next
        ' With mMaxYearToProcess at 0, as during construction, this loop runs no times; the next
        ' loop recreates all 20 slots in any case.
        For Index As Integer = 1 To mMaxYearToProcess
            mListofGoodDays(Index) = New List_Class
        Next
        For Index As Integer = 1 To cMAX_YEAR_MODULE_CAN_HANDLE
            mListofGoodDays(Index) = New List_Class
        Next
        OutputFlag = False
        mPersonIndexCount = 0
    End Sub

    Public Sub New()
        Re_Initialize_M_DateCheckClass()
    End Sub

    Public Function GetListofGoodHoursForParticularDay(ByVal DateString As String) As String
        Dim GoodHourString As String = ""
        ' Walks nine slots, hours 4, 6 and so on up to 20. Each slot compares every person's E_Y
        ' element with that slot's E_H element.
        For ChartHour As Integer = 4 To 20 Step 2
            ' A male chart is used for the date, and each slot re-initializes the shared
            ' DateEngine.
            DateEngine.Init(DateString, ChartHour.ToString & ":00:00", eGender.Male)
            DateEngine.compute()
            Dim ClashFlag As Boolean = False
            For Index As Integer = 1 To mPersonIndexCount
                If CheckforClashes(-1, -1, _
                                   PersonEngine(Index).Element(eElementType.E_Y), _
                                   DateEngine.Element(eElementType.E_H)) = True Then
                    ClashFlag = True
                End If
            Next
            '----------------------------------------------
            '--- Good Hour based on birth cycle static default check
            '----------------------------------------------
            If ClashFlag = False AndAlso BirthDestroyCycle( _
                Convert_to_eElementNaturetype(DateEngine.getchart_main_elementstr(2)), _
                Convert_to_eElementNaturetype(DateEngine.getchart_main_elementstr(1))) = eBirthDestroy.BirthElement _
            Then
                ' Each even hour h labels the two-hour window from h-1 to h+1: 4 gives 0300-0500
                ' and 20 gives 1900-2100.
                If ChartHour = 4 Then
                    GoodHourString = GoodHourString & "0300-0500 :"
                End If
                If ChartHour = 6 Then
                    GoodHourString = GoodHourString & "0500-0700 :"
                End If
                If ChartHour = 8 Then
                    GoodHourString = GoodHourString & "0700-0900 :"
                End If
                If ChartHour = 10 Then
                    GoodHourString = GoodHourString & "0900-1100 :"
                End If
                If ChartHour = 12 Then
                    GoodHourString = GoodHourString & "1100-1300 :"
                End If
                If ChartHour = 14 Then
                    GoodHourString = GoodHourString & "1300-1500 :"
                End If
                If ChartHour = 16 Then
                    GoodHourString = GoodHourString & "1500-1700 :"
                End If
                If ChartHour = 18 Then
                    GoodHourString = GoodHourString & "1700-1900 :"
                End If
                If ChartHour = 20 Then
                    GoodHourString = GoodHourString & "1900-2100 :"
                End If
                ' A kept slot adds its window, a tab and Element_Chinese(1), then a new line with
                ' two tabs and the slot's E_H element; if no slot passes, the result is empty.
                GoodHourString += vbTab & DateEngine.Element_Chinese(1) & vbCrLf & vbTab & vbTab & _
                    DateEngine.Element_Chinese(eElementType.E_H) & vbCrLf
            End If
        Next
        Return GoodHourString
    End Function

End Class
