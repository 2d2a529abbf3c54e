''' <summary>
''' Dialog whose calendar writes each picked date into another form's birth-date box; the cancel
''' button closes it with a Cancel result.
''' </summary>
Public Class Form_GUI_DatePicker 

    Private Sub Cancel_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Cancel_Button.Click
        Me.DialogResult = Windows.Forms.DialogResult.Cancel

        Close()
    End Sub

   
    Private Sub MonthCalendar1_DateChanged(ByVal sender As Object, ByVal e As System.Windows.Forms.DateRangeEventArgs) Handles MonthCalendar1.DateChanged
        ' Built by hand as unpadded month/day/year, whatever the current culture's date format.
        Dim datestring As String = e.Start.Date.Month.ToString() & "/" & e.Start.Date.Day.ToString() & "/" & e.Start.Date.Year.ToString()
        Form_GUI_FreeEdition.TextBox_DOB.Text = datestring

    End Sub
End Class
