''' <summary>
''' The total clash reading that Form_Main appends to its summary. Nothing computes it yet, so the
''' result is empty.
''' </summary>
Public Class Class_TotalClash
    Private AnalyzeResult As String = ""

    Public Function GetAnalysisResult() As String
        Return AnalyzeResult
    End Function
End Class
