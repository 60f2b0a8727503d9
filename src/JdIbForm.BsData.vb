' Copies one query row into a JdIbRecord and writes a JdIbModel onto one row of a sprList sheet.
' Bs_JdR_Set reads columns whose names depend on Gubun, then fills the shared fields and defaults
' the pState flags. It then passes the record through JrDataTableRead and ConsultDataRef, so the
' consult fields are set last. Both GetKeyString overloads join the same six fields in the same
' order, so a record and a model with matching values give equal keys. ListSheetDisplay finds each
' cell by header text through colDict, and which columns it fills depends on the sheet name.
Imports FarPoint.Win.Spread
Imports cspModCommon
Imports cspModComSpread
Imports ComPublic.modJdIb
Partial Public Class JdIbForm
    Inherits UserControl

    ''' <summary>
    ''' Gubun picks the source of the identity fields: "TEWON" reads the jsd_* columns, "LIST" reads
    ''' it_chart, and "PA" reads the jr_* columns, including Jinchal. With any other value those
    ''' fields keep what the caller passed in. jdR is filled in place and is later replaced by the
    ''' result of JrDataTableRead.
    ''' </summary>
    Private Sub Bs_JdR_Set(Gubun As String, Ymd As String, tdR As DataRow, dTjr As DataTable, dTCon As DataTable, dicDoc As Dictionary(Of String, String), ByRef jdR As JdIbRecord)
        ' The DataRow indexer throws for an unknown column, so the row must carry every column
        ' read below the Select Case, whatever Gubun is.
        Dim FieldData = Function(FldNm) tdR(FldNm)

        Dim loTP As String
        Select Case Gubun
            Case "LIST", "TEWON"
                '여기는 조회일자 날짜별로 select한다.... 조희 일자가 입원인지 퇴원인지...
                If Gubun = "TEWON" Then
                    ' Appending "" turns a DBNull column into an empty string before Trim; every
                    ' text column here uses this pattern.
                    jdR.Chart = Trim(FieldData("jsd_chart") & "")
                    jdR.JsdChk = Trim(FieldData("jsd_chk") & "")
                    jdR.jsdYmd = Trim(FieldData("jsd_ymd") & "")
                    ' Only the first four characters of the trimmed time are kept, so "093015"
                    ' becomes "0930".
                    jdR.jsdTime = Strings.Left(Trim(FieldData("jsd_time") & ""), 4)
                Else
                    jdR.Chart = Trim(FieldData("it_chart") & "")
                End If
                jdR.Saup = Trim(FieldData("ch_saup") & "")
                jdR.Yuhyung = Trim(FieldData("ch_yuhyung") & "")
                jdR.Suname = Trim(FieldData("it_suname") & "")
                jdR.Sex = Trim(FieldData("it_sex") & "")
                jdR.Kwamok = Trim(FieldData("ch_kwamok") & "")
            Case "PA"
                jdR.Saup = Trim(FieldData("jr_saup") & "")
                jdR.Yuhyung = Trim(FieldData("jr_yuhyung") & "")
                jdR.Chart = Trim(FieldData("jr_chart") & "")
                jdR.Suname = Trim(FieldData("jr_suname") & "")
                jdR.Sex = Trim(FieldData("jr_sex") & "")
                jdR.Jinchal = Trim(FieldData("jr_jinchal") & "")
        End Select

        jdR.ibTime = Trim(FieldData("it_ibtime") & "")
        jdR.BirthDay = Trim(FieldData("it_birthday") & "")
        ' BirthDay is assigned just above because this call reads it together with Ymd.
        AgeSeek(Ymd, jdR.BirthDay, jdR.Nai, jdR.Gaewol)
        ' BscodeJinchal packs two values: characters 1-9 give BsCode and characters 10-11 give a
        ' fallback Jinchal. For example, "A01" padded to nine characters and followed by "03"
        ' gives BsCode "A01" and Jinchal "03".
        loTP = FieldData("BscodeJinchal") & ""
        jdR.BsCode = Trim(Strings.Left(loTP, 9))
        ' LIST and TEWON never read a Jinchal column, so for them Jinchal comes from here unless
        ' the incoming record already held one.
        If (Trim(jdR.Jinchal) = "") Then
            jdR.Jinchal = Mid(loTP, 10, 2)
        End If

        ' The name lookup runs only after Jinchal has its final value.
        jdR.JinchalMyung = DocName(dicDoc, jdR.Jinchal)


        jdR.Ymd = Ymd
        jdR.Ibymd = Trim(FieldData("it_ibymd") & "")
        jdR.Teymd = Trim(FieldData("it_teymd") & "")

        jdR.Gongsang = Trim(FieldData("it_gongsang") & "")
        ' Unlike the text columns, these two values are assigned as read, without & "" or Trim.
        jdR.itAuto = FieldData("it_auto")
        jdR.ichAuto = FieldData("ch_auto")

        jdR.itEtc21 = Trim(FieldData("it_etc21") & "")
        jdR.chEtc4 = Trim(FieldData("ch_etc4") & "")
        jdR.chEtc9 = Trim(FieldData("ch_etc9") & "")
        ' ldrgIndex is derived from chEtc4 and chEtc9, so both must be assigned before this line.
        jdR.ldrgIndex = IchEtc4ToArray(jdR.chEtc4, jdR.chEtc9)
        jdR.itGubun = Trim(FieldData("it_gubun") & "")

        jdR.Jabo = Trim(FieldData("ch_jabo") & "")

        jdR.itFymd = Trim(FieldData("it_fymd") & "")
        jdR.chEtc2 = Trim(FieldData("ch_etc2") & "")

        '과세여부!
        jdR.Kwase = Trim(FieldData("it_etc6") & "")
        jdR.itEtc7 = Trim(FieldData("it_etc7") & "")
        jdR.itEtc8 = Trim(FieldData("it_etc8") & "")

        ' Empty pState flags default to "0"; a flag that already holds a value keeps it.
        If jdR.pState1 = "" Then jdR.pState1 = "0"
        If jdR.pState2 = "" Then jdR.pState2 = "0"
        If jdR.pState3 = "" Then jdR.pState3 = "0"
        If jdR.pState4 = "" Then jdR.pState4 = "0"
        If jdR.pState5 = "" Then jdR.pState5 = "0"
        If jdR.pState6 = "" Then jdR.pState6 = "0"
        If jdR.pState7 = "" Then jdR.pState7 = "0"
        If jdR.pState8 = "" Then jdR.pState8 = "0"
        If jdR.pState9 = "" Then jdR.pState9 = "0"
        If jdR.pState10 = "" Then jdR.pState10 = "0"

        ' The returned record replaces jdR, so the consult lookup works on whatever
        ' JrDataTableRead gives back.
        jdR = JrDataTableRead(dTjr, jdR)

        ConsultDataRef(dTCon, jdR)
    End Sub

    Private Sub ConsultDataRef(dTCon As DataTable, ByRef jdR As JdIbRecord)

        ' With no consult table, ConGubun and Consult keep their current values.
        If dTCon Is Nothing Then Exit Sub
        ' A row matches on chart, Ibymd, Yuhyung and Jinchal from the record, with con_weibgu
        ' fixed to '1'.
        Dim FilterCond = "con_chart = '" & jdR.Chart & "' AND con_ibymd = '" & jdR.Ibymd & "' AND con_fromyuhyung = '" & jdR.Yuhyung & "' AND con_fromjinchal = '" & jdR.Jinchal & "' AND con_weibgu = '1' "
        Dim dR() As DataRow = dTCon.Select(FilterCond)
        ' If several rows match, only the first one returned by Select is used; if none match, the
        ' fields are left unchanged.
        If dR.Length > 0 Then
            jdR.ConGubun = Trim(dR(0)("con_gubun") & "")
            jdR.Consult = Trim(dR(0)("con_consult") & "")
        End If
    End Sub

    ''' <summary>
    ''' The fields are joined with "|" in this order: Saup, Chart, Date, Weibgu, Yuhyung, Jinchal,
    ''' giving for example "S|C|D|W|Y|J".
    ''' </summary>
    Private Function GetKeyString(jdib As JdIbModel) As String
        Return String.Format("{0}|{1}|{2}|{3}|{4}|{5}", jdib.Saup, jdib.Chart, jdib.Date, jdib.Weibgu, jdib.Yuhyung, jdib.Jinchal)
    End Function

    ''' <summary>
    ''' Ymd takes the Date slot, so this overload lines up with the model overload for the same
    ''' data.
    ''' </summary>
    Private Function GetKeyString(jd As JdIbRecord) As String
        Return String.Format("{0}|{1}|{2}|{3}|{4}|{5}", jd.Saup, jd.Chart, jd.Ymd, jd.Weibgu, jd.Yuhyung, jd.Jinchal)
    End Function

    Private Sub ListSheetDisplay(jdib As JdIbModel, Row As Integer, sheetName As String, colDict As Dictionary(Of String, Integer))
        Dim isListSheet As Boolean = sheetName = "LIST" OrElse sheetName = "퇴원예정환자"
        Dim sheet As SheetView = sprList.Sheets(sheetName)

        ' The model is kept in the chart cell's Tag and its key in the name cell's Tag, so each
        ' sheet row carries its source object and key.
        sheet.Cells(Row, colDict("차트번호")).Tag = jdib
        sheet.Cells(Row, colDict("수진자명")).Tag = GetKeyString(jdib)
        sheet.Cells(Row, colDict("보")).Value = IIf(jdib.Boryu = "1", True, False)
        sheet.Cells(Row, colDict("병실")).Value = bsCodeSeek(jdib.BsCode, isListSheet)
        sheet.Cells(Row, colDict("수진자명")).Value = jdib.Suname
        sheet.Cells(Row, colDict("유형")).Value = modCommon.CodeMyungSeek("유형", jdib.Yuhyung, False, "", False)
        sheet.Cells(Row, colDict("성별")).Value = jdib.Gender
        ' GetAgeText2 receives a JdIbRecord mapped from the model.
        sheet.Cells(Row, colDict("나이")).Value = GetAgeText2(AutoMapperConfig.MapSingle(Of JdIbModel, JdIbRecord)(jdib))
        modComSpread.CellX(sheet, Row, "숫자나이").Value = AgeByDays(jdib.Date, jdib.BirthDay)
        sheet.Columns("숫자나이").Visible = False

        ' Val and the "0000-00-00" format turn eight yyyymmdd digits into yyyy-mm-dd. Empty or
        ' non-numeric text becomes "0000-00-00", which IsDate rejects, so the admission and HD
        ' cells stay blank.
        Dim ibDate As String = Format(Val(jdib.AdmissionDate), "0000-00-00")
        Dim stay As TimeSpan
        Dim teDate As String
        If IsDate(ibDate) Then
            sheet.Cells(Row, colDict("입원일자")).Value = ibDate
            sheet.Cells(Row, colDict("입원시간")).Value = modCommon.sFormat(jdib.IbTime, "00:00")
            teDate = Format(Val(jdib.Teymd), "0000-00-00")
            If IsDate(teDate) Then
                stay = CDate(teDate) - CDate(ibDate)
            Else
                ' Without a valid Teymd the stay runs to jdib.Date, read by position as yyyymmdd.
                ' That field must hold at least eight digits for the CInt calls.
                stay = DateSerial(CInt(Mid(jdib.Date, 1, 4)), CInt(Mid(jdib.Date, 5, 2)), CInt(Mid(jdib.Date, 7, 2))) - CDate(ibDate)
            End If
            ' Adding 1 counts the admission day itself: a stay that starts and ends on the same
            ' day gives HD 1, and three days apart gives 4.
            sheet.Cells(Row, colDict("HD")).Value = stay.Days + 1
        End If

        ' Date.MinValue means there is no PoSusulDate, and both of these columns are then left
        ' blank.
        If jdib.PoSusulDate <> Date.MinValue Then
            sheet.Cells(Row, colDict("수술일자")).Value = jdib.PoSusulDate.ToString("yyyy-MM-dd")
            sheet.Cells(Row, colDict("POD")).Value = jdib.PoSusulDays
        End If

        sheet.Cells(Row, colDict("진료실")).Value = jdib.JinchalMyung
        DisplaySpecialInfoOnCell(sprList.Sheets(sheetName), Row, jdib)
        sheet.Cells(Row, colDict("타")).Value = IIf(jdib.TaOrder = "1", True, False)
        sheet.Cells(Row, colDict("ADL")).Value = jdib.ADL
        sheet.Cells(Row, colDict("등급")).Value = jdib.LtcGrade
        ' Codes found in DicGongsang are shown by their mapped text; any other code is shown as
        ' is.
        If DicGongsang.Keys.Contains(jdib.Gongsang) Then
            sheet.Cells(Row, colDict("공상")).Value = DicGongsang(jdib.Gongsang)
        Else
            sheet.Cells(Row, colDict("공상")).Value = jdib.Gongsang
        End If
        sheet.Cells(Row, colDict("Consult")).Value = ConsultNameSeek(jdib.ConGubun)
        sheet.Cells(Row, colDict("차트번호")).Value = jdib.Chart
        sheet.Cells(Row, colDict("퇴원일자")).Value = jdib.Teymd
        sheet.Cells(Row, colDict("사업")).Value = jdib.Saup
        sheet.Cells(Row, colDict("입원유형")).Value = jdib.IbYuhyungText
        sheet.Cells(Row, colDict("입원종류")).Value = modPublic.NpString(jdib.Np)
        If jdib.JrAddOrder = "1" Then
            sheet.Cells(Row, colDict("추가")).Value = True
        End If

        ' Hanbang chooses which JrEtc22 array supplies the flags, and only indices 1, 2, 3, 4 and
        ' 7 are shown. These cells are only ever set to True here and are never reset to False.
        If Not jdib.Hanbang Then
            If jdib.JrEtc22ArrY(1) = "1" Then sheet.Cells(Row, colDict("경과")).Value = True
            If jdib.JrEtc22ArrY(2) = "1" Then sheet.Cells(Row, colDict("지시")).Value = True
            If jdib.JrEtc22ArrY(3) = "1" Then sheet.Cells(Row, colDict("PRN")).Value = True
            If jdib.JrEtc22ArrY(4) = "1" Then sheet.Cells(Row, colDict("인슐린")).Value = True
            If jdib.JrEtc22ArrY(7) = "1" Then sheet.Cells(Row, colDict("DC")).Value = True
        Else
            If jdib.JrEtc22ArrH(1) = "1" Then sheet.Cells(Row, colDict("경과")).Value = True
            If jdib.JrEtc22ArrH(2) = "1" Then sheet.Cells(Row, colDict("지시")).Value = True
            If jdib.JrEtc22ArrH(3) = "1" Then sheet.Cells(Row, colDict("PRN")).Value = True
            If jdib.JrEtc22ArrH(4) = "1" Then sheet.Cells(Row, colDict("인슐린")).Value = True
            If jdib.JrEtc22ArrH(7) = "1" Then sheet.Cells(Row, colDict("DC")).Value = True
        End If

        sheet.Cells(Row, colDict("보훈")).Value = jdib.Bohun

        ' Every sheet except those in Case Else calls UpdatePickupActingFlags. The two discharge
        ' sheets also fill their own date and time columns from JsdYmd and JsdTime. Any other
        ' sheet name fills only the 과세 column.
        Select Case sheetName
            Case "LIST", "DC리스트"
                UpdatePickupActingFlags(sheet, jdib, Row, colDict)
            Case "퇴원예정환자"
                UpdatePickupActingFlags(sheet, jdib, Row, colDict)
                sheet.Cells(Row, colDict("퇴원예정일")).Value = modCommon.sFormat(jdib.JsdYmd, "0000-00-00")
                sheet.Cells(Row, colDict("퇴원예정시간")).Value = modCommon.sFormat(jdib.JsdTime, "00:00")
            Case "퇴원완료환자"
                UpdatePickupActingFlags(sheet, jdib, Row, colDict)
                sheet.Cells(Row, colDict("퇴원일")).Value = modCommon.sFormat(jdib.JsdYmd, "0000-00-00")
                sheet.Cells(Row, colDict("퇴원시간")).Value = modCommon.sFormat(jdib.JsdTime, "00:00")
            Case Else
                sheet.Cells(Row, colDict("과세")).Value = jdib.Kwase
        End Select

        ' The column is optional: it is filled and tinted only when colDict contains 퇴원예정 and
        ' TeDaegi is not blank.
        If Not String.IsNullOrWhiteSpace(jdib.TeDaegi) AndAlso colDict.ContainsKey("퇴원예정") Then
            sheet.Cells(Row, colDict("퇴원예정")).Value = jdib.TeDaegi
            sheet.Cells(Row, colDict("퇴원예정")).BackColor = Color.FromArgb(231, 209, 197)
        End If
    End Sub

End Class
