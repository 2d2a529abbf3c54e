' Init overloads store the raw name, date, time and gender, clear the element state, then write
' gender, parsed date and an HHMM time into the inherited indexed properties. The shorter
' overloads supply an empty name, 1200 and male.
Partial Public Class Engine
    Inherits Class_Basic_Engine

    Public mName As String
    Public mDOB As String
    Public mTOB As String
    Public mGender As Integer


    ''' <summary>
    ''' Starts the chart afresh. TimeStr is HHMM ("1430") or H:MM:SS ("4:00:00" reads as 400).
    ''' </summary>
    Sub Init(ByVal NameStr As String, ByVal DateStr As String, ByVal TimeStr As String, ByVal Gender As Integer)
        Dim TimeParts() As String = Split(TimeStr, ":")
        mName = NameStr
        mDOB = DateStr
        mTOB = TimeStr
        mGender = Gender
        Re_initialize_Basic_Element_Class()
        Me(eProperty.GenderType) = Gender
        ' CDate throws on an unparseable date after the state has already been cleared.
        Me(eProperty.Birthdate) = CDate(DateStr)
        ' Only the first two colon parts are used, so "4:00:00" becomes 4*100+0 = 400.
        If TimeParts.Length > 1 Then
            Me(eProperty.Birthtime) = Val(TimeParts(0)) * 100 + Val(TimeParts(1))
        Else
            Me(eProperty.Birthtime) = Val(TimeStr)
        End If
    End Sub

    Sub Init(ByVal DateStr As String, ByVal TimeStr As String, ByVal Gender As Integer)
        Init("", DateStr, TimeStr, Gender)
    End Sub

    Sub Init(ByVal NameStr As String, ByVal DateStr As String)
        Init(NameStr, DateStr, "1200", eGender.Male) 'by defualt, male, 12:00pm 
    End Sub

    Sub Init(ByVal DateStr As String)
        Init("", DateStr, "1200", eGender.Male) 'by defualt, male, 12:00pm 
    End Sub
End Class
