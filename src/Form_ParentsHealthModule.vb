''' <summary>
''' Lets the user pick people from a name list and runs a date clash calculation on them, showing
''' the result as text. On load, the names are read into mNameList and the list box. On Compute,
''' each selected person's birth date, reading time and gender are fed into a new
''' Basic_DateCheckClash_Class. The calculation's options, year count and start date are then set,
''' and its result goes to the summary box. Compute relies on Load having filled mNameList.
''' </summary>
Public Class Form_ParentsHealthModule
    Private mNameList As New List_Class

    Private Sub Button_CopytoClipboard_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button_CopytoClipboard.Click
        ' Clearing first means an empty summary leaves the clipboard empty instead of holding
        ' older text.
        Clipboard.Clear()

        If TextBox_Summary.Text <> "" Then
            Clipboard.SetText(TextBox_Summary.Text)
        End If

    End Sub

    Private Sub Form_ParentsHealthModule_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        NameList_Read(mNameList, List_NameList)

        ' With no names, the form returns before the default year fields are filled.
        If mNameList.GetArrayCount(eNameListRow.Name) = 0 Then
            MsgBox("No name defined")
            Exit Sub
        End If

        CheckBox_DebugMode.Checked = False
        TextBox_NumberofYears.Text = "50"
        TextBox_StartYear.Text = Year(Today)

        List_NameList.ClearSelected()

    End Sub


    Private Sub Button_Compute_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button_Compute.Click
        Dim Calculation As New Basic_DateCheckClash_Class
        Dim Index As Integer
        Dim Selection As Integer
        Dim Gender As Integer

        If List_NameList.SelectedItems.Count = 0 Then
            MsgBox("Please make a selection")
            Exit Sub
        End If

        Button_Compute.Enabled = False
        TextBox_Summary.Text = ""
        TextBox_Summary.Update()

        Calculation.Re_Initialize()

        'Loop over the namelist to find a match so that gender information can be filled
        For Selection = 0 To List_NameList.Items.Count - 1
            ' Walks every item by position, so selected entries reach Init in list order.
            If List_NameList.GetSelected(Selection) = True Then
                ' Maps the list box text back to its row in mNameList.
                Index = Namelist_GetCorrespondingIndex_from_mList(mNameList, List_NameList.Items(Selection))
                ' Gender code 0 gives Male and 1 gives Female; any other code keeps the value from the
                ' previous selected entry, or 0 for the first.
                If mNameList(eNameListColumn.Gender, Index) = 0 Then
                    Gender = eGender.Male
                ElseIf mNameList(eNameListColumn.Gender, Index) = 1 Then
                    Gender = eGender.Female
                End If
                Calculation.Init(mNameList(eNameListColumn.DateofBirth, Index), mNameList(eNameListColumn.TimeofReading, Index), Gender)
            End If
        Next

        Calculation.SetFacilityOption(Basic_DateCheckClash_Class.Basic_DateCheckClash_eFacilitiesType.DetectResourceElement)
        Calculation.SetClashTypeCheckOption(Class_Enum.ePunishmentType.Destruction, True)

        ' Val reads leading digits and gives 0 for text that does not start with a number.
        Calculation.SetYearsToProcess(Val(TextBox_NumberofYears.Text))
        ' The day and month are fixed as 05/05, and the typed year is appended.
        Calculation.SetStartingTestDate("05/05/" & TextBox_StartYear.Text)

        Calculation.Compute_Basic_DateCheckClass()

        TextBox_Summary.Text = Calculation.Get_Basic_DateCheckClass_Result(CheckBox_DebugMode.Checked)

        ' The button is re-enabled only after the result has been written.
        Button_Compute.Enabled = True

    End Sub

    Private Sub Button_ClearAll_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button_ClearAll.Click
        List_NameList.ClearSelected()
    End Sub
End Class
