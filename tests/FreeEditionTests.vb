''' <summary>
''' Drives the free-edition form the way a user would: it fills the text boxes and radio buttons,
''' clicks buttons, and reads labels and picture boxes back. PlotChart runs each click inside a
''' MessageBoxes capture and returns the texts it collects, so an empty list means the chart was
''' accepted. The date-picker test reaches the modal picker through the second callback while that
''' form is shown. The missing-file test swaps the calendar file path and restores it in Finally, so
''' later tests still find the file.
''' </summary>
Public Class FreeEditionTests
    Private Shared Function PlotChart(ByVal Form As Form_GUI_FreeEdition, ByVal Name As String, ByVal DOB As String, ByVal TOB As String, ByVal Female As Boolean) As List(Of String)
        Dim Boxes As New MessageBoxes
        Form.TextBox_Name.Text = Name
        Form.TextBox_DOB.Text = DOB
        Form.TextBox_TOB.Text = TOB
        Form.RadioButton_Female.Checked = Female
        ' Both radio buttons are set, so the gender never carries over from the previous chart.
        Form.RadioButton_Male.Checked = Not Female
        Boxes.Run(Sub() Form.Button_PlotChart.PerformClick())
        Return Boxes.Texts
    End Function

    <Fact>
    Public Sub StartShowsTodaysChart()
        Using Form As New Form_GUI_FreeEdition
            Form.Show()
            Assert.Equal("Name: Today chart   (Male)", Form.Label_PersonName.Text)
            Assert.StartsWith("DOB: " & CStr(Date.Today) & ", ", Form.Label_DOB.Text)
            Assert.NotNull(Form.H_Time_PicBox.Image)
            Assert.NotNull(Form.Hid_Year_PicBox1.Image)
            Assert.NotNull(Form.TenYr_E_PicBox9.Image)
            Assert.NotEqual("", Form.TenYr_Age_Values_9.Text)
            Assert.NotEqual("", Form.TextBox_BuildInfo.Text)
        End Using
    End Sub

    <Fact>
    Public Sub PlotChartDrawsEachPersonInTurn()
        Using Form As New Form_GUI_FreeEdition
            Form.Show()
            Assert.Empty(PlotChart(Form, "Person A", "10/1/1949", "1430", True))
            Assert.Equal("Name: Person A   (Female)", Form.Label_PersonName.Text)
            Assert.Equal("DOB: 10/1/1949, 1430HRS", Form.Label_DOB.Text)
            ' Nine luck pillars ten years apart run from starting age 2 to 2 + 8 × 10 = 82.
            Assert.Equal("2", Form.TenYr_Age_Values_1.Text)
            Assert.Equal("82", Form.TenYr_Age_Values_9.Text)
            Assert.Empty(PlotChart(Form, "Person B", "2/10/2024", "0830", False))
            Assert.Equal("Name: Person B   (Male)", Form.Label_PersonName.Text)
            Assert.Equal("DOB: 2/10/2024, 0830HRS", Form.Label_DOB.Text)
            ' 辰 holds three hidden stems, Person A's 子 day only one: its other slots are empty.
            Assert.NotNull(Form.Hid_Day_PicBox2.Image)
            ' Its messages are ignored here; only the cleared day picture is checked.
            PlotChart(Form, "Person A", "10/1/1949", "1430", True)
            Assert.Null(Form.Hid_Day_PicBox2.Image)
        End Using
    End Sub

    <Fact>
    Public Sub PlotChartRejectsBadInputAndKeepsTheChart()
        Using Form As New Form_GUI_FreeEdition
            Form.Show()
            PlotChart(Form, "Person A", "10/1/1949", "1430", True)
            ' Each bad input must raise exactly one message, and the label check afterwards shows
            ' that no rejected input replaced Person A's chart.
            Assert.Equal({"Pls enter date"}, PlotChart(Form, "X", "", "1430", False))
            Assert.Equal({"Year from 1912 to 2049"}, PlotChart(Form, "X", "1/1/2050", "1430", False))
            Assert.Equal({"Incorrect Time"}, PlotChart(Form, "X", "1/1/2000", "12a4", False))
            Assert.Equal({"Pls enter time"}, PlotChart(Form, "X", "1/1/2000", "", False))
            Assert.Equal("Name: Person A   (Female)", Form.Label_PersonName.Text)
        End Using
    End Sub

    <Fact>
    Public Sub PickDateWritesTheChosenDay()
        ' Uses the default instance from My.Forms rather than New, so the form is closed
        ' explicitly at the end.
        Dim Form As Form_GUI_FreeEdition = LorvoRia.My.MyProject.Forms.Form_GUI_FreeEdition
        Form.Show()
        Dim Picked As Boolean = False
        Call New MessageBoxes().Run(Sub() Form.Button_DatePicker.PerformClick(),
            Sub(Picker)
                DirectCast(Picker, Form_GUI_DatePicker).MonthCalendar1.SetDate(#3/4/2001#)
                ' The picker is closed with Cancel, yet the test expects the date set on its
                ' calendar to reach TextBox_DOB.
                DirectCast(Picker, Form_GUI_DatePicker).Cancel_Button.PerformClick()
                Picked = True
            End Sub)
        Assert.True(Picked)
        Assert.Equal("3/4/2001", Form.TextBox_DOB.Text)
        Form.Close()
    End Sub

    <Fact>
    Public Sub MissingCalendarFileClosesTheProgram()
        Dim Kept As String = PC_Binary10kData_File_Path
        Dim Boxes As New MessageBoxes
        ' Appending a suffix gives a path that does not exist, so the form finds no calendar file
        ' when it starts.
        PC_Binary10kData_File_Path = Kept & ".missing"
        Try
            Dim Form As New Form_GUI_FreeEdition
            Boxes.Run(Sub() Form.Show())
            Assert.Contains("Binary data file missing!", Boxes.Texts)
            Assert.True(Form.IsDisposed)
        Finally
            PC_Binary10kData_File_Path = Kept
        End Try
    End Sub
End Class
