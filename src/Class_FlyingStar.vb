''' <summary>
''' Holds a private analysis string and exposes Compute, which accepts a date string.
''' </summary>
Public Class Class_FlyingStar

    Private mAnalysisStr As String

    Public Sub Compute(ByVal Datestr As String)


    End Sub

End Class
