' Stand-in for Microsoft Excel (Microsoft.Office.Interop.Excel): Excel is a host program that
' cannot run here. It holds only the members that LorvoRia calls. A workbook keeps the cells it is
' given and Save writes them to a plain text file at the workbook's path: a line "[SheetN]" starts
' each sheet, then one line "row<TAB>column<TAB>value" per cell. A Windows path with a drive letter
' ("c:\sample.xls") is read as the file of the same name in the program's folder.
Namespace Microsoft.Office.Interop.Excel

    Public Enum XlFileFormat
        xlExcel9795 = 43
    End Enum

    Public Class Application
        Public ReadOnly Property Workbooks As New Workbooks

        Public Sub Quit()
            Workbooks.Books.Clear()
        End Sub
    End Class

    Public Class Workbooks
        Friend ReadOnly Books As New List(Of Workbook)

        Public Function Open(ByVal Filename As String) As Workbook
            Dim book As New Workbook(Filename)
            Dim sheet As Worksheet = Nothing
            For Each line As String In IO.File.ReadAllLines(book.FullName)
                If line.StartsWith("[") Then
                    sheet = New Worksheet()
                    book.Worksheets.Sheets.Add(sheet)
                ElseIf line <> "" Then
                    Dim parts() As String = line.Split(New Char() {ControlChars.Tab}, 3)
                    sheet.Cells(CInt(parts(0)), CInt(parts(1))) = parts(2)
                End If
            Next
            Books.Add(book)
            Return book
        End Function

        Public Function Add(Optional ByVal Template As Object = Nothing) As Workbook
            Dim book As New Workbook("")
            book.Worksheets.Sheets.Add(New Worksheet())
            Books.Add(book)
            Return book
        End Function

        Public ReadOnly Property Item(ByVal Index As Integer) As Workbook
            Get
                Return Books(Index - 1)
            End Get
        End Property
    End Class

    Public Class Workbook
        Public ReadOnly Property Worksheets As New Sheets
        Public Property FileFormat As XlFileFormat = XlFileFormat.xlExcel9795
        Friend FullName As String

        Friend Sub New(ByVal Filename As String)
            FullName = LocalPath(Filename)
        End Sub

        Private Shared Function LocalPath(ByVal Filename As String) As String
            If Filename Like "[A-Za-z]:\*" Then
                Return IO.Path.Combine(AppDomain.CurrentDomain.BaseDirectory, Filename.Substring(Filename.LastIndexOf("\") + 1))
            End If
            Return Filename
        End Function

        Public Sub Save()
            Dim text As New Text.StringBuilder()
            For Index As Integer = 0 To Worksheets.Sheets.Count - 1
                text.Append("[Sheet" & (Index + 1) & "]" & vbLf)
                For Each cell As KeyValuePair(Of Long, Object) In Worksheets.Sheets(Index).Values
                    text.Append((cell.Key >> 16) & vbTab & (cell.Key And &HFFFF) & vbTab & cell.Value.ToString() & vbLf)
                Next
            Next
            IO.File.WriteAllText(FullName, text.ToString())
        End Sub

        Public Sub SaveAs(ByVal Filename As String, Optional ByVal FileFormat As Object = Nothing)
            FullName = LocalPath(Filename)
            If FileFormat IsNot Nothing Then Me.FileFormat = CType(FileFormat, XlFileFormat)
            Save()
        End Sub

        ''' <summary>
        ''' Changes are saved only when SaveChanges is True.
        ''' </summary>
        Public Sub Close(Optional ByVal SaveChanges As Object = Nothing, Optional ByVal Filename As Object = Nothing)
            If SaveChanges IsNot Nothing AndAlso CBool(SaveChanges) Then SaveAs(CStr(If(Filename, FullName)))
        End Sub
    End Class

    Public Class Sheets
        Friend ReadOnly Sheets As New List(Of Worksheet)

        Public ReadOnly Property Item(ByVal Index As Integer) As Worksheet
            Get
                Return Sheets(Index - 1)
            End Get
        End Property
    End Class

    Public Class Worksheet
        ''' <summary>
        ''' Keyed by row * 65536 + column, in the order the cells were first written.
        ''' </summary>
        Friend ReadOnly Values As New Dictionary(Of Long, Object)

        ''' <summary>
        ''' Reads give the cell as a Range; writing a Range copies its value.
        ''' </summary>
        Public Property Cells(ByVal Row As Integer, ByVal Column As Integer) As Object
            Get
                Return New Range(Me, Row, Column)
            End Get
            Set(ByVal value As Object)
                If TypeOf value Is Range Then value = DirectCast(value, Range).Value
                If value Is Nothing Then
                    Values.Remove(CLng(Row) << 16 Or Column)
                Else
                    Values(CLng(Row) << 16 Or Column) = value
                End If
            End Set
        End Property

        ''' <summary>
        ''' A cell address such as "A2".
        ''' </summary>
        Public Function Range(ByVal Cell As String) As Range
            Dim letters As String = Cell.TrimEnd("0123456789".ToCharArray())
            Return New Range(Me, CInt(Cell.Substring(letters.Length)), ColumnNumber(letters))
        End Function

        Public Function Columns(ByVal Column As String) As Range
            Return New Range(Me, 0, ColumnNumber(Column))
        End Function

        Private Shared Function ColumnNumber(ByVal Letters As String) As Integer
            For Each letter As Char In Letters.ToUpper()
                ColumnNumber = ColumnNumber * 26 + AscW(letter) - AscW("A"c) + 1
            Next
        End Function
    End Class

    Public Class Range
        Private ReadOnly Sheet As Worksheet
        Private ReadOnly Row, Column As Integer

        Friend Sub New(ByVal Sheet As Worksheet, ByVal Row As Integer, ByVal Column As Integer)
            Me.Sheet = Sheet
            Me.Row = Row
            Me.Column = Column
        End Sub

        Public Property Value As Object
            Get
                Dim cell As Object = Nothing
                Sheet.Values.TryGetValue(CLng(Row) << 16 Or Column, cell)
                Return cell
            End Get
            Set(ByVal value As Object)
                Sheet.Cells(Row, Column) = value
            End Set
        End Property

        Public ReadOnly Property Text As String
            Get
                Return If(Value Is Nothing, "", Value.ToString())
            End Get
        End Property

        Public ReadOnly Property EntireRow As Range
            Get
                Return Me
            End Get
        End Property

        Public ReadOnly Property EntireColumn As Range
            Get
                Return Me
            End Get
        End Property

        ''' <summary>
        ''' The plain file has no column widths, so there is nothing to fit.
        ''' </summary>
        Public Sub AutoFit()
        End Sub

        ''' <summary>
        ''' Inserts an empty row here: this row and the rows below it move down one.
        ''' </summary>
        Public Sub Insert()
            Dim moved As New List(Of KeyValuePair(Of Long, Object))
            For Each cell As KeyValuePair(Of Long, Object) In Sheet.Values
                If (cell.Key >> 16) >= Row Then moved.Add(cell)
            Next
            For Each cell As KeyValuePair(Of Long, Object) In moved
                Sheet.Values.Remove(cell.Key)
            Next
            For Each cell As KeyValuePair(Of Long, Object) In moved
                Sheet.Values(cell.Key + (1L << 16)) = cell.Value
            Next
        End Sub
    End Class
End Namespace
