' Builds combo-box cell types for the prescription grid, saves an XML snapshot of one visit's
' records, and maintains the dd table rows for a visit. Each ComboSet function fills a
' GcComboCellController with one column and one item per source entry, then returns its cell type.
' HistoryController takes every visit key in its constructor; Save then gathers three DataTables,
' serializes them with their schema and inserts the result into historydata. DDSave works out its
' flags, dd table name and executor in the constructor. Its public methods store ymd before
' calling the helpers that read it, then delete and rebuild dd rows for the visit.
Imports System.IO
Imports cspModCommon
Imports cspVarSetup
Imports cspCalculateStructure

Partial Public Class frmPrescriptions
    Inherits UserControl
    Implements IByEntrySettingsObserver
    Implements IHCheop

    Partial Private Class ComboSet

        ''' <summary>
        ''' Items are the values of dic처방내역구분, ordered by key so the list order does not depend on
        ''' dictionary order. An empty dictionary returns Nothing instead of a cell type, so callers
        ''' must handle a missing cell type.
        ''' </summary>
        Public Shared Function GetGubunCell() As GrapeCity.Win.Spread.InputMan.CellType.GcComboBoxCellType
            Dim cbxCellCon As clsSpread.GcComboCellController = New clsSpread.GcComboCellController(80, 500, 0, 0)
            Dim gubunList = (From item In BaseListR.진료실.dic처방내역구분.OrderBy(Function(s) s.Key) Select item.Value).ToList()
            If gubunList.Count = 0 Then Return Nothing


            cbxCellCon.ColumnAdd("항목", 80)
            For Each item In gubunList
                cbxCellCon.ItemsAdd(New Object() {item})
            Next
            Return cbxCellCon.gcComboCellType
        End Function

        ''' <summary>
        ''' Builds its item list from GetGupyeoDict, called with the same four visit arguments.
        ''' Unlike the other two builders, it returns a cell type even when the dictionary is empty,
        ''' giving a combo with zero items.
        ''' </summary>
        Public Shared Function GetGupyeoCell(ymd As String, weibgu As String, yuhyung As String, hanbang As Boolean) _
            As GrapeCity.Win.Spread.InputMan.CellType.GcComboBoxCellType

            Dim cbxCellCon As clsSpread.GcComboCellController = New clsSpread.GcComboCellController(150, 600, 0, 0)
            cbxCellCon.ColumnAdd("G", 150)

            Dim dicGupyeo As Dictionary(Of String, String) = frmPrescriptions.GetGupyeoDict(ymd, weibgu, yuhyung,
                                                                                       hanbang)

            For Each item In dicGupyeo
                Dim key = item.Key
                Dim value = item.Value

                ' Only each entry's value becomes an item. String.Format turns a Nothing value
                ' into an empty string rather than failing.
                Dim combo = String.Format("{0}", value)

                cbxCellCon.ItemsAdd(New Object() {combo})
            Next

            Return cbxCellCon.gcComboCellType
        End Function

        ''' <summary>
        ''' Only the Total part of each tuple from BrRepository is shown. An empty tuple list
        ''' returns Nothing, as GetGubunCell does.
        ''' </summary>
        Public Shared Function GetChamgoCell() As GrapeCity.Win.Spread.InputMan.CellType.GcComboBoxCellType
            Dim cbxCellCon As clsSpread.GcComboCellController = New clsSpread.GcComboCellController(200, 500)

            Dim tuples As List(Of (Chamgo As String, Total As String)) = BrRepository.GetTuplesChamgo()

            If tuples.Count = 0 Then Return Nothing

            cbxCellCon.ColumnAdd("참고사항", 200)
            For Each tuple In tuples
                cbxCellCon.ItemsAdd(New Object() {tuple.Total})
            Next

            Return cbxCellCon.gcComboCellType
        End Function
    End Class


    ''' <summary>
    ''' Holds a read-only snapshot of one visit's keys. kind selects which DataSet Save builds, and
    ''' 진료기록 is the only kind defined.
    ''' </summary>
    Private Class HistoryController
        Enum HistoryKind
            진료기록
        End Enum

        Private ReadOnly kind As HistoryKind
        Private ReadOnly user As String
        Private ReadOnly emrSignAuto As String

        Private ReadOnly saup As String
        Private ReadOnly chart As String
        Private ReadOnly weibgu As String
        Private ReadOnly ymd As String
        Private ReadOnly yuhyung As String
        Private ReadOnly jinchal As String
        Private ReadOnly hanbang As Boolean

        Private ReadOnly database As String

        Public Sub New(kind As HistoryKind, user As String, emrSignAuto As String, saup As String, chart As String,
                       weibgu As String, ymd As String, yuhyung As String, jinchal As String, hanbang As Boolean)
            Me.kind = kind
            Me.user = user
            Me.emrSignAuto = emrSignAuto
            Me.saup = saup
            Me.chart = chart
            Me.weibgu = weibgu
            Me.ymd = ymd
            Me.yuhyung = yuhyung
            Me.jinchal = jinchal
            Me.hanbang = hanbang
            ' For example, hanbang True gives MisDir followed by saup. The jr, jy and js monthly
            ' tables are read from this database, while sjc and historydata use WSREC.DBDir.
            database = If(hanbang, modCommon.WSREC.MisDir, modCommon.WSREC.JinryoDir) + Me.saup
        End Sub

        ''' <summary>
        ''' Any kind without a Case leaves dS as Nothing, so nothing is inserted. The order is
        ''' build, then serialize, then insert, and each Save adds a new history row without
        ''' checking for an earlier one.
        ''' </summary>
        Public Sub Save()
            Dim dS As DataSet
            Dim dsString As String

            dS = Nothing
            Select Case kind
                Case HistoryKind.진료기록
                    dS = GetDataSet_진료기록()
            End Select

            If dS IsNot Nothing Then
                dsString = GetXmlStringByDataSet(dS)

                InsertHistroyData(dsString)
            End If
        End Sub

        ''' <summary>
        ''' The DataSet is named after kind, so the XML root element carries that name. The three
        ''' tables are added in a fixed order, and each is renamed by its builder so the XML holds
        ''' distinct table elements.
        ''' </summary>
        Private Function GetDataSet_진료기록() As DataSet
            Dim dS As DataSet

            dS = New DataSet(kind.ToString())
            dS.Tables.Add(GetDataTable_주요증상)
            dS.Tables.Add(GetDataTable_진료내역)
            dS.Tables.Add(GetDataTable_상병내역)
            Return dS
        End Function

        ''' <summary>
        ''' WriteSchema embeds the table schema alongside the rows, so the stored string can be read
        ''' back into a typed DataSet. The StringWriter is disposed once its text has been captured.
        ''' </summary>
        Private Function GetXmlStringByDataSet(dS As DataSet) As String
            Dim res As String


            res = Nothing

            Using sW = New StringWriter
                dS.WriteXml(sW, XmlWriteMode.WriteSchema)
                res = sW.ToString

            End Using

            Return res
        End Function

        ''' <summary>
        ''' Produces the hd_kind label. weibgu "1" gives 입원진료기록; any other value gives 외래 + 초진 or 재진
        ''' + 기록. The outpatient branch runs a query every time the property is read.
        ''' </summary>
        Private ReadOnly Property KindString As String
            Get
                Dim str As String

                Select Case kind
                    Case HistoryKind.진료기록
                        If weibgu = "1" Then
                            str = "입원진료기록"
                        Else
                            str = String.Format("외래{0}기록", GetChojaeToText)
                        End If
                    Case Else
                        str = kind.ToString()
                End Select

                Return str
            End Get
        End Property

        Private Function GetChojaeToText() As String
            Dim res As String
            Dim chojae As String
            Dim tbl As String
            Dim sql As String
            Dim dt As DataTable

            chojae = Nothing

            ' ymd is expected as yyyyMMdd, so its first six characters pick the monthly table, for
            ' example jr followed by yyyyMM.
            tbl = String.Format("jr{0}", Strings.Left(ymd, 6))
            sql = String.Format("
SELECT jr_chojae FROM {0}
WHERE jr_saup = '{1}'
AND jr_weibgu = '{2}'
AND jr_yuhyung = '{3}'
AND jr_jinchal = '{4}'
AND jr_ymd = '{5}'
AND jr_dc <> '1' ", tbl, modCommon.SqlStr(saup), modCommon.SqlStr(weibgu), modCommon.SqlStr(yuhyung),
                                modCommon.SqlStr(jinchal), modCommon.SqlStr(ymd))

            dt = modCommon.My_SELECT(modCommon.DbConnection, sql, database)

            ' Only the first row that is not cancelled (jr_dc <> '1') is used. Appending "" turns
            ' DBNull into an empty string before Trim. When there are no rows, chojae stays
            ' Nothing.
            If dt.Rows.Count > 0 Then chojae = Trim(dt.Rows(0)!jr_chojae & "")
            dt.Dispose()

            ' Codes 1, 3 and 5 map to 초진. Any other value, including blank or Nothing when no jr
            ' row exists, maps to 재진.
            If chojae = "1" OrElse chojae = "3" OrElse chojae = "5" Then
                res = "초진"
            Else
                res = "재진"
            End If

            Return res
        End Function

        ''' <summary>
        ''' Uses MySQL's INSERT ... SET form. Every value goes through SqlStr, and KindString is
        ''' read here, so its jr lookup runs at insert time. The statement executes against DBDir,
        ''' not the visit database.
        ''' </summary>
        Private Sub InsertHistroyData(ByVal xmlStr As String)
            Dim sql As String

            sql = String.Format("
INSERT historydata SET 
  hd_kind = '{0}'
, hd_saup = '{1}'
, hd_weibgu = '{2}'
, hd_chart = '{3}'
, hd_yuhyung = '{4}'
, hd_jinchal = '{5}'
, hd_ymd = '{6}'
, hd_value = '{7}'
, hd_user = '{8}'
, hd_sign1 = '{9}'",
                                modCommon.SqlStr(KindString), modCommon.SqlStr(saup), modCommon.SqlStr(weibgu),
                                modCommon.SqlStr(chart), modCommon.SqlStr(yuhyung), modCommon.SqlStr(jinchal),
                                modCommon.SqlStr(ymd), modCommon.SqlStr(xmlStr), modCommon.SqlStr(user),
                                modCommon.SqlStr(emrSignAuto))

            modCommon.My_EXECUTE(modCommon.DbConnection, sql, modCommon.WSREC.DBDir)

        End Sub

        ''' <summary>
        ''' Matches on chart only, with sjc_index '0'. Unlike the other two tables, it is not
        ''' limited to the visit date or visit keys, and it is read from DBDir.
        ''' </summary>
        Private Function GetDataTable_주요증상() As DataTable
            Dim sql As String
            Dim dt As DataTable

            sql = String.Format("
SELECT sjc_chart, sjc_jc FROM sjc
WHERE sjc_index = '0'
AND sjc_chart = '{0}'", modCommon.SqlStr(chart))

            dt = modCommon.My_SELECT(modCommon.DbConnection, sql, modCommon.WSREC.DBDir)
            dt.TableName = "주요증상"
            Return dt

        End Function

        Private Function GetDataTable_진료내역() As DataTable
            Dim tbl As String
            Dim sql As String
            Dim dt As DataTable

            ' Uses the same monthly-table rule as GetChojaeToText, with the jy prefix, and
            ' excludes rows whose jy_dc is '1'.
            tbl = String.Format("jy{0}", Strings.Left(ymd, 6))
            sql = String.Format("
SELECT * FROM {0}
WHERE jy_saup = '{1}'
AND jy_chart = '{2}'
AND jy_weibgu = '{3}'
AND jy_yuhyung = '{4}'
AND jy_jinchal = '{5}'
AND jy_ymd = '{6}'
AND jy_dc <> '1' ", tbl, modCommon.SqlStr(saup), modCommon.SqlStr(chart), modCommon.SqlStr(weibgu),
                                modCommon.SqlStr(yuhyung), modCommon.SqlStr(jinchal), modCommon.SqlStr(ymd))

            dt = modCommon.My_SELECT(modCommon.DbConnection, sql, database)
            dt.TableName = "진료내역"

            Return dt
        End Function

        Private Function GetDataTable_상병내역() As DataTable
            Dim tbl As String
            Dim sql As String
            Dim dt As DataTable

            ' Unlike 진료내역, there is no dc filter here, so every js row matching the six visit keys
            ' is included.
            tbl = String.Format("js{0}", Strings.Left(ymd, 6))
            sql = String.Format("
SELECT * FROM {0}
WHERE js_saup = '{1}'
AND js_chart = '{2}'
AND js_weibgu = '{3}'
AND js_yuhyung = '{4}'
AND js_jinchal = '{5}'
AND js_ymd = '{6}' ", tbl, modCommon.SqlStr(saup), modCommon.SqlStr(chart), modCommon.SqlStr(weibgu),
                                modCommon.SqlStr(yuhyung), modCommon.SqlStr(jinchal), modCommon.SqlStr(ymd))

            dt = modCommon.My_SELECT(modCommon.DbConnection, sql, database)
            dt.TableName = "상병내역"

            Return dt

        End Function

    End Class

    Partial Private Class DDSave

        Private ReadOnly _userInfo As clsVarSetup.userRecord
        Private ReadOnly _jrData As clsCalculateStructure.jrRecord
        Private ReadOnly _diagnoses() As clsCalculateStructure.jsRecord
        Private ReadOnly _itemInfo As clsCalculateStructure.ittRecord
        Private ReadOnly hanbang As Boolean
        Private ReadOnly bohunGubun As String
        Private ReadOnly _ddTable As String
        Private ReadOnly bohunUse As Boolean

        Private ReadOnly _dbName As String
        Private ReadOnly _jinryoDb As String
        Private ReadOnly certInsert As Boolean

        Private _ddExecutor As DdRepository.IExecutor
        ''' <summary>
        ''' Assigned by HistoryInsert and HisSkSave before their helpers run. GetSEymd_SkSave reads
        ''' it, so it must be set first.
        ''' </summary>
        Private ymd As String

        Public Sub New(mUsrR As clsVarSetup.userRecord, JR As clsCalculateStructure.jrRecord, JS() As clsCalculateStructure.jsRecord, IT As clsCalculateStructure.ittRecord, hanbang As Boolean)
            Dim bohun As Boolean

            _userInfo = mUsrR
            _jrData = JR
            _diagnoses = JS
            _itemInfo = IT
            Me.hanbang = hanbang

            ' bohun is True only when weibgu is "2", Setup122 is "Y" in any case, and yuhyung is
            ' "04" or "05". Because And is used, every test is evaluated. Otherwise bohunGubun
            ' stays Nothing.
            bohun = CBool((Trim(JR.Weibgu) = "2") And (UCase(modCommon.WSREC.Setup122) = "Y") And (Trim(JR.Yuhyung) = "04" Or Trim(JR.Yuhyung) = "05"))
            If bohun = True Then
                bohunGubun = JR.bohunGubun
            End If

            ' bohunUse also requires Setup189 to be "Y". It decides whether HistoryMaxDupSeek is
            ' called and whether DdDelete_SkSave filters on dd_etc1.
            bohunUse = bohun AndAlso (UCase(modCommon.WSREC.Setup189) = "Y")
            _ddTable = modDataSeek.DDTABLESeek(JR.Chart, hanbang)
            ' _dbName has no saup suffix and is what jrAutoSeek receives. _jinryoDb appends Saup
            ' and is the database TableCreate receives.
            _dbName = If(hanbang, modCommon.WSREC.MisDir, modCommon.WSREC.JinryoDir)
            _jinryoDb = If(hanbang, modCommon.WSREC.MisDir, modCommon.WSREC.JinryoDir) + JR.Saup

            _ddExecutor = New DdRepository(hanbang).GetExecutor(_ddTable)

            ' certIndex 1, 2 or 3 enables the cert steps in HistoryInsert; any other value leaves
            ' certInsert False.
            Select Case mUsrR.certIndex
                Case 1, 2, 3
                    certInsert = True
            End Select

        End Sub

        ''' <summary>
        ''' The order is: store ymd, DdDelete, then JrRead with the new DataSet. When the returned
        ''' record's Auto is 0, the method stops there. dupIndex is 0 unless bohunUse is set, and
        ''' the cert steps run only when certInsert is True.
        ''' </summary>
        Public Sub HistoryInsert(ymd As String)
            Dim ds As DataSet
            Dim CJR As clsCalculateStructure.jrRecord
            Dim dupIndex As Integer

            Me.ymd = ymd

            ds = New DataSet("진료기록")

            DdDelete()

            CJR = JrRead(ds)

            If CJR.Auto <> 0 Then

                dupIndex = If(bohunUse, HistoryMaxDupSeek(_jrData.Jinchal, Nothing), 0)

                Call JyToHistory(ds, CJR, dupIndex)
                Call JcToHistory(ds, CJR, dupIndex)

                If certInsert Then
                    Call JsToCertDataSet(ds, CJR)
                    Call CertUpdate(ds, CJR)
                End If

            End If


        End Sub

        ''' <summary>
        ''' Computes the date range first, removes 'C' rows in that range, then calls SkToHistory.
        ''' </summary>
        Public Sub HisSkSave(ymd As String)
            Dim data() As String
            Dim dupIndex As Integer

            Me.ymd = ymd
            data = GetSEymd_SkSave()
            DdDelete_SkSave(data(0), data(1))

            If bohunUse Then dupIndex = HistoryMaxDupSeek(_jrData.Jinchal, Nothing)

            Call SkToHistory()

        End Sub

        ''' <summary>
        ''' minusDay is negated on entry, so a caller passing -5 gets 5. That is capped by a numeric
        ''' Setup103 and then by 31, or capped at 7 when Setup103 is not numeric. A positive
        ''' argument becomes negative, making chng earlier than Symd, so the loop never runs.
        ''' </summary>
        Public Sub MinusHistoryDateCheck(Symd As String, minusDay As Integer)
            Dim tbl As String = ""
            Dim chng As String
            Dim ymd As String

            minusDay = -minusDay

            If IsNumeric(modCommon.WSREC.Setup103) Then
                If minusDay > CInt(modCommon.WSREC.Setup103) Then minusDay = CInt(modCommon.WSREC.Setup103)
                If minusDay > 31 Then minusDay = 31
            Else
                If minusDay > 7 Then minusDay = 7
            End If

            ymd = Symd
            ' The end date is Symd plus minusDay - 1 days, so the inclusive loop covers minusDay
            ' days; 5 covers Symd through Symd+4.
            chng = Format(DateAdd("d", minusDay - 1, dtrim(ymd)), "yyyyMMdd")

            ' A plain string comparison orders correctly because both dates are in yyyyMMdd form.
            While Trim(ymd) <= Trim(chng)
                Dim jrTbl As String = "jr" & Mid(ymd, 1, 6)
                ' tbl remembers the last month handled, so TableCreate runs once per month crossed
                ' rather than once per day.
                If Trim(tbl) <> Trim(jrTbl) Then
                    modCommon.TableCreate(modCommon.DbConnection, If(hanbang, "h", "") & "jinryo", _jinryoDb, jrTbl)
                    tbl = Trim(jrTbl)
                End If
                Dim jrCheck As String = ""

                If modDataSeek.jrAutoSeek(_dbName, jrTbl, _jrData.Saup, _jrData.Weibgu, _jrData.Chart, _jrData.Yuhyung, _jrData.Jinchal, ymd, "", "", "", "", jrCheck, "", "", "", "", Nothing, Nothing) <> 0 Then

                    ' A visit found with a blank chojae is recorded as "1".
                    If Trim(jrCheck) = "" Then jrCheck = "1"

                    Call HistoryDateExist(ymd, jrCheck)
                    'dd 추가
                End If


                ymd = Format(DateAdd("d", 1, dtrim(ymd)), "yyyyMMdd")
            End While
        End Sub

        ''' <summary>
        ''' Inserts a placeholder only when no dd row exists for the visit keys and this day. The
        ''' placeholder has dd_dup 1, the given chojae, blank item fields, the user ID, and
        ''' _jrData.bohunGubun in dd_etc1. That value is the record's own field, which is used even
        ''' when the bohunGubun field is Nothing.
        ''' </summary>
        Public Sub HistoryDateExist(ymd As String, Chojae As String)
            Dim sql As String = ""
            Dim dt As DataTable

            sql = String.Format("
SELECT dd_chart FROM {0} 
WHERE dd_saup = '{1}' 
AND dd_weibgu = '{2}' 
AND dd_chart = '{3}' 
AND dd_yuhyung = '{4}' 
AND dd_jinchal = '{5}' 
AND dd_ymd = '{6}' ", _ddTable, modCommon.SqlStr(_jrData.Saup), modCommon.SqlStr(_jrData.Weibgu), modCommon.SqlStr(_jrData.Chart), modCommon.SqlStr(_jrData.Yuhyung), modCommon.SqlStr(_jrData.Jinchal), modCommon.SqlStr(ymd))

            dt = modCommon.My_SELECT(modCommon.DbConnection, sql, modCommon.WSREC.DBDir)

            If dt.Rows.Count = 0 Then
                sql = String.Format("
REPLACE INTO {0}(
dd_saup, dd_weibgu, dd_chart, dd_yuhyung, dd_jinchal, dd_ymd,
dd_dup, dd_chojae, dd_gubun, dd_code, dd_myung, dd_ilto,
dd_haesu, dd_chongto, dd_yongbup, dd_gupyeo, dd_yewe, dd_gyobu,
dd_username, dd_etc1 
) VALUES ( 
'{1}', '{2}', '{3}', '{4}', '{5}', '{6}',
1, '{7}', '', '', '', '',
'', '', '', '', '', '',
'{8}', '{9}' 
) ", _ddTable, modCommon.SqlStr(_jrData.Saup), modCommon.SqlStr(_jrData.Weibgu), modCommon.SqlStr(_jrData.Chart), modCommon.SqlStr(_jrData.Yuhyung), modCommon.SqlStr(_jrData.Jinchal), modCommon.SqlStr(ymd), modCommon.SqlStr(Chojae), modCommon.SqlStr(_userInfo.ID), modCommon.SqlStr(_jrData.bohunGubun))

                modCommon.My_EXECUTE(modCommon.DbConnection, sql, modCommon.WSREC.DBDir)
            End If

            dt.Dispose()

        End Sub

        ''' <summary>
        ''' Returns {start, end}. For inpatients (weibgu "1"), start is Chungymd when Setup42 begins
        ''' with Y and Ibymd otherwise; end is Teymd. Blank values fall back to ymd.
        ''' </summary>
        Private Function GetSEymd_SkSave() As String()
            Dim symd As String, eymd As String


            ' cymd is three months from now. Only its yyyyMM part is used, to cap the end month.
            Dim cymd As String = Format(Date.Now.AddMonths(3), "yyyyMMdd")

            If Trim(_jrData.Weibgu) = "1" Then
                If UCase(Mid(Trim(modCommon.WSREC.Setup42), 1, 1)) = "Y" Then
                    symd = If(Trim(_itemInfo.Chungymd) = "", ymd, _itemInfo.Chungymd)
                Else
                    symd = If(Trim(_itemInfo.Ibymd) = "", ymd, _itemInfo.Ibymd)
                End If
                eymd = If(Trim(_itemInfo.Teymd) = "", ymd, _itemInfo.Teymd)
                If Mid(eymd, 1, 6) > Mid(cymd, 1, 6) Then
                    ' When the end month is later than cymd's month, end becomes day 31 of
                    ' whichever is later, the start month or cymd's month. Day 31 is still a valid
                    ' upper bound for string comparison in shorter months.
                    eymd = If(Mid(symd, 1, 6) > Mid(cymd, 1, 6), Mid(symd, 1, 6) + "31", Mid(cymd, 1, 6) + "31")
                End If
            Else
                ' Outpatients cover only the single day ymd when Setup176 is "Y" or the visit date
                ' is on or after the cutoff. Otherwise they cover the whole month, from 01 to 31.
                If UCase(modCommon.WSREC.Setup176) = "Y" Or Trim(_jrData.Ymd) >= "20130701" Then
                    '7일넘어회자도 S표 넘어가게
                    symd = ymd
                    eymd = ymd
                Else
                    symd = Mid(ymd, 1, 6) & "01"
                    eymd = Mid(ymd, 1, 6) & "31"
                End If
            End If

            Return New String() {symd, eymd}
        End Function

        Private Sub DdDelete_SkSave(symd As String, eymd As String)
            Dim sql As String

            ' Deletes only dd_gubun 'C' rows in the inclusive date range, matching saup, weibgu,
            ' chart and yuhyung.
            sql = String.Format("
DELETE FROM {0} 
WHERE  dd_saup = '{1}' 
AND dd_weibgu = '{2}' 
AND dd_chart= '{3}' 
AND dd_yuhyung = '{4}' 
AND dd_ymd >= '{5}' 
AND dd_ymd <= '{6}' 
AND dd_gubun = 'C' ", _ddTable, modCommon.SqlStr(_jrData.Saup), modCommon.SqlStr(_jrData.Weibgu), modCommon.SqlStr(_jrData.Chart), modCommon.SqlStr(_jrData.Yuhyung), modCommon.SqlStr(symd), modCommon.SqlStr(eymd))

            ' Each patient setup lookup indexes by CInt(Saup), so a non-numeric saup throws here.
            ' The jinchal filter applies only to outpatients (weibgu "2") with Setup250 "Y" and
            ' either kSetup10 "M" or kSetup28 "Y". The dd_etc1 filter additionally requires
            ' bohunUse.
            If (UCase(Trim(modCommon.PatientSetupRecords(CInt(_jrData.Saup)).kSetup10)) = "M" Or UCase(Trim(modCommon.PatientSetupRecords(CInt(_jrData.Saup)).kSetup28)) = "Y") And Trim(_jrData.Weibgu) = "2" And Trim(modCommon.WSREC.Setup250) = "Y" Then
                sql &= String.Format("
AND dd_jinchal = '{0}' ", modCommon.SqlStr(_jrData.Jinchal))
                If bohunUse Then
                    sql &= String.Format("
AND dd_etc1 = '{0}' ", modCommon.SqlStr(bohunGubun))
                End If
            End If
            modCommon.My_EXECUTE(modCommon.DbConnection, sql, modCommon.WSREC.DBDir)

        End Sub


    End Class

End Class
