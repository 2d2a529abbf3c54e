''' <summary>
''' Shows a chart computed by Engine as picture boxes and labels. The Load handler draws a chart for
''' the current date and time, and the plot button draws one from the typed name, date, time and
''' gender. Both paths run Engine.Init, then compute, then InitForm. InitForm turns each numeric
''' result into a bitmap from the Resource_FourPillar set and puts it in a fixed picture box. The
''' three bitmap arrays are the form's only shared state: InitForm fills them and disposes their
''' contents at the start of its next call, and the plot button leaves the old chart in place when
''' its input fails validation.
''' </summary>
Public Class Form_GUI_FreeEdition

    ''' <summary>
    ''' Main-pillar bitmaps in slots 1 to 8, with slot 0 unused. Slots 1 to 4 come from
    ''' Element(1..4) and the H resources, and slots 5 to 8 from Element(5..8) and the E resources.
    ''' Each group of four runs time, day, month, year to match the picture boxes.
    ''' </summary>
    Private Images(8) As Bitmap
    ''' <summary>
    ''' Hidden-element bitmaps in slots 1 to 12, three per pillar, in the order hour (1-3), day
    ''' (4-6), month (7-9), year (10-12); slot 0 is never filled.
    ''' </summary>
    Private HidImages(12) As Bitmap
    ''' <summary>
    ''' Luck-pillar bitmaps: row 1 holds the Heavenly values and row 2 the Earthly values for luck
    ''' pillars 1 to 9. Row 0, column 0 and columns 10 to 12 are never filled.
    ''' </summary>
    Private LuckImages(2, 12) As Bitmap

    ''' <summary>
    ''' Draws a chart from an engine that has already been computed. The previous chart's bitmaps
    ''' are released first, so a slot whose value matches no case stays empty.
    ''' </summary>
    Public Sub InitForm(ByVal EngineUsed As Engine)
        ' Concat walks all three arrays, empty slots included, so the Nothing check is needed.
        ' Cast flattens the two-dimensional array so every cell is visited. The picture boxes are
        ' reassigned later in this same call, so each box ends the method holding a new bitmap or
        ' Nothing.
        For Each OldImage As Bitmap In Images.Concat(HidImages).Concat(LuckImages.Cast(Of Bitmap))
            If OldImage IsNot Nothing Then OldImage.Dispose()
        Next
        ' Nulling the slots after disposal stops a disposed bitmap from reaching a picture box
        ' when its slot is not refilled below.
        Array.Clear(Images, 0, Images.Length)
        Array.Clear(HidImages, 0, HidImages.Length)
        Array.Clear(LuckImages, 0, LuckImages.Length)

        ' Any gender other than eGender.Male is labelled Female. For the default chart this reads
        ' "Name: Today chart   (Male)".
        Label_PersonName.Text = "Name: " & EngineUsed.mName
        If EngineUsed.mGender = eGender.Male Then
            Label_PersonName.Text = Label_PersonName.Text & "   (Male)"
        Else
            Label_PersonName.Text = Label_PersonName.Text & "   (Female)"
        End If
        ' mTOB is appended directly before HRS with no space, so a time stored as 0930 reads
        ' 0930HRS.
        Label_DOB.Text = "DOB: " & EngineUsed.mDOB & ", " & EngineUsed.mTOB & "HRS"

        ' Element values 1 to 10 pick H1 to H10 one-for-one. Element(1) to Element(4) feed the
        ' time, day, month and year picture boxes in that order.
        For counter = 1 To 4
            Select Case EngineUsed.Element(counter)
                Case 1
                    ' New Bitmap makes a bitmap that this form owns and disposes on the next
                    ' InitForm call.
                    Images(counter) = New Bitmap(My.Resources.Resource_FourPillar.H1)

                Case 2
                    Images(counter) = New Bitmap(My.Resources.Resource_FourPillar.H2)

                Case 3
                    Images(counter) = New Bitmap(My.Resources.Resource_FourPillar.H3)

                Case 4
                    Images(counter) = New Bitmap(My.Resources.Resource_FourPillar.H4)

                Case 5
                    Images(counter) = New Bitmap(My.Resources.Resource_FourPillar.H5)

                Case 6
                    Images(counter) = New Bitmap(My.Resources.Resource_FourPillar.H6)

                Case 7
                    Images(counter) = New Bitmap(My.Resources.Resource_FourPillar.H7)

                Case 8
                    Images(counter) = New Bitmap(My.Resources.Resource_FourPillar.H8)

                Case 9
                    Images(counter) = New Bitmap(My.Resources.Resource_FourPillar.H9)

                Case 10
                    Images(counter) = New Bitmap(My.Resources.Resource_FourPillar.H10)


            End Select
        Next

        ' Element(5) to Element(8) take values 1 to 12, which map one-for-one to E1 to E12. These
        ' slots feed the E_ picture boxes in time, day, month, year order.
        For counter = 5 To 8
            Select Case EngineUsed.Element(counter)
                Case 1
                    Images(counter) = New Bitmap(My.Resources.Resource_FourPillar.E1)

                Case 2
                    Images(counter) = New Bitmap(My.Resources.Resource_FourPillar.E2)

                Case 3
                    Images(counter) = New Bitmap(My.Resources.Resource_FourPillar.E3)

                Case 4
                    Images(counter) = New Bitmap(My.Resources.Resource_FourPillar.E4)

                Case 5
                    Images(counter) = New Bitmap(My.Resources.Resource_FourPillar.E5)

                Case 6
                    Images(counter) = New Bitmap(My.Resources.Resource_FourPillar.E6)

                Case 7
                    Images(counter) = New Bitmap(My.Resources.Resource_FourPillar.E7)

                Case 8
                    Images(counter) = New Bitmap(My.Resources.Resource_FourPillar.E8)

                Case 9
                    Images(counter) = New Bitmap(My.Resources.Resource_FourPillar.E9)

                Case 10
                    Images(counter) = New Bitmap(My.Resources.Resource_FourPillar.E10)

                Case 11
                    Images(counter) = New Bitmap(My.Resources.Resource_FourPillar.E11)

                Case 12
                    Images(counter) = New Bitmap(My.Resources.Resource_FourPillar.E12)

            End Select
        Next

        ' Hidden elements use the same H1 to H10 set as Element(1..4). GetHidden_Element takes a
        ' position from 1 to 3 within one pillar.
        For counter = 1 To 3
            Select Case EngineUsed.GetHidden_Element(counter, Class_Enum.ePillarLocation.eHourPillar)
                Case 1
                    HidImages(counter) = New Bitmap(My.Resources.Resource_FourPillar.H1)

                Case 2
                    HidImages(counter) = New Bitmap(My.Resources.Resource_FourPillar.H2)

                Case 3
                    HidImages(counter) = New Bitmap(My.Resources.Resource_FourPillar.H3)

                Case 4
                    HidImages(counter) = New Bitmap(My.Resources.Resource_FourPillar.H4)

                Case 5
                    HidImages(counter) = New Bitmap(My.Resources.Resource_FourPillar.H5)

                Case 6
                    HidImages(counter) = New Bitmap(My.Resources.Resource_FourPillar.H6)

                Case 7
                    HidImages(counter) = New Bitmap(My.Resources.Resource_FourPillar.H7)

                Case 8
                    HidImages(counter) = New Bitmap(My.Resources.Resource_FourPillar.H8)

                Case 9
                    HidImages(counter) = New Bitmap(My.Resources.Resource_FourPillar.H9)

                Case 10
                    HidImages(counter) = New Bitmap(My.Resources.Resource_FourPillar.H10)


            End Select
        Next

        For counter = 4 To 6
            ' counter - 3 maps slots 4, 5 and 6 back to positions 1, 2 and 3 of the day pillar.
            ' The month and year loops do the same with offsets 6 and 9. For example, counter 8
            ' asks for month position 2 and ends up in Hid_Month_PicBox2.
            Select Case EngineUsed.GetHidden_Element((counter - 3), Class_Enum.ePillarLocation.eDayPillar)
                Case 1
                    HidImages(counter) = New Bitmap(My.Resources.Resource_FourPillar.H1)

                Case 2
                    HidImages(counter) = New Bitmap(My.Resources.Resource_FourPillar.H2)

                Case 3
                    HidImages(counter) = New Bitmap(My.Resources.Resource_FourPillar.H3)

                Case 4
                    HidImages(counter) = New Bitmap(My.Resources.Resource_FourPillar.H4)

                Case 5
                    HidImages(counter) = New Bitmap(My.Resources.Resource_FourPillar.H5)

                Case 6
                    HidImages(counter) = New Bitmap(My.Resources.Resource_FourPillar.H6)

                Case 7
                    HidImages(counter) = New Bitmap(My.Resources.Resource_FourPillar.H7)

                Case 8
                    HidImages(counter) = New Bitmap(My.Resources.Resource_FourPillar.H8)

                Case 9
                    HidImages(counter) = New Bitmap(My.Resources.Resource_FourPillar.H9)

                Case 10
                    HidImages(counter) = New Bitmap(My.Resources.Resource_FourPillar.H10)


            End Select
        Next

        For counter = 7 To 9
            Select Case EngineUsed.GetHidden_Element((counter - 6), Class_Enum.ePillarLocation.eMonthPillar)
                Case 1
                    HidImages(counter) = New Bitmap(My.Resources.Resource_FourPillar.H1)

                Case 2
                    HidImages(counter) = New Bitmap(My.Resources.Resource_FourPillar.H2)

                Case 3
                    HidImages(counter) = New Bitmap(My.Resources.Resource_FourPillar.H3)

                Case 4
                    HidImages(counter) = New Bitmap(My.Resources.Resource_FourPillar.H4)

                Case 5
                    HidImages(counter) = New Bitmap(My.Resources.Resource_FourPillar.H5)

                Case 6
                    HidImages(counter) = New Bitmap(My.Resources.Resource_FourPillar.H6)

                Case 7
                    HidImages(counter) = New Bitmap(My.Resources.Resource_FourPillar.H7)

                Case 8
                    HidImages(counter) = New Bitmap(My.Resources.Resource_FourPillar.H8)

                Case 9
                    HidImages(counter) = New Bitmap(My.Resources.Resource_FourPillar.H9)

                Case 10
                    HidImages(counter) = New Bitmap(My.Resources.Resource_FourPillar.H10)


            End Select
        Next

        For counter = 10 To 12
            ' Offset 9 gives year positions 1 to 3 for slots 10 to 12, the last three hidden
            ' picture boxes.
            Select Case EngineUsed.GetHidden_Element((counter - 9), Class_Enum.ePillarLocation.eYearPillar)
                Case 1
                    HidImages(counter) = New Bitmap(My.Resources.Resource_FourPillar.H1)

                Case 2
                    HidImages(counter) = New Bitmap(My.Resources.Resource_FourPillar.H2)

                Case 3
                    HidImages(counter) = New Bitmap(My.Resources.Resource_FourPillar.H3)

                Case 4
                    HidImages(counter) = New Bitmap(My.Resources.Resource_FourPillar.H4)

                Case 5
                    HidImages(counter) = New Bitmap(My.Resources.Resource_FourPillar.H5)

                Case 6
                    HidImages(counter) = New Bitmap(My.Resources.Resource_FourPillar.H6)

                Case 7
                    HidImages(counter) = New Bitmap(My.Resources.Resource_FourPillar.H7)

                Case 8
                    HidImages(counter) = New Bitmap(My.Resources.Resource_FourPillar.H8)

                Case 9
                    HidImages(counter) = New Bitmap(My.Resources.Resource_FourPillar.H9)

                Case 10
                    HidImages(counter) = New Bitmap(My.Resources.Resource_FourPillar.H10)


            End Select
        Next

        ' Only luck pillars 1 to 9 are drawn, matching the nine TenYr_ picture box pairs. Heavenly
        ' values use the H resources, like Element(1..4).
        For counter = 1 To 9
            Select Case EngineUsed.Get_LuckPillar_Parameter(counter, Class_Enum.eLuckPillarParameterType.Heavenly)
                Case 1
                    LuckImages(1, counter) = New Bitmap(My.Resources.Resource_FourPillar.H1)

                Case 2
                    LuckImages(1, counter) = New Bitmap(My.Resources.Resource_FourPillar.H2)

                Case 3
                    LuckImages(1, counter) = New Bitmap(My.Resources.Resource_FourPillar.H3)

                Case 4
                    LuckImages(1, counter) = New Bitmap(My.Resources.Resource_FourPillar.H4)

                Case 5
                    LuckImages(1, counter) = New Bitmap(My.Resources.Resource_FourPillar.H5)

                Case 6
                    LuckImages(1, counter) = New Bitmap(My.Resources.Resource_FourPillar.H6)

                Case 7
                    LuckImages(1, counter) = New Bitmap(My.Resources.Resource_FourPillar.H7)

                Case 8
                    LuckImages(1, counter) = New Bitmap(My.Resources.Resource_FourPillar.H8)

                Case 9
                    LuckImages(1, counter) = New Bitmap(My.Resources.Resource_FourPillar.H9)

                Case 10
                    LuckImages(1, counter) = New Bitmap(My.Resources.Resource_FourPillar.H10)


            End Select
        Next

        ' Earthly values 1 to 12 use E1 to E12 and fill row 2, which feeds the lower TenYr_E_ row.
        For counter = 1 To 9
            Select Case EngineUsed.Get_LuckPillar_Parameter(counter, Class_Enum.eLuckPillarParameterType.Earthly)
                Case 1
                    LuckImages(2, counter) = New Bitmap(My.Resources.Resource_FourPillar.E1)

                Case 2
                    LuckImages(2, counter) = New Bitmap(My.Resources.Resource_FourPillar.E2)

                Case 3
                    LuckImages(2, counter) = New Bitmap(My.Resources.Resource_FourPillar.E3)

                Case 4
                    LuckImages(2, counter) = New Bitmap(My.Resources.Resource_FourPillar.E4)

                Case 5
                    LuckImages(2, counter) = New Bitmap(My.Resources.Resource_FourPillar.E5)

                Case 6
                    LuckImages(2, counter) = New Bitmap(My.Resources.Resource_FourPillar.E6)

                Case 7
                    LuckImages(2, counter) = New Bitmap(My.Resources.Resource_FourPillar.E7)

                Case 8
                    LuckImages(2, counter) = New Bitmap(My.Resources.Resource_FourPillar.E8)

                Case 9
                    LuckImages(2, counter) = New Bitmap(My.Resources.Resource_FourPillar.E9)

                Case 10
                    LuckImages(2, counter) = New Bitmap(My.Resources.Resource_FourPillar.E10)

                Case 11
                    LuckImages(2, counter) = New Bitmap(My.Resources.Resource_FourPillar.E11)

                Case 12
                    LuckImages(2, counter) = New Bitmap(My.Resources.Resource_FourPillar.E12)

            End Select
        Next


        ' StretchImage scales each bitmap to its box. A box whose slot stayed Nothing ends up with
        ' no image, replacing whatever it showed before.
        H_Time_PicBox.SizeMode = PictureBoxSizeMode.StretchImage
        H_Time_PicBox.Image = Images(1)
        H_Day_PicBox.SizeMode = PictureBoxSizeMode.StretchImage
        H_Day_PicBox.Image = Images(2)
        H_Month_PicBox.SizeMode = PictureBoxSizeMode.StretchImage
        H_Month_PicBox.Image = Images(3)
        H_Year_PicBox.SizeMode = PictureBoxSizeMode.StretchImage
        H_Year_PicBox.Image = Images(4)

        E_Time_PicBox.SizeMode = PictureBoxSizeMode.StretchImage
        E_Time_PicBox.Image = Images(5)
        E_Day_PicBox.SizeMode = PictureBoxSizeMode.StretchImage
        E_Day_PicBox.Image = Images(6)
        E_Month_PicBox.SizeMode = PictureBoxSizeMode.StretchImage
        E_Month_PicBox.Image = Images(7)
        E_Year_PicBox.SizeMode = PictureBoxSizeMode.StretchImage
        E_Year_PicBox.Image = Images(8)

        Hid_Time_PicBox1.SizeMode = PictureBoxSizeMode.StretchImage
        Hid_Time_PicBox2.SizeMode = PictureBoxSizeMode.StretchImage
        Hid_Time_PicBox3.SizeMode = PictureBoxSizeMode.StretchImage

        ' HidImages 1 to 3 were filled from the hour pillar and shown in the Hid_Time_ boxes, so
        ' hour and time name the same column.
        Hid_Time_PicBox1.Image = HidImages(1)
        Hid_Time_PicBox2.Image = HidImages(2)
        Hid_Time_PicBox3.Image = HidImages(3)

        Hid_Day_PicBox1.SizeMode = PictureBoxSizeMode.StretchImage
        Hid_Day_PicBox2.SizeMode = PictureBoxSizeMode.StretchImage
        Hid_Day_PicBox3.SizeMode = PictureBoxSizeMode.StretchImage
        Hid_Day_PicBox1.Image = HidImages(4)
        Hid_Day_PicBox2.Image = HidImages(5)
        Hid_Day_PicBox3.Image = HidImages(6)

        Hid_Month_PicBox1.SizeMode = PictureBoxSizeMode.StretchImage
        Hid_Month_PicBox2.SizeMode = PictureBoxSizeMode.StretchImage
        Hid_Month_PicBox3.SizeMode = PictureBoxSizeMode.StretchImage
        Hid_Month_PicBox1.Image = HidImages(7)
        Hid_Month_PicBox2.Image = HidImages(8)
        Hid_Month_PicBox3.Image = HidImages(9)

        Hid_Year_PicBox1.SizeMode = PictureBoxSizeMode.StretchImage
        Hid_Year_PicBox2.SizeMode = PictureBoxSizeMode.StretchImage
        Hid_Year_PicBox3.SizeMode = PictureBoxSizeMode.StretchImage
        Hid_Year_PicBox1.Image = HidImages(10)
        Hid_Year_PicBox2.Image = HidImages(11)
        Hid_Year_PicBox3.Image = HidImages(12)

        TenYr_H_PicBox1.SizeMode = PictureBoxSizeMode.StretchImage
        TenYr_H_PicBox2.SizeMode = PictureBoxSizeMode.StretchImage
        TenYr_H_PicBox3.SizeMode = PictureBoxSizeMode.StretchImage
        TenYr_H_PicBox4.SizeMode = PictureBoxSizeMode.StretchImage
        TenYr_H_PicBox5.SizeMode = PictureBoxSizeMode.StretchImage
        TenYr_H_PicBox6.SizeMode = PictureBoxSizeMode.StretchImage
        TenYr_H_PicBox7.SizeMode = PictureBoxSizeMode.StretchImage
        TenYr_H_PicBox8.SizeMode = PictureBoxSizeMode.StretchImage
        TenYr_H_PicBox9.SizeMode = PictureBoxSizeMode.StretchImage

        ' Luck column n goes to the box numbered n; the first LuckImages index picks the H or E
        ' row.
        TenYr_H_PicBox1.Image = LuckImages(1, 1)
        TenYr_H_PicBox2.Image = LuckImages(1, 2)
        TenYr_H_PicBox3.Image = LuckImages(1, 3)
        TenYr_H_PicBox4.Image = LuckImages(1, 4)
        TenYr_H_PicBox5.Image = LuckImages(1, 5)
        TenYr_H_PicBox6.Image = LuckImages(1, 6)
        TenYr_H_PicBox7.Image = LuckImages(1, 7)
        TenYr_H_PicBox8.Image = LuckImages(1, 8)
        TenYr_H_PicBox9.Image = LuckImages(1, 9)

        TenYr_E_PicBox1.SizeMode = PictureBoxSizeMode.StretchImage
        TenYr_E_PicBox2.SizeMode = PictureBoxSizeMode.StretchImage
        TenYr_E_PicBox3.SizeMode = PictureBoxSizeMode.StretchImage
        TenYr_E_PicBox4.SizeMode = PictureBoxSizeMode.StretchImage
        TenYr_E_PicBox5.SizeMode = PictureBoxSizeMode.StretchImage
        TenYr_E_PicBox6.SizeMode = PictureBoxSizeMode.StretchImage
        TenYr_E_PicBox7.SizeMode = PictureBoxSizeMode.StretchImage
        TenYr_E_PicBox8.SizeMode = PictureBoxSizeMode.StretchImage
        TenYr_E_PicBox9.SizeMode = PictureBoxSizeMode.StretchImage

        TenYr_E_PicBox1.Image = LuckImages(2, 1)
        TenYr_E_PicBox2.Image = LuckImages(2, 2)
        TenYr_E_PicBox3.Image = LuckImages(2, 3)
        TenYr_E_PicBox4.Image = LuckImages(2, 4)
        TenYr_E_PicBox5.Image = LuckImages(2, 5)
        TenYr_E_PicBox6.Image = LuckImages(2, 6)
        TenYr_E_PicBox7.Image = LuckImages(2, 7)
        TenYr_E_PicBox8.Image = LuckImages(2, 8)
        TenYr_E_PicBox9.Image = LuckImages(2, 9)

        ' Age labels step by ten years from StartingAge, which is read with index 0 rather than a
        ' pillar number: label n shows StartingAge + 10 × (n - 1). A StartingAge of 3 gives 3, 13,
        ' 23 and so on up to 83. The "##" format prints nothing for zero, so a StartingAge of 0
        ' leaves label 1 blank. Values of three digits, such as 103, still print in full.
        TenYr_Age_Values_9.Text = (EngineUsed.Get_LuckPillar_Parameter(0, Class_Enum.eLuckPillarParameterType.StartingAge) + 80).ToString("##")
        TenYr_Age_Values_8.Text = (EngineUsed.Get_LuckPillar_Parameter(0, Class_Enum.eLuckPillarParameterType.StartingAge) + 70).ToString("##")
        TenYr_Age_Values_7.Text = (EngineUsed.Get_LuckPillar_Parameter(0, Class_Enum.eLuckPillarParameterType.StartingAge) + 60).ToString("##")
        TenYr_Age_Values_6.Text = (EngineUsed.Get_LuckPillar_Parameter(0, Class_Enum.eLuckPillarParameterType.StartingAge) + 50).ToString("##")
        TenYr_Age_Values_5.Text = (EngineUsed.Get_LuckPillar_Parameter(0, Class_Enum.eLuckPillarParameterType.StartingAge) + 40).ToString("##")
        TenYr_Age_Values_4.Text = (EngineUsed.Get_LuckPillar_Parameter(0, Class_Enum.eLuckPillarParameterType.StartingAge) + 30).ToString("##")
        TenYr_Age_Values_3.Text = (EngineUsed.Get_LuckPillar_Parameter(0, Class_Enum.eLuckPillarParameterType.StartingAge) + 20).ToString("##")
        TenYr_Age_Values_2.Text = (EngineUsed.Get_LuckPillar_Parameter(0, Class_Enum.eLuckPillarParameterType.StartingAge) + 10).ToString("##")
        TenYr_Age_Values_1.Text = (EngineUsed.Get_LuckPillar_Parameter(0, Class_Enum.eLuckPillarParameterType.StartingAge) + 0).ToString("##")

    End Sub

    ''' <summary>
    ''' Draws a chart for the current day and time as soon as the form loads, but only if the
    ''' calendar data file exists.
    ''' </summary>
    Private Sub Form_GUI_FreeEdition_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load


        Dim EngineToUse As New Engine
        Dim mDB As New Class_Binary10kCalendarModule
        ' The build box shows the product version and DOB gets today's date as text. TOB gets the
        ' current time as four 24-hour digits, so 14:05 becomes 1405, the same shape the plot
        ' button's time check accepts.
        TextBox_BuildInfo.Text = Application.ProductVersion
        TextBox_Name.Text = "Today chart"
        TextBox_DOB.Text = Date.Today
        TextBox_TOB.Text = Format(Date.Now, "HHmm")
        RadioButton_Male.Checked = True
        RadioButton_Female.Checked = False
        ' Without the calendar data file no chart is drawn: the plot button is disabled and the
        ' form closes from inside its own Load handler.
        If mDB.isExists(PC_Binary10kData_File_Path) = False Then
            Button_PlotChart.Enabled = False
            Me.Close()
        Else

            ' Male was just set as the default, so only the first Init call runs here. The text
            ' box contents go to Init as strings.
            If RadioButton_Male.Checked Then
                EngineToUse.Init(TextBox_Name.Text, TextBox_DOB.Text, TextBox_TOB.Text, eGender.Male)
            End If
            If RadioButton_Female.Checked Then
                EngineToUse.Init(TextBox_Name.Text, TextBox_DOB.Text, TextBox_TOB.Text, eGender.Female)
            End If
            ' compute must run after Init and before InitForm, which only reads the computed
            ' results.
            EngineToUse.compute()


            InitForm(EngineToUse)
            ' The button is enabled only on this path, after a chart has been drawn.
            Button_PlotChart.Enabled = True

        End If


    End Sub

    ''' <summary>
    ''' Shows the date picker modally. This handler blocks until the picker closes and reads nothing
    ''' back from it.
    ''' </summary>
    Private Sub Button_DatePicker_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button_DatePicker.Click
        Form_GUI_DatePicker.ShowDialog()
    End Sub

    ''' <summary>
    ''' Validates the typed date and time, then builds a new Engine and redraws the whole chart. On
    ''' any validation error only a message box appears, and the chart on screen stays as it was.
    ''' </summary>
    Private Sub Button_PlotChart_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button_PlotChart.Click

        'Validate Input
        Dim mDebugString As String = ""
        Dim mTempString As String = ""
        Dim EngineToUse As New Engine
        Dim mtemp As Date

        ' mDebugString holds one message, and each failing check overwrites it. When both the date
        ' and the time are bad, only the time message is shown.
        If Len(TextBox_DOB.Text) = 0 Then
            mDebugString = "Pls enter date"
        Else
            'Check for unacceptable dates.

            Try
                mTempString = TextBox_DOB.Text
                ' CDate parses using the current culture and throws on text it cannot read, which
                ' sends control to Catch.
                mtemp = CDate(TextBox_DOB.Text)
            Catch
                TextBox_DOB.Text = mTempString
                mDebugString = "Incorrect date"

            End Try

            ' Accepted years run from 1912 to 2049 inclusive: 2049 passes both checks, while 2050
            ' and 1911 each fail one.
            If mtemp.Year > 2049 Then
                mDebugString = "Year from 1912 to 2049"
            End If

            If mtemp.Year < 1912 Then
                mDebugString = "Year from 1912 to 2049"
            End If
       
        End If


        If Len(TextBox_TOB.Text) = 0 Then
            mDebugString = "Pls enter time"
        Else
            If IsNumericOnly(TextBox_TOB.Text) = False Then
                mDebugString = "Incorrect Time"
            Else

                Dim mtempValue As Double
                ' Val returns the number at the start of the text, so three digits such as 930 are
                ' read as 9:30 and pass. 1275 fails on its minutes (75), and 2400 fails the upper
                ' bound.
                mtempValue = Val(TextBox_TOB.Text)
                ' Times run from 0000 to 2359, with minutes up to 59.
                If mtempValue < 0 Or mtempValue > 2359 Or mtempValue Mod 100 > 59 Then
                    mDebugString = "Incorrect Time"
                End If

            End If
        End If

        ' Any message stops the handler here, before an Engine is initialised, so InitForm never
        ' runs on rejected input.
        If mDebugString <> "" Then
            MsgBox(mDebugString, MsgBoxStyle.OkOnly, "Error")
            Return
        End If

        ' The Engine gets the raw text box contents, not the parsed mtemp, so Init sees the date
        ' exactly as typed. The gender comes from whichever radio button is checked.
        If RadioButton_Male.Checked Then
            EngineToUse.Init(TextBox_Name.Text, TextBox_DOB.Text, TextBox_TOB.Text, eGender.Male)
        End If
        If RadioButton_Female.Checked Then
            EngineToUse.Init(TextBox_Name.Text, TextBox_DOB.Text, TextBox_TOB.Text, eGender.Female)
        End If
        ' This uses the same Init, compute, InitForm order as the Load handler, with a new Engine
        ' for every click.
        EngineToUse.compute()
        InitForm(EngineToUse)

    End Sub

End Class
