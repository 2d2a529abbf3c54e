Partial Public Class Engine
    Inherits Class_Basic_Engine

    Public mName As String
    Public mDOB As String
    Public mTOB As String
    Public mGender As Integer


    ''' <summary>
    ''' The name is left empty and the four-argument Init does the work.
    ''' </summary>
    Sub Init(ByVal DateStr As String, ByVal TimeStr As String, ByVal Gender As Integer)
        Init("", DateStr, TimeStr, Gender)
    End Sub

    Sub Init(ByVal NameStr As String, ByVal DateStr As String)
        Init(NameStr, DateStr, "1200", 1) 'by defualt, male, 12:00pm 
    End Sub

    ''' <summary>
    ''' Uses the same defaults as the name overload, with an empty name.
    ''' </summary>
    Sub Init(ByVal DateStr As String)
        Init("", DateStr, "1200", 1) 'by defualt, male, 12:00pm 
    End Sub
End Class
