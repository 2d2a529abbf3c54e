''' <summary>
''' Loads a list of people, shows the eight pillar characters of the selected person, and, on
''' request, scans a span of years day by day for dates that clash with the chosen pillar positions,
''' bolding each hit on the calendar MC. Both the pillar display and the scan find the selected
''' person's row in mNameList from the list box text, then read date of birth, reading time and
''' gender from it. Each Compute click builds a new Basic_DateCheckClash_Class, configures it, runs
''' it and keeps its flattened output in mResultsList. D12Engine supplies the day-meaning label for
''' the calendar's selected day and, after a scan, for today.
''' </summary>
Public Class Form_X_FrameFinder

    ''' <summary>
    ''' Holds the people read at load time, one row per person, indexed by the position returned
    ''' from Namelist_GetCorrespondingIndex_from_mList.
    ''' </summary>
    Dim mNameList As New List_Class
    Dim mLPList As New List_Class
    Dim mYearList As New List_Class
    Dim PersonEngine As New Engine
    Dim LPEngine As New Class_LP
    ''' <summary>
    ''' Filled only by the last Compute run; column 1 holds the dates that get bolded.
    ''' </summary>
    Private mResultsList As List_Class
    Dim D12Engine As New Class_Deities12

    Private Sub Form_X_FrameFinder_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Fills mNameList and the list box together, so the text shown in the list can later be
        ' matched back to a row.
        NameList_Read(mNameList, Me.List_NameList)
        ' With no names the handler stops before the year boxes get their defaults, so they keep
        ' their designer values.
        If mNameList.GetArrayCount(eNameListRow.Name) = 0 Then
            MsgBox("No name defined")
            Exit Sub
        End If

        TextBox_StartYear.Text = "2007"
        ' With these defaults the scan starts at 01/01/2007 and covers two years.
        TextBox_NoYear.Text = "2" '-> Purposely mean 2 years 
        Me.Label_DeityMeaning.Text = ""

    End Sub

    Private Sub Button_Compute_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button_Compute.Click
        Dim X As New Basic_DateCheckClash_Class
        Dim loop1 As Double
        Dim result As Boolean = False

        '----------------------------
        '--1) Check all user inputs
        '----------------------------
        If CheckBox1.Checked = True Then result = True
        If CheckBox2.Checked = True Then result = True
        If CheckBox3.Checked = True Then result = True
        If CheckBox4.Checked = True Then result = True
        If CheckBox5.Checked = True Then result = True
        If CheckBox6.Checked = True Then result = True
        If CheckBox7.Checked = True Then result = True
        If CheckBox8.Checked = True Then result = True

        ' result is True if at least one of the eight boxes is ticked.
        If result = False Then
            MsgBox("Pls select at least 1", , "No Structure selected")
            Exit Sub
        End If

        '---------------------------------------
        '--2) Initialize necessary parameters
        '---------------------------------------

        Me.Button_Compute.Enabled = False

        '--MUST Re_Initialize for every run
        X.Re_Initialize()

        '--One time initialization
        Me.MC.RemoveAllBoldedDates()

        '--To enable sorted listbox selected index
        Dim lIndex As Integer = Namelist_GetCorrespondingIndex_from_mList(mNameList, List_NameList.Text)

        '--Read to initialize X Analysis
        Dim pGender As Integer
        ' A gender value of 0 means male, and any other value means female.
        If mNameList(eNameListColumn.Gender, lIndex) = 0 Then pGender = eGender.Male Else pGender = eGender.Female
        X.Init(mNameList(eNameListColumn.DateofBirth, lIndex), mNameList(eNameListColumn.TimeofReading, lIndex), pGender)

        ' Boxes 1 to 4 select heaven stems for hour, day, month and year, and boxes 5 to 8 select
        ' earthly branches in the same order.
        If CheckBox1.Checked = True Then X.SetPillarCheckOption(Class_Enum.ePillarProperty.HeavenStem_Hour, True)
        If CheckBox2.Checked = True Then X.SetPillarCheckOption(Class_Enum.ePillarProperty.HeavenStem_Day, True)
        If CheckBox3.Checked = True Then X.SetPillarCheckOption(Class_Enum.ePillarProperty.HeavenStem_Month, True)
        If CheckBox4.Checked = True Then X.SetPillarCheckOption(Class_Enum.ePillarProperty.HeavenStem_Year, True)
        If CheckBox5.Checked = True Then X.SetPillarCheckOption(Class_Enum.ePillarProperty.EarthlyBranch_Hour, True)
        If CheckBox6.Checked = True Then X.SetPillarCheckOption(Class_Enum.ePillarProperty.EarthlyBranch_Day, True)
        If CheckBox7.Checked = True Then X.SetPillarCheckOption(Class_Enum.ePillarProperty.EarthlyBranch_Month, True)
        If CheckBox8.Checked = True Then X.SetPillarCheckOption(Class_Enum.ePillarProperty.EarthlyBranch_Year, True)

        X.SetClashTypeCheckOption(Class_Enum.ePunishmentType.Normal_Clash, True)
        X.SetFacilityOption(Basic_DateCheckClash_Class.Basic_DateCheckClash_eFacilitiesType.DetectBasicClashes)
        X.SetIncrementalRate(Class_Enum.eIncrementalRate.eRate_Daily)
        ' Val returns 0 for text that does not start with a number, so "abc" asks for zero years.
        X.SetYearsToProcess(Val(TextBox_NoYear.Text))
        ' Val stops at the first non-digit, so "2007x" still gives "01/01/2007".
        X.SetStartingTestDate("01/01/" & Val(TextBox_StartYear.Text))

        '------------------------------------
        '--3) Pass all information to Engine
        '------------------------------------
        X.Compute_Basic_DateCheckClass()

        '-------------------------------------------------
        '--4) Retrieve results from Engine to User Forms
        '-------------------------------------------------

        '-> Dates are stored in 1 column => Date -> REsults
        mResultsList = reFormat_to_List(X.Get_Basic_DateCheckClass_Result_inlineformat)

        ' Rows start at 1. With an empty result the loop body never runs and nothing is bolded.
        For loop1 = 1 To mResultsList.GetArrayCount(1)
            MC.AddBoldedDate(mResultsList(1.0, loop1))
        Next

        ' After a scan the label shows today's meaning, not the meaning of the date selected on
        ' the calendar.
        Me.Label_DeityMeaning.Text = D12Engine.ComputeADay(Date.Today)

        Me.Button_Compute.Enabled = True

    End Sub

    Private Sub List_NameList_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles List_NameList.SelectedIndexChanged
        ' The text is matched instead of SelectedIndex because the list box order can differ from
        ' mNameList order.
        Dim lIndex As Integer = Namelist_GetCorrespondingIndex_from_mList(mNameList, List_NameList.Text)

        Dim pGender As Integer

        If mNameList(eNameListColumn.Gender, lIndex) = 0 Then pGender = eGender.Male Else pGender = eGender.Female

        PersonEngine.Init(mNameList(eNameListColumn.DateofBirth, lIndex), mNameList(eNameListColumn.TimeofReading, lIndex), pGender)
        PersonEngine.compute()

        ' Elements 1 to 4 are the stems and 5 to 8 are the branches, joined with three spaces.
        Me.Label_HStem.Text = PersonEngine.Element_Chinese(1) & "   " & PersonEngine.Element_Chinese(2) & "   " & PersonEngine.Element_Chinese(3) & "   " & PersonEngine.Element_Chinese(4)
        Me.Label_EBranch.Text = PersonEngine.Element_Chinese(5) & "   " & PersonEngine.Element_Chinese(6) & "   " & PersonEngine.Element_Chinese(7) & "   " & PersonEngine.Element_Chinese(8)
    End Sub

    Private Sub MC_DateChanged(ByVal sender As Object, ByVal e As System.Windows.Forms.DateRangeEventArgs) Handles MC.DateChanged
        ' When a range is selected, only its first day, e.Start, is used.
        Me.Label_DeityMeaning.Text = D12Engine.ComputeADay(e.Start.Date)
    End Sub
End Class
