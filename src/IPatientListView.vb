' Row-indexed contract for a patient list. The caller reads filter values (Ymd, PgName,
' ClinicDistrict and Jinchal) and gets JdIbRecord entries from GetDispChartInfoList. It then fills
' each row by index through the DisplayChartInfo methods and DisplayTabletPatientKind.
' SetSpreadSuspendLayout takes a Boolean so layout suspension can be switched on and off around a
' batch of row updates.
Imports cspCalculateStructure.clsCalculateStructure
Public Interface IPatientListView
    ReadOnly Property Ymd As String
    ReadOnly Property PgName As String
    ReadOnly Property ClinicDistrict As String
    ReadOnly Property Jinchal As String

    ''' <summary>
    ''' Its only input is dispAll. It returns JdIbRecord items, the same type DisplayChartInfoPState
    ''' takes for one row.
    ''' </summary>
    Function GetDispChartInfoList(ByVal dispAll As Boolean) As List(Of JdIbRecord)
    Sub SetSpreadSuspendLayout(ByVal bool As Boolean)

    ''' <summary>
    ''' Every displayed value is computed by the caller and passed in, including two separate dates,
    ''' the day counts writeDay and prev6MonthDays, the color and the tooltip text.
    ''' </summary>
    Sub DisplayChartInfoFixedForm(ByVal row As Integer, ByVal ffGubun As String, ByVal grade As String, ByVal foreColor As Color, ByVal dte As Date, ByVal writeDate As Date, ByVal writeDay As Integer, ByVal prev6MonthDays As Integer, ByVal toolTip As String)
    Sub DisplayChartInfoOdr(ByVal row As Integer, ByVal prnChecked As Boolean, ByVal insulinChecked As Boolean)

    Sub DisplayChartInfoSjc(ByVal row As Integer, ByVal jc As String)
    Sub DisplayChartInfoSjc4(ByVal row As Integer, ByVal jc As String)
    ''' <summary>
    ''' dcExist is False when the caller omits it.
    ''' </summary>
    Sub DisplayChartInfoAddOrder(ByVal row As Integer, ByVal color As Color, Optional dcExist As Boolean = False)
    Sub DisplayChartInfoPState(ByVal row As Integer, ByVal jdR As JdIbRecord)
    Sub DisplayChartInfoLoaded(ByVal row As Integer)
    ''' <summary>
    ''' The Hanbang and Yangbang variants share one signature, a row index plus a list of jyRecord.
    ''' </summary>
    Sub DisplayChartInfoHanbang(ByVal row As Integer, ByVal jys As List(Of jyRecord))
    Sub DisplayChartInfoYangbang(ByVal row As Integer, ByVal jys As List(Of jyRecord))
    Sub DisplayChartInfoBohun(ByVal row As Integer, ByVal bohun As String)
    Sub DisplayTabletPatientKind(ByVal row As Integer, ByVal isFirstChartExists As Boolean, ByVal isProgressExists As Boolean)

    ReadOnly Property IsNewByEntry As Boolean
    ReadOnly Property IsSearched As Boolean
    ReadOnly Property ActiveSheetName As String

End Interface
