' Runs the main window: it keeps a list of stored people, fills the entry fields from the person
' picked, and runs a chain of computations whose text results are joined into one summary. The
' form-level name list is loaded at startup and again by the today button. The add and delete
' handlers pass that list, together with the list box, to shared routines. A compute run builds a
' fresh Engine from the fields, computes it, passes it to each analysis object, and then collects
' their results in a fixed order. The other buttons only open further forms.
Option Compare Text

Public Class Form_Main

    ''' <summary>
    ''' Holds the stored people; the handlers below read it by column and by a 1-based index.
    ''' </summary>
    Dim mNameList As New List_Class

    Private Sub Form_Main_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        NameList_Read(mNameList, List_NameList)
        DOB.Text = CStr(Today)
        ' Uses a four-digit 24-hour time, so 14:05 is shown as "1405".
        TOB.Text = Format(Date.Now, "HHmm")
        List_GenderList.SelectedIndex = 0
        Dim i As Integer
        For i = 1950 To 2050
            List_Year.Items.Add(i.ToString)
            If i = 2006 Then
                ' The loop adds 101 years, 1950 to 2050, so 2006 is selected at index 2006 - 1950
                ' = 56.
                List_Year.SelectedIndex = i - 1950
            End If
        Next
    End Sub

    Private Sub List_NameList_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles List_NameList.SelectedIndexChanged
        Dim i As Integer
        ' The loop does not stop at a match, so if several entries share a name, the fields end up
        ' holding the last one.
        For i = 1 To mNameList.GetArrayCount(eNameListRow.Name)
            ' With Option Compare Text, StrComp ignores case here, so "anna" matches "Anna".
            If StrComp(List_NameList.Text, mNameList.value(eNameListColumn.Name, i)) = 0 Then
                NameStr.Text = mNameList.value(eNameListColumn.Name, i).ToString
                DOB.Text = mNameList.value(eNameListColumn.DateofBirth, i).ToString
                'meaning DATE
                TOB.Text = mNameList.value(eNameListColumn.TimeofReading, i).ToString
                'meaning time
                List_GenderList.SelectedIndex = Val(mNameList.value(eNameListColumn.Gender, i))
            End If
        Next i

    End Sub

    Private Sub Button_Compute_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button_Compute.Click
        Dim My_Engine As New Engine
        Dim My_Season As New Class_Season
        Dim My_Favourable As New Class_Favourable
        Dim My_Kua As New Class_Kua
        Dim My_God As New Class_God
        Dim My_HV As New Class_HV
        Dim My_Combination As New Class_Combination
        Dim My_LP As New Class_LP
        Dim My_TotalClash As New Class_TotalClash
        Dim My_FrameFinder As New Class_FrameFinder
        ' Disabling the button during the run keeps clicks from starting overlapping computations;
        ' it is enabled again at the end.
        Button_Compute.Enabled = False
        Summary.Text = ""
        Dim iGender As Integer
        ' Index 0 of the gender list counts as male, and any other index counts as female.
        If List_GenderList.SelectedIndex = 0 Then
            iGender = eGender.Male
        Else
            iGender = eGender.Female
        End If
        My_Engine.Init(NameStr.Text, DOB.Text, TOB.Text, iGender)
        ' Init must come before compute, and the engine must be computed before the analysis
        ' objects below read it.
        My_Engine.compute()

        My_Season.Compute(My_Engine)

        ' Takes the season object as well, so it depends on the season compute above having
        ' already run.
        My_Favourable.Compute(My_Engine, My_Season)
        My_Kua.Compute(My_Engine)
        My_God.Compute(My_Engine)
        My_HV.Compute(My_Engine)
        My_LP.Compute_LuckPllar(My_Engine)

        ' The first assignment replaces any earlier summary, and each later line appends, so the
        ' order of these lines is the order of the text.
        Summary.Text = My_Season.GetAnalysisResult()
        Summary.Text = Summary.Text & My_Favourable.GetAnalysisResult()
        Summary.Text = Summary.Text + My_Kua.GetAnalysisResult()
        Summary.Text = Summary.Text + My_God.GetAnalysisResult()
        Summary.Text = Summary.Text + My_HV.GetAnalysisResult()

        Summary.Text = Summary.Text + My_Combination.GetAnalysisResult()
        Summary.Text = Summary.Text + My_LP.GetResult_LuckPillarAnalysis
        Summary.Text = Summary.Text + My_TotalClash.GetAnalysisResult()
        Summary.Text = Summary.Text + DisplayInformation()
        Form_GUI_FreeEdition.Show()
        Button_Compute.Enabled = True
    End Sub

    Private Sub Button_AddName_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button_AddName.Click
        ' Same call as the today-person button, except for the file type argument.
        NameList_Add(mNameList, List_NameList, DOB.Text, TOB.Text, List_GenderList.SelectedIndex, Class_Enum.eFileType.eNameList)

    End Sub

    Private Sub Button_DeleteName_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button_DeleteName.Click
        NameList_Delete(mNameList, List_NameList)
    End Sub

    Private Sub Button_Launch_Module_2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button_Launch_Module_2.Click
        Form_ParentsHealthModule.ShowDialog()
    End Sub

    Private Sub Button_LaunchModule_Marriage_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button_LaunchModule_Marriage.Click
        Form_Marriage.ShowDialog()
    End Sub


    Private Sub Button_Today_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button_Today.Click
        Dim My_Today As New Class_Today
        Dim myYearListofLP As New List_Class
        ' Reloads the name list so that the index lookup below sees the current entries.
        Call NameList_Read(mNameList, List_NameList)

        Call TodayList_Read(myYearListofLP)

        ' The first cell of the today list names the person to highlight and to compute for.
        Namelist_Hightlight(List_NameList, myYearListofLP.value(1, 1))

        My_Today.compute(CStr(Today), mNameList, Namelist_GetCorrespondingIndex_from_mList(mNameList, myYearListofLP.value(1, 1)))

        Summary.Text = My_Today.GetAnalysisResult()
    End Sub

    Private Sub Button_LaunchModule_LP_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button_LaunchModule_LP.Click
        Form_LPModule.Show()
    End Sub

    Private Sub Button_SetasTodayPerson_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button_SetasTodayPerson.Click
        NameList_Add(mNameList, List_NameList, DOB.Text, TOB.Text, List_GenderList.SelectedIndex, Class_Enum.eFileType.eToday)
    End Sub

    Private Sub Button_ComputeListofXDays_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button_ComputeListofXDays.Click
        Form_X_FrameFinder.ShowDialog()
    End Sub

    Private Sub Button_PrepareLifeCalendar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button_PrepareLifeCalendar.Click
        Form_CreateLifeExcelSheet.ShowDialog()
    End Sub
End Class
