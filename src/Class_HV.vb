Public Class Class_HV
    Private HeavenVoidAnalysisStr As String 'Complete Analysis String
    Private HouseArray As New List_Class
    Public mHVList(4) As Boolean

    ''' <summary>
    ''' Returns 1 when E equals H, and 2 to 6 when E lies 2, 4, 6, 8 or 10 branches before H,
    ''' wrapping within 1 to 12. Example: H = 3 with E = 1 gives 2, and H = 1 with E = 11 gives 2.
    ''' Branches of different parity return -1.
    ''' </summary>
    Private Function HeavenVoidGroupCheck(ByVal H As Integer, ByVal E As Integer) As Int32
        Dim Result As Integer : Result = -1
        Dim d As Integer
        If H = E Then
            Result = 1
        Else
            d = (H + 10) Mod 12
            ' Mod 12 yields 0 for branch 12, so 0 is mapped back to 12 before comparing. Example:
            ' H = 2 gives (2 + 10) Mod 12 = 0, which becomes 12.
            If d = 0 Then d = 12
            If d = E Then
                Result = 2
            Else
                d = (H + 8) Mod 12
                If d = 0 Then d = 12
                If d = E Then
                    Result = 3
                Else
                    d = (H + 6) Mod 12
                    If d = 0 Then d = 12
                    If d = E Then
                        Result = 4
                    Else
                        d = (H + 4) Mod 12
                        If d = 0 Then d = 12
                        If d = E Then
                            Result = 5
                        Else
                            d = (H + 2) Mod 12
                            If d = 0 Then d = 12
                            If d = E Then
                                Result = 6
                            End If
                        End If
                    End If
                End If
            End If
        End If
        Return Result
    End Function

    Public Function GetAnalysisResult() As String
        GetAnalysisResult = HeavenVoidAnalysisStr
    End Function
End Class
