''' <summary>
''' Keeps a growable two-dimensional store of Object values addressed as (column, row) from 1, with
''' a count of appended items per column. The one-index default property appends to a column and
''' reads back its last appended item. The two-index form reads or writes any cell directly and
''' leaves the counts alone. GetArrayCount, DeleteArrayItem and RemoveDuplicateItems all work from
''' those counts. List_Class adds value and Item as read-only aliases of the two-index getter.
''' </summary>
Public Class List_Class
    Inherits Class_Basic_List
    Public Sub New()
    End Sub

    ''' <summary>
    ''' Other names of the default ArrayItem(column, row).
    ''' </summary>
    Public ReadOnly Property value(ByVal ListColumn As Double, ByVal ListIndex As Double) As Object
        Get
            Return ArrayItem(ListColumn, ListIndex)
        End Get
    End Property

    Public ReadOnly Property Item(ByVal ListColumn As Double, ByVal ListIndex As Double) As Object
        Get
            Return ArrayItem(ListColumn, ListIndex)
        End Get
    End Property
End Class

Public Class Class_Basic_List
    ''' <summary>
    ''' Index 0 in both dimensions is allocated but unused.
    ''' </summary>
    Private mListArray(,) As Object
    Private mListCount() As Double
    ''' <summary>
    ''' The highest allocated column and row; the row bound is shared by every column.
    ''' </summary>
    Private mCurColumn As Double
    Private mCurRow As Double
    Private mClearStr As String

    Public Sub New()
        Re_Initialize()
    End Sub
    ''' <summary>
    ''' Returns the column bound, not a row count.
    ''' </summary>
    Public Function GetMaxCount() As Double
        GetMaxCount = mCurColumn
    End Function
    ''' <summary>
    ''' Leaves one empty column and row with count 0, and also resets the blank string from
    ''' SetBlankStr.
    ''' </summary>
    Public Sub Re_Initialize()
        mCurRow = 1.0
        mCurColumn = 1.0
        mClearStr = ""
        Erase mListArray
        Erase mListCount
        ReDim mListArray(1, 1)
        ReDim mListCount(1)
    End Sub
    Public Sub SetBlankStr(ByVal blankstr As String)
        mClearStr = blankstr
    End Sub
    ''' <summary>
    ''' The getter returns the column's last appended item, which is row 0 before any append. The
    ''' setter writes at count + 1, growing columns first and then rows.
    ''' </summary>
    Default Public Property ArrayItem(ListColumn As Double) As Object 'GetItem
        Get
            If ListColumn <= mCurColumn Then
                ArrayItem = mListArray(ListColumn, mListCount(ListColumn))
            Else
                ArrayItem = -1
            End If
        End Get
        Set(value As Object)
            If ListColumn > mCurColumn Then
                ' ReDim Preserve can only change the last dimension, so new columns go through
                ' ResizeArrayColumn's copy. mCurColumn is updated afterwards because the copy
                ' loops read the old bound.
                ResizeArrayColumn(ListColumn)
                mCurColumn = ListColumn
            End If
            mListCount(ListColumn) += 1
            If mListCount(ListColumn) > mCurRow Then
                ReDim Preserve mListArray(mCurColumn, mListCount(ListColumn))
                mCurRow = mListCount(ListColumn)
            End If
            mListArray(ListColumn, mListCount(ListColumn)) = value
        End Set
    End Property
    Default Public Property ArrayItem(ListColumn As Double, ListIndex As Double) As Object 'GetItem
        Get
            ' Indices beyond the allocated bounds read as -1 instead of throwing.
            If ListColumn <= mCurColumn And ListIndex <= mCurRow Then
                ArrayItem = mListArray(ListColumn, ListIndex)
            Else
                ArrayItem = -1
            End If
        End Get
        Set(value As Object)
            If ListColumn > mCurColumn Then
                ResizeArrayColumn(ListColumn)
                mCurColumn = ListColumn
            End If
            If ListIndex > mCurRow Then
                ReDim Preserve mListArray(mCurColumn, ListIndex)
                mCurRow = ListIndex
            End If
            ' Counts are not advanced, so cells written here are invisible to GetArrayCount and
            ' the deletion code.
            mListArray(ListColumn, ListIndex) = value
        End Set
    End Property
    Private Sub ResizeArrayColumn(ByVal newColumnSize As Double)
        Dim NewArray(,) As Object
        ' Sized for the new column bound at the current row bound; cells and counts are copied
        ' over.
        ReDim NewArray(newColumnSize, mCurRow)
        Dim NewCount() As Double
        Dim c, r As Double
        ReDim NewCount(newColumnSize)
        For c = 1.0 To mCurColumn
            For r = 1.0 To mCurRow
                NewArray(c, r) = mListArray(c, r)
            Next r
        Next c
        For c = 1.0 To mCurColumn
            NewCount(c) = mListCount(c)
        Next c
        Erase mListArray
        Erase mListCount
        mListArray = NewArray
        mListCount = NewCount
    End Sub
    Public Function GetArrayCount(ByVal ListColumn As Double) As Double
        If ListColumn <= mCurColumn Then
            GetArrayCount = mListCount(ListColumn)
        Else
            GetArrayCount = 0
        End If
    End Function
    Public Sub DeleteArrayItem(ByVal ListColumn As Double, ByVal ListRow As Double)
        Dim Row As Double
        ' Column or row 0, and positions past the allocated bounds, are ignored.
        If ListColumn = 0 Or ListRow = 0 Then Exit Sub
        If ListColumn > mCurColumn Or ListRow > mCurRow Then Exit Sub
        ' Removing the only item of the only column resets the whole list.
        If GetArrayCount(ListColumn) = 1 And mCurColumn = 1 Then
            Re_Initialize()
            Exit Sub
        End If
        ' Deleting the last counted item only blanks it. Otherwise the later rows shift up, the
        ' old last row gets mClearStr, and the count drops. With count 4, deleting row 2 moves
        ' rows 3 and 4 up and leaves count 3.
        If GetArrayCount(ListColumn) = ListRow Then
            mListCount(ListColumn) -= 1
            mListArray(ListColumn, ListRow) = mClearStr
            Exit Sub
        End If
        If GetArrayCount(ListColumn) > 1 Then
            If ListRow > GetArrayCount(ListColumn) Then
                Exit Sub
            Else
                For Row = ListRow + 1.0 To Me.GetArrayCount(ListColumn)
                    mListArray(ListColumn, Row - 1.0) = mListArray(ListColumn, Row)
                Next Row
                mListArray(ListColumn, GetArrayCount(ListColumn)) = mClearStr
                mListCount(ListColumn) -= 1
            End If
        End If
    End Sub
    Public Sub RemoveDuplicateItems()
        Dim col, i, j As Double
        Dim CurrentItem As Object
        For col = 1.0 To mCurColumn
            For i = 1.0 To GetArrayCount(col)
                ' The loop ends are read once, so rows that deletions blanked are left out here.
                If i > GetArrayCount(col) Then Exit For
                If Me.GetArrayCount(col) > 0 Then
                    CurrentItem = Me(col, i)
                End If
                For j = i + 1.0 To GetArrayCount(col)
                    If j > GetArrayCount(col) Then Exit For
                    ' Matches compare string forms with StrComp. After a deletion, j is reset so
                    ' the scan resumes at i + 1 over the shifted rows. For a, b, a, a, both later
                    ' a's are removed, leaving a, b.
                    If (StrComp(Convert.ToString(CurrentItem), Me(col, j).ToString) = 0) Then
                        Me.DeleteArrayItem(col, j)
                        j = i
                    End If
                Next j
            Next i
        Next col
    End Sub
End Class
