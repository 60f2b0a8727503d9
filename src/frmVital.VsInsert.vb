' Builds and saves a patient's vital-sign data. nstprAddFromVs reads the day's active vs rows for
' one chart and date. It places the first four rows that have a vital reading and the first four
' that have a glucose reading into fixed slots of a daily nstpr row, inserting that row if none
' exists and otherwise rewriting only its reading columns. VsTableInsert maps one record to a Vs
' entity, lets VitalSignSaver insert or update it, and writes a change log when the save is new or
' the row's content changed. mDelete is the form's delete action, which passes several checks
' before calling NsDelete and refreshing the form.
Imports cspModCommon.modCommon
Imports cspModels.Cs2002
Imports System.Linq
Imports cspModCommon
Imports Newtonsoft.Json

Partial Public Class frmVital
    Inherits System.Windows.Forms.UserControl

#Region "전송,삭제"

    ''' <summary>
    ''' Rows come back ordered by vs_time and then vs_auto, so that order decides which readings
    ''' land in slots 1 to 4. Rows with vs_dc = '1' are excluded and never fill a slot.
    ''' </summary>
    Public Shared Sub nstprAddFromVs(ovsR As vitalSignRecord, UserID As String)
        Dim vsTime As vsTimeRecord
        Dim Sqlstr As String
        ' These counters count qualifying rows separately for vitals and for glucose, so the two
        ' sets of slots fill independently of each other.
        Dim bphCount As Integer = 0
        Dim bstCount As Integer = 0
        ' Each ReDim gives the number of slots the matching nstpr columns hold: upper bound 3
        ' means four elements (…1 to …4), and upper bound 2 means three elements (…1 to …3).
        ReDim Preserve vsTime.bpLow(3)
        ReDim Preserve vsTime.bpHigh(3)
        ReDim Preserve vsTime.Temperature(3)
        ReDim Preserve vsTime.Pulse(3)
        ReDim Preserve vsTime.Respire(3)
        ReDim Preserve vsTime.Urine(2)
        ReDim Preserve vsTime.Stool(2)
        ReDim Preserve vsTime.Drainage(2)
        ReDim Preserve vsTime.vsTime(3)
        ReDim Preserve vsTime.NurseSign(2)
        ReDim Preserve vsTime.Glucose(3)
        ReDim Preserve vsTime.bstTime(3)

        Sqlstr = "
    SELECT * From vs
    WHERE vs_chart = @Chart
      And vs_ymd = @Ymd
      And vs_dc <> '1' 
    ORDER by vs_time ASC, vs_auto ASC "
        Dim vsResult = DpQuery(Of Vs)(DbConnection, Sqlstr, New With {ovsR.Chart, ovsR.Ymd}, "cs2002")
        For Each vsUnit In vsResult
            Dim vsR As vitalSignRecord = AutoMapperConfig.MapSingle(Of Vs, vitalSignRecord)(vsUnit)
            Dim bpUse As Boolean = False
            ' A row counts as a vital row if any one of its five fields is non-blank. For example,
            ' rows at 06:00 with blood pressure only, 10:00 with glucose only and 14:00 with both
            ' give vital slots from 06:00 and 14:00, and glucose slots from 10:00 and 14:00. A
            ' fifth vital row raises bphCount to 5 and is ignored.
            If Trim(vsR.Hulap1) <> "" OrElse Trim(vsR.Hulap2) <> "" OrElse Trim(vsR.Cheon) <> "" OrElse Trim(vsR.Maekbak) <> "" OrElse Trim(vsR.Hohup) <> "" Then
                bphCount += 1
                If bphCount < 5 Then bpUse = True
            End If
            Dim bstUse As Boolean = False
            If Not String.IsNullOrWhiteSpace(vsR.Glucose) Then
                bstCount += 1
                If bstCount < 5 Then bstUse = True
            End If
            ' Every field of a qualifying row is passed, including blank ones, together with that
            ' row's time. The slot limit is 3 for the four-element arrays.
            If bpUse Then
                vsTimeAdd(vsTime.bpHigh, vsR.Hulap2, 3)
                vsTimeAdd(vsTime.bpLow, vsR.Hulap1, 3)
                vsTimeAdd(vsTime.Temperature, vsR.Cheon, 3)
                vsTimeAdd(vsTime.Pulse, vsR.Maekbak, 3)
                vsTimeAdd(vsTime.Respire, vsR.Hohup, 3)
                vsTimeAdd(vsTime.vsTime, vsR.Time, 3)
                ' NurseSign takes the row's USERNAME with limit 2, matching its three-element
                ' array.
                vsTimeAdd(vsTime.NurseSign, vsR.USERNAME, 2)
            End If
            ' Glucose uses its own time array, bstTime, which is written to ntpr_glucosetime…;
            ' vsTime feeds ntpr_vstime… instead.
            If bstUse Then
                vsTimeAdd(vsTime.Glucose, vsR.Glucose, 3)
                vsTimeAdd(vsTime.bstTime, vsR.Time, 3)
            End If
        Next

        ' Counts the day of stay inclusively: a Ymd equal to the admission date FIbymd gives 1,
        ' and the following day gives 2.
        Dim Iday As Integer = DateDiff("d", Dtrim(ovsR.FIbymd), Dtrim(ovsR.Ymd)) + 1

        Sqlstr = " Select ntpr_auto From nstpr 
            Where ntpr_chart = @Chart 
              AND ntpr_ymd = @Ymd "
        ' Looks for an existing summary row for the same chart and date, which decides between
        ' insert and update below.
        Dim rs = DpQuery(Of Nstpr)(DbConnection, Sqlstr, New With {ovsR.Chart, ovsR.Ymd}, "cs2002")
        ' With no existing row, a full row is written. Its patient header fields are copied from
        ' ovsR, ntpr_check and ntpr_gubun are set to '0', and every column not fed from vs is set
        ' to an empty string.
        If rs.Count = 0 Then
            Sqlstr = "
REPLACE INTO nstpr SET
ntpr_itauto = 0,
ntpr_ibymd = @FIbymd,
ntpr_ymd = @Ymd,
ntpr_check = '0',
ntpr_gubun = '0',
ntpr_saup = @Saup,
ntpr_chart = @Chart,
ntpr_yuhyung = @Yuhyung,
ntpr_jinchal = @Jinchal,
ntpr_bscode = @bsCode,
ntpr_suname = @Suname,
ntpr_nai = @Nai,
ntpr_sex = @Sex,
ntpr_jumin = '',
ntpr_ibterm = @ibTerm,
ntpr_tel = '',
ntpr_juso = '',
ntpr_temperature1 = @Temperature1,
ntpr_temperature2 = @Temperature2,
ntpr_temperature3 = @Temperature3,
ntpr_temperature4 = @Temperature4,
ntpr_pulse1 = @Pulse1,
ntpr_pulse2 = @Pulse2,
ntpr_pulse3 = @Pulse3,
ntpr_pulse4 = @Pulse4,
ntpr_respire1 = @Respire1,
ntpr_respire2 = @Respire2,
ntpr_respire3 = @Respire3,
ntpr_respire4 = @Respire4,
ntpr_bplow1 = @bpLow1,
ntpr_bplow2 = @bpLow2,
ntpr_bplow3 = @bpLow3,
ntpr_bplow4 = @bpLow4,
ntpr_bphigh1 = @bpHigh1,
ntpr_bphigh2 = @bpHigh2,
ntpr_bphigh3 = @bpHigh3,
ntpr_bphigh4 = @bpHigh4,
ntpr_glucose1 = @Glucose1,
ntpr_glucose2 = @Glucose2,
ntpr_glucose3 = @Glucose3,
ntpr_glucose4 = @Glucose4,
ntpr_oral1 = '',
ntpr_oral2 = '',
ntpr_oral3 = '',
ntpr_parenteral1 = '',
ntpr_parenteral2 = '',
ntpr_parenteral3 = '',
ntpr_totalintake1 = '',
ntpr_totalintake2 = '',
ntpr_totalintake3 = '',
ntpr_urine1 = @Urine1,
ntpr_urine2 = @Urine2,
ntpr_urine3 = @Urine3,
ntpr_stool1 = @Stool1,
ntpr_stool2 = @Stool2,
ntpr_stool3 = @Stool3,
ntpr_drainage1 = @Drainage1,
ntpr_drainage2 = @Drainage2,
ntpr_drainage3 = @Drainage3,
ntpr_totaloutput1 = '',
ntpr_totaloutput2 = '',
ntpr_totaloutput3 = '',
ntpr_fluid1 = '',
ntpr_fluid2 = '',
ntpr_fluid3 = '',
ntpr_mixed1 = '',
ntpr_mixed2 = '',
ntpr_mixed3 = '',
ntpr_breakfirst1 = '',
ntpr_breakfirst2 = '',
ntpr_breakfirst3 = '',
ntpr_lunch1 = '',
ntpr_lunch2 = '',
ntpr_lunch3 = '',
ntpr_dinner1 = '',
ntpr_dinner2 = '',
ntpr_dinner3 = '',
ntpr_tube1 = '',
ntpr_tube2 = '',
ntpr_tube3 = '',
ntpr_tubefeeding1 = '',
ntpr_tubefeeding2 = '',
ntpr_tubefeeding3 = '',
ntpr_cprstart = '',
ntpr_cprend = '',
ntpr_oxygenkeep = '',
ntpr_oxygenout = '',
ntpr_oxygen = '',
ntpr_artificialkeep = '',
ntpr_artificialout = '',
ntpr_tintubation = '',
ntpr_erorder1 = '',
ntpr_erorder2 = '',
ntpr_erorder3 = '',
ntpr_erorder4 = '',
ntpr_nursesign1 = @NurseSign1,
ntpr_nursesign2 = @NurseSign2,
ntpr_nursesign3 = @NurseSign3,
ntpr_username = @UserID,
ntpr_etc1 = '',
ntpr_etc2 = '',
ntpr_etc3 = '',
ntpr_etc4 = '',
ntpr_etc5 = '',
ntpr_glucosetime1 = @bstTime1,
ntpr_glucosetime2 = @bstTime2,
ntpr_glucosetime3 = @bstTime3,
ntpr_glucosetime4 = @bstTime4,
ntpr_insulin1 = '',
ntpr_insulin2 = '',
ntpr_insulin3 = '',
ntpr_insulin4 = '',
ntpr_insulintime1 = '',
ntpr_insulintime2 = '',
ntpr_insulintime3 = '',
ntpr_insulintime4 = '',
ntpr_oxygen1 = '',
ntpr_oxygen2 = '',
ntpr_oxygen3 = '',
ntpr_vstime1 = @vsTime1,
ntpr_vstime2 = @vsTime2,
ntpr_vstime3 = @vsTime3,
ntpr_vstime4 = @vsTime4,
ntpr_ninsulin1 = '',
ntpr_ninsulin2 = '',
ntpr_ninsulin3 = '',
ntpr_ninsulin4 = '',
ntpr_ekgstart = '',
ntpr_ekgend = '',
ntpr_ekgspo2 = ''
"
            ' Each slot uses ElementAtOrDefault, then If(…, ""), so an index past the array's end
            ' or a slot left as Nothing is stored as an empty string, not NULL. Urine, Stool and
            ' Drainage are never filled above, so those columns are written as "".
            DpExecute(DbConnection, Sqlstr,
            New With {ovsR.FIbymd, ovsR.Ymd, ovsR.Saup, ovsR.Chart, ovsR.Yuhyung, ovsR.Jinchal, ovsR.bsCode, ovsR.Suname, ovsR.Nai, ovsR.Sex, .ibTerm = Iday,
            .Temperature1 = If(vsTime.Temperature.ElementAtOrDefault(0), ""), .Temperature2 = If(vsTime.Temperature.ElementAtOrDefault(1), ""), .Temperature3 = If(vsTime.Temperature.ElementAtOrDefault(2), ""), .Temperature4 = If(vsTime.Temperature.ElementAtOrDefault(3), ""),
            .Pulse1 = If(vsTime.Pulse.ElementAtOrDefault(0), ""), .Pulse2 = If(vsTime.Pulse.ElementAtOrDefault(1), ""), .Pulse3 = If(vsTime.Pulse.ElementAtOrDefault(2), ""), .Pulse4 = If(vsTime.Pulse.ElementAtOrDefault(3), ""),
            .Respire1 = If(vsTime.Respire.ElementAtOrDefault(0), ""), .Respire2 = If(vsTime.Respire.ElementAtOrDefault(1), ""), .Respire3 = If(vsTime.Respire.ElementAtOrDefault(2), ""), .Respire4 = If(vsTime.Respire.ElementAtOrDefault(3), ""),
            .bpLow1 = If(vsTime.bpLow.ElementAtOrDefault(0), ""), .bpLow2 = If(vsTime.bpLow.ElementAtOrDefault(1), ""), .bpLow3 = If(vsTime.bpLow.ElementAtOrDefault(2), ""), .bpLow4 = If(vsTime.bpLow.ElementAtOrDefault(3), ""),
            .bpHigh1 = If(vsTime.bpHigh.ElementAtOrDefault(0), ""), .bpHigh2 = If(vsTime.bpHigh.ElementAtOrDefault(1), ""), .bpHigh3 = If(vsTime.bpHigh.ElementAtOrDefault(2), ""), .bpHigh4 = If(vsTime.bpHigh.ElementAtOrDefault(3), ""),
            .Glucose1 = If(vsTime.Glucose.ElementAtOrDefault(0), ""), .Glucose2 = If(vsTime.Glucose.ElementAtOrDefault(1), ""), .Glucose3 = If(vsTime.Glucose.ElementAtOrDefault(2), ""), .Glucose4 = If(vsTime.Glucose.ElementAtOrDefault(3), ""),
            .Urine1 = If(vsTime.Urine.ElementAtOrDefault(0), ""), .Urine2 = If(vsTime.Urine.ElementAtOrDefault(1), ""), .Urine3 = If(vsTime.Urine.ElementAtOrDefault(2), ""),
            .Stool1 = If(vsTime.Stool.ElementAtOrDefault(0), ""), .Stool2 = If(vsTime.Stool.ElementAtOrDefault(1), ""), .Stool3 = If(vsTime.Stool.ElementAtOrDefault(2), ""),
            .Drainage1 = If(vsTime.Drainage.ElementAtOrDefault(0), ""), .Drainage2 = If(vsTime.Drainage.ElementAtOrDefault(1), ""), .Drainage3 = If(vsTime.Drainage.ElementAtOrDefault(2), ""),
            .NurseSign1 = If(vsTime.NurseSign.ElementAtOrDefault(0), ""), .NurseSign2 = If(vsTime.NurseSign.ElementAtOrDefault(1), ""), .NurseSign3 = If(vsTime.NurseSign.ElementAtOrDefault(2), ""),
            UserID,
            .bstTime1 = If(vsTime.bstTime.ElementAtOrDefault(0), ""), .bstTime2 = If(vsTime.bstTime.ElementAtOrDefault(1), ""), .bstTime3 = If(vsTime.bstTime.ElementAtOrDefault(2), ""), .bstTime4 = If(vsTime.bstTime.ElementAtOrDefault(3), ""),
            .vsTime1 = If(vsTime.vsTime.ElementAtOrDefault(0), ""), .vsTime2 = If(vsTime.vsTime.ElementAtOrDefault(1), ""), .vsTime3 = If(vsTime.vsTime.ElementAtOrDefault(2), ""), .vsTime4 = If(vsTime.vsTime.ElementAtOrDefault(3), "")
            }, "cs2002")
        Else
            ' Only the first matching row's ntpr_auto is used, so if several rows share a chart
            ' and date, only that one is updated.
            Dim Auto As Double = rs.FirstOrDefault.Auto
            ' The update rewrites only ibterm and the vital, glucose and time slots. Header
            ' fields, nurse signs, intake and output columns and any other manual entries stay as
            ' they were. A slot that no longer has a reading is overwritten with "".
            Sqlstr = "
UPDATE nstpr SET
    ntpr_ibterm = @ibTerm,
    ntpr_temperature1 = @Temperature1,
    ntpr_temperature2 = @Temperature2,
    ntpr_temperature3 = @Temperature3,
    ntpr_temperature4 = @Temperature4,
    ntpr_pulse1 = @Pulse1,
    ntpr_pulse2 = @Pulse2,
    ntpr_pulse3 = @Pulse3,
    ntpr_pulse4 = @Pulse4,
    ntpr_respire1 = @Respire1,
    ntpr_respire2 = @Respire2,
    ntpr_respire3 = @Respire3,
    ntpr_respire4 = @Respire4,
    ntpr_bplow1 = @bpLow1,
    ntpr_bplow2 = @bpLow2,
    ntpr_bplow3 = @bpLow3,
    ntpr_bplow4 = @bpLow4,
    ntpr_bphigh1 = @bpHigh1,
    ntpr_bphigh2 = @bpHigh2,
    ntpr_bphigh3 = @bpHigh3,
    ntpr_bphigh4 = @bpHigh4,
    ntpr_glucose1 = @Glucose1,
    ntpr_glucose2 = @Glucose2,
    ntpr_glucose3 = @Glucose3,
    ntpr_glucose4 = @Glucose4,
    ntpr_glucosetime1 = @bstTime1,
    ntpr_glucosetime2 = @bstTime2,
    ntpr_glucosetime3 = @bstTime3,
    ntpr_glucosetime4 = @bstTime4,
    ntpr_vstime1 = @vsTime1,
    ntpr_vstime2 = @vsTime2,
    ntpr_vstime3 = @vsTime3,
    ntpr_vstime4 = @vsTime4
WHERE ntpr_auto = @ntprAuto
"
            DpExecute(DbConnection, Sqlstr,
            New With {.ibTerm = Iday,
            .Temperature1 = If(vsTime.Temperature.ElementAtOrDefault(0), ""), .Temperature2 = If(vsTime.Temperature.ElementAtOrDefault(1), ""), .Temperature3 = If(vsTime.Temperature.ElementAtOrDefault(2), ""), .Temperature4 = If(vsTime.Temperature.ElementAtOrDefault(3), ""),
            .Pulse1 = If(vsTime.Pulse.ElementAtOrDefault(0), ""), .Pulse2 = If(vsTime.Pulse.ElementAtOrDefault(1), ""), .Pulse3 = If(vsTime.Pulse.ElementAtOrDefault(2), ""), .Pulse4 = If(vsTime.Pulse.ElementAtOrDefault(3), ""),
            .Respire1 = If(vsTime.Respire.ElementAtOrDefault(0), ""), .Respire2 = If(vsTime.Respire.ElementAtOrDefault(1), ""), .Respire3 = If(vsTime.Respire.ElementAtOrDefault(2), ""), .Respire4 = If(vsTime.Respire.ElementAtOrDefault(3), ""),
            .bpLow1 = If(vsTime.bpLow.ElementAtOrDefault(0), ""), .bpLow2 = If(vsTime.bpLow.ElementAtOrDefault(1), ""), .bpLow3 = If(vsTime.bpLow.ElementAtOrDefault(2), ""), .bpLow4 = If(vsTime.bpLow.ElementAtOrDefault(3), ""),
            .bpHigh1 = If(vsTime.bpHigh.ElementAtOrDefault(0), ""), .bpHigh2 = If(vsTime.bpHigh.ElementAtOrDefault(1), ""), .bpHigh3 = If(vsTime.bpHigh.ElementAtOrDefault(2), ""), .bpHigh4 = If(vsTime.bpHigh.ElementAtOrDefault(3), ""),
            .Glucose1 = If(vsTime.Glucose.ElementAtOrDefault(0), ""), .Glucose2 = If(vsTime.Glucose.ElementAtOrDefault(1), ""), .Glucose3 = If(vsTime.Glucose.ElementAtOrDefault(2), ""), .Glucose4 = If(vsTime.Glucose.ElementAtOrDefault(3), ""),
            .bstTime1 = If(vsTime.bstTime.ElementAtOrDefault(0), ""), .bstTime2 = If(vsTime.bstTime.ElementAtOrDefault(1), ""), .bstTime3 = If(vsTime.bstTime.ElementAtOrDefault(2), ""), .bstTime4 = If(vsTime.bstTime.ElementAtOrDefault(3), ""),
            .vsTime1 = If(vsTime.vsTime.ElementAtOrDefault(0), ""), .vsTime2 = If(vsTime.vsTime.ElementAtOrDefault(1), ""), .vsTime3 = If(vsTime.vsTime.ElementAtOrDefault(2), ""), .vsTime4 = If(vsTime.vsTime.ElementAtOrDefault(3), ""),
            .ntprAuto = Auto
            }, "cs2002")
        End If
    End Sub

    Public Shared Function VsTableInsert(vsR As vitalSignRecord, EMRSignAuto As String) As Long
        'vs디비에 vital sign 을 insert/update 한다.
        'vsR.Auto가 0 보다 크면 update, 아니면(0) insert 한다.
        'insert 후 AutoNumber 를 리턴

        Dim saver As New VitalSignSaver
        saver.SignCode = EMRSignAuto
        saver.Record = AutoMapperConfig.MapSingle(Of vitalSignRecord, Vs)(vsR)
        ' The mapped entity's Auto decides the kind of save: a value above 0 logs as Modify, and 0
        ' logs as Save.
        Dim kind As SaveLogKind = If(saver.Record.Auto > 0, SaveLogKind.Modify, SaveLogKind.Save)

        ' InsertVitalSign is called once, with "vs", and its result is the row's auto number,
        ' either the new one or the existing one.
        Dim getNewAuto As Func(Of String, Long) = AddressOf saver.InsertVitalSign

        Dim vsRepo = New VsRepository(vsR.USERNAME)

        ' The old snapshot must be read before the save and the new one after it. Reading both
        ' after the save would make them always compare equal, and a real change would go
        ' unlogged. For a new row both snapshots stay Nothing.
        Dim oldVs As VsModel = If(kind = SaveLogKind.Modify, vsRepo.GetModelToCompare(CLng(vsR.Auto)), Nothing)
        Dim vsAuto As Long = getNewAuto("vs")
        Dim newVs As VsModel = If(kind = SaveLogKind.Modify, vsRepo.GetModelToCompare(vsAuto), Nothing)
        ' A new save is always logged. A modify is logged only when VsModel.IsEqaul reports a
        ' difference. The filter string identifies the logged row by the vs_auto value the save
        ' returned.
        If kind = SaveLogKind.Save OrElse Not VsModel.IsEqaul(oldVs, newVs) Then
            CsLog.Save(WSREC.DBDir, "vs", kind, vsR.USERNAME, $"AND vs_auto = {vsAuto}")
        End If

        Return vsAuto
    End Function

    Sub mDelete()
        Dim Chk As String
        If Trim(_admission.Chart) = "" Then
            Msg("선택된 환자가 없습니다.", MessageBoxButtons.OK, 1, "")
            Return
        End If

        ' The date to delete comes from lblDay.Tag when it holds text, and otherwise falls back to
        ' the admission's Ymd.
        If Trim(lblDay.Tag) <> "" Then
            Chk = Trim(lblDay.Tag)
        Else
            Chk = _admission.Ymd
        End If

        ' Only users whose aDelete is exactly "1" may delete. Every other user gets a message and
        ' the method returns before the confirmation prompt.
        If Trim(_currentUser.aDelete) <> "1" Then
            Msg(_currentUser.Name + "님은 `삭제`권한이 없습니다.!!" & vbCrLf & vbCrLf & "권한관리자에게 문의하세요.!!", MessageBoxButtons.OK, 1, "")
            Return
        End If
        ' myVal turns the date text into a number, and the digit mask splits it into three groups:
        ' for example, 12345678 is shown as "1234년 56월 78일".
        If Msg(_admission.Suname & "님의 " & Format(myVal(Chk), "0000년 00월 00일") & " Vital Sign을 삭제하시겠습니까?", MessageBoxButtons.YesNo, 1, "") = System.Windows.Forms.DialogResult.Yes Then
            If Trim(_admission.Chart) <> "" Then
                ' The form is reset only when NsDelete reports success: mCancel clears the input,
                ' History reloads the list for the admission date, and EditExists is cleared. On
                ' failure the form stays as it was.
                If NsDelete(_admission.Chart, _admission.Ibymd, Chk, _currentUser.ID, EMRSignAuto) = True Then
                    mCancel()
                    History(_admission.Ymd, False)
                    EditExists = False
                End If
            End If
        End If
    End Sub

#End Region

End Class
