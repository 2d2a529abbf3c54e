Partial Public Class Class_FrameFinder
#Region "Private Instance Variables - Instance Of Other Class"
    ''' <summary>
    ''' Set to 2 by the constructor after the reset call; Re_initialized_FrameFinderModule never
    ''' changes it.
    ''' </summary>
    Private mMaxYeartoProcess As Int32  'Max Year Cycle to expand

    'Contains temporary Person Elements that passes the Chart Day and Chart Month Test
    Dim UsablePersonElement As New List_Class
    Dim UsablePersonLPElement As New List_Class

    'contains original Person Element, to be restored later when done
    'when UsablePersonElement will be trash
    Dim HiddenElementList As New List_Class

    Dim mModule As New Class_Marriage_DateCheck 'instance of marraige module
    Dim ListofGoodFrameDays As New List_Class
    Dim AnalysisOutputStr As String

    'contains all the usable dates that is generated when running the
    'the Compute_Nonclashdates
    Dim ListofDatesToCheck As New List_Class

    'Used to store all the usable dates that the user will selected to check
    'from the ListofDatesToCheck, 
    Dim Listof3DDates As New List_Class
    Dim DateEngine As New Engine
    Dim UsableDayElement As New List_Class
    Dim UsableDates As New List_Class

    Dim FrameOption(5) As Boolean
    Dim mvarElementClass As New Class_Basic_Element
    Dim CombClass As New Class_Combination
    Dim FrametoCheck As Class_Enum.eElementNatureType
#End Region

    Public Sub New()
        Call Re_initialized_FrameFinderModule()
        mMaxYeartoProcess = 2
    End Sub

#Region "Main Computation functions"
    ''' <summary>
    ''' Clears only the output text, the frame type and the three Usable lists. HiddenElementList,
    ''' ListofDatesToCheck and Listof3DDates keep their contents across this call.
    ''' </summary>
    Public Sub Re_initialized_FrameFinderModule()
        FrametoCheck = Class_Enum.eElementNatureType.NoElement
        AnalysisOutputStr = ""
        UsablePersonElement.Re_Initialize()
        UsablePersonLPElement.Re_Initialize()
        UsableDates.Re_Initialize()
    End Sub

    ''' <summary>
    ''' The chosen frame type stays in force until the next Re_initialized_FrameFinderModule call
    ''' sets it back to NoElement.
    ''' </summary>
    Public Sub SetFrameOptionEnabled(ByVal FrameType As Class_Enum.eElementNatureType)
        FrametoCheck = FrameType
    End Sub

    Public Sub SetGodOptionEnabled(ByVal PersonEngine As Engine, ByVal eGodstoCheck As Class_Enum.e10GodsProperty)

    End Sub

    Public Function GetAnalysisResults() As String
        GetAnalysisResults = AnalysisOutputStr
    End Function

    ''' <summary>
    ''' Listof3DDates holds two rows per entry: row Dindex*2-1 holds the dates and row Dindex*2
    ''' holds their frame types. For Dindex = 3 that means rows 5 and 6.
    ''' </summary>
    Public Function GetDayCount(ByVal Dindex As Double) As Double
        GetDayCount = Listof3DDates.GetArrayCount(Dindex * 2 - 1) 'to get the DOB first or all the restof them
    End Function

    Public Function GetDateString(ByVal Dindex As Double, ByVal InputDateIndex As Double) As String
        GetDateString = Listof3DDates(Dindex * 2 - 1, InputDateIndex).ToString
    End Function

    ''' <summary>
    ''' Reads the even row of the pair, so InputDateIndex should stay within GetDayCount for the
    ''' same Dindex.
    ''' </summary>
    Public Function GetDateFrameType(ByVal Dindex As Double, ByVal InputDateIndex As Double) As String
        GetDateFrameType = Listof3DDates(Dindex * 2, InputDateIndex)
    End Function

    Public Sub Compute(ByVal EngineUsed As Engine)
        AnalysisOutputStr += vbCrLf
        ' The report text restarts from this header on every Compute, so output from an earlier
        ' call is dropped.
        AnalysisOutputStr = "-----=== Frame Finder Module ===-----"
        AnalysisOutputStr += vbCrLf

        'This is important to eliminate bias of calculation. Since the Computefullmonths cannot draw
        'the number for the data.

        'Copy the original list in LIST_Class to HiddenElementList
        Call QualityPersonData(EngineUsed)
        Call Resolve_NonclashDates(EngineUsed)
        Call Compute_NonclashDates(EngineUsed)
    End Sub
#End Region
End Class
