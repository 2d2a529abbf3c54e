''' <summary>
''' Lets a user pick a saved person, shows that person's ten-year luck periods, the years of a
''' chosen period, and a yearly luck analysis for a chosen year. PersonEngine is computed when a
''' name is picked and is then read by both later handlers, so the lists must be used top to bottom.
''' A period's list position plus one is its column in mYearList and its period number in
''' PersonEngine.
''' </summary>
Public Class Form_LPModule
    Dim mNameList As New List_Class
    Dim mLPList As New List_Class
    Dim mYearList As New List_Class
    Dim PersonEngine As New Engine
    Dim LPEngine As New Class_LP

    Private Sub Form_LPModule_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        ' Fills mNameList and the name list box from stored names.
        Call NameList_Read(mNameList, Me.List_NameList)

        ' With no names the load ends early, and the form stays open with an empty list.
        If mNameList.GetArrayCount(eNameListRow.Name) = 0 Then
            MsgBox("No name defined")
            Exit Sub
        End If

    End Sub

    ''' <summary>
    ''' Charts the chosen person, lists the luck periods and keeps the ten years of each period in
    ''' mYearList, one column a period.
    ''' </summary>
    Private Sub List_NameList_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles List_NameList.SelectedIndexChanged
        Dim index As Integer = Namelist_GetCorrespondingIndex_from_mList(mNameList, List_NameList.Text)
        ' Zero means the shown text matched no entry in mNameList.
        If index = 0 Then Exit Sub
        ' Val returns 0 for non-numeric text, so only a nonzero numeric gender value gives Female.
        PersonEngine.Init(mNameList(eNameListColumn.Name, index), mNameList(eNameListColumn.DateofBirth, index), mNameList(eNameListColumn.TimeofReading, index), If(Val(mNameList(eNameListColumn.Gender, index)) = 0, eGender.Male, eGender.Female))
        PersonEngine.compute()
        ' Clearing here drops the periods and years of the previously chosen person.
        mYearList.Re_Initialize()
        List_LuckPeriod.Items.Clear()
        List_YearPeriod.Items.Clear()
        ' Period 0 holds chart-wide values: the starting age and the number of periods.
        Dim StartingAge As Integer = PersonEngine.Get_LuckPillar_Parameter(0, Class_Enum.eLuckPillarParameterType.StartingAge)
        For Period As Integer = 1 To PersonEngine.Get_LuckPillar_Parameter(0, Class_Enum.eLuckPillarParameterType.MaxCount)
            ' With starting age 3, period 2 gives age 13 and is listed as "Age 13 to 22".
            Dim Age As Integer = StartingAge + 10 * (Period - 1)
            List_LuckPeriod.Items.Add("Age " & Age & " to " & (Age + 9) & "   " & _
                ConvertHEtoChinese(PersonEngine.Get_LuckPillar_Parameter(Period, Class_Enum.eLuckPillarParameterType.Heavenly), Class_Enum.ePillarBranchType.Heavenly) & _
                ConvertHEtoChinese(PersonEngine.Get_LuckPillar_Parameter(Period, Class_Enum.eLuckPillarParameterType.Earthly), Class_Enum.ePillarBranchType.Earthly))
            For Year As Integer = 0 To 9
                ' Each year is the birth year plus the period's starting age plus an offset from 0
                ' to 9.
                mYearList(Period) = CDate(PersonEngine.mDOB).Year + Age + Year
            Next
        Next
    End Sub

    Private Sub List_LuckPeriod_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles List_LuckPeriod.SelectedIndexChanged

        Dim i As Integer

        Me.List_YearPeriod.Items.Clear()
        ' If the chosen period has no stored years, the year list stays empty.
        If mYearList.GetArrayCount(Me.List_LuckPeriod.SelectedIndex + 1) = 0 Then
            Exit Sub
        End If
        For i = 1 To mYearList.GetArrayCount(Me.List_LuckPeriod.SelectedIndex + 1)
            Me.List_YearPeriod.Items.Add(mYearList.Item(Me.List_LuckPeriod.SelectedIndex + 1, i))
        Next i

    End Sub

    Private Sub List_YearPeriod_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles List_YearPeriod.SelectedIndexChanged

        Dim Period As Integer

        ' Clearing the year list can raise this event with index -1, and the check stops the
        ' analysis then.
        If List_YearPeriod.SelectedIndex < 0 Then
            Exit Sub
        End If

        Period = Me.List_LuckPeriod.SelectedIndex + 1

        ' Passes the chosen period's pillar and the chosen year, converted to Double from the list
        ' text.
        Call LPEngine.Compute_Luck_YearlyLuck(PersonEngine, PersonEngine.Get_LuckPillar_Parameter(Period, Class_Enum.eLuckPillarParameterType.Heavenly), _
                        PersonEngine.Get_LuckPillar_Parameter(Period, Class_Enum.eLuckPillarParameterType.Earthly), _
                        CDbl(List_YearPeriod.Items(List_YearPeriod.SelectedIndex)))

        ' Reads the text produced by the Compute_Luck_YearlyLuck call just before.
        Me.TextBox_Summary.Text = LPEngine.GetResult_LuckPillarAnalysis

    End Sub

End Class
