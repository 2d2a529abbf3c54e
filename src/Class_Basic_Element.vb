''' <summary>
''' Holds one chart's eight pillar element codes and twelve hidden element codes in 1-based arrays,
''' with -1 marking an empty slot. Callers fill the arrays in order through AddElement and
''' AddHiddenElement, whose cursors only move forward, so Re_initialize_Basic_Element_Class must run
''' before another chart is loaded. Slots 1 to 4 convert as heavenly and 5 to 8 as earthly, while
''' hidden elements sit three per pillar.
''' </summary>
Public Class Class_Basic_Element
    Private mChart4PElementNature(8) As Integer
    Private mChart4OriginalP_HEfmt(8) As Integer
    Private mChart4OriginalHiddenElement(12) As Integer
    Private mBirthmonth As Integer

    Dim CurrentIndex As Integer
    Dim CurrentHiddenIndex As Integer

    Sub New()
        Re_initialize_Basic_Element_Class()
    End Sub

    Sub Re_initialize_Basic_Element_Class()
        ' Each cursor points at the next free 1-based slot, so resetting it lets the Add methods
        ' overwrite from the start.
        CurrentIndex = 1
        CurrentHiddenIndex = 1

        ' Only indices 1 to 8 and 1 to 12 are reset, and index 0 is left untouched.
        For i As Integer = 1 To 8
            mChart4PElementNature(i) = -1
            mChart4OriginalP_HEfmt(i) = -1
        Next
        For i As Integer = 1 To 12
            mChart4OriginalHiddenElement(i) = -1
        Next

    End Sub

    ReadOnly Property Element(ByVal Index As Integer) As Integer
        Get
            If Index > 0 And Index < 9 Then
                Return mChart4OriginalP_HEfmt(Index)
            Else
                Return -1
            End If

        End Get
    End Property

    Default Property HiddenElement(ByVal Index As Integer) As Integer
        Get
            If Index > 0 And Index < 13 Then
                Return mChart4OriginalHiddenElement(Index)
            End If

        End Get
        Set(ByVal value As Integer)

        End Set
    End Property


    ReadOnly Property Element_Chinese(ByVal Index As Integer) As String
        Get
            If Index < 1 Or Index > 8 Then
                Return ""
            Else
                ' An unset slot still passes -1 to the converter.
                If Index >= 1 And Index <= 4 Then
                    Return ConvertHEtoChinese(mChart4OriginalP_HEfmt(Index),
                                              Class_Enum.ePillarBranchType.Heavenly)
                Else
                    Return ConvertHEtoChinese(mChart4OriginalP_HEfmt(Index),
                                              Class_Enum.ePillarBranchType.Earthly)
                End If
            End If

        End Get
    End Property

    ReadOnly Property Element_HanYuPinYin(ByVal Index As Integer) As String
        Get
            If Index < 1 Or Index > 8 Then
                Return ""
            Else
                If Index >= 1 And Index <= 4 Then
                    Return ConvertHEtoHanYuPinYin(mChart4OriginalP_HEfmt(Index),
                                                  Class_Enum.ePillarBranchType.Heavenly)
                Else
                    Return ConvertHEtoHanYuPinYin(mChart4OriginalP_HEfmt(Index),
                                                  Class_Enum.ePillarBranchType.Earthly)
                End If
            End If

        End Get
    End Property


    Sub AddElement(ByVal value As Integer)

        ' Values past the eighth are dropped until the class is re-initialized.
        If CurrentIndex <= 8 Then
            mChart4OriginalP_HEfmt(CurrentIndex) = value
            CurrentIndex = CurrentIndex + 1
        End If
    End Sub

    Sub AddHiddenElement(ByVal value As String)

        If CurrentHiddenIndex <= 12 Then
            ' CInt throws if the string cannot be converted, and in that case the cursor does not
            ' advance.
            mChart4OriginalHiddenElement(CurrentHiddenIndex) = CInt(value)
            CurrentHiddenIndex = CurrentHiddenIndex + 1
        End If
    End Sub

    Function GetHiddenElementByPillar(ByVal PillarCount As Integer,
                                      ByVal Index As Integer) As Integer

        ' Pillar 2, index 1 maps to slot (2-1)*3+1 = 4, and any result above 12 throws
        ' IndexOutOfRangeException.
        Return mChart4OriginalHiddenElement((PillarCount - 1) * 3 + Index)

    End Function

    Function GetHiddenElementByPillar_Chinese(ByVal PillarCount As Integer,
                                              ByVal Index As Integer) As String

        ' Uses the same slot mapping as GetHiddenElementByPillar but always converts with the
        ' heavenly type.
        Return ConvertHEtoChinese(mChart4OriginalHiddenElement((PillarCount - 1) * 3 + Index),
                                  Class_Enum.ePillarBranchType.Heavenly)

    End Function

End Class
