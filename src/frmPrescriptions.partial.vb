' Prescription-entry helpers for the frmPrescriptions control look up per-code database values,
' choose a special code for a row, reconcile a selection code, and guard new entries against
' period limits and duplicates. SprInput shows any extra drug note, hands the row to its
' five-argument overload, then sends the resulting code to the disease recommender unless that
' popup is turned off in settings. The methods share form state: CurrentRecord for the visit, the
' PrescriptionSpread sheets for entered rows, frmSkCodes for special codes and Public_Main for
' defaults. Queries run through My_SELECT on DbConnection, with single quotes doubled in embedded
' values.
Imports Common
Imports cspAI
Imports cspAI.Contracts
Imports cspCalculateStructure
Imports cspModCommon
Imports cspModComSpread
Imports FarPoint.Win.Spread
Imports FarPoint.Win.Spread.Model
Imports System.Data.SqlClient
Imports cspControls
Imports ComPublic.Prescription
Imports System.Drawing.Drawing2D
Imports System.Text.RegularExpressions
Imports DevExpress.Utils
Imports cspModels
Imports DevExpress.Xpo
Imports System.Math
Imports DevExpress.DataAccess
Imports cspCalculateStructure.clsCalculateStructure
Imports DevExpress.XtraRichEdit.Model
Partial Public Class frmPrescriptions
    Inherits System.Windows.Forms.UserControl

    ''' <summary>
    ''' Reads drc_etc2 for the code from drugrequiredcheck. When rows exist, Type takes the first
    ''' row's value and the result is True; otherwise Type is set to an empty string and the result
    ''' is False.
    ''' </summary>
    Private Function DRCTableChk(ByVal yCode As String, ByRef Type As String) As Boolean

        DRCTableChk = False

        Dim sSql As String
        Dim rs As DataTable
        Dim RecordCount As Integer

        sSql = String.Format(" SELECT drc_etc2 FROM drugrequiredcheck WHERE drc_edicd = '{0}' ", Replace(yCode, "'", "''"))
        rs = My_SELECT(DbConnection, sSql, WSREC.DBDir)
        RecordCount = rs.Rows.Count
        If RecordCount <> 0 Then
            Type = rs.Rows(0)("drc_etc2")
            DRCTableChk = True
        Else
            Type = ""
            DRCTableChk = False
        End If
        rs = Nothing

    End Function

    '특정기호 처리: Wecode 입력유무로 특정기호 설정

    Private Function PDSExChk(ByVal tJy As jyRecord) As String

        ' Later checks overwrite earlier ones, so they rank from lowest to highest. A listed
        ' special code gives 01. Weibgu 1 gives 02, or clears the result when Wecode is empty. The
        ' stat checkbox gives 03, and a non-empty Yewe gives 04. Example: V193 present, Weibgu 1,
        ' empty Wecode and empty Yewe yield an empty string.
        PDSExChk = ""

        With frmSkCodes.SkSpread.Sheets(0)
            If .GetLastNonEmptyRow(NonEmptyItemFlag.Data) > -1 Then
                For I As Integer = 0 To .RowCount - 1
                    ' Only the first four characters of each 특정기호 cell are compared, so longer
                    ' values that begin with a listed code also match.
                    Dim tmp2 As String = Strings.Left(Trim(CellX(frmSkCodes.SkSpread.Sheets(0), I, "특정기호").Value), 4)
                    If tmp2 = "V027" OrElse tmp2 = "V193" OrElse tmp2 = "V194" OrElse tmp2 = "V302" Then
                        PDSExChk = "01"
                    End If
                Next
            End If
        End With

        If CurrentRecord.Weibgu = "1" Then
            If tJy.Wecode = "" Then
                PDSExChk = ""
            Else
                PDSExChk = "02"
            End If
        End If


        If Public_Main.chk_Stat.checked = True Then
            PDSExChk = "03"
        End If

        If tJy.Yewe <> "" Then
            PDSExChk = "04"
        End If

    End Function

    ''' <summary>
    ''' Returns Gu unchanged when it equals ysGu, ignoring case. When Gu is 0, A, B, D or E, a
    ''' notSelect of 1 clears the result; otherwise ysGu replaces Gu if ysGu is also in that set.
    ''' Example: Gu b with ysGu D gives D, and Gu C with ysGu D gives C.
    ''' </summary>
    Public Function getSelectGu(ByVal Gu As String, ByVal ysGu As String, Optional ByVal notSelect As String = "") As String
        Dim nRes As String = Gu
        If UCase(Gu) = UCase(ysGu) Then
            getSelectGu = nRes
        Else
            Select Case UCase(Gu)
                Case "0", "A", "B", "D", "E"
                    If Trim(notSelect) = "1" Then
                        getSelectGu = ""
                        Exit Function
                    End If

                    Select Case UCase(ysGu)
                        Case "0", "A", "B", "D", "E"
                            nRes = ysGu
                    End Select
            End Select

            getSelectGu = nRes
        End If
    End Function

    Public Function SprInput(ByVal dto As Prescription.Models.SprInputDto) As wysRecord

        Dim MedinfoEtc1 As String = ""

        ' A non-empty note from MedinfoEtc1Chk is shown before the row is processed.
        If CsChk.MedinfoEtc1Chk(Hanbang, dto.ysCode, MedinfoEtc1) Then
            If MedinfoEtc1 <> "" Then
                Msg(MedinfoEtc1, MessageBoxButtons.OK, 1, "")
            End If
        End If

        SprInput = Nothing

        Dim f As wysRecord = SprInput(dto, False, False, False, False)

        If Not SettingsBool.AI_NoAutoPopup_상병추천 Then
            If Not String.IsNullOrWhiteSpace(f.yCode) Then
                ' SendDisease is passed as the callback that receives the recommender's results
                ' for this single code.
                _diseaseRecommander.Recommand(New List(Of String) From {f.yCode}, AddressOf SendDisease)
            End If
        End If

        Return f


    End Function


    ''' <summary>
    ''' For a past-history row (hCode 03, mCode 10) with a total below 1, writes
    ''' Public_Main.SCHONGTO into the 총 cell of dto.row. This happens only when SCHONGTO exceeds 1,
    ''' neither fix flag is set, and the history-repeat setting is not keeping the total. And does
    ''' not short-circuit, so every condition is evaluated.
    ''' </summary>
    Private Sub SetChongtoInToyak(ByVal dto As Prescription.Models.SprInputDto, ByVal tJy As jyRecord, ByVal dChongto As Integer)
        '===>하나의 병명하에서 사용될 총투여량 체크
        If Not (dto.hisYes AndAlso modCommon.BaseListR.진료실.과거력반복총투유지) Then
            If Strings.Trim(tJy.hCode) = "03" And Strings.Trim(tJy.mCode) = "10" And dChongto < 1 Then     '과거력

                With PrescriptionSpread.Sheets("진료내역")
                    If Not dto.mcChongtoFix And dto.HotkeyChongtoFix <> "1" Then
                        If Public_Main.SCHONGTO > 1 Then CellX(PrescriptionSpread.Sheets("진료내역"), dto.row, "총").Value = Public_Main.SCHONGTO
                    End If
                End With
            End If

        End If


    End Sub


    ''' <summary>
    ''' Uses the same row test as SetChongtoInToyak, but fills the D cell from Public_Main.SHAESU
    ''' when it exceeds 1 and WSREC.Setup83 is Y. It skips the fix-flag and history-setting checks.
    ''' </summary>
    Private Sub SetHaesuInToyak(ByVal dto As Prescription.Models.SprInputDto, ByVal tJy As jyRecord, ByVal dChongto As Integer)
        '===>하나의 병명하에서 사용될 총투여량 체크
        If Strings.Trim(tJy.hCode) = "03" And Strings.Trim(tJy.mCode) = "10" And dChongto < 1 Then     '과거력
            With PrescriptionSpread.Sheets("진료내역")
                If Public_Main.SHAESU > 1 And UCase(Strings.Trim(WSREC.Setup83)) = "Y" Then
                    CellX(PrescriptionSpread.Sheets("진료내역"), dto.row, "D").Value = Public_Main.SHAESU
                End If
            End With
        End If

    End Sub

    ''' <summary>
    ''' Applies period limits to a code only on visits of type 04 or 05; other types, or a visit
    ''' date that does not parse, pass at once. dayCheck holds tab-separated rules. Each rule has
    ''' pipe-separated fields: length, unit (주, 개월 or 년), allowed count, a calendar-aligned flag,
    ''' and 분리 to count only the same Weibgu. The result is False only when the user answers No to
    ''' an over-limit warning.
    ''' </summary>
    Private Function ysCode_정기체크(ByVal ysCode As String, ByVal dayCheck As String) As Boolean
        ysCode_정기체크 = False

        Dim rs As DataTable
        Dim sSql As String
        Dim Ymd As Date, StYmd As Date, endYmd As Date
        Dim Dates As String, Day As Integer, Over As Integer
        Dim Cals As String
        Dim tmp As String
        Dim tmpccon As String

        Dim delim As String

        If CurrentRecord.Yuhyung <> "04" And CurrentRecord.Yuhyung <> "05" Then
            ysCode_정기체크 = True
            Exit Function
        End If

        tmp = sFormat(CurrentRecord.Ymd, "0000-00-00")
        If Not IsDate(tmp) Then
            ysCode_정기체크 = True
            Exit Function
        End If

        Ymd = CDate(tmp)
        StYmd = Ymd

        For Each gStr As String In Split(dayCheck, vbTab)
            delim = "|"
            Dim asrs = Split(gStr, delim)
            ' Rules with fewer than five fields are skipped.
            If asrs.Length < 5 Then Continue For

            ' Reset for each rule, because an aligned rule moves StYmd.
            StYmd = Ymd

            Dates = asrs(0)
            Cals = asrs(1)
            Over = Val(asrs(2))
            tmp = asrs(3)
            tmpccon = asrs(4)

            Day = Val(Dates)
            Select Case Cals
                '-------------------------------------
                Case "주"
                    If tmp = "1" Then
                        ' Weekday gives 1 for Sunday by default, so StYmd becomes the Saturday of
                        ' the visit week; a Wednesday (4) moves 3 days ahead. For Day 2, the
                        ' window starts 13 days before that Saturday.
                        StYmd = Ymd.AddDays(7 - Weekday(Ymd))
                    End If
                    endYmd = StYmd.AddDays(-Day * 7 + 1)
                Case "개월"
                    If tmp = "1" Then
                        ' Aligned months run from the first of the month Day-1 months back to the
                        ' last day of the visit month. Unaligned, Day 1 from the 15th spans the
                        ' 16th of the previous month to the visit day.
                        StYmd = Format(Ymd, "yyyy-MM-") & DateTime.DaysInMonth(Ymd.Year, Ymd.Month)
                        endYmd = New Date(Ymd.Year, Ymd.Month, 1).AddMonths(1 - Day)
                    Else
                        endYmd = StYmd.AddMonths(-Day).AddDays(1)
                    End If
                Case "년"
                    If tmp = "1" Then
                        ' Aligned years end on 31 December of the visit year; Day 1 then covers 1
                        ' January to 31 December.
                        StYmd = Format(Ymd, "yyyy-12-31")
                    End If
                    endYmd = StYmd.AddYears(-Day).AddDays(1)
                ' An unknown unit ends the whole check as passed, so any later rules are skipped.
                Case Else
                    ysCode_정기체크 = True

                    Exit Function
            End Select

            Dim tmpDate = New List(Of String)
            Dim chartTableName As String = HistoryTableNameSeek(CurrentRecord.Chart, Hanbang)
            sSql = " SELECT dd_ymd FROM " & chartTableName
            sSql = sSql & " WHERE dd_saup = '" & Replace(CurrentRecord.Saup, "'", "''") & "' "
            sSql = sSql & " AND dd_chart = '" & Replace(CurrentRecord.Chart, "'", "''") & "' "
            sSql = sSql & " AND dd_ymd >= '" & Format(endYmd, "yyyyMMdd") & "' "
            sSql = sSql & " AND dd_ymd <= '" & Format(StYmd, "yyyyMMdd") & "' "
            ' The visit being checked is left out, and grouping by date makes each day count once.
            sSql = sSql & " AND dd_ymd <> '" & Replace(CurrentRecord.Ymd, "'", "''") & "' "  '현재 체크 날짜 제외 
            sSql = sSql & " AND dd_gubun = 'B' "
            sSql = sSql & " AND dd_code = '" & Replace(ysCode, "'", "''") & "' "
            sSql = sSql & " AND dd_yuhyung IN ('04', '05') "
            If tmpccon = "분리" Then sSql = sSql & " AND dd_weibgu = '" & Replace(CurrentRecord.Weibgu, "'", "''") & "' "
            sSql = sSql & " GROUP BY dd_ymd "
            rs = My_SELECT(DbConnection, sSql, WSREC.DBDir)

            If rs.Rows.Count > 0 Then
                For Each dr As DataRow In rs.Rows
                    tmpDate.Add(" - " & sFormat(Trim(dr("dd_ymd") & ""), "0000-00-00"))
                Next
            End If

            rs.Dispose()

            ' Prompts when earlier visit days already reach the allowed count, since this visit
            ' would exceed it; for example, Over 2 with two earlier days prompts.
            If Over <= tmpDate.Count Then
                delim = If(tmp = "1", "해당 ", "현재일로부터 ")
                If Msg(delim & Day & Cals & "동안 " & Over & "일 설정된 코드입니다." & vbCrLf &
                        "일수가 초과합니다.!!" & vbCrLf &
                       "조회 기간: " & Format(endYmd, "yyyy-MM-dd") & "~" & Format(StYmd, "yyyy-MM-dd") & Space(3) &
                           "일수: " & tmpDate.Count & vbCrLf &
                           "--------------------------------------------------" & vbCrLf &
                           Join(tmpDate.ToArray(), vbCrLf) & vbCrLf &
                           "--------------------------------------------------" & vbCrLf &
                          "계속 진행하시겠습니까?",
                          MessageBoxButtons.YesNo, 2, "") = DialogResult.No Then
                    ysCode_정기체크 = False

                    Exit Function
                End If

            End If
        Next

        ysCode_정기체크 = True

    End Function

    Public Function DoublePresSeek(ByVal Row As Integer, ByVal ysCode As String, ByVal ysMyung As String, ByVal yCode As String, ByVal Ymd As String, ByVal Ilto As Double, ByVal Haesu As Integer, ByVal Chongto As Integer, ByVal spCode As String) As Boolean
        DoublePresSeek = False

    End Function

    ''' <summary>
    ''' Returns True on the first visible row of 진료내역 that is not marked DC 1, is not at index Row,
    ''' and holds the same code, ignoring case. With irDelete True, that matching row is marked DC 1
    ''' and hidden before returning.
    ''' </summary>
    Public Function ysDupChk(ByVal ysCode As String, Optional ByVal Row As Integer = 0, Optional ByVal irDelete As Boolean = False, Optional ByRef taOrderMsg As String = "") As Boolean
        ysDupChk = False

        '**타과오더 도입으로 인한 중복코드 제한 해제
        '->다시 중복코드 제한 요청

        With PrescriptionSpread.Sheets("진료내역")
            ' GetLastNonEmptyRow gives -1 on an empty sheet, so the loop does not run.
            For I As Integer = 0 To .GetLastNonEmptyRow(NonEmptyItemFlag.Data)
                Dim uCode As String = Strings.Trim(.Cells(I, .Columns("코드").Index).Value)
                Dim uDC As String = Strings.Trim(.Cells(I, .Columns("DC").Index).Value)
                If .Rows(I).Visible And uDC <> "1" And uCode <> "" And UCase(uCode) = UCase(ysCode) And (Row <> I) Then
                    If irDelete = True Then
                        .Cells(I, .Columns("DC").Index).Value = "1"
                        .Rows(I).Visible = False
                    End If
                    ysDupChk = True
                    Exit Function
                End If
            Next
        End With

        ' When the fifth character of WSREC.Setup2 is Y, rows of 타과오더 whose first-cell Tag is a
        ' jyRecord are also searched. On a match, taOrderMsg receives that record's Jinchal and
        ' the name looked up for it.
        If UCase(Mid(WSREC.Setup2, 5, 1)) = "Y" Then
            With PrescriptionSpread.Sheets("타과오더")
                Dim Max As Integer = .GetLastNonEmptyRow(NonEmptyItemFlag.Data)
                For Row = 0 To Max
                    If TypeOf (.Cells(Row, 0).Tag) Is jyRecord Then
                        Dim ttJy As jyRecord = .Cells(Row, 0).Tag

                        If UCase(ttJy.ysCode) = UCase(ysCode) Then
                            Dim jinchalMyung As String = modCommon.jinchalMyungSeek(ttJy.Jinchal, CurrentRecord.Ymd, "")
                            taOrderMsg = $"타과오더 ☞ 【{ttJy.Jinchal} {jinchalMyung}】" & vbCrLf & vbCrLf
                            ysDupChk = True
                            Exit Function
                        End If
                    End If
                Next
            End With
        End If
    End Function

End Class
