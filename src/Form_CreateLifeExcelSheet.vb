' Fills an existing Excel workbook with the selected person's chart, nine luck pillars, a
' ninety-year table and a day-by-day chart for each pillar. Selecting a name initializes and
' computes the shared PersonEngine, and the button handler only reads it, so a selection must come
' first. The first worksheet gets the chart, the ten-god labels, the luck pillars laid out from
' right to left and the yearly table. Each of the next nine worksheets copies that header plus one
' pillar, then lists every day of the pillar's ten years, using DateEngine recomputed for each
' date. Two string helpers shift the year in a date string and detect when the day counter reaches
' the end date.
Option Compare Text
Imports Excel = Microsoft.Office.Interop.Excel
Public Class Form_CreateLifeExcelSheet
    Dim mNameList As New List_Class
    Dim mLPList As New List_Class
    Dim mYearList As New List_Class
    ''' <summary>
    ''' Holds the selected person's chart. The selection handler sets it up and the button handler
    ''' reads it, so it always reflects the name selected last.
    ''' </summary>
    Dim PersonEngine As New Engine
    ''' <summary>
    ''' Reused for every calendar date the button handler needs: Re_initialize_Basic_Element_Class
    ''' clears it, then Init and compute run for each date.
    ''' </summary>
    Dim DateEngine As New Engine

    Private Sub Form_CreateLifeExcelSheet_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Fills both mNameList and the list box; the selection handler later maps the chosen entry
        ' back to its row in mNameList.
        NameList_Read(mNameList, List_NameList)

        ' An empty list only shows the message and the form stays open; with nothing to select,
        ' the button handler stops at its selection check.
        If mNameList.GetArrayCount(eNameListRow.Name) = 0 Then
            MsgBox("No name defined")
            Exit Sub
        End If
    End Sub

    Private Sub List_NameList_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles List_NameList.SelectedIndexChanged
        Dim Gender As Integer
        Dim index As Integer
        Dim name As String            ' to store full name of the person

        mLPList.Re_Initialize()
        mYearList.Re_Initialize()

        name = List_NameList.Items.Item(List_NameList.SelectedIndex)
        ' The mNameList row is looked up from the displayed entry rather than taken from
        ' SelectedIndex; that row supplies the birth date, reading time and gender used below.
        index = Namelist_GetCorrespondingIndex_from_mList(mNameList, List_NameList.Items(List_NameList.SelectedIndex))
        ' Any value other than 0 or 1 leaves Gender at 0 when it is passed to Init.
        If mNameList(eNameListColumn.Gender, index) = 0 Then
            Gender = eGender.Male
        ElseIf mNameList(eNameListColumn.Gender, index) = 1 Then
            Gender = eGender.Female
        End If
        'Initialize the PersonEngine with the mNameList values
        PersonEngine.Init(mNameList(eNameListColumn.DateofBirth, index), mNameList(eNameListColumn.TimeofReading, index), Gender)
        ' compute must follow Init, because the button handler reads Element, the default indexer
        ' and the luck-pillar values from the computed state.
        PersonEngine.compute()

    End Sub

    ''' <summary>
    ''' PersonEngine is only set up when a name is selected, so without a chosen person this asks
    ''' for one and stops. Excel is quit whether or not the sheets are filled.
    ''' </summary>
    Private Sub Button_CreateLifeExcelSheet_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button_CreateLifeExcelSheet.Click
        If List_NameList.SelectedIndex < 0 Then
            MsgBox("Please make a selection")
            Exit Sub
        End If
        ' Excel is started before the Try, so Finally quits it even if opening or filling the
        ' workbook throws; the exception still propagates, which skips both Save and Me.Close.
        Dim oExcel As New Excel.Application
        Dim oBook As Excel.Workbook
        Dim SheetMain As Excel.Worksheet
        Dim LifeLine As Excel.Worksheet
        Dim rowIndex, colIndex, i, j, k As Integer
        Dim ClassGod As New Class_God
        Dim DateCounter1 As Double
        Dim DateCounter2 As String
        Dim tempList As List_Class
        Dim LP_counter As Integer
        Dim TempString1, TempString2, TempString3 As String


        TempString1 = ""
        TempString2 = ""
        Try
            oBook = oExcel.Workbooks.Open("c:\sample.xls")

            ' Reassigns oBook to the first workbook of this new Excel instance, which is the one
            ' just opened.
            oBook = oExcel.Workbooks.Item(1)
            SheetMain = oBook.Worksheets.Item(1)

            'Start the printing
            '==================================
            rowIndex = 3
            ' Row 3 takes elements 1 to 4 as heavenly stems and row 6 takes elements 5 to 8 as
            ' earthly branches, in columns 2, 5, 8 and 11, three columns apart.
            SheetMain.Cells(rowIndex, 2) = ConvertHEtoChinese(PersonEngine.Element(1), Class_Enum.ePillarBranchType.Heavenly)
            SheetMain.Cells(rowIndex, 5) = ConvertHEtoChinese(PersonEngine.Element(2), Class_Enum.ePillarBranchType.Heavenly)
            SheetMain.Cells(rowIndex, 8) = ConvertHEtoChinese(PersonEngine.Element(3), Class_Enum.ePillarBranchType.Heavenly)
            SheetMain.Cells(rowIndex, 11) = ConvertHEtoChinese(PersonEngine.Element(4), Class_Enum.ePillarBranchType.Heavenly)

            rowIndex = 6
            SheetMain.Cells(rowIndex, 2) = ConvertHEtoChinese(PersonEngine.Element(5), Class_Enum.ePillarBranchType.Earthly)
            SheetMain.Cells(rowIndex, 5) = ConvertHEtoChinese(PersonEngine.Element(6), Class_Enum.ePillarBranchType.Earthly)
            SheetMain.Cells(rowIndex, 8) = ConvertHEtoChinese(PersonEngine.Element(7), Class_Enum.ePillarBranchType.Earthly)
            SheetMain.Cells(rowIndex, 11) = ConvertHEtoChinese(PersonEngine.Element(8), Class_Enum.ePillarBranchType.Earthly)

            'Start the printing
            '==================================
            rowIndex = 7

            ' The twelve indexer values go into a fixed column order: 2,1,3,5,4,6,8,7,9,11,10,12.
            ' Within each group of three columns, the group's first value lands in the middle, its
            ' second on the left and its third on the right. Row 8 uses the same mapping, so each
            ' ten-god label sits under its stem.
            SheetMain.Cells(rowIndex, 2) = ConvertHEtoChinese(PersonEngine(1), Class_Enum.ePillarBranchType.Heavenly)
            SheetMain.Cells(rowIndex, 1) = ConvertHEtoChinese(PersonEngine(2), Class_Enum.ePillarBranchType.Heavenly)
            SheetMain.Cells(rowIndex, 3) = ConvertHEtoChinese(PersonEngine(3), Class_Enum.ePillarBranchType.Heavenly)
            SheetMain.Cells(rowIndex, 5) = ConvertHEtoChinese(PersonEngine(4), Class_Enum.ePillarBranchType.Heavenly)
            SheetMain.Cells(rowIndex, 4) = ConvertHEtoChinese(PersonEngine(5), Class_Enum.ePillarBranchType.Heavenly)
            SheetMain.Cells(rowIndex, 6) = ConvertHEtoChinese(PersonEngine(6), Class_Enum.ePillarBranchType.Heavenly)
            SheetMain.Cells(rowIndex, 8) = ConvertHEtoChinese(PersonEngine(7), Class_Enum.ePillarBranchType.Heavenly)
            SheetMain.Cells(rowIndex, 7) = ConvertHEtoChinese(PersonEngine(8), Class_Enum.ePillarBranchType.Heavenly)
            SheetMain.Cells(rowIndex, 9) = ConvertHEtoChinese(PersonEngine(9), Class_Enum.ePillarBranchType.Heavenly)
            SheetMain.Cells(rowIndex, 11) = ConvertHEtoChinese(PersonEngine(10), Class_Enum.ePillarBranchType.Heavenly)
            SheetMain.Cells(rowIndex, 10) = ConvertHEtoChinese(PersonEngine(11), Class_Enum.ePillarBranchType.Heavenly)
            SheetMain.Cells(rowIndex, 12) = ConvertHEtoChinese(PersonEngine(12), Class_Enum.ePillarBranchType.Heavenly)

            'Identify 10 god relationship and Print
            '======================================
            ClassGod.Compute(PersonEngine)
            ' ClassGod.Compute must run before d10GodChart4P and d10GodChart4H are read. Row 2
            ' receives entries 1, 3 and 4 in columns 2, 8 and 11; entry 2 is not written, so row
            ' 2, column 5 is left untouched.
            rowIndex = 2

            SheetMain.Cells(rowIndex, 2) = ClassGod.Translate10GodtoChineseString(ClassGod.d10GodChart4P(1))
            SheetMain.Cells(rowIndex, 8) = ClassGod.Translate10GodtoChineseString(ClassGod.d10GodChart4P(3))
            SheetMain.Cells(rowIndex, 11) = ClassGod.Translate10GodtoChineseString(ClassGod.d10GodChart4P(4))

            rowIndex = 8

            SheetMain.Cells(rowIndex, 2) = ClassGod.Translate10GodtoChineseString(ClassGod.d10GodChart4H(1))
            SheetMain.Cells(rowIndex, 1) = ClassGod.Translate10GodtoChineseString(ClassGod.d10GodChart4H(2))
            SheetMain.Cells(rowIndex, 3) = ClassGod.Translate10GodtoChineseString(ClassGod.d10GodChart4H(3))
            SheetMain.Cells(rowIndex, 5) = ClassGod.Translate10GodtoChineseString(ClassGod.d10GodChart4H(4))
            SheetMain.Cells(rowIndex, 4) = ClassGod.Translate10GodtoChineseString(ClassGod.d10GodChart4H(5))
            SheetMain.Cells(rowIndex, 6) = ClassGod.Translate10GodtoChineseString(ClassGod.d10GodChart4H(6))
            SheetMain.Cells(rowIndex, 8) = ClassGod.Translate10GodtoChineseString(ClassGod.d10GodChart4H(7))
            SheetMain.Cells(rowIndex, 7) = ClassGod.Translate10GodtoChineseString(ClassGod.d10GodChart4H(8))
            SheetMain.Cells(rowIndex, 9) = ClassGod.Translate10GodtoChineseString(ClassGod.d10GodChart4H(9))
            SheetMain.Cells(rowIndex, 11) = ClassGod.Translate10GodtoChineseString(ClassGod.d10GodChart4H(10))
            SheetMain.Cells(rowIndex, 10) = ClassGod.Translate10GodtoChineseString(ClassGod.d10GodChart4H(11))
            SheetMain.Cells(rowIndex, 12) = ClassGod.Translate10GodtoChineseString(ClassGod.d10GodChart4H(12))

            'Luck pillar printing
            '=======================================================
            rowIndex = 10
            ' Column i shows luck pillar 10 - i, with its start age StartingAge + 10*(9 - i) in
            ' row 10 and an age five years later in row 13. With a starting age of 3, column 9
            ' shows pillar 1 at 3 and 8, and column 1 shows pillar 9 at 83 and 88.
            i = 1
            Do Until i > 9
                SheetMain.Cells(rowIndex, i) = PersonEngine.Get_LuckPillar_Parameter(0, Class_Enum.eLuckPillarParameterType.StartingAge) + 10 * (9 - i)
                SheetMain.Cells(rowIndex + 3, i) = PersonEngine.Get_LuckPillar_Parameter(0, Class_Enum.eLuckPillarParameterType.StartingAge) + 10 * (9 - i) + 5
                SheetMain.Cells(rowIndex + 2, i) = ConvertHEtoChinese(PersonEngine.Get_LuckPillar_Parameter(10 - i, Class_Enum.eLuckPillarParameterType.Heavenly), Class_Enum.ePillarBranchType.Heavenly)
                SheetMain.Cells(rowIndex + 4, i) = ConvertHEtoChinese(PersonEngine.Get_LuckPillar_Parameter(10 - i, Class_Enum.eLuckPillarParameterType.Earthly), Class_Enum.ePillarBranchType.Earthly)
                i += 1
            Loop
            '=======================================================
            rowIndex = 15
            i = 1
            Do Until i > 9

                tempList = Get_HiddenStem(PersonEngine.Get_LuckPillar_Parameter(10 - i, Class_Enum.eLuckPillarParameterType.Earthly))
                SheetMain.Cells(rowIndex, i) = ""
                ' The second hidden stem goes in front and the others are appended, so stems a, b,
                ' c give "ba" after j=2 and "bac" after j=3. TempString1 carries over between
                ' iterations, which is why it is cleared after each cell.
                For j = 1 To tempList.GetArrayCount(1)
                    If j = 2 Then
                        TempString1 = ConvertHEtoChinese(tempList(1, j), Class_Enum.ePillarBranchType.Heavenly) & TempString1
                    Else
                        TempString1 = TempString1 & ConvertHEtoChinese(tempList(1, j), Class_Enum.ePillarBranchType.Heavenly)
                    End If
                Next

                SheetMain.Cells(rowIndex, i) = TempString1
                TempString1 = ""
                tempList.Re_Initialize()

                i += 1
            Loop
            '=======================================================
            rowIndex = 11
            i = 1
            Do Until i > 9
                ' Row 11 labels each pillar's heavenly stem by its ten-god relation to
                ' PersonEngine.Element(2), the same reference used for the hidden stems in row 16.
                SheetMain.Cells(rowIndex, i) = ClassGod.Translate10GodtoChineseString(ClassGod.Identify10G(PersonEngine.Element(2), PersonEngine.Get_LuckPillar_Parameter(10 - i, Class_Enum.eLuckPillarParameterType.Heavenly)))
                i += 1
            Loop
            '=======================================================
            rowIndex = 16
            i = 1
            Do Until i > 9

                tempList = Get_HiddenStem(PersonEngine.Get_LuckPillar_Parameter(10 - i, Class_Enum.eLuckPillarParameterType.Earthly))
                SheetMain.Cells(rowIndex, i) = ""
                For j = 1 To tempList.GetArrayCount(1)
                    If j = 2 Then
                        ' Uses the same ordering as row 15, with spaces around the moved label.
                        ' Labels A, B, C give "B A C"; two labels give "B A " with a trailing
                        ' space.
                        TempString1 = ClassGod.Translate10GodtoChineseString(ClassGod.Identify10G(PersonEngine.Element(2), tempList(1, j))) & " " & TempString1 & " "
                    Else
                        TempString1 = TempString1 & ClassGod.Translate10GodtoChineseString(ClassGod.Identify10G(PersonEngine.Element(2), tempList(1, j)))
                    End If
                Next

                SheetMain.Cells(rowIndex, i) = TempString1
                TempString1 = ""
                tempList.Re_Initialize()
                i += 1
            Loop

            '=======================================================
            rowIndex = 18
            colIndex = 9

            'Calculate the starting year for the printing
            '---------------------------------------------
            DateCounter1 = Int(PersonEngine.Get_LuckPillar_Parameter(0, Class_Enum.eLuckPillarParameterType.StartingAge)) + Year(PersonEngine.mDOB)
            DateEngine.Re_initialize_Basic_Element_Class()

            ' DateCounter1 starts at the birth year plus the whole part of the starting age and
            ' rises by one for each cell. It fills rows 18 to 27 of column 9, then column 8, and
            ' so on down to column 1, so each column lists the ten years under the pillar above
            ' it. For a 1980 birth with a starting age of 3.6, column 9 holds 1983 to 1992 and
            ' column 1 holds 2063 to 2072.
            Do While colIndex >= 1
                j = 0
                Do Until j > 9

                    ' Generate the date for next 10 years
                    DateEngine.Init("05/05/" & DateCounter1, "1200", 0)
                    DateEngine.compute()
                    ' Each year is computed at a fixed date, 05/05 of that year, at "1200"; only
                    ' elements 4 and 8 of that chart are printed beside the year number.
                    SheetMain.Cells(rowIndex + j, colIndex) = DateCounter1 & " " & ConvertHEtoChinese(DateEngine.Element(4), Class_Enum.ePillarBranchType.Heavenly) & ConvertHEtoChinese(DateEngine.Element(8), Class_Enum.ePillarBranchType.Earthly)
                    DateCounter1 += 1
                    j += 1
                Loop

                colIndex -= 1
            Loop

            '----------------------------------'
            'Now Start Life Line Chart Printing'
            '----------------------------------'
            For LP_counter = 1 To 9         ' Chart at 9 Sheet Individually
                ' The workbook needs at least ten worksheets. Chart k goes on sheet k + 1 and
                ' shows luck pillar k, which sits in column 10 - k of the main sheet.
                LifeLine = oBook.Worksheets.Item(LP_counter + 1)
                ' Copy Chart 1 to Everything
                '=======================================================
                For i = 1 To 8
                    For j = 1 To 12
                        LifeLine.Cells(i, j) = SheetMain.Cells(i, j)
                    Next
                Next
                ' Column 15 takes the pillar's rows 10, 11, 12, 14, 15 and 16 from the main sheet;
                ' row 13, the age plus five, is not copied.
                LifeLine.Cells(1, 15) = SheetMain.Cells(10, 10 - LP_counter)
                LifeLine.Cells(2, 15) = SheetMain.Cells(11, 10 - LP_counter)
                LifeLine.Cells(3, 15) = SheetMain.Cells(12, 10 - LP_counter)
                LifeLine.Cells(6, 15) = SheetMain.Cells(14, 10 - LP_counter)
                LifeLine.Cells(7, 15) = SheetMain.Cells(15, 10 - LP_counter)
                LifeLine.Cells(8, 15) = SheetMain.Cells(16, 10 - LP_counter)

                '========================================================
                'reset the countdate into the day before birthday
                '========================================================
                TempString3 = "02/04/" & Year(PersonEngine.mDOB)
                ' TempString3 use as Birth Date
                ' this will create the start of luck pillar
                TempString3 = addyearstodatestring(TempString3, Int(PersonEngine.Get_LuckPillar_Parameter(0, Class_Enum.eLuckPillarParameterType.StartingAge)))
                ' Start Counting from 1st year for the first chart
                TempString3 = addyearstodatestring(TempString3, (LP_counter - 1) * 10)
                ' The run starts at "02/04/" of the birth year, moved on by the whole starting age
                ' and by ten years for each earlier pillar; DateCounter2 ends it ten years later.
                ' For a 1980 birth with a starting age of 3.6, chart 2 runs from 02/04/1993 to
                ' 02/04/2003.
                DateCounter2 = TempString3
                DateCounter2 = addyearstodatestring(TempString3, 10)
                DateEngine.Re_initialize_Basic_Element_Class()
                rowIndex = 10
                ' One block is written per day until the counter equals DateCounter2, and that end
                ' date itself is never written. Ten years of days come to roughly 29,000 rows per
                ' sheet.
                Do While CheckDateValueTrueFalse(TempString3, DateCounter2) = True
                    DateEngine.Re_initialize_Basic_Element_Class()
                    DateEngine.Init(TempString3, "1200", 0)
                    DateEngine.compute()

                    ' The block's first row holds the date text in column 2 and its day, month and
                    ' year in columns 11, 8 and 5. The following rows use the same columns for the
                    ' ten gods of elements 2 to 4 against the person's chart, then stems 2 to 4,
                    ' then branches 6 to 8.
                    LifeLine.Cells(rowIndex, 2) = TempString3
                    'Date
                    LifeLine.Cells(rowIndex, 11) = Microsoft.VisualBasic.DateAndTime.Day(CDate(TempString3))
                    'Month
                    LifeLine.Cells(rowIndex, 8) = Microsoft.VisualBasic.DateAndTime.Month(CDate(TempString3))
                    'Year
                    LifeLine.Cells(rowIndex, 5) = Microsoft.VisualBasic.DateAndTime.Year(CDate(TempString3))

                    rowIndex += 1
                    LifeLine.Cells(rowIndex, 11) = Get10Gods(PersonEngine, DateEngine, 2, Class_Enum.eLanguageType.eLanguageType_Chinese)
                    LifeLine.Cells(rowIndex, 8) = Get10Gods(PersonEngine, DateEngine, 3, Class_Enum.eLanguageType.eLanguageType_Chinese)
                    LifeLine.Cells(rowIndex, 5) = Get10Gods(PersonEngine, DateEngine, 4, Class_Enum.eLanguageType.eLanguageType_Chinese)
                    rowIndex += 1

                    LifeLine.Cells(rowIndex, 11) = ConvertHEtoChinese(DateEngine.Element(2), Class_Enum.ePillarBranchType.Heavenly)
                    LifeLine.Cells(rowIndex, 8) = ConvertHEtoChinese(DateEngine.Element(3), Class_Enum.ePillarBranchType.Heavenly)
                    LifeLine.Cells(rowIndex, 5) = ConvertHEtoChinese(DateEngine.Element(4), Class_Enum.ePillarBranchType.Heavenly)
                    rowIndex += 1
                    LifeLine.Cells(rowIndex, 11) = ConvertHEtoChinese(DateEngine.Element(6), Class_Enum.ePillarBranchType.Earthly)
                    LifeLine.Cells(rowIndex, 8) = ConvertHEtoChinese(DateEngine.Element(7), Class_Enum.ePillarBranchType.Earthly)
                    LifeLine.Cells(rowIndex, 5) = ConvertHEtoChinese(DateEngine.Element(8), Class_Enum.ePillarBranchType.Earthly)

                    rowIndex += 1

                    ' k = 6, 7 and 8 map to column groups 10-12, 7-9 and 4-6. Within each group,
                    ' hidden element 1 goes in the middle, 2 on the left and 3 on the right,
                    ' matching the main sheet's rows 7 and 8.
                    For k = 6 To 8
                        LifeLine.Cells(rowIndex, (9 - k) * 3 + 1) = ConvertHEtoChinese(Get_HiddenElement(DateEngine, k, 2), Class_Enum.ePillarBranchType.Heavenly)
                        LifeLine.Cells(rowIndex, (9 - k) * 3 + 2) = ConvertHEtoChinese(Get_HiddenElement(DateEngine, k, 1), Class_Enum.ePillarBranchType.Heavenly)
                        LifeLine.Cells(rowIndex, (9 - k) * 3 + 3) = ConvertHEtoChinese(Get_HiddenElement(DateEngine, k, 3), Class_Enum.ePillarBranchType.Heavenly)
                    Next

                    rowIndex += 1
                    For k = 6 To 8
                        LifeLine.Cells(rowIndex, (9 - k) * 3 + 1) = Get10GodsHidden(PersonEngine, DateEngine, k, 2, Class_Enum.eLanguageType.eLanguageType_Chinese)
                        LifeLine.Cells(rowIndex, (9 - k) * 3 + 2) = Get10GodsHidden(PersonEngine, DateEngine, k, 1, Class_Enum.eLanguageType.eLanguageType_Chinese)
                        LifeLine.Cells(rowIndex, (9 - k) * 3 + 3) = Get10GodsHidden(PersonEngine, DateEngine, k, 3, Class_Enum.eLanguageType.eLanguageType_Chinese)
                    Next

                    ' Six rows are written per block and three are skipped here, which leaves two
                    ' blank rows; blocks therefore begin every eight rows, at 10, 18, 26 and so
                    ' on.
                    rowIndex += 3
                    ' DateAdd reads TempString3 as a date, and the result is written back as
                    ' MM/dd/yyyy in the invariant culture. From the second day on, the string
                    ' therefore always has slashes in this fixed form for CheckDateValueTrueFalse
                    ' and DateEngine.Init.
                    TempString3 = DateAdd("d", 1, TempString3).ToString("MM/dd/yyyy", Globalization.CultureInfo.InvariantCulture)
                Loop
                '==================================================================================
            Next 'Individual Chart

            ' Runs only after all nine charts are filled, and writes back to the file that was
            ' opened.
            oBook.Save()
        Finally
            oExcel.Quit()
        End Try

        Me.Close()


    End Sub
    'Following function are used to check when the luck pillar is end
    '=======================================================
    Private Function CheckDateValueTrueFalse(ByVal DateCounter As String, ByVal TargetDateCounter As String) As Boolean
        Dim tempstring, tempstring2 As String
        Dim tempindex, tempindex2 As Integer
        CheckDateValueTrueFalse = True
        If Year(CDate(DateCounter)) = Year(CDate(TargetDateCounter)) Then
            If Month(CDate(DateCounter)) = Month(CDate(TargetDateCounter)) Then
                tempindex = InStr(DateCounter, "/")
                tempindex2 = InStr(TargetDateCounter, "/")
                tempstring = Mid(DateCounter, tempindex + 1, Len(DateCounter))
                tempstring2 = Mid(TargetDateCounter, tempindex2 + 1, Len(DateCounter))
                tempindex = InStr(tempstring, "/")
                tempindex2 = InStr(tempstring2, "/")
                ' With fewer than two slashes in either string, the index here is 0, and Mid with
                ' a length of -1 raises an error.
                tempstring = Mid(tempstring, 1, tempindex - 1)
                tempstring2 = Mid(tempstring2, 1, tempindex2 - 1)

                If Val(tempstring) = Val(tempstring2) Then
                    Return False
                End If
            End If
        End If
    End Function

    ''' <summary>
    ''' Adds noofyears to the text after the second slash and keeps everything before it as it is,
    ''' so "02/04/1980" with 3 gives "02/04/1983". Str puts a leading space before a non-negative
    ''' number, and Trim removes it. Because the year is rebuilt through Val, any leading zeros in
    ''' it are dropped.
    ''' </summary>
    Private Function addyearstodatestring(ByVal datecounter As String, ByVal noofyears As Integer) As String
        Dim tempstring As String
        Dim tempindex As Integer


        tempindex = InStr(datecounter, "/")
        Dim tempstring2 As String
        tempstring2 = Mid(datecounter, tempindex + 1, Len(datecounter))
        Dim tempindex2 As Integer
        tempindex2 = InStr(tempstring2, "/")
        Dim tempstring3 As String
        tempstring3 = Mid(tempstring2, tempindex2 + 1, Len(tempstring2))

        Dim tempdbyear As Double
        tempdbyear = Val(tempstring3)
        ' The prefix ends where the year text first occurs in the whole string, so the day and
        ' month fields must not contain that same text.
        tempindex = InStr(datecounter, tempstring3)
        tempstring = Mid(datecounter, 1, tempindex - 1)
        tempdbyear += noofyears

        tempstring = Trim(tempstring) & Trim(Str(tempdbyear))

        addyearstodatestring = Trim(tempstring)

    End Function

End Class
