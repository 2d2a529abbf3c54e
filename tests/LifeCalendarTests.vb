Public Class LifeCalendarTests
    <Fact>
    Public Sub PrepareLifeCalendarFillsTheWorkbook()
        WriteNameList(PersonA)
        Dim Workbook As String = IO.Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "sample.xls")
        Using Form As New Form_CreateLifeExcelSheet
            Form.Show()
            Form.List_NameList.SelectedIndex = 0
            Dim Started As Date = Date.Now
            Form.Button_CreateLifeExcelSheet.PerformClick()
            Console.WriteLine("life calendar took " & (Date.Now - Started).TotalSeconds)
            Assert.True(Form.IsDisposed)
        End Using
        Dim Lines() As String = IO.File.ReadAllLines(Workbook)
        Assert.Contains("3" & vbTab & "2" & vbTab & "辛", Lines)
    End Sub
End Class
