' Checks a drug being added to a prescription against drug-utilization tables and loads PRN or
' insulin orders into their sheets. HIRADUR2Check runs a fixed sequence of checks: listing status,
' age, pregnancy, oral liquid form, then a per-row comparison with the drugs already on the "진료내역"
' sheet. Each finding asks the user through Msg. A No answer returns False at once, so later
' checks never run, while Yes continues and may set wJy.spCode. prnRead fills one sheet and sets
' PRNExists or InsulinExists, which then drive a timer restart or a magenta tab colour.
Imports cspCalculateStructure.clsCalculateStructure
Imports cspModCommon
Imports cspModCommon.modCommon

Partial Public Class frmPrescriptions
    Inherits UserControl
    Implements IByEntrySettingsObserver
    Implements IHCheop

    ''' <summary>
    ''' Doubles single quotes and backslashes so the value can sit inside the '...' literals of the
    ''' queries below, and turns Nothing into an empty string. For example, O'Neil becomes O''Neil.
    ''' </summary>
    Private Shared Function EscapeSqlLiteral(value As String) As String
        Return If(value, "").Replace("\", "\\").Replace("'", "''")
    End Function

    ''' <summary>
    ''' Returns True when no check fires or the user confirms every prompt. Ymd is the yyyymmdd text
    ''' compared against each table's adpt_fr_dt..adpt_to_dt range, so string ordering stands in for
    ''' date ordering.
    ''' </summary>
    Public Function HIRADUR2Check(wJr As jrRecord, wJy As jyRecord, Ymd As String, wWj As wjtRecord) As Boolean
        Dim Rs As DataTable
        Dim SQL As String
        Dim I As Long
        Dim j1 As String, j2 As String
        Dim N As Integer
        Dim UpCode As String
        Dim TmpNaeyong As String
        Dim GubunA As String
        Dim GubunB As String
        Dim DanJi As String
        Dim NewNuri As String = ""
        Dim ReadNu As String
        Dim ReadNam As String
        Dim AgePrs As String
        Dim MsgText As String = ""
        Dim DBCode As String
        Dim MyMsg As String

        MyMsg = ""
        ' Sorting by adpt_fr_dt descending puts the newest matching entry in row 0, and only that
        ' row is read.
        SQL = " SELECT medc_cd, medc_inf_type, rmk FROM tbjbd48 "
        SQL += " WHERE medc_cd = '" & EscapeSqlLiteral(wJy.yCode) & "' "
        SQL += " AND medc_inf_type IN ( 'A', 'B', 'C', 'D' ) "
        SQL += " AND adpt_type = '0' "
        SQL += " AND '" & EscapeSqlLiteral(Ymd) & "' BETWEEN adpt_fr_dt AND adpt_to_dt "
        SQL += " ORDER BY adpt_fr_dt DESC "
        Rs = My_SELECT(DbConnection, SQL, WSREC.DBDir) '금기문제

        If Rs.Rows.Count > 0 Then
            Dim codGubun As String = Trim(Rs.Rows(0)("medc_inf_type") & "")
            Dim CodGm As String = Trim(Rs.Rows(0)("RMK") & "")
            ' The query already limits the type to A–D, so MyMsg is empty only if the stored
            ' letter's case is unusual; an empty message skips the prompt.
            Select Case UCase(codGubun)
                Case "A"
                    MyMsg = wJy.Myung & "[" & wJy.yCode & "] 은(는) 안정성문제로 급여중지되었습니다.!!" & vbCrLf & vbCrLf & "금기사유===>" & vbCrLf & CodGm
                Case "B"
                    MyMsg = wJy.Myung & "[" & wJy.yCode & "] 은(는) 허가취소되었습니다.!!" & vbCrLf & vbCrLf & "금기사유===>" & vbCrLf & CodGm
                Case "C"
                    MyMsg = wJy.Myung & "[" & wJy.yCode & "] 은(는) 급여중지되었습니다.!!" & vbCrLf & vbCrLf & "금기사유===>" & vbCrLf & CodGm
                Case "D"
                    MyMsg = wJy.Myung & "[" & wJy.yCode & "] 은(는) 제한적 급여중지되었습니다.!!" & vbCrLf & vbCrLf & "금기사유===>" & vbCrLf & CodGm
            End Select
            If Trim(MyMsg) <> "" Then
                If Msg(MyMsg & vbCrLf & vbCrLf & "그래도 처방하시겠습니까?", MessageBoxButtons.YesNo, 2, "") = DialogResult.No Then
                    Rs = Nothing
                    Return False
                End If
            End If
        End If
        ' Without an ingredient code (Sungbun), none of the later queries has a key, so the age,
        ' pregnancy, liquid and sheet checks are all skipped and the drug passes.
        Rs = Nothing

        If Trim(wJy.Sungbun) = "" Then Return True

        MsgText = ""
        '1.성분코드에 해당하는 원내수가약제 점검
        If Not DurAgeNot(wJy.Sungbun, wJy.yCode, Ymd) Then
            '2.나이 DUR점검
            SQL = " SELECT gnl_nm_cd, spc_age, spc_age_unit, age_prs_cnd_cd FROM tbjbd44 "
            SQL += " WHERE gnl_nm_cd = '" & EscapeSqlLiteral(wJy.Sungbun) & "' "
            SQL += " AND '" & EscapeSqlLiteral(Ymd) & "' BETWEEN adpt_fr_dt AND adpt_to_dt "
            SQL += " AND adpt_type = '0' "
            SQL += " ORDER BY adpt_fr_dt DESC "
            Rs = My_SELECT(DbConnection, SQL, WSREC.DBDir)

            ' Unlike the other table checks, every matching age row is tested. DurAgeCheck
            ' receives MsgText, whose text the dialog then shows. spc_age must be numeric text
            ' because it goes through CDbl.
            If Rs.Rows.Count > 0 Then
                For I = 0 To Rs.Rows.Count - 1
                    ReadNu = Trim(Rs.Rows(I)("spc_age") & "")
                    ReadNam = Trim(Rs.Rows(I)("spc_age_unit") & "")
                    AgePrs = Trim(Rs.Rows(I)("age_prs_cnd_cd") & "")

                    If DurAgeCheck(Ymd, wWj.Jumin, CDbl(ReadNu), ReadNam, AgePrs, wJy.yCode, wJy.Myung, MsgText, wJy.Etc7) Then
                        If Msg(MsgText & vbCrLf & "그래도 처방하시겠습니까?", MessageBoxButtons.YesNo, 2, "") = DialogResult.No Then
                            Rs = Nothing
                            Return False
                        End If
                    End If
                Next I
            End If
            Rs = Nothing
        End If

        '3.임부금기처리
        MsgText = ""
        ' Runs only for female patients whose record date is on or after the cutoff and whose
        ' Gongje is "1". The comparison is on yyyymmdd strings.
        If UCase(wJr.Sex) = "F" And Trim(wJr.Ymd) >= "20090401" And Trim(wJr.Gongje) = "1" Then
            SQL = " SELECT elmt_cd, contrad_grade, incomp_reason FROM tbjbd63 "
            SQL += " WHERE elmt_cd = '" & EscapeSqlLiteral(wJy.Sungbun) & "' "
            SQL += " AND adpt_type = '0' "
            SQL += " AND '" & EscapeSqlLiteral(Ymd) & "' BETWEEN adpt_fr_dt AND adpt_to_dt "
            SQL += " ORDER BY adpt_fr_dt DESC "
            Rs = My_SELECT(DbConnection, SQL, WSREC.DBDir) '임부금기문제

            If Rs.Rows.Count > 0 Then
                If Trim(wJr.Gongje) >= "1" Then
                    Dim codGradeLevel As String = Trim(Rs.Rows(0)("contrad_grade") & "")
                    Dim CodGm As String = Trim(Rs.Rows(0)("incomp_Reason") & "")
                    ' Only grades 1, 2 and M produce a prompt. Any other grade leaves MsgText
                    ' empty and passes silently.
                    Select Case UCase(codGradeLevel)
                        Case "1"
                            MsgText = wJy.Myung & "[" & wJy.yCode & "] 은(는) 임부금기(1등급)입니다.!!" & vbCrLf & vbCrLf & "금기사유===>" & vbCrLf & CodGm
                        Case "2"
                            MsgText = wJy.Myung & "[" & wJy.yCode & "] 은(는) 임부금기(2등급)입니다.!!" & vbCrLf & vbCrLf & "금기사유===>" & vbCrLf & CodGm
                        Case "M"
                            MsgText = wJy.Myung & "[" & wJy.yCode & "] 은 임부금기(1등급 또는 2등급)입니다" & vbCrLf & vbCrLf & "금기사유===>" & vbCrLf & CodGm
                    End Select
                    If Trim(MsgText) <> "" Then
                        If Msg(MsgText & vbCrLf & vbCrLf & "그래도 처방하시겠습니까?", MessageBoxButtons.YesNo, 2, "") = DialogResult.No Then
                            Rs = Nothing
                            Return False
                        End If
                    End If
                End If
            End If
            Rs = Nothing
        End If


        '4.내용액제&처방사유 적용
        GubunA = ""
        GubunB = ""
        Dim ContainLiquid As Boolean = False
        MsgText = ""
        ' Applies from the cutoff date to patients aged 12 or older. GubunA is characters 7–9 of
        ' the ingredient code, since Mid is 1-based; for "123401ALQ" it gives "ALQ".
        If Trim(wJr.Ymd) >= "20120101" And wJr.Age >= 12 Then
            GubunA = UCase(Mid(wJy.Sungbun, 7, 3))  '성분코드의 제형구분
            If GubunA = "ALQ" Or GubunA = "ASY" Or GubunA = "ASS" Or GubunA = "AEL" Or GubunA = "ALE" Then
                ' liquidToMedSeek gives the initial verdict, and the steps below only ever clear
                ' it. Jy25 values 222 and 234 exempt the drug.
                ContainLiquid = liquidToMedSeek(wJy.Sungbun, Ymd)
                If ContainLiquid Then
                    DanJi = Trim(wJy.Jy25)
                    If DanJi = "222" Or DanJi = "234" Then
                        ContainLiquid = False
                    End If
                End If

                ' Every form code in the list above starts with "A", so this test is already true
                ' here and any ingredient beginning "2323" is exempt.
                If Strings.Left(wJy.Sungbun, 4) = "2323" And Mid(wJy.Sungbun, 7, 1) = "A" Then
                    ContainLiquid = False
                End If

                ' Exemptions by the first four characters: each listed prefix is cleared only for
                ' the one form named beside it. For example, "1893" is exempt only as ASS.
                GubunB = UCase(Strings.Left(wJy.Sungbun, 4))
                Select Case GubunB
                    Case "1893"
                        If UCase(Mid(wJy.Sungbun, 7, 3)) = "ASS" Then
                            ContainLiquid = False
                        End If
                    Case "2096", "2150", "4172"
                        If UCase(Mid(wJy.Sungbun, 7, 3)) = "ASY" Then
                            ContainLiquid = False
                        End If
                    Case "1099", "1776", "1586", "2289", "3038", "3793"
                        If UCase(Mid(wJy.Sungbun, 7, 3)) = "ALQ" Then
                            ContainLiquid = False
                        End If
                End Select

                If ContainLiquid Then
                    MsgText = wJy.Myung & "[" & wJy.yCode & "] 은(는) 내용액제(시럽 및 현탁액 등)입니다." & vbCrLf & vbCrLf & _
                        " 동일성분의 정제 또는 캡술제가 있는 내용액제를 투여한 경우 인정기준외에 전액을 환자가 부담해야합니다." & vbCrLf & vbCrLf & _
                        " 처방하시려면 처방사유(JT017)를 기재하여야 합니다.!!"
                    If Msg(MsgText & vbCrLf & vbCrLf & "그래도 처방하시겠습니까?", MessageBoxButtons.YesNo, 2, "") = DialogResult.No Then
                        Return False
                    Else
                        ' JT017 records the reason for prescribing the liquid. The duplicate check
                        ' further down can overwrite it with JT012 on the same wJy.
                        wJy.spCode = "JT017" '처방사유 적용
                    End If
                End If
            End If
        End If

        MsgText = ""


        Dim colSpreadCode As FarPoint.Win.Spread.SheetView = PrescriptionSpread.Sheets("진료내역")
        ' iCol looks up a column's index by its header title, so the sheet's headers must keep
        ' these exact names.
        Dim iCol As TagStrFunc(Of String, Integer) = Function(titleName) colSpreadCode.Columns(titleName).Index

        '실제 처방중인 약품과 비교
        For N = 0 To colSpreadCode.GetLastNonEmptyRow(FarPoint.Win.Spread.NonEmptyItemFlag.Data)
            ' A row is skipped only when it is both hidden and marked DC "1". A hidden row without
            ' the mark, or a visible marked row, is still compared.
            If colSpreadCode.Rows(N).Visible = False And Trim(colSpreadCode.Cells(N, iCol("DC")).Value) = "1" Then
                '사용안함으로 처리된 약제는 적용 안함
                GoTo DurNexts
            End If

            UpCode = Trim(colSpreadCode.Cells(N, iCol("코드")).Value)
            TmpNaeyong = Trim(colSpreadCode.Cells(N, iCol("명칭")).Value)
            j1 = Trim(colSpreadCode.Cells(N, iCol("항")).Value)
            j2 = Trim(colSpreadCode.Cells(N, iCol("목")).Value)
            DBCode = Trim(colSpreadCode.Cells(N, iCol("전산코드")).Value)
            NewNuri = Trim(colSpreadCode.Cells(N, iCol("성분코드")).Value)


            '소아에 대해 중복처방항목 제외
            If Trim(NewNuri) <> "" And Trim(DBCode) <> "" Then

                ' Flags a duplicate ingredient when these all hold: the date is past the cutoff,
                ' Weibgu is "2", both drugs are 03/10 in 항/목, they share the first four code
                ' characters and the 7th, and the codes differ. For example, "123401ATB" and
                ' "123402ATB" match. The code test keeps a drug from matching its own row.
                If Trim(Ymd) >= "20081001" And Trim(wJr.Weibgu) = "2" _
                  And Trim(wJy.hCode) = "03" And Trim(wJy.mCode) = "10" _
                  And Trim(j1) = "03" And Trim(j2) = "10" _
                  And Strings.Left(wJy.Sungbun, 4) = Strings.Left(NewNuri, 4) _
                  And Mid(wJy.Sungbun, 7, 1) = Mid(NewNuri, 7, 1) _
                  And Trim(wJy.ysCode) <> Trim(UpCode) Then
                    MsgText = wJy.Myung & "[" & wJy.yCode & "] 과(와) " & TmpNaeyong & "[" & DBCode & "] 은(는) 같은성분의 의약품입니다."
                    If Msg(MsgText & vbCrLf & "그래도 처방하시겠습니까?", MessageBoxButtons.YesNo, 2, "") = DialogResult.No Then
                        Return False
                    Else
                        wJy.spCode = "JT012"
                    End If
                End If

                ' If DurNot holds for the ingredient pair under either the new drug's code or the
                ' row's 전산코드, the combination query is skipped for that row.
                If DurNot(wJy.Sungbun, NewNuri, wJy.yCode, Ymd) OrElse DurNot(wJy.Sungbun, NewNuri, DBCode, Ymd) Then GoTo DurNexts

                ' Looks up the pair only as (new drug, existing row) in dur_cd_a/dur_cd_b order.
                ' Any row valid on Ymd counts as a contraindicated combination.
                SQL = " SELECT dur_cd_a, dur_cd_b, incomp_medc_dt, unit_type FROM tbjbd43 "
                SQL += " WHERE dur_cd_a = '" & EscapeSqlLiteral(wJy.Sungbun) & "' "
                SQL += " AND dur_cd_b = '" & EscapeSqlLiteral(NewNuri) & "' "
                SQL += " AND '" & EscapeSqlLiteral(Ymd) & "' BETWEEN adpt_fr_dt AND adpt_to_dt "
                SQL += " AND adpt_type = '0' "
                Rs = My_SELECT(DbConnection, SQL, WSREC.DBDir) '병용금기문제
                If Rs.Rows.Count > 0 Then
                    MsgText = wJy.Myung & "[" & wJy.yCode & "] 과(와) " & TmpNaeyong & "[" & DBCode & "] 은(는) 병용금기입니다."
                    If Msg(MsgText & vbCrLf & "그래도 처방하시겠습니까?", MessageBoxButtons.YesNo, 2, "") = DialogResult.No Then
                        Rs = Nothing
                        Return False
                    End If
                End If
                Rs = Nothing
            End If
DurNexts:
        Next N

        Return True
    End Function

    ''' <summary>
    ''' Handles only ysGu A, B, D and E; any other value returns with ysGu unchanged. str100 keeps
    ''' ysGu as passed, so "a" matches case A and is shown as "a(100/50)".
    ''' </summary>
    Public Sub selectMessage(ysCode As String, ysMyung As String, ByRef ysGu As String, notSelect As String, Multiple As String)
        Dim str100 As String = ""
        Select Case UCase(ysGu)
            Case "A"
                str100 = ysGu & "(100/50)"
                ' With notSelect "1", the code's optional-benefit class is cleared and no prompt
                ' is shown.
                If Trim(notSelect) = "1" Then
                    ysGu = ""
                    Exit Sub
                End If
            Case "B"
                str100 = ysGu & "(100/80)"
                If Trim(notSelect) = "1" Then
                    ysGu = ""
                    Exit Sub
                End If
            Case "D"
                str100 = ysGu & "(100/30)"
                If Trim(notSelect) = "1" Then
                    ysGu = ""
                    Exit Sub
                End If
            Case "E"
                str100 = ysGu & "(100/90)"
                If Trim(notSelect) = "1" Then
                    ysGu = ""
                    Exit Sub
                End If
            Case Else
                Exit Sub
        End Select

        ' Asks only when Multiple is "1". No changes ysGu to "0" for ordinary insurance; Yes keeps
        ' the letter.
        If Trim(Multiple) = "1" Then
            If Msg(ysCode & "[" & ysMyung & "] 은(는)" & vbCrLf & "`보험`또는 `예비급여[" & str100 & "]`로 산정할 수 있는 코드입니다.!!" & vbCrLf & "산정지침을 확인하여 `보험`또는 `예비급여`로 적용하세요.!!" & vbCrLf & "`예비급여`로 적용하시겠습니까?" & vbCrLf & vbCrLf & " 예(Y) => 예비급여로적용" & vbCrLf & " 아니오(N) => 급여로 적용", MessageBoxButtons.YesNo, 1, "") = DialogResult.No Then
                ysGu = "0"
            End If
        End If
    End Sub

    ''' <summary>
    ''' riRead chooses the insulin sheet over the PRN sheet. Only the matching existence flag is
    ''' reset, so after a PRN read InsulinExists still holds the result of the last insulin read.
    ''' </summary>
    Private Sub prnRead(Ymd As String, Jinchal As String, Optional riRead As Boolean = False)
        Dim I As Integer
        Dim wYmd As String = ""

        Dim SP As FarPoint.Win.Spread.SheetView = If(riRead, PrescriptionSpread.Sheets("인슐린처방"), PrescriptionSpread.Sheets("PRN"))

        Dim CheckAvailablePRN As Boolean = SettingsBool.진료실_ShowAvailablePRN

        If Not riRead Then
            PRNExists = False
        End If
        If riRead Then
            InsulinExists = False
        End If

        Dim odrs As List(Of OdrModel) = OdrRepository.GetOdrsToPutPrnReadMethod(CurrentRecord.Saup, CurrentRecord.Chart, Ymd, _itemRecord.Ibymd, PGNAME, riRead)
        ' With the setting on, orders whose end date (eymd) is before Ymd are dropped. The test is
        ' a string comparison on yyyymmdd values.
        If CheckAvailablePRN Then
            odrs = odrs.Where(Function(odr) odr.eymd >= Ymd).ToList()
        End If

        For Each model In odrs
            model.yongbup = GetStr(model.yongbup, 0)
            ' The sheet grows in blocks of 100 rows when the write index reaches RowCount.
            If I >= SP.RowCount Then SP.RowCount = SP.RowCount + 100
            ' The date appears only on the first row of each run of orders sharing ymd, so the
            ' display depends on the order the repository returns. Val and Format turn yyyymmdd
            ' into yyyy-mm-dd.
            If wYmd <> model.ymd Then
                SP.Cells(I, SP.Columns("일자").Index).Value = Format(Val(model.ymd), "0000-00-00")
                wYmd = model.ymd
            End If

            If Not riRead Then
                If Not PRNExists Then
                    ' An order counts as active when it starts on or before the current record's
                    ' date and ends strictly after it.
                    If model.ymd <= CurrentRecord.Ymd And model.eymd > CurrentRecord.Ymd Then
                        PRNExists = True
                    End If
                End If
            Else
                If Not InsulinExists Then
                    If model.ymd <= CurrentRecord.Ymd And model.eymd > CurrentRecord.Ymd Then
                        InsulinExists = True
                    End If
                End If
            End If


            SP.Cells(I, SP.Columns("코드").Index).Value = model.code
            SP.Cells(I, SP.Columns("명칭").Index).Value = model.myung
            SP.Cells(I, SP.Columns("종료일자").Index).Value = Format(Val(model.eymd), "0000-00-00")

            ' An end date on or before Ymd is shown in red, and a later one in blue.
            If model.eymd <= Ymd Then
                SP.Cells(I, SP.Columns("종료일자").Index).ForeColor = Color.Red
            Else
                SP.Cells(I, SP.Columns("종료일자").Index).ForeColor = Color.Blue
            End If

            SP.Cells(I, SP.Columns("일투").Index).Value = RoundD(model.ilto, 4, False, "")
            SP.Cells(I, SP.Columns("D").Index).Value = model.haesu
            SP.Cells(I, SP.Columns("총투").Index).Value = model.chongto
            SP.Cells(I, SP.Columns("용법").Index).Value = model.yongbup
            ' The single-dose, minimum-interval and daily-maximum columns exist for PRN orders
            ' only.
            If Not riRead Then
                SP.Cells(I, SP.Columns("1회용량").Index).Value = model.onedose
                SP.Cells(I, SP.Columns("최소투여간격").Index).Value = model.interval
                SP.Cells(I, SP.Columns("1일최대사용량").Index).Value = model.maxhaesu
            End If
            SP.Cells(I, SP.Columns("참고사항").Index).Value = model.chamgo
            SP.Cells(I, SP.Columns("항").Index).Value = model.hcode
            SP.Cells(I, SP.Columns("목").Index).Value = model.mcode
            SP.Cells(I, SP.Columns("UserName").Index).Value = model.username
            SP.Cells(I, SP.Columns("Auto").Index).Value = model.auto
            SP.Cells(I, SP.Columns("입력일시").Index).Value = model.indate
            SP.Cells(I, SP.Columns("날짜").Index).Value = model.ymd

            I += 1
        Next

        ' Either flag, including a leftover InsulinExists, leads to the highlighting below.
        ' Otherwise the routine ends with no visual change.
        If PRNExists Or InsulinExists Then GoTo BlinkCommit


        Exit Sub

BlinkCommit:
        ' Calling Stop before Start restarts OrderTimer's interval from zero. Without blinking,
        ' each tab with active orders turns magenta instead.
        If UseBlink Then
            OrderTimer.Stop()
            OrderTimer.Start()
        Else
            If PRNExists Then
                SheetTabColor("PRN", Color.Magenta)
            End If
            If InsulinExists Then
                SheetTabColor("인슐린처방", Color.Magenta)
            End If
        End If
    End Sub
End Class
