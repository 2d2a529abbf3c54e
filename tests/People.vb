''' <summary>
''' Writes the program's name list file beside it, one person a line: name, date, time and gender
''' index (0 Male, 1 Female).
''' </summary>
Public Module People
    Public ReadOnly NameListFile As String = IO.Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "NameList.txt")

    Public Sub WriteNameList(ParamArray Lines() As String)
        IO.File.WriteAllLines(NameListFile, Lines.Select(Function(Line) Line.Replace("|", vbTab)))
    End Sub

    ''' <summary>
    ''' A computed chart, as the forms make one.
    ''' </summary>
    Public Function Chart(ByVal DOB As String, ByVal TOB As String, ByVal Gender As Integer) As Engine
        Dim Result As New Engine
        Result.Init("", DOB, TOB, Gender)
        Result.compute()
        Return Result
    End Function

    Public Const PersonA As String = "Person A|10/1/1949|1430|1"
    Public Const PersonB As String = "Person B|2/10/2024|0830|0"
End Module
