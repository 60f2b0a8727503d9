' Builds one MySQL query that joins jr rows to their jy rows for a single chart and date range,
' with optional jyreduce and ys rows, and maps each result row into a JoindBsModel. It then groups
' and orders those models into NewBsData for display. Callers run AddModelList one or more times,
' since its results accumulate, then SetGrouping, then SetSort; Datas stays Nothing until
' SetGrouping runs. ChartFinder loads one month's jr records once, when it is built, and answers
' whether a chart number already exists for a given yuhyung, optionally also matching jinchal.
Imports cspCalculateStructure
Imports cspModCommon
Imports cspModels
Imports MySql.Data.MySqlClient

''' <summary>
'''  신규 보류리스트
''' </summary>
Friend Class NewBsService
  ''' <summary>
  ''' Holds rows from every AddModelList call; nothing in this class clears it, so calling
  ''' AddModelList again appends rather than replaces.
  ''' </summary>
  Private ReadOnly _modelList As New List(Of JoindBsModel)
  ''' <summary>
  ''' Nothing until SetGrouping runs, so SetSort called first would throw. It is a deferred LINQ
  ''' query, re-run on each enumeration.
  ''' </summary>
  Private _results As IEnumerable(Of NewBsData)

  ''' <summary>
  ''' Turns Nothing into an empty string and escapes everything else, so the value can sit inside a
  ''' single-quoted SQL literal.
  ''' </summary>
  Private Shared Function SqlText(value As String) As String
    Return If(value Is Nothing, "", MySqlHelper.EscapeString(value))
  End Function

  ''' <summary> Repsository Join Database </summary>
  Friend Sub AddModelList(
                         isHanbang As Boolean,
                         dbName As String, jrTbl As String, jyTbl As String, ysTbl As String, saup As String,
                         isTewonyak As Boolean, isActing As Boolean, jrR As clsCalculateStructure.jrRecord,
                         symd As String, eymd As String, eDt As DateTime, inOrderDay As Boolean,
                         isPickupTabSelected As Boolean,
                         isPOkChecked As Boolean, isPNoChecked As Boolean)
    ' The outer SELECTs read from base_data, so every column named here must also appear in the
    ' CTE; the isHanbang extras are appended in both places.
    Dim columnList As String = " jr_auto, jr_ymd, jr_etc3, jr_etc4, jr_gyobu, jr_yuhyung, jr_jinchal, jr_pulv, jr_suname, 
          jy_auto, jy_jrauto, jy_ymd, jy_chart, jy_yuhyung, jy_jinchal, jy_dup, jy_yscode, jy_myung,
          jy_gu, jy_wecode, jy_ilto, jy_haesu, jy_chongto, jy_htoyak, jy_etc25, jy_yongbup, jy_chamgo,
          jy_extendcode, jy_danga, jy_hcode, jy_mcode, jy_jgubun, 
          CASE WHEN jy_bs = '' THEN '0' ELSE jy_bs END AS jy_bs,
          jy_orderday, jy_orderchongto, jy_ordernumber, jy_simya, jy_gschk, jy_etc2, jy_etc4, jy_gyobu, jy_username,
          jy_dc, jy_dcdate, jy_bilto, jy_changeorder, jy_etc1, jy_etc11,
          CASE WHEN jy_etc15 = '' THEN '0' ELSE jy_etc15 END AS jy_etc15,
          jy_etc18, jy_notpulv, jy_tewonyak, jy_etc22, jy_etc24, ys_etc2 "
    If isHanbang Then columnList &= ", jy_basis, jy_secode, jy_chim, jy_hyul1, jy_hyul2, jy_hyul3"
    ' The CASE expressions turn an empty jy_bs or jy_etc15 into '0' in the output.
    Dim strSQL As String = "WITH base_data AS (
          SELECT jr.jr_auto, jr.jr_ymd, jr.jr_etc3, jr.jr_etc4, jr.jr_gyobu, jr.jr_yuhyung, jr.jr_jinchal, jr.jr_pulv, jr.jr_suname, 
          jy.jy_auto, jy.jy_jrauto, jy.jy_ymd, jy.jy_chart, jy.jy_yuhyung, jy.jy_jinchal, jy.jy_dup, jy.jy_yscode, jy.jy_myung,
          jy.jy_gu, jy.jy_wecode, jy.jy_ilto, jy.jy_haesu, jy.jy_chongto, jy.jy_htoyak, jy.jy_etc25, jy.jy_yongbup, jy.jy_chamgo,
          jy.jy_extendcode, jy.jy_danga, jy.jy_hcode, jy.jy_mcode, jy.jy_jgubun, 
          CASE WHEN jy.jy_bs = '' THEN '0' ELSE jy.jy_bs END AS jy_bs,
          jy.jy_orderday, jy.jy_orderchongto, jy.jy_ordernumber, jy.jy_simya, jy.jy_gschk, jy.jy_etc2, jy.jy_etc4, jy.jy_gyobu, jy.jy_username,
          jy.jy_dc, jy.jy_dcdate, jy.jy_bilto, jy.jy_changeorder, jy.jy_etc1, jy_etc11,
          CASE WHEN jy.jy_etc15 = '' THEN '0' ELSE jy.jy_etc15 END AS jy_etc15,
          jy.jy_etc18, jy.jy_notpulv, jy.jy_tewonyak, jy.jy_etc22, jy.jy_etc24, ys_etc2, 
          j.jyr_auto, j.jyr_ilto, j.jyr_haesu, j.jyr_oilto, j.jyr_ohaesu "
    If isHanbang Then strSQL &= ", jy_basis, jy_secode, jy_chim, jy_hyul1, jy_hyul2, jy_hyul3 "
    ' The inner join needs all seven key columns to match. The LEFT JOINs keep jy rows with no
    ' jyreduce or ys match and leave those columns NULL. The lower bound uses symd and the upper
    ' bound uses eDt as yyyyMMdd; these string comparisons work because that format sorts in date
    ' order.
    strSQL &= $" FROM {jrTbl} jr
          INNER JOIN {jyTbl} jy
          ON jr.jr_saup = jy.jy_saup AND jr.jr_weibgu = jy.jy_weibgu AND jr.jr_chart = jy.jy_chart 
          AND jr.jr_yuhyung = jy.jy_yuhyung AND jr.jr_jinchal = jy.jy_jinchal AND jr.jr_ymd = jy.jy_ymd 
          AND jr.jr_auto = jy.jy_jrauto
          LEFT JOIN jyreduce j 
          ON jr.jr_auto = jyr_jrauto AND jy.jy_auto = jyr_jyauto 
          LEFT JOIN {ysTbl}
          ON jy.jy_yscode = ys_code
          WHERE jr.jr_saup = '{SqlText(saup)}'
          AND jr.jr_weibgu = '{SqlText(jrR.Weibgu)}'
          AND jr.jr_chart = '{SqlText(jrR.Chart)}'
          AND jr.jr_ymd >= '{SqlText(symd)}'
          AND jr.jr_ymd <= '{eDt:yyyyMMdd}' 
          AND jy.jy_gu <> 'M' "
    If isActing AndAlso isTewonyak = False Then strSQL &= $"
        AND jy.jy_tewonyak <> '1' "
    ' Adds an order-day range from symd to eymd on top of the jr_ymd range.
    If inOrderDay Then strSQL &= $" 
        AND jy.jy_orderday >= '{SqlText(symd)}'
        AND jy.jy_orderday <= '{SqlText(eymd)}' "
    If isActing Then
      Dim strPID As String = ""
      ' When strPID comes back non-empty, it is added verbatim in parentheses as one more AND
      ' condition.
      ActingRecordChecker.GetList_ActingSetting(isHanbang, strPID)
      '' 펙 조건이 추가된다.
      If strPID <> "" Then
        strSQL &= $"
        AND ({strPID}) "
      End If
      ' In acting mode only rows with jy_bs '1' are kept. IFNULL lets rows with no matching ys row
      ' pass the ys_notacting test.
      strSQL &= "
        AND jy.jy_bs = '1' 
        AND IFNULL(ys_notacting, '') <> '1'"
      ' Unless this setting is on, rows with no matching ys_code are dropped.
      If Not BaseListR.병동.지시오더액팅 Then strSQL &= " 
        AND IFNULL(ys_code, '') <> '' "
      If Not isHanbang Then strSQL &= $"
        AND NOT(jy.jy_hcode IN ('03', '04') AND jy.jy_wecode = '')"

    End If
    ' "보류해제" 체크가 표출되면
    Select Case True
      ' Select Case True takes the first true case, so if both boxes are checked only isPOkChecked
      ' applies; if neither is checked, no filter is added. Acting mode filters on jy_bilto,
      ' otherwise on jy_bs.
      Case isPOkChecked = True
        If isActing Then
          strSQL &= $"
        AND jy.jy_bilto IN ('1', '2') "
        Else
          strSQL &= $"
        AND jy.jy_bs IN ('1', '2')"
        End If
      ' Value '2' passes both the acting "ok" and "no" filters, so those two row sets overlap.
      Case isPNoChecked = True
        If isActing Then
          strSQL &= $"
        AND jy.jy_bilto IN ('0', '2')"
        Else
          strSQL &= $"
        AND jy.jy_bs NOT IN ('1', '2')"
        End If
    End Select
    ' The pickup tab always hides rows with jy_dc '1'. Otherwise, unless ByEntryAlwaysShowDC is
    ' set, such rows stay only when jy_bs is '1' or '2' or jy_etc21 is '1'.
    If isPickupTabSelected Then
      strSQL &= $"
        AND jy.jy_dc <> '1'"
    ElseIf Not WSREC.ByEntryAlwaysShowDC Then
      strSQL &= $"
        AND (jy.jy_dc <> '1' OR (jy.jy_dc = '1' AND (jy.jy_bs IN ('1', '2') OR jy.jy_etc21 = '1'))) "
    End If
    ' Each base row is emitted once with NULL jyr columns. It is emitted a second time with its
    ' jyr values when any of the four reduce amounts is non-null, so a reduced item yields two
    ' rows.
    strSQL &= $")
    SELECT {columnList}, NULL AS jyr_auto, NULL AS jyr_ilto, NULL AS jyr_haesu, NULL AS jyr_oilto, NULL AS jyr_ohaesu FROM base_data
    UNION ALL
    SELECT {columnList}, jyr_auto, jyr_ilto, jyr_haesu, jyr_oilto, jyr_ohaesu
    FROM base_data
    WHERE jyr_ilto IS NOT NULL OR jyr_haesu IS NOT NULL OR jyr_oilto IS NOT NULL OR jyr_ohaesu IS NOT NULL; "

    ' The mapper gets four objects per row. jy_auto, ys_etc2 and jyr_auto mark where each object's
    ' columns start in select order, so column order must stay aligned with these names. JyReduce
    ' may be Nothing, and later code checks for that.
    _modelList.AddRange(DpQuery(DbConnection, strSQL, Function(jr As Jinryo.Jr, jy As Jinryo.Jy, ys As Cs2002.Ys, jyr As Jinryo.JyReduce) New JoindBsModel With {
                                .TreatmentRecord = jr,
                                .TreatmentItem = jy,
                                .ClaimRecord = ys,
                                .JyReduce = jyr
                                }, Nothing, dbName, "jy_auto, ys_etc2, jyr_auto"))
  End Sub

  Public ReadOnly Property HasData As Boolean
    Get
      Return _modelList.Count > 0
    End Get
  End Property

  Public ReadOnly Property Datas As IEnumerable(Of NewBsData)
    Get
      Return _results
    End Get
  End Property

  Friend Sub SetGrouping()
    ' Rows with equal order number, yscode, amounts, yongbup, dc, bs and jgubun merge into one,
    ' which collapses repeats across days. myung joins the key only when gu is "8" or yscode is
    ' empty. Reduce Auto ("0" if absent) keeps the duplicated UNION rows apart. Example: two days
    ' with Chongto 3 each give one row with Chongto 6 and two sorted "ymd|jrAuto|jyAuto" entries.
    ' Bilto takes the group minimum.
    _results = _modelList _
      .GroupBy(Function(s) $"{s.TreatmentItem.Ordernumber}|{s.TreatmentItem.Yscode}|{s.TreatmentItem.Ilto}|{s.TreatmentItem.Haesu}|{s.TreatmentItem.Chongto}|{s.TreatmentItem.Yongbup}|{s.TreatmentItem.Dc}|{s.TreatmentItem.Bs}|{s.TreatmentItem.Jgubun}|{If(s.TreatmentItem.Gu = "8" OrElse String.IsNullOrEmpty(s.TreatmentItem.Yscode), s.TreatmentItem.Myung, Nothing)}|{If(s.JyReduce IsNot Nothing, s.JyReduce.Auto, "0")}",
               Function(s As JoindBsModel) s,
               Function(Key As String, a As IEnumerable(Of JoindBsModel)) New With {
                 .Key = Key,
                 .Group = a}) _
      .Select(Function(a) New NewBsData With {
        .Item = a.Group.First,
        .Bilto = If(a.Group.Any, a.Group.Min(Function(x) x.TreatmentItem.Bilto), 0),
        .YmdAutoList = String.Join(",", a.Group.Select(Function(x) $"{x.TreatmentRecord.Ymd}|{x.TreatmentRecord.Auto}|{x.TreatmentItem.Auto}").Distinct().OrderBy(Function(x) x)),
        .Chongto = a.Group.Sum(Function(x) x.TreatmentItem.Chongto)
      })
  End Sub

  ''' <summary>1일만 조회하는 경우에는 DUP로 정렬하여 처방순으로 정렬한다.</summary>
  Friend Sub SetSort(isOneDaySearched As Boolean)
    ' Sort by dc, then gu "8" last, then empty yscode last, then tewonyak, jgubun, yuhyung and
    ' jinchal. Reduce Auto comes next, and absent counts as 0, so base rows come before their
    ' reduced twins.
    Dim orderedEnumerable = _results.OrderBy(Function(s) s.Item.TreatmentItem.Dc).
                                     ThenBy(Function(s) If(s.Item.TreatmentItem.Gu = "8", 1, 0)).
                                     ThenBy(Function(s) If(String.IsNullOrEmpty(s.Item.TreatmentItem.Yscode), 1, 0)).
                                     ThenBy(Function(s) s.Item.TreatmentItem.Tewonyak). '특원약 상단고정
                                     ThenBy(Function(s) s.Item.TreatmentItem.Jgubun).
                                     ThenBy(Function(s) s.Item.TreatmentRecord.Yuhyung).
                                     ThenBy(Function(s) s.Item.TreatmentRecord.Jinchal).
                                     ThenBy(Function(s) If(s.Item.JyReduce IsNot Nothing, s.Item.JyReduce.Auto, 0))
    ' Dup is added as a key only for a one-day search, ahead of the hcode/mcode/yscode/orderday
    ' tiebreakers.
    If isOneDaySearched Then
      orderedEnumerable = orderedEnumerable.ThenBy(Function(s) s.Item.TreatmentItem.Dup)
    End If
    _results = orderedEnumerable.ThenBy(Function(s) s.Item.TreatmentItem.Hcode).
                                 ThenBy(Function(s) s.Item.TreatmentItem.Mcode).
                                 ThenBy(Function(s) s.Item.TreatmentItem.Yscode).
                                 ThenBy(Function(s) s.Item.TreatmentItem.Orderday)
  End Sub

End Class
''' <summary>
''' 차트를 찾아서 처리하는 클래스
''' </summary>
Public Class ChartFinder
  Private ReadOnly _jinchal As String
  Private ReadOnly _ymd As String
  ''' <summary>
  ''' Keyed by chart. A missing key yields an empty sequence, so ExistChart returns False instead of
  ''' throwing.
  ''' </summary>
  Private _lookup As ILookup(Of String, clsCalculateStructure.jrRecord)
  ''' <summary>
  ''' Only the three-argument ExistChart increments this, and it is never reset, so checking the
  ''' same chart twice counts it twice.
  ''' </summary>
  Private _existingCount As Integer

  ''' <summary>
  ''' 지정된 진찰 정보를 기반으로 차트 조회를 초기화 합니다.
  ''' </summary>
  ''' <param name="jinchal">진찰료 정보를 나타내는 문자열 값</param>
  Public Sub New(jinchal As String, ymd As String)
    _jinchal = jinchal
    _ymd = ymd
    ' The lookup is filled once here, so records added later are not seen by this instance.
    SetLookup()
  End Sub

  ''' <summary>
  ''' 이미 차트에 존재하는 건수를 반환합니다.
  ''' </summary>
  Public ReadOnly Property ExistingCount As Integer
    Get
      Return _existingCount
    End Get
  End Property

  ''' <summary>
  ''' 유형 정보를 기반으로 차트 코드를 확인합니다.
  ''' 진료내역 중 같은 유형(자보vs일반)에서 같은 차트번호로 접수된 것이 있는지 확인합니다.
  ''' </summary>
  ''' <param name="chart">확인할 차트 번호를 문자열로 지정합니다.</param>
  ''' <param name="yuhyung">유형을 확인할 수 있는 문자열 값.</param>
  Public Function ExistChart(chart As String, yuhyung As String) As Boolean
    ' Matches on chart and yuhyung only; jinchal is ignored here.
    Dim rtn = _lookup(chart).ToList.Exists(Function(x) x.Yuhyung = yuhyung)
    Return rtn
  End Function

  ''' <summary>
  ''' 화면에서 오늘추가 버튼 클릭으로 접수를 추가할 때 차트번호가 이미 존재하는 지 확인 합니다.
  ''' </summary>
  ''' <param name="chart">확인할 차트 번호</param>
  Public Function ExistChart(chart As String, yuhyung As String, jinchal As String) As Boolean
    ' Matches on chart, yuhyung and jinchal, and counts each hit in ExistingCount.
    Dim isExist As Boolean = _lookup(chart).ToList.Exists(Function(x) x.Yuhyung = yuhyung AndAlso x.Jinchal = jinchal)
    If isExist Then _existingCount += 1
    Return isExist
  End Function

  Private Sub SetLookup()
    Dim saup As String = DoctorData.GetSaup(_jinchal, _ymd)
    ' kSetup11 "Y" selects MisDir instead of JinryoDir as the prefix, and saup is appended to form
    ' the database name.
    Dim dbStr As String = If(PatientSetupRecords(saup).kSetup11 = "Y", WSREC.MisDir, WSREC.JinryoDir) & saup
    ' The table name is "jr" plus the first six characters of ymd, so a yyyyMMdd value selects
    ' that month's table.
    Dim tblStr As String = $"jr{Left(_ymd, 6)}"
    Dim jrList = JrRepository.GetModelsByData(dbStr, tblStr, saup, _ymd)
    _lookup = jrList.ToLookup(Function(x) x.Chart)
  End Sub
End Class
