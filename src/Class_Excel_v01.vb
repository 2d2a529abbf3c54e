' Drives Excel through COM interop for one file path, which SetFilePath must set first. OpenFile,
' which reuses a running application, or CreateNewExcel keeps the first workbook and first
' worksheet in fields. The default Cells property reads and writes that sheet, and the close calls
' and TerminateExcel end the work. ActiveStatus, set by the open calls and cleared by the close
' calls, gates only writes. Saving writes temp.csv in the file's directory and renames it over the
' original path.
Imports Microsoft.Office.Interop
Imports Microsoft.VisualBasic.Strings
Public Class Class_Excel_v01
    ' Create Excel object called excelapp.
    Private excelapp As Excel.Application
    Private workbook As Excel.Workbook
    Private ws As Excel.Worksheet
    Private excelfilepath As String = ""
    Private ActiveStatus As Boolean = False
    Private flag_ExcelApplicationLoaded As Boolean = False

    Public Sub SetFilePath(ByVal FilePathString As String)
        excelfilepath = FilePathString
    End Sub
    ''' <summary>
    ''' Returns False when Excel cannot start or the file is missing, leaving ActiveStatus
    ''' unchanged; otherwise returns True with ws on the first sheet.
    ''' </summary>
    Public Function OpenFile() As Boolean
        Const FILE_FORMAT As Excel.XlFileFormat = Excel.XlFileFormat.xlExcel9795

        If flag_ExcelApplicationLoaded = False Then
            excelapp = New Excel.Application    'new line to open excel application
            If excelapp Is Nothing Then
                Console.WriteLine("Error: Excel cannot start")
                Return False
            End If
            flag_ExcelApplicationLoaded = True
        End If

        If IO.File.Exists(excelfilepath) Then
            ' Open the workbook.
            excelapp.Workbooks.Open(excelfilepath)

            ' Get the workbook.
            workbook = excelapp.Workbooks.Item(1)
            ' Get the worksheet.
            ws = workbook.Worksheets.Item(1)

            ' A workbook in any other format is saved as temp.csv in the same directory with the
            ' xlExcel9795 format, closed, the original deleted, temp.csv renamed to the original
            ' name, and reopened.
            If workbook.FileFormat <> FILE_FORMAT Then
                ' Directory is everything up to and including the last backslash: for
                ' C:\data\list.xls the position is 8, giving C:\data\ and a temporary path of
                ' C:\data\temp.csv.
                Dim original_filepos As Integer = InStrRev(excelfilepath, "\")
                Dim fileName As String = Mid(excelfilepath, original_filepos + 1, Len(excelfilepath))
                Dim directory As String = Mid(excelfilepath, 1, original_filepos)

                workbook.SaveAs(directory & "temp.csv", FILE_FORMAT)
                workbook.Close(False, directory & "temp.csv")
                ' The original is deleted first so its name is free for Rename, which fails when
                ' the target already exists.
                IO.File.Delete(excelfilepath)
                Application.DoEvents()
                Rename(directory & "temp.csv", excelfilepath)
                Application.DoEvents()
                excelapp.Workbooks.Open(excelfilepath)
                workbook = excelapp.Workbooks.Item(1)
                ' Get the worksheet.
                ws = workbook.Worksheets.Item(1)
            End If

            ActiveStatus = True
        Else
            Console.WriteLine("Error: " & excelfilepath & " not found")
            Return False
        End If
        Return True
    End Function

    ''' <summary>
    ''' This always starts a fresh Excel instance, quitting any earlier one first, and
    ''' TerminateExcel quits it.
    ''' </summary>
    Public Sub CreateNewExcel()
        If flag_ExcelApplicationLoaded = True Then excelapp.Quit()
        ' Create Excel object called excelapp.
        excelapp = New Excel.Application    'new line to open excel application
        If excelapp Is Nothing Then
            Console.WriteLine("Error: Excel cannot start")
            Exit Sub
        End If
        flag_ExcelApplicationLoaded = True


        ' Any existing file at the path is deleted here; this class writes to the path again only
        ' in CloseandSaveFile.
        If IO.File.Exists(excelfilepath) Then
            IO.File.Delete(excelfilepath)
        End If


        ' create workbook
        workbook = excelapp.Workbooks.Add(Reflection.Missing.Value)
        ' Get the workbook.
        workbook = excelapp.Workbooks.Item(1)
        ' Get the worksheet.
        ws = workbook.Worksheets.Item(1)

        ActiveStatus = True

    End Sub
    ''' <summary>
    ''' Closes without saving; the Excel application keeps running until TerminateExcel.
    ''' </summary>
    Public Sub CloseFile()
        workbook.Close(False, excelfilepath)
        ActiveStatus = False
    End Sub

    Public Sub TerminateExcel()
        If flag_ExcelApplicationLoaded = True Then
            excelapp.Quit()
            flag_ExcelApplicationLoaded = False
        End If
        ActiveStatus = False
        Application.DoEvents()
    End Sub

    ''' <summary>
    ''' Same temp.csv-and-rename sequence as OpenFile, but SaveAs gets no file format here. With no
    ''' backslash in the path, InStrRev gives 0, directory is empty and the temporary name is just
    ''' temp.csv.
    ''' </summary>
    Public Sub CloseandSaveFile()
        Dim original_filepos As Integer = InStrRev(excelfilepath, "\")
        Dim fileName As String = Mid(excelfilepath, original_filepos + 1, Len(excelfilepath))
        Dim directory As String = Mid(excelfilepath, 1, original_filepos)

        workbook.SaveAs(directory & "temp.csv")
        workbook.Close(False, directory & "temp.csv")
        IO.File.Delete(excelfilepath)
        Application.DoEvents()
        Dim tempExcelFilePath As String = directory & "temp.csv"
        Application.DoEvents()
        Rename(tempExcelFilePath, excelfilepath)
        Application.DoEvents()
        ActiveStatus = False
    End Sub

    ''' <summary>
    ''' Default property, so an instance is indexed as obj(row, column). Reading needs both above 0
    ''' and returns the cell's displayed Text, else -1 (Cells(0, 3) gives -1); reading column 1 also
    ''' autofits column A. Reading ignores ActiveStatus.
    ''' </summary>
    Default Public Property Cells(ByVal xVal As Double, ByVal yVal As Double)
        Get
            If (xVal > 0 And yVal > 0) Then
                If yVal = 1 Then
                    ws.Columns("A").Entirecolumn.AutoFit()
                End If
                Return ws.Cells(xVal, yVal).Text
            Else
                Return -1
            End If
        End Get
        Set(ByVal value)
            ' Writes are dropped with a console message unless an open call has succeeded and no
            ' close call has followed.
            If ActiveStatus = False Then
                Console.WriteLine("Error: Excel not ready, cannot insert values")
                Exit Property
            End If

            ws.Cells(xVal, yVal) = value
        End Set
    End Property

    ''' <summary>
    ''' Inserts a blank row at row 2, pushing the old row 2 and below down one, then fills its
    ''' columns 1 to 7 with fixed header labels; row 1 is untouched.
    ''' </summary>
    Public Sub InsertDataInNewRow(ByVal InputStr As String)
        ws.Range("A2").EntireRow.Insert()

        ws.Cells(2, 1) = "Date"
        ws.Cells(2, 2) = "Open"
        ws.Cells(2, 3) = "High"
        ws.Cells(2, 4) = "Low"
        ws.Cells(2, 5) = "Close"
        ws.Cells(2, 6) = "Volume"
        ws.Cells(2, 7) = "Adj Close"
    End Sub
    Public Sub InsertNewRow()
        ws.Range("A2").EntireRow.Insert()
    End Sub


End Class
