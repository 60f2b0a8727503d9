' Builds and prints a paged order sheet for one chart and day with System.Drawing.Printing.
' OrderPrintReady first calls OrderDataSave to rebuild the working table behind ReJyRepository
' from the day's jy rows. It then fills doR.Jys with optional base-order and PRN sections plus the
' saved rows grouped by hCode, and loads the diagnosis dictionary skDics from the monthly js
' tables. Once the page count is set, PrintDocument calls OrderPrint once per page; that handler
' draws the header and the diagnoses, then passes each row of its slice to DrawPrescriptions. doR
' and skDics are the state shared between preparation and the page handler, so OrderPrintReady
' must run before any page is drawn.
Imports System.Drawing.Printing
Imports MySql.Data.MySqlClient
Imports cspCalculateStructure.clsCalculateStructure
Imports cspControls
Imports cspDrawPrint
Imports cspModCommon
Imports cspModCommon.modCommon

Public Class DoctorOrderPrint
    Private ReadOnly JR As jrRecord
    Private ReadOnly It As ittRecord
    Private ReadOnly Wj As wjtRecord
    Private ReadOnly Hanbang As Boolean
    Private ReadOnly database As String

    ''' <summary>
    ''' Rebuilt by each OrderPrintReady call. OrderPrint advances its Page counter, so the counter
    ''' must be back at 0 before printing starts.
    ''' </summary>
    Private doR As DoctorOrderRecord
    ''' <summary>
    ''' Maps each diagnosis code to its js_etc4 text. It is loaded once per OrderPrintReady call and
    ''' redrawn on every page.
    ''' </summary>
    Private skDics As Dictionary(Of String, String)
    Private _PrintType As DoctorOrderPrintType

    Public Sub New(JR As jrRecord, It As ittRecord, Wj As wjtRecord, Optional Hanbang As Boolean = False)
        Me.JR = JR
        Me.It = It
        Me.Wj = Wj
        ' The flag comes from the setup record for JR.Saup and is True only when kSetup11 is "Y".
        ' It chooses between the MisDir and JinryoDir prefixes of the database name and is passed
        ' on to MceRepository and KtRepository.
        Me.Hanbang = PatientSetupRecords(JR.Saup).kSetup11 = "Y"
        Me.database = If(Me.Hanbang, WSREC.MisDir, WSREC.JinryoDir) & JR.Saup
    End Sub

    Public Property PrintType As DoctorOrderPrintType
        Get
            Return _PrintType
        End Get
        Set(value As DoctorOrderPrintType)
            _PrintType = value
        End Set
    End Property
    ''' <summary>
    ''' When True the document is shown in a PrintPreviewDialog; otherwise it goes straight to the
    ''' printer.
    ''' </summary>
    Public Property Preview As Boolean


    ''' <summary>
    ''' 수진자 상병 데이터 세팅
    ''' </summary>
    ''' <param name="Saup">사업장기호</param>
    ''' <param name="Chart">차트번호</param>
    ''' <param name="Weibgu">외래/입원</param>
    ''' <param name="Yuhyung">유형</param>
    ''' <param name="Symd">시작일자</param>
    ''' <param name="Eymd">종료일자</param>
    Private Function skDicData(Saup As String, Chart As String, Weibgu As String, Yuhyung As String, Symd As String, Eymd As String) As Dictionary(Of String, String)
        Dim res = New Dictionary(Of String, String)

        ' An unreadable start date falls back to the first day of the end date's month. An
        ' unreadable end date is rebuilt from its own year and month, with the day part that
        ' NalsuGaesan2 returns for them.
        If Not IsDate(Format(Val(Symd), "0000-00-00")) Then Symd = Microsoft.VisualBasic.Left(Eymd, 6) & "01"
        If Not IsDate(Format(Val(Eymd), "0000-00-00")) Then Eymd = Microsoft.VisualBasic.Left(Eymd, 6) & NalsuGaesan2(Val(Microsoft.VisualBasic.Left(Eymd, 4)), Val(Mid(Eymd, 5, 2)))

        Dim sDate As Date = Format(Val(Symd), "0000-00-00")
        ' If the end date still fails to parse, eDate equals sDate, so only the start month is
        ' scanned.
        Dim eDate = If(Not IsDate(Format(Val(Eymd), "0000-00-00")), sDate, CDate(Format(Val(Eymd), "0000-00-00")))

        ' Steps month by month so each monthly js table in the range is queried once. The body
        ' runs at least once because the exit test sits at the bottom.
        Dim currentDate As Date = sDate ' 검색 시작부터 끝까지 월별 검색하기 위해
        Dim ssql As New Text.StringBuilder
        Do While True
            Dim jsDbTb As String = database & ".js" & Format(currentDate, "yyyyMM")
            ' Months without a table are skipped, so gaps in the monthly tables do not break the
            ' query.
            If TableExists(database, "js" & Format(currentDate, "yyyyMM")) Then
                If ssql.ToString <> "" Then ssql.AppendLine("UNION ALL")
                ssql.AppendLine($" SELECT js_skcode, js_etc4, js_dup FROM {jsDbTb}
                                   WHERE js_saup = '{SqlText(Saup)}'
                                   AND js_weibgu = '{SqlText(Weibgu)}'
                                   AND js_chart = '{SqlText(Chart)}'
                                   AND js_yuhyung = '{SqlText(Yuhyung)}'
                                   AND js_ymd >= '{SqlText(Symd)}'
                                   AND js_ymd <= '{SqlText(Eymd)}' ")
            End If
            currentDate = currentDate.AddMonths(1)

            ' yyyyMM strings have a fixed width, so comparing them as strings orders months
            ' correctly. A start in one month and an end two months later queries three tables.
            If Not (Format(currentDate, "yyyyMM") <= Format(eDate, "yyyyMM")) Then Exit Do
        Loop

        ' When no table exists in the range the result is Nothing rather than an empty dictionary;
        ' OrderPrintReady replaces it with an empty one.
        If ssql.ToString = "" Then Return Nothing
        ' The ascending js_dup order matters because only the first row per code is kept below. A
        ' code seen under several js_dup values therefore takes the text of its lowest one.
        Dim sql As String = $"SELECT * FROM ({ssql.ToString}) tbl ORDER BY js_dup ASC"
        Dim dr As MySqlDataReader = MyReader(DbConnection, sql, database)
        If dr.HasRows Then
            Do While dr.Read
                Dim js_skcode As String = dr("js_skcode")
                If Not res.ContainsKey(js_skcode) Then
                    res.Add(dr("js_skcode"), dr("js_etc4"))
                End If
            Loop
        End If

        ' Closes the reader before returning so the shared connection is free for later queries.
        dr.Close() : dr.Dispose()

        Return res
    End Function

    ''' <summary>
    ''' Escapes a value for the quoted SQL literals built in this class; Nothing is treated as an
    ''' empty string.
    ''' </summary>
    Private Shared Function SqlText(value As String) As String
        Return MySqlHelper.EscapeString(If(value, ""))
    End Function

    ''' <summary>
    ''' Runs the whole preparation for one day. Ymd picks the monthly jy table and serves as the
    ''' order date, and the diagnosis search runs from It.Startymd up to Ymd.
    ''' </summary>
    Public Sub OrderPrintReady(Ymd As String)
        doR = New DoctorOrderRecord
        Dim jys As List(Of DoctorJy) = doR.Jys
        Dim jyTable As String = $"jy{Microsoft.VisualBasic.Left(Ymd, 6)}"
        Dim jyRepo As JyRepository = New JyRepository(database, jyTable)
        Dim reJyRepo As ReJyRepository = New ReJyRepository
        Dim Toyak6 As String = ""

        skDics = skDicData(It.Saup, It.Chart, JR.Weibgu, It.Yuhyung, It.Startymd, Ymd)
        If skDics Is Nothing Then skDics = New Dictionary(Of String, String)

        ' Must run before reJyRepo.GetModels below, because that call reads back the rows
        ' OrderDataSave writes to the working table.
        Me.OrderDataSave(jyRepo, reJyRepo, Ymd)

        ' The base-order and PRN sections are added only for the 전체출력 print type, and they come
        ' before the grouped rows in print order.
        If PrintType = DoctorOrderPrintType.전체출력 Then
            Dim jisiOrders As List(Of String) = jyRepo.GetJisiOrders(JR.Saup, JR.Chart, Ymd, JR.Weibgu, JR.Yuhyung)
            If jisiOrders.Count > 0 Then
                Dim Gubun As String = "KIBON"
                jys.Add(New DoctorJy() With {.Gubun = Gubun, .Title = "▶ 기 본 처 방"})
                For Each r As String In jisiOrders
                    jys.Add(New DoctorJy() With {.Gubun = Gubun, .Myung = r})
                Next
            End If

            Dim pos As List(Of OdrModel) = OdrRepository.GetPrns(JR.Saup, JR.Chart, Ymd, It.Ibymd)
            If pos.Count > 0 Then
                Dim Gubun As String = "PRN"
                jys.Add(New DoctorJy() With {.Gubun = Gubun, .Title = "▶ P R N"})
                For Each r As OdrModel In pos
                    jys.Add(New DoctorJy() With {
                        .Gubun = Gubun,
                        .Myung = r.myung,
                        .Dupprn = r.dup,
                        .Yongbup = r.yongbup,
                        .Ilto = r.ilto,
                        .Haesu = r.haesu,
                        .Chongto = r.chongto
                    })
                Next
            End If
        End If

        Dim Models As List(Of DoctorJy) = reJyRepo.GetModels(JR, Ymd)
        If Models.Count > 0 Then
            ' Groups the saved rows by Hcode into (code, rows) pairs. Each group gets a title row
            ' from GetTitle, followed by its own rows.
            For Each _groupby In Models.GroupBy(Function(s) s.Hcode, Function(s) s, Function(Hcode, g) New With {Hcode, g}).Select(Function(a) (a.g(0).Hcode, a.g))
                Dim toyakCnt = 0
                Dim titleText As String = GetTitle(_groupby.Item1)
                ' Reset for each group, so a group shows at most one divider row, placed before
                ' its first row whose TewonYak is "1".
                Dim UseTeonwonyak As Boolean = True   '//퇴원약이 있으면 타이틀 하나만 표시

                jys.Add(New DoctorJy() With {.Gubun = "JY", .Title = titleText})
                For Each r As DoctorJy In _groupby.Item2
                    If UseTeonwonyak AndAlso r.TewonYak = "1" Then
                        jys.Add(New DoctorJy() With {.Gubun = "TEWONYAK", .Myung = " * ================ 퇴원약 ================ *"})
                        UseTeonwonyak = False
                    End If
                    ' Num counts only the group's own rows, starting from 1; the title and divider
                    ' rows are not counted. Rows with a nonzero Dup1 are later drawn without this
                    ' number.
                    toyakCnt += 1
                    r.Gubun = "JY"
                    r.Num = toyakCnt

                    If Not Hanbang Then
                        If r.Hcode = "13" Then
                            If r.Yongbup <> "" Then
                                If BaseListData.병동.입원처방전출력여부 Then r.YongbupName = BrRepository.GetBrMyung(r.Yongbup, r.Hcode)
                                ' Toyak6 is declared outside the loop. For hCode 13 it comes from
                                ' the row's Yongbup and falls back to the code-13 default when
                                ' that lookup is empty; codes 14 and 15 use the code-14 default.
                                Toyak6 = KtRepository.GetToyakGubunByYongbup(r.Yongbup)
                                If Toyak6 = "" Then Toyak6 = KtRepository.GetToyakGubun("13")
                            Else
                                Toyak6 = KtRepository.GetToyakGubun("13")
                            End If
                        ElseIf r.Hcode = "14" Or r.Hcode = "15" Then
                            If BaseListData.병동.입원처방전출력여부 Then r.YongbupName = BrRepository.GetBrMyung(r.Yongbup, r.Hcode)
                            Toyak6 = KtRepository.GetToyakGubun("14")
                        End If
                        ' Cuts four two-character slices of Toyak6, at positions 1, 5, 9 and 13,
                        ' into the time columns. A zero or non-numeric slice becomes two spaces,
                        ' so slices "08", "12", "18" and "00" give 8, 12, 18 and a blank.
                        If (r.Hcode = "13" Or r.Hcode = "14" Or r.Hcode = "15") AndAlso Toyak6 IsNot Nothing Then
                            r.TimeGubun1 = If(Val(Microsoft.VisualBasic.Left(Toyak6, 2)) = 0, "  ", Val(Microsoft.VisualBasic.Left(Toyak6, 2)))
                            r.TimeGubun2 = If(Val(Mid(Toyak6, 5, 2)) = 0, "  ", Val(Mid(Toyak6, 5, 2)))
                            r.TimeGubun3 = If(Val(Mid(Toyak6, 9, 2)) = 0, "  ", Val(Mid(Toyak6, 9, 2)))
                            r.TimeGubun4 = If(Val(Mid(Toyak6, 13, 2)) = 0, "  ", Val(Mid(Toyak6, 13, 2)))
                        End If
                    End If

                    jys.Add(r)
                Next
            Next
        End If

        '// Page 계산
        Dim dLen As Integer
        ' Nothing is printed when no rows were collected.
        If doR.Jys.Count > 0 Then
            dLen = doR.Jys.Count - 1
            ' Both ends are set to the same day, so the header prints a single order date.
            doR.SYmd = Ymd
            doR.EYmd = Ymd
            doR.SusulYmd = PoRepository.GetSusulYmd(JR.Chart, It.Ibymd)

            ' The page count is the ceiling of rows / 37, matching the 37 rows printed per page.
            ' For example, 74 rows make 2 pages.
            doR.AllPage = (dLen + 1) \ 37
            If (dLen + 1) Mod 37 > 0 Then doR.AllPage += 1

            ' OrderPrint increments Page before drawing, so starting at 0 makes the first page
            ' number 1.
            doR.Page = 0

            doR.DisplayTime = Not BaseListData.출력.DocOdrSheet시간표시안함

            ' dLen is the last index, so printing starts only when there are at least two rows.
            If dLen > 0 Then
                ' The preview dialog may render the document more than once. Each BeginPrint
                ' restores doR from this copy, so paging restarts at page 1 instead of running
                ' past AllPage.
                Dim RecordSnapshot As DoctorOrderRecord = doR.Copy

                ' Using disposes the document after direct printing, or after the preview dialog
                ' closes.
                Using pd As New PrintDocument()
                    AddHandler pd.PrintPage, AddressOf OrderPrint
                    If Preview Then
                        AddHandler pd.BeginPrint, Sub() doR = RecordSnapshot.Copy
                        Using ppd As New PrintPreviewDialog
                            ppd.Document = pd
                            ppd.ShowDialog()
                        End Using
                    Else
                        pd.Print()
                    End If
                End Using
            End If
        End If
    End Sub

    ''' <summary>
    ''' PrintPage handler: each call draws the header, the diagnosis block and the next slice of up
    ''' to 37 rows. Text calls pass the vertical span first, then the horizontal span and an
    ''' alignment. Box calls pass x, y, x, y, so equal y values draw a horizontal rule.
    ''' </summary>
    Private Sub OrderPrint(ByVal Sender As Object, ByVal e As PrintPageEventArgs)
        Dim dPrt As New cspDrawPrint.clsDrawPrint  '프린트를 하기위한 CLASS
        Dim sSex, sNai, sDrName As String
        Dim sHangmok As String
        Dim i, sNum, ix, sSchul As Integer
        Dim skList As New List(Of String)
        Dim skCodeList_ As New List(Of String)

        doR.Page += 1

        ' The seventh character of Wj.Jumin decides the label. The odd digits 1, 3, 5, 7 and 9
        ' give the first label; any other character, including a missing one, gives the second.
        sSex = Mid(Wj.Jumin, 7, 1)

        If Trim(sSex) = "1" Or Trim(sSex) = "3" Or Trim(sSex) = "5" Or Trim(sSex) = "7" Or Trim(sSex) = "9" Then
            sSex = "남 자"
        Else
            sSex = "여 자"
        End If

        ' Keeps the numeric value of the first three characters that NaiGaesan returns for the
        ' order start date.
        sNai = Val(Microsoft.VisualBasic.Left(NaiGaesan(doR.SYmd, Wj.Jumin), 3))

        dPrt.Set_Position(e, 100, 150, 0, 0)

        dPrt.Font("굴림", 20, FontStyle.Bold Or FontStyle.Underline, GraphicsUnit.Point, 1, False)
        If BaseListData.병동.입원처방전출력여부 Then
            dPrt.myText_ForVB("▷▷ 입원 처방전 ◁◁", 3, 5, 3, 99, "C")
        Else
            dPrt.myText_ForVB("▷▷ Doctor's  order sheet ◁◁", 3, 5, 3, 99, "C")
        End If
        dPrt.Font("굴림", 11, FontStyle.Regular, GraphicsUnit.Point, 1, False)
        dPrt.myDrawBox(3, 7, 97, 7)

        dPrt.myText_ForVB("차트번호ː", 8, 9, 3, 15, "L")
        dPrt.myText_ForVB(JR.Chart + "-" + JR.Yuhyung, 8, 9, 13, 28, "L")
        dPrt.myText_ForVB("수진자명ː", 8, 9, 28, 39, "L")
        dPrt.myText_ForVB(Wj.Suname, 8, 9, 38, 45, "L")
        dPrt.myText_ForVB("성별/나이ː", 8, 9, 51, 64, "L")
        dPrt.myText_ForVB(sSex & "/" & sNai, 8, 9, 61, 73, "L")

        dPrt.myText_ForVB("처방일자ː", 14, 15, 3, 15, "L")
        ' OrderPrintReady sets both dates to the same day, so this class always takes the
        ' single-date branch.
        If doR.SYmd = doR.EYmd Then
            dPrt.myText_ForVB(sFormat(doR.SYmd, "0000/00/00"), 14, 15, 13, 51, "L")
        Else
            dPrt.myText_ForVB(sFormat(doR.SYmd, "0000/00/00") & "~" & sFormat(doR.EYmd, "0000/00/00"), 14, 15, 13, 51, "L")
        End If

        dPrt.myText_ForVB("입원일자ː", 11, 12, 3, 15, "L")
        dPrt.myText_ForVB(sFormat(It.Ibymd, "0000/00/00"), 11, 12, 13, 28, "L")

        dPrt.myText_ForVB("병      실ː", 11, 12, 28, 39, "L")
        dPrt.myText_ForVB(sFormat(It.Bscode, "000/0000/00"), 11, 12, 38, 63, "L")

        '//주치의 찾아오기
        Dim sRealJinchal As String = ""
        ' sRealJinchal is handed to doctorNameSeek, and its value afterwards follows the prefix
        ' "16" as the key for the department name lookup.
        sDrName = doctorNameSeek(JR.Jinchal, doR.SYmd, sRealJinchal)


        sHangmok = ktMyungSeek("16" & sRealJinchal)

        dPrt.myText_ForVB("진료 과목ː", 11, 12, 51, 64, "L")
        dPrt.myText_ForVB(sHangmok, 11, 12, 61, 73, "L")
        dPrt.myText_ForVB("주치의ː", 11, 12, 70, 81, "R")
        dPrt.myText_ForVB(sDrName, 11, 12, 81, 100, "L")

        dPrt.myText_ForVB("수술일자ː", 8, 9, 70, 81, "R")
        ' The surgery date is printed only when GetSusulYmd returned a non-empty value.
        If doR.SusulYmd <> "" Then
            dPrt.myText_ForVB(sFormat(doR.SusulYmd, "0000/00/00") & "(" & doR.ElapsedSusulDays & "일경과)", 8, 9, 81, 100, "L")
        End If

        dPrt.myText_ForVB("발행 일자ː", 14, 15, 51, 64, "L")
        dPrt.myText_ForVB(Format(Now, "yyyy/MM/dd") & "  " & "(" & Format(Now, "HH:mm") & ")", 14, 15, 61, 100, "L")

        dPrt.myText_ForVB("페이지ː", 14, 15, 85, 95, "L")
        dPrt.myText_ForVB(doR.Page, 14, 15, 95, 98, "R")

        dPrt.myDrawBox(3, 16, 97, 16)

        '//수진자 상병 찾기
        If (BaseListData.병동.상병출력여부) Then
            ' Each diagnosis takes 3 units starting at 17. The rule goes one unit above the next
            ' free slot, and sSchul is left 3 below that slot so the +3 that follows starts the
            ' rows there. For example, two diagnoses print at 17 and 20, the rule lands at 22 and
            ' rows start at 23. With the block off, 14 + 3 also starts rows at 17.
            i = 17

            ' Copies the keys and values into parallel lists so both can be read by the same index
            ' in the drawing loop.
            For ix = 0 To skDics.Count - 1
                skCodeList_.Add(skDics.Keys(ix))
                skList.Add(skDics(skCodeList_(ix)))
            Next

            For ix = 0 To skDics.Count - 1
                ' The bold column labels are drawn once, on the first diagnosis row.
                If ix = 0 Then
                    dPrt.Font("굴림", 10, FontStyle.Bold, GraphicsUnit.Point, 1, False)
                    dPrt.myText_ForVB("상병코드ː ", i, i + 1, 3, 15, "L") '상병코드
                    dPrt.myText_ForVB("상병명칭ː ", i, i + 1, 23, 33, "L")  '상병명칭
                End If

                dPrt.Font("굴림", 10, FontStyle.Regular, GraphicsUnit.Point, 1, False)
                dPrt.myText_ForVB(skCodeList_(ix), i, i + 1, 13, 22, "L")  '상병코드
                dPrt.Font("굴림", 10, FontStyle.Regular, GraphicsUnit.Point, 1, False)
                dPrt.myText_ForVB(skList(ix), i, i + 1, 35, 100, "L")  '상병명칭

                i += 3
            Next

            dPrt.myDrawBox(3, i - 1, 97, i - 1)

            sSchul = i - 3
        Else
            sSchul = 14
        End If

        ' First row index for this page. The loop stops at the last row or 36 rows later,
        ' whichever comes first, so with 50 rows page 2 draws indexes 37 to 49.
        sNum = (doR.Page - 1) * 37

        sSchul += 3

        Dim cnt = doR.Jys.Count - 1
        For ix = sNum To If(cnt > (sNum + 36), sNum + 36, cnt)
            Dim jy As DoctorJy = doR.Jys(ix)
            ' A title row gets one extra unit above it and is drawn in bold underline.
            If jy.Title <> "" Then
                sSchul += 1
                dPrt.Font("굴림", 10, FontStyle.Bold Or FontStyle.Underline, GraphicsUnit.Point, 1, False)
                dPrt.myText_ForVB(jy.Title, sSchul, sSchul + 1, 3, 95, "L")
            Else
                ' 본문 그려지는 곳
                DrawPrescriptions(dPrt, jy, sSchul)
                ' Must match the ExtendCode test in DrawPrescriptions, which draws the note 3
                ' units lower. Without this step the next row would overprint the note.
                If jy.Gubun.ToUpper = "JY" AndAlso (jy.Hcode = "14" Or jy.Hcode = "15") AndAlso (jy.ExtendCode <> "" And jy.ExtendCode <> "-") Then sSchul += 3
            End If
            ' Every row, title or not, takes 3 units, and a note takes 3 more. The line at 145 closes the page.
            sSchul += 3
        Next

        dPrt.myDrawBox(3, 145, 97, 145)
        ' Asks for another PrintPage call while Page is below AllPage.
        e.HasMorePages = (doR.AllPage > doR.Page)
    End Sub

    ''' <summary>
    ''' Draws one body row at y1 according to jy.Gubun. y1 is a copy, so when a note line is added
    ''' here the caller must advance past it on its own.
    ''' </summary>
    Private Sub DrawPrescriptions(dPrt As clsDrawPrint, jy As DoctorJy, y1 As Integer)
        Dim y2 As Integer = y1 + 1

        Dim myungPo, ilsuPo, haesuPo, chongtoPo, chktoPo As PositionStruct
        ' With DisplayTime on, the name and number columns end at 64, leaving 65 to 100 for the
        ' time slots. Otherwise the name runs to 80, the numbers follow it, and ilsuPo moves to
        ' the far right.
        If doR.DisplayTime Then
            myungPo = New PositionStruct With {.X1 = 4, .X2 = 50}
            ilsuPo = New PositionStruct With {.X1 = 50, .X2 = 55}
            haesuPo = New PositionStruct With {.X1 = 55, .X2 = 60}
            chongtoPo = New PositionStruct With {.X1 = 60, .X2 = 62}
            chktoPo = New PositionStruct With {.X1 = 62, .X2 = 64}
        Else
            myungPo = New PositionStruct With {.X1 = 4, .X2 = 80}
            haesuPo = New PositionStruct With {.X1 = 80, .X2 = 85}
            chongtoPo = New PositionStruct With {.X1 = 85, .X2 = 87}
            chktoPo = New PositionStruct With {.X1 = 87, .X2 = 89}
            ilsuPo = New PositionStruct With {.X1 = 89, .X2 = 94}
        End If

        Select Case jy.Gubun.ToUpper
            Case "PRN"
                dPrt.Font("굴림", 10, FontStyle.Regular, GraphicsUnit.Point, 1, False)
                dPrt.myText_ForVB(jy.Dupprn & "· " & jy.Myung, y1, y2, myungPo.X1, myungPo.X2, "L", , , , 1)
                ' Each value sits one span over from the variable names: Yongbup goes in ilsuPo,
                ' Ilto in haesuPo, Haesu in chongtoPo and Chongto in chktoPo. The JY case places
                ' them the same way.
                dPrt.myText_ForVB(GetStr(jy.Yongbup, 0), y1, y2, ilsuPo.X1, ilsuPo.X2, "L")
                dPrt.myText_ForVB(GetStr(CStr(jy.Ilto), 0), y1, y2, haesuPo.X1, haesuPo.X2, "L")
                dPrt.myText_ForVB(GetStr(CStr(jy.Haesu), 0), y1, y2, chongtoPo.X1, chongtoPo.X2, "L")
                dPrt.myText_ForVB(GetStr(CStr(jy.Chongto), 0), y1, y2, chktoPo.X1, chktoPo.X2, "L")
            Case "KIBON"
                dPrt.Font("굴림", 10, FontStyle.Regular, GraphicsUnit.Point, 1, False)
                dPrt.myText_ForVB(jy.Myung, y1, y2, 4, 95, "L", , , , 1)
            Case "JY"
                ' Rows with a nonzero Dup1 are indented to 6 and drawn without their number.
                If jy.Dup1 <> 0 Then
                    dPrt.Font("굴림", 10, FontStyle.Regular, GraphicsUnit.Point, 1, False)
                    dPrt.myText_ForVB("· " & jy.Myung, y1, y2, 6, myungPo.X2, "L", , , , 1)
                Else
                    dPrt.Font("굴림", 10, FontStyle.Regular, GraphicsUnit.Point, 1, False)
                    dPrt.myText_ForVB(jy.Num & "· " & jy.Myung, y1, y2, myungPo.X1, myungPo.X2, "L", , , , 1)
                End If

                dPrt.Font("굴림", 10, FontStyle.Regular, GraphicsUnit.Point, 1, False)
                dPrt.myText_ForVB(GetStr(jy.Yongbup, 0), y1, y2, ilsuPo.X1, ilsuPo.X2, "C")
                dPrt.myText_ForVB(jy.Ilto, y1, y2, haesuPo.X1, haesuPo.X2, "R")
                dPrt.myText_ForVB(jy.Haesu, y1, y2, chongtoPo.X1, chongtoPo.X2, "R")
                dPrt.myText_ForVB(jy.Chongto, y1, y2, chktoPo.X1, chktoPo.X2, "R")

                ' 투약용법 표시
                dPrt.Font("굴림", 9, FontStyle.Regular, GraphicsUnit.Point, 1, False)
                ' Time detail applies only to hCode 13, 14 and 15 rows with DisplayTime on. When
                ' the 입원처방전출력여부 flag is set it prints YongbupName, which OrderPrintReady fills
                ' only under that same flag.
                If doR.DisplayTime AndAlso (jy.Hcode = "13" Or jy.Hcode = "14" Or jy.Hcode = "15") Then
                    If BaseListData.병동.입원처방전출력여부 Then
                        dPrt.myText_ForVB(jy.YongbupName, y1, y2, 65, 94, "L")
                    Else
                        ' Draws one slot per daily count, up to four. Each slot is its TimeGubun
                        ' value and a slash followed by a short underline, so Ilto 2 draws slots
                        ' at 65 and 73.
                        If jy.Ilto >= 1 Then
                            dPrt.myText_ForVB(jy.TimeGubun1 & "/", y1, y2, 65, 68, "L")
                            dPrt.myDrawBox(67, y2, 73, y2)
                        End If
                        If jy.Ilto >= 2 Then
                            dPrt.myText_ForVB(jy.TimeGubun2 & "/", y1, y2, 73, 76, "L")
                            dPrt.myDrawBox(76, y2, 82, y2)
                        End If
                        If jy.Ilto >= 3 Then
                            dPrt.myText_ForVB(jy.TimeGubun3 & "/", y1, y2, 82, 85, "L")
                            dPrt.myDrawBox(85, y2, 91, y2)
                        End If
                        If jy.Ilto >= 4 Then
                            dPrt.myText_ForVB(jy.TimeGubun4 & "/", y1, y2, 91, 94, "L")
                            dPrt.myDrawBox(94, y2, 100, y2)
                        End If
                    End If
                End If

                ' The note goes 3 units below the row, which is the same extra space OrderPrint
                ' adds under this condition.
                If (jy.Hcode = "14" Or jy.Hcode = "15") AndAlso (jy.ExtendCode <> "" And jy.ExtendCode <> "-") Then
                    y1 += 3
                    y2 = y1 + 1
                    dPrt.myText_ForVB("☞ " & jy.ExtendCode, y1, y2, 10, 87, "L")
                End If
            Case "TEWONYAK"
                dPrt.Font("굴림", 10, FontStyle.Bold, GraphicsUnit.Point, 1, False)
                dPrt.myText_ForVB("   " & jy.Myung, y1, y2, 4, 60, "L", , , , 0)
            ' Any other Gubun draws nothing, though OrderPrint still advances past the row.
            Case Else
                Return
        End Select
    End Sub

    ''' <summary>
    ''' Rebuilds the working table from the day's jy rows. Each record is normalized, filtered and
    ''' converted to a print group code, merged with any row GetModelForSum finds, and saved with
    ''' its toyakCnt.
    ''' </summary>
    Private Sub OrderDataSave(jyRepo As JyRepository, reJyRepo As ReJyRepository, ymd As String)
        Dim jyList As List(Of jyRecord)
        Dim toyakCnt As Integer
        Dim TmpChk As String = ""

        ' Dropping and recreating the table first keeps rows from an earlier call out of this
        ' day's set.
        reJyRepo.DropTable()
        reJyRepo.CreateTable()

        jyList = jyRepo.GetStructsForPrint(JR.Saup, JR.Chart, ymd, JR.Weibgu, JR.Yuhyung, JR.Jinchal, PrintType)

        ' With no source rows the table stays empty, so GetModels finds nothing and only the base
        ' and PRN sections can print.
        If jyList.Count = 0 Then Exit Sub

        Dim OriginMCode As String = ""
        For Each r In jyList
            ' A TewonYak that evaluates to zero becomes an empty string, so it can never trigger
            ' the divider row.
            If Val(r.TewonYak) = 0 Then r.TewonYak = ""

            r.Yongbup = GetStr(r.Yongbup, 0)
            r.Extendcode = GetStr(r.Extendcode, 0)

            '병원관리 분류 코드 찾아오기
            r.Gu = r.Gu?.ToUpper
            ' An "M" row found by McHcodeSeek takes its hCode from the mapping and becomes the
            ' current parent in TmpChk, with its group code kept in OriginMCode. An unfound "M"
            ' row leaves TmpChk as it was. A "P" row is forced to "99", which ConvertHCode turns
            ' into "12".
            Select Case r.Gu
                Case "M"
                    OriginMCode = ""
                    If Not McHcodeSeek(r.ysCode, r.hCode, OriginMCode) Then Exit Select
                    TmpChk = r.ysCode
                Case "P"
                    OriginMCode = ""
                    r.hCode = "99"
            End Select

            '병원관리에 있는 코드만 RJY에 옮기기
            If TmpChk <> "" And r.Gu <> "M" Then
                If New MceRepository(Hanbang).ExistMceCode(TmpChk, r.ysCode) Then
                    If OriginMCode = "03" Or
                        OriginMCode = "04" Or
                        OriginMCode = "05" Then Continue For

                    toyakCnt += 1
                Else
                    TmpChk = ""
                    toyakCnt = 0
                End If
            Else
                toyakCnt = 0
            End If
            ' A code with no mapping comes back as Nothing, which VB compares equal to "", so the
            ' next test drops the row.
            r.hCode = ConvertHCode(r.hCode, r.mCode)

            If r.hCode = "" Then Continue For

            ' When a row is already saved under the same key, its Ilto and Haesu are added into
            ' this record and its Dup is taken, so repeated orders end up as one summed row.
            Dim sumModel As DoctorJy = reJyRepo.GetModelForSum(JR, r, ymd)

            If Not sumModel Is Nothing Then
                r.Ilto += sumModel.Ilto
                r.Haesu += sumModel.Haesu
                r.Dup = sumModel.Dup
            End If

            reJyRepo.Save(JR, r, ymd, toyakCnt)
        Next
    End Sub

    ''' <summary>
    ''' Returns False when mc_code has no match, leaving hCode and jCode untouched. Otherwise it
    ''' maps the first two characters of mc_hmcode to jCode through KtRepository, then maps jCode to
    ''' hCode. For example, jCode "04" gives hCode "06", which ConvertHCode later turns into "10".
    ''' An unlisted jCode gives an empty hCode, so the caller drops the row.
    ''' </summary>
    Private Function McHcodeSeek(mcCode As String, ByRef hCode As String, ByRef jCode As String) As Boolean
        '관리코드 테이블에서 분류코드 찾기
        Dim reMcModel As McModel = McData.GetModel("mc_code, mc_hmcode", $"AND mc_code = '{SqlText(mcCode)}'", False)
        If reMcModel.code = "" Then Return False

        Dim sHCode As String = Left(reMcModel.hmcode, 2)

        jCode = New KtRepository(Hanbang).GetJCodeByHCode(sHCode)
        Select Case jCode
            Case "01" : hCode = "03"
            Case "02" : hCode = "04"
            Case "03" : hCode = "09"
            Case "04" : hCode = "06"
            Case "05" : hCode = "10"
            Case Else : hCode = ""
        End Select
        Return True
    End Function

    ''' <summary>
    ''' Gives the section heading for a group code produced by ConvertHCode. "02" and any unlisted
    ''' code give Nothing.
    ''' </summary>
    Private Function GetTitle(hCode As String) As String
        Select Case hCode
            Case "01" : Return "▶ 처치수술"
            Case "03" : Return "▶ 기  타"
            Case "04" : Return "▶ 접종코드"
            Case "05" : Return "▶ M R I"
            Case "06" : Return "▶ C   T"
            Case "07" : Return "▶ 방 사 선"
            Case "08" : Return "▶ 검  사"
            Case "09" : Return "▶ 정 신 과"
            Case "10" : Return "▶ 물리치료"
            Case "11" : Return "▶ 마  취"
            Case "12" : Return "▶ P R N"
            Case "13" : Return "▶ 투  약"
            Case "14" : Return "▶ 수  액"
            Case "15" : Return "▶ 주  사"
            Case "16" : Return "▶ 입  원"
            Case Else : Return Nothing
        End Select
    End Function

    ''' <summary>
    ''' Maps stored codes to the print group codes used by GetTitle and by the 13, 14 and 15 checks.
    ''' "04" splits by mCode: 30, 31 and 32 give "14", and any other value gives "15". Unlisted
    ''' codes, including the empty string from McHcodeSeek, give Nothing.
    ''' </summary>
    Private Function ConvertHCode(hCode As String, mCode As String) As String
        Select Case hCode
            Case "08" : Return "01"
            Case "15" : Return "02"
            Case "14" : Return "03"
            Case "13" : Return "04"
            Case "12" : Return "05"
            Case "11" : Return "06"
            Case "10" : Return "07"
            Case "09" : Return "08"
            Case "07" : Return "09"
            Case "06" : Return "10"
            Case "05" : Return "11"
            Case "99" : Return "12"
            Case "03" : Return "13"
            Case "04"
                If mCode = "30" Or mCode = "31" Or mCode = "32" Then
                    Return "14"
                Else
                    Return "15"
                End If
            Case "02" : Return "16"
            Case Else
                Return Nothing
        End Select
    End Function

    ''' <summary>
    ''' Horizontal start and end of one column span used by DrawPrescriptions.
    ''' </summary>
    Private Structure PositionStruct
        Dim X1 As Integer
        Dim X2 As Integer
    End Structure
End Class
