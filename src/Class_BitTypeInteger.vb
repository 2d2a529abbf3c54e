''' <summary>
''' Wraps an Integer for bit operations. SetBit, ClrBit and ToggleBit take their masks from 1 << Bit,
''' an Integer, so bit 31 is the sign bit; isBitSet compares against 2 ^ Bit, a Double.
''' </summary>
Public Class Class_BitTypeInteger

    ''' <summary>
    ''' Holds the wrapped value, which every method here changes in place; no bit operation limits
    ''' it to one byte.
    ''' </summary>
    Private data As Integer = 0
    Private localtestresults As String

    ''' <summary>
    ''' Traces the values 4, 6, 96 and back to 6, printing each one with its low 8 bits, such as 96
    ''' as 01100000.
    ''' </summary>
    Public Function Self_Test() As String
        data = 0
        SetBit(2)
        localtestresults = "Value: " & Str(data) & vbCrLf
        localtestresults = localtestresults & getValueinBinary() & vbCrLf & vbCrLf
        Add(2)
        localtestresults = localtestresults & "Value: " & Str(data) & vbCrLf
        localtestresults = localtestresults & getValueinBinary() & vbCrLf & vbCrLf
        ShiftLeft(4)
        localtestresults = localtestresults & "Value: " & Str(data) & vbCrLf
        localtestresults = localtestresults & getValueinBinary() & vbCrLf & vbCrLf
        ShiftRight(4)
        localtestresults = localtestresults & "Value: " & Str(data) & vbCrLf
        localtestresults = localtestresults & getValueinBinary() & vbCrLf & vbCrLf


        Return localtestresults
    End Function

    ''' <summary>
    ''' The property is typed Object but stores into the Integer data, so a Double such as a Val
    ''' result is rounded to an Integer when assigned.
    ''' </summary>
    Public Property Value() As Object
        Get
            Return data
        End Get
        Set(ByVal value As Object)

            data = value
        End Set
    End Property
    ''' <summary>
    ''' Shows only bits 0 to 7, highest first: the bits are gathered lowest first and the second
    ''' loop reverses them, so 6 gives 00000110.
    ''' </summary>
    Public Function getValueinBinary() As String
        Dim counter As Integer
        Dim preresult As String
        Dim result As String

        preresult = ""
        result = ""
        For counter = 0 To 7
            If isBitSet(CByte(counter)) Then
                preresult = preresult & "1"
            Else
                preresult = preresult & "0"
            End If
        Next

        For counter = 1 To 8
            result = result & preresult(8 - counter)
        Next

        Return result
    End Function

    Public Sub Add(ByVal value As Integer)
        data = data + value
    End Sub

    Public Sub SetBit(ByVal Bit As Byte)
        data = data Or (1 << Bit)
    End Sub

    Public Sub ClrBit(ByVal Bit As Byte)
        'AND inversed bit mask with data
        data = data And Not (1 << Bit)
    End Sub

    Public Function isBitSet(ByVal Bit As Byte) As Boolean
        'return true if bit set, otherwise false
        Dim bitvar As Boolean

        bitvar = (data And (2 ^ Bit)) > 0

        Return bitvar
    End Function

    Public Sub ToggleBit(ByVal Bit As Byte)
        'XOR bit mask with data
        data = data Xor (1 << Bit)
    End Sub

    Public Sub ShiftLeft(ByVal bit As Byte)
        ' For an Integer the shift count is masked to 0 to 31, and bits moved past bit 31 are
        ' lost.
        data = data << bit
    End Sub

    Public Sub ShiftRight(ByVal bit As Byte)
        data = data >> bit
    End Sub

    ''' <summary>
    ''' Shifts right by 4 with no mask, so a byte gives its upper nibble (90 gives 5), and any bits
    ''' above 7 carry through as well.
    ''' </summary>
    Public Function getUpper74value() As Integer
        Dim result As Integer

        result = data
        result = result >> 4

        Return result
    End Function

    ''' <summary>
    ''' Clears only bits 4 to 7, so a byte gives its lower nibble (90 gives 10), while bits 8 and up
    ''' are kept.
    ''' </summary>
    Public Function getLower30value() As Integer
        Dim result As Integer

        result = data

        result = result And Not (CInt(2 ^ 7))
        result = result And Not (CInt(2 ^ 6))
        result = result And Not (CInt(2 ^ 5))
        result = result And Not (CInt(2 ^ 4))

        Return result
    End Function

    Public Sub New()
        data = 0
    End Sub
End Class
