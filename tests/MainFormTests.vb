''' <summary>
''' Drives Form_Main and Form_LPModule through their own controls, each test first rewriting the
''' NameList.txt the forms read, then asserting on list items, text boxes and the file itself. Add
''' fills the date, time and gender fields, then clicks the add button inside MessageBoxes.Run,
''' whose timer hands the modal name input box to Answer. Saved data reaches a fresh form only
''' through that file, so the tests use a second form instance to prove that the adds and deletes
''' were saved.
''' </summary>
Public Class MainFormTests
    ''' <summary>
    ''' The name is not typed into the form: clicking the add button opens a modal input box, and
    ''' Answer fills its text boxes and presses its accept button, so PerformClick returns only once
    ''' that dialog is gone.
    ''' </summary>
    Private Shared Sub Add(ByVal Form As Form_Main, ByVal Name As String, ByVal DOB As String, ByVal TOB As String, ByVal Gender As Integer)
        Form.DOB.Text = DOB
        Form.TOB.Text = TOB
        Form.List_GenderList.SelectedIndex = Gender
        Call New MessageBoxes().Run(Sub() Form.Button_AddName.PerformClick(), Answer(Name))
    End Sub

    <Fact>
    Public Sub MainSwitchStartsFormMain()
        ' The startup handler and MainForm are both non-public instance members, so one flag set
        ' serves both the invoke and the read.
        Dim Flags As Reflection.BindingFlags = Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance
        Dim App As New LorvoRia.My.MyApplication
        ' Calls the startup handler directly, with the application as sender and "/main" as the
        ' only command-line argument, as if the program were launched with that switch.
        App.GetType().GetMethod("MyApplication_Startup", Flags).Invoke(App, {App, New ApplicationServices.StartupEventArgs(New ObjectModel.ReadOnlyCollection(Of String)({"/main"}))})
        Assert.IsType(Of Form_Main)(GetType(ApplicationServices.WindowsFormsApplicationBase).GetProperty("MainForm", Flags).GetValue(App))
    End Sub

    <Fact>
    Public Sub NameListAddsKeepsSelectsAndDeletesPeople()
        ' No arguments writes an empty file, so the form starts with no people.
        WriteNameList()
        Using Form As New Form_Main
            Form.Show()
            Add(Form, "Person A", "1/1/1980", "0900", 0)
            Add(Form, "Person B", "2/10/2024", "0830", 0)
            ' A name already in the list keeps a single entry, but its new date, time and gender
            ' replace the old ones, as the later checks show.
            Add(Form, "Person A", "10/1/1949", "1430", 1)
            Assert.Equal({"Person A", "Person B"}, Form.List_NameList.Items.Cast(Of String))
        End Using
        ' A fresh form can only know these people from the saved file.
        Using Form As New Form_Main
            Form.Show()
            Assert.Equal(2, Form.List_NameList.Items.Count)
            Form.List_NameList.SelectedIndex = 0
            ' Gender index 1 shows as "Female", and the fields show the data of the second add for
            ' Person A.
            Assert.Equal({"Person A", "10/1/1949", "1430", "Female"}, {Form.NameStr.Text, Form.DOB.Text, Form.TOB.Text, Form.List_GenderList.Text})
            Form.Button_DeleteName.PerformClick()
            Assert.Equal({"Person B"}, Form.List_NameList.Items.Cast(Of String))
        End Using
        ' The file holds one tab-separated line per person, ending with the gender index.
        Assert.Equal({"Person B" & vbTab & "2/10/2024" & vbTab & "0830" & vbTab & "0"}, IO.File.ReadAllLines(NameListFile))
    End Sub

    <Fact>
    Public Sub ComputeWritesTheWholeReading()
        ' Person A is second in the file, so the test selects by item text, not by index.
        WriteNameList(PersonB, PersonA)
        Using Form As New Form_Main
            Form.Show()
            Form.List_NameList.SelectedItem = "Person A"
            Form.Button_Compute.PerformClick()
            Dim Summary As String = Form.Summary.Text
            ' Each part is checked with Contains, so only its presence is tested, not its position
            ' in the summary.
            For Each Part As String In {"Person Name: Person A", "Person DOB  : 10/1/1949", "Day Master Element: Wood (甲)", "DM NOT born in Season, Very Weak",
                                        "辛" & vbTab & "甲" & vbTab & "癸" & vbTab & "己" & vbCrLf & "未" & vbTab & "子" & vbTab & "酉" & vbTab & "丑",
                                        "甲" & vbTab & "乙" & vbTab & "丙", "Life Conception" & vbCrLf & "丁    甲    " & vbCrLf & "丑    子",
                                        "Grave   Bath   Conception   Attire", "Total Element Count(Metal) : 3", "--= Missing Elements=--" & vbCrLf & "None",
                                        "Wood: Green", "Kua Number: 9", "Hour: 辛 DO", "Nobleman Star", "Void branches: 戌 亥", " Age: 2  to   11", "-= Meaning of Punishments =-", "--== Information ==--"}
                Assert.Contains(Part, Summary)
            Next
            ' Compute also shows the shared default instance of Form_GUI_FreeEdition. It is closed
            ' here so that it does not outlive this test.
            Assert.True(LorvoRia.My.MyProject.Forms.Form_GUI_FreeEdition.Visible)
            LorvoRia.My.MyProject.Forms.Form_GUI_FreeEdition.Close()
        End Using
    End Sub

    <Fact>
    Public Sub TodayReadsTheStoredPerson()
        WriteNameList(PersonA, PersonB)
        Using Form As New Form_Main
            Form.Show()
            Form.List_NameList.SelectedItem = "Person A"
            Form.Button_SetasTodayPerson.PerformClick()
            Form.List_NameList.SelectedItem = "Person B"
            ' Selecting Person B first shows that the Today button selects the stored person again
            ' instead of using the current selection.
            Form.Button_Today.PerformClick()
            Assert.Equal("Person A", Form.List_NameList.Text)
            ' CStr(Today) makes the expected header follow the current date and the machine's date
            ' format.
            Assert.StartsWith("--== Today " & CStr(Today) & " for Person A ==--", Form.Summary.Text)
        End Using
    End Sub

    <Fact>
    Public Sub LPModuleListsPeriodsYearsAndTheReading()
        WriteNameList(PersonA)
        Using Form As New Form_LPModule
            Form.Show()
            Form.List_NameList.SelectedIndex = 0
            Assert.Equal(10, Form.List_LuckPeriod.Items.Count)
            ' The third period, index 2, covers ages 22 to 31.
            Assert.Equal("Age 22 to 31   丙子", Form.List_LuckPeriod.Items(2))
            Form.List_LuckPeriod.SelectedIndex = 2
            ' Selecting that period fills the year list with the ten years from 1971 to 1980.
            Assert.Equal(Enumerable.Range(1971, 10).Select(Function(Y) Y.ToString()), Form.List_YearPeriod.Items.Cast(Of Object).Select(Function(Y) Y.ToString()))
            Form.List_YearPeriod.SelectedIndex = 4
            For Each Part As String In {"Compute LP and Year Module", "辛" & vbTab & "甲" & vbTab & "癸" & vbTab & "己" & vbTab & "丙" & vbTab & "乙",
                                        "Checking Luck Period", "(Month) EX 子 / 酉 Destruction", "Checking Year Period", "(Day) EX 卯 / 子 Uncivilized Punishment",
                                        "Start of General Predictions", "Start of Advance Predictions", "Start of Expert Predictions"}
                Assert.Contains(Part, Form.TextBox_Summary.Text)
            Next
        End Using
    End Sub
End Class
