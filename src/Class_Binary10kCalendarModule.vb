''' <summary>
''' Stores one fixed-size calendar record per day in a binary file and reads it back. A date maps to
''' a slot by counting whole days from 1912-02-19 and adding the 200-slot header, and the slot times
''' 10 gives the byte offset. WriteRecord packs a DataRecord into the shared databuffer with
''' data_encode and writes it at that offset. ReadRecord checks that the file's first byte is
''' version 2, reads the slot into databuffer and unpacks it with data_decode. Paired small fields
''' share the nibbles of one byte each, held in the ten Class_BitTypeInteger objects in bit, and
''' bytes 0 to 8 are XORed with a random mask kept in byte 9.
''' </summary>
Public Class Class_Binary10kCalendarModule
    Public Structure DataRecord
        Dim dayS As Integer
        Dim dayB As Integer
        Dim monthS As Integer
        Dim monthB As Integer
        Dim yearS As Integer
        Dim yearB As Integer
        Dim Diety12 As Integer
        Dim Clashanimal As Integer
        Dim Lunardate As String
        Dim LunarDblMonthFlag As Boolean
        Dim SeasonMidFlag As Boolean
        Dim SeasonFullFlag As Boolean
    End Structure

    ''' <summary>
    ''' Serves as the record length in bytes, the number of bit objects used per record, and the
    ''' multiplier from slot to byte offset.
    ''' </summary>
    Private databuffersize As Integer = 10
    ''' <summary>
    ''' Counted in record slots, not bytes, so the first record begins at byte 2000.
    ''' </summary>
    Private Fileheader_size As Integer = 200
    ''' <summary>
    ''' An upper bound of 10 gives 11 elements, but only indexes 0 to 9 are read, written or reset.
    ''' Every method here shares this buffer, so the version check, decoding and encoding each
    ''' overwrite it in turn.
    ''' </summary>
    Private databuffer(databuffersize) As Byte

    ''' <summary>
    ''' The upper bound is 10, but New fills only 0 to 9 and every loop stops at 9; each object
    ''' holds one byte of the record being packed or unpacked.
    ''' </summary>
    Private bit(10) As Class_BitTypeInteger

    ''' <summary>
    ''' Hex adds no leading zero, so each byte gives one or two characters and the result runs from
    ''' 10 to 20 characters; bytes 10 and 11 give "AB", the same text as a single byte 171.
    ''' </summary>
    Public Function getDataBuffer() As String
        Dim x As Integer
        Dim result As String = ""

        For x = 1 To databuffersize
            result = result & Hex(databuffer(x - 1))
        Next

        Return result
    End Function

    Public Sub New()

        bit(0) = New Class_BitTypeInteger()
        bit(1) = New Class_BitTypeInteger()
        bit(2) = New Class_BitTypeInteger()
        bit(3) = New Class_BitTypeInteger()
        bit(4) = New Class_BitTypeInteger()
        bit(5) = New Class_BitTypeInteger()
        bit(6) = New Class_BitTypeInteger()
        bit(7) = New Class_BitTypeInteger()
        bit(8) = New Class_BitTypeInteger()
        bit(9) = New Class_BitTypeInteger()
    End Sub

    Private Function CheckVersion(ByVal input As Byte) As Boolean
        If input = 2 Then Return True
        Return False
    End Function

    ''' <summary>
    ''' Returns False and leaves DataRecord unchanged when the file is missing or has the wrong
    ''' version, when the date falls in the header, or when the read comes up short.
    ''' </summary>
    Public Function ReadRecord(ByVal Ref_Date As DateTime, ByRef DataRecord As DataRecord) As Boolean
        Dim datafilenamepath As String = ""
        datafilenamepath = PC_Binary10kData_File_Path

        ' isExists also opens the file and checks its version byte, showing its own message box
        ' when either check fails.
        If Not isExists(datafilenamepath) Then
            MsgBox("Calendar Binary File Missing!", MsgBoxStyle.Critical, "Critical Error")
            Return False
        End If
        ' Dates before the first record fall in the header, which holds no records.
        If RecordSlot(Ref_Date) < Fileheader_size Then Return False


        Dim mFileStream1 As System.IO.FileStream = New System.IO.FileStream(datafilenamepath, IO.FileMode.Open, IO.FileAccess.Read, IO.FileShare.Read)
        mFileStream1.Seek(0, IO.SeekOrigin.Begin)
        ' Only the version byte is read here; the record read that follows overwrites
        ' databuffer(0).
        mFileStream1.Read(databuffer, 0, 1)

        If (CheckVersion(databuffer(0))) Then
            ' The result counts records, not bytes. For example, 1912-02-20 at any time is 1 day
            ' past the first record's date, so the record starts at byte (1 + 200) * 10 = 2010.
            mFileStream1.Seek(RecordSlot(Ref_Date) * databuffersize, IO.SeekOrigin.Begin)
            Dim BytesRead As Integer = mFileStream1.Read(databuffer, 0, databuffersize)
            mFileStream1.Close()
            ' Lets the Windows Forms message loop process pending events before the decode.
            System.Windows.Forms.Application.DoEvents()
            ' A date past the last record reads short and has no record.
            If BytesRead < databuffersize Then Return False
        Else
            mFileStream1.Close()
            MsgBox("Data file version mismatched, inaccurate reading may occur. Process terminated")
            Return False
        End If

        ' databuffer itself is passed, so the decode works on the bytes just read.
        DataRecord = data_decode(databuffer)
        Return True

    End Function

    ''' <summary>
    ''' Creates the file if needed, then writes the encoded record at Ref_Date's slot and replaces
    ''' any record already there.
    ''' </summary>
    Public Sub WriteRecord(ByVal Binaryoutputfile_FullPath As String, ByVal Ref_Date As DateTime, ByVal Record As DataRecord)

        If Not System.IO.File.Exists(Binaryoutputfile_FullPath) Then
            Dim mFileStream1 As System.IO.FileStream = New System.IO.FileStream(Binaryoutputfile_FullPath, IO.FileMode.CreateNew, IO.FileAccess.ReadWrite, IO.FileShare.Read)
            mFileStream1.Close()
        End If

        ' Must run before the write because it fills the shared databuffer, and before the file is
        ' opened so that a record it cannot encode leaves no stream open.
        data_encode(Record)

        Dim mFileStream As System.IO.FileStream = New System.IO.FileStream(Binaryoutputfile_FullPath, IO.FileMode.Open, IO.FileAccess.ReadWrite, IO.FileShare.Read)

        ' Seeking past the end and then writing extends the file, so slots can be written in any
        ' order.
        mFileStream.Seek(RecordSlot(Ref_Date) * databuffersize, IO.SeekOrigin.Begin)
        mFileStream.Write(databuffer, 0, databuffersize)
        mFileStream.Close()

        System.Windows.Forms.Application.DoEvents()
    End Sub

    ''' <summary>
    ''' Expects databuffer itself as the argument: the mask comes from the argument's last byte,
    ''' while the unmasking and every field read use databuffer.
    ''' </summary>
    Public Function data_decode(ByVal databyte() As Byte) As DataRecord

        Dim temprecord As DataRecord
        Dim usemask As Integer
        Dim tempstr1 As String
        Dim tempstr2 As String
        Dim tempstr3 As String
        Dim tempval2 As Double
        Dim x As Integer
        Dim tempclass As Class_BitTypeInteger

        temprecord = New DataRecord()
        tempclass = New Class_BitTypeInteger()

        usemask = databyte(databuffersize - 1)
        ' Only bytes 0 to 8 are masked. Byte 9 is the mask itself and stays as stored. The XOR
        ' changes databuffer in place.
        For x = 0 To databuffersize - 2
            databuffer(x) = CByte(databuffer(x) Xor usemask)
        Next

        For x = 0 To 9
            bit(x).Value = 0
            bit(x).Value = databuffer(x)
        Next

        ' Each pair shares one byte, with the S value in the upper nibble and the B value in the
        ' lower one; byte 90 (0x5A) gives dayS 5 and dayB 10.
        temprecord.dayS = bit(0).getUpper74value
        temprecord.dayB = bit(0).getLower30value
        temprecord.monthS = bit(1).getUpper74value
        temprecord.monthB = bit(1).getLower30value
        temprecord.yearS = bit(2).getUpper74value
        temprecord.yearB = bit(2).getLower30value

        'Deites and Clashanimal
        temprecord.Diety12 = bit(3).getUpper74value
        temprecord.Clashanimal = bit(3).getLower30value
        ' A stored value from 13 to 15 is read as 1 to 3.
        If temprecord.Clashanimal > 12 Then temprecord.Clashanimal = temprecord.Clashanimal - 12

        'unused bit(8)
        'Year 1900
        If bit(4).isBitSet(7) = False Then
            tempval2 = 1900
        Else
            tempval2 = 2000
        End If
        ' Bit 7 picks the century and bits 0 to 6 hold the two-digit year; 151 has bit 7 set, and
        ' clearing it leaves 23, so the year is 2023.
        bit(4).ClrBit(7)
        tempval2 += bit(4).Value
        tempstr3 = Str(tempval2)

        'Lunar Month
        tempstr2 = Str(bit(5).getUpper74value())

        'Lunar Day
        tempclass = bit(6)
        ' tempclass refers to the same object as bit(6), so these clears change bit(6) too;
        ' keeping bits 0 to 4 allows day values from 0 to 31.
        tempclass.ClrBit(7)
        tempclass.ClrBit(6)
        tempclass.ClrBit(5)
        tempstr1 = Str(tempclass.Value)
        ' Str gives positive numbers a leading space, which Trim removes, so month 3, day 15 and
        ' year 2023 yield "3/15/2023".
        temprecord.Lunardate = Trim(tempstr2) & "/" & Trim(tempstr1) & "/" & Trim(tempstr3)

        'flags on-off
        temprecord.LunarDblMonthFlag = bit(5).isBitSet(1)
        ' bit(5) holds the month, read above, in bits 4 to 7 and these flags in bits 1 to 3; bit 0
        ' carries nothing.
        temprecord.SeasonMidFlag = bit(5).isBitSet(2)
        temprecord.SeasonFullFlag = bit(5).isBitSet(3)

        Return temprecord

    End Function

    ''' <summary>
    ''' Packs temprecord into bit and then into databuffer, which WriteRecord writes right
    ''' afterwards; the year of Lunardate is read as two pairs of digits.
    ''' </summary>
    Public Sub data_encode(ByVal temprecord As DataRecord)

        Dim tempstring As String
        Dim tempstring2 As String
        Dim countI As Integer
        Dim tempval As Integer
        Dim recordI As Integer
        Dim maxI As Integer

        ' reset the first 10 byte only -------------------------------
        For maxI = 0 To databuffersize - 1
            databuffer(maxI) = 0
            bit(maxI).Value = 0
        Next

        'DAY
        bit(0).Value = temprecord.dayS
        ' Shifting puts the S value in bits 4 to 7, and the B value is added into bits 0 to 3;
        ' each field fits only from 0 to 15, so dayS 5 and dayB 10 give 90.
        bit(0).ShiftLeft(4)
        bit(0).Add(temprecord.dayB)
        'MONTH
        bit(1).Value = temprecord.monthS
        bit(1).ShiftLeft(4)
        bit(1).Add(temprecord.monthB)
        'YEAR
        bit(2).Value = temprecord.yearS
        bit(2).ShiftLeft(4)
        bit(2).Add(temprecord.yearB)

        'DEITES
        If temprecord.Clashanimal > 12 Then temprecord.Clashanimal = temprecord.Clashanimal - 12
        ' temprecord is a ByVal copy of the structure, so this reduction does not reach the
        ' caller, and it mirrors the decode's rule for 13 to 15.
        bit(3).Value = temprecord.Diety12
        bit(3).ShiftLeft(4)
        bit(3).Add(temprecord.Clashanimal)

        'Lunar Year
        tempstring2 = getDateComponentStr(temprecord.Lunardate, eDateComponent.eYear)
        ' Characters 3 and 4 of the year, such as 23 from 2023, fill bits 0 to 6.
        countI = CInt(Mid(tempstring2, 3, 2))
        bit(4).Value = Val(countI)
        'Year 1900
        tempstring2 = getDateComponentStr(temprecord.Lunardate, eDateComponent.eYear)
        countI = CInt(Val(Mid(tempstring2, 1, 2)))
        ' Only a century of 19 clears bit 7, and any other century sets it and decodes as
        ' 2000-something; 2023 gives 128 + 23 = 151.
        If countI = 19 Then
            bit(4).ClrBit(7)
        Else
            bit(4).SetBit(7)
        End If

        'Lunar Month
        tempstring = getDateComponentStr(temprecord.Lunardate, eDateComponent.eMonth)
        ' The shift puts the month in bits 4 to 7 and leaves bits 0 to 3 free for the flags; bits
        ' 2 and 3 need only setting because the reset above already cleared them.
        bit(5).Value = Val(tempstring)
        bit(5).ShiftLeft(4)
        If temprecord.LunarDblMonthFlag Then
            bit(5).SetBit(1)
        Else
            bit(5).ClrBit(1)
        End If
        If temprecord.SeasonFullFlag Then
            bit(5).SetBit(3)
        End If
        If temprecord.SeasonMidFlag Then
            bit(5).SetBit(2)
        End If

        'Lunar Day
        bit(6).Value = Val(getDateComponentStr(temprecord.Lunardate, eDateComponent.eDay))

        'use Version 2---------------------------------------
        tempval = RandomNumber(0, 9)
        ' The mask is 0 to 9 and is stored unmasked in byte 9 for data_decode; a mask of 0 leaves
        ' every byte unchanged.
        bit(9).Value = tempval


        'create output file -----------------------------------
        For recordI = 0 To databuffersize - 1
            ' bit(7) and bit(8) are still 0 here, so after masking those two bytes hold the mask
            ' value.
            databuffer(recordI) = CByte(bit(recordI).Value)
        Next

        For recordI = 0 To databuffersize - 2
            databuffer(recordI) = CByte(databuffer(recordI) Xor tempval)
        Next

    End Sub

    ''' <summary>
    ''' Returns the whole days since 1912-02-19 plus 200, so 1912-02-19 itself is slot 200 (byte
    ''' 2000) and 1912-02-18 is slot 199.
    ''' </summary>
    Private Function RecordSlot(ByVal Date1 As DateTime) As Double
        Dim Date2 As New DateTime(1912, 2, 19)
        Dim span As TimeSpan = Date1.Date.Subtract(Date2)

        ' Whole days from the first record's date, so the time of day does not shift the slot.
        ' Dates before it give slots below the header size, one slot each.
        RecordSlot = span.Days
        RecordSlot += Fileheader_size
    End Function

    ''' <summary>
    ''' The argument is replaced by PC_Binary10kData_File_Path before use, so every call checks that
    ''' same file, and byte 0 is read into the shared databuffer.
    ''' </summary>
    Public Function isExists(ByVal Binaryoutputfile_FullPath As String) As Boolean

        Binaryoutputfile_FullPath = PC_Binary10kData_File_Path
        If Not System.IO.File.Exists(Binaryoutputfile_FullPath) Then
            MsgBox("Binary data file missing!", MsgBoxStyle.Critical, "Critical Error")
            Return False
        End If

        Dim mFileStream1 As System.IO.FileStream = New System.IO.FileStream(Binaryoutputfile_FullPath, IO.FileMode.Open, IO.FileAccess.Read, IO.FileShare.Read)
        mFileStream1.Seek(0, IO.SeekOrigin.Begin)
        mFileStream1.Read(databuffer, 0, 1)
        mFileStream1.Close()

        If Not CheckVersion(databuffer(0)) Then
            MsgBox("Data file version mismatched, inaccurate reading may occur. Process terminated")
            Return False
        End If
        Return True
    End Function

    ''' <summary>
    ''' The upper bound of Random.Next is exclusive, hence high + 1. The Static Random is created
    ''' once and reused across calls instead of being reseeded.
    ''' </summary>
    Public Function RandomNumber(ByVal low As Integer, ByVal high As Integer) As Integer
        Static objRandom As New Random()
        RandomNumber = objRandom.Next(low, high + 1)
    End Function


End Class
