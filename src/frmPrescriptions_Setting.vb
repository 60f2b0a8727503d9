' Builds and runs the queries that show discontinued prescriptions (jy_dc = '1') for the current
' record on one day. DCQuery writes the SQL for two uses: a cheap existence check, which
' DC_ColorCheck runs to mark the "DC 처방" tab magenta, and a full ordered read, which DCList turns
' into sheet rows. Every value placed in the SQL goes through EscapeSql and is wrapped in single
' quotes. DCList also collects the per-row results of jyReduceChk and, after all rows are written,
' hands them to jyReduceShow together with the last row index.
Option Strict Off
Option Explicit On

Imports cspCalculateStructure
Imports cspCalculateStructure.clsCalculateStructure
Imports cspModCommon
Imports cspModComSpread
Imports FarPoint.Win.Spread

Partial Public Class frmPrescriptions

    ''' <summary>
    ''' DC 처방 쿼리문 생성 함수
    ''' </summary>
    ''' <param name="Fields">1-> 개수 확인, *-> 해당 날짜 DC 데이터</param>
    Private Function DCQuery(ByVal Ymd As String, Optional ByVal Fields As String = "*") As String

        ' The table is chosen by month: JYTABLE plus the first six characters of Ymd, so
        ' "20230514" reads the table ending in "202305".
        Dim sqlTable As String = JYTABLE & Strings.Left(Ymd, 6)
        Dim sql As String

        With CurrentRecord

            ' Unlike VerbalOrder, the date filter here uses the Ymd argument itself.
            sql = $"SELECT {Fields} FROM {sqlTable} 
                WHERE jy_saup = '{EscapeSql(.Saup)}' 
                AND jy_weibgu = '{EscapeSql(.Weibgu)}' 
                AND jy_chart = '{EscapeSql(.Chart)}' 
                AND jy_yuhyung = '{EscapeSql(.Yuhyung)}' 
                AND jy_jinchal = '{EscapeSql(.Jinchal)}' 
                AND jy_ymd = '{EscapeSql(Ymd)}' 
                AND jy_dc = '1' "

            ' In the "병동등록" program, unless ByEntryAlwaysShowDC is set, only DC rows with jy_bs 1
            ' or 2, or with jy_etc21 = '1', are included.
            If PGNAME = "병동등록" And WSREC.ByEntryAlwaysShowDC = False Then
                sql = sql & " AND (jy_bs IN ('1', '2') OR jy_etc21 = '1') "
            End If

            '개수 확인일 경우 정렬 조건 불 필요함
            If Fields = "1" Then
                ' ORDER BY NULL tells MySQL not to sort, since the check only needs to know
                ' whether any row exists.
                sql += " ORDER BY NULL "
            Else
                sql += " ORDER BY jy_auto ASC, jy_dcdate ASC "
            End If

        End With

        Return sql

    End Function

    ''' <summary>
    ''' 쿼리에 넣을 값의 특수문자 처리
    ''' </summary>
    Private Shared Function EscapeSql(ByVal Value As Object) As String

        ' CStr(Value) & "" turns a Nothing result into an empty string; MySqlHelper.EscapeString
        ' then escapes quotes and backslashes so the value can sit inside the single quotes the
        ' callers add.
        Return MySql.Data.MySqlClient.MySqlHelper.EscapeString(CStr(Value) & "")

    End Function

    ''' <summary>
    ''' Leaving out the colour passes Color.Empty, the default value of Color, to the tab.
    ''' </summary>
    Private Sub SheetTabColor(ByVal SheetName As String, Optional ByVal tColor As Color = Nothing)

        ' The tab is found by the index of the sheet with the given name.
        Dim Index As Integer = GetSheetIndex(SheetName)

        PrescriptionSpread.TabStrip(Index).BackColor = tColor

    End Sub

    Private Sub DC_ColorCheck(Ymd As String)

        Dim sql As String

        ' With Fields "1" the query selects a constant for each matching row, so reading one row
        ' is enough to know that DC prescriptions exist.
        sql = DCQuery(Ymd, "1")

        Using Mr As MySql.Data.MySqlClient.MySqlDataReader = modCommon.MyReader(modCommon.DbConnection, sql, DBNAME & CurrentRecord.Saup)

            ' The colour is set only when a row exists; nothing here resets it when there are
            ' none.
            If Mr.Read() Then
                SheetTabColor("DC 처방", Color.Magenta)
            End If

        End Using

    End Sub

    ''' <summary>
    ''' DC 처방 표시
    ''' </summary>
    Private Sub DCList(ByVal Ymd As String)

        Dim subSh As SheetView = PrescriptionSpread.Sheets("DC 처방")
        Dim iRowIdx As Integer

        Dim sql As String

        ' jyReduceALL holds only the non-empty lists from jyReduceChk, keyed 0, 1, 2 in the order
        ' they are found, not by sheet row.
        Dim jyReduceALL As New Dictionary(Of Integer, List(Of jyrData))
        Dim jyReduceCount As Integer = 0

        Dim GetHeader As Func(Of String, Integer) = GetIndexClosure(subSh)

        ' Clearing first means an empty result leaves no rows from an earlier day.
        subSh.RowCount = 0

        sql = DCQuery(Ymd)

        '------------------------
        '  데이터 확인
        '------------------------

        Dim dt As DataTable = modCommon.My_SELECT(modCommon.DbConnection, sql, DBNAME & CurrentRecord.Saup)

        If dt.Rows.Count > 0 Then

            With subSh

                Dim nRowCnt As Integer = dt.Rows.Count

                .RowCount = nRowCnt

                ' The P column becomes a checkbox cell type before any values are written into it.
                .Columns("P").CellType = Make_SpreadChkCellType(True, ChkYellow1, ChkYellow0, ChkYellow1)

                For Each dr As DataRow In dt.Rows
                    With dr

                        Dim r As New clsCalculateStructure.jyRecord

                        r.Auto = .Item("jy_auto")
                        r.jrAuto = .Item("jy_jrauto")
                        r.OldJyAuto = r.Auto
                        r.Dup = .Item("jy_dup")
                        r.OldJy = r.Dup

                        r.ysCode = Trim$(.Item("jy_yscode") & "")
                        r.Myung = Trim$(.Item("jy_myung") & "")
                        r.Gu = Trim$(.Item("jy_gu") & "")
                        r.Wecode = Trim$(.Item("jy_wecode") & "")
                        r.Ilto = CDec(.Item("jy_ilto"))
                        r.Haesu = .Item("jy_haesu")
                        r.Chongto = .Item("jy_chongto")
                        r.Htoyak = .Item("jy_htoyak")

                        Dim strYongbup As String = Trim$(.Item("jy_yongbup") & "")
                        r.Yongbup = GetStr(strYongbup, 0)

                        r.Chamgo = Trim$(.Item("jy_chamgo") & "")

                        r.hCode = Trim$(.Item("jy_hcode") & "")
                        r.mCode = Trim$(.Item("jy_mcode") & "")
                        r.Bs = Trim$(.Item("jy_bs") & "")
                        ' dcDate and OrderDay are kept as digit strings and formatted through Val
                        ' below, so "20230514093000" shows as "2023-05-14 09:30:00" and "20210607"
                        ' as "2021-06-07".
                        r.dcDate = Trim$(.Item("jy_dcdate") & "")
                        r.dcUser = Trim$(.Item("jy_dcuser") & "")

                        '2021-06-07 Order일 추가
                        r.OrderDay = Trim$(.Item("jy_orderday") & "")
                        r.OrderChongto = .Item("jy_orderchongto")

                        '착색데이터
                        r.Etc11 = .Item("jy_etc11")

                        ' The extra columns are filled only when Hanbang() is true.
                        If Hanbang() = True Then
                            r.Basis = Trim$(.Item("jy_basis") & "")
                            r.seCode = Trim$(.Item("jy_secode") & "")
                            r.Chim = Trim$(.Item("jy_chim") & "")
                            r.Hyul1 = Trim$(.Item("jy_hyul1") & "")
                            r.Hyul2 = Trim$(.Item("jy_hyul2") & "")
                            r.Hyul3 = Trim$(.Item("jy_hyul3") & "")

                            '가감
                            subSh.Cells(iRowIdx, GetHeader("가감")).Value = BasisMyungSetting(r.Basis)
                            '가감코드
                            subSh.Cells(iRowIdx, GetHeader("가감코드")).Value = r.seCode
                            '침술
                            subSh.Cells(iRowIdx, GetHeader("침술")).Value = ChimMyungSetting(r.Chim)
                            '혈1
                            subSh.Cells(iRowIdx, GetHeader("혈1")).Value = HyulHMyungSetting(r.Hyul1)
                            '혈2
                            subSh.Cells(iRowIdx, GetHeader("혈2")).Value = HyulHMyungSetting(r.Hyul2)
                            '혈3
                            subSh.Cells(iRowIdx, GetHeader("혈3")).Value = HyulHMyungSetting(r.Hyul3)
                        End If

                        '코드
                        subSh.Cells(iRowIdx, GetHeader("코드")).Value = r.ysCode
                        '명칭
                        subSh.Cells(iRowIdx, GetHeader("명칭")).Value = r.Myung
                        'G
                        subSh.Cells(iRowIdx, GetHeader("G")).Value = r.Gu
                        '예
                        subSh.Cells(iRowIdx, GetHeader("예")).Value = r.Wecode
                        '일투
                        subSh.Cells(iRowIdx, GetHeader("일투")).Value = Format(r.Ilto, "##,##0.000")
                        'D
                        subSh.Cells(iRowIdx, GetHeader("D")).Value = r.Haesu
                        '총
                        subSh.Cells(iRowIdx, GetHeader("총")).Value = r.Chongto
                        '용법
                        subSh.Cells(iRowIdx, GetHeader("용법")).Value = r.Yongbup
                        'P(포함여부)
                        '착색데이터가 1일경우 체크 있음을 뜻하는 값 1 세팅
                        If Val(r.Bs) = 1 AndAlso r.Etc11 = "1" Then
                            ' P is checked (value 1) only when Bs is 1 and Etc11 is "1"; Bs 2, or
                            ' any other Etc11, gives 0. The cell is then locked so it cannot be
                            ' toggled.
                            CellX(subSh, iRowIdx, "P").Value = Val(r.Bs)
                        Else
                            CellX(subSh, iRowIdx, "P").Value = 0
                        End If
                        CellX(subSh, iRowIdx, "P").Locked = True
                        CellX(subSh, iRowIdx, "P").VerticalAlignment = CellVerticalAlignment.Center
                        '참고사항
                        subSh.Cells(iRowIdx, GetHeader("참고사항")).Value = r.Chamgo
                        'DCUser
                        subSh.Cells(iRowIdx, GetHeader("DCUser")).Value = r.dcUser
                        'DC일시
                        subSh.Cells(iRowIdx, GetHeader("DC일시")).Value = Format(Val(r.dcDate), "0000-00-00 00:00:00")
                        'OrderDay
                        subSh.Cells(iRowIdx, GetHeader("OrderDay")).Value = Format(Val(r.OrderDay), "0000-00-00")
                        'Order일수
                        subSh.Cells(iRowIdx, GetHeader("Order일수")).Value = r.OrderChongto

                        ' Each row gets a fresh list; jyReduceChk fills it from the row's Auto,
                        ' code, name, G and 예 values, its numeric Bs and its jrAuto.
                        Dim jyReduce As New List(Of jyrData)
                        Dim Myung As String = r.Myung

                        jyReduceChk(r.Auto, r.ysCode, Myung, jyReduce, r.Gu, r.Wecode, Val(r.Bs), r.jrAuto)

                        ' Empty lists are skipped, so the dictionary keys stay consecutive.
                        If jyReduce.Count > 0 Then
                            jyReduceALL.Add(jyReduceCount, jyReduce)
                            jyReduceCount += 1
                        End If

                        ' After the loop, iRowIdx equals the number of rows written.
                        iRowIdx += 1
                    End With

                Next

                ' iRowIdx - 1 is the index of the last written row, so with 4 DC rows this passes
                ' 3.
                jyReduceShow(jyReduceALL, iRowIdx - 1)

            End With
        End If

        dt = Nothing

    End Sub

End Class
