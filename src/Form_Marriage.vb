' Drives a form that takes people chosen from a name list and passes each one's DateofBirth,
' TimeofReading and gender to a Class_Marriage_DateCheck object. It also sets that object's
' filters from the form's check boxes and shows the text results it computes. On load, mNameList
' and the list box are filled together, so a list item can be mapped back to its mNameList row.
' The same mClass object is kept between clicks. Compute re-initializes it, feeds it and runs it,
' and the particular-date lookups then query whatever state the last run left.
Option Explicit On

Public Class Form_Marriage
    ''' <summary>
    ''' Upper bound on selected people per computation: selecting 7 shows the message and stops
    ''' before anything is cleared or computed.
    ''' </summary>
    Const Max_Allowable_Selection As Integer = 6

    ''' <summary>
    ''' Lives for the whole form, so each Compute must re-initialize it before feeding in the new
    ''' selection.
    ''' </summary>
    Private mClass As New Class_Marriage_DateCheck
    Private mNameList As New List_Class

    Private Sub Button_Compute_Click(sender As System.Object, e As System.EventArgs) Handles Button_Compute.Click

        If Me.List_NameList.SelectedItems.Count > Max_Allowable_Selection Then
            MsgBox("Selection cannot exceed " & Max_Allowable_Selection.ToString & " person")
            Exit Sub
        End If
        If Me.List_NameList.SelectedItems.Count = 0 Then
            MsgBox("Please make a selection")
            Exit Sub
        End If

        ' Disabled while computing so a second click cannot start a run on top of this one.
        Me.Button_Compute.Enabled = False

        Me.TextBox_Summary.Text = ""
        Me.TextBox_SummaryHour.Text = ""
        ' Update repaints the cleared boxes now, so old results vanish before the computation
        ' runs.
        Me.TextBox_Summary.Update()
        Me.TextBox_SummaryHour.Update()


        mClass.Re_Initialize_M_DateCheckClass()


        Dim k, iGender, index As Integer
        ' Walks items by position so Init is called once per selected person, in list order.
        For k = 0 To Me.List_NameList.Items.Count - 1
            If Me.List_NameList.GetSelected(k) = True Then
                index = Namelist_GetCorrespondingIndex_from_mList(mNameList, Me.List_NameList.Items(k))
                ' A Gender value other than 0 or 1 leaves iGender unchanged, carrying the previous
                ' selected person's value, or 0 for the first.
                If mNameList(eNameListColumn.Gender, index) = 0 Then
                    iGender = eGender.Male
                ElseIf mNameList(eNameListColumn.Gender, index) = 1 Then
                    iGender = eGender.Female
                End If

                mClass.Init(mNameList(eNameListColumn.DateofBirth, index), mNameList(eNameListColumn.TimeofReading, index), iGender)
            End If
        Next

        '----------------------------------------------
        'Filter the SetDeitiesOption
        '----------------------------------------------
        mClass.SetDeitiesOption(Class_Enum.e12DeitiesType.e13_ALL_DISABLED, False)


        If Me.DeityFilter_Establishment.Checked = True Then
            mClass.SetDeitiesOption(Class_Enum.e12DeitiesType.e01_Establishment, True)
        End If
        If Me.DeityFilter_Removal.Checked = True Then
            mClass.SetDeitiesOption(Class_Enum.e12DeitiesType.e02_Removal, True)
        End If
        If Me.DeityFilter_Full.Checked = True Then
            mClass.SetDeitiesOption(Class_Enum.e12DeitiesType.e03_Full, True)
        End If
        If Me.DeityFilter_Balance.Checked = True Then
            mClass.SetDeitiesOption(Class_Enum.e12DeitiesType.e04_Balance, True)
        End If
        If Me.DeityFilter_Stability.Checked = True Then
            mClass.SetDeitiesOption(Class_Enum.e12DeitiesType.e05_Stability, True)
        End If
        If Me.DeityFilter_Initiate.Checked = True Then
            mClass.SetDeitiesOption(Class_Enum.e12DeitiesType.e06_Initial, True)
        End If
        If Me.DeityFilter_Destruction.Checked = True Then
            mClass.SetDeitiesOption(Class_Enum.e12DeitiesType.e07_Destruction, True)
        End If
        If Me.DeityFilter_Danger.Checked = True Then
            mClass.SetDeitiesOption(Class_Enum.e12DeitiesType.e08_Danger, True)
        End If
        If Me.DeityFilter_Success.Checked = True Then
            mClass.SetDeitiesOption(Class_Enum.e12DeitiesType.e09_Success, True)
        End If
        If Me.DeityFilter_Harvest.Checked = True Then
            mClass.SetDeitiesOption(Class_Enum.e12DeitiesType.e10_Harvest, True)
        End If
        If Me.DeityFilter_Opening.Checked = True Then
            mClass.SetDeitiesOption(Class_Enum.e12DeitiesType.e11_Opening, True)
        End If
        If Me.DeityFilter_Close.Checked = True Then
            mClass.SetDeitiesOption(Class_Enum.e12DeitiesType.e12_Close, True)
        End If



        ' Only checked boxes produce a call; nothing here passes False for an unchecked mode.
        If Me.FilterMode_Day.Checked = True Then
            mClass.SetOption(Class_Enum.eProperty.Day, True)
        End If

        If Me.FilterMode_Month.Checked = True Then
            mClass.SetOption(Class_Enum.eProperty.Month, True)
        End If

        If Me.FilterMode_Year.Checked = True Then
            mClass.SetOption(Class_Enum.eProperty.Year, True)
        End If

        If Me.CheckBox_DaySupportEnable.Checked = True Then
            mClass.SetOption(Class_Enum.eProperty.Hour, True)
        End If

        ' Val reads the leading number, so "3 years" gives 3, and empty or non-numeric text gives
        ' 0.
        mClass.SetYearsToProcess(Val(Me.TextBox_NumberofYears.Text))

        mClass.Compute_M_DateCheckClass()

        ' Debug mode puts the full analysis in the summary and leaves the hour box empty, because
        ' it was cleared above.
        If Me.CheckBox_DebugMode.Checked = True Then
            Me.TextBox_Summary.Text = mClass.GetAnalysisResult
        Else
            Me.TextBox_Summary.Text = mClass.GetAnalysisDayResult
            Me.TextBox_SummaryHour.Text = mClass.GetAnalysisHourResult
        End If
        Me.Button_Compute.Enabled = True

    End Sub

    Private Sub Form_Marriage_Load(sender As System.Object, e As System.EventArgs) Handles MyBase.Load
        Call NameList_Read(mNameList, Me.List_NameList)
        ' With no names the defaults below are never applied, so the controls keep their designer
        ' state.
        If mNameList.GetArrayCount(eNameListRow.Name) = 0 Then
            MsgBox("No name defined")
            Exit Sub
        End If

        Me.FilterMode_Year.Checked = True
        Me.FilterMode_Month.Checked = True
        Me.FilterMode_Day.Checked = True
        Me.CheckBox_DaySupportEnable.Checked = True

        Me.DeityFilter_Opening.Checked = True

        Me.TextBox_NumberofYears.Text = "2"
        Me.TextBox_Summary.Text = ""
        Me.TextBox_SummaryHour.Text = ""
        Me.CheckBox_DebugMode.Checked = False

        ' Option Strict is not set, so the Date is converted to text implicitly.
        Me.TextBox_ParticularDay.Text = DateTime.Now.Date

        ' Starts with nobody chosen, so Compute asks for a selection until one is made.
        Me.List_NameList.ClearSelected()

    End Sub

    Private Sub Button_CopytoClipboard_Click(sender As System.Object, e As System.EventArgs) Handles Button_CopytoClipboard.Click
        Clipboard.Clear()
        ' Clipboard.SetText throws on an empty string, so an empty summary just leaves the
        ' clipboard cleared.
        If Me.TextBox_Summary.Text <> "" Then
            Clipboard.SetText(Me.TextBox_Summary.Text)
        End If
    End Sub

    Private Sub Button_CheckParticularDate_Click(sender As System.Object, e As System.EventArgs) Handles Button_CheckParticularDate.Click
        Me.TextBox_ParticularDayResult.Text = mClass.ComputeADay(Me.TextBox_ParticularDay.Text)
    End Sub

    Private Sub TextBox_Summary_MouseDoubleClick(sender As System.Object, e As System.Windows.Forms.MouseEventArgs) Handles TextBox_Summary.MouseDoubleClick

        ' A double-click normally selects the word under the pointer. Nothing is done if no text
        ' ended up selected.
        If Me.TextBox_Summary.SelectionLength = 0 Then Exit Sub
        If Me.TextBox_Summary.SelectedText = "" Then Exit Sub

        Me.TextBox_SummaryHour.Clear()
        Me.TextBox_SummaryHour.Update()
        ' Stored first because both following calls read TextBox_ParticularDay.
        Me.TextBox_ParticularDay.Text = Trim(Me.TextBox_Summary.SelectedText)

        Me.TextBox_SummaryHour.Text = mClass.GetListofGoodHoursForParticularDay(Me.TextBox_ParticularDay.Text)

        ' Reuses the button handler to fill the day result. Its sender and arguments are ignored.
        Call Button_CheckParticularDate_Click(0, EventArgs.Empty)

    End Sub

    Private Sub Button_ClearAll_Click(sender As System.Object, e As System.EventArgs) Handles Button_ClearAll.Click
        ' Clears only the selection; computed results stay on screen.
        Me.List_NameList.ClearSelected()
    End Sub

    Private Sub List_NameList_SelectedIndexChanged(sender As System.Object, e As System.EventArgs) Handles List_NameList.SelectedIndexChanged

    End Sub
End Class
