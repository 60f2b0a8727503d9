' Chooses which sheet of the sprList spreadsheet is active for the current page and tab, fills the
' ward tab captions with counts, and formats ward codes, ages, and fixed-fee labels for list rows.
' SheetDisplay reads PgName, the Weibgu flag and the selected tab's Tag, and may activate a sheet,
' leave the current one, or change column visibility and header text. EMRByEnty_Sum builds one
' JdIbRepository per call, gathers every count first and then writes captions whose layout depends
' on two ward flags. The age helpers all take yyyyMMdd strings and check the birth date against
' the machine clock before any parsing.
Imports cspModCommon
Imports cspModCommon.modCommon

Partial Public Class JdIbForm
    Inherits System.Windows.Forms.UserControl
    Implements IByEntrySettingsObserver
    Implements IPatientListView


    Private Sub SheetDisplay()

        ' The trimmed Tag of the selected tab is the key for every branch below, and in the ward
        ' case it is also used directly as a sheet name.
        Dim BsCode As String = Trim(Tab_Main.SelectedTab.Tag)

        ' When Weibgu is "1", only sheets named with 입원 or shared sheets are chosen; otherwise the
        ' 외래 sheets are used.
        If Public_Main.Weibgu = "1" Then


            Select Case PgName
                Case "병동등록" '"병동기록지" '

                    ' Any tag other than these four falls onto the shared "LIST" sheet, so several
                    ' ward tabs show the same sheet.
                    If BsCode <> "CONSULT" _
                        AndAlso BsCode <> "퇴원예정환자" _
                               AndAlso BsCode <> "퇴원완료환자" _
                        AndAlso BsCode <> "DC리스트" Then

                        BsCode = "LIST"
                    End If

                    sprList.ActiveSheet = sprList.Sheets(BsCode)

                Case "진료실", "수납등록", "한방진료실", "한방수납등록"


                    ' A tag not listed here leaves whatever sheet was already active.
                    Select Case BsCode
                        Case "진료", "전체", "완료"

                            sprList.ActiveSheet = sprList.Sheets("진료입원")


                        Case "CONSULT"

                            sprList.ActiveSheet = sprList.Sheets("CONSULT")


                        Case "검사실", "방사선실", "물리치료실", "수술예약"
                            sprList.ActiveSheet = sprList.Sheets("지원")

                        Case "입원대기"
                            sprList.ActiveSheet = sprList.Sheets("입원대기")

                        Case "검안실"
                            sprList.ActiveSheet = sprList.Sheets("검안실")


                        Case "퇴원예정환자"
                            sprList.ActiveSheet = sprList.Sheets("퇴원예정환자")

                    End Select

                Case "처방등록", "한방처방등록"
                    sprList.ActiveSheet = sprList.Sheets("처방입원")
            End Select
        Else

            Select Case PgName

                Case "진료실", "수납등록", "한방진료실", "한방수납등록"


                    Select Case BsCode
                        Case "진료", "전체", "완료", "수납"
                            sprList.ActiveSheet = sprList.Sheets("진료외래")
                        Case "검사실", "방사선실", "물리치료실", "수술예약"
                            sprList.ActiveSheet = sprList.Sheets("지원")
                        Case "검안실"
                            sprList.ActiveSheet = sprList.Sheets("검안실")
                        Case "건강검진"
                            sprList.ActiveSheet = sprList.Sheets("건강검진")
                    End Select

                    ' This runs whatever sheet was just activated. Right(PgName, 4) matches both
                    ' "수납등록" and "한방수납등록", so the payment date and time columns show only on those
                    ' two pages.
                    With sprList.Sheets("진료외래")

                        Dim visible = Strings.Right(PgName, 4) = "수납등록"
                        .Columns("수납일자").Visible = visible
                        .Columns("수납시간").Visible = visible

                    End With

                Case "처방등록", "한방처방등록"
                    sprList.ActiveSheet = sprList.Sheets("처방외래")
            End Select
        End If


        ' This is checked apart from Weibgu and relabels the "보" column header of the LIST sheet
        ' as "C".
        If PgName = "병동기록지" Then
            With sprList.Sheets("LIST")
                .ColumnHeader.Cells(0, .Columns("보").Index).Value = "C"
            End With

        End If

    End Sub


    ''' <summary>
    ''' Every count is fetched before any caption is written. Tab_Item0 to Tab_Item4 always get the
    ''' same five captions, and the flag checks below decide what tabs 5 to 7 show.
    ''' </summary>
    Public Sub EMRByEnty_Sum(Ymd As String, tJinchal As String)

        Dim Repo = New JdIbRepository(CurrentUser, Ymd, tJinchal, [Public_Main].Hanbang, PgName)
        Dim CntOfList, CntOfConsult, CntOfPickup, CntOfActing, CntOfComplete As Int32
        Dim CntOfGoback, CntOfDc, CntOf퇴원완료리스트 As Int32


        CntOfList = Repo.GetCountOf병동리스트
        CntOfConsult = Repo.GetCountOfConsult("")

        ' The range end is Ymd plus (SearchDays − 1) days. For example, SearchDays 3 ends two days
        ' after Ymd, and a missing PubSetting counts as 1, so the range ends on Ymd itself.
        If NewBs AndAlso SettingsBool.신병동_픽업리스트기간조회 Then
            CntOfPickup = Repo.GetCountOfPickupRange(JRTABLE, modCommon.getDate(Ymd, DateTime.MinValue).AddDays(If(PubSetting?.SearchDays, 1) - 1).ToString("yyyyMMdd"))

        Else
            CntOfPickup = Repo.GetCountOfPickupActing(PickupActingKind.Pickup, JRTABLE)

        End If

        CntOfActing = Repo.GetCountOfPickupActing(PickupActingKind.Acting, JRTABLE)
        CntOfComplete = Repo.GetCountOfPickupActing(PickupActingKind.Complete, JRTABLE)

        CntOfGoback = Repo.GetCountOf퇴원리스트
        CntOf퇴원완료리스트 = Repo.GetCountOf퇴원완료리스트

        CntOfDc = Repo.GetCountOfDC리스트(JRTABLE)


        Tab_Item0.Text = $"List ({CntOfList})"
        Tab_Item1.Text = $"Consult ({CntOfConsult})"
        Tab_Item2.Text = $"Pickup ({CntOfPickup})"
        Tab_Item3.Text = $"Acting ({CntOfActing})"
        Tab_Item4.Text = $"End ({CntOfComplete})"

        ' Both flags on means tab 5 shows completed discharges and tab 6 shows the DC list.
        ' Tab_Item7 is only written in the third case, where only 병동퇴원 is on and three discharge
        ' tabs are needed.
        If BaseListR.병동.병동부터퇴원진행 And BaseListR.병동.병동퇴원 Then
            Tab_Item5.Text = $"퇴원완료환자 ({CntOf퇴원완료리스트})"
            Tab_Item6.Text = $"DC리스트 ({CntOfDc})"
            Exit Sub
        End If

        If BaseListR.병동.병동부터퇴원진행 And Not BaseListR.병동.병동퇴원 Then
            Tab_Item5.Text = $"퇴원예정환자 ({CntOfGoback})"
            Tab_Item6.Text = $"DC리스트 ({CntOfDc})"
            Exit Sub
        End If

        If Not BaseListR.병동.병동부터퇴원진행 And BaseListR.병동.병동퇴원 Then
            Tab_Item5.Text = $"퇴원예정환자 ({CntOfGoback})"
            Tab_Item6.Text = $"퇴원완료환자 ({CntOf퇴원완료리스트})"
            Tab_Item7.Text = $"DC리스트 ({CntOfDc})"
            Exit Sub
        End If

        ' With neither flag on, this matches the second case: planned discharges, then the DC
        ' list.
        Tab_Item5.Text = $"퇴원예정환자 ({CntOfGoback})"

        Tab_Item6.Text = $"DC리스트 ({CntOfDc})"

    End Sub

    ''' <summary>
    ''' A positive bsCodeDisp sends every call to the settings-based formatter, whatever ByDisplay
    ''' is. With ByDisplay False, isDongsil stays False and the code is trimmed by Bstrim.
    ''' </summary>
    Private Function bsCodeSeek(bsCode As String, Optional ByDisplay As Boolean = True) As String
        Dim isDongsil As Boolean

        If BaseListR.bsCodeDisp > 0 Then
            Return cspModCommon.clsIt.GetBsCodeStr_Setting(bsCode)

        End If

        If ByDisplay Then
            Select Case PgName
                Case "병동기록지"
                    isDongsil = True
                Case "수납등록"
                    isDongsil = False

                Case Else
                    isDongsil = Public_Main.EntrySetting

            End Select

        End If


        If isDongsil Then

            Return cspModCommon.clsIt.GetBsCodeStr_DongSil(bsCode)
        Else
            Return modCommon.Bstrim(bsCode, 1)

        End If

    End Function

    ''' <summary>
    ''' If BirthDay is later than today's clock date, Nai and Gaewol keep the values the caller
    ''' passed in. The yyyyMMdd strings compare correctly as text because they have equal length.
    ''' </summary>
    Private Sub AgeSeek(Ymd As String, BirthDay As String, ByRef Nai As String, ByRef Gaewol As String)

        Dim ToDay As String = DateTime.Now.ToString("yyyyMMdd")
        Dim AgeValue As String


        If BirthDay <= ToDay Then
            AgeValue = modCommon.AgeCalculate(Ymd, BirthDay)

            ' AgeValue is read as three leading year characters followed by months. Years starting
            ' with "1" are used as they are, and others are padded to width 3. For example, "045"
            ' becomes " 45".
            If Strings.Left(Strings.Left(AgeValue, 3), 1) = 1 Then


                Nai = Val(Strings.Mid(AgeValue, 1, 3))
            Else
                Nai = Val(Strings.Mid(AgeValue, 1, 3))

                Nai = Nai.ToString().PadLeft(3, " ")
            End If

            ' Everything after the third character is taken as the month count.
            Gaewol = Val(Strings.Mid(AgeValue, 4))
        End If

    End Sub
    ''' <summary>
    ''' Returns "months/days" measured from Birth to Ymd, while the future-birth test uses the clock
    ''' date and not Ymd.
    ''' </summary>
    Private Function YoungAgeSeek(Ymd As String, Birth As String, Optional Chart As String = "") As String
        Dim today As String = DateTime.Now.ToString("yyyyMMdd")
        Dim birthDate As DateTime
        Dim todayDate As DateTime
        Dim monthsOld As Integer
        Dim dayOld As Integer
        Dim FmDate As DateTime

        ' A birth date after today's clock date returns Nothing. A failed parse shows a
        ' message and returns Nothing.
        If Birth > today Then
            Return Nothing
        End If

        ' Parse the dates into DateTime objects
        If Not DateTime.TryParseExact(Birth, "yyyyMMdd", Globalization.CultureInfo.InvariantCulture, Globalization.DateTimeStyles.None, birthDate) Then
            modCommon.Msg(String.Format("생년월일 형식이 잘못되었습니다. 차트번호 : {0}", Chart), MessageBoxButtons.OK, 1, "")
            Return Nothing
        End If

        If Not DateTime.TryParseExact(Ymd, "yyyyMMdd", Globalization.CultureInfo.InvariantCulture, Globalization.DateTimeStyles.None, todayDate) Then
            modCommon.Msg("현재 날짜 형식이 잘못되었습니다.", MessageBoxButtons.OK, 1, "")
            Return Nothing
        End If

        ' Calculate months and days difference
        monthsOld = (todayDate.Year - birthDate.Year) * 12 + (todayDate.Month - birthDate.Month)
        ' This day difference can be negative when Ymd's day of the month comes before the birth
        ' day.
        dayOld = todayDate.Day - birthDate.Day

        If dayOld < 0 Then
            monthsOld -= 1
            ' Borrows the length of the month before Ymd's month. For example, 2 months and −5
            ' days with a 28-day prior month becomes 1 month and 23 days, giving "1/23".
            FmDate = todayDate.AddMonths(-1)
            ' Add the number of days in the previous month + the difference
            dayOld += Date.DaysInMonth(FmDate.Year, FmDate.Month)
        End If


        YoungAgeSeek = $"{monthsOld}/{dayOld}"

    End Function
    ''' <summary>
    ''' Gives whole days from Birth to Ymd, and returns 0 for a birth after the clock date or any
    ''' unparsable date.
    ''' </summary>
    Private Function AgeByDays(Ymd As String, Birth As String) As Integer
        Dim today As String = DateTime.Now.ToString("yyyyMMdd")
        Dim birthDate As DateTime, todayDate As DateTime
        Dim age As TimeSpan


        ' TryParseExact does not throw, so a bad date returns 0 rather
        ' than reaching Catch.
        If Birth > today Then
            AgeByDays = 0
            Exit Function
        End If

        Try
            If Not DateTime.TryParseExact(Birth, "yyyyMMdd",
                           Globalization.CultureInfo.InvariantCulture, ' 날짜 형식 설정
                           Globalization.DateTimeStyles.None,
                           birthDate) Then Return 0
            If Not DateTime.TryParseExact(Ymd, "yyyyMMdd",
                           Globalization.CultureInfo.InvariantCulture, ' 날짜 형식 설정
                           Globalization.DateTimeStyles.None,
                           todayDate) Then Return 0


        Catch ex As Exception

        End Try
        ' 나이 계산
        age = todayDate - birthDate


        ' TimeSpan.Days drops the time part, so Ymd one day after Birth gives 1 and the same day
        ' gives 0.
        AgeByDays = age.Days


    End Function


    ''' <summary>
    ''' Passing "" as chEtc9 means an lDrg of "3" is labelled "특정".
    ''' </summary>
    Public Shared Function IchEtc4ToArray(lDrg As String) As Object()
        Return IchEtc4ToArray(lDrg, "")
    End Function

    ''' <summary>
    ''' Returns a two-slot array holding a label and a Color, which is converted from the OLE hex
    ''' string only when one was set; unmatched codes leave both slots Nothing. Setup104 "Y" takes
    ''' precedence over Setup238, and under Setup238 only lDrg "1" is recognised.
    ''' </summary>
    Public Shared Function IchEtc4ToArray(lDrg As String, chEtc9 As String) As Object()
        Dim rtnR = New Object(1) {}

        ' 104(단위 원) -> 238(단위 명, 폐렴 관련 수정사항)
        If UCase(WSREC.Setup104) = "Y" Then

            Select Case Trim(lDrg)
                Case "1"   ' 정액환자
                    rtnR(0) = "정액"
                    rtnR(1) = "&HFED6FE"
                Case "3"
                    ' chEtc9 only refines the label, so all of these cases share one colour.
                    Select Case chEtc9
                        Case "1"
                            rtnR(0) = "폐렴"
                        Case "2"
                            rtnR(0) = "패혈"
                        Case "3"
                            rtnR(0) = "ICU"
                        Case "4"
                            rtnR(0) = "격리"
                        Case "5"
                            rtnR(0) = "수술"
                        Case "6"
                            rtnR(0) = "출혈"
                        Case Else
                            rtnR(0) = "특정"
                    End Select
                    rtnR(1) = "&HC0FFC0"
                Case "9"
                    rtnR(0) = "완화"
                    rtnR(1) = "&HB6FCF4"

            End Select
        ElseIf UCase(WSREC.Setup238) = "Y" Then

            Select Case Trim(lDrg)
                Case "1"   ' 정액환자
                    rtnR(0) = "정액"
                    rtnR(1) = "&HFED6FE"

            End Select
        End If

        ' 폐렴 관련 수정사항은 lDrg 자체가 변경되지 않으므로 따로 chEtc9 값을 이용해서 처리
        rtnR(1) = If(rtnR(1) IsNot Nothing, CObj(ColorTranslator.FromOle(rtnR(1))), Nothing)
        Return rtnR
    End Function

    ''*********************************************************************************************************************
    '  프로그램명 : GsJinInfo( Main form ) - pgAnyou_List_SubForm ( UltraTabControl1.tabitem(1) )
    '  TITLE      : Spread Top Viewing by seeking Chart no
    '  DATE       : 2008-08-06
    '*********************************************************************************************************************
    Public Sub SprChart_TopView(Chart As String)

        ' Scrolls the active sheet to the first row whose 차트번호 cell, after trimming, equals Chart,
        ' then selects that row.
        Dim zRow As Int32
        Dim zChart As String

        With (sprList)


            ' If the element at index 6 of the comma-split Setup40 is "Y" and Weibgu is "2", no
            ' scrolling is done.
            If modCommon.get(Split(WSREC.Setup40, ","), 6) = "Y" Then
                If Public_Main.Weibgu = "2" Then Exit Sub
            End If
            Dim spr = .ActiveSheet
            If spr.RowCount = 0 Then Exit Sub
            If Trim(Chart) = "" Then Exit Sub

            For zRow = 0 To spr.RowCount - 1
                zChart = Trim(spr.Cells(zRow, spr.Columns("차트번호").Index).Value)


                If Chart = zChart Then
                    ' Puts the matched row two rows below the top of the viewport, so it stays in
                    ' view with some context above it.
                    .SetViewportTopRow(0, zRow - 2)
                    spr.SetActiveCell(zRow, 0)
                    ' The selection spans every column of the row, starting at column 0.
                    spr.AddSelection(zRow, 0, 1, spr.ColumnCount)
                    Exit For
                End If
            Next zRow
        End With

    End Sub

    Public Sub SetColor_BsDataExists(Ymd As String)
        ' Delegates to the two-argument overload with an empty second argument.
        SetColor_BsDataExists(Ymd, "")

    End Sub

End Class
