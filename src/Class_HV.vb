''' <summary>
''' Finds which branches of a chart are void under the day pillar's ten-day group and reports them.
''' Compute passes the day stem Element(2) and the day branch Element(6) to HeavenVoidGroupCheck and
''' turns the group number into two void branch numbers. It then flags each pillar whose branch,
''' Element(5) to Element(8), is one of them. Flags stay in mHVList and the text in
''' HeavenVoidAnalysisStr until the next Compute.
''' </summary>
Public Class Class_HV
    Private HeavenVoidAnalysisStr As String 'Complete Analysis String
    Private HouseArray As New List_Class
    Public mHVList(4) As Boolean

    ''' <summary>
    ''' Steps back by two from the day stem to find the group: group k holds when E equals (H + 12 -
    ''' 2 * (k - 1)) Mod 12, with 0 read as 12. Example H = 1, E = 11: (1 + 10) Mod 12 = 11, so
    ''' group 2. A stem and branch of different parity, such as H = 1, E = 2, match nothing and
    ''' return -1.
    ''' </summary>
    Private Function HeavenVoidGroupCheck(ByVal H As Integer, ByVal E As Integer) As Int32
        Dim Result As Integer : Result = -1
        Dim d As Integer
        If H = E Then
            Result = 1
        Else
            d = (H + 10) Mod 12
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

    ''' <summary>
    ''' The day pillar's group of ten days leaves two branches void: group 1 (甲子) leaves 11 and 12,
    ''' group 2 leaves 9 and 10, and so on down to group 6 (甲寅), which leaves 1 and 2. mHVList(1 to
    ''' 4) marks the hour, day, month and year pillars whose branch is void.
    ''' </summary>
    Public Sub Compute(ByVal EngineUsed As Engine)
        Dim Group As Integer = HeavenVoidGroupCheck(EngineUsed.Element(2), EngineUsed.Element(6))
        HeavenVoidAnalysisStr = vbCrLf & "--= Heaven Void =--" & vbCrLf
        ' The whole array, index 0 included, is cleared first, so a -1 group leaves every pillar
        ' unflagged.
        System.Array.Clear(mHVList, 0, mHVList.Length)
        If Group = -1 Then
            HeavenVoidAnalysisStr = HeavenVoidAnalysisStr & "None" & vbCrLf
            Exit Sub
        End If
        ' Example group 2: 13 - 4 = 9 and 14 - 4 = 10, the pair the summary lists for that group.
        HeavenVoidAnalysisStr = HeavenVoidAnalysisStr & "Void branches: " & ConvertHEtoChinese(13 - 2 * Group, Class_Enum.ePillarBranchType.Earthly) & " " & ConvertHEtoChinese(14 - 2 * Group, Class_Enum.ePillarBranchType.Earthly) & vbCrLf
        For i As Integer = 1 To 4
            ' Comparison binds tighter than Or, so each flag is True when the pillar's branch
            ' equals either void branch.
            mHVList(i) = EngineUsed.Element(4 + i) = 13 - 2 * Group Or EngineUsed.Element(4 + i) = 14 - 2 * Group
            If mHVList(i) Then HeavenVoidAnalysisStr = HeavenVoidAnalysisStr & PillarNames(i - 1) & " pillar is void" & vbCrLf
        Next
    End Sub

    Public Function GetAnalysisResult() As String
        GetAnalysisResult = HeavenVoidAnalysisStr
    End Function
End Class
