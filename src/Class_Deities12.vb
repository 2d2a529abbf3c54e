''' <summary>
''' Computes one of twelve numbered day deities for a date and gives text views of two dated lists.
''' ComputeADay runs the shared Engine for a date at noon, turns two of its element numbers into a
''' deity index with GetDeityNumber, and appends the Chinese element text of two rows. The lists of
''' dates to check and of good dates are read by column and index. Column 1 holds the date text and
''' column 2 the deity number, and columns 3 and 4 feed the month and day analysis text.
''' DeitiesOption holds twelve enable flags at indexes 1 to 12, set through SetDeitiesOption.
''' </summary>
Public Class Class_Deities12
    Private DateEngine As Engine
    Private DateCheckStr As String
    Private ListofDatesToCheck As List_Class
    Private ListofGoodDates As List_Class
    Protected DeitiesOption() As Boolean

    Private ComModule As Class_Combination

    ''' <summary>
    ''' Clears the date string, the options at indexes 1 to 12 and both lists, and leaves index 0 as
    ''' it was.
    ''' </summary>
    Public Sub Re_Initialize_Deities12_Class()
        DateCheckStr = ""
        Array.Clear(DeitiesOption, 1, 12)
        ListofGoodDates.Re_Initialize()
        ListofDatesToCheck.Re_Initialize()

    End Sub

    Public Sub New()
        DateEngine = New Engine()

        ListofDatesToCheck = New List_Class()
        ListofGoodDates = New List_Class()

        ' Must run before Re_Initialize_Deities12_Class, because Array.Clear throws
        ' ArgumentNullException on an array that was never allocated.
        ReDim DeitiesOption(0 To 12)

        ComModule = New Class_Combination()

        Re_Initialize_Deities12_Class()

    End Sub


    Public Function GetDayCount(ByVal Day_eDeityDayType As Integer) As Double
        ' EntryDay selects the dates to check, GoodDay the good dates; any other value gives 0.
        If Day_eDeityDayType = eDeityDayType.EntryDay Then
            Return ListofDatesToCheck.GetArrayCount(1)
        ElseIf Day_eDeityDayType = eDeityDayType.GoodDay Then
            Return ListofGoodDates.GetArrayCount(1)
        End If
        Return 0

    End Function

    Public Function GetDateDeityString(ByVal DayType As Integer, ByVal InputDateIndex As Double) As String

        If DayType = eDeityDayType.EntryDay Then
            ' A column 2 value outside 1 to 12 gets an empty string from GetDeitiesDescription.
            Return GetDeitiesDescription(CInt(ListofDatesToCheck(2, InputDateIndex)))
        ElseIf DayType = eDeityDayType.GoodDay Then
            Return GetDeitiesDescription(CInt(ListofGoodDates(2, InputDateIndex)))
        End If

        Return ""
    End Function

    Public Function GetDateString(ByVal DayType As Integer, ByVal InputDateIndex As Double) As String

        If DayType = eDeityDayType.EntryDay Then
            Return CStr(ListofDatesToCheck(1, InputDateIndex))
        ElseIf DayType = eDeityDayType.GoodDay Then
            Return CStr(ListofGoodDates(1, InputDateIndex))
        End If

        Return ""
    End Function

    ''' <summary>
    ''' The two ALL values act on indexes 1 to 12 and ignore EnableOption; any other value indexes
    ''' the array by its integer, which must lie from 0 to 12.
    ''' </summary>
    Public Sub SetDeitiesOption(ByVal DeitiesType As Class_Enum.e12DeitiesType, ByVal EnableOption As Boolean)
        If DeitiesType = Class_Enum.e12DeitiesType.e13_ALL_DISABLED Then
            Array.Clear(DeitiesOption, 1, 12)
        ElseIf DeitiesType = Class_Enum.e12DeitiesType.e00_ALL_ENABLED Then
            For x As Integer = 1 To 12
                DeitiesOption(x) = True
            Next
        Else
            DeitiesOption(CInt(DeitiesType)) = EnableOption
        End If
    End Sub

    Public Function GetDeitiesDescription(ByVal DeityIndex As Integer) As String
        Select Case DeityIndex
            Case 1
                GetDeitiesDescription = "(01)Establishment"
            Case 2
                GetDeitiesDescription = "(02)Removal"
            Case 3
                GetDeitiesDescription = "(03)Full"
            Case 4
                GetDeitiesDescription = "(04)Balance"
            Case 5
                GetDeitiesDescription = "(05)Stability"
            Case 6
                GetDeitiesDescription = "(06)Initiate"
            Case 7
                GetDeitiesDescription = "(07)Destruction"
            Case 8
                GetDeitiesDescription = "(08)Danger"
            Case 9
                GetDeitiesDescription = "(09)Success"
            Case 10
                GetDeitiesDescription = "(10)Harvest"
            Case 11
                GetDeitiesDescription = "(11)Opening"
            Case 12
                GetDeitiesDescription = "(12)Close"
            Case Else
                Return ""
        End Select

    End Function

    ''' <summary>
    ''' Counts forward from the month value to the day value, wrapping past 12, and adds 1 so that
    ''' equal values give 1. Day 3 and month 5 give 12 + 3 - 5 + 1 = 11, "(11)Opening". When both
    ''' lie from 1 to 12, the result lies from 1 to 12.
    ''' </summary>
    Private Function GetDeityNumber(ByVal DaySupportStem As Integer, ByVal MonthSupportStem As Integer) As Integer
        Dim ConvertedDayStem As Integer
        Dim result As Integer

        ConvertedDayStem = 0
        If DaySupportStem < MonthSupportStem Then
            ConvertedDayStem = 12 + DaySupportStem

        Else
            ConvertedDayStem = DaySupportStem
        End If

        result = ConvertedDayStem - MonthSupportStem + 1

        Return result
    End Function


    Public Function ComputeADay(ByVal InputDate As String) As String
        Dim tempstr As String
        Dim result As Integer

        ' Time and gender are fixed, so only InputDate changes the result; Init must come before
        ' compute, and each call overwrites the engine's earlier state.
        DateEngine.Init(InputDate, "12:00:00", eGender.Male)
        DateEngine.compute()

        ' Order matters here: for unequal values, swapping the two arguments gives 14 minus the
        ' result.
        result = GetDeityNumber(DateEngine.Element(6), DateEngine.Element(7))
        tempstr = GetDeitiesDescription(result)

        ' The result is the description followed by two tab-indented lines: elements 2 to 4, then
        ' elements 6 to 8.
        tempstr = tempstr & vbCrLf & vbTab & _
            DateEngine.Element_Chinese(2) & _
            DateEngine.Element_Chinese(3) & _
            DateEngine.Element_Chinese(4) & _
            vbCrLf

        tempstr = tempstr & vbTab & DateEngine.Element_Chinese(6) & _
            DateEngine.Element_Chinese(7) & _
            DateEngine.Element_Chinese(8) & _
            vbCrLf

        Return tempstr
    End Function

    Public Function GetDateMonthDayAnalysisString(ByVal InputDateIndex As Double) As String
        Dim resultant As String

        ' Reads only the good-dates list, joining "Month:" with column 3 and " Day:" with column
        ' 4.
        resultant = "Month:" & ListofGoodDates(3, InputDateIndex) & " Day:" & ListofGoodDates(4, InputDateIndex)

        Return resultant
    End Function


End Class
